''' <summary>
''' Tests the settings window's Save, Cancel and input checks. Opened from the main menu it is
''' modal, so edits and the Save or Cancel run from a WhenShown timer armed before the click. The
''' refusal cases show it modeless instead, so Save returns while it stays open.
''' </summary>
Public Class frmSettingsTests
    Inherits WindowTests

    Private Sub WhenSettingsShown(ByVal Act As Action(Of frmSettings))
        WhenShown(Function(Shown) TypeOf Shown Is frmSettings, Sub(Shown) Act(DirectCast(Shown, frmSettings)))
    End Sub

    <Fact>
    Public Sub SaveStoresTheValuesAndShowsThem()
        Dim Main As frmMain = ShowMain("CallSign=OLD", "Interval=100")
        Dim ShownValues As String = Nothing
        ' Records what the window shows before editing, proving it loads the current values.
        WhenSettingsShown(Sub(Settings)
                              ShownValues = Settings.txtCallSign.Text & " " & Settings.txtReminderInterval.Text
                              Settings.txtReminderInterval.Text = "30"
                              Settings.txtUTCOffsetHour.Text = "-3"
                              Settings.txtUTCOffsetMin.Text = "15"
                              Settings.txtCallSign.Text = "VK2NEW"
                              Settings.cmdSave.PerformClick()
                          End Sub)
        Main.mnuSettings.PerformClick()
        Assert.Equal("OLD 100", ShownValues)
        Assert.Equal("VK2NEW", Main.lblCallsign.Text)
        ' -3 hours and 15 minutes add up to -180 + 15 = -165 minutes.
        Assert.Equal(Format(Now.AddMinutes(-165), "HH:mm"), Main.lblUTC.Text)
        Assert.Equal("Remaining: 30", Main.lblLeft.Text)
        Dim Saved() As String = File.ReadAllLines(Path.Combine(Datapath, "HamTime.ini"))
        Assert.Contains("CallSign=VK2NEW", Saved)
        Assert.Contains("Interval=30", Saved)
        Assert.Contains("UTCOffsetHours=-3", Saved)
    End Sub

    <Fact>
    Public Sub CancelChangesNothing()
        Dim Main As frmMain = ShowMain("CallSign=OLD")
        WhenSettingsShown(Sub(Settings)
                              Settings.txtCallSign.Text = "VK2NEW"
                              Settings.cmdCancel.PerformClick()
                          End Sub)
        Main.mnuSettings.PerformClick()
        Assert.Equal("OLD", Main.lblCallsign.Text)
        Assert.Equal("OLD", cSettings.sGet("CallSign", ""))
    End Sub

    ''' <summary>
    ''' Each row breaks one rule: an interval of 0 or not a number, hours of 13 or -13, or minutes
    ''' of -31.
    ''' </summary>
    <Theory>
    <InlineData("0", "0", "0")>
    <InlineData("abc", "0", "0")>
    <InlineData("600", "13", "0")>
    <InlineData("600", "-13", "0")>
    <InlineData("600", "0", "-31")>
    Public Sub OutOfRangeValuesAreRefusedWithAMessage(ByVal Interval As String, ByVal Hours As String, ByVal Minutes As String)
        FreshDataFolder()
        Dim Settings As New frmSettings
        Settings.Show()
        Settings.txtReminderInterval.Text = Interval
        Settings.txtUTCOffsetHour.Text = Hours
        Settings.txtUTCOffsetMin.Text = Minutes
        Settings.txtCallSign.Text = "REFUSED"
        Dim Message As Form = Nothing
        ' Any modal form is taken as the refusal message; closing it lets Save return.
        WhenShown(Function(Shown) Shown.Modal, _
                  Sub(Shown)
                      Message = Shown
                      Shown.Close()
                  End Sub)
        Settings.cmdSave.PerformClick()
        Assert.NotNull(Message)
        Assert.True(Settings.Visible)
        ' Nothing was stored: the callsign stays unset and the interval falls back to the default
        ' given.
        Assert.Equal("", cSettings.sGet("CallSign", ""))
        Assert.Equal(600, cSettings.sGet("Interval", 600))
        Settings.Dispose()
    End Sub
End Class
