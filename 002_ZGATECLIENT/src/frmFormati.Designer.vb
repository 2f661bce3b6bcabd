<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFormati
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFormati))
        Me.lstTracciati = New System.Windows.Forms.ListView()
        Me.clmNome = New System.Windows.Forms.ColumnHeader()
        Me.clmDesc = New System.Windows.Forms.ColumnHeader()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdMod = New System.Windows.Forms.Button()
        Me.cmdDel = New System.Windows.Forms.Button()
        Me.cmdAnnulla = New System.Windows.Forms.Button()
        Me.cmdSalva = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lstTracciati
        '
        Me.lstTracciati.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmNome, Me.clmDesc})
        Me.lstTracciati.FullRowSelect = True
        Me.lstTracciati.HideSelection = False
        Me.lstTracciati.Location = New System.Drawing.Point(2, 4)
        Me.lstTracciati.MultiSelect = False
        Me.lstTracciati.Name = "lstTracciati"
        Me.lstTracciati.Size = New System.Drawing.Size(387, 269)
        Me.lstTracciati.TabIndex = 0
        Me.lstTracciati.UseCompatibleStateImageBehavior = False
        Me.lstTracciati.View = System.Windows.Forms.View.Details
        '
        'clmNome
        '
        Me.clmNome.Text = "Nome"
        Me.clmNome.Width = 120
        '
        'clmDesc
        '
        Me.clmDesc.Text = "Descrizione"
        Me.clmDesc.Width = 262
        '
        'cmdNew
        '
        Me.cmdNew.Location = New System.Drawing.Point(403, 68)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(75, 23)
        Me.cmdNew.TabIndex = 3
        Me.cmdNew.Text = "Nuovo"
        Me.cmdNew.UseVisualStyleBackColor = True
        '
        'cmdMod
        '
        Me.cmdMod.Location = New System.Drawing.Point(403, 122)
        Me.cmdMod.Name = "cmdMod"
        Me.cmdMod.Size = New System.Drawing.Size(75, 23)
        Me.cmdMod.TabIndex = 4
        Me.cmdMod.Text = "Modifica"
        Me.cmdMod.UseVisualStyleBackColor = True
        '
        'cmdDel
        '
        Me.cmdDel.Location = New System.Drawing.Point(403, 178)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.Size = New System.Drawing.Size(75, 23)
        Me.cmdDel.TabIndex = 5
        Me.cmdDel.Text = "Elimina"
        Me.cmdDel.UseVisualStyleBackColor = True
        '
        'cmdAnnulla
        '
        Me.cmdAnnulla.Location = New System.Drawing.Point(257, 279)
        Me.cmdAnnulla.Name = "cmdAnnulla"
        Me.cmdAnnulla.Size = New System.Drawing.Size(75, 23)
        Me.cmdAnnulla.TabIndex = 6
        Me.cmdAnnulla.Text = "Annulla"
        Me.cmdAnnulla.UseVisualStyleBackColor = True
        '
        'cmdSalva
        '
        Me.cmdSalva.Location = New System.Drawing.Point(126, 279)
        Me.cmdSalva.Name = "cmdSalva"
        Me.cmdSalva.Size = New System.Drawing.Size(75, 23)
        Me.cmdSalva.TabIndex = 7
        Me.cmdSalva.Text = "Salva"
        Me.cmdSalva.UseVisualStyleBackColor = True
        '
        'frmFormati
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(497, 311)
        Me.Controls.Add(Me.cmdSalva)
        Me.Controls.Add(Me.cmdAnnulla)
        Me.Controls.Add(Me.cmdDel)
        Me.Controls.Add(Me.cmdMod)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.lstTracciati)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmFormati"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Elenco Formati Acquisizione"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstTracciati As System.Windows.Forms.ListView
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdMod As System.Windows.Forms.Button
    Friend WithEvents cmdDel As System.Windows.Forms.Button
    Friend WithEvents clmNome As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmDesc As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdAnnulla As System.Windows.Forms.Button
    Friend WithEvents cmdSalva As System.Windows.Forms.Button
End Class
