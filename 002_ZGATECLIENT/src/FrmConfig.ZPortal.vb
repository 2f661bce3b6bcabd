' Code-behind for part of a configuration form: event handlers that show, hide, enable and fill
' the portal and database settings controls, browse for a shared folder, list SQL Server databases
' and check time-list text. The central routine is AggiornaZPVisualizzazione, whose flag picks
' between portal connection fields and database fields and whose mode letter picks the layout and
' the format entry. Timer1 re-reads the INI registration entry for the group selected in tvwOrg on
' every tick and locks or unlocks fields from that. Array_Gruppi and Elenco_Formati must be filled
' before the timer or the layout routine run.
Imports System.Math
Imports System.Data.SqlClient

Partial Public Class FrmConfig
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkAbilEmail As System.Windows.Forms.RadioButton
    Friend WithEvents lblGAWURL As System.Windows.Forms.Label
    Friend WithEvents txtGawURL As System.Windows.Forms.TextBox
    Friend WithEvents chkNOURLGAW As System.Windows.Forms.CheckBox
    Friend WithEvents pnlRele As System.Windows.Forms.Panel

	''' <summary>
	''' Group names, indexed by the number taken from the fifth character onward of the selected
	''' tree node's Name.
	''' </summary>
	Dim Array_Gruppi() As String

	''' <summary>
	''' Format entries; the first ten characters, trimmed, are matched against fixed literals to
	''' choose the combo index.
	''' </summary>
	Dim Elenco_Formati() As String

	Private Sub btnSharedFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSharedFolder.Click
		FindDir3.ShowDialog()
		' Only a non-empty selection overwrites the text box.
		If Len(FindDir3.SelectedPath) > 0 Then
			' Appends a trailing backslash when it is missing, so a selected "D:\Share" is stored
			' as "D:\Share\".
			txtPercorsoShared.Text = IIf(Microsoft.VisualBasic.Right(FindDir3.SelectedPath, 1) = "\", FindDir3.SelectedPath, FindDir3.SelectedPath & "\")
			txtPercorsoShared.Focus()
		End If
	End Sub

	Private Sub chkZPScriviDB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkZPScriviDB.CheckedChanged
		grpZportal.Enabled = chkZPScriviDB.Checked
		ChkDatiPortal.Enabled = True
		' Mode "D" with the database layout selects the "RILEV" format.
		AggiornaZPVisualizzazione(False, "D")
	End Sub

	''' <summary>
	''' SoloZP True shows the portal connection fields and hides the database fields; False does the
	''' reverse. Tipo "A" gives the URL layout with the relay panel enabled. Any other letter
	''' restores the standard layout. For "A" and "W" the file, format and plant fields then follow
	''' btnRegistraGrp.Enabled.
	''' </summary>
	Private Sub AggiornaZPVisualizzazione(ByVal SoloZP As Boolean, ByVal Tipo As String)
		lblZPUte.Visible = SoloZP
		txtZPUtente.Visible = SoloZP
		lblZPPwd.Visible = SoloZP
		txtZPPassword.Visible = SoloZP
		lblZPAmb.Visible = SoloZP
		txtZPAmbiente.Visible = SoloZP
		lblZPComp.Visible = SoloZP
		txtZPCompany.Visible = SoloZP
		txtZPAppl.Visible = SoloZP
		lblZPURL.Visible = SoloZP
		txtZPURL.Visible = SoloZP
		lblTrc.Visible = SoloZP
		txtZPTracciato.Visible = SoloZP
		lblImp.Visible = SoloZP
		txtZPImpianto.Visible = SoloZP
		chkProxy.Visible = SoloZP
		grpproxy.Visible = SoloZP
		ChkDatiPortal.Visible = SoloZP
		grpDatiPortal.Visible = SoloZP

		' DEFINISCE IL TIPO DATABASE(E-GATE/ZP)
		cmbInstance.Visible = Not SoloZP
		txtZPuserDB.Visible = Not SoloZP
		cmbListdb.Visible = Not SoloZP
		txtZPpwdDB.Visible = Not SoloZP
		lblZPDB.Visible = Not SoloZP
		lblZPDBPWD.Visible = Not SoloZP
		lblZPDBUser.Visible = Not SoloZP
		lblZPInstance.Visible = Not SoloZP
		chkZpDbWindowsAuth.Visible = Not SoloZP
		rbZPGPRES.Visible = Not SoloZP
		rbZPPTM.Visible = Not SoloZP
		rbZPAltroDB.Visible = Not SoloZP

		' INSERISCE FORMATO NEL COMBO
		If Not SoloZP Then
			' The loop does not stop at a match, so the last matching entry wins; with no match
			' the current selection stays as it was.
			For i As Integer = 0 To Elenco_Formati.Count - 1
				If Trim(Microsoft.VisualBasic.Left(Elenco_Formati(i), 10)) = "RILEV" Then cmbZPFormato.SelectedIndex = i
			Next
		Else
			If Not Tipo = "A" Then
				For i As Integer = 0 To Elenco_Formati.Count - 1
					If Trim(Microsoft.VisualBasic.Left(Elenco_Formati(i), 10)) = "Z-PORTAL" Then cmbZPFormato.SelectedIndex = i
				Next
			Else
				' Mode "A" selects by GetIndex instead of scanning the first ten characters.
				cmbZPFormato.SelectedIndex = GetIndex("ACCESSI", Elenco_Formati)
			End If
		End If

		If Tipo = "A" Then
			lblAppl.Text = "URL:"
			' Moves the URL box up onto the label row, because its own label and the field above
			' it are hidden in this mode.
			txtZPURL.Top = lblAppl.Top
			lblZPURL.Visible = False
			txtZPAppl.Visible = False
			lblTrc.Visible = False
			txtZPTracciato.Visible = False
			txtzpTimeout.Visible = True
			Label46.Visible = True
			lblZPTempo.Visible = True
			txtzpkeepalive.Text = "15"
			chkNOURLGAW.Visible = True
			pnlRele.Enabled = True
		Else
			lblAppl.Text = aLingue(161)
			txtZPURL.Top = lblZPURL.Top
			txtzpTimeout.Visible = True
			Label46.Visible = True
			lblZPTempo.Visible = True
			txtZPFilename.Enabled = True
			cmbZPFormato.Enabled = True
			txtZPImpianto.Enabled = True
			lblZpFileName.Enabled = True
			lblZPFormato.Enabled = True
			lblImp.Enabled = True
			chkNOURLGAW.Visible = False
			pnlRele.Enabled = False
		End If

		' Once the group is registered, btnRegistraGrp is disabled, so these fields lock; in mode
		' "A" the format combo stays disabled even before registration.
		If Tipo = "A" Or Tipo = "W" Then
			ChkDatiPortal.Checked = True
			txtZPFilename.Enabled = btnRegistraGrp.Enabled
			cmbZPFormato.Enabled = IIf(Tipo = "A", False, btnRegistraGrp.Enabled)
			txtZPImpianto.Enabled = btnRegistraGrp.Enabled
			lblZpFileName.Enabled = btnRegistraGrp.Enabled
			lblZPFormato.Enabled = IIf(Tipo = "A", False, btnRegistraGrp.Enabled)
			lblImp.Enabled = btnRegistraGrp.Enabled
		End If
	End Sub

	Private Sub chkDisZportal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDisZportal.CheckedChanged
		AggiornaZPVisualizzazione(True, "N")
	End Sub

	Private Sub Carica_Database()
		cmbListdb.Items.Clear()
		' Needs an instance name and either a user name or Windows authentication; otherwise the
		' list is left empty.
		If cmbInstance.Text = "" Or (txtZPuserDB.Text = "" And Not chkZpDbWindowsAuth.Checked) Then Exit Sub
		Cursor.Current = Cursors.WaitCursor
		Try
			Dim strSql As String
			Dim objSQL As SqlCommand
			Dim objSQLDR As SqlDataReader
			Dim objSQLConn As SqlConnection
			Dim connectionString As String
			Dim builder As New SqlConnectionStringBuilder()

			Application.DoEvents()
			builder.DataSource = cmbInstance.Text
			builder.InitialCatalog = "master"
			If chkZpDbWindowsAuth.Checked Then
				builder.IntegratedSecurity = True
			Else
				builder.UserID = txtZPuserDB.Text
				builder.Password = txtZPpwdDB.Text
			End If
			connectionString = builder.ConnectionString
			objSQLConn = New SqlConnection(connectionString)
			objSQLConn.Open()

			' dbid values 1 to 4 are the SQL Server system databases, so only user databases are
			' listed.
			strSql = "SELECT [name] FROM master.dbo.sysdatabases  WHERE dbid > 4 "
			objSQL = New SqlCommand(strSql, objSQLConn)
			' CloseConnection makes closing the reader also close the connection opened above.
			objSQLDR = objSQL.ExecuteReader(CommandBehavior.CloseConnection)
			Do While objSQLDR.Read()
				cmbListdb.Items.Add(objSQLDR(0))
			Loop
			objSQLDR.Close()
			Cursor.Current = Cursors.Default
		Catch exErrore As Exception
			Err.Clear()
			Cursor.Current = Cursors.Default
			Application.DoEvents()
		End Try

	End Sub

	''' <summary>
	''' The database list is re-queried each time the combo opens, so it reflects the current
	''' instance and credentials.
	''' </summary>
	Private Sub cmbListdb_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbListdb.DropDown
		Carica_Database()
	End Sub

	Private Sub chkZpDbWindowsAuth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkZpDbWindowsAuth.CheckedChanged
		' Clears stored credentials so that a user name and password are not kept next to
		' integrated security.
		If chkZpDbWindowsAuth.Checked Then
			txtZPuserDB.Text = ""
			txtZPpwdDB.Text = ""
			txtZPuserDB.Enabled = False
			txtZPpwdDB.Enabled = False
		Else
			txtZPuserDB.Enabled = True
			txtZPpwdDB.Enabled = True
		End If
	End Sub

	Private Sub chkZPAbilGAW_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkZPAbilGAW.CheckedChanged
		' Forces the portal-data option on and locks it; chkZPScriviDB re-enables it.
		ChkDatiPortal.Checked = True
		ChkDatiPortal.Enabled = False
		grpZportal.Enabled = chkZPAbilGAW.Checked
		AggiornaZPVisualizzazione(True, "A")
	End Sub

	Private Sub btnRegistraGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegistraGrp.Click
		' A node Name such as "grp2" yields "2" from Mid(…, 4), picking Array_Gruppi(2).
		Dim Gruppo As String = Array_Gruppi(CInt(Mid(tvwOrg.SelectedNode.Name, 4)))
		' Timer1 reads the group's entry under the same section, and any value other than empty or
		' "N" disables this button on the next tick.
		WriteINIString(Gruppo, "Z-PORTAL_REGISTERED", "P", ZGATE_File_INI)
	End Sub

	Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
		' When no node is selected or the name has no number, the exception is swallowed and the
		' next tick tries again.
		Try
			Dim Gruppo As String = Array_Gruppi(CInt(Mid(tvwOrg.SelectedNode.Name, 4)))
			Dim ZPReg As String = GetINIString("Z-PORTAL_REGISTERED", "", Gruppo, ZGATE_File_INI)
			If ZPReg = "" Or ZPReg = "N" Then
				btnRegistraGrp.Enabled = True
			Else
				btnRegistraGrp.Enabled = False
			End If

			' Same locking rule as AggiornaZPVisualizzazione, applied on every tick so it follows
			' registration changes.
			If chkAbilZPORTAL.Checked Or chkZPAbilGAW.Checked Then
				lblZpFileName.Enabled = btnRegistraGrp.Enabled
				lblZPFormato.Enabled = IIf(chkZPAbilGAW.Checked, False, btnRegistraGrp.Enabled)
				lblImp.Enabled = btnRegistraGrp.Enabled
				txtZPFilename.Enabled = btnRegistraGrp.Enabled
				cmbZPFormato.Enabled = IIf(chkZPAbilGAW.Checked, False, btnRegistraGrp.Enabled)
				txtZPImpianto.Enabled = btnRegistraGrp.Enabled
			End If
			' The refresh options are shown only with both portal options checked, and are
			' editable only after registration; before it they are reset to empty and unchecked.
			If chkAbilZPORTAL.Checked And ChkDatiPortal.Checked Then
				chkzpRicAna.Visible = True
				txtzpRicAnaTIME.Visible = True
				lblzpRicAnagTime.Visible = True
				If Not btnRegistraGrp.Enabled Then
					chkzpRicAna.Enabled = True
					txtzpRicAnaTIME.Enabled = True
					lblzpRicAnagTime.Enabled = True
				Else
					txtzpRicAnaTIME.Text = ""
					chkzpRicAna.Checked = False
					chkzpRicAna.Enabled = False
					txtzpRicAnaTIME.Enabled = False
					lblzpRicAnagTime.Enabled = False
				End If
			Else
				chkzpRicAna.Checked = False
				chkzpRicAna.Visible = False
				txtzpRicAnaTIME.Visible = False
				lblzpRicAnagTime.Visible = False
			End If

		Catch exErrore As Exception
			Err.Clear()
		End Try

	End Sub

	''' <summary>
	''' All three radio handlers recompute both boxes, so each text box is enabled only while its
	''' own radio is checked.
	''' </summary>
	Private Sub rbTempo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTempo.CheckedChanged
		txtWCMDTIME.Enabled = rbTempo.Checked
		txtWCMDBUFF.Enabled = rbBuffer.Checked
	End Sub

	Private Sub rbBuffer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBuffer.CheckedChanged
		txtWCMDTIME.Enabled = rbTempo.Checked
		txtWCMDBUFF.Enabled = rbBuffer.Checked
	End Sub

	Private Sub rbWCMDNOScelta_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbWCMDNOScelta.CheckedChanged
		txtWCMDTIME.Enabled = rbTempo.Checked
		txtWCMDBUFF.Enabled = rbBuffer.Checked
	End Sub

	Private Sub txtWCMDTIME_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWCMDTIME.EnabledChanged
		If Not txtWCMDTIME.Enabled Then
			' ErrorProvider1.Clear removes the error marks from every control, not only from this
			' text box.
			ErrorProvider1.Clear()
		Else
			' Checking on enable flags an empty or malformed list as soon as the time option is
			' picked.
			If Not Verifica_Stringa_Orari(txtWCMDTIME.Text) Then DisplayErrorProvider(txtWCMDTIME, "Inserire gli orari nella forma: HH:mm,HH:mm,HH:mm" & vbCrLf & _
																	   " per indicare intervalli di tempo usare HH:mm-HH:mm/xx " & vbCrLf & _
																	   " es. 08:00-18:00/05 scaricherà tra le 08:00 e le 18:00 ogni 5 minuti")
		End If
	End Sub

	Private Sub txtWCMDTIME_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWCMDTIME.Leave
		' Gated on rbTempo.Enabled rather than Checked.
		If rbTempo.Enabled Then
			If Not Verifica_Stringa_Orari(txtWCMDTIME.Text) Then
				DisplayErrorProvider(txtWCMDTIME, "Inserire gli orari nella forma: HH:mm,HH:mm,HH:mm" & vbCrLf & _
																	   " per indicare intervalli di tempo usare HH:mm-HH:mm/xx " & vbCrLf & _
																	   " es. 08:00-18:00/05 scaricherà tra le 08:00 e le 18:00 ogni 5 minuti")
			Else
				ErrorProvider1.Clear()
			End If
		End If
	End Sub

	Private Sub DisplayErrorProvider(ByVal sender As Object, ByVal msg As String)
		ErrorProvider1.SetError(CType(sender, Control), msg)
	End Sub

	''' <summary>
	''' Each comma-separated item must be a 5-character time or an interval of at least 14
	''' characters. "08:00-18:00/05" passes: "08:00" and "18:00" read as dates and "05" is numeric.
	''' "08:00,9:00" fails because "9:00" has only 4 characters.
	''' </summary>
	Private Function Verifica_Stringa_Orari(ByVal Lista_Orari As String) As Boolean
		If Lista_Orari.Trim = "" Then Return False
		If Not Lista_Orari.Contains(":") Then Return False
		' Anything shorter than one "HH:mm" entry is rejected before splitting.
		If Lista_Orari.Trim.Length < 5 Then Return False
		Dim Array_orari() As String = Lista_Orari.Split(","c)
		For a As Integer = 0 To Array_orari.Count - 1
			If Array_orari(a).Trim.Length >= 5 And Array_orari(a).Contains(":") Then
				If Array_orari(a).Trim.Length = 5 Then
					' Items are not trimmed here, so " 08:00" passes the trimmed length check but
					' goes to IsDate with its space.
					If Not IsDate(Array_orari(a)) Then Return False
				ElseIf Array_orari(a).Trim.Length >= 14 Then 'Qualcosa tipo 08:00-15:00/03
					' The end time is read at fixed position 7, so the start must be exactly five
					' characters followed by a single "-".
					If InStr(Array_orari(a), "-") > 0 And InStr(Array_orari(a), "/") > 0 And IsDate(Microsoft.VisualBasic.Left(Array_orari(a), 5)) And IsDate(Microsoft.VisualBasic.Mid(Array_orari(a), 7, 5)) Then
						' Everything after the first "/" must be numeric.
						Dim testo As String = Microsoft.VisualBasic.Mid(Array_orari(a), InStr(Array_orari(a), "/") + 1)
						If Not IsNumeric(testo) Then Return False
					Else
						Return False
					End If
				Else
					Return False
				End If
			Else
				Return False
			End If
		Next

		Return True
	End Function

	''' <summary>
	''' Accepts a single five-character time on the hour or half hour: "08:30" passes, "08:15"
	''' fails.
	''' </summary>
	Private Function Verifica_Stringa_Orario(ByVal Lista_Orari As String) As Boolean
		If Lista_Orari.Trim = "" Then Return False
		If Not Lista_Orari.Contains(":") Then Return False
		If Not Lista_Orari.Trim.Length = 5 Then Return False
		If Not Microsoft.VisualBasic.Right(Lista_Orari, 2) = "00" And Not Microsoft.VisualBasic.Right(Lista_Orari, 2) = "30" Then Return False
		If Not IsDate(Lista_Orari) Then Return False
		Return True
	End Function

	Private Sub chkAbilEmail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAbilEmail.CheckedChanged
		grpEmail.Enabled = chkAbilEmail.Checked
	End Sub

	Private Sub chkNOURLGAW_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNOURLGAW.CheckedChanged
		' The extra URL field appears only while this option is checked.
		If chkNOURLGAW.Checked Then
			lblGAWURL.Visible = True
			txtGawURL.Visible = True
		Else
			lblGAWURL.Visible = False
			txtGawURL.Visible = False
		End If
	End Sub

	Private Sub rbDataOraDiffH_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDataOraDiffH.CheckedChanged
		' The hour-difference box is shown only while that option is selected.
		txtOraDiff.Visible = rbDataOraDiffH.Checked
	End Sub

	''' <summary>
	''' Each of the five exclusion groups is enabled only while its own check box is checked.
	''' </summary>
	Private Sub chkEnEsclF1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnEsclF1.CheckedChanged
		grpEsclF1.Enabled = chkEnEsclF1.Checked
	End Sub

	Private Sub chkEnEsclF2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnEsclF2.CheckedChanged
		grpEsclF2.Enabled = chkEnEsclF2.Checked
	End Sub

	Private Sub chkEnEsclF3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnEsclF3.CheckedChanged
		grpEsclF3.Enabled = chkEnEsclF3.Checked
	End Sub

	Private Sub chkEnEsclF4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnEsclF4.CheckedChanged
		grpEsclF4.Enabled = chkEnEsclF4.Checked
	End Sub

	Private Sub chkEnEsclF5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnEsclF5.CheckedChanged
		grpEsclF5.Enabled = chkEnEsclF5.Checked
	End Sub

End Class
