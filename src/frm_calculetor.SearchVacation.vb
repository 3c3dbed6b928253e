' Lists leave or special-day records whose start date falls between the two date pickers, keeps
' only employees checked in the list box, and adds them to a grid. It also adds two
' hour-and-minute strings and exports a DataTable to an Excel workbook through Office Interop. The
' search shows a progress panel and disables the search button while rows are processed, then
' restores both. It stops its worker thread when RsetThread is set. The export reads each row's
' values by the index of the matching grid column, so the table and grid columns must line up.
Imports System.Data.OleDb
Imports System.Reflection
Imports Microsoft.Office.Interop
Imports System.Globalization
Imports System.Threading
Imports System.Management
Imports Newtonsoft.Json


Partial Public Class frm_calculetor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the grid rows for the search, choosing the first column's header text from whichever
    ''' radio button is checked.
    ''' </summary>
    Private Sub xSeachVocation()
        If RadioButton3.Checked Then
            DataGridView4.Columns(0).HeaderText = mdtext.m224
        End If

        If RadioButton4.Checked Then
            DataGridView4.Columns(0).HeaderText = mdtext.m223
        End If
        ' Joins each employee to their default department, their special-day rows by badge number,
        ' and the leave class whose report symbol matches the row's symbol.
        Dim Stext As String = "   SELECT USERINFO.Badgenumber, USERINFO.SSN, USERINFO.Name, USER_SPEDAY.STARTSPECDAY, USER_SPEDAY.ENDSPECDAY, USER_SPEDAY.YUANYING, USER_SPEDAY.DATE, USER_SPEDAY.SPCHECK, USER_SPEDAY.SPVALUE, USER_SPEDAY.TStart, USER_SPEDAY.TStop, LEAVECLASS.LEAVENAME, LEAVECLASS.REPORTSYMBOL, DEPARTMENTS.DEPTNAME, DEPARTMENTS.DEPTID"
        Stext &= " FROM ((USERINFO INNER JOIN DEPARTMENTS ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID) INNER JOIN USER_SPEDAY ON USERINFO.Badgenumber = USER_SPEDAY.Badgenumber) INNER JOIN LEAVECLASS ON USER_SPEDAY.REPORTSYMBL = LEAVECLASS.REPORTSYMBOL"
        Stext &= " WHERE USER_SPEDAY.STARTSPECDAY between @TIME1 and @TIME2"

        ' The named values feed the @TIME1 and @TIME2 placeholders, so the BETWEEN range includes
        ' both picker values.
        Dim values As New Dictionary(Of String, Object)
        values.Add("@TIME1", DateTimePicker1.Value)
        values.Add("@TIME2", DateTimePicker2.Value)

        Try
            Dim dtLog As DataTable = GetDataWithDate(Stext, values)
            If dtLog Is Nothing Then Return
            ' The progress panel and disabled button appear only when the query returned rows.
            If dtLog.Rows.Count <> 0 Then
                SetPanelvisible(True, Panel4)
                SetButtonEnable(False, btsearh)
                For Each i In CheckedListBox1.CheckedIndices
                    ' CheckedIndices also lists indeterminate items, so this test keeps only fully
                    ' checked ones.
                    If CheckedListBox1.GetItemCheckState(i) = CheckState.Checked Then

                        ' Each checked employee scans every returned row, so the work grows with
                        ' checked items times rows.
                        For j As Integer = 0 To dtLog.Rows.Count - 1
                            If dtLog.Rows(j).Item("Badgenumber").ToString = cutstring(CheckedListBox1.Items(i)).ToString Then
                                Dim badgenumber As String
                                Dim enrollnumber As String
                                Dim YearMonth As String
                                Dim SpecDay As DateTime
                                Dim GenDate As DateTime
                                Dim TStart As String
                                Dim TStop As String

                                ' Each field is read on its own guard, so a value that cannot be
                                ' converted, such as a DBNull, becomes an empty string instead of
                                ' dropping the row.
                                Try
                                    badgenumber = dtLog.Rows(j).Item("Badgenumber")
                                Catch ex As Exception
                                    badgenumber = ""
                                End Try

                                Try
                                    enrollnumber = dtLog.Rows(j).Item("NAME")
                                Catch ex As Exception
                                    enrollnumber = ""
                                End Try

                                Try
                                    YearMonth = dtLog.Rows(j).Item("YUANYING")
                                Catch ex As Exception
                                    YearMonth = ""
                                End Try

                                Dim LEAVENAME As String
                                Try
                                    LEAVENAME = dtLog.Rows(j).Item("LEAVENAME")
                                Catch ex As Exception
                                    LEAVENAME = ""
                                End Try

                                Try
                                    SpecDay = CDate(dtLog.Rows(j).Item("STARTSPECDAY"))
                                Catch ex As Exception
                                    ' Nothing for a DateTime gives DateTime.MinValue, which is
                                    ' what reaches the grid when the start date is missing.
                                    SpecDay = Nothing
                                End Try

                                Try
                                    GenDate = CDate(dtLog.Rows(j).Item("ENDSPECDAY"))
                                Catch ex As Exception
                                    GenDate = Nothing
                                End Try

                                Try
                                    TStart = dtLog.Rows(j).Item("TStart")
                                Catch ex As Exception
                                    TStart = ""
                                End Try

                                Try
                                    TStop = dtLog.Rows(j).Item("TStop")
                                Catch ex As Exception
                                    TStop = ""
                                End Try

                                Try
                                    SetLabelbox(enrollnumber, Label7)
                                Catch ex As Exception

                                End Try

                                Try
                                    vSetGridViewVocation(badgenumber, enrollnumber, LEAVENAME, SpecDay, GenDate, TStart, TStop, YearMonth, DataGridView4)
                                Catch ex As Exception
                                    ErrorLog(ex)
                                End Try

                                ' When a reset is requested, the panel and button are restored
                                ' before the thread is aborted, because the cleanup after the
                                ' loops will not run.
                                If RsetThread = True Then
                                    SetPanelvisible(False, Panel4)
                                    SetButtonEnable(True, btsearh)
                                    newThread.Abort()
                                End If

                            End If
                        Next
                    End If
                Next
            End If
            ' Restores the panel and button after a normal finish, including when no rows matched.
            Try
                SetPanelvisible(False, Panel4)
                SetButtonEnable(True, btsearh)
            Catch ex As Exception
                ErrorLog(ex)
            End Try
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        ' Disconnects after the search body finishes, whether it completed or an error was logged.
        MDIParentmain.DisConnectDB()
    End Sub

    ' Function to get sum of specific day time
    ' Parameter: time 1 (string) - time 2 (string)
    ' Return value: new time
    Function GetTimeSum(ByVal dt1 As String, ByVal dt2 As String) As String
        ' Expects "h:mm" or "hh:mm" strings. When either side is empty or Nothing, the other is
        ' returned unchanged.
        Dim result As String = ""
        Dim value1, value2, total1, total2, temp As Integer
        If dt1 Is Nothing Then dt1 = ""
        If dt2 Is Nothing Then dt2 = ""

        ' If time 1 is empty
        If dt1 = "" Then
            Return dt2
        End If

        ' If time 2 is empty
        If dt1 <> "" And dt2 = "" Then
            Return dt1
        End If

        ' The text after the first colon is the minutes and the text before it is the hours.
        ' Without a colon the hour Substring gets a length of -1 and throws.
        total1 = CInt(dt1.Substring(dt1.IndexOf(":") + 1))
        total2 = CInt(dt2.Substring(dt2.IndexOf(":") + 1))

        value1 = CInt(dt1.Substring(0, dt1.IndexOf(":")))
        value2 = CInt(dt2.Substring(0, dt2.IndexOf(":")))
        Dim hour As Integer = value1
        Dim minute As Integer = 0
        temp = 0
        ' Carries one hour when the minutes overflow. For "01:45" plus "02:30": 45+30=75, temp=15,
        ' hour=2, minute=30-15=15, then hour=2+2=4, giving "04:15". With both minute parts under
        ' 60, one carry is enough.
        If total1 + total2 >= 60 Then
            temp = 60 - total1
            hour = hour + 1
            minute = total2 - temp
        Else
            minute = total1 + total2
        End If

        hour = hour + value2
        Dim h As String = ""
        Dim m As String = ""
        ' Pads single digits to two, so 1 hour and 8 minutes becomes "01:08". Hours of 100 or more
        ' keep all their digits.
        If hour.ToString.Length = 1 Then
            h = "0" & hour
        Else
            h = hour.ToString
        End If

        If minute.ToString.Length = 1 Then
            m = "0" & minute
        Else
            m = minute.ToString
        End If
        result = h & ":" & m
        Return result
    End Function


    ''' <summary>
    ''' Writes the headers of the given grid columns to row 1, then one sheet row per DataTable row,
    ''' saves to f, and leaves Excel open for the user.
    ''' </summary>
    Private Sub export(ByVal f As String, ByVal dt As DataTable, ByVal dgvcol As List(Of DataGridViewColumn), ByVal Filetype As String)
        Cursor.Current = Cursors.WaitCursor
        ' One progress step per header, one per data row, and one final step before saving.
        MDIParentmain.ToolStripProgressBar1.Maximum = dt.Rows.Count + dgvcol.Count + 1
        Dim xlApp As Microsoft.Office.Interop.Excel.Application = Nothing
        ' Holds the caller's culture. It is used to format dates and is restored after the
        ' temporary switch to en-US for the Interop calls.
        Dim culture As CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Try
            'Create new Instance of Excel
            xlApp = New Microsoft.Office.Interop.Excel.Application

            Dim oMissing As Object = System.Reflection.Missing.Value
            Dim thread As Threading.Thread = Threading.Thread.CurrentThread
            culture = thread.CurrentCulture

            thread.CurrentCulture = New CultureInfo("en-US")

            'Make a new Workbook
            Dim xlsWorkBook As Microsoft.Office.Interop.Excel.Workbook = xlApp.Workbooks.Add(oMissing)

            Dim xlsWorkSheet1 As Microsoft.Office.Interop.Excel.Worksheet = xlsWorkBook.ActiveSheet
            With xlsWorkSheet1
                Dim col1 As Integer = 0, row1 As Integer = 0
                For Each h As DataGridViewColumn In dgvcol
                    col1 += 1
                    ' xlApp.Cells addresses the active sheet, the same one held in xlsWorkSheet1.
                    xlApp.Cells(1, col1) = h.HeaderText
                    MDIParentmain.ToolStripProgressBar1.Value += 1
                Next
                For Each r As DataRow In dt.Rows
                    row1 += 1
                    col1 = 0
                    For Each h1 As DataGridViewColumn In dgvcol

                        col1 += 1
                        ' r(h1.Index) uses the grid column's Index as the DataRow column position,
                        ' so DataTable column order must match the grid.
                        If r(h1.Index).GetType Is GetType(DateTime) Then

                            ' Text format stops Excel from reinterpreting the date string. The
                            ' date is written with the column's display format and the caller's
                            ' culture.
                            xlApp.Cells(row1 + 1, col1).NumberFormat = "@"
                            xlApp.Cells(row1 + 1, col1) = CDate(r(h1.Index)).ToString(h1.DefaultCellStyle.Format, culture)

                        Else
                            xlApp.Cells(row1 + 1, col1).NumberFormat = "@"
                            xlApp.Cells(row1 + 1, col1) = r(h1.Index).ToString

                        End If

                    Next
                    MDIParentmain.ToolStripProgressBar1.Value += 1
                Next

                MDIParentmain.ToolStripProgressBar1.Value += 1
                ' The extension is appended only when "." plus Filetype is not already in the
                ' name, so "report" becomes "report.xlsx" when Filetype is "xlsx".
                If f.Contains("." + Filetype) = False Then
                    f += "." + Filetype
                End If
                xlsWorkBook.SaveAs(f)
                ' Excel stays visible and running after the save, so the user sees the saved
                ' workbook.
                xlApp.Visible = True
                Try
                    releaseObject(xlApp)
                    releaseObject(xlsWorkBook)
                    releaseObject(xlsWorkSheet1)
                Catch ex As Exception

                End Try

                thread.CurrentCulture = culture
            End With

        Catch ex As Exception
            ErrorLog(ex)
            ' On failure the culture is restored first, then Excel is closed without prompts
            ' before the error message is shown.
            Threading.Thread.CurrentThread.CurrentCulture = culture
            If xlApp IsNot Nothing Then
                Try
                    xlApp.DisplayAlerts = False
                    xlApp.Quit()
                    releaseObject(xlApp)
                Catch
                End Try
            End If
            MsgboxError()
        End Try
        ' Resets the cursor whether or not the export succeeded.
        Cursor.Current = Cursors.Default
    End Sub



End Class
