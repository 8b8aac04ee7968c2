Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.FileRenamer2008.frmFileRenamer
        End Sub
    End Class
End Namespace
