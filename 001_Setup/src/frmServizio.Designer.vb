<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmServizio
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmServizio))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.grpServizio = New System.Windows.Forms.GroupBox
        Me.chkZPORTAL = New System.Windows.Forms.CheckBox
        Me.chkZGATE = New System.Windows.Forms.CheckBox
        Me.lstServices = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.StartServizioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StopServizioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnRemove = New System.Windows.Forms.Button
        Me.btnNew = New System.Windows.Forms.Button
        Me.chkFirewall = New System.Windows.Forms.CheckBox
        Me.lblZgate = New System.Windows.Forms.Label
        Me.cmdCerca = New System.Windows.Forms.Button
        Me.txtZGATE = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtIP = New System.Windows.Forms.TextBox
        Me.txtPorta = New System.Windows.Forms.TextBox
        Me.cmdSalva = New System.Windows.Forms.Button
        Me.cmdAnnulla = New System.Windows.Forms.Button
        Me.FindDir = New System.Windows.Forms.FolderBrowserDialog
        Me.txtNomeZG = New System.Windows.Forms.TextBox
        Me.txtNomeZP = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.grpServizio.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.SplitContainer1.Panel1Collapsed = True
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.grpServizio)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lstServices)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnRemove)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnNew)
        Me.SplitContainer1.Panel2.Controls.Add(Me.chkFirewall)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblZgate)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdCerca)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtZGATE)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtIP)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtPorta)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdSalva)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdAnnulla)
        Me.SplitContainer1.Size = New System.Drawing.Size(589, 294)
        Me.SplitContainer1.SplitterDistance = 25
        Me.SplitContainer1.TabIndex = 22
        '
        'grpServizio
        '
        Me.grpServizio.Controls.Add(Me.Label5)
        Me.grpServizio.Controls.Add(Me.Label3)
        Me.grpServizio.Controls.Add(Me.txtNomeZP)
        Me.grpServizio.Controls.Add(Me.txtNomeZG)
        Me.grpServizio.Controls.Add(Me.chkZPORTAL)
        Me.grpServizio.Controls.Add(Me.chkZGATE)
        Me.grpServizio.Location = New System.Drawing.Point(174, 153)
        Me.grpServizio.Name = "grpServizio"
        Me.grpServizio.Size = New System.Drawing.Size(403, 86)
        Me.grpServizio.TabIndex = 41
        Me.grpServizio.TabStop = False
        Me.grpServizio.Text = "Specificare il servizio"
        '
        'chkZPORTAL
        '
        Me.chkZPORTAL.AutoSize = True
        Me.chkZPORTAL.Location = New System.Drawing.Point(27, 55)
        Me.chkZPORTAL.Name = "chkZPORTAL"
        Me.chkZPORTAL.Size = New System.Drawing.Size(79, 17)
        Me.chkZPORTAL.TabIndex = 1
        Me.chkZPORTAL.Text = "Z-PORTAL"
        Me.chkZPORTAL.UseVisualStyleBackColor = True
        '
        'chkZGATE
        '
        Me.chkZGATE.AutoSize = True
        Me.chkZGATE.Location = New System.Drawing.Point(27, 23)
        Me.chkZGATE.Name = "chkZGATE"
        Me.chkZGATE.Size = New System.Drawing.Size(65, 17)
        Me.chkZGATE.TabIndex = 0
        Me.chkZGATE.Text = "Z-GATE"
        Me.chkZGATE.UseVisualStyleBackColor = True
        '
        'lstServices
        '
        Me.lstServices.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lstServices.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lstServices.Dock = System.Windows.Forms.DockStyle.Left
        Me.lstServices.FullRowSelect = True
        Me.lstServices.GridLines = True
        Me.lstServices.HideSelection = False
        Me.lstServices.Location = New System.Drawing.Point(0, 0)
        Me.lstServices.MultiSelect = False
        Me.lstServices.Name = "lstServices"
        Me.lstServices.ShowGroups = False
        Me.lstServices.Size = New System.Drawing.Size(164, 294)
        Me.lstServices.SmallImageList = Me.ImageList1
        Me.lstServices.TabIndex = 40
        Me.lstServices.UseCompatibleStateImageBehavior = False
        Me.lstServices.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Servizi"
        Me.ColumnHeader1.Width = 142
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartServizioToolStripMenuItem, Me.StopServizioToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(147, 48)
        '
        'StartServizioToolStripMenuItem
        '
        Me.StartServizioToolStripMenuItem.Image = CType(resources.GetObject("StartServizioToolStripMenuItem.Image"), System.Drawing.Image)
        Me.StartServizioToolStripMenuItem.Name = "StartServizioToolStripMenuItem"
        Me.StartServizioToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.StartServizioToolStripMenuItem.Text = "Avvia Servizio"
        '
        'StopServizioToolStripMenuItem
        '
        Me.StopServizioToolStripMenuItem.Image = CType(resources.GetObject("StopServizioToolStripMenuItem.Image"), System.Drawing.Image)
        Me.StopServizioToolStripMenuItem.Name = "StopServizioToolStripMenuItem"
        Me.StopServizioToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.StopServizioToolStripMenuItem.Text = "Stop Servizio"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Flag_01.png")
        Me.ImageList1.Images.SetKeyName(1, "Flag (1).png")
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(170, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(391, 23)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "Installazione di Z-GATE"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(182, 257)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(79, 23)
        Me.btnRemove.TabIndex = 38
        Me.btnRemove.Text = "Rimuovi"
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(275, 257)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(79, 23)
        Me.btnNew.TabIndex = 37
        Me.btnNew.Text = "Nuovo"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'chkFirewall
        '
        Me.chkFirewall.AutoSize = True
        Me.chkFirewall.Location = New System.Drawing.Point(242, 124)
        Me.chkFirewall.Name = "chkFirewall"
        Me.chkFirewall.Size = New System.Drawing.Size(280, 17)
        Me.chkFirewall.TabIndex = 35
        Me.chkFirewall.Text = "Crea automaticamente eccezione in Windows Firewall"
        Me.chkFirewall.UseVisualStyleBackColor = True
        '
        'lblZgate
        '
        Me.lblZgate.Location = New System.Drawing.Point(176, 92)
        Me.lblZgate.Name = "lblZgate"
        Me.lblZgate.Size = New System.Drawing.Size(60, 22)
        Me.lblZgate.TabIndex = 34
        Me.lblZgate.Text = "Percorso:"
        Me.lblZgate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdCerca
        '
        Me.cmdCerca.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdCerca.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCerca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCerca.Image = CType(resources.GetObject("cmdCerca.Image"), System.Drawing.Image)
        Me.cmdCerca.Location = New System.Drawing.Point(522, 94)
        Me.cmdCerca.Name = "cmdCerca"
        Me.cmdCerca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCerca.Size = New System.Drawing.Size(27, 21)
        Me.cmdCerca.TabIndex = 33
        Me.cmdCerca.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCerca.UseVisualStyleBackColor = False
        '
        'txtZGATE
        '
        Me.txtZGATE.Location = New System.Drawing.Point(242, 94)
        Me.txtZGATE.Name = "txtZGATE"
        Me.txtZGATE.Size = New System.Drawing.Size(276, 20)
        Me.txtZGATE.TabIndex = 32
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(334, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Indirizzo IP:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(176, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Porta:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIP
        '
        Me.txtIP.Location = New System.Drawing.Point(418, 62)
        Me.txtIP.Name = "txtIP"
        Me.txtIP.Size = New System.Drawing.Size(100, 20)
        Me.txtIP.TabIndex = 29
        '
        'txtPorta
        '
        Me.txtPorta.Location = New System.Drawing.Point(242, 62)
        Me.txtPorta.Name = "txtPorta"
        Me.txtPorta.Size = New System.Drawing.Size(73, 20)
        Me.txtPorta.TabIndex = 28
        '
        'cmdSalva
        '
        Me.cmdSalva.Location = New System.Drawing.Point(368, 257)
        Me.cmdSalva.Name = "cmdSalva"
        Me.cmdSalva.Size = New System.Drawing.Size(79, 23)
        Me.cmdSalva.TabIndex = 27
        Me.cmdSalva.Text = "Installa"
        Me.cmdSalva.UseVisualStyleBackColor = True
        '
        'cmdAnnulla
        '
        Me.cmdAnnulla.Location = New System.Drawing.Point(461, 257)
        Me.cmdAnnulla.Name = "cmdAnnulla"
        Me.cmdAnnulla.Size = New System.Drawing.Size(79, 23)
        Me.cmdAnnulla.TabIndex = 26
        Me.cmdAnnulla.Text = "Annulla"
        Me.cmdAnnulla.UseVisualStyleBackColor = True
        '
        'txtNomeZG
        '
        Me.txtNomeZG.Enabled = False
        Me.txtNomeZG.Location = New System.Drawing.Point(200, 19)
        Me.txtNomeZG.Name = "txtNomeZG"
        Me.txtNomeZG.Size = New System.Drawing.Size(181, 20)
        Me.txtNomeZG.TabIndex = 2
        '
        'txtNomeZP
        '
        Me.txtNomeZP.Enabled = False
        Me.txtNomeZP.Location = New System.Drawing.Point(200, 52)
        Me.txtNomeZP.Name = "txtNomeZP"
        Me.txtNomeZP.Size = New System.Drawing.Size(181, 20)
        Me.txtNomeZP.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(110, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Nome Servizio:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(111, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 20)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Nome Servizio:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmServizio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(589, 294)
        Me.Controls.Add(Me.SplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmServizio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Setup Z-GATE"
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.grpServizio.ResumeLayout(False)
        Me.grpServizio.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdAnnulla As System.Windows.Forms.Button
    Friend WithEvents cmdSalva As System.Windows.Forms.Button
    Friend WithEvents txtPorta As System.Windows.Forms.TextBox
    Friend WithEvents txtIP As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtZGATE As System.Windows.Forms.TextBox
    Public WithEvents cmdCerca As System.Windows.Forms.Button
    Friend WithEvents lblZgate As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents FindDir As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents chkFirewall As System.Windows.Forms.CheckBox
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lstServices As System.Windows.Forms.ListView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents StartServizioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopServizioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents grpServizio As System.Windows.Forms.GroupBox
    Friend WithEvents chkZPORTAL As System.Windows.Forms.CheckBox
    Friend WithEvents chkZGATE As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNomeZP As System.Windows.Forms.TextBox
    Friend WithEvents txtNomeZG As System.Windows.Forms.TextBox
End Class
