<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvioGRP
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInvioGRP))
        Me.cmdInvia = New System.Windows.Forms.Button()
        Me.cmdAnnulla = New System.Windows.Forms.Button()
        Me.lblSelTerm = New System.Windows.Forms.Label()
        Me.cmbGruppi = New System.Windows.Forms.ComboBox()
        Me.tvwGRP = New System.Windows.Forms.TreeView()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'cmdInvia
        '
        Me.cmdInvia.Location = New System.Drawing.Point(131, 110)
        Me.cmdInvia.Name = "cmdInvia"
        Me.cmdInvia.Size = New System.Drawing.Size(75, 23)
        Me.cmdInvia.TabIndex = 15
        Me.cmdInvia.Text = "Invia"
        Me.cmdInvia.UseVisualStyleBackColor = True
        '
        'cmdAnnulla
        '
        Me.cmdAnnulla.Location = New System.Drawing.Point(241, 110)
        Me.cmdAnnulla.Name = "cmdAnnulla"
        Me.cmdAnnulla.Size = New System.Drawing.Size(75, 23)
        Me.cmdAnnulla.TabIndex = 16
        Me.cmdAnnulla.Text = "Annulla"
        Me.cmdAnnulla.UseVisualStyleBackColor = True
        '
        'lblSelTerm
        '
        Me.lblSelTerm.Location = New System.Drawing.Point(128, 18)
        Me.lblSelTerm.Name = "lblSelTerm"
        Me.lblSelTerm.Size = New System.Drawing.Size(188, 15)
        Me.lblSelTerm.TabIndex = 14
        Me.lblSelTerm.Text = "Selezionare il Gruppo:"
        Me.lblSelTerm.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbGruppi
        '
        Me.cmbGruppi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGruppi.FormattingEnabled = True
        Me.cmbGruppi.Location = New System.Drawing.Point(128, 45)
        Me.cmbGruppi.Name = "cmbGruppi"
        Me.cmbGruppi.Size = New System.Drawing.Size(188, 21)
        Me.cmbGruppi.TabIndex = 13
        '
        'tvwGRP
        '
        Me.tvwGRP.Dock = System.Windows.Forms.DockStyle.Left
        Me.tvwGRP.ImageIndex = 0
        Me.tvwGRP.ImageList = Me.ImageList2
        Me.tvwGRP.Location = New System.Drawing.Point(0, 0)
        Me.tvwGRP.Name = "tvwGRP"
        Me.tvwGRP.SelectedImageIndex = 0
        Me.tvwGRP.Size = New System.Drawing.Size(121, 156)
        Me.tvwGRP.TabIndex = 17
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
        'frmInvioGRP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(342, 156)
        Me.Controls.Add(Me.tvwGRP)
        Me.Controls.Add(Me.cmdInvia)
        Me.Controls.Add(Me.cmdAnnulla)
        Me.Controls.Add(Me.lblSelTerm)
        Me.Controls.Add(Me.cmbGruppi)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmInvioGRP"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdInvia As System.Windows.Forms.Button
    Friend WithEvents cmdAnnulla As System.Windows.Forms.Button
    Friend WithEvents lblSelTerm As System.Windows.Forms.Label
    Friend WithEvents cmbGruppi As System.Windows.Forms.ComboBox
    Friend WithEvents tvwGRP As System.Windows.Forms.TreeView
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
End Class
