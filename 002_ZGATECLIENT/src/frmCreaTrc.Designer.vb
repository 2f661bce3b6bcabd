<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreaTrc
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
        Me.lblNome = New System.Windows.Forms.Label()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.lblDesc = New System.Windows.Forms.Label()
        Me.txtDesc = New System.Windows.Forms.TextBox()
        Me.lblMaschera = New System.Windows.Forms.Label()
        Me.txtMaschera = New System.Windows.Forms.TextBox()
        Me.lblEntrata = New System.Windows.Forms.Label()
        Me.txtEntrata = New System.Windows.Forms.TextBox()
        Me.lblUscita = New System.Windows.Forms.Label()
        Me.txtUscita = New System.Windows.Forms.TextBox()
        Me.lblLegenda = New System.Windows.Forms.Label()
        Me.cmdSalva = New System.Windows.Forms.Button()
        Me.cmdAnnulla = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblNome
        '
        Me.lblNome.AutoSize = True
        Me.lblNome.Location = New System.Drawing.Point(12, 15)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(43, 13)
        Me.lblNome.TabIndex = 0
        Me.lblNome.Text = "Codice:"
        '
        'txtNome
        '
        Me.txtNome.Location = New System.Drawing.Point(110, 12)
        Me.txtNome.MaxLength = 10
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(90, 20)
        Me.txtNome.TabIndex = 1
        '
        'lblDesc
        '
        Me.lblDesc.AutoSize = True
        Me.lblDesc.Location = New System.Drawing.Point(12, 41)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(65, 13)
        Me.lblDesc.TabIndex = 2
        Me.lblDesc.Text = "Descrizione:"
        '
        'txtDesc
        '
        Me.txtDesc.Location = New System.Drawing.Point(110, 38)
        Me.txtDesc.MaxLength = 30
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(230, 20)
        Me.txtDesc.TabIndex = 3
        '
        'lblMaschera
        '
        Me.lblMaschera.AutoSize = True
        Me.lblMaschera.Location = New System.Drawing.Point(12, 67)
        Me.lblMaschera.Name = "lblMaschera"
        Me.lblMaschera.Size = New System.Drawing.Size(45, 13)
        Me.lblMaschera.TabIndex = 4
        Me.lblMaschera.Text = "Formato"
        '
        'txtMaschera
        '
        Me.txtMaschera.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.txtMaschera.Location = New System.Drawing.Point(110, 64)
        Me.txtMaschera.MaxLength = 65
        Me.txtMaschera.Name = "txtMaschera"
        Me.txtMaschera.Size = New System.Drawing.Size(470, 20)
        Me.txtMaschera.TabIndex = 5
        '
        'lblEntrata
        '
        Me.lblEntrata.AutoSize = True
        Me.lblEntrata.Location = New System.Drawing.Point(12, 93)
        Me.lblEntrata.Name = "lblEntrata"
        Me.lblEntrata.Size = New System.Drawing.Size(80, 13)
        Me.lblEntrata.TabIndex = 6
        Me.lblEntrata.Text = "Codice entrata:"
        '
        'txtEntrata
        '
        Me.txtEntrata.Location = New System.Drawing.Point(110, 90)
        Me.txtEntrata.MaxLength = 3
        Me.txtEntrata.Name = "txtEntrata"
        Me.txtEntrata.Size = New System.Drawing.Size(40, 20)
        Me.txtEntrata.TabIndex = 7
        '
        'lblUscita
        '
        Me.lblUscita.AutoSize = True
        Me.lblUscita.Location = New System.Drawing.Point(190, 93)
        Me.lblUscita.Name = "lblUscita"
        Me.lblUscita.Size = New System.Drawing.Size(76, 13)
        Me.lblUscita.TabIndex = 8
        Me.lblUscita.Text = "Codice uscita:"
        '
        'txtUscita
        '
        Me.txtUscita.Location = New System.Drawing.Point(300, 90)
        Me.txtUscita.MaxLength = 3
        Me.txtUscita.Name = "txtUscita"
        Me.txtUscita.Size = New System.Drawing.Size(40, 20)
        Me.txtUscita.TabIndex = 9
        '
        'lblLegenda
        '
        Me.lblLegenda.Location = New System.Drawing.Point(12, 120)
        Me.lblLegenda.Name = "lblLegenda"
        Me.lblLegenda.Size = New System.Drawing.Size(568, 45)
        Me.lblLegenda.TabIndex = 10
        '
        'cmdSalva
        '
        Me.cmdSalva.Location = New System.Drawing.Point(190, 172)
        Me.cmdSalva.Name = "cmdSalva"
        Me.cmdSalva.Size = New System.Drawing.Size(75, 23)
        Me.cmdSalva.TabIndex = 11
        Me.cmdSalva.Text = "Salva"
        Me.cmdSalva.UseVisualStyleBackColor = True
        '
        'cmdAnnulla
        '
        Me.cmdAnnulla.Location = New System.Drawing.Point(321, 172)
        Me.cmdAnnulla.Name = "cmdAnnulla"
        Me.cmdAnnulla.Size = New System.Drawing.Size(75, 23)
        Me.cmdAnnulla.TabIndex = 12
        Me.cmdAnnulla.Text = "Annulla"
        Me.cmdAnnulla.UseVisualStyleBackColor = True
        '
        'frmCreaTrc
        '
        Me.AcceptButton = Me.cmdSalva
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdAnnulla
        Me.ClientSize = New System.Drawing.Size(592, 207)
        Me.Controls.Add(Me.cmdAnnulla)
        Me.Controls.Add(Me.cmdSalva)
        Me.Controls.Add(Me.lblLegenda)
        Me.Controls.Add(Me.txtUscita)
        Me.Controls.Add(Me.lblUscita)
        Me.Controls.Add(Me.txtEntrata)
        Me.Controls.Add(Me.lblEntrata)
        Me.Controls.Add(Me.txtMaschera)
        Me.Controls.Add(Me.lblMaschera)
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me.lblDesc)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.lblNome)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCreaTrc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Formato Acquisizione"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblNome As System.Windows.Forms.Label
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents lblMaschera As System.Windows.Forms.Label
    Friend WithEvents txtMaschera As System.Windows.Forms.TextBox
    Friend WithEvents lblEntrata As System.Windows.Forms.Label
    Friend WithEvents txtEntrata As System.Windows.Forms.TextBox
    Friend WithEvents lblUscita As System.Windows.Forms.Label
    Friend WithEvents txtUscita As System.Windows.Forms.TextBox
    Friend WithEvents lblLegenda As System.Windows.Forms.Label
    Friend WithEvents cmdSalva As System.Windows.Forms.Button
    Friend WithEvents cmdAnnulla As System.Windows.Forms.Button
End Class
