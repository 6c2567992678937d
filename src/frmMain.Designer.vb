<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmMain
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
    Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdMade As System.Windows.Forms.Button
    Public WithEvents lblLeft As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents lblCallsign As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents lblUTC As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents lblLocalTime As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents timerHam As System.Windows.Forms.Timer
    Public WithEvents mnuSettings As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPause As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSeparator As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuQuit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdMade = New System.Windows.Forms.Button
        Me.lblLeft = New System.Windows.Forms.Label
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.lblCallsign = New System.Windows.Forms.Label
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.lblUTC = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.lblLocalTime = New System.Windows.Forms.Label
        Me.timerHam = New System.Windows.Forms.Timer(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPause = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.mnuQuit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckForUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DebugToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewLogFileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckForBetaVersionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdMade
        '
        Me.cmdMade.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMade.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMade.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMade.Location = New System.Drawing.Point(4, 36)
        Me.cmdMade.Name = "cmdMade"
        Me.cmdMade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMade.Size = New System.Drawing.Size(149, 29)
        Me.cmdMade.TabIndex = 8
        Me.cmdMade.Text = "Announcement Made"
        Me.ToolTip1.SetToolTip(Me.cmdMade, "When the timer fires this button appears. Once you've announced your callsign, cl" & _
                "ick this button to make it disappear.")
        Me.cmdMade.UseVisualStyleBackColor = True
        Me.cmdMade.Visible = False
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.SystemColors.Control
        Me.lblLeft.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLeft.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLeft.Location = New System.Drawing.Point(8, 12)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLeft.Size = New System.Drawing.Size(141, 21)
        Me.lblLeft.TabIndex = 7
        Me.lblLeft.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblLeft, "Click here to reset timer")
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.cmdMade)
        Me.Frame4.Controls.Add(Me.lblLeft)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(171, 106)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(157, 69)
        Me.Frame4.TabIndex = 6
        Me.Frame4.TabStop = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.lblCallsign)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(7, 106)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(157, 69)
        Me.Frame3.TabIndex = 4
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Callsign"
        '
        'lblCallsign
        '
        Me.lblCallsign.BackColor = System.Drawing.SystemColors.Control
        Me.lblCallsign.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCallsign.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCallsign.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCallsign.Location = New System.Drawing.Point(4, 20)
        Me.lblCallsign.Name = "lblCallsign"
        Me.lblCallsign.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCallsign.Size = New System.Drawing.Size(149, 41)
        Me.lblCallsign.TabIndex = 5
        Me.lblCallsign.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.lblUTC)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(171, 34)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(157, 69)
        Me.Frame2.TabIndex = 2
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "UTC Time"
        '
        'lblUTC
        '
        Me.lblUTC.BackColor = System.Drawing.SystemColors.Control
        Me.lblUTC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUTC.Font = New System.Drawing.Font("Arial", 19.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUTC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUTC.Location = New System.Drawing.Point(4, 20)
        Me.lblUTC.Name = "lblUTC"
        Me.lblUTC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUTC.Size = New System.Drawing.Size(149, 45)
        Me.lblUTC.TabIndex = 3
        Me.lblUTC.Text = "00:00:00"
        Me.lblUTC.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.lblLocalTime)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(7, 34)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(157, 69)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Local Time"
        '
        'lblLocalTime
        '
        Me.lblLocalTime.BackColor = System.Drawing.SystemColors.Control
        Me.lblLocalTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLocalTime.Font = New System.Drawing.Font("Arial", 19.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocalTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLocalTime.Location = New System.Drawing.Point(4, 20)
        Me.lblLocalTime.Name = "lblLocalTime"
        Me.lblLocalTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLocalTime.Size = New System.Drawing.Size(149, 45)
        Me.lblLocalTime.TabIndex = 1
        Me.lblLocalTime.Text = "00:00:00"
        Me.lblLocalTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'timerHam
        '
        Me.timerHam.Enabled = True
        Me.timerHam.Interval = 1000
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.ToolsToolStripMenuItem, Me.mnuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MainMenu1.Size = New System.Drawing.Size(336, 28)
        Me.MainMenu1.TabIndex = 7
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSettings, Me.mnuPause, Me.mnuSeparator, Me.mnuQuit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(44, 24)
        Me.mnuFile.Text = "File"
        '
        'mnuSettings
        '
        Me.mnuSettings.Name = "mnuSettings"
        Me.mnuSettings.Size = New System.Drawing.Size(152, 24)
        Me.mnuSettings.Text = "Settings"
        '
        'mnuPause
        '
        Me.mnuPause.Name = "mnuPause"
        Me.mnuPause.Size = New System.Drawing.Size(152, 24)
        Me.mnuPause.Text = "Pause"
        '
        'mnuSeparator
        '
        Me.mnuSeparator.Name = "mnuSeparator"
        Me.mnuSeparator.Size = New System.Drawing.Size(149, 6)
        '
        'mnuQuit
        '
        Me.mnuQuit.Name = "mnuQuit"
        Me.mnuQuit.Size = New System.Drawing.Size(152, 24)
        Me.mnuQuit.Text = "Quit"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(53, 24)
        Me.mnuHelp.Text = "Help"
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(152, 24)
        Me.mnuAbout.Text = "About"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckForUpdateToolStripMenuItem, Me.DebugToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(57, 24)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'CheckForUpdateToolStripMenuItem
        '
        Me.CheckForUpdateToolStripMenuItem.Name = "CheckForUpdateToolStripMenuItem"
        Me.CheckForUpdateToolStripMenuItem.Size = New System.Drawing.Size(193, 24)
        Me.CheckForUpdateToolStripMenuItem.Text = "Check for Update"
        '
        'DebugToolStripMenuItem
        '
        Me.DebugToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewLogFileToolStripMenuItem1, Me.CheckForBetaVersionToolStripMenuItem})
        Me.DebugToolStripMenuItem.Name = "DebugToolStripMenuItem"
        Me.DebugToolStripMenuItem.Size = New System.Drawing.Size(193, 24)
        Me.DebugToolStripMenuItem.Text = "Debug"
        '
        'ViewLogFileToolStripMenuItem1
        '
        Me.ViewLogFileToolStripMenuItem1.Name = "ViewLogFileToolStripMenuItem1"
        Me.ViewLogFileToolStripMenuItem1.Size = New System.Drawing.Size(225, 24)
        Me.ViewLogFileToolStripMenuItem1.Text = "View Log File"
        '
        'CheckForBetaVersionToolStripMenuItem
        '
        Me.CheckForBetaVersionToolStripMenuItem.Name = "CheckForBetaVersionToolStripMenuItem"
        Me.CheckForBetaVersionToolStripMenuItem.Size = New System.Drawing.Size(225, 24)
        Me.CheckForBetaVersionToolStripMenuItem.Text = "Check for Beta version"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(336, 182)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(10, 33)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "HamTime2"
        Me.Frame4.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckForUpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DebugToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewLogFileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckForBetaVersionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
