' Exports the rows of the grid dgv either to an Excel workbook through Office interop or to a
' plain text file. TestExportNew and StartExpNew take the columns to export, and their order, from
' the items of ListBox2. Each ListBox2 entry is matched to a grid column by header text. Grid
' columns 0, 4 and 5 get special formatting driven by form controls: a padded number, a date that
' can be split into date and time, and a padded device number. ExportToExcel instead copies every
' grid column in grid order without those rules, while the text export builds each line through
' SpaceFront, SpaceBetween and SpaceBack and writes it to the path in My.Settings.strex.
Imports System.IO
Imports System.Globalization
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop.Excel
Imports System.Threading
Imports System.Data.Odbc
Imports Microsoft.Win32
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Partial Public Class Gardezo_exporttxt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a workbook with a header row in row 1 and one sheet row per grid row from row 2,
    ''' saves it to path, and leaves Excel open and visible. There is no Catch, so an exception
    ''' passes to the caller after Finally has quit the hidden Excel instance and restored the
    ''' culture.
    ''' </summary>
    Private Function TestExportNew(ByVal path As String)
        Dim objExcel As New Microsoft.Office.Interop.Excel.Application
        Dim str(dgv.Rows.Count - 1) As String
        Dim tmpstr As String = ""
        Dim objBook As Microsoft.Office.Interop.Excel.Workbook
        Dim objSheets As Microsoft.Office.Interop.Excel.Worksheet
        Dim saveDir As String
        Dim msg As String
        Dim i As Integer

        ' The user's culture is kept so dates can still be formatted with it after the thread
        ' switches to en-US, and so Finally can restore it.
        Dim oldCI As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture

        Dim objThread As System.Threading.Thread

        objThread = System.Threading.Thread.CurrentThread

        objThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        ' bShown records that Excel was handed to the user; while it stays False, Finally quits
        ' the Excel instance so no hidden process is left running.
        Dim bShown As Boolean = False
        Try

        objBook = objExcel.Workbooks.Add()
        objSheets = objBook.ActiveSheet

        Dim col As Integer
        Dim SplDotText() As String
        Dim chkCheckbox As Boolean = False
        Dim TimeCol As String
        Dim countTimeCol As Integer
        Dim ListbTmp() As String
        Dim col2 As Integer
        ' ListBox2 holds the header texts to export, in output order; copying them to an array
        ' fixes that order for both the header row and the data loop.
        ReDim ListbTmp(0 To ListBox2.Items.Count - 1)
        For col2 = 0 To ListBox2.Items.Count - 1
            ListbTmp(col2) = ListBox2.Items.Item(col2).ToString
        Next
        For col = 0 To ListbTmp.Length - 1
            ' When the date column (grid column 4) is chosen and CheckBox2 asks for split date and
            ' time, its header is split at "/" into two cells. chkCheckbox then makes every later
            ' header land one column further right. Example: entries [A, date header, B] put A in
            ' column 1, the two date parts in columns 2 and 3, and B in column 4.
            If ListbTmp(col) = dgv.Columns(4).HeaderText And CheckBox2.CheckState = CheckState.Checked Then
                SplDotText = ListbTmp(col).Split("/")
                chkCheckbox = True
                ' RadioButton15 puts the text before the slash first and RadioButton16 swaps the
                ' two; colons are removed from the part after the slash.
                If RadioButton15.Checked = True Then
                    objExcel.Cells(1, col + 1) = SplDotText(0).Trim
                    objExcel.Cells(1, col + 2) = SplDotText(1).Trim.Replace(":", "")
                End If
                If RadioButton16.Checked = True Then
                    objExcel.Cells(1, col + 1) = SplDotText(1).Trim.Replace(":", "")
                    objExcel.Cells(1, col + 2) = SplDotText(0).Trim
                End If
            ElseIf chkCheckbox = True Then
                ' Cells are set to text format ("@") before writing, so Excel keeps the value as
                ' written instead of converting it.
                objExcel.Cells(1, col + 2).NumberFormat = "@"
                objExcel.Cells(1, col + 2) = ListbTmp(col)
            Else
                objExcel.Cells(1, col + 1).NumberFormat = "@"
                objExcel.Cells(1, col + 1) = ListbTmp(col)
            End If
        Next
        ' The shift flag is cleared here because the data loop sets it again on each row when it
        ' reaches the date column.
        chkCheckbox = False
        ProgressBar1.Visible = True
        ' The bar advances by one per grid row, so its maximum is the row count.
        ProgressBar1.Maximum = dgv.Rows.Count
        ProgressBar1.Value = 0
        Dim spacetext As String = ""
        Dim row As Integer
        ' i is the last entry index; with an empty ListBox2 it is -1, nothing is written or saved,
        ' and Finally quits Excel.
        i = ListbTmp.Length - 1
        If i >= 0 Then
            For row = 0 To dgv.Rows.Count - 1
                For col2 = 0 To i
                    For Each column1 As DataGridViewColumn In dgv.Columns
                        ' Each entry is matched to the first grid column whose header text equals
                        ' it, and Exit For stops the search. A duplicated header therefore
                        ' resolves to the leftmost column, and an entry matching no column leaves
                        ' its cell empty.
                        If column1.HeaderText.ToString = ListbTmp(col2) Then
                            '//-----------+++++++++++เช็ค EmployeeCode+++++++++++++-------------//
                            If column1.Index = 0 Then
                                Dim EMPCODE As Long
                                ' The grid value is converted to Long, so the employee code cell
                                ' must hold a number. The format is "#" followed by TextBox4's
                                ' text: with "00000", 42 becomes "00042".
                                EMPCODE = dgv.Item(column1.Index, row).Value
                                Dim space As String = EMPCODE.ToString("#" & TextBox4.Text.Trim)
                                ' After the split date column on this row, every value moves one
                                ' column right to stay under its header.
                                If chkCheckbox = True Then
                                    objExcel.Cells(row + 2, col2 + 2).NumberFormat = "@"
                                    objExcel.Cells(row + 2, col2 + 2) = space
                                Else
                                    objExcel.Cells(row + 2, col2 + 1).NumberFormat = "@"
                                    objExcel.Cells(row + 2, col2 + 1) = space
                                End If
                            ElseIf column1.Index = 4 Then
                                '//-----------+++++++++++เช็ค Date+++++++++++++-------------//
                                Dim dt As Date = dgv.Item(column1.Index, row).Value
                                Dim dtg As String = ""
                                ' With split output, the date part uses the format in TextBox2 and
                                ' the time part the format in comboBox2, both under the en-US
                                ' thread culture. They always go to col2+1 and col2+2, and the
                                ' flag shifts the rest of the row.
                                If CheckBox2.CheckState = CheckState.Checked Then
                                    chkCheckbox = True
                                    Dim datepart As String = dt.ToString(TextBox2.Text)
                                    Dim timepart As String = dt.ToString(comboBox2.Text)
                                    If RadioButton15.Checked = True Then
                                        objExcel.Cells(row + 2, col2 + 1).NumberFormat = "@"
                                        objExcel.Cells(row + 2, col2 + 2).NumberFormat = "@"
                                        objExcel.Cells(row + 2, col2 + 1) = datepart
                                        objExcel.Cells(row + 2, col2 + 2) = timepart
                                    End If
                                    If RadioButton16.Checked = True Then
                                        objExcel.Cells(row + 2, col2 + 1).NumberFormat = "@"
                                        objExcel.Cells(row + 2, col2 + 2).NumberFormat = "@"
                                        objExcel.Cells(row + 2, col2 + 1) = timepart
                                        objExcel.Cells(row + 2, col2 + 2) = datepart
                                    End If
                                Else
                                    ' Without splitting, _td = 2 selects the short date pattern
                                    ' and any other value uses the custom format in TextBox6; both
                                    ' format with the saved user culture oldCI rather than en-US.
                                    If _td = 2 Then
                                        dtg = dt.ToString("d", oldCI)
                                    End If
                                    If _td <> 2 Then
                                        dtg = dt.ToString(TextBox6.Text, oldCI)
                                    End If
                                    objExcel.Cells(row + 2, col2 + 1).NumberFormat = "@"
                                    objExcel.Cells(row + 2, col2 + 1) = dtg
                                End If
                            ElseIf column1.Index = 5 And vDeviceEnable Then
                                '//-----------+++++++++++เช็ค เครื่อง+++++++++++++-------------//
                                Dim EMPCODE2 As Long
                                ' Device column 5 is padded only when vDeviceEnable is set;
                                ' otherwise it falls to the generic branch below. The format is
                                ' "#" plus txtFdevice's text, as for the employee code.
                                EMPCODE2 = dgv.Item(column1.Index, row).Value
                                Dim mac As String = EMPCODE2.ToString("#" & txtFdevice.Text.Trim)
                                If chkCheckbox = True Then
                                    objExcel.Cells(row + 2, col2 + 2).NumberFormat = "@"
                                    objExcel.Cells(row + 2, col2 + 2) = mac
                                Else
                                    objExcel.Cells(row + 2, col2 + 1).NumberFormat = "@"
                                    objExcel.Cells(row + 2, col2 + 1) = mac
                                End If
                            Else
                                '//-----------+++++++++++เช็คอื่นๆ+++++++++++++-------------//
                                Dim othertext As String = dgv.Item(column1.Index, row).Value.ToString
                                ' Any other column is written as its value's text, shifted by the
                                ' same flag as the other branches.
                                If chkCheckbox = True Then
                                    objExcel.Cells(row + 2, col2 + 2).NumberFormat = "@"
                                    objExcel.Cells(row + 2, col2 + 2) = othertext
                                Else
                                    objExcel.Cells(row + 2, col2 + 1).NumberFormat = "@"
                                    objExcel.Cells(row + 2, col2 + 1) = othertext
                                End If
                            End If
                            Exit For
                        End If
                    Next
                Next
                ' Reset before the next row, so the shift only applies to cells to the right of
                ' the date column on the same row.
                chkCheckbox = False
                ProgressBar1.Value = ProgressBar1.Value + 1
            Next
            ProgressBar1.Visible = False
            objSheets.Columns.AutoFit()
            Dim bCanOverwrite As Boolean = False
            Try
                Dim oFile2 As System.IO.FileStream

                ' OpenWrite creates the file if it is absent, so the Exists check below then finds
                ' it. If the file is locked by another process, the exception is caught and the
                ' export stops with a message.
                oFile2 = System.IO.File.OpenWrite(path)
                oFile2.Close()
            Catch ex As Exception
                bCanOverwrite = False
                MsgBox(ex.Message)
                ' Exit Function still runs Finally, which quits Excel and restores the culture.
                Exit Function
            End Try
            ' Deleting first lets SaveAs write the new file without Excel asking whether to
            ' replace it.
            If System.IO.File.Exists(path) Then
                System.IO.File.Delete(path)
            End If
            objBook.SaveAs(path)
            ' Once visible, Excel belongs to the user, so bShown stops Finally from quitting it;
            ' the references are then passed to releaseObject.
            objExcel.Visible = True
            bShown = True
            releaseObject(objExcel)
            releaseObject(objBook)
            releaseObject(objSheets)
        End If
        Finally
            If Not bShown Then
                objExcel.DisplayAlerts = False
                objExcel.Quit()
                releaseObject(objExcel)
            End If
            ' Restored on every exit path, including the early exit and exceptions.
            objThread.CurrentCulture = oldCI
        End Try
    End Function
    ''' <summary>
    ''' Copies every grid column, in grid order and with no ListBox2 selection or formatting rules,
    ''' into a DataTable and then into a new workbook saved at path and shown in Excel. Returns
    ''' False straight away when the grid has no columns or no rows; other errors are reported in a
    ''' message box instead of being thrown.
    ''' </summary>
    Private Function ExportToExcel(ByVal path As String) As Boolean
        Dim oldCulture As CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        Dim oExcel As Microsoft.Office.Interop.Excel.Application = Nothing
        Try
            If dgv.Columns.Count = 0 Or dgv.Rows.Count = 0 Then
                Return False
            End If

            Dim dsexcel As DataSet = New DataSet
            dsexcel.Tables.Add()
            For i As Integer = 0 To dgv.ColumnCount - 1
                Try
                    ' A header text the DataTable cannot take as a name, such as a duplicate,
                    ' raises an exception; the column is then added under its index converted to a
                    ' name, for example "3".
                    dsexcel.Tables(0).Columns.Add(dgv.Columns(i).HeaderText.ToString)
                Catch ex2 As Exception
                    dsexcel.Tables(0).Columns.Add(i)
                End Try
            Next

            For r As Integer = 0 To dgv.RowCount - 1
                Dim NewDR As DataRow = dsexcel.Tables(0).NewRow
                For c As Integer = 0 To dgv.Columns.Count - 1
                    ' Cells are copied by position, so DataTable column c holds grid column c.
                    NewDR.Item(c) = dgv.Rows(r).Cells(c).Value
                Next
                dsexcel.Tables(0).Rows.Add(NewDR)
            Next
            oExcel = New Microsoft.Office.Interop.Excel.Application
            Dim ot As System.Threading.Thread
            ot = System.Threading.Thread.CurrentThread
            ' The culture switch comes after the DataSet copy, so only the Excel calls run under
            ' en-US; Finally restores oldCulture.
            ot.CurrentCulture = New CultureInfo("en-US")
            Dim oBook As Microsoft.Office.Interop.Excel.Workbook
            oBook = oExcel.Workbooks.Add()

            Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet
            oSheet = oBook.ActiveSheet
            Dim objSheet As Microsoft.Office.Interop.Excel.Worksheet = oSheet
            Dim objDataTable As System.Data.DataTable
            Dim dc1 As System.Data.DataColumn
            Dim dr As System.Data.DataRow
            Dim aCount, cCount, lCount As Integer
            objDataTable = dsexcel.Tables(0)
            aCount = 0
            For Each dc1 In objDataTable.Columns
                aCount = aCount + 1
                ' Each header cell gets the column name, taken from the grid header text.
                oExcel.Cells(1, aCount) = dc1.ColumnName
            Next
            lCount = 0
            For Each dr In objDataTable.Rows
                lCount = lCount + 1
                aCount = 0
                For Each dc1 In objDataTable.Columns
                    aCount = aCount + 1
                    ' Data starts in row 2 under the header, and each cell is set to text format
                    ' before its value is assigned.
                    oExcel.Cells(lCount + 1, aCount).NumberFormat = "@"
                    oExcel.Cells(lCount + 1, aCount) = dr.Item(dc1.ColumnName)
                Next
            Next
            objSheet = Nothing
            oSheet.Columns.AutoFit()
            Dim bCanOverwrite As Boolean = False
            Try
                Dim oFile2 As System.IO.FileStream

                ' Unlike TestExportNew, a failed write check is ignored here; if the file is
                ' locked, the Delete or SaveAs below throws and the outer Catch reports it.
                oFile2 = System.IO.File.OpenWrite(path)
                oFile2.Close()
            Catch ex As Exception
                bCanOverwrite = False
            End Try

            If System.IO.File.Exists(path) Then
                System.IO.File.Delete(path)
            End If

            oBook.SaveAs(path)
            ' After saving, the path is opened again in the same Excel instance, which is then
            ' made visible.
            oExcel.Workbooks.Open(path)
            oExcel.Visible = True
        Catch ex As Exception
            ' Excel is quit only when it was never made visible, so an instance already shown to
            ' the user is left open.
            If oExcel IsNot Nothing AndAlso Not oExcel.Visible Then
                oExcel.DisplayAlerts = False
                oExcel.Quit()
                releaseObject(oExcel)
            End If
            MsgBox(ex.Message)
        Finally
            System.Threading.Thread.CurrentThread.CurrentCulture = oldCulture
        End Try

    End Function
    ''' <summary>
    ''' Writes the grid as a text file, one line per grid row, with columns chosen and ordered by
    ''' ListBox2. Each value is placed into the line being built through SpaceFront, SpaceBetween or
    ''' SpaceBack. The file goes to the path in My.Settings.strex and can then be opened in Notepad.
    ''' </summary>
    Private Sub StartExpNew(ByVal Listb)
        Dim str(dgv.Rows.Count - 1) As String
        Try
            ' Every slot starts as an empty string, so rows that are never filled are skipped by
            ' the writer.
            For r As Integer = 0 To str.Count - 1
                str(r) = ""
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Dim ListbTmp() As String
        Dim col2 As Integer
        ReDim ListbTmp(0 To ListBox2.Items.Count - 1)
        For col2 = 0 To ListBox2.Items.Count - 1
            ListbTmp(col2) = ListBox2.Items.Item(col2).ToString
        Next
        Dim textfile As String = ""
        Dim lastCol As Integer = ListbTmp.Length - 1
        Dim col As Integer
        ' With an empty ListBox2, nothing is built or written.
        If Not lastCol < 0 Then
            For row As Integer = 0 To dgv.Rows.Count - 1
                For col = 0 To lastCol
                    For Each column1 As DataGridViewColumn In dgv.Columns
                        If column1.HeaderText.ToString = ListbTmp(col) Then
                            '//-----------+++++++++++เช็ค EmployeeCode+++++++++++++-------------//
                            If column1.Index = 0 Then
                                Dim EMPCODE As Long
                                EMPCODE = dgv.Item(column1.Index, row).Value
                                Dim space As String = EMPCODE.ToString("#" & TextBox4.Text.Trim)
                                ' Which helpers run depends on the entry's position. The first
                                ' entry calls SpaceFront and, unless it is also the last,
                                ' SpaceBetween; middle entries call SpaceBetween; the last, when
                                ' not first, calls SpaceBack. With three entries: 0 gets Front and
                                ' Between, 1 gets Between, 2 gets Back; with one entry only
                                ' SpaceFront runs.
                                If col = 0 Then
                                    Call SpaceFront(col, space, textfile)
                                End If
                                If col <> ListbTmp.Length - 1 Then
                                    Call SpaceBetween(col, space, textfile)
                                End If
                                If col = ListbTmp.Length - 1 And col <> 0 Then
                                    Call SpaceBack(col, space, textfile)
                                End If
                            ElseIf column1.Index = 4 Then

                                '//-----------+++++++++++เช็ค Date+++++++++++++-------------//
                                Dim dt As Date = dgv.Item(column1.Index, row).Value
                                Dim dtg As String = ""

                                ' In the text file, split date and time share one field: the two
                                ' parts are joined by as many spaces as TextBox7 holds, converted
                                ' to Integer, in the order chosen by RadioButton15 or
                                ' RadioButton16.
                                If CheckBox2.CheckState = CheckState.Checked Then
                                    Dim datepart As String = dt.ToString(TextBox2.Text)
                                    Dim timepart As String = dt.ToString(comboBox2.Text)
                                    Dim spaceint As Integer = TextBox7.Text
                                    If RadioButton15.Checked = True Then
                                        dtg = datepart & Space(spaceint) & timepart
                                    End If
                                    If RadioButton16.Checked = True Then
                                        dtg = timepart & Space(spaceint) & datepart
                                    End If
                                Else
                                    ' No culture switch happens in this routine, so both the short
                                    ' date and the TextBox6 format use the current thread culture.
                                    If _td = 2 Then
                                        dtg = FormatDateTime(dt, Microsoft.VisualBasic.DateFormat.ShortDate)
                                    End If
                                    If _td <> 2 Then
                                        dtg = dt.ToString(TextBox6.Text)
                                    End If
                                End If
                                If col = 0 Then
                                    Call SpaceFront(col, dtg, textfile)
                                End If
                                If col <> ListbTmp.Length - 1 Then
                                    Call SpaceBetween(col, dtg, textfile)
                                End If
                                If col = ListbTmp.Length - 1 And col <> 0 Then
                                    Call SpaceBack(col, dtg, textfile)
                                End If
                            ElseIf column1.Index = 5 And vDeviceEnable Then
                                '//-----------+++++++++++เช็ค เครื่อง+++++++++++++-------------//
                                Dim EMPCODE2 As Long
                                ' As in the Excel export, the device column is padded with
                                ' txtFdevice's format only when vDeviceEnable is set.
                                EMPCODE2 = dgv.Item(column1.Index, row).Value
                                Dim dev As String = EMPCODE2.ToString("#" & txtFdevice.Text.Trim)
                                If col = 0 Then
                                    Call SpaceFront(col, dev, textfile)
                                End If
                                If col <> ListbTmp.Length - 1 Then
                                    Call SpaceBetween(col, dev, textfile)
                                End If
                                If col = ListbTmp.Length - 1 And col <> 0 Then
                                    Call SpaceBack(col, dev, textfile)
                                End If
                            Else
                                '//-----------+++++++++++เช็คอื่นๆ+++++++++++++-------------//
                                Dim pp As String = dgv.Item(column1.Index, row).Value.ToString
                                If col = 0 Then
                                    Call SpaceFront(col, pp, textfile)
                                End If
                                If col <> ListbTmp.Length - 1 Then
                                    Call SpaceBetween(col, pp, textfile)
                                End If
                                If col = ListbTmp.Length - 1 And col <> 0 Then
                                    Call SpaceBack(col, pp, textfile)
                                End If
                            End If
                            Exit For
                        End If
                    Next
                Next
                ' The finished line is stored by row index, and textfile is cleared for the next
                ' row.
                str(row) = textfile
                textfile = ""
            Next
            Try
                ' With RadioButton5, the target path is first taken from Txtdir through SplitName
                ' and stored in My.Settings.strex; otherwise the stored path is used as is.
                If RadioButton5.Checked = True Then My.Settings.strex = SplitName(Txtdir.Text.Trim)
                ' A StreamWriter given only a path replaces any existing file. Empty lines are not
                ' written, and a failure to open or close the file is shown in a message box.
                Dim delimitedText As New IO.StreamWriter(My.Settings.strex)
                For r As Integer = 0 To dgv.Rows.Count - 1
                    Try
                        If str(r) <> "" Then
                            delimitedText.WriteLine(str(r))
                        End If

                    Catch ex As Exception

                    End Try
                Next
                delimitedText.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            ' CheckBox1 opens the written file in Notepad when RadioButton1, RadioButton5 or
            ' RadioButton4 is chosen; a failure to start Notepad is ignored.
            If CheckBox1.Checked = True Then
                If RadioButton1.Checked = True Or RadioButton5.Checked = True Then
                    Try
                        System.Diagnostics.Process.Start("notepad", My.Settings.strex)
                    Catch ex As Exception

                    End Try

                End If
                If RadioButton4.Checked = True Then
                    Try
                        System.Diagnostics.Process.Start("notepad", My.Settings.strex)
                    Catch ex As Exception
                    End Try
                End If
            End If
        End If
    End Sub

End Class
