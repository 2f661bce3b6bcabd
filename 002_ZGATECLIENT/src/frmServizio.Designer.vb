<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmServizio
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmServizio))
    Me.cmdSalva = New System.Windows.Forms.Button()
    Me.cmdAnnulla = New System.Windows.Forms.Button()
    Me.txtPorta = New System.Windows.Forms.TextBox()
    Me.txtIP = New System.Windows.Forms.TextBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.GroupBox2 = New System.Windows.Forms.GroupBox()
    Me.chkTCP_ENABLED = New System.Windows.Forms.CheckBox()
    Me.txtTCP_PORT = New System.Windows.Forms.TextBox()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.txtTCP_IP = New System.Windows.Forms.TextBox()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.grpGONG = New System.Windows.Forms.GroupBox()
    Me.lblmin = New System.Windows.Forms.Label()
    Me.txtWCMDTIME = New System.Windows.Forms.TextBox()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.grpZportal = New System.Windows.Forms.GroupBox()
    Me.chkSSL = New System.Windows.Forms.CheckBox()
    Me.GroupBox1.SuspendLayout()
    Me.GroupBox2.SuspendLayout()
    Me.grpGONG.SuspendLayout()
    Me.grpZportal.SuspendLayout()
    Me.SuspendLayout()
    '
    'cmdSalva
    '
    Me.cmdSalva.Location = New System.Drawing.Point(74, 272)
    Me.cmdSalva.Name = "cmdSalva"
    Me.cmdSalva.Size = New System.Drawing.Size(75, 23)
    Me.cmdSalva.TabIndex = 11
    Me.cmdSalva.Text = "Salva"
    Me.cmdSalva.UseVisualStyleBackColor = True
    '
    'cmdAnnulla
    '
    Me.cmdAnnulla.Location = New System.Drawing.Point(238, 272)
    Me.cmdAnnulla.Name = "cmdAnnulla"
    Me.cmdAnnulla.Size = New System.Drawing.Size(75, 23)
    Me.cmdAnnulla.TabIndex = 10
    Me.cmdAnnulla.Text = "Annulla"
    Me.cmdAnnulla.UseVisualStyleBackColor = True
    '
    'txtPorta
    '
    Me.txtPorta.Location = New System.Drawing.Point(55, 23)
    Me.txtPorta.Name = "txtPorta"
    Me.txtPorta.Size = New System.Drawing.Size(100, 20)
    Me.txtPorta.TabIndex = 12
    '
    'txtIP
    '
    Me.txtIP.Location = New System.Drawing.Point(239, 23)
    Me.txtIP.Name = "txtIP"
    Me.txtIP.Size = New System.Drawing.Size(100, 20)
    Me.txtIP.TabIndex = 13
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(14, 26)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(35, 13)
    Me.Label1.TabIndex = 14
    Me.Label1.Text = "Porta:"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(172, 26)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(61, 13)
    Me.Label2.TabIndex = 15
    Me.Label2.Text = "Indirizzo IP:"
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.txtPorta)
    Me.GroupBox1.Controls.Add(Me.Label2)
    Me.GroupBox1.Controls.Add(Me.txtIP)
    Me.GroupBox1.Controls.Add(Me.Label1)
    Me.GroupBox1.Location = New System.Drawing.Point(22, 9)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(357, 57)
    Me.GroupBox1.TabIndex = 16
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "HTTP - Z-GATE"
    '
    'GroupBox2
    '
    Me.GroupBox2.Controls.Add(Me.chkTCP_ENABLED)
    Me.GroupBox2.Controls.Add(Me.txtTCP_PORT)
    Me.GroupBox2.Controls.Add(Me.Label3)
    Me.GroupBox2.Controls.Add(Me.txtTCP_IP)
    Me.GroupBox2.Controls.Add(Me.Label4)
    Me.GroupBox2.Location = New System.Drawing.Point(22, 72)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(357, 79)
    Me.GroupBox2.TabIndex = 17
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "TCP - E-LINK"
    '
    'chkTCP_ENABLED
    '
    Me.chkTCP_ENABLED.Location = New System.Drawing.Point(17, 19)
    Me.chkTCP_ENABLED.Name = "chkTCP_ENABLED"
    Me.chkTCP_ENABLED.Size = New System.Drawing.Size(322, 21)
    Me.chkTCP_ENABLED.TabIndex = 16
    Me.chkTCP_ENABLED.Text = "Abilita Listener TCP (E-Link)"
    Me.chkTCP_ENABLED.UseVisualStyleBackColor = True
    '
    'txtTCP_PORT
    '
    Me.txtTCP_PORT.Location = New System.Drawing.Point(55, 46)
    Me.txtTCP_PORT.Name = "txtTCP_PORT"
    Me.txtTCP_PORT.Size = New System.Drawing.Size(100, 20)
    Me.txtTCP_PORT.TabIndex = 12
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(172, 49)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(61, 13)
    Me.Label3.TabIndex = 15
    Me.Label3.Text = "Indirizzo IP:"
    '
    'txtTCP_IP
    '
    Me.txtTCP_IP.Location = New System.Drawing.Point(239, 46)
    Me.txtTCP_IP.Name = "txtTCP_IP"
    Me.txtTCP_IP.Size = New System.Drawing.Size(100, 20)
    Me.txtTCP_IP.TabIndex = 13
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Location = New System.Drawing.Point(14, 49)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(35, 13)
    Me.Label4.TabIndex = 14
    Me.Label4.Text = "Porta:"
    '
    'grpGONG
    '
    Me.grpGONG.Controls.Add(Me.lblmin)
    Me.grpGONG.Controls.Add(Me.txtWCMDTIME)
    Me.grpGONG.Controls.Add(Me.Label6)
    Me.grpGONG.Location = New System.Drawing.Point(22, 157)
    Me.grpGONG.Name = "grpGONG"
    Me.grpGONG.Size = New System.Drawing.Size(357, 58)
    Me.grpGONG.TabIndex = 18
    Me.grpGONG.TabStop = False
    Me.grpGONG.Text = "GONG - WCMDGONG"
    '
    'lblmin
    '
    Me.lblmin.AutoSize = True
    Me.lblmin.Location = New System.Drawing.Point(224, 25)
    Me.lblmin.Name = "lblmin"
    Me.lblmin.Size = New System.Drawing.Size(32, 13)
    Me.lblmin.TabIndex = 15
    Me.lblmin.Text = "(min.)"
    '
    'txtWCMDTIME
    '
    Me.txtWCMDTIME.Location = New System.Drawing.Point(118, 22)
    Me.txtWCMDTIME.Name = "txtWCMDTIME"
    Me.txtWCMDTIME.Size = New System.Drawing.Size(100, 20)
    Me.txtWCMDTIME.TabIndex = 12
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.Location = New System.Drawing.Point(14, 25)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(104, 13)
    Me.Label6.TabIndex = 14
    Me.Label6.Text = "Intervallo KeepAlive:"
    '
    'grpZportal
    '
    Me.grpZportal.Controls.Add(Me.chkSSL)
    Me.grpZportal.Location = New System.Drawing.Point(22, 222)
    Me.grpZportal.Name = "grpZportal"
    Me.grpZportal.Size = New System.Drawing.Size(357, 44)
    Me.grpZportal.TabIndex = 19
    Me.grpZportal.TabStop = False
    Me.grpZportal.Text = "Z-PORTAL"
    '
    'chkSSL
    '
    Me.chkSSL.AutoSize = True
    Me.chkSSL.Location = New System.Drawing.Point(17, 19)
    Me.chkSSL.Name = "chkSSL"
    Me.chkSSL.Size = New System.Drawing.Size(180, 17)
    Me.chkSSL.TabIndex = 0
    Me.chkSSL.Text = "Esclusione Validazione Certificati"
    Me.chkSSL.UseVisualStyleBackColor = True
    '
    'frmServizio
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(405, 308)
    Me.Controls.Add(Me.grpZportal)
    Me.Controls.Add(Me.grpGONG)
    Me.Controls.Add(Me.GroupBox2)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.cmdSalva)
    Me.Controls.Add(Me.cmdAnnulla)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
    Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
    Me.Name = "frmServizio"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Configurazione Servizio"
    Me.GroupBox1.ResumeLayout(false)
    Me.GroupBox1.PerformLayout
    Me.GroupBox2.ResumeLayout(false)
    Me.GroupBox2.PerformLayout
    Me.grpGONG.ResumeLayout(false)
    Me.grpGONG.PerformLayout
    Me.grpZportal.ResumeLayout(false)
    Me.grpZportal.PerformLayout
    Me.ResumeLayout(false)

End Sub
    Friend WithEvents cmdSalva As System.Windows.Forms.Button
    Friend WithEvents cmdAnnulla As System.Windows.Forms.Button
    Friend WithEvents txtPorta As System.Windows.Forms.TextBox
    Friend WithEvents txtIP As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTCP_PORT As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTCP_IP As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents grpGONG As System.Windows.Forms.GroupBox
    Friend WithEvents txtWCMDTIME As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkTCP_ENABLED As System.Windows.Forms.CheckBox
    Friend WithEvents lblmin As System.Windows.Forms.Label
    Friend WithEvents grpZportal As System.Windows.Forms.GroupBox
    Friend WithEvents chkSSL As System.Windows.Forms.CheckBox
End Class
