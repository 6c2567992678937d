''' <summary>
''' Drives the main window through its labels, timer and menus: ShowMain writes the given Key=Value
''' lines as HamTime.ini in a fresh data folder and shows the window, Pump runs the message loop
''' until a label changes or time runs out, and the asserts read labels, TopMost and the timer.
''' Before a menu click that opens a modal window, WhenShown is armed so its timer acts on that
''' window from inside the dialog loop and lets the click return. The update tests serve version,
''' details and installer from a temporary folder through a file URI, and read the private RunOnExit
''' field by reflection.
''' </summary>
Public Class frmMainTests
    Inherits WindowTests

    <Fact>
    Public Sub StartShowsCallsignTimesAndCountdown()
        ' The offsets add up as -3 × 60 + 30 = -150 minutes, which the UTC label check uses;
        ' Interval=100 is the starting count.
        Dim Main As frmMain = ShowMain("CallSign=VK2TST", "UTCOffsetHours=-3", "UTCOffsetMins=30", "Interval=100")
        Assert.Contains("Starting up", File.ReadAllText(Path.Combine(Datapath, "log.txt")))
        Assert.Equal("VK2TST", Main.lblCallsign.Text)
        Assert.Equal(Format(Now, "HH:mm"), Main.lblLocalTime.Text)
        Assert.Equal(Format(Now.AddMinutes(-150), "HH:mm"), Main.lblUTC.Text)
        Assert.Equal("Remaining: 100", Main.lblLeft.Text)
        Assert.True(Main.TopMost)
        ' Waits up to 3 seconds for the count to change, then expects one step down, 100 to 99.
        Pump(3, Function() Main.lblLeft.Text <> "Remaining: 100")
        Assert.Equal("Remaining: 99", Main.lblLeft.Text)
    End Sub

    <Fact>
    Public Sub StartWithoutSettingsFileKeepsTheDefaults()
        ' No HamTime.ini is written, so the window must fall back to an empty callsign, zero
        ' offset and a count of 600.
        FreshDataFolder()
        Dim Main As frmMain = Global.HamTime2.My.Forms.frmMain
        Main.Show()
        Assert.Equal("", Main.lblCallsign.Text)
        Assert.Equal(Main.lblLocalTime.Text, Main.lblUTC.Text)
        Assert.Equal("Remaining: 600", Main.lblLeft.Text)
    End Sub

    <Fact>
    Public Sub ReminderAnnouncesAndShowsTheButton()
        ' An interval of 1 lets the reminder come due within the 5 seconds pumped below.
        Dim Main As frmMain = ShowMain("Interval=1", "MakeNoise=True")
        Main.MakeNormal()
        Pump(5, Function() Main.cmdMade.Visible)
        Assert.True(Main.cmdMade.Visible)
        Assert.Equal("Announce now!", Main.lblLeft.Text)
        Assert.True(Main.TopMost)
    End Sub

    <Fact>
    Public Sub AnnouncementMadeHidesTheButtonAndRestartsTheCountdown()
        Dim Main As frmMain = ShowMain("Interval=3")
        Pump(6, Function() Main.cmdMade.Visible)
        Pump(1.2)
        Main.cmdMade.PerformClick()
        Assert.False(Main.cmdMade.Visible)
        ' Acknowledging restarts at the full interval, 3, not at a count carried on from before.
        Assert.Equal("Remaining: 3", Main.lblLeft.Text)
    End Sub

    <Fact>
    Public Sub ClickingTheCountdownRestartsIt()
        Dim Main As frmMain = ShowMain()
        ' Pumping 1.6 seconds is expected to give exactly one decrement, 600 to 599.
        Pump(1.6)
        Assert.Equal("Remaining: 599", Main.lblLeft.Text)
        ' Labels have no PerformClick, so Click raises OnClick by reflection; the count goes back
        ' to 600.
        Click(Main.lblLeft)
        Assert.Equal("Remaining: 600", Main.lblLeft.Text)
    End Sub

    <Fact>
    Public Sub PauseStopsTheCountdownAndResumeRestartsIt()
        Dim Main As frmMain = ShowMain("Interval=100")
        Main.mnuPause.PerformClick()
        Pump(1.5)
        Assert.True(Main.mnuPause.Checked)
        Assert.Equal("Timer Paused", Main.lblLeft.Text)
        ' Cancel closes the modal settings window so the menu click returns; the timer must stay
        ' off while paused.
        WhenShown(Function(Shown) TypeOf Shown Is frmSettings, Sub(Shown) DirectCast(Shown, frmSettings).cmdCancel.PerformClick())
        Main.mnuSettings.PerformClick()
        Assert.False(Main.timerHam.Enabled)
        Assert.Equal("Timer Paused", Main.lblLeft.Text)
        Main.mnuPause.PerformClick()
        Assert.False(Main.mnuPause.Checked)
        Assert.True(Main.timerHam.Enabled)
        ' Resuming starts again from the full interval of 100.
        Assert.Equal("Remaining: 100", Main.lblLeft.Text)
    End Sub

    <Fact>
    Public Sub AboutOpensWithoutTopmostAndRestoresIt()
        Dim Main As frmMain = ShowMain()
        ' Starts True so that, if the About window is never seen, the False assert fails.
        Dim TopmostWhileOpen As Boolean = True
        WhenShown(Function(Shown) TypeOf Shown Is LibLorbetoWin.frmAbout, _
                  Sub(Shown)
                      TopmostWhileOpen = Main.TopMost
                      Shown.Close()
                  End Sub)
        Main.mnuAbout.PerformClick()
        Assert.False(TopmostWhileOpen)
        Assert.True(Main.TopMost)
    End Sub

    <Fact>
    Public Sub ViewLogWritesQueuedActionsAndOpensTheLog()
        Dim Main As frmMain = ShowMain()
        ' A desktop opener of the test's own records what it is handed.
        Dim Bin As String = Path.Combine(Datapath, "bin")
        Directory.CreateDirectory(Bin)
        ' The script writes its first argument to the file opened beside it; chmod makes it
        ' runnable, and putting its folder first on PATH lets the stub's RunFile, which starts
        ' xdg-open without the shell, find it.
        File.WriteAllText(Path.Combine(Bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > """ & Bin & "/opened""" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(Bin, "xdg-open")).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", Bin & ":" & Environment.GetEnvironmentVariable("PATH"))

        Main.ViewLogFileToolStripMenuItem1.PerformClick()
        Dim LogFile As String = Path.Combine(Datapath, "log.txt")
        Assert.Contains("Settings file: " & Path.Combine(Datapath, "HamTime.ini"), File.ReadAllText(LogFile))
        Dim Opened As String = Path.Combine(Bin, "opened")
        ' The script runs as its own process, so wait for its output; Trim drops the newline that
        ' echo adds.
        Pump(5, Function() File.Exists(Opened) AndAlso File.ReadAllText(Opened) <> "")
        Assert.Equal(LogFile, File.ReadAllText(Opened).Trim)
    End Sub

    ''' <summary>An update site of the test's own with one channel's version, details and installer.</summary>
    Private Sub MakeSite(ByVal Channel As String, ByVal Version As String, ByVal Installer As String)
        Dim Site As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Path.Combine(Site, Channel))
        File.WriteAllText(Path.Combine(Site, Channel, "version.txt"), Version)
        File.WriteAllText(Path.Combine(Site, Channel, "details.txt"), "What is new")
        File.WriteAllText(Path.Combine(Site, Channel, Installer), "installer")
        ' The stub's links append the program name, Beta for the beta check, and the file name to
        ' this URI, so Channel must match that folder name.
        Environment.SetEnvironmentVariable("UPDATE_SITE_URL", New Uri(Site).AbsoluteUri)
    End Sub

    Private Function RunOnExit(ByVal Main As frmMain) As String
        ' Reads the private field holding the installer to run on exit; it stays Nothing when
        ' nothing was downloaded.
        Return GetType(frmMain).GetField("RunOnExit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Main)
    End Function

    <Fact>
    Public Sub BetaCheckDownloadsANewerInstallerToRunOnExit()
        Dim Main As frmMain = ShowMain()
        ' 99.0 compares above the current version as System.Version; the stub resolves the
        ' installer name against the version link, so it sits in the same folder.
        MakeSite("HamTime2Beta", "99.0", "HamTime2BetaUpd.exe")
        ' Download is found by its control name; the stub's handler saves the file into the save
        ' folder and closes the dialog.
        WhenShown(Function(Shown) TypeOf Shown Is LibLorbetoWin.frmUpdater, _
                  Sub(Shown) DirectCast(Shown.Controls("cmdDownload"), Button).PerformClick())
        Main.CheckForBetaVersionToolStripMenuItem.PerformClick()
        Dim Installer As String = Path.Combine(Datapath, "HamTime2BetaUpd.exe")
        Assert.Equal("installer", File.ReadAllText(Installer))
        Assert.Equal(Installer, RunOnExit(Main))
        Assert.True(Main.TopMost)
    End Sub

    <Fact>
    Public Sub UpdateCheckDownloadsNothingWhenNotNewer()
        Dim Main As frmMain = ShowMain()
        ' 0.1 is not newer, so the stub hides Download and closing the dialog is the only way out.
        MakeSite("HamTime2", "0.1", "HamTime2Upd.exe")
        WhenShown(Function(Shown) TypeOf Shown Is LibLorbetoWin.frmUpdater, Sub(Shown) Shown.Close())
        Main.CheckForUpdateToolStripMenuItem.PerformClick()
        Assert.False(File.Exists(Path.Combine(Datapath, "HamTime2Upd.exe")))
        Assert.Null(RunOnExit(Main))
        Assert.True(Main.TopMost)
    End Sub
End Class
