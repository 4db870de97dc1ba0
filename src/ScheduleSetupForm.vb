''' <summary>
''' Lets the user add, rename and delete the schedules held in a shared DataManager, showing its
''' Schedules collection in the lvSchedules list view. Each list item stores its Schedule object in
''' Tag, so renames and deletions act on the model object itself rather than matching by name.
''' LoadSchedules fills the list when the form loads. Changes go into the collection straight away,
''' but DataManager.Save runs only when the Close button is pressed.
''' </summary>
Public Class ScheduleSetupForm
    ''' <summary>
    ''' Supplied by the caller and shared with it; this form edits its Schedules and saves it.
    ''' </summary>
    Dim DataManager As DataManager
    Public Sub New(ByRef OverloadedDataManager As DataManager)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        DataManager = OverloadedDataManager
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        DataManager.Save()
        Me.Close()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim NewSchedule As New Schedule
        NewSchedule.Name = "New Schedule"
        Dim NewListViewItem As New ListViewItem
        NewListViewItem.Text = NewSchedule.Name
        NewListViewItem.Tag = NewSchedule
        ' The schedule joins the collection before the user types a name, so an edit that is
        ' cancelled or left empty keeps the name "New Schedule".
        Me.DataManager.Schedules.Add(NewSchedule)
        lvSchedules.Items.Add(NewListViewItem)
        NewListViewItem.BeginEdit()
    End Sub

    Private Sub lvSchedules_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles lvSchedules.AfterLabelEdit
        Dim LabelEditListViewItem As ListViewItem = lvSchedules.Items(e.Item)
        Dim LabelEditSchedule As Schedule = LabelEditListViewItem.Tag
        ' In VB, e.Label being Nothing (a cancelled edit) also equals String.Empty, so both a
        ' cancelled edit and a blank label leave the previous name.
        If Not e.Label = String.Empty Then
            LabelEditSchedule.Name = e.Label
        End If
    End Sub

    Private Sub lvSchedules_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvSchedules.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ScheduleContextMenu.Show(lvSchedules, e.X, e.Y)
        End If
    End Sub

    Private Sub lvSchedules_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvSchedules.SelectedIndexChanged
        If lvSchedules.SelectedItems.Count > 0 Then
            btnDelete.Enabled = True
        Else
            btnDelete.Enabled = False
        End If
    End Sub

    Private Sub DeleteSchedule()
        If MsgBox("Are you sure you want to delete the selected schedule?", MsgBoxStyle.OkCancel, "Delete confirmation") = MsgBoxResult.Ok Then
            For Each selectedListViewItem As ListViewItem In lvSchedules.SelectedItems
                Dim selectedSchedule As Schedule = selectedListViewItem.Tag
                ' The schedule's tasks are emptied before it leaves the collection.
                selectedSchedule.Tasks.Clear()
                Me.DataManager.Schedules.Remove(selectedSchedule)
                selectedListViewItem.Remove()
            Next
        End If
    End Sub
    ''' <summary>
    ''' The Delete button and the context menu's Delete item both lead to the same confirmation.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click, DeleteToolStripMenuItem.Click
        DeleteSchedule()
    End Sub

    Private Sub RenameScheduleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RenameScheduleToolStripMenuItem.Click
        For Each selectedListViewItem As ListViewItem In lvSchedules.SelectedItems
            selectedListViewItem.BeginEdit()
        Next
    End Sub

    Private Sub ScheduleSetupForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadSchedules()
    End Sub

    Private Sub LoadSchedules()
        ' Clearing first keeps a reload from adding duplicate items.
        lvSchedules.Items.Clear()
        For Each schedule As Schedule In Me.DataManager.Schedules
            Dim NewListViewItem As New ListViewItem(schedule.Name)
            NewListViewItem.Tag = schedule
            lvSchedules.Items.Add(NewListViewItem)
        Next
    End Sub
End Class
