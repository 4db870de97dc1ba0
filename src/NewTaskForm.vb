''' <summary>
''' TaskPropertiesForm for a new task: on OK the task joins the end of the schedule's Tasks.
''' </summary>
Public Class NewTaskForm
    Inherits TaskPropertiesForm

    Private Schedule As Schedule

    Public Sub New(ByVal OverloadedSchedule As Schedule)
        ' Starts at the one minute that txtDuration shows by default, not at a refused 0.
        MyBase.New(New Task With {.Duration = 1})

        Me.Text = "New Task"
        Schedule = OverloadedSchedule
    End Sub

    Public ReadOnly Property NewCreatedTask() As Task
        Get
            Return Me.Task
        End Get
    End Property

    ''' <summary>
    ''' Runs after TaskPropertiesForm.btnOK_Click, which sets OK only once both checks pass.
    ''' </summary>
    Private Sub AddNewTask(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            Schedule.Tasks.Add(Me.Task)
        End If
    End Sub
End Class
