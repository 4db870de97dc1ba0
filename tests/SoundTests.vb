''' <summary>
''' The clip at the end of a task. Under Mono the framework's SoundPlayer plays through ALSA, which
''' is pointed here at a file, so what is played can be read back.
''' </summary>
Public Class SoundTests
    Private Shared ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString)
    Private Shared ReadOnly Played As String = IO.Path.Combine(Folder, "played.raw")
    Private Shared ReadOnly Clip As String = IO.Path.Combine(Folder, "clip.wav")
    Private Shared ReadOnly Samples As Byte() = Enumerable.Range(0, 32000).Select(Function(I) CByte(I Mod 200)).ToArray

    Shared Sub New()
        IO.Directory.CreateDirectory(Folder)
        IO.File.WriteAllText(IO.Path.Combine(Folder, "asound.conf"), "pcm.!default { type file; slave.pcm { type null }; file """ & Played & """; format ""raw"" }")
        Environment.SetEnvironmentVariable("ALSA_CONFIG_PATH", IO.Path.Combine(Folder, "asound.conf"))

        ' A WAV file: 16-bit mono PCM at 8000 Hz.
        Using Writer As New IO.BinaryWriter(IO.File.Create(Clip))
            Writer.Write(Text.Encoding.ASCII.GetBytes("RIFF"))
            Writer.Write(36 + Samples.Length)
            Writer.Write(Text.Encoding.ASCII.GetBytes("WAVEfmt "))
            Writer.Write(16)
            Writer.Write(CShort(1))
            Writer.Write(CShort(1))
            Writer.Write(8000)
            Writer.Write(16000)
            Writer.Write(CShort(2))
            Writer.Write(CShort(16))
            Writer.Write(Text.Encoding.ASCII.GetBytes("data"))
            Writer.Write(Samples.Length)
            Writer.Write(Samples)
        End Using
    End Sub

    ''' <summary>
    ''' Sets the options through their dialog, then counts the first task down until the second is
    ''' active.
    ''' </summary>
    Private Function RunToTheNextTask(ByVal PlaySound As Boolean, ByVal ClipPath As String) As MainForm
        Dim Main As MainForm = OpenMainForm(NewSchedule("Day", "A:1", "B:1"))
        WhenModalOpens(Sub(Dialog)
                           Dim Options As OptionsForm = CType(Dialog, OptionsForm)
                           Options.chkPlaySoundWhenTaskEnds.Checked = PlaySound
                           Options.txtSoundClipPath.Text = ClipPath
                           Options.btnOK.PerformClick()
                       End Sub)
        Main.btnOptions.PerformClick()
        IO.File.Delete(Played)

        Main.TaskTimer.Interval = 5
        Main.btnStartStop.PerformClick()
        Assert.True(WaitFor(Function() Main.CurrentActiveTask.Name = "B"))
        Main.btnStartStop.PerformClick()
        Return Main
    End Function

    <Fact>
    Public Sub TheClipPlaysWhenTheNextTaskBecomesActive()
        Dim Main As MainForm = RunToTheNextTask(True, Clip)
        ' ALSA writes the file a whole buffer at a time, so the clip is longer than one.
        Assert.True(WaitFor(Function() IO.File.Exists(Played) AndAlso New IO.FileInfo(Played).Length > 0))
        Dim Output As Byte() = IO.File.ReadAllBytes(Played)
        Assert.Equal(Samples.Take(Output.Length), Output)
        Main.Close()
    End Sub

    <Fact>
    Public Sub NothingPlaysWithTheOptionOffOrNoClipFileAndTheTaskStillSwitches()
        For Each Setting As Object() In {({False, Clip}), ({True, Clip & ".missing"})}
            Dim Main As MainForm = RunToTheNextTask(CBool(Setting(0)), CStr(Setting(1)))
            Dim Later As Date = Now.AddMilliseconds(500)
            WaitFor(Function() Now > Later)
            Assert.False(IO.File.Exists(Played))
            Main.Close()
        Next
    End Sub
End Class
