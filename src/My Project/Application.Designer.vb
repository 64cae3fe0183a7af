Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Q513_1010p.Form1
        End Sub
    End Class
End Namespace
