' Stand-in for the maker's library (LibLorbetoWin.frmAbout), which no registry serves: shows the
' entry program's name, version and company.

Namespace LibLorbetoWin
    Public Class frmAbout
        Inherits Form

        Public Sub New()
            Dim lblInfo As New Label
            lblInfo.Dock = DockStyle.Fill
            lblInfo.TextAlign = Drawing.ContentAlignment.MiddleCenter
            lblInfo.Text = Application.ProductName & vbCrLf & "Version " & Application.ProductVersion & vbCrLf & Application.CompanyName
            Dim cmdOK As New Button
            cmdOK.Text = "OK"
            cmdOK.Dock = DockStyle.Bottom
            cmdOK.DialogResult = DialogResult.OK
            Controls.Add(lblInfo)
            Controls.Add(cmdOK)
            AcceptButton = cmdOK
            Text = "About " & Application.ProductName
            StartPosition = FormStartPosition.CenterScreen
        End Sub
    End Class
End Namespace
