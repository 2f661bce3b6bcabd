<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParametri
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParametri))
        Me.txtZGATE = New System.Windows.Forms.TextBox
        Me.FileDLG = New System.Windows.Forms.OpenFileDialog
        Me.cmdCerca = New System.Windows.Forms.Button
        Me.txtPathFile = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblZgate = New System.Windows.Forms.Label
        Me.lblWorkFolder = New System.Windows.Forms.Label
        Me.btnPathFile = New System.Windows.Forms.Button
        Me.chkWcmdGong = New System.Windows.Forms.CheckBox
        Me.FileWCMD = New System.Windows.Forms.OpenFileDialog
        Me.cmblang = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txtZGATE
        '
        Me.txtZGATE.Location = New System.Drawing.Point(25, 33)
        Me.txtZGATE.Name = "txtZGATE"
        Me.txtZGATE.Size = New System.Drawing.Size(304, 20)
        Me.txtZGATE.TabIndex = 0
        '
        'FileDLG
        '
        Me.FileDLG.FileName = "OpenFile1"
        '
        'cmdCerca
        '
        Me.cmdCerca.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdCerca.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCerca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCerca.Image = CType(resources.GetObject("cmdCerca.Image"), System.Drawing.Image)
        Me.cmdCerca.Location = New System.Drawing.Point(335, 32)
        Me.cmdCerca.Name = "cmdCerca"
        Me.cmdCerca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCerca.Size = New System.Drawing.Size(27, 21)
        Me.cmdCerca.TabIndex = 6
        Me.cmdCerca.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCerca.UseVisualStyleBackColor = False
        '
        'txtPathFile
        '
        Me.txtPathFile.Enabled = False
        Me.txtPathFile.Location = New System.Drawing.Point(25, 141)
        Me.txtPathFile.Name = "txtPathFile"
        Me.txtPathFile.Size = New System.Drawing.Size(304, 20)
        Me.txtPathFile.TabIndex = 8
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(80, 169)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 10
        Me.btnSave.Text = "&Salva"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(206, 169)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "&Annulla"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblZgate
        '
        Me.lblZgate.Location = New System.Drawing.Point(25, 7)
        Me.lblZgate.Name = "lblZgate"
        Me.lblZgate.Size = New System.Drawing.Size(304, 22)
        Me.lblZgate.TabIndex = 12
        Me.lblZgate.Text = "Percorso File Z-GATE.ini:"
        Me.lblZgate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWorkFolder
        '
        Me.lblWorkFolder.Enabled = False
        Me.lblWorkFolder.Location = New System.Drawing.Point(25, 114)
        Me.lblWorkFolder.Name = "lblWorkFolder"
        Me.lblWorkFolder.Size = New System.Drawing.Size(306, 22)
        Me.lblWorkFolder.TabIndex = 13
        Me.lblWorkFolder.Text = "Percorso File wcmdgong"
        Me.lblWorkFolder.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPathFile
        '
        Me.btnPathFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnPathFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnPathFile.Enabled = False
        Me.btnPathFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPathFile.Image = CType(resources.GetObject("btnPathFile.Image"), System.Drawing.Image)
        Me.btnPathFile.Location = New System.Drawing.Point(335, 141)
        Me.btnPathFile.Name = "btnPathFile"
        Me.btnPathFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnPathFile.Size = New System.Drawing.Size(27, 21)
        Me.btnPathFile.TabIndex = 9
        Me.btnPathFile.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPathFile.UseVisualStyleBackColor = False
        '
        'chkWcmdGong
        '
        Me.chkWcmdGong.Location = New System.Drawing.Point(28, 93)
        Me.chkWcmdGong.Name = "chkWcmdGong"
        Me.chkWcmdGong.Size = New System.Drawing.Size(303, 17)
        Me.chkWcmdGong.TabIndex = 14
        Me.chkWcmdGong.Text = "Abilita Trasmissione Dati a wcmdgong"
        Me.chkWcmdGong.UseVisualStyleBackColor = True
        '
        'FileWCMD
        '
        Me.FileWCMD.FileName = "OpenFile1"
        '
        'cmblang
        '
        Me.cmblang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmblang.FormattingEnabled = True
        Me.cmblang.Location = New System.Drawing.Point(111, 63)
        Me.cmblang.Name = "cmblang"
        Me.cmblang.Size = New System.Drawing.Size(216, 21)
        Me.cmblang.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(25, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 18)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Language:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmParametri
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(375, 201)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmblang)
        Me.Controls.Add(Me.chkWcmdGong)
        Me.Controls.Add(Me.lblWorkFolder)
        Me.Controls.Add(Me.lblZgate)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnPathFile)
        Me.Controls.Add(Me.txtPathFile)
        Me.Controls.Add(Me.cmdCerca)
        Me.Controls.Add(Me.txtZGATE)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "frmParametri"
        Me.Text = "Configurazione Client"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtZGATE As System.Windows.Forms.TextBox
    Friend WithEvents FileDLG As System.Windows.Forms.OpenFileDialog
    Public WithEvents cmdCerca As System.Windows.Forms.Button
    Friend WithEvents txtPathFile As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblZgate As System.Windows.Forms.Label
    Friend WithEvents lblWorkFolder As System.Windows.Forms.Label
    Public WithEvents btnPathFile As System.Windows.Forms.Button
    Friend WithEvents chkWcmdGong As System.Windows.Forms.CheckBox
    Friend WithEvents FileWCMD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmblang As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
