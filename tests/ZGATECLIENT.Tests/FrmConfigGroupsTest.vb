Imports System.Reflection

' FrmConfig (Configurazione Terminali) as MAIN opens it: tree clicks, Save, rename and new group.
Public Class FrmConfigGroupsTest
    ''' <summary>
    ''' Each test instance gets its own fresh copy of the sample from Sample.Prepare, and xunit
    ''' builds a new instance for every test, so changes to the INI never carry into another test.
    ''' </summary>
    Private ReadOnly Dir As String = Sample.Prepare()
    Private ReadOnly Ini As String = Path.Combine(Dir, "Z-GATE.ini")

    Public Sub New()
        ' MAIN.ZGATE_File_INI is shared state; it is set here so it names this test's copy before
        ' MAIN or FrmConfig is opened.
        MAIN.ZGATE_File_INI = Ini
    End Sub

    ''' <summary>
    ''' Opens FrmConfig(0) from MAIN with ShowDialog, runs the steps once it is shown, then closes it.
    ''' </summary>
    Private Sub Config(steps As Action(Of FrmConfig))
        ' MAIN owns the dialog, as in the program; both are disposed once ShowDialog returns, so
        ' the assertions after Config only see the INI and MAIN's shared arrays.
        Using m As MAIN = Sample.OpenMain()
            Using frm As New FrmConfig(0)
                ' ShowDialog blocks until the window closes, so the steps run from Shown inside
                ' the modal loop, and the Close after them is what lets ShowDialog return.
                AddHandler frm.Shown, Sub()
                                          steps(frm)
                                          frm.Close()
                                      End Sub
                frm.ShowDialog(m)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Clicks the node with this text as the user would: a left click selects it first.
    ''' </summary>
    Private Shared Sub ClickNode(t As TreeView, text As String, Optional button As MouseButtons = MouseButtons.Left)
        ' Only three levels are searched: the first root node, its children and their children.
        ' First throws if no node at those depths has the text.
        Dim n As TreeNode = {t.Nodes(0)}.Concat(t.Nodes(0).Nodes.Cast(Of TreeNode)).SelectMany(Function(x) {x}.Concat(x.Nodes.Cast(Of TreeNode))).First(Function(x) x.Text = text)
        ' A right click leaves the selection as it was before the event, so whatever SelectedNode
        ' becomes afterwards is decided by the form's own NodeMouseClick handling.
        If button = MouseButtons.Left Then t.SelectedNode = n
        ' OnNodeMouseClick is protected, so reflection raises NodeMouseClick without real mouse
        ' input; the event is built with 1 click at position 0,0.
        GetType(TreeView).GetMethod("OnNodeMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(t, {New TreeNodeMouseClickEventArgs(n, button, 1, 0, 0)})
    End Sub

    <Fact>
    Public Sub RightClickedGroupIsSavedWithItsNewPath()
        ' With Dir "/tmp/zgX" this gives "/tmp/zgX/NUOVO/", and the expected GROUP_PATH is then
        ' "/tmp/zgX/NUOVO/REPARTO1\".
        Dim newPath As String = Path.Combine(Dir, "NUOVO") & "/"
        Dim selected As String = ""
        Config(Sub(f)
                   ClickNode(f.tvwOrg, "Ingresso")
                   ClickNode(f.tvwOrg, "REPARTO1", MouseButtons.Right)
                   selected = f.tvwOrg.SelectedNode.Text
                   ' Saved only on the group: saving the terminal would ask more than one MsgBox.
                   If selected <> "REPARTO1" Then Return
                   f.txtPercorso.Text = newPath
                   ' A terminal the gateway added to the INI while the program ran is read back too.
                   File.AppendAllText(Ini, "[00:11:22:33:44:03]" & vbCrLf & "NAME=Nuovo" & vbCrLf)
                   ' The answer is queued before the click, because PerformClick blocks inside the
                   ' MsgBox until Sample's timer runs this handler.
                   Sample.OnDialog(Sample.Click("OK"))
                   f.cmdSalva.PerformClick()
               End Sub)
        Assert.Equal({"Ingresso", "Magazzino", "Nuovo"}, MAIN.Array_TERM.Select(Function(t) t.Nome_Term))
        Assert.Equal("REPARTO1", selected)
        Assert.Equal(newPath, GetINIString("OUTPUT_PATH", "", "REPARTO1", Ini))
        Assert.Equal(newPath & "REPARTO1\", GetINIString("GROUP_PATH", "", "REPARTO1", Ini))
    End Sub

    <Fact>
    Public Sub RenamedAndNewGroupsKeepTheirOwnSections()
        ' The URL is written under the old name before the form opens, so the assertions check
        ' that the rename carries it to the SEDE section.
        WriteINIString("REPARTO1", "Z-PORTAL_URL", "https://h/x?a=1", Ini)
        WriteINIString("GROUP_2", "GROUP_NR", "0005", Ini)
        Dim url As String = ""
        Config(Sub(f)
                   ClickNode(f.tvwOrg, "REPARTO1")
                   f.RinominaToolStripMenuItem.PerformClick()
                   ' The label editor's TextBox is found among tvwOrg's child controls. The
                   ' lowercase "sede" is expected back as "SEDE" in both the tree and the INI.
                   Sample.All(f.tvwOrg).OfType(Of TextBox).First().Text = "sede"
                   f.tvwOrg.SelectedNode.EndEdit(False)
                   ' Clicking away and back is expected to reload the panel from the renamed
                   ' section, so url holds what the INI has under SEDE.
                   ClickNode(f.tvwOrg, "GROUP_2")
                   ClickNode(f.tvwOrg, "SEDE")
                   url = f.txtZPURL.Text
                   ' GROUP_2 was given GROUP_NR 0005 before the form opened, and the new group is
                   ' expected as GROUP_3 with 0006, one above it.
                   f.NuovoGruppoToolStripMenuItem.PerformClick()
               End Sub)
        Assert.Equal("https://h/x?a=1", url)
        Assert.Equal("https://h/x?a=1", GetINIString("Z-PORTAL_URL", "", "SEDE", Ini))
        Assert.Equal("SEDE", MAIN.Array_TERM.First(Function(t) t.Nome_Term = "Ingresso").Group)
        Assert.Equal("0005", GetINIString("GROUP_NR", "", "GROUP_2", Ini))
        Assert.Equal("0006", GetINIString("GROUP_NR", "", "GROUP_3", Ini))
    End Sub

    <Fact>
    Public Sub CancelledFileChooserKeepsThePath()
        Dim kept As String = ""
        Config(Sub(f)
                   ' The path is set before the click, so the assertion shows that a cancelled
                   ' chooser leaves the text box as it was.
                   f.txtFileT1.Text = Path.Combine(Dir, "tmb.dat")
                   Sample.OnDialog(Sample.Click("Cancel"))
                   f.cmdCercaT1.PerformClick()
                   kept = f.txtFileT1.Text
               End Sub)
        Assert.Equal(Path.Combine(Dir, "tmb.dat"), kept)
    End Sub

    ''' <summary>
    ''' The lines of the [name] section of the INI.
    ''' </summary>
    Private Function Section(name As String) As String()
        ' Takes the lines after the [name] header up to the next header and drops blank lines. If
        ' the header is missing, SkipWhile consumes every line and the result is empty.
        Return File.ReadAllLines(Ini).SkipWhile(Function(l) l <> "[" & name & "]").Skip(1).TakeWhile(Function(l) Not l.StartsWith("[")).Where(Function(l) l <> "").ToArray()
    End Function

    <Fact>
    Public Sub SaveAfterDeletingAGroupLeavesGlobalAsItWas()
        Dim before As String() = {}
        Dim shown As String = ""
        Config(Sub(f)
                   ' A first Salva fills in the keys that GLOBAL's panels always write.
                   Sample.OnDialog(Sample.Click("OK"))
                   f.cmdSalva.PerformClick()
                   ' The GLOBAL section is captured only after the first save, so the final
                   ' comparison is against a section that saving has already filled.
                   before = Section("GLOBAL")
                   f.NuovoGruppoToolStripMenuItem.PerformClick()
                   ClickNode(f.tvwOrg, "GROUP_1")
                   ' Two Yes answers are queued in order, one for each confirmation that deleting
                   ' the group raises.
                   For Each r As String In {"Yes", "Yes"}
                       Sample.OnDialog(Sample.Click(r))
                   Next
                   f.EliminaGruppoToolStripMenuItem.PerformClick()
                   shown = f.tvwOrg.SelectedNode.Text
                   Sample.OnDialog(Sample.Click("OK"))
                   f.cmdSalva.PerformClick()
               End Sub)
        Assert.Equal("GLOBAL", shown)
        Assert.Equal("", GetINIString("GROUP_PATH", "", "GROUP_1", Ini))
        ' The arrays are compared line by line, so a changed value or a reordered key in GLOBAL
        ' fails the test.
        Assert.Equal(before, Section("GLOBAL"))
    End Sub

    <Fact>
    Public Sub TwoLineMailTextIsSavedOnOneLineAndShownOnTwo()
        Dim lines As String() = {}
        Config(Sub(f)
                   ClickNode(f.tvwOrg, "REPARTO1")
                   ' Assigning Lines joins the two lines with a line break, and the first
                   ' assertion expects the INI value to use "|" as the separator instead.
                   f.txtEMtestoKo.Lines = {"Riga uno", "Riga due"}
                   Sample.OnDialog(Sample.Click("OK"))
                   f.cmdSalva.PerformClick()
                   ' Moving to GLOBAL and back is expected to reload REPARTO1 from the INI, so the
                   ' lines read next are split back out of the saved "|" value.
                   ClickNode(f.tvwOrg, "GLOBAL")
                   ClickNode(f.tvwOrg, "REPARTO1")
                   lines = f.txtEMtestoKo.Lines
               End Sub)
        Assert.Equal("Riga uno|Riga due", GetINIString("EMAIL_KO_TEXT", "", "REPARTO1", Ini))
        Assert.Equal({"Riga uno", "Riga due"}, lines)
    End Sub
End Class
