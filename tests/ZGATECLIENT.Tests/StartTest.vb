''' <summary>
''' Checks the main window's terminal list, the string table, the lookup of INI settings, and the
''' batch entry point against the sample folder. The batch entry point is checked both when it sends
''' employee lists and when it collects clockings. Each test calls Sample.Prepare first, so every
''' check starts from a fresh copy of the sample terminals.
''' </summary>
Public Class StartTest

    <Fact>
    Public Sub MainListsTheSampleTerminalsOnlineOrOffline()
        Dim dir As String = Sample.Prepare()
        ' Only TERM1 gets a recent message, so the list shows one terminal online and the other
        ' offline, and the label counts 1 of 2.
        Sample.SetLastMsg(dir, "TERM1", True)
        Using m As MAIN = Sample.OpenMain()
            Assert.Equal(2, m.lstTerminali.Items.Count)
            ' Keying by caption lets each terminal be checked by its displayed name rather than by
            ' its position in the list.
            Dim items = m.lstTerminali.Items.Cast(Of ListViewItem).ToDictionary(Function(i) i.Text)
            Assert.Equal(0, items("Ingresso").ImageIndex)
            Assert.Equal(1, items("Magazzino").ImageIndex)
            Assert.Equal("REPARTO1", items("Ingresso").Group.Name)
            Assert.Equal("Terminale", m.lstTerminali.Columns(0).Text)
            Assert.Equal("1 / 2", m.lblKO.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LoadStringheGivesTheStringOfItsCode()
        Sample.Prepare()
        Using m As MAIN = Sample.OpenMain()
            ' Code 20 is the same text shown as the first column header in the list test.
            Assert.Equal("Terminale", LoadStringhe(20))
        End Using
    End Sub

    <Fact>
    Public Sub IniLookupGoesTerminalThenGroupThenGlobal()
        Dim ini As String = Path.Combine(Sample.Prepare(), "Z-GATE.ini")
        WriteINIString("REPARTO1", "KEEP_ALIVE_INTERVAL", "20", ini)
        WriteINIString("00:11:22:33:44:01", "INPUT_ANA", "", ini)
        ' FOLDER is set on the terminal's own section, so its value comes back without looking at
        ' the group.
        Assert.Equal("TERM1", RicercaParametriINI("00:11:22:33:44:01", "FOLDER", "REPARTO1", ini))
        ' The terminal section has no KEEP_ALIVE_INTERVAL, so the value written to group REPARTO1
        ' just above wins over GLOBAL.
        Assert.Equal("20", RicercaParametriINI("00:11:22:33:44:01", "KEEP_ALIVE_INTERVAL", "REPARTO1", ini))
        ' An empty value counts as missing; a group spelled "global" goes straight to GLOBAL.
        Assert.Equal("ANAGRAFICA.TXT", RicercaParametriINI("00:11:22:33:44:01", "INPUT_ANA", "REPARTO1", ini))
        Assert.Equal("30", RicercaParametriINI("00:11:22:33:44:02", "KEEP_ALIVE_INTERVAL", "global", ini))
        ' A key found in none of the three sections yields an empty string, not an error.
        Assert.Equal("", RicercaParametriINI("00:11:22:33:44:02", "NO_SUCH_KEY", "REPARTO1", ini))
    End Sub

    <Fact>
    Public Sub BatchSendsEmployeesToOneTerminal()
        Dim dir As String = Sample.Prepare()
        Dim list As String = Path.Combine(dir, "ana.txt")
        File.WriteAllLines(list, {"00000001 ROSSI", "00000002 BIANCHI", "00000003 VERDI"})
        ' The returned five-digit count equals the three lines sent, and only terminal 0002's
        ' folder, TERM2, receives the copy.
        Assert.Equal("00003", Batch("-N0002", "-T" & list))
        Assert.Equal(File.ReadAllText(list), File.ReadAllText(Path.Combine(dir, "TERM2", "ANAGRAFICA.TXT")))
        Assert.False(File.Exists(Path.Combine(dir, "TERM1", "ANAGRAFICA.TXT")))
    End Sub

    <Fact>
    Public Sub BatchCollectsTheClockingsOfAllTerminals()
        Dim dir As String = Sample.Prepare()
        File.WriteAllLines(Path.Combine(dir, "TERM1", "TIMBRATURE.TXT"), {"a", "b"})
        File.WriteAllLines(Path.Combine(dir, "TERM2", "TIMBRATURE.TXT"), {"c"})
        Dim outFile As String = Path.Combine(dir, "out.txt")
        ' With -N0000 every terminal is read: 2 lines from TERM1 plus 1 from TERM2 give 00003,
        ' appended in terminal order.
        Assert.Equal("00003", Batch("-N0000", "-R" & outFile))
        Assert.Equal({"a", "b", "c"}, File.ReadAllLines(outFile))
        ' Collected clocking files are removed from the terminal folders once copied out.
        Assert.False(File.Exists(Path.Combine(dir, "TERM1", "TIMBRATURE.TXT")))
    End Sub
End Class
