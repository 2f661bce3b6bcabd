' Edits and sends one of four kinds of terminal data, chosen by the type code given to the
' constructor: badge, name and terminal rows ("ANA"), code and description rows ("CAU"), time,
' duration and seven yes/no day flags ("ALA"), or a list of dates ("HOL"). The rows live only in
' lstItems, whose columns Carica_List builds for the type. The entry panels and the file readers
' all add rows through Aggiungi_Elementi_ListView, and b_insert, set before each panel or load,
' decides whether that call appends a row or overwrites the selected one. The Carica_File_*
' readers and the Crea* writers use matching text layouts, so a written file can be read back.
' cmdInvia writes the list to a temporary file and passes it, with the terminal code from
' cmbTerminali, to the send routine for the type; the first combo entry maps to terminal "0000".
Imports System.IO
Public Class frmInvio

    ''' <summary>
    ''' Type code ("ANA", "CAU", "ALA" or "HOL") that every Select Case in the form branches on.
    ''' Only the constructor sets it; any other value builds no columns and leaves the panels and
    ''' file actions doing nothing.
    ''' </summary>
    Dim Tipo_Invio As String
    ''' <summary>
    ''' Combo index preselected on load and for new ANA rows. 0 picks the leading all-terminals
    ''' entry, and n picks Array_TERM(n-1), because that entry shifts the terminals down by one. It
    ''' must be below Array_TERM.Count + 1 or setting SelectedIndex throws.
    ''' </summary>
    Dim External_Index As Integer
    ''' <summary>
    ''' True makes Aggiungi_Elementi_ListView append a row; False makes it overwrite the first
    ''' selected row. btnNuovo and the file loads set it True, and btnModifica sets it False.
    ''' </summary>
    Dim b_insert As Boolean

    ''' <summary>
    ''' Carica_List must run first so the list has its columns. Each combo then gets one leading
    ''' entry followed by one "Nr - Name" entry per terminal, and the text before the dash is later
    ''' parsed back into the terminal code.
    ''' </summary>
    Private Sub frmInvio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Carica_List()
        With cmbTerminali
            .Items.Clear()
            cmbTerminale.Items.Clear()
            ' Index 0 in both combos is this extra entry, which every handler treats as terminal
            ' code "0000" rather than a real terminal.
            .Items.Add(aLingue(94))
            cmbTerminale.Items.Add(aLingue(94))
            Label13.Text = aLingue(31)
            Label11.Text = aLingue(29)
            lblIntestazione.Text = aLingue(30)
            Label6.Text = aLingue(28)
            Label2.Text = aLingue(105)
            Label3.Text = aLingue(106)
            Label1.Text = aLingue(107)
            Label10.Text = aLingue(108)
            Label8.Text = aLingue(109)
            chkD.Text = aLingue(110)
            chkF.Text = aLingue(117)
            chkL.Text = aLingue(111)
            chkMa.Text = aLingue(112)
            chkMe.Text = aLingue(113)
            chkG.Text = aLingue(114)
            chkV.Text = aLingue(115)
            chkS.Text = aLingue(116)
            btnSalva.Text = aLingue(3)
            btnSalvaAna.Text = aLingue(3)
            btnSalvaAl.Text = aLingue(3)
            btnAnnulla.Text = aLingue(4)
            btnAnnullaAl.Text = aLingue(4)
            btnAnnullaAna.Text = aLingue(4)
            btnLeggiPres.Text = aLingue(179)
            btnRicInvPortale.Text = aLingue(180)
            Label5.Text = aLingue(95)
            Label4.Text = aLingue(96)
            Label7.Text = aLingue(20)
            For i As Integer = 0 To Array_TERM.Count - 1
                cmbTerminali.Items.Add(Array_TERM(i).Nr_Term + " - " + Array_TERM(i).Nome_Term)
                cmbTerminale.Items.Add(Array_TERM(i).Nr_Term + " - " + Array_TERM(i).Nome_Term)
            Next
            ' Both branches end up selecting External_Index. Setting cmbTerminali.SelectedIndex
            ' also raises cmbTerminali_SelectedIndexChanged, which sets whether the portal button
            ' is visible.
            If External_Index = 0 Then
                .SelectedIndex = 0
                cmbTerminale.SelectedIndex = 0
            Else
                .SelectedIndex = External_Index
                cmbTerminale.SelectedIndex = External_Index
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets the captions and builds the list columns for the type. ListView.Clear removes the
    ''' columns as well as the items, so every caller that clears lstItems calls this again. The
    ''' column counts (ANA 3, CAU 2, ALA 9, HOL 1) fix the SubItems indexes that Mostra_Panel and
    ''' the Crea* writers read.
    ''' </summary>
    Private Sub Carica_List()
        cmdAnnulla.Text = aLingue(4)
        lblSelTerm.Text = aLingue(93)
        btnNuovo.Text = aLingue(97)
        btnModifica.Text = aLingue(98)
        btnElimina.Text = aLingue(99)
        btnDeleteALL.Text = aLingue(100)
        btnLeggiFile.Text = aLingue(101)
        btnSalvaFile.Text = aLingue(102)
        With Me
            Select Case Tipo_Invio
                Case "ANA"
                    .Text = aLingue(92)
                    cmdInvia.Text = aLingue(33)
                    Dim aIntestazione(2) As String
                    aIntestazione(0) = aLingue(95)
                    aIntestazione(1) = aLingue(96)
                    aIntestazione(2) = aLingue(21)
                    CreaListView(aIntestazione)
                Case "CAU"
                    .Text = aLingue(30)
                    cmdInvia.Text = aLingue(33)
                    Dim aIntestazione(1) As String
                    aIntestazione(0) = aLingue(105)
                    aIntestazione(1) = aLingue(106)
                    CreaListView(aIntestazione)
                Case "ALA"
                    .Text = aLingue(29)
                    cmdInvia.Text = aLingue(33)
                    Dim aIntestazione(8) As String
                    aIntestazione(0) = aLingue(108)
                    aIntestazione(1) = aLingue(109)
                    aIntestazione(2) = aLingue(110)
                    aIntestazione(3) = aLingue(111)
                    aIntestazione(4) = aLingue(112)
                    aIntestazione(5) = aLingue(113)
                    aIntestazione(6) = aLingue(114)
                    aIntestazione(7) = aLingue(115)
                    aIntestazione(8) = aLingue(116)
                    CreaListView(aIntestazione)
                Case "HOL"
                    .Text = aLingue(31)
                    cmdInvia.Text = aLingue(33)
                    Dim aIntestazione(0) As String
                    aIntestazione(0) = aLingue(107)
                    CreaListView(aIntestazione)
            End Select
        End With
        ' Sizes each column to fit its header text; the row contents are not measured.
        For i As Integer = 0 To lstItems.Columns.Count - 1
            lstItems.Columns.Item(i).AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
        Next
    End Sub

    ''' <summary>
    ''' Stores the type and terminal index before Load runs, because frmInvio_Load and Carica_List
    ''' read both fields.
    ''' </summary>
    Sub New(ByVal TIPO As String, ByVal index As Integer)
        InitializeComponent()
        Tipo_Invio = TIPO
        External_Index = index
    End Sub

    ''' <summary>
    ''' Builds the terminal file in the executable's folder, sends it, then deletes it, so that
    ''' folder must be writable: if the file cannot be written, the error is shown and nothing is
    ''' sent. If the send call throws, the delete is skipped and the temporary file stays.
    ''' </summary>
    Private Sub cmdInvia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInvia.Click
        ' Sentinel value: it is still "-0001" if the send routine returns it or if no case
        ' matches, and then the failure message is shown.
        Dim res As String = "-0001"
        Dim cCodTerminale As String
        ' The code is the item text up to the dash, trimmed and not padded: "12 - Door" gives
        ' InStr = 4, Left(…, 3) = "12 " and then "12".
        If cmbTerminali.SelectedIndex = 0 Then
            cCodTerminale = "0000"
        Else
            cCodTerminale = Trim(Strings.Left(cmbTerminali.SelectedItem, InStr(cmbTerminali.SelectedItem, "-") - 1))
        End If
        Try
            Select Case Tipo_Invio
                Case "ANA"
                    ' Each type uses its own fixed file name in the executable's folder. The same
                    ' path is built, sent and deleted, so the three calls must keep using one
                    ' name.
                    CreaFileAnag(Path.GetDirectoryName(Application.ExecutablePath) + "\anag.$$$")
                    res = InvioAnagrafiche(cCodTerminale, Path.GetDirectoryName(Application.ExecutablePath) + "\anag.$$$")
                    File.Delete(Path.GetDirectoryName(Application.ExecutablePath) + "\anag.$$$")
                Case "CAU"
                    CreaFileCaus(Path.GetDirectoryName(Application.ExecutablePath) + "\caus.$$$")
                    res = inviocausali(cCodTerminale, Path.GetDirectoryName(Application.ExecutablePath) + "\caus.$$$")
                    File.Delete(Path.GetDirectoryName(Application.ExecutablePath) + "\caus.$$$")
                Case "ALA"
                    CreaFileAlarm(Path.GetDirectoryName(Application.ExecutablePath) + "\alarm.$$$")
                    res = InvioAllarmi(cCodTerminale, Path.GetDirectoryName(Application.ExecutablePath) + "\alarm.$$$")
                    File.Delete(Path.GetDirectoryName(Application.ExecutablePath) + "\alarm.$$$")
                Case "HOL"
                    Crea_File_Fest(Path.GetDirectoryName(Application.ExecutablePath) + "\hol.$$$")
                    res = InvioFestivita(cCodTerminale, Path.GetDirectoryName(Application.ExecutablePath) + "\hol.$$$")
                    File.Delete(Path.GetDirectoryName(Application.ExecutablePath) + "\hol.$$$")

            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' Any other result is shown through Val, so a reply of "0012" is displayed as 12.
        If res = "-0001" Then
            MsgBox(aLingue(120))
        Else
            MsgBox(aLingue(133) & ", " & Val(res) & " " & aLingue(134))
        End If

    End Sub

    Private Sub cmdAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Marks the next save as an append; Mostra_Panel(True) clears the panel fields.
    ''' </summary>
    Private Sub btnNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovo.Click
        b_insert = True
        Mostra_Panel(True)
    End Sub

    ''' <summary>
    ''' Save for the CAU panel. Both fields are required and the code must be numeric. Only the
    ''' first check that fails shows its message, and focus goes back to the code box.
    ''' </summary>
    Private Sub btnSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalva.Click
        If txtCodG.Text = "" Or txtDescG.Text = "" Then
            MsgBox(aLingue(118))
        Else
            If Not IsNumeric(txtCodG.Text) Then
                MsgBox(aLingue(135))
                txtCodG.Focus()
            Else
                Dim Elementi(1) As String
                Elementi(0) = txtCodG.Text
                Elementi(1) = txtDescG.Text
                Aggiungi_Elementi_ListView(Elementi)
                Nascondi_Panel()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds one column per header and then enables send and save-to-file only when rows exist.
    ''' Callers run it right after a Clear, so in practice it disables both.
    ''' </summary>
    Private Sub CreaListView(ByVal Intestazioni() As String)
        For i As Integer = 0 To Intestazioni.Count - 1
            lstItems.Columns.Add(Intestazioni(i))
        Next i
        If lstItems.Items.Count > 0 Then
            cmdInvia.Enabled = True
            btnSalvaFile.Enabled = True
        Else
            cmdInvia.Enabled = False
            btnSalvaFile.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Elementi must hold one value per column, in column order. In insert mode element 0 becomes
    ''' the item text and its Tag, and the rest become subitems. In edit mode a row must be
    ''' selected, and that row must already have as many subitems as Elementi has values.
    ''' </summary>
    Private Sub Aggiungi_Elementi_ListView(ByVal Elementi() As String)
        If b_insert Then
            Dim nuovoItem As New ListViewItem(Elementi(0))
            nuovoItem.Tag = Elementi(0)
            lstItems.Items.Add(nuovoItem)
            Dim index As Integer = nuovoItem.Index
            For i As Integer = 1 To Elementi.Count - 1
                lstItems.Items(index).SubItems.Add(Elementi(i))
            Next
        Else
            ' SubItems(0) is the item's own text, so index 0 here overwrites the first column as
            ' well.
            For i As Integer = 0 To Elementi.Count - 1
                lstItems.SelectedItems.Item(0).SubItems(i).Text = Elementi(i)
            Next
        End If
        ' Send and save-to-file are allowed only while the list has rows.
        If lstItems.Items.Count > 0 Then
            cmdInvia.Enabled = True
            btnSalvaFile.Enabled = True
        Else
            cmdInvia.Enabled = False
            btnSalvaFile.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Save for the ANA panel. The badge must be numeric. The terminal code is stored padded to
    ''' four characters so that Mostra_Panel can match it against the first four characters of the
    ''' combo items.
    ''' </summary>
    Private Sub btnSalvaAna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvaAna.Click
        If txtBadge.Text = "" Or txtNome.Text = "" Or cmbTerminale.SelectedIndex = -1 Then
            MsgBox(aLingue(118))
        Else
            If Not IsNumeric(txtBadge.Text) Then
                MsgBox(aLingue(136))
                txtBadge.Focus()
            Else
                Dim Elementi(2) As String
                Elementi(0) = txtBadge.Text
                Elementi(1) = txtNome.Text
                If cmbTerminale.SelectedIndex = 0 Then
                    Elementi(2) = "0000"
                Else
                    ' "12 - Door" gives "12", then "000012" and finally "0012". A code longer than
                    ' four characters keeps only its last four.
                    Elementi(2) = Strings.Right("0000" & Trim(Strings.Left(cmbTerminale.SelectedItem, InStr(cmbTerminale.SelectedItem, "-") - 1)), 4)
                End If

                Aggiungi_Elementi_ListView(Elementi)
                Nascondi_Panel()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Save for the ALA panel. The checks run in order and only the first failure is reported, each
    ''' returning focus to the field that failed.
    ''' </summary>
    Private Sub btnSalvaAl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvaAl.Click
        If txtOra.Text = "" Or txtDurata.Text = "" Then
            MsgBox(aLingue(118))
        Else
            If Not IsDate(txtOra.Text) Then
                MsgBox(aLingue(137))
                txtOra.Focus()
            Else
                ' IsDate also accepts a value with no time part, so a colon is required too:
                ' "8:30" passes, "12/05" does not.
                If Not txtOra.Text.Contains(":") Then
                    MsgBox(aLingue(137))
                    txtOra.Focus()
                Else
                    If Not IsNumeric(txtDurata.Text) Then
                        MsgBox(aLingue(138))
                        txtDurata.Focus()
                    Else
                        Dim Elementi(8) As String
                        Elementi(0) = txtOra.Text
                        Elementi(1) = txtDurata.Text
                        ' The seven day flags are stored as "S"/"N" in columns 2–8, in the order
                        ' of the headers aLingue(110)–(116). chkF is not read here.
                        Elementi(2) = IIf(chkD.Checked, "S", "N")
                        Elementi(3) = IIf(chkL.Checked, "S", "N")
                        Elementi(4) = IIf(chkMa.Checked, "S", "N")
                        Elementi(5) = IIf(chkMe.Checked, "S", "N")
                        Elementi(6) = IIf(chkG.Checked, "S", "N")
                        Elementi(7) = IIf(chkV.Checked, "S", "N")
                        Elementi(8) = IIf(chkS.Checked, "S", "N")
                        Aggiungi_Elementi_ListView(Elementi)
                        Nascondi_Panel()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Nascondi_Panel()
    End Sub

    ''' <summary>
    ''' Returns from an entry panel to the list: re-enables and raises pnlLista and hides the panel
    ''' for the current type. Every cancel button and close image calls this.
    ''' </summary>
    Private Sub Nascondi_Panel()
        With Me
            pnlLista.Enabled = True
            pnlLista.BringToFront()
            Select Case Tipo_Invio
                Case "ANA"
                    pnlAna.Visible = False
                    pnlAna.Enabled = False
                Case "CAU"
                    pnlGiusti.Visible = False
                    pnlGiusti.Enabled = False
                Case "ALA"
                    pnlAl.Visible = False
                    pnlAl.Enabled = False
                Case "HOL"
                    pnlFes.Visible = False
                    pnlFes.Enabled = False
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Vuoto = True clears the panel for a new row. False fills it from the first selected row, so
    ''' the caller must make sure a row is selected, as btnModifica does.
    ''' </summary>
    Private Sub Mostra_Panel(ByVal Vuoto As Boolean)
        With Me
            pnlLista.Enabled = False
            Select Case Tipo_Invio
                Case "ANA"
                    Dim gg As New Point(pnlLista.Size)
                    pnlAl.PointToClient(gg)
                    pnlAna.Enabled = True
                    pnlAna.Visible = True
                    ' Centres the panel horizontally over the list panel: widths 600 and 400 give
                    ' Left = 100.
                    pnlAna.Left = (pnlLista.Width - pnlAna.Width) / 2
                    pnlAna.BringToFront()
                    If Vuoto Then
                        txtBadge.Text = ""
                        txtNome.Text = ""
                        If External_Index = 0 Then
                            cmbTerminale.SelectedIndex = 0
                        Else
                            cmbTerminale.SelectedIndex = External_Index
                        End If
                    Else
                        txtBadge.Text = lstItems.SelectedItems(0).Text
                        txtNome.Text = lstItems.SelectedItems(0).SubItems(1).Text
                        If lstItems.SelectedItems(0).SubItems(2).Text = "0000" Then
                            cmbTerminale.SelectedIndex = 0
                        Else
                            ' The stored code is compared with the first four characters of each
                            ' combo entry, so it matches only when Nr_Term is four characters, as
                            ' in "0012 - Door". If nothing matches, the previous selection stays.
                            For i As Integer = 0 To cmbTerminale.Items.Count - 1
                                If Strings.Left(cmbTerminale.Items.Item(i), 4) = lstItems.SelectedItems(0).SubItems(2).Text Then
                                    cmbTerminale.SelectedIndex = i
                                    Exit For
                                End If
                            Next
                        End If

                    End If
                Case "HOL"
                    Dim gg As New Point(pnlLista.Size)
                    pnlFes.PointToClient(gg)
                    pnlFes.Enabled = True
                    pnlFes.Visible = True
                    pnlFes.Left = (pnlLista.Width - pnlFes.Width) / 2
                    pnlFes.BringToFront()
                    If Vuoto Then
                        dtFest.Value = Now
                    Else
                        ' The item text is converted to a Date implicitly, so it must parse under
                        ' the current culture.
                        dtFest.Value = lstItems.SelectedItems.Item(0).Text
                    End If
                Case "CAU"
                    Dim gg As New Point(pnlLista.Size)
                    pnlGiusti.PointToClient(gg)
                    pnlGiusti.Enabled = True
                    pnlGiusti.Visible = True
                    pnlGiusti.Left = (pnlLista.Width - pnlGiusti.Width) / 2
                    pnlGiusti.BringToFront()
                    If Vuoto Then
                        txtCodG.Text = ""
                        txtDescG.Text = ""
                    Else
                        txtCodG.Text = lstItems.SelectedItems(0).Text
                        txtDescG.Text = lstItems.SelectedItems(0).SubItems(1).Text
                    End If
                Case "ALA"
                    Dim gg As New Point(pnlLista.Size)
                    pnlAl.PointToClient(gg)
                    pnlAl.Enabled = True
                    pnlAl.Visible = True
                    pnlAl.Left = (pnlLista.Width - pnlAl.Width) / 2
                    pnlAl.BringToFront()
                    If Vuoto Then
                        txtDurata.Text = ""
                        txtOra.Text = ""
                        chkD.Checked = False
                        chkL.Checked = False
                        chkMa.Checked = False
                        chkMe.Checked = False
                        chkG.Checked = False
                        chkV.Checked = False
                        chkS.Checked = False
                        chkF.Checked = False
                    Else
                        txtOra.Text = lstItems.SelectedItems(0).Text
                        txtDurata.Text = lstItems.SelectedItems(0).SubItems(1).Text
                        If lstItems.SelectedItems(0).SubItems(2).Text = "S" Then
                            chkD.Checked = True
                        Else
                            chkD.Checked = False
                        End If
                        If lstItems.SelectedItems(0).SubItems(3).Text = "S" Then
                            chkL.Checked = True
                        Else
                            chkL.Checked = False
                        End If
                        If lstItems.SelectedItems(0).SubItems(4).Text = "S" Then
                            chkMa.Checked = True
                        Else
                            chkMa.Checked = False
                        End If
                        If lstItems.SelectedItems(0).SubItems(5).Text = "S" Then
                            chkMe.Checked = True
                        Else
                            chkMe.Checked = False
                        End If
                        If lstItems.SelectedItems(0).SubItems(6).Text = "S" Then
                            chkG.Checked = True
                        Else
                            chkG.Checked = False
                        End If
                        If lstItems.SelectedItems(0).SubItems(7).Text = "S" Then
                            chkV.Checked = True
                        Else
                            chkV.Checked = False
                        End If
                        If lstItems.SelectedItems(0).SubItems(8).Text = "S" Then
                            chkS.Checked = True
                        Else
                            chkS.Checked = False
                        End If
                    End If
            End Select
        End With
    End Sub

    Private Sub btnAnnullaAna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnullaAna.Click
        Nascondi_Panel()
    End Sub

    Private Sub btnAnnullaAl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnullaAl.Click
        Nascondi_Panel()
    End Sub

    ''' <summary>
    ''' b_insert is cleared even with no selection, but the panel opens only when a row is selected.
    ''' </summary>
    Private Sub btnModifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica.Click
        b_insert = False
        If lstItems.SelectedItems.Count > 0 Then
            Mostra_Panel(False)
        End If
    End Sub

    ''' <summary>
    ''' Removes only the first selected row, and only after the user confirms.
    ''' </summary>
    Private Sub btnElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnElimina.Click
        If lstItems.SelectedItems.Count = 0 Then
            MsgBox(aLingue(139))
        Else
            If MsgBox(aLingue(140), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                lstItems.Items.Remove(lstItems.SelectedItems(0))
            End If
            ' The buttons are refreshed even when the user answers No.
            If lstItems.Items.Count > 0 Then
                cmdInvia.Enabled = True
                btnSalvaFile.Enabled = True
            Else
                cmdInvia.Enabled = False
                btnSalvaFile.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' After confirmation, empties the list and rebuilds its columns; Carica_List already disables
    ''' send and save-to-file.
    ''' </summary>
    Private Sub btnDeleteALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteALL.Click
        If MsgBox(aLingue(141), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            lstItems.Clear()
            Carica_List()
            cmdInvia.Enabled = False
        End If
    End Sub

    Private Sub imgUscitaGius_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgUscitaGius.Click
        Nascondi_Panel()
    End Sub

    Private Sub imgUscitaAna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgUscitaAna.Click
        Nascondi_Panel()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Nascondi_Panel()
    End Sub

    ''' <summary>
    ''' Loads a file into the list with the reader for the current type, either replacing the rows
    ''' or appending to them.
    ''' </summary>
    Private Sub btnLeggiFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiFile.Click
        With FileDLG
            .FileName = "*.*"
            .Filter = "*.*|*.*"
            .Title = aLingue(48)
            .ShowDialog()
            ' The name starts as "*.*", and a name still equal to "*.*" is taken to mean that no
            ' file was chosen.
            If Len(.FileName) > 0 And .FileName <> "*.*" Then
                b_insert = True
                Dim Repl As Boolean
                ' Asks only when rows exist. Yes replaces them; No keeps them and appends the
                ' file's rows.
                If lstItems.Items.Count > 0 Then
                    If MsgBox(aLingue(142), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Repl = True
                    Else
                        Repl = False
                    End If
                Else
                    Repl = True
                End If
                Select Case Tipo_Invio
                    Case "ANA"
                        Carica_File_Anag(.FileName, Repl)
                    Case "CAU"
                        Carica_File_Gius(.FileName, Repl)
                    Case "ALA"
                        Carica_File_All(.FileName, Repl)
                    Case "HOL"
                        Carica_File_Fest(.FileName, Repl)
                End Select

            End If
        End With
    End Sub

    ''' <summary>
    ''' Reads the file line by line. The layout comes from the TERM_MODEL value in the GLOBAL
    ''' section of the INI, which is read again for every line. Any read or parse exception is shown
    ''' and stops the load, keeping the rows added so far.
    ''' </summary>
    Private Sub Carica_File_Anag(ByVal Nome_File As String, ByVal Repl As Boolean)
        Try
            Dim FILE() As String = System.IO.File.ReadAllLines(Nome_File)
            Dim FILEREC() As String
            Dim k As Integer
            If Repl Then
                lstItems.Clear()
                Carica_List()
            End If
            For i As Integer = 0 To FILE.Count - 1
                If GetINIString("TERM_MODEL", "", "GLOBAL", ZGATE_File_INI) = "SIRP" Then
                    If FILE(i).Contains("{") Then
                        Dim aRecords(2) As String
                        ' "123{x}Rossi|" splits into "123" and "x}Rossi|". The badge is "123", and
                        ' the name is the text after "}", trimmed and stripped of "|": "Rossi".
                        FILEREC = FILE(i).Split("{")
                        For k = 0 To FILEREC.Count - 1
                            If k = 0 Then aRecords(0) = FILEREC(k)
                            If k = 1 Then aRecords(1) = Replace(Trim(Mid(FILEREC(k), InStr(FILEREC(k), "}") + 1)), "|", "")
                        Next
                        aRecords(2) = "0000"
                        Aggiungi_Elementi_ListView(aRecords)
                    ElseIf Trim(FILE(i)) <> "" Then
                        Dim aRecords(2) As String

                        ' A blank line is skipped. A line shorter than 14 characters is all badge,
                        ' with an empty name.
                        aRecords(0) = Strings.Left(FILE(i), 14)
                        aRecords(1) = Mid(FILE(i), 15)
                        aRecords(2) = "0000"

                        Aggiungi_Elementi_ListView(aRecords)
                    End If
                End If
                ' Space-separated layout: field 1 is the badge, field 2 the name, field 3 is
                ' appended to the name unless it is numeric, and field 4 is the terminal.
                If GetINIString("TERM_MODEL", "", "GLOBAL", ZGATE_File_INI) = "T-CONF" Then
                    If FILE(i).Contains(" ") Then
                        Dim aRecords(2) As String

                        ' "X 123 Mario Rossi 12" gives badge "123", name "Mario Rossi" and
                        ' terminal "0012". Repeated spaces produce empty fields and shift the
                        ' positions.
                        FILEREC = FILE(i).Split(" ")
                        For k = 0 To FILEREC.Count - 1
                            If k = 1 Then aRecords(0) = FILEREC(k)
                            If k = 2 Then aRecords(1) = Trim(FILEREC(k))
                            If k = 3 And Not IsNumeric(Trim(FILEREC(k))) Then aRecords(1) = aRecords(1) + " " + Trim(FILEREC(k))
                            If k = 4 Then aRecords(2) = Strings.Right("0000" + FILEREC(k), 4)
                        Next
                        ' After the loop k equals the field count, so only lines with at least
                        ' three fields become rows. A missing terminal defaults to "0000".
                        If k >= 3 Then
                            If aRecords(2) = "" Then aRecords(2) = "0000"
                            Aggiungi_Elementi_ListView(aRecords)
                        End If
                    End If
                Else
                    ' Any other model value reads comma-separated lines. Field 2 is the badge,
                    ' field 3 the name (kept untrimmed) and field 5 the terminal with ";" removed.
                    ' This is the layout CreaFileAnag writes.
                    If FILE(i).Contains(",") Then
                        FILEREC = FILE(i).Split(",")
                        Dim aRecords(2) As String
                        For k = 0 To FILEREC.Count - 1
                            If k = 2 Then
                                aRecords(0) = FILEREC(k)
                            ElseIf k = 3 Then
                                aRecords(1) = Replace(FILEREC(k), "�", "e'")
                            ElseIf k = 5 Then
                                ' The two-digit terminal that CreaFileAnag writes, such as "12;",
                                ' is read back as "0012".
                                aRecords(2) = Strings.Right("0000" + FILEREC(k).Replace(";", ""), 4)
                            End If
                        Next
                        ' k is the field count here, so a line needs at least five fields to be
                        ' added.
                        If k >= 5 Then
                            Aggiungi_Elementi_ListView(aRecords)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub
    ''' <summary>
    ''' Reads the layout CreaFileCaus writes: lines starting with a digit, with the first two
    ''' characters as the code and the trimmed rest as the description. Other lines are ignored.
    ''' </summary>
    Private Sub Carica_File_Gius(ByVal Nome_File As String, ByVal Repl As Boolean)
        Try
            Dim FILE() As String = System.IO.File.ReadAllLines(Nome_File)
            If Repl Then
                lstItems.Clear()
                Carica_List()
            End If
            For i As Integer = 0 To FILE.Count - 1
                If IsNumeric(Strings.Left(FILE(i), 1)) Then
                    ' A line holding a single digit has a blank description and is skipped.
                    If Trim(Mid(FILE(i), 3)) <> "" Then
                        Dim aRecords(1) As String

                        ' "05Ferie" gives code "05" and description "Ferie".
                        aRecords(0) = Strings.Left(FILE(i), 2)
                        aRecords(1) = Trim(Mid(FILE(i), 3))

                        Aggiungi_Elementi_ListView(aRecords)
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads lines that start with a digit, in the layout set by TERM_MODEL. Each line fills the
    ''' time, the duration and the day flags in columns 2 onward.
    ''' </summary>
    Private Sub Carica_File_All(ByVal Nome_File As String, ByVal Repl As Boolean)
        Try
            Dim FILE() As String = System.IO.File.ReadAllLines(Nome_File)
            If Repl Then
                lstItems.Clear()
                Carica_List()
            End If
            For i As Integer = 0 To FILE.Count - 1
                If IsNumeric(Strings.Left(FILE(i), 1)) Then
                    If Strings.Left(FILE(i), 1) <> "#" And Trim(FILE(i)) <> "" Then
                        If GetINIString("TERM_MODEL", "", "GLOBAL", ZGATE_File_INI) = "T-CONF" Then
                            If FILE(i).Contains(" ") Then
                                Dim aFileRecord() As String = FILE(i).Split(" ")
                                Dim aRecords(9) As String
                                For k As Integer = 0 To aFileRecord.Count - 1
                                    If k > 0 Then
                                        aFileRecord(k) = Trim(aFileRecord(k))
                                        If k = 1 Then aRecords(0) = aFileRecord(k)
                                        If k = 2 Then aRecords(1) = aFileRecord(k)
                                        If k = 3 Then
                                            Dim Lett As Char
                                            Dim kk As Integer = 1
                                            ' Each character of field 3 becomes one flag column
                                            ' from index 2 onward: "1 08:00 30 SNNNNNS" gives time
                                            ' "08:00", duration "30" and flags S,N,N,N,N,N,S. A
                                            ' ninth character runs past aRecords(9) and throws,
                                            ' which the Catch shows.
                                            For Each Lett In aFileRecord(k)
                                                kk += 1
                                                aRecords(kk) = Lett
                                            Next
                                        End If
                                    End If
                                Next
                                Aggiungi_Elementi_ListView(aRecords)
                            End If
                        Else
                            ' Comma layout as written by CreaFileAlarm. Field 0 (the line number)
                            ' is ignored, fields 1 and 2 are the time and duration, and fields 3
                            ' onward become flags in columns 2 onward.
                            If FILE(i).Contains(",") Then
                                Dim aFileRecord() As String = FILE(i).Split(",")
                                Dim aRecords(9) As String
                                For k As Integer = 0 To aFileRecord.Count - 1
                                    If k > 0 Then
                                        aFileRecord(k) = Trim(aFileRecord(k))
                                        If k = 1 Then
                                            aRecords(0) = aFileRecord(k)
                                        ElseIf k = 2 Then
                                            aRecords(1) = aFileRecord(k)
                                        ElseIf k > 2 Then
                                            ' Only "NO" gives "N"; any other text, including "SI"
                                            ' or an empty field, gives "S". More than eleven
                                            ' fields overflow aRecords and throw.
                                            aRecords(k - 1) = IIf(aFileRecord(k) = "NO", "N", "S")
                                        End If
                                    End If
                                Next
                                aRecords(9) = "N"
                                Aggiungi_Elementi_ListView(aRecords)
                            End If
                        End If
                    End If
                End If

            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the whole file as one "_"-separated record in the layout Crea_File_Fest writes. At
    ''' least 95 fields are required, and each field other than "000000" becomes one date row.
    ''' </summary>
    Private Sub Carica_File_Fest(ByVal Nome_File As String, ByVal Repl As Boolean)
        Try
            Dim FILE As String = System.IO.File.ReadAllText(Nome_File)
            Dim FILED() As String
            If Not FILE.Contains("_") Then
                MsgBox(aLingue(119))
                Exit Sub
            End If
            ' The list is cleared only for a file with the 95 fields checked below, so a file that
            ' fails that check leaves the list as it was.
            If Repl And FILE.Split("_").Count >= 95 Then
                lstItems.Clear()
                Carica_List()
            End If
            FILED = FILE.Split("_")
            If FILED.Count < 95 Then
                MsgBox(aLingue(119))
                Exit Sub
            End If
            ' Zero fields are skipped once the line break is removed, which also covers the last
            ' field written with a trailing CRLF.
            For k As Integer = 0 To FILED.Count - 1
                If Trim(FILED(k).Replace(vbCrLf, "")) <> "000000" Then
                    Dim aRecords(0) As String

                    ' "251224" becomes "25/12/2024"; the century is always assumed to be 20.
                    aRecords(0) = Strings.Left(FILED(k), 2) + "/" + Mid(FILED(k), 3, 2) + "/20" + Strings.Right(FILED(k), 2)
                    Aggiungi_Elementi_ListView(aRecords)
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the list to a user-chosen file with the writer for the type. A write error is shown,
    ''' and nothing else changes.
    ''' </summary>
    Private Sub btnSalvaFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvaFile.Click
        With SaveFileDLG
            .FileName = "*.dat"
            .AddExtension = True
            .DefaultExt = ".dat"
            .CheckPathExists = True
            .Title = "Percorso file"

            .ShowDialog()
            ' An unchanged "*.dat" name is taken to mean that no file was chosen.
            If Len(.FileName) > 0 And .FileName <> "*.dat" Then

                Try
                    Select Case Tipo_Invio
                        Case "ANA"
                            CreaFileAnag(.FileName)
                        Case "CAU"
                            CreaFileCaus(.FileName)
                        Case "ALA"
                            CreaFileAlarm(.FileName)
                        Case "HOL"
                            Crea_File_Fest(.FileName)
                    End Select
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            End If
        End With

    End Sub

    ''' <summary>
    ''' A write error, such as a folder that does not exist, goes to the caller. Line layout:
    ''' "00001,&lt;AZI_GNG_ANA, default 00&gt;,badge,name padded or cut to 20,00,&lt;last two
    ''' characters of terminal&gt;;". Terminal "0012" is written as "12".
    ''' </summary>
    Private Sub CreaFileAnag(ByVal Nome_file As String)

        ' Stays Nothing when the list has no rows. File.WriteAllLines then throws
        ' ArgumentNullException, which both callers catch and show; the other writers behave the
        ' same way.
        Dim LstF() As String = Nothing
        For i As Integer = 0 To lstItems.Items.Count - 1
            ReDim Preserve LstF(i)
            LstF(i) = "00001," & GetINIString("AZI_GNG_ANA", "00", "GLOBAL", ZGATE_File_INI) & "," & lstItems.Items(i).SubItems(0).Text & "," & Strings.Left(lstItems.Items(i).SubItems(1).Text & New String(" ", 20), 20) & ",00," & Strings.Right(lstItems.Items(i).SubItems(2).Text, 2) & ";"
        Next
        File.WriteAllLines(Nome_file, LstF)

    End Sub


    ''' <summary>
    ''' Writes one line per row: the code cut or padded to two characters, followed directly by the
    ''' description with no separator, which is the split Carica_File_Gius expects.
    ''' </summary>
    Private Sub CreaFileCaus(ByVal Nome_file As String)

        Dim lstF() As String = Nothing
        For i As Integer = 0 To lstItems.Items.Count - 1
            ReDim Preserve lstF(i)
            ' Code "5" and description "Ferie" give "05Ferie"; code "123" would keep only "23".
            lstF(i) = Strings.Right("00" & lstItems.Items(i).SubItems(0).Text, 2) & lstItems.Items(i).SubItems(1).Text
        Next
        File.WriteAllLines(Nome_file, lstF)

    End Sub

    ''' <summary>
    ''' Writes every date as ddMMyy, joined by "_", then pads with "000000" fields up to 95 and ends
    ''' with a CRLF. This is the record Carica_File_Fest reads back.
    ''' </summary>
    Private Sub Crea_File_Fest(ByVal nome_file As String)
        Dim contafest As String = ""
        Dim Contatore As Integer
        For Contatore = 0 To lstItems.Items.Count - 1
            If contafest <> "" Then
                ' "25/12/2024" loses its slashes to become "25122024"; the first four characters
                ' "2512" plus the last two "24" give "251224".
                contafest = contafest & "_" & Strings.Left(lstItems.Items(Contatore).SubItems(0).Text.Replace("/", ""), 4) & Strings.Right(lstItems.Items(Contatore).SubItems(0).Text.Replace("/", ""), 2)
            Else
                contafest = Strings.Left(lstItems.Items(Contatore).SubItems(0).Text.Replace("/", ""), 4) & Strings.Right(lstItems.Items(Contatore).SubItems(0).Text.Replace("/", ""), 2)
            End If
        Next
        ' After the loop Contatore equals the row count, so 3 dates plus the zero fields for j = 3
        ' to 94 give 95 fields. With more than 95 dates no padding is added.
        For j As Integer = Contatore To 94
            contafest = contafest & "_000000"
        Next
        contafest = contafest & vbCrLf

        System.IO.File.WriteAllText(nome_file, contafest)


    End Sub

    ''' <summary>
    ''' Writes one comma-separated line per row: a two-digit row number, time, duration, then
    ''' "SI"/"NO" for each of the seven day flags.
    ''' </summary>
    Private Sub CreaFileAlarm(ByVal Nome_file As String)

        Dim lstF() As String = Nothing
        For i As Integer = 0 To lstItems.Items.Count - 1
            ReDim Preserve lstF(i)
            ' Row 0 gets "00" and row 7 gets "07". Only the last two digits are kept, so row 100
            ' is also "00".
            lstF(i) = Strings.Right(New String("0", 2) & i, 2) & ","
            lstF(i) = lstF(i) & lstItems.Items(i).SubItems(0).Text & "," & lstItems.Items(i).SubItems(1).Text & ","
            lstF(i) = lstF(i) & IIf(lstItems.Items(i).SubItems(2).Text = "S", "SI", "NO") & ","
            lstF(i) = lstF(i) & IIf(lstItems.Items(i).SubItems(3).Text = "S", "SI", "NO") & ","
            lstF(i) = lstF(i) & IIf(lstItems.Items(i).SubItems(4).Text = "S", "SI", "NO") & ","
            lstF(i) = lstF(i) & IIf(lstItems.Items(i).SubItems(5).Text = "S", "SI", "NO") & ","
            lstF(i) = lstF(i) & IIf(lstItems.Items(i).SubItems(6).Text = "S", "SI", "NO") & ","
            lstF(i) = lstF(i) & IIf(lstItems.Items(i).SubItems(7).Text = "S", "SI", "NO") & ","
            lstF(i) = lstF(i) & IIf(lstItems.Items(i).SubItems(8).Text = "S", "SI", "NO")
        Next
        File.WriteAllLines(Nome_file, lstF)

    End Sub

    Private Sub btnCancelFest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelFest.Click
        Nascondi_Panel()
    End Sub

    Private Sub imgFest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgFest.Click
        Nascondi_Panel()
    End Sub

    ''' <summary>
    ''' Stores the chosen date as dd/MM/yyyy, which Crea_File_Fest later reads by position. Whether
    ''' the row is appended or overwritten follows b_insert.
    ''' </summary>
    Private Sub btnSaveFest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveFest.Click
        Dim aRecords(0) As String
        aRecords(0) = dtFest.Value.ToString("dd/MM/yyyy")
        Aggiungi_Elementi_ListView(aRecords)
        Nascondi_Panel()
    End Sub

    ''' <summary>
    ''' Double-clicking a row opens it for editing the same way btnModifica does.
    ''' </summary>
    Private Sub lstItems_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstItems.DoubleClick
        If lstItems.SelectedItems.Count > 0 Then
            btnModifica.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Loads a file from a shared folder named in the INI. For ANA and CAU the path and file name
    ''' come from the GLOBAL keys when the all-terminals entry is selected, or from
    ''' RicercaParametriINI for the selected terminal otherwise. If the file is not found there, a
    ''' file dialog is shown instead.
    ''' </summary>
    Private Sub btnLeggiPres_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiPres.Click
        Dim path As String = ""
        Dim fileName As String = ""
        If Tipo_Invio = "ANA" Or Tipo_Invio = "CAU" Then

            Dim cCodTerminale As String
            If cmbTerminali.SelectedIndex = 0 Then
                cCodTerminale = "0000"
            Else
                ' The code is padded to four characters, so it matches Nr_Term only when Nr_Term
                ' is stored as four characters.
                cCodTerminale = Strings.Right("0000" & Trim(Strings.Left(cmbTerminali.SelectedItem, InStr(cmbTerminali.SelectedItem, "-") - 1)), 4)
            End If
            If cCodTerminale = "0000" Then
                path = GetINIString("SHARED_PATH", "", "GLOBAL", ZGATE_File_INI)
                Select Case Tipo_Invio
                    Case "ANA"
                        fileName = GetINIString("SHARED_USERS", "", "GLOBAL", ZGATE_File_INI)
                    Case "CAU"
                        fileName = GetINIString("SHARED_CAUS", "", "GLOBAL", ZGATE_File_INI)
                    Case Else
                        fileName = ""
                End Select
            Else
                For i As Integer = 0 To Array_TERM.Count - 1
                    If Array_TERM(i).Nr_Term = cCodTerminale Then
                        path = RicercaParametriINI(Array_TERM(i).Mac_Address, "SHARED_PATH", Array_TERM(i).Group, ZGATE_File_INI)
                        Select Case Tipo_Invio
                            Case "ANA"
                                fileName = RicercaParametriINI(Array_TERM(i).Mac_Address, "SHARED_USERS", Array_TERM(i).Group, ZGATE_File_INI)
                            Case "CAU"
                                fileName = RicercaParametriINI(Array_TERM(i).Mac_Address, "SHARED_CAUS", Array_TERM(i).Group, ZGATE_File_INI)
                            Case Else
                                fileName = ""
                        End Select
                    End If
                Next
            End If
        End If
        Dim Fp As String
        ' The folder and the file name are joined directly, so the folder value needs a trailing
        ' separator. For ALA and HOL the path is empty, so the dialog is always shown.
        If Directory.Exists(path) And File.Exists(path + fileName) Then
            Fp = path + fileName
        Else
            With FileDLG
                .FileName = "*.*"
                .Filter = "*.*|*.*"
                .Title = "Percorso file"
                .ShowDialog()
                Fp = .FileName
            End With
        End If
        ' Same replace-or-append question and per-type reader as btnLeggiFile.
        If Len(Fp) > 0 And Fp <> "*.*" Then
            b_insert = True
            Dim Repl As Boolean
            If lstItems.Items.Count > 0 Then
                If MsgBox(aLingue(142), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Repl = True
                Else
                    Repl = False
                End If
            Else
                Repl = True
            End If
            Select Case Tipo_Invio
                Case "ANA"
                    Carica_File_Anag(Fp, Repl)
                Case "CAU"
                    Carica_File_Gius(Fp, Repl)
                Case "ALA"
                    Carica_File_All(Fp, Repl)
                Case "HOL"
                    Carica_File_Fest(Fp, Repl)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Shows the portal button when the portal flag is "W". For the all-terminals entry any group's
    ''' flag counts; otherwise only the flag of the selected terminal's group counts. If no terminal
    ''' matches, the visibility is left as it was.
    ''' </summary>
    Private Sub cmbTerminali_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTerminali.SelectedIndexChanged
        If cmbTerminali.SelectedIndex = 0 Then
            btnRicInvPortale.Visible = False
            For i As Integer = 0 To Array_Gruppi.Count - 1
                If GetINIString("Z-PORTAL_ENABLED", "", Array_Gruppi(i), ZGATE_File_INI) = "W" Then
                    btnRicInvPortale.Visible = True
                    Exit For
                End If
            Next
        Else
            Dim Codice_Terminale As String = Trim(Strings.Left(cmbTerminali.SelectedItem, InStr(cmbTerminali.SelectedItem, "-") - 1))
            For i As Integer = 0 To Array_TERM.Count - 1
                If Codice_Terminale = Trim(Array_TERM(i).Nr_Term) Then
                    If GetINIString("Z-PORTAL_ENABLED", "", Array_TERM(i).Group, ZGATE_File_INI) = "W" Then
                        btnRicInvPortale.Visible = True
                    Else
                        btnRicInvPortale.Visible = False
                    End If
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, writes a "changed" command for the current type through
    ''' Copia_Comandi_Keep_Alive into the GROUP_PATH of each target group whose portal flag is "W",
    ''' and reports success or the groups that failed.
    ''' </summary>
    Private Sub btnRicInvPortale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRicInvPortale.Click
        If MsgBox("Con questa operazione si invierà un comando a Z-Portal per ricevere i dati dal Portale, continuare?", MsgBoxStyle.YesNo, "Attenzione") = MsgBoxResult.Yes Then
            Dim Comando As String = ""
            Dim Gruppi_Error As String = ""
            Dim Tuttook As Boolean = True
            Dim Terminale As String
            If cmbTerminali.SelectedIndex = 0 Then
                Terminale = "0000"
            Else
                Terminale = Trim(Strings.Left(cmbTerminali.SelectedItem, InStr(cmbTerminali.SelectedItem, "-") - 1))
            End If
            ' The terminal code is not padded: "12 - Door" with type CAU gives
            ' "0|12-reasonschanged". ANA sends two commands separated by a CRLF.
            Select Case Tipo_Invio
                Case "ANA"
                    Comando = "0|" & Terminale & "-subjectschanged" + vbCrLf + "0|" & Terminale & "-whitelistchanged"
                Case "CAU"
                    Comando = "0|" & Terminale & "-reasonschanged"
                Case "ALA"
                    Comando = "0|" & Terminale & "-alarmschanged"
                Case "HOL"
                    Comando = "0|" & Terminale & "-holidayschanged"
            End Select
            ' All-terminals case: every enabled group is tried, and failures are collected as " -
            ' G1 - G2" for one combined message.
            If Terminale = "0000" Then
                Tuttook = True
                For i As Integer = 0 To Array_Gruppi.Count - 1
                    If GetINIString("Z-PORTAL_ENABLED", "", Array_Gruppi(i), ZGATE_File_INI) = "W" Then
                        If Not Copia_Comandi_Keep_Alive(GetINIString("GROUP_PATH", "", Array_Gruppi(i), ZGATE_File_INI), Comando) Then
                            Gruppi_Error = Gruppi_Error & " - " & Array_Gruppi(i)
                            If Tuttook Then Tuttook = False
                        End If
                    End If
                Next
                If Tuttook Then
                    MsgBox("Comandi Inviati Correttamente, i dati saranno inviati ai terminali con abilitata la ricezione dati da portale")
                Else
                    MsgBox("Impossibile inviare i comandi per i seguenti gruppi " & Gruppi_Error, MsgBoxStyle.Critical)
                End If
            Else
                ' Single terminal: only its own group is used. If that group's flag is not "W", no
                ' command is sent and no message is shown.
                For i As Integer = 0 To Array_TERM.Count - 1
                    If Terminale = Trim(Array_TERM(i).Nr_Term) Then
                        If GetINIString("Z-PORTAL_ENABLED", "", Array_TERM(i).Group, ZGATE_File_INI) = "W" Then
                            If Copia_Comandi_Keep_Alive(GetINIString("GROUP_PATH", "", Array_TERM(i).Group, ZGATE_File_INI), Comando) Then
                                MsgBox("Comando Inviato Correttamente")
                            Else
                                MsgBox("Impossibile inviare il comando", MsgBoxStyle.Critical)
                            End If
                        End If
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub
End Class
