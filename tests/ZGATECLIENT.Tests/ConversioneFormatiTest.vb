' Utilità > Conversione File (frmConversione, MAIN's default instance) with the sample's
' formats and "Native X1", and File > Elenco Formati (frmFormati) deleting a format or saving an
' empty list.
Public Class ConversioneFormatiTest
    ''' <summary>
    ''' The format.dat and tformat.dat read and written below are in this folder.
    ''' </summary>
    Private ReadOnly Dir As String = Sample.Prepare()

    <Fact>
    Public Sub ConvertsBetweenSampleFormatsAndNativeX1()
        ' Each conversion's output is the next one's input: RILEV to ACCESSI to Native X1 and back
        ' to RILEV.
        Dim accessi() As String = Nothing, nativo() As String = Nothing, rilev() As String = Nothing
        Using m As MAIN = Sample.OpenMain()
            Sample.OnDialog(Sub(f)
                                ' For example, "150324 0830 00001234 E" becomes 000000001234,
                                ' 15032024, 0830 and 1 for E (2 for U), which in Native X1 is
                                ' 20240315,083000 with direction 1 (0 for exit).
                                accessi = Sample.Converti(f, Dir, "RILEV", "ACCESSI", "150324 0830 00001234 E", "160324 1745 00000077 U")
                                nativo = Sample.Converti(f, Dir, "ACCESSI", "Native X1", accessi)
                                ' A native record of code 03 (check-in before the first alarm) is dropped.
                                rilev = Sample.Converti(f, Dir, "Native X1", "RILEV", nativo.Concat({"20240316,180000,1,,00000077,03,0,1,"}).ToArray())
                                ' Closing frmConversione ends the modal dialog, so the menu click
                                ' below returns.
                                CType(Sample.Ctl(f, "btn_exit"), Button).PerformClick()
                            End Sub)
            m.ConversioneFileToolStripMenuItem.PerformClick()
        End Using
        ' Clearing the default instance gives a later test a new frmConversione rather than this
        ' closed one.
        ZGATECLIENT.My.MyProject.Forms.frmConversione = Nothing
        Assert.Equal({"0000000012341503202408301", "0000000000771603202417452"}, accessi)
        Assert.Equal({"20240315,083000,1,,00001234,00,0,1,", "20240316,174500,0,,00000077,00,0,1,"}, nativo)
        Assert.Equal({"150324 0830 00001234 E", "160324 1745 00000077 U"}, rilev)
    End Sub

    <Fact>
    Public Sub NativeInputAfterABlankFormatLineTakesNoTerminalFromTheRunBefore()
        Dim fmt As String = Path.Combine(Dir, "format.dat"), riga As String = "20240315,083000,1,,00001234,00,0,1,"
        ' A blank line is put at the top of format.dat, ahead of the sample's formats.
        File.WriteAllLines(fmt, {""}.Concat(File.ReadAllLines(fmt)))
        Dim rilev() As String = Nothing, accessi() As String = Nothing
        Using m As MAIN = Sample.OpenMain()
            Sample.OnDialog(Sub(f)
                                ' The first run reads an ACCESSI record whose leading digits are
                                ' not zero; the second, from Native X1, must still begin its
                                ' output with zeros, so nothing is carried over from the first
                                ' run.
                                rilev = Sample.Converti(f, Dir, "ACCESSI", "RILEV", "0012000012341503202408301")
                                accessi = Sample.Converti(f, Dir, "Native X1", "ACCESSI", riga)
                                CType(Sample.Ctl(f, "btn_exit"), Button).PerformClick()
                            End Sub)
            m.ConversioneFileToolStripMenuItem.PerformClick()
        End Using
        ZGATECLIENT.My.MyProject.Forms.frmConversione = Nothing
        Assert.Equal({"150324 0830 00001234 E"}, rilev)
        Assert.Equal({"0000000012341503202408301"}, accessi)
    End Sub

    <Fact>
    Public Sub UnwritableOutputIsReported()
        ' The output goes into a folder that does not exist, so writing it fails.
        Dim avviso As String = Nothing, uscita As String = Path.Combine(Dir, "manca", "x.out")
        Using m As MAIN = Sample.OpenMain()
            Sample.OnDialog(Sub(f)
                                File.WriteAllLines(Path.Combine(Dir, "x.in"), {"150324 0830 00001234 E"})
                                CType(Sample.Ctl(f, "cb_format_input"), ComboBox).SelectedItem = "RILEV"
                                Sample.Ctl(f, "tb_sfd").Text = uscita
                                Sample.Ctl(f, "tb_ofd").Text = Path.Combine(Dir, "x.in")
                                ' A nested handler catches the message box that btn_export raises
                                ' and records its title and text before answering OK.
                                Sample.OnDialog(Sub(d)
                                                    avviso = d.Text & "|" & Sample.Message(d)
                                                    Sample.Click("OK")(d)
                                                End Sub)
                                CType(Sample.Ctl(f, "btn_export"), Button).PerformClick()
                                CType(Sample.Ctl(f, "btn_exit"), Button).PerformClick()
                            End Sub)
            m.ConversioneFileToolStripMenuItem.PerformClick()
        End Using
        ZGATECLIENT.My.MyProject.Forms.frmConversione = Nothing
        ' The title is aLingue(119) and the text is the output path.
        Assert.Equal(aLingue(119) & "|" & uscita, avviso)
    End Sub

    ''' <summary>
    ''' Opens frmFormati from MAIN (unlocked by the password), deletes row, answers the
    ''' confirmations and Salva; returns format.dat.
    ''' </summary>
    Private Function Elimina(row As Integer, ParamArray risposte() As String) As String()
        Using m As MAIN = Sample.OpenMain()
            Sample.Unlock(m)
            Sample.OnDialog(Sub(f)
                                ' Click finds buttons by caption, so the captions come from
                                ' aLingue; the confirmations raised by the delete are answered by
                                ' the handlers queued below.
                                CType(Sample.Ctl(f, "lstTracciati"), ListView).Items(row).Selected = True
                                Sample.Click(aLingue(99))(f)
                                Sample.Click(aLingue(3))(f)
                            End Sub)
            ' There is one answer for each message box, in the order they appear.
            For Each r As String In risposte
                Sample.OnDialog(Sample.Click(r))
            Next
            m.FormatiMenuItem.PerformClick()
        End Using
        Return File.ReadAllLines(Path.Combine(Dir, "format.dat"))
    End Function

    <Fact>
    Public Sub DeletedFormatLeavesFormatDat()
        Dim before() As String = File.ReadAllLines(Path.Combine(Dir, "format.dat"))
        ' Deleting row 1 after one Yes leaves only the first line of format.dat.
        Assert.Equal({before(0)}, Elimina(1, "Yes"))
    End Sub

    <Fact>
    Public Sub AccessiIsDeletedOnlyAfterTheSecondWarning()
        Dim before() As String = File.ReadAllLines(Path.Combine(Dir, "format.dat"))
        ' Row 0 asks twice: a No at the second warning leaves format.dat as it was, and two Yes
        ' answers remove it, leaving only before(1).
        Assert.Equal(before, Elimina(0, "Yes", "No"))
        Assert.Equal({before(1)}, Elimina(0, "Yes", "Yes"))
    End Sub

    <Fact>
    Public Sub TemplateWithoutFormatsSavesAnEmptyList()
        ' With no format.dat and a template whose only line is a semicolon line, Salva must still
        ' write an empty format.dat and raise no error.
        File.Delete(Path.Combine(Dir, "format.dat"))
        File.WriteAllText(Path.Combine(Dir, "tformat.dat"), "; nessun formato" & vbCrLf)
        Using m As MAIN = Sample.OpenMain()
            Sample.Unlock(m)
            Sample.OnDialog(Sample.Click(aLingue(3)))
            m.FormatiMenuItem.PerformClick()
        End Using
        Assert.Null(Sample.HandlerError)
        Assert.Empty(File.ReadAllLines(Path.Combine(Dir, "format.dat")))
    End Sub
End Class
