' Fills the configuration form from the INI file named by ZGATE_File_INI, showing either one group
' section or one terminal section. LoadData first blanks the five exclusion rows and then branches
' on IsGruppo. The group path reads the section named by Array_Gruppi(index) through GetINIString
' and RicercaParametriINI, and enables the portal, proxy and e-mail controls. The terminal path
' reads the section named by the terminal's Mac_Address through RicercaParametriINI_Singolo,
' switches portal controls off, and shows group-level values beside empty terminal settings. Many
' controls are set only on some paths, so what they show can depend on the previous call.
Imports File = System.IO.File
Imports System.Drawing
Imports System.Windows.Forms
Partial Public Class FrmConfig
    Inherits System.Windows.Forms.Form

#Region "Private Methods"
    ''' <summary>
    ''' index points into Array_Gruppi when IsGruppo is True and into Array_TERM otherwise. Only the
    ''' group case checks the bound, so a terminal index must already be valid for Array_TERM when
    ''' this is called. Nothing is returned; every result lands in the form's controls, which both
    ''' branches read back (checkbox and radio states) to decide later steps.
    ''' </summary>
    Private Sub LoadData(ByVal index As Integer, ByVal IsGruppo As Boolean)
        ' The five exclusion rows are blanked before branching. Both branches fill a row's field,
        ' operator and condition only when its ENABLE_EXCLUDE_FORMATn value is exactly YES, so
        ' without this reset a row that is off would keep the previous section's rule. The reset
        ' also runs before the early exit below.
        txtEsclCondF1.Text = ""
        txtEsclCondF2.Text = ""
        txtEsclCondF3.Text = ""
        txtEsclCondF4.Text = ""
        txtEsclCondF5.Text = ""
        cmbEsclFieldF1.SelectedIndex = -1
        cmbEsclFieldF2.SelectedIndex = -1
        cmbEsclFieldF3.SelectedIndex = -1
        cmbEsclFieldF5.SelectedIndex = -1
        cmbEsclFieldF4.SelectedIndex = -1

        ' SelectedIndex -1 leaves a WinForms ComboBox with no selection, so the operator lists
        ' show nothing until GetIndexCMB picks an entry for an enabled row.
        cmbEsclOpF1.SelectedIndex = -1
        cmbEsclOpF2.SelectedIndex = -1
        cmbEsclOpF3.SelectedIndex = -1
        cmbEsclOpF4.SelectedIndex = -1
        cmbEsclOpF5.SelectedIndex = -1

        If IsGruppo Then
            ' Guard for the group path only. When index is at or past Array_Gruppi.Count, the
            ' method returns with just the exclusion rows cleared and every other control
            ' unchanged.
            If index >= Array_Gruppi.Count Then
                Exit Sub
            End If
            ' This method turns Timer1 on in group mode and off in terminal mode. cmbGruppo is
            ' disabled here because it is set at the end of this branch to the group's own
            ' position.
            Timer1.Enabled = True
            grpZportal.Enabled = True
            cmbGruppo.Enabled = False
            chkAbilZPORTAL.Enabled = True
            chkZPAbilGAW.Enabled = True
            grpproxy.Enabled = True
            chkProxy.Enabled = True
            ChkDatiPortal.Enabled = True
            ' Z-PORTAL_ENABLED is read again for each checkbox. Y or W checks chkAbilZPORTAL, N or
            ' empty checks chkDisZportal, W also checks ChkDatiPortal, A checks chkZPAbilGAW, and
            ' T, read further down, checks chkZPScriviDB. For example, W turns on both
            ' chkAbilZPORTAL and ChkDatiPortal. A turns on only chkZPAbilGAW, and T leaves all
            ' four of these off.
            chkAbilZPORTAL.Checked = GetINIString("Z-PORTAL_ENABLED", "", Array_Gruppi(index), ZGATE_File_INI) = "Y" Or GetINIString("Z-PORTAL_ENABLED", "", Array_Gruppi(index), ZGATE_File_INI) = "W"
            chkDisZportal.Checked = GetINIString("Z-PORTAL_ENABLED", "", Array_Gruppi(index), ZGATE_File_INI) = "N" Or GetINIString("Z-PORTAL_ENABLED", "", Array_Gruppi(index), ZGATE_File_INI) = ""
            ChkDatiPortal.Checked = GetINIString("Z-PORTAL_ENABLED", "", Array_Gruppi(index), ZGATE_File_INI) = "W"
            chkZPAbilGAW.Checked = GetINIString("Z-PORTAL_ENABLED", "", Array_Gruppi(index), ZGATE_File_INI) = "A"
            ' In A mode pnlRele is enabled, and NO_GAW_URL decides whether the URL box and its
            ' label are visible. Z-PORTAL_GAW_URL is loaded into the box in both cases, so hiding
            ' the box does not drop the stored URL. Outside A mode the panel is disabled and the
            ' URL flag and text are reset.
            If chkZPAbilGAW.Checked Then
                pnlRele.Enabled = True
                chkNOURLGAW.Checked = GetINIString("NO_GAW_URL", "", Array_Gruppi(index), ZGATE_File_INI) = "Y"
                If chkNOURLGAW.Checked Then
                    txtGawURL.Text = GetINIString("Z-PORTAL_GAW_URL", "", Array_Gruppi(index), ZGATE_File_INI)
                    txtGawURL.Visible = True
                    lblGAWURL.Visible = True
                Else
                    txtGawURL.Visible = False
                    txtGawURL.Text = GetINIString("Z-PORTAL_GAW_URL", "", Array_Gruppi(index), ZGATE_File_INI)
                    lblGAWURL.Visible = False
                End If
            Else
                pnlRele.Enabled = False
                chkNOURLGAW.Checked = False
                txtGawURL.Text = ""
                txtGawURL.Visible = False
                lblGAWURL.Visible = False
            End If
            ' Z-PORTAL_RIC_ANAG_TIME is shown only when Z-PORTAL_RIC_ANAG is Y. Otherwise the time
            ' box is emptied, even if the key holds a value.
            chkzpRicAna.Checked = GetINIString("Z-PORTAL_RIC_ANAG", "", Array_Gruppi(index), ZGATE_File_INI) = "Y"
            If chkzpRicAna.Checked = True Then
                txtzpRicAnaTIME.Text = GetINIString("Z-PORTAL_RIC_ANAG_TIME", "", Array_Gruppi(index), ZGATE_File_INI)
            Else
                txtzpRicAnaTIME.Text = ""
            End If
            ' grpWcmdGong is visible only when a cmdgong.prm file sits in the same folder as the
            ' INI file. The path is built by appending the name to IO.Path.GetDirectoryName of
            ' ZGATE_File_INI. The same test is repeated later in this branch.
            If Not File.Exists(IO.Path.GetDirectoryName(ZGATE_File_INI) & "\cmdgong.prm") Then
                grpWcmdGong.Visible = False
            Else
                grpWcmdGong.Visible = True
            End If
            ' A mode forces ChkDatiPortal on and locks it, which also keeps grpDatiPortal enabled
            ' further down. For any other mode the checkbox keeps the W-based value read above and
            ' stays editable. This step must follow the Z-PORTAL_ENABLED reads because it
            ' overrides the value they set.
            If chkZPAbilGAW.Checked Then
                ChkDatiPortal.Checked = True
                ChkDatiPortal.Enabled = False
            Else
                ChkDatiPortal.Enabled = True
            End If
            chkZPScriviDB.Enabled = True
            chkZPScriviDB.Checked = GetINIString("Z-PORTAL_ENABLED", "", Array_Gruppi(index), ZGATE_File_INI) = "T"
            ' Z-PORTAL_REGISTERED gates the registration inputs, but only when chkAbilZPORTAL or
            ' chkZPAbilGAW is on; otherwise these Enabled states stay as an earlier call left
            ' them. Empty or N enables btnRegistraGrp together with txtZPFilename, txtZPImpianto
            ' and their labels, and any other value locks them. Example: mode Y with the key empty
            ' enables all six controls, while mode A with the key set to Y disables all six.
            Dim reg As String = GetINIString("Z-PORTAL_REGISTERED", "", Array_Gruppi(index), ZGATE_File_INI)
            If chkAbilZPORTAL.Checked Or chkZPAbilGAW.Checked Then
                If reg = "" Or reg = "N" Then
                    btnRegistraGrp.Enabled = True
                Else
                    btnRegistraGrp.Enabled = False
                End If
                txtZPFilename.Enabled = btnRegistraGrp.Enabled
                ' The format combo and its label stay locked in A mode whatever the registration
                ' state. CBool converts the Object that IIf returns back to Boolean. IIf evaluates
                ' both arms, which here are only property reads.
                cmbZPFormato.Enabled = CBool(IIf(chkZPAbilGAW.Checked = True, False, btnRegistraGrp.Enabled))
                txtZPImpianto.Enabled = btnRegistraGrp.Enabled
                lblZpFileName.Enabled = btnRegistraGrp.Enabled
                lblZPFormato.Enabled = CBool(IIf(chkZPAbilGAW.Checked = True, False, btnRegistraGrp.Enabled))
                lblImp.Enabled = btnRegistraGrp.Enabled
            End If
            ' The portal text fields use the group name as the section for RicercaParametriINI.
            ' txtZPPercorso is the one exception: it comes from GROUP_PATH through GetINIString.
            txtZPAmbiente.Text = RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_AMBIENTE", "", ZGATE_File_INI)
            txtZPAppl.Text = RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_APPL", "", ZGATE_File_INI)
            txtZPCompany.Text = RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_COMPANY", "", ZGATE_File_INI)
            txtZPFilename.Text = RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_FILENAME", "", ZGATE_File_INI)
            txtZPImpianto.Text = RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_IMP", "", ZGATE_File_INI)
            ' lblID joins the GLOBAL section's UID and the group's GROUP_NR with a pipe, so UID 7
            ' and GROUP_NR 3 give 7|3. The terminal branch takes the terminal's ID key as it is.
            lblID.Text = RicercaParametriINI_Singolo("GLOBAL", "UID", ZGATE_File_INI) & "|" & RicercaParametriINI(Array_Gruppi(index), "GROUP_NR", "", ZGATE_File_INI)
            ' Password precedence works in three steps. A non-empty Z-PORTAL_PWD_CRYPT is passed
            ' through Tw_DeCode and wins. Otherwise a non-empty plain Z-PORTAL_PWD is shown as it
            ' is. Otherwise the box is emptied. The database password below follows the same rule.
            If RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_PWD_CRYPT", "", ZGATE_File_INI) <> "" Then
                txtZPPassword.Text = Tw_DeCode(RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_PWD_CRYPT", "", ZGATE_File_INI))
            ElseIf RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_PWD", "", ZGATE_File_INI) <> "" Then
                txtZPPassword.Text = RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_PWD", "", ZGATE_File_INI)
            Else
                txtZPPassword.Text = ""
            End If
            txtZPPercorso.Text = GetINIString("GROUP_PATH", "", Array_Gruppi(index), ZGATE_File_INI)
            txtZPTracciato.Text = RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_TRACCIATO", "", ZGATE_File_INI)
            txtZPURL.Text = RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_URL", "", ZGATE_File_INI)
            txtZPUtente.Text = RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_USER", "", ZGATE_File_INI)
            txtzpTimeout.Text = RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_TIME", "", ZGATE_File_INI)
            txtzpkeepalive.Text = RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_KEEP_ALIVE", "", ZGATE_File_INI)
            'Recupero tipo scarico
            If RicercaParametriINI(Array_Gruppi(index), "GNG_DOWNLOAD_TYPE", "", ZGATE_File_INI) = "H" Then
                rbTempo.Checked = True
            ElseIf RicercaParametriINI(Array_Gruppi(index), "GNG_DOWNLOAD_TYPE", "", ZGATE_File_INI) = "B" Then
                rbBuffer.Checked = True
            Else
                rbWCMDNOScelta.Checked = True
            End If
            ' Only the exact value N counts as keep-alive off. Empty or any other value leaves
            ' chkNoKeepAlive unchecked.
            If RicercaParametriINI(Array_Gruppi(index), "GNG_KEEP_ALIVE", "", ZGATE_File_INI) = "N" Then
                chkNoKeepAlive.Checked = True
            Else
                chkNoKeepAlive.Checked = False
            End If
            'Valore scarico Tempo
            txtWCMDTIME.Text = RicercaParametriINI(Array_Gruppi(index), "GNG_DOWNLOAD_TIME", "", ZGATE_File_INI)
            txtWCMDBUFF.Text = RicercaParametriINI(Array_Gruppi(index), "GNG_DOWNLOAD_BUFFER", "", ZGATE_File_INI)
            ' In A mode a missing FMT_OUTPUT_TMB_PORTAL falls back to the ACCESSI entry of
            ' Elenco_Formati. Outside A mode the trimmed value, even when empty, goes straight to
            ' GetIndex.
            If chkZPAbilGAW.Checked Then
                If RicercaParametriINI(Array_Gruppi(index), "FMT_OUTPUT_TMB_PORTAL", "", ZGATE_File_INI) = "" Then
                    cmbZPFormato.SelectedIndex = GetIndex("ACCESSI", Elenco_Formati)
                Else
                    cmbZPFormato.SelectedIndex = GetIndex(Trim(RicercaParametriINI(Array_Gruppi(index), "FMT_OUTPUT_TMB_PORTAL", "", ZGATE_File_INI)), Elenco_Formati)
                End If
            Else
                cmbZPFormato.SelectedIndex = GetIndex(Trim(RicercaParametriINI(Array_Gruppi(index), "FMT_OUTPUT_TMB_PORTAL", "", ZGATE_File_INI)), Elenco_Formati)
            End If

            ' Database settings are read only in T mode, when chkZPScriviDB is on. In every other
            ' mode the four database fields are cleared, while chkZpDbWindowsAuth and the
            ' application radios keep their earlier state.
            If chkZPScriviDB.Checked Then
                cmbListdb.Text = RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_DB_DATABASE", "", ZGATE_File_INI)
                cmbInstance.Text = RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_DB_INSTANCE", "", ZGATE_File_INI)
                'WINDOWS AUTH
                If RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_DB_WINAUTH", "", ZGATE_File_INI) = "Y" Then
                    txtZPuserDB.Text = ""
                    txtZPpwdDB.Text = ""
                    chkZpDbWindowsAuth.Checked = True
                Else
                    txtZPuserDB.Text = RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_DB_USER", "", ZGATE_File_INI)
                    If RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_DB_PWD_CRYPT", "", ZGATE_File_INI) <> "" Then
                        txtZPpwdDB.Text = Tw_DeCode(RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_DB_PWD_CRYPT", "", ZGATE_File_INI))
                    ElseIf RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_DB_PWD", "", ZGATE_File_INI) <> "" Then
                        txtZPpwdDB.Text = RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_DB_PWD", "", ZGATE_File_INI)
                    Else
                        txtZPpwdDB.Text = ""
                    End If
                    chkZpDbWindowsAuth.Checked = False
                End If
                'recupero appl
                If RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_DB_APPL", "", ZGATE_File_INI) = "" Then
                    rbZPGPRES.Checked = True
                ElseIf RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_DB_APPL", "", ZGATE_File_INI) = "PTM" Then
                    rbZPPTM.Checked = True
                ElseIf RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_DB_APPL", "", ZGATE_File_INI) = "ALTRO" Then
                    rbZPAltroDB.Checked = True
                Else
                    rbZPGPRES.Checked = True
                End If
            Else
                cmbListdb.Text = ""
                cmbInstance.Text = ""
                txtZPuserDB.Text = ""
                txtZPpwdDB.Text = ""
            End If
            ' A default timeout is written only when the data group is on and Z-PORTAL_TIME was
            ' empty: 15 in A mode and 60 otherwise. Example: mode A with no Z-PORTAL_TIME has
            ' ChkDatiPortal forced on above, so the box shows 15. The Integer reaches Text through
            ' implicit conversion.
            If ChkDatiPortal.Checked And txtzpTimeout.Text = "" Then
                If chkZPAbilGAW.Checked Then
                    txtzpTimeout.Text = 15
                Else
                    txtzpTimeout.Text = 60
                End If

            End If

            ' grpZportal was enabled at the start of this branch. Its final state here comes from
            ' the three mode checkboxes, which are on for the values Y, W, T or A. grpDatiPortal
            ' follows W or A.
            grpZportal.Enabled = chkAbilZPORTAL.Checked Or chkZPScriviDB.Checked Or chkZPAbilGAW.Checked
            grpDatiPortal.Enabled = ChkDatiPortal.Checked Or chkZPAbilGAW.Checked
            ' Proxy fields are read only when Z-PORTAL_PROXY_ENABLED is Y. Otherwise grpproxy is
            ' disabled and its text boxes keep whatever they held. The proxy password has no plain
            ' fallback: Z-PORTAL_PROXY_PWD always goes through Tw_DeCode.
            chkProxy.Checked = RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_PROXY_ENABLED", "", ZGATE_File_INI) = "Y"
            grpproxy.Enabled = chkProxy.Checked
            If chkProxy.Checked Then
                txtprxserver.Text = RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_PROXY_SERVER", "", ZGATE_File_INI)
                txtprxporta.Text = RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_PROXY_PORT", "", ZGATE_File_INI)
                txtprxutente.Text = RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_PROXY_USER", "", ZGATE_File_INI)
                txtprxpwd.Text = Tw_DeCode(RicercaParametriINI(Array_Gruppi(index), "Z-PORTAL_PROXY_PWD", "", ZGATE_File_INI))
            End If
            ' EMAIL_ENABLED has three states. Y checks chkAbilEmail, the two-letter NO checks
            ' chkNOAbilEmail, and anything else, including N or empty, checks chkNOParEmail. Only
            ' Y enables grpEmail.
            If GetINIString("EMAIL_ENABLED", "", Array_Gruppi(index), ZGATE_File_INI) = "Y" Then
                chkAbilEmail.Checked = True
            ElseIf GetINIString("EMAIL_ENABLED", "", Array_Gruppi(index), ZGATE_File_INI) = "NO" Then
                chkNOAbilEmail.Checked = True
            Else
                chkNOParEmail.Checked = True
            End If
            grpEmail.Enabled = chkAbilEmail.Checked

            ' In group mode the e-mail fields are cleared and then reloaded regardless of
            ' EMAIL_ENABLED, so a group with e-mail off still shows its stored values inside the
            ' disabled grpEmail. The terminal branch loads them only when e-mail is on.
            txtEMdest.Text = ""
            txtEMmittente.Text = ""
            txtEMoggettoKo.Text = ""
            txtEMoggettoOK.Text = ""
            txtEMsmtpPORT.Text = ""
            txtEMsmtpPWD.Text = ""
            txtEMsmtpSRV.Text = ""
            txtEMsmtpUSER.Text = ""
            txtEMtestoKo.Text = ""
            txtEMtestoOK.Text = ""

            chkEmailSSL.Checked = False

            ' EMAIL_PORT is the only key in this branch given a non-empty second argument, 25, to
            ' GetINIString. The terminal branch substitutes 25 explicitly when EMAIL_PORT is
            ' empty.
            txtEMsmtpPORT.Text = GetINIString("EMAIL_PORT", "25", Array_Gruppi(index), ZGATE_File_INI)
            ' A set EMAIL_PWD_CRYPT goes through Tw_DeCode and EMAIL_PWD is then ignored. When the
            ' CRYPT key is empty, a non-empty EMAIL_PWD is shown as it is; otherwise the box
            ' receives the EMAIL_PWD_CRYPT value read again.
            If GetINIString("EMAIL_PWD_CRYPT", "", Array_Gruppi(index), ZGATE_File_INI) = "" Then
                If GetINIString("EMAIL_PWD", "", Array_Gruppi(index), ZGATE_File_INI) <> "" Then
                    txtEMsmtpPWD.Text = GetINIString("EMAIL_PWD", "", Array_Gruppi(index), ZGATE_File_INI)
                Else
                    txtEMsmtpPWD.Text = GetINIString("EMAIL_PWD_CRYPT", "", Array_Gruppi(index), ZGATE_File_INI)
                End If

            Else
                txtEMsmtpPWD.Text = Tw_DeCode(GetINIString("EMAIL_PWD_CRYPT", "", Array_Gruppi(index), ZGATE_File_INI))
            End If
            txtEMsmtpSRV.Text = GetINIString("EMAIL_SMTP", "", Array_Gruppi(index), ZGATE_File_INI)
            txtEMsmtpUSER.Text = GetINIString("EMAIL_USER", "", Array_Gruppi(index), ZGATE_File_INI)
            If GetINIString("EMAIL_SSL", "", Array_Gruppi(index), ZGATE_File_INI) = "Y" Then
                chkEmailSSL.Checked = True
            Else
                chkEmailSSL.Checked = False
            End If
            txtEMdest.Text = GetINIString("EMAIL_TO", "", Array_Gruppi(index), ZGATE_File_INI)
            txtEMmittente.Text = GetINIString("EMAIL_FROM", "", Array_Gruppi(index), ZGATE_File_INI)
            txtEMoggettoKo.Text = GetINIString("EMAIL_KO_SUBJECT", "", Array_Gruppi(index), ZGATE_File_INI)
            ' Message bodies are stored on one INI line with | as the line separator, so each |
            ' becomes vbNewLine for display. A stored value A|B therefore appears as two lines.
            txtEMtestoKo.Text = Replace(GetINIString("EMAIL_KO_TEXT", "", Array_Gruppi(index), ZGATE_File_INI), "|", vbNewLine)
            txtEMoggettoOK.Text = GetINIString("EMAIL_OK_SUBJECT", "", Array_Gruppi(index), ZGATE_File_INI)
            txtEMtestoOK.Text = Replace(GetINIString("EMAIL_OK_TEXT", "", Array_Gruppi(index), ZGATE_File_INI), "|", vbNewLine)

            ' Relay counts, times and OK/KO messages are read from the group section. The terminal
            ' branch reads the same eight keys from the terminal section.
            txtNrRele.Text = GetINIString("ONLINE_RELAY_NR", "", Array_Gruppi(index), ZGATE_File_INI)
            txtNrReleE.Text = GetINIString("ONLINE_RELAY_IN_NR", "", Array_Gruppi(index), ZGATE_File_INI)
            txtNrReleU.Text = GetINIString("ONLINE_RELAY_OUT_NR", "", Array_Gruppi(index), ZGATE_File_INI)
            txtTRele.Text = GetINIString("ONLINE_RELAY_TIME", "", Array_Gruppi(index), ZGATE_File_INI)
            txtTReleE.Text = GetINIString("ONLINE_RELAY_IN_TIME", "", Array_Gruppi(index), ZGATE_File_INI)
            txtTReleU.Text = GetINIString("ONLINE_RELAY_OUT_TIME", "", Array_Gruppi(index), ZGATE_File_INI)
            txtMsgReleOk.Text = GetINIString("ONLINE_MSG_OK", "", Array_Gruppi(index), ZGATE_File_INI)
            txtMsgReleKo.Text = GetINIString("ONLINE_MSG_KO", "", Array_Gruppi(index), ZGATE_File_INI)
            ' cmbGruppo is set to the group's own entry by looking up its name in Array_Gruppi
            ' through GetIndexGruppo.
            cmbGruppo.SelectedIndex = GetIndexGruppo(Array_Gruppi(index), Array_Gruppi)

            ' In group mode the terminal identity fields, IP box and GNG type radios are emptied
            ' and then disabled or hidden. The terminal branch enables and fills them.
            txtNome.Text = ""
            txtNumero.Text = ""
            txtCartella.Text = ""
            txtMacAdd.Text = ""

            txtNome.Enabled = False
            txtNumero.Enabled = False
            txtCartella.Enabled = False
            lblTipo.Visible = False
            rbGong.Visible = False
            rbElink.Visible = False
            ' Repeats the earlier cmdgong.prm test, so grpWcmdGong ends visible exactly when that
            ' file exists.
            grpWcmdGong.Visible = File.Exists(IO.Path.GetDirectoryName(ZGATE_File_INI) & "\cmdgong.prm")
            txtIP.Text = ""
            lblIP.Text = ""
            txtIP.Enabled = False
            lblIP.Enabled = False
            lblURL.Enabled = False
            lblipadd.Enabled = False

            txtPercorso.Text = GetINIString("OUTPUT_PATH", "", Array_Gruppi(index), ZGATE_File_INI)
            txtIntOFFLINE.Text = GetINIString("OFFLINE_CHECK_INTERVAL", "", Array_Gruppi(index), ZGATE_File_INI)
            txtkeepalive.Text = GetINIString("KEEP_ALIVE_INTERVAL", "", Array_Gruppi(index), ZGATE_File_INI)
            ' ALLTMB_NAME, TMB_NAME and FMT_NAME hold key names. Slot 1 uses them bare, while the
            ' loop below appends 1 to 4 for slots 2 to 5. The format name is trimmed before
            ' GetIndex looks it up in Elenco_Formati.
            txtFileA1.Text = GetINIString(ALLTMB_NAME, "", Array_Gruppi(index), ZGATE_File_INI)
            txtFileT1.Text = GetINIString(TMB_NAME, "", Array_Gruppi(index), ZGATE_File_INI)
            cmbFormato1.SelectedIndex = GetIndex(Trim(GetINIString(FMT_NAME, "", Array_Gruppi(index), ZGATE_File_INI)), Elenco_Formati)
            txtNomeFileAla.Text = GetINIString("INPUT_ALARM", "", Array_Gruppi(index), ZGATE_File_INI)
            txtNomeFileAna.Text = GetINIString(ANA_NAME, "", Array_Gruppi(index), ZGATE_File_INI)
            txtNomeFileGiusti.Text = GetINIString("INPUT_CAUS", "", Array_Gruppi(index), ZGATE_File_INI)
            txtOffset.Text = GetINIString("OFFSET_HOUR", "", Array_Gruppi(index), ZGATE_File_INI)
            txtRele.Text = GetINIString("ALL_RELE", "", Array_Gruppi(index), ZGATE_File_INI)
            txtPercorsoShared.Text = GetINIString("SHARED_PATH", "", Array_Gruppi(index), ZGATE_File_INI)
            ' SHARED_AUTO has three states. N selects rbInvioAutoKO, Y selects rbInvioAutoOk, and
            ' any other value, including empty, selects rbInvioAutoNONSO. The terminal branch uses
            ' that third choice to show the group's value.
            If GetINIString("SHARED_AUTO", "", Array_Gruppi(index), ZGATE_File_INI) = "N" Then
                rbInvioAutoKO.Checked = True
            Else
                If GetINIString("SHARED_AUTO", "", Array_Gruppi(index), ZGATE_File_INI) = "Y" Then
                    rbInvioAutoOk.Checked = True
                Else
                    rbInvioAutoNONSO.Checked = True
                End If
            End If

            ' WHITE_LIST, USERS_PORTAL and OVERWRITE_USERS follow the same N / Y / other pattern.
            ' RadioButton2, RadioButton3 and RadioButton1 respectively take every value that is
            ' neither N nor Y.
            If GetINIString("WHITE_LIST", "", Array_Gruppi(index), ZGATE_File_INI) = "N" Then
                rbNoWhiteList.Checked = True
            Else
                If GetINIString("WHITE_LIST", "", Array_Gruppi(index), ZGATE_File_INI) = "Y" Then
                    rbSiWhiteList.Checked = True
                Else
                    RadioButton2.Checked = True
                End If
            End If
            If GetINIString("USERS_PORTAL", "", Array_Gruppi(index), ZGATE_File_INI) = "N" Then
                rbNoAnaPort.Checked = True
            Else
                If GetINIString("USERS_PORTAL", "", Array_Gruppi(index), ZGATE_File_INI) = "Y" Then
                    rbSiAnaPort.Checked = True
                Else
                    RadioButton3.Checked = True
                End If
            End If
            If GetINIString("OVERWRITE_USERS", "", Array_Gruppi(index), ZGATE_File_INI) = "N" Then
                rbAccoda.Checked = True
            Else
                If GetINIString("OVERWRITE_USERS", "", Array_Gruppi(index), ZGATE_File_INI) = "Y" Then
                    rbOverwrite.Checked = True
                Else
                    RadioButton1.Checked = True
                End If
            End If
            ' Here DIF and empty both select rbDataOraDiff, ALWAYS selects rbDataOraSempre, DIFH
            ' selects rbDataOraDiffH and NEVER selects rbDataOraMai. Any other text matches no
            ' case and leaves the radios as they were. The terminal branch maps empty to
            ' rbDataOraNoScelto instead.
            If GetINIString("SEND_DATE_HOUR", "", Array_Gruppi(index), ZGATE_File_INI) = "DIF" Then
                rbDataOraDiff.Checked = True
            Else
                If GetINIString("SEND_DATE_HOUR", "", Array_Gruppi(index), ZGATE_File_INI) = "" Then
                    rbDataOraDiff.Checked = True
                Else
                    If GetINIString("SEND_DATE_HOUR", "", Array_Gruppi(index), ZGATE_File_INI) = "ALWAYS" Then
                        rbDataOraSempre.Checked = True
                    Else
                        If GetINIString("SEND_DATE_HOUR", "", Array_Gruppi(index), ZGATE_File_INI) = "DIFH" Then
                            rbDataOraDiffH.Checked = True
                        Else
                            If GetINIString("SEND_DATE_HOUR", "", Array_Gruppi(index), ZGATE_File_INI) = "NEVER" Then
                                rbDataOraMai.Checked = True
                            End If
                        End If
                    End If
                End If
            End If
            ' txtOraDiff is shown only for DIFH, and HOUR_SYNC is read only then; otherwise the
            ' box keeps its earlier text. An empty box is then set to 00, so it never ends empty.
            txtOraDiff.Visible = rbDataOraDiffH.Checked
            If rbDataOraDiffH.Checked Then
                txtOraDiff.Text = GetINIString("HOUR_SYNC", "", Array_Gruppi(index), ZGATE_File_INI)
            End If
            If txtOraDiff.Text = "" Then txtOraDiff.Text = "00"
            ' Iteration i reads the keys with suffix i and drives the controls numbered i + 1, so
            ' i = 1 fills chkAbilForm2, txtFileA2, txtFileT2 and cmbFormato2. A slot counts as
            ' present only when its TMB_NAME key is non-empty. An absent slot only unchecks its
            ' checkbox, and its file boxes and combo keep their earlier contents.
            For i As Integer = 1 To 4
                If GetINIString(TMB_NAME & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI) = "" Then
                    If i = 1 Then
                        chkAbilForm2.Checked = False
                    End If
                    If i = 2 Then
                        chkAbilForm3.Checked = False
                    End If
                    If i = 3 Then
                        chkAbilForm4.Checked = False
                    End If
                    If i = 4 Then
                        chkAbilForm5.Checked = False
                    End If


                Else
                    If i = 1 Then
                        chkAbilForm2.Checked = True
                        txtFileA2.Text = GetINIString(ALLTMB_NAME & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI)
                        txtFileT2.Text = GetINIString(TMB_NAME & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI)
                        cmbFormato2.SelectedIndex = GetIndex(Trim(GetINIString(FMT_NAME & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI)), Elenco_Formati)
                    End If
                    If i = 2 Then
                        chkAbilForm3.Checked = True
                        txtFileA3.Text = GetINIString(ALLTMB_NAME & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI)
                        txtFileT3.Text = GetINIString(TMB_NAME & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI)
                        cmbFormato3.SelectedIndex = GetIndex(Trim(GetINIString(FMT_NAME & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI)), Elenco_Formati)
                    End If
                    If i = 3 Then
                        chkAbilForm4.Checked = True
                        txtFileA4.Text = GetINIString(ALLTMB_NAME & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI)
                        txtFileT4.Text = GetINIString(TMB_NAME & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI)
                        cmbFormato4.SelectedIndex = GetIndex(Trim(GetINIString(FMT_NAME & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI)), Elenco_Formati)
                    End If
                    If i = 4 Then
                        chkAbilForm5.Checked = True
                        txtFileA5.Text = GetINIString(ALLTMB_NAME & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI)
                        txtFileT5.Text = GetINIString(TMB_NAME & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI)
                        cmbFormato5.SelectedIndex = GetIndex(Trim(GetINIString(FMT_NAME & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI)), Elenco_Formati)
                    End If


                End If
            Next
            'LOAD ESCLUSIONI
            For i As Integer = 1 To 5
                ' For each row, empty or NO unchecks row i. Exactly YES checks it, fills the field
                ' and operator through GetIndexCMB against that row's own combo, and fills the
                ' condition text. Any other value, such as Y, neither checks nor unchecks the row,
                ' and its inputs stay blank from the reset at the top.
                If GetINIString("ENABLE_EXCLUDE_FORMAT" & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI) = "" Or GetINIString("ENABLE_EXCLUDE_FORMAT" & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI) = "NO" Then
                    If i = 1 Then
                        chkEnEsclF1.Checked = False
                    End If
                    If i = 2 Then
                        chkEnEsclF2.Checked = False
                    End If
                    If i = 3 Then
                        chkEnEsclF3.Checked = False
                    End If
                    If i = 4 Then
                        chkEnEsclF4.Checked = False
                    End If
                    If i = 5 Then
                        chkEnEsclF5.Checked = False
                    End If
                Else
                    If i = 1 And GetINIString("ENABLE_EXCLUDE_FORMAT" & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI) = "YES" Then
                        chkEnEsclF1.Checked = True
                        cmbEsclFieldF1.SelectedIndex = GetIndexCMB(GetINIString("EXCLUDE_FIELD_" & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI), cmbEsclFieldF1)
                        cmbEsclOpF1.SelectedIndex = GetIndexCMB(GetINIString("EXCLUDE_OP_" & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI), cmbEsclOpF1)
                        txtEsclCondF1.Text = GetINIString("EXCLUDE_COND_" & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI)

                    End If
                    If i = 2 And GetINIString("ENABLE_EXCLUDE_FORMAT" & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI) = "YES" Then
                        chkEnEsclF2.Checked = True
                        cmbEsclFieldF2.SelectedIndex = GetIndexCMB(GetINIString("EXCLUDE_FIELD_" & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI), cmbEsclFieldF2)
                        cmbEsclOpF2.SelectedIndex = GetIndexCMB(GetINIString("EXCLUDE_OP_" & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI), cmbEsclOpF2)
                        txtEsclCondF2.Text = GetINIString("EXCLUDE_COND_" & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI)
                    End If
                    If i = 3 And GetINIString("ENABLE_EXCLUDE_FORMAT" & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI) = "YES" Then
                        chkEnEsclF3.Checked = True
                        cmbEsclFieldF3.SelectedIndex = GetIndexCMB(GetINIString("EXCLUDE_FIELD_" & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI), cmbEsclFieldF3)
                        cmbEsclOpF3.SelectedIndex = GetIndexCMB(GetINIString("EXCLUDE_OP_" & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI), cmbEsclOpF3)
                        txtEsclCondF3.Text = GetINIString("EXCLUDE_COND_" & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI)
                    End If
                    If i = 4 And GetINIString("ENABLE_EXCLUDE_FORMAT" & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI) = "YES" Then
                        chkEnEsclF4.Checked = True
                        cmbEsclFieldF4.SelectedIndex = GetIndexCMB(GetINIString("EXCLUDE_FIELD_" & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI), cmbEsclFieldF4)
                        cmbEsclOpF4.SelectedIndex = GetIndexCMB(GetINIString("EXCLUDE_OP_" & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI), cmbEsclOpF4)
                        txtEsclCondF4.Text = GetINIString("EXCLUDE_COND_" & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI)
                    End If
                    If i = 5 And GetINIString("ENABLE_EXCLUDE_FORMAT" & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI) = "YES" Then
                        chkEnEsclF5.Checked = True
                        cmbEsclFieldF5.SelectedIndex = GetIndexCMB(GetINIString("EXCLUDE_FIELD_" & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI), cmbEsclFieldF5)
                        cmbEsclOpF5.SelectedIndex = GetIndexCMB(GetINIString("EXCLUDE_OP_" & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI), cmbEsclOpF5)
                        txtEsclCondF5.Text = GetINIString("EXCLUDE_COND_" & CStr(i), "", Array_Gruppi(index), ZGATE_File_INI)
                    End If
                End If

            Next
            'end loadescl
        Else
            ' Array_TERM(index) supplies the MAC address, used as the terminal's INI section name,
            ' and the name of its group. Portal, data, database and proxy controls are switched
            ' off and emptied, and cmbGruppo becomes editable.
            Timer1.Enabled = False
            Dim mac As String = Array_TERM(index).Mac_Address
            Dim Grp As String = Array_TERM(index).Group
            cmbGruppo.Enabled = True

            grpZportal.Enabled = False
            grpDatiPortal.Enabled = False
            chkDisZportal.Checked = True
            chkAbilZPORTAL.Enabled = False
            chkZPAbilGAW.Enabled = False
            chkAbilZPORTAL.Checked = False
            chkZPAbilGAW.Checked = False
            ChkDatiPortal.Enabled = False
            ChkDatiPortal.Checked = False
            chkZPScriviDB.Enabled = False
            chkZPScriviDB.Checked = False
            chkProxy.Enabled = False
            chkProxy.Checked = False
            grpproxy.Enabled = False

            txtZPAmbiente.Text = ""
            txtZPAppl.Text = ""
            txtZPCompany.Text = ""
            txtZPFilename.Text = ""
            txtZPImpianto.Text = ""
            txtZPPassword.Text = ""
            txtZPPercorso.Text = ""
            txtZPTracciato.Text = ""
            txtzpkeepalive.Text = ""
            cmbZPFormato.SelectedIndex = -1
            cmbListdb.Text = ""
            cmbInstance.Text = ""
            txtZPuserDB.Text = ""
            txtZPpwdDB.Text = ""
            txtZPURL.Text = ""
            txtZPUtente.Text = ""

            txtNome.Enabled = True

            chkNOURLGAW.Checked = False
            txtGawURL.Text = ""

            ' The terminal's group decides whether txtNumero or pnlRele is usable. When the
            ' group's Z-PORTAL_ENABLED is A, the number box is locked and the relay panel enabled;
            ' for any other value it is the reverse. This matches the group branch, where pnlRele
            ' follows A mode.
            If RicercaParametriINI_Singolo(Grp, "Z-PORTAL_ENABLED", ZGATE_File_INI) = "A" Then
                txtNumero.Enabled = False
                pnlRele.Enabled = True
            Else
                txtNumero.Enabled = True
                pnlRele.Enabled = False
            End If
            txtCartella.Enabled = True
            txtIP.Enabled = True

            txtMacAdd.Text = mac

            ' Relay values come only from the terminal's own section, with mac passed as the
            ' section to RicercaParametriINI_Singolo.
            txtNrRele.Text = RicercaParametriINI_Singolo(mac, "ONLINE_RELAY_NR", ZGATE_File_INI)
            txtNrReleE.Text = RicercaParametriINI_Singolo(mac, "ONLINE_RELAY_IN_NR", ZGATE_File_INI)
            txtNrReleU.Text = RicercaParametriINI_Singolo(mac, "ONLINE_RELAY_OUT_NR", ZGATE_File_INI)
            txtTRele.Text = RicercaParametriINI_Singolo(mac, "ONLINE_RELAY_TIME", ZGATE_File_INI)
            txtTReleE.Text = RicercaParametriINI_Singolo(mac, "ONLINE_RELAY_IN_TIME", ZGATE_File_INI)
            txtTReleU.Text = RicercaParametriINI_Singolo(mac, "ONLINE_RELAY_OUT_TIME", ZGATE_File_INI)
            txtMsgReleOk.Text = RicercaParametriINI_Singolo(mac, "ONLINE_MSG_OK", ZGATE_File_INI)
            txtMsgReleKo.Text = RicercaParametriINI_Singolo(mac, "ONLINE_MSG_KO", ZGATE_File_INI)

            If RicercaParametriINI_Singolo(mac, "EMAIL_ENABLED", ZGATE_File_INI) = "Y" Then
                chkAbilEmail.Checked = True
            ElseIf RicercaParametriINI_Singolo(mac, "EMAIL_ENABLED", ZGATE_File_INI) = "NO" Then
                chkNOAbilEmail.Checked = True
            Else
                chkNOParEmail.Checked = True
            End If
            grpEmail.Enabled = chkAbilEmail.Checked
            ' E-mail details are loaded only when the terminal's EMAIL_ENABLED is Y. Otherwise
            ' every e-mail box is emptied and SSL is unchecked.
            If chkAbilEmail.Checked Then
                ' An empty EMAIL_PORT shows 25. IIf evaluates both arms, so EMAIL_PORT is read
                ' twice, and the Object result reaches Text through implicit conversion.
                txtEMsmtpPORT.Text = IIf(RicercaParametriINI_Singolo(mac, "EMAIL_PORT", ZGATE_File_INI) = "", "25", RicercaParametriINI_Singolo(mac, "EMAIL_PORT", ZGATE_File_INI))
                txtEMsmtpSRV.Text = RicercaParametriINI_Singolo(mac, "EMAIL_SMTP", ZGATE_File_INI)
                txtEMsmtpUSER.Text = RicercaParametriINI_Singolo(mac, "EMAIL_USER", ZGATE_File_INI)
                If RicercaParametriINI_Singolo(mac, "EMAIL_SSL", ZGATE_File_INI) = "Y" Then
                    chkEmailSSL.Checked = True
                Else
                    chkEmailSSL.Checked = False
                End If

                ' Same precedence as the group branch: a set EMAIL_PWD_CRYPT goes through
                ' Tw_DeCode, and otherwise a non-empty EMAIL_PWD is shown as it is.
                If RicercaParametriINI_Singolo(mac, "EMAIL_PWD_CRYPT", ZGATE_File_INI) = "" Then
                    If RicercaParametriINI_Singolo(mac, "EMAIL_PWD", ZGATE_File_INI) <> "" Then
                        txtEMsmtpPWD.Text = RicercaParametriINI_Singolo(mac, "EMAIL_PWD", ZGATE_File_INI)
                    Else
                        txtEMsmtpPWD.Text = RicercaParametriINI_Singolo(mac, "EMAIL_PWD_CRYPT", ZGATE_File_INI)
                    End If

                Else
                    txtEMsmtpPWD.Text = Tw_DeCode(RicercaParametriINI_Singolo(mac, "EMAIL_PWD_CRYPT", ZGATE_File_INI))
                End If


                txtEMdest.Text = RicercaParametriINI_Singolo(mac, "EMAIL_TO", ZGATE_File_INI)
                txtEMmittente.Text = RicercaParametriINI_Singolo(mac, "EMAIL_FROM", ZGATE_File_INI)
                txtEMoggettoKo.Text = RicercaParametriINI_Singolo(mac, "EMAIL_KO_SUBJECT", ZGATE_File_INI)
                txtEMtestoKo.Text = Replace(RicercaParametriINI_Singolo(mac, "EMAIL_KO_TEXT", ZGATE_File_INI), "|", vbNewLine)
                txtEMoggettoOK.Text = RicercaParametriINI_Singolo(mac, "EMAIL_OK_SUBJECT", ZGATE_File_INI)
                txtEMtestoOK.Text = Replace(RicercaParametriINI_Singolo(mac, "EMAIL_OK_TEXT", ZGATE_File_INI), "|", vbNewLine)
            Else
                txtEMdest.Text = ""
                txtEMmittente.Text = ""
                txtEMoggettoKo.Text = ""
                txtEMoggettoOK.Text = ""
                txtEMsmtpPORT.Text = ""
                txtEMsmtpPWD.Text = ""
                txtEMsmtpSRV.Text = ""
                txtEMsmtpUSER.Text = ""
                chkEmailSSL.Checked = False
                txtEMtestoKo.Text = ""
                txtEMtestoOK.Text = ""
            End If


            txtNome.Text = RicercaParametriINI_Singolo(mac, "NAME", ZGATE_File_INI)
            txtkeepalive.Text = RicercaParametriINI_Singolo(mac, "KEEP_ALIVE_INTERVAL", ZGATE_File_INI)
            txtCartella.Text = RicercaParametriINI_Singolo(mac, "FOLDER", ZGATE_File_INI)
            txtFileA1.Text = RicercaParametriINI_Singolo(mac, ALLTMB_NAME, ZGATE_File_INI)
            txtFileT1.Text = RicercaParametriINI_Singolo(mac, TMB_NAME, ZGATE_File_INI)
            cmbFormato1.SelectedIndex = GetIndex(Trim(RicercaParametriINI_Singolo(mac, FMT_NAME, ZGATE_File_INI)), Elenco_Formati)

            txtPercorso.Text = RicercaParametriINI_Singolo(mac, "OUTPUT_PATH", ZGATE_File_INI)
            txtPercorsoShared.Text = RicercaParametriINI_Singolo(mac, "SHARED_PATH", ZGATE_File_INI)
            ' lblID takes the terminal's ID key unchanged, whereas the group branch builds
            ' UID|GROUP_NR.
            lblID.Text = RicercaParametriINI_Singolo(mac, "ID", ZGATE_File_INI)
            If RicercaParametriINI_Singolo(mac, "SHARED_AUTO", ZGATE_File_INI) = "N" Then
                rbInvioAutoKO.Checked = True
            Else
                If RicercaParametriINI_Singolo(mac, "SHARED_AUTO", ZGATE_File_INI) = "Y" Then
                    rbInvioAutoOk.Checked = True
                Else
                    rbInvioAutoNONSO.Checked = True
                End If
            End If
            txtIntOFFLINE.Text = RicercaParametriINI_Singolo(mac, "OFFLINE_CHECK_INTERVAL", ZGATE_File_INI)

            ' cmbGruppo is set to the terminal's group, which GetIndexGruppo looks up by name in
            ' Array_Gruppi.
            cmbGruppo.SelectedIndex = GetIndexGruppo(Grp, Array_Gruppi)
            ' grpParGrp starts hidden and is shown as soon as any of six terminal values is empty:
            ' OUTPUT_PATH, OFFLINE_CHECK_INTERVAL, the TMB_NAME and ALLTMB_NAME files, the
            ' FMT_NAME format or SHARED_PATH. For each empty value, its caption comes from
            ' aLingue, and the paired lblGRP label shows what RicercaParametriINI returns when
            ' given both mac and Grp. Example: a terminal with only OUTPUT_PATH set still shows
            ' the box for the other five.
            grpParGrp.Visible = False
            If txtPercorso.Text = "" Then
                grpParGrp.Visible = True
                lblPercorso.Text = aLingue(48) & ":"
                lblGRPPercorso.Text = RicercaParametriINI(mac, "OUTPUT_PATH", Grp, ZGATE_File_INI)
            End If
            If txtIntOFFLINE.Text = "" Then
                grpParGrp.Visible = True
                lblIntervallo.Text = aLingue(56) & ":"
                ' The interval label gets " (min.)" appended after the group-level value.
                lblGRPinterval.Text = RicercaParametriINI(mac, "OFFLINE_CHECK_INTERVAL", Grp, ZGATE_File_INI) & " (min.)"
            End If
            If txtFileT1.Text = "" Then
                grpParGrp.Visible = True
                lblTimb.Text = aLingue(32) & ":"
                lblGRPFile.Text = RicercaParametriINI(mac, TMB_NAME, Grp, ZGATE_File_INI)

            End If
            If txtFileA1.Text = "" Then
                grpParGrp.Visible = True
                lblAccumulo.Text = aLingue(55) & ":"
                lblGRPFileAcc.Text = RicercaParametriINI(mac, ALLTMB_NAME, Grp, ZGATE_File_INI)

            End If
            ' The format test reads FMT_NAME from the INI again instead of checking the combo. The
            ' combo holds an index chosen by GetIndex, not the raw text that may be empty.
            If RicercaParametriINI_Singolo(mac, FMT_NAME, ZGATE_File_INI) = "" Then
                grpParGrp.Visible = True
                lblFormato.Text = aLingue(54) & ":"
                lblGRPFormato.Text = RicercaParametriINI(mac, FMT_NAME, Grp, ZGATE_File_INI)
            End If

            If txtPercorsoShared.Text = "" Then
                grpParGrp.Visible = True
                lblCondivisa.Text = aLingue(173) & ":"
                lblGRPShared.Text = RicercaParametriINI(mac, "SHARED_PATH", Grp, ZGATE_File_INI)
            End If
            ' GONG  SECTION
            grpGongGrp.Visible = False
            If RicercaParametriINI_Singolo(mac, "GNG_DOWNLOAD_TYPE", ZGATE_File_INI) = "H" Then       'TIME
                rbTempo.Checked = True
            Else
                If RicercaParametriINI_Singolo(mac, "GNG_DOWNLOAD_TYPE", ZGATE_File_INI) = "B" Then   'BUFFER
                    rbBuffer.Checked = True
                Else
                    rbWCMDNOScelta.Checked = True
                    grpGongGrp.Visible = True
                    lblgrpGong.Text = ""
                    ' Example: a group with type B, GNG_DOWNLOAD_BUFFER 50 and no GNG_KEEP_ALIVE
                    ' gives "Scarico a Buffer:  ( 50 ) Keep Alive: ABILITATO". When the group's
                    ' type is neither H nor B, the label holds only the keep-alive part, starting
                    ' with a space.
                    If RicercaParametriINI(mac, "GNG_DOWNLOAD_TYPE", Grp, ZGATE_File_INI) = "H" Then
                        lblgrpGong.Text = "Scarico ad Orari: "
                        lblgrpGong.Text = lblgrpGong.Text & " ( " & RicercaParametriINI(mac, "GNG_DOWNLOAD_TIME", Grp, ZGATE_File_INI) & " )"
                    Else
                        If RicercaParametriINI(mac, "GNG_DOWNLOAD_TYPE", Grp, ZGATE_File_INI) = "B" Then
                            lblgrpGong.Text = "Scarico a Buffer: "
                            lblgrpGong.Text = lblgrpGong.Text & " ( " & RicercaParametriINI(mac, "GNG_DOWNLOAD_BUFFER", Grp, ZGATE_File_INI) & " )"
                        End If
                    End If
                    ' Only N reports keep-alive as off. Empty or any other group value is reported
                    ' as on.
                    If RicercaParametriINI(mac, "GNG_KEEP_ALIVE", Grp, ZGATE_File_INI) = "N" Then
                        lblgrpGong.Text = lblgrpGong.Text & " Keep Alive: DISABILITATO"
                    Else
                        lblgrpGong.Text = lblgrpGong.Text & " Keep Alive: ABILITATO"
                    End If
                End If
            End If
            ' The terminal's own keep-alive flag and download values are loaded after the summary,
            ' whether or not the terminal sets a mode.
            If RicercaParametriINI_Singolo(mac, "GNG_KEEP_ALIVE", ZGATE_File_INI) = "N" Then
                chkNoKeepAlive.Checked = True
            Else
                chkNoKeepAlive.Checked = False
            End If
            txtWCMDTIME.Text = RicercaParametriINI_Singolo(mac, "GNG_DOWNLOAD_TIME", ZGATE_File_INI)
            txtWCMDBUFF.Text = RicercaParametriINI_Singolo(mac, "GNG_DOWNLOAD_BUFFER", ZGATE_File_INI)

            ' When the terminal leaves SHARED_AUTO unset, grpParGrp is shown and lblInvioAuto
            ' reports the group's value: Y shows the aLingue(67) text and every other value the
            ' aLingue(68) text.
            If rbInvioAutoNONSO.Checked Then
                grpParGrp.Visible = True
                lblInvioAuto.Text = aLingue(174) & ": " & IIf(RicercaParametriINI(mac, "SHARED_AUTO", Grp, ZGATE_File_INI) = "Y", aLingue(67), aLingue(68))
                lblInvioAuto.Visible = True
            Else
                lblInvioAuto.Visible = False
            End If
            txtIP.Visible = True
            txtIP.Enabled = True
            lblipadd.Enabled = True
            lblipadd.Visible = True
            ' A terminal with no Mac_Address stops here, after the IP box has been made visible.
            ' The type radios, IP, file names, user options, date mode, extra slots and exclusion
            ' checkboxes then keep what the previous call set.
            If mac Is Nothing Then Exit Sub
            ' A section name starting with GNG marks a terminal with a type choice, so the G/E
            ' radios are shown and lblIP/lblURL are hidden. TYPE G checks rbGong and shows
            ' grpWcmdGong, TYPE E checks rbElink and hides it, and any other TYPE changes neither.
            If mac.StartsWith("GNG") Then
                lblIP.Visible = False
                lblURL.Visible = False
                lblTipo.Visible = True
                rbGong.Visible = True
                rbElink.Visible = True
                txtIP.Text = RicercaParametriINI_Singolo(mac, "IP_ADD", ZGATE_File_INI)
                If RicercaParametriINI_Singolo(mac, "TYPE", ZGATE_File_INI) = "G" Then
                    rbGong.Checked = True
                    grpWcmdGong.Visible = True
                End If
                If RicercaParametriINI_Singolo(mac, "TYPE", ZGATE_File_INI) = "E" Then
                    rbElink.Checked = True
                    grpWcmdGong.Visible = False
                End If
            Else
                lblIP.Visible = True
                lblURL.Visible = True
                lblTipo.Visible = False
                rbGong.Visible = False
                rbElink.Visible = False
                grpWcmdGong.Visible = False
                txtIP.Text = RicercaParametriINI_Singolo(mac, "IP_ADD", ZGATE_File_INI)
                If txtIP.Text <> "" Then
                    lblIP.Enabled = True
                    lblIP.Text = "http://" & txtIP.Text & "/"
                    lblURL.Enabled = True
                Else
                    lblIP.Text = ""
                    lblIP.Enabled = False
                    lblURL.Enabled = False
                End If


            End If

            txtNomeFileAla.Text = RicercaParametriINI_Singolo(mac, "INPUT_ALARM", ZGATE_File_INI)
            txtNomeFileAna.Text = RicercaParametriINI_Singolo(mac, ANA_NAME, ZGATE_File_INI)
            txtNomeFileGiusti.Text = RicercaParametriINI_Singolo(mac, "INPUT_CAUS", ZGATE_File_INI)
            ' txtNumero is filled from TERM_NR even when it was disabled above for a group in A
            ' mode.
            txtNumero.Text = RicercaParametriINI_Singolo(mac, "TERM_NR", ZGATE_File_INI)
            txtOffset.Text = RicercaParametriINI_Singolo(mac, "OFFSET_HOUR", ZGATE_File_INI)
            txtRele.Text = RicercaParametriINI_Singolo(mac, "ALL_RELE", ZGATE_File_INI)
            ' Same N / Y / other mapping as the group branch, with RadioButton2, RadioButton3 and
            ' RadioButton1 taking the unmatched values.
            If RicercaParametriINI_Singolo(mac, "WHITE_LIST", ZGATE_File_INI) = "N" Then
                rbNoWhiteList.Checked = True
            Else
                If RicercaParametriINI_Singolo(mac, "WHITE_LIST", ZGATE_File_INI) = "Y" Then
                    rbSiWhiteList.Checked = True
                Else
                    RadioButton2.Checked = True
                End If
            End If
            If RicercaParametriINI_Singolo(mac, "USERS_PORTAL", ZGATE_File_INI) = "N" Then
                rbNoAnaPort.Checked = True
            Else
                If RicercaParametriINI_Singolo(mac, "USERS_PORTAL", ZGATE_File_INI) = "Y" Then
                    rbSiAnaPort.Checked = True
                Else
                    RadioButton3.Checked = True
                End If
            End If
            If RicercaParametriINI_Singolo(mac, "OVERWRITE_USERS", ZGATE_File_INI) = "N" Then
                rbAccoda.Checked = True
            Else
                If RicercaParametriINI_Singolo(mac, "OVERWRITE_USERS", ZGATE_File_INI) = "Y" Then
                    rbOverwrite.Checked = True
                Else
                    RadioButton1.Checked = True
                End If
            End If

            ' Same mapping as the group branch, except that an empty SEND_DATE_HOUR selects
            ' rbDataOraNoScelto rather than rbDataOraDiff. Unknown text still leaves the radios
            ' untouched.
            If RicercaParametriINI_Singolo(mac, "SEND_DATE_HOUR", ZGATE_File_INI) = "DIF" Then
                rbDataOraDiff.Checked = True
            Else
                If RicercaParametriINI_Singolo(mac, "SEND_DATE_HOUR", ZGATE_File_INI) = "" Then
                    rbDataOraNoScelto.Checked = True
                Else
                    If RicercaParametriINI_Singolo(mac, "SEND_DATE_HOUR", ZGATE_File_INI) = "ALWAYS" Then
                        rbDataOraSempre.Checked = True
                    Else
                        If RicercaParametriINI_Singolo(mac, "SEND_DATE_HOUR", ZGATE_File_INI) = "DIFH" Then
                            rbDataOraDiffH.Checked = True
                        Else
                            If RicercaParametriINI_Singolo(mac, "SEND_DATE_HOUR", ZGATE_File_INI) = "NEVER" Then
                                rbDataOraMai.Checked = True
                            End If
                        End If
                    End If
                End If
            End If
            ' As in the group branch, HOUR_SYNC is loaded only for DIFH, and an empty box falls
            ' back to 00.
            txtOraDiff.Visible = rbDataOraDiffH.Checked

            If rbDataOraDiffH.Checked Then
                txtOraDiff.Text = RicercaParametriINI_Singolo(mac, "HOUR_SYNC", ZGATE_File_INI)
            End If
            If txtOraDiff.Text = "" Then txtOraDiff.Text = "00"
            ' Same slot loop as the group branch, reading suffixed keys from the terminal section.
            ' Slot i fills the controls numbered i + 1, and an absent slot keeps its earlier file
            ' and format contents.
            For i As Integer = 1 To 4
                If RicercaParametriINI_Singolo(mac, TMB_NAME & CStr(i), ZGATE_File_INI) = "" Then
                    If i = 1 Then
                        chkAbilForm2.Checked = False
                    End If
                    If i = 2 Then
                        chkAbilForm3.Checked = False
                    End If
                    If i = 3 Then
                        chkAbilForm4.Checked = False
                    End If
                    If i = 4 Then
                        chkAbilForm5.Checked = False
                    End If
                Else
                    If i = 1 Then
                        chkAbilForm2.Checked = True
                        txtFileA2.Text = RicercaParametriINI_Singolo(mac, ALLTMB_NAME & CStr(i), ZGATE_File_INI)
                        txtFileT2.Text = RicercaParametriINI_Singolo(mac, TMB_NAME & CStr(i), ZGATE_File_INI)
                        cmbFormato2.SelectedIndex = GetIndex(Trim(RicercaParametriINI_Singolo(mac, FMT_NAME & CStr(i), ZGATE_File_INI)), Elenco_Formati)
                    End If
                    If i = 2 Then
                        chkAbilForm3.Checked = True
                        txtFileA3.Text = RicercaParametriINI_Singolo(mac, ALLTMB_NAME & CStr(i), ZGATE_File_INI)
                        txtFileT3.Text = RicercaParametriINI_Singolo(mac, TMB_NAME & CStr(i), ZGATE_File_INI)
                        cmbFormato3.SelectedIndex = GetIndex(Trim(RicercaParametriINI_Singolo(mac, FMT_NAME & CStr(i), ZGATE_File_INI)), Elenco_Formati)
                    End If
                    If i = 3 Then
                        chkAbilForm4.Checked = True
                        txtFileA4.Text = RicercaParametriINI_Singolo(mac, ALLTMB_NAME & CStr(i), ZGATE_File_INI)
                        txtFileT4.Text = RicercaParametriINI_Singolo(mac, TMB_NAME & CStr(i), ZGATE_File_INI)
                        cmbFormato4.SelectedIndex = GetIndex(Trim(RicercaParametriINI_Singolo(mac, FMT_NAME & CStr(i), ZGATE_File_INI)), Elenco_Formati)
                    End If
                    If i = 4 Then
                        chkAbilForm5.Checked = True
                        txtFileA5.Text = RicercaParametriINI_Singolo(mac, ALLTMB_NAME & CStr(i), ZGATE_File_INI)
                        txtFileT5.Text = RicercaParametriINI_Singolo(mac, TMB_NAME & CStr(i), ZGATE_File_INI)
                        cmbFormato5.SelectedIndex = GetIndex(Trim(RicercaParametriINI_Singolo(mac, FMT_NAME & CStr(i), ZGATE_File_INI)), Elenco_Formati)
                    End If
                End If
            Next
            'Esclusioni Section
            For i As Integer = 1 To 5
                ' Same exclusion rule as the group branch, read from the terminal section: empty
                ' or NO unchecks the row, YES checks and fills it, and any other value leaves the
                ' checkbox as it was, with blank inputs.
                If RicercaParametriINI_Singolo(mac, "ENABLE_EXCLUDE_FORMAT" & CStr(i), ZGATE_File_INI) = "" Or RicercaParametriINI_Singolo(mac, "ENABLE_EXCLUDE_FORMAT" & CStr(i), ZGATE_File_INI) = "NO" Then
                    If i = 1 Then
                        chkEnEsclF1.Checked = False
                    End If
                    If i = 2 Then
                        chkEnEsclF2.Checked = False
                    End If
                    If i = 3 Then
                        chkEnEsclF3.Checked = False
                    End If
                    If i = 4 Then
                        chkEnEsclF4.Checked = False
                    End If
                    If i = 5 Then
                        chkEnEsclF5.Checked = False
                    End If
                Else
                    If i = 1 And RicercaParametriINI_Singolo(mac, "ENABLE_EXCLUDE_FORMAT" & CStr(i), ZGATE_File_INI) = "YES" Then
                        chkEnEsclF1.Checked = True
                        cmbEsclFieldF1.SelectedIndex = GetIndexCMB(RicercaParametriINI_Singolo(mac, "EXCLUDE_FIELD_" & CStr(i), ZGATE_File_INI), cmbEsclFieldF1)
                        cmbEsclOpF1.SelectedIndex = GetIndexCMB(RicercaParametriINI_Singolo(mac, "EXCLUDE_OP_" & CStr(i), ZGATE_File_INI), cmbEsclOpF1)
                        txtEsclCondF1.Text = RicercaParametriINI_Singolo(mac, "EXCLUDE_COND_" & CStr(i), ZGATE_File_INI)

                    End If
                    If i = 2 And RicercaParametriINI_Singolo(mac, "ENABLE_EXCLUDE_FORMAT" & CStr(i), ZGATE_File_INI) = "YES" Then
                        chkEnEsclF2.Checked = True
                        cmbEsclFieldF2.SelectedIndex = GetIndexCMB(RicercaParametriINI_Singolo(mac, "EXCLUDE_FIELD_" & CStr(i), ZGATE_File_INI), cmbEsclFieldF2)
                        cmbEsclOpF2.SelectedIndex = GetIndexCMB(RicercaParametriINI_Singolo(mac, "EXCLUDE_OP_" & CStr(i), ZGATE_File_INI), cmbEsclOpF2)
                        txtEsclCondF2.Text = RicercaParametriINI_Singolo(mac, "EXCLUDE_COND_" & CStr(i), ZGATE_File_INI)
                    End If
                    If i = 3 And RicercaParametriINI_Singolo(mac, "ENABLE_EXCLUDE_FORMAT" & CStr(i), ZGATE_File_INI) = "YES" Then
                        chkEnEsclF3.Checked = True
                        cmbEsclFieldF3.SelectedIndex = GetIndexCMB(RicercaParametriINI_Singolo(mac, "EXCLUDE_FIELD_" & CStr(i), ZGATE_File_INI), cmbEsclFieldF3)
                        cmbEsclOpF3.SelectedIndex = GetIndexCMB(RicercaParametriINI_Singolo(mac, "EXCLUDE_OP_" & CStr(i), ZGATE_File_INI), cmbEsclOpF3)
                        txtEsclCondF3.Text = RicercaParametriINI_Singolo(mac, "EXCLUDE_COND_" & CStr(i), ZGATE_File_INI)
                    End If
                    If i = 4 And RicercaParametriINI_Singolo(mac, "ENABLE_EXCLUDE_FORMAT" & CStr(i), ZGATE_File_INI) = "YES" Then
                        chkEnEsclF4.Checked = True
                        cmbEsclFieldF4.SelectedIndex = GetIndexCMB(RicercaParametriINI_Singolo(mac, "EXCLUDE_FIELD_" & CStr(i), ZGATE_File_INI), cmbEsclFieldF4)
                        cmbEsclOpF4.SelectedIndex = GetIndexCMB(RicercaParametriINI_Singolo(mac, "EXCLUDE_OP_" & CStr(i), ZGATE_File_INI), cmbEsclOpF4)
                        txtEsclCondF4.Text = RicercaParametriINI_Singolo(mac, "EXCLUDE_COND_" & CStr(i), ZGATE_File_INI)
                    End If
                    If i = 5 And RicercaParametriINI_Singolo(mac, "ENABLE_EXCLUDE_FORMAT" & CStr(i), ZGATE_File_INI) = "YES" Then
                        chkEnEsclF5.Checked = True
                        cmbEsclFieldF5.SelectedIndex = GetIndexCMB(RicercaParametriINI_Singolo(mac, "EXCLUDE_FIELD_" & CStr(i), ZGATE_File_INI), cmbEsclFieldF5)
                        cmbEsclOpF5.SelectedIndex = GetIndexCMB(RicercaParametriINI_Singolo(mac, "EXCLUDE_OP_" & CStr(i), ZGATE_File_INI), cmbEsclOpF5)
                        txtEsclCondF5.Text = RicercaParametriINI_Singolo(mac, "EXCLUDE_COND_" & CStr(i), ZGATE_File_INI)
                    End If
                End If
            Next
            'end esclusioni
        End If
    End Sub

#End Region


End Class
