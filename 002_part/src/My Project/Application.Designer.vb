Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.乗法除法.Form1
        End Sub
    End Class
End Namespace
