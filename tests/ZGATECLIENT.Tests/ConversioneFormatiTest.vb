' Jobs 6-7: Utilità > Conversione File (frmConversione, MAIN's default instance) with the sample's
' formats and "Native X1", and File > Elenco Formati (frmFormati) deleting a format or saving an
' empty list.
Public Class ConversioneFormatiTest
    Private ReadOnly Dir As String = Sample.Prepare()

    <Fact>
    Public Sub ConvertsBetweenSampleFormatsAndNativeX1()
        Dim accessi() As String = Nothing, nativo() As String = Nothing, rilev() As String = Nothing
        Using m As MAIN = Sample.OpenMain()
            Sample.OnDialog(Sub(f)
                                accessi = Sample.Converti(f, Dir, "RILEV", "ACCESSI", "150324 0830 00001234 E", "160324 1745 00000077 U")
                                nativo = Sample.Converti(f, Dir, "ACCESSI", "Native X1", accessi)
                                ' A native record of code 03 (check-in before the first alarm) is dropped.
                                rilev = Sample.Converti(f, Dir, "Native X1", "RILEV", nativo.Concat({"20240316,180000,1,,00000077,03,0,1,"}).ToArray())
                                CType(Sample.Ctl(f, "btn_exit"), Button).PerformClick()
                            End Sub)
            m.ConversioneFileToolStripMenuItem.PerformClick()
        End Using
        ZGATECLIENT.My.MyProject.Forms.frmConversione = Nothing
        Assert.Equal({"0000000012341503202408301", "0000000000771603202417452"}, accessi)
        Assert.Equal({"20240315,083000,1,,00001234,00,0,1,", "20240316,174500,0,,00000077,00,0,1,"}, nativo)
        Assert.Equal({"150324 0830 00001234 E", "160324 1745 00000077 U"}, rilev)
    End Sub

    ''' <summary>
    ''' Opens frmFormati from MAIN (unlocked by the password), deletes row, answers the
    ''' confirmations and Salva; returns format.dat.
    ''' </summary>
    Private Function Elimina(row As Integer, ParamArray risposte() As String) As String()
        Using m As MAIN = Sample.OpenMain()
            Sample.Unlock(m)
            Sample.OnDialog(Sub(f)
                                CType(Sample.Ctl(f, "lstTracciati"), ListView).Items(row).Selected = True
                                Sample.Click(aLingue(99))(f)
                                Sample.Click(aLingue(3))(f)
                            End Sub)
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
        Assert.Equal({before(0)}, Elimina(1, "Yes"))
    End Sub

    <Fact>
    Public Sub AccessiIsDeletedOnlyAfterTheSecondWarning()
        Dim before() As String = File.ReadAllLines(Path.Combine(Dir, "format.dat"))
        Assert.Equal(before, Elimina(0, "Yes", "No"))
        Assert.Equal({before(1)}, Elimina(0, "Yes", "Yes"))
    End Sub

    <Fact>
    Public Sub TemplateWithoutFormatsSavesAnEmptyList()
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
