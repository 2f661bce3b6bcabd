' Loads a list of format records into a shared string array, shows them in a list view, and lets
' the user add, edit or delete entries through frmCreaTrc before writing the array back on save.
' On load, format.dat is read line by line if it exists; otherwise tformat.dat is parsed as INI
' sections, each section header producing one record. Elenco_Formati is the shared state: the edit
' dialog receives it with an index, and Aggiorna_Lista rebuilds the list from it after each dialog
' closes. Nothing reaches disk until Salva is pressed.
Imports System.IO

Public Class frmFormati

    ''' <summary>
    ''' One record per format; Nothing means no records. Being Shared it outlives the form, but it
    ''' is reset on every load.
    ''' </summary>
    Public Shared Elenco_Formati() As String

    Private Sub frmFormati_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ElencoTXT() As String
        Dim loop1 As Integer
        Dim Nome_tracciato As String
        Elenco_Formati = Nothing
        If File.Exists(Path.GetDirectoryName(MAIN.ZGATE_File_INI) & "\format.dat") = True Then
            Elenco_Formati = IO.File.ReadAllLines(Path.GetDirectoryName(MAIN.ZGATE_File_INI) & "\format.dat")
            ' An empty format.dat asks whether to continue with an empty list or close the form.
            If Elenco_Formati.Count = 0 Then
                If MsgBox(aLingue(129), MsgBoxStyle.YesNo, aLingue(130)) = MsgBoxResult.Yes Then
                    Call Aggiorna_Lista()
                Else
                    Me.Close()
                End If
            Else
                Call Aggiorna_Lista()
            End If
        Else
            If File.Exists(Path.GetDirectoryName(MAIN.ZGATE_File_INI) & "\tformat.dat") = True Then
                ElencoTXT = IO.File.ReadAllLines(Path.GetDirectoryName(MAIN.ZGATE_File_INI) & "\tformat.dat")
                If ElencoTXT.Count = 0 Then
                    If MsgBox(aLingue(129), MsgBoxStyle.YesNo, aLingue(130)) = MsgBoxResult.Yes Then
                        Call Aggiorna_Lista()
                    Else
                        Me.Close()
                    End If
                Else
                    ' For tformat.dat records only the name column stays visible, so the second
                    ' subitem added by Aggiorna_Lista is not displayed.
                    lstTracciati.Columns.RemoveAt(1)
                    For loop1 = 0 To ElencoTXT.Count - 1
                        If Strings.Left(ElencoTXT(loop1), 1) = "[" Then
                            If Elenco_Formati Is Nothing Then
                                ReDim Elenco_Formati(0)
                            Else
                                ' The old Count is the new upper bound, so the array grows by
                                ' exactly one slot.
                                ReDim Preserve Elenco_Formati(Elenco_Formati.Count)
                            End If
                            ' A header such as "[ACCESSI]" becomes the name "ACCESSI".
                            Nome_tracciato = Replace(Replace(ElencoTXT(loop1), "[", ""), "]", "")
                            ' The record has the shape name@IN£OUT#FORMAT, each value trimmed, for
                            ' example "ACCESSI@a£b#c".
                            Elenco_Formati(Elenco_Formati.Count - 1) = Nome_tracciato & "@" & Trim(RicercaParametriINI_Singolo(Nome_tracciato, "IN", Path.GetDirectoryName(MAIN.ZGATE_File_INI) & "\tformat.dat")) & "£" & Trim(RicercaParametriINI_Singolo(Nome_tracciato, "OUT", Path.GetDirectoryName(MAIN.ZGATE_File_INI) & "\tformat.dat")) & "#" & Trim(RicercaParametriINI_Singolo(Nome_tracciato, "FORMAT", Path.GetDirectoryName(MAIN.ZGATE_File_INI) & "\tformat.dat"))
                        End If
                    Next
                    Call Aggiorna_Lista()
                End If
            Else
                ' Neither file exists, so the user chooses between starting empty and closing.
                If MsgBox(aLingue(131), MsgBoxStyle.YesNo, aLingue(130)) = MsgBoxResult.Yes Then
                    Call Aggiorna_Lista()
                Else
                    Me.Close()
                End If
            End If
        End If

        cmdAnnulla.Text = aLingue(4)
        cmdSalva.Text = aLingue(3)
        Me.cmdNew.Text = aLingue(97)
        Me.cmdDel.Text = aLingue(99)
        Me.cmdMod.Text = aLingue(98)
        Me.Text = aLingue(11)
        lstTracciati.Columns(0).Text = aLingue(105)
    End Sub
    Private Sub Aggiorna_Lista()
        Dim loop1 As Integer
        Dim itmX As ListViewItem
        Dim nIndice As Integer
        ' The previous selection is reapplied after the rebuild; with no selection nIndice stays
        ' 0, so the first item gets selected.
        If lstTracciati.SelectedItems.Count > 0 Then
            nIndice = lstTracciati.SelectedItems(0).Index
        End If

        lstTracciati.Items.Clear()
        If Elenco_Formati Is Nothing Then Exit Sub
        For loop1 = 0 To Elenco_Formati.Count - 1
            ' Column one shows characters 1 to 10 of the record and column two shows characters 12
            ' to 41, treating the record as fixed-width text.
            itmX = lstTracciati.Items.Add(Strings.Left(Elenco_Formati(loop1), 10))
            ' The array position is kept in Tag so the handlers can map a selected row back to its
            ' record.
            itmX.Tag = CStr(loop1)
            itmX.SubItems.Add(Mid(Elenco_Formati(loop1), 12, 30))
            If loop1 = nIndice Then itmX.Selected = True
        Next
    End Sub
    Private Sub lstTracciati_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstTracciati.DoubleClick
        If Me.lstTracciati.SelectedItems.Count > 0 Then
            ' The dialog gets the shared array and the record's position; the list is rebuilt
            ' afterwards because the dialog may have changed the contents.
            Dim oFRC As New frmCreaTrc(Elenco_Formati, CInt(Me.lstTracciati.SelectedItems(0).Tag))
            oFRC.ShowDialog(Me)
            oFRC.Dispose()
            Call Aggiorna_Lista()
        End If
    End Sub

    Private Sub cmdMod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMod.Click
        If Me.lstTracciati.SelectedItems.Count > 0 Then
            Dim oFRC As New frmCreaTrc(Elenco_Formati, CInt(Me.lstTracciati.SelectedItems(0).Tag))
            oFRC.ShowDialog(Me)
            oFRC.Dispose()
            Call Aggiorna_Lista()
        End If
    End Sub

    Private Sub cmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDel.Click
        If lstTracciati.SelectedItems.Count > 0 Then
            If MsgBox(aLingue(132) & " " & Me.lstTracciati.SelectedItems(0).Text & " ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' These two names need a second confirmation before removal.
                If Me.lstTracciati.SelectedItems(0).Text.Trim = "ACCESSI" Or Me.lstTracciati.SelectedItems(0).Text.Trim = "Z-PORTAL" Then
                    If MsgBox("Il tracciato che si desidera eliminare potrebbe essere utilizzato da altre applicazioni, questo potrebbe causare problemi, proseguire comunque?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Call RemoveAt(Elenco_Formati, CInt(Me.lstTracciati.SelectedItems(0).Tag))
                        Call Aggiorna_Lista()
                    End If
                Else
                    Call RemoveAt(Elenco_Formati, CInt(Me.lstTracciati.SelectedItems(0).Tag))
                    Call Aggiorna_Lista()
                End If

            End If
        End If
    End Sub
    Public Sub RemoveAt(Of T)(ByRef a() As T, ByVal index As Integer)
        ' Shifts every element after index down by one, then drops the last slot. With four
        ' elements (UBound 3) and index 1, two elements are copied from position 2 to 1 and the
        ' upper bound becomes 2. Removing the only element leaves an empty array rather than
        ' Nothing.
        Array.Copy(a, index + 1, a, index, UBound(a) - index)
        ReDim Preserve a(UBound(a) - 1)
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        ' An index of -1 opens the dialog for a new record.
        Dim oFRC As New frmCreaTrc(Elenco_Formati, -1)
        oFRC.ShowDialog(Me)
        oFRC.Dispose()
        Call Aggiorna_Lista()
    End Sub

    Private Sub cmdAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click
        ' Closes without writing, so unsaved edits are lost when the next load resets the array.
        Me.Close()
    End Sub

    Private Sub cmdSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalva.Click
        ' The array always goes to format.dat, so later loads read it instead of tformat.dat; a
        ' Nothing array writes an empty file.
        IO.File.WriteAllLines(Path.GetDirectoryName(MAIN.ZGATE_File_INI) & "\format.dat", If(Elenco_Formati, New String() {}))
        Me.Close()
    End Sub
End Class
