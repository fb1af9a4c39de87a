Namespace My
    Partial Friend Class MyApplication
        ' The startup form is MainForm's default instance, the one modTests reaches as MainForm.
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.novabench2.MainForm
        End Sub
    End Class
End Namespace
