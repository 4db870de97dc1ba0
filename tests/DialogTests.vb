''' <summary>
''' The dialogs that the main window opens: New, Options and About.
''' </summary>
Public Class DialogTests
    <Fact>
    Public Sub NewAddsTheTaskAtTheEndOnlyOnOKAndOnlyWithAScheduleOpen()
        ' On an empty data folder no schedule is open, so New Task starts disabled.
        Dim Main As MainForm = OpenMainForm()
        Assert.False(Main.btnNewTask.Enabled)
        Main.Close()

        ' Cancel must drop the typed name, so the schedule's own Tasks still hold only A.
        Main = OpenMainForm(NewSchedule("Day", "A:1"))
        WhenModalOpens(Sub(Dialog)
                           Dim NewTask As NewTaskForm = CType(Dialog, NewTaskForm)
                           NewTask.txtName.Text = "Skipped"
                           NewTask.btnCancel.PerformClick()
                       End Sub)
        Main.btnNewTask.PerformClick()
        Assert.Equal("A", TaskNames(Main.SelectedSchedule))

        Dim Refused As String = Nothing
        ' Two steps on one dialog. While the refusal box is topmost, the dialog's idle handler
        ' waits. The second step runs only after the box is answered, and it tries again with 25.
        WhenModalOpens(Sub(Dialog)
                           Dim NewTask As NewTaskForm = CType(Dialog, NewTaskForm)
                           NewTask.txtName.Text = "Read"
                           NewTask.txtDuration.Text = ""
                           ' Registered before the click because the box blocks inside
                           ' PerformClick, and Title() is read once the click returns.
                           Dim Title As Func(Of String) = AnswerMsgBox(DialogResult.OK)
                           NewTask.btnOK.PerformClick()
                           Refused = Title()
                       End Sub,
                       Sub(Dialog)
                           Dim NewTask As NewTaskForm = CType(Dialog, NewTaskForm)
                           NewTask.txtDuration.Text = "25"
                           NewTask.btnOK.PerformClick()
                       End Sub)
        Main.btnNewTask.PerformClick()
        Assert.Equal("Duration too short", Refused)
        ' Read joins the end, and its row shows the 25 from the second step.
        Assert.Equal("A,Read", TaskNames(Main))
        Assert.Equal("25 min", Main.lvTasks.Items(1).SubItems(1).Text)
        Main.Close()

        ' The reopened window starts from the saved file, so Read was written by the time the
        ' first window closed.
        Main = ReopenMainForm()
        Assert.Equal("A,Read", TaskNames(Main))
        Main.Close()
    End Sub

    <Fact>
    Public Sub OptionsShowsWhatIsSavedAndKeepsAChangeOnlyOnOK()
        Dim Main As MainForm = OpenMainForm()
        ' Cancel runs first with btnCancel.wav, then OK with btnOK.wav, so the path shown later
        ' tells which click was kept.
        For Each Button As String In {"btnCancel", "btnOK"}
            WhenModalOpens(Sub(Dialog)
                               Dim Options As OptionsForm = CType(Dialog, OptionsForm)
                               Options.chkPlaySoundWhenTaskEnds.Checked = True
                               Options.txtSoundClipPath.Text = Button & ".wav"
                               CType(Options.Controls(Button), Button).PerformClick()
                           End Sub)
            Main.btnOptions.PerformClick()
        Next
        Main.Close()

        ' After a restart the dialog must show OK's values, so OK reached the DataManager and was
        ' saved, and Cancel's edit left nothing.
        Main = ReopenMainForm()
        Dim Shown As String = Nothing
        WhenModalOpens(Sub(Dialog)
                           Dim Options As OptionsForm = CType(Dialog, OptionsForm)
                           Shown = Options.chkPlaySoundWhenTaskEnds.Checked & " " & Options.txtSoundClipPath.Text
                           Options.btnCancel.PerformClick()
                       End Sub)
        Main.btnOptions.PerformClick()
        Assert.Equal("True btnOK.wav", Shown)
        Main.Close()
    End Sub

    <Fact>
    Public Sub AboutShowsTheNameAndVersionAndCloses()
        Dim Main As MainForm = OpenMainForm()
        Dim About As AboutForm = Nothing
        WhenModalOpens(Sub(Dialog)
                           ' About is kept outside the step so its labels can be checked after the
                           ' modal call returns. It is no longer visible once OK has closed it.
                           About = CType(Dialog, AboutForm)
                           About.btnOK.PerformClick()
                       End Sub)
        Main.btnAbout.PerformClick()
        Assert.Equal("Phlubbles Timer", About.lblName.Text)
        Assert.StartsWith("Version 1.0", About.lblVersion.Text)
        Assert.False(About.Visible)
        Main.Close()
    End Sub
End Class
