' Stand-in for Process.Start(fileName) (Mono 6.8's throws Win32Exception "Cannot find the specified file" for a web address): the address is handed to Debian's xdg-open, which opens it with the user's browser.
Namespace Global.System.Diagnostics

    Friend Class Process
        Public Shared Sub Start(fileName As String)
            Shell("xdg-open """ & fileName & """")
        End Sub
    End Class
End Namespace
