Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Rename_Tool.RenameTool
        End Sub
    End Class
End Namespace
