' Exports grid data to a landscape A4 PDF table built with iTextSharp, or to a csv or txt file,
' and prepares the calculation grids' headers, widths, column counts, option checkboxes and
' DataTable schema. Both exports read values from a DataTable row by row. They take the columns,
' header texts, widths and date formats from a list of DataGridViewColumn, and use each column's
' Index as the DataRow ordinal. Each export first sets the Maximum of the shared progress bar on
' MDIParentmain and then advances it once per unit of work. Exceptions inside the exports are
' passed to FunctionMain.ErrorLog and not rethrown.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports System.Text


Partial Public Class frm_calculetor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DgvOld picks the PDF layout. For DataGridView8, columns are split across two pages when the
    ''' grid is wide. For DataGridView11, one table keeps the grid's cell colors and reformats
    ''' column 3. When DgvOld is Nothing, one plain table is written with larger fonts. Cell colors
    ''' are read from DgvOld.Rows by position, so dt rows must be in the same order as the grid
    ''' rows.
    ''' </summary>
    Private Sub ExportPDF(Path As String, dt As DataTable, dgvcol As List(Of DataGridViewColumn), DgvOld As DataGridView)

        ' The extension is added only when ".pdf" appears nowhere in Path, so "a.pdfx" stays as it
        ' is.
        If Path.Contains(".pdf") = False Then
            Path = Path & ".pdf"
        End If
        ' Rows plus one, where the extra step is the tick after doc.Close. The DataGridView8
        ' branch may double this before it starts.
        MDIParentmain.ToolStripProgressBar1.Maximum = dt.Rows.Count + 1

        Dim documentProp As New Rectangle(288, 144)
        Dim doc As New Document(documentProp, 10, 10, 10, 10)
        ' The size set here replaces the 288x144 rectangle before Open, so the first page is
        ' landscape A4.
        doc.SetPageSize(PageSize.A4.Rotate)
        ' FileMode.Create overwrites an existing file. The stream is handed to the writer and is
        ' finished by doc.Close.
        PdfWriter.GetInstance(doc, New FileStream(Path, FileMode.Create))
        doc.Open()
        '============Set Font=================
        Dim tahoma As BaseFont = BaseFont.CreateFont("C:\WINDOWS\Fonts\tahoma.ttf", BaseFont.IDENTITY_H, False)
        ' Both body and header use 7 point Tahoma, and only the weight differs. The Nothing branch
        ' makes its own 9 point fonts.
        Dim fontHead As Font = New iTextSharp.text.Font(tahoma, 7, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLACK)
        Dim fontBodyHM As Font = New iTextSharp.text.Font(tahoma, 7, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK)
        '============Set Font=================
        Try
            ' Any other non-Nothing grid name matches neither branch, so the document is closed
            ' with no table.
            If DgvOld IsNot Nothing Then
                If DgvOld.Name = "DataGridView8" Then
                    Dim tbl As PdfPTable
                    Dim Amt() As Single
                    Dim Cc As Integer
                    Cc = 1

                    Dim cs As DataGridViewColumn
                    Dim st As DataGridViewColumn
                    Dim Pcell As PdfPCell
                    Dim CC_1 As Integer
                    ' Pass 1 takes columns with Index up to 24 and pass 2 takes the ones above 24.
                    ' Indexes 0 to 4 are repeated on both pages. Example: with exported indexes 0
                    ' to 30, pass 1 gets 0 to 24 (25 columns) and pass 2 gets 0 to 4 plus 25 to 30
                    ' (11 columns).
                    Dim NumC1 As Integer = 24

                    ' Two passes each tick once per row, so the bar needs twice the row count.
                    If DgvOld.ColumnCount > 23 Then
                        MDIParentmain.ToolStripProgressBar1.Maximum = dt.Rows.Count * 2 + 1
                    End If

                    ' Cc is the pass number. With more than 23 grid columns it steps by 1, giving
                    ' passes 1 and 2. Otherwise it steps by 2, so only pass 1 runs.
                    While Cc <= 2
                        CC_1 = 0
                        Dim cell As PdfPCell

                        ' The first sweep only counts this pass's columns so the width array can
                        ' be sized. The second sweep fills it, and both must use the same test.
                        For Each st In dgvcol
                            If Cc = 1 And (st.Index <= NumC1 Or st.Index <= 4) Then
                                CC_1 += 1
                            End If
                            If Cc = 2 And (st.Index > NumC1 Or st.Index <= 4) Then
                                CC_1 += 1
                            End If
                        Next

                        ReDim Amt(CC_1 - 1)
                        CC_1 = 0
                        For Each st In dgvcol
                            If Cc = 1 And (st.Index <= NumC1 Or st.Index <= 4) Then
                                ' Grid pixel widths act as relative weights. SetWidths scales them
                                ' to the 800 point total, so widths 50 and 150 become 200 and 600
                                ' points.
                                Amt(CC_1) = st.Width
                                CC_1 += 1
                            End If
                            If Cc = 2 And (st.Index > NumC1 Or st.Index <= 4) Then
                                Amt(CC_1) = st.Width
                                CC_1 += 1
                            End If
                        Next
                        tbl = New PdfPTable(Amt.Length)
                        tbl.TotalWidth = 800
                        ' LockedWidth makes TotalWidth an absolute size in points instead of a
                        ' percentage of the page.
                        tbl.LockedWidth = True
                        ' An alignment of 1 means centered, in both the table and the cells below.
                        tbl.HorizontalAlignment = 1
                        tbl.DefaultCell.BorderWidth = 1

                        tbl.SpacingBefore = 2

                        tbl.SetWidths(Amt)
                        For Each st In dgvcol
                            If Cc = 1 And (st.Index <= NumC1 Or st.Index <= 4) Then
                                ' Header cells are built from the same column test as the widths,
                                ' so their count matches Amt.Length and the body starts on a new
                                ' table row.
                                cell = New PdfPCell(New Phrase(New Chunk(st.HeaderText, fontHead)))
                                cell.HorizontalAlignment = 1
                                cell.BackgroundColor = New Color(240, 240, 240)
                                tbl.AddCell(cell)
                            ElseIf Cc = 2 And (st.Index > NumC1 Or st.Index <= 4) Then
                                Pcell = New PdfPCell(New Phrase(New Chunk(st.HeaderText, fontHead)))
                                Pcell.HorizontalAlignment = 1
                                Pcell.BackgroundColor = New Color(240, 240, 240)
                                tbl.AddCell(Pcell)
                            End If

                        Next
                        ' Count follows the DataRow position and is used to read the matching
                        ' DgvOld row's cell style.
                        Dim Count As Integer = 0
                        For Each dr As DataRow In dt.Rows
                            For Each cs In dgvcol
                                Dim CellValue As String = ""
                                ' Date values use the column's DefaultCellStyle.Format. All other
                                ' values use ToString, which gives an empty string for DBNull.
                                If dr.Item(cs.Index).GetType Is GetType(Date) Then
                                    Dim dt1 As Date = dr.Item(cs.Index)
                                    CellValue = dt1.ToString(cs.DefaultCellStyle.Format)
                                Else
                                    CellValue = dr.Item(cs.Index).ToString
                                End If
                                Dim cellColor As Color
                                If Cc = 1 And (cs.Index <= NumC1 Or cs.Index <= 4) Then
                                    ' A back color that was never set converts to ARGB 0, so the
                                    ' test below leaves such cells with no fill.
                                    cellColor = New Color(DgvOld.Rows(Count).Cells(cs.Index).Style.BackColor)
                                    ' For column 18, the background is taken from the style of
                                    ' column 19 in the same row.
                                    If cs.Index = 18 Then
                                        cellColor = New Color(DgvOld.Rows(Count).Cells(cs.Index + 1).Style.BackColor)
                                    End If

                                    cell = New PdfPCell(New Phrase(CellValue, fontBodyHM))
                                    If cellColor.ToArgb <> 0 Then
                                        cell.BackgroundColor = cellColor
                                    End If

                                    cell.HorizontalAlignment = 1
                                    tbl.AddCell(cell)
                                ElseIf Cc = 2 And (cs.Index > NumC1 Or cs.Index <= 4) Then

                                    cellColor = New Color(DgvOld.Rows(Count).Cells(cs.Index).Style.BackColor)
                                    If cs.Index = 18 Then
                                        cellColor = New Color(DgvOld.Rows(Count).Cells(cs.Index + 1).Style.BackColor)
                                    End If

                                    Pcell = New PdfPCell(New Phrase(CellValue, fontBodyHM))
                                    If cellColor.ToArgb <> 0 Then
                                        Pcell.BackgroundColor = cellColor
                                    End If
                                    Pcell.HorizontalAlignment = 1

                                    tbl.AddCell(Pcell)
                                End If
                            Next
                            Count += 1


                            MDIParentmain.ToolStripProgressBar1.Value += 1
                        Next

                        ' Cc must pass 2 after the last pass, or the While loop never ends.
                        If DgvOld.ColumnCount > 23 Then
                            Cc += 1
                        End If

                        If DgvOld.ColumnCount <= 23 Then
                            Cc += 2
                        End If

                        doc.Add(tbl)
                        ' Each pass's table goes on its own page. The first pass's columns are
                        ' therefore never squeezed next to the second pass's.
                        doc.NewPage()
                    End While

                ElseIf DgvOld.Name = "DataGridView11" Then

                    Dim tbl As PdfPTable
                    ' All chosen columns go into one table with no page split, locked to 800
                    ' points.
                    tbl = New PdfPTable(dgvcol.Count)
                    tbl.TotalWidth = 800
                    tbl.LockedWidth = True
                    Dim colWidths(dgvcol.Count - 1) As Single
                    For i As Integer = 0 To colWidths.Length - 1
                        colWidths(i) = dgvcol(i).Width
                    Next

                    tbl.SetWidths(colWidths)
                    tbl.HorizontalAlignment = 1
                    tbl.DefaultCell.BorderWidth = 1

                    tbl.SpacingBefore = 2
                    For Each st As DataGridViewColumn In dgvcol
                        Dim cell As PdfPCell = New PdfPCell(New Phrase(New Chunk(st.HeaderText, fontHead)))
                        cell.HorizontalAlignment = 1
                        cell.BackgroundColor = New Color(240, 240, 240)
                        tbl.AddCell(cell)
                    Next
                    Dim Count As Integer = 0
                    For Each dr As DataRow In dt.Rows
                        For Each cs As DataGridViewColumn In dgvcol
                            Dim CellValue As String = ""
                            If dr.Item(cs.Index).GetType Is GetType(Date) Then
                                Dim dt1 As Date = dr.Item(cs.Index)
                                CellValue = dt1.ToString(cs.DefaultCellStyle.Format)
                            Else
                                CellValue = dr.Item(cs.Index).ToString
                            End If
                            ' Colors come from DgvOld at row Count, with the same unset-color and
                            ' column-18 rules as the DataGridView8 branch.
                            Dim cellColor As Color = New Color(DgvOld.Rows(Count).Cells(cs.Index).Style.BackColor)
                            If cs.Index = 18 Then
                                cellColor = New Color(DgvOld.Rows(Count).Cells(cs.Index + 1).Style.BackColor)
                            End If

                            Dim cell As PdfPCell = Nothing
                            ' Column 3 is written from its raw ToString text passed through
                            ' ChangeDateCultureStrMonth, and CellValue is not used. If that text
                            ' does not match "MMMM yyyy", the parse throws, the outer Catch logs
                            ' it, and the table is never added.
                            If cs.Index = 3 Then
                                cell = New PdfPCell(New Phrase(ChangeDateCultureStrMonth(dr.Item(cs.Index).ToString), fontBodyHM))
                            Else
                                cell = New PdfPCell(New Phrase(CellValue, fontBodyHM))
                            End If
                            If cellColor.ToArgb <> 0 Then
                                cell.BackgroundColor = cellColor
                            End If
                            cell.HorizontalAlignment = 1
                            tbl.AddCell(cell)
                        Next
                        Count += 1


                        MDIParentmain.ToolStripProgressBar1.Value += 1
                    Next
                    doc.Add(tbl)
                End If
            Else ' DgvOld
                ' With no source grid there are no cell colors and no row counter. Only values and
                ' headers are written.
                Dim tbl As PdfPTable
                Dim fontBodyHMB As Font = New iTextSharp.text.Font(tahoma, 9, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLACK)
                Dim fontBodyHM2 As Font = New iTextSharp.text.Font(tahoma, 9, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK)
                tbl = New PdfPTable(dgvcol.Count)
                ' More than 15 columns get 800 points and 15 or fewer get 650, with widths scaled
                ' the same way as above.
                If dgvcol.Count > 15 Then
                    tbl.TotalWidth = 800
                End If
                If dgvcol.Count <= 15 Then
                    tbl.TotalWidth = 650
                End If

                tbl.LockedWidth = True
                Dim colWidths(dgvcol.Count - 1) As Single
                For i As Integer = 0 To colWidths.Length - 1
                    colWidths(i) = dgvcol(i).Width
                Next

                tbl.SetWidths(colWidths)
                tbl.HorizontalAlignment = 1
                tbl.DefaultCell.BorderWidth = 1

                tbl.SpacingBefore = 2
                For Each st As DataGridViewColumn In dgvcol
                    Dim cell As PdfPCell = New PdfPCell(New Phrase(New Chunk(st.HeaderText, fontBodyHMB)))
                    cell.HorizontalAlignment = 1
                    cell.BackgroundColor = New Color(240, 240, 240)
                    tbl.AddCell(cell)
                Next
                For Each dr As DataRow In dt.Rows
                    For Each cs As DataGridViewColumn In dgvcol
                        Dim CellValue As String = ""
                        If dr.Item(cs.Index).GetType Is GetType(Date) Then
                            Dim dt1 As Date = dr.Item(cs.Index)
                            CellValue = dt1.ToString(cs.DefaultCellStyle.Format)
                        Else
                            CellValue = dr.Item(cs.Index).ToString
                        End If
                        Dim cell As PdfPCell = New PdfPCell(New Phrase(CellValue, fontBodyHM2))
                        cell.HorizontalAlignment = 1
                        tbl.AddCell(cell)
                    Next
                    MDIParentmain.ToolStripProgressBar1.Value += 1
                Next
                doc.Add(tbl)
            End If
        Catch ex As Exception
            ' doc.Close sits after the Try, so the file is still closed after a logged error. Any
            ' table not yet added is lost.
            Call FunctionMain.ErrorLog(ex)
        End Try
        doc.Close()

        ' This is the extra step counted by the +1 in Maximum.
        MDIParentmain.ToolStripProgressBar1.Value += 1
    End Sub

    ''' <summary>
    ''' Writes a header line, then one line per row. Fields are separated by commas for "csv" and
    ''' tabs for "txt", and each field, including the last, is followed by its separator. A csv text
    ''' field holding a comma, quote or line break is quoted, its quotes doubled. Any other
    ''' Filetype writes only line breaks.
    ''' </summary>
    Private Function ExportText(_File As String, dgv As DataTable, dgvcol As List(Of DataGridViewColumn), Filetype As String)

        ' One tick per header column, one per row and one final tick. Example: 10 rows and 5
        ' columns give a Maximum of 16.
        MDIParentmain.ToolStripProgressBar1.Maximum = dgv.Rows.Count + dgvcol.Count + 1
        Try

            ' The extension check looks for "." & Filetype anywhere in the name, not only at the
            ' end.
            If _File.Contains("." & Filetype) = False Then
                _File = _File & "." & Filetype
            End If
            ' False truncates any existing file. Encoding.UTF8 makes the StreamWriter write a byte
            ' order mark first.
            Using writer As New StreamWriter(_File, False, Encoding.UTF8)
                'Export Header 
                For Each dgvColumns As DataGridViewColumn In dgvcol
                    ' Header texts are written without quoting, even in csv.
                    If Filetype = "csv" Then
                        writer.Write(dgvColumns.HeaderText & ",")
                    End If
                    If Filetype = "txt" Then
                        writer.Write(dgvColumns.HeaderText & vbTab)
                    End If

                    MDIParentmain.ToolStripProgressBar1.Value += 1
                Next
                writer.WriteLine()

                'Export Row Data
                For Each row As DataRow In dgv.Rows
                    For Each dgvColumns As DataGridViewColumn In dgvcol
                        If row.Item(dgvColumns.Index).GetType Is GetType(Date) Then


                            If Filetype = "csv" Then
                                ' CDate converts the boxed value, which is already a Date here, so
                                ' ToString can apply the column's format.
                                writer.Write(CDate(row.Item(dgvColumns.Index)).ToString(dgvColumns.DefaultCellStyle.Format) & ",")
                            End If
                            If Filetype = "txt" Then
                                writer.Write(CDate(row.Item(dgvColumns.Index)).ToString(dgvColumns.DefaultCellStyle.Format) & vbTab)
                            End If
                        Else

                            If Filetype = "csv" Then
                                Dim field As String = row.Item(dgvColumns.Index).ToString()
                                ' Example: the text a"b,c becomes "a""b,c" before its trailing
                                ' comma is added.
                                If field.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then field = """" & field.Replace("""", """""") & """"
                                writer.Write(field & ",")
                            End If
                            If Filetype = "txt" Then
                                ' txt fields are written as they are, so any tab or line break
                                ' inside a value goes into the file unchanged.
                                writer.Write(row.Item(dgvColumns.Index).ToString() & vbTab)
                            End If
                        End If
                    Next
                    writer.WriteLine()
                    MDIParentmain.ToolStripProgressBar1.Value += 1
                Next
            End Using
            ' This runs after the Using block has closed the file, so Notepad opens the complete
            ' contents. A failure to start Notepad is logged like any other error.
            System.Diagnostics.Process.Start("notepad", _File)
        Catch ex As Exception
            Call FunctionMain.ErrorLog(ex)
        End Try
        ' The final tick runs even after an error, matching the +1 in Maximum.
        MDIParentmain.ToolStripProgressBar1.Value += 1
    End Function

    ''' <summary>
    ''' Parses text such as a month name and year using the current culture, since the provider is
    ''' Nothing, and formats it back with the same pattern. Text that does not match throws
    ''' FormatException, which is not caught here.
    ''' </summary>
    Private Function ChangeDateCultureStrMonth(str As String) As String

        Dim dtm As DateTime = DateTime.ParseExact(str, "MMMM yyyy", Nothing)
        Dim tmp As String = dtm.ToString("MMMM yyyy")

        Return tmp
    End Function

    ''' <summary>
    ''' Sets the headers and widths of DataGridView8's first 16 columns. If neither radio button is
    ''' checked, the header of column 0 is left as it was. These widths total 920 and are reused by
    ''' ExportPDF as relative weights, so if all 16 columns are exported, column 3 at 115 gets 100
    ''' of the 800 points.
    ''' </summary>
    Private Sub GridCalV()
        With DataGridView8

            If RadioButton3.Checked Then
                .Columns(0).HeaderText = mdtext.m224
            End If
            If RadioButton4.Checked Then
                .Columns(0).HeaderText = mdtext.m223
            End If
            .Columns(1).HeaderText = mdtext.m203
            .Columns(2).HeaderText = mdtext.m202
            .Columns(3).HeaderText = mdtext.m221
            .Columns(4).HeaderText = mdtext.m51

            .Columns(5).HeaderText = mdtext.m310 & "{1}"

            .Columns(6).HeaderText = mdtext.m309
            .Columns(7).HeaderText = "ไม่ใช้แล้ว"
            .Columns(8).HeaderText = mdtext.m272
            .Columns(9).HeaderText = mdtext.m273

            .Columns(10).HeaderText = mdtext.m227 & "-" & mdtext.m228 & " [1]"
            .Columns(11).HeaderText = mdtext.m227 & " [1]"
            .Columns(12).HeaderText = mdtext.m228 & " [1]"
            .Columns(13).HeaderText = mdtext.m230 & " [1]"
            .Columns(14).HeaderText = mdtext.m300 & " [1]"
            .Columns(15).HeaderText = mdtext.m308 & " [1]"

            .Columns(0).Width = 50
            .Columns(1).Width = 80
            .Columns(2).Width = 70
            .Columns(3).Width = 115
            .Columns(4).Width = 55

            .Columns(5).Width = 55

            .Columns(6).Width = 40
            .Columns(7).Width = 50
            .Columns(8).Width = 50
            .Columns(9).Width = 50
            .Columns(10).Width = 65
            .Columns(11).Width = 40
            .Columns(12).Width = 40
            .Columns(13).Width = 40
            .Columns(14).Width = 40
            .Columns(15).Width = 80
        End With

    End Sub

    ''' <summary>
    ''' Sets every one of the 22 column checkboxes, col1 to col22, to Checked. Any exception is
    ''' logged, and the boxes already set stay checked.
    ''' </summary>
    Private Sub CkColulm()
        Try
            col1.CheckState = CheckState.Checked
            col2.CheckState = CheckState.Checked
            col3.CheckState = CheckState.Checked
            col4.CheckState = CheckState.Checked
            col5.CheckState = CheckState.Checked
            col6.CheckState = CheckState.Checked
            col7.CheckState = CheckState.Checked
            col8.CheckState = CheckState.Checked
            col9.CheckState = CheckState.Checked
            col10.CheckState = CheckState.Checked
            col11.CheckState = CheckState.Checked
            col12.CheckState = CheckState.Checked
            col13.CheckState = CheckState.Checked
            col14.CheckState = CheckState.Checked
            col15.CheckState = CheckState.Checked
            col16.CheckState = CheckState.Checked
            col17.CheckState = CheckState.Checked
            col18.CheckState = CheckState.Checked
            col19.CheckState = CheckState.Checked
            col20.CheckState = CheckState.Checked
            col21.CheckState = CheckState.Checked
            col22.CheckState = CheckState.Checked
        Catch ex As Exception
            Call FunctionMain.ErrorLog(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Adds three columns to DataGridView9 for the given shift. Example: NumShift 2 gives
    ''' ColShift2No1, ColShift2No2 and ColShift2No3, with headers ending in "{2}", "[2]" and "[2]".
    ''' Calling it again with the same number asks for the same names again.
    ''' </summary>
    Private Sub AddColSumShift(NumShift As Integer)
        With DataGridView9
            SetGridCalFromShiftAdd("ColShift" & NumShift & "No1", mdtext.m310 & "{" & NumShift & "}", 80, True, NumShift, DataGridView9)
            SetGridCalFromShiftAdd("ColShift" & NumShift & "No2", mdtext.m230 & "[" & NumShift & "]", 80, True, NumShift, DataGridView9)
            SetGridCalFromShiftAdd("ColShift" & NumShift & "No3", mdtext.m300 & "[" & NumShift & "]", 80, True, NumShift, DataGridView9)
        End With
    End Sub
    ''' <summary>
    ''' The two OT columns are always added. The third is added only while CheckBox4 is checked.
    ''' </summary>
    Private Sub AddColSumShiftOT()
        With DataGridView9
            SetGridColSumShiftAdd("ColShiftOTB", mdtext.m272, 80, True, DataGridView9)
            SetGridColSumShiftAdd("ColShiftOTA", mdtext.m273, 80, True, DataGridView9)
            If CheckBox4.Checked Then
                SetGridColSumShiftAdd("ColShiftOTH", mdtext.m421, 80, True, DataGridView9)
            End If

        End With

    End Sub

    ''' <summary>
    ''' Adds eight columns named "1" to "8" to DataGridView8 through SetGridCalColor, each with
    ''' False as its flag. It always returns True.
    ''' </summary>
    Private Function AddColFromColor()

        With DataGridView8
            SetGridCalColor("1", False, DataGridView8)
            SetGridCalColor("2", False, DataGridView8)
            SetGridCalColor("3", False, DataGridView8)
            SetGridCalColor("4", False, DataGridView8)
            SetGridCalColor("5", False, DataGridView8)
            SetGridCalColor("6", False, DataGridView8)
            SetGridCalColor("7", False, DataGridView8)
            SetGridCalColor("8", False, DataGridView8)

        End With
        Return True

    End Function
    ''' <summary>
    ''' Removes columns from the end until 18 remain, so indexes 0 to 17 keep their positions. A
    ''' grid with 18 or fewer columns is left as it is.
    ''' </summary>
    Private Sub Dgv8DefaultCol()
        Dim _ColumnCount As Integer = DataGridView8.ColumnCount
        If DataGridView8.ColumnCount > 18 Then
            Do While DataGridView8.ColumnCount <> 18
                DataGridView8.Columns.Remove(DataGridView8.Columns(DataGridView8.ColumnCount - 1))
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Same trimming as Dgv8DefaultCol, but DataGridView9 keeps its first 3 columns.
    ''' </summary>
    Private Sub Dgv9DefaultCol()
        Dim _ColumnCount As Integer = DataGridView9.ColumnCount
        If DataGridView9.ColumnCount > 3 Then
            Do While DataGridView9.ColumnCount <> 3
                DataGridView9.Columns.Remove(DataGridView9.Columns(DataGridView9.ColumnCount - 1))
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Adds 18 columns, Column0 to Column17. Only Column3 is typed DateTime, and the rest take the
    ''' default String type. Adding them to a table that already has these names throws before the
    ''' Try below, so the caller sees that error.
    ''' </summary>
    Private Sub IntialColumnCalShift(Dt As DataTable)
        With Dt
            .Columns.Add("Column0")
            .Columns.Add("Column1")
            .Columns.Add("Column2")
            .Columns.Add("Column3", GetType(DateTime))
            .Columns.Add("Column4")
            .Columns.Add("Column5")
            .Columns.Add("Column6")
            .Columns.Add("Column7")
            .Columns.Add("Column8")
            .Columns.Add("Column9")
            .Columns.Add("Column10")
            .Columns.Add("Column11")
            .Columns.Add("Column12")
            .Columns.Add("Column13")
            .Columns.Add("Column14")
            .Columns.Add("Column15")
            .Columns.Add("Column16")
            .Columns.Add("Column17")

        End With

        ' The checkbox labels follow the same text keys as the grid headers. col11 to col16 carry
        ' the "[1]" set, and col17 to col22 repeat it as "[2]".
        Try


            col1.Text = mdtext.m223
            col2.Text = mdtext.m203
            col3.Text = mdtext.m202
            col4.Text = mdtext.m221
            col5.Text = mdtext.m51
            col6.Text = mdtext.m226
            col7.Text = mdtext.m309
            col8.Text = mdtext.m310

            col9.Text = mdtext.m272
            col10.Text = mdtext.m273

            col11.Text = mdtext.m227 & "-" & mdtext.m228 & " [1]"
            col12.Text = mdtext.m227 & " [1]"
            col13.Text = mdtext.m228 & " [1]"
            col14.Text = mdtext.m230 & " [1]"
            col15.Text = mdtext.m300 & " [1]"
            col16.Text = mdtext.m308 & " [1]"
            col17.Text = mdtext.m227 & "-" & mdtext.m228 & " [2]"
            col18.Text = mdtext.m227 & " [2]"
            col19.Text = mdtext.m228 & " [2]"
            col20.Text = mdtext.m230 & " [2]"
            col21.Text = mdtext.m300 & " [2]"
            col22.Text = mdtext.m308 & " [2]"
        Catch ex As Exception
            Call FunctionMain.ErrorLog(ex)
        End Try

    End Sub

End Class
