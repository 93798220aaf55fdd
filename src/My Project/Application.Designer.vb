Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.NorvoNo.PrinCipal
        End Sub
    End Class
End Namespace
