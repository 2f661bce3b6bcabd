Namespace My
    Partial Friend Class MyApplication
        Public Sub New()
            ' Windows authentication mode makes My.User report the account the program runs under.
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.EnableVisualStyles = True
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            ' MAIN's default instance becomes the form the application starts with.
            Me.MainForm = Global.ZGATECLIENT.MAIN
        End Sub
    End Class
End Namespace
