''' <summary>
''' Writes the fields back to Task only when OK passes both checks.
''' </summary>
Public Class TaskPropertiesForm
    Public Task As Task
    Delegate Sub DurationTooShortEventHandler()
    Public Event DurationTooShort As DurationTooShortEventHandler
    Delegate Sub NoNameEventHandler()
    Public Event NoName As NoNameEventHandler

    Public Sub New(ByRef OverloadedTask As Task)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Task = OverloadedTask
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Opacity = 100
        Me.Visible = False
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' btnOK carries no DialogResult: only OK closes the dialog, so a refusal keeps it open for
        ' correction. Mono closes a dialog as soon as any DialogResult other than None is set.
        If Val(txtDuration.Text) = 0 Then
            RaiseEvent DurationTooShort()
            Me.DialogResult = Windows.Forms.DialogResult.None
        ElseIf txtName.Text = "" Then
            NoNameError()
            Me.DialogResult = Windows.Forms.DialogResult.None
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Task.Name = txtName.Text
            Task.Duration = txtDuration.Text
            Close()
        End If
    End Sub

    Private Sub txtDuration_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDuration.KeyPress
        ' Only digits and control keys such as Backspace get through.
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar)) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Raised by btnOK_Click through DurationTooShort.
    ''' </summary>
    Private Sub DurationTooShortError() Handles Me.DurationTooShort
        MsgBox("Duration too short! It must be at least 1 minute.", MsgBoxStyle.Information, "Duration too short")
        txtDuration.Focus()
        txtDuration.SelectAll()
    End Sub
    Private Sub NoNameError() Handles Me.NoName
        MsgBox("No name given for task.", MsgBoxStyle.Information, "No name given for task")
        txtName.Focus()
        txtName.SelectAll()
    End Sub
    ''' <summary>
    ''' Task must be set before the form loads, as its name and duration fill the fields here.
    ''' </summary>
    Private Sub TaskPropertiesForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        txtName.Text = Task.Name
        txtDuration.Text = Task.Duration
        txtName.SelectAll()
    End Sub
End Class
