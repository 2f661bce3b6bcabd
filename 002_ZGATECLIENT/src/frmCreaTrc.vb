Public Class frmCreaTrc

    ''' <summary>
    ''' The lines of format.dat as frmFormati holds them, and the index of the line being edited
    ''' (-1 for a new format).
    ''' </summary>
    Private Elenco() As String
    Private Indice As Integer

    Public Sub New(ByVal Elenco_Formati() As String, ByVal nIndice As Integer)
        InitializeComponent()
        Elenco = Elenco_Formati
        Indice = nIndice
    End Sub

    Private Sub frmCreaTrc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = aLingue(147)
        lblNome.Text = aLingue(105)
        lblDesc.Text = aLingue(106)
        lblMaschera.Text = aLingue(54)
        lblEntrata.Text = aLingue(145)
        lblUscita.Text = aLingue(146)
        lblLegenda.Text = aLingue(148)
        cmdSalva.Text = aLingue(3)
        cmdAnnulla.Text = aLingue(4)

        ' A format.dat line: name 1-10, description 12-41, mask 43-107, entry code 108-110 and
        ' exit code 112-114.
        If Indice >= 0 Then
            txtNome.Text = Trim(Mid(Elenco(Indice), 1, 10))
            txtDesc.Text = RTrim(Mid(Elenco(Indice), 12, 30))
            txtMaschera.Text = RTrim(Mid(Elenco(Indice), 43, 65))
            txtEntrata.Text = Trim(Mid(Elenco(Indice), 108, 3))
            txtUscita.Text = Trim(Mid(Elenco(Indice), 112, 3))
        End If
    End Sub

    Private Sub cmdSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalva.Click
        Dim Riga As String
        ' The readers match a name up to its first space, so a name with a space is never found.
        If Trim(txtNome.Text) = "" Or Trim(txtNome.Text).Contains(" ") Then
            MsgBox(aLingue(149), MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        ' Every field is padded to its width, so the mask always starts at column 43 and the line
        ' is 114 characters long.
        Riga = Trim(txtNome.Text).PadRight(10) & " " & txtDesc.Text.PadRight(30) & " " & txtMaschera.Text.PadRight(65) & txtEntrata.Text.PadRight(3) & " " & txtUscita.Text.PadRight(3)
        If Indice >= 0 Then
            Elenco(Indice) = Riga
        Else
            ' The new line goes into frmFormati's own array, which is Nothing when there is no
            ' format file yet.
            If frmFormati.Elenco_Formati Is Nothing Then
                ReDim frmFormati.Elenco_Formati(0)
            Else
                ReDim Preserve frmFormati.Elenco_Formati(frmFormati.Elenco_Formati.Count)
            End If
            frmFormati.Elenco_Formati(frmFormati.Elenco_Formati.Count - 1) = Riga
        End If
        Me.Close()
    End Sub

    Private Sub cmdAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click
        Me.Close()
    End Sub
End Class
