' Batch mode results and commands, the Salva File dialog of frmInvio, and the SQL Server
' instance list of FrmConfig's Z-PORTAL tab.
Public Class BatchCommandsTest
    ''' <summary>
    ''' xUnit builds a new instance for each test, so Sample.Prepare runs once per test and its
    ''' folder is the base of every path below.
    ''' </summary>
    Private ReadOnly Dir As String = Sample.Prepare()

    <Fact>
    Public Sub BatchParameterThatCannotBeResolvedReportsFailure()
        ' A list file that does not exist (-T) and an output folder that does not exist (-R) each
        ' make Batch return -0001.
        Assert.Equal("-0001", Batch("-N0002", "-T" & Path.Combine(Dir, "nessuno.txt")))
        ' Quoted: Mono reads a backslash outside quotes in the arguments as an escape.
        Assert.Equal("-0001", Batch("-N0000", """-Rnessuna\cartella\out.txt"""))
    End Sub

    <Fact>
    Public Sub BatchStartsTheConfiguredProgramWithItsArgumentsWhole()
        ' Both the list and the program sit in folders whose names contain a space, so the test
        ' shows that each argument reaches the program whole and not split at the space.
        Dim list As String = Path.Combine(Dir, "con spazi", "ana.txt"), args As String = Path.Combine(Dir, "args.txt")
        Dim prog As String = Path.Combine(Dir, "wcmd gong", "wcmdg.sh")
        Directory.CreateDirectory(Path.GetDirectoryName(list))
        Directory.CreateDirectory(Path.GetDirectoryName(prog))
        File.WriteAllLines(list, {"00000001 ROSSI"})
        ' The script writes each argument it receives on a line of its own to args.txt, so the
        ' file has exactly one line per argument.
        File.WriteAllText(prog, "#!/bin/sh" & vbLf & "printf '%s\n' ""$@"" > """ & args & """" & vbLf)
        ' Shell waits here, so the script is executable before Batch tries to start it.
        Shell("chmod +x """ & prog & """", AppWinStyle.Hide, True)
        WriteINIString("SETUP", "WCMDG_ENABLED", "Y", Path.Combine(BinDir, "ZCLIENT.ini"))
        WriteINIString("SETUP", "WCMDG_PATH", prog, Path.Combine(BinDir, "ZCLIENT.ini"))
        ' The quotes around -T only keep the path together; the one-record list gives the result
        ' 00001.
        Assert.Equal("00001", Batch("-N0002", """-T" & list & """"))
        ' The program is started without waiting for it, so args.txt is polled every 100 ms for up
        ' to 10 s.
        For i As Integer = 1 To 100
            If File.Exists(args) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' Two lines, with the quotes gone, prove that the path with spaces arrived as a single
        ' argument.
        Assert.Equal({"-N0002", "-T" & list}, File.ReadAllLines(args))
    End Sub

    <Fact>
    Public Sub BatchDeleteEmployeesEndsItsLastCommandLine()
        Assert.Equal("00000", Batch("-N0002", "-K"))
        Assert.Equal("00000", Batch("-N0002", "-GD"))
        Dim cmd() As String = File.ReadAllLines(Path.Combine(Dir, "TERM2", "command.cmd"))
        ' Skip keeps only the file's last two lines, so the test requires command.cmd to end with
        ' these two DEL lines, whatever came before them.
        Assert.Equal({"DEL CARDRNGE.TXT", "DEL REASONS.TXT"}, cmd.Skip(cmd.Length - 2))
    End Sub

    <Fact>
    Public Sub SalvaFileCancelledWritesNoFile()
        ' Deleted first so that a file left over from an earlier run cannot fail the check at the
        ' end.
        Dim nome As String = Path.Combine(Environment.CurrentDirectory, "*.dat")
        File.Delete(nome)
        Using m As MAIN = Sample.OpenMain()
            ' OnDialog handlers answer the dialogs in the order they open: this one works
            ' frmInvio, and the save dialog that btnSalvaFile opens is answered by the next one.
            Sample.OnDialog(Sub(f)
                                Dim frm As frmInvio = f
                                frm.btnNuovo.PerformClick()
                                frm.txtCodG.Text = "5"
                                frm.txtDescG.Text = "FERIE"
                                frm.btnSalva.PerformClick()
                                frm.btnSalvaFile.PerformClick()
                                frm.cmdAnnulla.PerformClick()
                            End Sub)
            Sample.OnDialog(Sample.Click("Cancel"))
            m.SendToolStripMenuItem1.PerformClick()
        End Using
        ' A handler that threw would leave its error here instead of failing the test by itself.
        Assert.Null(Sample.HandlerError)
        Assert.False(File.Exists(nome))
    End Sub

    <Fact>
    Public Sub SqlInstanceListOpensEmptyAndStaysEditable()
        Using m As MAIN = Sample.OpenMain(), frm As New FrmConfig(0)
            frm.Show()
            frm.tbcParametri.SelectedTab = frm.TabPage3
            frm.cmbInstance.Text = "SERVER\ISTANZA"
            ' Opening the drop-down fills the list of instances found, and none are found here;
            ' the typed name must survive that.
            frm.cmbInstance.DroppedDown = True
            Assert.Equal(0, frm.cmbInstance.Items.Count)
            Assert.Equal("SERVER\ISTANZA", frm.cmbInstance.Text)
        End Using
    End Sub
End Class
