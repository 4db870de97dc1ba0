''' <summary>
''' The jobs of the main window and the schedule setup, used through their buttons and menus.
''' </summary>
Public Class MainFormTests
    <Fact>
    Public Sub ScheduleSetupAddsRenamesAndDeletesSchedulesAndSavesOnClose()
        Dim Main As MainForm = OpenMainForm()
        Dim Titles As New List(Of String)
        Dim CountAfterCancel As Integer
        ' Two Adds give two schedules, the second is renamed to Work, and the first is deleted,
        ' once cancelled and once confirmed.
        WhenModalOpens(Sub(Dialog)
                           Dim Setup As ScheduleSetupForm = CType(Dialog, ScheduleSetupForm)
                           Setup.btnAdd.PerformClick()
                           Setup.btnAdd.PerformClick()
                           Setup.lvSchedules.Items(1).Selected = True
                           ' The menu item only begins editing in place, so the accepted text for
                           ' item 1 is delivered through the protected handler.
                           Setup.RenameScheduleToolStripMenuItem.PerformClick()
                           ' What the list view raises when the name typed in place is accepted.
                           GetType(ListView).GetMethod("OnAfterLabelEdit", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Setup.lvSchedules, {New LabelEditEventArgs(1, "Work")})

                           Setup.lvSchedules.Items(0).Selected = True
                           ' Each delete asks first, and the answer is registered just before the
                           ' click. Cancel keeps both schedules, and the menu's Delete with OK
                           ' removes the first.
                           Dim Title As Func(Of String) = AnswerMsgBox(DialogResult.Cancel)
                           Setup.btnDelete.PerformClick()
                           Titles.Add(Title())
                           CountAfterCancel = Setup.lvSchedules.Items.Count
                           Title = AnswerMsgBox(DialogResult.OK)
                           Setup.DeleteToolStripMenuItem.PerformClick()
                           Titles.Add(Title())
                           Setup.btnClose.PerformClick()
                       End Sub)
        Main.btnScheduleSetup.PerformClick()

        Assert.Equal({"Delete confirmation", "Delete confirmation"}, Titles)
        Assert.Equal(2, CountAfterCancel)
        Assert.Equal({"Work"}, Main.cbxSchedule.Items.Cast(Of Schedule).Select(Function(S) S.Name))
        ' A fresh DataManager loaded from the file shows the setup changes were on disk while the
        ' main window was still open.
        Dim Saved As New DataManager
        Saved.Load()
        Assert.Equal({"Work"}, Saved.Schedules.Select(Function(S) S.Name))
        Main.Close()
    End Sub

    <Fact>
    Public Sub ChoosingAScheduleListsItsTasksAndOpensItAgainAtTheNextStart()
        Dim Main As MainForm = OpenMainForm(NewSchedule("Home", "Dishes:5", "Laundry:3"), NewSchedule("Work", "Mail:10", "Code:50"))
        Assert.Equal("Dishes,Laundry", TaskNames(Main))
        ' A row selected in Home must not carry over into Work's list.
        Main.lvTasks.Items(1).Selected = True

        Main.cbxSchedule.SelectedIndex = 1
        Assert.Equal("Mail,Code", TaskNames(Main))
        ' Nothing is selected in the new list, so Up has nothing to move.
        Assert.False(Main.btnUp.Enabled)
        Main.Close()

        ' OpenMainForm marked Home as last open, so Work at the restart shows the switch itself
        ' was saved.
        Main = ReopenMainForm()
        Assert.Equal("Work", Main.SelectedSchedule.Name)
        Assert.Equal("Mail,Code", TaskNames(Main))
        Main.Close()
    End Sub

    <Fact>
    Public Sub UpAndDownMoveTheTaskToEitherEndAndTheButtonsFollowIt()
        Dim Main As MainForm = OpenMainForm(NewSchedule("Day", "A:1", "B:1", "C:1"))
        Main.lvTasks.Items(0).Selected = True
        Assert.False(Main.btnUp.Enabled)
        Assert.True(Main.btnDown.Enabled)

        Main.lvTasks.Items(1).Selected = True
        ' Moving B down from the middle gives A,C,B in both the list view and the schedule's
        ' Tasks. The selection follows B to the last row, so Down turns off.
        Main.btnDown.PerformClick()
        Assert.Equal("A,C,B", TaskNames(Main))
        Assert.Equal("A,C,B", TaskNames(Main.SelectedSchedule))
        Assert.True(Main.btnUp.Enabled)
        Assert.False(Main.btnDown.Enabled)

        ' Two Ups carry B from last to first: A,B,C then B,A,C, where Up turns off again.
        Main.btnUp.PerformClick()
        Main.btnUp.PerformClick()
        Assert.Equal("B,A,C", TaskNames(Main))
        Assert.Equal("B,A,C", TaskNames(Main.SelectedSchedule))
        Assert.False(Main.btnUp.Enabled)
        Main.Close()
    End Sub

    <Fact>
    Public Sub DeleteAsksThenRemovesTheTaskAndTheFirstLeftBecomesActive()
        Dim Main As MainForm = OpenMainForm(NewSchedule("Day", "A:1", "B:2"))
        Main.lvTasks.Items(0).Selected = True

        AnswerMsgBox(DialogResult.Cancel)
        Main.btnDeleteTask.PerformClick()
        Assert.Equal("A,B", TaskNames(Main))

        ' Confirming removes A, and B, the first task left, becomes active, so the timer shows its
        ' 2 minutes as 00:02:00.
        AnswerMsgBox(DialogResult.OK)
        Main.DeleteToolStripMenuItem.PerformClick()
        Assert.Equal("B", TaskNames(Main))
        Assert.Equal("B", TaskNames(Main.SelectedSchedule))
        Assert.Equal("B", Main.CurrentActiveTask.Name)
        Assert.Equal("00:02:00", Main.lblTimer.Text)
        Main.Close()
    End Sub

    <Fact>
    Public Sub PropertiesEditsNameAndDurationAndRefusesNoDurationOrName()
        Dim Main As MainForm = OpenMainForm(NewSchedule("Day", "A:1", "B:2"))
        Main.lvTasks.Items(1).Selected = True
        Dim Titles As New List(Of String)
        ' Refuse runs three times on the same dialog and picks its inputs by the number of
        ' refusals so far. 0 minutes and then an empty duration both give Duration too short. An
        ' empty name with 15 gives No name given for task.
        Dim Refuse As Action(Of Form) = Sub(Dialog)
                                            Dim Properties As TaskPropertiesForm = CType(Dialog, TaskPropertiesForm)
                                            Properties.txtName.Text = {"B", "B", ""}(Titles.Count)
                                            Properties.txtDuration.Text = {"0", "", "15"}(Titles.Count)
                                            Dim Title As Func(Of String) = AnswerMsgBox(DialogResult.OK)
                                            Properties.btnOK.PerformClick()
                                            Titles.Add(Title())
                                        End Sub
        WhenModalOpens(Refuse, Refuse, Refuse,
                       Sub(Dialog)
                           Dim Properties As TaskPropertiesForm = CType(Dialog, TaskPropertiesForm)
                           Properties.txtName.Text = "Break"
                           Properties.btnOK.PerformClick()
                       End Sub)
        Main.PropertiesToolStripMenuItem.PerformClick()

        Assert.Equal({"Duration too short", "Duration too short", "No name given for task"}, Titles)
        Assert.Equal("Break", Main.lvTasks.Items(1).Text)
        Assert.Equal("15 min", Main.lvTasks.Items(1).SubItems(1).Text)
        Assert.Equal(15, Main.SelectedSchedule.Tasks(1).Duration)
        Main.Close()
    End Sub

    <Fact>
    Public Sub SetActiveMarksTheSelectedTaskAndShowsItsDuration()
        Dim Main As MainForm = OpenMainForm(NewSchedule("Day", "A:1", "B:2"))
        ' Set Active moves the mark to B: only B's row is bold, following IsActive, and the timer
        ' shows B's 2 minutes.
        Main.lvTasks.Items(1).Selected = True
        Main.SetActiveToolStripMenuItem.PerformClick()

        Assert.Equal("B", Main.CurrentActiveTask.Name)
        Assert.False(Main.SelectedSchedule.Tasks(0).IsActive)
        Assert.True(Main.lvTasks.Items(1).Font.Bold)
        Assert.False(Main.lvTasks.Items(0).Font.Bold)
        Assert.Equal("00:02:00", Main.lblTimer.Text)
        Main.Close()
    End Sub

    <Fact>
    Public Sub StartCountsDownThenSwitchesToTheNextTaskAndWrapsAndStopHalts()
        Dim Main As MainForm = OpenMainForm(NewSchedule("Day", "A:1", "B:1"))
        Assert.Equal("00:01:00", Main.lblTimer.Text)

        Main.btnStartStop.PerformClick()
        ' The first tick takes one second off. The interval is then cut to 5 ms so the rest of the
        ' minute passes quickly.
        Assert.True(WaitFor(Function() Main.lblTimer.Text = "00:00:59"))
        Main.TaskTimer.Interval = 5
        Assert.True(WaitFor(Function() Main.CurrentActiveTask.Name = "B"))
        ' Switching to B restarts the countdown from B's full minute, so more than 50 seconds
        ' remain just after the switch.
        Assert.True(TimeSpan.Parse(Main.lblTimer.Text).TotalSeconds > 50)
        Assert.True(WaitFor(Function() Main.CurrentActiveTask.Name = "A"))

        ' Stop must freeze the display for 300 ms of handled messages, and the button reads &Start
        ' again.
        Main.btnStartStop.PerformClick()
        Dim Stopped As String = Main.lblTimer.Text
        Dim Later As Date = Now.AddMilliseconds(300)
        WaitFor(Function() Now > Later)
        Assert.Equal(Stopped, Main.lblTimer.Text)
        Assert.Equal("&Start", Main.btnStartStop.Text)
        Main.Close()
    End Sub

    <Fact>
    Public Sub ExitSavesSoTheNextStartShowsTheSameSchedulesTasksAndActiveTask()
        Dim Main As MainForm = OpenMainForm(NewSchedule("Home", "Dishes:5"), NewSchedule("Work", "Mail:10", "Code:50"))
        ' Switch to Work, move Code above Mail, then make Mail, now at index 1, the active task.
        Main.cbxSchedule.SelectedIndex = 1
        Main.lvTasks.Items(1).Selected = True
        Main.btnUp.PerformClick()
        Main.lvTasks.Items(1).Selected = True
        Main.SetActiveToolStripMenuItem.PerformClick()
        ' Exit disposes the window. The restart must show the same schedule, order, duration and
        ' active task, so Exit saved all of them, and Mail's 10 minutes read 00:10:00.
        Main.btnExit.PerformClick()
        Assert.True(Main.IsDisposed)

        Main = ReopenMainForm()
        Assert.Equal({"Home", "Work"}, Main.cbxSchedule.Items.Cast(Of Schedule).Select(Function(S) S.Name))
        Assert.Equal("Work", Main.SelectedSchedule.Name)
        Assert.Equal("Code,Mail", TaskNames(Main))
        Assert.Equal("50 min", Main.lvTasks.Items(0).SubItems(1).Text)
        Assert.Equal("Mail", Main.CurrentActiveTask.Name)
        Assert.Equal("00:10:00", Main.lblTimer.Text)
        Main.Close()
    End Sub
End Class
