<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Lets the tests use the program's windows as a person would: each test gets an empty data
''' folder, and every modal box is answered by the test so that none waits.
''' </summary>
Public Module TestSupport
    ''' <summary>
    ''' Points the user's application-data folder (XDG_CONFIG_HOME under Mono) at a new, empty folder.
    ''' </summary>
    Public Sub UseNewDataFolder()
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString))
    End Sub

    ''' <summary>
    ''' Saves these schedules as the program's data, the first one open, and shows the main window.
    ''' </summary>
    Public Function OpenMainForm(ByVal ParamArray Schedules() As Schedule) As MainForm
        UseNewDataFolder()
        Dim Data As New DataManager
        Data.Schedules.AddRange(Schedules)
        If Schedules.Length > 0 Then Data.LastOpenScheduleGuid = Schedules(0).Guid
        Data.Save()
        Return ReopenMainForm()
    End Function

    ''' <summary>
    ''' Starts the main window again on the data that is saved now.
    ''' </summary>
    Public Function ReopenMainForm() As MainForm
        Dim Form As New MainForm
        Form.Show()
        Application.DoEvents()
        Return Form
    End Function

    ''' <summary>
    ''' A schedule with tasks given as "name:minutes".
    ''' </summary>
    Public Function NewSchedule(ByVal Name As String, ByVal ParamArray Tasks() As String) As Schedule
        Dim S As New Schedule With {.Name = Name}
        For Each T As String In Tasks
            S.Tasks.Add(New Task With {.Name = T.Split(":"c)(0), .Duration = CInt(T.Split(":"c)(1))})
        Next
        Return S
    End Function

    Public Function TaskNames(ByVal Form As MainForm) As String
        Return String.Join(",", Form.lvTasks.Items.Cast(Of ListViewItem).Select(Function(Item) Item.Text))
    End Function

    Public Function TaskNames(ByVal Schedule As Schedule) As String
        Return String.Join(",", Schedule.Tasks.Select(Function(T) T.Name))
    End Function

    ''' <summary>
    ''' Runs the steps, one each time the program waits for input, on the next modal form that opens
    ''' (a MsgBox or a dialog) while it is the topmost. Steps left when that form closes are not run.
    ''' </summary>
    Public Sub WhenModalOpens(ByVal ParamArray Steps() As Action(Of Form))
        Dim FormsBefore As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList
        Dim Opened As Form = Nothing
        Dim StepsRun As Integer = 0
        Dim OnIdle As EventHandler = Nothing
        OnIdle = Sub()
                     If Opened Is Nothing Then
                         Opened = Application.OpenForms.Cast(Of Form).Except(FormsBefore).FirstOrDefault(Function(F) F.Modal AndAlso F.Visible)
                         If Opened Is Nothing Then Exit Sub
                     End If
                     If Not Opened.Visible OrElse StepsRun = Steps.Length Then
                         RemoveHandler Application.Idle, OnIdle
                         Exit Sub
                     End If
                     If Application.OpenForms.Cast(Of Form).LastOrDefault(Function(F) F.Modal AndAlso F.Visible) IsNot Opened Then Exit Sub
                     StepsRun += 1
                     Steps(StepsRun - 1)(Opened)
                 End Sub
        AddHandler Application.Idle, OnIdle
    End Sub

    ''' <summary>
    ''' Answers the next MsgBox with Result, and gives back its title once it has been shown.
    ''' </summary>
    Public Function AnswerMsgBox(ByVal Result As DialogResult) As Func(Of String)
        Dim Title As String = Nothing
        WhenModalOpens(Sub(Box)
                           Title = Box.Text
                           Box.DialogResult = Result
                       End Sub)
        Return Function() Title
    End Function

    ''' <summary>
    ''' Handles window messages until Condition holds; False after ten seconds.
    ''' </summary>
    Public Function WaitFor(ByVal Condition As Func(Of Boolean)) As Boolean
        Dim Watch As Stopwatch = Stopwatch.StartNew
        Do Until Condition()
            If Watch.Elapsed.TotalSeconds > 10 Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(1)
        Loop
        Return True
    End Function
End Module
