' Shared helpers that exchange files and text commands with terminals through a folder for each
' terminal. Settings come from INI files: RicercaParametriINI checks the terminal's MAC-address
' section first, then its group section, then GLOBAL, and the values it finds name the files that
' the send routines copy into terminal folders. Delete, recovery and counter operations do not
' touch terminal files directly; they append command lines to command.cmd in the terminal folder,
' while Ricezione_Tmb gathers each terminal's output file into one file. Every terminal loop walks
' MAIN.Array_TERM, and the terminal number "0000" selects all terminals. CaricaArrayLingue must
' fill aLingue before any message such as entry 120 is read.
Imports System.IO
Public Class Support
    ''' <summary>
    ''' Base name of the INI file that GetINIString reads from the executable's folder when it is
    ''' given no file name.
    ''' </summary>
    Public Shared APP_NAME As String
    Public Shared FMT_NAME As String
    ''' <summary>
    ''' INI key whose value is the destination file name InvioAnagrafiche uses inside each terminal
    ''' folder.
    ''' </summary>
    Public Shared ANA_NAME As String
    ''' <summary>
    ''' INI key whose value is each terminal's output file, either a full path or a bare name under
    ''' OUTPUT_PATH.
    ''' </summary>
    Public Shared TMB_NAME As String
    Public Shared ALLTMB_NAME As String
    ''' <summary>
    ''' Message strings indexed by their numeric key in Lang.ini; once loaded, entry 0 is an empty
    ''' string.
    ''' </summary>
    Public Shared aLingue As String()
    Public Shared Function WriteINIString(ByVal Sezione As String, ByVal Key As String, ByVal Valore As String, ByVal NomeFileINI As String) As String
        Return WritePrivateProfileString(Sezione, Key, Valore, NomeFileINI)
    End Function


    Public Shared Function GetINIString(ByVal vsItem As String, ByVal vsDefault As String, ByVal vsSection As String, ByVal NomeFileINI As String) As String
        Dim esito_Letture As Int16
        Dim sTDefault As String
        Dim Percorso_File As String
        ' The buffer is pre-filled with 250 spaces so the API has room to write; longer values are
        ' cut to the buffer size.
        sTDefault = New String(" "c, 250)
        ' An empty file name falls back to APP_NAME.ini in the executable's folder.
        If NomeFileINI = "" Then
            'apro percorso corrente dove si trovà ZGateClient
            Percorso_File = Path.GetDirectoryName(Application.ExecutablePath)
            NomeFileINI = Percorso_File & "\" & APP_NAME & ".ini"
        End If
        esito_Letture = GetPrivateProfileString(vsSection, vsItem, vsDefault, sTDefault, 250, NomeFileINI)
        ' The API returns the number of characters copied, not counting the terminating null. Zero
        ' happens when the value is empty, or when the key is missing and the default is empty;
        ' vsDefault is returned then.
        If esito_Letture > 0 Then
            ' devo prendere la sottostringa fino al null 
            Return Strings.Left(sTDefault, esito_Letture)
        Else
            Return vsDefault
        End If


    End Function
    ''' <summary>
    ''' Looks up one key in a single section and returns "" when it is missing or empty, with no
    ''' group or GLOBAL fallback.
    ''' </summary>
    Public Shared Function RicercaParametriINI_Singolo(ByVal Sezione As String, ByVal Chiave As String, ByVal File_Ini As String) As String
        Dim Valore As String
        Valore = GetINIString(Chiave, "", Sezione, File_Ini)
        If Valore = "" Then
            Return ""
        Else
            Return GetINIString(Chiave, "", Sezione, File_Ini)
        End If

    End Function
    ''' <summary>
    ''' Resolves a terminal setting from the most specific section to the least specific. Example:
    ''' with key INPUT_CAUS, an empty MAC section and group "LINE1", it returns [LINE1] INPUT_CAUS
    ''' if that is set, else [GLOBAL] INPUT_CAUS, else "". Each value found is read a second time to
    ''' return it.
    ''' </summary>
    Public Shared Function RicercaParametriINI(ByVal Mac_Add As String, ByVal Chiave As String, ByVal GROUP As String, ByVal File_Ini As String) As String
        Dim Valore As String

        Valore = GetINIString(Chiave, "", Mac_Add, File_Ini)
        If Valore = "" Then
            'controllo global
            If UCase(GROUP) = "GLOBAL" Then
                If GetINIString(Chiave, "", "GLOBAL", File_Ini) = "" Then
                    Return ""
                Else

                    Return GetINIString(Chiave, "", "GLOBAL", File_Ini)
                End If
            Else
                If GetINIString(Chiave, "", GROUP, File_Ini) = "" Then
                    If GetINIString(Chiave, "", "GLOBAL", File_Ini) = "" Then
                        Return ""
                    Else
                        Return GetINIString(Chiave, "", "GLOBAL", File_Ini)
                    End If
                Else
                    Return GetINIString(Chiave, "", GROUP, File_Ini)
                End If
            End If
        Else
            Return GetINIString(Chiave, "", Mac_Add, File_Ini)
        End If

    End Function
    ''' <summary>
    ''' Copies a personnel file into every matching terminal folder and returns its line count as
    ''' five digits, or "-0001".
    ''' </summary>
    Public Shared Function InvioAnagrafiche(ByVal N_TERM As String, ByVal File_Da_Inviare As String) As String
        Dim i_Term As Integer
        Try
            Dim NumRec As String = "-0001"
            Dim stato As String = "-0001"
            ' Example: a 42-line file gives "0000042", whose last five characters are "00042";
            ' counts above 99999 keep only the last five digits.
            If File.Exists(File_Da_Inviare) Then NumRec = Strings.Right("00000" & File.ReadAllLines(File_Da_Inviare).Count, 5)
            'faccio scorrere tutti i terminali e copio su quelli che mi interessano

            For i_Term = 0 To MAIN.Array_TERM.Count - 1


                ' "0000" matches every terminal, so one call can send to all of them.
                If MAIN.Array_TERM(i_Term).Nr_Term = N_TERM Or N_TERM = "0000" Then
                    If Directory.Exists(MAIN.Array_TERM(i_Term).Path) Then
                        ' The terminal Path is joined to the INI file name with no separator, so
                        ' it must end with one. Overwrite is True. A missing source file makes
                        ' File.Copy throw, and the Catch returns "-0001".
                        File.Copy(File_Da_Inviare, MAIN.Array_TERM(i_Term).Path & RicercaParametriINI(MAIN.Array_TERM(i_Term).Mac_Address, ANA_NAME, MAIN.Array_TERM(i_Term).Group, MAIN.ZGATE_File_INI), True)
                        ' stato reflects only the last matching terminal, so an earlier success is
                        ' replaced by "-0001" if a later terminal's folder is missing.
                        stato = NumRec
                    Else
                        stato = "-0001"
                    End If
                End If
            Next


            Return stato
        Catch
            Return "-0001"
        End Try
    End Function
    ''' <summary>
    ''' Works like InvioAnagrafiche, but takes the destination file name from the INPUT_CAUS key.
    ''' </summary>
    Public Shared Function inviocausali(ByVal N_TERM As String, ByVal File_Da_Inviare As String) As String
        Dim i_Term As Integer
        Try
            Dim NumRec As String = "-0001"
            Dim stato As String = "-0001"
            If File.Exists(File_Da_Inviare) Then NumRec = Strings.Right("00000" & File.ReadAllLines(File_Da_Inviare).Count, 5)
            'faccio scorrere tutti i terminali e copio su quelli che mi interessano

            For i_Term = 0 To MAIN.Array_TERM.Count - 1


                If MAIN.Array_TERM(i_Term).Nr_Term = N_TERM Or N_TERM = "0000" Then
                    If Directory.Exists(MAIN.Array_TERM(i_Term).Path) Then
                        File.Copy(File_Da_Inviare, MAIN.Array_TERM(i_Term).Path & RicercaParametriINI(MAIN.Array_TERM(i_Term).Mac_Address, "INPUT_CAUS", MAIN.Array_TERM(i_Term).Group, MAIN.ZGATE_File_INI), True)
                        stato = NumRec
                    Else
                        stato = "-0001"
                    End If
                End If
            Next


            Return stato
        Catch
            Return "-0001"
        End Try
    End Function
    ''' <summary>
    ''' Adds a group name to MAIN.Array_Gruppi in upper case, unless a name equal to it ignoring
    ''' case is already there.
    ''' </summary>
    Public Shared Sub Aggiorna_Gruppi(ByVal Nome_Gruppo As String)
        Dim Is_Group_Already_exist As Boolean
        Dim i_Grp As Integer
        If Not MAIN.Array_Gruppi Is Nothing Then
            For i_Grp = 0 To MAIN.Array_Gruppi.Count - 1
                Is_Group_Already_exist = False
                If UCase(MAIN.Array_Gruppi(i_Grp)) = UCase(Nome_Gruppo) Then
                    Is_Group_Already_exist = True
                    Exit For
                End If
            Next
        End If
        If Not Is_Group_Already_exist Then
            ' When the loop ends without a match, i_Grp equals the old Count, so the array grows
            ' by exactly one slot. When the array is Nothing, i_Grp is 0 and a one-element array
            ' is created.
            ReDim Preserve MAIN.Array_Gruppi(i_Grp)
            MAIN.Array_Gruppi(i_Grp) = UCase(Nome_Gruppo)
            i_Grp += 1

        End If


    End Sub
    ''' <summary>
    ''' Works like InvioAnagrafiche, but takes the destination file name from the INPUT_ALARM key.
    ''' </summary>
    Public Shared Function InvioAllarmi(ByVal N_TERM As String, ByVal File_Da_Inviare As String) As String
        Dim i_Term As Integer
        Try
            Dim NumRec As String = "-0001"
            Dim stato As String = "-0001"
            If File.Exists(File_Da_Inviare) Then NumRec = Strings.Right("00000" & File.ReadAllLines(File_Da_Inviare).Count, 5)
            'faccio scorrere tutti i terminali e copio su quelli che mi interessano

            For i_Term = 0 To MAIN.Array_TERM.Count - 1


                If MAIN.Array_TERM(i_Term).Nr_Term = N_TERM Or N_TERM = "0000" Then
                    If Directory.Exists(MAIN.Array_TERM(i_Term).Path) Then
                        File.Copy(File_Da_Inviare, MAIN.Array_TERM(i_Term).Path & RicercaParametriINI(MAIN.Array_TERM(i_Term).Mac_Address, "INPUT_ALARM", MAIN.Array_TERM(i_Term).Group, MAIN.ZGATE_File_INI), True)
                        stato = NumRec
                    Else
                        stato = "-0001"
                    End If
                End If
            Next


            Return stato
        Catch
            Return "-0001"
        End Try

    End Function
    ''' <summary>
    ''' Copies a holiday file as Calendar.txt into each matching terminal folder. It returns the
    ''' fixed marker "0001" on success, not a line count.
    ''' </summary>
    Public Shared Function InvioFestivita(ByVal N_TERM As String, ByVal File_Da_Inviare As String) As String

        Dim i_Term As Integer
        Try
            Dim NumRec As String = "-0001"
            'faccio scorrere tutti i terminali e copio su quelli che mi interessano

            For i_Term = 0 To MAIN.Array_TERM.Count - 1


                If MAIN.Array_TERM(i_Term).Nr_Term = N_TERM Or N_TERM = "0000" Then
                    ' A missing source file skips the copy and leaves the result at "-0001".
                    If File.Exists(File_Da_Inviare) Then
                        If Directory.Exists(MAIN.Array_TERM(i_Term).Path) Then
                            File.Copy(File_Da_Inviare, MAIN.Array_TERM(i_Term).Path & "Calendar.txt", True)
                            NumRec = "0001"
                        Else
                            NumRec = "-0001"
                        End If
                    End If
                End If
            Next


            Return NumRec
        Catch
            Return "-0001"
        End Try
    End Function
    ''' <summary>
    ''' Queues commands that disable access control and delete the user, card and card-range files
    ''' on each matching terminal.
    ''' </summary>
    Public Shared Sub Canc_Anagrafiche(ByVal N_TERM As String, ByRef messaggio As String)
        Dim i_Term As Integer
        For i_Term = 0 To MAIN.Array_TERM.Count - 1

            If MAIN.Array_TERM(i_Term).Nr_Term = N_TERM Or N_TERM = "0000" Then
                If Directory.Exists(MAIN.Array_TERM(i_Term).Path) Then
                    Accoda_Comandi(MAIN.Array_TERM(i_Term).Path & "command.cmd", "SETPAR [AccessControl]" & vbTab & vbTab & "Enabled=0" & vbCrLf & "DEL USERS.TXT" & vbCrLf & "DEL CARDS.TXT" & vbCrLf & "DEL CARDRNGE.TXT" & vbCrLf)
                Else
                    ' messaggio is only overwritten when a folder is missing; otherwise the
                    ' caller's value is left unchanged.
                    messaggio = aLingue(120)
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Queues deletion of the calendar file on each matching terminal and reports missing folders
    ''' the same way as Canc_Anagrafiche.
    ''' </summary>
    Public Shared Sub Canc_Fes(ByVal N_TERM As String, ByRef messaggio As String)
        Dim i_Term As Integer
        For i_Term = 0 To MAIN.Array_TERM.Count - 1

            If MAIN.Array_TERM(i_Term).Nr_Term = N_TERM Or N_TERM = "0000" Then
                If Directory.Exists(MAIN.Array_TERM(i_Term).Path) Then
                    Accoda_Comandi(MAIN.Array_TERM(i_Term).Path & "command.cmd", "DEL CALENDARS.TXT" & vbCrLf)
                Else
                    messaggio = aLingue(120)
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Queues deletion of the alarm file on each matching terminal.
    ''' </summary>
    Public Shared Sub Canc_Allarmi(ByVal N_TERM As String, ByRef messaggio As String)
        Dim i_Term As Integer
        For i_Term = 0 To MAIN.Array_TERM.Count - 1

            If MAIN.Array_TERM(i_Term).Nr_Term = N_TERM Or N_TERM = "0000" Then
                If Directory.Exists(MAIN.Array_TERM(i_Term).Path) Then
                    Accoda_Comandi(MAIN.Array_TERM(i_Term).Path & "command.cmd", "DEL ALARMS.TXT" & vbCrLf)
                Else
                    messaggio = aLingue(120)
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Queues deletion of the reasons file on each matching terminal.
    ''' </summary>
    Public Shared Sub Canc_Causali(ByVal N_TERM As String, ByRef messaggio As String)
        Dim i_Term As Integer
        For i_Term = 0 To MAIN.Array_TERM.Count - 1

            If MAIN.Array_TERM(i_Term).Nr_Term = N_TERM Or N_TERM = "0000" Then
                If Directory.Exists(MAIN.Array_TERM(i_Term).Path) Then
                    Accoda_Comandi(MAIN.Array_TERM(i_Term).Path & "command.cmd", "DEL REASONS.TXT" & vbCrLf)
                Else
                    messaggio = aLingue(120)
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Queues a recovery of punches starting from DADATA on each matching terminal.
    ''' </summary>
    Public Shared Sub Recupero_Timb(ByVal N_TERM As String, ByVal DADATA As String, ByRef messaggio As String)

        Dim i_Term As Integer
        ' CR and LF are stripped so the date cannot split the RECOVER command across lines of
        ' command.cmd.
        DADATA = Replace(Replace(DADATA, vbCr, ""), vbLf, "")
        For i_Term = 0 To MAIN.Array_TERM.Count - 1

            If MAIN.Array_TERM(i_Term).Nr_Term = N_TERM Or N_TERM = "0000" Then
                If Directory.Exists(MAIN.Array_TERM(i_Term).Path) Then
                    ' The RECOVER line is wrapped between CONSIDLE and OFFLINE, and "..." sits on
                    ' its own line in between.
                    Accoda_Comandi(MAIN.Array_TERM(i_Term).Path & "command.cmd", "CONSIDLE" & vbCrLf & "RECOVER " & DADATA & vbCrLf & "..." & vbCrLf & "OFFLINE" & vbCrLf)
                Else
                    messaggio = aLingue(120)
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Queues deletion of the NTIMB counter. Any exception is shown in a message box and not passed
    ''' on.
    ''' </summary>
    Public Shared Sub Azzera_Contatore(ByVal N_TERM As String, ByRef messaggio As String)
        Dim i_Term As Integer
        Try


            For i_Term = 0 To MAIN.Array_TERM.Count - 1

                If MAIN.Array_TERM(i_Term).Nr_Term = N_TERM Or N_TERM = "0000" Then
                    If Directory.Exists(MAIN.Array_TERM(i_Term).Path) Then

                        Accoda_Comandi(MAIN.Array_TERM(i_Term).Path & "command.cmd", "DEL NTIMB" & vbCrLf)
                    Else
                        messaggio = aLingue(120)
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' AppendAllText creates the file if needed and adds to its end, so commands from several calls
    ''' build up in order.
    ''' </summary>
    Public Shared Sub Accoda_Comandi(ByVal output As String, ByVal Comandi As String)
        File.AppendAllText(output, Comandi)
    End Sub
    ''' <summary>
    ''' Moves each matching terminal's output file into File_Da_Creare and returns the total line
    ''' count as five digits.
    ''' </summary>
    Public Shared Function Ricezione_Tmb(ByVal N_TERM As String, ByVal File_Da_Creare As String) As String
        Dim i_Term As Integer
        Dim PATH_TMB As String
        Dim Testo As String
        Dim nrectot As Integer

        Try
            For i_Term = 0 To MAIN.Array_TERM.Count - 1

                If MAIN.Array_TERM(i_Term).Nr_Term = N_TERM Or N_TERM = "0000" Then
                    'faccio scorrere tutti i terminali e copio su quello che mi interessa di gruppo

                    If Path.GetDirectoryName(RicercaParametriINI(MAIN.Array_TERM(i_Term).Mac_Address, TMB_NAME, MAIN.Array_TERM(i_Term).Group, MAIN.ZGATE_File_INI)) <> "" Then
                        ' A value that includes a directory is used as the full path of the output
                        ' file.
                        PATH_TMB = RicercaParametriINI(MAIN.Array_TERM(i_Term).Mac_Address, TMB_NAME, MAIN.Array_TERM(i_Term).Group, MAIN.ZGATE_File_INI)
                    Else
                        ' A bare file name, whose directory part is empty, is prefixed with the
                        ' terminal's OUTPUT_PATH setting.
                        PATH_TMB = RicercaParametriINI(MAIN.Array_TERM(i_Term).Mac_Address, "OUTPUT_PATH", MAIN.Array_TERM(i_Term).Group, MAIN.ZGATE_File_INI) & RicercaParametriINI(MAIN.Array_TERM(i_Term).Mac_Address, TMB_NAME, MAIN.Array_TERM(i_Term).Group, MAIN.ZGATE_File_INI)
                    End If
                    If File.Exists(PATH_TMB) Then
                        ' Lock.lck is written in the terminal folder before the output file is
                        ' read, appended and deleted.
                        File.WriteAllText(MAIN.Array_TERM(i_Term).Path & "Lock.lck", "")
                        Try
                            Testo = File.ReadAllText(PATH_TMB)
                            ' The line count adds up across all matching terminals.
                            nrectot += File.ReadAllLines(PATH_TMB).Count
                            ' Text is appended, so records from several terminals end up
                            ' concatenated in MAIN.Array_TERM order.
                            File.AppendAllText(File_Da_Creare, Testo)
                            File.Delete(PATH_TMB)
                        Finally
                            ' The Finally block tries to remove the lock even when a step fails;
                            ' the exception then reaches the outer Catch, which returns "-0001".
                            File.Delete(MAIN.Array_TERM(i_Term).Path & "\Lock.lck")
                        End Try
                    End If

                End If
            Next
            ' With no output files found this returns "00000"; with 7 and 5 lines it returns
            ' "00012".
            Return Strings.Right("00000" & nrectot, 5)
        Catch
            MsgBox(Err.Description)
            Return "-0001"
        End Try

    End Function
    ''' <summary>
    ''' Overwrites intmen.ret in the executable's folder with the given text.
    ''' </summary>
    Public Shared Sub Scrivi_Intmen(ByVal Input As String)
        File.WriteAllText(Path.GetDirectoryName(Application.ExecutablePath) & "\intmen.ret", Input)
    End Sub
    ''' <summary>
    ''' Rebuilds the tree: the first group is the root, the other groups are its children, and
    ''' terminals sit under their group's node.
    ''' </summary>
    Public Shared Sub OutList(ByVal tvwOrg As System.Windows.Forms.TreeView, ByVal First_Selected As String, ByVal Array_Gruppi As String())
        Dim i_Grp As Integer
        Dim i_Term As Integer
        Dim ms As System.Windows.Forms.TreeNode
        Dim grp() As System.Windows.Forms.TreeNode
        tvwOrg.Nodes.Clear()

        For i_Grp = 0 To Array_Gruppi.Count - 1
            If i_Grp = 0 Then
                ' Group nodes get the key "grp" plus their array index, and Find_ID_GRP maps a
                ' terminal's group name back to that index.
                ms = tvwOrg.Nodes.Add("grp" & i_Grp, Array_Gruppi(i_Grp))
            Else
                grp = tvwOrg.Nodes.Find("grp0", True)
                ms = grp(0).Nodes.Add("grp" & i_Grp, Array_Gruppi(i_Grp))

            End If
            ms.SelectedImageKey = "Selezionato"
        Next
        If Not MAIN.Array_TERM Is Nothing Then
            For i_Term = 0 To MAIN.Array_TERM.Count - 1

                ' Only terminals with a MAC address are shown; each gets the key "ter" plus its
                ' index in MAIN.Array_TERM.
                If Not MAIN.Array_TERM(i_Term).Mac_Address Is Nothing Then
                    'cerco il nodo genitore
                    grp = tvwOrg.Nodes.Find("grp" & Find_ID_GRP(MAIN.Array_TERM(i_Term).Group, Array_Gruppi), True)
                    ms = grp(0).Nodes.Add("ter" & i_Term, MAIN.Array_TERM(i_Term).Nome_Term)
                    ms.SelectedImageKey = "Selezionato"
                    ms.ImageKey = "Dipe"
                End If


            Next
        End If
        ' Nodes(0) is read, so Array_Gruppi needs at least one entry.
        tvwOrg.Nodes(0).ForeColor = Color.Black
        For Each ms In tvwOrg.Nodes
            ms.SelectedImageKey = "Selezionato"
            ms.ExpandAll()
        Next

        ' First_Selected is a node key such as "grp2" or "ter5"; if no node has that key, the root
        ' is selected.
        Dim Trovati() As TreeNode = tvwOrg.Nodes.Find(First_Selected, True) 'apri qua il primo nodo selezionato,quello in cui mi trovo attualmente

        If Trovati.Length > 0 Then
            ms = Trovati(0)
        Else
            ms = tvwOrg.Nodes(0)
        End If
        tvwOrg.SelectedNode = ms
        ' DoEvents lets pending window messages run so the new selection is drawn at once.
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Returns the index of the first exact match in array_Gruppi, or the Integer default 0 when
    ''' there is none.
    ''' </summary>
    Private Shared Function Find_ID_GRP(ByVal nome_grp As String, ByVal array_Gruppi As String()) As Integer

        Dim i_Grp As Integer
        For i_Grp = 0 To array_Gruppi.Count - 1
            If array_Gruppi(i_Grp) = nome_grp Then
                Return i_Grp
            End If
        Next
    End Function
    ''' <summary>
    ''' Reverses Tw_EnCode. It reads 3-digit groups from the end of the string, which is expected to
    ''' be a multiple of 3 long. Example: "131" gives 131 - 1 - 1 + 1 = 130, which is even, so
    ''' Chr(65) = "A".
    ''' </summary>
    Public Shared Function Tw_DeCode(ByVal cStringa As String)
        Dim count As Object
        Dim i As Int16
        Dim nVal As Int16
        Dim cRes As String
        Dim cValue As String
        Dim Num As Int16
        cRes = ""
        cValue = ""
        cStringa = Trim(cStringa)
        If cStringa <> "" Then
            i = Len(cStringa)
            count = i / 3
            Num = 1
            Do While count > 0
                cValue = Mid$(cStringa, i - Num * 3 + 1, 3)
                ' Subtracts the position offset that Tw_EnCode added. The last group (Num 1) holds
                ' the first original character, so appending in Num order restores the original
                ' order.
                nVal = Val(cValue) - i / 3 - 1 + Num
                ' An odd value marks a code that Tw_EnCode reduced by 255. Example: "146" gives
                ' 145, and (145 + 255) / 2 = 200.
                If nVal Mod 2 = 1 Then
                    cRes = cRes & Chr(Int((nVal + 255) / 2))
                Else
                    cRes = cRes & Chr(Int(nVal / 2))
                End If
                Num = Num + 1
                count = count - 1
            Loop
        End If
        Tw_DeCode = cRes

    End Function

    ''' <summary>
    ''' A blank or whitespace-only key deletes the whole section; otherwise only that key is
    ''' removed.
    ''' </summary>
    Public Shared Sub DeleteKey(ByVal sSection As String, ByVal sKey As String, ByVal File_Ini As String)
        If Len(Trim(sKey)) <> 0 Then
            ' Delete Key within a section
            WritePrivateProfileString(sSection, sKey, vbNullString, File_Ini)
        Else
            ' Delete the entire section
            WritePrivateProfileString(sSection, vbNullString, vbNullString, File_Ini)
        End If
    End Sub

    ''' <summary>
    ''' Reads characters from last to first. Each code is doubled; if the result is above 255, 255
    ''' is subtracted, which leaves an odd number. The position i is then added and the result
    ''' zero-padded to 3 digits.
    ''' </summary>
    Public Shared Function Tw_EnCode(ByVal cStringa)
        Dim i As Integer
        Dim j As Integer
        Dim nVal As Integer
        Dim cValue As String
        Dim cRes As String
        j = 0
        nVal = 0
        cRes = ""
        cValue = ""
        i = 1
        If cStringa <> "" Then
            j = Len(cStringa)
            For i = 1 To j
                cValue = Mid$(cStringa, j + 1 - i, 1)
                nVal = Asc(cValue) * 2
                ' Example: a one-character "A" gives 65 * 2 = 130, plus 1 = "131". Character 200
                ' gives 400 - 255 + 1 = "146".
                cRes = cRes & strzero(IIf(nVal > 255, nVal - 255 + i, nVal + i), 3)
            Next i
        End If
        Tw_EnCode = cRes
    End Function
    ''' <summary>
    ''' Left-pads the number with zeros to nSpace characters; longer numbers are returned unchanged.
    ''' Example: strzero(7, 3) is "007".
    ''' </summary>
    Public Shared Function strzero(ByVal number As Integer, ByVal nSpace As Integer) As String

        Dim numeroStringa As String = CStr(number)
        Dim lunghezza As Object
        Dim i As Integer
        lunghezza = Len(numeroStringa)
        If lunghezza < nSpace Then

            For i = 1 To nSpace - lunghezza
                numeroStringa = "0" & numeroStringa
            Next i
        Else

            Return (CStr(numeroStringa))
        End If

        Return (CStr(numeroStringa))

    End Function
    ''' <summary>
    ''' Returns the message at index Codice from aLingue.
    ''' </summary>
    Public Shared Function LoadStringhe(ByVal Codice As Integer) As String
        'LIBERA!
        Dim index As Int16 = Codice

        If index < 0 Or index > UBound(aLingue) Then

            ' Code 9999 maps to entry 0, which CaricaArrayLingue sets to an empty string.
            If index = 9999 Then

                index = 0
            ElseIf index = 0 Then
                LoadStringhe = "OK"
                Exit Function
            End If
        End If
        LoadStringhe = aLingue(index)
    End Function
    ''' <summary>
    ''' Loads the section named Language from Lang.ini in the executable's folder into aLingue.
    ''' </summary>
    Public Shared Sub CaricaArrayLingue(ByVal Language As String)


        Dim x As Integer
        Dim Percorso_File As String
        Percorso_File = Path.GetDirectoryName(Application.ExecutablePath)
        ' When key 1 is missing, the method returns at once and the previously loaded strings stay
        ' in place.
        If GetINIString(1, "", Language, Percorso_File & "\Lang.ini") <> "" Then
            Erase aLingue
            ReDim aLingue(0)
            aLingue(0) = ""
        Else
            Exit Sub
        End If
        ' Keys are read as 1, 2, 3 and so on until the first missing or empty one, so a gap ends
        ' the list. Example: keys 1 to 120 give aLingue(0 To 120).
        For x = 1 To 99999

            If GetINIString(x, "", Language, Percorso_File & "\Lang.ini") = "" Then Exit For
            ReDim Preserve aLingue(x)

            aLingue(x) = GetINIString(x, "", Language, Percorso_File & "\Lang.ini")

        Next

    End Sub
    ''' <summary>
    ''' Appends a command to keep_alive.cmd in the folder and returns True, unless keep_alive.lck
    ''' still exists after three one-second waits.
    ''' </summary>
    Public Shared Function Copia_Comandi_Keep_Alive(ByVal percorso As String, ByVal Comando As String) As Boolean
        Dim i As Integer
        If Directory.Exists(percorso) Then
            For i = 1 To 3
                If Not File.Exists(percorso & "keep_alive.lck") Then

                    'scrivi su keep_alive.cmd
                    If Not File.Exists(percorso & "keep_alive.cmd") Then
                        ' A new file starts with a "TRUE" line in front of the first command.
                        Comando = "TRUE" & vbCrLf & Comando
                    End If
                    File.AppendAllText(percorso & "keep_alive.cmd", Comando & vbCrLf)
                    Return True

                Else
                    ' The lock is checked again after each one-second wait; on the third failed
                    ' check the method gives up and returns False.
                    System.Threading.Thread.Sleep(1000)
                    If i = 3 Then
                        Return False
                    End If
                End If
            Next
        Else
            ' A missing folder is reported in a critical message box (in Italian), and the command
            ' is not queued.
            MsgBox("La cartella " & percorso & " non esiste, impossibile inviare al gruppo il comando!", MsgBoxStyle.Critical, "Attenzione")
            Return False
        End If
    End Function

End Class
