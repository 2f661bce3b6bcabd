' Saves the configuration of the node selected in tvwOrg, which is either a group or a terminal,
' into ZGATE_File_INI. It runs in stages. First it checks the input, and any failed check exits
' before anything is written. Next it works out the INI section key Chiave and, when the output
' path or folder changed, moves or creates the folder on disk. It may then queue a white-list
' command in command.cmd, after which it writes or deletes the many per-key settings. Finally it
' re-reads the INI to refresh Array_TERM, writes the portal settings that only groups have, and
' rebuilds the tree through OutList.
Imports System.IO

Partial Public Class FrmConfig

   ''' <summary>
   ''' Each WriteINIString and DeleteKey call is a separate write with no rollback. An error raised
   ''' partway therefore leaves the INI partly updated, while an Exit Sub in the validation block
   ''' leaves it untouched.
   ''' </summary>
   Private Sub cmdSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalva.Click
      Dim Chiave As String
      Dim Indice As Integer
      ' Used only for the final read of the INI file. The Using block below disposes the
      ' StreamReader wrapped around it.
      Dim FSr As FileStream
      ' PathApp holds the folder built from the values stored before this save, and PathApp1 holds
      ' the folder built from the new values. Both feed the GROUP_PATH decision near the end,
      ' which runs only for groups.
      Dim PathApp As String, PathApp1 As String

      ' Without nodes there is nothing selected, and every later step reads
      ' tvwOrg.SelectedNode.Name.
      If tvwOrg.Nodes.Count = 0 Then Exit Sub

      ' Only the time-based download mode needs the schedule string, for example "08:00-18:00/05"
      ' or "07:30,12:00".
      If rbTempo.Checked = True Then
         If Verifica_Stringa_Orari(txtWCMDTIME.Text) = False Then
            ' Switches to the tab that holds the field, so the error icon from
            ' DisplayErrorProvider is visible next to the message box.
            tbcParametri.SelectedIndex = 2
            DisplayErrorProvider(txtWCMDTIME, "Inserire gli orari nella forma: HH:mm,HH:mm,HH:mm" & vbCrLf &
                                 " per indicare intervalli di tempo usare HH:mm-HH:mm/xx " & vbCrLf &
                                 " es. 08:00-18:00/05 scaricherà tra le 08:00 e le 18:00 ogni 5 minuti")

            MsgBox("Inserire gli orari nella forma: HH:mm,HH:mm,HH:mm" & vbCrLf &
                   " per indicare intervalli di tempo usare HH:mm-HH:mm/xx " & vbCrLf &
                   " es. 08:00-18:00/05 scaricherà tra le 08:00 e le 18:00 ogni 5 minuti")
            Exit Sub
         Else
            ' Clears any icon left by an earlier failed save once this field passes.
            ErrorProvider1.Clear()
         End If
      End If

      ' The portal receive time is checked only when reception is enabled. Per the message, only
      ' whole or half hours such as 04:00 or 04:30 pass.
      If chkzpRicAna.Checked Then
         If Verifica_Stringa_Orario(txtzpRicAnaTIME.Text) = False Then
            tbcParametri.SelectedIndex = 3
            MsgBox("Inserire l'orario di ricezione anagrafiche da portale nella forma: HH:mm" & vbCrLf &
                   "Accetta solo orari al minuto 00 e 30 es. (04:00 o 04:30)")
            Exit Sub
         End If
      End If

      If rbBuffer.Checked = True Then
         ' Buffer mode stores a count, so the text must be numeric. "abc" stops the save, while
         ' "50" continues.
         If Not IsNumeric(txtWCMDBUFF.Text) Then
            tbcParametri.SelectedIndex = 2
            DisplayErrorProvider(txtWCMDBUFF, "Inserire un valore numerico")
            MsgBox("Inserire un valore numerico")
            Exit Sub
         Else
            ErrorProvider1.Clear()
         End If
      End If
      ' Node names start with a three-letter prefix followed by an array index. For example,
      ' "grp2" gives Mid$(...,4) = "2" and so Array_Gruppi(2). Any other prefix is treated as a
      ' terminal, and Array_TERM is indexed the same way.
      If Strings.Left(tvwOrg.SelectedNode.Name, 3) = "grp" Then
         Chiave = Array_Gruppi(CInt(Mid$(Me.tvwOrg.SelectedNode.Name, 4)))
         ' Asks for confirmation only when the GAW box is now unchecked but the stored mode is
         ' still "A", the value written further down when GAW is enabled. Answering No aborts
         ' before any write.
         If Not (chkZPAbilGAW.Checked) And GetINIString("Z-PORTAL_ENABLED", "", Chiave, ZGATE_File_INI) = "A" Then
            If MsgBox("Disabilitando l'integrazione GAW le modifiche effettuate sui terminali non verranno più inviate automaticamente, procedere comunque?", MsgBoxStyle.YesNo, "Attenzione") = MsgBoxResult.No Then
               Exit Sub
            End If
         End If
         ' Both folders are the output path followed by the group key and a backslash. For
         ' example, OUTPUT_PATH "C:\Out\" and key "GRP1" give "C:\Out\GRP1\". A blank path box
         ' makes PathApp1 equal to PathApp.
         PathApp = RicercaParametriINI(Chiave, "OUTPUT_PATH", Chiave, ZGATE_File_INI) & Chiave & "\"

         PathApp1 = IIf(txtPercorso.Text.Trim = "", RicercaParametriINI(Chiave, "OUTPUT_PATH", Chiave, ZGATE_File_INI), txtPercorso.Text) & Chiave & "\"

         ' Compares the raw text with the stored OUTPUT_PATH, so this block runs only when the
         ' user changed the path. The stored value is still the old one here, because the new path
         ' is written further down.
         If txtPercorso.Text <> RicercaParametriINI(Chiave, "OUTPUT_PATH", Chiave, ZGATE_File_INI) Then
            'spostamento cartella temporanea nella nuova destinazione
            If PathApp1 <> PathApp Then

               ' Directory.Move needs a destination that does not yet exist. If the new folder is
               ' already there, the old one is left in place for the check that follows.
               If Directory.Exists(PathApp) And Not Directory.Exists(PathApp1) Then
                  Try
                     Directory.Move(PathApp, PathApp1)
                  Catch
                     MsgBox(Err.Description)
                     Err.Clear()
                  End Try
               End If
               ' Both folders exist when the move was skipped or failed, and the user is asked
               ' (message aLingue(122)) whether to delete the old folder recursively with its
               ' contents.
               If Directory.Exists(PathApp) And Directory.Exists(PathApp1) Then
                  If MsgBox(aLingue(122), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                     Try
                        Directory.Delete(PathApp, True)
                     Catch
                        MsgBox(Err.Description)
                        Err.Clear()
                     End Try
                  End If
               End If
               ' verifica se la cartella in cui spostare la cartella esista altrimenti la crea
               If Not Directory.Exists(PathApp) Then
                  Try
                     Directory.CreateDirectory(PathApp1)
                  Catch
                     MsgBox(Err.Description)
                     Err.Clear()
                  End Try
               End If
            End If
         End If
         ' Makes sure the group's folder exists even when the path did not change, for example for
         ' a new group. Errors are shown and the save continues.
         If Not Directory.Exists(PathApp1) Then
            Try
               Directory.CreateDirectory(PathApp1)
            Catch
               MsgBox(Err.Description)
               Err.Clear()
            End Try
         End If
         ' A blank path box leaves OUTPUT_PATH and GROUP_PATH as they were. As with PathApp, no
         ' separator is inserted between the path text and the key, so the key is joined to
         ' whatever the box ends with.
         If txtPercorso.Text.Trim = "" Then
         Else
            WriteINIString(Chiave, "OUTPUT_PATH", txtPercorso.Text, ZGATE_File_INI)
            WriteINIString(Chiave, "GROUP_PATH", txtPercorso.Text & Chiave & "\", ZGATE_File_INI)

         End If
      Else
         ' Terminal sections in the INI are keyed by MAC address, and the node index selects the
         ' entry in Array_TERM.
         Chiave = Array_TERM(CInt(Mid$(Me.tvwOrg.SelectedNode.Name, 4))).Mac_Address
         ' forma il numero del terminale a 4 cifre
         If Len(txtNumero.Text) < 4 Then
            ' Left-pads the terminal number to four digits: "7" becomes "00007", and taking the
            ' rightmost four gives "0007". Text of four or more characters is left as typed.
            txtNumero.Text = Strings.Right("0000" & txtNumero.Text, 4)
         End If

         ' VERIFICA se il numero è utilizzato da altri terminali
         For Indice = 0 To Array_TERM.Count - 1
            If Array_TERM(Indice).Nr_Term = txtNumero.Text And
               Array_TERM(Indice).Mac_Address <> Chiave Then
               MsgBox("Il numero terminale " & txtNumero.Text & " è già utilizzato sul terminale " & Array_TERM(Indice).Nome_Term & " . Il campo non verrà aggiornato")
               txtNumero.Text = RicercaParametriINI_Singolo(Chiave, "TERM_NR", ZGATE_File_INI)
               Exit For
            End If
         Next

         ' caso 1 Cartella / Path diversi 
         'N.B. nella valutazione è importane che il nome non possa essere vuoto
         If (txtCartella.Text.Trim <> RicercaParametriINI(Chiave, "FOLDER", Array_TERM(CInt(Mid$(Me.tvwOrg.SelectedNode.Name, 4))).Group, ZGATE_File_INI)) Or
            (txtPercorso.Text <> RicercaParametriINI(Chiave, "OUTPUT_PATH", Array_TERM(CInt(Mid$(Me.tvwOrg.SelectedNode.Name, 4))).Group, ZGATE_File_INI)) Then

            ' The old folder is read before the FOLDER and OUTPUT_PATH writes below, and the new
            ' one after them. Swapping the order would make both paths equal and skip the move.
            ' OUTPUT_PATH is looked up with the terminal's group passed in, while FOLDER is looked
            ' up only in the terminal's own section.
            PathApp = RicercaParametriINI(Chiave, "OUTPUT_PATH", Array_TERM(CInt(Mid$(Me.tvwOrg.SelectedNode.Name, 4))).Group, ZGATE_File_INI) &
               RicercaParametriINI_Singolo(Chiave, "FOLDER", ZGATE_File_INI)

            ' Clearing the path box removes the terminal's own OUTPUT_PATH key instead of storing
            ' an empty value. A blank folder name is never written, so the stored folder stays.
            If txtPercorso.Text.Trim = "" Then DeleteKey(Chiave, "OUTPUT_PATH", ZGATE_File_INI)
            If txtCartella.Text.Trim <> "" Then WriteINIString(Chiave, "FOLDER", txtCartella.Text, ZGATE_File_INI)
            If txtPercorso.Text.Trim <> "" Then WriteINIString(Chiave, "OUTPUT_PATH", txtPercorso.Text, ZGATE_File_INI)

            PathApp1 = RicercaParametriINI(Chiave, "OUTPUT_PATH", Array_TERM(CInt(Mid$(Me.tvwOrg.SelectedNode.Name, 4))).Group, ZGATE_File_INI) &
            RicercaParametriINI_Singolo(Chiave, "FOLDER", ZGATE_File_INI)
            ' The same move, optional delete and create sequence as in the group branch, but these
            ' paths have no trailing backslash.
            If PathApp1 <> PathApp Then
               If Directory.Exists(PathApp) And Not Directory.Exists(PathApp1) Then
                  Try
                     Directory.Move(PathApp, PathApp1)
                  Catch
                     MsgBox(Err.Description)
                     Err.Clear()
                  End Try
               End If
               If Directory.Exists(PathApp) And Directory.Exists(PathApp1) Then
                  If MsgBox(aLingue(122), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                     Try
                        Directory.Delete(PathApp, True)
                     Catch
                        MsgBox(Err.Description)
                        Err.Clear()
                     End Try
                  End If
               End If
               If Not Directory.Exists(PathApp) Then
                  Try
                     Directory.CreateDirectory(PathApp1)
                  Catch
                     MsgBox(Err.Description)
                     Err.Clear()
                  End Try
               End If

            End If
         End If
      End If

      Dim strWL As String
      ' A stored value of blank counts as either state, so any explicit choice asks about sending
      ' the command. For example, stored "N" with Yes selected prompts, while stored "Y" with Yes
      ' selected does not. WHITE_LIST is written further down, so this read must come first.
      strWL = GetINIString("WHITE_LIST", "", Chiave, ZGATE_File_INI)
      If ((strWL = "N" Or strWL = "") And rbSiWhiteList.Checked) _
      Or ((strWL = "Y" Or strWL = "") And rbNoWhiteList.Checked) Then
         If MsgBox("Inviare il comando di cambio white list al terminale?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim strAppoggio1 As String = ""
            Dim strAppoggio2 As String = ""
            ' Builds the same folder the save just moved or created, adding a trailing backslash
            ' so the file name can be appended.
            If Strings.Left(tvwOrg.SelectedNode.Name, 3) = "grp" Then
               strAppoggio2 = IIf(txtPercorso.Text.Trim = "", RicercaParametriINI(Chiave, "OUTPUT_PATH", Chiave, ZGATE_File_INI), txtPercorso.Text) & Chiave & "\"
            Else
               strAppoggio2 = RicercaParametriINI(Chiave, "OUTPUT_PATH", Array_TERM(CInt(Mid$(Me.tvwOrg.SelectedNode.Name, 4))).Group, ZGATE_File_INI) & RicercaParametriINI_Singolo(Chiave, "FOLDER", ZGATE_File_INI) & "\"
            End If

            If Directory.Exists(strAppoggio2) Then
               ' The command is appended, so commands already queued in command.cmd are kept. The
               ' file is written only if the folder already exists.
               strAppoggio2 = strAppoggio2 & "command.cmd"

               If rbNoWhiteList.Checked Then
                  ' Turning the white list off queues a fixed RM line for the CARDRNGE table,
                  ' while turning it on queues a delete of CARDRNGE.TXT.
                  strAppoggio1 = "RM 0000000001 CARDRNGE 0000000001_0000000000000001_9999999999999999_0000000000_0001010000_9912312359_1" & vbCrLf
               Else
                  'nuova regola rimozione intera tabella
                  strAppoggio1 = "DEL CARDRNGE.TXT" & vbCrLf
               End If
               'nuovo comando passato solo a file esistente
               System.IO.File.AppendAllText(strAppoggio2, strAppoggio1, System.Text.Encoding.Default)

            Else
               ' With no folder on disk nothing is queued, and the user is told the change goes
               ' out with the next data send.
               MsgBox("Directory inesistente" & " - " & "Il comando verrà inviato al prossimo invio di anagrafiche")
            End If
         Else
            MsgBox("Il comando verrà inviato al prossimo invio di anagrafiche")
         End If
      End If
      '*******SET PARAMETRO NUOVO GONG******
      If Chiave.StartsWith("GNG") Then
         WriteINIString(Chiave, "IP_ADD", txtIP.Text, ZGATE_File_INI)
         If rbGong.Checked Then WriteINIString(Chiave, "TYPE", "G", ZGATE_File_INI)
         If rbElink.Checked Then WriteINIString(Chiave, "TYPE", "E", ZGATE_File_INI)
      Else
         '*********IP ADDRESS*********************
         If txtIP.Text.Trim <> "" Then
            WriteINIString(Chiave, "IP_ADD", txtIP.Text, ZGATE_File_INI)
            lblIP.Text = "http://" & txtIP.Text & "/"
            lblIP.Enabled = True
            lblURL.Enabled = True
         Else
            lblIP.Enabled = False
            lblURL.Enabled = False
         End If
      End If
      '**************SET MANUALE DIFFERENZIARE TRA GONG , GAWG e ALTO ********************
      If rbTempo.Checked Then
         WriteINIString(Chiave, "GNG_DOWNLOAD_TYPE", "H", ZGATE_File_INI)
         WriteINIString(Chiave, "GNG_DOWNLOAD_TIME", txtWCMDTIME.Text, ZGATE_File_INI)
      ElseIf rbBuffer.Checked Then
         WriteINIString(Chiave, "GNG_DOWNLOAD_TYPE", "B", ZGATE_File_INI)
         WriteINIString(Chiave, "GNG_DOWNLOAD_BUFFER", txtWCMDBUFF.Text, ZGATE_File_INI)
      End If
      ' Keep-alive is written only while its group box is shown, so hidden options do not
      ' overwrite the stored value.
      If grpWcmdGong.Visible Then
         If chkNoKeepAlive.Checked Then
            WriteINIString(Chiave, "GNG_KEEP_ALIVE", "N", ZGATE_File_INI)
         Else
            WriteINIString(Chiave, "GNG_KEEP_ALIVE", "Y", ZGATE_File_INI)
         End If
      End If
      ' Normalises the shared path to end in a backslash: "\\srv\share" is stored as
      ' "\\srv\share\". A blank box leaves the stored key untouched.
      If txtPercorsoShared.Text.Trim <> "" Then
         If Strings.Right(txtPercorsoShared.Text.Trim, 1) <> "\" Then
            WriteINIString(Chiave, "SHARED_PATH", txtPercorsoShared.Text & "\", ZGATE_File_INI)
         Else
            WriteINIString(Chiave, "SHARED_PATH", txtPercorsoShared.Text, ZGATE_File_INI)
         End If

      End If
      ' Neither option checked means SHARED_AUTO is not written.
      If rbInvioAutoKO.Checked Then
         WriteINIString(Chiave, "SHARED_AUTO", "N", ZGATE_File_INI)
      ElseIf rbInvioAutoOk.Checked Then
         WriteINIString(Chiave, "SHARED_AUTO", "Y", ZGATE_File_INI)
      End If
      ' Two patterns follow and must not be mixed up. Fields like this one are written only when
      ' filled and otherwise keep their stored value, whereas lines of the "Else DeleteKey" form
      ' remove the key when the field is empty.
      If txtNome.Text.Trim <> "" Then WriteINIString(Chiave, "NAME", txtNome.Text, ZGATE_File_INI)
      If txtIntOFFLINE.Text.Trim <> "" Then WriteINIString(Chiave, "OFFLINE_CHECK_INTERVAL", txtIntOFFLINE.Text, ZGATE_File_INI)
      If txtkeepalive.Text.Trim <> "" Then WriteINIString(Chiave, "KEEP_ALIVE_INTERVAL", txtkeepalive.Text, ZGATE_File_INI)

      If txtFileA1.Text.Trim <> "" Then WriteINIString(Chiave, ALLTMB_NAME, txtFileA1.Text, ZGATE_File_INI) Else DeleteKey(Chiave, ALLTMB_NAME, ZGATE_File_INI)
      If txtFileT1.Text.Trim <> "" Then WriteINIString(Chiave, TMB_NAME, txtFileT1.Text, ZGATE_File_INI) Else DeleteKey(Chiave, TMB_NAME, ZGATE_File_INI)
      ' A SelectedIndex of -1 means no format was chosen, so the key is removed.
      If cmbFormato1.SelectedIndex <> -1 Then WriteINIString(Chiave, FMT_NAME, cmbFormato1.Text, ZGATE_File_INI) Else DeleteKey(Chiave, FMT_NAME, ZGATE_File_INI)
      If txtNomeFileAna.Text.Trim <> "" Then WriteINIString(Chiave, ANA_NAME, txtNomeFileAna.Text, ZGATE_File_INI)
      If txtNomeFileAla.Text.Trim <> "" Then WriteINIString(Chiave, "INPUT_ALARM", txtNomeFileAla.Text, ZGATE_File_INI)
      If txtNomeFileGiusti.Text.Trim <> "" Then WriteINIString(Chiave, "INPUT_CAUS", txtNomeFileGiusti.Text, ZGATE_File_INI)
      If txtNumero.Text.Trim <> "" Then WriteINIString(Chiave, "TERM_NR", txtNumero.Text, ZGATE_File_INI)
      ' Only terminals belong to a group, so GROUP is never written into a group section.
      If Strings.Left(tvwOrg.SelectedNode.Name, 3) = "ter" Then
         If cmbGruppo.SelectedIndex <> -1 Then WriteINIString(Chiave, "GROUP", cmbGruppo.Text, ZGATE_File_INI)
      End If
      If txtOffset.Text.Trim <> "" Then WriteINIString(Chiave, "OFFSET_HOUR", txtOffset.Text, ZGATE_File_INI)
      ' An empty relay box stores 1. The IIf result is an Object that mixes a number and a string,
      ' and WriteINIString receives it converted.
      WriteINIString(Chiave, "ALL_RELE", IIf(txtRele.Text = "", 1, txtRele.Text), ZGATE_File_INI)

      'abilitazione white list e restituzione al portale gruppo utenti
      If rbNoWhiteList.Checked Then
         WriteINIString(Chiave, "WHITE_LIST", "N", ZGATE_File_INI)
      ElseIf rbSiWhiteList.Checked Then
         WriteINIString(Chiave, "WHITE_LIST", "Y", ZGATE_File_INI)
      End If

      '**********DATI ONLINE**************
      If rbNoAnaPort.Checked Then
         ' USERS_PORTAL and OVERWRITE_USERS are each written only when one of their two options is
         ' checked.
         WriteINIString(Chiave, "USERS_PORTAL", "N", ZGATE_File_INI)
      ElseIf rbSiAnaPort.Checked Then
         WriteINIString(Chiave, "USERS_PORTAL", "Y", ZGATE_File_INI)
      End If
      If rbAccoda.Checked Then
         WriteINIString(Chiave, "OVERWRITE_USERS", "N", ZGATE_File_INI)
      ElseIf rbOverwrite.Checked Then
         WriteINIString(Chiave, "OVERWRITE_USERS", "Y", ZGATE_File_INI)
      End If


      ' The four options map to DIF, DIFH, NEVER and ALWAYS. Only DIFH also stores HOUR_SYNC.
      If rbDataOraDiff.Checked Then WriteINIString(Chiave, "SEND_DATE_HOUR", "DIF", ZGATE_File_INI)
      If rbDataOraDiffH.Checked Then
         WriteINIString(Chiave, "SEND_DATE_HOUR", "DIFH", ZGATE_File_INI)

         ' HOUR_SYNC is always two characters. A blank or non-numeric entry gives "00", "7" gives
         ' "07", and "123" gives "23", because only the rightmost two characters are kept.
         If txtOraDiff.Text = "" Or Not IsNumeric(txtOraDiff.Text) Then
            WriteINIString(Chiave, "HOUR_SYNC", "00", ZGATE_File_INI)
         Else
            WriteINIString(Chiave, "HOUR_SYNC", Strings.Right("00" & Trim(txtOraDiff.Text), 2), ZGATE_File_INI)
         End If
      End If

      If rbDataOraMai.Checked Then WriteINIString(Chiave, "SEND_DATE_HOUR", "NEVER", ZGATE_File_INI)
      If rbDataOraSempre.Checked Then WriteINIString(Chiave, "SEND_DATE_HOUR", "ALWAYS", ZGATE_File_INI)


      ' Layouts 2 to 5 use the base key names with suffixes "1" to "4", so layout 2 maps to
      ' ALLTMB_NAME & "1" and so on. Unchecking a layout deletes all three of its keys.
      If chkAbilForm2.Checked Then ' VERIFICA INPUT SECONDO TRACCIATO
         If txtFileA2.Text.Trim <> "" Then WriteINIString(Chiave, ALLTMB_NAME & "1", txtFileA2.Text, ZGATE_File_INI) Else DeleteKey(Chiave, ALLTMB_NAME & "1", ZGATE_File_INI)
         If txtFileT2.Text.Trim <> "" Then WriteINIString(Chiave, TMB_NAME & "1", txtFileT2.Text, ZGATE_File_INI) Else DeleteKey(Chiave, TMB_NAME & "1", ZGATE_File_INI)
         If cmbFormato2.SelectedIndex <> -1 Then WriteINIString(Chiave, FMT_NAME & "1", cmbFormato2.Text, ZGATE_File_INI) Else DeleteKey(Chiave, FMT_NAME & "1", ZGATE_File_INI)
      Else
         DeleteKey(Chiave, ALLTMB_NAME & "1", ZGATE_File_INI)
         DeleteKey(Chiave, TMB_NAME & "1", ZGATE_File_INI)
         DeleteKey(Chiave, FMT_NAME & "1", ZGATE_File_INI)
      End If

      If chkAbilForm3.Checked Then
         If txtFileA3.Text.Trim <> "" Then WriteINIString(Chiave, ALLTMB_NAME & "2", txtFileA3.Text, ZGATE_File_INI) Else DeleteKey(Chiave, ALLTMB_NAME & "2", ZGATE_File_INI)
         If txtFileT3.Text.Trim <> "" Then WriteINIString(Chiave, TMB_NAME & "2", txtFileT3.Text, ZGATE_File_INI) Else DeleteKey(Chiave, TMB_NAME & "2", ZGATE_File_INI)
         If cmbFormato3.SelectedIndex <> -1 Then WriteINIString(Chiave, FMT_NAME & "2", cmbFormato3.Text, ZGATE_File_INI) Else DeleteKey(Chiave, FMT_NAME & "2", ZGATE_File_INI)
      Else
         DeleteKey(Chiave, ALLTMB_NAME & "2", ZGATE_File_INI)
         DeleteKey(Chiave, TMB_NAME & "2", ZGATE_File_INI)
         DeleteKey(Chiave, FMT_NAME & "2", ZGATE_File_INI)
      End If

      If chkAbilForm4.Checked Then
         If txtFileA4.Text.Trim <> "" Then WriteINIString(Chiave, ALLTMB_NAME & "3", txtFileA4.Text, ZGATE_File_INI) Else DeleteKey(Chiave, ALLTMB_NAME & "3", ZGATE_File_INI)
         If txtFileT4.Text.Trim <> "" Then WriteINIString(Chiave, TMB_NAME & "3", txtFileT4.Text, ZGATE_File_INI) Else DeleteKey(Chiave, TMB_NAME & "3", ZGATE_File_INI)
         If cmbFormato4.SelectedIndex <> -1 Then WriteINIString(Chiave, FMT_NAME & "3", cmbFormato4.Text, ZGATE_File_INI) Else DeleteKey(Chiave, FMT_NAME & "3", ZGATE_File_INI)
      Else
         DeleteKey(Chiave, ALLTMB_NAME & "3", ZGATE_File_INI)
         DeleteKey(Chiave, TMB_NAME & "3", ZGATE_File_INI)
         DeleteKey(Chiave, FMT_NAME & "3", ZGATE_File_INI)
      End If

      If chkAbilForm5.Checked Then
         If txtFileA5.Text.Trim <> "" Then WriteINIString(Chiave, ALLTMB_NAME & "4", txtFileA5.Text, ZGATE_File_INI) Else DeleteKey(Chiave, ALLTMB_NAME & "4", ZGATE_File_INI)
         If txtFileT5.Text.Trim <> "" Then WriteINIString(Chiave, TMB_NAME & "4", txtFileT5.Text, ZGATE_File_INI) Else DeleteKey(Chiave, TMB_NAME & "4", ZGATE_File_INI)
         If cmbFormato5.SelectedIndex <> -1 Then WriteINIString(Chiave, FMT_NAME & "4", cmbFormato5.Text, ZGATE_File_INI) Else DeleteKey(Chiave, FMT_NAME & "4", ZGATE_File_INI)
      Else
         DeleteKey(Chiave, ALLTMB_NAME & "4", ZGATE_File_INI)
         DeleteKey(Chiave, TMB_NAME & "4", ZGATE_File_INI)
         DeleteKey(Chiave, FMT_NAME & "4", ZGATE_File_INI)
      End If


      '*************DATI ONLINE*****
      If txtNrRele.Text <> "" Then WriteINIString(Chiave, "ONLINE_RELAY_NR", txtNrRele.Text, ZGATE_File_INI) Else DeleteKey(Chiave, "ONLINE_RELAY_NR", ZGATE_File_INI)
      ' Relay numbers have no numeric check: any non-empty text is stored and empty text deletes
      ' the key.
      If txtNrReleE.Text <> "" Then WriteINIString(Chiave, "ONLINE_RELAY_IN_NR", txtNrReleE.Text, ZGATE_File_INI) Else DeleteKey(Chiave, "ONLINE_RELAY_IN_NR", ZGATE_File_INI)
      If txtNrReleU.Text <> "" Then WriteINIString(Chiave, "ONLINE_RELAY_OUT_NR", txtNrReleU.Text, ZGATE_File_INI) Else DeleteKey(Chiave, "ONLINE_RELAY_OUT_NR", ZGATE_File_INI)

      ' Relay times must also be numeric. Non-numeric text deletes the key instead of storing it.
      If txtTRele.Text <> "" And IsNumeric(txtTRele.Text) Then WriteINIString(Chiave, "ONLINE_RELAY_TIME", txtTRele.Text, ZGATE_File_INI) Else DeleteKey(Chiave, "ONLINE_RELAY_TIME", ZGATE_File_INI)
      If txtTReleE.Text <> "" And IsNumeric(txtTReleE.Text) Then WriteINIString(Chiave, "ONLINE_RELAY_IN_TIME", txtTReleE.Text, ZGATE_File_INI) Else DeleteKey(Chiave, "ONLINE_RELAY_IN_TIME", ZGATE_File_INI)
      If txtTReleU.Text <> "" And IsNumeric(txtTReleU.Text) Then WriteINIString(Chiave, "ONLINE_RELAY_OUT_TIME", txtTReleU.Text, ZGATE_File_INI) Else DeleteKey(Chiave, "ONLINE_RELAY_OUT_TIME", ZGATE_File_INI)

      ' Messages shown on relay outcome, deleted when cleared.
      If txtMsgReleOk.Text <> "" Then WriteINIString(Chiave, "ONLINE_MSG_OK", txtMsgReleOk.Text, ZGATE_File_INI) Else DeleteKey(Chiave, "ONLINE_MSG_OK", ZGATE_File_INI)
      If txtMsgReleKo.Text <> "" Then WriteINIString(Chiave, "ONLINE_MSG_KO", txtMsgReleKo.Text, ZGATE_File_INI) Else DeleteKey(Chiave, "ONLINE_MSG_KO", ZGATE_File_INI)


      '****************************DATI EMAIL ***************************************
      If chkAbilEmail.Checked Then
         ' When email is enabled, SMTP port 25 is stored if the port box is blank, and the SSL
         ' flag is written as Y or N.
         WriteINIString(Chiave, "EMAIL_ENABLED", "Y", ZGATE_File_INI)
         WriteINIString(Chiave, "EMAIL_PORT", IIf(txtEMsmtpPORT.Text = "", "25", txtEMsmtpPORT.Text), ZGATE_File_INI)
         WriteINIString(Chiave, "EMAIL_SSL", IIf(chkEmailSSL.Checked = True, "Y", "N"), ZGATE_File_INI)
      ElseIf chkNOAbilEmail.Checked Then
         ' When email is disabled, the value "NO" is stored together with whatever port text is
         ' present, and the SSL key is dropped.
         WriteINIString(Chiave, "EMAIL_ENABLED", "NO", ZGATE_File_INI)
         WriteINIString(Chiave, "EMAIL_PORT", txtEMsmtpPORT.Text, ZGATE_File_INI)
         DeleteKey(Chiave, "EMAIL_SSL", ZGATE_File_INI)
      Else
         ' If neither option is checked, the enabled flag and SSL keys are removed.
         DeleteKey(Chiave, "EMAIL_ENABLED", ZGATE_File_INI)
         DeleteKey(Chiave, "EMAIL_SSL", ZGATE_File_INI)
      End If

      ' The password is stored only in the EMAIL_PWD_CRYPT key, passed through Tw_EnCode when
      ' non-empty. An empty box writes an empty value instead of deleting the key.
      If txtEMsmtpPWD.Text = "" Then
         WriteINIString(Chiave, "EMAIL_PWD_CRYPT", txtEMsmtpPWD.Text, ZGATE_File_INI)
      Else
         WriteINIString(Chiave, "EMAIL_PWD_CRYPT", Tw_EnCode(txtEMsmtpPWD.Text), ZGATE_File_INI)
      End If
      ' Removes any plain EMAIL_PWD key, so only the encoded key remains after a save.
      DeleteKey(Chiave, "EMAIL_PWD", ZGATE_File_INI)
      If txtEMsmtpSRV.Text <> "" Then WriteINIString(Chiave, "EMAIL_SMTP", txtEMsmtpSRV.Text, ZGATE_File_INI)
      If txtEMsmtpUSER.Text <> "" Then WriteINIString(Chiave, "EMAIL_USER", txtEMsmtpUSER.Text, ZGATE_File_INI)
      If txtEMdest.Text <> "" Then WriteINIString(Chiave, "EMAIL_TO", txtEMdest.Text, ZGATE_File_INI)
      If txtEMmittente.Text <> "" Then WriteINIString(Chiave, "EMAIL_FROM", txtEMmittente.Text, ZGATE_File_INI)
      If txtEMoggettoKo.Text <> "" Then WriteINIString(Chiave, "EMAIL_KO_SUBJECT", txtEMoggettoKo.Text, ZGATE_File_INI)
      ' The INI value must be one line, so line breaks become "|": "a" CRLF "b" is stored as
      ' "a|b". Replacing CRLF before bare LF keeps a CR from being left in front of the pipe.
      If txtEMtestoKo.Text <> "" Then WriteINIString(Chiave, "EMAIL_KO_TEXT", Replace(Replace(txtEMtestoKo.Text, vbCrLf, "|"), vbLf, "|"), ZGATE_File_INI)
      If txtEMoggettoOK.Text <> "" Then WriteINIString(Chiave, "EMAIL_OK_SUBJECT", txtEMoggettoOK.Text, ZGATE_File_INI)
      If txtEMtestoOK.Text <> "" Then WriteINIString(Chiave, "EMAIL_OK_TEXT", Replace(Replace(txtEMtestoOK.Text, vbCrLf, "|"), vbLf, "|"), ZGATE_File_INI)

      ' The deletes below mirror the conditional writes above, so every email field ends up
      ' written or removed. The port is deleted only when email is not enabled, because the
      ' enabled branch already stored a default.
      If txtEMsmtpPORT.Text = "" And Not chkAbilEmail.Checked Then DeleteKey(Chiave, "EMAIL_PORT", ZGATE_File_INI)
      If txtEMsmtpSRV.Text = "" Then DeleteKey(Chiave, "EMAIL_SMTP", ZGATE_File_INI)
      If txtEMsmtpUSER.Text = "" Then DeleteKey(Chiave, "EMAIL_USER", ZGATE_File_INI)
      If txtEMdest.Text = "" Then DeleteKey(Chiave, "EMAIL_TO", ZGATE_File_INI)
      If txtEMmittente.Text = "" Then DeleteKey(Chiave, "EMAIL_FROM", ZGATE_File_INI)
      If txtEMoggettoKo.Text = "" Then DeleteKey(Chiave, "EMAIL_KO_SUBJECT", ZGATE_File_INI)
      If txtEMtestoKo.Text = "" Then DeleteKey(Chiave, "EMAIL_KO_TEXT", ZGATE_File_INI)
      If txtEMoggettoOK.Text = "" Then DeleteKey(Chiave, "EMAIL_OK_SUBJECT", ZGATE_File_INI)
      If txtEMtestoOK.Text = "" Then DeleteKey(Chiave, "EMAIL_OK_TEXT", ZGATE_File_INI)

      '**************DATI FORMAZIONE TRACCIATO I/O*******************
      If chkEnEsclF1.Checked = True Then
         ' Each exclusion filter, numbered 1 to 5, stores field, operator and condition plus
         ' ENABLE_EXCLUDE_FORMATn = "YES". Unchecking the filter deletes all four keys.
         If cmbEsclFieldF1.SelectedIndex <> -1 Then WriteINIString(Chiave, "EXCLUDE_FIELD_1", cmbEsclFieldF1.Text, ZGATE_File_INI) Else DeleteKey(Chiave, "EXCLUDE_FIELD_1", ZGATE_File_INI)
         If cmbEsclOpF1.SelectedIndex <> -1 Then WriteINIString(Chiave, "EXCLUDE_OP_1", cmbEsclOpF1.Text, ZGATE_File_INI) Else DeleteKey(Chiave, "EXCLUDE_OP_1", ZGATE_File_INI)
         If txtEsclCondF1.Text <> "" Then WriteINIString(Chiave, "EXCLUDE_COND_1", txtEsclCondF1.Text, ZGATE_File_INI) Else DeleteKey(Chiave, "EXCLUDE_COND_1", ZGATE_File_INI)
         WriteINIString(Chiave, "ENABLE_EXCLUDE_FORMAT1", "YES", ZGATE_File_INI)
      Else
         DeleteKey(Chiave, "EXCLUDE_FIELD_1", ZGATE_File_INI)
         DeleteKey(Chiave, "EXCLUDE_COND_1", ZGATE_File_INI)
         DeleteKey(Chiave, "EXCLUDE_OP_1", ZGATE_File_INI)
         DeleteKey(Chiave, "ENABLE_EXCLUDE_FORMAT1", ZGATE_File_INI)
      End If

      If chkEnEsclF2.Checked = True Then
         ' Filter 2, same rules as filter 1.
         If cmbEsclFieldF2.SelectedIndex <> -1 Then WriteINIString(Chiave, "EXCLUDE_FIELD_2", cmbEsclFieldF2.Text, ZGATE_File_INI) Else DeleteKey(Chiave, "EXCLUDE_FIELD_2", ZGATE_File_INI)
         If cmbEsclOpF2.SelectedIndex <> -1 Then WriteINIString(Chiave, "EXCLUDE_OP_2", cmbEsclOpF2.Text, ZGATE_File_INI) Else DeleteKey(Chiave, "EXCLUDE_OP_2", ZGATE_File_INI)
         If txtEsclCondF2.Text <> "" Then WriteINIString(Chiave, "EXCLUDE_COND_2", txtEsclCondF2.Text, ZGATE_File_INI) Else DeleteKey(Chiave, "EXCLUDE_COND_2", ZGATE_File_INI)
         WriteINIString(Chiave, "ENABLE_EXCLUDE_FORMAT2", "YES", ZGATE_File_INI)
      Else
         DeleteKey(Chiave, "EXCLUDE_FIELD_2", ZGATE_File_INI)
         DeleteKey(Chiave, "EXCLUDE_COND_2", ZGATE_File_INI)
         DeleteKey(Chiave, "EXCLUDE_OP_2", ZGATE_File_INI)
         DeleteKey(Chiave, "ENABLE_EXCLUDE_FORMAT2", ZGATE_File_INI)
      End If

      If chkEnEsclF3.Checked = True Then
         ' Filter 3, same rules.
         If cmbEsclFieldF3.SelectedIndex <> -1 Then WriteINIString(Chiave, "EXCLUDE_FIELD_3", cmbEsclFieldF3.Text, ZGATE_File_INI) Else DeleteKey(Chiave, "EXCLUDE_FIELD_3", ZGATE_File_INI)
         If cmbEsclOpF3.SelectedIndex <> -1 Then WriteINIString(Chiave, "EXCLUDE_OP_3", cmbEsclOpF3.Text, ZGATE_File_INI) Else DeleteKey(Chiave, "EXCLUDE_OP_3", ZGATE_File_INI)
         If txtEsclCondF3.Text <> "" Then WriteINIString(Chiave, "EXCLUDE_COND_3", txtEsclCondF3.Text, ZGATE_File_INI) Else DeleteKey(Chiave, "EXCLUDE_COND_3", ZGATE_File_INI)
         WriteINIString(Chiave, "ENABLE_EXCLUDE_FORMAT3", "YES", ZGATE_File_INI)
      Else
         DeleteKey(Chiave, "EXCLUDE_FIELD_3", ZGATE_File_INI)
         DeleteKey(Chiave, "EXCLUDE_COND_3", ZGATE_File_INI)
         DeleteKey(Chiave, "EXCLUDE_OP_3", ZGATE_File_INI)
         DeleteKey(Chiave, "ENABLE_EXCLUDE_FORMAT3", ZGATE_File_INI)
      End If

      If chkEnEsclF4.Checked = True Then
         ' Filter 4, same rules.
         If cmbEsclFieldF4.SelectedIndex <> -1 Then WriteINIString(Chiave, "EXCLUDE_FIELD_4", cmbEsclFieldF4.Text, ZGATE_File_INI) Else DeleteKey(Chiave, "EXCLUDE_FIELD_4", ZGATE_File_INI)
         If cmbEsclOpF4.SelectedIndex <> -1 Then WriteINIString(Chiave, "EXCLUDE_OP_4", cmbEsclOpF4.Text, ZGATE_File_INI) Else DeleteKey(Chiave, "EXCLUDE_OP_4", ZGATE_File_INI)
         If txtEsclCondF4.Text <> "" Then WriteINIString(Chiave, "EXCLUDE_COND_4", txtEsclCondF4.Text, ZGATE_File_INI) Else DeleteKey(Chiave, "EXCLUDE_COND_4", ZGATE_File_INI)
         WriteINIString(Chiave, "ENABLE_EXCLUDE_FORMAT4", "YES", ZGATE_File_INI)
      Else
         DeleteKey(Chiave, "EXCLUDE_FIELD_4", ZGATE_File_INI)
         DeleteKey(Chiave, "EXCLUDE_COND_4", ZGATE_File_INI)
         DeleteKey(Chiave, "EXCLUDE_OP_4", ZGATE_File_INI)
         DeleteKey(Chiave, "ENABLE_EXCLUDE_FORMAT4", ZGATE_File_INI)
      End If

      If chkEnEsclF5.Checked = True Then
         ' Filter 5, same rules.
         If cmbEsclFieldF5.SelectedIndex <> -1 Then WriteINIString(Chiave, "EXCLUDE_FIELD_5", cmbEsclFieldF5.Text, ZGATE_File_INI) Else DeleteKey(Chiave, "EXCLUDE_FIELD_5", ZGATE_File_INI)
         If cmbEsclOpF5.SelectedIndex <> -1 Then WriteINIString(Chiave, "EXCLUDE_OP_5", cmbEsclOpF5.Text, ZGATE_File_INI) Else DeleteKey(Chiave, "EXCLUDE_OP_5", ZGATE_File_INI)
         If txtEsclCondF5.Text <> "" Then WriteINIString(Chiave, "EXCLUDE_COND_5", txtEsclCondF5.Text, ZGATE_File_INI) Else DeleteKey(Chiave, "EXCLUDE_COND_5", ZGATE_File_INI)
         WriteINIString(Chiave, "ENABLE_EXCLUDE_FORMAT5", "YES", ZGATE_File_INI)
      Else
         DeleteKey(Chiave, "EXCLUDE_FIELD_5", ZGATE_File_INI)
         DeleteKey(Chiave, "EXCLUDE_COND_5", ZGATE_File_INI)
         DeleteKey(Chiave, "EXCLUDE_OP_5", ZGATE_File_INI)
         DeleteKey(Chiave, "ENABLE_EXCLUDE_FORMAT5", ZGATE_File_INI)
      End If

      ' ************* parte di scrittura dei dati
      Dim Appoggio As String
      Dim blnApp As Boolean
      ' Opened with FileShare.ReadWrite so the INI can still be written while it is being read.
      ' Disposing the StreamReader at the end of Using also closes this stream.
      FSr = New FileStream(ZGATE_File_INI, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
      Using sr As New StreamReader(FSr)
         ' Reads one line at a time until ReadLine returns Nothing at end of file.
         Appoggio = sr.ReadLine()
         ' lettura del file INI
         ' ricerca del terminale
         Do While Appoggio IsNot Nothing
            ' legge i cambio gruppo terminale
            If Strings.Left(Appoggio, 1) = "[" Then
               ' Only section headers containing ":" are treated as terminal MAC sections. Other
               ' sections are skipped.
               If Appoggio.Contains(":") Then
                  ' verifica se il terminale selezionato è un nuovo macadd 
                  ' oppure va a modificare una chiave esistente
                  For Indice = 0 To Array_TERM.Count - 1
                     ' The header text with its brackets removed, such as "[00:11:22:33:44:55]"
                     ' becoming "00:11:22:33:44:55", is matched against each stored MAC.
                     If Array_TERM(Indice).Mac_Address =
                     Replace(Appoggio, "[", "").Replace("]", "") Then
                        ' Refreshes the cached fields from the values just saved, so the tree
                        ' rebuilt at the end shows the new group, number, name and path. A blank
                        ' GROUP falls back to "GLOBAL".
                        Array_TERM(Indice).Group = RicercaParametriINI_Singolo(Array_TERM(Indice).Mac_Address, "GROUP", ZGATE_File_INI)
                        If Array_TERM(Indice).Group = "" Then Array_TERM(Indice).Group = "GLOBAL"
                        Array_TERM(Indice).Nr_Term = Trim(RicercaParametriINI_Singolo(Array_TERM(Indice).Mac_Address, "TERM_NR", ZGATE_File_INI))
                        Array_TERM(Indice).Nome_Term = RicercaParametriINI_Singolo(Array_TERM(Indice).Mac_Address, "NAME", ZGATE_File_INI)
                        Array_TERM(Indice).Path = RicercaParametriINI(Array_TERM(Indice).Mac_Address, "OUTPUT_PATH", Array_TERM(Indice).Group, ZGATE_File_INI) & RicercaParametriINI(Array_TERM(Indice).Mac_Address, "FOLDER", Array_TERM(Indice).Group, ZGATE_File_INI) & "\"
                        ' The keep-alive interval is looked up with the terminal's group passed in
                        ' and converted with CInt.
                        Array_TERM(Indice).keepalive = CInt(RicercaParametriINI(Array_TERM(Indice).Mac_Address, "KEEP_ALIVE_INTERVAL", Array_TERM(Indice).Group, ZGATE_File_INI))
                        Array_TERM(Indice).id_Term = RicercaParametriINI_Singolo(Array_TERM(Indice).Mac_Address, "ID", ZGATE_File_INI)
                        blnApp = True
                        Exit For
                     End If
                     ' Reset on each entry that does not match, so blnApp is True only when Exit
                     ' For was reached on a match.
                     blnApp = False
                  Next
                  If Not blnApp Then
                     ' An unknown MAC is appended to the array. With 3 entries, Indice = 3, and
                     ' ReDim Preserve to upper bound 3 gives 4 elements while keeping the existing
                     ' ones.
                     Indice = Array_TERM.Count
                     ReDim Preserve Array_TERM(Indice)
                     Array_TERM(Indice).Mac_Address = Replace(Appoggio, "[", "").Replace("]", "")
                     Array_TERM(Indice).Group = RicercaParametriINI_Singolo(Array_TERM(Indice).Mac_Address, "GROUP", ZGATE_File_INI)
                     If Array_TERM(Indice).Group = "" Then Array_TERM(Indice).Group = "GLOBAL"
                     Array_TERM(Indice).Nr_Term = Trim(RicercaParametriINI_Singolo(Array_TERM(Indice).Mac_Address, "TERM_NR", ZGATE_File_INI))
                     Array_TERM(Indice).Nome_Term = RicercaParametriINI_Singolo(Array_TERM(Indice).Mac_Address, "NAME", ZGATE_File_INI)
                     Array_TERM(Indice).Path = RicercaParametriINI(Array_TERM(Indice).Mac_Address, "OUTPUT_PATH", Array_TERM(Indice).Group, ZGATE_File_INI) & RicercaParametriINI(Array_TERM(Indice).Mac_Address, "FOLDER", Array_TERM(Indice).Group, ZGATE_File_INI) & "\"
                     Array_TERM(Indice).keepalive = CInt(RicercaParametriINI(Array_TERM(Indice).Mac_Address, "KEEP_ALIVE_INTERVAL", Array_TERM(Indice).Group, ZGATE_File_INI))
                     Array_TERM(Indice).id_Term = RicercaParametriINI_Singolo(Array_TERM(Indice).Mac_Address, "ID", ZGATE_File_INI)
                  End If
               End If
            End If
            Appoggio = sr.ReadLine()
         Loop
      End Using
      ' Portal, database, proxy and GROUP_PATH settings exist only for groups.
      If Strings.Left(tvwOrg.SelectedNode.Name, 3) = "grp" Then

         ' Z-PORTAL_ENABLED is "A" with GAW, "W" or "Y" for the portal with or without
         ' ChkDatiPortal, "T" for writing to a database, and "N" otherwise. The check at the top
         ' of the save reads this key to detect GAW being turned off.
         If chkAbilZPORTAL.Checked Or chkZPAbilGAW.Checked Then
            'In questo caso non si distingue più tra servizio con o senza db, nella sezione relativa si differenzia
            'tra Z-Portal e Z-PortalGaw
            If chkZPAbilGAW.Checked Then
               WriteINIString(Chiave, "Z-PORTAL_ENABLED", "A", ZGATE_File_INI)
            Else
               WriteINIString(Chiave, "Z-PORTAL_ENABLED", IIf(ChkDatiPortal.Checked = True, "W", "Y"), ZGATE_File_INI)
            End If
            WriteINIString(Chiave, "FMT_OUTPUT_TMB_PORTAL", "Z-PORTAL", ZGATE_File_INI)
            If chkzpRicAna.Checked Then
               WriteINIString(Chiave, "Z-PORTAL_RIC_ANAG", "Y", ZGATE_File_INI)
               WriteINIString(Chiave, "Z-PORTAL_RIC_ANAG_TIME", txtzpRicAnaTIME.Text, ZGATE_File_INI)
            Else
               WriteINIString(Chiave, "Z-PORTAL_RIC_ANAG", "N", ZGATE_File_INI)
               WriteINIString(Chiave, "Z-PORTAL_RIC_ANAG_TIME", "", ZGATE_File_INI)
            End If
            ' Replaces the default written just above with the chosen format, or with "Z-PORTAL"
            ' when none is selected.
            If cmbZPFormato.SelectedIndex <> -1 Then WriteINIString(Chiave, "FMT_OUTPUT_TMB_PORTAL", cmbZPFormato.Text, ZGATE_File_INI) Else WriteINIString(Chiave, "FMT_OUTPUT_TMB_PORTAL", "Z-PORTAL", ZGATE_File_INI)
            ' A non-numeric timeout is replaced by a fixed value. The database branch uses a
            ' different fixed value.
            If Not IsNumeric(txtzpTimeout.Text) Then
               WriteINIString(Chiave, "Z-PORTAL_TIME", "1818", ZGATE_File_INI)
            Else
               WriteINIString(Chiave, "Z-PORTAL_TIME", txtzpTimeout.Text, ZGATE_File_INI)
            End If
            If chkZPAbilGAW.Checked Then
               ' When NO_GAW_URL is set, the GAW URL is stored only if non-blank. Clearing the box
               ' does not remove an existing URL.
               If chkNOURLGAW.Checked Then
                  WriteINIString(Chiave, "NO_GAW_URL", "Y", ZGATE_File_INI)
                  If Trim(txtGawURL.Text) <> "" Then
                     WriteINIString(Chiave, "Z-PORTAL_GAW_URL", Trim(txtGawURL.Text), ZGATE_File_INI)
                  End If
               Else
                  WriteINIString(Chiave, "NO_GAW_URL", "N", ZGATE_File_INI)
               End If
            End If
         Else
            ' Database mode records which application's database is used from the three options.
            ' If none is checked, Z-PORTAL_DB_APPL keeps its old value.
            If chkZPScriviDB.Checked Then
               WriteINIString(Chiave, "Z-PORTAL_ENABLED", "T", ZGATE_File_INI)
               If rbZPGPRES.Checked Then WriteINIString(Chiave, "Z-PORTAL_DB_APPL", "GPRES", ZGATE_File_INI)
               If rbZPPTM.Checked Then WriteINIString(Chiave, "Z-PORTAL_DB_APPL", "PTM", ZGATE_File_INI)
               If rbZPAltroDB.Checked Then WriteINIString(Chiave, "Z-PORTAL_DB_APPL", "ALTRO", ZGATE_File_INI)

               If cmbListdb.Text.Trim <> "" Then WriteINIString(Chiave, "Z-PORTAL_DB_DATABASE", cmbListdb.Text, ZGATE_File_INI)
               If cmbInstance.Text.Trim <> "" Then WriteINIString(Chiave, "Z-PORTAL_DB_INSTANCE", cmbInstance.Text, ZGATE_File_INI)
               ' Windows authentication needs no credentials, so the user name and both password
               ' keys are removed.
               If chkZpDbWindowsAuth.Checked Then
                  'WINDOWS AUTHENTICATION
                  WriteINIString(Chiave, "Z-PORTAL_DB_WINAUTH", "Y", ZGATE_File_INI)
                  'svuotamento del campo
                  DeleteKey(Chiave, "Z-PORTAL_DB_USER", ZGATE_File_INI)
                  DeleteKey(Chiave, "Z-PORTAL_DB_PWD_CRYPT", ZGATE_File_INI)
                  DeleteKey(Chiave, "Z-PORTAL_DB_PWD", ZGATE_File_INI)
               Else
                  WriteINIString(Chiave, "Z-PORTAL_DB_WINAUTH", "N", ZGATE_File_INI)
                  ' With SQL credentials, the user is stored only when filled, and the password
                  ' only in encoded form. Clearing the password removes the encoded key.
                  If txtZPuserDB.Text.Trim <> "" Then WriteINIString(Chiave, "Z-PORTAL_DB_USER", txtZPuserDB.Text, ZGATE_File_INI)
                  If txtZPpwdDB.Text = "" Then
                     DeleteKey(Chiave, "Z-PORTAL_DB_PWD_CRYPT", ZGATE_File_INI)
                  Else
                     WriteINIString(Chiave, "Z-PORTAL_DB_PWD_CRYPT", Tw_EnCode(txtZPpwdDB.Text), ZGATE_File_INI)
                  End If
                  'svuotamento del campo
                  DeleteKey(Chiave, "Z-PORTAL_DB_PWD", ZGATE_File_INI)
               End If

               WriteINIString(Chiave, "FMT_OUTPUT_TMB_PORTAL", "Z-PORTAL", ZGATE_File_INI)
               ' As in the portal branch, the selected format replaces the default just written.
               If cmbZPFormato.SelectedIndex <> -1 Then WriteINIString(Chiave, "FMT_OUTPUT_TMB_PORTAL", cmbZPFormato.Text, ZGATE_File_INI) Else WriteINIString(Chiave, "FMT_OUTPUT_TMB_PORTAL", "Z-PORTAL", ZGATE_File_INI)

               If Not IsNumeric(txtzpTimeout.Text) Then
                  WriteINIString(Chiave, "Z-PORTAL_TIME", "318", ZGATE_File_INI)
               Else
                  WriteINIString(Chiave, "Z-PORTAL_TIME", txtzpTimeout.Text, ZGATE_File_INI)
               End If
            Else
               WriteINIString(Chiave, "Z-PORTAL_ENABLED", "N", ZGATE_File_INI)
               ' With the portal fully off, a numeric timeout is still kept for later use.
               ' Non-numeric text leaves the old value.
               If IsNumeric(txtzpTimeout.Text) Then WriteINIString(Chiave, "Z-PORTAL_TIME", txtzpTimeout.Text, ZGATE_File_INI)
            End If
         End If
         ' A new path has already set GROUP_PATH above.
         If PathApp1 = PathApp Then WriteINIString(Chiave, "GROUP_PATH", txtZPPercorso.Text, ZGATE_File_INI)
         ' The portal password follows the email password pattern, except that an empty box
         ' deletes the encoded key instead of writing an empty one.
         If txtZPUtente.Text.Trim <> "" Then WriteINIString(Chiave, "Z-PORTAL_USER", txtZPUtente.Text, ZGATE_File_INI)
         If txtZPPassword.Text = "" Then
            DeleteKey(Chiave, "Z-PORTAL_PWD_CRYPT", ZGATE_File_INI)
         Else
            WriteINIString(Chiave, "Z-PORTAL_PWD_CRYPT", Tw_EnCode(txtZPPassword.Text), ZGATE_File_INI)
         End If
         'svuotamento del campo
         DeleteKey(Chiave, "Z-PORTAL_PWD", ZGATE_File_INI)
         If txtZPCompany.Text.Trim <> "" Then WriteINIString(Chiave, "Z-PORTAL_COMPANY", txtZPCompany.Text, ZGATE_File_INI)
         If txtZPAmbiente.Text.Trim <> "" Then WriteINIString(Chiave, "Z-PORTAL_AMBIENTE", txtZPAmbiente.Text, ZGATE_File_INI)
         If txtZPAppl.Text.Trim <> "" Then WriteINIString(Chiave, "Z-PORTAL_APPL", txtZPAppl.Text, ZGATE_File_INI)
         If txtZPTracciato.Text.Trim <> "" Then WriteINIString(Chiave, "Z-PORTAL_TRACCIATO", txtZPTracciato.Text, ZGATE_File_INI)
         If txtZPImpianto.Text.Trim <> "" Then WriteINIString(Chiave, "Z-PORTAL_IMP", txtZPImpianto.Text, ZGATE_File_INI)
         If txtZPFilename.Text.Trim <> "" Then WriteINIString(Chiave, "Z-PORTAL_FILENAME", txtZPFilename.Text, ZGATE_File_INI)
         If txtZPURL.Text.Trim <> "" Then WriteINIString(Chiave, "Z-PORTAL_URL", txtZPURL.Text, ZGATE_File_INI)
         ' The portal keep-alive is stored only with ChkDatiPortal, defaulting to 60 when the text
         ' is not numeric.
         If ChkDatiPortal.Checked = True Then
            If Not IsNumeric(txtzpkeepalive.Text) Then
               WriteINIString(Chiave, "Z-PORTAL_KEEP_ALIVE", "60", ZGATE_File_INI)
            Else
               WriteINIString(Chiave, "Z-PORTAL_KEEP_ALIVE", txtzpkeepalive.Text, ZGATE_File_INI)
            End If
         End If
         ' Pairs with the conditional writes above, so each cleared portal field loses its key.
         If txtZPUtente.Text.Trim = "" Then DeleteKey(Chiave, "Z-PORTAL_USER", ZGATE_File_INI)
         If txtZPCompany.Text.Trim = "" Then DeleteKey(Chiave, "Z-PORTAL_COMPANY", ZGATE_File_INI)
         If txtZPAmbiente.Text.Trim = "" Then DeleteKey(Chiave, "Z-PORTAL_AMBIENTE", ZGATE_File_INI)
         If txtZPAppl.Text.Trim = "" Then DeleteKey(Chiave, "Z-PORTAL_APPL", ZGATE_File_INI)
         If txtZPTracciato.Text.Trim = "" Then DeleteKey(Chiave, "Z-PORTAL_TRACCIATO", ZGATE_File_INI)
         If txtZPImpianto.Text.Trim = "" Then DeleteKey(Chiave, "Z-PORTAL_IMP", ZGATE_File_INI)
         If txtZPFilename.Text.Trim = "" Then DeleteKey(Chiave, "Z-PORTAL_FILENAME", ZGATE_File_INI)
         If txtZPURL.Text.Trim = "" Then DeleteKey(Chiave, "Z-PORTAL_URL", ZGATE_File_INI)

         ' When the proxy is enabled, all four values are written as typed, with the password
         ' encoded unless it is empty.
         If chkProxy.Checked Then
            WriteINIString(Chiave, "Z-PORTAL_PROXY_ENABLED", "Y", ZGATE_File_INI)
            WriteINIString(Chiave, "Z-PORTAL_PROXY_SERVER", txtprxserver.Text, ZGATE_File_INI)
            WriteINIString(Chiave, "Z-PORTAL_PROXY_PORT", txtprxporta.Text, ZGATE_File_INI)
            WriteINIString(Chiave, "Z-PORTAL_PROXY_USER", txtprxutente.Text, ZGATE_File_INI)

            If txtprxpwd.Text = "" Then
               WriteINIString(Chiave, "Z-PORTAL_PROXY_PWD", txtprxpwd.Text, ZGATE_File_INI)
            Else
               WriteINIString(Chiave, "Z-PORTAL_PROXY_PWD", Tw_EnCode(txtprxpwd.Text), ZGATE_File_INI)
            End If
         Else
            ' Disabling the proxy writes empty values, keeping the keys present but blank, instead
            ' of deleting them.
            WriteINIString(Chiave, "Z-PORTAL_PROXY_ENABLED", "N", ZGATE_File_INI)
            WriteINIString(Chiave, "Z-PORTAL_PROXY_SERVER", "", ZGATE_File_INI)
            WriteINIString(Chiave, "Z-PORTAL_PROXY_PORT", "", ZGATE_File_INI)
            WriteINIString(Chiave, "Z-PORTAL_PROXY_USER", "", ZGATE_File_INI)
            WriteINIString(Chiave, "Z-PORTAL_PROXY_PWD", "", ZGATE_File_INI)
         End If
      End If

      ' Rebuilds the tree from the refreshed arrays and passes in the selected node's name.
      ' aLingue(123) then reports that the save is complete.
      If (Not Array_TERM Is Nothing) Or (Not Array_Gruppi Is Nothing) Then
         OutList(Me.tvwOrg, Me.tvwOrg.SelectedNode.Name, Array_Gruppi)
      End If
      MsgBox(aLingue(123))
   End Sub
End Class
