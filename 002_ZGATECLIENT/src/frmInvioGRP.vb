' Toggles, for one group or every group, a ManualStopPortal.txt marker file in that group's LOG
' folder. The confirmation text says that while this file exists, punches are not sent to the
' portal. Each group's folder is read from the GROUP_PATH section of ZGATE_File_INI. RefreshView
' lists every group in the tree with image 2 when its marker exists and image 0 otherwise. It runs
' on load and after every Send. Selecting a tree node copies its name into the combo, so the next
' Send targets that group.
Imports System.IO

Public Class frmInvioGRP

    Private Sub frmInvioGRP_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim cont As Integer

        cmdAnnulla.Text = aLingue(4)


        'Popolamento TENDINA Gruppi
        cmbGruppi.Items.Clear()
        cmbGruppi.Items.Add(aLingue(94))
        For cont = 0 To Array_Gruppi.Count - 1
            cmbGruppi.Items.Add(Array_Gruppi(cont))
        Next

        RefreshView()

        cmbGruppi.SelectedIndex = 0
    End Sub

    Private Sub cmdAnnulla_Click(sender As System.Object, e As System.EventArgs) Handles cmdAnnulla.Click
        Me.Close()
    End Sub

    Private Sub RefreshView()
        Dim cont, img As Integer
        Dim path_stop_portal As String

        tvwGRP.Nodes.Clear()

        For cont = 0 To Array_Gruppi.Count - 1

            ' The INI value is concatenated directly, so it must end with a backslash for the LOG
            ' subfolder to resolve.
            path_stop_portal = GetINIString("GROUP_PATH", "", Array_Gruppi(cont), ZGATE_File_INI) & "LOG\ManualStopPortal.txt"
            If File.Exists(path_stop_portal) Then
                img = 2
            Else
                img = 0
            End If

            tvwGRP.Nodes.Add(Array_Gruppi(cont), Array_Gruppi(cont), img, img)
        Next
    End Sub

    Private Sub cmdInvia_Click(sender As System.Object, e As System.EventArgs) Handles cmdInvia.Click
        Dim cont As Integer
        Dim performAll As Boolean = True

        ' Position 0 is the "all" entry. A failure on one group clears performAll, but the loop
        ' still toggles the remaining groups.
        If cmbGruppi.SelectedIndex = 0 Then

            'STOP/AVVIA PORTALE A TUTTI
            For cont = 0 To Array_Gruppi.Count - 1
                If Not Stop_Avvia_Portal(Array_Gruppi(cont)) Then performAll = False
            Next

        Else

            ' This uses the combo text, not the index, so a name set by tree selection is used as
            ' is.
            performAll = Stop_Avvia_Portal(cmbGruppi.Text)

        End If

        ' Declining the confirmation still returns True, so the success message only means no
        ' exception was raised.
        If performAll Then
            MsgBox(aLingue(123))
        End If

        RefreshView()

    End Sub

    ''' <summary>
    ''' An existing marker is deleted without asking. A missing one is created, holding a single
    ''' space, only after the user answers Yes. The function returns False only after an exception,
    ''' whose message is shown.
    ''' </summary>
    Private Function Stop_Avvia_Portal(ByVal nome_grp) As Boolean
        Dim path_stop_portal As String

        Try
            path_stop_portal = GetINIString("GROUP_PATH", "", nome_grp, ZGATE_File_INI) & "LOG\ManualStopPortal.txt"

            If File.Exists(path_stop_portal) Then
                File.Delete(path_stop_portal)
            Else
                If MsgBox("Stoppare l'invio di timbrature al portale per il gruppo " & nome_grp & " ?" & vbCrLf & "Confermando questa operazione non si riceveranno più timbrature fino alla riattivazione", MsgBoxStyle.YesNo, "ATTENZIONE") = MsgBoxResult.Yes Then
                    File.WriteAllText(path_stop_portal, " ")
                End If
            End If

            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    Private Sub tvwGRP_AfterSelect(sender As System.Object, e As System.Windows.Forms.TreeViewEventArgs) Handles tvwGRP.AfterSelect
        cmbGruppi.Text = e.Node.Text
    End Sub
End Class
