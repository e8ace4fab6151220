Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ImposterExec.ImposterExec
        End Sub
    End Class
End Namespace
