Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.AutoDetect.AutoDetect
        End Sub
    End Class
End Namespace
