Imports System.IO

''' <summary>
''' Unlocks the configuration buttons and menus of the owning MAIN. The password is the PASSWORD
''' key of ZCLIENT.ini [SETUP]; when it is missing or empty no password unlocks.
''' </summary>
Public Class frmPWD

    Private Sub frmPWD_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Text = aLingue(27)
        lblPWD.Text = aLingue(37)
        cmdOK.Text = aLingue(39)
        cmdAnnulla.Text = aLingue(4)
    End Sub

    Private Sub cmdOK_Click(sender As System.Object, e As System.EventArgs) Handles cmdOK.Click
        Dim Password As String = GetINIString("PASSWORD", "", "SETUP", Path.GetDirectoryName(Application.ExecutablePath) & "\ZCLIENT.ini")
        If Password <> "" And txtPWD.Text = Password Then
            CType(Me.Owner, MAIN).Pwd_OK = True
            Me.Close()
        Else
            MsgBox(aLingue(38))
        End If
    End Sub

    Private Sub cmdAnnulla_Click(sender As System.Object, e As System.EventArgs) Handles cmdAnnulla.Click
        Me.Close()
    End Sub
End Class
