''' <summary>
''' A named list of tasks in their order. Guid identifies the schedule across save and load.
''' </summary>
Public Class Schedule
    Public Property Name As String
    Public Property Guid As String = System.Guid.NewGuid.ToString
    Public Property Tasks As New List(Of Task)
End Class
