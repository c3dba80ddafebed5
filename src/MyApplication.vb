Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            ' Sets the login form as the form the application opens with.
            Me.MainForm = Global.SyvoNia.FrmLogin
        End Sub
    End Class
End Namespace
