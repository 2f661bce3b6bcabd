<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MAIN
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MAIN))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormatiMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.PasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasswOrdToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComandiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnagraficheToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeletekToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllarmiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GiustificativiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FestivitàToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimbratureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RicezioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecuperoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AzzeraContatoreToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UtilitàToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConversioneFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblKO = New System.Windows.Forms.Label()
        Me.lblOK = New System.Windows.Forms.Label()
        Me.rbKO = New System.Windows.Forms.RadioButton()
        Me.lblTutti = New System.Windows.Forms.Label()
        Me.rbOk = New System.Windows.Forms.RadioButton()
        Me.rbTutti = New System.Windows.Forms.RadioButton()
        Me.btnVista = New System.Windows.Forms.Button()
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.btnFormati = New System.Windows.Forms.Button()
        Me.btnAggiorna = New System.Windows.Forms.Button()
        Me.btnConfig = New System.Windows.Forms.Button()
        Me.btnServizio = New System.Windows.Forms.Button()
        Me.lstTerminali = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ConfigurazioneWebToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurazioneTerminaliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InviaFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnagraficheToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllarmiToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GiustificativiToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FestivitàToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancellaFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnagraficheToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllarmiToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GiustificativiToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FestivitàToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimbratureToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RiceviToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecuperoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AzzeraContatoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminaTerminaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.StopZPortalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.ComandiToolStripMenuItem, Me.UtilitàToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(894, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem1, Me.NewToolStripMenuItem, Me.FormatiMenuItem, Me.ToolStripSeparator3, Me.PasswordToolStripMenuItem, Me.ExitToolStripMenuItem, Me.PasswOrdToolStripMenuItem1})
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(69, 20)
        Me.FileMenu.Text = "&Terminali"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Image = CType(resources.GetObject("ToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(263, 22)
        Me.ToolStripMenuItem2.Text = "Configurazione Percorsi"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = CType(resources.GetObject("ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(263, 22)
        Me.ToolStripMenuItem1.Text = "Configurazione &Servizio"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Image = CType(resources.GetObject("NewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.NewToolStripMenuItem.Text = "Configurazione &Terminali"
        '
        'FormatiMenuItem
        '
        Me.FormatiMenuItem.Image = CType(resources.GetObject("FormatiMenuItem.Image"), System.Drawing.Image)
        Me.FormatiMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.FormatiMenuItem.Name = "FormatiMenuItem"
        Me.FormatiMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.FormatiMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.FormatiMenuItem.Text = "&Elenco Formati Acquisizione"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(260, 6)
        '
        'PasswordToolStripMenuItem
        '
        Me.PasswordToolStripMenuItem.Name = "PasswordToolStripMenuItem"
        Me.PasswordToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.PasswordToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.PasswordToolStripMenuItem.Text = "Pass&word"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'PasswOrdToolStripMenuItem1
        '
        Me.PasswOrdToolStripMenuItem1.Name = "PasswOrdToolStripMenuItem1"
        Me.PasswOrdToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.PasswOrdToolStripMenuItem1.Size = New System.Drawing.Size(263, 22)
        Me.PasswOrdToolStripMenuItem1.Text = "Passw&Ord"
        Me.PasswOrdToolStripMenuItem1.Visible = False
        '
        'ComandiToolStripMenuItem
        '
        Me.ComandiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnagraficheToolStripMenuItem, Me.AllarmiToolStripMenuItem, Me.GiustificativiToolStripMenuItem, Me.FestivitàToolStripMenuItem, Me.TimbratureToolStripMenuItem})
        Me.ComandiToolStripMenuItem.Name = "ComandiToolStripMenuItem"
        Me.ComandiToolStripMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.ComandiToolStripMenuItem.Text = "Comandi"
        '
        'AnagraficheToolStripMenuItem
        '
        Me.AnagraficheToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SendtToolStripMenuItem, Me.DeletekToolStripMenuItem})
        Me.AnagraficheToolStripMenuItem.Name = "AnagraficheToolStripMenuItem"
        Me.AnagraficheToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.AnagraficheToolStripMenuItem.Text = "Anagrafiche"
        '
        'SendtToolStripMenuItem
        '
        Me.SendtToolStripMenuItem.Name = "SendtToolStripMenuItem"
        Me.SendtToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.SendtToolStripMenuItem.Text = "Send"
        '
        'DeletekToolStripMenuItem
        '
        Me.DeletekToolStripMenuItem.Name = "DeletekToolStripMenuItem"
        Me.DeletekToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.DeletekToolStripMenuItem.Text = "Delete"
        '
        'AllarmiToolStripMenuItem
        '
        Me.AllarmiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SendToolStripMenuItem, Me.DeleteToolStripMenuItem})
        Me.AllarmiToolStripMenuItem.Name = "AllarmiToolStripMenuItem"
        Me.AllarmiToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.AllarmiToolStripMenuItem.Text = "Allarmi"
        '
        'SendToolStripMenuItem
        '
        Me.SendToolStripMenuItem.Name = "SendToolStripMenuItem"
        Me.SendToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.SendToolStripMenuItem.Text = "Send"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'GiustificativiToolStripMenuItem
        '
        Me.GiustificativiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SendToolStripMenuItem1, Me.DeleteToolStripMenuItem1})
        Me.GiustificativiToolStripMenuItem.Name = "GiustificativiToolStripMenuItem"
        Me.GiustificativiToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.GiustificativiToolStripMenuItem.Text = "Giustificativi"
        '
        'SendToolStripMenuItem1
        '
        Me.SendToolStripMenuItem1.Name = "SendToolStripMenuItem1"
        Me.SendToolStripMenuItem1.Size = New System.Drawing.Size(107, 22)
        Me.SendToolStripMenuItem1.Text = "Send"
        '
        'DeleteToolStripMenuItem1
        '
        Me.DeleteToolStripMenuItem1.Name = "DeleteToolStripMenuItem1"
        Me.DeleteToolStripMenuItem1.Size = New System.Drawing.Size(107, 22)
        Me.DeleteToolStripMenuItem1.Text = "Delete"
        '
        'FestivitàToolStripMenuItem
        '
        Me.FestivitàToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SendToolStripMenuItem2, Me.DeleteToolStripMenuItem2})
        Me.FestivitàToolStripMenuItem.Name = "FestivitàToolStripMenuItem"
        Me.FestivitàToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.FestivitàToolStripMenuItem.Text = "Festività"
        '
        'SendToolStripMenuItem2
        '
        Me.SendToolStripMenuItem2.Name = "SendToolStripMenuItem2"
        Me.SendToolStripMenuItem2.Size = New System.Drawing.Size(107, 22)
        Me.SendToolStripMenuItem2.Text = "Send"
        '
        'DeleteToolStripMenuItem2
        '
        Me.DeleteToolStripMenuItem2.Name = "DeleteToolStripMenuItem2"
        Me.DeleteToolStripMenuItem2.Size = New System.Drawing.Size(107, 22)
        Me.DeleteToolStripMenuItem2.Text = "Delete"
        '
        'TimbratureToolStripMenuItem
        '
        Me.TimbratureToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RicezioneToolStripMenuItem, Me.RecuperoToolStripMenuItem, Me.AzzeraContatoreToolStripMenuItem1})
        Me.TimbratureToolStripMenuItem.Name = "TimbratureToolStripMenuItem"
        Me.TimbratureToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.TimbratureToolStripMenuItem.Text = "Timbrature"
        '
        'RicezioneToolStripMenuItem
        '
        Me.RicezioneToolStripMenuItem.Name = "RicezioneToolStripMenuItem"
        Me.RicezioneToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.RicezioneToolStripMenuItem.Text = "Ricezione"
        Me.RicezioneToolStripMenuItem.Visible = False
        '
        'RecuperoToolStripMenuItem
        '
        Me.RecuperoToolStripMenuItem.Name = "RecuperoToolStripMenuItem"
        Me.RecuperoToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.RecuperoToolStripMenuItem.Text = "Recupero"
        '
        'AzzeraContatoreToolStripMenuItem1
        '
        Me.AzzeraContatoreToolStripMenuItem1.Name = "AzzeraContatoreToolStripMenuItem1"
        Me.AzzeraContatoreToolStripMenuItem1.Size = New System.Drawing.Size(164, 22)
        Me.AzzeraContatoreToolStripMenuItem1.Text = "Azzera Contatore"
        '
        'UtilitàToolStripMenuItem
        '
        Me.UtilitàToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConversioneFileToolStripMenuItem})
        Me.UtilitàToolStripMenuItem.Name = "UtilitàToolStripMenuItem"
        Me.UtilitàToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.UtilitàToolStripMenuItem.Text = "Utilità"
        '
        'ConversioneFileToolStripMenuItem
        '
        Me.ConversioneFileToolStripMenuItem.Name = "ConversioneFileToolStripMenuItem"
        Me.ConversioneFileToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.ConversioneFileToolStripMenuItem.Text = "Conversione File"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.btnVista)
        Me.Panel1.Controls.Add(Me.btnEsci)
        Me.Panel1.Controls.Add(Me.btnFormati)
        Me.Panel1.Controls.Add(Me.btnAggiorna)
        Me.Panel1.Controls.Add(Me.btnConfig)
        Me.Panel1.Controls.Add(Me.btnServizio)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(894, 92)
        Me.Panel1.TabIndex = 13
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.lblKO)
        Me.GroupBox1.Controls.Add(Me.lblOK)
        Me.GroupBox1.Controls.Add(Me.rbKO)
        Me.GroupBox1.Controls.Add(Me.lblTutti)
        Me.GroupBox1.Controls.Add(Me.rbOk)
        Me.GroupBox1.Controls.Add(Me.rbTutti)
        Me.GroupBox1.Location = New System.Drawing.Point(596, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(128, 78)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Visualizza "
        '
        'lblKO
        '
        Me.lblKO.AutoSize = True
        Me.lblKO.Location = New System.Drawing.Point(83, 57)
        Me.lblKO.Name = "lblKO"
        Me.lblKO.Size = New System.Drawing.Size(0, 13)
        Me.lblKO.TabIndex = 14
        '
        'lblOK
        '
        Me.lblOK.AutoSize = True
        Me.lblOK.Location = New System.Drawing.Point(83, 35)
        Me.lblOK.Name = "lblOK"
        Me.lblOK.Size = New System.Drawing.Size(0, 13)
        Me.lblOK.TabIndex = 13
        '
        'rbKO
        '
        Me.rbKO.BackColor = System.Drawing.SystemColors.Control
        Me.rbKO.Location = New System.Drawing.Point(6, 57)
        Me.rbKO.Name = "rbKO"
        Me.rbKO.Size = New System.Drawing.Size(94, 18)
        Me.rbKO.TabIndex = 2
        Me.rbKO.Text = "Non Attivi"
        Me.rbKO.UseVisualStyleBackColor = False
        '
        'lblTutti
        '
        Me.lblTutti.AutoSize = True
        Me.lblTutti.Location = New System.Drawing.Point(83, 15)
        Me.lblTutti.Name = "lblTutti"
        Me.lblTutti.Size = New System.Drawing.Size(0, 13)
        Me.lblTutti.TabIndex = 12
        '
        'rbOk
        '
        Me.rbOk.BackColor = System.Drawing.SystemColors.Control
        Me.rbOk.Location = New System.Drawing.Point(6, 36)
        Me.rbOk.Name = "rbOk"
        Me.rbOk.Size = New System.Drawing.Size(94, 18)
        Me.rbOk.TabIndex = 1
        Me.rbOk.Text = "Attivi"
        Me.rbOk.UseVisualStyleBackColor = False
        '
        'rbTutti
        '
        Me.rbTutti.BackColor = System.Drawing.SystemColors.Control
        Me.rbTutti.Checked = True
        Me.rbTutti.Location = New System.Drawing.Point(6, 15)
        Me.rbTutti.Name = "rbTutti"
        Me.rbTutti.Size = New System.Drawing.Size(94, 18)
        Me.rbTutti.TabIndex = 0
        Me.rbTutti.TabStop = True
        Me.rbTutti.Text = "Tutti"
        Me.rbTutti.UseVisualStyleBackColor = False
        '
        'btnVista
        '
        Me.btnVista.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnVista.ImageIndex = 0
        Me.btnVista.ImageList = Me.ImageList3
        Me.btnVista.Location = New System.Drawing.Point(400, 9)
        Me.btnVista.Name = "btnVista"
        Me.btnVista.Size = New System.Drawing.Size(92, 78)
        Me.btnVista.TabIndex = 10
        Me.btnVista.Text = "Visualizza Dettagli"
        Me.btnVista.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnVista.UseVisualStyleBackColor = False
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "1366298787_application_view_detail.png")
        Me.ImageList3.Images.SetKeyName(1, "1366297903_view_icon.png")
        '
        'btnEsci
        '
        Me.btnEsci.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnEsci.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEsci.Image = CType(resources.GetObject("btnEsci.Image"), System.Drawing.Image)
        Me.btnEsci.Location = New System.Drawing.Point(498, 9)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(92, 78)
        Me.btnEsci.TabIndex = 9
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnEsci.UseVisualStyleBackColor = False
        '
        'btnFormati
        '
        Me.btnFormati.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnFormati.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFormati.Image = CType(resources.GetObject("btnFormati.Image"), System.Drawing.Image)
        Me.btnFormati.Location = New System.Drawing.Point(204, 9)
        Me.btnFormati.Name = "btnFormati"
        Me.btnFormati.Size = New System.Drawing.Size(92, 78)
        Me.btnFormati.TabIndex = 8
        Me.btnFormati.Text = "Configurazione Terminale"
        Me.btnFormati.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnFormati.UseVisualStyleBackColor = False
        '
        'btnAggiorna
        '
        Me.btnAggiorna.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnAggiorna.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAggiorna.Image = CType(resources.GetObject("btnAggiorna.Image"), System.Drawing.Image)
        Me.btnAggiorna.Location = New System.Drawing.Point(302, 9)
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.btnAggiorna.Size = New System.Drawing.Size(92, 78)
        Me.btnAggiorna.TabIndex = 7
        Me.btnAggiorna.Text = "Configurazione Terminale"
        Me.btnAggiorna.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAggiorna.UseVisualStyleBackColor = False
        '
        'btnConfig
        '
        Me.btnConfig.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnConfig.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfig.Image = CType(resources.GetObject("btnConfig.Image"), System.Drawing.Image)
        Me.btnConfig.Location = New System.Drawing.Point(106, 9)
        Me.btnConfig.Name = "btnConfig"
        Me.btnConfig.Size = New System.Drawing.Size(92, 78)
        Me.btnConfig.TabIndex = 6
        Me.btnConfig.Text = "Configurazione Terminale"
        Me.btnConfig.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnConfig.UseVisualStyleBackColor = False
        '
        'btnServizio
        '
        Me.btnServizio.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnServizio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnServizio.Image = CType(resources.GetObject("btnServizio.Image"), System.Drawing.Image)
        Me.btnServizio.Location = New System.Drawing.Point(8, 9)
        Me.btnServizio.Name = "btnServizio"
        Me.btnServizio.Size = New System.Drawing.Size(92, 78)
        Me.btnServizio.TabIndex = 5
        Me.btnServizio.Text = "Configurazione Terminale"
        Me.btnServizio.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnServizio.UseVisualStyleBackColor = False
        '
        'lstTerminali
        '
        Me.lstTerminali.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lstTerminali.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7})
        Me.lstTerminali.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lstTerminali.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstTerminali.FullRowSelect = True
        Me.lstTerminali.GridLines = True
        Me.lstTerminali.HideSelection = False
        Me.lstTerminali.LargeImageList = Me.ImageList1
        Me.lstTerminali.Location = New System.Drawing.Point(0, 116)
        Me.lstTerminali.MultiSelect = False
        Me.lstTerminali.Name = "lstTerminali"
        Me.lstTerminali.ShowItemToolTips = True
        Me.lstTerminali.Size = New System.Drawing.Size(894, 337)
        Me.lstTerminali.SmallImageList = Me.ImageList2
        Me.lstTerminali.TabIndex = 14
        Me.lstTerminali.UseCompatibleStateImageBehavior = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Terminale"
        Me.ColumnHeader1.Width = 154
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Nr Terminale"
        Me.ColumnHeader2.Width = 84
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Mac Address"
        Me.ColumnHeader3.Width = 89
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Indirizzo IP"
        Me.ColumnHeader4.Width = 94
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Ultima Connessione"
        Me.ColumnHeader5.Width = 205
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "ID Terminale"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfigurazioneWebToolStripMenuItem, Me.ConfigurazioneTerminaliToolStripMenuItem, Me.InviaFilesToolStripMenuItem, Me.CancellaFilesToolStripMenuItem, Me.TimbratureToolStripMenuItem1, Me.EliminaTerminaleToolStripMenuItem, Me.StopZPortalToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(211, 158)
        '
        'ConfigurazioneWebToolStripMenuItem
        '
        Me.ConfigurazioneWebToolStripMenuItem.Name = "ConfigurazioneWebToolStripMenuItem"
        Me.ConfigurazioneWebToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.ConfigurazioneWebToolStripMenuItem.Text = "Configurazione Web"
        '
        'ConfigurazioneTerminaliToolStripMenuItem
        '
        Me.ConfigurazioneTerminaliToolStripMenuItem.Name = "ConfigurazioneTerminaliToolStripMenuItem"
        Me.ConfigurazioneTerminaliToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.ConfigurazioneTerminaliToolStripMenuItem.Text = "Configurazione Terminali"
        '
        'InviaFilesToolStripMenuItem
        '
        Me.InviaFilesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnagraficheToolStripMenuItem1, Me.AllarmiToolStripMenuItem1, Me.GiustificativiToolStripMenuItem1, Me.FestivitàToolStripMenuItem1})
        Me.InviaFilesToolStripMenuItem.Name = "InviaFilesToolStripMenuItem"
        Me.InviaFilesToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.InviaFilesToolStripMenuItem.Text = "Invia Files"
        '
        'AnagraficheToolStripMenuItem1
        '
        Me.AnagraficheToolStripMenuItem1.Name = "AnagraficheToolStripMenuItem1"
        Me.AnagraficheToolStripMenuItem1.Size = New System.Drawing.Size(139, 22)
        Me.AnagraficheToolStripMenuItem1.Text = "Anagrafiche"
        '
        'AllarmiToolStripMenuItem1
        '
        Me.AllarmiToolStripMenuItem1.Name = "AllarmiToolStripMenuItem1"
        Me.AllarmiToolStripMenuItem1.Size = New System.Drawing.Size(139, 22)
        Me.AllarmiToolStripMenuItem1.Text = "Allarmi"
        '
        'GiustificativiToolStripMenuItem1
        '
        Me.GiustificativiToolStripMenuItem1.Name = "GiustificativiToolStripMenuItem1"
        Me.GiustificativiToolStripMenuItem1.Size = New System.Drawing.Size(139, 22)
        Me.GiustificativiToolStripMenuItem1.Text = "Giustificativi"
        '
        'FestivitàToolStripMenuItem1
        '
        Me.FestivitàToolStripMenuItem1.Name = "FestivitàToolStripMenuItem1"
        Me.FestivitàToolStripMenuItem1.Size = New System.Drawing.Size(139, 22)
        Me.FestivitàToolStripMenuItem1.Text = "Festività"
        '
        'CancellaFilesToolStripMenuItem
        '
        Me.CancellaFilesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnagraficheToolStripMenuItem2, Me.AllarmiToolStripMenuItem2, Me.GiustificativiToolStripMenuItem2, Me.FestivitàToolStripMenuItem2})
        Me.CancellaFilesToolStripMenuItem.Name = "CancellaFilesToolStripMenuItem"
        Me.CancellaFilesToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.CancellaFilesToolStripMenuItem.Text = "Cancella Files"
        '
        'AnagraficheToolStripMenuItem2
        '
        Me.AnagraficheToolStripMenuItem2.Name = "AnagraficheToolStripMenuItem2"
        Me.AnagraficheToolStripMenuItem2.Size = New System.Drawing.Size(139, 22)
        Me.AnagraficheToolStripMenuItem2.Text = "Anagrafiche"
        '
        'AllarmiToolStripMenuItem2
        '
        Me.AllarmiToolStripMenuItem2.Name = "AllarmiToolStripMenuItem2"
        Me.AllarmiToolStripMenuItem2.Size = New System.Drawing.Size(139, 22)
        Me.AllarmiToolStripMenuItem2.Text = "Allarmi"
        '
        'GiustificativiToolStripMenuItem2
        '
        Me.GiustificativiToolStripMenuItem2.Name = "GiustificativiToolStripMenuItem2"
        Me.GiustificativiToolStripMenuItem2.Size = New System.Drawing.Size(139, 22)
        Me.GiustificativiToolStripMenuItem2.Text = "Giustificativi"
        '
        'FestivitàToolStripMenuItem2
        '
        Me.FestivitàToolStripMenuItem2.Name = "FestivitàToolStripMenuItem2"
        Me.FestivitàToolStripMenuItem2.Size = New System.Drawing.Size(139, 22)
        Me.FestivitàToolStripMenuItem2.Text = "Festività"
        '
        'TimbratureToolStripMenuItem1
        '
        Me.TimbratureToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RiceviToolStripMenuItem, Me.RecuperoToolStripMenuItem1, Me.AzzeraContatoreToolStripMenuItem})
        Me.TimbratureToolStripMenuItem1.Name = "TimbratureToolStripMenuItem1"
        Me.TimbratureToolStripMenuItem1.Size = New System.Drawing.Size(208, 22)
        Me.TimbratureToolStripMenuItem1.Text = "Timbrature"
        '
        'RiceviToolStripMenuItem
        '
        Me.RiceviToolStripMenuItem.Name = "RiceviToolStripMenuItem"
        Me.RiceviToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.RiceviToolStripMenuItem.Text = "Ricevi"
        '
        'RecuperoToolStripMenuItem1
        '
        Me.RecuperoToolStripMenuItem1.Name = "RecuperoToolStripMenuItem1"
        Me.RecuperoToolStripMenuItem1.Size = New System.Drawing.Size(164, 22)
        Me.RecuperoToolStripMenuItem1.Text = "Recupero"
        '
        'AzzeraContatoreToolStripMenuItem
        '
        Me.AzzeraContatoreToolStripMenuItem.Name = "AzzeraContatoreToolStripMenuItem"
        Me.AzzeraContatoreToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.AzzeraContatoreToolStripMenuItem.Text = "Azzera Contatore"
        '
        'EliminaTerminaleToolStripMenuItem
        '
        Me.EliminaTerminaleToolStripMenuItem.Name = "EliminaTerminaleToolStripMenuItem"
        Me.EliminaTerminaleToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.EliminaTerminaleToolStripMenuItem.Text = "Elimina Terminale"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.DarkGray
        Me.ImageList1.Images.SetKeyName(0, "Flag-green.png")
        Me.ImageList1.Images.SetKeyName(1, "information.png")
        Me.ImageList1.Images.SetKeyName(2, "Flag-red.png")
        Me.ImageList1.Images.SetKeyName(3, "1463508249_download.png")
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "Flag_01.png")
        Me.ImageList2.Images.SetKeyName(1, "warning2-24.png")
        Me.ImageList2.Images.SetKeyName(2, "Flag (1).png")
        Me.ImageList2.Images.SetKeyName(3, "1463508277_download.png")
        '
        'StopZPortalToolStripMenuItem
        '
        Me.StopZPortalToolStripMenuItem.Name = "StopZPortalToolStripMenuItem"
        Me.StopZPortalToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.StopZPortalToolStripMenuItem.Text = "Sospendi\Riavvia Z-Portal"
        '
        'MAIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(894, 453)
        Me.Controls.Add(Me.lstTerminali)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "MAIN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormatiMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents ComandiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnagraficheToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendtToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeletekToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllarmiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GiustificativiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FestivitàToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimbratureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RicezioneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecuperoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lstTerminali As System.Windows.Forms.ListView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnServizio As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
    Friend WithEvents btnFormati As System.Windows.Forms.Button
    Friend WithEvents btnAggiorna As System.Windows.Forms.Button
    Friend WithEvents btnConfig As System.Windows.Forms.Button
    Friend WithEvents btnVista As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbKO As System.Windows.Forms.RadioButton
    Friend WithEvents rbOk As System.Windows.Forms.RadioButton
    Friend WithEvents rbTutti As System.Windows.Forms.RadioButton
    Friend WithEvents lblKO As System.Windows.Forms.Label
    Friend WithEvents lblOK As System.Windows.Forms.Label
    Friend WithEvents lblTutti As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ConfigurazioneTerminaliToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InviaFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnagraficheToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllarmiToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GiustificativiToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FestivitàToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancellaFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnagraficheToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllarmiToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GiustificativiToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FestivitàToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigurazioneWebToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasswordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EliminaTerminaleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimbratureToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecuperoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents RiceviToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasswOrdToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UtilitàToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConversioneFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AzzeraContatoreToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AzzeraContatoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopZPortalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
