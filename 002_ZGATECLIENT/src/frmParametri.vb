''' <summary>
''' Settings form that chooses the application's ini file, a language and an optional external
''' executable, and stores them in Lang.ini and ZCLIENT.ini beside the running executable. Load
''' fills the controls from those files, and Save checks the input, writes both files and reloads
''' the global aLingue text array. Save then calls the Cancel handler, which closes the form only if
''' ZCLIENT.ini exists and holds a WCMDG_ENABLED value. FileDLG is shared by both browse buttons, so
''' each one resets its file name, filter and title before opening it.
''' </summary>
Public Class frmParametri

    Private Sub cmdCerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCerca.Click
        With FileDLG
            .FileName = APP_NAME & ".ini"
            .Filter = APP_NAME & ".ini" & "|" & APP_NAME & ".ini"
            .Title = aLingue(2)
            ' The path is copied only when the dialog is confirmed and returns a non-empty name,
            ' so cancelling leaves the current text untouched.
            If .ShowDialog() = DialogResult.OK AndAlso Len(.FileName) > 0 Then
                txtZGATE.Text = .FileName
                txtZGATE.Focus()
            End If
        End With
    End Sub

    Private Sub btnPathFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPathFile.Click
        With FileDLG
            .FileName = "*.exe"
            .Filter = "*.exe" & "|" & "*.exe"
            .Title = "Percorso file WcmdGong"
            If .ShowDialog() = DialogResult.OK AndAlso Len(.FileName) > 0 Then
                txtPathFile.Text = .FileName
                txtPathFile.Focus()
            End If
        End With
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If txtZGATE.Text.Trim = "" Then
            MsgBox(aLingue(5))
        Else
            ' The executable path is checked only while the option is ticked: a blank path gets
            ' one message and a path to a missing file gets another.
            If chkWcmdGong.Checked And txtPathFile.Text.Trim = "" Then
                MsgBox(aLingue(177))
            ElseIf chkWcmdGong.Checked = True And IO.File.Exists(txtPathFile.Text) = False Then
                MsgBox(aLingue(119))
            Else
                ' The language is written and aLingue reloaded before the ini-file path is
                ' checked, so a failure at the later check still keeps the new language and shows
                ' its message in it.
                WriteINIString("LANGUAGE", "DEFAULT", cmblang.Text, IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & "Lang.ini")
                aLingue = Nothing
                CaricaArrayLingue(cmblang.Text)
                If IO.File.Exists(txtZGATE.Text) Then
                    WriteINIString("SETUP", APP_NAME, txtZGATE.Text, IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & "ZCLIENT.ini")
                    WriteINIString("SETUP", "WCMDG_ENABLED", IIf(chkWcmdGong.Checked, "Y", "N"), IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & "ZCLIENT.ini")
                    If chkWcmdGong.Checked Then
                        ' When the option is unticked, an empty WCMDG_PATH is written so that an
                        ' old path does not come back on the next load.
                        WriteINIString("SETUP", "WCMDG_PATH", txtPathFile.Text, IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & "ZCLIENT.ini")
                    Else
                        WriteINIString("SETUP", "WCMDG_PATH", "", IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & "ZCLIENT.ini")
                    End If
                Else
                    MsgBox(aLingue(5))
                    Exit Sub
                End If
                ' Cancel's checks decide whether the form closes, and they pass here because
                ' WCMDG_ENABLED has just been written as "Y" or "N".
                btnCancel.PerformClick()
            End If
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If IO.File.Exists(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & "ZCLIENT.ini") = True Then
            If chkWcmdGong.Checked And txtPathFile.Text.Trim = "" Then
                MsgBox(aLingue(177))
            ElseIf GetINIString("WCMDG_ENABLED", "", "SETUP", IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & "ZCLIENT.ini") = "" Then
                MsgBox(aLingue(178))
            Else
                Me.Close()
            End If
            Exit Sub
        Else
            ' Without ZCLIENT.ini the form cannot be dismissed; the user has to save first.
            MsgBox(aLingue(5))
        End If
    End Sub

    Private Sub frmParametri_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = aLingue(1)
        lblZgate.Text = aLingue(2)
        btnSave.Text = aLingue(3)
        btnCancel.Text = aLingue(4)
        lblWorkFolder.Text = aLingue(176)
        chkWcmdGong.Text = aLingue(175)
        ' For XPort the external-executable option is hidden completely.
        If APP_NAME = "XPort" Then
            chkWcmdGong.Visible = False
            txtPathFile.Visible = False
            btnPathFile.Visible = False
            lblWorkFolder.Visible = False
        End If
        cmblang.Items.Clear()
        If IO.File.Exists(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & "Lang.ini") Then
            Dim sLang As String
            Dim result As Integer
            ' If Lang.ini has no DEFAULT key, "ITALIANO" is the language that gets preselected.
            sLang = GetINIString("DEFAULT", "ITALIANO", "LANGUAGE", IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & "Lang.ini")
            Dim aLang() As String = IO.File.ReadAllLines(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & "Lang.ini")
            For i As Integer = 0 To aLang.Count - 1
                ' Each section header other than [LANGUAGE] becomes one language entry; for
                ' example "[ENGLISH]" is added as "ENGLISH", and it is selected when it matches
                ' sLang.
                If Microsoft.VisualBasic.Left(aLang(i), 1) = "[" And aLang(i) <> "[LANGUAGE]" Then
                    result = cmblang.Items.Add(Replace(Replace(aLang(i), "[", ""), "]", ""))
                    If sLang = Replace(Replace(aLang(i), "[", ""), "]", "") Then
                        cmblang.SelectedIndex = result
                    End If
                End If
            Next
        End If
        If IO.File.Exists(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & "ZCLIENT.ini") Then
            txtZGATE.Text = GetINIString(APP_NAME, "", "SETUP", IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & "ZCLIENT.ini")
            txtPathFile.Text = GetINIString("WCMDG_PATH", "", "SETUP", IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & "ZCLIENT.ini")
            ' Only an exact "Y" ticks the box; "N", an empty value or any other text leaves it
            ' unticked.
            If GetINIString("WCMDG_ENABLED", "", "SETUP", IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & "ZCLIENT.ini") = "Y" Then
                chkWcmdGong.Checked = True
            Else
                chkWcmdGong.Checked = False
            End If
        End If
    End Sub

    Private Sub chkWcmdGong_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkWcmdGong.CheckedChanged
        ' The path controls can be used only while the option is ticked.
        txtPathFile.Enabled = chkWcmdGong.Checked
        lblWorkFolder.Enabled = chkWcmdGong.Checked
        btnPathFile.Enabled = chkWcmdGong.Checked
    End Sub

End Class
