' Fills combo boxes from string arrays, clearing existing items first, so an empty array leaves
' the box empty.
Imports System
Imports System.Data.SqlClient

Partial Public Class FrmConfig
    Inherits Form


    Private Sub Carica_Formati(ByVal x As ComboBox, ByVal elenco_formati() As String)

        Dim cont As Integer

        x.Items.Clear()

        For cont = 0 To elenco_formati.Count - 1
            ' Cuts each format to ten characters before trimming, so "  ABCDEFGHIJ" becomes
            ' "ABCDEFGH".
            x.Items.Add(Trim(Strings.Left(elenco_formati(cont), 10)))
        Next

    End Sub
    Private Sub Carica_Combo_Gruppi(ByVal x As ComboBox, ByVal elenco_gruppi() As String)

        Dim cont As Integer

        x.Items.Clear()

        For cont = 0 To elenco_gruppi.Count - 1
            ' Group names keep their full length; only the surrounding spaces are removed.
            x.Items.Add(Trim(elenco_gruppi(cont)))
        Next

    End Sub

End Class
