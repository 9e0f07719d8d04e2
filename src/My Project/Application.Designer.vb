Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.velneTro.loginForm
        End Sub
    End Class
End Namespace
