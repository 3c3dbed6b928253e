' Two search routines fill grids with attendance punches for the badges checked in
' CheckedListBox1, over a range built from DateTimePicker1/3 (start) and DateTimePicker2/4 (end).
' SerchOnValueRealtime lists each punch, joined with user and department data, as one row in
' DataGridView2. SerchOnValueRealtimeEasy builds a table in memory with one row per user per day
' and that day's punches spread over numbered columns, then grows DataGridView5 to match. Both
' show a progress panel and disable btsearh first, restore them in Finally, and then call
' MDIParentmain.DisConnectDB.
Imports System.Globalization

Partial Public Class frm_calculetor
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Culture used in SerchOnValueRealtimeEasy to write the day parts of DataTable filter literals
    ''' in month/day/year form.
    ''' </summary>
    Dim enUS As System.Globalization.CultureInfo

    ''' <summary>
    ''' Lists every punch in the range for the checked badges, one grid row per punch, ordered by
    ''' numeric badge and then by time.
    ''' </summary>
    Private Sub SerchOnValueRealtime()
        Try
            ' The UI setup has its own empty Catch, so a failure here does not stop the search.
            SetPanelvisible(True, Panel2)
            SetLabelbox("In Processing ...", Label2)
            SetButtonEnable(False, btsearh)
        Catch ex As Exception

        End Try
        Try
            ' Column 0 shows either the badge number or the SSN, and its header follows the chosen
            ' radio button.
            If RadioButton3.Checked Then DataGridView2.Columns(0).HeaderText = mdtext.m224
            If RadioButton4.Checked Then DataGridView2.Columns(0).HeaderText = mdtext.m223
            Dim strbad As String = ""
            For Each item As String In CheckedListBox1.CheckedItems
                ' Only the text before the first ":" is kept, trimmed, with single quotes doubled.
                ' For example, the item "12: Ann" adds '12', to the list.
                strbad += "'" & item.Split(":")(0).Trim.Replace("'", "''") & "',"
            Next
            ' This drops the trailing comma. With nothing checked, strbad is empty, Substring(0,
            ' -1) throws, and the Catch below logs the exception.
            strbad = strbad.Substring(0, strbad.Length - 1)
            Dim str As String = ""
            str = " SELECT USERINFO.Badgenumber, USERINFO.SSN, USERINFO.Name, CHECKINOUT.SENSORID,USERINFO.CardNo, USERINFO.DEFAULTDEPTID,DEPARTMENTS.DEPTNAME, CHECKINOUT.CHECKTIME"
            str += " FROM CHECKINOUT INNER JOIN (USERINFO INNER JOIN DEPARTMENTS ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID) ON CHECKINOUT.Badgenumber = USERINFO.Badgenumber"
            str += " Where (CHECKINOUT.CHECKTIME  between @TIME1 And @TIME2)"
            ' Badge values are placed in the SQL as quoted literals, while the time bounds are
            ' passed as parameters.
            str += " AND USERINFO.Badgenumber" + " in (" + strbad + ")"
            ' Badgenumber is sorted through a numeric cast, so that "9" comes before "10". For any
            ' other ConnType, no ORDER BY is added.
            If My.Settings.ConnType = DB_ACCESS Then
                str += " ORDER by INT(USERINFO.Badgenumber), CHECKINOUT.CHECKTIME ASC"
            End If
            If My.Settings.ConnType = DB_SQLSERVER Then
                str += " ORDER by CAST(USERINFO.Badgenumber AS bigint), CHECKINOUT.CHECKTIME ASC"
            End If
            Dim Timefrom As DateTime = MergeTime(DateTimePicker1.Value, DateTimePicker3.Value)
            Dim Timeto As DateTime = MergeTime(DateTimePicker2.Value, DateTimePicker4.Value)
            Dim parameters As New Dictionary(Of String, Object)
            parameters.Add("@TIME1", Timefrom)
            parameters.Add("@TIME2", Timeto)
            Dim dt As DataTable = GetDataWithDate(str, parameters)
            ' Returning here still runs the Finally block, but it skips DisConnectDB at the end of
            ' the method.
            If dt Is Nothing Then
                Return
            End If
            ' With no rows the grid is bound to the empty table.
            If dt.Rows.Count <> 0 Then
                ' Column 0 is bound to the same field that its header names.
                If RadioButton3.Checked Then DataGridView2.Columns(0).DataPropertyName = "Badgenumber"
                If RadioButton4.Checked Then DataGridView2.Columns(0).DataPropertyName = "SSN"

                DataGridView2.Columns(1).DataPropertyName = "Name"
                DataGridView2.Columns(2).DataPropertyName = "DEPTNAME"
                DataGridView2.Columns(3).DataPropertyName = "CHECKTIME"
                ' With AutoGenerateColumns off, only the four designed columns are shown, even
                ' though the query returns more fields.
                DataGridView2.AutoGenerateColumns = False
                SetDgvSource(DataGridView2, dt)
            Else
                DataGridView2.AutoGenerateColumns = False
                SetDgvSource(DataGridView2, dt)
            End If
        Catch ex As Exception
            ErrorLog(ex)
        Finally
            ' Restoring the UI is wrapped again, so an error here cannot escape the Finally block.
            Try
                SetPanelvisible(False, Panel2)
                SetButtonEnable(True, btsearh)
            Catch ex As Exception

            End Try

        End Try
        MDIParentmain.DisConnectDB()
    End Sub
    ''' <summary>
    ''' Builds a pivot of punches: each selected user gets one row per day in the range, and that
    ''' day's punches fill columns "1", "2", and so on.
    ''' </summary>
    Private Sub SerchOnValueRealtimeEasy()
        Try
            SetPanelvisible(True, Panel1)
            SetLabelbox("In Processing ...", Label5)
            SetButtonEnable(False, btsearh)
        Catch ex As Exception

        End Try

        Try
            Dim checkin As Boolean
            Dim numday As Integer
            Dim dtTrend As DataTable
            Dim dtData As DataTable
            Dim strbad As String
            Dim Totalcol As Integer

            ' The first five columns are fixed. Punch columns are appended only when some day
            ' needs them.
            dtTrend = New DataTable()
            dtTrend.Columns.Add("Badgenumber")
            dtTrend.Columns.Add("SSN")
            dtTrend.Columns.Add("Name")
            dtTrend.Columns.Add("DEPTNAME")
            dtTrend.Columns.Add("DATE", GetType(DateTime))

            ' Totalcol is the number of fixed columns that come before the punch columns.
            Totalcol = 5
            Dim sqlString As String = ""

            strbad = ""
            ' When CheckBox3 is ticked, each day's window comes from the user's UFRUN schedule
            ' instead of the whole calendar day.
            checkin = CheckBox3.Checked

            ' Only items in the Checked state are used. A comma goes before every value except the
            ' first, so no trailing comma is left.
            For Each i As Object In CheckedListBox1.CheckedIndices
                If CheckedListBox1.GetItemCheckState(i) = CheckState.Checked Then
                    If strbad <> "" Then strbad += ","
                    strbad += "'" + cutstring(CheckedListBox1.Items(i)).ToString.Replace("'", "''") + "'"
                End If
            Next
            ' With no selection, the queries are skipped and the grid is bound to the empty
            ' five-column table.
            If strbad <> "" Then


                sqlString = "  SELECT USERINFO.USERID, USERINFO.Badgenumber,USERINFO.SSN, USERINFO.Name, DEPARTMENTS.DEPTNAME"
                sqlString += " FROM USERINFO LEFT JOIN DEPARTMENTS ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID"
                sqlString += " WHERE USERINFO.Badgenumber IN (" + strbad + ")"
                If My.Settings.ConnType = DB_ACCESS Then
                    sqlString += " ORDER by INT(Badgenumber), DEPARTMENTS.DEPTNAME"
                End If
                If My.Settings.ConnType = DB_SQLSERVER Then
                    sqlString += " ORDER by CAST(Badgenumber AS bigint), DEPARTMENTS.DEPTNAME"
                End If
                ' The LEFT JOIN keeps users who have no department. Their DEPTNAME becomes an
                ' empty string through ToString.
                dtData = GetData(sqlString)
                sqlString = "SELECT * FROM CHECKINOUT"
                sqlString += " Where (CHECKTIME  between @TIME1 And @TIME2)"
                sqlString += " AND Badgenumber in (" + strbad + ")"

                Dim Timefrom As DateTime = MergeTime(DateTimePicker1.Value, DateTimePicker3.Value)
                Dim Timeto As DateTime = MergeTime(DateTimePicker2.Value, DateTimePicker4.Value)
                Dim parameters As New Dictionary(Of String, Object)
                parameters.Add("@TIME1", Timefrom)
                parameters.Add("@TIME2", Timeto)

                ' All punches in the range are fetched once and then filtered in memory for each
                ' user and day.
                Dim dtcheckinout As DataTable = GetDataWithDate(sqlString, parameters)
                sqlString = " SELECT * FROM UFRUN WHERE Badgenumber IN (" + strbad + ") "
                Dim dtufrun As DataTable = Nothing
                If checkin = True Then dtufrun = GetData(sqlString)
                For Each k As DataRow In dtData.Rows
                    Dim badgenumber As String = k("Badgenumber").ToString
                    Dim SSN As String = k("SSN").ToString
                    Dim Name As String = k("Name").ToString
                    Dim DEPTNAME As String = k("DEPTNAME").ToString
                    ' The day count uses the date parts only and is inclusive. For example, the
                    ' 1st to the 3rd gives numday 2, so i runs 0, 1, 2.
                    numday = DateDiff(DateInterval.Day, DateTimePicker1.Value.Date, DateTimePicker2.Value.Date)
                    For i As Integer = 0 To numday
                        Dim checkintime As String = ""
                        Dim checkouttime As String = ""
                        Dim ngayve As Integer = 0
                        If checkin = True And dtufrun IsNot Nothing Then
                            ' This matches the schedule rows for the weekday number of day i, with
                            ' Sunday as 0.
                            For Each row In dtufrun.Select("Badgenumber = '" + badgenumber + "' AND SDAYS = '" & DateTimePicker1.Value.AddDays(i).DayOfWeek & "'")
                                ' Across the matching rows, checkintime keeps the earliest
                                ' CHECKINTIME1. checkouttime keeps the value from the last row
                                ' read.
                                If checkintime = "" Then
                                    Dim cin As DateTime = row("CHECKINTIME1").ToString
                                    checkintime = cin.ToString("HH:mm")
                                End If
                                If CDate(checkintime) > CDate(CDate(row("CHECKINTIME1").ToString).ToString("HH:mm")) Then
                                    checkintime = CDate(row("CHECKINTIME1").ToString).ToString("HH:mm")
                                End If
                                checkouttime = CDate(row("CHECKOUTTIME2").ToString).ToString("HH:mm")
                                ' A shift that crosses midnight, such as 22:00 to 06:00, or a span
                                ' under 5 hours, such as 08:00 to 12:00, moves the end of the
                                ' window to the next day.
                                If CDate(checkintime) > CDate(checkouttime) Then
                                    ngayve = 1
                                Else
                                    If DateDiff(DateInterval.Hour, CDate(checkintime), CDate(checkouttime)) < 5 Then
                                        ngayve = 1
                                    End If
                                End If
                            Next
                        End If
                        ' Without the schedule, or without a shift on that weekday, the whole day
                        ' is used, up to 23:59:59.
                        If String.IsNullOrEmpty(checkintime) Then checkintime = "00:00"
                        If String.IsNullOrEmpty(checkouttime) Then checkouttime = "23:59:59"
                        Dim maxdate As Date = DateTimePicker1.Value.AddDays(i)
                        ' DataTable filter # literals are read in month/day/year order, hence the
                        ' fixed enUS format.
                        Dim fromtime As String = DateTimePicker1.Value.AddDays(i).ToString("MM/dd/yyyy", enUS) & " " & checkintime
                        Dim totime As String = DateTimePicker1.Value.AddDays(i + ngayve).ToString("MM/dd/yyyy", enUS) & " " & checkouttime
                        'MM/dd/yyyy HH:mm
                        Dim filterExpression As String = $"Badgenumber = '{badgenumber}' AND (CHECKTIME >= #{fromtime}# AND CHECKTIME <= #{totime}#)"

                        If (dtcheckinout IsNot Nothing) Then
                            Dim rowsdata As DataRow()
                            rowsdata = dtcheckinout.Select(filterExpression)


                            ' This counts the punch columns that already exist. For example, with
                            ' 7 columns and 4 punches found, intCountCol is 2, so columns "3" and
                            ' "4" are added.
                            Dim intCountCol = dtTrend.Columns.Count - Totalcol
                            If intCountCol < rowsdata.Length Then
                                For k1 As Integer = intCountCol To rowsdata.Length - 1
                                    dtTrend.Columns.Add(CStr(k1 + 1), GetType(DateTime))
                                Next
                            End If

                            Dim nrow As DataRow
                            nrow = dtTrend.NewRow
                            nrow(0) = badgenumber
                            nrow(1) = SSN
                            nrow(2) = Name
                            nrow(3) = DEPTNAME
                            ' DATE holds day i with DateTimePicker1's time of day.
                            nrow(4) = maxdate
                            ' Punch j goes into column 5 + j. Days with fewer punches leave the
                            ' later columns as DBNull.
                            For jrow As Integer = 0 To rowsdata.Length - 1
                                nrow(jrow + 5) = CDate(rowsdata(jrow)("CHECKTIME"))
                            Next
                            dtTrend.Rows.Add(nrow)


                        End If
                        ' RsetThread is checked after each day and after each user. When it is
                        ' set, both loops stop, and the partial table is still bound below.
                        If RsetThread = True Then Exit For
                    Next
                    If RsetThread = True Then Exit For
                Next
            End If

            Dim trendcols As Integer = dtTrend.Columns.Count
            ' Grid columns are added until the grid matches dtTrend. The argument is the next
            ' punch number, so a grid with 5 columns gets 1. Extra grid columns are never removed.
            Do While DataGridView5.Columns.Count < trendcols
                SetGridRealtimeAdd(DataGridView5.Columns.Count - Totalcol + 1, DataGridView5)
            Loop
            DataGridView5.Columns(0).DataPropertyName = "Badgenumber"
            DataGridView5.Columns(1).DataPropertyName = "SSN"
            DataGridView5.Columns(2).DataPropertyName = "Name"
            DataGridView5.Columns(3).DataPropertyName = "DEPTNAME"
            DataGridView5.Columns(4).DataPropertyName = "DATE"

            ' Grid column i binds to the punch column named i - 4, so column 5 binds to "1".
            For i As Integer = 5 To dtTrend.Columns.Count - 1
                DataGridView5.Columns(i).DataPropertyName = CStr(i - 4)
            Next

            SetDgvSource(DataGridView5, dtTrend)
        Catch ex As Exception
            ErrorLog(ex)
        Finally
            ' Unlike the first routine, this restore has no inner Try, so an exception here leaves
            ' the method.
            SetPanelvisible(False, Panel1)
            SetButtonEnable(True, btsearh)
        End Try
        MDIParentmain.DisConnectDB()
    End Sub

End Class
