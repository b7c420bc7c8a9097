Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = New Global.Program01.Form1()
        End Sub
    End Class
End Namespace
