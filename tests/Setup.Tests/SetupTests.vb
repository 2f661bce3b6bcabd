' Tests of Setup's frmServizio through its own handlers. Setup reads its embedded files from the
' entry assembly, so each test runs Setup.exe's Main in an AppDomain of its own and works the form
' from there on the first Application.Idle; a timer answers every MsgBox with Yes/OK and keeps its text.
Imports System.Reflection
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class SetupTests
    Shared Sub New()
        ' The machine registry in a folder of its own; the service exe started by Setup inherits it.
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(Path.GetTempPath(), "reg" & Guid.NewGuid().ToString("N")))
    End Sub

    <Fact> Public Sub InstallaZGATE()
        Esegui("ZGATE")
    End Sub

    <Fact> Public Sub InstallaZPORTALAccanto()
        Esegui("ZPORTAL")
    End Sub

    <Fact> Public Sub AvviaEFerma()
        Esegui("AvviaFerma")
    End Sub

    <Fact> Public Sub AvvioFallito()
        Esegui("AvvioFallito")
    End Sub

    <Fact> Public Sub Rimuovi()
        Esegui("Rimuovi")
    End Sub

    <Fact> Public Sub CampoVuotoRifiutato()
        Esegui("CampoVuoto")
    End Sub

    Private Shared Sub Esegui(scenario As String)
        Dim d As AppDomain = AppDomain.CreateDomain(scenario, Nothing, AppDomain.CurrentDomain.SetupInformation)
        Dim s As Scenari = CType(d.CreateInstanceAndUnwrap(GetType(Scenari).Assembly.FullName, GetType(Scenari).FullName), Scenari)
        s.Avvia(scenario)
        d.ExecuteAssembly(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Setup.exe"))
        Dim errore As String = s.Errore
        AppDomain.Unload(d)
        If errore IsNot Nothing Then Throw New Xunit.Sdk.XunitException(errore)
    End Sub
End Class

Public Class Scenari
    Inherits MarshalByRefObject
    Public Errore As String
    Private Nome As String
    Private F As frmServizio
    Private ReadOnly Messaggi As New List(Of String)
    Private WithEvents Ticker As New Timer With {.Interval = 100}

    Public Sub Avvia(scenario As String)
        Nome = scenario
        AddHandler Application.Idle, AddressOf Idle
    End Sub

    Private Sub Idle(sender As Object, e As EventArgs)
        RemoveHandler Application.Idle, AddressOf Idle
        F = CType(Application.OpenForms(0), frmServizio)
        Ticker.Start()
        Try
            CallByName(Me, Nome, CallType.Method)
        Catch ex As Exception
            Errore = If(ex.InnerException, ex).ToString()
        End Try
        F.Close()
    End Sub

    Private Sub Ticker_Tick(sender As Object, e As EventArgs) Handles Ticker.Tick
        For Each m As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso x.Visible).ToList()
            Messaggi.Add(CStr(m.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(m)))
            m.DialogResult = DialogResult.Yes
        Next
    End Sub

    Private Function Cartella() As String
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "zg" & Guid.NewGuid().ToString("N"))).FullName
    End Function

    ''' <summary>
    ''' Fills the form as a user would and clicks Installa; waits for the service exe to register it.
    ''' </summary>
    Private Function Installa(dir As String, porta As String, zportal As Boolean) As ListViewItem
        F.btnNew.PerformClick()
        F.txtPorta.Text = porta
        F.txtIP.Text = "127.0.0.1"
        F.txtZGATE.Text = dir
        If zportal Then F.chkZPORTAL.Checked = True Else F.chkZGATE.Checked = True
        Dim servizio As String = If(zportal, "Z-PORTAL", "Z-GATE") & " ON PORT " & porta
        F.cmdSalva.PerformClick()
        Assert.Equal(If(zportal, "Z-PORTAL", "Z-GATE") & " installato correttamente", Messaggi.Last())
        Attendi(Function() ImagePath(servizio) IsNot Nothing)
        F.ListServices()
        Dim itm As ListViewItem = F.lstServices.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = servizio)
        itm.Selected = True
        Return itm
    End Function

    Private Function ImagePath(servizio As String) As String
        Using k As RegistryKey = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\services\" & servizio)
            Return If(k Is Nothing, Nothing, CStr(k.GetValue("ImagePath")))
        End Using
    End Function

    Private Sub Attendi(condizione As Func(Of Boolean))
        Dim limite As Date = Now.AddSeconds(30)
        Do Until condizione()
            Assert.True(Now < limite, "timeout")
            Threading.Thread.Sleep(100)
        Loop
    End Sub

    Public Sub ZGATE()
        Dim dir As String = Cartella()
        Installa(dir, "18001", False)
        For Each f As String In {"format.dat", "Z-GATE.ini", "Z-GATE.exe", "C1.C1Zip.2.dll"}
            Assert.True(File.Exists(Path.Combine(dir, f)), f)
        Next
        Dim ini As String() = File.ReadAllLines(Path.Combine(dir, "Z-GATE.ini"))
        Assert.Contains("HTTP_PORT=18001", ini)
        Assert.Contains("HTTP_IP=127.0.0.1", ini)
        Assert.Contains("OUTPUT_PATH=" & dir & "\", ini)
        Assert.Equal("""" & dir & "\Z-GATE.exe""", ImagePath("Z-GATE ON PORT 18001"))
        Assert.Equal({18001, "Z-GATE ON PORT 18001"}, {FwMgr.Porte.Last().Port, FwMgr.Porte.Last().Name})
        ' The selected service shows its own port, address and folder.
        Assert.Equal({"18001", "127.0.0.1", dir & "\"}, {F.txtPorta.Text, F.txtIP.Text, F.txtZGATE.Text})
    End Sub

    Public Sub ZPORTAL()
        Dim dir As String = Cartella()
        Installa(dir, "18002", False)
        Installa(dir, "18002", True)
        Assert.Equal("Z-PORTAL ON PORT 18002", File.ReadAllText(Path.Combine(dir, "InstallZP.txt")))
        Assert.Equal("""" & dir & "\Z-PORTAL.exe""", ImagePath("Z-PORTAL ON PORT 18002"))
        ' Z-PORTAL shows the port of the Z-GATE.ini beside it.
        Assert.Equal("18002", F.txtPorta.Text)
    End Sub

    Public Sub AvviaFerma()
        Dim itm As ListViewItem = Installa(Cartella(), "18003", False)
        Assert.Equal(1, itm.ImageIndex)
        F.StartServizioToolStripMenuItem.PerformClick()
        Assert.Equal(0, itm.ImageIndex)
        Assert.False(F.btnRemove.Enabled)
        F.StopServizioToolStripMenuItem.PerformClick()
        Assert.Equal(1, itm.ImageIndex)
        Assert.True(F.btnRemove.Enabled)
    End Sub

    Public Sub AvvioFallito()
        Dim itm As ListViewItem = Installa(Cartella(), "18005", False)
        ' The service stops again as soon as it is started, as one that fails at start does (on the
        ' first message handled after the click); after 5 s it runs, so a wait that missed the failure ends.
        Dim sc As New System.ServiceProcess.ServiceController("Z-GATE ON PORT 18005")
        Dim rilascio As New Timer With {.Interval = 5000}
        AddHandler rilascio.Tick, Sub() sc.Start()
        rilascio.Start()
        F.BeginInvoke(New MethodInvoker(Sub() sc.Stop()))
        F.StartServizioToolStripMenuItem.PerformClick()
        rilascio.Stop()
        Assert.Equal("Il servizio non può essere avviato", Messaggi.Last())
        Assert.Equal(1, itm.ImageIndex)
        Assert.True(F.btnRemove.Enabled)
    End Sub

    Public Sub Rimuovi()
        Installa(Cartella(), "18004", False)
        F.btnRemove.PerformClick()
        Assert.Equal(3, Messaggi.Count) ' the install message and the two questions answered Yes
        Attendi(Function() ImagePath("Z-GATE ON PORT 18004") Is Nothing)
        ' The list was filled again before the service exe removed the service: selecting it shows nothing.
        F.lstServices.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Z-GATE ON PORT 18004").Selected = True
        F.ListServices()
        Assert.DoesNotContain(F.lstServices.Items.Cast(Of ListViewItem), Function(i) i.Text = "Z-GATE ON PORT 18004")
    End Sub

    Public Sub CampoVuoto()
        F.btnNew.PerformClick()
        F.chkZGATE.Checked = True
        F.cmdSalva.PerformClick()
        Assert.Equal({"Compilare tutti i campi"}, Messaggi)
    End Sub
End Class
