' Installs, removes, starts and stops Windows services whose executable path contains Z-GATE or
' Z-PORTAL, from a single form. ListServices fills lstServices from ServiceController and WMI.
' Selecting an item reads the service's registry ImagePath and INI file into the port, IP and
' folder fields, and Aggiorna_Stato then enables controls according to whether the service is
' running. Saving extracts embedded resources into the chosen folder, writes INI settings and runs
' the extracted executable with -i; removal runs it with -u. Z_GATE is assigned in Load and feeds
' resource, file and INI names, so the other handlers depend on Load having run.
Imports System.IO
Imports System.Reflection

Public Class frmServizio

    ''' <summary>
    ''' Base name used for the PathName match, the embedded resource names, the executable name and
    ''' the INI name; it is Nothing until Load assigns it.
    ''' </summary>
    Private Z_GATE As String


    ''' <summary>
    ''' Every editing control starts disabled, so the user must either select a listed service or
    ''' press New before anything can be changed or saved.
    ''' </summary>
    Private Sub frmServizio_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Z_GATE = "Z-GATE"
        Try
            btnRemove.Enabled = False
            cmdSalva.Enabled = False
            txtIP.Enabled = False
            txtPorta.Enabled = False
            chkFirewall.Enabled = False

            grpServizio.Enabled = False

            txtZGATE.Enabled = False
            cmdCerca.Enabled = False
            ' An error while enumerating services is shown in a message box and the form stays
            ' open with an empty or partial list.
            ListServices()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The path is wrapped in quotes so folders with spaces survive. Shell does not wait for the
    ''' process by default, so True means only that the launch did not throw, not that installation
    ''' finished.
    ''' </summary>
    Private Function InstallaServizio(ByVal File_Setup As String) As Boolean
        Try
            Shell("""" & File_Setup & """ -i", AppWinStyle.MinimizedFocus)
            InstallaServizio = True
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
            InstallaServizio = False
        End Try
    End Function

    ''' <summary>
    ''' Enumerates every service and asks WMI Win32_Service for its PathName, keeping only those
    ''' whose path contains Z_GATE or Z-PORTAL. Image index 0 marks a running service and 1 any
    ''' other state. Because the Z-GATE test comes first, a path containing both strings is listed
    ''' as a Z-GATE service.
    ''' </summary>
    Public Sub ListServices()
        Dim svi As System.ServiceProcess.ServiceController()
        Dim i As Integer
        Dim oService As System.Management.ManagementObject
        Dim sName As String
        svi = System.ServiceProcess.ServiceController.GetServices()
        lstServices.Items.Clear()
        ' Makes the single column span the list minus a small margin.
        lstServices.Columns(0).Width = lstServices.Width - 5

        For i = 0 To svi.Length - 1
            ' The WMI object path puts the service name inside single quotes in the key.
            oService = New System.Management.ManagementObject("Win32_Service.Name='" & svi(i).ServiceName & "'")
            oService.Get()
            sName = CStr(oService.Item("PathName"))
            If sName.Contains(Z_GATE) Then
                If svi(i).Status = ServiceProcess.ServiceControllerStatus.Running Then
                    ' Z-GATE items get the key and Tag "ZG" plus the service name, while Z-PORTAL
                    ' items below get only a Tag "ZP" plus the name; Start_Stop reads the first
                    ' two characters of the Tag to tell the kinds apart.
                    Dim itm As ListViewItem = lstServices.Items.Add("ZG" & svi(i).ServiceName, svi(i).ServiceName, 0)
                    itm.Tag = "ZG" & svi(i).ServiceName
                Else
                    Dim itm As ListViewItem = lstServices.Items.Add("ZG" & svi(i).ServiceName, svi(i).ServiceName, 1)
                    itm.Tag = "ZG" & svi(i).ServiceName
                End If
            ElseIf sName.Contains("Z-PORTAL") Then
                If svi(i).Status = ServiceProcess.ServiceControllerStatus.Running Then
                    Dim itm2 As ListViewItem = lstServices.Items.Add(svi(i).ServiceName, 0)
                    itm2.Tag = "ZP" & svi(i).ServiceName
                Else
                    Dim itm2 As ListViewItem = lstServices.Items.Add(svi(i).ServiceName, 1)
                    itm2.Tag = "ZP" & svi(i).ServiceName
                End If
            End If
        Next
    End Sub


    ''' <summary>
    ''' Re-queries each listed service by its item text (the service name) and resets its icon with
    ''' the same 0/1 rule as ListServices. It does not re-enumerate, so services added or removed
    ''' since the last ListServices are not reflected.
    ''' </summary>
    Private Sub Aggiorna_Stato_Servizio()
        Dim i As Integer
        For i = 0 To lstServices.Items.Count - 1
            Dim sC As New System.ServiceProcess.ServiceController(lstServices.Items(i).Text)
            If sC.Status = ServiceProcess.ServiceControllerStatus.Running Then
                lstServices.Items(i).ImageIndex = 0
            Else
                lstServices.Items(i).ImageIndex = 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same launch as InstallaServizio but with -u; True again means only that Shell did not throw.
    ''' </summary>
    Private Function RimuoviServizio(ByVal File_Setup As String) As Boolean
        Try
            Shell("""" & File_Setup & """ -u", AppWinStyle.MinimizedFocus)
            RimuoviServizio = True
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
            RimuoviServizio = False
        End Try
    End Function


    ''' <summary>
    ''' Adds a globally open port to the current Windows Firewall profile through the HNetCfg COM
    ''' objects, named after the service. Errors are shown here and not returned, so the caller
    ''' still reports a successful install.
    ''' </summary>
    Private Sub ApriFirewall(ByVal PortaDaAprire As String, ByVal NomeServizio As String)
        Try
            ' Member access on these Object variables is resolved at run time, so this code needs
            ' Option Strict Off.
            Dim firewallMgr As Object = CreateObject("HNetCfg.FwMgr")
            Dim fwProfile As Object = firewallMgr.LocalPolicy.CurrentProfile

            Dim portObj As Object = CreateObject("HNetCfg.FwOpenPort")

            ' The port arrives as text from txtPorta and is converted by the late-bound property
            ' assignment.
            portObj.Port = PortaDaAprire
            portObj.Scope = 0 'NET_FW_SCOPE_ALL; allow connection request from any computer
            portObj.Name = NomeServizio
            portObj.Enabled = True ' enable the port
            fwProfile.GloballyOpenPorts.Add(portObj) 'add port to ports collection
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Opens the folder browser at the current folder text. If the setup program's own folder is
    ''' picked, the dialog is shown once more, and choosing that folder again leaves the text
    ''' unchanged.
    ''' </summary>
    Private Sub cmdCerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCerca.Click

        If Len(txtZGATE.Text) > 0 Then FindDir.SelectedPath = txtZGATE.Text
        ' A cancelled dialog leaves SelectedPath at its previous value, so the text can still be
        ' reassigned below.
        FindDir.ShowDialog()
        If Len(FindDir.SelectedPath) > 0 Then
            If FindDir.SelectedPath = Path.GetDirectoryName(Application.ExecutablePath) Then
                MsgBox("Impossibile installare il servizio nella cartella corrente!")
                FindDir.ShowDialog()
                If FindDir.SelectedPath <> Path.GetDirectoryName(Application.ExecutablePath) Then txtZGATE.Text = FindDir.SelectedPath
            Else
                txtZGATE.Text = FindDir.SelectedPath
                txtZGATE.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads a key into a 250-space buffer and keeps as many characters as the count returned. For
    ''' example, HTTP_PORT=8080 returns 4 and Left gives "8080"; a count of 0 returns vsDefault.
    ''' </summary>
    Public Shared Function GetINIString(ByVal vsItem As String, ByVal vsDefault As String, ByVal vsSection As String, ByVal NomeFileINI As String) As String
        Dim viSize As Short, vsBuffer As String, sReturn As String

        vsBuffer = New String(" "c, 250)
        viSize = CShort(GetPrivateProfileString(vsSection, vsItem, vsDefault, vsBuffer, 250, NomeFileINI))
        If viSize > 0 Then
            sReturn = Microsoft.VisualBasic.Left(vsBuffer, viSize)
        Else
            sReturn = vsDefault
        End If
        Return sReturn
    End Function

    ''' <summary>
    ''' Tipo_Servizio is either a file name or a kind name and is matched with Contains. The method
    ''' marks the kind and shows the service name, then allows editing and removal only when the
    ''' service is not running.
    ''' </summary>
    Private Sub Aggiorna_Stato(ByVal Nome_servizio As String, ByVal Tipo_Servizio As String)

        txtNomeZG.Text = ""
        txtNomeZP.Text = ""
        If Tipo_Servizio.Contains(Z_GATE) Then
            ' Checking the box fires chkZGATE_CheckedChanged, which fills a default name into the
            ' just-cleared field. The next line overwrites it with the real service name, so this
            ' order must be kept.
            chkZGATE.Checked = True
            txtNomeZG.Text = Nome_servizio
            chkZPORTAL.Checked = False
            grpServizio.Enabled = False
        End If
        If Tipo_Servizio.Contains("Z-PORTAL") Then
            chkZPORTAL.Checked = True
            txtNomeZP.Text = Nome_servizio
            chkZGATE.Checked = False
            grpServizio.Enabled = False
        End If

        ' Each new ServiceController reads the current status; for a name that is not installed,
        ' Status throws InvalidOperationException.
        Dim sTest As New System.ServiceProcess.ServiceController(Nome_servizio)
        If sTest.Status = ServiceProcess.ServiceControllerStatus.Running Then
            txtIP.Enabled = False
            txtPorta.Enabled = False
            txtZGATE.Enabled = False
            cmdCerca.Enabled = False
            btnRemove.Enabled = False
        Else
            txtIP.Enabled = True
            txtPorta.Enabled = True
            txtZGATE.Enabled = True
            cmdCerca.Enabled = True
            ' A stopped Z-PORTAL keeps IP and port locked because those values come from
            ' Z-GATE.ini, which belongs to the Z-GATE install.
            If Tipo_Servizio.Contains("Z-PORTAL") Then
                txtIP.Enabled = False
                txtPorta.Enabled = False
            End If
            btnRemove.Enabled = True
        End If
        ' Refreshes the icons of all listed items after the controls are updated.
        Aggiorna_Stato_Servizio()
    End Sub

    Private Sub cmdAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Resets the form for a new install with IP "*" and port "80". Setting the port fires
    ''' txtPorta_TextChanged before the boxes are unchecked, and unchecking then clears both name
    ''' fields.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        txtIP.Text = "*"
        txtPorta.Text = "80"
        txtZGATE.Text = ""
        cmdSalva.Enabled = True
        grpServizio.Enabled = True
        txtNomeZG.Text = ""
        txtNomeZP.Text = ""
        chkZPORTAL.Checked = False
        chkZGATE.Checked = False
        chkFirewall.Checked = True
        chkFirewall.Enabled = True
        btnRemove.Enabled = False

        txtIP.Enabled = True
        txtPorta.Enabled = True
        grpServizio.Enabled = True
        txtZGATE.Enabled = True
        cmdCerca.Enabled = True
    End Sub

    ''' <summary>
    ''' Validation runs in order: at least one kind selected, distinct names when both are selected,
    ''' then non-blank names. Both install branches can run in one click, Z-GATE first, so the
    ''' Z-GATE.ini written by the first branch is present when the Z-PORTAL branch checks for it.
    ''' </summary>
    Private Sub cmdSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalva.Click
        If chkZGATE.Checked = False And chkZPORTAL.Checked = False Then
            MsgBox("Selezionare il servizio da installare!")
            Exit Sub
        End If

        If chkZGATE.Checked = True And chkZPORTAL.Checked = True And txtNomeZG.Text = txtNomeZP.Text Then
            MsgBox("Specificare Nomi diversi per i 2 servizi")
            Exit Sub
        End If

        If chkZGATE.Checked = True And txtNomeZG.Text.Trim = "" Then
            MsgBox("Specificare il nome del servizio da installare")
            Exit Sub
        End If

        If chkZPORTAL.Checked = True And txtNomeZP.Text.Trim = "" Then
            MsgBox("Specificare il nome del servizio da installare")
            Exit Sub
        End If

        If chkZGATE.Checked = True Then
            If txtIP.Text <> "" And txtPorta.Text <> "" And txtZGATE.Text <> "" Then

                ' Adds a trailing backslash so file names can be appended directly and the folder
                ' comparison with the executable folder plus "\" matches. For example, "C:\Svc"
                ' becomes "C:\Svc\", and the text box itself is updated.
                If Strings.Right(txtZGATE.Text, 1) <> "\" Then txtZGATE.Text = txtZGATE.Text & "\"

                If txtZGATE.Text <> Path.GetDirectoryName(Application.ExecutablePath) & "\" Then

                    ' DEST already ends in a backslash here, and Copia_File_ZGATE puts its own
                    ' separator before each file name.
                    If Copia_File_ZGATE(txtZGATE.Text, txtPorta.Text) = True Then
                        If System.IO.File.Exists(txtZGATE.Text & Z_GATE & ".exe") = True Then
                            If InstallaServizio(txtZGATE.Text & Z_GATE & ".exe") Then
                                ' The firewall rule is added only after the installer launch
                                ' succeeds, and only when the box is checked.
                                If chkFirewall.Checked = True Then
                                    ApriFirewall(txtPorta.Text, txtNomeZG.Text)
                                End If
                                MsgBox(Z_GATE & " installato correttamente")
                                ' Reloads the list and disables Save, so each click performs at
                                ' most one install of each kind.
                                ListServices()
                                cmdSalva.Enabled = False
                                btnRemove.Enabled = True
                            End If
                        Else
                            MsgBox("File non trovato, impossibile procedere")
                        End If
                    Else
                        MsgBox("Impossibile installare il servizio nella cartella corrente!")
                        cmdCerca.PerformClick()
                    End If
                Else
                    MsgBox("Impossibile installare il servizio nella cartella corrente!")
                    cmdCerca.PerformClick()
                End If
            Else
                MsgBox("Compilare tutti i campi")
            End If
        End If

        If chkZPORTAL.Checked = True Then
            ' Z-PORTAL needs only the folder; its IP and port come from the Z-GATE settings in
            ' that folder.
            If txtZGATE.Text <> "" Then
                If Strings.Right(txtZGATE.Text, 1) <> "\" Then txtZGATE.Text = txtZGATE.Text & "\"
                If txtZGATE.Text <> Path.GetDirectoryName(Application.ExecutablePath) & "\" Then
                    ' Installing Z-PORTAL requires a Z-GATE.ini already in the target folder,
                    ' which Z-PORTAL selections later read from.
                    If System.IO.File.Exists(txtZGATE.Text & "Z-GATE.ini") = True Then
                        If Copia_File_ZPORTAL(txtZGATE.Text) = True Then
                            If System.IO.File.Exists(txtZGATE.Text & "Z-PORTAL.exe") = True Then
                                If InstallaServizio(txtZGATE.Text & "Z-PORTAL.exe") Then
                                    MsgBox("Z-PORTAL installato correttamente")
                                    ListServices()
                                    cmdSalva.Enabled = False
                                    btnRemove.Enabled = True
                                End If
                            Else
                                MsgBox("File non trovato, impossibile procedere")
                            End If
                        Else
                            MsgBox("Impossibile installare il servizio nella cartella corrente!")
                            cmdCerca.PerformClick()
                        End If
                    Else
                        MsgBox("Impossibile installare il servizio nella cartella corrente!")
                        cmdCerca.PerformClick()
                    End If
                Else
                    MsgBox("Impossibile installare il servizio nella cartella corrente!")
                    cmdCerca.PerformClick()
                End If
            Else
                MsgBox("Compilare tutti i campi")
            End If
        End If
    End Sub


    ''' <summary>
    ''' Asks twice before removing. The kind is taken from the checkboxes, with Z-GATE first, and
    ''' the executable is looked up in txtZGATE. A selection fills that field with a trailing
    ''' backslash, which this code needs because the file name is appended directly.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Dim sMsg, sTitle, sChk_2, sERR As String
        sMsg = "Eliminare il servizio selezionato?"
        sTitle = "ATTENZIONE"
        sChk_2 = "Eliminando il servizio non sarà più disponibile, procedere comunque?"
        sERR = "File non trovato, impossibile procedere"
        If MsgBox(sMsg, vbYesNo, sTitle) = MsgBoxResult.Yes Then

            If MsgBox(sChk_2, vbYesNo, sTitle) = MsgBoxResult.Yes Then
                If chkZGATE.Checked = True Then
                    If System.IO.File.Exists(txtZGATE.Text & Z_GATE & ".exe") = True Then
                        ' The wait cursor covers only the Shell launch, since RimuoviServizio does
                        ' not wait for the uninstaller.
                        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
                        ' On a successful launch the list is reloaded and the form returns to a
                        ' neutral state with the kind unchecked, which also clears the name field
                        ' through CheckedChanged.
                        If RimuoviServizio(txtZGATE.Text & Z_GATE & ".exe") Then
                            ListServices()
                            txtIP.Text = ""
                            txtPorta.Text = ""
                            txtZGATE.Text = ""
                            btnRemove.Enabled = False
                            cmdSalva.Enabled = False
                            grpServizio.Enabled = True
                            chkZGATE.Checked = False

                        End If
                        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
                    Else
                        MsgBox(sERR)
                    End If
                ElseIf chkZPORTAL.Checked = True Then
                    If System.IO.File.Exists(txtZGATE.Text & "Z-PORTAL.exe") = True Then
                        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
                        If RimuoviServizio(txtZGATE.Text & "Z-PORTAL.exe") Then
                            ListServices()
                            txtIP.Text = ""
                            txtPorta.Text = ""
                            txtZGATE.Text = ""
                            btnRemove.Enabled = False
                            cmdSalva.Enabled = False
                            grpServizio.Enabled = True
                            chkZPORTAL.Checked = False

                        End If
                        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
                    Else
                        MsgBox("File non trovato, impossibile procedere")
                    End If
                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' Resource names are the assembly name plus the file name, which assumes the root namespace
    ''' equals the assembly name. A missing resource gives Nothing, a reader constructor throws, and
    ''' the function shows the error and returns False.
    ''' </summary>
    Private Function Copia_File_ZGATE(ByVal DEST As String, ByVal Porta As String) As Boolean
        Try
            Dim iStream As System.IO.Stream
            Dim buffer() As Byte
            Dim streamText As String
            Dim Asm As System.Reflection.Assembly
            Asm = System.Reflection.Assembly.GetEntryAssembly()
            Dim AsmName As String = Asm.GetName().Name

            ' With Z_GATE as Load sets it, this first branch runs and extracts format.dat.
            If Z_GATE = "Z-GATE" Then
                Using stream As StreamReader = New StreamReader(Asm.GetManifestResourceStream(AsmName & ".format.dat"))
                    streamText = stream.ReadToEnd
                End Using
                ' An existing format.dat is kept, so a reinstall into the same folder does not
                ' replace it; the same rule applies to the INI below.
                If Not File.Exists(DEST & "\format.dat") Then
                    ' Encoding.Default writes the text in the system's default code page.
                    File.WriteAllText(DEST & "\format.dat", streamText, System.Text.Encoding.Default)
                End If
            Else
                Using stream As StreamReader = New StreamReader(Asm.GetManifestResourceStream(AsmName & ".tformat.dat"))
                    streamText = stream.ReadToEnd
                End Using
                If Not File.Exists(DEST & "\tformat.dat") Then
                    File.WriteAllText(DEST & "\tformat.dat", streamText, System.Text.Encoding.Default)
                End If
            End If

            Using stream As StreamReader = New StreamReader(Asm.GetManifestResourceStream(AsmName & "." & Z_GATE & ".INI"))
                streamText = stream.ReadToEnd
            End Using
            If Not File.Exists(DEST & "\" & Z_GATE & ".ini") Then
                File.WriteAllText(DEST & "\" & Z_GATE & ".ini", streamText, System.Text.Encoding.Default)
            End If

            ' The binary resources are read from the executing assembly but named with the entry
            ' assembly's name; both are the same assembly when this form runs inside the setup
            ' executable.
            iStream = Assembly.GetExecutingAssembly().GetManifestResourceStream(AsmName & "." & Z_GATE & ".exe")

            Using oReader As BinaryReader = New BinaryReader(iStream)
                ' The whole resource is read in one call, using the stream length converted with
                ' CInt.
                buffer = oReader.ReadBytes(CInt(iStream.Length))
            End Using

            ' Unlike the data and INI files, the executable and the DLL below are overwritten on
            ' every install.
            System.IO.File.WriteAllBytes(DEST & "\" & Z_GATE & ".exe", buffer)


            iStream = Assembly.GetExecutingAssembly().GetManifestResourceStream(AsmName & ".C1.C1Zip.2.dll")

            Dim binDll() As Byte
            Using oReader As BinaryReader = New BinaryReader(iStream)
                binDll = oReader.ReadBytes(CInt(iStream.Length))
            End Using

            System.IO.File.WriteAllBytes(DEST & "\C1.C1Zip.2.dll", binDll)

            ' The INI values come straight from the text boxes, not from the Porta parameter, and
            ' are written after the INI file is guaranteed to exist.
            WriteINIString("GLOBAL", "HTTP_PORT", txtPorta.Text, DEST & "\" & Z_GATE & ".ini")
            WriteINIString("GLOBAL", "HTTP_IP", txtIP.Text, DEST & "\" & Z_GATE & ".ini")
            ' OUTPUT_PATH always ends with exactly one backslash; for example, DEST "C:\Svc\" is
            ' written as "C:\Svc\" and "C:\Svc" as "C:\Svc\".
            If Strings.Right(DEST, 1) = "\" Then
                WriteINIString("GLOBAL", "OUTPUT_PATH", DEST, DEST & "\" & Z_GATE & ".ini")
            Else
                WriteINIString("GLOBAL", "OUTPUT_PATH", DEST & "\", DEST & "\" & Z_GATE & ".ini")
            End If

            ' Records the chosen service name in the install folder next to the executable.
            File.WriteAllText(DEST & "\Install.txt", txtNomeZG.Text)

            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Extracts the embedded Z-PORTAL executable over any existing copy and records its service
    ''' name in InstallZP.txt. Errors are shown and reported as False.
    ''' </summary>
    Private Function Copia_File_ZPORTAL(ByVal DEST As String) As Boolean
        Try
            Dim iStream As System.IO.Stream
            Dim buffer() As Byte
            Dim Asm As System.Reflection.Assembly
            Asm = System.Reflection.Assembly.GetEntryAssembly()
            Dim AsmName As String = Asm.GetName().Name
            iStream = Assembly.GetExecutingAssembly().GetManifestResourceStream(AsmName & ".Z-PORTAL.exe")

            Using oReader As BinaryReader = New BinaryReader(iStream)
                buffer = oReader.ReadBytes(CInt(iStream.Length))
            End Using
            System.IO.File.WriteAllBytes(DEST & "\Z-PORTAL.exe", buffer)
            File.WriteAllText(DEST & "\InstallZP.txt", txtNomeZP.Text)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Without a file name it targets the Z_GATE INI in the application base directory.
    ''' GetDirectoryName strips BaseDirectory's trailing backslash, so "C:\App\" gives
    ''' "C:\App\Z-GATE.ini". It returns the API result converted to text.
    ''' </summary>
    Public Function WriteINIString(ByVal Sezione As String, ByVal Key As String, ByVal Valore As String, Optional ByVal NomeFileINI As String = "") As String
        If NomeFileINI = "" Then
            Dim Exe_Name As String = Path.GetDirectoryName(System.AppDomain.CurrentDomain.BaseDirectory)

            NomeFileINI = Exe_Name & "\" & Z_GATE & ".ini"
        End If
        WriteINIString = CStr(WritePrivateProfileString(Sezione, Key, Valore, NomeFileINI))
    End Function

    ''' <summary>
    ''' Polls while the service is starting or stopping, calling DoEvents so the form keeps
    ''' painting. There is no timeout. If the Running state then differs from the request (a start
    ''' that ended Stopped), it throws, and the caller shows that the service could not be started
    ''' or stopped.
    ''' </summary>
    Private Sub Attendi_Cambio_Stato(ByVal Nome_Servizio As String, ByVal bAvvia As Boolean)
        Dim bResult As Boolean
        Dim bInCorso As Boolean = True

        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
        Application.DoEvents()

        While bInCorso
            ' A fresh controller is built each pass because a ServiceController caches Status
            ' until refreshed.
            Dim sTest As New System.ServiceProcess.ServiceController(Nome_Servizio)
            If sTest.Status = ServiceProcess.ServiceControllerStatus.Running Then
                bResult = True
            Else : bResult = False
            End If
            ' The loop ends on the first state that is neither pending state, and bResult holds
            ' the Running check from that same pass.
            bInCorso = sTest.Status = ServiceProcess.ServiceControllerStatus.StartPending Or sTest.Status = ServiceProcess.ServiceControllerStatus.StopPending
            Application.DoEvents()
        End While
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
        Application.DoEvents()
        If bResult <> bAvvia Then Throw New InvalidOperationException()
    End Sub

    ''' <summary>
    ''' If InitializeComponent throws, the error number is shown and construction continues.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.

        Try
            InitializeComponent()
        Catch
            MsgBox(Err.Number)
        End Try


        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' On right-click, the menu offers Start only for items whose icon shows not running and Stop
    ''' only for running ones. It goes by the icon, not the live status.
    ''' </summary>
    Private Sub lstServices_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstServices.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If lstServices.SelectedItems.Count = 0 Then
                ' With nothing selected, the menu and both items are hidden and no action is
                ' offered.
                ContextMenuStrip1.Visible = False
                StartServizioToolStripMenuItem.Visible = False
                StopServizioToolStripMenuItem.Visible = False
                Exit Sub
            End If
            ContextMenuStrip1.Visible = True
            StartServizioToolStripMenuItem.Visible = True
            StopServizioToolStripMenuItem.Visible = True
            If lstServices.SelectedItems(0).ImageIndex = 0 Then
                StartServizioToolStripMenuItem.Enabled = False
                StopServizioToolStripMenuItem.Enabled = True
            Else
                StartServizioToolStripMenuItem.Enabled = True
                StopServizioToolStripMenuItem.Enabled = False
            End If
        End If
    End Sub

    Private Sub lstServices_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstServices.SelectedIndexChanged
        Dim StrValue As String
        If lstServices.SelectedItems.Count = 0 Then Exit Sub
        ' ImagePath may be quoted. The quotes are removed so the folder and file name can be split
        ' from it. A service removed since the list was filled has none, and shows nothing.
        StrValue = CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\services\" & lstServices.SelectedItems(0).Text, "ImagePath", Nothing))
        If StrValue Is Nothing Then Exit Sub
        StrValue = StrValue.Replace("""", "")
        Dim DIR, NameFILE As String
        ' Splits the unquoted path; for example, "C:\Svc\Z-GATE.exe" gives DIR "C:\Svc\" and
        ' NameFILE "Z-GATE.exe". DIR keeps a trailing backslash for later appends.
        DIR = Path.GetDirectoryName(StrValue) & "\"
        NameFILE = Replace(StrValue, DIR, "")
        ' Z-PORTAL shows the port and IP of the Z-GATE.ini in the same folder and locks them;
        ' Z-GATE reads its own INI and allows edits.
        If NameFILE.Contains("Z-PORTAL") Then
            txtPorta.Text = GetINIString("HTTP_PORT", "80", "GLOBAL", DIR & "Z-GATE.ini")
            txtIP.Text = GetINIString("HTTP_IP", "*", "GLOBAL", DIR & "Z-GATE.ini")
            txtPorta.Enabled = False
            txtIP.Enabled = False
        Else
            txtPorta.Text = GetINIString("HTTP_PORT", "80", "GLOBAL", DIR & Z_GATE & ".ini")
            txtIP.Text = GetINIString("HTTP_IP", "*", "GLOBAL", DIR & Z_GATE & ".ini")
            txtPorta.Enabled = True
            txtIP.Enabled = True
        End If
        txtZGATE.Text = DIR

        ' The file name doubles as the kind string, which Aggiorna_Stato matches with Contains.
        Aggiorna_Stato(lstServices.SelectedItems(0).Text, NameFILE)
    End Sub


    Private Sub StartServizioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartServizioToolStripMenuItem.Click
        Start_Stop(True)
    End Sub
    ''' <summary>
    ''' Starts or stops the selected service and waits for the pending state to end. Any exception
    ''' from the call or the wait produces a single message, and Stop is attempted only when CanStop
    ''' is True. The form is refreshed in every case.
    ''' </summary>
    Private Sub Start_Stop(ByVal b_Avvia As Boolean)
        If lstServices.SelectedItems.Count = 0 Then Exit Sub
        Dim sc As New System.ServiceProcess.ServiceController(lstServices.SelectedItems(0).Text)
        If b_Avvia = True Then
            Try
                sc.Start()
                Attendi_Cambio_Stato(lstServices.SelectedItems(0).Text, True)
            Catch ex As Exception
                MsgBox("Il servizio non può essere avviato")
            End Try
        Else
            If sc.CanStop Then
                Try
                    sc.Stop()
                    Attendi_Cambio_Stato(lstServices.SelectedItems(0).Text, False)
                Catch ex As Exception
                    MsgBox("Il servizio non può essere fermato")
                End Try
            Else
                MsgBox("Il servizio non può essere fermato")
            End If
        End If
        ' A Tag starting with "ZG" maps to Z_GATE and anything else to Z-PORTAL, matching the
        ' prefixes set in ListServices.
        Aggiorna_Stato(lstServices.SelectedItems(0).Text, If(Strings.Left(CStr(lstServices.SelectedItems(0).Tag), 2) = "ZG", Z_GATE, "Z-PORTAL"))
    End Sub
    Private Sub StopServizioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopServizioToolStripMenuItem.Click
        Start_Stop(False)
    End Sub

    ''' <summary>
    ''' Checking the box fills a default name from the current port only when the field is blank, so
    ''' a real name set by Aggiorna_Stato is kept. Unchecking clears and locks the name.
    ''' </summary>
    Private Sub chkZGATE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkZGATE.CheckedChanged
        If chkZGATE.Checked Then
            txtNomeZG.Enabled = True
            If txtNomeZG.Text.Trim = "" Then txtNomeZG.Text = "Z-GATE ON PORT " & txtPorta.Text
        Else
            txtNomeZG.Enabled = False
            txtNomeZG.Text = ""
        End If
    End Sub

    Private Sub chkZPORTAL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkZPORTAL.CheckedChanged
        If chkZPORTAL.Checked Then
            txtNomeZP.Enabled = True
            If txtNomeZP.Text.Trim = "" Then txtNomeZP.Text = "Z-PORTAL ON PORT " & txtPorta.Text
        Else
            txtNomeZP.Enabled = False
            txtNomeZP.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Any port edit rewrites the enabled name fields, so a custom name is replaced. For example,
    ''' port 8080 gives "Z-GATE ON PORT 8080".
    ''' </summary>
    Private Sub txtPorta_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPorta.TextChanged
        If chkZGATE.Checked And txtNomeZG.Enabled Then txtNomeZG.Text = "Z-GATE ON PORT " & txtPorta.Text
        If chkZPORTAL.Checked And txtNomeZP.Enabled Then txtNomeZP.Text = "Z-PORTAL ON PORT " & txtPorta.Text
    End Sub
End Class
