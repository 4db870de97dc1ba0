''' <summary>
''' One task of a schedule. Duration is in whole minutes.
''' </summary>
Public Class Task
    Public Property Name As String
    Public Property Duration As Integer
    Public Property IsActive As Boolean

    Private Item As ListViewItem

    ''' <summary>
    ''' The same item each time, refreshed from the task: name, duration, and bold when active.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()>
    Public ReadOnly Property ListViewItem As ListViewItem
        Get
            If Item Is Nothing Then
                Item = New ListViewItem
                Item.SubItems.Add(String.Empty)
                Item.Tag = Me
            End If
            Item.Text = Name
            Item.SubItems(1).Text = Duration & " min"
            Item.Font = New Font(Item.Font, If(IsActive, FontStyle.Bold, FontStyle.Regular))
            Return Item
        End Get
    End Property
End Class
