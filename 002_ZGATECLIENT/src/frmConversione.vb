' Converts a file of clocking records, one per line, into another layout chosen by name from
' format.dat in the folder of ZGATE_File_INI, or from tformat.dat when format.dat is absent. On
' export, Get_Input_Format_Param first turns the input mask of the chosen format into column
' positions in InputFormat. Get_RAW_TMB_LINE then cuts each line by those positions into a
' comma-separated raw line and leaves the terminal number and id in form fields. ConvertiFile
' rebuilds that line through the export mask, and Scrivi_File appends the result to the output
' file. The last combo entry, Native X1, stands for lines already in raw form, so that side is
' neither parsed nor reformatted.
Imports System.IO

Public Class frmConversione

  ''' <summary>
  ''' Says where each field sits in an input line: each Integer is a 1-based start column and the
  ''' matching _l value is its length, both filled by Get_Input_Format_Param; verso holds the start
  ''' of the direction code, and verso_e and verso_u are the two codes that Get_RAW_TMB_LINE maps to
  ''' 1 and 0.
  ''' </summary>
  Private Structure Formato
    Dim Cod_term As Integer
    Dim Cod_term_l As Double
    Dim Ind_term As Integer
    Dim Ind_term_l As Double
    Dim Badge As Integer
    Dim Badge_l As Double
    Dim Causale As Integer
    Dim Causale_l As Double
    Dim giorno As Integer
    Dim giorno_l As Double
    Dim mese As Integer
    Dim mese_l As Double
    Dim anno As Integer
    Dim anno_l As Double
    Dim ore As Integer
    Dim ore_l As Double
    Dim min As Integer
    Dim min_l As Double
    Dim sec As Integer
    Dim sec_l As Double
    Dim verso As Integer
    Dim verso_e As String
    Dim verso_u As String
  End Structure

  ''' <summary>
  ''' Both hold the lines of format.dat as read at load: Elenco_Formati feeds the two combos and
  ''' Righe_Formati is searched by name in Get_Input_Format_Param and ConvertiFile; both stay
  ''' Nothing when the file is missing.
  ''' </summary>
  Dim Elenco_Formati() As String
  Dim Righe_Formati() As String
  ''' <summary>
  ''' Set again on each export by Get_Input_Format_Param and read by Get_RAW_TMB_LINE for every
  ''' line; a position left at zero means the mask had no such token.
  ''' </summary>
  Dim InputFormat As Formato
  Dim OutputFormat As Formato
  ''' <summary>
  ''' Written by Get_RAW_TMB_LINE as a side effect for the line just cut and read by
  ''' btn_export_Click to pass to ConvertiFile, so they are valid only right after that call.
  ''' </summary>
  Dim Terminal_nr As String
  Dim Terminal_id As String

  ''' <summary>
  ''' Applies the translated captions, sets default paths beside ZGATE_File_INI and loads format.dat
  ''' into the two combos; the export button stays hidden until an input path is in the text box.
  ''' </summary>
  Private Sub frmConversione_Load(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) _
                                  Handles MyBase.Load
    Me.Text = aLingue(183)                 'FORMATTA FILE
    Me.lbl_perc1.Text = aLingue(48)        'PERCORSO:
    Me.lbl_perc2.Text = aLingue(48)        'PERCORSO:
    Me.gb_import.Text = aLingue(181)       'FILE DI IMPORTAZIONE:
    Me.gb_export.Text = aLingue(182)       'FILE DI DESTINAZIONE:
    Me.lbl_format1.Text = aLingue(54)      'FORMATO:
    Me.lbl_format2.Text = aLingue(54)      'FORMATO:
    Me.cb_forzaTerm.Text = aLingue(185)    'Forza nr terminale
    Me.cb_forzadata.Text = aLingue(186)    'Forza data
    Me.btn_exit.Text = aLingue(4)          'ESCI

    '----------------------------------------IMPOSTA NOME DATAFILES DI DEFAULT------

    Me.ofd.InitialDirectory = System.IO.Path.GetDirectoryName(ZGATE_File_INI)
    ' The open dialog starts in the folder of ZGATE_File_INI with a default name read through
    ' GetINIString from Z-GATE.ini in that same folder.
    Me.ofd.FileName = GetINIString("TMB", "", "GLOBAL", System.IO.Path.GetDirectoryName(ZGATE_File_INI) & "\Z-GATE.ini")
    Me.sfd.InitialDirectory = System.IO.Path.GetDirectoryName(ZGATE_File_INI)
    ' Output lines are appended, so if this default file already exists its earlier content is
    ' kept.
    tb_sfd.Text = System.IO.Path.GetDirectoryName(ZGATE_File_INI) & "\" & "Converted_TMB.dat"

    '-------------------------------------------------------------------------------

    btn_export.Visible = False
    ' The date picker matters only when the date is forced, so it starts disabled together with
    ' that checkbox.
    dtp.Enabled = False
    cb_forzadata.Checked = False

    ' Without format.dat both arrays stay Nothing and Carica_Formati is never called, so the
    ' combos stay empty and do not even list Native X1.
    If File.Exists(System.IO.Path.GetDirectoryName(ZGATE_File_INI) & "\" & "format.dat") Then
      Righe_Formati = System.IO.File.ReadAllLines(System.IO.Path.GetDirectoryName(ZGATE_File_INI) & "\" & "format.dat")
      Elenco_Formati = System.IO.File.ReadAllLines(System.IO.Path.GetDirectoryName(ZGATE_File_INI) & "\" & "format.dat")
    End If

    If Elenco_Formati IsNot Nothing Then
      Carica_Formati(cb_format_input, Elenco_Formati)
      Carica_Formati(cb_format_export, Elenco_Formati)
      ' Index 0 is the first format.dat line; the last index is always Native X1.
      cb_format_input.SelectedIndex = 0
      cb_format_export.SelectedIndex = 0
    End If

  End Sub

  ''' <summary>
  ''' Lists each format by the first 10 characters of its line, trimmed, and then adds Native X1.
  ''' The export code recognises Native X1 only by its position as the last item, so nothing may be
  ''' added after it.
  ''' </summary>
  Private Sub Carica_Formati(ByVal combo As ComboBox, _
                             ByVal elenco_formati() As String)
    combo.Items.Clear()
    For i As Integer = 0 To elenco_formati.Count - 1
      combo.Items.Add(Trim(Microsoft.VisualBasic.Strings.Left(elenco_formati(i), 10)))
    Next
    combo.Items.Add("Native X1")         'FORMATO NATIVO X1
  End Sub


  Private Sub btn_ofd_Click(ByVal sender As Object, _
                            ByVal e As System.EventArgs) _
                            Handles btn_ofd.Click
    If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
      tb_ofd.Text = ofd.FileName
    End If

  End Sub

  Private Sub btn_sfd_Click(ByVal sender As Object, _
                           ByVal e As System.EventArgs) _
                           Handles btn_sfd.Click
    If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
      tb_sfd.Text = sfd.FileName
    End If
  End Sub


  ''' <summary>
  ''' Reads the whole input file, then converts each line and appends it to the output path,
  ''' advancing the progress bar once per line. The two combos select one of three paths: format to
  ''' format through ConvertiFile, format to Native X1 writing the raw line as is, or Native X1
  ''' input passed straight to ConvertiFile. A failed write ends the loop; lines already appended
  ''' stay in the file.
  ''' </summary>
  Private Sub btn_export_Click(ByVal sender As Object, _
                               ByVal e As System.EventArgs) _
                               Handles btn_export.Click

    Dim Forced_Terminal_nr As String
    Dim indice_riga As Integer
    Dim ValueToRead() As String
    Dim Converted_TMB As String
    Dim RAW_TMB As String

    ' A missing input file only shows its path in a message box; nothing is read or written.
    If Not File.Exists(tb_ofd.Text) Then
      MessageBox.Show(tb_ofd.Text, aLingue(119))
      Exit Sub
    Else
      Pnl_Progress.BringToFront()
      ' Positions are needed only to cut format input lines; for Native X1 input InputFormat keeps
      ' whatever an earlier run left in it, and nothing on that path reads it.
      If cb_format_input.SelectedIndex <> cb_format_input.Items.Count - 1 Then
        Get_Input_Format_Param(cb_format_input.Text)
      End If
      Forced_Terminal_nr = ""
      ValueToRead = System.IO.File.ReadAllLines(tb_ofd.Text)

      'Estraggo il formato di importazione dal file format.dat'

      If cb_forzaTerm.Checked Then
        ' Looked up once for the whole file from the name chosen in cb_Terminale; it is 0000 when
        ' no terminal matches.
        Forced_Terminal_nr = Get_Forced_Terminal()
      End If

      ' One step per input line, so a run that stops on a write error leaves the bar short of
      ' full.
      Pb.Maximum = ValueToRead.Count
      Pb.Value = 0

      If cb_format_input.SelectedIndex <> cb_format_input.Items.Count - 1 Then
        If cb_format_export.SelectedIndex <> cb_format_export.Items.Count - 1 Then
          'CONVERTI RAW TMB in custom
          If cb_forzaTerm.Checked Then
            For indice_riga = 0 To ValueToRead.Count - 1
              ' Terminal_id is read after Get_RAW_TMB_LINE has set it for this line, while the
              ' forced number replaces the one cut from the line.
              RAW_TMB = Get_RAW_TMB_LINE(ValueToRead(indice_riga))
              Converted_TMB = ConvertiFile(RAW_TMB, _
                                           Forced_Terminal_nr, _
                                           Terminal_id)
              If Not Scrivi_File(tb_sfd.Text, Converted_TMB, False) Then Exit For
              Pb.Value += 1
              ' Lets the form repaint the progress bar during a long file; other events of the
              ' form can also run meanwhile.
              Application.DoEvents()
            Next
          Else
            For indice_riga = 0 To ValueToRead.Count - 1
              ' The arguments are evaluated after Get_RAW_TMB_LINE returns, so Terminal_nr and
              ' Terminal_id are the ones cut from this same line.
              RAW_TMB = Get_RAW_TMB_LINE(ValueToRead(indice_riga))
              Converted_TMB = ConvertiFile(RAW_TMB, _
                                           Terminal_nr, _
                                           Terminal_id)
              If Not Scrivi_File(tb_sfd.Text, Converted_TMB, False) Then Exit For
              Pb.Value += 1
              Application.DoEvents()
            Next
          End If

        Else
          'EXPORT RAW TMB
          For indice_riga = 0 To ValueToRead.Count - 1
            ' With Native X1 as the export format the raw line is written without ConvertiFile,
            ' and the terminal number and id cut from the line are dropped.
            RAW_TMB = Get_RAW_TMB_LINE(ValueToRead(indice_riga))
            If Not Scrivi_File(tb_sfd.Text, RAW_TMB, False) Then Exit For
            Pb.Value += 1
            Application.DoEvents()
          Next
        End If


      Else
        'NATIVO X1 in CUSTOM

        For indice_riga = 0 To ValueToRead.Count - 1
          ' Native lines are passed as they are, with no terminal number or id, and the forced
          ' terminal is not applied on this path.
          RAW_TMB = ValueToRead(indice_riga)
          ' ConvertiFile reads its fields by position, so a native line must already have the
          ' field order that Get_RAW_TMB_LINE builds.
          Converted_TMB = ConvertiFile(RAW_TMB, _
                                       "", _
                                       "")
          If Not Scrivi_File(tb_sfd.Text, Converted_TMB, False) Then Exit For
          Pb.Value += 1
          Application.DoEvents()
        Next
      End If

      ' Clearing the path fires tb_ofd_TextChanged, which hides the export button until another
      ' input file is picked.
      tb_ofd.Text = ""
      Pnl_Progress.SendToBack()

    End If
  End Sub

  ''' <summary>
  ''' Shows the export button only while the input path box is not empty; whether the file exists is
  ''' checked on export.
  ''' </summary>
  Private Sub tb_ofd_TextChanged(ByVal sender As Object, _
                                 ByVal e As System.EventArgs) _
                                 Handles tb_ofd.TextChanged
    If tb_ofd.Text <> "" Then
      btn_export.Visible = True
    Else
      btn_export.Visible = False
    End If
  End Sub

  ''' <summary>
  ''' Scans the input mask of the format named format_name and stores in InputFormat the 1-based
  ''' start column and length of each field. A running column count, Val_in, starts at zero: each
  ''' token takes Val_in + 1 as its start and then adds its length, while every character outside a
  ''' token adds one. Only the first matching format.dat line is used; when none matches,
  ''' InputFormat stays all zero.
  ''' </summary>
  Private Function Get_Input_Format_Param(ByVal format_name As String) As Boolean
    Dim Load_RES As Boolean = False
    Dim Maschera As String
    Dim Contatore As Integer
    Dim indice_maschera As Integer
    Dim Val_in As Integer
    Dim simbolo As String

    'Estraggo formato data dal file format.dat'

    InputFormat = Nothing
    ' InputFormat has just been reset, so fields of a previous format never carry over into this
    ' one.
    If File.Exists(System.IO.Path.GetDirectoryName(ZGATE_File_INI) & "\" & "format.dat") Then
      For Contatore = 0 To Righe_Formati.Count - 1
        ' A line matches only if the text before its first space (the whole line if it has none)
        ' equals the combo text, which is its first 10 characters trimmed. A name longer than 10
        ' characters or with an embedded space never matches.
        If Microsoft.VisualBasic.Strings.Left(Righe_Formati(Contatore), (Righe_Formati(Contatore) & " ").IndexOf(" ")) = format_name Then
          ' Columns 43 to 107 hold the mask, and columns 108 to 110 and 112 to 114 hold the two
          ' direction codes. Unlike in ConvertiFile, the mask is not trimmed here, so any leading
          ' spaces count as one input column each.
          Maschera = Microsoft.VisualBasic.Strings.Mid(Righe_Formati(Contatore), 43, 65)
          InputFormat.verso_e = Trim(Mid(Righe_Formati(Contatore), 108, 3))
          InputFormat.verso_u = Trim(Mid(Righe_Formati(Contatore), 112, 3))

          Dim tArrayMask() As Char = Maschera.ToCharArray()
          Dim Percent As Boolean = False
          Dim Lung As String = ""


          'Selezionato formato esegui : 
          For indice_maschera = 0 To tArrayMask.Count - 1
            ' A % opens a token: optional digits or minus signs give its length, and then one
            ' letter names the field.
            If tArrayMask(indice_maschera) = "%" Then
              Percent = True
            Else
              If Percent = True Then
                ' For t, i, N, n and c the sign of the length is dropped, so %-4t and %4t both
                ' read four columns; the sign matters only to ConvertiFile's alignment.
                If IsNumeric(tArrayMask(indice_maschera)) Or tArrayMask(indice_maschera) = "-" Then
                  Lung = Lung & tArrayMask(indice_maschera)
                Else
                  simbolo = tArrayMask(indice_maschera).ToString
                  Select Case simbolo
                    Case "t"
                      'terminal'
                      If Lung <> "" Then
                        If Val(Lung) > 0 Then
                          InputFormat.Cod_term_l = Val(Lung)
                        Else
                          InputFormat.Cod_term_l = Val(Lung) * -1
                        End If
                      Else
                        ' Default widths when no length is given: 4 for t, 3 for i, 10 for N or n,
                        ' 6 for c and 2 for each date and time field.
                        InputFormat.Cod_term_l = 4
                      End If
                      ' Worked example with the mask %4t%2g%2m%2a: t starts at column 1 and Val_in
                      ' becomes 4, then g starts at 5, m at 7 and a at 9, ending with Val_in at
                      ' 10.
                      InputFormat.Cod_term = Val_in + 1
                      Val_in = Val_in + InputFormat.Cod_term_l
                      Percent = False
                    Case "i"
                      'Terminale per dispositivo tcp-ip esteso

                      If Lung <> "" Then
                        If Val(Lung) > 0 Then
                          InputFormat.Ind_term_l = Val(Lung)
                        Else
                          InputFormat.Ind_term_l = Val(Lung) * -1
                        End If
                      Else
                        InputFormat.Ind_term_l = 3
                      End If
                      InputFormat.Ind_term = Val_in + 1
                      Val_in = Val_in + InputFormat.Ind_term_l
                      Percent = False
                    Case "N", "n"
                      'matricola'
                      If Lung <> "" Then
                        If Val(Lung) > 0 Then
                          InputFormat.Badge_l = Val(Lung)
                        Else
                          InputFormat.Badge_l = Val(Lung) * -1
                        End If
                      Else
                        InputFormat.Badge_l = 10
                      End If
                      InputFormat.Badge = Val_in + 1
                      Val_in = Val_in + InputFormat.Badge_l
                      Percent = False
                    ' The direction field takes as many columns as the trimmed verso_e code,
                    ' whatever length the token gives.
                    Case "v"
                      'verso del transito
                      InputFormat.verso = Val_in + 1
                      Val_in = Val_in + Microsoft.VisualBasic.Strings.Len(InputFormat.verso_e)
                      Percent = False
                    ' For date and time tokens a zero or negative length is not negated; the
                    ' length keeps its reset value of zero, and Get_RAW_TMB_LINE then uses its
                    ' fallback for year, month, day and seconds.
                    Case "g"
                      'GIORNO "GG"

                      If Lung <> "" Then
                        If Val(Lung) > 0 Then
                          InputFormat.giorno_l = Val(Lung)
                        End If
                      Else
                        InputFormat.giorno_l = 2
                      End If
                      InputFormat.giorno = Val_in + 1
                      Val_in = Val_in + InputFormat.giorno_l
                      Percent = False
                    Case "m"
                      'MESE"
                      If Lung <> "" Then
                        If Val(Lung) > 0 Then
                          InputFormat.mese_l = Val(Lung)
                        End If
                      Else
                        InputFormat.mese_l = 2
                      End If
                      InputFormat.mese = Val_in + 1
                      Val_in = Val_in + InputFormat.mese_l
                      Percent = False
                    Case "a"
                      'Anno"
                      If Lung <> "" Then
                        If Val(Lung) > 0 Then
                          InputFormat.anno_l = Val(Lung)
                        End If
                      Else
                        InputFormat.anno_l = 2
                      End If
                      ' The year width is capped at 4, so %6a reads four columns and moves the
                      ' count on by four, not six.
                      If InputFormat.anno_l > 4 Then InputFormat.anno_l = 4
                      InputFormat.anno = Val_in + 1
                      Val_in = Val_in + InputFormat.anno_l
                      Percent = False

                    Case "H"
                      'ore"
                      If Lung <> "" Then
                        If Val(Lung) > 0 Then
                          InputFormat.ore_l = Val(Lung)
                        End If
                      Else
                        InputFormat.ore_l = 2
                      End If
                      InputFormat.ore = Val_in + 1
                      Val_in = Val_in + InputFormat.ore_l
                      Percent = False
                    Case "M"
                      'Minuti"
                      If Lung <> "" Then
                        If Val(Lung) > 0 Then
                          InputFormat.min_l = Val(Lung)
                        End If
                      Else
                        InputFormat.min_l = 2
                      End If
                      InputFormat.min = Val_in + 1
                      Val_in = Val_in + InputFormat.min_l
                      Percent = False
                    Case "s"
                      'Secondi"
                      If Lung <> "" Then
                        If Val(Lung) > 0 Then
                          InputFormat.sec_l = Val(Lung)
                        End If
                      Else
                        InputFormat.sec_l = 2
                      End If
                      InputFormat.sec = Val_in + 1
                      Val_in = Val_in + InputFormat.sec_l
                      Percent = False
                    Case "c"
                      'Causale"
                      If Lung <> "" Then
                        If Val(Lung) > 0 Then
                          InputFormat.Causale_l = Val(Lung)
                        Else
                          InputFormat.Causale_l = Val(Lung) * -1
                        End If
                      Else
                        InputFormat.Causale_l = 6
                      End If

                      InputFormat.Causale = Val_in + 1
                      Val_in = Val_in + InputFormat.Causale_l
                      Percent = False
                    ' %b skips exactly one input column; any length given with it is ignored.
                    Case "b"

                      Val_in = Val_in + 1

                      Percent = False
                  End Select
                  ' Any other letter closes the token too, and takes no column.
                  Percent = False
                  Lung = ""
                End If
              Else
                ' A character outside a token is a literal that occupies one input column.
                Val_in = Val_in + 1
              End If
            End If
          Next
          ' Stops at the first line whose name matches; later lines with the same name are
          ' ignored.
          Exit For

        End If
      Next
    End If

    Return Load_RES

  End Function


  ''' <summary>
  ''' Cuts one input line by the positions in InputFormat into the raw layout
  ''' date,time,direction,causale,badge,00,0,1 with a trailing comma, for example
  ''' 20240315,083000,1,12,0000123456,00,0,1, and sets Terminal_nr (unless the terminal is forced)
  ''' and Terminal_id for the caller.
  ''' </summary>
  Private Function Get_RAW_TMB_LINE(ByVal line As String) As String
    Dim RAW_TMB_LINE As String
    Dim tmp_val As String

    ' Both are reset for each line, so a value cut from a previous line never carries over; with
    ' cb_forzaTerm checked, Terminal_nr stays empty.
    Terminal_id = ""
    Terminal_nr = ""

    ' With cb_forzadata checked, the picker's date replaces the date in every line; otherwise a
    ' field absent from the mask falls back to year 1900, month 01 and day 01.
    If cb_forzadata.Checked = False Then
      If InputFormat.anno_l > 0 Then
        tmp_val = Mid(line, InputFormat.anno, InputFormat.anno_l)
      Else
        tmp_val = "1900"
      End If
    Else
      tmp_val = dtp.Value.Year
    End If

    ' Any year that is not four characters long gets 20 in front, so 24 becomes 2024; a four-digit
    ' year or the forced year is kept as is.
    If tmp_val.Length <> 4 Then
      tmp_val = "20" & tmp_val
    End If


    RAW_TMB_LINE = tmp_val

    If cb_forzadata.Checked = False Then
      If InputFormat.mese_l > 0 Then
        tmp_val = Mid(line, InputFormat.mese, InputFormat.mese_l)
      Else
        tmp_val = "01"
      End If
    Else
      tmp_val = dtp.Value.Month
    End If
    ' Only one zero is added, so a one-character month such as 3 becomes 03 and a longer value
    ' stays as cut; the forced month 3 also becomes 03.
    If tmp_val.Length <> 2 Then
      tmp_val = "0" & tmp_val
    End If
    RAW_TMB_LINE = RAW_TMB_LINE & tmp_val


    If cb_forzadata.Checked = False Then
      If InputFormat.giorno_l > 0 Then
        tmp_val = Mid(line, InputFormat.giorno, InputFormat.giorno_l)
      Else
        tmp_val = "01"
      End If
    Else
      tmp_val = dtp.Value.Day
    End If
    If tmp_val.Length <> 2 Then
      tmp_val = "0" & tmp_val
    End If

    ' The date ends with a comma, so the time starts the second field.
    RAW_TMB_LINE = RAW_TMB_LINE & tmp_val & ","

    ' Hour and minutes have no fallback and get the same single leading zero as the month.
    tmp_val = Mid(line, InputFormat.ore, InputFormat.ore_l)
    If tmp_val.Length <> 2 Then
      tmp_val = "0" & tmp_val
    End If

    RAW_TMB_LINE = RAW_TMB_LINE & tmp_val

    tmp_val = Mid(line, InputFormat.min, InputFormat.min_l)
    If tmp_val.Length <> 2 Then
      tmp_val = "0" & tmp_val
    End If

    RAW_TMB_LINE = RAW_TMB_LINE & tmp_val

    ' Seconds absent from the mask become 00, so 0830 in the line gives the time 083000.
    If InputFormat.sec_l > 0 Then
      tmp_val = Mid(line, InputFormat.sec, InputFormat.sec_l)
    Else
      tmp_val = "00"
    End If

    If tmp_val.Length <> 2 Then
      tmp_val = "0" & tmp_val
    End If

    RAW_TMB_LINE = RAW_TMB_LINE & tmp_val & ","

    ' Reads as many characters as verso_e is long and maps verso_e to 1, verso_u to 0 and anything
    ' else to an empty field; if both codes were equal, the first case would win and give 1.
    tmp_val = Mid(line, InputFormat.verso, Microsoft.VisualBasic.Strings.Len(InputFormat.verso_e))

    Select Case tmp_val
      Case InputFormat.verso_e
        tmp_val = "1"
      Case InputFormat.verso_u
        tmp_val = "0"
      Case Else
        tmp_val = ""
    End Select

    RAW_TMB_LINE = RAW_TMB_LINE & tmp_val & ","

    Try
      ' With no %c in the mask Causale is 0, and Mid raises an exception for a start below 1, so
      ' the field is left empty.
      tmp_val = Mid(line, InputFormat.Causale, InputFormat.Causale_l)
    Catch ex As Exception
      tmp_val = ""
    End Try

    ' A causale whose numeric value is zero, such as 000000, is written as an empty field, which
    ' ConvertiFile pads back to zeros through %c.
    If tmp_val <> "" Then
      If Val(tmp_val) = 0 Then
        tmp_val = ""
      End If
    End If

    RAW_TMB_LINE = RAW_TMB_LINE & tmp_val & ","

    tmp_val = Mid(line, InputFormat.Badge, InputFormat.Badge_l)

    ' The last three fields are constant here; ConvertiFile reads the sixth and seventh as numbers
    ' and the eighth through %L.
    RAW_TMB_LINE = RAW_TMB_LINE & tmp_val & ",00,0,1,"


    ' Skipped when the terminal is forced, since the caller then uses the number from
    ' Get_Forced_Terminal; a missing %t gives 0000 through the exception from Mid.
    If Not cb_forzaTerm.Checked Then
      Try
        Terminal_nr = Mid(line, InputFormat.Cod_term, InputFormat.Cod_term_l)
      Catch ex As Exception
        Terminal_nr = "0000"
      End Try

    End If
    Try
      ' A missing %i gives 000 in the same way.
      Terminal_id = Mid(line, InputFormat.Ind_term, InputFormat.Ind_term_l)
    Catch ex As Exception
      Terminal_id = "000"
    End Try

    Return RAW_TMB_LINE

  End Function


  ''' <summary>
  ''' Rewrites one raw line through the export format chosen in cb_format_export. With format.dat
  ''' present, the named mask is walked token by token, and each token pulls a field from the
  ''' comma-split line or from NR_TERM and ID_TERM. Without format.dat, tformat.dat supplies a
  ''' template whose letter runs are overwritten in place. A line matching no format passes through
  ''' unchanged; filtered lines and codes above 70 come back empty, and Scrivi_File skips those.
  ''' </summary>
  Private Function ConvertiFile(ByVal TMB As String, _
                                ByVal NR_TERM As String, _
                                ByVal ID_TERM As String) As String

    Dim Maschera As String = ""
    Dim Verso_E As String = ""
    Dim Verso_U As String = ""
    Dim Contatore As Integer
    Dim selected_format As String = cb_format_export.Text
    Dim val_out As String
    Dim Campi() As String
    Dim indice_maschera As Integer
    Dim Lunghezza As Double
    Dim simbolo As String
    Dim index As Integer



    If File.Exists(System.IO.Path.GetDirectoryName(ZGATE_File_INI) & "\" & "format.dat") Then
      'Il formato di conversione e' contenuto nel file format.dat
      'Estraggo formato data dal file format.dat'
      For Contatore = 0 To Righe_Formati.Count - 1
        ' Native X1 contains a space, so the text before the first space of a line can never equal
        ' it; with Native X1 chosen, Maschera stays empty and the line is returned unchanged.
        If Microsoft.VisualBasic.Strings.Left(Righe_Formati(Contatore), (Righe_Formati(Contatore) & " ").IndexOf(" ")) = selected_format Then
          ' Here the mask is trimmed, so spaces at its ends are not output; the direction codes
          ' come from the same columns as on input.
          Maschera = Trim(Microsoft.VisualBasic.Strings.Mid(Righe_Formati(Contatore), 43, 65))
          Verso_E = Trim(Mid(Righe_Formati(Contatore), 108, 3))
          Verso_U = Trim(Mid(Righe_Formati(Contatore), 112, 3))
          Exit For
        End If
      Next


      If Maschera <> "" Then

        val_out = ""
        Campi = TMB.Split(","c)
        ' A line with no comma is not a record: err is dropped by returning an empty string, and
        ' anything else is kept as it is.
        If Campi.Count = 1 Then
          If TMB = "err" Then
            Return ""
          Else
            Return TMB
          End If
        End If

        '#####################################################################################'
        '
        ' Non salvare i Check_in - Check_out prima del primo alarm id per il terminale'
        '
        '#####################################################################################'
        'AGGIUNTA 9 AGOSTO 2011


        If Integer.Parse(Campi(5)) = 3 Or Integer.Parse(Campi(5)) = 7 Then
          Return ""
        End If


        ' The direction field is empty when the line's code matched neither direction, and
        ' Integer.Parse would fail on that, so these checks run only for a numeric value. Lines
        ' built by Get_RAW_TMB_LINE always carry 00 in the sixth field, so the filters here drop
        ' native lines only.
        If IsNumeric(Campi(2)) Then
          If (Integer.Parse(Campi(5)) = 11 Or Integer.Parse(Campi(5)) = 12) And Integer.Parse(Campi(2)) = 6 Then
            Return ""
          End If

          If Integer.Parse(Campi(5)) = 33 And Integer.Parse(Campi(2)) = 5 Then
            Return ""
          End If
        End If

        If Integer.Parse(Campi(5)) = 60 And Integer.Parse(Campi(6)) = 1 Then
          Return ""
        End If

        ' When the sixth field is above 70 the mask is skipped, so val_out stays empty and nothing
        ' is written.
        If Integer.Parse(Campi(5)) <= 70 Then

          Dim Percent As Boolean = False
          Dim tArrayMask() As Char = Maschera.ToCharArray()
          Dim Lung As String = ""
          ' Set by a negative length on t, i, N, n, c or L to left-align the value and pad zeros
          ' on the right; cleared after every token and every literal.
          Dim forzaSegno As Boolean = False
          'Selezionato formato esegui : 
          For indice_maschera = 0 To tArrayMask.Count - 1
            If tArrayMask(indice_maschera) = "%" Then
              Percent = True
            Else
              If Percent = True Then

                If IsNumeric(tArrayMask(indice_maschera)) Or tArrayMask(indice_maschera) = "-" Then
                  Lung = Lung & tArrayMask(indice_maschera)
                Else
                  simbolo = tArrayMask(indice_maschera).ToString
                  Select Case simbolo
                    Case "t"
                      'terminal + id terminale'
                      If Lung <> "" Then
                        If Val(Lung) > 0 Then
                          Lunghezza = Val(Lung)
                        Else
                          forzaSegno = True
                          Lunghezza = Val(Lung) * -1
                        End If
                      Else
                        Lunghezza = 4
                      End If

                      If forzaSegno Then
                        ' With NR_TERM 12, %4t gives 0012 and %-4t gives 1200; a value longer than
                        ' the width keeps its rightmost or leftmost characters respectively.
                        val_out = val_out & (Microsoft.VisualBasic.Strings.Left(NR_TERM & New String("0"c, Lunghezza), Lunghezza))
                      Else
                        val_out = val_out & (Microsoft.VisualBasic.Strings.Right(New String("0"c, Lunghezza) & NR_TERM, Lunghezza))
                      End If


                    Case "i"

                      'terminal + ID terminale'

                      If Lung <> "" Then
                        If Val(Lung) > 0 Then
                          Lunghezza = Val(Lung)
                        Else
                          forzaSegno = True
                          Lunghezza = Val(Lung) * -1
                        End If
                      Else
                        Lunghezza = 3
                      End If

                      If forzaSegno Then
                        ' Only the last two characters of ID_TERM are used, so with ID_TERM 007,
                        ' %3i gives 007 and %-3i gives 070.
                        val_out = val_out & (Microsoft.VisualBasic.Strings.Left(Microsoft.VisualBasic.Strings.Right(ID_TERM, 2) & New String("0"c, Lunghezza), Lunghezza))
                      Else
                        val_out = val_out & (Microsoft.VisualBasic.Strings.Right(New String("0"c, Lunghezza) & Microsoft.VisualBasic.Strings.Right(ID_TERM, 2), Lunghezza))
                      End If

                    ' Without a length the badge is written at its own length, unpadded; with a
                    ' length it is zero-padded or cut like the terminal.
                    Case "N"
                      If Lung <> "" Then
                        If Val(Lung) > 0 Then
                          Lunghezza = Val(Lung)
                        Else
                          forzaSegno = True
                          Lunghezza = Val(Lung) * -1
                        End If
                      Else
                        Lunghezza = Len(Campi(4))
                      End If

                      If forzaSegno Then
                        val_out = val_out & (Microsoft.VisualBasic.Strings.Left(Campi(4) & New String("0"c, Lunghezza), Lunghezza))
                      Else
                        val_out = val_out & (Microsoft.VisualBasic.Strings.Right(New String("0"c, Lunghezza) & Campi(4), Lunghezza))
                      End If

                    ' Works as N does, but without a length the width is 10, so badge 123 becomes
                    ' 0000000123.
                    Case "n"
                      If Lung <> "" Then
                        If Val(Lung) > 0 Then
                          Lunghezza = Val(Lung)
                        Else
                          forzaSegno = True
                          Lunghezza = Val(Lung) * -1
                        End If
                      Else
                        ' SE NON INDICATA LA LUNGHEZZA PREDEFINITA PER MATRICOLE ALFANUMERICHE E' 10'
                        Lunghezza = 10
                      End If

                      If forzaSegno Then
                        val_out = val_out & (Microsoft.VisualBasic.Strings.Left(Campi(4) & New String("0"c, Lunghezza), Lunghezza))
                      Else
                        val_out = val_out & (Microsoft.VisualBasic.Strings.Right(New String("0"c, Lunghezza) & Campi(4), Lunghezza))
                      End If

                    ' A direction of 0 writes Verso_U; 1 or an empty direction writes Verso_E.
                    Case "v"
                      If Campi(2) = "0" Then
                        val_out = val_out & Verso_U
                      Else
                        val_out = val_out & Verso_E
                      End If

                    Case "g"
                      If Lung <> "" Then
                        If Val(Lung) > 0 Then
                          Lunghezza = Val(Lung)
                        End If
                      Else
                        Lunghezza = 2
                      End If
                      ' Date fields are cut from the YYYYMMDD first field: the day from position 7
                      ' and the month from position 5.
                      val_out = val_out & Mid(Campi(0), 7, Lunghezza)

                    Case "m"
                      If Lung <> "" Then
                        If Val(Lung) > 0 Then
                          Lunghezza = Val(Lung)
                        End If
                      Else
                        Lunghezza = 2
                      End If

                      val_out = val_out & Mid(Campi(0), 5, Lunghezza)

                    Case "a"
                      If Lung <> "" Then
                        If Val(Lung) > 0 Then
                          Lunghezza = Val(Lung)
                        End If
                      Else
                        Lunghezza = 2
                      End If
                      If Lunghezza > 4 Then Lunghezza = 4

                      ' From 20240315 the year width picks the last digits: width 1 gives 4, width
                      ' 2 gives 24, width 3 gives 024 and width 4 gives 2024.
                      If Lunghezza = 2 Then
                        val_out = val_out & Mid(Campi(0), 3, Lunghezza)
                      ElseIf Lunghezza = 4 Then
                        val_out = val_out & Mid(Campi(0), 1, Lunghezza)
                      ElseIf Lunghezza = 3 Then
                        val_out = val_out & Mid(Campi(0), 2, Lunghezza)
                      ElseIf Lunghezza = 1 Then
                        val_out = val_out & Mid(Campi(0), 4, Lunghezza)
                      End If

                    Case "D"
                      'FORMATO DATA DI TIPO "pcTime"
                      If Lung <> "" Then
                        If Val(Lung) > 0 Then
                          Lunghezza = Val(Lung)
                        End If
                      Else
                        Lunghezza = 2
                      End If
                      If Lunghezza > 4 Then Lunghezza = 4


                      ' For a numeric year the value written is the years since 1980, passed
                      ' through Str, which puts a space before positive numbers: 2024 gives 44 at
                      ' width 2 and a space plus 44 at width 3. The plain slices below run only
                      ' for a non-numeric year.
                      If IsNumeric(Microsoft.VisualBasic.Strings.Left(Campi(0), 4)) Then
                        Dim anno As Integer
                        anno = Val(Microsoft.VisualBasic.Strings.Left(Campi(0), 4)) - 1980
                        val_out = val_out & Microsoft.VisualBasic.Strings.Right(Str(anno), Lunghezza)
                      ElseIf Lunghezza = 2 Then
                        val_out = val_out & Mid(Campi(0), 3, Lunghezza)
                      ElseIf Lunghezza = 4 Then
                        val_out = val_out & Mid(Campi(0), 1, Lunghezza)
                      ElseIf Lunghezza = 3 Then
                        val_out = val_out & Mid(Campi(0), 2, Lunghezza)
                      ElseIf Lunghezza = 1 Then
                        val_out = val_out & Mid(Campi(0), 4, Lunghezza)
                      End If

                    Case "H"
                      'ore (ora legale)'
                      If Lung <> "" Then
                        If Val(Lung) > 0 Then
                          Lunghezza = Val(Lung)
                        End If
                      Else
                        Lunghezza = 2
                      End If
                      ' Time fields are cut from the HHMMSS second field: hours from position 1,
                      ' minutes from 3 and seconds from 5.
                      val_out = val_out & Mid(Campi(1), 1, Lunghezza)

                    Case "M"
                      'minuti (ora legale)'
                      If Lung <> "" Then
                        If Val(Lung) > 0 Then
                          Lunghezza = Val(Lung)
                        End If
                      Else
                        Lunghezza = 2
                      End If
                      val_out = val_out & Mid(Campi(1), 3, Lunghezza)

                    Case "s"
                      'secondi (ora legale)'
                      If Lung <> "" Then
                        If Val(Lung) > 0 Then
                          Lunghezza = Val(Lung)
                        End If
                      Else
                        Lunghezza = 2
                      End If
                      val_out = val_out & Mid(Campi(1), 5, Lunghezza)
                    ' Causale is zero-padded to a width of 6 by default, so 12 gives 000012 and an
                    ' empty causale gives 000000.
                    Case "c"
                      If Lung <> "" Then
                        If Val(Lung) > 0 Then
                          Lunghezza = Val(Lung)
                        Else
                          forzaSegno = True
                          Lunghezza = Val(Lung) * -1
                        End If
                      Else
                        ' SE NON INDICATA LA CAUSALE PREDEFINITA PER MATRICOLE NUMERICHE E' 6'
                        Lunghezza = 6
                      End If
                      If forzaSegno Then
                        val_out = val_out & (Microsoft.VisualBasic.Strings.Left(Campi(3) & New String("0"c, Lunghezza), Lunghezza))
                      Else
                        val_out = val_out & (Microsoft.VisualBasic.Strings.Right(New String("0"c, Lunghezza) & Campi(3), Lunghezza))
                      End If

                    Case "b"
                      If Lung <> "" Then
                        If Val(Lung) > 0 Then
                          Lunghezza = Val(Lung)
                        End If
                      Else
                        Lunghezza = 1
                      End If
                      ' %b writes spaces, one by default and three for %3b.
                      val_out = val_out & New String(" "c, Lunghezza)

                    Case "L"
                      If Lung <> "" Then
                        If Val(Lung) > 0 Then
                          Lunghezza = Val(Lung)
                        Else
                          forzaSegno = True
                          Lunghezza = Val(Lung) * -1

                        End If
                      Else
                        Lunghezza = 1
                      End If

                      If forzaSegno Then
                        ' %L writes the eighth field, which Get_RAW_TMB_LINE always sets to 1, so
                        ' %3L gives 001.
                        val_out = val_out & (Microsoft.VisualBasic.Strings.Left(Campi(7) & New String("0"c, Lunghezza), Lunghezza))
                      Else
                        val_out = val_out & (Microsoft.VisualBasic.Strings.Right(New String("0"c, Lunghezza) & Campi(7), Lunghezza))
                      End If

                  End Select
                  ' A length and an alignment belong to one token only, so both are cleared for
                  ' the next.
                  Lung = ""
                  forzaSegno = False
                  Percent = False
                End If
              Else
                ' Characters outside tokens are copied to the output as they are.
                val_out = val_out & tArrayMask(indice_maschera)
                Percent = False
                forzaSegno = False
                Lung = ""
              End If
            End If
          Next
        End If

      Else

        ' No format.dat line carries the chosen name, so the line is returned unchanged.
        val_out = TMB

      End If

    Else
      'Il formato di conversione NON e' contenuto nel file format.dat
      If System.IO.File.Exists(System.IO.Path.GetDirectoryName(ZGATE_File_INI) & "\" & "tformat.dat") Then
        'check chse esiste il file tmp\format.dat.
        'verifica se c'e' un formato definito. Se si lancia conversione

        ' 1 o piu formati definiti
        '
        If GetINIString("FORMAT", "", selected_format, System.IO.Path.GetDirectoryName(ZGATE_File_INI) & "\tformat.dat") <> "" Then
          'Selezionato formato esegui : 
          Dim FORMAT As String
          Dim IN_LETTO As String
          Dim OUT_LETTO As String

          ' The template and the two direction values are read from tformat.dat for the chosen
          ' format name through the FORMAT, IN and OUT entries.
          FORMAT = GetINIString("FORMAT", "", selected_format, System.IO.Path.GetDirectoryName(ZGATE_File_INI) & "\tformat.dat")
          IN_LETTO = GetINIString("IN", "1", selected_format, System.IO.Path.GetDirectoryName(ZGATE_File_INI) & "\tformat.dat")
          OUT_LETTO = GetINIString("OUT", "0", selected_format, System.IO.Path.GetDirectoryName(ZGATE_File_INI) & "\tformat.dat")

          Campi = TMB.Split(","c)
          If Campi.Count = 1 Then
            Return TMB
          End If

          'gestione del terminale'
          '
          val_out = FORMAT


          ' Each placeholder is a run of one letter from its first to its last occurrence, and the
          ' Mid statement overwrites that run in place without changing the string's length; with
          ' the template TTTT and NR_TERM 7, the run becomes 0007.
          If val_out.IndexOf("T") >= 0 Then
            Mid(val_out, val_out.IndexOf("T") + 1, val_out.LastIndexOf("T") - val_out.IndexOf("T") + 1) = Microsoft.VisualBasic.Strings.Right(New String("0"c, (val_out.LastIndexOf("T") - val_out.IndexOf("T") + 1)) & NR_TERM, val_out.LastIndexOf("T") - val_out.IndexOf("T") + 1)
          End If

          ' The steps run in a fixed order and each searches the string already filled by the
          ' earlier ones, so a letter brought in by an IN or OUT value could be taken for X or C
          ' later. Uppercase M and D are the month and day; lowercase h, m and s are the time.
          For index = 0 To 4
            Select Case index
              Case 0
                'gestione data                 '
                If (val_out.LastIndexOf("Y") - val_out.IndexOf("Y")) + 1 = 2 Then
                  Mid(val_out, val_out.IndexOf("Y") + 1, 2) = Mid(Campi(0), 3, 2)
                ElseIf (val_out.LastIndexOf("Y") - val_out.IndexOf("Y")) + 1 = 4 Then
                  Mid(val_out, val_out.IndexOf("Y") + 1, 4) = Microsoft.VisualBasic.Strings.Left(Campi(0), 4)
                End If
                ' Month and day supply two characters each, and the Mid statement writes no more
                ' than that, whatever the run's length.
                If val_out.IndexOf("M") >= 0 Then
                  Mid(val_out, val_out.IndexOf("M") + 1, val_out.LastIndexOf("M") - val_out.IndexOf("M") + 1) = Mid(Campi(0), 5, 2)
                End If
                If val_out.IndexOf("D") >= 0 Then
                  Mid(val_out, val_out.IndexOf("D") + 1, val_out.LastIndexOf("D") - val_out.IndexOf("D") + 1) = Mid(Campi(0), 7, 2)
                End If
              Case 1
                'Inserimento ore formato legale 
                If val_out.IndexOf("h") >= 0 Then
                  Mid(val_out, val_out.IndexOf("h") + 1, val_out.LastIndexOf("h") - val_out.IndexOf("h") + 1) = Mid(Campi(1), 1, 2)
                End If
                If val_out.IndexOf("m") >= 0 Then
                  Mid(val_out, val_out.IndexOf("m") + 1, val_out.LastIndexOf("m") - val_out.IndexOf("m") + 1) = Mid(Campi(1), 3, 2)
                End If
                If val_out.IndexOf("s") >= 0 Then
                  Mid(val_out, val_out.IndexOf("s") + 1, val_out.LastIndexOf("s") - val_out.IndexOf("s") + 1) = Mid(Campi(1), 5, 2)
                End If
              Case 2
                'Inserimento verso'
                If val_out.IndexOf("V") >= 0 Then
                  ' A direction field of 1 writes the IN value and anything else the OUT value; a
                  ' value longer than the run is cut to the run's width.
                  Mid(val_out, val_out.IndexOf("V") + 1, val_out.LastIndexOf("V") - val_out.IndexOf("V") + 1) = IIf(Mid(Campi(2), 1, 2) = "1", IN_LETTO, OUT_LETTO)
                End If
              Case 3
                'Inserimento matricola'
                If val_out.IndexOf("X") >= 0 Then
                  ' An empty badge fills the run with zeros; otherwise the badge is zero-padded on
                  ' the left to the run's width, keeping its rightmost digits if it is longer.
                  Mid(val_out, val_out.IndexOf("X") + 1, val_out.LastIndexOf("X") - val_out.IndexOf("X") + 1) = IIf(Campi(4) = "", New String("0"c, val_out.LastIndexOf("X") - val_out.IndexOf("X") + 1), (Microsoft.VisualBasic.Strings.Right(New String("0"c, val_out.LastIndexOf("X") - val_out.IndexOf("X") + 1) & Campi(4), val_out.LastIndexOf("X") - val_out.IndexOf("X") + 1)))
                End If
              Case 4
                'Inserimento Causale'
                If val_out.IndexOf("C") >= 0 Then
                  ' Causale is right-aligned with zeros in the same way, so CCCC with causale 12
                  ' gives 0012.
                  Mid(val_out, val_out.IndexOf("C") + 1, val_out.LastIndexOf("C") - val_out.IndexOf("C") + 1) = Microsoft.VisualBasic.Strings.Right(New String("0"c, val_out.LastIndexOf("C") - val_out.IndexOf("C") + 1) & Campi(3), val_out.LastIndexOf("C") - val_out.IndexOf("C") + 1)
                End If
            End Select
          Next
        Else
          'formato non selezionato in tformat.dat
          val_out = TMB
        End If

      Else

        ' With neither format file present, the line is kept unchanged.
        val_out = TMB
      End If
    End If

    Return val_out

  End Function

  ''' <summary>
  ''' Appends one line in ASCII encoding, so any non-ASCII character is written as "?". Returns
  ''' False, after showing the file name, when the line cannot be written, so the run stops.
  ''' </summary>
  Private Function Scrivi_File(ByVal sFileToWrite As String, _
                               ByVal TMB_CONV As String, _
                               ByVal hide As Boolean) As Boolean
    Dim iTrys As Integer = 1
    Dim boolDone As Boolean = False


    ' An empty or blank line counts as written, which is how lines dropped by ConvertiFile are
    ' skipped without ending the run.
    If TMB_CONV.Trim = "" Then Return True
    If sFileToWrite.Trim = "" Then
      MessageBox.Show(sFileToWrite, aLingue(119))
      Return False
    End If

    Do Until boolDone
      Try
        If sFileToWrite <> "" Then
          ' The file is opened in append mode for every line, so runs onto the same path add to
          ' what is already there.
          Using outFile As New IO.StreamWriter(sFileToWrite, True, System.Text.Encoding.ASCII)
            outFile.WriteLine(TMB_CONV)
            outFile.Close()
            boolDone = True
          End Using
        End If
      Catch
        'check if exceeding max tries
        iTrys = iTrys + 1
        ' After three failed attempts the file name is shown and the line is not written.
        If iTrys <= 3 Then
          boolDone = False
        Else
          MessageBox.Show(sFileToWrite, aLingue(119))
          Return False
        End If
        Err.Clear()
      End Try
    Loop

    ' Every caller here passes False, so this form never sets the hidden attribute.
    If hide Then IO.File.SetAttributes(sFileToWrite, IO.FileAttributes.Hidden)
    Return True
  End Function

  ''' <summary>
  ''' Enables and fills the terminal list only while forcing is on; unchecking empties it, so
  ''' Get_Forced_Terminal then finds no match.
  ''' </summary>
  Private Sub cb_forzaTerm_CheckedChanged(ByVal sender As Object, _
                                          ByVal e As System.EventArgs) _
                                          Handles cb_forzaTerm.CheckedChanged
    If cb_forzaTerm.Checked = True Then
      cb_Terminale.Enabled = True
      Combobox_Fill_Terminals()
    Else
      cb_Terminale.Items.Clear()
      cb_Terminale.Enabled = False

    End If

  End Sub

  ''' <summary>
  ''' Fills cb_Terminale with the name of each entry of MAIN.Array_TERM, in array order, and selects
  ''' the first.
  ''' </summary>
  Private Function Combobox_Fill_Terminals() As Boolean
    Dim LOAD_RES As Boolean
    'FILL TERMINALS COMBOBOX'

    cb_Terminale.Items.Clear()
    If MAIN.Array_TERM Is Nothing Then Return LOAD_RES
    For index As Integer = 0 To MAIN.Array_TERM.Count - 1
      Me.cb_Terminale.Items.Add(MAIN.Array_TERM(index).Nome_Term)
    Next
    cb_Terminale.SelectedIndex = 0

    Return LOAD_RES

  End Function

  ''' <summary>
  ''' Returns the trimmed number of the terminal whose name equals the cb_Terminale text; with
  ''' duplicate names the last match wins, and with no match or no array it returns 0000.
  ''' </summary>
  Private Function Get_Forced_Terminal() As String
    'Get_Forced_Terminal
    Dim idx_Name_Term As Integer
    Dim nr_Term As String

    nr_Term = "0000"
    If MAIN.Array_TERM Is Nothing Then Return nr_Term
    For idx_Name_Term = 0 To MAIN.Array_TERM.Count - 1
      If Me.cb_Terminale.Text = MAIN.Array_TERM(idx_Name_Term).Nome_Term Then
        nr_Term = Trim(MAIN.Array_TERM(idx_Name_Term).Nr_Term)
      End If
    Next

    Return nr_Term
  End Function

  Private Sub btn_exit_Click(ByVal sender As Object, _
                             ByVal e As System.EventArgs) _
                             Handles btn_exit.Click

    Me.Close()

  End Sub

  ''' <summary>
  ''' The picker is editable only while the date is forced; Get_RAW_TMB_LINE checks the checkbox,
  ''' not whether the picker is enabled.
  ''' </summary>
  Private Sub cb_forzadata_CheckedChanged(ByVal sender As Object, _
                                          ByVal e As System.EventArgs) _
                                          Handles cb_forzadata.CheckedChanged
    If Me.cb_forzadata.Checked Then
      Me.dtp.Enabled = True
    Else
      Me.dtp.Enabled = False
    End If


  End Sub
End Class
