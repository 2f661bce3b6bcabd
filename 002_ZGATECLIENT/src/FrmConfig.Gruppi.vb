' Handles the organisation tree on the configuration form and keeps it in step with the INI file
' named by ZGATE_File_INI. Groups are INI sections and also children of the tree's first root
' node, keyed "grpN" after their position in Array_Gruppi; other nodes use a "ter" prefix.
' Creating, renaming and deleting a group each write the INI first, rebuild Array_Gruppi with
' Carica_Gruppi, refill cmbGruppo, and then reload the shown data with LoadData. LoadData gets the
' key's digits and whether the key starts with "grp". The remaining handlers fill path boxes from
' dialogs, switch panels on and off, and list SQL Server instances for cmbInstance.
Imports System.IO
Imports System.Data.Sql

Partial Public Class FrmConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The dialog result is not checked, so any non-empty SelectedPath is taken. The path is stored
    ''' with exactly one trailing backslash: "C:\Data" becomes "C:\Data\", while "C:\" stays as it
    ''' is.
    ''' </summary>
    Private Sub btnFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFolder.Click
        FindDir.ShowDialog()
        If Len(FindDir.SelectedPath) > 0 Then
            txtPercorso.Text = IIf(Microsoft.VisualBasic.Right(FindDir.SelectedPath, 1) = "\", FindDir.SelectedPath, FindDir.SelectedPath & "\")
            txtPercorso.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Holds the constructor's index. After a group is deleted, 0 reselects "grp0" and any other
    ''' value n reselects the terminal node "ter(n-1)".
    ''' </summary>
    Private External_Index As Integer

    Public Sub New(ByVal index As Integer)
        MyBase.New()

        'This call is REQUIRED by the designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        External_Index = index
    End Sub

    Private Sub lblIP_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblIP.LinkClicked
        ' The label's text is handed to the shell, which opens it with whatever program is
        ' registered for it.
        Process.Start(lblIP.Text)
    End Sub

    Private Sub btnZP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZP.Click
        ' Same trailing-backslash rule as btnFolder, applied to the Z-PORTAL path box.
        FindDir2.ShowDialog()
        If Len(FindDir2.SelectedPath) > 0 Then
            txtZPPercorso.Text = IIf(Microsoft.VisualBasic.Right(FindDir2.SelectedPath, 1) = "\", FindDir2.SelectedPath, FindDir2.SelectedPath & "\")
            txtZPPercorso.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Commits a group rename. It rejects the edit, validates the new name, copies the old
    ''' section's keys into a section named after the upper-cased label, removes the old section,
    ''' moves the group's terminals, rebuilds the tree and then relocates the output folder.
    ''' </summary>
    Private Sub tvwOrg_AfterLabelEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles tvwOrg.AfterLabelEdit

        Dim i As Short
        Dim existname As Boolean
        Dim k As Integer
        Dim FilePrinc As FileStream
        Dim Valore As String
        Dim righe() As String
        Dim numrighe As Integer
        Dim j As Integer
        Dim InsideGroup As Boolean

        ' Any runtime error jumps to ErrorHandler, which cancels the label edit. INI writes and
        ' folder changes made before the error stay in place.
        On Error GoTo ErrorHandler

        With e.Node

            ' e.Label is Nothing when the user leaves the text unchanged or presses Escape. Trim
            ' turns that into an empty string, so this branch also covers those cases.
            If IsDBNull(e.Label) Or Len(Trim(e.Label)) = 0 Then
                Beep()
                e.CancelEdit = True
                Exit Sub
            End If

            ' "GLOBAL" is reserved in any letter case, because it names the section the default
            ' OUTPUT_PATH is read from.
            If UCase(e.Label) = "GLOBAL" Then
                Beep()
                e.CancelEdit = True
                MsgBox(aLingue(124), MsgBoxStyle.Information, aLingue(125))
                Exit Sub
            End If

            ' A change of letter case alone is accepted without touching the INI.
            If UCase(e.Label) = UCase(.Text) Then Exit Sub

            ' The sibling walk stops before the last child, which is tested on its own below. With
            ' a single group the While loop never runs and only the LastNode test applies.
            With tvwOrg.Nodes(0)
                If Not .FirstNode Is Nothing Then
                    i = .FirstNode.Index
                    While i <> .LastNode.Index
                        If UCase(e.Label) = UCase(.Nodes(i).Text) Then
                            existname = True
                            Exit While
                        End If
                        i = .Nodes(i).NextNode.Index
                    End While
                    If UCase(e.Label) = UCase(.LastNode.Text) Then
                        existname = True
                    End If
                End If
            End With

            If existname Then
                Beep()
                e.CancelEdit = True
                MsgBox(aLingue(124), MsgBoxStyle.Information, aLingue(125))
                Exit Sub
            Else
                ' The INI is opened read-only with FileShare.ReadWrite, so it can be read while
                ' other handles write to it.
                FilePrinc = New FileStream(ZGATE_File_INI, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Dim sLine As String
                Using rdFile2 As New System.IO.StreamReader(FilePrinc)
                    righe = Nothing
                    numrighe = 0
                    sLine = rdFile2.ReadLine

                    Do While Not sLine Is Nothing
                        ' Every section header resets InsideGroup. Only the old section's lines,
                        ' its header included, are gathered. The old name must match the header
                        ' exactly, letter case included.
                        If Microsoft.VisualBasic.Left(sLine, 1) = "[" Then
                            If InsideGroup = True Then
                                InsideGroup = False
                            End If
                            If sLine = "[" & e.Node.Text & "]" Then
                                InsideGroup = True
                            End If
                        End If
                        If InsideGroup = True Then
                            ReDim Preserve righe(numrighe)
                            righe(numrighe) = sLine
                            numrighe = numrighe + 1
                        End If
                        sLine = rdFile2.ReadLine
                    Loop
                End Using
                If Not righe Is Nothing Then
                    ' Each line is split on "=". The header and any other line without "=" give
                    ' one part and are skipped. "KEY=a=b" gives three parts, which are rejoined as
                    ' "a=b" so values containing "=" survive.
                    For numrighe = 0 To righe.Count - 1
                        Dim righe_str As String = righe(numrighe)
                        Dim data() As Char = {"="}
                        Dim values As String() = righe_str.Split(data)
                        If Not values Is Nothing Then
                            If values.Count = 2 Then
                                WriteINIString(UCase(e.Label), values(0), values(1), ZGATE_File_INI)
                            Else
                                If values.Count > 2 Then
                                    Valore = ""
                                    For j = 1 To values.Count - 1
                                        Valore = Valore & IIf(j > 1, "=", "") & values(j)
                                    Next
                                    WriteINIString(UCase(e.Label), values(0), Valore, ZGATE_File_INI)
                                End If
                            End If
                        End If
                    Next
                    ' DeleteKey is called with an empty key on the old name only after every line
                    ' has been copied. If the old section was not found, nothing is copied or
                    ' removed.
                    DeleteKey(e.Node.Text, "", ZGATE_File_INI)
                End If
            End If
            ' Clearing the array first makes Carica_Gruppi rebuild it from the file, so the old
            ' name drops out.
            Array_Gruppi = Nothing
            Carica_Gruppi()
            If Not Array_Gruppi Is Nothing Then
                cmbGruppo.Items.Clear()
                Carica_Combo_Gruppi(cmbGruppo, Array_Gruppi)
            End If
            ' Terminals are moved to the renamed group by rewriting GROUP in their own section and
            ' in Array_TERM. The match against the old name is case-sensitive.
            For k = 0 To Array_TERM.Count - 1
                If Array_TERM(k).Group = e.Node.Text Then
                    WriteINIString(Array_TERM(k).Mac_Address, "GROUP", UCase(e.Label), ZGATE_File_INI)
                    Array_TERM(k).Group = UCase(e.Label)
                End If
            Next
            ' The renamed section now stands last in Array_Gruppi, so the tree is rebuilt for its
            ' "grpN" keys to match the sections again, with the renamed group selected.
            OutList(tvwOrg, "grp" & Array.IndexOf(Array_Gruppi, UCase(e.Label)), Array_Gruppi)
            ' The first reload shows the renamed group straight after the tree rebuild. The one at
            ' the end shows it again once the path keys have been rewritten.
            LoadData(Mid(tvwOrg.SelectedNode.Name, 4), Microsoft.VisualBasic.Left(tvwOrg.SelectedNode.Name, 3) = "grp")

            ' Label editing is switched off again here; the Rename menu item switches it back on
            ' for each rename.
            tvwOrg.LabelEdit = False

            Dim PathNuovo As String
            Dim PathVecchio As String
            ' Both paths share the OUTPUT_PATH looked up for the new section and differ only in
            ' the folder name. With "C:\Out\" and a rename from "Group_1" to "sede", they are
            ' "C:\Out\SEDE\" and "C:\Out\Group_1\".
            PathNuovo = RicercaParametriINI(UCase(e.Label), "OUTPUT_PATH", UCase(e.Label), ZGATE_File_INI) & UCase(e.Label) & "\"
            PathVecchio = RicercaParametriINI(UCase(e.Label), "OUTPUT_PATH", UCase(e.Label), ZGATE_File_INI) & e.Node.Text & "\"

            WriteINIString(UCase(e.Label), "OUTPUT_PATH", RicercaParametriINI(UCase(e.Label), "OUTPUT_PATH", UCase(e.Label), ZGATE_File_INI), ZGATE_File_INI)
            ' GROUP_PATH is always rebuilt as OUTPUT_PATH plus the new upper-case name and a
            ' backslash, so it follows the rename.
            WriteINIString(UCase(e.Label), "GROUP_PATH", RicercaParametriINI(UCase(e.Label), "OUTPUT_PATH", UCase(e.Label), ZGATE_File_INI) & UCase(e.Label) & "\", ZGATE_File_INI)
            If Not PathNuovo = PathVecchio Then
                If Directory.Exists(PathVecchio) Then
                    ' With consent, the old folder is moved to the new name. If the new folder
                    ' already exists, the old one is deleted with all its contents instead.
                    ' Without consent, only a new empty folder is ensured under GLOBAL's
                    ' OUTPUT_PATH.
                    If MsgBox(aLingue(126), MsgBoxStyle.YesNo) = vbYes Then
                        If Directory.Exists(PathNuovo) Then
                            Directory.Delete(PathVecchio, True)
                        Else
                            Directory.Move(PathVecchio, PathNuovo)
                        End If
                    Else
                        If Not Directory.Exists(GetINIString("OUTPUT_PATH", "", "GLOBAL", ZGATE_File_INI) & UCase(e.Label) & "\") Then
                            Directory.CreateDirectory(GetINIString("OUTPUT_PATH", "", "GLOBAL", ZGATE_File_INI) & UCase(e.Label) & "\")
                        End If
                    End If
                End If
            Else
                If Not Directory.Exists(GetINIString("OUTPUT_PATH", "", "GLOBAL", ZGATE_File_INI) & UCase(e.Label) & "\") Then
                    Directory.CreateDirectory(GetINIString("OUTPUT_PATH", "", "GLOBAL", ZGATE_File_INI) & UCase(e.Label) & "\")
                End If
            End If
            LoadData(Mid(tvwOrg.SelectedNode.Name, 4), Microsoft.VisualBasic.Left(tvwOrg.SelectedNode.Name, 3) = "grp")
        End With
        Exit Sub
ErrorHandler:
        ' The edit is cancelled so the node keeps its old text while the error is shown.
        e.CancelEdit = True
        MsgBox(Err.Description)
    End Sub

    Private Sub tvwOrg_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvwOrg.NodeMouseClick
        ' Any click, right-click included, selects the node, so Save, Rename and Delete act on
        ' the node whose data is shown.
        tvwOrg.SelectedNode = e.Node
        ' Mid from position 4 strips the three-letter prefix: "grp12" gives "12", and the second
        ' argument is True only for group keys.
        LoadData(Mid(e.Node.Name, 4), Microsoft.VisualBasic.Left(e.Node.Name, 3) = "grp")
    End Sub

    Private Sub cmdCercaT1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCercaT1.Click
        Seleziona_File(FileT1, txtFileT1, "tmb.dat")
    End Sub
    Private Sub cmdCercaA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCercaA1.Click
        Seleziona_File(FileA1, txtFileA1, "alltmb.dat")
    End Sub

    ''' <summary>
    ''' Editing is allowed only through this menu item. AfterLabelEdit turns it off again once a
    ''' rename is committed.
    ''' </summary>
    Private Sub RinominaToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RinominaToolStripMenuItem.Click
        tvwOrg.LabelEdit = True
        tvwOrg.SelectedNode.BeginEdit()
    End Sub

    ''' <summary>
    ''' Adds a group named "GROUP_n". It writes its section with default paths, Z-PORTAL flags set
    ''' to "N" and the next GROUP_NR, creates its folder, and appends the name to Array_Gruppi.
    ''' </summary>
    Private Sub NuovoGruppoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuovoGruppoToolStripMenuItem.Click
        Dim num As Integer = 1
        Dim retvalue As Integer = 0
        ' The suffix is one more than the number of children containing "GROUP_", raised past any
        ' name already in use. With GROUP_1 and GROUP_2 present, the new group is GROUP_3; with
        ' GROUP_2 alone, left after GROUP_1 was deleted, it is GROUP_3 too.
        If (tvwOrg.Nodes.Count > 0) Then
            For Each lNode As TreeNode In tvwOrg.Nodes(0).Nodes
                If lNode.Text.Contains("GROUP_") Then
                    num += 1
                End If
            Next
        End If
        While Array_Gruppi.Contains("GROUP_" & num.ToString)
            num += 1
        End While
        ' The key uses Array_Gruppi.Count before the new name is added, which is the index
        ' Carica_Gruppi gives it when it appends it at the end.
        tvwOrg.Nodes(0).Nodes.Add("grp" & Array_Gruppi.Count.ToString, "GROUP_" & num.ToString)
        WriteINIString("GROUP_" & num.ToString, "GROUP_PATH", GetINIString("OUTPUT_PATH", "", "GLOBAL", ZGATE_File_INI) & "GROUP_" & num.ToString & "\", ZGATE_File_INI)
        WriteINIString("GROUP_" & num.ToString, "OUTPUT_PATH", GetINIString("OUTPUT_PATH", "", "GLOBAL", ZGATE_File_INI), ZGATE_File_INI)
        WriteINIString("GROUP_" & num.ToString, "Z-PORTAL_ENABLED", "N", ZGATE_File_INI)
        WriteINIString("GROUP_" & num.ToString, "Z-PORTAL_REGISTERED", "N", ZGATE_File_INI)
        ' A failure to create the folder is only shown to the user. The INI section has already
        ' been written and stays.
        If Directory.Exists(GetINIString("OUTPUT_PATH", "", "GLOBAL", ZGATE_File_INI) & "GROUP_" & num.ToString & "\") = False Then
            Try
                Directory.CreateDirectory(GetINIString("OUTPUT_PATH", "", "GLOBAL", ZGATE_File_INI) & "GROUP_" & num.ToString & "\")
            Catch
                MsgBox(Err.Description)
                Err.Clear()
            End Try
        End If
        ' Only numeric GROUP_NR values count. The highest one plus one is stored padded to four
        ' digits, so a maximum of 7 gives "0008". If no group has a number, the group count before
        ' the addition is used: 3 existing groups give "0003".
        For i As Integer = 0 To Array_Gruppi.Count - 1
            If IsNumeric(GetINIString("GROUP_NR", "", Array_Gruppi(i), ZGATE_File_INI)) Then
                If retvalue < Val(GetINIString("GROUP_NR", "", Array_Gruppi(i), ZGATE_File_INI)) Then
                    retvalue = CInt(Val(GetINIString("GROUP_NR", "", Array_Gruppi(i), ZGATE_File_INI)))
                End If
            End If
        Next
        If retvalue > 0 Then
            WriteINIString("GROUP_" & num.ToString, "GROUP_NR", Microsoft.VisualBasic.Right(New String("0"c, 4) & (retvalue + 1).ToString, 4), ZGATE_File_INI)
        Else
            WriteINIString("GROUP_" & num.ToString, "GROUP_NR", Microsoft.VisualBasic.Right(New String("0"c, 4) & Array_Gruppi.Count.ToString, 4), ZGATE_File_INI)
        End If
        ' Array_Gruppi is not cleared here, so Carica_Gruppi only appends the new section after
        ' the existing names.
        Carica_Gruppi()
        If Not Array_Gruppi Is Nothing Then
            cmbGruppo.Items.Clear()
            Carica_Combo_Gruppi(cmbGruppo, Array_Gruppi)
        End If

        ' The node that was already selected stays selected and is reloaded; the new node is not
        ' selected.
        LoadData(Mid(tvwOrg.SelectedNode.Name, 4), Microsoft.VisualBasic.Left(tvwOrg.SelectedNode.Name, 3) = "grp")
    End Sub

    ''' <summary>
    ''' Appends to Array_Gruppi, in upper case, every section name without a colon that is not
    ''' already present, compared without regard to letter case. Sections [GLOBAL], [Group_1] and
    ''' [GROUP_1] on an empty array give {"GLOBAL","GROUP_1"}. Callers that want a full rebuild set
    ''' the array to Nothing first.
    ''' </summary>
    Private Sub Carica_Gruppi()
        Dim i As Integer
        Dim bPresent As Boolean = False
        Dim fsr As New System.IO.FileStream(ZGATE_File_INI, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
        Using rdFile2 As New System.IO.StreamReader(fsr)
            Dim sLine As String
            sLine = rdFile2.ReadLine
            Do While Not sLine Is Nothing
                If Microsoft.VisualBasic.Left(sLine, 1) = "[" Then
                    If Not sLine.Contains(":") Then
                        If Not Array_Gruppi Is Nothing Then
                            ' When no name matches, the For loop ends with i equal to Count, so
                            ' the ReDim below adds one slot at the end. On an empty array i stays
                            ' 0 and creates the first slot.
                            For i = 0 To Array_Gruppi.Count - 1
                                bPresent = False
                                If UCase(Array_Gruppi(i)) = UCase(sLine.Replace("[", "").Replace("]", "")) Then
                                    bPresent = True
                                    Exit For
                                End If
                            Next
                        End If

                        If bPresent = False Then
                            ReDim Preserve Array_Gruppi(i)
                            Array_Gruppi(i) = UCase(sLine.Replace("[", "").Replace("]", ""))
                            i = i + 1

                        End If
                    End If
                End If
                sLine = rdFile2.ReadLine
            Loop
        End Using
    End Sub

    Private Sub EliminaGruppoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminaGruppoToolStripMenuItem.Click
        ' Only a node with no descendants at any depth can be deleted, so a group that still holds
        ' terminals in the tree is refused.
        If tvwOrg.SelectedNode.GetNodeCount(True) = 0 Then
            Dim Dir_TMB As String
            Dir_TMB = tvwOrg.SelectedNode.Text
            If MsgBox(aLingue(127) & " " & Dir_TMB & " ? ", MsgBoxStyle.YesNo) = vbYes Then
                Try

                    ' For groups whose Z-PORTAL_ENABLED is "A", no section or folder is removed
                    ' here. The node is shown in red and a "99|GAWdelgroup" command is written
                    ' through Copia_Comandi_Keep_Alive to the group's GROUP_PATH.
                    If GetINIString("Z-PORTAL_ENABLED", "", Dir_TMB, ZGATE_File_INI) = "A" Then
                        If MsgBox("Per questo gruppo è abilitata l'integrazione con GAW, procedere comunque ? ", MsgBoxStyle.YesNo) = vbYes Then

                            tvwOrg.SelectedNode.ForeColor = Color.Red
                            If Copia_Comandi_Keep_Alive(GetINIString("GROUP_PATH", "", Dir_TMB, ZGATE_File_INI), "99|GAWdelgroup") Then
                                MsgBox("Comando Inviato Correttamente, la cancellazione avverrà dopo conferma di GAW")
                            Else
                                MsgBox("Impossibile inviare il comando", MsgBoxStyle.Critical)
                            End If
                        End If
                    Else
                        ' The folder path is OUTPUT_PATH joined to the group name with no trailing
                        ' backslash. The folder is removed only after a second confirmation, while
                        ' the INI section is removed either way.
                        If Directory.Exists(GetINIString("OUTPUT_PATH", "", Dir_TMB, ZGATE_File_INI) & Dir_TMB) Then
                            If (MsgBox("Eliminare la cartella " & GetINIString("OUTPUT_PATH", "", Dir_TMB, ZGATE_File_INI) & Dir_TMB & " e tutto il suo contenuto ? ", MsgBoxStyle.YesNo) = vbYes) Then
                                Directory.Delete(GetINIString("OUTPUT_PATH", "", Dir_TMB, ZGATE_File_INI) & Dir_TMB, True)
                            End If
                        End If

                        DeleteKey(Dir_TMB, "", ZGATE_File_INI)
                        Array_Gruppi = Nothing
                        Carica_Gruppi()
                        If Not Array_Gruppi Is Nothing Then
                            cmbGruppo.Items.Clear()
                            Carica_Combo_Gruppi(cmbGruppo, Array_Gruppi)
                        End If
                        If Not (Array_TERM Is Nothing) Or Not Array_Gruppi Is Nothing Then
                            ' The tree is rebuilt when either list exists, and the selection goes
                            ' back to the node chosen by External_Index.
                            OutList(tvwOrg, IIf(External_Index = 0, "grp0", "ter" & (External_Index - 1).ToString), Array_Gruppi)
                            LoadData(Mid(tvwOrg.SelectedNode.Name, 4), Microsoft.VisualBasic.Left(tvwOrg.SelectedNode.Name, 3) = "grp")
                        End If
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Err.Clear()
                End Try
            End If

        Else
            MsgBox(aLingue(128), MsgBoxStyle.Information, aLingue(125))
        End If


    End Sub

    Private Sub tvwOrg_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvwOrg.AfterSelect
        ' Rename and Delete stay disabled for the "grp0" node. For other nodes they are enabled
        ' only when the key contains "grp", so terminal nodes disable both.
        If e.Node.Name = "grp0" Then
            EliminaGruppoToolStripMenuItem.Enabled = False
            RinominaToolStripMenuItem.Enabled = False
        Else
            EliminaGruppoToolStripMenuItem.Enabled = e.Node.Name.Contains("grp")
            RinominaToolStripMenuItem.Enabled = e.Node.Name.Contains("grp")
        End If

    End Sub


    Private Sub chkProxy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProxy.CheckedChanged
        grpproxy.Enabled = chkProxy.Checked
        ' Turning the proxy off empties all four proxy fields, so no old values remain in the
        ' boxes.
        If chkProxy.Checked = False Then
            txtprxporta.Text = ""
            txtprxpwd.Text = ""
            txtprxserver.Text = ""
            txtprxutente.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Seeds the dialog with the folder and file name already in the box, or with def_file when the
    ''' box is empty. The box is changed only on OK with a real file name; the filter pattern "*.*"
    ''' itself is ignored.
    ''' </summary>
    Private Sub Seleziona_File(ByVal t1 As System.Windows.Forms.OpenFileDialog, ByVal txt As System.Windows.Forms.TextBox, ByVal def_file As String)
        With t1
            If txt.Text <> "" Then
                .InitialDirectory = IO.Path.GetDirectoryName(txt.Text)
                .FileName = IO.Path.GetFileName(txt.Text)
            Else
                .FileName = def_file
            End If
            .Filter = "*.*|*.*"
            .Title = "Percorso file timbrature"
            If .ShowDialog() = DialogResult.OK AndAlso Len(.FileName) > 0 Then
                If .FileName <> "*.*" Then
                    txt.Text = .FileName
                End If
                txt.Focus()
            End If
        End With
    End Sub

    Private Sub ChkDatiPortal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkDatiPortal.CheckedChanged
        grpDatiPortal.Enabled = ChkDatiPortal.Checked
    End Sub

    ''' <summary>
    ''' Each checked option tests the chosen format against the format it expects: Z-PORTAL,
    ''' ACCESSI, or RILEV and VALNOTIA. A mismatch marks the label with "(*)" and shows the red
    ''' note. An empty format passes. When several options are checked, the last test run, in the
    ''' order shown, decides what is displayed.
    ''' </summary>
    Private Sub cmbZPFormato_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbZPFormato.SelectedIndexChanged
        If chkAbilZPORTAL.Checked Then
            If (cmbZPFormato.Text <> "Z-PORTAL" And cmbZPFormato.Text <> "") Then
                lblZPFormato.Text = aLingue(54) & " (*)"
                lblZPinfoFormato.Visible = True
                lblZPinfoFormato.ForeColor = Color.Red
            Else
                lblZPFormato.Text = aLingue(54)
                lblZPinfoFormato.Visible = False
            End If
        End If
        If chkZPAbilGAW.Checked Then
            If (cmbZPFormato.Text <> "ACCESSI" And cmbZPFormato.Text <> "") Then
                lblZPFormato.Text = aLingue(54) & " (*)"
                lblZPinfoFormato.Visible = True
                lblZPinfoFormato.ForeColor = Color.Red
            Else
                lblZPFormato.Text = aLingue(54)
                lblZPinfoFormato.Visible = False
            End If
        End If
        If chkZPScriviDB.Checked Then
            If (cmbZPFormato.Text <> "RILEV" And cmbZPFormato.Text <> "VALNOTIA" And cmbZPFormato.Text <> "") Then
                lblZPFormato.Text = aLingue(54) & " (*)"
                lblZPinfoFormato.Visible = True
                lblZPinfoFormato.ForeColor = Color.Red
            Else
                lblZPFormato.Text = aLingue(54)
                lblZPinfoFormato.Visible = False
            End If
        End If
    End Sub

    Private Function SQL_LAN_instanceEnumerator() As Boolean
        Cursor.Current = Cursors.WaitCursor
        ''per riportare indietro il cursore sul disegno del pulsante tutte le volte... si potrebbe ovviare 
        ''facendo aprire la maschera dal thread principale e disegnando la maschera in anticipo...

        cmbInstance.Items.Clear()

        ' DoEvents lets the cleared list and the wait cursor paint before the blocking network
        ' scan below.
        Application.DoEvents()

        Dim loopindex As Integer


        Dim instance As SqlDataSourceEnumerator = SqlDataSourceEnumerator.Instance
        ' GetDataSources returns one row per SQL Server answering on the network, with server name
        ' in column 0 and instance name in column 1. A named instance is listed as
        ' "server\instance", and a default instance by the server name alone.
        Dim instanceTable As DataTable = instance.GetDataSources

        ''loopo sul contenuto della tabella e mostro il nome delle varie istanze disponibili sul db server
        ''popolo subito il combo scelta istanza

        For loopindex = 0 To instanceTable.Rows.Count - 1
            If instanceTable.Rows(loopindex).ItemArray(1).ToString <> "" Then
                cmbInstance.Items.Add(instanceTable.Rows(loopindex).ItemArray(0).ToString & "\" & instanceTable.Rows(loopindex).ItemArray(1).ToString)
            Else
                cmbInstance.Items.Add(instanceTable.Rows(loopindex).ItemArray(0).ToString)
            End If

        Next

        Application.DoEvents()

        Cursor.Current = Cursors.Default

    End Function

    Private Sub cmbInstance_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbInstance.DropDown
        ' The network scan runs again each time the list is opened, so the list reflects the
        ' servers that answer at that moment.
        SQL_LAN_instanceEnumerator()
    End Sub

    Private Sub chkAbilZPORTAL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAbilZPORTAL.CheckedChanged
        grpZportal.Enabled = chkAbilZPORTAL.Checked
        ' The data-portal checkbox is enabled whichever way the Z-PORTAL option is toggled.
        ChkDatiPortal.Enabled = True
        AggiornaZPVisualizzazione(True, "W")

    End Sub

End Class
