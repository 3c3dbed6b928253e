' Builds the layout and cell colouring of the per-shift grid DataGridView8, and provides helpers
' that add rows and columns to grids and set control properties from worker threads. GridCalV2
' sets the headers and widths of the 18 base columns. IntialDGV8 calls it first. It then treats
' each further group of 9 columns as one extra shift block, matching the nine columns per shift
' that AddDtColFromShift adds to a DataTable, and colours the cells from their values. The
' marshalling helpers check InvokeRequired and, when called off the UI thread, call themselves
' again through Me.Invoke with a delegate of the same signature; most of them pass exceptions to
' ErrorLog.
Imports Newtonsoft.Json.Linq
Imports System.Drawing
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Public Class frm_calculetor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds the nine columns for one extra shift to dt, named from NumShift. For example, NumShift
    ''' 2 gives ColShift2N1 through ColShift2N7, then ColorShift2C1 and ColorShift2C2. The order
    ''' matters because IntialDGV8 reaches a shift block only by position: offsets +1 to +7 hold
    ''' values and +8, +9 hold colour markers.
    ''' </summary>
    Private Sub AddDtColFromShift(ByVal NumShift As Integer, ByVal dt As DataTable)
        With dt
            'Shift Col
            .Columns.Add("ColShift" & NumShift & "N1")
            .Columns.Add("ColShift" & NumShift & "N2") 'ออก
            .Columns.Add("ColShift" & NumShift & "N3")
            .Columns.Add("ColShift" & NumShift & "N4") ' in ช่วงสาย
            .Columns.Add("ColShift" & NumShift & "N5") 'ss  ออกช่วงบ่าย
            .Columns.Add("ColShift" & NumShift & "N6") 'LTIME lte
            .Columns.Add("ColShift" & NumShift & "N7") 'etime ot
            ' The two ColorShift columns pair with N3 and N4: IntialDGV8 looks for "U" in the grid
            ' cells at offsets +8 and +9 and repaints the cells at +3 and +4.
            .Columns.Add("ColorShift" & NumShift & "C1")
            .Columns.Add("ColorShift" & NumShift & "C2")
        End With
    End Sub
    ''' <summary>
    ''' Formats DataGridView8 once its columns and rows exist: base layout, headers of the extra
    ''' shift blocks, then colouring row by row.
    ''' </summary>
    Private Sub IntialDGV8()
        If DataGridView8.InvokeRequired Then
            Dim d As New IntialDGV8Thread(AddressOf IntialDGV8)
            ' Invoke is synchronous, so a worker-thread caller waits here until the formatting has
            ' finished on the UI thread.
            Me.Invoke(d)
        Else
            Try
                ' This must run before the block loop, because the loop assumes base columns 0–17
                ' exist. With fewer than 18 columns the indexing throws, and the empty Catch at
                ' the end stops the rest of the pass without logging.
                GridCalV2()
                'HeadText
                Dim NumCol As Double = ((DataGridView8.ColumnCount - 18) / 9)
                If NumCol > 0 Then
                    For i As Integer = 0 To (NumCol - 1) Step 1
                        ' Offset +1 of each block mirrors base column 5. The header number i + 2
                        ' makes the first extra block shift 2, because the base columns carry
                        ' shift 1.
                        DataGridView8.Columns(i * 9 + 1 + 17).HeaderText = m310 & "{" & i + 2 & "}"
                        DataGridView8.Columns(i * 9 + 1 + 17).Width = 55
                        DataGridView8.Columns(i * 9 + 1 + 17).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        ' Offsets +2 to +7 copy the header text and width of base columns 10–15,
                        ' so every shift block reads the same way across the grid.
                        DataGridView8.Columns(i * 9 + 2 + 17).HeaderText = m227 & "-" & m228 & " [" & i + 2 & "]"
                        DataGridView8.Columns(i * 9 + 2 + 17).Width = 65
                        DataGridView8.Columns(i * 9 + 2 + 17).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        DataGridView8.Columns(i * 9 + 3 + 17).HeaderText = m227 & " [" & i + 2 & "]"
                        DataGridView8.Columns(i * 9 + 3 + 17).Width = 40
                        DataGridView8.Columns(i * 9 + 3 + 17).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        DataGridView8.Columns(i * 9 + 4 + 17).HeaderText = m228 & " [" & i + 2 & "]"
                        DataGridView8.Columns(i * 9 + 4 + 17).Width = 40
                        DataGridView8.Columns(i * 9 + 4 + 17).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        DataGridView8.Columns(i * 9 + 5 + 17).HeaderText = m230 & " [" & i + 2 & "]"
                        DataGridView8.Columns(i * 9 + 5 + 17).Width = 40
                        DataGridView8.Columns(i * 9 + 5 + 17).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        DataGridView8.Columns(i * 9 + 6 + 17).HeaderText = m300 & " [" & i + 2 & "]"
                        DataGridView8.Columns(i * 9 + 6 + 17).Width = 40
                        DataGridView8.Columns(i * 9 + 6 + 17).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        DataGridView8.Columns(i * 9 + 7 + 17).HeaderText = m308 & " [" & i + 2 & "]"
                        DataGridView8.Columns(i * 9 + 7 + 17).Width = 80
                        DataGridView8.Columns(i * 9 + 7 + 17).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        ' Offsets +8 and +9 carry the colour markers and are hidden like base
                        ' columns 16 and 17. Their header text is only a label; the colouring
                        ' below reads them by index.
                        DataGridView8.Columns(i * 9 + 8 + 17).HeaderText = "HeadColor1SH" & i + 2
                        DataGridView8.Columns(i * 9 + 8 + 17).Visible = False
                        DataGridView8.Columns(i * 9 + 9 + 17).HeaderText = "HeadColor2SH" & i + 2
                        DataGridView8.Columns(i * 9 + 9 + 17).Visible = False
                    Next
                End If

                ' Rows whose column 4 matches m243 or m429 are painted grey with red text as a
                ' whole and get no cell-level colouring. All other rows get the base light blue
                ' first, then highlights that depend on their values.
                For Each row As DataGridViewRow In DataGridView8.Rows
                    ' Equals here is Object.Equals, so a Nothing cell value compares False rather
                    ' than throwing. Or evaluates both comparisons.
                    If Equals(row.Cells(4).Value, m243) Or Equals(row.Cells(4).Value, m429) Then
                        row.DefaultCellStyle.BackColor = Color.FromArgb(224, 224, 224)
                        row.DefaultCellStyle.ForeColor = Color.Red
                    Else
                        row.Cells(10).Style.BackColor = Color.FromArgb(213, 233, 251)
                        row.Cells(10).Style.ForeColor = Color.OrangeRed
                        row.Cells(11).Style.BackColor = Color.FromArgb(213, 233, 251)
                        row.Cells(12).Style.BackColor = Color.FromArgb(213, 233, 251)
                        row.Cells(13).Style.BackColor = Color.FromArgb(213, 233, 251)
                        row.Cells(14).Style.BackColor = Color.FromArgb(213, 233, 251)
                        row.Cells(15).Style.BackColor = Color.FromArgb(213, 233, 251)
                        row.Cells(15).Style.ForeColor = Color.FromArgb(233, 63, 44)

                        ' A non-empty value in column 11 or 12 turns that cell GreenYellow. The
                        ' Nothing check comes first because calling ToString on a Nothing value
                        ' would throw.
                        If row.Cells(11).Value IsNot Nothing Then
                            If Not String.IsNullOrEmpty(row.Cells(11).Value.ToString) Then
                                row.Cells(11).Style.BackColor = Color.GreenYellow
                            End If

                        End If
                        If row.Cells(12).Value IsNot Nothing Then
                            If Not String.IsNullOrEmpty(row.Cells(12).Value.ToString) Then
                                row.Cells(12).Style.BackColor = Color.GreenYellow
                            End If

                        End If


                        ' The hidden columns 16 and 17 pair with 11 and 12. A value of "U"
                        ' repaints the paired cell SkyBlue, and because this runs after the
                        ' GreenYellow checks, SkyBlue wins when both apply.
                        If row.Cells(16).Value IsNot Nothing Then
                            If row.Cells(16).Value.ToString = "U" Then
                                row.Cells(11).Style.BackColor = Color.SkyBlue
                            End If
                        End If
                        If row.Cells(17).Value IsNot Nothing Then
                            If row.Cells(17).Value.ToString = "U" Then
                                row.Cells(12).Style.BackColor = Color.SkyBlue
                            End If
                        End If


                        ' Column 13 turns Orange and column 14 Yellow when non-empty; these
                        ' colours replace the base light blue set above.
                        If row.Cells(13).Value IsNot Nothing Then
                            If Not String.IsNullOrEmpty(row.Cells(13).Value.ToString) Then
                                row.Cells(13).Style.BackColor = Color.Orange
                            End If
                        End If
                        If row.Cells(14).Value IsNot Nothing Then
                            If Not String.IsNullOrEmpty(row.Cells(14).Value.ToString) Then
                                row.Cells(14).Style.BackColor = Color.Yellow
                            End If
                        End If


                        ' Extra blocks alternate background by index: even i (shifts 2, 4, ...)
                        ' gets light grey 248,248,248 and odd i gets the same light blue as the
                        ' base block, so neighbouring shifts stand apart. Cell styles set here
                        ' take precedence over the column default colour set in
                        ' SetGridCalFromShiftAdd.
                        If NumCol > 0 Then
                            For i As Integer = 0 To (NumCol - 1) Step 1
                                If i Mod 2 = 0 Then
                                    row.Cells(i * 9 + 1 + 17).Style.BackColor = Color.FromArgb(248, 248, 248)
                                    row.Cells(i * 9 + 2 + 17).Style.BackColor = Color.FromArgb(248, 248, 248)
                                    row.Cells(i * 9 + 2 + 17).Style.ForeColor = Color.OrangeRed
                                    row.Cells(i * 9 + 3 + 17).Style.BackColor = Color.FromArgb(248, 248, 248)
                                    row.Cells(i * 9 + 4 + 17).Style.BackColor = Color.FromArgb(248, 248, 248)
                                    row.Cells(i * 9 + 5 + 17).Style.BackColor = Color.FromArgb(248, 248, 248)
                                    row.Cells(i * 9 + 6 + 17).Style.BackColor = Color.FromArgb(248, 248, 248)
                                    row.Cells(i * 9 + 7 + 17).Style.BackColor = Color.FromArgb(248, 248, 248)
                                    row.Cells(i * 9 + 7 + 17).Style.ForeColor = Color.FromArgb(233, 63, 44)

                                Else
                                    row.Cells(i * 9 + 1 + 17).Style.BackColor = Color.FromArgb(213, 233, 251)
                                    row.Cells(i * 9 + 2 + 17).Style.BackColor = Color.FromArgb(213, 233, 251)
                                    row.Cells(i * 9 + 2 + 17).Style.ForeColor = Color.OrangeRed
                                    row.Cells(i * 9 + 3 + 17).Style.BackColor = Color.FromArgb(213, 233, 251)
                                    row.Cells(i * 9 + 4 + 17).Style.BackColor = Color.FromArgb(213, 233, 251)
                                    row.Cells(i * 9 + 5 + 17).Style.BackColor = Color.FromArgb(213, 233, 251)
                                    row.Cells(i * 9 + 6 + 17).Style.BackColor = Color.FromArgb(213, 233, 251)
                                    row.Cells(i * 9 + 7 + 17).Style.BackColor = Color.FromArgb(213, 233, 251)
                                    row.Cells(i * 9 + 7 + 17).Style.ForeColor = Color.FromArgb(233, 63, 44)

                                End If
                                ' Same highlight order as the base block: a non-empty value at +3
                                ' or +4 turns GreenYellow, then a "U" marker at +8 or +9 overrides
                                ' it with SkyBlue.
                                If row.Cells(i * 9 + 3 + 17).Value IsNot Nothing Then
                                    If Not String.IsNullOrEmpty(row.Cells(i * 9 + 3 + 17).Value.ToString) Then
                                        row.Cells(i * 9 + 3 + 17).Style.BackColor = Color.GreenYellow
                                    End If

                                End If
                                If row.Cells(i * 9 + 4 + 17).Value IsNot Nothing Then
                                    If Not String.IsNullOrEmpty(row.Cells(i * 9 + 4 + 17).Value.ToString) Then
                                        row.Cells(i * 9 + 4 + 17).Style.BackColor = Color.GreenYellow
                                    End If

                                End If


                                If row.Cells(i * 9 + 8 + 17).Value IsNot Nothing Then
                                    If row.Cells(i * 9 + 8 + 17).Value.ToString = "U" Then
                                        row.Cells(i * 9 + 3 + 17).Style.BackColor = Color.SkyBlue
                                    End If
                                End If
                                If row.Cells(i * 9 + 9 + 17).Value IsNot Nothing Then
                                    If row.Cells(i * 9 + 9 + 17).Value.ToString = "U" Then
                                        row.Cells(i * 9 + 4 + 17).Style.BackColor = Color.SkyBlue
                                    End If
                                End If


                                ' Offset +5 turns Orange when non-empty (6 + 16 addresses the same
                                ' cell as 5 + 17), and +6 turns Yellow, mirroring base columns 13
                                ' and 14.
                                If row.Cells(i * 9 + 5 + 17).Value IsNot Nothing Then
                                    If Not String.IsNullOrEmpty(row.Cells(i * 9 + 6 + 16).Value.ToString) Then
                                        row.Cells(i * 9 + 5 + 17).Style.BackColor = Color.Orange
                                    End If

                                End If
                                If row.Cells(i * 9 + 6 + 17).Value IsNot Nothing Then
                                    If Not String.IsNullOrEmpty(row.Cells(i * 9 + 6 + 17).Value.ToString) Then
                                        row.Cells(i * 9 + 6 + 17).Style.BackColor = Color.Yellow
                                    End If

                                End If

                            Next
                        End If
                    End If
                Next
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Labels and sizes the 18 base columns of DataGridView8 from the message strings, and hides
    ''' columns 7, 16 and 17. It indexes up to column 17, so the grid must already have at least 18
    ''' columns.
    ''' </summary>
    Private Sub GridCalV2()
        If DataGridView8.InvokeRequired Then
            Dim d As New GridCalV2Thread(AddressOf GridCalV2)
            Me.Invoke(d)
        Else
            With DataGridView8
                ' The column 0 header depends on which radio button is checked. If neither is
                ' checked, the existing header stays.
                If RadioButton3.Checked Then
                    .Columns(0).HeaderText = m224
                End If
                If RadioButton4.Checked Then
                    .Columns(0).HeaderText = m223
                End If
                .Columns(1).HeaderText = m203
                .Columns(2).HeaderText = m221
                .Columns(3).HeaderText = m202
                .Columns(4).HeaderText = m51
                .Columns(5).HeaderText = m310 & "{1}"
                .Columns(6).HeaderText = m309
                .Columns(7).HeaderText = "ไม่ใช้แล้ว"
                .Columns(8).HeaderText = m272
                .Columns(9).HeaderText = m273
                .Columns(10).HeaderText = m227 & "-" & m228 & " [1]"
                .Columns(11).HeaderText = m227 & " [1]"
                .Columns(12).HeaderText = m228 & " [1]"
                .Columns(13).HeaderText = m230 & " [1]"
                .Columns(14).HeaderText = m300 & " [1]"
                .Columns(15).HeaderText = m308 & " [1]"

                .Columns(0).Width = 50
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(1).Width = 80
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(2).Width = 115
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(3).Width = 70
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' The "d" format gives the culture's short date, but only when the cell holds a
                ' DateTime; string values show as they are.
                .Columns(3).DefaultCellStyle.Format = "d"

                .Columns(4).Width = 55
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(5).Width = 55
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(6).Width = 40
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(7).Width = 50
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(8).Width = 50
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(9).Width = 50
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(10).Width = 65
                .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns(11).Width = 40
                .Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns(12).Width = 40
                .Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


                .Columns(13).Width = 40
                .Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns(14).Width = 40
                .Columns(14).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns(15).Width = 80
                .Columns(15).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                ' Columns 16 and 17 are hidden but still read: IntialDGV8 checks them for the "U"
                ' marker to colour columns 11 and 12.
                .Columns(7).Visible = False
                .Columns(16).Visible = False
                .Columns(17).Visible = False

            End With
        End If
    End Sub
    ''' <summary>
    ''' Appends one row whose 17 values fill the columns in order. The thread check is on obj1
    ''' itself, and the array passed to Invoke must list the arguments in the delegate's parameter
    ''' order.
    ''' </summary>
    Private Sub vSetGridViewRealtime10(ByVal text1 As String, ByVal text2 As String, ByVal text3 As String, ByVal text4 As String, ByVal text5 As String, ByVal text6 As String, ByVal text7 As String, ByVal text8 As String, ByVal text9 As String, ByVal text10 As String, ByVal text11 As String, ByVal text12 As String, ByVal text13 As String, ByVal text14 As String, ByVal text15 As String, ByVal text16 As String, ByVal text17 As String, ByVal obj1 As DataGridView)
        If obj1.InvokeRequired Then
            Dim d As New SetGridCallbackRealtime10(AddressOf vSetGridViewRealtime10)
            Me.Invoke(d, New Object() {text1, text2, text3, text4, text5, text6, text7, text8, text9, text10, text11, text12, text13, text14, text15, text16, text17, obj1})
        Else
            Try
                If True Then
                    ' Any exception from adding the row is logged and not raised again, so the
                    ' caller carries on without the row.
                    obj1.Rows.Add(text1, text2, text3, text4, text5, text6, text7, text8, text9, text10, text11, text12, text13, text14, text15, text16, text17)
                End If
            Catch ex As Exception
                ErrorLog(ex)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Appends one row of eight values. Positions 4 and 5 are DateTime, so those cells hold dates
    ''' rather than text, and date formats on their columns apply.
    ''' </summary>
    Private Sub vSetGridViewVocation(ByVal text1 As String, ByVal text2 As String, ByVal text3 As String, ByVal text4 As DateTime, ByVal text5 As DateTime, ByVal text6 As String, ByVal text7 As String, ByVal text8 As String, ByVal obj1 As DataGridView)
        If obj1.InvokeRequired Then
            Dim d As New SetGridCallbackVocation(AddressOf vSetGridViewVocation)
            ' DateTime values are boxed into the Object array. They come back out unchanged when
            ' the delegate calls this method on the UI thread.
            Me.Invoke(d, New Object() {text1, text2, text3, text4, text5, text6, text7, text8, obj1})
        Else
            Try
                If True Then
                    obj1.Rows.Add(text1, text2, text3, text4, text5, text6, text7, text8)
                End If
            Catch ex As Exception
                ErrorLog(ex)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Shows or hides obj only when its Name equals NameControl, so a caller can pass every
    ''' drop-down button and affect just the named one. Unlike the helpers around it, this one does
    ''' not marshal to the UI thread.
    ''' </summary>
    Private Sub SetObjectvisible(ByVal text As Boolean, ByVal obj As ToolStripDropDownButton, ByVal NameControl As String)
        Try
            If obj.Name = NameControl Then
                obj.Visible = text
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Adds a column whose name and header are both text1: 45 wide, centred, with format "t" for
    ''' the culture's short time on DateTime values. Columns.Add appends, so ColumnCount - 1 is
    ''' always the column just added.
    ''' </summary>
    Private Sub SetGridRealtimeAdd(ByVal text1 As String, ByVal obj1 As DataGridView)
        If obj1.InvokeRequired Then
            Dim d As New SetGridCallbackRealtimeAdd(AddressOf SetGridRealtimeAdd)
            Me.Invoke(d, New Object() {text1, obj1})
        Else
            Try
                obj1.Columns.Add(text1, text1)
                obj1.Columns(obj1.ColumnCount - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                obj1.Columns(obj1.ColumnCount - 1).Width = 45
                obj1.Columns(obj1.ColumnCount - 1).DefaultCellStyle.Format = "t"
            Catch ex As Exception
                ErrorLog(ex)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Adds one shift column, with text1 as the column name and text2 as the header, the given
    ''' width and visibility. On DataGridView8 only, the new column's default background is set to
    ''' light grey for either parity of NumShift.
    ''' </summary>
    Private Sub SetGridCalFromShiftAdd(ByVal text1 As String, ByVal text2 As String, ByVal width As Integer, ByVal enable As Boolean, ByVal NumShift As Integer, ByVal obj1 As DataGridView)
        If obj1.InvokeRequired Then
            Dim d As New SetGridCallbackCalFromShiftAdd(AddressOf SetGridCalFromShiftAdd)
            Me.Invoke(d, New Object() {text1, text2, width, enable, NumShift, obj1})
        Else
            Try
                With obj1
                    .Columns.Add(text1, text2)
                    .Columns(.ColumnCount - 1).Width = width
                    .Columns(.ColumnCount - 1).Visible = enable
                    ' Is compares references, so this applies only when obj1 is DataGridView8
                    ' itself. Colouring of other grids is left to their callers.
                    If obj1 Is DataGridView8 Then
                        If NumShift Mod 2 = 0 Then
                            .Columns(.ColumnCount - 1).DefaultCellStyle.BackColor = Color.FromArgb(248, 248, 248)
                        Else
                            .Columns(.ColumnCount - 1).DefaultCellStyle.BackColor = Color.FromArgb(248, 248, 248)
                        End If
                    End If
                End With


            Catch ex As Exception
                ErrorLog(ex)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Same as SetGridCalFromShiftAdd, but without the default background, for columns that are not
    ''' tied to a shift number.
    ''' </summary>
    Private Sub SetGridColSumShiftAdd(ByVal text1 As String, ByVal text2 As String, ByVal width As Integer, ByVal enable As Boolean, ByVal obj1 As DataGridView)
        If obj1.InvokeRequired Then
            Dim d As New SetGridCallbackColSumShiftAdd(AddressOf SetGridColSumShiftAdd)
            Me.Invoke(d, New Object() {text1, text2, width, enable, obj1})
        Else
            Try
                With obj1
                    .Columns.Add(text1, text2)
                    .Columns(.ColumnCount - 1).Width = width
                    .Columns(.ColumnCount - 1).Visible = enable

                End With
            Catch ex As Exception
                ErrorLog(ex)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Adds a column named and headed text1 with the given visibility. Its name and header are the
    ''' same string, unlike the shift columns.
    ''' </summary>
    Private Sub SetGridCalColor(ByVal text1 As String, ByVal enable As Boolean, ByVal obj1 As DataGridView)
        If obj1.InvokeRequired Then
            Dim d As New SetGridCallbackCalColor(AddressOf SetGridCalColor)
            Me.Invoke(d, New Object() {text1, enable, obj1})
        Else
            Try
                obj1.Columns.Add(text1, text1)
                obj1.Columns(obj1.ColumnCount - 1).Visible = enable
            Catch ex As Exception
                ErrorLog(ex)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' This helper and the two below check Me.InvokeRequired, not the control's. Each sets a single
    ''' property on the UI thread and logs any exception.
    ''' </summary>
    Private Sub SetPanelvisible(ByVal text As Boolean, ByVal obj As Panel)
        Try
            If Me.InvokeRequired Then
                Dim d As New Panelvisible(AddressOf SetPanelvisible)
                Me.Invoke(d, New Object() {text, obj})
            Else
                obj.Visible = text
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The text parameter is bracketed because Text is also a member name. It is written to
    ''' obj.Text unchanged.
    ''' </summary>
    Private Sub SetLabelbox(ByVal [text] As String, ByVal obj As Label)
        Try
            If Me.InvokeRequired Then
                Dim d As New SetLabelCallback(AddressOf SetLabelbox)
                Me.Invoke(d, New Object() {[text], obj})
            Else
                obj.Text = [text]
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Enables or disables obj on the UI thread. The Boolean parameter is named text but holds the
    ''' enabled state.
    ''' </summary>
    Private Sub SetButtonEnable(ByVal [text] As Boolean, ByVal obj As Button)
        Try
            If Me.InvokeRequired Then
                Dim d As New ButtonEnable(AddressOf SetButtonEnable)
                Me.Invoke(d, New Object() {[text], obj})
            Else
                obj.Enabled = [text]
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
End Class
