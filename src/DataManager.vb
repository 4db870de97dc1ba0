''' <summary>
''' Keeps the schedules and the options in one XML file in the user's application-data folder.
''' </summary>
Public Class DataManager
    Public Property Schedules As New List(Of Schedule)
    Public Property LastOpenScheduleGuid As String = String.Empty
    Public Property PlaySoundWhenTaskEnds As Boolean
    Public Property SoundClipPath As String = String.Empty

    Private Shared ReadOnly Property FilePath As String
        Get
            Return IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "PhlubblesTimer", "Data.xml")
        End Get
    End Property

    ''' <summary>
    ''' With no file yet, everything keeps its default and the list stays empty.
    ''' </summary>
    Public Sub Load()
        If Not IO.File.Exists(FilePath) Then Exit Sub

        Dim Saved As DataManager
        Using Reader As New IO.StreamReader(FilePath)
            Saved = CType(New Xml.Serialization.XmlSerializer(GetType(DataManager)).Deserialize(Reader), DataManager)
        End Using
        Me.Schedules = Saved.Schedules
        Me.LastOpenScheduleGuid = Saved.LastOpenScheduleGuid
        Me.PlaySoundWhenTaskEnds = Saved.PlaySoundWhenTaskEnds
        Me.SoundClipPath = Saved.SoundClipPath
    End Sub

    Public Sub Save()
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(FilePath))
        Using Writer As New IO.StreamWriter(FilePath)
            Call New Xml.Serialization.XmlSerializer(GetType(DataManager)).Serialize(Writer, Me)
        End Using
    End Sub
End Class
