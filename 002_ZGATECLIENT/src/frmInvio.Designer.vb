<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvio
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInvio))
        Me.cmbTerminali = New System.Windows.Forms.ComboBox
        Me.cmdInvia = New System.Windows.Forms.Button
        Me.cmdAnnulla = New System.Windows.Forms.Button
        Me.lblSelTerm = New System.Windows.Forms.Label
        Me.lstItems = New System.Windows.Forms.ListView
        Me.btnNuovo = New System.Windows.Forms.Button
        Me.btnModifica = New System.Windows.Forms.Button
        Me.btnElimina = New System.Windows.Forms.Button
        Me.btnDeleteALL = New System.Windows.Forms.Button
        Me.btnLeggiFile = New System.Windows.Forms.Button
        Me.btnSalvaFile = New System.Windows.Forms.Button
        Me.pnlLista = New System.Windows.Forms.Panel
        Me.btnRicInvPortale = New System.Windows.Forms.Button
        Me.btnLeggiPres = New System.Windows.Forms.Button
        Me.pnlGiusti = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.imgUscitaGius = New System.Windows.Forms.PictureBox
        Me.btnSalva = New System.Windows.Forms.Button
        Me.lblIntestazione = New System.Windows.Forms.Label
        Me.txtDescG = New System.Windows.Forms.TextBox
        Me.txtCodG = New System.Windows.Forms.TextBox
        Me.txtBadge = New System.Windows.Forms.TextBox
        Me.txtNome = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnSalvaAna = New System.Windows.Forms.Button
        Me.imgUscitaAna = New System.Windows.Forms.PictureBox
        Me.btnAnnullaAna = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.pnlAna = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbTerminale = New System.Windows.Forms.ComboBox
        Me.pnlAl = New System.Windows.Forms.Panel
        Me.chkF = New System.Windows.Forms.CheckBox
        Me.chkD = New System.Windows.Forms.CheckBox
        Me.chkS = New System.Windows.Forms.CheckBox
        Me.chkV = New System.Windows.Forms.CheckBox
        Me.chkG = New System.Windows.Forms.CheckBox
        Me.chkMe = New System.Windows.Forms.CheckBox
        Me.chkMa = New System.Windows.Forms.CheckBox
        Me.chkL = New System.Windows.Forms.CheckBox
        Me.txtDurata = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnAnnullaAl = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnSalvaAl = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtOra = New System.Windows.Forms.TextBox
        Me.FileDLG = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDLG = New System.Windows.Forms.SaveFileDialog
        Me.pnlFes = New System.Windows.Forms.Panel
        Me.dtFest = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnCancelFest = New System.Windows.Forms.Button
        Me.imgFest = New System.Windows.Forms.PictureBox
        Me.btnSaveFest = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.pnlLista.SuspendLayout()
        Me.pnlGiusti.SuspendLayout()
        CType(Me.imgUscitaGius, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgUscitaAna, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAna.SuspendLayout()
        Me.pnlAl.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFes.SuspendLayout()
        CType(Me.imgFest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbTerminali
        '
        Me.cmbTerminali.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTerminali.FormattingEnabled = True
        Me.cmbTerminali.Location = New System.Drawing.Point(177, 3)
        Me.cmbTerminali.Name = "cmbTerminali"
        Me.cmbTerminali.Size = New System.Drawing.Size(213, 21)
        Me.cmbTerminali.TabIndex = 0
        '
        'cmdInvia
        '
        Me.cmdInvia.Enabled = False
        Me.cmdInvia.Location = New System.Drawing.Point(93, 266)
        Me.cmdInvia.Name = "cmdInvia"
        Me.cmdInvia.Size = New System.Drawing.Size(110, 23)
        Me.cmdInvia.TabIndex = 2
        Me.cmdInvia.Text = "Invia"
        Me.cmdInvia.UseVisualStyleBackColor = True
        '
        'cmdAnnulla
        '
        Me.cmdAnnulla.Location = New System.Drawing.Point(215, 266)
        Me.cmdAnnulla.Name = "cmdAnnulla"
        Me.cmdAnnulla.Size = New System.Drawing.Size(110, 23)
        Me.cmdAnnulla.TabIndex = 3
        Me.cmdAnnulla.Text = "Annulla"
        Me.cmdAnnulla.UseVisualStyleBackColor = True
        '
        'lblSelTerm
        '
        Me.lblSelTerm.Location = New System.Drawing.Point(15, 9)
        Me.lblSelTerm.Name = "lblSelTerm"
        Me.lblSelTerm.Size = New System.Drawing.Size(156, 15)
        Me.lblSelTerm.TabIndex = 4
        Me.lblSelTerm.Text = "Selezionare il Terminale:"
        Me.lblSelTerm.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lstItems
        '
        Me.lstItems.FullRowSelect = True
        Me.lstItems.HideSelection = False
        Me.lstItems.Location = New System.Drawing.Point(15, 35)
        Me.lstItems.MultiSelect = False
        Me.lstItems.Name = "lstItems"
        Me.lstItems.Size = New System.Drawing.Size(375, 219)
        Me.lstItems.TabIndex = 7
        Me.lstItems.UseCompatibleStateImageBehavior = False
        Me.lstItems.View = System.Windows.Forms.View.Details
        '
        'btnNuovo
        '
        Me.btnNuovo.Location = New System.Drawing.Point(398, 35)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(110, 23)
        Me.btnNuovo.TabIndex = 8
        Me.btnNuovo.Text = "Nuovo"
        Me.btnNuovo.UseVisualStyleBackColor = True
        '
        'btnModifica
        '
        Me.btnModifica.Location = New System.Drawing.Point(398, 69)
        Me.btnModifica.Name = "btnModifica"
        Me.btnModifica.Size = New System.Drawing.Size(110, 23)
        Me.btnModifica.TabIndex = 9
        Me.btnModifica.Text = "Modifica"
        Me.btnModifica.UseVisualStyleBackColor = True
        '
        'btnElimina
        '
        Me.btnElimina.Location = New System.Drawing.Point(398, 103)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(110, 23)
        Me.btnElimina.TabIndex = 10
        Me.btnElimina.Text = "Elimina"
        Me.btnElimina.UseVisualStyleBackColor = True
        '
        'btnDeleteALL
        '
        Me.btnDeleteALL.Location = New System.Drawing.Point(398, 137)
        Me.btnDeleteALL.Name = "btnDeleteALL"
        Me.btnDeleteALL.Size = New System.Drawing.Size(110, 23)
        Me.btnDeleteALL.TabIndex = 11
        Me.btnDeleteALL.Text = "Elimina Tutti"
        Me.btnDeleteALL.UseVisualStyleBackColor = True
        '
        'btnLeggiFile
        '
        Me.btnLeggiFile.Location = New System.Drawing.Point(398, 171)
        Me.btnLeggiFile.Name = "btnLeggiFile"
        Me.btnLeggiFile.Size = New System.Drawing.Size(110, 23)
        Me.btnLeggiFile.TabIndex = 12
        Me.btnLeggiFile.Text = "Leggi File"
        Me.btnLeggiFile.UseVisualStyleBackColor = True
        '
        'btnSalvaFile
        '
        Me.btnSalvaFile.Enabled = False
        Me.btnSalvaFile.Location = New System.Drawing.Point(398, 205)
        Me.btnSalvaFile.Name = "btnSalvaFile"
        Me.btnSalvaFile.Size = New System.Drawing.Size(110, 23)
        Me.btnSalvaFile.TabIndex = 13
        Me.btnSalvaFile.Text = "Salva File"
        Me.btnSalvaFile.UseVisualStyleBackColor = True
        '
        'pnlLista
        '
        Me.pnlLista.Controls.Add(Me.btnRicInvPortale)
        Me.pnlLista.Controls.Add(Me.btnLeggiPres)
        Me.pnlLista.Controls.Add(Me.lblSelTerm)
        Me.pnlLista.Controls.Add(Me.btnSalvaFile)
        Me.pnlLista.Controls.Add(Me.cmbTerminali)
        Me.pnlLista.Controls.Add(Me.btnLeggiFile)
        Me.pnlLista.Controls.Add(Me.cmdInvia)
        Me.pnlLista.Controls.Add(Me.btnDeleteALL)
        Me.pnlLista.Controls.Add(Me.cmdAnnulla)
        Me.pnlLista.Controls.Add(Me.btnElimina)
        Me.pnlLista.Controls.Add(Me.btnModifica)
        Me.pnlLista.Controls.Add(Me.btnNuovo)
        Me.pnlLista.Controls.Add(Me.lstItems)
        Me.pnlLista.Location = New System.Drawing.Point(1, 3)
        Me.pnlLista.Name = "pnlLista"
        Me.pnlLista.Size = New System.Drawing.Size(519, 302)
        Me.pnlLista.TabIndex = 14
        '
        'btnRicInvPortale
        '
        Me.btnRicInvPortale.Location = New System.Drawing.Point(398, 268)
        Me.btnRicInvPortale.Name = "btnRicInvPortale"
        Me.btnRicInvPortale.Size = New System.Drawing.Size(110, 23)
        Me.btnRicInvPortale.TabIndex = 16
        Me.btnRicInvPortale.Text = "Invia da Portale"
        Me.btnRicInvPortale.UseVisualStyleBackColor = True
        '
        'btnLeggiPres
        '
        Me.btnLeggiPres.Location = New System.Drawing.Point(398, 239)
        Me.btnLeggiPres.Name = "btnLeggiPres"
        Me.btnLeggiPres.Size = New System.Drawing.Size(110, 23)
        Me.btnLeggiPres.TabIndex = 14
        Me.btnLeggiPres.Text = "Leggi da Presenze"
        Me.btnLeggiPres.UseVisualStyleBackColor = True
        '
        'pnlGiusti
        '
        Me.pnlGiusti.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlGiusti.Controls.Add(Me.Label3)
        Me.pnlGiusti.Controls.Add(Me.Label2)
        Me.pnlGiusti.Controls.Add(Me.btnAnnulla)
        Me.pnlGiusti.Controls.Add(Me.imgUscitaGius)
        Me.pnlGiusti.Controls.Add(Me.btnSalva)
        Me.pnlGiusti.Controls.Add(Me.lblIntestazione)
        Me.pnlGiusti.Controls.Add(Me.txtDescG)
        Me.pnlGiusti.Controls.Add(Me.txtCodG)
        Me.pnlGiusti.Location = New System.Drawing.Point(526, 89)
        Me.pnlGiusti.Name = "pnlGiusti"
        Me.pnlGiusti.Size = New System.Drawing.Size(373, 97)
        Me.pnlGiusti.TabIndex = 15
        Me.pnlGiusti.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(111, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Descrizione:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Codice:"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Location = New System.Drawing.Point(213, 57)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(75, 23)
        Me.btnAnnulla.TabIndex = 3
        Me.btnAnnulla.Text = "Annulla"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'imgUscitaGius
        '
        Me.imgUscitaGius.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgUscitaGius.Image = CType(resources.GetObject("imgUscitaGius.Image"), System.Drawing.Image)
        Me.imgUscitaGius.Location = New System.Drawing.Point(359, 3)
        Me.imgUscitaGius.Name = "imgUscitaGius"
        Me.imgUscitaGius.Size = New System.Drawing.Size(10, 10)
        Me.imgUscitaGius.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgUscitaGius.TabIndex = 22
        Me.imgUscitaGius.TabStop = False
        '
        'btnSalva
        '
        Me.btnSalva.Location = New System.Drawing.Point(88, 57)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(75, 23)
        Me.btnSalva.TabIndex = 2
        Me.btnSalva.Text = "Salva"
        Me.btnSalva.UseVisualStyleBackColor = True
        '
        'lblIntestazione
        '
        Me.lblIntestazione.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblIntestazione.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIntestazione.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblIntestazione.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblIntestazione.Location = New System.Drawing.Point(0, 0)
        Me.lblIntestazione.Name = "lblIntestazione"
        Me.lblIntestazione.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIntestazione.Size = New System.Drawing.Size(369, 14)
        Me.lblIntestazione.TabIndex = 21
        Me.lblIntestazione.Text = "Causale da Terminale"
        Me.lblIntestazione.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtDescG
        '
        Me.txtDescG.Location = New System.Drawing.Point(182, 21)
        Me.txtDescG.Name = "txtDescG"
        Me.txtDescG.Size = New System.Drawing.Size(177, 20)
        Me.txtDescG.TabIndex = 1
        '
        'txtCodG
        '
        Me.txtCodG.Location = New System.Drawing.Point(59, 21)
        Me.txtCodG.MaxLength = 2
        Me.txtCodG.Name = "txtCodG"
        Me.txtCodG.Size = New System.Drawing.Size(46, 20)
        Me.txtCodG.TabIndex = 0
        '
        'txtBadge
        '
        Me.txtBadge.Location = New System.Drawing.Point(99, 24)
        Me.txtBadge.Name = "txtBadge"
        Me.txtBadge.Size = New System.Drawing.Size(105, 20)
        Me.txtBadge.TabIndex = 0
        '
        'txtNome
        '
        Me.txtNome.Location = New System.Drawing.Point(99, 55)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(289, 20)
        Me.txtNome.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(396, 14)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Anagrafica dipendente"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnSalvaAna
        '
        Me.btnSalvaAna.Location = New System.Drawing.Point(98, 84)
        Me.btnSalvaAna.Name = "btnSalvaAna"
        Me.btnSalvaAna.Size = New System.Drawing.Size(75, 23)
        Me.btnSalvaAna.TabIndex = 3
        Me.btnSalvaAna.Text = "Salva"
        Me.btnSalvaAna.UseVisualStyleBackColor = True
        '
        'imgUscitaAna
        '
        Me.imgUscitaAna.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgUscitaAna.Image = CType(resources.GetObject("imgUscitaAna.Image"), System.Drawing.Image)
        Me.imgUscitaAna.Location = New System.Drawing.Point(383, 3)
        Me.imgUscitaAna.Name = "imgUscitaAna"
        Me.imgUscitaAna.Size = New System.Drawing.Size(10, 10)
        Me.imgUscitaAna.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgUscitaAna.TabIndex = 22
        Me.imgUscitaAna.TabStop = False
        '
        'btnAnnullaAna
        '
        Me.btnAnnullaAna.Location = New System.Drawing.Point(249, 84)
        Me.btnAnnullaAna.Name = "btnAnnullaAna"
        Me.btnAnnullaAna.Size = New System.Drawing.Size(75, 23)
        Me.btnAnnullaAna.TabIndex = 4
        Me.btnAnnullaAna.Text = "Annulla"
        Me.btnAnnullaAna.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 20)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "Badge:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(3, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 20)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Nominativo:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlAna
        '
        Me.pnlAna.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlAna.Controls.Add(Me.Label7)
        Me.pnlAna.Controls.Add(Me.cmbTerminale)
        Me.pnlAna.Controls.Add(Me.Label4)
        Me.pnlAna.Controls.Add(Me.Label5)
        Me.pnlAna.Controls.Add(Me.btnAnnullaAna)
        Me.pnlAna.Controls.Add(Me.imgUscitaAna)
        Me.pnlAna.Controls.Add(Me.btnSalvaAna)
        Me.pnlAna.Controls.Add(Me.Label6)
        Me.pnlAna.Controls.Add(Me.txtNome)
        Me.pnlAna.Controls.Add(Me.txtBadge)
        Me.pnlAna.Location = New System.Drawing.Point(908, 77)
        Me.pnlAna.Name = "pnlAna"
        Me.pnlAna.Size = New System.Drawing.Size(400, 120)
        Me.pnlAna.TabIndex = 16
        Me.pnlAna.Visible = False
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(207, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 20)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Terminale:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbTerminale
        '
        Me.cmbTerminale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTerminale.FormattingEnabled = True
        Me.cmbTerminale.Location = New System.Drawing.Point(268, 23)
        Me.cmbTerminale.Name = "cmbTerminale"
        Me.cmbTerminale.Size = New System.Drawing.Size(120, 21)
        Me.cmbTerminale.TabIndex = 1
        '
        'pnlAl
        '
        Me.pnlAl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlAl.Controls.Add(Me.chkF)
        Me.pnlAl.Controls.Add(Me.chkD)
        Me.pnlAl.Controls.Add(Me.chkS)
        Me.pnlAl.Controls.Add(Me.chkV)
        Me.pnlAl.Controls.Add(Me.chkG)
        Me.pnlAl.Controls.Add(Me.chkMe)
        Me.pnlAl.Controls.Add(Me.chkMa)
        Me.pnlAl.Controls.Add(Me.chkL)
        Me.pnlAl.Controls.Add(Me.txtDurata)
        Me.pnlAl.Controls.Add(Me.Label8)
        Me.pnlAl.Controls.Add(Me.Label10)
        Me.pnlAl.Controls.Add(Me.btnAnnullaAl)
        Me.pnlAl.Controls.Add(Me.PictureBox1)
        Me.pnlAl.Controls.Add(Me.btnSalvaAl)
        Me.pnlAl.Controls.Add(Me.Label11)
        Me.pnlAl.Controls.Add(Me.txtOra)
        Me.pnlAl.Location = New System.Drawing.Point(1314, 77)
        Me.pnlAl.Name = "pnlAl"
        Me.pnlAl.Size = New System.Drawing.Size(296, 120)
        Me.pnlAl.TabIndex = 17
        Me.pnlAl.Visible = False
        '
        'chkF
        '
        Me.chkF.AutoSize = True
        Me.chkF.Enabled = False
        Me.chkF.Location = New System.Drawing.Point(284, 55)
        Me.chkF.Name = "chkF"
        Me.chkF.Size = New System.Drawing.Size(32, 17)
        Me.chkF.TabIndex = 10
        Me.chkF.Text = "F"
        Me.chkF.UseVisualStyleBackColor = True
        Me.chkF.Visible = False
        '
        'chkD
        '
        Me.chkD.AutoSize = True
        Me.chkD.Location = New System.Drawing.Point(18, 55)
        Me.chkD.Name = "chkD"
        Me.chkD.Size = New System.Drawing.Size(34, 17)
        Me.chkD.TabIndex = 3
        Me.chkD.Text = "D"
        Me.chkD.UseVisualStyleBackColor = True
        '
        'chkS
        '
        Me.chkS.AutoSize = True
        Me.chkS.Location = New System.Drawing.Point(245, 55)
        Me.chkS.Name = "chkS"
        Me.chkS.Size = New System.Drawing.Size(33, 17)
        Me.chkS.TabIndex = 8
        Me.chkS.Text = "S"
        Me.chkS.UseVisualStyleBackColor = True
        '
        'chkV
        '
        Me.chkV.AutoSize = True
        Me.chkV.Location = New System.Drawing.Point(208, 55)
        Me.chkV.Name = "chkV"
        Me.chkV.Size = New System.Drawing.Size(33, 17)
        Me.chkV.TabIndex = 7
        Me.chkV.Text = "V"
        Me.chkV.UseVisualStyleBackColor = True
        '
        'chkG
        '
        Me.chkG.AutoSize = True
        Me.chkG.Location = New System.Drawing.Point(170, 55)
        Me.chkG.Name = "chkG"
        Me.chkG.Size = New System.Drawing.Size(34, 17)
        Me.chkG.TabIndex = 6
        Me.chkG.Text = "G"
        Me.chkG.UseVisualStyleBackColor = True
        '
        'chkMe
        '
        Me.chkMe.AutoSize = True
        Me.chkMe.Location = New System.Drawing.Point(131, 55)
        Me.chkMe.Name = "chkMe"
        Me.chkMe.Size = New System.Drawing.Size(35, 17)
        Me.chkMe.TabIndex = 5
        Me.chkMe.Text = "M"
        Me.chkMe.UseVisualStyleBackColor = True
        '
        'chkMa
        '
        Me.chkMa.AutoSize = True
        Me.chkMa.Location = New System.Drawing.Point(92, 55)
        Me.chkMa.Name = "chkMa"
        Me.chkMa.Size = New System.Drawing.Size(35, 17)
        Me.chkMa.TabIndex = 4
        Me.chkMa.Text = "M"
        Me.chkMa.UseVisualStyleBackColor = True
        '
        'chkL
        '
        Me.chkL.AutoSize = True
        Me.chkL.Location = New System.Drawing.Point(56, 55)
        Me.chkL.Name = "chkL"
        Me.chkL.Size = New System.Drawing.Size(32, 17)
        Me.chkL.TabIndex = 3
        Me.chkL.Text = "L"
        Me.chkL.UseVisualStyleBackColor = True
        '
        'txtDurata
        '
        Me.txtDurata.Location = New System.Drawing.Point(227, 21)
        Me.txtDurata.MaxLength = 3
        Me.txtDurata.Name = "txtDurata"
        Me.txtDurata.Size = New System.Drawing.Size(29, 20)
        Me.txtDurata.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(179, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 13)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "Durata:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(15, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(73, 13)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "Ora (HH:MM):"
        '
        'btnAnnullaAl
        '
        Me.btnAnnullaAl.Location = New System.Drawing.Point(189, 85)
        Me.btnAnnullaAl.Name = "btnAnnullaAl"
        Me.btnAnnullaAl.Size = New System.Drawing.Size(75, 23)
        Me.btnAnnullaAl.TabIndex = 12
        Me.btnAnnullaAl.Text = "Annulla"
        Me.btnAnnullaAl.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(281, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'btnSalvaAl
        '
        Me.btnSalvaAl.Location = New System.Drawing.Point(40, 85)
        Me.btnSalvaAl.Name = "btnSalvaAl"
        Me.btnSalvaAl.Size = New System.Drawing.Size(75, 23)
        Me.btnSalvaAl.TabIndex = 11
        Me.btnSalvaAl.Text = "Salva"
        Me.btnSalvaAl.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label11.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label11.Location = New System.Drawing.Point(0, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(292, 14)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Allarmi"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtOra
        '
        Me.txtOra.Location = New System.Drawing.Point(97, 21)
        Me.txtOra.MaxLength = 5
        Me.txtOra.Name = "txtOra"
        Me.txtOra.Size = New System.Drawing.Size(43, 20)
        Me.txtOra.TabIndex = 0
        '
        'FileDLG
        '
        Me.FileDLG.FileName = "OpenFile1"
        '
        'SaveFileDLG
        '
        '
        'pnlFes
        '
        Me.pnlFes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlFes.Controls.Add(Me.dtFest)
        Me.pnlFes.Controls.Add(Me.Label1)
        Me.pnlFes.Controls.Add(Me.btnCancelFest)
        Me.pnlFes.Controls.Add(Me.imgFest)
        Me.pnlFes.Controls.Add(Me.btnSaveFest)
        Me.pnlFes.Controls.Add(Me.Label13)
        Me.pnlFes.Location = New System.Drawing.Point(903, 92)
        Me.pnlFes.Name = "pnlFes"
        Me.pnlFes.Size = New System.Drawing.Size(230, 97)
        Me.pnlFes.TabIndex = 18
        Me.pnlFes.Visible = False
        '
        'dtFest
        '
        Me.dtFest.CustomFormat = "dd/MM/yyyy"
        Me.dtFest.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFest.Location = New System.Drawing.Point(102, 22)
        Me.dtFest.Name = "dtFest"
        Me.dtFest.Size = New System.Drawing.Size(100, 20)
        Me.dtFest.TabIndex = 23
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(14, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 15)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "GG Festivo:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnCancelFest
        '
        Me.btnCancelFest.Location = New System.Drawing.Point(127, 57)
        Me.btnCancelFest.Name = "btnCancelFest"
        Me.btnCancelFest.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelFest.TabIndex = 3
        Me.btnCancelFest.Text = "Annulla"
        Me.btnCancelFest.UseVisualStyleBackColor = True
        '
        'imgFest
        '
        Me.imgFest.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgFest.Image = CType(resources.GetObject("imgFest.Image"), System.Drawing.Image)
        Me.imgFest.Location = New System.Drawing.Point(214, 3)
        Me.imgFest.Name = "imgFest"
        Me.imgFest.Size = New System.Drawing.Size(10, 10)
        Me.imgFest.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgFest.TabIndex = 22
        Me.imgFest.TabStop = False
        '
        'btnSaveFest
        '
        Me.btnSaveFest.Location = New System.Drawing.Point(24, 57)
        Me.btnSaveFest.Name = "btnSaveFest"
        Me.btnSaveFest.Size = New System.Drawing.Size(75, 23)
        Me.btnSaveFest.TabIndex = 2
        Me.btnSaveFest.Text = "Salva"
        Me.btnSaveFest.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label13.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label13.Location = New System.Drawing.Point(0, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(226, 14)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Festività"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmInvio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 306)
        Me.Controls.Add(Me.pnlFes)
        Me.Controls.Add(Me.pnlAl)
        Me.Controls.Add(Me.pnlAna)
        Me.Controls.Add(Me.pnlGiusti)
        Me.Controls.Add(Me.pnlLista)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInvio"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Invio"
        Me.pnlLista.ResumeLayout(False)
        Me.pnlGiusti.ResumeLayout(False)
        Me.pnlGiusti.PerformLayout()
        CType(Me.imgUscitaGius, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgUscitaAna, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAna.ResumeLayout(False)
        Me.pnlAna.PerformLayout()
        Me.pnlAl.ResumeLayout(False)
        Me.pnlAl.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFes.ResumeLayout(False)
        CType(Me.imgFest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbTerminali As System.Windows.Forms.ComboBox
    Friend WithEvents cmdInvia As System.Windows.Forms.Button
    Friend WithEvents cmdAnnulla As System.Windows.Forms.Button
    Friend WithEvents lblSelTerm As System.Windows.Forms.Label
    Friend WithEvents lstItems As System.Windows.Forms.ListView
    Friend WithEvents btnNuovo As System.Windows.Forms.Button
    Friend WithEvents btnModifica As System.Windows.Forms.Button
    Friend WithEvents btnElimina As System.Windows.Forms.Button
    Friend WithEvents btnDeleteALL As System.Windows.Forms.Button
    Friend WithEvents btnLeggiFile As System.Windows.Forms.Button
    Friend WithEvents btnSalvaFile As System.Windows.Forms.Button
    Friend WithEvents pnlLista As System.Windows.Forms.Panel
    Friend WithEvents pnlGiusti As System.Windows.Forms.Panel
    Friend WithEvents txtDescG As System.Windows.Forms.TextBox
    Friend WithEvents txtCodG As System.Windows.Forms.TextBox
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Public WithEvents imgUscitaGius As System.Windows.Forms.PictureBox
    Public WithEvents lblIntestazione As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents txtBadge As System.Windows.Forms.TextBox
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnSalvaAna As System.Windows.Forms.Button
    Public WithEvents imgUscitaAna As System.Windows.Forms.PictureBox
    Friend WithEvents btnAnnullaAna As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pnlAna As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbTerminale As System.Windows.Forms.ComboBox
    Friend WithEvents pnlAl As System.Windows.Forms.Panel
    Friend WithEvents chkF As System.Windows.Forms.CheckBox
    Friend WithEvents chkD As System.Windows.Forms.CheckBox
    Friend WithEvents chkS As System.Windows.Forms.CheckBox
    Friend WithEvents chkV As System.Windows.Forms.CheckBox
    Friend WithEvents chkG As System.Windows.Forms.CheckBox
    Friend WithEvents chkMe As System.Windows.Forms.CheckBox
    Friend WithEvents chkMa As System.Windows.Forms.CheckBox
    Friend WithEvents chkL As System.Windows.Forms.CheckBox
    Friend WithEvents txtDurata As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnAnnullaAl As System.Windows.Forms.Button
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnSalvaAl As System.Windows.Forms.Button
    Public WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtOra As System.Windows.Forms.TextBox
    Friend WithEvents FileDLG As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDLG As System.Windows.Forms.SaveFileDialog
    Friend WithEvents pnlFes As System.Windows.Forms.Panel
    Friend WithEvents btnCancelFest As System.Windows.Forms.Button
    Public WithEvents imgFest As System.Windows.Forms.PictureBox
    Friend WithEvents btnSaveFest As System.Windows.Forms.Button
    Public WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents dtFest As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnLeggiPres As System.Windows.Forms.Button
    Friend WithEvents btnRicInvPortale As System.Windows.Forms.Button
End Class
