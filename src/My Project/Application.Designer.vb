Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.NorvoNo.Principal
        End Sub
    End Class
End Namespace
