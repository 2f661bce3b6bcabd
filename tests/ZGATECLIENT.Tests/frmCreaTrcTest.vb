' frmCreaTrc through frmFormati as MAIN opens it (File > Elenco Formati), then frmConversione.
Public Class frmCreaTrcTest
    ''' <summary>
    ''' Every test gets its own prepared folder, because xUnit builds a new instance of the class
    ''' for each test.
    ''' </summary>
    Private ReadOnly Dir As String = Sample.Prepare()

    Public Sub New()
        MAIN.ZGATE_File_INI = Path.Combine(Dir, "Z-GATE.ini")
        CaricaArrayLingue("ITALIANO")              ' Prepare put Lang.ini beside the test host
    End Sub

    ''' <summary>
    ''' Handler for frmCreaTrc: fills name, description, mask, entry and exit codes, then Salva.
    ''' </summary>
    Private Shared Function Fill(ParamArray v() As String) As Action(Of Form)
        ' Values fill the boxes in the order of names; boxes beyond the values given keep whatever
        ' text they already had.
        Return Sub(f)
                   Dim names() As String = {"txtNome", "txtDesc", "txtMaschera", "txtEntrata", "txtUscita"}
                   For i As Integer = 0 To v.Length - 1
                       Sample.Ctl(f, names(i)).Text = v(i)
                   Next
                   Sample.Click("Salva")(f)
               End Sub
    End Function

    ''' <summary>
    ''' Opens frmFormati, selects a row (-1 none), clicks the button, lets crea answer frmCreaTrc,
    ''' then Salva writes format.dat, which is returned.
    ''' </summary>
    Private Function Formati(row As Integer, button As String, crea As Action(Of Form)) As String()
        ' Handlers are queued in the order the dialogs open: this one answers frmFormati, and the
        ' next one answers the frmCreaTrc its button opens.
        Sample.OnDialog(Sub(f)
                            If row >= 0 Then CType(Sample.Ctl(f, "lstTracciati"), ListView).Items(row).Selected = True
                            Sample.Click(button)(f)
                            Sample.Click("Salva")(f)
                        End Sub)
        Sample.OnDialog(crea)
        Using frm As New frmFormati
            frm.ShowDialog()
        End Using
        ' A non-null HandlerError would mean a queued handler threw while a dialog was open.
        Assert.Null(Sample.HandlerError)
        Return File.ReadAllLines(Path.Combine(Dir, "format.dat"))
    End Function

    <Fact>
    Public Sub NewFormatIsSavedAndConverts()
        Dim fmt As String = "%4t;%8N;%2g/%2m/%4a;%2H:%2M;%1v"
        Dim lines() As String = Formati(-1, "Nuovo", Fill("PROVA", "Prova CSV", fmt, "E", "U"))
        Assert.Equal(3, lines.Length)
        ' Records are fixed width: name plus description take 42 characters (11 + 31), the mask
        ' takes 65, and entry and exit codes take 4 and 3, 114 in all.
        Assert.Equal("PROVA      Prova CSV                      " & fmt.PadRight(65) & "E   U  ", lines(2))

        Using conv As New frmConversione
            conv.Show()
            ' Tracing the first row: %4t gives 0001, %8N gives 00001234, the date 15/03/2024 gives
            ' 15032024, the time gives 0830, and entry code E gives %1v = 1; exit code U gives 2
            ' in the second row.
            Assert.Equal({"0001000012341503202408301", "0002000000771603202417452"}, Sample.Converti(conv, Dir, "PROVA", "ACCESSI", "0001;00001234;15/03/2024;08:30;E", "0002;00000077;16/03/2024;17:45;U"))
        End Using
    End Sub

    <Fact>
    Public Sub EditChangesTheLineInPlace()
        Dim before() As String = File.ReadAllLines(Path.Combine(Dir, "format.dat"))
        Dim seen As String = ""
        Dim lines() As String = Formati(1, "Modifica", Sub(f)
                                                           seen = String.Join("|", Sample.Ctl(f, "txtNome").Text, Sample.Ctl(f, "txtMaschera").Text, Sample.Ctl(f, "txtEntrata").Text, Sample.Ctl(f, "txtUscita").Text)
                                                           Fill("RILEV2", "Rilevazioni nuove", "%8N%2H%2M", "I", "O")(f)
                                                       End Sub)
        ' The dialog opens already holding the selected row's name, mask and codes.
        Assert.Equal("RILEV|%2g%2m%2a %2H%2M %8N %1v|E|U", seen)
        ' The edited record replaces row 1, so the file keeps its two lines and the first is
        ' untouched.
        Assert.Equal({before(0), "RILEV2     Rilevazioni nuove              " & "%8N%2H%2M".PadRight(65) & "I   O  "}, lines)
    End Sub

    <Fact>
    Public Sub FirstFormatWhenNoneAndNameWithSpaceRefused()
        frmFormati.Elenco_Formati = Nothing              ' neither format.dat nor tformat.dat
        Dim refused As String = ""
        Sample.OnDialog(Sub(f)
                                  ' The first Salva is refused because the name has a space. The
                                  ' message box is answered by the next handler, and the second
                                  ' fill changes only the name, so the mask %N stays.
                                  Fill("A B", "", "%N")(f)
                                  Fill("PRIMO")(f)
                              End Sub)
        Sample.OnDialog(Sub(f)
                            refused = Sample.Texts(f)
                            Sample.Click("OK")(f)
                        End Sub)
        Using frm As New frmCreaTrc(frmFormati.Elenco_Formati, -1)
            frm.ShowDialog()
        End Using
        Assert.Null(Sample.HandlerError)
        Assert.Contains(aLingue(149), refused)
        ' Empty description and codes pad to 42 and 7 spaces around the 65-wide mask.
        Assert.Equal({"PRIMO".PadRight(42) & "%N".PadRight(65) & "       "}, frmFormati.Elenco_Formati)
    End Sub
End Class
