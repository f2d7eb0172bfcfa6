Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            ' Makes FrmMain the startup form that the application framework creates.
            Me.MainForm = Global.Licensing.FrmMain
        End Sub
    End Class
End Namespace
