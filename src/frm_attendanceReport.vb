Imports System.Globalization

''' <summary>
''' Builds a per-employee attendance grid for the date range and badge list set in the shared fields
''' before the form loads, shows it in the grid and passes the same table to the report.
''' </summary>
Public Class frm_attendanceReport
    ''' <summary>
    ''' Comm is spliced as-is into each IN (...) clause, so it must already be a comma-separated
    ''' list of badge numbers in SQL form.
    ''' </summary>
    Public Shared Comm As String
    Public Shared DayStart As Date
    Public Shared DayEnd As Date
    ''' <summary>
    ''' A fixed en-US culture keeps the MM/dd/yyyy text in arrCols and the #...# DataTable.Select
    ''' literals the same on any machine culture.
    ''' </summary>
    Dim enUS As New CultureInfo("en-US")

    Private Sub frm_attendanceReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '**************************************************
        Dim i As Integer = 0
        ' The connection stays open across every load call below until DisConnectDB.
        MDIParentmain.ConnectDB()
        '**************************************************
        Dim crtAttendanceReport As crt_attendanceReport
        Dim ds As New DataSet()
        Dim da As DataSet
        Dim tbParent As New DataTable()
        Dim tb As DataTable
        Dim tbChild As New DataTable()
        Dim tbCateParent As Integer
        Dim tnParent As New TreeNode
        Dim parameter As Dictionary(Of String, Object)
        Dim cmd = "SELECT USERID,Name,HIREDDAY,DEPTNAME,Badgenumber,Gender"
        cmd += " FROM USERINFO INNER JOIN DEPARTMENTS ON DEPARTMENTS.DEPTID = USERINFO.DEFAULTDEPTID WHERE Badgenumber in (" & Comm & ")"
        Dim sql As String = cmd
        Dim tableName As String = "USERINFO"
        ' This call creates the DataSet; each later call adds another named table into da, and the
        ' loops below look tables up by these names.
        da = FunctionMain.GetDataDS(sql, tableName)

        Dim arrCols As String = ""

        cmd = "SELECT * FROM CHECKINOUT WHERE (CHECKTIME BETWEEN @TIME1 AND @TIME2) AND Badgenumber in (" & Comm & ")"
        parameter = New Dictionary(Of String, Object)
        parameter.Add("@TIME1", DayStart)
        ' The upper bound is built from DayEnd and the time 23:59:59, so punches late on the last
        ' day are included.
        parameter.Add("@TIME2", FunctionMain.MergeTime(DayEnd, Date.ParseExact("23:59:59", "HH:mm:ss", Nothing)))
        FunctionMain.GetDataWithDateDS(cmd, parameter, "CHECKINOUT", da)

        ' Leave rows are fetched when their start or end falls inside the plain DayStart..DayEnd
        ' range.
        cmd = "SELECT * FROM USER_SPEDAY WHERE ((STARTSPECDAY >= @TIME1 AND STARTSPECDAY <= @TIME2) OR (ENDSPECDAY >= @TIME1 AND ENDSPECDAY <= @TIME2)) AND Badgenumber in (" & Comm & ")"
        parameter.Clear()
        parameter.Add("@TIME1", DayStart)
        parameter.Add("@TIME2", DayEnd)
        FunctionMain.GetDataWithDateDS(cmd, parameter, "USER_SPEDAY", da)

        ' Shift rows are not date-filtered; they are matched per weekday through SDAYS further
        ' down.
        cmd = "SELECT * FROM UFRUN WHERE Badgenumber in (" & Comm & ")"
        FunctionMain.GetDataDS(cmd, "UFRUN", da)

        cmd = "SELECT * FROM HOLIDAYS"
        FunctionMain.GetDataDS(cmd, "HOLIDAYS", da)

        MDIParentmain.DisConnectDB()

        Dim dtNew As New DataTable

        i = 0
        ' The loop appends one MM/dd/yyyy entry per day from DayStart until DayEnd's text appears.
        ' A four-day range gives four entries, so DayEnd must not be earlier than DayStart.
        Do While arrCols.IndexOf(DayEnd.ToString("MM/dd/yyyy", enUS)) = -1
            If Not String.IsNullOrEmpty(arrCols) Then
                arrCols += ","
            End If
            arrCols += DayStart.AddDays(i).ToString("MM/dd/yyyy", enUS)
            i += 1
        Loop

        ' WD counts days with at least one punched shift, LE counts leave days and A counts
        ' absences, as tallied in the loop below.
        dtNew.Columns.Add("USERID", Type.GetType("System.String"))
        dtNew.Columns.Add("Name", Type.GetType("System.String"))
        dtNew.Columns.Add("HIREDDAY", Type.GetType("System.DateTime"))
        dtNew.Columns.Add("DEPTNAME", Type.GetType("System.String"))
        dtNew.Columns.Add("Sex", Type.GetType("System.String"))
        dtNew.Columns.Add("WD", Type.GetType("System.String"))
        dtNew.Columns.Add("LE", Type.GetType("System.String"))
        dtNew.Columns.Add("A", Type.GetType("System.String"))

        ' Day columns are keyed only by day of month (Day01..Day31), and each date writes to the
        ' column named by its "dd" text.
        For colID As Integer = 1 To 31 Step 1
            dtNew.Columns.Add(String.Format("Day{0:00}", colID), Type.GetType("System.String"))
        Next
        For Each drParent As DataRow In da.Tables("USERINFO").Rows
            Dim drNew As DataRow
            Dim numAttendance As Integer = 0
            Dim undays As Integer = 0
            Dim absentdays As Integer = 0

            drNew = dtNew.NewRow()
            drNew("USERID") = drParent("Badgenumber")
            drNew("Name") = drParent("Name")
            drNew("HIREDDAY") = drParent("HIREDDAY")
            drNew("DEPTNAME") = drParent("DEPTNAME")
            drNew("DEPTNAME") = drParent("DEPTNAME")
            ' Appending "" turns DBNull into an empty string, so a missing or blank gender is
            ' written as "0x".
            If String.IsNullOrEmpty(drParent("Gender") & "") Then
                drNew("Sex") = "0x"
            Else
                drNew("Sex") = drParent("Gender")
            End If

            Dim FDOM As Integer = DayEnd.DayOfYear - DayEnd.DayOfYear
            For Each cols As String In arrCols.Split(","c)
                Dim chldr As DataRow()
                Dim fday As String = cols
                Dim fdate As Date = DateTime.ParseExact(fday, "MM/dd/yyyy", enUS)
                Dim sfdate As String = fdate.ToString("dd/MM/yyyy", enUS)
                ' VB's & turns DayOfWeek into its number (Sunday is 0), so SDAYS must hold that
                ' number for the weekday.
                Dim ufrun As DataRow() = da.Tables("UFRUN").Select("SDAYS = '" & fdate.DayOfWeek & "' AND Badgenumber = '" & drParent("Badgenumber") & "'")

                ' A weekday with no shift row for this badge is marked "H" in the Else branch.
                If ufrun.Length > 0 Then

                    Dim persentDays As Integer = 0
                    Dim isSpecday As Boolean = False
                    Dim isHolidays As Boolean = False
                    ' The three OR branches catch leave that starts in the day, ends in the day,
                    ' or spans it. The day window runs from 00:00:00 to 23:59:00.
                    Dim arrSpecday As DataRow() = da.Tables("USER_SPEDAY").Select(String.Format(" ((STARTSPECDAY >= #{0}# AND STARTSPECDAY <= #{1}#) OR (ENDSPECDAY >= #{0}# AND ENDSPECDAY <= #{1}#) OR (STARTSPECDAY <= #{0}# AND  ENDSPECDAY >= #{1}#)) AND Badgenumber = '" & drParent("Badgenumber") & "' ", DateTime.ParseExact(fday, "MM/dd/yyyy", enUS).ToString("MM/dd/yyyy HH:mm:ss", enUS), DateTime.ParseExact(fday & " 23:59:00", "MM/dd/yyyy HH:mm:ss", enUS).ToString("MM/dd/yyyy HH:mm:ss", enUS)))
                    If Not arrSpecday Is Nothing Then
                        isSpecday = arrSpecday.Length > 0
                    End If

                    For Each urf As DataRow In ufrun
                        Dim strWhere As String = ""
                        ' Only the time part of each shift bound is kept, and it is placed on the
                        ' current report date.
                        Dim shiftCheckinTime1 As DateTime = DateTime.ParseExact(fday & " " & CDate(urf("CHECKINTIME1")).ToString("HH:mm:ss"), "MM/dd/yyyy HH:mm:ss", enUS)
                        Dim shiftCheckinTime2 As DateTime = DateTime.ParseExact(fday & " " & CDate(urf("CHECKINTIME2")).ToString("HH:mm:ss"), "MM/dd/yyyy HH:mm:ss", enUS)
                        Dim shiftCheckoutTime1 As DateTime = DateTime.ParseExact(fday & " " & CDate(urf("CHECKOUTTIME1")).ToString("HH:mm:ss"), "MM/dd/yyyy HH:mm:ss", enUS)
                        Dim shiftCheckoutTime2 As DateTime = DateTime.ParseExact(fday & " " & CDate(urf("CHECKOUTTIME2")).ToString("HH:mm:ss"), "MM/dd/yyyy HH:mm:ss", enUS)

                        ' This handles a check-in window that crosses midnight. For example, 22:00
                        ' to 02:00 moves the 02:00 end and both checkout bounds to the next day.
                        If shiftCheckinTime1 > shiftCheckinTime2 Then
                            shiftCheckinTime2 = shiftCheckinTime2.AddDays(1)
                            shiftCheckoutTime1 = shiftCheckoutTime1.AddDays(1)
                            shiftCheckoutTime2 = shiftCheckoutTime2.AddDays(1)
                        End If
                        ' A checkout window that starts before check-in ends is moved to the next
                        ' day.
                        If shiftCheckinTime2 > shiftCheckoutTime1 Then
                            shiftCheckoutTime1 = shiftCheckoutTime1.AddDays(1)
                            shiftCheckoutTime2 = shiftCheckoutTime2.AddDays(1)
                        End If
                        ' This handles a checkout window that wraps past midnight by itself.
                        If shiftCheckoutTime1 > shiftCheckoutTime2 Then
                            shiftCheckoutTime2 = shiftCheckoutTime2.AddDays(1)
                        End If
                        ' A punch counts for the shift if it falls in either the check-in window
                        ' or the checkout window.
                        strWhere &= "((CHECKTIME >= #" & shiftCheckinTime1.ToString("MM/dd/yyyy HH:mm:ss", enUS) & "# AND CHECKTIME <= #" & shiftCheckinTime2.ToString("MM/dd/yyyy HH:mm:ss", enUS) & "#) OR "
                        strWhere &= "(CHECKTIME >= #" & shiftCheckoutTime1.ToString("MM/dd/yyyy HH:mm:ss", enUS) & "# AND CHECKTIME <= #" & shiftCheckoutTime2.ToString("MM/dd/yyyy HH:mm:ss", enUS) & "#)) "
                        strWhere += " AND Badgenumber = '" & drParent("Badgenumber") & "'"

                        chldr = da.Tables("CHECKINOUT").Select(strWhere)
                        ' The holiday match needs STARTTIME to equal this date at midnight
                        ' exactly.
                        Dim tb3 As DataRow() = da.Tables("HOLIDAYS").Select("STARTTIME = #" & fday & "#")

                        If Not chldr Is Nothing Then
                            If chldr.Length > 0 Then
                                ' persentDays counts shifts with at least one matching punch, not
                                ' the number of punches.
                                persentDays += 1
                            End If
                        End If

                        If Not tb3 Is Nothing Then
                            If tb3.Length > 0 Then
                                isHolidays = True
                                ' Once a holiday is found, no further shifts are checked for this
                                ' day.
                                Exit For
                            End If
                        End If


                    Next
                    If persentDays > 0 Then
                        ' The cell holds the share of shifts punched. One of two shifts gives 0.5,
                        ' and both give 1.
                        Dim subVal = persentDays / ufrun.Length
                        Dim fvalu = subVal.ToString
                        drNew("Day" & fdate.ToString("dd", enUS)) = fvalu
                        undays += 1
                        ' Leave overrides the fraction with the first matching leave row's
                        ' REPORTSYMBL. That day is then counted in both WD and LE.
                        If isSpecday Then
                            drNew("Day" & fdate.ToString("dd", enUS)) = arrSpecday(0)("REPORTSYMBL") + ""

                            numAttendance += 1
                        End If

                    Else
                        ' With no punches, the cell shows the leave symbol if there is leave, then
                        ' "H" for a holiday, and otherwise "A", which is counted as absent.
                        If isSpecday Then
                            drNew("Day" & fdate.ToString("dd", enUS)) = arrSpecday(0)("REPORTSYMBL") + ""

                            numAttendance += 1
                        Else
                            If (isHolidays) Then
                                drNew("Day" & fdate.ToString("dd", enUS)) = "H"
                            Else
                                drNew("Day" & fdate.ToString("dd", enUS)) = "A"
                                absentdays += 1
                            End If

                        End If
                    End If
                Else
                    drNew("Day" & fdate.ToString("dd", enUS)) = "H"
                End If

            Next

            ' The totals are written once all dates of the range are processed.
            drNew("WD") = undays
            drNew("LE") = numAttendance
            drNew("A") = absentdays
            dtNew.Rows.Add(drNew)
        Next

        ' The grid and the report share the same dtNew table.
        dgv.DataSource = dtNew

        '*****************************************************************************
        clsConn.DBConn.Close()
        '*****************************************************************************


        '********************************************' set report'
        crtAttendanceReport = New crt_attendanceReport()
        ' Day_01, Day_02 and so on receive the day-of-month header for each date in order, and k
        ' ends one past the last date used.
        crtAttendanceReport.SetDataSource(dtNew)
        Dim k As Integer = 1
        For Each cols As String In arrCols.Split(","c)
            crtAttendanceReport.SetParameterValue(String.Format("Day_{0:00}", k), DateTime.ParseExact(cols, "MM/dd/yyyy", enUS).ToString("dd", enUS))
            k += 1
        Next
        ' The three slots after the dates get the headers WD, LE and A, and any later slot up to
        ' Day_34 gets "0x". A 30-day range puts WD in Day_31, LE in Day_32, A in Day_33 and "0x"
        ' in Day_34.
        For j As Integer = k To 34 Step 1
            If j = k Then
                crtAttendanceReport.SetParameterValue(String.Format("Day_{0:00}", j), "WD")
            ElseIf j = k + 1 Then
                crtAttendanceReport.SetParameterValue(String.Format("Day_{0:00}", j), "LE")
            ElseIf j = k + 2 Then
                crtAttendanceReport.SetParameterValue(String.Format("Day_{0:00}", j), "A")
            Else
                crtAttendanceReport.SetParameterValue(String.Format("Day_{0:00}", j), "0x")
            End If
        Next
        CrystalReportViewer1.ReportSource = crtAttendanceReport

    End Sub
End Class
