Partial Class FrmConfig
    Inherits System.Windows.Forms.Form


    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata mediante Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmConfig))
        '
        'txtkeepalive
        '
        Me.txtkeepalive.Name = "txtkeepalive"
        Me.txtkeepalive.Size = New System.Drawing.Size(49, 20)
        Me.txtkeepalive.TabIndex = 7
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.Transparent
        Me.TabPage4.Controls.Add(Me.Panel5)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(623, 503)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Parametri Invio Dati"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.Control
        Me.Panel5.Controls.Add(Me.grpDataora)
        Me.Panel5.Controls.Add(Me.grpGiust)
        Me.Panel5.Controls.Add(Me.grpAlarm)
        Me.Panel5.Controls.Add(Me.grpAna)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(617, 497)
        Me.Panel5.TabIndex = 0
        '
        'grpDataora
        '
        Me.grpDataora.Controls.Add(Me.txtOraDiff)
        Me.grpDataora.Controls.Add(Me.rbDataOraDiffH)
        Me.grpDataora.Controls.Add(Me.rbDataOraNoScelto)
        Me.grpDataora.Controls.Add(Me.rbDataOraMai)
        Me.grpDataora.Controls.Add(Me.lblmin2)
        Me.grpDataora.Controls.Add(Me.lbloffset)
        Me.grpDataora.Controls.Add(Me.txtOffset)
        Me.grpDataora.Controls.Add(Me.rbDataOraSempre)
        Me.grpDataora.Controls.Add(Me.rbDataOraDiff)
        Me.grpDataora.Location = New System.Drawing.Point(5, 300)
        Me.grpDataora.Name = "grpDataora"
        Me.grpDataora.Size = New System.Drawing.Size(604, 73)
        Me.grpDataora.TabIndex = 5
        Me.grpDataora.TabStop = False
        Me.grpDataora.Text = "Invio Data\Ora"
        '
        'txtOraDiff
        '
        Me.txtOraDiff.Location = New System.Drawing.Point(342, 15)
        Me.txtOraDiff.MaxLength = 2
        Me.txtOraDiff.Name = "txtOraDiff"
        Me.txtOraDiff.Size = New System.Drawing.Size(32, 20)
        Me.txtOraDiff.TabIndex = 22
        Me.txtOraDiff.Visible = False
        '
        'rbDataOraDiffH
        '
        Me.rbDataOraDiffH.AutoSize = True
        Me.rbDataOraDiffH.Location = New System.Drawing.Point(148, 18)
        Me.rbDataOraDiffH.Name = "rbDataOraDiffH"
        Me.rbDataOraDiffH.Size = New System.Drawing.Size(188, 17)
        Me.rbDataOraDiffH.TabIndex = 21
        Me.rbDataOraDiffH.TabStop = True
        Me.rbDataOraDiffH.Text = "In caso di differenza (solo alle ore):"
        Me.rbDataOraDiffH.UseVisualStyleBackColor = True
        '
        'rbDataOraNoScelto
        '
        Me.rbDataOraNoScelto.AutoSize = True
        Me.rbDataOraNoScelto.Location = New System.Drawing.Point(556, 15)
        Me.rbDataOraNoScelto.Name = "rbDataOraNoScelto"
        Me.rbDataOraNoScelto.Size = New System.Drawing.Size(42, 17)
        Me.rbDataOraNoScelto.TabIndex = 20
        Me.rbDataOraNoScelto.TabStop = True
        Me.rbDataOraNoScelto.Text = "Mai"
        Me.rbDataOraNoScelto.UseVisualStyleBackColor = True
        Me.rbDataOraNoScelto.Visible = False
        '
        'rbDataOraMai
        '
        Me.rbDataOraMai.AutoSize = True
        Me.rbDataOraMai.Location = New System.Drawing.Point(148, 41)
        Me.rbDataOraMai.Name = "rbDataOraMai"
        Me.rbDataOraMai.Size = New System.Drawing.Size(42, 17)
        Me.rbDataOraMai.TabIndex = 19
        Me.rbDataOraMai.TabStop = True
        Me.rbDataOraMai.Text = "Mai"
        Me.rbDataOraMai.UseVisualStyleBackColor = True
        '
        'lblmin2
        '
        Me.lblmin2.AutoSize = True
        Me.lblmin2.Location = New System.Drawing.Point(490, 18)
        Me.lblmin2.Name = "lblmin2"
        Me.lblmin2.Size = New System.Drawing.Size(32, 13)
        Me.lblmin2.TabIndex = 12
        Me.lblmin2.Text = "(min.)"
        '
        'lbloffset
        '
        Me.lbloffset.AutoSize = True
        Me.lbloffset.Location = New System.Drawing.Point(411, 18)
        Me.lbloffset.Name = "lbloffset"
        Me.lbloffset.Size = New System.Drawing.Size(38, 13)
        Me.lbloffset.TabIndex = 11
        Me.lbloffset.Text = "Offset:"
        '
        'txtOffset
        '
        Me.txtOffset.Location = New System.Drawing.Point(452, 15)
        Me.txtOffset.Name = "txtOffset"
        Me.txtOffset.Size = New System.Drawing.Size(32, 20)
        Me.txtOffset.TabIndex = 19
        '
        'rbDataOraSempre
        '
        Me.rbDataOraSempre.AutoSize = True
        Me.rbDataOraSempre.Location = New System.Drawing.Point(21, 41)
        Me.rbDataOraSempre.Name = "rbDataOraSempre"
        Me.rbDataOraSempre.Size = New System.Drawing.Size(61, 17)
        Me.rbDataOraSempre.TabIndex = 18
        Me.rbDataOraSempre.TabStop = True
        Me.rbDataOraSempre.Text = "Sempre"
        Me.rbDataOraSempre.UseVisualStyleBackColor = True
        '
        'rbDataOraDiff
        '
        Me.rbDataOraDiff.AutoSize = True
        Me.rbDataOraDiff.Location = New System.Drawing.Point(21, 18)
        Me.rbDataOraDiff.Name = "rbDataOraDiff"
        Me.rbDataOraDiff.Size = New System.Drawing.Size(120, 17)
        Me.rbDataOraDiff.TabIndex = 17
        Me.rbDataOraDiff.TabStop = True
        Me.rbDataOraDiff.Text = "In caso di differenza"
        Me.rbDataOraDiff.UseVisualStyleBackColor = True
        '
        'grpGiust
        '
        Me.grpGiust.Controls.Add(Me.lblFileName3)
        Me.grpGiust.Controls.Add(Me.txtNomeFileGiusti)
        Me.grpGiust.Location = New System.Drawing.Point(5, 240)
        Me.grpGiust.Name = "grpGiust"
        Me.grpGiust.Size = New System.Drawing.Size(604, 54)
        Me.grpGiust.TabIndex = 4
        Me.grpGiust.TabStop = False
        Me.grpGiust.Text = "Parametri Invio Giustificativi "
        '
        'lblFileName3
        '
        Me.lblFileName3.AutoSize = True
        Me.lblFileName3.Location = New System.Drawing.Point(8, 25)
        Me.lblFileName3.Name = "lblFileName3"
        Me.lblFileName3.Size = New System.Drawing.Size(57, 13)
        Me.lblFileName3.TabIndex = 9
        Me.lblFileName3.Text = "Nome File:"
        '
        'txtNomeFileGiusti
        '
        Me.txtNomeFileGiusti.Location = New System.Drawing.Point(70, 22)
        Me.txtNomeFileGiusti.Name = "txtNomeFileGiusti"
        Me.txtNomeFileGiusti.Size = New System.Drawing.Size(224, 20)
        Me.txtNomeFileGiusti.TabIndex = 16
        '
        'grpAlarm
        '
        Me.grpAlarm.Controls.Add(Me.chkEsclAll)
        Me.grpAlarm.Controls.Add(Me.lblrele)
        Me.grpAlarm.Controls.Add(Me.lblFileName2)
        Me.grpAlarm.Controls.Add(Me.txtRele)
        Me.grpAlarm.Controls.Add(Me.txtNomeFileAla)
        Me.grpAlarm.Location = New System.Drawing.Point(5, 177)
        Me.grpAlarm.Name = "grpAlarm"
        Me.grpAlarm.Size = New System.Drawing.Size(604, 57)
        Me.grpAlarm.TabIndex = 3
        Me.grpAlarm.TabStop = False
        Me.grpAlarm.Text = "Parametri Invio Allarmi "
        '
        'chkEsclAll
        '
        Me.chkEsclAll.AutoSize = True
        Me.chkEsclAll.Location = New System.Drawing.Point(487, 27)
        Me.chkEsclAll.Name = "chkEsclAll"
        Me.chkEsclAll.Size = New System.Drawing.Size(114, 17)
        Me.chkEsclAll.TabIndex = 15
        Me.chkEsclAll.Text = "Non Inviare Allarmi"
        Me.chkEsclAll.UseVisualStyleBackColor = True
        Me.chkEsclAll.Visible = False
        '
        'lblrele
        '
        Me.lblrele.AutoSize = True
        Me.lblrele.Location = New System.Drawing.Point(343, 27)
        Me.lblrele.Name = "lblrele"
        Me.lblrele.Size = New System.Drawing.Size(98, 13)
        Me.lblrele.TabIndex = 10
        Me.lblrele.Text = "Nr. relè da abilitare:"
        '
        'lblFileName2
        '
        Me.lblFileName2.AutoSize = True
        Me.lblFileName2.Location = New System.Drawing.Point(6, 27)
        Me.lblFileName2.Name = "lblFileName2"
        Me.lblFileName2.Size = New System.Drawing.Size(57, 13)
        Me.lblFileName2.TabIndex = 9
        Me.lblFileName2.Text = "Nome File:"
        '
        'txtRele
        '
        Me.txtRele.Location = New System.Drawing.Point(447, 24)
        Me.txtRele.Name = "txtRele"
        Me.txtRele.Size = New System.Drawing.Size(30, 20)
        Me.txtRele.TabIndex = 14
        '
        'txtNomeFileAla
        '
        Me.txtNomeFileAla.Location = New System.Drawing.Point(68, 24)
        Me.txtNomeFileAla.Name = "txtNomeFileAla"
        Me.txtNomeFileAla.Size = New System.Drawing.Size(224, 20)
        Me.txtNomeFileAla.TabIndex = 13
        '
        'grpAna
        '
        Me.grpAna.Controls.Add(Me.grpAnaPortal)
        Me.grpAna.Controls.Add(Me.grpOverwrite)
        Me.grpAna.Controls.Add(Me.grpWhiteList)
        Me.grpAna.Controls.Add(Me.lblFileName1)
        Me.grpAna.Controls.Add(Me.txtNomeFileAna)
        Me.grpAna.Location = New System.Drawing.Point(5, 6)
        Me.grpAna.Name = "grpAna"
        Me.grpAna.Size = New System.Drawing.Size(604, 165)
        Me.grpAna.TabIndex = 2
        Me.grpAna.TabStop = False
        Me.grpAna.Text = "Parametri Invio Anagrafiche "
        '
        'grpAnaPortal
        '
        Me.grpAnaPortal.Controls.Add(Me.RadioButton3)
        Me.grpAnaPortal.Controls.Add(Me.rbSiAnaPort)
        Me.grpAnaPortal.Controls.Add(Me.rbNoAnaPort)
        Me.grpAnaPortal.Location = New System.Drawing.Point(13, 107)
        Me.grpAnaPortal.Name = "grpAnaPortal"
        Me.grpAnaPortal.Size = New System.Drawing.Size(275, 49)
        Me.grpAnaPortal.TabIndex = 15
        Me.grpAnaPortal.TabStop = False
        Me.grpAnaPortal.Text = "Ricezione Anagrafiche da Portale"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Location = New System.Drawing.Point(202, 19)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(77, 17)
        Me.RadioButton3.TabIndex = 14
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Sovrascrivi"
        Me.RadioButton3.UseVisualStyleBackColor = True
        Me.RadioButton3.Visible = False
        '
        'rbSiAnaPort
        '
        Me.rbSiAnaPort.AutoSize = True
        Me.rbSiAnaPort.Location = New System.Drawing.Point(8, 19)
        Me.rbSiAnaPort.Name = "rbSiAnaPort"
        Me.rbSiAnaPort.Size = New System.Drawing.Size(52, 17)
        Me.rbSiAnaPort.TabIndex = 11
        Me.rbSiAnaPort.Text = "Attiva"
        Me.rbSiAnaPort.UseVisualStyleBackColor = True
        '
        'rbNoAnaPort
        '
        Me.rbNoAnaPort.AutoSize = True
        Me.rbNoAnaPort.Location = New System.Drawing.Point(121, 19)
        Me.rbNoAnaPort.Name = "rbNoAnaPort"
        Me.rbNoAnaPort.Size = New System.Drawing.Size(75, 17)
        Me.rbNoAnaPort.TabIndex = 12
        Me.rbNoAnaPort.Text = "Non Attiva"
        Me.rbNoAnaPort.UseVisualStyleBackColor = True
        '
        'grpOverwrite
        '
        Me.grpOverwrite.Controls.Add(Me.RadioButton1)
        Me.grpOverwrite.Controls.Add(Me.rbAccoda)
        Me.grpOverwrite.Controls.Add(Me.rbOverwrite)
        Me.grpOverwrite.Location = New System.Drawing.Point(307, 52)
        Me.grpOverwrite.Name = "grpOverwrite"
        Me.grpOverwrite.Size = New System.Drawing.Size(275, 49)
        Me.grpOverwrite.TabIndex = 13
        Me.grpOverwrite.TabStop = False
        Me.grpOverwrite.Text = "In caso di invio di più file"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(192, 19)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(77, 17)
        Me.RadioButton1.TabIndex = 13
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Sovrascrivi"
        Me.RadioButton1.UseVisualStyleBackColor = True
        Me.RadioButton1.Visible = False
        '
        'rbAccoda
        '
        Me.rbAccoda.AutoSize = True
        Me.rbAccoda.Location = New System.Drawing.Point(8, 19)
        Me.rbAccoda.Name = "rbAccoda"
        Me.rbAccoda.Size = New System.Drawing.Size(62, 17)
        Me.rbAccoda.TabIndex = 11
        Me.rbAccoda.Text = "Accoda"
        Me.rbAccoda.UseVisualStyleBackColor = True
        '
        'rbOverwrite
        '
        Me.rbOverwrite.AutoSize = True
        Me.rbOverwrite.Location = New System.Drawing.Point(121, 19)
        Me.rbOverwrite.Name = "rbOverwrite"
        Me.rbOverwrite.Size = New System.Drawing.Size(77, 17)
        Me.rbOverwrite.TabIndex = 12
        Me.rbOverwrite.Text = "Sovrascrivi"
        Me.rbOverwrite.UseVisualStyleBackColor = True
        '
        'grpWhiteList
        '
        Me.grpWhiteList.Controls.Add(Me.RadioButton2)
        Me.grpWhiteList.Controls.Add(Me.rbSiWhiteList)
        Me.grpWhiteList.Controls.Add(Me.rbNoWhiteList)
        Me.grpWhiteList.Location = New System.Drawing.Point(13, 52)
        Me.grpWhiteList.Name = "grpWhiteList"
        Me.grpWhiteList.Size = New System.Drawing.Size(275, 49)
        Me.grpWhiteList.TabIndex = 9
        Me.grpWhiteList.TabStop = False
        Me.grpWhiteList.Text = "WhiteList"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Location = New System.Drawing.Point(202, 19)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(77, 17)
        Me.RadioButton2.TabIndex = 14
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Sovrascrivi"
        Me.RadioButton2.UseVisualStyleBackColor = True
        Me.RadioButton2.Visible = False
        '
        'rbSiWhiteList
        '
        Me.rbSiWhiteList.AutoSize = True
        Me.rbSiWhiteList.Location = New System.Drawing.Point(8, 19)
        Me.rbSiWhiteList.Name = "rbSiWhiteList"
        Me.rbSiWhiteList.Size = New System.Drawing.Size(52, 17)
        Me.rbSiWhiteList.TabIndex = 11
        Me.rbSiWhiteList.Text = "Attiva"
        Me.rbSiWhiteList.UseVisualStyleBackColor = True
        '
        'rbNoWhiteList
        '
        Me.rbNoWhiteList.AutoSize = True
        Me.rbNoWhiteList.Location = New System.Drawing.Point(121, 19)
        Me.rbNoWhiteList.Name = "rbNoWhiteList"
        Me.rbNoWhiteList.Size = New System.Drawing.Size(75, 17)
        Me.rbNoWhiteList.TabIndex = 12
        Me.rbNoWhiteList.Text = "Non Attiva"
        Me.rbNoWhiteList.UseVisualStyleBackColor = True
        '
        'lblFileName1
        '
        Me.lblFileName1.AutoSize = True
        Me.lblFileName1.Location = New System.Drawing.Point(6, 29)
        Me.lblFileName1.Name = "lblFileName1"
        Me.lblFileName1.Size = New System.Drawing.Size(57, 13)
        Me.lblFileName1.TabIndex = 8
        Me.lblFileName1.Text = "Nome File:"
        '
        'txtNomeFileAna
        '
        Me.txtNomeFileAna.Location = New System.Drawing.Point(68, 26)
        Me.txtNomeFileAna.Name = "txtNomeFileAna"
        Me.txtNomeFileAna.Size = New System.Drawing.Size(224, 20)
        Me.txtNomeFileAna.TabIndex = 10
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(623, 503)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Formati Timbrature"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.Controls.Add(Me.grpWcmdGong)
        Me.Panel4.Controls.Add(Me.chkAbilForm3)
        Me.Panel4.Controls.Add(Me.chkAbilForm2)
        Me.Panel4.Controls.Add(Me.chkAbilForm4)
        Me.Panel4.Controls.Add(Me.chkAbilForm5)
        Me.Panel4.Controls.Add(Me.grpForm2)
        Me.Panel4.Controls.Add(Me.grpForm3)
        Me.Panel4.Controls.Add(Me.grpForm4)
        Me.Panel4.Controls.Add(Me.grpForm5)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(617, 497)
        Me.Panel4.TabIndex = 1
        '
        'grpWcmdGong
        '
        Me.grpWcmdGong.Controls.Add(Me.grpGongGrp)
        Me.grpWcmdGong.Controls.Add(Me.chkNoKeepAlive)
        Me.grpWcmdGong.Controls.Add(Me.rbWCMDNOScelta)
        Me.grpWcmdGong.Controls.Add(Me.rbBuffer)
        Me.grpWcmdGong.Controls.Add(Me.rbTempo)
        Me.grpWcmdGong.Controls.Add(Me.txtWCMDBUFF)
        Me.grpWcmdGong.Controls.Add(Me.txtWCMDTIME)
        Me.grpWcmdGong.Location = New System.Drawing.Point(14, 329)
        Me.grpWcmdGong.Name = "grpWcmdGong"
        Me.grpWcmdGong.Size = New System.Drawing.Size(598, 120)
        Me.grpWcmdGong.TabIndex = 22
        Me.grpWcmdGong.TabStop = False
        Me.grpWcmdGong.Text = "GONG - WCMDGONG"
        '
        'grpGongGrp
        '
        Me.grpGongGrp.Controls.Add(Me.lblgrpGong)
        Me.grpGongGrp.Location = New System.Drawing.Point(11, 66)
        Me.grpGongGrp.Name = "grpGongGrp"
        Me.grpGongGrp.Size = New System.Drawing.Size(581, 48)
        Me.grpGongGrp.TabIndex = 23
        Me.grpGongGrp.TabStop = False
        Me.grpGongGrp.Text = "Parametri Impostati a livello di gruppo o globali"
        '
        'lblgrpGong
        '
        Me.lblgrpGong.Location = New System.Drawing.Point(6, 16)
        Me.lblgrpGong.Name = "lblgrpGong"
        Me.lblgrpGong.Size = New System.Drawing.Size(569, 27)
        Me.lblgrpGong.TabIndex = 16
        '
        'chkNoKeepAlive
        '
        Me.chkNoKeepAlive.Location = New System.Drawing.Point(405, 16)
        Me.chkNoKeepAlive.Name = "chkNoKeepAlive"
        Me.chkNoKeepAlive.Size = New System.Drawing.Size(156, 20)
        Me.chkNoKeepAlive.TabIndex = 17
        Me.chkNoKeepAlive.Text = "Disabilita Keep Alive"
        Me.chkNoKeepAlive.UseVisualStyleBackColor = True
        '
        'rbWCMDNOScelta
        '
        Me.rbWCMDNOScelta.AutoSize = True
        Me.rbWCMDNOScelta.Location = New System.Drawing.Point(386, 30)
        Me.rbWCMDNOScelta.Name = "rbWCMDNOScelta"
        Me.rbWCMDNOScelta.Size = New System.Drawing.Size(90, 17)
        Me.rbWCMDNOScelta.TabIndex = 16
        Me.rbWCMDNOScelta.TabStop = True
        Me.rbWCMDNOScelta.Text = "RadioButton4"
        Me.rbWCMDNOScelta.UseVisualStyleBackColor = True
        Me.rbWCMDNOScelta.Visible = False
        '
        'rbBuffer
        '
        Me.rbBuffer.Location = New System.Drawing.Point(17, 40)
        Me.rbBuffer.Name = "rbBuffer"
        Me.rbBuffer.Size = New System.Drawing.Size(104, 20)
        Me.rbBuffer.TabIndex = 15
        Me.rbBuffer.TabStop = True
        Me.rbBuffer.Text = "Scarica a Buffer"
        Me.rbBuffer.UseVisualStyleBackColor = True
        '
        'rbTempo
        '
        Me.rbTempo.Location = New System.Drawing.Point(17, 16)
        Me.rbTempo.Name = "rbTempo"
        Me.rbTempo.Size = New System.Drawing.Size(104, 20)
        Me.rbTempo.TabIndex = 14
        Me.rbTempo.TabStop = True
        Me.rbTempo.Text = "Scarica ad Orari"
        Me.rbTempo.UseVisualStyleBackColor = True
        '
        'txtWCMDBUFF
        '
        Me.txtWCMDBUFF.Location = New System.Drawing.Point(150, 40)
        Me.txtWCMDBUFF.Name = "txtWCMDBUFF"
        Me.txtWCMDBUFF.Size = New System.Drawing.Size(201, 20)
        Me.txtWCMDBUFF.TabIndex = 13
        '
        'txtWCMDTIME
        '
        Me.txtWCMDTIME.Location = New System.Drawing.Point(150, 16)
        Me.txtWCMDTIME.Name = "txtWCMDTIME"
        Me.txtWCMDTIME.Size = New System.Drawing.Size(200, 20)
        Me.txtWCMDTIME.TabIndex = 12
        '
        'chkAbilForm3
        '
        Me.chkAbilForm3.AutoSize = True
        Me.chkAbilForm3.Location = New System.Drawing.Point(17, 84)
        Me.chkAbilForm3.Name = "chkAbilForm3"
        Me.chkAbilForm3.Size = New System.Drawing.Size(107, 17)
        Me.chkAbilForm3.TabIndex = 11
        Me.chkAbilForm3.Text = "Abilita Formato 3 "
        Me.chkAbilForm3.UseVisualStyleBackColor = True
        '
        'chkAbilForm2
        '
        Me.chkAbilForm2.AutoSize = True
        Me.chkAbilForm2.Location = New System.Drawing.Point(17, 6)
        Me.chkAbilForm2.Name = "chkAbilForm2"
        Me.chkAbilForm2.Size = New System.Drawing.Size(107, 17)
        Me.chkAbilForm2.TabIndex = 6
        Me.chkAbilForm2.Text = "Abilita Formato 2 "
        Me.chkAbilForm2.UseVisualStyleBackColor = True
        '
        'chkAbilForm4
        '
        Me.chkAbilForm4.AutoSize = True
        Me.chkAbilForm4.Location = New System.Drawing.Point(17, 165)
        Me.chkAbilForm4.Name = "chkAbilForm4"
        Me.chkAbilForm4.Size = New System.Drawing.Size(107, 17)
        Me.chkAbilForm4.TabIndex = 16
        Me.chkAbilForm4.Text = "Abilita Formato 4 "
        Me.chkAbilForm4.UseVisualStyleBackColor = True
        '
        'chkAbilForm5
        '
        Me.chkAbilForm5.AutoSize = True
        Me.chkAbilForm5.Location = New System.Drawing.Point(17, 248)
        Me.chkAbilForm5.Name = "chkAbilForm5"
        Me.chkAbilForm5.Size = New System.Drawing.Size(107, 17)
        Me.chkAbilForm5.TabIndex = 21
        Me.chkAbilForm5.Text = "Abilita Formato 5 "
        Me.chkAbilForm5.UseVisualStyleBackColor = True
        '
        'grpForm2
        '
        Me.grpForm2.Controls.Add(Me.cmdCercaA2)
        Me.grpForm2.Controls.Add(Me.cmdCercaT2)
        Me.grpForm2.Controls.Add(Me.lblaccum2)
        Me.grpForm2.Controls.Add(Me.lbltimb2)
        Me.grpForm2.Controls.Add(Me.txtFileA2)
        Me.grpForm2.Controls.Add(Me.txtFileT2)
        Me.grpForm2.Controls.Add(Me.lblformat2)
        Me.grpForm2.Controls.Add(Me.cmbFormato2)
        Me.grpForm2.Enabled = False
        Me.grpForm2.Location = New System.Drawing.Point(11, 8)
        Me.grpForm2.Name = "grpForm2"
        Me.grpForm2.Size = New System.Drawing.Size(601, 73)
        Me.grpForm2.TabIndex = 3
        Me.grpForm2.TabStop = False
        '
        'cmdCercaA2
        '
        Me.cmdCercaA2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdCercaA2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCercaA2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCercaA2.Image = CType(resources.GetObject("cmdCercaA2.Image"), System.Drawing.Image)
        Me.cmdCercaA2.Location = New System.Drawing.Point(356, 44)
        Me.cmdCercaA2.Name = "cmdCercaA2"
        Me.cmdCercaA2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCercaA2.Size = New System.Drawing.Size(27, 21)
        Me.cmdCercaA2.TabIndex = 9
        Me.cmdCercaA2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCercaA2.UseVisualStyleBackColor = False
        '
        'cmdCercaT2
        '
        Me.cmdCercaT2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdCercaT2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCercaT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCercaT2.Image = CType(resources.GetObject("cmdCercaT2.Image"), System.Drawing.Image)
        Me.cmdCercaT2.Location = New System.Drawing.Point(356, 18)
        Me.cmdCercaT2.Name = "cmdCercaT2"
        Me.cmdCercaT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCercaT2.Size = New System.Drawing.Size(27, 21)
        Me.cmdCercaT2.TabIndex = 7
        Me.cmdCercaT2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCercaT2.UseVisualStyleBackColor = False
        '
        'lblaccum2
        '
        Me.lblaccum2.AutoSize = True
        Me.lblaccum2.Location = New System.Drawing.Point(6, 48)
        Me.lblaccum2.Name = "lblaccum2"
        Me.lblaccum2.Size = New System.Drawing.Size(76, 13)
        Me.lblaccum2.TabIndex = 14
        Me.lblaccum2.Text = "File Accumulo:"
        '
        'lbltimb2
        '
        Me.lbltimb2.AutoSize = True
        Me.lbltimb2.Location = New System.Drawing.Point(6, 22)
        Me.lbltimb2.Name = "lbltimb2"
        Me.lbltimb2.Size = New System.Drawing.Size(79, 13)
        Me.lbltimb2.TabIndex = 13
        Me.lbltimb2.Text = "File Timbrature:"
        '
        'txtFileA2
        '
        Me.txtFileA2.Location = New System.Drawing.Point(85, 45)
        Me.txtFileA2.Name = "txtFileA2"
        Me.txtFileA2.Size = New System.Drawing.Size(269, 20)
        Me.txtFileA2.TabIndex = 8
        '
        'txtFileT2
        '
        Me.txtFileT2.Location = New System.Drawing.Point(85, 19)
        Me.txtFileT2.Name = "txtFileT2"
        Me.txtFileT2.Size = New System.Drawing.Size(269, 20)
        Me.txtFileT2.TabIndex = 6
        '
        'lblformat2
        '
        Me.lblformat2.Location = New System.Drawing.Point(402, 37)
        Me.lblformat2.Name = "lblformat2"
        Me.lblformat2.Size = New System.Drawing.Size(58, 13)
        Me.lblformat2.TabIndex = 10
        Me.lblformat2.Text = "Formato:"
        Me.lblformat2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbFormato2
        '
        Me.cmbFormato2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormato2.FormattingEnabled = True
        Me.cmbFormato2.Location = New System.Drawing.Point(464, 34)
        Me.cmbFormato2.Name = "cmbFormato2"
        Me.cmbFormato2.Size = New System.Drawing.Size(117, 21)
        Me.cmbFormato2.TabIndex = 10
        '
        'grpForm3
        '
        Me.grpForm3.BackColor = System.Drawing.SystemColors.Control
        Me.grpForm3.Controls.Add(Me.cmdCercaA3)
        Me.grpForm3.Controls.Add(Me.cmdCercaT3)
        Me.grpForm3.Controls.Add(Me.lblaccum3)
        Me.grpForm3.Controls.Add(Me.lblformat3)
        Me.grpForm3.Controls.Add(Me.lbltimb3)
        Me.grpForm3.Controls.Add(Me.cmbFormato3)
        Me.grpForm3.Controls.Add(Me.txtFileA3)
        Me.grpForm3.Controls.Add(Me.txtFileT3)
        Me.grpForm3.Enabled = False
        Me.grpForm3.Location = New System.Drawing.Point(11, 86)
        Me.grpForm3.Name = "grpForm3"
        Me.grpForm3.Size = New System.Drawing.Size(601, 73)
        Me.grpForm3.TabIndex = 3
        Me.grpForm3.TabStop = False
        Me.grpForm3.Text = "Formato3"
        '
        'cmdCercaA3
        '
        Me.cmdCercaA3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdCercaA3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCercaA3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCercaA3.Image = CType(resources.GetObject("cmdCercaA3.Image"), System.Drawing.Image)
        Me.cmdCercaA3.Location = New System.Drawing.Point(356, 44)
        Me.cmdCercaA3.Name = "cmdCercaA3"
        Me.cmdCercaA3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCercaA3.Size = New System.Drawing.Size(27, 21)
        Me.cmdCercaA3.TabIndex = 14
        Me.cmdCercaA3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCercaA3.UseVisualStyleBackColor = False
        '
        'cmdCercaT3
        '
        Me.cmdCercaT3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdCercaT3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCercaT3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCercaT3.Image = CType(resources.GetObject("cmdCercaT3.Image"), System.Drawing.Image)
        Me.cmdCercaT3.Location = New System.Drawing.Point(356, 18)
        Me.cmdCercaT3.Name = "cmdCercaT3"
        Me.cmdCercaT3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCercaT3.Size = New System.Drawing.Size(27, 21)
        Me.cmdCercaT3.TabIndex = 12
        Me.cmdCercaT3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCercaT3.UseVisualStyleBackColor = False
        '
        'lblaccum3
        '
        Me.lblaccum3.AutoSize = True
        Me.lblaccum3.Location = New System.Drawing.Point(6, 48)
        Me.lblaccum3.Name = "lblaccum3"
        Me.lblaccum3.Size = New System.Drawing.Size(76, 13)
        Me.lblaccum3.TabIndex = 18
        Me.lblaccum3.Text = "File Accumulo:"
        '
        'lblformat3
        '
        Me.lblformat3.Location = New System.Drawing.Point(402, 37)
        Me.lblformat3.Name = "lblformat3"
        Me.lblformat3.Size = New System.Drawing.Size(58, 13)
        Me.lblformat3.TabIndex = 12
        Me.lblformat3.Text = "Formato:"
        Me.lblformat3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbltimb3
        '
        Me.lbltimb3.AutoSize = True
        Me.lbltimb3.Location = New System.Drawing.Point(6, 22)
        Me.lbltimb3.Name = "lbltimb3"
        Me.lbltimb3.Size = New System.Drawing.Size(79, 13)
        Me.lbltimb3.TabIndex = 17
        Me.lbltimb3.Text = "File Timbrature:"
        '
        'cmbFormato3
        '
        Me.cmbFormato3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormato3.FormattingEnabled = True
        Me.cmbFormato3.Location = New System.Drawing.Point(464, 34)
        Me.cmbFormato3.Name = "cmbFormato3"
        Me.cmbFormato3.Size = New System.Drawing.Size(117, 21)
        Me.cmbFormato3.TabIndex = 15
        '
        'txtFileA3
        '
        Me.txtFileA3.Location = New System.Drawing.Point(85, 45)
        Me.txtFileA3.Name = "txtFileA3"
        Me.txtFileA3.Size = New System.Drawing.Size(269, 20)
        Me.txtFileA3.TabIndex = 13
        '
        'txtFileT3
        '
        Me.txtFileT3.Location = New System.Drawing.Point(85, 19)
        Me.txtFileT3.Name = "txtFileT3"
        Me.txtFileT3.Size = New System.Drawing.Size(269, 20)
        Me.txtFileT3.TabIndex = 11
        '
        'grpForm4
        '
        Me.grpForm4.Controls.Add(Me.cmdCercaA4)
        Me.grpForm4.Controls.Add(Me.cmdCercaT4)
        Me.grpForm4.Controls.Add(Me.lblaccum4)
        Me.grpForm4.Controls.Add(Me.lblformat4)
        Me.grpForm4.Controls.Add(Me.lbltimb4)
        Me.grpForm4.Controls.Add(Me.cmbFormato4)
        Me.grpForm4.Controls.Add(Me.txtFileA4)
        Me.grpForm4.Controls.Add(Me.txtFileT4)
        Me.grpForm4.Enabled = False
        Me.grpForm4.Location = New System.Drawing.Point(11, 167)
        Me.grpForm4.Name = "grpForm4"
        Me.grpForm4.Size = New System.Drawing.Size(601, 73)
        Me.grpForm4.TabIndex = 3
        Me.grpForm4.TabStop = False
        Me.grpForm4.Text = "Formato4"
        '
        'cmdCercaA4
        '
        Me.cmdCercaA4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdCercaA4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCercaA4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCercaA4.Image = CType(resources.GetObject("cmdCercaA4.Image"), System.Drawing.Image)
        Me.cmdCercaA4.Location = New System.Drawing.Point(356, 44)
        Me.cmdCercaA4.Name = "cmdCercaA4"
        Me.cmdCercaA4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCercaA4.Size = New System.Drawing.Size(27, 21)
        Me.cmdCercaA4.TabIndex = 19
        Me.cmdCercaA4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCercaA4.UseVisualStyleBackColor = False
        '
        'cmdCercaT4
        '
        Me.cmdCercaT4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdCercaT4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCercaT4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCercaT4.Image = CType(resources.GetObject("cmdCercaT4.Image"), System.Drawing.Image)
        Me.cmdCercaT4.Location = New System.Drawing.Point(356, 18)
        Me.cmdCercaT4.Name = "cmdCercaT4"
        Me.cmdCercaT4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCercaT4.Size = New System.Drawing.Size(27, 21)
        Me.cmdCercaT4.TabIndex = 17
        Me.cmdCercaT4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCercaT4.UseVisualStyleBackColor = False
        '
        'lblaccum4
        '
        Me.lblaccum4.AutoSize = True
        Me.lblaccum4.Location = New System.Drawing.Point(6, 48)
        Me.lblaccum4.Name = "lblaccum4"
        Me.lblaccum4.Size = New System.Drawing.Size(76, 13)
        Me.lblaccum4.TabIndex = 22
        Me.lblaccum4.Text = "File Accumulo:"
        '
        'lblformat4
        '
        Me.lblformat4.Location = New System.Drawing.Point(402, 37)
        Me.lblformat4.Name = "lblformat4"
        Me.lblformat4.Size = New System.Drawing.Size(58, 13)
        Me.lblformat4.TabIndex = 14
        Me.lblformat4.Text = "Formato:"
        Me.lblformat4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbltimb4
        '
        Me.lbltimb4.AutoSize = True
        Me.lbltimb4.Location = New System.Drawing.Point(6, 22)
        Me.lbltimb4.Name = "lbltimb4"
        Me.lbltimb4.Size = New System.Drawing.Size(79, 13)
        Me.lbltimb4.TabIndex = 21
        Me.lbltimb4.Text = "File Timbrature:"
        '
        'cmbFormato4
        '
        Me.cmbFormato4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormato4.FormattingEnabled = True
        Me.cmbFormato4.Location = New System.Drawing.Point(464, 34)
        Me.cmbFormato4.Name = "cmbFormato4"
        Me.cmbFormato4.Size = New System.Drawing.Size(117, 21)
        Me.cmbFormato4.TabIndex = 20
        '
        'txtFileA4
        '
        Me.txtFileA4.Location = New System.Drawing.Point(85, 45)
        Me.txtFileA4.Name = "txtFileA4"
        Me.txtFileA4.Size = New System.Drawing.Size(269, 20)
        Me.txtFileA4.TabIndex = 18
        '
        'txtFileT4
        '
        Me.txtFileT4.Location = New System.Drawing.Point(85, 19)
        Me.txtFileT4.Name = "txtFileT4"
        Me.txtFileT4.Size = New System.Drawing.Size(269, 20)
        Me.txtFileT4.TabIndex = 16
        '
        'grpForm5
        '
        Me.grpForm5.Controls.Add(Me.cmdCercaA5)
        Me.grpForm5.Controls.Add(Me.cmdCercaT5)
        Me.grpForm5.Controls.Add(Me.lblaccum5)
        Me.grpForm5.Controls.Add(Me.lblformat5)
        Me.grpForm5.Controls.Add(Me.lbltimb5)
        Me.grpForm5.Controls.Add(Me.cmbFormato5)
        Me.grpForm5.Controls.Add(Me.txtFileA5)
        Me.grpForm5.Controls.Add(Me.txtFileT5)
        Me.grpForm5.Enabled = False
        Me.grpForm5.Location = New System.Drawing.Point(11, 250)
        Me.grpForm5.Name = "grpForm5"
        Me.grpForm5.Size = New System.Drawing.Size(601, 73)
        Me.grpForm5.TabIndex = 3
        Me.grpForm5.TabStop = False
        Me.grpForm5.Text = "Formato5"
        '
        'cmdCercaA5
        '
        Me.cmdCercaA5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdCercaA5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCercaA5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCercaA5.Image = CType(resources.GetObject("cmdCercaA5.Image"), System.Drawing.Image)
        Me.cmdCercaA5.Location = New System.Drawing.Point(356, 44)
        Me.cmdCercaA5.Name = "cmdCercaA5"
        Me.cmdCercaA5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCercaA5.Size = New System.Drawing.Size(27, 21)
        Me.cmdCercaA5.TabIndex = 25
        Me.cmdCercaA5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCercaA5.UseVisualStyleBackColor = False
        '
        'cmdCercaT5
        '
        Me.cmdCercaT5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdCercaT5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCercaT5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCercaT5.Image = CType(resources.GetObject("cmdCercaT5.Image"), System.Drawing.Image)
        Me.cmdCercaT5.Location = New System.Drawing.Point(356, 18)
        Me.cmdCercaT5.Name = "cmdCercaT5"
        Me.cmdCercaT5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCercaT5.Size = New System.Drawing.Size(27, 21)
        Me.cmdCercaT5.TabIndex = 23
        Me.cmdCercaT5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCercaT5.UseVisualStyleBackColor = False
        '
        'lblaccum5
        '
        Me.lblaccum5.AutoSize = True
        Me.lblaccum5.Location = New System.Drawing.Point(6, 48)
        Me.lblaccum5.Name = "lblaccum5"
        Me.lblaccum5.Size = New System.Drawing.Size(76, 13)
        Me.lblaccum5.TabIndex = 26
        Me.lblaccum5.Text = "File Accumulo:"
        '
        'lblformat5
        '
        Me.lblformat5.Location = New System.Drawing.Point(402, 35)
        Me.lblformat5.Name = "lblformat5"
        Me.lblformat5.Size = New System.Drawing.Size(58, 13)
        Me.lblformat5.TabIndex = 16
        Me.lblformat5.Text = "Formato:"
        Me.lblformat5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbltimb5
        '
        Me.lbltimb5.AutoSize = True
        Me.lbltimb5.Location = New System.Drawing.Point(6, 22)
        Me.lbltimb5.Name = "lbltimb5"
        Me.lbltimb5.Size = New System.Drawing.Size(79, 13)
        Me.lbltimb5.TabIndex = 25
        Me.lbltimb5.Text = "File Timbrature:"
        '
        'cmbFormato5
        '
        Me.cmbFormato5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormato5.FormattingEnabled = True
        Me.cmbFormato5.Location = New System.Drawing.Point(464, 32)
        Me.cmbFormato5.Name = "cmbFormato5"
        Me.cmbFormato5.Size = New System.Drawing.Size(117, 21)
        Me.cmbFormato5.TabIndex = 26
        '
        'txtFileA5
        '
        Me.txtFileA5.Location = New System.Drawing.Point(85, 45)
        Me.txtFileA5.Name = "txtFileA5"
        Me.txtFileA5.Size = New System.Drawing.Size(269, 20)
        Me.txtFileA5.TabIndex = 24
        '
        'txtFileT5
        '
        Me.txtFileT5.Location = New System.Drawing.Point(85, 19)
        Me.txtFileT5.Name = "txtFileT5"
        Me.txtFileT5.Size = New System.Drawing.Size(269, 20)
        Me.txtFileT5.TabIndex = 22
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Transparent
        Me.TabPage3.Controls.Add(Me.Panel6)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(623, 503)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Parametri Z-Portal"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.Control
        Me.Panel6.Controls.Add(Me.chkZPAbilGAW)
        Me.Panel6.Controls.Add(Me.chkZPScriviDB)
        Me.Panel6.Controls.Add(Me.chkDisZportal)
        Me.Panel6.Controls.Add(Me.lblZPinfoFormato)
        Me.Panel6.Controls.Add(Me.chkAbilZPORTAL)
        Me.Panel6.Controls.Add(Me.chkProxy)
        Me.Panel6.Controls.Add(Me.grpproxy)
        Me.Panel6.Controls.Add(Me.grpZportal)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(3, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(617, 497)
        Me.Panel6.TabIndex = 0
        '
        'chkZPAbilGAW
        '
        Me.chkZPAbilGAW.Location = New System.Drawing.Point(161, 9)
        Me.chkZPAbilGAW.Name = "chkZPAbilGAW"
        Me.chkZPAbilGAW.Size = New System.Drawing.Size(147, 24)
        Me.chkZPAbilGAW.TabIndex = 2
        Me.chkZPAbilGAW.Text = "Abilita Integrazione GAW"
        Me.chkZPAbilGAW.UseVisualStyleBackColor = True
        '
        'chkZPScriviDB
        '
        Me.chkZPScriviDB.Location = New System.Drawing.Point(308, 9)
        Me.chkZPScriviDB.Name = "chkZPScriviDB"
        Me.chkZPScriviDB.Size = New System.Drawing.Size(147, 24)
        Me.chkZPScriviDB.TabIndex = 3
        Me.chkZPScriviDB.Text = "Abilita Scrittura DB"
        Me.chkZPScriviDB.UseVisualStyleBackColor = True
        '
        'chkDisZportal
        '
        Me.chkDisZportal.Location = New System.Drawing.Point(455, 9)
        Me.chkDisZportal.Name = "chkDisZportal"
        Me.chkDisZportal.Size = New System.Drawing.Size(147, 24)
        Me.chkDisZportal.TabIndex = 46
        Me.chkDisZportal.Text = "Disabilita Z-Portal "
        Me.chkDisZportal.UseVisualStyleBackColor = True
        '
        'lblZPinfoFormato
        '
        Me.lblZPinfoFormato.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZPinfoFormato.Location = New System.Drawing.Point(10, 438)
        Me.lblZPinfoFormato.Name = "lblZPinfoFormato"
        Me.lblZPinfoFormato.Size = New System.Drawing.Size(598, 14)
        Me.lblZPinfoFormato.TabIndex = 10
        Me.lblZPinfoFormato.Text = "(*) Inserendo un formato non riconosciuto dal portale le timbrature potrebbero no" & _
            "n essere caricate"
        '
        'chkAbilZPORTAL
        '
        Me.chkAbilZPORTAL.Location = New System.Drawing.Point(14, 9)
        Me.chkAbilZPORTAL.Name = "chkAbilZPORTAL"
        Me.chkAbilZPORTAL.Size = New System.Drawing.Size(147, 23)
        Me.chkAbilZPORTAL.TabIndex = 1
        Me.chkAbilZPORTAL.Text = "Abilita Z-Portal"
        Me.chkAbilZPORTAL.UseVisualStyleBackColor = True
        '
        'chkProxy
        '
        Me.chkProxy.AutoSize = True
        Me.chkProxy.Location = New System.Drawing.Point(18, 358)
        Me.chkProxy.Name = "chkProxy"
        Me.chkProxy.Size = New System.Drawing.Size(114, 17)
        Me.chkProxy.TabIndex = 9
        Me.chkProxy.Text = "Abilita server proxy"
        Me.chkProxy.UseVisualStyleBackColor = True
        '
        'grpproxy
        '
        Me.grpproxy.Controls.Add(Me.Label41)
        Me.grpproxy.Controls.Add(Me.txtprxpwd)
        Me.grpproxy.Controls.Add(Me.Label43)
        Me.grpproxy.Controls.Add(Me.txtprxutente)
        Me.grpproxy.Controls.Add(Me.Label44)
        Me.grpproxy.Controls.Add(Me.txtprxporta)
        Me.grpproxy.Controls.Add(Me.Label45)
        Me.grpproxy.Controls.Add(Me.txtprxserver)
        Me.grpproxy.Location = New System.Drawing.Point(8, 359)
        Me.grpproxy.Name = "grpproxy"
        Me.grpproxy.Size = New System.Drawing.Size(600, 73)
        Me.grpproxy.TabIndex = 3
        Me.grpproxy.TabStop = False
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(287, 49)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(91, 13)
        Me.Label41.TabIndex = 40
        Me.Label41.Text = "Password:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtprxpwd
        '
        Me.txtprxpwd.Location = New System.Drawing.Point(382, 45)
        Me.txtprxpwd.Name = "txtprxpwd"
        Me.txtprxpwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtprxpwd.Size = New System.Drawing.Size(196, 20)
        Me.txtprxpwd.TabIndex = 39
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(7, 49)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(75, 13)
        Me.Label43.TabIndex = 38
        Me.Label43.Text = "Utente:"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtprxutente
        '
        Me.txtprxutente.Location = New System.Drawing.Point(85, 45)
        Me.txtprxutente.Name = "txtprxutente"
        Me.txtprxutente.Size = New System.Drawing.Size(196, 20)
        Me.txtprxutente.TabIndex = 37
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(287, 23)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(91, 13)
        Me.Label44.TabIndex = 36
        Me.Label44.Text = "Porta:"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtprxporta
        '
        Me.txtprxporta.Location = New System.Drawing.Point(382, 19)
        Me.txtprxporta.Name = "txtprxporta"
        Me.txtprxporta.Size = New System.Drawing.Size(196, 20)
        Me.txtprxporta.TabIndex = 35
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(7, 23)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(75, 13)
        Me.Label45.TabIndex = 34
        Me.Label45.Text = "Server:"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtprxserver
        '
        Me.txtprxserver.Location = New System.Drawing.Point(85, 19)
        Me.txtprxserver.Name = "txtprxserver"
        Me.txtprxserver.Size = New System.Drawing.Size(196, 20)
        Me.txtprxserver.TabIndex = 33
        '
        'grpZportal
        '
        Me.grpZportal.Controls.Add(Me.rbZPAltroDB)
        Me.grpZportal.Controls.Add(Me.lblGAWURL)
        Me.grpZportal.Controls.Add(Me.txtGawURL)
        Me.grpZportal.Controls.Add(Me.chkNOURLGAW)
        Me.grpZportal.Controls.Add(Me.rbZPPTM)
        Me.grpZportal.Controls.Add(Me.rbZPGPRES)
        Me.grpZportal.Controls.Add(Me.chkZpDbWindowsAuth)
        Me.grpZportal.Controls.Add(Me.cmbListdb)
        Me.grpZportal.Controls.Add(Me.lblZPDB)
        Me.grpZportal.Controls.Add(Me.lblZPInstance)
        Me.grpZportal.Controls.Add(Me.cmbInstance)
        Me.grpZportal.Controls.Add(Me.lblZPDBPWD)
        Me.grpZportal.Controls.Add(Me.lblZPFormato)
        Me.grpZportal.Controls.Add(Me.lblZPDBUser)
        Me.grpZportal.Controls.Add(Me.cmbZPFormato)
        Me.grpZportal.Controls.Add(Me.ChkDatiPortal)
        Me.grpZportal.Controls.Add(Me.txtZPpwdDB)
        Me.grpZportal.Controls.Add(Me.Label46)
        Me.grpZportal.Controls.Add(Me.lblZPTempo)
        Me.grpZportal.Controls.Add(Me.txtZPuserDB)
        Me.grpZportal.Controls.Add(Me.txtzpTimeout)
        Me.grpZportal.Controls.Add(Me.lblZPURL)
        Me.grpZportal.Controls.Add(Me.txtZPURL)
        Me.grpZportal.Controls.Add(Me.lblZpFileName)
        Me.grpZportal.Controls.Add(Me.txtZPFilename)
        Me.grpZportal.Controls.Add(Me.lblImp)
        Me.grpZportal.Controls.Add(Me.txtZPImpianto)
        Me.grpZportal.Controls.Add(Me.lblTrc)
        Me.grpZportal.Controls.Add(Me.txtZPTracciato)
        Me.grpZportal.Controls.Add(Me.lblAppl)
        Me.grpZportal.Controls.Add(Me.txtZPAppl)
        Me.grpZportal.Controls.Add(Me.lblZPAmb)
        Me.grpZportal.Controls.Add(Me.txtZPAmbiente)
        Me.grpZportal.Controls.Add(Me.lblZPComp)
        Me.grpZportal.Controls.Add(Me.txtZPCompany)
        Me.grpZportal.Controls.Add(Me.lblZPPwd)
        Me.grpZportal.Controls.Add(Me.txtZPPassword)
        Me.grpZportal.Controls.Add(Me.btnZP)
        Me.grpZportal.Controls.Add(Me.lblZPUte)
        Me.grpZportal.Controls.Add(Me.Label33)
        Me.grpZportal.Controls.Add(Me.txtZPUtente)
        Me.grpZportal.Controls.Add(Me.txtZPPercorso)
        Me.grpZportal.Controls.Add(Me.grpDatiPortal)
        Me.grpZportal.Enabled = False
        Me.grpZportal.Location = New System.Drawing.Point(8, 34)
        Me.grpZportal.Name = "grpZportal"
        Me.grpZportal.Size = New System.Drawing.Size(601, 320)
        Me.grpZportal.TabIndex = 2
        Me.grpZportal.TabStop = False
        '
        'rbZPAltroDB
        '
        Me.rbZPAltroDB.Location = New System.Drawing.Point(277, 110)
        Me.rbZPAltroDB.Name = "rbZPAltroDB"
        Me.rbZPAltroDB.Size = New System.Drawing.Size(90, 17)
        Me.rbZPAltroDB.TabIndex = 50
        Me.rbZPAltroDB.Text = "ALTRO"
        Me.rbZPAltroDB.UseVisualStyleBackColor = True
        '
        'lblGAWURL
        '
        Me.lblGAWURL.Location = New System.Drawing.Point(285, 202)
        Me.lblGAWURL.Name = "lblGAWURL"
        Me.lblGAWURL.Size = New System.Drawing.Size(71, 20)
        Me.lblGAWURL.TabIndex = 49
        Me.lblGAWURL.Text = "GAW URL:"
        Me.lblGAWURL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    End Sub

End Class
