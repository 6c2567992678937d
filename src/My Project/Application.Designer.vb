Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.HamTime2.frmMain
        End Sub
    End Class
End Namespace
