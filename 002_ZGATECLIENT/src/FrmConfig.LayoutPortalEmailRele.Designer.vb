Partial Public Class FrmConfig
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmConfig))
        '
        'txtGawURL
        '
        Me.txtGawURL.Location = New System.Drawing.Point(382, 202)
        Me.txtGawURL.Name = "txtGawURL"
        Me.txtGawURL.Size = New System.Drawing.Size(196, 20)
        Me.txtGawURL.TabIndex = 48
        '
        'chkNOURLGAW
        '
        Me.chkNOURLGAW.AutoSize = True
        Me.chkNOURLGAW.Location = New System.Drawing.Point(87, 205)
        Me.chkNOURLGAW.Name = "chkNOURLGAW"
        Me.chkNOURLGAW.Size = New System.Drawing.Size(177, 17)
        Me.chkNOURLGAW.TabIndex = 47
        Me.chkNOURLGAW.Text = "Disabilita URL GAW automatico"
        Me.chkNOURLGAW.UseVisualStyleBackColor = True
        '
        'rbZPPTM
        '
        Me.rbZPPTM.Location = New System.Drawing.Point(184, 110)
        Me.rbZPPTM.Name = "rbZPPTM"
        Me.rbZPPTM.Size = New System.Drawing.Size(90, 17)
        Me.rbZPPTM.TabIndex = 46
        Me.rbZPPTM.Text = "PTM"
        Me.rbZPPTM.UseVisualStyleBackColor = True
        '
        'rbZPGPRES
        '
        Me.rbZPGPRES.Checked = True
        Me.rbZPGPRES.Location = New System.Drawing.Point(87, 110)
        Me.rbZPGPRES.Name = "rbZPGPRES"
        Me.rbZPGPRES.Size = New System.Drawing.Size(90, 17)
        Me.rbZPGPRES.TabIndex = 45
        Me.rbZPGPRES.TabStop = True
        Me.rbZPGPRES.Text = "GPRES (TTMI)"
        Me.rbZPGPRES.UseVisualStyleBackColor = True
        '
        'chkZpDbWindowsAuth
        '
        Me.chkZpDbWindowsAuth.AutoSize = True
        Me.chkZpDbWindowsAuth.Location = New System.Drawing.Point(384, 51)
        Me.chkZpDbWindowsAuth.Name = "chkZpDbWindowsAuth"
        Me.chkZpDbWindowsAuth.Size = New System.Drawing.Size(141, 17)
        Me.chkZpDbWindowsAuth.TabIndex = 44
        Me.chkZpDbWindowsAuth.Text = "Windows Authentication"
        Me.chkZpDbWindowsAuth.UseVisualStyleBackColor = True
        '
        'cmbListdb
        '
        Me.cmbListdb.FormattingEnabled = True
        Me.cmbListdb.Location = New System.Drawing.Point(85, 140)
        Me.cmbListdb.Name = "cmbListdb"
        Me.cmbListdb.Size = New System.Drawing.Size(196, 21)
        Me.cmbListdb.TabIndex = 10
        '
        'lblZPDB
        '
        Me.lblZPDB.Location = New System.Drawing.Point(7, 145)
        Me.lblZPDB.Name = "lblZPDB"
        Me.lblZPDB.Size = New System.Drawing.Size(75, 13)
        Me.lblZPDB.TabIndex = 28
        Me.lblZPDB.Text = "Database:"
        Me.lblZPDB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblZPInstance
        '
        Me.lblZPInstance.Location = New System.Drawing.Point(7, 52)
        Me.lblZPInstance.Name = "lblZPInstance"
        Me.lblZPInstance.Size = New System.Drawing.Size(75, 13)
        Me.lblZPInstance.TabIndex = 26
        Me.lblZPInstance.Text = "Nome Istanza:"
        Me.lblZPInstance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbInstance
        '
        Me.cmbInstance.FormattingEnabled = True
        Me.cmbInstance.Location = New System.Drawing.Point(85, 47)
        Me.cmbInstance.Name = "cmbInstance"
        Me.cmbInstance.Size = New System.Drawing.Size(196, 21)
        Me.cmbInstance.TabIndex = 29
        '
        'lblZPDBPWD
        '
        Me.lblZPDBPWD.Location = New System.Drawing.Point(287, 83)
        Me.lblZPDBPWD.Name = "lblZPDBPWD"
        Me.lblZPDBPWD.Size = New System.Drawing.Size(91, 13)
        Me.lblZPDBPWD.TabIndex = 24
        Me.lblZPDBPWD.Text = "Password:"
        Me.lblZPDBPWD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblZPFormato
        '
        Me.lblZPFormato.Location = New System.Drawing.Point(287, 172)
        Me.lblZPFormato.Name = "lblZPFormato"
        Me.lblZPFormato.Size = New System.Drawing.Size(91, 20)
        Me.lblZPFormato.TabIndex = 42
        Me.lblZPFormato.Text = "Formato (*):"
        Me.lblZPFormato.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblZPFormato, "Inserendo un formato non riconosciuto dal portale le timbrature potrebbero non es" & _
        "sere caricate")
        '
        'lblZPDBUser
        '
        Me.lblZPDBUser.Location = New System.Drawing.Point(7, 83)
        Me.lblZPDBUser.Name = "lblZPDBUser"
        Me.lblZPDBUser.Size = New System.Drawing.Size(75, 13)
        Me.lblZPDBUser.TabIndex = 22
        Me.lblZPDBUser.Text = "Utente:"
        Me.lblZPDBUser.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbZPFormato
        '
        Me.cmbZPFormato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbZPFormato.FormattingEnabled = True
        Me.cmbZPFormato.Location = New System.Drawing.Point(382, 171)
        Me.cmbZPFormato.Name = "cmbZPFormato"
        Me.cmbZPFormato.Size = New System.Drawing.Size(129, 21)
        Me.cmbZPFormato.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.cmbZPFormato, "Inserendo un formato non riconosciuto dal portale le timbrature potrebbero non es" & _
        "sere caricate")
        '
        'ChkDatiPortal
        '
        Me.ChkDatiPortal.AutoSize = True
        Me.ChkDatiPortal.Location = New System.Drawing.Point(18, 229)
        Me.ChkDatiPortal.Name = "ChkDatiPortal"
        Me.ChkDatiPortal.Size = New System.Drawing.Size(177, 17)
        Me.ChkDatiPortal.TabIndex = 34
        Me.ChkDatiPortal.Text = "Abilita Ricezione Dati da Portale"
        Me.ChkDatiPortal.UseVisualStyleBackColor = True
        '
        'txtZPpwdDB
        '
        Me.txtZPpwdDB.Location = New System.Drawing.Point(382, 79)
        Me.txtZPpwdDB.Name = "txtZPpwdDB"
        Me.txtZPpwdDB.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtZPpwdDB.Size = New System.Drawing.Size(196, 20)
        Me.txtZPpwdDB.TabIndex = 23
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(527, 145)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(55, 13)
        Me.Label46.TabIndex = 33
        Me.Label46.Text = "secondi"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblZPTempo
        '
        Me.lblZPTempo.Location = New System.Drawing.Point(287, 145)
        Me.lblZPTempo.Name = "lblZPTempo"
        Me.lblZPTempo.Size = New System.Drawing.Size(91, 13)
        Me.lblZPTempo.TabIndex = 32
        Me.lblZPTempo.Text = "Tempo Agg.to:"
        Me.lblZPTempo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtZPuserDB
        '
        Me.txtZPuserDB.Location = New System.Drawing.Point(85, 79)
        Me.txtZPuserDB.Name = "txtZPuserDB"
        Me.txtZPuserDB.Size = New System.Drawing.Size(196, 20)
        Me.txtZPuserDB.TabIndex = 21
        '
        'txtzpTimeout
        '
        Me.txtzpTimeout.Location = New System.Drawing.Point(382, 141)
        Me.txtzpTimeout.Name = "txtzpTimeout"
        Me.txtzpTimeout.Size = New System.Drawing.Size(142, 20)
        Me.txtzpTimeout.TabIndex = 26
        '
        'lblZPURL
        '
        Me.lblZPURL.Location = New System.Drawing.Point(4, 203)
        Me.lblZPURL.Name = "lblZPURL"
        Me.lblZPURL.Size = New System.Drawing.Size(75, 20)
        Me.lblZPURL.TabIndex = 30
        Me.lblZPURL.Text = "URL:"
        Me.lblZPURL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtZPURL
        '
        Me.txtZPURL.Location = New System.Drawing.Point(85, 203)
        Me.txtZPURL.Name = "txtZPURL"
        Me.txtZPURL.Size = New System.Drawing.Size(461, 20)
        Me.txtZPURL.TabIndex = 29
        '
        'lblZpFileName
        '
        Me.lblZpFileName.Location = New System.Drawing.Point(7, 172)
        Me.lblZpFileName.Name = "lblZpFileName"
        Me.lblZpFileName.Size = New System.Drawing.Size(75, 20)
        Me.lblZpFileName.TabIndex = 28
        Me.lblZpFileName.Text = "Nome File:"
        Me.lblZpFileName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtZPFilename
        '
        Me.txtZPFilename.Location = New System.Drawing.Point(85, 172)
        Me.txtZPFilename.Name = "txtZPFilename"
        Me.txtZPFilename.Size = New System.Drawing.Size(196, 20)
        Me.txtZPFilename.TabIndex = 27
        '
        'lblImp
        '
        Me.lblImp.Location = New System.Drawing.Point(7, 145)
        Me.lblImp.Name = "lblImp"
        Me.lblImp.Size = New System.Drawing.Size(75, 13)
        Me.lblImp.TabIndex = 26
        Me.lblImp.Text = "Cod. Impianto:"
        Me.lblImp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtZPImpianto
        '
        Me.txtZPImpianto.Location = New System.Drawing.Point(85, 141)
        Me.txtZPImpianto.MaxLength = 6
        Me.txtZPImpianto.Name = "txtZPImpianto"
        Me.txtZPImpianto.Size = New System.Drawing.Size(196, 20)
        Me.txtZPImpianto.TabIndex = 25
        '
        'lblTrc
        '
        Me.lblTrc.Location = New System.Drawing.Point(287, 114)
        Me.lblTrc.Name = "lblTrc"
        Me.lblTrc.Size = New System.Drawing.Size(91, 13)
        Me.lblTrc.TabIndex = 24
        Me.lblTrc.Text = "Tracciato:"
        Me.lblTrc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtZPTracciato
        '
        Me.txtZPTracciato.Location = New System.Drawing.Point(382, 110)
        Me.txtZPTracciato.MaxLength = 10
        Me.txtZPTracciato.Name = "txtZPTracciato"
        Me.txtZPTracciato.Size = New System.Drawing.Size(196, 20)
        Me.txtZPTracciato.TabIndex = 23
        '
        'lblAppl
        '
        Me.lblAppl.Location = New System.Drawing.Point(7, 110)
        Me.lblAppl.Name = "lblAppl"
        Me.lblAppl.Size = New System.Drawing.Size(75, 20)
        Me.lblAppl.TabIndex = 22
        Me.lblAppl.Text = "Applicativo:"
        Me.lblAppl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtZPAppl
        '
        Me.txtZPAppl.Location = New System.Drawing.Point(85, 110)
        Me.txtZPAppl.MaxLength = 3
        Me.txtZPAppl.Name = "txtZPAppl"
        Me.txtZPAppl.Size = New System.Drawing.Size(196, 20)
        Me.txtZPAppl.TabIndex = 21
        '
        'lblZPAmb
        '
        Me.lblZPAmb.Location = New System.Drawing.Point(287, 83)
        Me.lblZPAmb.Name = "lblZPAmb"
        Me.lblZPAmb.Size = New System.Drawing.Size(91, 13)
        Me.lblZPAmb.TabIndex = 20
        Me.lblZPAmb.Text = "Ambiente:"
        Me.lblZPAmb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtZPAmbiente
        '
        Me.txtZPAmbiente.Location = New System.Drawing.Point(382, 79)
        Me.txtZPAmbiente.MaxLength = 10
        Me.txtZPAmbiente.Name = "txtZPAmbiente"
        Me.txtZPAmbiente.Size = New System.Drawing.Size(196, 20)
        Me.txtZPAmbiente.TabIndex = 19
        '
        'lblZPComp
        '
        Me.lblZPComp.Location = New System.Drawing.Point(7, 83)
        Me.lblZPComp.Name = "lblZPComp"
        Me.lblZPComp.Size = New System.Drawing.Size(75, 13)
        Me.lblZPComp.TabIndex = 18
        Me.lblZPComp.Text = "Company:"
        Me.lblZPComp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtZPCompany
        '
        Me.txtZPCompany.Location = New System.Drawing.Point(85, 79)
        Me.txtZPCompany.MaxLength = 10
        Me.txtZPCompany.Name = "txtZPCompany"
        Me.txtZPCompany.Size = New System.Drawing.Size(196, 20)
        Me.txtZPCompany.TabIndex = 17
        '
        'lblZPPwd
        '
        Me.lblZPPwd.Location = New System.Drawing.Point(287, 52)
        Me.lblZPPwd.Name = "lblZPPwd"
        Me.lblZPPwd.Size = New System.Drawing.Size(91, 13)
        Me.lblZPPwd.TabIndex = 16
        Me.lblZPPwd.Text = "Password:"
        Me.lblZPPwd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtZPPassword
        '
        Me.txtZPPassword.Location = New System.Drawing.Point(382, 48)
        Me.txtZPPassword.Name = "txtZPPassword"
        Me.txtZPPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtZPPassword.Size = New System.Drawing.Size(196, 20)
        Me.txtZPPassword.TabIndex = 15
        '
        'btnZP
        '
        Me.btnZP.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnZP.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnZP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnZP.Image = CType(resources.GetObject("btnZP.Image"), System.Drawing.Image)
        Me.btnZP.Location = New System.Drawing.Point(552, 16)
        Me.btnZP.Name = "btnZP"
        Me.btnZP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnZP.Size = New System.Drawing.Size(27, 21)
        Me.btnZP.TabIndex = 7
        Me.btnZP.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnZP.UseVisualStyleBackColor = False
        '
        'lblZPUte
        '
        Me.lblZPUte.Location = New System.Drawing.Point(7, 52)
        Me.lblZPUte.Name = "lblZPUte"
        Me.lblZPUte.Size = New System.Drawing.Size(75, 13)
        Me.lblZPUte.TabIndex = 14
        Me.lblZPUte.Text = "Utente:"
        Me.lblZPUte.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(7, 21)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(75, 13)
        Me.Label33.TabIndex = 13
        Me.Label33.Text = "Percorso:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtZPUtente
        '
        Me.txtZPUtente.Location = New System.Drawing.Point(85, 48)
        Me.txtZPUtente.Name = "txtZPUtente"
        Me.txtZPUtente.Size = New System.Drawing.Size(196, 20)
        Me.txtZPUtente.TabIndex = 8
        '
        'txtZPPercorso
        '
        Me.txtZPPercorso.Location = New System.Drawing.Point(85, 17)
        Me.txtZPPercorso.Name = "txtZPPercorso"
        Me.txtZPPercorso.Size = New System.Drawing.Size(461, 20)
        Me.txtZPPercorso.TabIndex = 6
        '
        'grpDatiPortal
        '
        Me.grpDatiPortal.Controls.Add(Me.lblzpRicAnagTime)
        Me.grpDatiPortal.Controls.Add(Me.txtzpRicAnaTIME)
        Me.grpDatiPortal.Controls.Add(Me.chkzpRicAna)
        Me.grpDatiPortal.Controls.Add(Me.btnRegistraGrp)
        Me.grpDatiPortal.Controls.Add(Me.txtzpkeepalive)
        Me.grpDatiPortal.Controls.Add(Me.Label60)
        Me.grpDatiPortal.Controls.Add(Me.Label59)
        Me.grpDatiPortal.Enabled = False
        Me.grpDatiPortal.Location = New System.Drawing.Point(6, 232)
        Me.grpDatiPortal.Name = "grpDatiPortal"
        Me.grpDatiPortal.Size = New System.Drawing.Size(588, 81)
        Me.grpDatiPortal.TabIndex = 40
        Me.grpDatiPortal.TabStop = False
        '
        'btnRegistraGrp
        '
        Me.btnRegistraGrp.Location = New System.Drawing.Point(344, 15)
        Me.btnRegistraGrp.Name = "btnRegistraGrp"
        Me.btnRegistraGrp.Size = New System.Drawing.Size(196, 23)
        Me.btnRegistraGrp.TabIndex = 40
        Me.btnRegistraGrp.Text = "Invia Richiesta Registrazione Gruppo"
        Me.btnRegistraGrp.UseVisualStyleBackColor = True
        '
        'txtzpkeepalive
        '
        Me.txtzpkeepalive.Location = New System.Drawing.Point(85, 18)
        Me.txtzpkeepalive.Name = "txtzpkeepalive"
        Me.txtzpkeepalive.Size = New System.Drawing.Size(142, 20)
        Me.txtzpkeepalive.TabIndex = 35
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(6, 22)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(73, 13)
        Me.Label60.TabIndex = 36
        Me.Label60.Text = "Keep Alive:"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(229, 22)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(55, 13)
        Me.Label59.TabIndex = 37
        Me.Label59.Text = "secondi"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.Transparent
        Me.TabPage5.Controls.Add(Me.Panel1)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(623, 503)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Parametri E-mail"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.chkNOParEmail)
        Me.Panel1.Controls.Add(Me.chkNOAbilEmail)
        Me.Panel1.Controls.Add(Me.chkAbilEmail)
        Me.Panel1.Controls.Add(Me.grpEmail)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(617, 497)
        Me.Panel1.TabIndex = 0
        '
        'chkNOParEmail
        '
        Me.chkNOParEmail.AutoSize = True
        Me.chkNOParEmail.Location = New System.Drawing.Point(474, 3)
        Me.chkNOParEmail.Name = "chkNOParEmail"
        Me.chkNOParEmail.Size = New System.Drawing.Size(90, 17)
        Me.chkNOParEmail.TabIndex = 4
        Me.chkNOParEmail.Text = "RadioButton6"
        Me.chkNOParEmail.UseVisualStyleBackColor = True
        Me.chkNOParEmail.Visible = False
        '
        'chkNOAbilEmail
        '
        Me.chkNOAbilEmail.AutoSize = True
        Me.chkNOAbilEmail.Location = New System.Drawing.Point(144, 10)
        Me.chkNOAbilEmail.Name = "chkNOAbilEmail"
        Me.chkNOAbilEmail.Size = New System.Drawing.Size(124, 17)
        Me.chkNOAbilEmail.TabIndex = 3
        Me.chkNOAbilEmail.Text = "Disabilita Invio E-mail"
        Me.chkNOAbilEmail.UseVisualStyleBackColor = True
        '
        'chkAbilEmail
        '
        Me.chkAbilEmail.AutoSize = True
        Me.chkAbilEmail.Checked = True
        Me.chkAbilEmail.Location = New System.Drawing.Point(28, 10)
        Me.chkAbilEmail.Name = "chkAbilEmail"
        Me.chkAbilEmail.Size = New System.Drawing.Size(110, 17)
        Me.chkAbilEmail.TabIndex = 1
        Me.chkAbilEmail.TabStop = True
        Me.chkAbilEmail.Text = "Abilita Invio E-mail"
        Me.chkAbilEmail.UseVisualStyleBackColor = True
        '
        'grpEmail
        '
        Me.grpEmail.Controls.Add(Me.grpConfEmail)
        Me.grpEmail.Controls.Add(Me.grpONEmail)
        Me.grpEmail.Controls.Add(Me.grpOFFEmail)
        Me.grpEmail.Controls.Add(Me.lblEmailDest)
        Me.grpEmail.Controls.Add(Me.txtEMdest)
        Me.grpEmail.Controls.Add(Me.lblEmailMit)
        Me.grpEmail.Controls.Add(Me.txtEMmittente)
        Me.grpEmail.Location = New System.Drawing.Point(16, 13)
        Me.grpEmail.Name = "grpEmail"
        Me.grpEmail.Size = New System.Drawing.Size(581, 427)
        Me.grpEmail.TabIndex = 0
        Me.grpEmail.TabStop = False
        '
        'grpConfEmail
        '
        Me.grpConfEmail.Controls.Add(Me.chkEmailSSL)
        Me.grpConfEmail.Controls.Add(Me.lblEmailPort)
        Me.grpConfEmail.Controls.Add(Me.lblEmailpwd)
        Me.grpConfEmail.Controls.Add(Me.lblEmailUsers)
        Me.grpConfEmail.Controls.Add(Me.lblSMTP)
        Me.grpConfEmail.Controls.Add(Me.txtEMsmtpPORT)
        Me.grpConfEmail.Controls.Add(Me.txtEMsmtpPWD)
        Me.grpConfEmail.Controls.Add(Me.txtEMsmtpSRV)
        Me.grpConfEmail.Controls.Add(Me.txtEMsmtpUSER)
        Me.grpConfEmail.Location = New System.Drawing.Point(22, 22)
        Me.grpConfEmail.Name = "grpConfEmail"
        Me.grpConfEmail.Size = New System.Drawing.Size(541, 92)
        Me.grpConfEmail.TabIndex = 2
        Me.grpConfEmail.TabStop = False
        Me.grpConfEmail.Text = "Parametri Configurazione"
        '
        'chkEmailSSL
        '
        Me.chkEmailSSL.AutoSize = True
        Me.chkEmailSSL.Location = New System.Drawing.Point(64, 69)
        Me.chkEmailSSL.Name = "chkEmailSSL"
        Me.chkEmailSSL.Size = New System.Drawing.Size(102, 17)
        Me.chkEmailSSL.TabIndex = 5
        Me.chkEmailSSL.Text = "Abilita TLS/SSL"
        Me.chkEmailSSL.UseVisualStyleBackColor = True
        '
        'lblEmailPort
        '
        Me.lblEmailPort.AutoSize = True
        Me.lblEmailPort.Location = New System.Drawing.Point(320, 22)
        Me.lblEmailPort.Name = "lblEmailPort"
        Me.lblEmailPort.Size = New System.Drawing.Size(35, 13)
        Me.lblEmailPort.TabIndex = 19
        Me.lblEmailPort.Text = "Porta:"
        '
        'lblEmailpwd
        '
        Me.lblEmailpwd.AutoSize = True
        Me.lblEmailpwd.Location = New System.Drawing.Point(299, 48)
        Me.lblEmailpwd.Name = "lblEmailpwd"
        Me.lblEmailpwd.Size = New System.Drawing.Size(56, 13)
        Me.lblEmailpwd.TabIndex = 18
        Me.lblEmailpwd.Text = "Password:"
        '
        'lblEmailUsers
        '
        Me.lblEmailUsers.AutoSize = True
        Me.lblEmailUsers.Location = New System.Drawing.Point(12, 48)
        Me.lblEmailUsers.Name = "lblEmailUsers"
        Me.lblEmailUsers.Size = New System.Drawing.Size(42, 13)
        Me.lblEmailUsers.TabIndex = 17
        Me.lblEmailUsers.Text = "Utente:"
        '
        'lblSMTP
        '
        Me.lblSMTP.AutoSize = True
        Me.lblSMTP.Location = New System.Drawing.Point(11, 22)
        Me.lblSMTP.Name = "lblSMTP"
        Me.lblSMTP.Size = New System.Drawing.Size(40, 13)
        Me.lblSMTP.TabIndex = 16
        Me.lblSMTP.Text = "SMTP:"
        '
        'txtEMsmtpPORT
        '
        Me.txtEMsmtpPORT.Location = New System.Drawing.Point(364, 19)
        Me.txtEMsmtpPORT.Name = "txtEMsmtpPORT"
        Me.txtEMsmtpPORT.Size = New System.Drawing.Size(54, 20)
        Me.txtEMsmtpPORT.TabIndex = 2
        '
        'txtEMsmtpPWD
        '
        Me.txtEMsmtpPWD.Location = New System.Drawing.Point(364, 45)
        Me.txtEMsmtpPWD.Name = "txtEMsmtpPWD"
        Me.txtEMsmtpPWD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtEMsmtpPWD.Size = New System.Drawing.Size(162, 20)
        Me.txtEMsmtpPWD.TabIndex = 4
        '
        'txtEMsmtpSRV
        '
        Me.txtEMsmtpSRV.Location = New System.Drawing.Point(65, 19)
        Me.txtEMsmtpSRV.Name = "txtEMsmtpSRV"
        Me.txtEMsmtpSRV.Size = New System.Drawing.Size(162, 20)
        Me.txtEMsmtpSRV.TabIndex = 1
        '
        'txtEMsmtpUSER
        '
        Me.txtEMsmtpUSER.Location = New System.Drawing.Point(65, 45)
        Me.txtEMsmtpUSER.Name = "txtEMsmtpUSER"
        Me.txtEMsmtpUSER.Size = New System.Drawing.Size(162, 20)
        Me.txtEMsmtpUSER.TabIndex = 3
        '
        'grpONEmail
        '
        Me.grpONEmail.Controls.Add(Me.lblEmailOKtesto)
        Me.grpONEmail.Controls.Add(Me.lblEmailOKogg)
        Me.grpONEmail.Controls.Add(Me.txtEMtestoOK)
        Me.grpONEmail.Controls.Add(Me.txtEMoggettoOK)
        Me.grpONEmail.Location = New System.Drawing.Point(22, 302)
        Me.grpONEmail.Name = "grpONEmail"
        Me.grpONEmail.Size = New System.Drawing.Size(541, 113)
        Me.grpONEmail.TabIndex = 6
        Me.grpONEmail.TabStop = False
        Me.grpONEmail.Text = "Messaggi per ritorno ON-LINE terminale"
        '
        'lblEmailOKtesto
        '
        Me.lblEmailOKtesto.AutoSize = True
        Me.lblEmailOKtesto.Location = New System.Drawing.Point(12, 48)
        Me.lblEmailOKtesto.Name = "lblEmailOKtesto"
        Me.lblEmailOKtesto.Size = New System.Drawing.Size(37, 13)
        Me.lblEmailOKtesto.TabIndex = 24
        Me.lblEmailOKtesto.Text = "Testo:"
        '
        'lblEmailOKogg
        '
        Me.lblEmailOKogg.AutoSize = True
        Me.lblEmailOKogg.Location = New System.Drawing.Point(12, 25)
        Me.lblEmailOKogg.Name = "lblEmailOKogg"
        Me.lblEmailOKogg.Size = New System.Drawing.Size(48, 13)
        Me.lblEmailOKogg.TabIndex = 23
        Me.lblEmailOKogg.Text = "Oggetto:"
        '
        'txtEMtestoOK
        '
        Me.txtEMtestoOK.Location = New System.Drawing.Point(65, 48)
        Me.txtEMtestoOK.Multiline = True
        Me.txtEMtestoOK.Name = "txtEMtestoOK"
        Me.txtEMtestoOK.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEMtestoOK.Size = New System.Drawing.Size(461, 55)
        Me.txtEMtestoOK.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtEMtestoOK, resources.GetString("txtEMtestoOK.ToolTip"))
        '
        'txtEMoggettoOK
        '
        Me.txtEMoggettoOK.Location = New System.Drawing.Point(65, 22)
        Me.txtEMoggettoOK.Name = "txtEMoggettoOK"
        Me.txtEMoggettoOK.Size = New System.Drawing.Size(461, 20)
        Me.txtEMoggettoOK.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtEMoggettoOK, resources.GetString("txtEMoggettoOK.ToolTip"))
        '
        'grpOFFEmail
        '
        Me.grpOFFEmail.Controls.Add(Me.lblEmailKOtesto)
        Me.grpOFFEmail.Controls.Add(Me.lblEmailKOogg)
        Me.grpOFFEmail.Controls.Add(Me.txtEMtestoKo)
        Me.grpOFFEmail.Controls.Add(Me.txtEMoggettoKo)
        Me.grpOFFEmail.Location = New System.Drawing.Point(22, 182)
        Me.grpOFFEmail.Name = "grpOFFEmail"
        Me.grpOFFEmail.Size = New System.Drawing.Size(541, 112)
        Me.grpOFFEmail.TabIndex = 5
        Me.grpOFFEmail.TabStop = False
        Me.grpOFFEmail.Text = "Messaggi per OFF-LINE terminale"
        '
        'lblEmailKOtesto
        '
        Me.lblEmailKOtesto.AutoSize = True
        Me.lblEmailKOtesto.Location = New System.Drawing.Point(12, 47)
        Me.lblEmailKOtesto.Name = "lblEmailKOtesto"
        Me.lblEmailKOtesto.Size = New System.Drawing.Size(37, 13)
        Me.lblEmailKOtesto.TabIndex = 22
        Me.lblEmailKOtesto.Text = "Testo:"
        '
        'lblEmailKOogg
        '
        Me.lblEmailKOogg.AutoSize = True
        Me.lblEmailKOogg.Location = New System.Drawing.Point(12, 24)
        Me.lblEmailKOogg.Name = "lblEmailKOogg"
        Me.lblEmailKOogg.Size = New System.Drawing.Size(48, 13)
        Me.lblEmailKOogg.TabIndex = 21
        Me.lblEmailKOogg.Text = "Oggetto:"
        '
        'txtEMtestoKo
        '
        Me.txtEMtestoKo.Location = New System.Drawing.Point(65, 47)
        Me.txtEMtestoKo.Multiline = True
        Me.txtEMtestoKo.Name = "txtEMtestoKo"
        Me.txtEMtestoKo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEMtestoKo.Size = New System.Drawing.Size(461, 55)
        Me.txtEMtestoKo.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtEMtestoKo, resources.GetString("txtEMtestoKo.ToolTip"))
        '
        'txtEMoggettoKo
        '
        Me.txtEMoggettoKo.Location = New System.Drawing.Point(65, 21)
        Me.txtEMoggettoKo.Name = "txtEMoggettoKo"
        Me.txtEMoggettoKo.Size = New System.Drawing.Size(461, 20)
        Me.txtEMoggettoKo.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtEMoggettoKo, resources.GetString("txtEMoggettoKo.ToolTip"))
        '
        'lblEmailDest
        '
        Me.lblEmailDest.AutoSize = True
        Me.lblEmailDest.Location = New System.Drawing.Point(22, 156)
        Me.lblEmailDest.Name = "lblEmailDest"
        Me.lblEmailDest.Size = New System.Drawing.Size(60, 13)
        Me.lblEmailDest.TabIndex = 17
        Me.lblEmailDest.Text = "Destinatari:"
        '
        'txtEMdest
        '
        Me.txtEMdest.Location = New System.Drawing.Point(87, 153)
        Me.txtEMdest.Name = "txtEMdest"
        Me.txtEMdest.Size = New System.Drawing.Size(461, 20)
        Me.txtEMdest.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtEMdest, "Per inserire più destinatari separare gli indirizzi e-mail con la ,")
        '
        'lblEmailMit
        '
        Me.lblEmailMit.AutoSize = True
        Me.lblEmailMit.Location = New System.Drawing.Point(22, 129)
        Me.lblEmailMit.Name = "lblEmailMit"
        Me.lblEmailMit.Size = New System.Drawing.Size(48, 13)
        Me.lblEmailMit.TabIndex = 15
        Me.lblEmailMit.Text = "Mittente:"
        '
        'txtEMmittente
        '
        Me.txtEMmittente.Location = New System.Drawing.Point(87, 127)
        Me.txtEMmittente.Name = "txtEMmittente"
        Me.txtEMmittente.Size = New System.Drawing.Size(461, 20)
        Me.txtEMmittente.TabIndex = 3
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.Transparent
        Me.TabPage6.Controls.Add(Me.pnlRele)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(623, 503)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Gestione Relè"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'pnlRele
        '
        Me.pnlRele.BackColor = System.Drawing.SystemColors.Control
        Me.pnlRele.Controls.Add(Me.grpRele)
        Me.pnlRele.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlRele.Location = New System.Drawing.Point(3, 3)
        Me.pnlRele.Name = "pnlRele"
        Me.pnlRele.Size = New System.Drawing.Size(617, 497)
        Me.pnlRele.TabIndex = 0
        '
        'grpRele
        '
        Me.grpRele.Controls.Add(Me.GroupBox10)
        Me.grpRele.Controls.Add(Me.GroupBox9)
        Me.grpRele.Controls.Add(Me.GroupBox8)
        Me.grpRele.Controls.Add(Me.GroupBox7)
        Me.grpRele.Location = New System.Drawing.Point(25, 23)
        Me.grpRele.Name = "grpRele"
        Me.grpRele.Size = New System.Drawing.Size(550, 332)
        Me.grpRele.TabIndex = 10
        Me.grpRele.TabStop = False
        Me.grpRele.Text = "Gestione Relè  (ON-LINE)"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label47)
        Me.GroupBox10.Controls.Add(Me.txtMsgReleKo)
        Me.GroupBox10.Controls.Add(Me.txtMsgReleOk)
        Me.GroupBox10.Controls.Add(Me.Label48)
        Me.GroupBox10.Location = New System.Drawing.Point(27, 223)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(503, 77)
        Me.GroupBox10.TabIndex = 20
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Messaggi"
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(7, 52)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(91, 13)
        Me.Label47.TabIndex = 18
        Me.Label47.Text = "Accesso Negato:"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMsgReleKo
        '
        Me.txtMsgReleKo.Location = New System.Drawing.Point(101, 47)
        Me.txtMsgReleKo.Name = "txtMsgReleKo"
        Me.txtMsgReleKo.Size = New System.Drawing.Size(396, 20)
        Me.txtMsgReleKo.TabIndex = 19
        '
        'txtMsgReleOk
        '
        Me.txtMsgReleOk.Location = New System.Drawing.Point(101, 21)
        Me.txtMsgReleOk.Name = "txtMsgReleOk"
        Me.txtMsgReleOk.Size = New System.Drawing.Size(396, 20)
        Me.txtMsgReleOk.TabIndex = 17
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(9, 26)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(89, 13)
        Me.Label48.TabIndex = 16
        Me.Label48.Text = "Accesso Valido:"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label49)
        Me.GroupBox9.Controls.Add(Me.txtTRele)
        Me.GroupBox9.Controls.Add(Me.txtNrRele)
        Me.GroupBox9.Controls.Add(Me.Label36)
        Me.GroupBox9.Controls.Add(Me.Label37)
        Me.GroupBox9.Location = New System.Drawing.Point(27, 29)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(503, 48)
        Me.GroupBox9.TabIndex = 1
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Globale"
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(388, 22)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(94, 13)
        Me.Label49.TabIndex = 34
        Me.Label49.Text = "decimi di secondi"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTRele
        '
        Me.txtTRele.Location = New System.Drawing.Point(333, 17)
        Me.txtTRele.Name = "txtTRele"
        Me.txtTRele.Size = New System.Drawing.Size(49, 20)
        Me.txtTRele.TabIndex = 11
        '
        'txtNrRele
        '
        Me.txtNrRele.Location = New System.Drawing.Point(101, 17)
        Me.txtNrRele.Name = "txtNrRele"
        Me.txtNrRele.Size = New System.Drawing.Size(49, 20)
        Me.txtNrRele.TabIndex = 9
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(20, 22)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(78, 13)
        Me.Label36.TabIndex = 8
        Me.Label36.Text = "Numero:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(226, 22)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(104, 13)
        Me.Label37.TabIndex = 10
        Me.Label37.Text = "Tempo:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label51)
        Me.GroupBox8.Controls.Add(Me.Label42)
        Me.GroupBox8.Controls.Add(Me.txtTReleU)
        Me.GroupBox8.Controls.Add(Me.txtNrReleU)
        Me.GroupBox8.Controls.Add(Me.Label40)
        Me.GroupBox8.Location = New System.Drawing.Point(27, 157)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(503, 48)
        Me.GroupBox8.TabIndex = 3
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Uscita"
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(388, 24)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(94, 13)
        Me.Label51.TabIndex = 36
        Me.Label51.Text = "decimi di secondi"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(226, 24)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(104, 13)
        Me.Label42.TabIndex = 18
        Me.Label42.Text = "Tempo:"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTReleU
        '
        Me.txtTReleU.Location = New System.Drawing.Point(333, 19)
        Me.txtTReleU.Name = "txtTReleU"
        Me.txtTReleU.Size = New System.Drawing.Size(49, 20)
        Me.txtTReleU.TabIndex = 19
        '
        'txtNrReleU
        '
        Me.txtNrReleU.Location = New System.Drawing.Point(101, 19)
        Me.txtNrReleU.Name = "txtNrReleU"
        Me.txtNrReleU.Size = New System.Drawing.Size(49, 20)
        Me.txtNrReleU.TabIndex = 17
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(6, 24)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(92, 13)
        Me.Label40.TabIndex = 16
        Me.Label40.Text = "Numero:"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label50)
        Me.GroupBox7.Controls.Add(Me.txtTReleE)
        Me.GroupBox7.Controls.Add(Me.Label39)
        Me.GroupBox7.Controls.Add(Me.Label38)
        Me.GroupBox7.Controls.Add(Me.txtNrReleE)
        Me.GroupBox7.Location = New System.Drawing.Point(27, 90)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(503, 48)
        Me.GroupBox7.TabIndex = 2
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Entrata"
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(388, 23)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(94, 13)
        Me.Label50.TabIndex = 35
        Me.Label50.Text = "decimi di secondi"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTReleE
        '
        Me.txtTReleE.Location = New System.Drawing.Point(333, 18)
        Me.txtTReleE.Name = "txtTReleE"
        Me.txtTReleE.Size = New System.Drawing.Size(49, 20)
        Me.txtTReleE.TabIndex = 15
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(226, 23)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(104, 13)
        Me.Label39.TabIndex = 14
        Me.Label39.Text = "Tempo:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(20, 23)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(78, 13)
        Me.Label38.TabIndex = 12
        Me.Label38.Text = "Numero:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNrReleE
        '
        Me.txtNrReleE.Location = New System.Drawing.Point(101, 18)
        Me.txtNrReleE.Name = "txtNrReleE"
        Me.txtNrReleE.Size = New System.Drawing.Size(49, 20)
        Me.txtNrReleE.TabIndex = 13
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage7.Controls.Add(Me.chkEnEsclF5)
        Me.TabPage7.Controls.Add(Me.grpEsclF5)
        Me.TabPage7.Controls.Add(Me.chkEnEsclF4)
        Me.TabPage7.Controls.Add(Me.grpEsclF4)
        Me.TabPage7.Controls.Add(Me.chkEnEsclF2)
        Me.TabPage7.Controls.Add(Me.grpEsclF2)
        Me.TabPage7.Controls.Add(Me.chkEnEsclF3)
        Me.TabPage7.Controls.Add(Me.grpEsclF3)
        Me.TabPage7.Controls.Add(Me.chkEnEsclF1)
        Me.TabPage7.Controls.Add(Me.grpEsclF1)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(623, 503)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Esclusioni"
        '
        'chkEnEsclF5
        '
        Me.chkEnEsclF5.AutoSize = True
        Me.chkEnEsclF5.Location = New System.Drawing.Point(23, 353)
        Me.chkEnEsclF5.Name = "chkEnEsclF5"
        Me.chkEnEsclF5.Size = New System.Drawing.Size(168, 17)
        Me.chkEnEsclF5.TabIndex = 9
        Me.chkEnEsclF5.Text = "Abilita Esclusioni su Formato 5"
        Me.chkEnEsclF5.UseVisualStyleBackColor = True
        '
        'grpEsclF5
        '
        Me.grpEsclF5.Controls.Add(Me.Label69)
        Me.grpEsclF5.Controls.Add(Me.cmbEsclFieldF5)
        Me.grpEsclF5.Controls.Add(Me.txtEsclCondF5)
        Me.grpEsclF5.Controls.Add(Me.cmbEsclOpF5)
        Me.grpEsclF5.Enabled = False
        Me.grpEsclF5.Location = New System.Drawing.Point(6, 355)
        Me.grpEsclF5.Name = "grpEsclF5"
        Me.grpEsclF5.Size = New System.Drawing.Size(601, 58)
        Me.grpEsclF5.TabIndex = 10
        Me.grpEsclF5.TabStop = False
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(9, 31)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(128, 13)
        Me.Label69.TabIndex = 16
        Me.Label69.Text = "Esclusione Timbrature se:"
        '
        'cmbEsclFieldF5
        '
        Me.cmbEsclFieldF5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEsclFieldF5.FormattingEnabled = True
        Me.cmbEsclFieldF5.Location = New System.Drawing.Point(141, 27)
        Me.cmbEsclFieldF5.Name = "cmbEsclFieldF5"
        Me.cmbEsclFieldF5.Size = New System.Drawing.Size(172, 21)
        Me.cmbEsclFieldF5.TabIndex = 15
        '
        'txtEsclCondF5
        '
        Me.txtEsclCondF5.Location = New System.Drawing.Point(400, 28)
        Me.txtEsclCondF5.Name = "txtEsclCondF5"
        Me.txtEsclCondF5.Size = New System.Drawing.Size(87, 20)
        Me.txtEsclCondF5.TabIndex = 8
        '
        'cmbEsclOpF5
        '
        Me.cmbEsclOpF5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEsclOpF5.FormattingEnabled = True
        Me.cmbEsclOpF5.Location = New System.Drawing.Point(329, 27)
        Me.cmbEsclOpF5.Name = "cmbEsclOpF5"
        Me.cmbEsclOpF5.Size = New System.Drawing.Size(55, 21)
        Me.cmbEsclOpF5.TabIndex = 10
        '
        'chkEnEsclF4
        '
        Me.chkEnEsclF4.AutoSize = True
        Me.chkEnEsclF4.Location = New System.Drawing.Point(23, 269)
        Me.chkEnEsclF4.Name = "chkEnEsclF4"
        Me.chkEnEsclF4.Size = New System.Drawing.Size(168, 17)
        Me.chkEnEsclF4.TabIndex = 7
        Me.chkEnEsclF4.Text = "Abilita Esclusioni su Formato 4"
        Me.chkEnEsclF4.UseVisualStyleBackColor = True
        '
        'grpEsclF4
        '
        Me.grpEsclF4.Controls.Add(Me.Label68)
        Me.grpEsclF4.Controls.Add(Me.cmbEsclFieldF4)
        Me.grpEsclF4.Controls.Add(Me.txtEsclCondF4)
        Me.grpEsclF4.Controls.Add(Me.cmbEsclOpF4)
        Me.grpEsclF4.Enabled = False
        Me.grpEsclF4.Location = New System.Drawing.Point(6, 270)
        Me.grpEsclF4.Name = "grpEsclF4"
        Me.grpEsclF4.Size = New System.Drawing.Size(601, 64)
        Me.grpEsclF4.TabIndex = 8
        Me.grpEsclF4.TabStop = False
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(9, 31)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(128, 13)
        Me.Label68.TabIndex = 16
        Me.Label68.Text = "Esclusione Timbrature se:"
        '
        'cmbEsclFieldF4
        '
        Me.cmbEsclFieldF4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEsclFieldF4.FormattingEnabled = True
        Me.cmbEsclFieldF4.Location = New System.Drawing.Point(141, 27)
        Me.cmbEsclFieldF4.Name = "cmbEsclFieldF4"
        Me.cmbEsclFieldF4.Size = New System.Drawing.Size(172, 21)
        Me.cmbEsclFieldF4.TabIndex = 15
        '
        'txtEsclCondF4
        '
        Me.txtEsclCondF4.Location = New System.Drawing.Point(400, 28)
        Me.txtEsclCondF4.Name = "txtEsclCondF4"
        Me.txtEsclCondF4.Size = New System.Drawing.Size(87, 20)
        Me.txtEsclCondF4.TabIndex = 8
        '
        'cmbEsclOpF4
        '
        Me.cmbEsclOpF4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEsclOpF4.FormattingEnabled = True
        Me.cmbEsclOpF4.Location = New System.Drawing.Point(329, 27)
        Me.cmbEsclOpF4.Name = "cmbEsclOpF4"
        Me.cmbEsclOpF4.Size = New System.Drawing.Size(55, 21)
        Me.cmbEsclOpF4.TabIndex = 10
        '
        'chkEnEsclF2
        '
        Me.chkEnEsclF2.AutoSize = True
        Me.chkEnEsclF2.Location = New System.Drawing.Point(23, 101)
        Me.chkEnEsclF2.Name = "chkEnEsclF2"
        Me.chkEnEsclF2.Size = New System.Drawing.Size(168, 17)
        Me.chkEnEsclF2.TabIndex = 3
        Me.chkEnEsclF2.Text = "Abilita Esclusioni su Formato 2"
        Me.chkEnEsclF2.UseVisualStyleBackColor = True
        '
        'grpEsclF2
        '
        Me.grpEsclF2.Controls.Add(Me.Label67)
        Me.grpEsclF2.Controls.Add(Me.cmbEsclFieldF2)
        Me.grpEsclF2.Controls.Add(Me.txtEsclCondF2)
        Me.grpEsclF2.Controls.Add(Me.cmbEsclOpF2)
        Me.grpEsclF2.Enabled = False
        Me.grpEsclF2.Location = New System.Drawing.Point(6, 102)
        Me.grpEsclF2.Name = "grpEsclF2"
        Me.grpEsclF2.Size = New System.Drawing.Size(601, 65)
        Me.grpEsclF2.TabIndex = 4
        Me.grpEsclF2.TabStop = False
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(9, 31)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(128, 13)
        Me.Label67.TabIndex = 16
        Me.Label67.Text = "Esclusione Timbrature se:"
        '
        'cmbEsclFieldF2
        '
        Me.cmbEsclFieldF2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEsclFieldF2.FormattingEnabled = True
        Me.cmbEsclFieldF2.Location = New System.Drawing.Point(141, 27)
        Me.cmbEsclFieldF2.Name = "cmbEsclFieldF2"
        Me.cmbEsclFieldF2.Size = New System.Drawing.Size(172, 21)
        Me.cmbEsclFieldF2.TabIndex = 15
        '
        'txtEsclCondF2
        '
        Me.txtEsclCondF2.Location = New System.Drawing.Point(400, 28)
        Me.txtEsclCondF2.Name = "txtEsclCondF2"
        Me.txtEsclCondF2.Size = New System.Drawing.Size(87, 20)
        Me.txtEsclCondF2.TabIndex = 8
        '
        'cmbEsclOpF2
        '
        Me.cmbEsclOpF2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEsclOpF2.FormattingEnabled = True
        Me.cmbEsclOpF2.Location = New System.Drawing.Point(329, 27)
        Me.cmbEsclOpF2.Name = "cmbEsclOpF2"
        Me.cmbEsclOpF2.Size = New System.Drawing.Size(55, 21)
        Me.cmbEsclOpF2.TabIndex = 10
        '
        'chkEnEsclF3
        '
        Me.chkEnEsclF3.AutoSize = True
        Me.chkEnEsclF3.Location = New System.Drawing.Point(23, 185)
        Me.chkEnEsclF3.Name = "chkEnEsclF3"
        Me.chkEnEsclF3.Size = New System.Drawing.Size(168, 17)
        Me.chkEnEsclF3.TabIndex = 5
        Me.chkEnEsclF3.Text = "Abilita Esclusioni su Formato 3"
        Me.chkEnEsclF3.UseVisualStyleBackColor = True
        '
        'grpEsclF3
        '
        Me.grpEsclF3.Controls.Add(Me.Label66)
        Me.grpEsclF3.Controls.Add(Me.cmbEsclFieldF3)
        Me.grpEsclF3.Controls.Add(Me.txtEsclCondF3)
        Me.grpEsclF3.Controls.Add(Me.cmbEsclOpF3)
        Me.grpEsclF3.Enabled = False
        Me.grpEsclF3.Location = New System.Drawing.Point(6, 185)
        Me.grpEsclF3.Name = "grpEsclF3"
        Me.grpEsclF3.Size = New System.Drawing.Size(601, 64)
        Me.grpEsclF3.TabIndex = 6
        Me.grpEsclF3.TabStop = False
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(9, 31)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(128, 13)
        Me.Label66.TabIndex = 16
        Me.Label66.Text = "Esclusione Timbrature se:"
        '
        'cmbEsclFieldF3
        '
        Me.cmbEsclFieldF3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEsclFieldF3.FormattingEnabled = True
        Me.cmbEsclFieldF3.Location = New System.Drawing.Point(141, 27)
        Me.cmbEsclFieldF3.Name = "cmbEsclFieldF3"
        Me.cmbEsclFieldF3.Size = New System.Drawing.Size(172, 21)
        Me.cmbEsclFieldF3.TabIndex = 15
        '
        'txtEsclCondF3
        '
        Me.txtEsclCondF3.Location = New System.Drawing.Point(400, 28)
        Me.txtEsclCondF3.Name = "txtEsclCondF3"
        Me.txtEsclCondF3.Size = New System.Drawing.Size(87, 20)
        Me.txtEsclCondF3.TabIndex = 8
        '
        'cmbEsclOpF3
        '
        Me.cmbEsclOpF3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEsclOpF3.FormattingEnabled = True
        Me.cmbEsclOpF3.Location = New System.Drawing.Point(329, 27)
        Me.cmbEsclOpF3.Name = "cmbEsclOpF3"
        Me.cmbEsclOpF3.Size = New System.Drawing.Size(55, 21)
        Me.cmbEsclOpF3.TabIndex = 10
        '
        'chkEnEsclF1
        '
        Me.chkEnEsclF1.AutoSize = True
        Me.chkEnEsclF1.Location = New System.Drawing.Point(23, 17)
        Me.chkEnEsclF1.Name = "chkEnEsclF1"
        Me.chkEnEsclF1.Size = New System.Drawing.Size(168, 17)
    End Sub
End Class
