''' <summary>
''' Checks that UTCTime adds the stored hour and minute offsets to a local time.
''' </summary>
Public Class modTimeTests
    <Theory>
    <InlineData(5, 30, "2026-12-15 19:30")>
    <InlineData(-5, -30, "2026-12-15 08:30")>
    Public Sub UtcTimeAddsTheOffsetToLocalTime(ByVal Hours As Integer, ByVal Minutes As Integer, ByVal Expected As String)
        FreshDataFolder()
        cSettings.sSet("UTCOffsetHours", Hours)
        cSettings.sSet("UTCOffsetMins", Minutes)
        ' 14:00 plus 5:30 gives 19:30; minus 5:30 gives 08:30.
        Assert.Equal(Expected, Format(UTCTime(#12/15/2026 2:00:00 PM#), "yyyy-MM-dd HH:mm"))
    End Sub
End Class
