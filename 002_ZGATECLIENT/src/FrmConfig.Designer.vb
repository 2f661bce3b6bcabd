Partial Class FrmConfig
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmConfig))
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.tbcParametri = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.pnlParam = New System.Windows.Forms.Panel
        Me.grpOFFLINE = New System.Windows.Forms.GroupBox
        Me.lblmin = New System.Windows.Forms.Label
        Me.txtIntOFFLINE = New System.Windows.Forms.TextBox
        Me.lbloffline = New System.Windows.Forms.Label
        Me.grpSharedFolder = New System.Windows.Forms.GroupBox
        Me.lblEnInvioAuto = New System.Windows.Forms.Label
        Me.rbInvioAutoNONSO = New System.Windows.Forms.RadioButton
        Me.rbInvioAutoOk = New System.Windows.Forms.RadioButton
        Me.rbInvioAutoKO = New System.Windows.Forms.RadioButton
        Me.txtPercorsoShared = New System.Windows.Forms.TextBox
        Me.btnSharedFolder = New System.Windows.Forms.Button
        Me.lblsharedpath = New System.Windows.Forms.Label
        Me.grpParGrp = New System.Windows.Forms.GroupBox
        Me.lblInvioAuto = New System.Windows.Forms.Label
        Me.lblGRPShared = New System.Windows.Forms.Label
        Me.lblCondivisa = New System.Windows.Forms.Label
        Me.lblGRPinterval = New System.Windows.Forms.Label
        Me.lblIntervallo = New System.Windows.Forms.Label
        Me.lblGRPFormato = New System.Windows.Forms.Label
        Me.lblGRPFileAcc = New System.Windows.Forms.Label
        Me.lblGRPFile = New System.Windows.Forms.Label
        Me.lblFormato = New System.Windows.Forms.Label
        Me.lblGRPPercorso = New System.Windows.Forms.Label
        Me.lblAccumulo = New System.Windows.Forms.Label
        Me.lblTimb = New System.Windows.Forms.Label
        Me.lblPercorso = New System.Windows.Forms.Label
        Me.grpFormato = New System.Windows.Forms.GroupBox
        Me.cmdCercaA1 = New System.Windows.Forms.Button
        Me.cmdCercaT1 = New System.Windows.Forms.Button
        Me.lblformat = New System.Windows.Forms.Label
        Me.lblaccum = New System.Windows.Forms.Label
        Me.lbltimbrature = New System.Windows.Forms.Label
        Me.txtFileA1 = New System.Windows.Forms.TextBox
        Me.txtFileT1 = New System.Windows.Forms.TextBox
        Me.cmbFormato1 = New System.Windows.Forms.ComboBox
        Me.grpTerminale = New System.Windows.Forms.GroupBox
        Me.lblTipo = New System.Windows.Forms.Label
        Me.rbElink = New System.Windows.Forms.RadioButton
        Me.rbGong = New System.Windows.Forms.RadioButton
        Me.lblID = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblmcadd = New System.Windows.Forms.Label
        Me.cmbGruppo = New System.Windows.Forms.ComboBox
        Me.lblgruppo = New System.Windows.Forms.Label
        Me.lblURL = New System.Windows.Forms.Label
        Me.lblIP = New System.Windows.Forms.LinkLabel
        Me.txtIP = New System.Windows.Forms.TextBox
        Me.btnFolder = New System.Windows.Forms.Button
        Me.lbloutpath = New System.Windows.Forms.Label
        Me.txtPercorso = New System.Windows.Forms.TextBox
        Me.txtMacAdd = New System.Windows.Forms.TextBox
        Me.lblsec = New System.Windows.Forms.Label
        Me.lblipadd = New System.Windows.Forms.Label
        Me.lblkeepalive = New System.Windows.Forms.Label
        Me.lblcartella = New System.Windows.Forms.Label
        Me.lblnum = New System.Windows.Forms.Label
        Me.lblnome = New System.Windows.Forms.Label
        Me.txtNome = New System.Windows.Forms.TextBox
        Me.txtNumero = New System.Windows.Forms.TextBox
        Me.txtCartella = New System.Windows.Forms.TextBox
        Me.txtkeepalive = New System.Windows.Forms.TextBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.grpDataora = New System.Windows.Forms.GroupBox
        Me.txtOraDiff = New System.Windows.Forms.TextBox
        Me.rbDataOraDiffH = New System.Windows.Forms.RadioButton
        Me.rbDataOraNoScelto = New System.Windows.Forms.RadioButton
        Me.rbDataOraMai = New System.Windows.Forms.RadioButton
        Me.lblmin2 = New System.Windows.Forms.Label
        Me.lbloffset = New System.Windows.Forms.Label
        Me.txtOffset = New System.Windows.Forms.TextBox
        Me.rbDataOraSempre = New System.Windows.Forms.RadioButton
        Me.rbDataOraDiff = New System.Windows.Forms.RadioButton
        Me.grpGiust = New System.Windows.Forms.GroupBox
        Me.lblFileName3 = New System.Windows.Forms.Label
        Me.txtNomeFileGiusti = New System.Windows.Forms.TextBox
        Me.grpAlarm = New System.Windows.Forms.GroupBox
        Me.chkEsclAll = New System.Windows.Forms.CheckBox
        Me.lblrele = New System.Windows.Forms.Label
        Me.lblFileName2 = New System.Windows.Forms.Label
        Me.txtRele = New System.Windows.Forms.TextBox
        Me.txtNomeFileAla = New System.Windows.Forms.TextBox
        Me.grpAna = New System.Windows.Forms.GroupBox
        Me.grpAnaPortal = New System.Windows.Forms.GroupBox
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.rbSiAnaPort = New System.Windows.Forms.RadioButton
        Me.rbNoAnaPort = New System.Windows.Forms.RadioButton
        Me.grpOverwrite = New System.Windows.Forms.GroupBox
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.rbAccoda = New System.Windows.Forms.RadioButton
        Me.rbOverwrite = New System.Windows.Forms.RadioButton
        Me.grpWhiteList = New System.Windows.Forms.GroupBox
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.rbSiWhiteList = New System.Windows.Forms.RadioButton
        Me.rbNoWhiteList = New System.Windows.Forms.RadioButton
        Me.lblFileName1 = New System.Windows.Forms.Label
        Me.txtNomeFileAna = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.grpWcmdGong = New System.Windows.Forms.GroupBox
        Me.grpGongGrp = New System.Windows.Forms.GroupBox
        Me.lblgrpGong = New System.Windows.Forms.Label
        Me.chkNoKeepAlive = New System.Windows.Forms.CheckBox
        Me.rbWCMDNOScelta = New System.Windows.Forms.RadioButton
        Me.rbBuffer = New System.Windows.Forms.RadioButton
        Me.rbTempo = New System.Windows.Forms.RadioButton
        Me.txtWCMDBUFF = New System.Windows.Forms.TextBox
        Me.txtWCMDTIME = New System.Windows.Forms.TextBox
        Me.chkAbilForm3 = New System.Windows.Forms.CheckBox
        Me.chkAbilForm2 = New System.Windows.Forms.CheckBox
        Me.chkAbilForm4 = New System.Windows.Forms.CheckBox
        Me.chkAbilForm5 = New System.Windows.Forms.CheckBox
        Me.grpForm2 = New System.Windows.Forms.GroupBox
        Me.cmdCercaA2 = New System.Windows.Forms.Button
        Me.cmdCercaT2 = New System.Windows.Forms.Button
        Me.lblaccum2 = New System.Windows.Forms.Label
        Me.lbltimb2 = New System.Windows.Forms.Label
        Me.txtFileA2 = New System.Windows.Forms.TextBox
        Me.txtFileT2 = New System.Windows.Forms.TextBox
        Me.lblformat2 = New System.Windows.Forms.Label
        Me.cmbFormato2 = New System.Windows.Forms.ComboBox
        Me.grpForm3 = New System.Windows.Forms.GroupBox
        Me.cmdCercaA3 = New System.Windows.Forms.Button
        Me.cmdCercaT3 = New System.Windows.Forms.Button
        Me.lblaccum3 = New System.Windows.Forms.Label
        Me.lblformat3 = New System.Windows.Forms.Label
        Me.lbltimb3 = New System.Windows.Forms.Label
        Me.cmbFormato3 = New System.Windows.Forms.ComboBox
        Me.txtFileA3 = New System.Windows.Forms.TextBox
        Me.txtFileT3 = New System.Windows.Forms.TextBox
        Me.grpForm4 = New System.Windows.Forms.GroupBox
        Me.cmdCercaA4 = New System.Windows.Forms.Button
        Me.cmdCercaT4 = New System.Windows.Forms.Button
        Me.lblaccum4 = New System.Windows.Forms.Label
        Me.lblformat4 = New System.Windows.Forms.Label
        Me.lbltimb4 = New System.Windows.Forms.Label
        Me.cmbFormato4 = New System.Windows.Forms.ComboBox
        Me.txtFileA4 = New System.Windows.Forms.TextBox
        Me.txtFileT4 = New System.Windows.Forms.TextBox
        Me.grpForm5 = New System.Windows.Forms.GroupBox
        Me.cmdCercaA5 = New System.Windows.Forms.Button
        Me.cmdCercaT5 = New System.Windows.Forms.Button
        Me.lblaccum5 = New System.Windows.Forms.Label
        Me.lblformat5 = New System.Windows.Forms.Label
        Me.lbltimb5 = New System.Windows.Forms.Label
        Me.cmbFormato5 = New System.Windows.Forms.ComboBox
        Me.txtFileA5 = New System.Windows.Forms.TextBox
        Me.txtFileT5 = New System.Windows.Forms.TextBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.chkZPAbilGAW = New System.Windows.Forms.RadioButton
        Me.chkZPScriviDB = New System.Windows.Forms.RadioButton
        Me.chkDisZportal = New System.Windows.Forms.RadioButton
        Me.lblZPinfoFormato = New System.Windows.Forms.Label
        Me.chkAbilZPORTAL = New System.Windows.Forms.RadioButton
        Me.chkProxy = New System.Windows.Forms.CheckBox
        Me.grpproxy = New System.Windows.Forms.GroupBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtprxpwd = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtprxutente = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtprxporta = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtprxserver = New System.Windows.Forms.TextBox
        Me.grpZportal = New System.Windows.Forms.GroupBox
        Me.rbZPAltroDB = New System.Windows.Forms.RadioButton
        Me.lblGAWURL = New System.Windows.Forms.Label
        Me.txtGawURL = New System.Windows.Forms.TextBox
        Me.chkNOURLGAW = New System.Windows.Forms.CheckBox
        Me.rbZPPTM = New System.Windows.Forms.RadioButton
        Me.rbZPGPRES = New System.Windows.Forms.RadioButton
        Me.chkZpDbWindowsAuth = New System.Windows.Forms.CheckBox
        Me.cmbListdb = New System.Windows.Forms.ComboBox
        Me.lblZPDB = New System.Windows.Forms.Label
        Me.lblZPInstance = New System.Windows.Forms.Label
        Me.cmbInstance = New System.Windows.Forms.ComboBox
        Me.lblZPDBPWD = New System.Windows.Forms.Label
        Me.lblZPFormato = New System.Windows.Forms.Label
        Me.lblZPDBUser = New System.Windows.Forms.Label
        Me.cmbZPFormato = New System.Windows.Forms.ComboBox
        Me.ChkDatiPortal = New System.Windows.Forms.CheckBox
        Me.txtZPpwdDB = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.lblZPTempo = New System.Windows.Forms.Label
        Me.txtZPuserDB = New System.Windows.Forms.TextBox
        Me.txtzpTimeout = New System.Windows.Forms.TextBox
        Me.lblZPURL = New System.Windows.Forms.Label
        Me.txtZPURL = New System.Windows.Forms.TextBox
        Me.lblZpFileName = New System.Windows.Forms.Label
        Me.txtZPFilename = New System.Windows.Forms.TextBox
        Me.lblImp = New System.Windows.Forms.Label
        Me.txtZPImpianto = New System.Windows.Forms.TextBox
        Me.lblTrc = New System.Windows.Forms.Label
        Me.txtZPTracciato = New System.Windows.Forms.TextBox
        Me.lblAppl = New System.Windows.Forms.Label
        Me.txtZPAppl = New System.Windows.Forms.TextBox
        Me.lblZPAmb = New System.Windows.Forms.Label
        Me.txtZPAmbiente = New System.Windows.Forms.TextBox
        Me.lblZPComp = New System.Windows.Forms.Label
        Me.txtZPCompany = New System.Windows.Forms.TextBox
        Me.lblZPPwd = New System.Windows.Forms.Label
        Me.txtZPPassword = New System.Windows.Forms.TextBox
        Me.btnZP = New System.Windows.Forms.Button
        Me.lblZPUte = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtZPUtente = New System.Windows.Forms.TextBox
        Me.txtZPPercorso = New System.Windows.Forms.TextBox
        Me.grpDatiPortal = New System.Windows.Forms.GroupBox
        Me.btnRegistraGrp = New System.Windows.Forms.Button
        Me.txtzpkeepalive = New System.Windows.Forms.TextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chkNOParEmail = New System.Windows.Forms.RadioButton
        Me.chkNOAbilEmail = New System.Windows.Forms.RadioButton
        Me.chkAbilEmail = New System.Windows.Forms.RadioButton
        Me.grpEmail = New System.Windows.Forms.GroupBox
        Me.grpConfEmail = New System.Windows.Forms.GroupBox
        Me.chkEmailSSL = New System.Windows.Forms.CheckBox
        Me.lblEmailPort = New System.Windows.Forms.Label
        Me.lblEmailpwd = New System.Windows.Forms.Label
        Me.lblEmailUsers = New System.Windows.Forms.Label
        Me.lblSMTP = New System.Windows.Forms.Label
        Me.txtEMsmtpPORT = New System.Windows.Forms.TextBox
        Me.txtEMsmtpPWD = New System.Windows.Forms.TextBox
        Me.txtEMsmtpSRV = New System.Windows.Forms.TextBox
        Me.txtEMsmtpUSER = New System.Windows.Forms.TextBox
        Me.grpONEmail = New System.Windows.Forms.GroupBox
        Me.lblEmailOKtesto = New System.Windows.Forms.Label
        Me.lblEmailOKogg = New System.Windows.Forms.Label
        Me.txtEMtestoOK = New System.Windows.Forms.TextBox
        Me.txtEMoggettoOK = New System.Windows.Forms.TextBox
        Me.grpOFFEmail = New System.Windows.Forms.GroupBox
        Me.lblEmailKOtesto = New System.Windows.Forms.Label
        Me.lblEmailKOogg = New System.Windows.Forms.Label
        Me.txtEMtestoKo = New System.Windows.Forms.TextBox
        Me.txtEMoggettoKo = New System.Windows.Forms.TextBox
        Me.lblEmailDest = New System.Windows.Forms.Label
        Me.txtEMdest = New System.Windows.Forms.TextBox
        Me.lblEmailMit = New System.Windows.Forms.Label
        Me.txtEMmittente = New System.Windows.Forms.TextBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.pnlRele = New System.Windows.Forms.Panel
        Me.grpRele = New System.Windows.Forms.GroupBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtMsgReleKo = New System.Windows.Forms.TextBox
        Me.txtMsgReleOk = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.txtTRele = New System.Windows.Forms.TextBox
        Me.txtNrRele = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtTReleU = New System.Windows.Forms.TextBox
        Me.txtNrReleU = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.txtTReleE = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtNrReleE = New System.Windows.Forms.TextBox
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.chkEnEsclF5 = New System.Windows.Forms.CheckBox
        Me.grpEsclF5 = New System.Windows.Forms.GroupBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.cmbEsclFieldF5 = New System.Windows.Forms.ComboBox
        Me.txtEsclCondF5 = New System.Windows.Forms.TextBox
        Me.cmbEsclOpF5 = New System.Windows.Forms.ComboBox
        Me.chkEnEsclF4 = New System.Windows.Forms.CheckBox
        Me.grpEsclF4 = New System.Windows.Forms.GroupBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.cmbEsclFieldF4 = New System.Windows.Forms.ComboBox
        Me.txtEsclCondF4 = New System.Windows.Forms.TextBox
        Me.cmbEsclOpF4 = New System.Windows.Forms.ComboBox
        Me.chkEnEsclF2 = New System.Windows.Forms.CheckBox
        Me.grpEsclF2 = New System.Windows.Forms.GroupBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.cmbEsclFieldF2 = New System.Windows.Forms.ComboBox
        Me.txtEsclCondF2 = New System.Windows.Forms.TextBox
        Me.cmbEsclOpF2 = New System.Windows.Forms.ComboBox
        Me.chkEnEsclF3 = New System.Windows.Forms.CheckBox
        Me.grpEsclF3 = New System.Windows.Forms.GroupBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.cmbEsclFieldF3 = New System.Windows.Forms.ComboBox
        Me.txtEsclCondF3 = New System.Windows.Forms.TextBox
        Me.cmbEsclOpF3 = New System.Windows.Forms.ComboBox
        Me.chkEnEsclF1 = New System.Windows.Forms.CheckBox
        Me.grpEsclF1 = New System.Windows.Forms.GroupBox
        Me.cmbEsclFieldF1 = New System.Windows.Forms.ComboBox
        Me.lblEsclF1 = New System.Windows.Forms.Label
        Me.txtEsclCondF1 = New System.Windows.Forms.TextBox
        Me.cmbEsclOpF1 = New System.Windows.Forms.ComboBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.cmdSalva = New System.Windows.Forms.Button
        Me.cmdAnnulla = New System.Windows.Forms.Button
        Me.FileT1 = New System.Windows.Forms.OpenFileDialog
        Me.FileA1 = New System.Windows.Forms.OpenFileDialog
        Me.FileT2 = New System.Windows.Forms.OpenFileDialog
        Me.FileA2 = New System.Windows.Forms.OpenFileDialog
        Me.FileT3 = New System.Windows.Forms.OpenFileDialog
        Me.FileA3 = New System.Windows.Forms.OpenFileDialog
        Me.FileT4 = New System.Windows.Forms.OpenFileDialog
        Me.FileA4 = New System.Windows.Forms.OpenFileDialog
        Me.FileT5 = New System.Windows.Forms.OpenFileDialog
        Me.FileA5 = New System.Windows.Forms.OpenFileDialog
        Me.FindDir = New System.Windows.Forms.FolderBrowserDialog
        Me.FindDir2 = New System.Windows.Forms.FolderBrowserDialog
        Me.tvwOrg = New System.Windows.Forms.TreeView
        Me.mnuGruppo = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NuovoGruppoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RinominaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EliminaGruppoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FindDir3 = New System.Windows.Forms.FolderBrowserDialog
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.RadioButton7 = New System.Windows.Forms.RadioButton
        Me.RadioButton8 = New System.Windows.Forms.RadioButton
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.ComboBox6 = New System.Windows.Forms.ComboBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.chkzpRicAna = New System.Windows.Forms.CheckBox
        Me.txtzpRicAnaTIME = New System.Windows.Forms.TextBox
        Me.lblzpRicAnagTime = New System.Windows.Forms.Label
        Me.Panel2.SuspendLayout()
        Me.tbcParametri.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.pnlParam.SuspendLayout()
        Me.grpOFFLINE.SuspendLayout()
        Me.grpSharedFolder.SuspendLayout()
        Me.grpParGrp.SuspendLayout()
        Me.grpFormato.SuspendLayout()
        Me.grpTerminale.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.grpDataora.SuspendLayout()
        Me.grpGiust.SuspendLayout()
        Me.grpAlarm.SuspendLayout()
        Me.grpAna.SuspendLayout()
        Me.grpAnaPortal.SuspendLayout()
        Me.grpOverwrite.SuspendLayout()
        Me.grpWhiteList.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.grpWcmdGong.SuspendLayout()
        Me.grpGongGrp.SuspendLayout()
        Me.grpForm2.SuspendLayout()
        Me.grpForm3.SuspendLayout()
        Me.grpForm4.SuspendLayout()
        Me.grpForm5.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.grpproxy.SuspendLayout()
        Me.grpZportal.SuspendLayout()
        Me.grpDatiPortal.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.grpEmail.SuspendLayout()
        Me.grpConfEmail.SuspendLayout()
        Me.grpONEmail.SuspendLayout()
        Me.grpOFFEmail.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.pnlRele.SuspendLayout()
        Me.grpRele.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.grpEsclF5.SuspendLayout()
        Me.grpEsclF4.SuspendLayout()
        Me.grpEsclF2.SuspendLayout()
        Me.grpEsclF3.SuspendLayout()
        Me.grpEsclF1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.mnuGruppo.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.tbcParametri)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(826, 529)
        Me.Panel2.TabIndex = 2
        '
        'tbcParametri
        '
        Me.tbcParametri.Controls.Add(Me.TabPage1)
        Me.tbcParametri.Controls.Add(Me.TabPage4)
        Me.tbcParametri.Controls.Add(Me.TabPage2)
        Me.tbcParametri.Controls.Add(Me.TabPage3)
        Me.tbcParametri.Controls.Add(Me.TabPage5)
        Me.tbcParametri.Controls.Add(Me.TabPage6)
        Me.tbcParametri.Controls.Add(Me.TabPage7)
        Me.tbcParametri.Dock = System.Windows.Forms.DockStyle.Right
        Me.tbcParametri.Location = New System.Drawing.Point(195, 0)
        Me.tbcParametri.Name = "tbcParametri"
        Me.tbcParametri.SelectedIndex = 0
        Me.tbcParametri.Size = New System.Drawing.Size(631, 529)
        Me.tbcParametri.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.pnlParam)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(623, 503)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Parametri"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'pnlParam
        '
        Me.pnlParam.BackColor = System.Drawing.SystemColors.Control
        Me.pnlParam.Controls.Add(Me.grpOFFLINE)
        Me.pnlParam.Controls.Add(Me.grpSharedFolder)
        Me.pnlParam.Controls.Add(Me.grpParGrp)
        Me.pnlParam.Controls.Add(Me.grpFormato)
        Me.pnlParam.Controls.Add(Me.grpTerminale)
        Me.pnlParam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlParam.Location = New System.Drawing.Point(3, 3)
        Me.pnlParam.Name = "pnlParam"
        Me.pnlParam.Size = New System.Drawing.Size(617, 497)
        Me.pnlParam.TabIndex = 0
        '
        'grpOFFLINE
        '
        Me.grpOFFLINE.Controls.Add(Me.lblmin)
        Me.grpOFFLINE.Controls.Add(Me.txtIntOFFLINE)
        Me.grpOFFLINE.Controls.Add(Me.lbloffline)
        Me.grpOFFLINE.Location = New System.Drawing.Point(10, 287)
        Me.grpOFFLINE.Name = "grpOFFLINE"
        Me.grpOFFLINE.Size = New System.Drawing.Size(604, 44)
        Me.grpOFFLINE.TabIndex = 12
        Me.grpOFFLINE.TabStop = False
        Me.grpOFFLINE.Text = "Intervallo OFF-LINE"
        '
        'lblmin
        '
        Me.lblmin.AutoSize = True
        Me.lblmin.Location = New System.Drawing.Point(547, 21)
        Me.lblmin.Name = "lblmin"
        Me.lblmin.Size = New System.Drawing.Size(32, 13)
        Me.lblmin.TabIndex = 13
        Me.lblmin.Text = "(min.)"
        '
        'txtIntOFFLINE
        '
        Me.txtIntOFFLINE.Location = New System.Drawing.Point(497, 17)
        Me.txtIntOFFLINE.Name = "txtIntOFFLINE"
        Me.txtIntOFFLINE.Size = New System.Drawing.Size(47, 20)
        Me.txtIntOFFLINE.TabIndex = 1
        '
        'lbloffline
        '
        Me.lbloffline.AutoSize = True
        Me.lbloffline.Location = New System.Drawing.Point(8, 21)
        Me.lbloffline.Name = "lbloffline"
        Me.lbloffline.Size = New System.Drawing.Size(488, 13)
        Me.lbloffline.TabIndex = 0
        Me.lbloffline.Text = "Intervallo di tempo dall'ultimo messaggio ricevuto dopo il quale il terminale verr" & _
            "à considerato OFF-LINE:"
        '
        'grpSharedFolder
        '
        Me.grpSharedFolder.Controls.Add(Me.lblEnInvioAuto)
        Me.grpSharedFolder.Controls.Add(Me.rbInvioAutoNONSO)
        Me.grpSharedFolder.Controls.Add(Me.rbInvioAutoOk)
        Me.grpSharedFolder.Controls.Add(Me.rbInvioAutoKO)
        Me.grpSharedFolder.Controls.Add(Me.txtPercorsoShared)
        Me.grpSharedFolder.Controls.Add(Me.btnSharedFolder)
        Me.grpSharedFolder.Controls.Add(Me.lblsharedpath)
        Me.grpSharedFolder.Location = New System.Drawing.Point(10, 235)
        Me.grpSharedFolder.Name = "grpSharedFolder"
        Me.grpSharedFolder.Size = New System.Drawing.Size(606, 49)
        Me.grpSharedFolder.TabIndex = 11
        Me.grpSharedFolder.TabStop = False
        Me.grpSharedFolder.Text = "Cartella Condivisa"
        '
        'lblEnInvioAuto
        '
        Me.lblEnInvioAuto.Location = New System.Drawing.Point(384, 13)
        Me.lblEnInvioAuto.Name = "lblEnInvioAuto"
        Me.lblEnInvioAuto.Size = New System.Drawing.Size(65, 30)
        Me.lblEnInvioAuto.TabIndex = 9
        Me.lblEnInvioAuto.Text = "Invio Automatico:"
        Me.lblEnInvioAuto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rbInvioAutoNONSO
        '
        Me.rbInvioAutoNONSO.AutoSize = True
        Me.rbInvioAutoNONSO.Checked = True
        Me.rbInvioAutoNONSO.Location = New System.Drawing.Point(591, 19)
        Me.rbInvioAutoNONSO.Name = "rbInvioAutoNONSO"
        Me.rbInvioAutoNONSO.Size = New System.Drawing.Size(77, 17)
        Me.rbInvioAutoNONSO.TabIndex = 20
        Me.rbInvioAutoNONSO.TabStop = True
        Me.rbInvioAutoNONSO.Text = "Sovrascrivi"
        Me.rbInvioAutoNONSO.UseVisualStyleBackColor = True
        Me.rbInvioAutoNONSO.Visible = False
        '
        'rbInvioAutoOk
        '
        Me.rbInvioAutoOk.AutoSize = True
        Me.rbInvioAutoOk.Location = New System.Drawing.Point(452, 20)
        Me.rbInvioAutoOk.Name = "rbInvioAutoOk"
        Me.rbInvioAutoOk.Size = New System.Drawing.Size(52, 17)
        Me.rbInvioAutoOk.TabIndex = 18
        Me.rbInvioAutoOk.Text = "Attivo"
        Me.rbInvioAutoOk.UseVisualStyleBackColor = True
        '
        'rbInvioAutoKO
        '
        Me.rbInvioAutoKO.AutoSize = True
        Me.rbInvioAutoKO.Location = New System.Drawing.Point(524, 20)
        Me.rbInvioAutoKO.Name = "rbInvioAutoKO"
        Me.rbInvioAutoKO.Size = New System.Drawing.Size(75, 17)
        Me.rbInvioAutoKO.TabIndex = 19
        Me.rbInvioAutoKO.Text = "Non Attivo"
        Me.rbInvioAutoKO.UseVisualStyleBackColor = True
        '
        'txtPercorsoShared
        '
        Me.txtPercorsoShared.Location = New System.Drawing.Point(82, 19)
        Me.txtPercorsoShared.Name = "txtPercorsoShared"
        Me.txtPercorsoShared.Size = New System.Drawing.Size(269, 20)
        Me.txtPercorsoShared.TabIndex = 15
        '
        'btnSharedFolder
        '
        Me.btnSharedFolder.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnSharedFolder.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSharedFolder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSharedFolder.Image = CType(resources.GetObject("btnSharedFolder.Image"), System.Drawing.Image)
        Me.btnSharedFolder.Location = New System.Drawing.Point(351, 18)
        Me.btnSharedFolder.Name = "btnSharedFolder"
        Me.btnSharedFolder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSharedFolder.Size = New System.Drawing.Size(27, 21)
        Me.btnSharedFolder.TabIndex = 16
        Me.btnSharedFolder.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSharedFolder.UseVisualStyleBackColor = False
        '
        'lblsharedpath
        '
        Me.lblsharedpath.Location = New System.Drawing.Point(3, 22)
        Me.lblsharedpath.Name = "lblsharedpath"
        Me.lblsharedpath.Size = New System.Drawing.Size(77, 13)
        Me.lblsharedpath.TabIndex = 17
        Me.lblsharedpath.Text = "Percorso:"
        Me.lblsharedpath.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpParGrp
        '
        Me.grpParGrp.Controls.Add(Me.lblInvioAuto)
        Me.grpParGrp.Controls.Add(Me.lblGRPShared)
        Me.grpParGrp.Controls.Add(Me.lblCondivisa)
        Me.grpParGrp.Controls.Add(Me.lblGRPinterval)
        Me.grpParGrp.Controls.Add(Me.lblIntervallo)
        Me.grpParGrp.Controls.Add(Me.lblGRPFormato)
        Me.grpParGrp.Controls.Add(Me.lblGRPFileAcc)
        Me.grpParGrp.Controls.Add(Me.lblGRPFile)
        Me.grpParGrp.Controls.Add(Me.lblFormato)
        Me.grpParGrp.Controls.Add(Me.lblGRPPercorso)
        Me.grpParGrp.Controls.Add(Me.lblAccumulo)
        Me.grpParGrp.Controls.Add(Me.lblTimb)
        Me.grpParGrp.Controls.Add(Me.lblPercorso)
        Me.grpParGrp.Location = New System.Drawing.Point(10, 334)
        Me.grpParGrp.Name = "grpParGrp"
        Me.grpParGrp.Size = New System.Drawing.Size(604, 113)
        Me.grpParGrp.TabIndex = 21
        Me.grpParGrp.TabStop = False
        Me.grpParGrp.Text = "Parametri Impostati a livello di gruppo o globali"
        '
        'lblInvioAuto
        '
        Me.lblInvioAuto.AutoSize = True
        Me.lblInvioAuto.Location = New System.Drawing.Point(445, 95)
        Me.lblInvioAuto.Name = "lblInvioAuto"
        Me.lblInvioAuto.Size = New System.Drawing.Size(0, 13)
        Me.lblInvioAuto.TabIndex = 24
        '
        'lblGRPShared
        '
        Me.lblGRPShared.AutoSize = True
        Me.lblGRPShared.Location = New System.Drawing.Point(87, 95)
        Me.lblGRPShared.Name = "lblGRPShared"
        Me.lblGRPShared.Size = New System.Drawing.Size(0, 13)
        Me.lblGRPShared.TabIndex = 23
        '
        'lblCondivisa
        '
        Me.lblCondivisa.Location = New System.Drawing.Point(3, 95)
        Me.lblCondivisa.Name = "lblCondivisa"
        Me.lblCondivisa.Size = New System.Drawing.Size(81, 13)
        Me.lblCondivisa.TabIndex = 22
        Me.lblCondivisa.Text = "Cart. Condivisa:"
        Me.lblCondivisa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGRPinterval
        '
        Me.lblGRPinterval.AutoSize = True
        Me.lblGRPinterval.Location = New System.Drawing.Point(445, 73)
        Me.lblGRPinterval.Name = "lblGRPinterval"
        Me.lblGRPinterval.Size = New System.Drawing.Size(0, 13)
        Me.lblGRPinterval.TabIndex = 21
        '
        'lblIntervallo
        '
        Me.lblIntervallo.Location = New System.Drawing.Point(336, 73)
        Me.lblIntervallo.Name = "lblIntervallo"
        Me.lblIntervallo.Size = New System.Drawing.Size(103, 13)
        Me.lblIntervallo.TabIndex = 20
        Me.lblIntervallo.Text = "Intervallo OFF-LINE:"
        Me.lblIntervallo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGRPFormato
        '
        Me.lblGRPFormato.AutoSize = True
        Me.lblGRPFormato.Location = New System.Drawing.Point(445, 51)
        Me.lblGRPFormato.Name = "lblGRPFormato"
        Me.lblGRPFormato.Size = New System.Drawing.Size(0, 13)
        Me.lblGRPFormato.TabIndex = 19
        '
        'lblGRPFileAcc
        '
        Me.lblGRPFileAcc.AutoSize = True
        Me.lblGRPFileAcc.Location = New System.Drawing.Point(87, 73)
        Me.lblGRPFileAcc.Name = "lblGRPFileAcc"
        Me.lblGRPFileAcc.Size = New System.Drawing.Size(0, 13)
        Me.lblGRPFileAcc.TabIndex = 18
        '
        'lblGRPFile
        '
        Me.lblGRPFile.AutoSize = True
        Me.lblGRPFile.Location = New System.Drawing.Point(86, 51)
        Me.lblGRPFile.Name = "lblGRPFile"
        Me.lblGRPFile.Size = New System.Drawing.Size(0, 13)
        Me.lblGRPFile.TabIndex = 17
        '
        'lblFormato
        '
        Me.lblFormato.Location = New System.Drawing.Point(336, 51)
        Me.lblFormato.Name = "lblFormato"
        Me.lblFormato.Size = New System.Drawing.Size(103, 13)
        Me.lblFormato.TabIndex = 11
        Me.lblFormato.Text = "Formato:"
        Me.lblFormato.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGRPPercorso
        '
        Me.lblGRPPercorso.AutoSize = True
        Me.lblGRPPercorso.Location = New System.Drawing.Point(86, 29)
        Me.lblGRPPercorso.Name = "lblGRPPercorso"
        Me.lblGRPPercorso.Size = New System.Drawing.Size(0, 13)
        Me.lblGRPPercorso.TabIndex = 16
        '
        'lblAccumulo
        '
        Me.lblAccumulo.Location = New System.Drawing.Point(3, 73)
        Me.lblAccumulo.Name = "lblAccumulo"
        Me.lblAccumulo.Size = New System.Drawing.Size(81, 13)
        Me.lblAccumulo.TabIndex = 10
        Me.lblAccumulo.Text = "Accumulo:"
        Me.lblAccumulo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTimb
        '
        Me.lblTimb.Location = New System.Drawing.Point(3, 51)
        Me.lblTimb.Name = "lblTimb"
        Me.lblTimb.Size = New System.Drawing.Size(81, 13)
        Me.lblTimb.TabIndex = 9
        Me.lblTimb.Text = "Timbrature:"
        Me.lblTimb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPercorso
        '
        Me.lblPercorso.Location = New System.Drawing.Point(3, 29)
        Me.lblPercorso.Name = "lblPercorso"
        Me.lblPercorso.Size = New System.Drawing.Size(81, 13)
        Me.lblPercorso.TabIndex = 15
        Me.lblPercorso.Text = "Percorso:"
        Me.lblPercorso.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpFormato
        '
        Me.grpFormato.Controls.Add(Me.cmdCercaA1)
        Me.grpFormato.Controls.Add(Me.cmdCercaT1)
        Me.grpFormato.Controls.Add(Me.lblformat)
        Me.grpFormato.Controls.Add(Me.lblaccum)
        Me.grpFormato.Controls.Add(Me.lbltimbrature)
        Me.grpFormato.Controls.Add(Me.txtFileA1)
        Me.grpFormato.Controls.Add(Me.txtFileT1)
        Me.grpFormato.Controls.Add(Me.cmbFormato1)
        Me.grpFormato.Location = New System.Drawing.Point(10, 161)
        Me.grpFormato.Name = "grpFormato"
        Me.grpFormato.Size = New System.Drawing.Size(604, 71)
        Me.grpFormato.TabIndex = 10
        Me.grpFormato.TabStop = False
        Me.grpFormato.Text = "Formato File Timbrature"
        '
        'cmdCercaA1
        '
        Me.cmdCercaA1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdCercaA1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCercaA1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCercaA1.Image = CType(resources.GetObject("cmdCercaA1.Image"), System.Drawing.Image)
        Me.cmdCercaA1.Location = New System.Drawing.Point(351, 44)
        Me.cmdCercaA1.Name = "cmdCercaA1"
        Me.cmdCercaA1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCercaA1.Size = New System.Drawing.Size(27, 21)
        Me.cmdCercaA1.TabIndex = 4
        Me.cmdCercaA1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCercaA1.UseVisualStyleBackColor = False
        '
        'cmdCercaT1
        '
        Me.cmdCercaT1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdCercaT1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCercaT1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCercaT1.Image = CType(resources.GetObject("cmdCercaT1.Image"), System.Drawing.Image)
        Me.cmdCercaT1.Location = New System.Drawing.Point(351, 18)
        Me.cmdCercaT1.Name = "cmdCercaT1"
        Me.cmdCercaT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCercaT1.Size = New System.Drawing.Size(27, 21)
        Me.cmdCercaT1.TabIndex = 2
        Me.cmdCercaT1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCercaT1.UseVisualStyleBackColor = False
        '
        'lblformat
        '
        Me.lblformat.Location = New System.Drawing.Point(391, 34)
        Me.lblformat.Name = "lblformat"
        Me.lblformat.Size = New System.Drawing.Size(58, 13)
        Me.lblformat.TabIndex = 8
        Me.lblformat.Text = "Formato:"
        Me.lblformat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblaccum
        '
        Me.lblaccum.Location = New System.Drawing.Point(3, 48)
        Me.lblaccum.Name = "lblaccum"
        Me.lblaccum.Size = New System.Drawing.Size(77, 13)
        Me.lblaccum.TabIndex = 7
        Me.lblaccum.Text = "Accumulo:"
        Me.lblaccum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbltimbrature
        '
        Me.lbltimbrature.Location = New System.Drawing.Point(3, 22)
        Me.lbltimbrature.Name = "lbltimbrature"
        Me.lbltimbrature.Size = New System.Drawing.Size(77, 13)
        Me.lbltimbrature.TabIndex = 6
        Me.lbltimbrature.Text = "Timbrature:"
        Me.lbltimbrature.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFileA1
        '
        Me.txtFileA1.Location = New System.Drawing.Point(82, 45)
        Me.txtFileA1.Name = "txtFileA1"
        Me.txtFileA1.Size = New System.Drawing.Size(269, 20)
        Me.txtFileA1.TabIndex = 3
        '
        'txtFileT1
        '
        Me.txtFileT1.Location = New System.Drawing.Point(82, 19)
        Me.txtFileT1.Name = "txtFileT1"
        Me.txtFileT1.Size = New System.Drawing.Size(269, 20)
        Me.txtFileT1.TabIndex = 1
        '
        'cmbFormato1
        '
        Me.cmbFormato1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormato1.FormattingEnabled = True
        Me.cmbFormato1.Location = New System.Drawing.Point(452, 31)
        Me.cmbFormato1.Name = "cmbFormato1"
        Me.cmbFormato1.Size = New System.Drawing.Size(129, 21)
        Me.cmbFormato1.TabIndex = 5
        '
        'grpTerminale
        '
        Me.grpTerminale.Controls.Add(Me.lblTipo)
        Me.grpTerminale.Controls.Add(Me.rbElink)
        Me.grpTerminale.Controls.Add(Me.rbGong)
        Me.grpTerminale.Controls.Add(Me.lblID)
        Me.grpTerminale.Controls.Add(Me.Label1)
        Me.grpTerminale.Controls.Add(Me.lblmcadd)
        Me.grpTerminale.Controls.Add(Me.cmbGruppo)
        Me.grpTerminale.Controls.Add(Me.lblgruppo)
        Me.grpTerminale.Controls.Add(Me.lblURL)
        Me.grpTerminale.Controls.Add(Me.lblIP)
        Me.grpTerminale.Controls.Add(Me.txtIP)
        Me.grpTerminale.Controls.Add(Me.btnFolder)
        Me.grpTerminale.Controls.Add(Me.lbloutpath)
        Me.grpTerminale.Controls.Add(Me.txtPercorso)
        Me.grpTerminale.Controls.Add(Me.txtMacAdd)
        Me.grpTerminale.Controls.Add(Me.lblsec)
        Me.grpTerminale.Controls.Add(Me.lblipadd)
        Me.grpTerminale.Controls.Add(Me.lblkeepalive)
        Me.grpTerminale.Controls.Add(Me.lblcartella)
        Me.grpTerminale.Controls.Add(Me.lblnum)
        Me.grpTerminale.Controls.Add(Me.lblnome)
        Me.grpTerminale.Controls.Add(Me.txtNome)
        Me.grpTerminale.Controls.Add(Me.txtNumero)
        Me.grpTerminale.Controls.Add(Me.txtCartella)
        Me.grpTerminale.Controls.Add(Me.txtkeepalive)
        Me.grpTerminale.Location = New System.Drawing.Point(10, 8)
        Me.grpTerminale.Name = "grpTerminale"
        Me.grpTerminale.Size = New System.Drawing.Size(604, 150)
        Me.grpTerminale.TabIndex = 0
        Me.grpTerminale.TabStop = False
        Me.grpTerminale.Text = "Terminale "
        '
        'lblTipo
        '
        Me.lblTipo.Location = New System.Drawing.Point(356, 49)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(104, 13)
        Me.lblTipo.TabIndex = 24
        Me.lblTipo.Text = "Tipo:"
        Me.lblTipo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbElink
        '
        Me.rbElink.AutoSize = True
        Me.rbElink.Location = New System.Drawing.Point(520, 47)
        Me.rbElink.Name = "rbElink"
        Me.rbElink.Size = New System.Drawing.Size(55, 17)
        Me.rbElink.TabIndex = 23
        Me.rbElink.TabStop = True
        Me.rbElink.Text = "E-Link"
        Me.rbElink.UseVisualStyleBackColor = True
        '
        'rbGong
        '
        Me.rbGong.AutoSize = True
        Me.rbGong.Location = New System.Drawing.Point(463, 47)
        Me.rbGong.Name = "rbGong"
        Me.rbGong.Size = New System.Drawing.Size(51, 17)
        Me.rbGong.TabIndex = 22
        Me.rbGong.TabStop = True
        Me.rbGong.Text = "Gong"
        Me.rbGong.UseVisualStyleBackColor = True
        '
        'lblID
        '
        Me.lblID.Location = New System.Drawing.Point(463, 73)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(134, 13)
        Me.lblID.TabIndex = 21
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(393, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "ID:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblmcadd
        '
        Me.lblmcadd.Location = New System.Drawing.Point(3, 22)
        Me.lblmcadd.Name = "lblmcadd"
        Me.lblmcadd.Size = New System.Drawing.Size(77, 13)
        Me.lblmcadd.TabIndex = 19
        Me.lblmcadd.Text = "Mac Add.:"
        Me.lblmcadd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbGruppo
        '
        Me.cmbGruppo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGruppo.FormattingEnabled = True
        Me.cmbGruppo.Location = New System.Drawing.Point(82, 119)
        Me.cmbGruppo.Name = "cmbGruppo"
        Me.cmbGruppo.Size = New System.Drawing.Size(271, 21)
        Me.cmbGruppo.TabIndex = 18
        '
        'lblgruppo
        '
        Me.lblgruppo.Location = New System.Drawing.Point(3, 123)
        Me.lblgruppo.Name = "lblgruppo"
        Me.lblgruppo.Size = New System.Drawing.Size(77, 13)
        Me.lblgruppo.TabIndex = 17
        Me.lblgruppo.Text = "Gruppo:"
        Me.lblgruppo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblURL
        '
        Me.lblURL.Location = New System.Drawing.Point(356, 48)
        Me.lblURL.Name = "lblURL"
        Me.lblURL.Size = New System.Drawing.Size(104, 13)
        Me.lblURL.TabIndex = 16
        Me.lblURL.Text = "URL Config.:"
        Me.lblURL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIP
        '
        Me.lblIP.Location = New System.Drawing.Point(463, 48)
        Me.lblIP.Name = "lblIP"
        Me.lblIP.Size = New System.Drawing.Size(134, 13)
        Me.lblIP.TabIndex = 15
        '
        'txtIP
        '
        Me.txtIP.Location = New System.Drawing.Point(463, 19)
        Me.txtIP.Name = "txtIP"
        Me.txtIP.Size = New System.Drawing.Size(134, 20)
        Me.txtIP.TabIndex = 6
        '
        'btnFolder
        '
        Me.btnFolder.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnFolder.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnFolder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFolder.Image = CType(resources.GetObject("btnFolder.Image"), System.Drawing.Image)
        Me.btnFolder.Location = New System.Drawing.Point(351, 68)
        Me.btnFolder.Name = "btnFolder"
        Me.btnFolder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnFolder.Size = New System.Drawing.Size(27, 21)
        Me.btnFolder.TabIndex = 3
        Me.btnFolder.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFolder.UseVisualStyleBackColor = False
        '
        'lbloutpath
        '
        Me.lbloutpath.Location = New System.Drawing.Point(3, 73)
        Me.lbloutpath.Name = "lbloutpath"
        Me.lbloutpath.Size = New System.Drawing.Size(77, 13)
        Me.lbloutpath.TabIndex = 14
        Me.lbloutpath.Text = "Percorso:"
        Me.lbloutpath.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPercorso
        '
        Me.txtPercorso.Location = New System.Drawing.Point(82, 69)
        Me.txtPercorso.Name = "txtPercorso"
        Me.txtPercorso.Size = New System.Drawing.Size(269, 20)
        Me.txtPercorso.TabIndex = 2
        '
        'txtMacAdd
        '
        Me.txtMacAdd.Enabled = False
        Me.txtMacAdd.Location = New System.Drawing.Point(82, 19)
        Me.txtMacAdd.Name = "txtMacAdd"
        Me.txtMacAdd.Size = New System.Drawing.Size(269, 20)
        Me.txtMacAdd.TabIndex = 1
        '
        'lblsec
        '
        Me.lblsec.AutoSize = True
        Me.lblsec.Location = New System.Drawing.Point(517, 123)
        Me.lblsec.Name = "lblsec"
        Me.lblsec.Size = New System.Drawing.Size(33, 13)
        Me.lblsec.TabIndex = 10
        Me.lblsec.Text = "(sec.)"
        '
        'lblipadd
        '
        Me.lblipadd.Location = New System.Drawing.Point(356, 22)
        Me.lblipadd.Name = "lblipadd"
        Me.lblipadd.Size = New System.Drawing.Size(104, 13)
        Me.lblipadd.TabIndex = 9
        Me.lblipadd.Text = "Indirizzo IP:"
        Me.lblipadd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblkeepalive
        '
        Me.lblkeepalive.Location = New System.Drawing.Point(356, 123)
        Me.lblkeepalive.Name = "lblkeepalive"
        Me.lblkeepalive.Size = New System.Drawing.Size(104, 13)
        Me.lblkeepalive.TabIndex = 8
        Me.lblkeepalive.Text = "Intervallo KeepAlive:"
        Me.lblkeepalive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblcartella
        '
        Me.lblcartella.Location = New System.Drawing.Point(3, 99)
        Me.lblcartella.Name = "lblcartella"
        Me.lblcartella.Size = New System.Drawing.Size(77, 13)
        Me.lblcartella.TabIndex = 7
        Me.lblcartella.Text = "Cartella:"
        Me.lblcartella.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblnum
        '
        Me.lblnum.Location = New System.Drawing.Point(356, 99)
        Me.lblnum.Name = "lblnum"
        Me.lblnum.Size = New System.Drawing.Size(104, 13)
        Me.lblnum.TabIndex = 6
        Me.lblnum.Text = "Numero:"
        Me.lblnum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblnome
        '
        Me.lblnome.Location = New System.Drawing.Point(3, 48)
        Me.lblnome.Name = "lblnome"
        Me.lblnome.Size = New System.Drawing.Size(77, 13)
        Me.lblnome.TabIndex = 5
        Me.lblnome.Text = "Nome:"
        Me.lblnome.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNome
        '
        Me.txtNome.Location = New System.Drawing.Point(82, 44)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(269, 20)
        Me.txtNome.TabIndex = 0
        '
        'txtNumero
        '
        Me.txtNumero.Location = New System.Drawing.Point(463, 94)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(49, 20)
        Me.txtNumero.TabIndex = 7
        '
        'txtCartella
        '
        Me.txtCartella.Location = New System.Drawing.Point(82, 94)
        Me.txtCartella.Name = "txtCartella"
        Me.txtCartella.Size = New System.Drawing.Size(269, 20)
        Me.txtCartella.TabIndex = 5
        '
        'txtkeepalive
        '
        Me.txtkeepalive.Location = New System.Drawing.Point(463, 120)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents chkNOParEmail As System.Windows.Forms.RadioButton
    Friend WithEvents chkNoKeepAlive As System.Windows.Forms.CheckBox
    Friend WithEvents grpRele As System.Windows.Forms.GroupBox
    Friend WithEvents rbDataOraNoScelto As System.Windows.Forms.RadioButton
    Friend WithEvents txtNrRele As System.Windows.Forms.TextBox
    Friend WithEvents txtNrReleE As System.Windows.Forms.TextBox
    Friend WithEvents txtNrReleU As System.Windows.Forms.TextBox
    Friend WithEvents txtTRele As System.Windows.Forms.TextBox
    Friend WithEvents txtTReleE As System.Windows.Forms.TextBox
    Friend WithEvents txtTReleU As System.Windows.Forms.TextBox
End Class
