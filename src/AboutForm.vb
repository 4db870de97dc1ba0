''' <summary>
''' Shows the program's name and version.
''' </summary>
Public Class AboutForm
    Private Sub AboutForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        lblVersion.Text = "Version " & Application.ProductVersion
    End Sub
End Class
