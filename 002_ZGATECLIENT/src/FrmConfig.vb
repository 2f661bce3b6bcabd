' Fills a configuration window when it loads: it sets captions from the aLingue string table,
' builds a tree of groups and terminals, fills the format and group combo boxes, and prepares five
' pairs of exclusion combo boxes. The Load handler works in a fixed order. It sets the texts,
' removes one tab, then calls Carica_Gruppi and OutList. Next it reads format.dat into
' Elenco_Formati and fills the combos from it. Last, it replays a click on the selected tree node
' so the detail panels match that node. It shares state with other code through aLingue,
' Array_TERM, Array_Gruppi, External_Index, ZGATE_File_INI and Elenco_Formati.
Imports System.IO
Imports System.IO.Directory

Partial Public Class FrmConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These controls are declared WithEvents so that Handles clauses elsewhere in the partial
    ''' class can bind to their events; Button9 to Button12 are Public, so they can be reached from
    ''' outside the assembly.
    ''' </summary>
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Public WithEvents Button9 As System.Windows.Forms.Button
    Public WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Public WithEvents Button11 As System.Windows.Forms.Button
    Public WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each of the numbered suffixes F2 to F5 has its own enable check box, group box, field combo,
    ''' operator combo and condition text box, matching the F1 set filled in the Load handler.
    ''' </summary>
    Friend WithEvents chkEnEsclF5 As System.Windows.Forms.CheckBox
    Friend WithEvents grpEsclF5 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbEsclFieldF5 As System.Windows.Forms.ComboBox
    Friend WithEvents txtEsclCondF5 As System.Windows.Forms.TextBox
    Friend WithEvents cmbEsclOpF5 As System.Windows.Forms.ComboBox
    Friend WithEvents chkEnEsclF4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnEsclF2 As System.Windows.Forms.CheckBox
    Friend WithEvents grpEsclF2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbEsclFieldF2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtEsclCondF2 As System.Windows.Forms.TextBox
    Friend WithEvents grpEsclF4 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbEsclFieldF4 As System.Windows.Forms.ComboBox
    Friend WithEvents txtEsclCondF4 As System.Windows.Forms.TextBox
    Friend WithEvents cmbEsclOpF4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbEsclOpF2 As System.Windows.Forms.ComboBox
    Friend WithEvents chkEnEsclF3 As System.Windows.Forms.CheckBox
    Friend WithEvents grpEsclF3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbEsclFieldF3 As System.Windows.Forms.ComboBox
    Friend WithEvents txtEsclCondF3 As System.Windows.Forms.TextBox
    Friend WithEvents cmbEsclOpF3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents rbZPAltroDB As System.Windows.Forms.RadioButton
    Friend WithEvents grpGongGrp As System.Windows.Forms.GroupBox
    Friend WithEvents lblgrpGong As System.Windows.Forms.Label
    Friend WithEvents chkzpRicAna As System.Windows.Forms.CheckBox
    Friend WithEvents lblzpRicAnagTime As System.Windows.Forms.Label
    Friend WithEvents txtzpRicAnaTIME As System.Windows.Forms.TextBox

    Private Sub FrmConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every caption is looked up in aLingue by a fixed index, so changing the order of that
        ' table changes these labels; one index is reused wherever labels share wording, such as
        ' 32 for all five stamp labels.
        Me.Text = aLingue(10)
        TabPage1.Text = aLingue(42)
        TabPage4.Text = aLingue(43)
        TabPage2.Text = aLingue(44)
        TabPage3.Text = aLingue(171)
        cmdSalva.Text = aLingue(3)
        cmdAnnulla.Text = aLingue(4)
        TabPage5.Text = aLingue(45)
        grpTerminale.Text = aLingue(20)
        lblmcadd.Text = aLingue(22)
        lblipadd.Text = aLingue(23)
        lbloutpath.Text = aLingue(48)
        lblnum.Text = aLingue(21)
        lblcartella.Text = aLingue(49)
        lblsec.Text = aLingue(52)
        lblkeepalive.Text = aLingue(51)
        lblnome.Text = aLingue(46)
        lblURL.Text = aLingue(47)
        lblgruppo.Text = aLingue(50)
        grpFormato.Text = aLingue(53)
        lbltimbrature.Text = aLingue(32)
        lbltimb2.Text = aLingue(32)
        lbltimb3.Text = aLingue(32)
        lbltimb4.Text = aLingue(32)
        lbltimb5.Text = aLingue(32)
        lblaccum2.Text = aLingue(55)
        lblaccum3.Text = aLingue(55)
        lblaccum4.Text = aLingue(55)
        lblaccum5.Text = aLingue(55)
        lblformat2.Text = aLingue(54)
        lblformat3.Text = aLingue(54)
        lblformat4.Text = aLingue(54)
        lblformat5.Text = aLingue(54)
        ' The enable check boxes share entry 63 and tell the formats apart only by the number
        ' appended, giving for example entry 63 followed by " 3".
        chkAbilForm2.Text = aLingue(63) & " 2"
        chkAbilForm3.Text = aLingue(63) & " 3"
        chkAbilForm4.Text = aLingue(63) & " 4"
        chkAbilForm5.Text = aLingue(63) & " 5"
        ' These labels add a trailing colon to the same entries that other labels show without
        ' one.
        lblPercorso.Text = aLingue(48) & ":"
        lblIntervallo.Text = aLingue(56) & ":"
        lblTimb.Text = aLingue(32) & ":"
        lblAccumulo.Text = aLingue(55) & ":"
        lblFormato.Text = aLingue(54) & ":"
        lblaccum.Text = aLingue(55)
        lblformat.Text = aLingue(54)
        grpOFFLINE.Text = aLingue(56)
        lbloffline.Text = aLingue(57)
        lblmin.Text = aLingue(58)
        lblmin2.Text = aLingue(58)
        grpParGrp.Text = aLingue(59)
        NuovoGruppoToolStripMenuItem.Text = aLingue(60)
        RinominaToolStripMenuItem.Text = aLingue(61)
        EliminaGruppoToolStripMenuItem.Text = aLingue(62)
        grpAlarm.Text = aLingue(72)
        grpAna.Text = aLingue(64)
        grpDataora.Text = aLingue(74)
        grpGiust.Text = aLingue(79)
        grpWhiteList.Text = aLingue(66)
        grpOverwrite.Text = aLingue(69)
        lblFileName1.Text = aLingue(65)
        lblFileName2.Text = aLingue(65)
        lblFileName3.Text = aLingue(65)
        lbloffset.Text = aLingue(78)
        rbSiWhiteList.Text = aLingue(67)
        rbNoWhiteList.Text = aLingue(68)
        rbAccoda.Text = aLingue(70)
        rbOverwrite.Text = aLingue(71)
        rbDataOraDiff.Text = aLingue(75)
        rbDataOraMai.Text = aLingue(77)
        rbDataOraSempre.Text = aLingue(76)
        lblrele.Text = aLingue(73)
        chkAbilEmail.Text = aLingue(80)
        grpOFFEmail.Text = aLingue(86)
        grpONEmail.Text = aLingue(87)
        grpConfEmail.Text = aLingue(81)
        lblSMTP.Text = aLingue(82)
        lblEmailPort.Text = aLingue(8)
        lblEmailpwd.Text = aLingue(27)
        lblEmailUsers.Text = aLingue(83)
        lblEmailDest.Text = aLingue(85)
        lblEmailKOogg.Text = aLingue(88)
        lblEmailKOtesto.Text = aLingue(89)
        lblEmailMit.Text = aLingue(84)
        lblEmailOKogg.Text = aLingue(88)
        lblEmailOKtesto.Text = aLingue(89)

        lblZPUte.Text = aLingue(83)
        Label43.Text = aLingue(83)
        lblZPPwd.Text = aLingue(27)
        Label41.Text = aLingue(27)
        lblZPDBUser.Text = aLingue(83)
        lblZPDBPWD.Text = aLingue(27)
        Label44.Text = aLingue(8)
        Label33.Text = aLingue(48)
        lblZpFileName.Text = aLingue(65)
        lblZPinfoFormato.Text = aLingue(165)

        Label46.Text = aLingue(52)
        Label59.Text = aLingue(52)
        Label60.Text = aLingue(51)

        rbSiAnaPort.Text = aLingue(67)
        rbInvioAutoOk.Text = aLingue(67)
        lblsharedpath.Text = aLingue(48)
        rbNoAnaPort.Text = aLingue(68)
        rbInvioAutoKO.Text = aLingue(68)

        grpAnaPortal.Text = aLingue(172)
        grpSharedFolder.Text = aLingue(173)
        lblEnInvioAuto.Text = aLingue(174)
        lblCondivisa.Text = aLingue(173)
        ' Entries 67 and 68 serve as generic prefixes here, with the target name appended after a
        ' space.
        chkAbilZPORTAL.Text = aLingue(67) & " Z-Portal"
        chkZPAbilGAW.Text = aLingue(67) & " GAW"
        chkDisZportal.Text = aLingue(68) & " Z-Portal"
        chkZPScriviDB.Text = aLingue(158)
        lblZPComp.Text = aLingue(159)
        lblZPAmb.Text = aLingue(160)
        lblAppl.Text = aLingue(161)
        lblTrc.Text = aLingue(162)
        lblImp.Text = aLingue(163)
        lblZPTempo.Text = aLingue(164)

        ' Removes the tab at index 6, the seventh page, on every load; any tabs after it move down
        ' one index, so code that refers to tabs by index sees the shorter list.
        tbcParametri.TabPages.RemoveAt(6)
        ChkDatiPortal.Text = aLingue(168)
        chkProxy.Text = aLingue(170)

        Carica_Gruppi()
        ' Or does not short-circuit, so both tests run and the tree is built when either array is
        ' set. The key of the node to select comes from External_Index: 0 gives "grp0", and 3
        ' gives "ter2", because one is subtracted before the number is appended.
        If Not Array_TERM Is Nothing Or Not Array_Gruppi Is Nothing Then
            OutList(tvwOrg, CStr(IIf(External_Index = 0, "grp0", "ter" & (External_Index - 1))), Array_Gruppi)
        End If

        Dim tmp As String
        tmp = System.IO.Path.GetDirectoryName(ZGATE_File_INI) & "\" & "format.dat"
        If System.IO.File.Exists(tmp) Then
            ' Each line of the file becomes one array element. When the file is missing,
            ' Elenco_Formati keeps whatever value it already had, and the check below decides on
            ' that value.
            Elenco_Formati = System.IO.File.ReadAllLines(tmp)
        End If

        If Not Elenco_Formati Is Nothing Then
            ' The five output format combos and the Z-Portal format combo all get the same list,
            ' so they always offer identical choices.
            Carica_Formati(cmbFormato1, Elenco_Formati)
            Carica_Formati(cmbFormato2, Elenco_Formati)
            Carica_Formati(cmbFormato3, Elenco_Formati)
            Carica_Formati(cmbFormato4, Elenco_Formati)
            Carica_Formati(cmbFormato5, Elenco_Formati)
            Carica_Formati(cmbZPFormato, Elenco_Formati)
        End If

        If Not Array_Gruppi Is Nothing Then
            Carica_Combo_Gruppi(cmbGruppo, Array_Gruppi)
        End If

        ' Each of the five exclusion sets gets a field combo and an operator combo. Both helpers
        ' clear the combo before adding items, so reopening the form does not stack duplicate
        ' entries.
        Carica_Combo_Campi_Esclusioni(cmbEsclFieldF1)
        Carica_Combo_Operatori_Esclusioni(cmbEsclOpF1)

        Carica_Combo_Campi_Esclusioni(cmbEsclFieldF2)
        Carica_Combo_Operatori_Esclusioni(cmbEsclOpF2)

        Carica_Combo_Campi_Esclusioni(cmbEsclFieldF3)
        Carica_Combo_Operatori_Esclusioni(cmbEsclOpF3)

        Carica_Combo_Campi_Esclusioni(cmbEsclFieldF4)
        Carica_Combo_Operatori_Esclusioni(cmbEsclOpF4)

        Carica_Combo_Campi_Esclusioni(cmbEsclFieldF5)
        Carica_Combo_Operatori_Esclusioni(cmbEsclOpF5)

        ' Skipped when the tree is empty. Otherwise it calls the click handler directly with a
        ' left-button single click at 0,0 on the current selection, so the settings panels load
        ' exactly as they would after a user click.
        If tvwOrg.Nodes.Count > 0 Then tvwOrg_NodeMouseClick(Me, New System.Windows.Forms.TreeNodeMouseClickEventArgs(tvwOrg.SelectedNode, System.Windows.Forms.MouseButtons.Left, 1, 0, 0))
    End Sub

    ''' <summary>
    ''' Clears the combo box, then offers only the field "Lettore" for exclusion rules.
    ''' </summary>
    Private Sub Carica_Combo_Campi_Esclusioni(ByVal x As System.Windows.Forms.ComboBox)
        x.Items.Clear()
        x.Items.Add("Lettore")
    End Sub

    ''' <summary>
    ''' Clears the combo box, then adds six comparison operators in a fixed order: equal, greater,
    ''' greater or equal, less, less or equal, and not equal. A selection stored by index therefore
    ''' depends on this order staying the same.
    ''' </summary>
    Private Sub Carica_Combo_Operatori_Esclusioni(ByVal x As System.Windows.Forms.ComboBox)
        x.Items.Clear()
        x.Items.Add("=")
        x.Items.Add(">")
        x.Items.Add(">=")
        x.Items.Add("<")
        x.Items.Add("<=")
        x.Items.Add("<>")
    End Sub

End Class
