' Main window of the client. It either runs one request given on the command line and ends the
' process, or keeps a live list of terminals showing whether each is online. Terminals are the INI
' sections whose header contains a colon, and they are held in the shared Array_TERM. MAIN_Load
' builds that table once. Each Timer1_Tick then re-reads the INI, brings the table in line with it
' and rebuilds the list. List items carry their array index in Tag, and the menu handlers use it
' to reach the selected terminal or to pass it to the send, delete and configuration forms.
Imports System.IO

Public Class MAIN

    ''' <summary>
    ''' Gates the configuration buttons and menu items. Each refresh pass copies it into their
    ''' Enabled flags, so a change shows only after the next pass runs.
    ''' </summary>
    Public Pwd_OK As Boolean
    ''' <summary>
    ''' One entry per terminal section of the INI file. MAIN_Load builds these entries and every
    ''' timer pass keeps them in step with the file. Its position in Array_TERM is the value list
    ''' items store in Tag.
    ''' </summary>
    Public Structure TERMINALI
        ''' <summary>
        ''' Section name with the brackets removed. A header is a terminal only when it contains a
        ''' colon. A GNG prefix changes how the counter is shown and which context menu items are
        ''' visible.
        ''' </summary>
        Dim Mac_Address As String
        Dim Nome_Term As String
        Dim Nr_Term As String
        Dim Path As String
        ''' <summary>
        ''' KEEP_ALIVE_INTERVAL in seconds. The smallest value across all terminals sets the timer
        ''' period in MAIN_Load.
        ''' </summary>
        Dim keepalive As Integer
        ''' <summary>
        ''' Offline threshold in seconds: OFFLINE_CHECK_INTERVAL minutes times 60, or 300 when the
        ''' key is empty. A terminal whose last message is older than this is counted as KO.
        ''' </summary>
        Dim nsecondi As Long
        ''' <summary>
        ''' Read only when drawing an offline terminal: 1 selects image 2, any other value image 1.
        ''' Crea_Elementi_List_View resets it to 0 each time it draws the item.
        ''' </summary>
        Dim Warning As Integer
        Dim Group As String
        Dim id_Term As String
        ''' <summary>
        ''' Punch count shown on the previous pass. It is compared with LOG\N_TMB.txt to decide
        ''' whether to show the new-punches icon.
        ''' </summary>
        Dim n_timb As Integer

    End Structure
    ''' <summary>
    ''' Array_TERM stays Nothing until the first terminal section is stored. That is why every loop
    ''' over it first checks for Nothing. It is also set back to Nothing on purpose to force a full
    ''' rebuild.
    ''' </summary>
    Public Shared Array_TERM() As TERMINALI, Array_Gruppi() As String
    ''' <summary>
    ''' Path of the terminal INI, read from the SETUP section of ZCLIENT.ini beside the executable.
    ''' Every terminal lookup in the class reads this file.
    ''' </summary>
    Public Shared ZGATE_File_INI As String
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' The Esci button uses the same confirmation: caption 15 followed by a question mark.
        If MsgBox(aLingue(15) & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then Me.Close()
    End Sub
    ''' <summary>
    ''' Localises every caption, builds Array_TERM from the terminal INI, and then takes one of
    ''' three paths. With two arguments it runs a batch command and ends the process. With one
    ''' T-CONF argument it sends a file and ends. Otherwise it starts the refresh timer. The
    ''' parameters menu calls it again, and its loop then overwrites the table from index 0.
    ''' </summary>
    Private Sub MAIN_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer, str_File_ini() As String


        ' Toolbar captions swap spaces for line breaks, so each word sits on its own line under
        ' the button image.
        btnServizio.Text = Replace(aLingue(9), " ", vbCrLf)
        btnConfig.Text = Replace(aLingue(10), " ", vbCrLf)
        ConfigurazioneTerminaliToolStripMenuItem.Text = aLingue(10)
        btnFormati.Text = Replace(aLingue(11), " ", vbCrLf)
        btnAggiorna.Text = Replace(aLingue(12), " ", vbCrLf)
        btnEsci.Text = Replace(aLingue(15), " ", vbCrLf)
        btnVista.Text = Replace(aLingue(13), " ", vbCrLf)
        GroupBox1.Text = aLingue(16)
        rbTutti.Text = aLingue(17)
        rbKO.Text = aLingue(19)
        rbOk.Text = aLingue(18)


        FileMenu.Text = aLingue(25)
        ComandiToolStripMenuItem.Text = aLingue(26)
        ToolStripMenuItem2.Text = aLingue(1)
        ToolStripMenuItem1.Text = aLingue(9)
        NewToolStripMenuItem.Text = aLingue(10)
        ExitToolStripMenuItem.Text = aLingue(15)
        PasswordToolStripMenuItem.Text = aLingue(27)


        AnagraficheToolStripMenuItem.Text = aLingue(28)
        AnagraficheToolStripMenuItem1.Text = aLingue(28)
        AnagraficheToolStripMenuItem2.Text = aLingue(28)
        AllarmiToolStripMenuItem.Text = aLingue(29)
        AllarmiToolStripMenuItem1.Text = aLingue(29)
        AllarmiToolStripMenuItem2.Text = aLingue(29)
        GiustificativiToolStripMenuItem.Text = aLingue(30)
        GiustificativiToolStripMenuItem1.Text = aLingue(30)
        GiustificativiToolStripMenuItem2.Text = aLingue(30)
        FestivitàToolStripMenuItem.Text = aLingue(31)
        FestivitàToolStripMenuItem1.Text = aLingue(31)
        FestivitàToolStripMenuItem2.Text = aLingue(31)
        TimbratureToolStripMenuItem.Text = aLingue(32)
        SendToolStripMenuItem.Text = aLingue(33)
        SendToolStripMenuItem1.Text = aLingue(33)
        SendToolStripMenuItem2.Text = aLingue(33)
        SendtToolStripMenuItem.Text = aLingue(33)
        InviaFilesToolStripMenuItem.Text = aLingue(33)
        DeletekToolStripMenuItem.Text = aLingue(34)
        DeleteToolStripMenuItem.Text = aLingue(34)
        DeleteToolStripMenuItem1.Text = aLingue(34)
        DeleteToolStripMenuItem2.Text = aLingue(34)
        CancellaFilesToolStripMenuItem.Text = aLingue(34)
        EliminaTerminaleToolStripMenuItem.Text = aLingue(34) & " " & aLingue(20)

        RecuperoToolStripMenuItem.Text = aLingue(35)
        TimbratureToolStripMenuItem1.Text = aLingue(32)
        RecuperoToolStripMenuItem1.Text = aLingue(35)
        ConfigurazioneWebToolStripMenuItem.Text = aLingue(36)
        FormatiMenuItem.Text = aLingue(11)
        UtilitàToolStripMenuItem.Text = aLingue(184)
        ConversioneFileToolStripMenuItem.Text = aLingue(183)

        ' The terminal INI path comes from ZCLIENT.ini, keyed by the application name in SETUP.
        ' Every later lookup in this method and in the timer reads that file.
        ZGATE_File_INI = GetINIString(APP_NAME, "", "SETUP", Path.GetDirectoryName(Application.ExecutablePath) & "\ZCLIENT.ini")

        ' End stops the whole process at once. With no INI path configured, nothing below could
        ' load.
        If ZGATE_File_INI = "" Then End

        str_File_ini = File.ReadAllLines(ZGATE_File_INI)

        i = 0
        ' Every line starting with a bracket is a section header. A header with a colon, for
        ' example [AA:BB:CC:DD:EE:FF], is stored as a terminal at index i. A header without one,
        ' such as [SEDE], names a group and goes to Aggiorna_Gruppi.
        For k As Integer = 0 To str_File_ini.Count - 1
            If Microsoft.VisualBasic.Left(str_File_ini(k), 1) = "[" Then
                If str_File_ini(k).Contains(":") Then
                    ' ReDim Preserve grows the array by one slot per terminal, so after the loop i
                    ' equals the number of terminals read.
                    ReDim Preserve Array_TERM(i)
                    Array_TERM(i).Mac_Address = Replace(str_File_ini(k), "[", "").Replace("]", "")
                    Array_TERM(i).Group = RicercaParametriINI_Singolo(Array_TERM(i).Mac_Address, "GROUP", ZGATE_File_INI)
                    ' A terminal with no GROUP key belongs to GLOBAL. Unlike the timer pass, this
                    ' pass does not uppercase the group name.
                    If Array_TERM(i).Group = "" Then Array_TERM(i).Group = "GLOBAL"

                    Array_TERM(i).Nr_Term = Trim(RicercaParametriINI_Singolo(Array_TERM(i).Mac_Address, "TERM_NR", ZGATE_File_INI))
                    Array_TERM(i).Nome_Term = RicercaParametriINI_Singolo(Array_TERM(i).Mac_Address, "NAME", ZGATE_File_INI)
                    Array_TERM(i).id_Term = RicercaParametriINI_Singolo(Array_TERM(i).Mac_Address, "ID", ZGATE_File_INI)
                    ' Terminal folder: OUTPUT_PATH followed by FOLDER and a trailing backslash.
                    ' These lookups are also given the group name, while per-terminal keys such as
                    ' NAME and ID use the _Singolo lookup with no group.
                    Array_TERM(i).Path = RicercaParametriINI(Array_TERM(i).Mac_Address, "OUTPUT_PATH", Array_TERM(i).Group, ZGATE_File_INI) & RicercaParametriINI(Array_TERM(i).Mac_Address, "FOLDER", Array_TERM(i).Group, ZGATE_File_INI) & "\"
                    ' Seeding n_timb from the file means the first refresh shows the new-punches
                    ' icon only if the count has grown since startup.
                    If File.Exists(Array_TERM(i).Path & "\LOG\N_TMB.txt") Then
                        Array_TERM(i).n_timb = CInt(File.ReadAllText(Array_TERM(i).Path & "\LOG\N_TMB.txt"))
                    End If

                    Array_TERM(i).keepalive = CInt(RicercaParametriINI(Array_TERM(i).Mac_Address, "KEEP_ALIVE_INTERVAL", Array_TERM(i).Group, ZGATE_File_INI))
                    If RicercaParametriINI(Array_TERM(i).Mac_Address, "OFFLINE_CHECK_INTERVAL", Array_TERM(i).Group, ZGATE_File_INI) <> "" Then
                        ' Example: OFFLINE_CHECK_INTERVAL=10 gives 600 seconds. An empty value
                        ' falls to the Else branch, which gives 1*60*5 = 300.
                        Array_TERM(i).nsecondi = CLng(RicercaParametriINI(Array_TERM(i).Mac_Address, "OFFLINE_CHECK_INTERVAL", Array_TERM(i).Group, ZGATE_File_INI)) * 60
                    Else
                        Array_TERM(i).nsecondi = 1 * 60 * 5
                    End If
                    i = i + 1
                Else
                    Aggiorna_Gruppi(Replace(str_File_ini(k), "[", "").Replace("]", ""))
                End If

            End If
        Next

        ' Two arguments select batch mode. The first is a -N counter. The second is a command with
        ' its parameter attached, such as -Rfolder or -GSfile. The window stays hidden, because
        ' New hides it whenever arguments are present.
        If My.Application.CommandLineArgs.Count = 2 Then

            Dim Cnt_Command As String = "0000", n_timb As String = "00000", Err_Param As Boolean = False
            If Microsoft.VisualBasic.Left(UCase(My.Application.CommandLineArgs.Item(0)), 2) = "-N" Then
                ' The counter is left-padded and cut to four digits: -N7 gives 0007 and -N12345
                ' gives 2345. A first argument not starting with -N leaves 0000.
                Cnt_Command = Microsoft.VisualBasic.Right("0000" & My.Application.CommandLineArgs.Item(0).Replace("-N", "").Replace("-n", ""), 4)
            End If
            ' Only the first two letters pick the command, so -GS and -GD both arrive as -G. Their
            ' third letter is checked separately further down.
            Dim Command As String = Microsoft.VisualBasic.Left(UCase(My.Application.CommandLineArgs.Item(1)), 2)
            Dim Param_Tmp As String = "", Param As String = ""
            If Command = "-R" Or Command = "-T" Or Command = "-Z" Then
                ' The parameter is whatever follows the two command letters. For example, -RC:\in
                ' gives C:\in.
                Param_Tmp = Microsoft.VisualBasic.Right(My.Application.CommandLineArgs.Item(1), My.Application.CommandLineArgs.Item(1).Length - 2)
                If Command = "-R" Or Command = "-Z" Then
                    ' -R and -Z take a folder. The text is used as given when its parent folder
                    ' exists. Otherwise it is tried beside the executable. A bare name with no
                    ' backslash is accepted beside the executable even if that folder is missing.
                    ' Example: -Rdata has an empty parent, so it becomes the executable folder
                    ' plus \data. A missing path containing a backslash writes -0001 and sets
                    ' Err_Param.
                    If Not Directory.Exists(Path.GetDirectoryName(Param_Tmp)) Then
                        If Directory.Exists(Path.GetDirectoryName(Application.ExecutablePath) & "\" & Param_Tmp) Then
                            Param = Path.GetDirectoryName(Application.ExecutablePath) & "\" & Param_Tmp
                        Else
                            If Not Param_Tmp.Contains("\") Then
                                Param = Path.GetDirectoryName(Application.ExecutablePath) & "\" & Param_Tmp
                            Else
                                Scrivi_Intmen("-0001")
                                Err_Param = True
                            End If

                        End If

                    Else
                        Param = Param_Tmp
                    End If
                Else
                    '-T
                    If Not File.Exists(Param_Tmp) Then
                        ' -T takes a file. A name not found as given is looked for beside the
                        ' executable. If it is still not found, -0001 is written and the command
                        ' is skipped.
                        If File.Exists(Path.GetDirectoryName(Application.ExecutablePath) & "\" & Param_Tmp) Then
                            Param = Path.GetDirectoryName(Application.ExecutablePath) & "\" & Param_Tmp
                        Else
                            Scrivi_Intmen("-0001")
                            Err_Param = True
                        End If
                    Else
                        Param = Param_Tmp
                    End If
                End If
            End If
            ' -GS carries a file after three letters and is resolved like -T. -GD needs no
            ' parameter and skips this step.
            If Command = "-G" And Microsoft.VisualBasic.Left(UCase(My.Application.CommandLineArgs.Item(1)), 3) = "-GS" Then
                Param_Tmp = Microsoft.VisualBasic.Right(My.Application.CommandLineArgs.Item(1), My.Application.CommandLineArgs.Item(1).Length - 3)
                If Not File.Exists(Param_Tmp) Then
                    If File.Exists(Path.GetDirectoryName(Application.ExecutablePath) & "\" & Param_Tmp) Then
                        Param = Path.GetDirectoryName(Application.ExecutablePath) & "\" & Param_Tmp
                    Else
                        Scrivi_Intmen("-0001")
                        Err_Param = True
                    End If
                Else
                    Param = Param_Tmp
                End If
            End If

            ' Each branch sets a five-digit result string. Commands not listed here, and -G with
            ' neither GS nor GD, keep the initial 00000.
            If Err_Param = False Then
                Select Case Command
                    ' -R receives punches from the resolved folder and passes on the count that
                    ' Ricezione_Tmb returns.
                    Case "-R"
                        'REC FILE
                        n_timb = Ricezione_Tmb(Cnt_Command, Param)
                    ' -Z recovers every punch from a fixed starting value and reports 00001
                    ' without looking at what the recovery returned.
                    Case "-Z"
                        'REC ALL
                        Recupero_Timb(Cnt_Command, "01 01 2013", "")
                        n_timb = "00001"
                    Case "-T"
                        n_timb = InvioAnagrafiche(Cnt_Command, Param)
                    ' -D, -V and -E take no action in this method and only report 00001.
                    Case "-D"
                        n_timb = "00001"
                    Case "-V"
                        n_timb = "00001"
                    Case "-K"
                        ' -K clears personnel data on the terminal given by the counter, with an
                        ' empty second argument, and reports 00000.
                        Canc_Anagrafiche(Cnt_Command, "")
                        n_timb = "00000"
                    Case "-G"
                        If Microsoft.VisualBasic.Left(UCase(My.Application.CommandLineArgs.Item(1)), 3) = "-GD" Then
                            Canc_Causali(Cnt_Command, "")
                            n_timb = "00000"
                        End If
                        If Microsoft.VisualBasic.Left(UCase(My.Application.CommandLineArgs.Item(1)), 3) = "-GS" Then
                            n_timb = inviocausali(Cnt_Command, Param)
                        End If


                    Case "-E"
                        n_timb = "00001"
                End Select
            End If

            ' The result code is written unless Err_Param is set, which has written "-0001" already.
            If Not Err_Param Then Scrivi_Intmen(n_timb)
            ' When WCMDG_ENABLED is "Y" and WCMDG_PATH exists, that program is started with the
            ' same two arguments after the command has run. Each is quoted, and a trailing backslash
            ' is doubled so that it does not escape the closing quote.
            If GetINIString("WCMDG_ENABLED", "", "SETUP", Path.GetDirectoryName(Application.ExecutablePath) & "\ZCLIENT.ini") = "Y" Then
                If File.Exists(GetINIString("WCMDG_PATH", "", "SETUP", Path.GetDirectoryName(Application.ExecutablePath) & "\ZCLIENT.ini")) Then
                    Shell("""" & GetINIString("WCMDG_PATH", "", "SETUP", Path.GetDirectoryName(Application.ExecutablePath) & "\ZCLIENT.ini") & """ """ & My.Application.CommandLineArgs.Item(0) & """ """ & My.Application.CommandLineArgs.Item(1) & If(My.Application.CommandLineArgs.Item(1).EndsWith("\"), "\", "") & """", AppWinStyle.MinimizedFocus)
                End If

            End If

            End
        End If

        ' A single argument is honoured only when TERM_MODEL in GLOBAL is T-CONF. An argument
        ' containing ANAGRAFICA.CMD sends the file named under the ANA_NAME key. One containing
        ' SIRENE.CMD sends the INPUT_ALARM file. No result code is written, and the follow-up
        ' program receives only that one argument. Any other single argument falls through to the
        ' timer setup with the window still hidden.
        If My.Application.CommandLineArgs.Count = 1 And GetINIString("TERM_MODEL", "", "GLOBAL", ZGATE_File_INI) = "T-CONF" Then
            Dim n_timb As String = "00000"
            If UCase(My.Application.CommandLineArgs.Item(0)).Contains("ANAGRAFICA.CMD") Then
                n_timb = InvioAnagrafiche("0000", GetINIString(ANA_NAME, "", "GLOBAL", ZGATE_File_INI))
            End If
            If UCase(My.Application.CommandLineArgs.Item(0)).Contains("SIRENE.CMD") Then
                n_timb = InvioAllarmi("0000", GetINIString("INPUT_ALARM", "", "GLOBAL", ZGATE_File_INI))
            End If

            If GetINIString("WCMDG_ENABLED", "", "SETUP", Path.GetDirectoryName(Application.ExecutablePath) & "\ZCLIENT.ini") = "Y" Then
                If File.Exists(GetINIString("WCMDG_PATH", "", "SETUP", Path.GetDirectoryName(Application.ExecutablePath) & "\ZCLIENT.ini")) Then
                    Shell("""" & GetINIString("WCMDG_PATH", "", "SETUP", Path.GetDirectoryName(Application.ExecutablePath) & "\ZCLIENT.ini") & """ """ & My.Application.CommandLineArgs.Item(0) & """", AppWinStyle.MinimizedFocus)
                End If

            End If

            End
        End If


        ' The timer period is the smallest KEEP_ALIVE_INTERVAL in seconds, capped at 10000.
        ' Example: terminals at 30 and 60 give 30, so Interval becomes 30000 ms.
        Dim dim_timer As Integer = 10000
        If Not Array_TERM Is Nothing Then
            For k As Integer = 0 To Array_TERM.Count - 1
                If dim_timer > Array_TERM(k).keepalive Then
                    dim_timer = Array_TERM(k).keepalive
                End If

            Next
        End If

        ' The first refresh runs now instead of waiting a whole period, so the list is filled as
        ' soon as the window opens.
        Timer1_Tick(Me, New System.EventArgs())

        Timer1.Interval = dim_timer * 1000
        Timer1.Enabled = True

    End Sub
    ''' <summary>
    ''' The generic send items open frmInvio with a data-kind code and terminal 0. The per-terminal
    ''' variants further down pass the selected terminal instead.
    ''' </summary>
    Private Sub SendtToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SendtToolStripMenuItem.Click
        Dim frm As New frmInvio("ANA", 0)
        frm.ShowDialog(Me)
    End Sub

    Private Sub SendToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SendToolStripMenuItem.Click
        Dim frm As New frmInvio("ALA", 0)
        frm.ShowDialog(Me)
    End Sub

    Private Sub SendToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles SendToolStripMenuItem1.Click
        Dim frm As New frmInvio("CAU", 0)
        frm.ShowDialog(Me)
    End Sub

    Private Sub SendToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles SendToolStripMenuItem2.Click
        Dim frm As New frmInvio("HOL", 0)
        frm.ShowDialog(Me)
    End Sub

    Private Sub DeletekToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DeletekToolStripMenuItem.Click
        ' The delete items use FrmInvio2 with DEL_ in front of the same kind codes used for
        ' sending.
        Dim frm2 As New FrmInvio2("DEL_ANA", 0)
        frm2.ShowDialog(Me)
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        Dim frm2 As New FrmInvio2("DEL_ALA", 0)
        frm2.ShowDialog(Me)
    End Sub

    Private Sub DeleteToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles DeleteToolStripMenuItem1.Click
        Dim frm2 As New FrmInvio2("DEL_CAU", 0)
        frm2.ShowDialog(Me)
    End Sub

    Private Sub DeleteToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles DeleteToolStripMenuItem2.Click
        Dim frm2 As New FrmInvio2("DEL_HOL", 0)
        frm2.ShowDialog(Me)
    End Sub

    Private Sub FormatiMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FormatiMenuItem.Click
        ' The Formati menu item and the btnFormati toolbar button open the same dialog.
        Dim frm As New frmFormati
        frm.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' Refresh pass. It re-reads the terminal sections, adds new terminals, updates known ones, and
    ''' rebuilds the table when one has disappeared. It then redraws the list with status, group and
    ''' counters. Buttons, menus and filters also call it directly. Disabling the timer at entry and
    ''' re-enabling it at exit keeps a slow pass from overlapping the next tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim i As Integer, str_All_timb As String, str_Num_Timb As String, str_File_INI As String, found As Boolean, nTERM_OK As Integer, nTERM_KO As Integer
        Dim Sezioni As New List(Of String)
        Timer1.Enabled = False
        'Toolbar 
        btnServizio.Enabled = Pwd_OK
        ' Gated controls follow Pwd_OK on every pass, which is how the password dialog's effect
        ' reaches the UI.
        btnConfig.Enabled = Pwd_OK
        btnFormati.Enabled = Pwd_OK

        'Menu

        NewToolStripMenuItem.Enabled = Pwd_OK
        ToolStripMenuItem1.Enabled = Pwd_OK
        ConfigurazioneWebToolStripMenuItem.Enabled = Pwd_OK
        FormatiMenuItem.Enabled = Pwd_OK
        ConfigurazioneTerminaliToolStripMenuItem.Enabled = Pwd_OK
        EliminaTerminaleToolStripMenuItem.Enabled = Pwd_OK

        ' Column captions are set on every pass, so they follow a language change made in the
        ' parameters dialog.
        lstTerminali.Columns(0).Text = aLingue(20)
        lstTerminali.Columns(1).Text = aLingue(21)
        lstTerminali.Columns(2).Text = aLingue(22)
        lstTerminali.Columns(3).Text = aLingue(23)
        lstTerminali.Columns(4).Text = aLingue(24)
        lstTerminali.Columns(5).Text = "ID " & aLingue(20)
        lstTerminali.Columns(6).Text = "Info"

        ' The title shows the INI path in use and the HTTP_PORT value from GLOBAL.
        Me.Text = APP_NAME & " " & aLingue(7) & " " & ZGATE_File_INI & " " & aLingue(8) & " " & GetINIString("HTTP_PORT", "", "GLOBAL", ZGATE_File_INI)

        Try


            ' ReadWrite sharing lets this read succeed while another process holds the INI open
            ' for writing.
            Dim fs As New FileStream(ZGATE_File_INI, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)

            Using sr As New StreamReader(fs)

                str_File_INI = sr.ReadLine()
                Do While (Not str_File_INI Is Nothing)
                    If Microsoft.VisualBasic.Left(str_File_INI, 1) = "[" Then
                        If str_File_INI.Contains(":") Then
                            ' Sezioni records every terminal section seen in this pass. After the
                            ' loop it is compared with the table to find terminals that were
                            ' removed from the file.
                            Sezioni.Add(Replace(str_File_INI, "[", "").Replace("]", ""))
                            If Not Array_TERM Is Nothing Then
                                ' Search the table by MAC. When nothing matches, the For loop
                                ' leaves i equal to Count, so the ReDim below adds exactly one
                                ' slot at the end. Example: with 3 entries and a new section, i is
                                ' 3 and the array grows to 4.
                                For i = 0 To Array_TERM.Count - 1
                                    found = Array_TERM(i).Mac_Address = Replace(str_File_INI, "[", "").Replace("]", "")
                                    If found Then
                                        Exit For
                                    Else
                                        found = False
                                    End If

                                Next
                            End If

                            If found = False Then
                                ' With no table yet, i is forced to 0 so the first terminal lands
                                ' at index 0.
                                If Array_TERM Is Nothing Then
                                    i = 0
                                End If
                                ' A terminal added here starts with n_timb at 0. If its N_TMB.txt
                                ' holds a positive count, its first drawing therefore shows the
                                ' new-punches icon.
                                ReDim Preserve Array_TERM(i)
                                Array_TERM(i).Mac_Address = Replace(str_File_INI, "[", "").Replace("]", "")
                                ' This pass uppercases group names, so a lowercase group read at
                                ' load changes case after the first tick.
                                Array_TERM(i).Group = UCase(RicercaParametriINI_Singolo(Array_TERM(i).Mac_Address, "GROUP", ZGATE_File_INI))
                                If Array_TERM(i).Group = "" Then Array_TERM(i).Group = "GLOBAL"
                                Array_TERM(i).Nr_Term = Trim(RicercaParametriINI_Singolo(Array_TERM(i).Mac_Address, "TERM_NR", ZGATE_File_INI))
                                Array_TERM(i).Nome_Term = RicercaParametriINI_Singolo(Array_TERM(i).Mac_Address, "NAME", ZGATE_File_INI)
                                Array_TERM(i).id_Term = RicercaParametriINI_Singolo(Array_TERM(i).Mac_Address, "ID", ZGATE_File_INI)
                                Array_TERM(i).Path = RicercaParametriINI(Array_TERM(i).Mac_Address, "OUTPUT_PATH", Array_TERM(i).Group, ZGATE_File_INI) & RicercaParametriINI(Array_TERM(i).Mac_Address, "FOLDER", Array_TERM(i).Group, ZGATE_File_INI) & "\"

                                Array_TERM(i).keepalive = CInt(RicercaParametriINI(Array_TERM(i).Mac_Address, "KEEP_ALIVE_INTERVAL", Array_TERM(i).Group, ZGATE_File_INI))
                                If RicercaParametriINI(Array_TERM(i).Mac_Address, "OFFLINE_CHECK_INTERVAL", Array_TERM(i).Group, ZGATE_File_INI) <> "" Then
                                    Array_TERM(i).nsecondi = CLng(RicercaParametriINI(Array_TERM(i).Mac_Address, "OFFLINE_CHECK_INTERVAL", Array_TERM(i).Group, ZGATE_File_INI)) * 60
                                Else
                                    Array_TERM(i).nsecondi = 1 * 60 * 5
                                End If

                            Else

                                ' Known terminals are refreshed in place, so INI edits appear on
                                ' the next tick without a restart. Their n_timb and Warning values
                                ' are kept from before.
                                Array_TERM(i).Group = UCase(RicercaParametriINI_Singolo(Array_TERM(i).Mac_Address, "GROUP", ZGATE_File_INI))
                                If Array_TERM(i).Group = "" Then Array_TERM(i).Group = "GLOBAL"
                                Array_TERM(i).Nr_Term = Trim(RicercaParametriINI_Singolo(Array_TERM(i).Mac_Address, "TERM_NR", ZGATE_File_INI))
                                Array_TERM(i).Nome_Term = RicercaParametriINI_Singolo(Array_TERM(i).Mac_Address, "NAME", ZGATE_File_INI)
                                Array_TERM(i).id_Term = RicercaParametriINI_Singolo(Array_TERM(i).Mac_Address, "ID", ZGATE_File_INI)
                                Array_TERM(i).Path = RicercaParametriINI(Array_TERM(i).Mac_Address, "OUTPUT_PATH", Array_TERM(i).Group, ZGATE_File_INI) & RicercaParametriINI(Array_TERM(i).Mac_Address, "FOLDER", Array_TERM(i).Group, ZGATE_File_INI) & "\"
                                Array_TERM(i).keepalive = CInt(RicercaParametriINI(Array_TERM(i).Mac_Address, "KEEP_ALIVE_INTERVAL", Array_TERM(i).Group, ZGATE_File_INI))
                                If RicercaParametriINI(Array_TERM(i).Mac_Address, "OFFLINE_CHECK_INTERVAL", Array_TERM(i).Group, ZGATE_File_INI) <> "" Then
                                    Array_TERM(i).nsecondi = CLng(RicercaParametriINI(Array_TERM(i).Mac_Address, "OFFLINE_CHECK_INTERVAL", Array_TERM(i).Group, ZGATE_File_INI)) * 60
                                Else
                                    Array_TERM(i).nsecondi = 1 * 60 * 5
                                End If


                            End If
                        Else
                            ' Sections without a colon are group definitions and are handed to
                            ' Aggiorna_Gruppi on every pass.
                            Aggiorna_Gruppi(Replace(str_File_INI, "[", "").Replace("]", ""))
                        End If

                    End If
                    str_File_INI = sr.ReadLine()
                Loop

            End Using

            If Not Array_TERM Is Nothing Then


                ' A terminal whose section was not read above has been removed from the file. The
                ' array is then dropped and rebuilt by running this refresh again from the start.
                ' The indices stored in item Tags are reassigned by that rebuild.
                For i = 0 To Array_TERM.Count - 1
                    ' Membership is checked by MAC alone, so renaming a section header counts as
                    ' removing one terminal and adding another.
                    If Not Sezioni.Contains(Array_TERM(i).Mac_Address) Then
                        Timer1.Enabled = False
                        Array_TERM = Nothing

                        Timer1.Enabled = True
                        Timer1_Tick(Me, New System.EventArgs())
                        Exit Sub
                    End If

                Next

            End If

            ' The selection is remembered by array index because Clear drops it.
            ' Crea_Elementi_List_View selects the new item whose Tag matches this value.
            Dim selected As Integer = -1
            If lstTerminali.SelectedItems.Count > 0 Then
                selected = lstTerminali.SelectedItems(0).Tag
            End If

            ' Items are cleared but groups are not. Groups created on earlier passes stay and are
            ' found again by name below.
            lstTerminali.Items.Clear()

            If Not Array_TERM Is Nothing Then
                For i = 0 To Array_TERM.Count - 1
                    Dim idx As Integer = -1
                    ' The last message time comes from LOG\LastMsg.txt if the file exists,
                    ' otherwise from LAST_MSG in the INI. Either way it has the layout
                    ' DDMMYYYYhhmmss.
                    If File.Exists(Array_TERM(i).Path & "\LOG\LastMsg.txt") Then
                        str_All_timb = File.ReadAllText(Array_TERM(i).Path & "\LOG\LastMsg.txt")
                    Else
                        str_All_timb = RicercaParametriINI_Singolo(Array_TERM(i).Mac_Address, "LAST_MSG", ZGATE_File_INI)
                    End If

                    ' An empty value is replaced by a fixed fourteen-character value. The slicing
                    ' below and the display formatting then always have a full-length string to
                    ' work on.
                    If str_All_timb = "" Then str_All_timb = "01012000000000"
                    str_Num_Timb = ""
                    If File.Exists(Array_TERM(i).Path & "\LOG\N_TMB.txt") Then
                        str_Num_Timb = File.ReadAllText(Array_TERM(i).Path & "\LOG\N_TMB.txt")
                    End If
                    ' An empty count is shown as 0. This also keeps CDbl in
                    ' Crea_Elementi_List_View from receiving an empty string.
                    If str_Num_Timb = "" Then str_Num_Timb = "0"
                    ' Offline cut-off: the current time minus nsecondi, written as yyyyMMddHHmmss.
                    Dim Last_Connessione As String = Format(DateAdd(DateInterval.Second, Array_TERM(i).nsecondi * -1, Now), "yyyyMMddHHmmss")
                    Dim last_timb As String = ""
                    If str_All_timb.Trim <> "" Then
                        ' Reorders DDMMYYYYhhmmss into YYYYMMDDhhmmss: characters 5-8, then 3-4,
                        ' then 1-2, then the last six. This puts both sides in the same
                        ' most-significant-first layout.
                        last_timb = Microsoft.VisualBasic.Mid(str_All_timb, 5, 4) & Microsoft.VisualBasic.Mid(str_All_timb, 3, 2) & Microsoft.VisualBasic.Left(str_All_timb, 2) & Microsoft.VisualBasic.Right(str_All_timb, 6)
                    End If
                    For q As Integer = 0 To lstTerminali.Groups.Count - 1
                        If lstTerminali.Groups(q).Name = Array_TERM(i).Group Then
                            idx = q
                            Exit For
                        End If
                    Next
                    ' Equal-width digit strings compare the same way as the times they hold. A
                    ' terminal is OK when its last message is no older than nsecondi. With 300
                    ' seconds, a message 4 minutes old passes and one 6 minutes old does not.
                    If Last_Connessione <= last_timb Then
                        ' Counters include every terminal, whatever filter is selected, so the
                        ' labels always give totals over all terminals.
                        nTERM_OK = nTERM_OK + 1
                        If rbTutti.Checked Or rbOk.Checked Then
                            ' A group is created the first time a visible terminal needs it, with
                            ' its name used as both key and header.
                            If idx = -1 Then
                                lstTerminali.Groups.Add(Array_TERM(i).Group, Array_TERM(i).Group)
                                idx = lstTerminali.Groups.Count - 1
                            End If
                            ' Icon 0 is online, 1 is offline and 2 is offline with Warning set.
                            ' Crea_Elementi_List_View may replace any of these with 3 when the
                            ' punch count has grown.
                            Call Crea_Elementi_List_View(i, idx, str_All_timb, 0, selected, str_Num_Timb)
                        End If
                    Else
                        nTERM_KO = nTERM_KO + 1
                        If rbTutti.Checked Or rbKO.Checked Then
                            If idx = -1 Then
                                lstTerminali.Groups.Add(Array_TERM(i).Group, Array_TERM(i).Group)
                                idx = lstTerminali.Groups.Count - 1
                            End If
                            If Array_TERM(i).Warning = 1 Then
                                Call Crea_Elementi_List_View(i, idx, str_All_timb, 2, selected, str_Num_Timb)
                            Else
                                Call Crea_Elementi_List_View(i, idx, str_All_timb, 1, selected, str_Num_Timb)
                            End If
                        End If
                    End If
                Next
            End If

            ' Each label reads as count over total. Only the KO label turns red, and only when at
            ' least one terminal is offline.
            lblOK.Text = nTERM_OK & " / " & (nTERM_KO + nTERM_OK)
            lblKO.Text = nTERM_KO & " / " & (nTERM_KO + nTERM_OK)
            If nTERM_KO > 0 Then lblKO.ForeColor = Color.Red Else lblKO.ForeColor = Color.Black

            lblTutti.Text = (nTERM_OK + nTERM_KO) & " / " & (nTERM_KO + nTERM_OK)

            ' Columns are resized after filling, so each fits its longest text on this pass.
            lstTerminali.Columns(0).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            lstTerminali.Columns(1).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            lstTerminali.Columns(2).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            lstTerminali.Columns(3).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            lstTerminali.Columns(4).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            lstTerminali.Columns(5).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            lstTerminali.Columns(6).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)


        Catch
            ' Any error during the pass is discarded. The list may be left partly filled until the
            ' next pass, and the timer is still re-enabled below.
            Err.Clear()
        End Try
        Timer1.Enabled = True
    End Sub

    Private Sub NewToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NewToolStripMenuItem.Click
        Dim frm As New FrmConfig(0)
        frm.ShowDialog(Me)
    End Sub


    ''' <summary>
    ''' Adds or updates the list item for terminal i. It looks for an item with Tag i. If none
    ''' exists, it adds one in group groupid and selects it when i equals Selected. It then sets the
    ''' icon, stores the new count, and fills subitems 1 to 6 in column order.
    ''' </summary>
    Private Sub Crea_Elementi_List_View(i As Integer, groupid As Integer, lastconn As String, imgindex As Integer, Selected As Integer, NTimb As String)


        Dim tmpitem As ListViewItem
        Dim idx As Integer = -1

        ' Straight after the Clear in the refresh pass no item carries this Tag, so each call
        ' there creates a new item.
        For t As Integer = 0 To lstTerminali.Items.Count - 1
            If lstTerminali.Items(t).Tag = i Then
                idx = lstTerminali.Items(t).Index
                Exit For
            End If
        Next

        If idx = -1 Then
            tmpitem = New ListViewItem(Array_TERM(i).Nome_Term)
            tmpitem.Group = lstTerminali.Groups(groupid)
            tmpitem.Tag = i
            lstTerminali.Items.Add(tmpitem)
            idx = tmpitem.Index
            If i = Selected Then
                lstTerminali.Items(idx).Selected = True
            End If
        End If

        lstTerminali.Items(idx).ImageIndex = imgindex
        ' GNG terminals skip the comparison, because their counter is punches still to download.
        ' Example: stored 10 and file 12 shows icon 3 and stores 12. The next pass shows the
        ' status icon again unless the count grows.
        If Not Array_TERM(i).Mac_Address.StartsWith("GNG") Then
            If CDbl(NTimb) > Array_TERM(i).n_timb Then
                lstTerminali.Items(idx).ImageIndex = 3
            End If
            Array_TERM(i).n_timb = NTimb
        End If
        lstTerminali.Items(idx).Text = Array_TERM(i).Nome_Term
        Array_TERM(i).Warning = 0

        ' Subitem k is added only when the item has exactly k entries, otherwise its text is
        ' overwritten. The blocks must stay in column order.
        If lstTerminali.Items(idx).SubItems.Count = 1 Then
            lstTerminali.Items(idx).SubItems.Add("Nr." & Array_TERM(i).Nr_Term)
        Else
            lstTerminali.Items(idx).SubItems.Item(1).Text = "Nr." & Array_TERM(i).Nr_Term
        End If

        If lstTerminali.Items(idx).SubItems.Count = 2 Then
            lstTerminali.Items(idx).SubItems.Add(Array_TERM(i).Mac_Address)
        Else
            lstTerminali.Items(idx).SubItems.Item(2).Text = Array_TERM(i).Mac_Address

        End If

        If lstTerminali.Items(idx).SubItems.Count = 3 Then
            lstTerminali.Items(idx).SubItems.Add(RicercaParametriINI_Singolo(Array_TERM(i).Mac_Address, "IP_ADD", ZGATE_File_INI))
        Else
            lstTerminali.Items(i).SubItems.Item(3).Text = RicercaParametriINI_Singolo(Array_TERM(i).Mac_Address, "IP_ADD", ZGATE_File_INI)
        End If

        If lstTerminali.Items(idx).SubItems.Count = 4 Then
            ' Insert trace on DDMMYYYYhhmmss: a slash at 2 and at 5 gives DD/MM/YYYYhhmmss. A
            ' space at 10 follows, then colons at 13 and 16, giving DD/MM/YYYY hh:mm:ss.
            lstTerminali.Items(idx).SubItems.Add(aLingue(24) & " " & lastconn.Insert(2, "/").Insert(5, "/").Insert(10, " ").Insert(13, ":").Insert(16, ":"))
        Else
            lstTerminali.Items(idx).SubItems.Item(4).Text = aLingue(24) & " " & lastconn.Insert(2, "/").Insert(5, "/").Insert(10, " ").Insert(13, ":").Insert(16, ":")
        End If

        If lstTerminali.Items(idx).SubItems.Count = 5 Then
            lstTerminali.Items(idx).SubItems.Add(Array_TERM(i).id_Term)
        Else
            lstTerminali.Items(idx).SubItems.Item(5).Text = Array_TERM(i).id_Term
        End If

        ' The tooltip starts with the last-connection text. The counter line from subitem 6 is
        ' appended below it in either branch.
        lstTerminali.Items(idx).ToolTipText = aLingue(24) & " " & lastconn.Insert(2, "/").Insert(5, "/").Insert(10, " ").Insert(13, ":").Insert(16, ":")
        ' GNG terminals label the counter as punches still to download. The others label it as
        ' punches already downloaded.
        If Array_TERM(i).Mac_Address.StartsWith("GNG") Then
            If lstTerminali.Items(idx).SubItems.Count = 6 Then
                lstTerminali.Items(idx).SubItems.Add("Nr. Timbrature da scaricare: " & NTimb)
            Else
                lstTerminali.Items(idx).SubItems.Item(6).Text = "Nr. Timbrature da scaricare: " & NTimb
            End If
            lstTerminali.Items(idx).ToolTipText = lstTerminali.Items(idx).ToolTipText & vbCrLf & lstTerminali.Items(idx).SubItems.Item(6).Text
        Else
            If lstTerminali.Items(idx).SubItems.Count = 6 Then
                lstTerminali.Items(idx).SubItems.Add("Nr. Timbrature scaricate: " & NTimb)
            Else
                lstTerminali.Items(idx).SubItems.Item(6).Text = "Nr. Timbrature scaricate: " & NTimb
            End If
            lstTerminali.Items(idx).ToolTipText = lstTerminali.Items(idx).ToolTipText & vbCrLf & lstTerminali.Items(idx).SubItems.Item(6).Text

        End If


    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' The service window opens here and from btnServizio in the same way.
        Dim frm As New frmServizio
        frm.ShowDialog(Me)
    End Sub

    Private Sub RecuperoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RecuperoToolStripMenuItem.Click
        Dim frm2 As New FrmInvio2("REC", 0)
        frm2.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' Sets the shared name values before InitializeComponent. It then hides the window when any
    ''' argument is given, restores Lang.ini if missing and loads the language table. Last, it shows
    ''' frmParametri when setup is incomplete. All of this runs before MAIN_Load, which relies on
    ''' aLingue and the INI paths.
    ''' </summary>
    Public Sub New()

        APP_NAME = "Z-GATE"
        ANA_NAME = "INPUT_ANA"
        FMT_NAME = "FMT_OUTPUT_TMB"
        TMB_NAME = "TMB"
        ALLTMB_NAME = "ALLTMB"
        ' Chiamata richiesta per la finestra di progettazione.
        InitializeComponent()
        ' Aggiungere il codice dell'inizializzazione dopo la chiamata a InitializeComponent().
        Dim PrgLingue As frmParametri


        ' Hiding the window before it is shown keeps batch runs from flashing it on screen.
        ' DoEvents lets the change take effect.
        If My.Application.CommandLineArgs.Count > 0 Then
            Me.Visible = False
            Me.ShowInTaskbar = False
            Me.WindowState = FormWindowState.Minimized
            Application.DoEvents()
        End If


        ' A missing Lang.ini is recreated from the embedded resource named after the entry
        ' assembly. The resource is read as UTF-16 and written in the system default code page.
        If Not File.Exists(Path.GetDirectoryName(Application.ExecutablePath) & "\Lang.ini") Then
            Dim contenutoIni As String
            Dim info As System.Reflection.Assembly = System.Reflection.Assembly.GetEntryAssembly()
            Dim root As String = info.GetName().Name

            Using strReader As New StreamReader(info.GetManifestResourceStream(root & ".Lang.ini"), System.Text.Encoding.Unicode)
                contenutoIni = strReader.ReadToEnd()

            End Using
            If Not File.Exists(Path.GetDirectoryName(Application.ExecutablePath) & "\Lang.ini") Then
                IO.File.WriteAllText(Path.GetDirectoryName(Application.ExecutablePath) & "\Lang.ini", contenutoIni, System.Text.Encoding.Default)
            End If

        End If

        ' The language comes from DEFAULT in the LANGUAGE section, falling back to ITALIANO.
        CaricaArrayLingue(GetINIString("DEFAULT", "ITALIANO", "LANGUAGE", Path.GetDirectoryName(Application.ExecutablePath) & "\Lang.ini"))

        PrgLingue = New frmParametri
        ' The parameters dialog opens when ZCLIENT.ini is missing. It opens again when the
        ' terminal INI it names does not exist or WCMDG_ENABLED is empty, so a first run can show
        ' it twice.
        If Not File.Exists(Path.GetDirectoryName(Application.ExecutablePath) & "\ZCLIENT.ini") Then PrgLingue.ShowDialog()

        If Not File.Exists(GetINIString(APP_NAME, "", "SETUP", Path.GetDirectoryName(Application.ExecutablePath) & "\ZCLIENT.ini")) Or (GetINIString("WCMDG_ENABLED", "", "SETUP", Path.GetDirectoryName(Application.ExecutablePath) & "\ZCLIENT.ini") = "") Then PrgLingue.ShowDialog()

    End Sub

    ''' <summary>
    ''' After the parameters dialog closes, MAIN_Load runs again. Captions, the INI path, the
    ''' terminal table and the timer period then follow the new settings.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Dim PrgLingue As New frmParametri

        PrgLingue.ShowDialog(Me)
        Call MAIN_Load(Me, New EventArgs())

    End Sub

    Private Sub btnAggiorna_Click(sender As System.Object, e As System.EventArgs) Handles btnAggiorna.Click

        ' The wait cursor covers the synchronous refresh, which reads files for every terminal.
        Me.Cursor = Cursors.WaitCursor
        Timer1_Tick(Me, New System.EventArgs())
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnEsci_Click(sender As System.Object, e As System.EventArgs) Handles btnEsci.Click
        If MsgBox(aLingue(15) & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then Me.Close()
    End Sub

    Private Sub btnFormati_Click(sender As System.Object, e As System.EventArgs) Handles btnFormati.Click
        Dim frm As New frmFormati
        frm.ShowDialog(Me)
    End Sub

    Private Sub btnConfig_Click(sender As System.Object, e As System.EventArgs) Handles btnConfig.Click
        Dim frm As New FrmConfig(0)
        frm.ShowDialog(Me)
    End Sub

    Private Sub btnServizio_Click(sender As System.Object, e As System.EventArgs) Handles btnServizio.Click
        Dim frm As New frmServizio
        frm.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Toggles between details and large icons, swapping the button image and caption. Columns are
    ''' resized only when switching to details, where they are visible.
    ''' </summary>
    Private Sub btnVista_Click(sender As System.Object, e As System.EventArgs) Handles btnVista.Click

        If lstTerminali.View = View.Details Then
            lstTerminali.View = View.LargeIcon
            btnVista.ImageIndex = 0
            btnVista.Text = Replace(aLingue(13), " ", vbCrLf)
        Else
            lstTerminali.View = View.Details
            btnVista.ImageIndex = 1
            btnVista.Text = Replace(aLingue(14), " ", vbCrLf)
            lstTerminali.Columns(0).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            lstTerminali.Columns(1).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            lstTerminali.Columns(2).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            lstTerminali.Columns(3).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            lstTerminali.Columns(4).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            lstTerminali.Columns(5).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            lstTerminali.Columns(6).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)

        End If
    End Sub

    Private Sub rbOk_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbOk.CheckedChanged
        ' Refreshes only while the timer is enabled. This skips calls made during a pass, which
        ' disables the timer, and calls made before load has started it.
        If Timer1.Enabled Then Timer1_Tick(Me, New System.EventArgs())

    End Sub

    Private Sub rbTutti_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbTutti.CheckedChanged
        If Timer1.Enabled Then Timer1_Tick(Me, New System.EventArgs())

    End Sub

    Private Sub rbKO_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbKO.CheckedChanged
        If Timer1.Enabled Then Timer1_Tick(Me, New System.EventArgs())

    End Sub

    ''' <summary>
    ''' FrmConfig gets 0 with no selection, otherwise the array index plus one. The first terminal
    ''' is therefore 1 and never collides with 0. The frmInvio and FrmInvio2 handlers below follow
    ''' the same rule.
    ''' </summary>
    Private Sub ConfigurazioneTerminaliToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ConfigurazioneTerminaliToolStripMenuItem.Click
        Dim frm As FrmConfig
        If lstTerminali.SelectedItems.Count = 0 Then
            frm = New FrmConfig(0)
            frm.ShowDialog(Me)
        Else
            frm = New FrmConfig(lstTerminali.SelectedItems(0).Tag + 1)
            frm.ShowDialog(Me)
        End If

    End Sub

    Private Sub AnagraficheToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles AnagraficheToolStripMenuItem1.Click
        Dim frm As frmInvio
        If lstTerminali.SelectedItems.Count = 0 Then
            frm = New frmInvio("ANA", 0)
        Else
            frm = New frmInvio("ANA", lstTerminali.SelectedItems(0).Tag + 1)
        End If

        frm.ShowDialog(Me)
    End Sub

    Private Sub AllarmiToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles AllarmiToolStripMenuItem1.Click
        Dim frm As frmInvio
        If lstTerminali.SelectedItems.Count = 0 Then
            frm = New frmInvio("ALA", 0)
        Else
            frm = New frmInvio("ALA", lstTerminali.SelectedItems(0).Tag + 1)
        End If

        frm.ShowDialog(Me)
    End Sub

    Private Sub GiustificativiToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles GiustificativiToolStripMenuItem1.Click
        Dim frm As frmInvio
        If lstTerminali.SelectedItems.Count = 0 Then
            frm = New frmInvio("CAU", 0)
        Else
            frm = New frmInvio("CAU", lstTerminali.SelectedItems(0).Tag + 1)
        End If

        frm.ShowDialog(Me)
    End Sub

    Private Sub FestivitàToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles FestivitàToolStripMenuItem1.Click
        Dim frm As frmInvio
        If lstTerminali.SelectedItems.Count = 0 Then
            frm = New frmInvio("HOL", 0)
        Else
            frm = New frmInvio("HOL", lstTerminali.SelectedItems(0).Tag + 1)
        End If

        frm.ShowDialog(Me)
    End Sub

    Private Sub AnagraficheToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles AnagraficheToolStripMenuItem2.Click
        Dim frm2 As FrmInvio2
        If lstTerminali.SelectedItems.Count = 0 Then
            frm2 = New FrmInvio2("DEL_ANA", 0)
        Else
            frm2 = New FrmInvio2("DEL_ANA", lstTerminali.SelectedItems(0).Tag + 1)
        End If

        frm2.ShowDialog(Me)
    End Sub

    Private Sub AllarmiToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles AllarmiToolStripMenuItem2.Click
        Dim frm2 As FrmInvio2
        If lstTerminali.SelectedItems.Count = 0 Then
            frm2 = New FrmInvio2("DEL_ALA", 0)
        Else
            frm2 = New FrmInvio2("DEL_ALA", lstTerminali.SelectedItems(0).Tag + 1)
        End If

        frm2.ShowDialog(Me)
    End Sub

    Private Sub GiustificativiToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles GiustificativiToolStripMenuItem2.Click
        Dim frm2 As FrmInvio2
        If lstTerminali.SelectedItems.Count = 0 Then
            frm2 = New FrmInvio2("DEL_CAU", 0)
        Else
            frm2 = New FrmInvio2("DEL_CAU", lstTerminali.SelectedItems(0).Tag + 1)
        End If

        frm2.ShowDialog(Me)
    End Sub

    Private Sub FestivitàToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles FestivitàToolStripMenuItem2.Click
        Dim frm2 As FrmInvio2
        If lstTerminali.SelectedItems.Count = 0 Then
            frm2 = New FrmInvio2("DEL_HOL", 0)
        Else
            frm2 = New FrmInvio2("DEL_HOL", lstTerminali.SelectedItems(0).Tag + 1)
        End If

        frm2.ShowDialog(Me)
    End Sub

    Private Sub lstTerminali_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lstTerminali.MouseDown
        ' DoEvents lets the click update the selection before it is tested. With nothing selected,
        ' the web configuration and receive items are hidden from the context menu.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            System.Windows.Forms.Application.DoEvents()
            If lstTerminali.SelectedItems.Count = 0 Then
                ConfigurazioneWebToolStripMenuItem.Visible = False
                RiceviToolStripMenuItem.Visible = False
            End If
        End If
    End Sub

    Private Sub ConfigurazioneWebToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ConfigurazioneWebToolStripMenuItem.Click
        ' Opens the default browser at the selected terminal's IP_ADD over http. The selection
        ' handler shows this item only when that address is set and the terminal is not GNG.
        System.Diagnostics.Process.Start("http://" & RicercaParametriINI_Singolo(Array_TERM(lstTerminali.SelectedItems(0).Tag).Mac_Address, "IP_ADD", ZGATE_File_INI) & "/")
    End Sub

    Private Sub lstTerminali_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lstTerminali.SelectedIndexChanged
        ' The selected item's Tag indexes Array_TERM. Web configuration needs an IP and a non-GNG
        ' terminal, and the receive command is offered only for GNG terminals.
        If lstTerminali.SelectedItems.Count = 0 Then Exit Sub
        If RicercaParametriINI_Singolo(Array_TERM(lstTerminali.SelectedItems(0).Tag).Mac_Address, "IP_ADD", ZGATE_File_INI) = "" _
                Or Array_TERM(lstTerminali.SelectedItems(0).Tag).Mac_Address.StartsWith("GNG") Then
            ConfigurazioneWebToolStripMenuItem.Visible = False
        Else
            ConfigurazioneWebToolStripMenuItem.Visible = True
        End If
        If Array_TERM(lstTerminali.SelectedItems(0).Tag).Mac_Address.StartsWith("GNG") Then
            RiceviToolStripMenuItem.Visible = True
        Else
            RiceviToolStripMenuItem.Visible = False
        End If

    End Sub

    Private Sub PasswordToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PasswordToolStripMenuItem.Click
        Dim FRM As New frmPWD
        FRM.ShowDialog(Me)
        ' Refreshing after the dialog re-applies Pwd_OK, so a password accepted in frmPWD unlocks
        ' the controls at once.
        Timer1_Tick(Me, New System.EventArgs())

    End Sub

    ''' <summary>
    ''' Stops the timer and asks twice before removing the terminal. The folder is deleted only
    ''' after a third prompt, and DeleteKey is given the terminal's section with an empty key. The
    ''' timer restarts whatever the answers.
    ''' </summary>
    Private Sub EliminaTerminaleToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EliminaTerminaleToolStripMenuItem.Click
        If lstTerminali.SelectedItems.Count = 0 Then Exit Sub
        Timer1.Enabled = False
        If MsgBox(aLingue(143) & " " & lstTerminali.SelectedItems(0).Text & " ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            If MsgBox(aLingue(144), MsgBoxStyle.YesNo, aLingue(130)) = MsgBoxResult.Yes Then
                'Cartelle
                If Directory.Exists(Array_TERM(lstTerminali.SelectedItems(0).Tag).Path) Then
                    ' A failed folder deletion shows the exception message, and removal of the INI
                    ' entry still goes ahead.
                    Try
                        If (MsgBox("Eliminare la cartella " & Array_TERM(lstTerminali.SelectedItems(0).Tag).Path & _
                                   " e tutto il suo contenuto ? ", MsgBoxStyle.YesNo)) = MsgBoxResult.Yes Then
                            Directory.Delete(Array_TERM(lstTerminali.SelectedItems(0).Tag).Path, True)
                        End If
                    Catch ex As Exception
                        MsgBox("Impossibile Eliminare " & ex.Message)
                    End Try
                End If

                'Terminale.ini 
                DeleteKey(Array_TERM(lstTerminali.SelectedItems(0).Tag).Mac_Address, "", ZGATE_File_INI)
                ' Setting the table to Nothing makes the refresh below rebuild it from the INI.
                ' This also renumbers the indices stored in item Tags.
                Array_TERM = Nothing
            End If
        End If

        Timer1.Enabled = True
        Timer1_Tick(Me, New System.EventArgs())

    End Sub

    Private Sub RecuperoToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles RecuperoToolStripMenuItem1.Click
        Dim frm2 As FrmInvio2
        If lstTerminali.SelectedItems.Count = 0 Then
            frm2 = New FrmInvio2("REC", 0)
        Else
            frm2 = New FrmInvio2("REC", lstTerminali.SelectedItems(0).Tag + 1)
        End If

        frm2.ShowDialog(Me)
    End Sub

    Private Sub EliminaTerminale(iDim As Integer)
        Dim i As Integer
        For i = iDim - 1 To Array_TERM.Count - 1
            Array_TERM(i) = Array_TERM(i + 1)
        Next
        ReDim Preserve Array_TERM(i)
    End Sub

    ''' <summary>
    ''' Queues RECEIVE TMB in command.cmd inside the terminal folder through Accoda_Comandi. Path
    ''' already ends in a backslash, so the file name is appended directly.
    ''' </summary>
    Private Sub RiceviToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RiceviToolStripMenuItem.Click
        If Directory.Exists(Array_TERM(lstTerminali.SelectedItems(0).Tag).Path) Then
            Accoda_Comandi(Array_TERM(lstTerminali.SelectedItems(0).Tag).Path & "command.cmd", "RECEIVE TMB" & vbCrLf)
            MsgBox(aLingue(104))

        Else
            MsgBox(aLingue(120))
        End If

    End Sub

    Private Sub PasswOrdToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles PasswOrdToolStripMenuItem1.Click
        ' Sets Pwd_OK directly and refreshes through the Aggiorna button, so the gated controls
        ' are enabled at once.
        Pwd_OK = True
        btnAggiorna.PerformClick()
    End Sub

    Private Sub ConversioneFileToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ConversioneFileToolStripMenuItem.Click
        ' Uses the form's default instance, centred on its parent when shown.
        frmConversione.StartPosition = FormStartPosition.CenterParent
        frmConversione.ShowDialog()
    End Sub

    Private Sub AzzeraContatoreToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles AzzeraContatoreToolStripMenuItem1.Click
        Dim frm2 As FrmInvio2
        ' This variant always passes 0 and ignores the selection. The handler below passes the
        ' selected terminal when there is one.
        frm2 = New FrmInvio2("AZZ", 0)
        frm2.ShowDialog(Me)

    End Sub

    Private Sub AzzeraContatoreToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AzzeraContatoreToolStripMenuItem.Click
        Dim frm2 As FrmInvio2
        If lstTerminali.SelectedItems.Count = 0 Then
            frm2 = New FrmInvio2("AZZ", 0)
        Else
            frm2 = New FrmInvio2("AZZ", lstTerminali.SelectedItems(0).Tag + 1)
        End If
        frm2.ShowDialog(Me)

    End Sub

    Private Sub StopZPortalToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles StopZPortalToolStripMenuItem.Click
        ' frmInvioGRP is opened with no terminal argument.
        Dim frm As New frmInvioGRP
        frm.ShowDialog(Me)
    End Sub
End Class
