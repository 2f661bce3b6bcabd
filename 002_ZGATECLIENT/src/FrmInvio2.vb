''' <summary>
''' Lets the user run one terminal command, chosen at construction by an operation code, on either a
''' single terminal or all of them. The constructor stores the code and a starting list position.
''' Load reads both to set the localized captions from aLingue and to pick the initial entry. It
''' fills the list with an "all" entry followed by one "number - name" entry per Array_TERM item.
''' Send turns the chosen entry into a terminal number and calls the routine that matches the code.
''' It then shows strMessaggio and closes the form through the cancel button's handler.
''' </summary>
Public Class FrmInvio2
    Private Tipo_Invio As String
    Private External_Index As Integer

    Private Sub FrmInvio2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim cont As Integer

        Label1.Visible = False
        lblSelTerm.Text = aLingue(93)
        cmdAnnulla.Text = aLingue(4)
        DateTimePicker1.Visible = False

        ' Only "REC" shows the date label and picker. A code not listed here keeps the designer
        ' captions.
        Select Case Tipo_Invio
            Case "DEL_ANA"
                Me.Text = aLingue(99) & " " & aLingue(28)
                cmdInvia.Text = aLingue(99)
            Case "DEL_CAU"
                Me.Text = aLingue(99) & " " & aLingue(30)
                cmdInvia.Text = aLingue(99)
            Case "DEL_ALA"
                Me.Text = aLingue(99) & " " & aLingue(29)
                cmdInvia.Text = aLingue(99)
            Case "DEL_HOL"
                Me.Text = aLingue(99) & " " & aLingue(31)
                cmdInvia.Text = aLingue(99)
            Case "REC"
                Me.Text = aLingue(35) & " " & aLingue(32)
                cmdInvia.Text = aLingue(33)
                Label1.Text = aLingue(121)
                Label1.Visible = True
                DateTimePicker1.Visible = True
        End Select

        'Popolamento TENDINA Terminali
        cmbTerminali.Items.Clear()
        cmbTerminali.Items.Add(aLingue(94))
        For cont = 0 To Array_TERM.Count - 1
            cmbTerminali.Items.Add(Array_TERM(cont).Nr_Term & " - " & Array_TERM(cont).Nome_Term)
        Next
        ' The "all" entry sits at position 0, so a nonzero index n selects Array_TERM(n-1). The
        ' index must not exceed Array_TERM.Count, or setting SelectedIndex throws.
        If External_Index = 0 Then
            cmbTerminali.SelectedIndex = 0
        Else
            cmbTerminali.SelectedIndex = External_Index
        End If
    End Sub
    Public Sub New(ByVal TIPO As String, ByVal index As Integer)
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        ' Aggiungere inizializzazioni dopo la chiamata a InitializeComponent().
        Tipo_Invio = TIPO
        External_Index = index
    End Sub

    Private Sub cmdAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click
        Me.Close()
    End Sub

    Private Sub cmdInvia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInvia.Click
        Dim Nr_Term As String
        Dim strMessaggio As String

        ' Position 0 is sent as "0000". Otherwise the number is the trimmed text before the first
        ' hyphen. For example, "12 - Gate" gives InStr 4, then Left 3 gives "12 ", and Trim gives
        ' "12".
        If cmbTerminali.SelectedIndex = 0 Then
            Nr_Term = "0000"
        Else
            Nr_Term = Trim(Microsoft.VisualBasic.Left(CType(cmbTerminali.SelectedItem, String), InStr(CType(cmbTerminali.SelectedItem, String), "-") - 1))
        End If
        strMessaggio = aLingue(103)

        Select Case Tipo_Invio
            Case "DEL_HOL"
                Canc_Fes(Nr_Term, strMessaggio)
            Case "DEL_ANA"
                Canc_Anagrafiche(Nr_Term, strMessaggio)
            Case "DEL_CAU"
                Canc_Causali(Nr_Term, strMessaggio)
            Case "DEL_ALA"
                Canc_Allarmi(Nr_Term, strMessaggio)
            Case "REC"
                strMessaggio = aLingue(104)
                ' The date is passed as text: two-digit day, two-digit month and four-digit year,
                ' separated by spaces.
                Recupero_Timb(Nr_Term, DateTimePicker1.Value.ToString("dd MM yyyy"), strMessaggio)
            Case "AZZ"
                Azzera_Contatore(Nr_Term, strMessaggio)
        End Select
        ' Whatever strMessaggio holds after the routine returns is what the user sees.
        MsgBox(strMessaggio)

        cmdAnnulla.PerformClick()

    End Sub
End Class
