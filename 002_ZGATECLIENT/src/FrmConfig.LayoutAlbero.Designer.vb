Partial Class FrmConfig
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmConfig))
        '
        'chkEnEsclF1
        '
        Me.chkEnEsclF1.TabIndex = 1
        Me.chkEnEsclF1.Text = "Abilita Esclusioni su Formato 1"
        Me.chkEnEsclF1.UseVisualStyleBackColor = True
        '
        'grpEsclF1
        '
        Me.grpEsclF1.Controls.Add(Me.cmbEsclFieldF1)
        Me.grpEsclF1.Controls.Add(Me.lblEsclF1)
        Me.grpEsclF1.Controls.Add(Me.txtEsclCondF1)
        Me.grpEsclF1.Controls.Add(Me.cmbEsclOpF1)
        Me.grpEsclF1.Enabled = False
        Me.grpEsclF1.Location = New System.Drawing.Point(6, 19)
        Me.grpEsclF1.Name = "grpEsclF1"
        Me.grpEsclF1.Size = New System.Drawing.Size(601, 64)
        Me.grpEsclF1.TabIndex = 2
        Me.grpEsclF1.TabStop = False
        '
        'cmbEsclFieldF1
        '
        Me.cmbEsclFieldF1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEsclFieldF1.FormattingEnabled = True
        Me.cmbEsclFieldF1.Location = New System.Drawing.Point(141, 27)
        Me.cmbEsclFieldF1.Name = "cmbEsclFieldF1"
        Me.cmbEsclFieldF1.Size = New System.Drawing.Size(172, 21)
        Me.cmbEsclFieldF1.TabIndex = 15
        '
        'lblEsclF1
        '
        Me.lblEsclF1.AutoSize = True
        Me.lblEsclF1.Location = New System.Drawing.Point(9, 31)
        Me.lblEsclF1.Name = "lblEsclF1"
        Me.lblEsclF1.Size = New System.Drawing.Size(128, 13)
        Me.lblEsclF1.TabIndex = 13
        Me.lblEsclF1.Text = "Esclusione Timbrature se:"
        '
        'txtEsclCondF1
        '
        Me.txtEsclCondF1.Location = New System.Drawing.Point(400, 28)
        Me.txtEsclCondF1.Name = "txtEsclCondF1"
        Me.txtEsclCondF1.Size = New System.Drawing.Size(87, 20)
        Me.txtEsclCondF1.TabIndex = 8
        '
        'cmbEsclOpF1
        '
        Me.cmbEsclOpF1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEsclOpF1.FormattingEnabled = True
        Me.cmbEsclOpF1.Location = New System.Drawing.Point(329, 27)
        Me.cmbEsclOpF1.Name = "cmbEsclOpF1"
        Me.cmbEsclOpF1.Size = New System.Drawing.Size(55, 21)
        Me.cmbEsclOpF1.TabIndex = 10
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.cmdSalva)
        Me.Panel3.Controls.Add(Me.cmdAnnulla)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 480)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(826, 49)
        Me.Panel3.TabIndex = 3
        '
        'cmdSalva
        '
        Me.cmdSalva.Location = New System.Drawing.Point(355, 13)
        Me.cmdSalva.Name = "cmdSalva"
        Me.cmdSalva.Size = New System.Drawing.Size(75, 23)
        Me.cmdSalva.TabIndex = 8
        Me.cmdSalva.Text = "Salva"
        Me.cmdSalva.UseVisualStyleBackColor = True
        '
        'cmdAnnulla
        '
        Me.cmdAnnulla.Location = New System.Drawing.Point(495, 13)
        Me.cmdAnnulla.Name = "cmdAnnulla"
        Me.cmdAnnulla.Size = New System.Drawing.Size(75, 23)
        Me.cmdAnnulla.TabIndex = 9
        Me.cmdAnnulla.Text = "Annulla"
        Me.cmdAnnulla.UseVisualStyleBackColor = True
        '
        'FileT1
        '
        Me.FileT1.CheckFileExists = False
        Me.FileT1.FileName = "OpenFile1"
        '
        'FileA1
        '
        Me.FileA1.CheckFileExists = False
        Me.FileA1.FileName = "OpenFile1"
        '
        'FileT2
        '
        Me.FileT2.CheckFileExists = False
        Me.FileT2.FileName = "OpenFile1"
        '
        'FileA2
        '
        Me.FileA2.CheckFileExists = False
        Me.FileA2.FileName = "OpenFile1"
        '
        'FileT3
        '
        Me.FileT3.CheckFileExists = False
        Me.FileT3.FileName = "OpenFile1"
        '
        'FileA3
        '
        Me.FileA3.CheckFileExists = False
        Me.FileA3.FileName = "OpenFile1"
        '
        'FileT4
        '
        Me.FileT4.CheckFileExists = False
        Me.FileT4.FileName = "OpenFile1"
        '
        'FileA4
        '
        Me.FileA4.CheckFileExists = False
        Me.FileA4.FileName = "OpenFile1"
        '
        'FileT5
        '
        Me.FileT5.CheckFileExists = False
        Me.FileT5.FileName = "OpenFile1"
        '
        'FileA5
        '
        Me.FileA5.CheckFileExists = False
        Me.FileA5.FileName = "OpenFile1"
        '
        'tvwOrg
        '
        Me.tvwOrg.ContextMenuStrip = Me.mnuGruppo
        Me.tvwOrg.Dock = System.Windows.Forms.DockStyle.Left
        Me.tvwOrg.HideSelection = False
        Me.tvwOrg.ImageIndex = 0
        Me.tvwOrg.ImageList = Me.ImageList2
        Me.tvwOrg.Location = New System.Drawing.Point(0, 0)
        Me.tvwOrg.Name = "tvwOrg"
        Me.tvwOrg.SelectedImageIndex = 0
        Me.tvwOrg.Size = New System.Drawing.Size(198, 480)
        Me.tvwOrg.TabIndex = 0
        '
        'mnuGruppo
        '
        Me.mnuGruppo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuovoGruppoToolStripMenuItem, Me.RinominaToolStripMenuItem, Me.EliminaGruppoToolStripMenuItem})
        Me.mnuGruppo.Name = "mnuGruppo"
        Me.mnuGruppo.Size = New System.Drawing.Size(169, 70)
        '
        'NuovoGruppoToolStripMenuItem
        '
        Me.NuovoGruppoToolStripMenuItem.Name = "NuovoGruppoToolStripMenuItem"
        Me.NuovoGruppoToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.NuovoGruppoToolStripMenuItem.Text = "Nuovo Gruppo"
        '
        'RinominaToolStripMenuItem
        '
        Me.RinominaToolStripMenuItem.Name = "RinominaToolStripMenuItem"
        Me.RinominaToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.RinominaToolStripMenuItem.Text = "Rinomina Gruppo"
        '
        'EliminaGruppoToolStripMenuItem
        '
        Me.EliminaGruppoToolStripMenuItem.Name = "EliminaGruppoToolStripMenuItem"
        Me.EliminaGruppoToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.EliminaGruppoToolStripMenuItem.Text = "Elimina Gruppo"
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "Tutti")
        Me.ImageList2.Images.SetKeyName(1, "Azienda")
        Me.ImageList2.Images.SetKeyName(2, "Reparto")
        Me.ImageList2.Images.SetKeyName(3, "Selezionato")
        Me.ImageList2.Images.SetKeyName(4, "Dipe")
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.AlwaysBlink
        Me.ErrorProvider1.ContainerControl = Me
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 287)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(604, 44)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Intervallo OFF-LINE"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(547, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "(min.)"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(497, 17)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(47, 20)
        Me.TextBox1.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(488, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Intervallo di tempo dall'ultimo messaggio ricevuto dopo il quale il terminale verr" & _
            "à considerato OFF-LINE:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.RadioButton4)
        Me.GroupBox2.Controls.Add(Me.RadioButton5)
        Me.GroupBox2.Controls.Add(Me.RadioButton6)
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 235)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(606, 49)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Cartella Condivisa"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(384, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 30)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Invio Automatico:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Checked = True
        Me.RadioButton4.Location = New System.Drawing.Point(591, 19)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(77, 17)
        Me.RadioButton4.TabIndex = 20
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "Sovrascrivi"
        Me.RadioButton4.UseVisualStyleBackColor = True
        Me.RadioButton4.Visible = False
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(452, 20)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(52, 17)
        Me.RadioButton5.TabIndex = 18
        Me.RadioButton5.Text = "Attivo"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(524, 20)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(75, 17)
        Me.RadioButton6.TabIndex = 19
        Me.RadioButton6.Text = "Non Attivo"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(82, 19)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(269, 20)
        Me.TextBox2.TabIndex = 15
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(351, 18)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(27, 21)
        Me.Button1.TabIndex = 16
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(3, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Percorso:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 334)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(604, 113)
        Me.GroupBox3.TabIndex = 21
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Parametri Impostati a livello di gruppo o globali"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(445, 95)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(0, 13)
        Me.Label6.TabIndex = 24
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(87, 95)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, 13)
        Me.Label7.TabIndex = 23
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(3, 95)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 13)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Cart. Condivisa:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(445, 73)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(0, 13)
        Me.Label9.TabIndex = 21
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(336, 73)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(103, 13)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Intervallo OFF-LINE:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(445, 51)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(0, 13)
        Me.Label11.TabIndex = 19
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(87, 73)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(0, 13)
        Me.Label12.TabIndex = 18
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(86, 51)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(0, 13)
        Me.Label13.TabIndex = 17
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(336, 51)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(103, 13)
        Me.Label14.TabIndex = 11
        Me.Label14.Text = "Formato:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(86, 29)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(0, 13)
        Me.Label15.TabIndex = 16
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(3, 73)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(81, 13)
        Me.Label16.TabIndex = 10
        Me.Label16.Text = "Accumulo:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(3, 51)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(81, 13)
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "Timbrature:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(3, 29)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(81, 13)
        Me.Label18.TabIndex = 15
        Me.Label18.Text = "Percorso:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button2)
        Me.GroupBox4.Controls.Add(Me.Button3)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.TextBox3)
        Me.GroupBox4.Controls.Add(Me.TextBox4)
        Me.GroupBox4.Controls.Add(Me.ComboBox1)
        Me.GroupBox4.Location = New System.Drawing.Point(10, 161)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(604, 71)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Formato File Timbrature"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(351, 44)
        Me.Button2.Name = "Button2"
        Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button2.Size = New System.Drawing.Size(27, 21)
        Me.Button2.TabIndex = 4
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(351, 18)
        Me.Button3.Name = "Button3"
        Me.Button3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button3.Size = New System.Drawing.Size(27, 21)
        Me.Button3.TabIndex = 2
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(391, 34)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(58, 13)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "Formato:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(3, 48)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(77, 13)
        Me.Label20.TabIndex = 7
        Me.Label20.Text = "Accumulo:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(3, 22)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(77, 13)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "Timbrature:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(82, 45)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(269, 20)
        Me.TextBox3.TabIndex = 3
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(82, 19)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(269, 20)
        Me.TextBox4.TabIndex = 1
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(452, 31)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(129, 21)
        Me.ComboBox1.TabIndex = 5
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.RadioButton7)
        Me.GroupBox5.Controls.Add(Me.RadioButton8)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.ComboBox2)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.LinkLabel1)
        Me.GroupBox5.Controls.Add(Me.TextBox5)
        Me.GroupBox5.Controls.Add(Me.Button4)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.TextBox6)
        Me.GroupBox5.Controls.Add(Me.TextBox7)
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.Controls.Add(Me.Label30)
        Me.GroupBox5.Controls.Add(Me.Label31)
        Me.GroupBox5.Controls.Add(Me.Label32)
        Me.GroupBox5.Controls.Add(Me.Label34)
        Me.GroupBox5.Controls.Add(Me.Label35)
        Me.GroupBox5.Controls.Add(Me.TextBox8)
        Me.GroupBox5.Controls.Add(Me.TextBox9)
        Me.GroupBox5.Controls.Add(Me.TextBox10)
        Me.GroupBox5.Controls.Add(Me.TextBox11)
        Me.GroupBox5.Location = New System.Drawing.Point(10, 8)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(604, 150)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Terminale "
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(356, 49)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(104, 13)
        Me.Label22.TabIndex = 24
        Me.Label22.Text = "Tipo:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(520, 47)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(55, 17)
        Me.RadioButton7.TabIndex = 23
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "E-Link"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(463, 47)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(51, 17)
        Me.RadioButton8.TabIndex = 22
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "Gong"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(463, 73)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(134, 13)
        Me.Label23.TabIndex = 21
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(393, 73)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(67, 13)
        Me.Label24.TabIndex = 20
        Me.Label24.Text = "ID:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(3, 22)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(77, 13)
        Me.Label25.TabIndex = 19
        Me.Label25.Text = "Mac Add.:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(82, 119)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(271, 21)
        Me.ComboBox2.TabIndex = 18
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(3, 123)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(77, 13)
        Me.Label26.TabIndex = 17
        Me.Label26.Text = "Gruppo:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(356, 48)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(104, 13)
        Me.Label27.TabIndex = 16
        Me.Label27.Text = "URL Config.:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Location = New System.Drawing.Point(463, 48)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(134, 13)
        Me.LinkLabel1.TabIndex = 15
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(463, 19)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(134, 20)
        Me.TextBox5.TabIndex = 6
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(351, 68)
        Me.Button4.Name = "Button4"
        Me.Button4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button4.Size = New System.Drawing.Size(27, 21)
        Me.Button4.TabIndex = 3
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(3, 73)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(77, 13)
        Me.Label28.TabIndex = 14
        Me.Label28.Text = "Percorso:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(82, 69)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(269, 20)
        Me.TextBox6.TabIndex = 2
        '
        'TextBox7
        '
        Me.TextBox7.Enabled = False
        Me.TextBox7.Location = New System.Drawing.Point(82, 19)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(269, 20)
        Me.TextBox7.TabIndex = 1
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(517, 123)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(33, 13)
        Me.Label29.TabIndex = 10
        Me.Label29.Text = "(sec.)"
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(356, 22)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(104, 13)
        Me.Label30.TabIndex = 9
        Me.Label30.Text = "Indirizzo IP:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(356, 123)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(104, 13)
        Me.Label31.TabIndex = 8
        Me.Label31.Text = "Intervallo KeepAlive:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(3, 99)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(77, 13)
        Me.Label32.TabIndex = 7
        Me.Label32.Text = "Cartella:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(356, 99)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(104, 13)
        Me.Label34.TabIndex = 6
        Me.Label34.Text = "Numero:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(3, 48)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(77, 13)
        Me.Label35.TabIndex = 5
        Me.Label35.Text = "Nome:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(82, 44)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(269, 20)
        Me.TextBox8.TabIndex = 0
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(463, 94)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(49, 20)
        Me.TextBox9.TabIndex = 7
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(82, 94)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(269, 20)
        Me.TextBox10.TabIndex = 5
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(463, 120)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(49, 20)
        Me.TextBox11.TabIndex = 7
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(356, 44)
        Me.Button5.Name = "Button5"
        Me.Button5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button5.Size = New System.Drawing.Size(27, 21)
        Me.Button5.TabIndex = 9
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(356, 18)
        Me.Button6.Name = "Button6"
        Me.Button6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button6.Size = New System.Drawing.Size(27, 21)
        Me.Button6.TabIndex = 7
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(6, 48)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(76, 13)
        Me.Label52.TabIndex = 14
        Me.Label52.Text = "File Accumulo:"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(6, 22)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(79, 13)
        Me.Label53.TabIndex = 13
        Me.Label53.Text = "File Timbrature:"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(85, 45)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(269, 20)
        Me.TextBox12.TabIndex = 8
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(85, 19)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(269, 20)
        Me.TextBox13.TabIndex = 6
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(402, 37)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(58, 13)
        Me.Label54.TabIndex = 10
        Me.Label54.Text = "Formato:"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(464, 34)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(117, 21)
        Me.ComboBox3.TabIndex = 10
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(356, 44)
        Me.Button7.Name = "Button7"
        Me.Button7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button7.Size = New System.Drawing.Size(27, 21)
        Me.Button7.TabIndex = 14
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(356, 18)
        Me.Button8.Name = "Button8"
        Me.Button8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button8.Size = New System.Drawing.Size(27, 21)
        Me.Button8.TabIndex = 12
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(6, 48)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(76, 13)
        Me.Label55.TabIndex = 18
        Me.Label55.Text = "File Accumulo:"
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(402, 37)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(58, 13)
        Me.Label56.TabIndex = 12
        Me.Label56.Text = "Formato:"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(6, 22)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(79, 13)
        Me.Label57.TabIndex = 17
        Me.Label57.Text = "File Timbrature:"
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(464, 34)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(117, 21)
        Me.ComboBox4.TabIndex = 15
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(85, 45)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(269, 20)
        Me.TextBox14.TabIndex = 13
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(85, 19)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(269, 20)
        Me.TextBox15.TabIndex = 11
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.Location = New System.Drawing.Point(356, 44)
        Me.Button9.Name = "Button9"
        Me.Button9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button9.Size = New System.Drawing.Size(27, 21)
        Me.Button9.TabIndex = 19
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.Location = New System.Drawing.Point(356, 18)
        Me.Button10.Name = "Button10"
        Me.Button10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button10.Size = New System.Drawing.Size(27, 21)
        Me.Button10.TabIndex = 17
        Me.Button10.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(6, 48)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(76, 13)
        Me.Label58.TabIndex = 22
        Me.Label58.Text = "File Accumulo:"
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(402, 37)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(58, 13)
        Me.Label61.TabIndex = 14
        Me.Label61.Text = "Formato:"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(6, 22)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(79, 13)
        Me.Label62.TabIndex = 21
        Me.Label62.Text = "File Timbrature:"
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(464, 34)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(117, 21)
        Me.ComboBox5.TabIndex = 20
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(85, 45)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(269, 20)
        Me.TextBox16.TabIndex = 18
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(85, 19)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(269, 20)
        Me.TextBox17.TabIndex = 16
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(356, 44)
        Me.Button11.Name = "Button11"
        Me.Button11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button11.Size = New System.Drawing.Size(27, 21)
        Me.Button11.TabIndex = 25
        Me.Button11.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.Location = New System.Drawing.Point(356, 18)
        Me.Button12.Name = "Button12"
        Me.Button12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button12.Size = New System.Drawing.Size(27, 21)
        Me.Button12.TabIndex = 23
        Me.Button12.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(6, 48)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(76, 13)
        Me.Label63.TabIndex = 26
        Me.Label63.Text = "File Accumulo:"
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(402, 35)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(58, 13)
        Me.Label64.TabIndex = 16
        Me.Label64.Text = "Formato:"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(6, 22)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(79, 13)
        Me.Label65.TabIndex = 25
        Me.Label65.Text = "File Timbrature:"
        '
        'ComboBox6
        '
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Location = New System.Drawing.Point(464, 32)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(117, 21)
        Me.ComboBox6.TabIndex = 26
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(85, 45)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(269, 20)
        Me.TextBox18.TabIndex = 24
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(85, 19)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(269, 20)
        Me.TextBox19.TabIndex = 22
        '
        'chkzpRicAna
        '
        Me.chkzpRicAna.AutoSize = True
        Me.chkzpRicAna.Location = New System.Drawing.Point(13, 48)
        Me.chkzpRicAna.Name = "chkzpRicAna"
        Me.chkzpRicAna.Size = New System.Drawing.Size(271, 17)
        Me.chkzpRicAna.TabIndex = 51
        Me.chkzpRicAna.Text = "Abilita Ricezione Automatica Anagrafiche da Portale"
        Me.chkzpRicAna.UseVisualStyleBackColor = True
        '
        'txtzpRicAnaTIME
        '
        Me.txtzpRicAnaTIME.Location = New System.Drawing.Point(376, 46)
        Me.txtzpRicAnaTIME.Name = "txtzpRicAnaTIME"
        Me.txtzpRicAnaTIME.Size = New System.Drawing.Size(142, 20)
        Me.txtzpRicAnaTIME.TabIndex = 52
        '
        'lblzpRicAnagTime
        '
        Me.lblzpRicAnagTime.Location = New System.Drawing.Point(299, 49)
        Me.lblzpRicAnagTime.Name = "lblzpRicAnagTime"
        Me.lblzpRicAnagTime.Size = New System.Drawing.Size(73, 13)
        Me.lblzpRicAnagTime.TabIndex = 53
        Me.lblzpRicAnagTime.Text = "Alle Ore:"
        Me.lblzpRicAnagTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FrmConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(826, 529)
        Me.Controls.Add(Me.tvwOrg)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmConfig"
        Me.Text = "Configurazione Terminali"
        Me.Panel2.ResumeLayout(False)
        Me.tbcParametri.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.pnlParam.ResumeLayout(False)
        Me.grpOFFLINE.ResumeLayout(False)
        Me.grpOFFLINE.PerformLayout()
        Me.grpSharedFolder.ResumeLayout(False)
        Me.grpSharedFolder.PerformLayout()
        Me.grpParGrp.ResumeLayout(False)
        Me.grpParGrp.PerformLayout()
        Me.grpFormato.ResumeLayout(False)
        Me.grpFormato.PerformLayout()
        Me.grpTerminale.ResumeLayout(False)
        Me.grpTerminale.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.grpDataora.ResumeLayout(False)
        Me.grpDataora.PerformLayout()
        Me.grpGiust.ResumeLayout(False)
        Me.grpGiust.PerformLayout()
        Me.grpAlarm.ResumeLayout(False)
        Me.grpAlarm.PerformLayout()
        Me.grpAna.ResumeLayout(False)
        Me.grpAna.PerformLayout()
        Me.grpAnaPortal.ResumeLayout(False)
        Me.grpAnaPortal.PerformLayout()
        Me.grpOverwrite.ResumeLayout(False)
        Me.grpOverwrite.PerformLayout()
        Me.grpWhiteList.ResumeLayout(False)
        Me.grpWhiteList.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.grpWcmdGong.ResumeLayout(False)
        Me.grpWcmdGong.PerformLayout()
        Me.grpGongGrp.ResumeLayout(False)
        Me.grpForm2.ResumeLayout(False)
        Me.grpForm2.PerformLayout()
        Me.grpForm3.ResumeLayout(False)
        Me.grpForm3.PerformLayout()
        Me.grpForm4.ResumeLayout(False)
        Me.grpForm4.PerformLayout()
        Me.grpForm5.ResumeLayout(False)
        Me.grpForm5.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.grpproxy.ResumeLayout(False)
        Me.grpproxy.PerformLayout()
        Me.grpZportal.ResumeLayout(False)
        Me.grpZportal.PerformLayout()
        Me.grpDatiPortal.ResumeLayout(False)
        Me.grpDatiPortal.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grpEmail.ResumeLayout(False)
        Me.grpEmail.PerformLayout()
        Me.grpConfEmail.ResumeLayout(False)
        Me.grpConfEmail.PerformLayout()
        Me.grpONEmail.ResumeLayout(False)
        Me.grpONEmail.PerformLayout()
        Me.grpOFFEmail.ResumeLayout(False)
        Me.grpOFFEmail.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.pnlRele.ResumeLayout(False)
        Me.grpRele.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.grpEsclF5.ResumeLayout(False)
        Me.grpEsclF5.PerformLayout()
        Me.grpEsclF4.ResumeLayout(False)
        Me.grpEsclF4.PerformLayout()
        Me.grpEsclF2.ResumeLayout(False)
        Me.grpEsclF2.PerformLayout()
        Me.grpEsclF3.ResumeLayout(False)
        Me.grpEsclF3.PerformLayout()
        Me.grpEsclF1.ResumeLayout(False)
        Me.grpEsclF1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.mnuGruppo.ResumeLayout(False)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
