Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' Runs at startup so the application framework opens frmServizio as its main form.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Setup.frmServizio
        End Sub
    End Class
End Namespace
