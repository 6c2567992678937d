' Shifts a date by an hours-and-minutes offset read from the UTCOffsetHours and UTCOffsetMins
' settings, each defaulting to zero.
Imports LibLorbetoWin.Globals.modGlobals

Friend Module modTime
    Function UTCTime(ByVal CurrentTime As Date) As Date
        Try
            ' Adds the offset as fractional days on the OLE date, so 5 hours 30 minutes adds 0.229
            ' days; a setting that is not numeric throws here.
            UTCTime = Date.FromOADate(CurrentTime.ToOADate + New TimeSpan(CInt(cSettings.sGet("UTCOffsetHours", 0)), CInt(cSettings.sGet("UTCOffsetMins", 0)), 0).TotalDays)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Module
