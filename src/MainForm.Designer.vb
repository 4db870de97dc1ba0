<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.btnExit = New System.Windows.Forms.Button
        Me.lvTasks = New System.Windows.Forms.ListView
        Me.colTask = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colDuration = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.lblTimer = New System.Windows.Forms.Label
        Me.lblTimeUntilNextTaskStarts = New System.Windows.Forms.Label
        Me.btnNewTask = New System.Windows.Forms.Button
        Me.btnStartStop = New System.Windows.Forms.Button
        Me.btnUp = New System.Windows.Forms.Button
        Me.btnDown = New System.Windows.Forms.Button
        Me.btnDeleteTask = New System.Windows.Forms.Button
        Me.cbxSchedule = New System.Windows.Forms.ComboBox
        Me.lblCurrentSchedule = New System.Windows.Forms.Label
        Me.btnScheduleSetup = New System.Windows.Forms.Button
        Me.btnOptions = New System.Windows.Forms.Button
        Me.btnAbout = New System.Windows.Forms.Button
        Me.TaskContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SetActiveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TaskTimer = New System.Windows.Forms.Timer(Me.components)
        Me.TaskContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(300, 492)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 23)
        Me.btnExit.TabIndex = 11
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'lvTasks
        '
        Me.lvTasks.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvTasks.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colTask, Me.colDuration})
        Me.lvTasks.FullRowSelect = True
        Me.lvTasks.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvTasks.HideSelection = False
        Me.lvTasks.Location = New System.Drawing.Point(12, 65)
        Me.lvTasks.MultiSelect = False
        Me.lvTasks.Name = "lvTasks"
        Me.lvTasks.Size = New System.Drawing.Size(278, 378)
        Me.lvTasks.TabIndex = 4
        Me.lvTasks.UseCompatibleStateImageBehavior = False
        Me.lvTasks.View = System.Windows.Forms.View.Details
        '
        'colTask
        '
        Me.colTask.Text = "Task"
        Me.colTask.Width = 140
        '
        'colDuration
        '
        Me.colDuration.Text = "Duration"
        Me.colDuration.Width = 110
        '
        'lblTimer
        '
        Me.lblTimer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTimer.AutoSize = True
        Me.lblTimer.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimer.Location = New System.Drawing.Point(110, 478)
        Me.lblTimer.Name = "lblTimer"
        Me.lblTimer.Size = New System.Drawing.Size(121, 32)
        Me.lblTimer.TabIndex = 3
        Me.lblTimer.Text = "00:00:00"
        '
        'lblTimeUntilNextTaskStarts
        '
        Me.lblTimeUntilNextTaskStarts.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTimeUntilNextTaskStarts.AutoSize = True
        Me.lblTimeUntilNextTaskStarts.Location = New System.Drawing.Point(110, 463)
        Me.lblTimeUntilNextTaskStarts.Name = "lblTimeUntilNextTaskStarts"
        Me.lblTimeUntilNextTaskStarts.Size = New System.Drawing.Size(132, 13)
        Me.lblTimeUntilNextTaskStarts.TabIndex = 4
        Me.lblTimeUntilNextTaskStarts.Text = "Time until next task starts: "
        '
        'btnNewTask
        '
        Me.btnNewTask.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNewTask.Enabled = False
        Me.btnNewTask.Location = New System.Drawing.Point(300, 391)
        Me.btnNewTask.Name = "btnNewTask"
        Me.btnNewTask.Size = New System.Drawing.Size(80, 23)
        Me.btnNewTask.TabIndex = 9
        Me.btnNewTask.Text = "&New"
        Me.btnNewTask.UseVisualStyleBackColor = True
        '
        'btnStartStop
        '
        Me.btnStartStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnStartStop.Enabled = False
        Me.btnStartStop.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStartStop.Location = New System.Drawing.Point(12, 459)
        Me.btnStartStop.Name = "btnStartStop"
        Me.btnStartStop.Size = New System.Drawing.Size(92, 52)
        Me.btnStartStop.TabIndex = 1
        Me.btnStartStop.Text = "&Start"
        Me.btnStartStop.UseVisualStyleBackColor = True
        '
        'btnUp
        '
        Me.btnUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUp.Enabled = False
        Me.btnUp.Location = New System.Drawing.Point(300, 65)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(80, 23)
        Me.btnUp.TabIndex = 5
        Me.btnUp.Text = "&Up"
        Me.btnUp.UseVisualStyleBackColor = True
        '
        'btnDown
        '
        Me.btnDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDown.Enabled = False
        Me.btnDown.Location = New System.Drawing.Point(300, 94)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(80, 23)
        Me.btnDown.TabIndex = 6
        Me.btnDown.Text = "Do&wn"
        Me.btnDown.UseVisualStyleBackColor = True
        '
        'btnDeleteTask
        '
        Me.btnDeleteTask.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteTask.Enabled = False
        Me.btnDeleteTask.Location = New System.Drawing.Point(300, 420)
        Me.btnDeleteTask.Name = "btnDeleteTask"
        Me.btnDeleteTask.Size = New System.Drawing.Size(80, 23)
        Me.btnDeleteTask.TabIndex = 10
        Me.btnDeleteTask.Text = "&Delete"
        Me.btnDeleteTask.UseVisualStyleBackColor = True
        '
        'cbxSchedule
        '
        Me.cbxSchedule.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxSchedule.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxSchedule.FormattingEnabled = True
        Me.cbxSchedule.Location = New System.Drawing.Point(73, 14)
        Me.cbxSchedule.Name = "cbxSchedule"
        Me.cbxSchedule.Size = New System.Drawing.Size(184, 21)
        Me.cbxSchedule.TabIndex = 2
        '
        'lblCurrentSchedule
        '
        Me.lblCurrentSchedule.AutoSize = True
        Me.lblCurrentSchedule.Location = New System.Drawing.Point(9, 19)
        Me.lblCurrentSchedule.Name = "lblCurrentSchedule"
        Me.lblCurrentSchedule.Size = New System.Drawing.Size(55, 13)
        Me.lblCurrentSchedule.TabIndex = 11
        Me.lblCurrentSchedule.Text = "Schedule:"
        '
        'btnScheduleSetup
        '
        Me.btnScheduleSetup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnScheduleSetup.Location = New System.Drawing.Point(263, 13)
        Me.btnScheduleSetup.Margin = New System.Windows.Forms.Padding(0)
        Me.btnScheduleSetup.Name = "btnScheduleSetup"
        Me.btnScheduleSetup.Size = New System.Drawing.Size(27, 23)
        Me.btnScheduleSetup.TabIndex = 3
        Me.btnScheduleSetup.Text = "->"
        Me.btnScheduleSetup.UseVisualStyleBackColor = True
        '
        'btnOptions
        '
        Me.btnOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOptions.Location = New System.Drawing.Point(300, 304)
        Me.btnOptions.Name = "btnOptions"
        Me.btnOptions.Size = New System.Drawing.Size(80, 23)
        Me.btnOptions.TabIndex = 7
        Me.btnOptions.Text = "&Options"
        Me.btnOptions.UseVisualStyleBackColor = True
        '
        'btnAbout
        '
        Me.btnAbout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbout.Location = New System.Drawing.Point(300, 333)
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(80, 23)
        Me.btnAbout.TabIndex = 8
        Me.btnAbout.Text = "&About"
        Me.btnAbout.UseVisualStyleBackColor = True
        '
        'TaskContextMenu
        '
        Me.TaskContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetActiveToolStripMenuItem, Me.DeleteToolStripMenuItem, Me.PropertiesToolStripMenuItem})
        Me.TaskContextMenu.Name = "ContextMenuStrip1"
        Me.TaskContextMenu.Size = New System.Drawing.Size(128, 70)
        '
        'SetActiveToolStripMenuItem
        '
        Me.SetActiveToolStripMenuItem.Name = "SetActiveToolStripMenuItem"
        Me.SetActiveToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.SetActiveToolStripMenuItem.Text = "Set &Active"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.DeleteToolStripMenuItem.Text = "&Delete"
        '
        'PropertiesToolStripMenuItem
        '
        Me.PropertiesToolStripMenuItem.Name = "PropertiesToolStripMenuItem"
        Me.PropertiesToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.PropertiesToolStripMenuItem.Text = "&Properties"
        '
        'TaskTimer
        '
        Me.TaskTimer.Interval = 1000
        '
        'MainForm
        '
        Me.AcceptButton = Me.btnStartStop
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(392, 527)
        Me.Controls.Add(Me.lblCurrentSchedule)
        Me.Controls.Add(Me.cbxSchedule)
        Me.Controls.Add(Me.btnDown)
        Me.Controls.Add(Me.btnScheduleSetup)
        Me.Controls.Add(Me.btnUp)
        Me.Controls.Add(Me.btnDeleteTask)
        Me.Controls.Add(Me.btnNewTask)
        Me.Controls.Add(Me.btnStartStop)
        Me.Controls.Add(Me.lblTimeUntilNextTaskStarts)
        Me.Controls.Add(Me.lblTimer)
        Me.Controls.Add(Me.lvTasks)
        Me.Controls.Add(Me.btnAbout)
        Me.Controls.Add(Me.btnOptions)
        Me.Controls.Add(Me.btnExit)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(400, 500)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Phubbles Timer"
        Me.TaskContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents lvTasks As System.Windows.Forms.ListView
    Friend WithEvents colTask As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDuration As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblTimer As System.Windows.Forms.Label
    Friend WithEvents lblTimeUntilNextTaskStarts As System.Windows.Forms.Label
    Friend WithEvents btnNewTask As System.Windows.Forms.Button
    Friend WithEvents btnStartStop As System.Windows.Forms.Button
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents btnDeleteTask As System.Windows.Forms.Button
    Friend WithEvents cbxSchedule As System.Windows.Forms.ComboBox
    Friend WithEvents lblCurrentSchedule As System.Windows.Forms.Label
    Friend WithEvents btnScheduleSetup As System.Windows.Forms.Button
    Friend WithEvents btnOptions As System.Windows.Forms.Button
    Friend WithEvents btnAbout As System.Windows.Forms.Button
    Friend WithEvents TaskContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PropertiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetActiveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TaskTimer As System.Windows.Forms.Timer

End Class
