''' <summary>
''' Edits the sound options. Only OK writes them back to the DataManager.
''' </summary>
Public Class OptionsForm
    Dim DataManager As DataManager

    Public Sub New(ByRef OverloadedDataManager As DataManager)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        DataManager = OverloadedDataManager
    End Sub

    Private Sub OptionsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        chkPlaySoundWhenTaskEnds.Checked = DataManager.PlaySoundWhenTaskEnds
        txtSoundClipPath.Text = DataManager.SoundClipPath
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        DataManager.PlaySoundWhenTaskEnds = chkPlaySoundWhenTaskEnds.Checked
        DataManager.SoundClipPath = txtSoundClipPath.Text
    End Sub
End Class
