' MAIN's context menu (Elimina Terminale, Timbrature > Ricevi) and the monitoring refresh.
Public Class MonitorTest
    Private ReadOnly Dir As String = Sample.Prepare()
    Private ReadOnly Ini As String = Path.Combine(Dir, "Z-GATE.ini")

    Private Shared Function Nomi(m As MAIN) As String()
        ' The names are sorted so the assertions do not depend on the list's display order.
        Return m.lstTerminali.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(t) t).ToArray()
    End Function

    Private Shared Sub Seleziona(m As MAIN, nome As String)
        ' First throws if no list item has this text.
        m.lstTerminali.Items.Cast(Of ListViewItem).First(Function(i) i.Text = nome).Selected = True
    End Sub

    <Fact>
    Public Sub DeleteTerminalAndReceiveOnGng()
        ' The GNG- section has its own TERM3 folder, and command.cmd is pre-filled so the
        ' assertion shows that Ricevi appends rather than overwrites.
        WriteINIString("GNG-00:11:22:33:44:03", "TERM_NR", "0003", Ini)
        WriteINIString("GNG-00:11:22:33:44:03", "NAME", "Cancello", Ini)
        WriteINIString("GNG-00:11:22:33:44:03", "FOLDER", "TERM3", Ini)
        Dim cmd As String = Path.Combine(Dir, "TERM3", "command.cmd")
        Directory.CreateDirectory(Path.GetDirectoryName(cmd))
        File.WriteAllText(cmd, "SEND ANA" & vbCrLf)
        Using m As MAIN = Sample.OpenMain()
            ' The delete menu item needs the password unlock first.
            Sample.Unlock(m)
            Seleziona(m, "Ingresso")
            ' All three answers are Yes for Ingresso, so its TERM1 folder is expected to be gone
            ' at the end.
            For Each r As String In {"Yes", "Yes", "Yes"}
                Sample.OnDialog(Sample.Click(r))
            Next
            m.EliminaTerminaleToolStripMenuItem.PerformClick()
            ' Answering No to the folder question keeps the folder but still removes the section.
            Seleziona(m, "Magazzino")
            For Each r As String In {"Yes", "Yes", "No"}
                Sample.OnDialog(Sample.Click(r))
            Next
            m.EliminaTerminaleToolStripMenuItem.PerformClick()
            Assert.Equal({"Cancello"}, Nomi(m))

            Seleziona(m, "Cancello")
            ' The OK answers the message that Ricevi shows once it has written the command.
            Sample.OnDialog(Sample.Click("OK"))
            m.RiceviToolStripMenuItem.PerformClick()
        End Using
        Dim text As String = File.ReadAllText(Ini)
        Assert.DoesNotContain("[00:11:22:33:44:01]", text)
        Assert.DoesNotContain("[00:11:22:33:44:02]", text)
        Assert.Contains("[GNG-00:11:22:33:44:03]", text)
        Assert.False(Directory.Exists(Path.Combine(Dir, "TERM1")))
        Assert.True(Directory.Exists(Path.Combine(Dir, "TERM2")))
        Assert.Equal("SEND ANA" & vbCrLf & "RECEIVE TMB" & vbCrLf, File.ReadAllText(cmd))
    End Sub

    <Fact>
    Public Sub OfflineAfterItsCheckIntervalAndFilters()
        ' Both last messages are 3 minutes old: offline for Ingresso (interval 2), online for
        ' Magazzino (GLOBAL's 5).
        For Each t As String In {"TERM1", "TERM2"}
            ' The timestamp uses the same ddMMyyyyHHmmss format as SetLastMsg.
            File.WriteAllText(Path.Combine(Dir, t, "LOG", "LastMsg.txt"), Now.AddMinutes(-3).ToString("ddMMyyyyHHmmss"))
        Next
        WriteINIString("00:11:22:33:44:01", "OFFLINE_CHECK_INTERVAL", "2", Ini)
        Using m As MAIN = Sample.OpenMain()
            Dim items = m.lstTerminali.Items.Cast(Of ListViewItem).ToDictionary(Function(i) i.Text)
            ' ImageIndex 1 marks the offline terminal and 0 the online one.
            Assert.Equal(1, items("Ingresso").ImageIndex)
            Assert.Equal(0, items("Magazzino").ImageIndex)
            ' "1 / 2" means one offline out of two, and the label turns red while any terminal is
            ' offline.
            Assert.Equal("1 / 2", m.lblKO.Text)
            Assert.Equal(Drawing.Color.Red, m.lblKO.ForeColor)
            m.rbOk.Checked = True
            Assert.Equal({"Magazzino"}, Nomi(m))
            m.rbKO.Checked = True
            Assert.Equal({"Ingresso"}, Nomi(m))
            ' TERM1 gets a fresh message, and changing the filter is expected to recount, giving
            ' "0 / 2" in black.
            Sample.SetLastMsg(Dir, "TERM1", True)
            m.rbTutti.Checked = True
            Assert.Equal({"Ingresso", "Magazzino"}, Nomi(m))
            Assert.Equal("0 / 2", m.lblKO.Text)
            Assert.Equal(Drawing.Color.Black, m.lblKO.ForeColor)
        End Using
    End Sub

    <Fact>
    Public Sub TerminalWithoutNumberIsListedAndRemovedSectionDropped()
        ' This section has a NAME but no TERM_NR, and it is still expected to be listed.
        WriteINIString("00:11:22:33:44:09", "NAME", "Nuovo", Ini)
        Using m As MAIN = Sample.OpenMain()
            Assert.Equal({"Ingresso", "Magazzino", "Nuovo"}, Nomi(m))
            ' The whole section is deleted with an empty key name while MAIN is open, so only
            ' btnAggiorna can drop it from the list.
            DeleteKey("00:11:22:33:44:02", "", Ini)
            m.btnAggiorna.PerformClick()
            Assert.Equal({"Ingresso", "Nuovo"}, Nomi(m))
        End Using
    End Sub

    <Fact>
    Public Sub ConfigurazioneWebHandsTheAddressToTheBrowser()
        WriteINIString("00:11:22:33:44:01", "IP_ADD", "10.1.2.3", Ini)
        ' xdg-open hands the address to the program named in BROWSER: here a script that writes it.
        Dim opened As String = Path.Combine(Dir, "browser.txt"), script As String = Path.Combine(Dir, "browser.sh")
        ' The script writes its first argument, the address, to browser.txt.
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo ""$1"" > """ & opened & """" & vbLf)
        ' Shell waits for chmod to finish, so the script is executable before the menu item is
        ' clicked.
        Shell("chmod +x """ & script & """", AppWinStyle.Hide, True)
        Environment.SetEnvironmentVariable("BROWSER", script)
        Using m As MAIN = Sample.OpenMain()
            Sample.Unlock(m)
            Seleziona(m, "Ingresso")
            m.ConfigurazioneWebToolStripMenuItem.PerformClick()
            ' The browser is started without waiting, so the test polls for up to 100 × 100 ms =
            ' 10 s.
            For i As Integer = 1 To 100
                If File.Exists(opened) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.False(m.IsDisposed)
        End Using
        Assert.Equal("http://10.1.2.3/", File.ReadAllText(opened).Trim())
    End Sub
End Class
