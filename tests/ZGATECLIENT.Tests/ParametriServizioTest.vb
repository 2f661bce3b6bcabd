' frmParametri on first start (no ZCLIENT.ini beside the exe) and frmServizio as MAIN opens it.
Public Class ParametriServizioTest

    <Fact>
    Public Sub FirstStartSavesThePathsAndRefusesAnEmptyOne()
        ' Prepare writes ZCLIENT.ini, and the next lines delete it so that opening MAIN starts the
        ' first-start dialog.
        Dim ini As String = Path.Combine(Sample.Prepare(), "Z-GATE.ini")
        Dim zclient As String = Path.Combine(Sample.ExeDir, "ZCLIENT.ini"), lang As String = Path.Combine(Sample.ExeDir, "Lang.ini")
        File.Delete(zclient)
        ' LANGUAGE is written with Nothing for key and value, so the DEFAULT in the final
        ' assertion is expected to come from this first start.
        WriteINIString("LANGUAGE", Nothing, Nothing, lang)
        Dim refused As String = ""
        Sample.OnDialog(Sub(f)
                            Dim d = CType(f, frmParametri)
                            ' The first Save runs with an empty path and is expected to be refused
                            ' with aLingue(5); the second Save runs with the path filled in.
                            d.btnSave.PerformClick()
                            d.txtZGATE.Text = ini
                            d.btnSave.PerformClick()
                        End Sub)
        Sample.OnDialog(Sub(f)
                            refused = Sample.Message(f)
                            Sample.Click("OK")(f)
                        End Sub)
        Using m As MAIN = Sample.OpenMain()
            ' The two terminals come from the copied sample INI that the dialog named.
            Assert.Equal(2, m.lstTerminali.Items.Count)
        End Using
        Assert.Contains(aLingue(5), refused)
        Assert.Equal(ini, GetINIString("Z-GATE", "", "SETUP", zclient))
        Assert.Equal("N", GetINIString("WCMDG_ENABLED", "", "SETUP", zclient))
        Assert.Equal("ITALIANO", GetINIString("DEFAULT", "", "LANGUAGE", lang))
    End Sub

    <Fact>
    Public Sub ServiceSettingsAreSavedOnYesAndTheSameTcpPortRefused()
        Dim ini As String = Path.Combine(Sample.Prepare(), "Z-GATE.ini")
        Dim refused As String = ""
        Sample.OnDialog(Sub(f)
                            Dim d = CType(f, frmServizio)
                            d.txtPorta.Text = "8081"
                            d.txtIP.Text = "0.0.0.0"
                            d.chkTCP_ENABLED.Checked = True
                            d.txtTCP_PORT.Text = "8081"
                            ' HTTP and TCP share port 8081 here, so this Save is refused, and at
                            ' that moment GLOBAL's HTTP_PORT must still be 8080.
                            d.cmdSalva.PerformClick()
                            d.txtTCP_PORT.Text = "9000"
                            d.txtTCP_IP.Text = "127.0.0.2"
                            d.chkSSL.Checked = True
                            d.txtWCMDTIME.Text = "3"
                            ' The Yes queued after the refusal message answers this second Save's
                            ' question.
                            d.cmdSalva.PerformClick()
                            d.cmdAnnulla.PerformClick()
                        End Sub)
        Sample.OnDialog(Sub(f)
                            refused = Sample.Message(f) & "|" & GetINIString("HTTP_PORT", "", "GLOBAL", ini)
                            Sample.Click("OK")(f)
                        End Sub)
        Sample.OnDialog(Sample.Click("Yes"))
        Using m As MAIN = Sample.OpenMain()
            Using frm As New frmServizio
                frm.ShowDialog(m)
            End Using
        End Using
        Assert.Contains("Porta non valida", refused)
        Assert.EndsWith("|8080", refused)
        Dim saved = {"HTTP_PORT", "HTTP_IP", "TCP_PORT", "TCP_IP", "TCP_ENABLED", "SSL_DISABLED", "GNG_KEEP_ALIVE_INTERVAL"}.Select(Function(k) GetINIString(k, "", "GLOBAL", ini))
        ' Checking chkSSL is expected to store SSL_DISABLED=Y, and txtWCMDTIME is expected to go
        ' to GNG_KEEP_ALIVE_INTERVAL.
        Assert.Equal({"8081", "0.0.0.0", "9000", "127.0.0.2", "Y", "Y", "3"}, saved)
    End Sub
End Class
