Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.BeziqueVIII.BeziqueStartForm
        End Sub
    End Class
End Namespace
