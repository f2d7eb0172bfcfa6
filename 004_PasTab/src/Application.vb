Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            ' Makes frmMain the startup form that the application framework creates.
            Me.MainForm = Global.PasTab.frmMain
        End Sub
    End Class
End Namespace
