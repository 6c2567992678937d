' A countdown reminder window: a timer repeatedly calls TimerFired, which redraws the local and
' UTC clocks and the seconds remaining. Once more than the configured interval (default 600
' seconds) has passed since LastAnn, it restarts the countdown and calls Reminder, which raises
' the window, optionally plays a sound and shows the acknowledge button. Clicking that button or
' the remaining-time label, resuming from pause, or closing the settings dialog all restart the
' countdown by setting LastAnn to the current time. Settings come from an ini file in the local
' application folder at start-up and are saved after the settings dialog. The updater reports an
' installer path, which ExitProg runs just before ending the process.
Option Strict Off
Option Explicit On

Imports LibLorbeto.SJFile
Imports LibLorbetoWin.Globals.modGlobals

Friend Class frmMain
    Inherits System.Windows.Forms.Form
    Private Const Modulename As String = "frmMain"

    Private Settings_File As String

    ''' <summary>
    ''' Moment the countdown was last restarted; every elapsed-time calculation in ShowTime and
    ''' TimerFired measures from it.
    ''' </summary>
    Private LastAnn As Date = Now

    Private WithEvents Updater As LibLorbetoWin.frmUpdater = New LibLorbetoWin.frmUpdater(False)

    Const ProgName As String = "HamTime2"
    ''' <summary>
    ''' Path of a downloaded installer, set only by the updater's InstallFile event; while it is
    ''' unset, ExitProg runs nothing.
    ''' </summary>
    Private RunOnExit As String

    Private Sub cmdMade_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMade.Click
        cmdMade.Visible = False
        LastAnn = Now()
        Call ShowTime()
    End Sub

    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Datapath = cSpecialFolders.LocalAppFolderNoVersion()
        cFile.MkMissingDir(Datapath)

        cLog.OverrideLogFilename(System.IO.Path.Combine(Datapath, "log.txt"))
        cLog.LogEvent("Starting up")

        Try
            Settings_File = IO.Path.Combine(Datapath, "HamTime.ini")
        Catch ex As Exception
        End Try
        cLog.AddAction("Settings file: " & Settings_File)

        Try
            ' Load failures are swallowed, so every later sGet call falls back to the default
            ' value it supplies.
            cSettings.LoadSettings(Settings_File)
        Catch ex As Exception
        End Try

        lblCallsign.Text = cSettings.sGet("CallSign", "")

        LastAnn = Now()   'Initialize prior to starting the timer
        timerHam.Start()
        ' Runs once straight away so the labels are filled in without waiting a full timer period
        ' for the first tick.
        TimerFired()

        Try
            If cSettings.sGet("AlwaysOnTop", True) Then MakeTopmost()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub frmMain_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only closes started by the user are cancelled and sent through ExitProg, so a pending
        ' installer is launched; closes for any other reason go ahead without it.
        If eventArgs.CloseReason = System.Windows.Forms.CloseReason.UserClosing Then
            eventArgs.Cancel = True
            Call ExitProg()
        End If
    End Sub

    Private Sub lblLeft_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblLeft.Click
        LastAnn = Now()
        Call ShowTime()
    End Sub

    Public Sub mnuAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAbout.Click
        ' Topmost is cleared while the modal About dialog is open and is restored afterwards only
        ' if AlwaysOnTop is set.
        MakeNormal()

        Dim dlg As New LibLorbetoWin.frmAbout
        dlg.ShowDialog()
        dlg.Dispose()

        If cSettings.sGet("AlwaysOnTop", True) Then MakeTopmost()

    End Sub

    Public Sub mnuPause_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPause.Click
        ' The menu check mark holds the pause state: checked means the timer is disabled. Resuming
        ' starts a fresh countdown instead of continuing the old one.
        If mnuPause.Checked = True Then
            mnuPause.Checked = False
            timerHam.Enabled = True
            LastAnn = Now()
            Call ShowTime()
        Else
            mnuPause.Checked = True
            timerHam.Enabled = False
            lblLeft.Text = "Timer Paused"
        End If
    End Sub

    Public Sub mnuQuit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuQuit.Click
        Call ExitProg()
    End Sub

    Public Sub mnuSettings_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSettings.Click
        timerHam.Stop()

        Dim frm As New frmSettings
        MakeNormal()
        frm.ShowDialog()
        frm.Dispose()

        'save!
        Try
            cSettings.SaveSettings(Settings_File)
        Catch ex As Exception
            ' A failed save is only logged; the form carries on reading values through cSettings.
            cLog.AddAction("Unable to save settings")
        End Try

        If cSettings.sGet("AlwaysOnTop", True) Then MakeTopmost()

        lblCallsign.Text = cSettings.sGet("CallSign", "")
        LastAnn = Now()   'Avoid confusion    
        Call ShowTime()
        If mnuPause.Checked Then lblLeft.Text = "Timer Paused" Else timerHam.Start()

    End Sub

    Private Sub timerHam_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles timerHam.Tick
        TimerFired()

    End Sub

    Private Sub Reminder()
        ' Any failing step, such as a missing Alarm.wav, is logged and execution resumes at the
        ' next line, so the acknowledge button is still shown.
        On Error GoTo L0
        If cSettings.sGet("AlwaysOnTop", True) Then MakeTopmost()
        If cSettings.sGet("MakeNoise", False) Then cSound.PlayWav(System.IO.Path.Combine(My.Application.Info.DirectoryPath, "Alarm.wav"))
        cmdMade.Visible = True
        My.Application.DoEvents()
        Exit Sub
L0:
        cLog.AddAction(Err.Description, System.Reflection.MethodBase.GetCurrentMethod)
        Resume Next
    End Sub

    Private Sub TimerFired()
        ShowTime()
        Dim Interval As Integer = cSettings.sGet("Interval", 600)
        ' Comparison is strictly greater: with LastAnn at 10:00:00 and Interval 600, a tick at
        ' 10:10:00.5 gives 600.5 seconds and fires, but a tick at exactly 10:10:00 does not.
        If Now.Subtract(LastAnn).TotalSeconds > Interval Then
            ' Reset before Reminder, so the next countdown starts at once even if the user never
            ' clicks the acknowledge button.
            LastAnn = Now()
            lblLeft.Text = "Announce now!"
            My.Application.DoEvents()
            Reminder()
        End If
    End Sub

    Private Sub ShowTime()
        Try
            lblLocalTime.Text = Format(Now(), "HH:mm")
            lblUTC.Text = Format(UTCTime(Now()), "HH:mm")

            Dim Interval As Double = cSettings.sGet("Interval", 600)

            ' Computed as a Double and narrowed to Integer, which rounds: 600 minus 125.4 elapsed
            ' seconds gives 474.6, shown as 475.
            Dim TimeLeft As Integer = Interval - Now.Subtract(LastAnn).TotalSeconds

            lblLeft.Text = "Remaining: " & TimeLeft
            My.Application.DoEvents()
        Catch ex As Exception

        End Try
        
    End Sub

    Private Sub CheckForUpdate(ByVal SuppressForm As Boolean, ByVal Beta As Boolean)
        ' Beta selects both the links and the installer file name; the download folder is
        ' Datapath, and the running version and product name are passed along.
        Dim VersionLink = cWWW.GenVersionLink(ProgName, Beta)
        Dim DetailsLink = cWWW.GenDetailsLink(ProgName, Beta)

        Dim InstallFilename As String
        If Beta Then
            InstallFilename = "HamTime2BetaUpd.exe"
        Else
            InstallFilename = "HamTime2Upd.exe"
        End If

        Updater.CheckForUpdate(SuppressForm, _
                               VersionLink, _
                               DetailsLink, _
                               InstallFilename, _
                               Datapath, _
                               My.Application.Info.Version.ToString, _
                               My.Application.Info.ProductName)

    End Sub

    Private Sub Updater_NewVersionAvailable( _
                                            ByVal VersionString As String) _
                                            Handles Updater.NewVersionAvailable

    End Sub

    Public Sub Updater_Finished() Handles Updater.Finished
        cLog.LogEvent("Updater has finished.")
    End Sub

    Public Sub Updater_Status(ByVal Message As String) Handles Updater.Status
    End Sub

    Public Sub Updater_InstallFile( _
            ByVal SaveToFolder As String, _
            ByVal UpdateFilename As String) Handles Updater.InstallFile
        ' Only records the path; the installer is started later by ExitProg.
        RunOnExit = IO.Path.Combine(SaveToFolder, UpdateFilename)
    End Sub

    Public Sub Updater_Formclosed() Handles Updater.FormClosed
        ' Restores topmost, which the update menu handlers cleared through MakeNormal.
        If cSettings.sGet("AlwaysOnTop", True) Then MakeTopmost()
    End Sub

    Private Sub ExitProg()
        ' The timer is disabled first so no tick runs during shutdown; End then stops the process
        ' immediately.
        timerHam.Enabled = False
        If RunOnExit <> "" Then cFile.RunFile(RunOnExit, Datapath)
        End
    End Sub

    Public Sub MakeTopmost()
        TopMost = True
    End Sub

    Public Sub MakeNormal()
        TopMost = False
    End Sub

    Private Sub ViewLogFileToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewLogFileToolStripMenuItem1.Click
        ' Writes out the recorded actions before the log file is opened for viewing.
        cLog.WriteActionsToLog()
        cFile.RunFile(cLog.CurrentLogFilename)
    End Sub

    Private Sub CheckForUpdateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForUpdateToolStripMenuItem.Click
        MakeNormal()
        CheckForUpdate(False, False)
    End Sub

    Private Sub CheckForBetaVersionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForBetaVersionToolStripMenuItem.Click
        MakeNormal()
        CheckForUpdate(False, True)
    End Sub

End Class
