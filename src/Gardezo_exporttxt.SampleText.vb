' Builds a preview of the text export from the first eleven rows of the grid dgv and shows the
' first resulting line in Label1. SampleText walks the ListBox items in order, finds the dgv
' column whose header text matches each item, and appends that column's cell value to a line.
' Separators come from the ColSpaceFormat entry at the item's position in the list. Column index 0
' is written as an integer using a pattern from TextBox4, column index 4 as a date and optional
' time using TextBox6, TextBox2 and comboBox2 depending on CheckBox2 and the form's Tag, and every
' other column as plain text. Each step runs inside its own Try with an empty Catch, so a failure
' drops only that piece of text and the build carries on.
Imports System.Data.SqlClient

Partial Public Class Gardezo_exporttxt
    Inherits Form

    ''' <summary>
    ''' For each grid row j the ListBox items are visited as positions i. Position 0 may open the
    ''' line with a front separator, positions before the last append their value plus a between
    ''' separator, and the last position appends its value plus a back separator. The list position
    ''' i, not the grid column, picks the ColSpaceFormat entry, so an item beyond the end of
    ''' ColSpaceFormat makes the lookup throw and its step is skipped.
    ''' </summary>
    Private Sub SampleText(ByVal Listb As ListBox)
        ' The outer Try covers what the inner blocks do not, such as Listb being Nothing; in that
        ' case the method returns silently and Label1 keeps its old text.
        Try
            Dim sa As String
            ' An upper bound of 10 gives eleven slots, indexes 0 through 10, one for each row j
            ' visited below.
            Dim strSample(10) As String
            ' Accumulates the line for the current row and is reset after each row is stored.
            Dim textString As String = ""
            Dim intSpace As Integer = 0
            Dim i As Integer
            ' Seeds every slot with "" so that no slot is left as Nothing if the row loop stops
            ' early.
            Try
                For i = 0 To strSample.Count - 1
                    strSample(i) = ""
                Next
            Catch ex As Exception
            End Try
            ' Rows 0 to 10 are read whether or not the grid has that many. A missing row makes
            ' dgv.Rows(j) throw inside each block, while the front step reads no cell and still
            ' runs, so such a row can end up holding only its front separator.
            For j = 0 To 10
                ' i is the item's position in Listb; it decides front, between or back handling
                ' and indexes ColSpaceFormat.
                For i = 0 To Listb.Items.Count - 1
                    ' Every column whose header matches the item is appended, so duplicate headers
                    ' add the value twice. An item with no match adds nothing but still uses up
                    ' its position, so an unmatched first or last item also drops the front or
                    ' back separator.
                    For Each col As DataGridViewColumn In dgv.Columns
                        ' String.Equals is an exact, case-sensitive comparison of the item text
                        ' with the header.
                        If Listb.Items.Item(i).ToString.Equals(col.HeaderText) Then
                            ' The format branch is chosen by the column's index in dgv, while the
                            ' separators follow the item's list position, so reordering Listb
                            ' changes separators but not how a value is formatted.
                            Select Case col.Index
                                ' Column 0 is converted with CInt and formatted with a custom
                                ' numeric pattern.
                                Case 0 '1  Mã nhân viên
                                    Try
                                        ' The front separator applies only at position 0 and is
                                        ' assigned with =, so it starts the line.
                                        If i = 0 Then
                                            ' SpaceFront enables the step, SpaceFrontPara1 names
                                            ' the kind ("Tab", "Sym" or "Space") and
                                            ' SpaceFrontPara2 holds the symbol or the space count.
                                            ' Any other kind leaves textString unchanged.
                                            If ColSpaceFormat(i).SpaceFront = True Then
                                                sa = ColSpaceFormat(i).SpaceFrontPara1
                                                If sa = "Tab" Then
                                                    textString = vbTab
                                                ElseIf sa = "Sym" Then
                                                    Dim sym As String = ColSpaceFormat(i).SpaceFrontPara2
                                                    ' A Nothing symbol leaves textString as it was
                                                    ' instead of throwing on ToString.
                                                    If Not sym Is Nothing Then
                                                        textString = sym.ToString
                                                    End If
                                                ElseIf sa = "Space" Then
                                                    Dim space As Integer = 0
                                                    ' And evaluates both sides, and VB treats Nothing as
                                                    ' equal to "", so Nothing is handled as empty. A
                                                    ' value such as "3" converts to 3 and is passed to
                                                    ' SetSpace.
                                                    If ColSpaceFormat(i).SpaceFrontPara2 <> "" And IsNumeric(ColSpaceFormat(i).SpaceFrontPara2) = True Then
                                                        space = ColSpaceFormat(i).SpaceFrontPara2
                                                    End If
                                                    Dim sp As String = ""
                                                    ' A zero or unparsable count skips SetSpace and
                                                    ' leaves sp as "".
                                                    If space <> 0 Then
                                                        sp = SetSpace(space)
                                                    End If
                                                    textString = sp
                                                End If
                                            End If
                                        End If
                                    Catch ex As Exception
                                    End Try
                                    Try
                                        ' Positions before the last append the value followed by
                                        ' the between separator.
                                        If i <> Listb.Items.Count - 1 Then
                                            If ColSpaceFormat(i).SpaceBetween = True Then
                                                sa = ColSpaceFormat(i).SpaceBetweenPara1
                                                If sa = "Tab" Then
                                                    ' The pattern is "#" followed by the trimmed
                                                    ' TextBox4 text. For example, TextBox4 "0000" gives
                                                    ' "#0000" and a cell value of 42 becomes "0042".
                                                    ' With TextBox4 empty the pattern is "#" alone,
                                                    ' which prints 0 as an empty string. A cell that
                                                    ' CInt cannot convert throws, and the catch skips
                                                    ' this step.
                                                    textString += CInt(dgv.Rows(j).Cells(col.Index).Value).ToString("#" & TextBox4.Text.Trim) & vbTab
                                                ElseIf sa = "Sym" Then
                                                    Dim sym As String = ColSpaceFormat(i).SpaceBetweenPara2
                                                    If Not sym Is Nothing Then
                                                        ' Value followed by the symbol text.
                                                        textString += CInt(dgv.Rows(j).Cells(col.Index).Value).ToString("#" & TextBox4.Text.Trim) & sym.ToString
                                                    Else
                                                        ' Without a symbol the value is appended with
                                                        ' nothing after it.
                                                        textString += CInt(dgv.Rows(j).Cells(col.Index).Value).ToString("#" & TextBox4.Text.Trim)
                                                    End If
                                                ElseIf sa = "Space" Then
                                                    Dim space As Integer = 0
                                                    ' Same guard as the front count: empty, Nothing or
                                                    ' non-numeric text leaves space at 0.
                                                    If ColSpaceFormat(i).SpaceBetweenPara2 <> "" And IsNumeric(ColSpaceFormat(i).SpaceBetweenPara2) = True Then
                                                        space = ColSpaceFormat(i).SpaceBetweenPara2
                                                    End If
                                                    Dim sp As String = ""
                                                    If space <> 0 Then
                                                        sp = SetSpace(space)
                                                    End If
                                                    ' The count converts the same way here, so "2" puts
                                                    ' two SetSpace blanks after the value.
                                                    textString += CInt(dgv.Rows(j).Cells(col.Index).Value).ToString("#" & TextBox4.Text.Trim) & sp
                                                End If
                                            Else
                                                ' With SpaceBetween off, the value runs straight
                                                ' into the next column's text.
                                                textString += CInt(dgv.Rows(j).Cells(col.Index).Value).ToString("#" & TextBox4.Text.Trim)
                                            End If
                                        End If
                                    Catch ex As Exception
                                    End Try
                                    Try
                                        ' Only the last position takes the back separator. For a
                                        ' one-item list, position 0 is also the last, so it gets
                                        ' front and back but never between.
                                        If i = Listb.Items.Count - 1 Then
                                            If ColSpaceFormat(i).SpaceBack = True Then
                                                Dim tmp As String = ColSpaceFormat(i).SpaceBackPara1
                                                If tmp = "Tab" Then
                                                    textString += CInt(dgv.Rows(j).Cells(col.Index).Value).ToString("#" & TextBox4.Text.Trim) & vbTab
                                                ElseIf tmp = "Sym" Then
                                                    Dim sym As String = ColSpaceFormat(i).SpaceBackPara2
                                                    If Not sym Is Nothing Then
                                                        textString += CInt(dgv.Rows(j).Cells(col.Index).Value).ToString("#" & TextBox4.Text.Trim) & sym.ToString
                                                    Else
                                                        textString += CInt(dgv.Rows(j).Cells(col.Index).Value).ToString("#" & TextBox4.Text.Trim)
                                                    End If
                                                ElseIf tmp = "Space" Then
                                                    Dim space As Integer = 0
                                                    If ColSpaceFormat(i).SpaceBackPara2 <> "" And IsNumeric(ColSpaceFormat(i).SpaceBackPara2) = True Then
                                                        space = ColSpaceFormat(i).SpaceBackPara2
                                                    End If
                                                    Dim sp As String = ""
                                                    If space <> 0 Then
                                                        sp = SetSpace(space)
                                                    End If
                                                    textString += CInt(dgv.Rows(j).Cells(col.Index).Value).ToString("#" & TextBox4.Text.Trim) & sp
                                                End If
                                            Else
                                                ' With SpaceBack off, the line ends with the bare
                                                ' value.
                                                textString += CInt(dgv.Rows(j).Cells(col.Index).Value).ToString("#" & TextBox4.Text.Trim)
                                            End If
                                        End If
                                    Catch ex As Exception
                                    End Try
                                ' Column 4 is handled in two phases. The first parses the cell
                                ' into dateExport and fills strDateExport and, in one case,
                                ' strTimeExport; the later blocks append those strings with
                                ' separators.
                                Case 4  ' Ngày, giờ
                                    Try
                                        ' The four combinations of CheckBox2 and Tag = 2 decide
                                        ' which pattern box is read and whether the time is
                                        ' dropped, kept inline or formatted separately.
                                        If CheckBox2.Checked = False Then
                                            If Me.Tag = 2 Then
                                                dateFormat = TextBox6.Text
                                                ' Keeps only the text before the first "h" or "H",
                                                ' since InStr is 1-based and CompareMethod.Text
                                                ' ignores case; "dd/MM/yyyy HH:mm" becomes
                                                ' "dd/MM/yyyy". If there is no "h", InStr returns 0,
                                                ' and the whole format is kept.
                                                If InStr(TextBox6.Text, "h", CompareMethod.Text) > 0 Then dateFormat = Trim(dateFormat.Substring(0, InStr(TextBox6.Text, "h", CompareMethod.Text) - 1))
                                                Try
                                                    ' ParseExact is given Nothing as provider, so the
                                                    ' current culture applies and each "/" in the
                                                    ' pattern matches that culture's date separator. The
                                                    ' cell value is converted to String for the call.
                                                    dateExport = DateTime.ParseExact(dgv.Rows(j).Cells(col.Index).Value, "dd/MM/yyyy", Nothing)
                                                Catch ex As Exception
                                                    ' Fallback for cells that also carry a time,
                                                    ' including a one-digit hour such as 8:07:00.
                                                    dateExport = DateTime.ParseExact(dgv.Rows(j).Cells(col.Index).Value, "dd/MM/yyyy H:mm:ss", Nothing)
                                                End Try
                                                ' Date drops the time of day, so only the date
                                                ' portion of the pattern is meaningful here.
                                                strDateExport = dateExport.Date.ToString(dateFormat)
                                            Else
                                                dateFormat = TextBox6.Text
                                                Try
                                                    ' A two-digit-hour layout is tried first, then the
                                                    ' one-digit H layout below.
                                                    dateExport = DateTime.ParseExact(dgv.Rows(j).Cells(col.Index).Value, "dd/MM/yyyy HH:mm:ss", Nothing)
                                                Catch ex As Exception
                                                    dateExport = DateTime.ParseExact(dgv.Rows(j).Cells(col.Index).Value, "dd/MM/yyyy H:mm:ss", Nothing)
                                                End Try
                                                ' The whole date and time is printed with the
                                                ' untrimmed TextBox6 pattern.
                                                strDateExport = dateExport.ToString(dateFormat)
                                            End If
                                        Else
                                            If Me.Tag = 2 Then
                                                ' TextBox2 is not trimmed at the first "h". Because
                                                ' the next steps format only .Date, any time tokens
                                                ' it holds print as midnight; for example
                                                ' "dd/MM/yyyy HH:mm" ends in 00:00.
                                                dateFormat = TextBox2.Text
                                                Try
                                                    dateExport = DateTime.ParseExact(dgv.Rows(j).Cells(col.Index).Value, "dd/MM/yyyy HH:mm:ss", Nothing)
                                                Catch ex As Exception
                                                    dateExport = DateTime.ParseExact(dgv.Rows(j).Cells(col.Index).Value, "dd/MM/yyyy H:mm:ss", Nothing)
                                                End Try
                                                strDateExport = dateExport.Date.ToString(dateFormat)
                                            Else
                                                dateFormat = TextBox2.Text
                                                Try
                                                    dateExport = DateTime.ParseExact(dgv.Rows(j).Cells(col.Index).Value, "dd/MM/yyyy HH:mm:ss", Nothing)
                                                Catch ex As Exception
                                                    dateExport = DateTime.ParseExact(dgv.Rows(j).Cells(col.Index).Value, "dd/MM/yyyy H:mm:ss", Nothing)
                                                End Try
                                                strDateExport = dateExport.ToString(dateFormat)
                                                ' This is the only branch that fills strTimeExport,
                                                ' formatting the same parsed value with the
                                                ' comboBox2 pattern. The time is appended later only
                                                ' in this same combination, CheckBox2 checked and
                                                ' Tag not 2.
                                                strTimeExport = dateExport.ToString(comboBox2.Text)
                                            End If
                                        End If
                                    Catch ex As Exception
                                    End Try
                                    ' Second phase: place the prepared date and time text using
                                    ' the same front, between and back rules as the other columns.
                                    Try
                                        If i = 0 Then
                                            If ColSpaceFormat(i).SpaceFront = True Then
                                                sa = ColSpaceFormat(i).SpaceFrontPara1
                                                If sa = "Tab" Then
                                                    textString = vbTab
                                                ElseIf sa = "Sym" Then
                                                    Dim sym As String = ColSpaceFormat(i).SpaceFrontPara2
                                                    textString = sym.ToString
                                                ElseIf sa = "Space" Then
                                                    Dim space As Integer = 0
                                                    ' This branch has no IsNumeric test, so a
                                                    ' non-numeric count makes the conversion throw, and
                                                    ' the catch abandons the front step.
                                                    If ColSpaceFormat(i).SpaceFrontPara2 <> "" Then
                                                        space = ColSpaceFormat(i).SpaceFrontPara2
                                                    End If
                                                    Dim sp As String = ""
                                                    Dim tmp As String = ""
                                                    ' SetSpace is called even when the count is 0.
                                                    sp = SetSpace(space)
                                                    textString = sp
                                                End If
                                            End If
                                        End If
                                    Catch ex As Exception
                                    End Try
                                    Try
                                        ' Between step for a date column that is not in the last
                                        ' position.
                                        If i <> Listb.Items.Count - 1 Then
                                            If ColSpaceFormat(i).SpaceBetween = True Then
                                                sa = ColSpaceFormat(i).SpaceBetweenPara1
                                                If sa = "Tab" Then
                                                    ' With CheckBox2 unchecked, strDateExport already
                                                    ' holds everything chosen by the TextBox6 pattern.
                                                    If CheckBox2.Checked = False Then
                                                        textString = textString & strDateExport & vbTab
                                                    Else
                                                        Try
                                                            If Me.Tag = 2 Then
                                                                textString = textString & strDateExport & vbTab
                                                            Else
                                                                ' In the Tab layout, a tab separates date from time,
                                                                ' and another tab follows the time.
                                                                textString = textString & strDateExport & vbTab & strTimeExport & vbTab
                                                            End If
                                                        Catch ex As Exception
                                                        End Try
                                                    End If
                                                ElseIf sa = "Sym" Then
                                                    Dim sym As String = ColSpaceFormat(i).SpaceBetweenPara2
                                                    If CheckBox2.Checked = False Then
                                                        textString = textString & strDateExport & sym.ToString
                                                    Else
                                                        Try
                                                            If Me.Tag = 2 Then
                                                                textString = textString & strDateExport & sym.ToString
                                                            Else
                                                                Dim TimeSpa As String = ""
                                                                ' TextBox7 gives the number of blanks between date
                                                                ' and time; a non-numeric entry leaves no gap.
                                                                If IsNumeric(TextBox7.Text) = True Then
                                                                    TimeSpa = SetSpace(TextBox7.Text)
                                                                End If
                                                                ' Resulting layout: date, gap, time, symbol.
                                                                textString = textString & strDateExport & TimeSpa.ToString & strTimeExport & sym.ToString
                                                            End If
                                                        Catch ex As Exception
                                                        End Try
                                                    End If
                                                ElseIf sa = "Space" Then
                                                    Dim space As Integer = 0
                                                    If ColSpaceFormat(i).SpaceBetweenPara2 <> "" Then
                                                        space = ColSpaceFormat(i).SpaceBetweenPara2
                                                    End If
                                                    Dim sp As String = ""
                                                    Dim Timesp As String = ""
                                                    ' sp is the column separator built from
                                                    ' SpaceBetweenPara2.
                                                    sp = SetSpace(space)
                                                    ' space is reused for the date-to-time gap, so it is
                                                    ' reset to stop the column count leaking into the
                                                    ' gap when TextBox7 is not numeric.
                                                    space = 0
                                                    If TextBox7.Text Is Nothing = False And IsNumeric(TextBox7.Text) = True Then
                                                        space = TextBox7.Text
                                                    End If
                                                    Timesp = SetSpace(space)
                                                    If CheckBox2.Checked = False Then
                                                        textString = textString & strDateExport & sp
                                                    Else
                                                        Try
                                                            If Me.Tag = 2 Then
                                                                textString = textString & strDateExport & sp
                                                            Else
                                                                ' Layout: date, TextBox7 gap, time, then the
                                                                ' column's space separator.
                                                                textString = textString & strDateExport & Timesp & strTimeExport & sp
                                                            End If
                                                        Catch ex As Exception
                                                        End Try
                                                    End If
                                                End If
                                            Else
                                                ' With SpaceBetween off, the value is appended with
                                                ' no trailing separator; a separate time is still
                                                ' joined by the TextBox7 gap.
                                                If CheckBox2.Checked = False Then
                                                    textString = textString & strDateExport
                                                Else
                                                    Try
                                                        If Me.Tag = 2 Then
                                                            textString = textString & strDateExport
                                                        Else
                                                            Dim space As Integer = 0
                                                            Dim tmp As String = ""
                                                            ' Both conditions are evaluated; an empty or
                                                            ' non-numeric TextBox7 leaves the gap count at 0.
                                                            If TextBox7.Text Is Nothing = False And IsNumeric(TextBox7.Text) = True Then
                                                                space = TextBox7.Text
                                                            End If
                                                            tmp = SetSpace(space)
                                                            textString = textString & strDateExport & tmp & strTimeExport
                                                        End If
                                                    Catch ex As Exception
                                                    End Try
                                                End If

                                            End If
                                        End If
                                    Catch ex As Exception
                                    End Try
                                    Try
                                        ' Back step for a date column in the last position; the
                                        ' structure mirrors the between step but reads the
                                        ' SpaceBack fields.
                                        If i = Listb.Items.Count - 1 Then
                                            If ColSpaceFormat(i).SpaceBack = True Then
                                                sa = ColSpaceFormat(i).SpaceBackPara1
                                                If sa = "Tab" Then
                                                    If CheckBox2.Checked = False Then
                                                        textString = textString & strDateExport & vbTab
                                                    Else
                                                        Try
                                                            If Me.Tag = 2 Then
                                                                textString = textString & strDateExport & vbTab
                                                            Else
                                                                Dim TimeSpa As String = ""
                                                                If IsNumeric(TextBox7.Text) = True Then
                                                                    TimeSpa = SetSpace(TextBox7.Text)
                                                                End If
                                                                ' The Tab layout joins date and time with a tab
                                                                ' whatever TextBox7 holds.
                                                                textString = textString & strDateExport & vbTab & strTimeExport & vbTab
                                                            End If
                                                        Catch ex As Exception
                                                        End Try
                                                    End If
                                                ElseIf sa = "Sym" Then
                                                    Dim sym As String = ColSpaceFormat(i).SpaceBackPara2
                                                    If CheckBox2.Checked = False Then
                                                        textString = textString & strDateExport & sym.ToString
                                                    Else
                                                        Try
                                                            If Me.Tag = 2 Then
                                                                textString = textString & strDateExport & sym.ToString
                                                            Else
                                                                Dim TimeSpa As String = ""
                                                                If IsNumeric(TextBox7.Text) = True Then
                                                                    TimeSpa = SetSpace(TextBox7.Text)
                                                                End If
                                                                ' Layout: date, gap, time, back symbol.
                                                                textString = textString & strDateExport & TimeSpa.ToString & strTimeExport & sym.ToString
                                                            End If
                                                        Catch ex As Exception
                                                        End Try
                                                    End If
                                                ElseIf sa = "Space" Then
                                                    Dim space As Integer = 0
                                                    If ColSpaceFormat(i).SpaceBackPara2 <> "" Then
                                                        space = ColSpaceFormat(i).SpaceBackPara2
                                                    End If
                                                    Dim sp As String = ""
                                                    Dim Timesp As String = ""
                                                    sp = SetSpace(space)
                                                    ' Reset so that a non-numeric TextBox7 gives a
                                                    ' zero-length gap rather than the back count.
                                                    space = 0
                                                    If TextBox7.Text Is Nothing = False And IsNumeric(TextBox7.Text) = True Then
                                                        space = TextBox7.Text
                                                    End If
                                                    Timesp = SetSpace(space)
                                                    If CheckBox2.Checked = False Then
                                                        textString = textString & strDateExport & sp
                                                    Else
                                                        Try
                                                            If Me.Tag = 2 Then
                                                                textString = textString & strDateExport & sp
                                                            Else
                                                                ' Layout: date, TextBox7 gap, time, then the back
                                                                ' space separator.
                                                                textString = textString & strDateExport & Timesp & strTimeExport & sp
                                                            End If
                                                        Catch ex As Exception
                                                        End Try
                                                    End If
                                                End If
                                            Else
                                                ' With SpaceBack off, the line ends with the date,
                                                ' plus the gap and time when they are exported
                                                ' separately.
                                                If CheckBox2.Checked = False Then
                                                    textString = textString & strDateExport
                                                Else
                                                    Try
                                                        If Me.Tag = 2 Then
                                                            textString = textString & strDateExport
                                                        Else
                                                            Dim space As Integer = 0
                                                            Dim tmp As String = ""
                                                            If TextBox7.Text Is Nothing = False And IsNumeric(TextBox7.Text) = True Then
                                                                space = TextBox7.Text
                                                            End If
                                                            tmp = SetSpace(space)
                                                            textString = textString & strDateExport & tmp & strTimeExport
                                                        End If
                                                    Catch ex As Exception
                                                    End Try
                                                End If
                                            End If
                                        End If
                                    Catch ex As Exception
                                    End Try
                                ' All other columns are written as the cell's own text, with no
                                ' number or date formatting.
                                Case Else ' MM, Tên, ID,...
                                    Try
                                        If i = 0 Then
                                            If ColSpaceFormat(i).SpaceFront = True Then
                                                sa = ColSpaceFormat(i).SpaceFrontPara1
                                                If sa = "Tab" Then
                                                    textString = vbTab
                                                ElseIf sa = "Sym" Then
                                                    Dim sym As String = ColSpaceFormat(i).SpaceFrontPara2
                                                    ' The symbol text becomes the start of the line.
                                                    textString = sym.ToString
                                                ElseIf sa = "Space" Then
                                                    Dim space As Integer = 0
                                                    If ColSpaceFormat(i).SpaceFrontPara2 <> "" Then
                                                        space = ColSpaceFormat(i).SpaceFrontPara2
                                                    End If
                                                    Dim sp As String = ""
                                                    ' A zero count leaves the front text empty, and
                                                    ' textString is still reset to "".
                                                    If space <> 0 Then
                                                        sp = SetSpace(space)
                                                    End If
                                                    textString = sp
                                                End If
                                            End If
                                        End If
                                    Catch ex As Exception
                                    End Try
                                    Try
                                        If i <> Listb.Items.Count - 1 Then
                                            If ColSpaceFormat(i).SpaceBetween = True Then
                                                sa = ColSpaceFormat(i).SpaceBetweenPara1
                                                If sa = "Tab" Then
                                                    ' Value.ToString yields "" for a DBNull cell; a cell
                                                    ' whose Value is Nothing throws, and the catch skips
                                                    ' the step.
                                                    textString = textString & dgv.Rows(j).Cells(col.Index).Value.ToString & vbTab
                                                ElseIf sa = "Sym" Then
                                                    Dim sym As String = ColSpaceFormat(i).SpaceBetweenPara2
                                                    textString = textString & dgv.Rows(j).Cells(col.Index).Value.ToString & sym.ToString
                                                ElseIf sa = "Space" Then
                                                    Dim space As Integer = 0
                                                    If ColSpaceFormat(i).SpaceBetweenPara2 <> "" Then
                                                        space = ColSpaceFormat(i).SpaceBetweenPara2
                                                    End If
                                                    Dim sp As String = ""
                                                    If space <> 0 Then
                                                        Dim k As Integer
                                                        ' The blanks are built here by repeated
                                                        ' concatenation, so a count of 3 gives three spaces.
                                                        For k = 1 To space
                                                            sp = sp & " "
                                                        Next
                                                    End If
                                                    textString = textString & dgv.Rows(j).Cells(col.Index).Value.ToString & sp
                                                End If
                                            End If
                                        End If
                                    Catch ex As Exception
                                    End Try
                                    Try
                                        ' The last position takes the back separator, or the bare
                                        ' value when SpaceBack is off.
                                        If i = Listb.Items.Count - 1 Then
                                            If ColSpaceFormat(i).SpaceBack = True Then
                                                sa = ColSpaceFormat(i).SpaceBackPara1
                                                If sa = "Tab" Then
                                                    textString = textString & dgv.Rows(j).Cells(col.Index).Value.ToString & vbTab
                                                ElseIf sa = "Sym" Then
                                                    Dim sym As String = ColSpaceFormat(i).SpaceBackPara2
                                                    textString = textString & dgv.Rows(j).Cells(col.Index).Value.ToString & sym.ToString
                                                ElseIf sa = "Space" Then
                                                    Dim space As Integer = 0
                                                    If ColSpaceFormat(i).SpaceBackPara2 <> "" Then
                                                        space = ColSpaceFormat(i).SpaceBackPara2
                                                    End If
                                                    Dim sp As String = ""
                                                    If space <> 0 Then
                                                        ' The back count goes through SetSpace, guarded so
                                                        ' that 0 adds nothing.
                                                        sp = SetSpace(space)
                                                    End If
                                                    textString = textString & dgv.Rows(j).Cells(col.Index).Value.ToString & sp
                                                End If
                                            Else
                                                ' Without a back separator, the line simply ends
                                                ' with the cell text.
                                                textString = textString & dgv.Rows(j).Cells(col.Index).Value.ToString
                                            End If
                                        End If
                                    Catch ex As Exception
                                    End Try
                            End Select
                        End If
                    Next
                Next
                ' Slot j holds the finished line for grid row j, even when every step for that row
                ' failed and it is empty.
                strSample(j) = textString
                ' Clearing is needed because the front step only assigns when position 0 matches
                ' with SpaceFront on; otherwise the next row would start with this row's text.
                textString = ""
            Next
            Try
                ' Only the line built from grid row 0 is shown, in Label1; the other slots stay
                ' local to this method.
                Label1.Text = strSample(0)
            Catch ex As Exception
            End Try
        Catch ex2 As Exception
        End Try
    End Sub

End Class
