''' <summary>
''' TaskPropertiesForm for a new task: on OK the task joins the end of the schedule's Tasks.
''' </summary>
Public Class NewTaskForm
    Inherits TaskPropertiesForm

    Private Schedule As Schedule

    Public Sub New(ByVal OverloadedSchedule As Schedule)
        MyBase.New(New Task)

        Me.Text = "New Task"
        Schedule = OverloadedSchedule
    End Sub

    Public ReadOnly Property NewCreatedTask() As Task
        Get
            Return Me.Task
        End Get
    End Property

    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            Schedule.Tasks.Add(Me.Task)
        End If

        MyBase.OnFormClosed(e)
    End Sub
End Class
