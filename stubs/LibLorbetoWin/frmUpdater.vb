' Stand-in for the maker's library (LibLorbetoWin.frmUpdater), which no registry serves: reads the
' newest version from the update site and downloads its installer.

Namespace LibLorbetoWin
    Public Class frmUpdater
        Inherits Form

        Public Event Status(ByVal Message As String)
        Public Event NewVersionAvailable(ByVal VersionString As String)
        Public Event InstallFile(ByVal SaveToFolder As String, ByVal UpdateFilename As String)
        Public Event Finished()

        Private txtDetails As New TextBox
        Private WithEvents cmdDownload As New Button
        Private InstallLink As String
        Private InstallFilename As String
        Private SaveToFolder As String

        ''' <summary>Each check's own SuppressForm decides whether the window is shown.</summary>
        Public Sub New(ByVal SuppressForm As Boolean)
            txtDetails.Multiline = True
            txtDetails.ReadOnly = True
            txtDetails.Dock = DockStyle.Fill
            cmdDownload.Name = "cmdDownload"
            cmdDownload.Text = "Download"
            cmdDownload.Dock = DockStyle.Bottom
            Dim cmdClose As New Button
            cmdClose.Text = "Close"
            cmdClose.Dock = DockStyle.Bottom
            cmdClose.DialogResult = DialogResult.Cancel
            Controls.Add(txtDetails)
            Controls.Add(cmdDownload)
            Controls.Add(cmdClose)
            CancelButton = cmdClose
            Text = "Update"
            StartPosition = FormStartPosition.CenterScreen
        End Sub

        Public Sub CheckForUpdate(ByVal SuppressForm As Boolean, ByVal VersionLink As String, ByVal DetailsLink As String, _
                                  ByVal InstallFilename As String, ByVal SaveToFolder As String, _
                                  ByVal CurrentVersion As String, ByVal ProductName As String)
            Me.InstallFilename = InstallFilename
            Me.SaveToFolder = SaveToFolder
            cmdDownload.Visible = False
            Dim Web As New Net.WebClient
            Try
                RaiseEvent Status("Checking for an update")
                Dim NewVersion As String = Web.DownloadString(VersionLink).Trim
                If New Version(NewVersion) > New Version(CurrentVersion) Then
                    RaiseEvent NewVersionAvailable(NewVersion)
                    InstallLink = New Uri(New Uri(VersionLink), InstallFilename).AbsoluteUri
                    txtDetails.Text = ProductName & " " & NewVersion & " is available." & vbCrLf & Web.DownloadString(DetailsLink)
                    cmdDownload.Visible = True
                Else
                    txtDetails.Text = ProductName & " is up to date."
                End If
            Catch ex As Exception
                txtDetails.Text = "Unable to reach the update site: " & ex.Message
            End Try
            RaiseEvent Status(txtDetails.Text)
            If Not SuppressForm Then ShowDialog()
            RaiseEvent Finished()
        End Sub

        Private Sub cmdDownload_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDownload.Click
            Try
                Dim Web As New Net.WebClient
                Web.DownloadFile(InstallLink, Path.Combine(SaveToFolder, InstallFilename))
                RaiseEvent InstallFile(SaveToFolder, InstallFilename)
                Close()
            Catch ex As Exception
                txtDetails.Text = "Unable to download the update: " & ex.Message
            End Try
        End Sub
    End Class
End Namespace
