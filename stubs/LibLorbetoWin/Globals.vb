' Stand-in for the maker's library (LibLorbetoWin.Globals), which no registry serves: the update
' site's links. The site's base address is read from the environment variable UPDATE_SITE_URL.
Namespace LibLorbetoWin.Globals
    Public Module modGlobals
        Public cWWW As New clsWWW
    End Module

    Public Class clsWWW
        ''' <summary>The program's folder on the update site; the beta channel has a folder of its own.</summary>
        Private Function SiteFolder(ByVal ProgName As String, ByVal Beta As Boolean) As String
            Return Environment.GetEnvironmentVariable("UPDATE_SITE_URL") & "/" & ProgName & If(Beta, "Beta", "") & "/"
        End Function

        Public Function GenVersionLink(ByVal ProgName As String, ByVal Beta As Boolean) As String
            Return SiteFolder(ProgName, Beta) & "version.txt"
        End Function

        Public Function GenDetailsLink(ByVal ProgName As String, ByVal Beta As Boolean) As String
            Return SiteFolder(ProgName, Beta) & "details.txt"
        End Function
    End Class
End Namespace
