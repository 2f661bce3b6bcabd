' Stand-in for the Z-GATE and Z-PORTAL service exes (Setup embeds it under both names): "-i" registers the service named in Install.txt (InstallZP.txt for Z-PORTAL) beside it, "-u" removes it.
Imports System.IO
Imports Microsoft.Win32

Module ZService
    Sub Main(ByVal args() As String)
        Dim exe As String = Reflection.Assembly.GetEntryAssembly().Location
        Dim nome As String = File.ReadAllText(Path.Combine(Path.GetDirectoryName(exe), If(Path.GetFileName(exe).Contains("Z-PORTAL"), "InstallZP.txt", "Install.txt")))
        Dim chiave As String = "SYSTEM\CurrentControlSet\services\" & nome
        If args(0) = "-i" Then
            Using k As RegistryKey = Registry.LocalMachine.CreateSubKey(chiave)
                k.SetValue("ImagePath", """" & exe & """")
                k.SetValue("DisplayName", nome)
            End Using
        ElseIf args(0) = "-u" Then
            Registry.LocalMachine.DeleteSubKeyTree(chiave)
        End If
    End Sub
End Module
