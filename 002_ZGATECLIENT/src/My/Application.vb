Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ZGATECLIENT.MAIN
        End Sub
    End Class
End Namespace
