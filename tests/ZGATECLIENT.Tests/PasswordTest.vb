''' <summary>
''' Checks that File &gt; Password unlocks MAIN's configuration controls only for the PASSWORD
''' stored in ZCLIENT.ini. Enter queues a handler for frmPWD that types the entry and, inside it,
''' queues one for any MsgBox that follows, then clicks the menu item. It returns the text of that
''' MsgBox, or "" when none appeared.
''' </summary>
Public Class PasswordTest

    ''' <summary>
    ''' Gives the entry to File > Password and returns the message shown, if any.
    ''' </summary>
    Private Function Enter(m As MAIN, entry As String) As String
        Dim msg As String = ""
        Sample.OnDialog(Sub(f)
                            Dim pwd As frmPWD = CType(f, frmPWD)
                            pwd.txtPWD.Text = entry
                            ' The MsgBox handler is queued from inside frmPWD's handler, so it
                            ' becomes next in line only after frmPWD has been answered.
                            Sample.OnDialog(Sub(b)
                                                msg = Sample.Texts(b)
                                                Sample.Click("OK")(b)
                                            End Sub)
                            pwd.cmdOK.PerformClick()
                            ' frmPWD still being visible means the entry did not close it, so
                            ' Annulla closes it and lets the menu click return.
                            If pwd.Visible Then pwd.cmdAnnulla.PerformClick()
                        End Sub)
        m.PasswordToolStripMenuItem.PerformClick()
        ' Exceptions from the queued handlers are only recorded in HandlerError, so they surface
        ' here.
        Assert.Null(Sample.HandlerError)
        Return msg
    End Function

    <Fact>
    Public Sub RightPasswordUnlocksConfigurationWrongOneDoesNot()
        Sample.Prepare()
        File.AppendAllText(Path.Combine(Sample.ExeDir, "ZCLIENT.ini"), "PASSWORD=segreta" & vbCrLf)
        Using m As MAIN = Sample.OpenMain()
            Assert.False(m.btnConfig.Enabled)
            Assert.Contains(aLingue(38), Enter(m, "sbagliata"))
            Assert.False(m.btnConfig.Enabled)
            Assert.Equal("", Enter(m, "segreta"))
            Assert.True(m.btnConfig.Enabled)
            Assert.True(m.EliminaTerminaleToolStripMenuItem.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub WithoutPasswordNothingUnlocks()
        Sample.Prepare()
        Using m As MAIN = Sample.OpenMain()
            Assert.Contains(aLingue(38), Enter(m, ""))
            Assert.False(m.btnServizio.Enabled)
        End Using
    End Sub
End Class
