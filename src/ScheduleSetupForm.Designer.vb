<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ScheduleSetupForm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ScheduleSetupForm))
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lvSchedules = New System.Windows.Forms.ListView()
        Me.colScheduleName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.ScheduleContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RenameScheduleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScheduleContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(228, 166)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 23)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lvSchedules
        '
        Me.lvSchedules.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colScheduleName})
        Me.lvSchedules.FullRowSelect = True
        Me.lvSchedules.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvSchedules.HideSelection = False
        Me.lvSchedules.LabelEdit = True
        Me.lvSchedules.Location = New System.Drawing.Point(12, 12)
        Me.lvSchedules.MultiSelect = False
        Me.lvSchedules.Name = "lvSchedules"
        Me.lvSchedules.Size = New System.Drawing.Size(296, 138)
        Me.lvSchedules.TabIndex = 1
        Me.lvSchedules.UseCompatibleStateImageBehavior = False
        Me.lvSchedules.View = System.Windows.Forms.View.Details
        '
        'colScheduleName
        '
        Me.colScheduleName.Text = "Name"
        Me.colScheduleName.Width = 260
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.Location = New System.Drawing.Point(12, 166)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Enabled = False
        Me.btnDelete.Location = New System.Drawing.Point(93, 166)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'ScheduleContextMenu
        '
        Me.ScheduleContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RenameScheduleToolStripMenuItem, Me.DeleteToolStripMenuItem})
        Me.ScheduleContextMenu.Name = "ScheduleContextMenu"
        Me.ScheduleContextMenu.Size = New System.Drawing.Size(118, 48)
        '
        'RenameScheduleToolStripMenuItem
        '
        Me.RenameScheduleToolStripMenuItem.Name = "RenameScheduleToolStripMenuItem"
        Me.RenameScheduleToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.RenameScheduleToolStripMenuItem.Text = "&Rename"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.DeleteToolStripMenuItem.Text = "&Delete"
        '
        'ScheduleSetupForm
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(320, 201)
        Me.Controls.Add(Me.lvSchedules)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ScheduleSetupForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Setup schedule"
        Me.ScheduleContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lvSchedules As System.Windows.Forms.ListView
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents colScheduleName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ScheduleContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RenameScheduleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
