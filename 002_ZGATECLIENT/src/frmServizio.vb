''' <summary>
''' Settings form that fills its controls from the GLOBAL section of ZGATE_File_INI, with captions
''' taken from aLingue entries. Saving writes every value back only when the TCP and HTTP ports
''' differ and the user confirms. Declining the confirmation reloads the stored values into the
''' controls instead. The TCP checkbox decides whether the TCP address and port fields can be
''' edited, both at load time and whenever it is toggled. The keep-alive group appears only when
''' cmdgong.prm sits next to the INI file.
''' </summary>
Public Class frmServizio
    Private Sub frmServizio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = aLingue(9)
        cmdSalva.Text = aLingue(3)
        cmdAnnulla.Text = aLingue(4)

        Label1.Text = aLingue(8)
        Label2.Text = aLingue(23)

        Label4.Text = aLingue(8)
        Label3.Text = aLingue(23)

        txtPorta.Text = GetINIString("HTTP_PORT", "80", "GLOBAL", ZGATE_File_INI)
        txtIP.Text = GetINIString("HTTP_IP", "*", "GLOBAL", ZGATE_File_INI)

        ' Only the exact value "Y" enables TCP; a missing key reads as "" and leaves both TCP
        ' fields disabled.
        If GetINIString("TCP_ENABLED", "", "GLOBAL", ZGATE_File_INI) = "Y" Then
            chkTCP_ENABLED.Checked = True
            txtTCP_IP.Enabled = True
            txtTCP_PORT.Enabled = True
        Else
            chkTCP_ENABLED.Checked = False
            txtTCP_IP.Enabled = False
            txtTCP_PORT.Enabled = False
        End If

        ' A checked chkSSL corresponds to SSL_DISABLED = "Y", so ticking the box turns SSL off.
        If GetINIString("SSL_DISABLED", "", "GLOBAL", ZGATE_File_INI) = "Y" Then
            chkSSL.Checked = True
        Else
            chkSSL.Checked = False
        End If

        txtTCP_PORT.Text = GetINIString("TCP_PORT", "", "GLOBAL", ZGATE_File_INI)
        txtWCMDTIME.Text = GetINIString("GNG_KEEP_ALIVE_INTERVAL", "1", "GLOBAL", ZGATE_File_INI)

        txtTCP_IP.Text = GetINIString("TCP_IP", "", "GLOBAL", ZGATE_File_INI)

        'VERIFICA SE ESISTE NELLA DIRECTORY CONFIG IL FILE CMDGONG.PRM
        If System.IO.File.Exists(System.IO.Path.GetDirectoryName(ZGATE_File_INI) & "\" & "cmdgong.prm") = False Then
            grpGONG.Visible = False
        Else
            grpGONG.Visible = True
        End If

    End Sub

    Private Sub cmdAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click
        Me.Close()
    End Sub

    Private Sub cmdSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalva.Click
        ' The ports are compared as text, so "80" against "80" is rejected while "80" against
        ' "080" passes.
        If txtTCP_PORT.Text <> txtPorta.Text Then
            If MsgBox(aLingue(41), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                WriteINIString("GLOBAL", "HTTP_PORT", txtPorta.Text, ZGATE_File_INI)
                WriteINIString("GLOBAL", "HTTP_IP", txtIP.Text, ZGATE_File_INI)
                WriteINIString("GLOBAL", "GNG_KEEP_ALIVE_INTERVAL", txtWCMDTIME.Text, ZGATE_File_INI)
                WriteINIString("GLOBAL", "TCP_PORT", txtTCP_PORT.Text, ZGATE_File_INI)
                WriteINIString("GLOBAL", "TCP_IP", txtTCP_IP.Text, ZGATE_File_INI)
                ' Checkbox states are stored as "Y" or "N", the same values that Load tests for.
                WriteINIString("GLOBAL", "TCP_ENABLED", IIf(chkTCP_ENABLED.Checked = True, "Y", "N"), ZGATE_File_INI)
                WriteINIString("GLOBAL", "SSL_DISABLED", IIf(chkSSL.Checked = True, "Y", "N"), ZGATE_File_INI)
            Else
                ' Answering No discards the edits by rereading every key, and the form stays open.
                txtPorta.Text = GetINIString("HTTP_PORT", "80", "GLOBAL", ZGATE_File_INI)
                txtIP.Text = GetINIString("HTTP_IP", "*", "GLOBAL", ZGATE_File_INI)
                If GetINIString("TCP_ENABLED", "", "GLOBAL", ZGATE_File_INI) = "Y" Then
                    chkTCP_ENABLED.Checked = True
                    txtTCP_IP.Enabled = True
                    txtTCP_PORT.Enabled = True
                Else
                    chkTCP_ENABLED.Checked = False
                    txtTCP_IP.Enabled = False
                    txtTCP_PORT.Enabled = False

                End If
                If GetINIString("SSL_DISABLED", "", "GLOBAL", ZGATE_File_INI) = "Y" Then
                    chkSSL.Checked = True
                Else
                    chkSSL.Checked = False

                End If

                txtTCP_PORT.Text = GetINIString("TCP_PORT", "", "GLOBAL", ZGATE_File_INI)
                txtTCP_IP.Text = GetINIString("TCP_IP", "127.0.0.1", "GLOBAL", ZGATE_File_INI)
                txtWCMDTIME.Text = GetINIString("GNG_KEEP_ALIVE_INTERVAL", "1", "GLOBAL", ZGATE_File_INI)
            End If
        Else
            ' When the two ports match, nothing is written to the INI file.
            MsgBox("Porta non valida")
        End If
    End Sub

    ''' <summary>
    ''' Keeps the TCP fields in step with the checkbox; this also runs when Load sets Checked and
    ''' the value changes.
    ''' </summary>
    Private Sub chkTCP_ENABLED_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTCP_ENABLED.CheckedChanged
        If chkTCP_ENABLED.Checked = True Then
            txtTCP_IP.Enabled = True
            txtTCP_PORT.Enabled = True
        Else
            txtTCP_IP.Enabled = False
            txtTCP_PORT.Enabled = False

        End If
    End Sub
End Class
