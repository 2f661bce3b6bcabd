''' <summary>
''' Drives frmInvio, FrmInvio2 and frmInvioGRP as modal dialogs owned by MAIN, with each window that
''' opens answered by a handler queued through Sample.OnDialog in the order the windows appear. One
''' test loops over four list kinds (ANA, CAU, ALA, HOL): for each kind it adds a row through the
''' form's panel, sends it, saves the list to a file and reads it back, then compares the TERM1 and
''' TERM2 files and the rows before and after. Other tests cover saving into a missing folder,
''' command lines appended to a terminal's command.cmd for seven request types, and the group toggle
''' that creates and removes the portal stop marker.
''' </summary>
Public Class InvioTest
    Private ReadOnly Dir As String = Sample.Prepare()

    ''' <summary>
    ''' Answers Mono's file dialog: the file name goes in its second combo box, then Save or Open.
    ''' </summary>
    Private Shared Function FileDialog(file As String, button As String) As Action(Of Form)
        Return Sub(f)
                   ' The handler types the name and clicks the button in the same call, so a
                   ' single queued handler answers the whole file dialog.
                   Sample.All(f).OfType(Of ComboBox)().ElementAt(1).Text = file
                   Sample.Click(button)(f)
               End Sub
    End Function

    Private Shared Function Rows(d As frmInvio) As String()
        ' Each row becomes its trimmed cell texts joined with "|", cut to the visible column count
        ' so extra subitems are ignored; cells "12" and "FERIE " give "12|FERIE".
        Return d.lstItems.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Take(d.lstItems.Columns.Count).Select(Function(s) s.Text.Trim()))).ToArray()
    End Function

    <Fact>
    Public Sub ListsAreSentToTheTerminalsAndSavedFilesReadBack()
        ' TERM2's terminal is given CAU2.TXT as its causali file, which is why the CAU entry
        ' expects TERM2's file under that name while TERM1 keeps CAUSALI.TXT.
        WriteINIString("00:11:22:33:44:02", "INPUT_CAUS", "CAU2.TXT", Path.Combine(Dir, "Z-GATE.ini"))
        ' Kind, row filled through the form's panel, name in TERM1 and TERM2, first line written.
        Dim kinds As (String, Action(Of frmInvio), String(), String)() = {
            ("ANA", Sub(d As frmInvio)
                        d.txtBadge.Text = "123" : d.txtNome.Text = "ROSSI"
                        d.btnSalvaAna.PerformClick()
                    End Sub, {"ANAGRAFICA.TXT", "ANAGRAFICA.TXT"}, "00001,00,123,ROSSI               ,00,00;"),
            ("CAU", Sub(d As frmInvio)
                        d.txtCodG.Text = "12" : d.txtDescG.Text = "FERIE"
                        d.btnSalva.PerformClick()
                    End Sub, {"CAUSALI.TXT", "CAU2.TXT"}, "12FERIE"),
            ("ALA", Sub(d As frmInvio)
                        d.txtOra.Text = "08:30" : d.txtDurata.Text = "10" : d.chkL.Checked = True
                        d.btnSalvaAl.PerformClick()
                    End Sub, {"SIRENE.TXT", "SIRENE.TXT"}, "00,08:30,10,NO,SI,NO,NO,NO,NO,NO"),
            ("HOL", Sub(d As frmInvio)
                        d.dtFest.Value = New Date(2024, 12, 25)
                        d.btnSaveFest.PerformClick()
                    End Sub, {"Calendar.txt", "Calendar.txt"}, "251224" & String.Concat(Enumerable.Repeat("_000000", 94)))}
        Using m As MAIN = Sample.OpenMain()
            For Each k In kinds
                ' Each kind saves to its own file in Dir, for example ANA.dat, so the kinds do not
                ' overwrite each other's saved list.
                Dim saved As String = Path.Combine(Dir, k.Item1 & ".dat"), sent As String = "", before() As String = Nothing, after() As String = Nothing
                ' The queued handlers must match the order the windows open: frmInvio itself, then
                ' the send MsgBox, the Save dialog, the Open dialog and the replace question. Each
                ' click inside this first handler blocks until the next handler answers.
                Sample.OnDialog(Sub(f)
                                          Dim d = CType(f, frmInvio)
                                          d.btnNuovo.PerformClick()
                                          k.Item2(d)
                                          before = Rows(d)
                                          d.cmdInvia.PerformClick()
                                          d.btnSalvaFile.PerformClick()
                                          d.btnLeggiFile.PerformClick()
                                          after = Rows(d)
                                          ' Annulla closes frmInvio, and only then does ShowDialog
                                          ' return and the assertions run.
                                          d.cmdAnnulla.PerformClick()
                                      End Sub)
                Sample.OnDialog(Sub(f)
                                    sent = Sample.Message(f)
                                    Sample.Click("OK")(f)
                                End Sub)
                Sample.OnDialog(FileDialog(saved, "Save"))
                Sample.OnDialog(FileDialog(saved, "Open"))
                Sample.OnDialog(Sample.Click("Yes"))          ' replace the rows with the file's
                Using frm As New frmInvio(k.Item1, 0)
                    frm.ShowDialog(m)
                End Using
                Assert.Contains(aLingue(133) & ", 1 " & aLingue(134), sent)
                Assert.Equal(k.Item4, File.ReadAllLines(Path.Combine(Dir, "TERM1", k.Item3(0)))(0))
                ' The saved file and TERM2's file must match byte for byte, not only in their
                ' first line.
                Assert.Equal(File.ReadAllText(saved), File.ReadAllText(Path.Combine(Dir, "TERM2", k.Item3(1))))
                Assert.Equal(before, after)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SavingToAMissingFolderIsReported()
        ' The file name sits in a "manca" subfolder that the save is expected to fail on, and the
        ' shown message must contain the full path.
        Dim saved As String = Path.Combine(Dir, "manca", "CAU.dat"), shown As String = ""
        Using m As MAIN = Sample.OpenMain()
            Sample.OnDialog(Sub(f)
                                Dim d = CType(f, frmInvio)
                                d.btnNuovo.PerformClick()
                                d.txtCodG.Text = "12" : d.txtDescG.Text = "FERIE"
                                d.btnSalva.PerformClick()
                                d.btnSalvaFile.PerformClick()
                                d.cmdAnnulla.PerformClick()
                            End Sub)
            Sample.OnDialog(FileDialog(saved, "Save"))
            Sample.OnDialog(Sub(f)
                                shown = Sample.Message(f)
                                Sample.Click("OK")(f)
                            End Sub)
            Using frm As New frmInvio("CAU", 0)
                frm.ShowDialog(m)
            End Using
        End Using
        Assert.Contains(saved, shown)
    End Sub

    <Fact>
    Public Sub CommandsAreAppendedToTheChosenTerminalAndAMissingFolderReported()
        Dim cmd As String = Path.Combine(Dir, "TERM1", "command.cmd")
        ' TERM1's command file is seeded with OLD so the assertions show lines are appended, and
        ' TERM2's folder is deleted so a send to all terminals must report it.
        File.WriteAllText(cmd, "OLD" & vbCrLf)
        Directory.Delete(Path.Combine(Dir, "TERM2"), True)
        Dim shown As New List(Of String)
        Using m As MAIN = Sample.OpenMain()
            For Each tipo In {"DEL_ANA", "DEL_CAU", "DEL_ALA", "DEL_HOL", "REC", "AZZ", "DEL_CAU"}
                Sample.OnDialog(Sub(f)
                                          Dim d = CType(f, FrmInvio2)
                                          ' The picker date of 1 March 2024 is expected back as
                                          ' "RECOVER 01 03 2024" for the REC request.
                                          d.DateTimePicker1.Value = New Date(2024, 3, 1)
                                          d.cmdInvia.PerformClick()
                                      End Sub)
                Sample.OnDialog(Sub(f)
                                    shown.Add(Sample.Message(f))
                                    Sample.Click("OK")(f)
                                End Sub)
                ' The last one goes to all terminals (index 0) and finds no TERM2 folder; the others to TERM1.
                Using frm As New FrmInvio2(tipo, If(shown.Count = 6, 0, 1))
                    frm.ShowDialog(m)
                End Using
            Next
        End Using
        Dim text As String = File.ReadAllText(cmd)
        ' Only the start and the end of the file are checked, so the lines written between them
        ' are free to change.
        Assert.StartsWith("OLD" & vbCrLf & "SETPAR [AccessControl]" & vbTab & vbTab & "Enabled=0" & vbCrLf & "DEL USERS.TXT" & vbCrLf & "DEL CARDS.TXT" & vbCrLf & "DEL CARDRNGE.TXT", text)
        Assert.EndsWith("DEL REASONS.TXT" & vbCrLf & "DEL ALARMS.TXT" & vbCrLf & "DEL CALENDARS.TXT" & vbCrLf & "CONSIDLE" & vbCrLf & "RECOVER 01 03 2024" & vbCrLf & "..." & vbCrLf & "OFFLINE" & vbCrLf & "DEL NTIMB" & vbCrLf & "DEL REASONS.TXT" & vbCrLf, text)
        ' shown(0) comes from DEL_ANA, shown(4) from REC and shown(6) from the send to all
        ' terminals.
        Assert.Contains(aLingue(103), shown(0))
        Assert.Contains(aLingue(104), shown(4))
        Assert.Contains(aLingue(120), shown(6))
    End Sub

    <Fact>
    Public Sub ToggleOfAGroupCreatesThenRemovesTheStopMarker()
        Dim marker As String = Path.Combine(Dir, "REPARTO1", "LOG", "ManualStopPortal.txt")
        Directory.CreateDirectory(Path.GetDirectoryName(marker))
        Dim states As New List(Of String)
        Using m As MAIN = Sample.OpenMain()
            Sample.OnDialog(Sub(f)
                                      Dim d = CType(f, frmInvioGRP)
                                      d.tvwGRP.SelectedNode = d.tvwGRP.Nodes("REPARTO1")
                                      d.cmdInvia.PerformClick()
                                      ' Each entry joins whether the marker exists with the node's
                                      ' ImageIndex, for example "True2".
                                      states.Add(File.Exists(marker) & d.tvwGRP.Nodes("REPARTO1").ImageIndex)
                                      d.cmdInvia.PerformClick()
                                      states.Add(File.Exists(marker) & d.tvwGRP.Nodes("REPARTO1").ImageIndex)
                                      d.cmdAnnulla.PerformClick()
                                  End Sub)
            ' Three answers are queued in order for the windows that the two cmdInvia clicks open;
            ' only the first is a Yes.
            Sample.OnDialog(Sample.Click("Yes"))              ' stop sending to the portal?
            Sample.OnDialog(Sample.Click("OK"))
            Sample.OnDialog(Sample.Click("OK"))
            Using frm As New frmInvioGRP
                frm.ShowDialog(m)
            End Using
        End Using
        Assert.Equal({"True2", "False0"}, states)
    End Sub
End Class
