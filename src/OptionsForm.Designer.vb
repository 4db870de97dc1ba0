<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionsForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.chkPlaySoundWhenTaskEnds = New System.Windows.Forms.CheckBox()
        Me.lblSoundClipPath = New System.Windows.Forms.Label()
        Me.txtSoundClipPath = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(142, 91)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(228, 91)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'chkPlaySoundWhenTaskEnds
        '
        Me.chkPlaySoundWhenTaskEnds.AutoSize = True
        Me.chkPlaySoundWhenTaskEnds.Location = New System.Drawing.Point(15, 15)
        Me.chkPlaySoundWhenTaskEnds.Name = "chkPlaySoundWhenTaskEnds"
        Me.chkPlaySoundWhenTaskEnds.Size = New System.Drawing.Size(160, 17)
        Me.chkPlaySoundWhenTaskEnds.TabIndex = 1
        Me.chkPlaySoundWhenTaskEnds.Text = "Play a sound when a task ends"
        Me.chkPlaySoundWhenTaskEnds.UseVisualStyleBackColor = True
        '
        'lblSoundClipPath
        '
        Me.lblSoundClipPath.AutoSize = True
        Me.lblSoundClipPath.Location = New System.Drawing.Point(12, 44)
        Me.lblSoundClipPath.Name = "lblSoundClipPath"
        Me.lblSoundClipPath.Size = New System.Drawing.Size(60, 13)
        Me.lblSoundClipPath.TabIndex = 5
        Me.lblSoundClipPath.Text = "Sound clip:"
        '
        'txtSoundClipPath
        '
        Me.txtSoundClipPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSoundClipPath.Location = New System.Drawing.Point(93, 41)
        Me.txtSoundClipPath.Name = "txtSoundClipPath"
        Me.txtSoundClipPath.Size = New System.Drawing.Size(215, 20)
        Me.txtSoundClipPath.TabIndex = 2
        '
        'OptionsForm
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(320, 126)
        Me.Controls.Add(Me.txtSoundClipPath)
        Me.Controls.Add(Me.lblSoundClipPath)
        Me.Controls.Add(Me.chkPlaySoundWhenTaskEnds)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OptionsForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chkPlaySoundWhenTaskEnds As System.Windows.Forms.CheckBox
    Friend WithEvents lblSoundClipPath As System.Windows.Forms.Label
    Friend WithEvents txtSoundClipPath As System.Windows.Forms.TextBox
End Class
