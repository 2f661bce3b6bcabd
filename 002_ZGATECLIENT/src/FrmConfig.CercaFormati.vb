' Handles the browse, cancel and enable controls of the configuration form for formats 2 through
' 5, along with helpers that find a text in an array or combo box. Each format has a checkbox that
' turns its group box on or off, and two browse buttons that pass a form field, its text box and a
' default .dat name to Seleziona_File. All three lookup functions work the same way: they scan in
' order, compare trimmed text, and return the first matching index. They return -1 when nothing
' matches or the source is Nothing.
Partial Public Class FrmConfig
    Inherits System.Windows.Forms.Form

    Private Sub cmdAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Turning the checkbox off disables the whole group box, so every control inside it is
    ''' disabled together; formats 3 to 5 below follow the same rule.
    ''' </summary>
    Private Sub chkAbilForm2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAbilForm2.CheckedChanged
        grpForm2.Enabled = chkAbilForm2.Checked
    End Sub

    Private Sub chkAbilForm3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAbilForm3.CheckedChanged
        grpForm3.Enabled = chkAbilForm3.Checked
    End Sub

    Private Sub chkAbilForm4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAbilForm4.CheckedChanged
        grpForm4.Enabled = chkAbilForm4.Checked
    End Sub

    Private Sub chkAbilForm5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAbilForm5.CheckedChanged
        grpForm5.Enabled = chkAbilForm5.Checked
    End Sub


    ''' <summary>
    ''' Returns the index of the first entry whose first ten characters, trimmed, equal the trimmed
    ''' format text; for example, an entry "AB12      extra" matches "AB12". A format text still
    ''' longer than ten characters after trimming can never match.
    ''' </summary>
    Private Function GetIndex(ByVal TestoFormato As String, ByVal ArrayTocheck() As String) As Integer
        Dim ritorno As Integer = -1

        If Not ArrayTocheck Is Nothing Then
            For ii As Integer = 0 To ArrayTocheck.Count - 1
                ' Strings.Left returns the whole entry when it is shorter than ten characters, so
                ' short entries are compared in full.
                If Trim(Strings.Left(ArrayTocheck(ii), 10)) = Trim(TestoFormato) Then
                    ritorno = ii
                    Exit For
                End If
            Next
        End If

        Return ritorno

    End Function


    ''' <summary>
    ''' Only reads the items and leaves the combo's selection unchanged, so the caller decides what
    ''' to do with the returned index.
    ''' </summary>
    Private Function GetIndexCMB(ByVal Testo As String, ByRef ComboTocheck As ComboBox) As Integer
        Dim ritorno As Integer = -1

        If Not ComboTocheck Is Nothing Then
            For ii As Integer = 0 To ComboTocheck.Items.Count - 1
                If Trim(CStr(ComboTocheck.Items(ii))) = Trim(Testo) Then
                    ritorno = ii
                    Exit For
                End If
            Next
        End If

        Return ritorno

    End Function

    ''' <summary>
    ''' Unlike GetIndex, compares the whole trimmed entry rather than its first ten characters, so
    ''' group names of any length can match.
    ''' </summary>
    Private Function GetIndexGruppo(ByVal NomeGruppo As String, ByVal ArrayTocheck() As String) As Integer
        Dim ritorno As Integer = -1

        If Not ArrayTocheck Is Nothing Then
            For ii As Integer = 0 To ArrayTocheck.Count - 1
                If Trim(ArrayTocheck(ii)) = Trim(NomeGruppo) Then
                    ritorno = ii
                    Exit For
                End If
            Next
        End If

        Return ritorno

    End Function


    ''' <summary>
    ''' Each format has a T file and an A file, and the A default name is the T name with "all" in
    ''' front, such as tmb2.dat and alltmb2.dat.
    ''' </summary>
    Private Sub cmdCercaT2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCercaT2.Click
        Seleziona_File(Me.FileT2, txtFileT2, "tmb2.dat")
    End Sub

    Private Sub cmdCercaA2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCercaA2.Click
        Seleziona_File(Me.FileA2, txtFileA2, "alltmb2.dat")
    End Sub

    Private Sub cmdCercaT3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCercaT3.Click
        Seleziona_File(Me.FileT3, txtFileT3, "tmb3.dat")
    End Sub

    Private Sub cmdCercaA3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCercaA3.Click
        Seleziona_File(Me.FileA3, txtFileA3, "alltmb3.dat")
    End Sub

    Private Sub cmdCercaT4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCercaT4.Click
        Seleziona_File(Me.FileT4, txtFileT4, "tmb4.dat")
    End Sub

    Private Sub cmdCercaA4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCercaA4.Click
        Seleziona_File(Me.FileA4, txtFileA4, "alltmb4.dat")
    End Sub

    Private Sub cmdCercaT5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCercaT5.Click
        Seleziona_File(Me.FileT5, txtFileT5, "tmb5.dat")
    End Sub

    Private Sub cmdCercaA5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCercaA5.Click
        Seleziona_File(Me.FileA5, txtFileA5, "alltmb5.dat")
    End Sub


End Class
