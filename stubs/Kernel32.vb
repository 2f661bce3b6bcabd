' Stand-in for the kernel32 profile functions, which are not to be had outside Windows.
' It takes the place of the Declare lines in Support.vb (ZGATECLIENT) and frmServizio.vb (Setup),
' and reads and writes INI files the way those functions do: section and key names match without
' regard to case, a Nothing key deletes the whole section, a Nothing value deletes the key, a new
' key goes at the end of its section and a new section at the end of the file.
Imports System.IO
Imports System.Text

Public Module Kernel32

    Private Function FindSection(ByVal Lines As List(Of String), ByVal Section As String) As Integer
        For i As Integer = 0 To Lines.Count - 1
            Dim l As String = Lines(i).Trim()
            If l.StartsWith("[") AndAlso l.EndsWith("]") AndAlso String.Equals(l.Substring(1, l.Length - 2).Trim(), Section, StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Index of the line after the last line of the section that starts at Start.
    ''' </summary>
    Private Function SectionEnd(ByVal Lines As List(Of String), ByVal Start As Integer) As Integer
        Dim i As Integer = Start + 1
        Do While i < Lines.Count AndAlso Not Lines(i).Trim().StartsWith("[")
            i += 1
        Loop
        Return i
    End Function

    Private Function FindKey(ByVal Lines As List(Of String), ByVal Start As Integer, ByVal Key As String) As Integer
        For i As Integer = Start + 1 To SectionEnd(Lines, Start) - 1
            Dim p As Integer = Lines(i).IndexOf("="c)
            If p >= 0 AndAlso String.Equals(Lines(i).Substring(0, p).Trim(), Key, StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    Public Function GetPrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByRef lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        Dim Value As String = If(lpDefault, "")
        If File.Exists(lpFileName) Then
            Dim Lines As New List(Of String)(File.ReadAllLines(lpFileName, Encoding.Default))
            Dim s As Integer = FindSection(Lines, lpApplicationName)
            If s >= 0 Then
                Dim k As Integer = FindKey(Lines, s, lpKeyName)
                If k >= 0 Then Value = Lines(k).Substring(Lines(k).IndexOf("="c) + 1).Trim()
            End If
        End If
        If Value.Length > nSize - 1 Then Value = Value.Substring(0, Math.Max(nSize - 1, 0))
        lpReturnedString = Value
        Return Value.Length
    End Function

    Public Function WritePrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
        Dim Lines As New List(Of String)
        If File.Exists(lpFileName) Then Lines.AddRange(File.ReadAllLines(lpFileName, Encoding.Default))
        Dim s As Integer = FindSection(Lines, lpApplicationName)
        If lpKeyName Is Nothing Then
            If s >= 0 Then Lines.RemoveRange(s, SectionEnd(Lines, s) - s)
        ElseIf lpString Is Nothing Then
            If s >= 0 Then
                Dim k As Integer = FindKey(Lines, s, lpKeyName)
                If k >= 0 Then Lines.RemoveAt(k)
            End If
        Else
            If s < 0 Then
                Lines.Add("[" & lpApplicationName & "]")
                s = Lines.Count - 1
            End If
            Dim k As Integer = FindKey(Lines, s, lpKeyName)
            If k >= 0 Then
                Lines(k) = lpKeyName & "=" & lpString
            Else
                ' After the section's last non-blank line, so a blank line between sections stays.
                Dim e As Integer = SectionEnd(Lines, s)
                Do While e - 1 > s AndAlso Lines(e - 1).Trim() = ""
                    e -= 1
                Loop
                Lines.Insert(e, lpKeyName & "=" & lpString)
            End If
        End If
        ' Written without a byte order mark, as the ANSI functions write.
        File.WriteAllBytes(lpFileName, Encoding.Default.GetBytes(String.Join(vbCrLf, Lines) & vbCrLf))
        Return 1
    End Function

End Module
