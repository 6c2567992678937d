Imports LibLorbetoWin.Globals.modGlobals

''' <summary>
''' Dialog that shows the reminder, UTC offset, sound, always-on-top and call sign settings from
''' cSettings on Load, and writes them back only when Save passes its three range checks.
''' </summary>
Friend Class frmSettings
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' Close, not Hide: under Mono a hidden dialog leaves the main window disabled.
        Me.Close()
        ' DoEvents lets pending window messages run right after the dialog closes, before the
        ' handler returns.
        My.Application.DoEvents()
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        ' With errors resumed, a failing sSet call is skipped silently and the remaining saves and
        ' Close still run.
        On Error Resume Next

        ' Val reads only a leading number, so "abc" counts as zero and is refused; the checks and
        ' the saves read the same rounded number.
        If CInt(Val(txtReminderInterval.Text)) <= 0 Then
            MsgBox("Please set the reminder interval to something greater than zero")
            Exit Sub
        End If
        ' Example: "12.4" rounds to 12 and passes, while "12.6" rounds to 13 and is refused.
        If (CInt(Val(txtUTCOffsetHour.Text)) < -12) Or (CInt(Val(txtUTCOffsetHour.Text)) > 12) Then
            MsgBox("UTC offset must be within the range -12 to 12")
            Exit Sub
        End If
        ' Minutes are checked apart from the hour's sign, so any value from -30 to 30 goes with
        ' any hour.
        If (CInt(Val(txtUTCOffsetMin.Text)) < -30) Or (CInt(Val(txtUTCOffsetMin.Text)) > 30) Then
            MsgBox("UTC minutes offset must be within the range -30 to 30")
            Exit Sub
        End If
        cSettings.sSet("Interval", CInt(Val(txtReminderInterval.Text)))
        cSettings.sSet("UTCOffsetHours", CInt(Val(txtUTCOffsetHour.Text)))
        cSettings.sSet("UTCOffsetMins", CInt(Val(txtUTCOffsetMin.Text)))
        cSettings.sSet("MakeNoise", IIf(chkSound.CheckState = System.Windows.Forms.CheckState.Checked, True, False))
        cSettings.sSet("AlwaysOnTop", IIf(chkAlwaysOnTop.CheckState = System.Windows.Forms.CheckState.Checked, True, False))
        ' The call sign is stored exactly as typed, with no check or trimming.
        cSettings.sSet("CallSign", txtCallSign.Text)
        Me.Close()
        My.Application.DoEvents()
    End Sub

    Private Sub frmSettings_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Forms.frmMain.Icon
        ' These defaults match the designer's initial values.
        txtReminderInterval.Text = Trim(cSettings.sGet("Interval", 600))
        txtUTCOffsetHour.Text = Trim(cSettings.sGet("UTCOffsetHours", 0))
        txtUTCOffsetMin.Text = Trim(cSettings.sGet("UTCOffsetMins", 0))
        ' The stored value is used directly as the IIf condition, so it must convert to a Boolean.
        chkSound.CheckState = IIf(cSettings.sGet("MakeNoise", False), System.Windows.Forms.CheckState.Checked, System.Windows.Forms.CheckState.Unchecked)
        chkAlwaysOnTop.CheckState = IIf(cSettings.sGet("AlwaysOnTop", True), System.Windows.Forms.CheckState.Checked, System.Windows.Forms.CheckState.Unchecked)
        txtCallSign.Text = cSettings.sGet("CallSign", "")
    End Sub
End Class
