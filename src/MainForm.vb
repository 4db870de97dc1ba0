' Drives a task countdown window. It loads the DataManager's schedules on start and saves them on
' close, shows the tasks of the schedule picked in cbxSchedule in lvTasks, and counts down the
' active task's duration with TaskTimer. Task state lives on the Task objects, reached through
' each list item's Tag, so list view order decides which task is active and which comes next.
' CurrentTaskDuration is the shared countdown: a handler that changes the active task sets it to
' zero, then calls SetTimerTime, which reloads it from the active task's Duration. When a tick
' finds it at zero, the next task in list order becomes active, wrapping to the first.
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class MainForm

    ''' <summary>
    ''' Holds the schedules and options; it is loaded in MainForm_Load, saved in OnClosing, and
    ''' passed to the options and schedule setup dialogs.
    ''' </summary>
    Private DataManager As New DataManager

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnOptions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOptions.Click
        Dim [OF] As New OptionsForm(Me.DataManager)
        [OF].ShowDialog()
        [OF].Dispose()
    End Sub

    Private Sub btnNewTask_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewTask.Click
        ' btnNewTask is enabled only while a schedule is selected, so SelectedSchedule is set when
        ' this runs.
        Dim NTF As NewTaskForm = New NewTaskForm(Me.SelectedSchedule)
        If NTF.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.lvTasks.Items.Add(NTF.NewCreatedTask.ListViewItem)
        End If
        NTF.Dispose()

        ' If no task was active before, SetActiveListItem makes the first row active, and
        ' SetTimerTime then loads its duration into the countdown.
        Me.SetStartButtonStatus()
        Me.SetActiveListItem()
        SetTimerTime()
    End Sub

    Private Sub btnScheduleSetup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnScheduleSetup.Click
        Dim SSF As New ScheduleSetupForm(Me.DataManager)
        SSF.ShowDialog()
        SSF.Dispose()

        ' Schedules may have been added, renamed or deleted in the dialog, so the dropdown is
        ' rebound.
        Me.RefreshSchedulesDropdownList()
    End Sub

    Protected Overrides Sub OnClosing(ByVal e As CancelEventArgs)
        ' Saving runs before the base call, so the data is written even if a Closing handler
        ' cancels the close.
        Me.DataManager.Save()

        MyBase.OnClosing(e)
    End Sub

    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Load must run before the dropdown is bound, because binding reads Schedules and
        ' LastOpenScheduleGuid.
        Me.DataManager.Load()

        Me.RefreshSchedulesDropdownList()
        Me.RefreshTaskListView()
        Me.SetStartButtonStatus()
        Me.SetActiveListItem()

        SetTimerTime()
    End Sub

    Private Sub RefreshTaskListView()
        Me.lvTasks.Items.Clear()
        If Me.SelectedSchedule Is Nothing Then Exit Sub

        For Each T As Task In Me.SelectedSchedule.Tasks
            Me.lvTasks.Items.Add(T.ListViewItem)
        Next
    End Sub

    Private Sub RefreshSchedulesDropdownList()
        ' The GUID is read before rebinding because rebinding raises SelectedValueChanged, whose
        ' handler overwrites LastOpenScheduleGuid with whatever item binding happens to select.
        Dim OpenScheduleGUID As String = Me.DataManager.LastOpenScheduleGuid

        ' Clearing first makes the next assignment rebind even when Schedules is the same list
        ' object as before.
        Me.cbxSchedule.DataSource = Nothing
        Me.cbxSchedule.DataSource = Me.DataManager.Schedules
        Me.cbxSchedule.DisplayMember = "Name"
        Me.cbxSchedule.ValueMember = "Guid"

        ' Selecting by Guid, the ValueMember, restores the schedule that was open at the last save
        ' or before the setup dialog.
        Me.cbxSchedule.SelectedValue = OpenScheduleGUID
    End Sub

    Private Sub cbxSchedule_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxSchedule.SelectedValueChanged
        ' SelectedItem is Nothing when the list is empty. LastOpenScheduleGuid follows the
        ' selection so that the next save remembers it.
        Dim SelectedSchedule As Schedule = Me.cbxSchedule.SelectedItem

        If SelectedSchedule IsNot Nothing Then
            Me.DataManager.LastOpenScheduleGuid = SelectedSchedule.Guid
            Me.btnNewTask.Enabled = True
        Else
            Me.DataManager.LastOpenScheduleGuid = String.Empty
            Me.btnNewTask.Enabled = False
        End If

        ' The list is rebuilt before SetActiveListItem and SetTimerTime run, because both read the
        ' active task from the lvTasks items.
        Me.RefreshTaskListView()
        Me.SetStartButtonStatus()
        Me.SetTaskButtonsStatus()
        ' Another schedule brings another active task, so its countdown starts anew. Rebinding the
        ' same schedule after Schedule Setup keeps the countdown.
        If SelectedSchedule IsNot Nothing AndAlso SelectedSchedule IsNot CountdownSchedule Then
            CountdownSchedule = SelectedSchedule
            CurrentTaskDuration = TimeSpan.Zero
        End If
        Me.SetActiveListItem()
        SetTimerTime()
    End Sub

    Public ReadOnly Property SelectedSchedule() As Schedule
        Get
            Return CType(Me.cbxSchedule.SelectedItem, Schedule)
        End Get
    End Property

    Private Sub lvTasks_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvTasks.ItemActivate
        Me.ShowTaskProperties()
    End Sub

    Private Sub ShowTaskProperties()
        ' Each selected task opens its own properties dialog in turn.
        For Each Lvi As ListViewItem In Me.lvTasks.SelectedItems
            Dim T As Task = CType(Lvi.Tag, Task)
            Dim PF As New TaskPropertiesForm(T)

            If PF.ShowDialog = Windows.Forms.DialogResult.OK Then
                Lvi = T.ListViewItem
                ' An edited active task restarts its countdown; another task leaves it running.
                If T.IsActive Then CurrentTaskDuration = TimeSpan.Zero
                SetTimerTime()
            End If
            PF.Dispose()
        Next
    End Sub

    Private Sub lvTasks_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvTasks.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            TaskContextMenu.Show(lvTasks, e.X, e.Y)
        End If
    End Sub

    Private Sub lvTasks_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvTasks.SelectedIndexChanged
        Me.SetTaskButtonsStatus()
    End Sub

    Private Sub btnDeleteTask_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteTask.Click
        Me.DeleteTask()
    End Sub
    Private Sub DeleteTask()
        ' All selected tasks are removed from the schedule, and then the list is rebuilt from it.
        ' If the active task was among them, SetActiveListItem makes the first remaining task
        ' active with a fresh countdown.
        If MsgBox("Are you sure you want to delete the selected task?", MsgBoxStyle.OkCancel, "Delete confirmation") = MsgBoxResult.Ok Then
            For Each Lvi As ListViewItem In Me.lvTasks.SelectedItems
                Dim T As Task = CType(Lvi.Tag, Task)
                Me.SelectedSchedule.Tasks.Remove(T)
            Next

            Me.RefreshTaskListView()
            Me.SetStartButtonStatus()
            Me.SetTaskButtonsStatus()
            Me.SetActiveListItem()
            SetTimerTime()
        End If
    End Sub

    ''' <summary>
    ''' StartTimer and StopTimer keep the button caption matched to TaskTimer's state, which
    ''' btnStartStop_Click reads to toggle. The ampersand gives the Alt+S access key.
    ''' </summary>
    Private Sub StartTimer()
        Me.TaskTimer.Start()
        Me.btnStartStop.Text = "&Stop"
    End Sub

    Private Sub StopTimer()
        Me.TaskTimer.Stop()
        Me.btnStartStop.Text = "&Start"
    End Sub

    Private Sub SetStartButtonStatus()
        If Me.lvTasks.Items.Count > 0 Then
            Me.btnStartStop.Enabled = True
        Else
            Me.btnStartStop.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Only the first selected item sets the buttons: Up is off on the first row, Down is off on
    ''' the last, and Delete is on whenever anything is selected. With 3 items and row 2 selected,
    ''' Up is on and Down is off.
    ''' </summary>
    Private Sub SetTaskButtonsStatus()
        If Me.lvTasks.SelectedItems.Count > 0 Then
            Dim SelectedItem As ListViewItem = Me.lvTasks.SelectedItems(0)

            If SelectedItem.Index > 0 Then
                Me.btnUp.Enabled = True
            Else
                Me.btnUp.Enabled = False
            End If

            If SelectedItem.Index < Me.lvTasks.Items.Count - 1 Then
                Me.btnDown.Enabled = True
            Else
                Me.btnDown.Enabled = False
            End If

            Me.btnDeleteTask.Enabled = True
        Else
            Me.btnUp.Enabled = False
            Me.btnDown.Enabled = False
            Me.btnDeleteTask.Enabled = False
        End If
    End Sub

    Private Sub btnDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDown.Click
        ' btnDown is enabled only when a row other than the last is selected, so SelectedItems(0)
        ' exists and NewIndex stays within the shortened list.
        Dim LVSelectedItem As ListViewItem = Me.lvTasks.SelectedItems(0)

        Dim SelectedTask As Task = CType(LVSelectedItem.Tag, Task)
        Dim OldIndex As Integer = Me.SelectedSchedule.Tasks.IndexOf(SelectedTask)
        Dim NewIndex As Integer = OldIndex + 1

        ' The schedule list and the list view are moved together so that list order, which
        ' NextActiveTask follows, matches the schedule's order.
        Me.SelectedSchedule.Tasks.Remove(SelectedTask)
        Me.lvTasks.Items.Remove(LVSelectedItem)

        ' Insert runs after Remove. With OldIndex = 2 of 4 items, 3 remain and inserting at 3 puts
        ' the task last.
        Me.SelectedSchedule.Tasks.Insert(NewIndex, SelectedTask)
        Me.lvTasks.Items.Insert(NewIndex, LVSelectedItem)

        Me.btnStartStop.Focus()
    End Sub

    Private Sub btnUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUp.Click
        Dim LVSelectedItem As ListViewItem = Me.lvTasks.SelectedItems(0)

        Dim SelectedTask As Task = CType(LVSelectedItem.Tag, Task)
        ' btnUp is disabled on the first item, so NewIndex is never below zero.
        Dim OldIndex As Integer = Me.SelectedSchedule.Tasks.IndexOf(SelectedTask)
        Dim NewIndex As Integer = OldIndex - 1

        Me.SelectedSchedule.Tasks.Remove(SelectedTask)
        Me.lvTasks.Items.Remove(LVSelectedItem)

        Me.SelectedSchedule.Tasks.Insert(NewIndex, SelectedTask)
        Me.lvTasks.Items.Insert(NewIndex, LVSelectedItem)

        Me.btnStartStop.Focus()
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        Me.DeleteTask()
    End Sub

    Private Sub PropertiesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PropertiesToolStripMenuItem.Click
        Me.ShowTaskProperties()
    End Sub

    Private Sub SetActiveToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetActiveToolStripMenuItem.Click
        Me.SetActiveTask()
    End Sub

    ''' <summary>
    ''' Marks each selected row active and all others inactive, then zeroes the countdown so
    ''' SetTimerTime loads the duration of the first active task in list order. The countdown
    ''' restarts even when the task that was already active is chosen again.
    ''' </summary>
    Private Sub SetActiveTask()
        For Each LVI As ListViewItem In Me.lvTasks.Items
            Dim T As Task = CType(LVI.Tag, Task)
            If LVI.Selected = False Then
                T.IsActive = False
            Else
                T.IsActive = True
            End If

            LVI = T.ListViewItem
            CurrentTaskDuration = TimeSpan.Zero
        Next
        SetTimerTime()
    End Sub


    ''' <summary>
    ''' Clears IsActive on every task in the list and leaves only NewActiveTask active, then
    ''' restarts the countdown from its duration. SwitchToNextTask uses this overload.
    ''' </summary>
    Private Sub SetActiveTask(ByRef NewActiveTask As Task)
        For Each LVI As ListViewItem In Me.lvTasks.Items
            Dim T As Task = CType(LVI.Tag, Task)
            T.IsActive = False
            NewActiveTask.IsActive = True

            LVI = T.ListViewItem
            CurrentTaskDuration = TimeSpan.Zero
        Next
        SetTimerTime()
    End Sub


    Private Sub btnStartStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStartStop.Click
        If TaskTimer.Enabled = True Then
            Me.StopTimer()
        Else
            Me.StartTimer()
        End If
    End Sub

    Private Sub SetActiveListItem()

        ' Acts only when no task in the list is active, so an existing choice is kept. The first
        ' row is made active and the countdown zeroed for SetTimerTime to refill.
        If CurrentActiveTask Is Nothing Then
            If Me.lvTasks.Items.Count > 0 Then
                Dim LVI As ListViewItem = Me.lvTasks.Items(0)
                Dim T As Task = CType(LVI.Tag, Task)
                T.IsActive = True
                LVI = T.ListViewItem

                CurrentTaskDuration = TimeSpan.Zero
            End If
        End If

    End Sub

    ''' <summary>
    ''' Scans the list view rather than the schedule, so it finds only tasks of the schedule on
    ''' screen. With several active, the first in list order wins; it returns Nothing when none is
    ''' active or the list is empty.
    ''' </summary>
    Public ReadOnly Property CurrentActiveTask() As Task
        Get
            For Each LVI As ListViewItem In Me.lvTasks.Items
                Dim T As Task = CType(LVI.Tag, Task)
                If T.IsActive = True Then
                    Return T
                End If

            Next

            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Returns the first inactive task after the active one in list order, wrapping to the first
    ''' row. With A, B (active), C it returns C; with C active it returns A; with a single task it
    ''' returns that same task, so its countdown simply restarts.
    ''' </summary>
    Public ReadOnly Property NextActiveTask() As Task
        Get
            Dim CurrentActiveTaskFound As Boolean

            For ListViewItemIndex As Integer = 0 To Me.lvTasks.Items.Count - 1
                Dim T As Task = CType(Me.lvTasks.Items(ListViewItemIndex).Tag, Task)
                If T.IsActive Then
                    CurrentActiveTaskFound = True
                ElseIf CurrentActiveTaskFound Then
                    Return T
                End If
            Next

            Dim FirstT As Task = CType(Me.lvTasks.Items(0).Tag, Task)
            If FirstT IsNot Nothing Then
                Return FirstT
            End If

            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Time left for the active task. Zero means no duration is loaded yet; SetTimerTime fills it,
    ''' and TaskTimer_Tick takes one second off per tick.
    ''' </summary>
    Private CurrentTaskDuration As TimeSpan = TimeSpan.Zero
    ''' <summary>
    ''' The schedule whose active task CurrentTaskDuration counts down.
    ''' </summary>
    Private CountdownSchedule As Schedule
    Private Sub TaskTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TaskTimer.Tick
        ' With no active task (all deleted, say) there is nothing to count down or switch to, and
        ' Start/Stop may be disabled, so the timer stops itself.
        If Me.CurrentActiveTask Is Nothing Then
            Me.StopTimer()
            Exit Sub
        End If

        ' At zero, SwitchToNextTask activates the next task and reloads the countdown before the
        ' second is subtracted. A 5 minute next task therefore first shows 00:04:59 on the tick
        ' that switches.
        If CurrentTaskDuration.TotalSeconds = 0 Then
            SwitchToNextTask()
        End If

        CurrentTaskDuration = CurrentTaskDuration.Subtract(New TimeSpan(0, 0, 1))
        Me.lblTimer.Text = CurrentTaskDuration.ToString
    End Sub

    ''' <summary>
    ''' Where the countdown stands at zero, takes the active task's duration; then shows the time
    ''' left as TaskTimer_Tick does. With no active task it stays at zero.
    ''' </summary>
    Private Sub SetTimerTime()
        ' Duration is read as whole minutes, so a Duration of 90 gives 01:30:00. A countdown still
        ' running is left untouched, which is why callers that mean to restart it zero
        ' CurrentTaskDuration first.
        If CurrentTaskDuration.TotalSeconds = 0 AndAlso Me.CurrentActiveTask IsNot Nothing Then
            CurrentTaskDuration = New TimeSpan(0, Me.CurrentActiveTask.Duration, 0)
        End If

        Me.lblTimer.Text = CurrentTaskDuration.ToString
    End Sub

    Private Sub SwitchToNextTask()
        ' The sound plays only after a switch, with PlaySoundWhenTaskEnds on and the clip file
        ' present on disk.
        If Not Me.CurrentActiveTask Is Nothing AndAlso Not Me.NextActiveTask Is Nothing Then
            Me.SetActiveTask(Me.NextActiveTask)
            If Me.DataManager.PlaySoundWhenTaskEnds = True AndAlso IO.File.Exists(Me.DataManager.SoundClipPath) Then
                Dim MusicPlayer As New csCompactMusicLibrary.csCompactMusicLibrary
                MusicPlayer.fileToPlay = Me.DataManager.SoundClipPath
                MusicPlayer.playMusic()
            End If
        End If
    End Sub


    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        Dim AF As New AboutForm
        AF.ShowDialog()
        AF.Dispose()
    End Sub
End Class
