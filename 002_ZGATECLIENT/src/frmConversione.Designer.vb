<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConversione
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
        Me.gb_import = New System.Windows.Forms.GroupBox
        Me.btn_ofd = New System.Windows.Forms.Button
        Me.lbl_format1 = New System.Windows.Forms.Label
        Me.lbl_perc1 = New System.Windows.Forms.Label
        Me.tb_ofd = New System.Windows.Forms.TextBox
        Me.cb_format_input = New System.Windows.Forms.ComboBox
        Me.gb_export = New System.Windows.Forms.GroupBox
        Me.cb_Terminale = New System.Windows.Forms.ComboBox
        Me.cb_forzaTerm = New System.Windows.Forms.CheckBox
        Me.btn_sfd = New System.Windows.Forms.Button
        Me.lbl_format2 = New System.Windows.Forms.Label
        Me.lbl_perc2 = New System.Windows.Forms.Label
        Me.tb_sfd = New System.Windows.Forms.TextBox
        Me.cb_format_export = New System.Windows.Forms.ComboBox
        Me.btn_export = New System.Windows.Forms.Button
        Me.ofd = New System.Windows.Forms.OpenFileDialog
        Me.sfd = New System.Windows.Forms.SaveFileDialog
        Me.Pnl_Progress = New System.Windows.Forms.Panel
        Me.btn_exit = New System.Windows.Forms.Button
        Me.Pb = New System.Windows.Forms.ProgressBar
        Me.dtp = New System.Windows.Forms.DateTimePicker
        Me.cb_forzadata = New System.Windows.Forms.CheckBox
        Me.gb_import.SuspendLayout()
        Me.gb_export.SuspendLayout()
        Me.Pnl_Progress.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb_import
        '
        Me.gb_import.Controls.Add(Me.btn_ofd)
        Me.gb_import.Controls.Add(Me.lbl_format1)
        Me.gb_import.Controls.Add(Me.lbl_perc1)
        Me.gb_import.Controls.Add(Me.tb_ofd)
        Me.gb_import.Controls.Add(Me.cb_format_input)
        Me.gb_import.Location = New System.Drawing.Point(12, 12)
        Me.gb_import.Name = "gb_import"
        Me.gb_import.Size = New System.Drawing.Size(559, 56)
        Me.gb_import.TabIndex = 0
        Me.gb_import.TabStop = False
        Me.gb_import.Text = "File input:"
        '
        'btn_ofd
        '
        Me.btn_ofd.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_ofd.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn_ofd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn_ofd.Location = New System.Drawing.Point(314, 23)
        Me.btn_ofd.Name = "btn_ofd"
        Me.btn_ofd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btn_ofd.Size = New System.Drawing.Size(27, 21)
        Me.btn_ofd.TabIndex = 5
        Me.btn_ofd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_ofd.UseVisualStyleBackColor = False
        '
        'lbl_format1
        '
        Me.lbl_format1.AutoSize = True
        Me.lbl_format1.Location = New System.Drawing.Point(371, 26)
        Me.lbl_format1.Name = "lbl_format1"
        Me.lbl_format1.Size = New System.Drawing.Size(48, 13)
        Me.lbl_format1.TabIndex = 4
        Me.lbl_format1.Text = "Formato:"
        Me.lbl_format1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_perc1
        '
        Me.lbl_perc1.AutoSize = True
        Me.lbl_perc1.Location = New System.Drawing.Point(32, 26)
        Me.lbl_perc1.Name = "lbl_perc1"
        Me.lbl_perc1.Size = New System.Drawing.Size(52, 13)
        Me.lbl_perc1.TabIndex = 3
        Me.lbl_perc1.Text = "Percorso:"
        Me.lbl_perc1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tb_ofd
        '
        Me.tb_ofd.Location = New System.Drawing.Point(90, 23)
        Me.tb_ofd.Name = "tb_ofd"
        Me.tb_ofd.Size = New System.Drawing.Size(217, 20)
        Me.tb_ofd.TabIndex = 2
        '
        'cb_format_input
        '
        Me.cb_format_input.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_format_input.FormattingEnabled = True
        Me.cb_format_input.Location = New System.Drawing.Point(425, 23)
        Me.cb_format_input.Name = "cb_format_input"
        Me.cb_format_input.Size = New System.Drawing.Size(114, 21)
        Me.cb_format_input.TabIndex = 1
        '
        'gb_export
        '
        Me.gb_export.Controls.Add(Me.cb_forzadata)
        Me.gb_export.Controls.Add(Me.dtp)
        Me.gb_export.Controls.Add(Me.cb_Terminale)
        Me.gb_export.Controls.Add(Me.cb_forzaTerm)
        Me.gb_export.Controls.Add(Me.btn_sfd)
        Me.gb_export.Controls.Add(Me.lbl_format2)
        Me.gb_export.Controls.Add(Me.lbl_perc2)
        Me.gb_export.Controls.Add(Me.tb_sfd)
        Me.gb_export.Controls.Add(Me.cb_format_export)
        Me.gb_export.Location = New System.Drawing.Point(12, 74)
        Me.gb_export.Name = "gb_export"
        Me.gb_export.Size = New System.Drawing.Size(559, 78)
        Me.gb_export.TabIndex = 1
        Me.gb_export.TabStop = False
        Me.gb_export.Text = "File destinazione:"
        '
        'cb_Terminale
        '
        Me.cb_Terminale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_Terminale.Enabled = False
        Me.cb_Terminale.FormattingEnabled = True
        Me.cb_Terminale.Location = New System.Drawing.Point(374, 50)
        Me.cb_Terminale.Name = "cb_Terminale"
        Me.cb_Terminale.Size = New System.Drawing.Size(165, 21)
        Me.cb_Terminale.TabIndex = 7
        '
        'cb_forzaTerm
        '
        Me.cb_forzaTerm.AutoSize = True
        Me.cb_forzaTerm.Location = New System.Drawing.Point(259, 52)
        Me.cb_forzaTerm.Name = "cb_forzaTerm"
        Me.cb_forzaTerm.Size = New System.Drawing.Size(109, 17)
        Me.cb_forzaTerm.TabIndex = 6
        Me.cb_forzaTerm.Text = "Forza nr terminale"
        Me.cb_forzaTerm.UseVisualStyleBackColor = True
        '
        'btn_sfd
        '
        Me.btn_sfd.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_sfd.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn_sfd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn_sfd.Location = New System.Drawing.Point(314, 22)
        Me.btn_sfd.Name = "btn_sfd"
        Me.btn_sfd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btn_sfd.Size = New System.Drawing.Size(27, 21)
        Me.btn_sfd.TabIndex = 5
        Me.btn_sfd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_sfd.UseVisualStyleBackColor = False
        '
        'lbl_format2
        '
        Me.lbl_format2.AutoSize = True
        Me.lbl_format2.Location = New System.Drawing.Point(371, 26)
        Me.lbl_format2.Name = "lbl_format2"
        Me.lbl_format2.Size = New System.Drawing.Size(48, 13)
        Me.lbl_format2.TabIndex = 4
        Me.lbl_format2.Text = "Formato:"
        Me.lbl_format2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_perc2
        '
        Me.lbl_perc2.AutoSize = True
        Me.lbl_perc2.Location = New System.Drawing.Point(32, 26)
        Me.lbl_perc2.Name = "lbl_perc2"
        Me.lbl_perc2.Size = New System.Drawing.Size(52, 13)
        Me.lbl_perc2.TabIndex = 3
        Me.lbl_perc2.Text = "Percorso:"
        Me.lbl_perc2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tb_sfd
        '
        Me.tb_sfd.Location = New System.Drawing.Point(90, 23)
        Me.tb_sfd.Name = "tb_sfd"
        Me.tb_sfd.Size = New System.Drawing.Size(217, 20)
        Me.tb_sfd.TabIndex = 2
        '
        'cb_format_export
        '
        Me.cb_format_export.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_format_export.FormattingEnabled = True
        Me.cb_format_export.Location = New System.Drawing.Point(425, 23)
        Me.cb_format_export.Name = "cb_format_export"
        Me.cb_format_export.Size = New System.Drawing.Size(114, 21)
        Me.cb_format_export.TabIndex = 1
        '
        'btn_export
        '
        Me.btn_export.Location = New System.Drawing.Point(129, 154)
        Me.btn_export.Name = "btn_export"
        Me.btn_export.Size = New System.Drawing.Size(75, 23)
        Me.btn_export.TabIndex = 2
        Me.btn_export.Text = "Export"
        Me.btn_export.UseVisualStyleBackColor = True
        '
        'Pnl_Progress
        '
        Me.Pnl_Progress.Controls.Add(Me.btn_export)
        Me.Pnl_Progress.Controls.Add(Me.btn_exit)
        Me.Pnl_Progress.Controls.Add(Me.Pb)
        Me.Pnl_Progress.Location = New System.Drawing.Point(12, 12)
        Me.Pnl_Progress.Name = "Pnl_Progress"
        Me.Pnl_Progress.Size = New System.Drawing.Size(562, 177)
        Me.Pnl_Progress.TabIndex = 3
        '
        'btn_exit
        '
        Me.btn_exit.Location = New System.Drawing.Point(331, 154)
        Me.btn_exit.Name = "btn_exit"
        Me.btn_exit.Size = New System.Drawing.Size(75, 23)
        Me.btn_exit.TabIndex = 1
        Me.btn_exit.Text = "Esci"
        Me.btn_exit.UseVisualStyleBackColor = True
        '
        'Pb
        '
        Me.Pb.Location = New System.Drawing.Point(21, 66)
        Me.Pb.Name = "Pb"
        Me.Pb.Size = New System.Drawing.Size(518, 23)
        Me.Pb.TabIndex = 0
        '
        'dtp
        '
        Me.dtp.Location = New System.Drawing.Point(117, 49)
        Me.dtp.Name = "dtp"
        Me.dtp.Size = New System.Drawing.Size(126, 20)
        Me.dtp.TabIndex = 8
        '
        'cb_forzadata
        '
        Me.cb_forzadata.AutoSize = True
        Me.cb_forzadata.Location = New System.Drawing.Point(30, 52)
        Me.cb_forzadata.Name = "cb_forzadata"
        Me.cb_forzadata.Size = New System.Drawing.Size(79, 17)
        Me.cb_forzadata.TabIndex = 9
        Me.cb_forzadata.Text = "Forza data:"
        Me.cb_forzadata.UseVisualStyleBackColor = True
        '
        'frmConversione
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ClientSize = New System.Drawing.Size(586, 206)
        Me.Controls.Add(Me.gb_export)
        Me.Controls.Add(Me.gb_import)
        Me.Controls.Add(Me.Pnl_Progress)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConversione"
        Me.Text = "Conversione File"
        Me.gb_import.ResumeLayout(False)
        Me.gb_import.PerformLayout()
        Me.gb_export.ResumeLayout(False)
        Me.gb_export.PerformLayout()
        Me.Pnl_Progress.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gb_import As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_format1 As System.Windows.Forms.Label
    Friend WithEvents lbl_perc1 As System.Windows.Forms.Label
    Friend WithEvents tb_ofd As System.Windows.Forms.TextBox
    Friend WithEvents cb_format_input As System.Windows.Forms.ComboBox
    Friend WithEvents gb_export As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_format2 As System.Windows.Forms.Label
    Friend WithEvents lbl_perc2 As System.Windows.Forms.Label
    Friend WithEvents tb_sfd As System.Windows.Forms.TextBox
    Friend WithEvents cb_format_export As System.Windows.Forms.ComboBox
    Friend WithEvents btn_export As System.Windows.Forms.Button
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents sfd As System.Windows.Forms.SaveFileDialog
    Public WithEvents btn_ofd As System.Windows.Forms.Button
    Public WithEvents btn_sfd As System.Windows.Forms.Button
    Friend WithEvents cb_Terminale As System.Windows.Forms.ComboBox
    Friend WithEvents cb_forzaTerm As System.Windows.Forms.CheckBox
    Friend WithEvents Pnl_Progress As System.Windows.Forms.Panel
    Friend WithEvents Pb As System.Windows.Forms.ProgressBar
    Friend WithEvents btn_exit As System.Windows.Forms.Button
    Friend WithEvents dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents cb_forzadata As System.Windows.Forms.CheckBox
End Class
