''' <summary>
''' A stand-in for the outside csCompactMusicLibrary, which no package registry here serves. It
''' holds only what Phlubbles Timer calls and hands the playing on to System.Media.SoundPlayer,
''' so it plays WAV files.
''' </summary>
Public Class csCompactMusicLibrary
    Public fileToPlay As String

    ''' <summary>
    ''' Plays fileToPlay in the background and returns at once.
    ''' </summary>
    Public Sub playMusic()
        Call New System.Media.SoundPlayer(fileToPlay).Play()
    End Sub
End Class
