' Shared set-up for the tests: a temporary copy of stubs/sample, named in ZCLIENT.ini beside the
' test host as the program's first-start dialog would, and a timer that answers the next modal
' window (a MsgBox or one of the program's dialogs) while a handler waits on it.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Sample
    ' The program keeps ZCLIENT.ini and Lang.ini beside the running executable: the test host's
    ' folder for the forms opened here, the build output for ZGATECLIENT.exe run as a process.
    Public ReadOnly ExeDir As String = Path.GetDirectoryName(Application.ExecutablePath)
    Public ReadOnly BinDir As String = AppDomain.CurrentDomain.BaseDirectory

    ''' <summary>
    ''' Copies the sample to a new folder with OUTPUT_PATH pointing at it and returns the folder.
    ''' </summary>
    Public Function Prepare() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "zg" & Guid.NewGuid().ToString("N"))
        Dim src As String = Path.Combine(BinDir, "sample")
        For Each f As String In Directory.GetFiles(src, "*", SearchOption.AllDirectories)
            Dim dest As String = dir & f.Substring(src.Length)
            Directory.CreateDirectory(Path.GetDirectoryName(dest))
            File.Copy(f, dest)
        Next
        Dim ini As String = Path.Combine(dir, "Z-GATE.ini")
        File.WriteAllText(ini, File.ReadAllText(ini).Replace(".\", dir & "/"))
        For Each d As String In {ExeDir, BinDir}
            File.WriteAllText(Path.Combine(d, "ZCLIENT.ini"), "[SETUP]" & vbCrLf & "Z-GATE=" & ini & vbCrLf & "WCMDG_ENABLED=N" & vbCrLf)
        Next
        If Path.Combine(BinDir, "Lang.ini") <> Path.Combine(ExeDir, "Lang.ini") Then File.Copy(Path.Combine(BinDir, "Lang.ini"), Path.Combine(ExeDir, "Lang.ini"), True)
        MAIN.Array_TERM = Nothing
        MAIN.Array_Gruppi = Nothing
        HandlerError = Nothing
        Pending.Clear()
        ' Mono's file dialog reopens the folder it last used and, when that folder is gone, opens an
        ' extra warning window first: start each test from the current folder, as a new user does.
        File.Delete(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), ".mono", "mwf_config"))
        Return dir
    End Function

    ''' <summary>
    ''' Marks a terminal online (a message now) or offline (one from 2020).
    ''' </summary>
    Public Sub SetLastMsg(dir As String, folder As String, online As Boolean)
        File.WriteAllText(Path.Combine(dir, folder, "LOG", "LastMsg.txt"), If(online, Now.ToString("ddMMyyyyHHmmss"), "01012020080000"))
    End Sub

    ''' <summary>
    ''' Runs ZGATECLIENT.exe in batch mode as its callers do and returns what it wrote to intmen.ret.
    ''' </summary>
    Public Function Batch(ParamArray args As String()) As String
        ' Shell, not Process: the program's own stand-in System.Diagnostics.Process is visible here too.
        Assert.Equal(0, Shell("mono """ & Path.Combine(BinDir, "ZGATECLIENT.exe") & """ " & String.Join(" ", args), AppWinStyle.Hide, True, 60000))
        Return File.ReadAllText(Path.Combine(BinDir, "intmen.ret"))
    End Function

    ''' <summary>
    ''' Opens MAIN as the program does; Load reads the terminals and runs the first refresh.
    ''' </summary>
    Public Function OpenMain() As MAIN
        Dim m As New MAIN
        m.Show()
        Application.DoEvents()
        Return m
    End Function

    ''' <summary>
    ''' Unlocks MAIN's configuration menus through File > Password, as a user would.
    ''' </summary>
    Public Sub Unlock(m As MAIN)
        File.AppendAllText(Path.Combine(ExeDir, "ZCLIENT.ini"), "PASSWORD=pw" & vbCrLf)
        OnDialog(Sub(f)
                     Ctl(f, "txtPWD").Text = "pw"
                     Click("OK")(f)
                 End Sub)
        m.PasswordToolStripMenuItem.PerformClick()
    End Sub

    Public HandlerError As Exception
    Private ReadOnly Pending As New Queue(Of Action(Of Form))
    Private ReadOnly Seen As New HashSet(Of Form)
    Private WithEvents Ticker As Timer
    Private TickerThread As Threading.Thread

    ''' <summary>
    ''' Queues a handler for the next modal window that opens; handlers run in order.
    ''' </summary>
    Public Sub OnDialog(handler As Action(Of Form))
        Pending.Enqueue(handler)
        ' A Forms timer ticks only in its own thread's message loop, and xunit may change thread.
        If Ticker Is Nothing OrElse TickerThread IsNot Threading.Thread.CurrentThread Then
            Ticker = New Timer With {.Interval = 100}
            TickerThread = Threading.Thread.CurrentThread
        End If
        For Each f As Form In Application.OpenForms
            Seen.Add(f)
        Next
        Ticker.Start()
    End Sub

    ''' <summary>
    ''' Handler that clicks the button whose text is given (a MsgBox's "Yes", "OK", ...).
    ''' </summary>
    Public Function Click(text As String) As Action(Of Form)
        Return Sub(f) Buttons(f).First(Function(b) b.Text.Replace("&", "") = text).PerformClick()
    End Function

    ''' <summary>
    ''' Text of every label in a window (the message of a MsgBox).
    ''' </summary>
    Public Function Texts(f As Form) As String
        Return String.Join("|", All(f).Select(Function(c) c.Text).Concat({Message(f)}))
    End Function

    ''' <summary>
    ''' The text of a MsgBox: Mono draws it on the window rather than in a label.
    ''' </summary>
    Public Function Message(f As Form) As String
        Return CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(f))
    End Function

    ''' <summary>
    ''' The control of this name anywhere in the window.
    ''' </summary>
    Public Function Ctl(f As Control, name As String) As Control
        Return All(f).First(Function(c) c.Name = name)
    End Function

    ''' <summary>
    ''' Converts the lines from one format to another in an open frmConversione, through files in
    ''' dir; returns the output.
    ''' </summary>
    Public Function Converti(f As Form, dir As String, da As String, a As String, ParamArray lines() As String) As String()
        Dim input As String = Path.Combine(dir, da & ".in"), output As String = Path.Combine(dir, a & ".out")
        File.WriteAllLines(input, lines)
        CType(Ctl(f, "cb_format_input"), ComboBox).SelectedItem = da
        CType(Ctl(f, "cb_format_export"), ComboBox).SelectedItem = a
        Ctl(f, "tb_sfd").Text = output
        Ctl(f, "tb_ofd").Text = input
        CType(Ctl(f, "btn_export"), Button).PerformClick()
        Return File.ReadAllLines(output)
    End Function

    Public Function All(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(All(x)))
    End Function

    Private Function Buttons(f As Form) As IEnumerable(Of Button)
        Return All(f).OfType(Of Button)()
    End Function

    Private Sub Ticker_Tick(sender As Object, e As EventArgs) Handles Ticker.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Pending.Count > 0 AndAlso f.Modal AndAlso f.Visible AndAlso Seen.Add(f) Then
                ' Run from the window's message loop, not inside the tick: the timer does not tick
                ' again until its handler returns, and a handler may open the next dialog.
                Dim handler As Action(Of Form) = Pending.Dequeue()
                f.BeginInvoke(Sub()
                                  Try
                                      handler(f)
                                  Catch ex As Exception
                                      ' An exception escaping here would end the test host: record
                                      ' it and close the window so the test fails on HandlerError.
                                      HandlerError = ex
                                      f.Close()
                                  End Try
                              End Sub)
            End If
        Next
        If Pending.Count = 0 Then Ticker.Stop()
    End Sub
End Module
