<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmSettings
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents chkAlwaysOnTop As System.Windows.Forms.CheckBox
	Public WithEvents txtUTCOffsetMin As System.Windows.Forms.TextBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents txtUTCOffsetHour As System.Windows.Forms.TextBox
	Public WithEvents chkSound As System.Windows.Forms.CheckBox
	Public WithEvents txtReminderInterval As System.Windows.Forms.TextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.txtUTCOffsetMin = New System.Windows.Forms.TextBox
		Me.txtUTCOffsetHour = New System.Windows.Forms.TextBox
		Me.chkAlwaysOnTop = New System.Windows.Forms.CheckBox
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdSave = New System.Windows.Forms.Button
		Me.chkSound = New System.Windows.Forms.CheckBox
		Me.txtReminderInterval = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.txtCallSign = New System.Windows.Forms.TextBox
		Me.SuspendLayout()
		Me.txtUTCOffsetMin.AcceptsReturn = True
		Me.txtUTCOffsetMin.BackColor = System.Drawing.SystemColors.Window
		Me.txtUTCOffsetMin.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtUTCOffsetMin.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtUTCOffsetMin.Location = New System.Drawing.Point(297, 81)
		Me.txtUTCOffsetMin.MaxLength = 2
		Me.txtUTCOffsetMin.Name = "txtUTCOffsetMin"
		Me.txtUTCOffsetMin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtUTCOffsetMin.Size = New System.Drawing.Size(42, 29)
		Me.txtUTCOffsetMin.TabIndex = 9
		Me.txtUTCOffsetMin.Text = "0"
		Me.txtUTCOffsetMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me.txtUTCOffsetMin, "Offset minutes from -30 to 30")
		Me.txtUTCOffsetHour.AcceptsReturn = True
		Me.txtUTCOffsetHour.BackColor = System.Drawing.SystemColors.Window
		Me.txtUTCOffsetHour.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtUTCOffsetHour.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtUTCOffsetHour.Location = New System.Drawing.Point(252, 81)
		Me.txtUTCOffsetHour.MaxLength = 3
		Me.txtUTCOffsetHour.Name = "txtUTCOffsetHour"
		Me.txtUTCOffsetHour.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtUTCOffsetHour.Size = New System.Drawing.Size(42, 29)
		Me.txtUTCOffsetHour.TabIndex = 4
		Me.txtUTCOffsetHour.Text = "0"
		Me.txtUTCOffsetHour.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me.txtUTCOffsetHour, "This is the offset from your local time zone to UTC. Range is from -12 to 12")
		Me.chkAlwaysOnTop.BackColor = System.Drawing.SystemColors.Control
		Me.chkAlwaysOnTop.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkAlwaysOnTop.Checked = True
		Me.chkAlwaysOnTop.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkAlwaysOnTop.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkAlwaysOnTop.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAlwaysOnTop.Location = New System.Drawing.Point(134, 173)
		Me.chkAlwaysOnTop.Name = "chkAlwaysOnTop"
		Me.chkAlwaysOnTop.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkAlwaysOnTop.Size = New System.Drawing.Size(174, 29)
		Me.chkAlwaysOnTop.TabIndex = 10
		Me.chkAlwaysOnTop.Text = "Always on top"
		Me.chkAlwaysOnTop.UseVisualStyleBackColor = False
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(14, 260)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(96, 44)
		Me.cmdCancel.TabIndex = 6
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = True
		Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSave.Location = New System.Drawing.Point(243, 260)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSave.Size = New System.Drawing.Size(96, 44)
		Me.cmdSave.TabIndex = 5
		Me.cmdSave.Text = "Save"
		Me.cmdSave.UseVisualStyleBackColor = True
		Me.chkSound.BackColor = System.Drawing.SystemColors.Control
		Me.chkSound.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkSound.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkSound.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkSound.Location = New System.Drawing.Point(56, 131)
		Me.chkSound.Name = "chkSound"
		Me.chkSound.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkSound.Size = New System.Drawing.Size(252, 34)
		Me.chkSound.TabIndex = 2
		Me.chkSound.Text = "Play a sound on reminder"
		Me.chkSound.UseVisualStyleBackColor = False
		Me.txtReminderInterval.AcceptsReturn = True
		Me.txtReminderInterval.BackColor = System.Drawing.SystemColors.Window
		Me.txtReminderInterval.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtReminderInterval.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtReminderInterval.Location = New System.Drawing.Point(252, 23)
		Me.txtReminderInterval.MaxLength = 4
		Me.txtReminderInterval.Name = "txtReminderInterval"
		Me.txtReminderInterval.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtReminderInterval.Size = New System.Drawing.Size(86, 29)
		Me.txtReminderInterval.TabIndex = 0
		Me.txtReminderInterval.Text = "600"
		Me.txtReminderInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(154, 212)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(92, 27)
		Me.Label3.TabIndex = 8
		Me.Label3.Text = "Callsign:"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(28, 81)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(218, 27)
		Me.Label2.TabIndex = 3
		Me.Label2.Text = "UTC Offset (Hours/Minutes):"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(3, 23)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(242, 27)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "Reminder Interval (in seconds):"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.txtCallSign.Location = New System.Drawing.Point(252, 213)
		Me.txtCallSign.Name = "txtCallSign"
		Me.txtCallSign.Size = New System.Drawing.Size(85, 29)
		Me.txtCallSign.TabIndex = 11
		Me.txtCallSign.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.AutoScaleDimensions = New System.Drawing.SizeF(9!, 21!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(352, 318)
		Me.Controls.Add(Me.txtCallSign)
		Me.Controls.Add(Me.chkAlwaysOnTop)
		Me.Controls.Add(Me.txtUTCOffsetMin)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdSave)
		Me.Controls.Add(Me.txtUTCOffsetHour)
		Me.Controls.Add(Me.chkSound)
		Me.Controls.Add(Me.txtReminderInterval)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(3, 26)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmSettings"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Settings"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents txtCallSign As System.Windows.Forms.TextBox
#End Region 
End Class
