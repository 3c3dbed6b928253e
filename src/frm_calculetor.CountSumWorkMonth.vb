' Builds a per-employee, per-month attendance summary into DataGridView11 from punch records. It
' loads the checked employees' punches for the picked range, then their special days, UFRUN
' weekday shift rows, all holidays and their employee details. It then walks each employee, each
' month, and each day from the start day-of-month to the month's end. For each day it matches that
' weekday's shift rows and takes the first check-in and last check-out punch inside the shift
' windows. It passes these to the late, early and overtime helpers and classifies the day as
' holiday, off, leave, worked or absent. Counters are reset per month and written as one grid row,
' the progress panel and search button are toggled around the run, and the connection is closed at
' the end.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Newtonsoft.Json

Partial Public Class frm_calculetor
    Inherits System.Windows.Forms.Form

    Private Sub CountSumWorkMonth()
        ' Column 0's header follows the same radio choice that later picks stringID: RadioButton3
        ' shows the badge number, RadioButton4 the SSN.
        If RadioButton3.Checked = True Then
            DataGridView11.Columns(0).HeaderText = mdtext.m224
        End If
        If RadioButton4.Checked = True Then
            DataGridView11.Columns(0).HeaderText = mdtext.m223
        End If
        Try
            Dim SundayWork = 0
            Dim dratten As Integer = 0
            Dim CheckTime_Work = 0
            Dim CheckTime_Leave = 0
            Dim sqlLog As String = ""
            Dim CSUFLateminutes = 0
            Dim CheckTime_Absent = 0
            Dim CSUFLateTimes = 0
            Dim CSUFEarlyminutes = 0
            Dim CSUFEarlyTimes = 0
            ' BTOBH and BTOAH are passed to the overtime helpers but are not among the counters
            ' reset per month, so whatever those helpers leave in them carries across months and
            ' employees.
            Dim BTOBH = 0
            Dim BTOAH = 0
            Dim BTBOvertime = 0
            Dim BTAOvertime = 0
            Dim CheckTime_WORKINMONTH As Integer = 0
            Dim Minute = 0
            Dim CSTBOvertime As Integer = 0
            Dim CSTAOvertime As Integer = 0
            Dim dtPunches = New DataTable
            Dim TableHolidays = New DataTable
            Dim TableSpecDay = New DataTable
            Dim TableUFRUN = New DataTable
            Dim sqlWH As String = ""
            Try
                ' Column 15 is shown only when CheckBox4 is checked, the same box that turns on
                ' the first-to-last punch minutes summed into CheckTime_WORKINMONTH; any error
                ' while setting it is ignored.
                If CheckBox4.Checked = True Then
                    DataGridView11.Columns(15).Visible = True
                Else
                    DataGridView11.Columns(15).Visible = False
                End If
            Catch ex As Exception
            End Try
            ' Builds a comma list of quoted badge numbers from the checked items, with single
            ' quotes doubled; two checked items give a list such as '101','205', and with none
            ' checked sqlWH stays empty.
            For i As Integer = 0 To CheckedListBox1.Items.Count - 1
                If CheckedListBox1.GetItemCheckState(i) = CheckState.Checked Then
                    If sqlWH <> "" Then sqlWH &= ","
                    sqlWH &= "'" & cutstring(CheckedListBox1.Items(i)).ToString.Replace("'", "''") & "'"
                End If
            Next
            ' VD1 and VD2 bound the punch query; each comes from MergeTime given a date picker and
            ' a time picker.
            Dim VD1 = MergeTime(DateTimePicker1.Value, DateTimePicker3.Value)
            Dim VD2 = MergeTime(DateTimePicker2.Value, DateTimePicker4.Value)
            ' Joins each punch to its employee, department and the employee's shift definitions,
            ' so a punch appears once per NUM_RUN.NAME; the GROUP BY over every selected column
            ' removes exact duplicate rows produced by the joins.
            sqlLog = " SELECT USERINFO.Badgenumber, USERINFO.Name as UN, USERINFO.SSN, CHECKINOUT.SENSORID,USERINFO.CardNo, USERINFO.DEFAULTDEPTID,DEPARTMENTS.DEPTNAME, NUM_RUN.NAME,CHECKINOUT.CHECKTIME "
            sqlLog &= " FROM ((CHECKINOUT INNER JOIN (USERINFO INNER JOIN DEPARTMENTS ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID) ON CHECKINOUT.Badgenumber = USERINFO.Badgenumber)"
            sqlLog &= " INNER JOIN (USER_OF_RUN INNER JOIN (NUM_RUN_DEIL INNER JOIN NUM_RUN ON NUM_RUN_DEIL.NUM_RUNID = NUM_RUN.NUM_RUNID ) ON USER_OF_RUN.NUM_OF_RUN_ID = NUM_RUN_DEIL.NUM_RUNID) ON CHECKINOUT.Badgenumber = USER_OF_RUN.Badgenumber)"
            sqlLog &= " Where USERINFO.Badgenumber IN (" & sqlWH & ")  and (CHECKINOUT.CHECKTIME  between @TIME1 And @TIME2)"
            sqlLog &= " GROUP BY USERINFO.Badgenumber, CHECKINOUT.CHECKTIME,USERINFO.Name,USERINFO.SSN, CHECKINOUT.SENSORID,USERINFO.CardNo, USERINFO.DEFAULTDEPTID,DEPARTMENTS.DEPTNAME, NUM_RUN.NAME"
            ' Badge numbers are sorted as numbers, with INT for Access and CAST to bigint for SQL
            ' Server, so 9 sorts before 10; punches within one badge stay in time order.
            If My.Settings.ConnType = DB_ACCESS Then sqlLog &= " ORDER by INT(USERINFO.Badgenumber),CHECKINOUT.CHECKTIME ASC"
            If My.Settings.ConnType = DB_SQLSERVER Then sqlLog &= " ORDER by CAST(USERINFO.Badgenumber AS bigint),CHECKINOUT.CHECKTIME ASC"
            Dim _listCheckINOUT As New Dictionary(Of String, Object)
            _listCheckINOUT.Add("@TIME1", VD1)
            _listCheckINOUT.Add("@TIME2", VD2)
            ' With no employee checked the method returns here, before any query runs and before
            ' the progress panel is shown.
            If sqlWH = "" Then Exit Sub
            dtPunches = GetDataWithDate(sqlLog, _listCheckINOUT)
            ' A failed punch query also returns here without touching the panel or the button.
            If dtPunches Is Nothing Then Exit Sub
            ' Special days overlapping the range are fetched with date-only bounds: the start is
            ' the first picked date at midnight, unlike the punch query which uses the merged date
            ' and time.
            sqlLog = "SELECT * FROM USER_SPEDAY  WHERE Badgenumber IN (" + sqlWH + ") and (ENDSPECDAY >= @TIME1 And STARTSPECDAY <= @TIME2)"

            _listCheckINOUT.Clear()
            _listCheckINOUT.Add("@TIME1", DateTimePicker1.Value.Date)
            _listCheckINOUT.Add("@TIME2", DateTimePicker2.Value)

            TableSpecDay = GetDataWithDate(sqlLog, _listCheckINOUT)
            If TableSpecDay IsNot Nothing Then
                ' Each special day's start and end are rewritten as short date strings, dropping
                ' any time part, so the per-day filter built later compares whole dates.
                For Each t As DataRow In TableSpecDay.Rows
                    t("STARTSPECDAY") = DateTime.Parse(t("STARTSPECDAY") & "").ToShortDateString
                    t("ENDSPECDAY") = DateTime.Parse(t("ENDSPECDAY") & "").ToShortDateString
                Next
            End If

            ' UFRUN holds the weekday shift rows for the chosen employees; HOLIDAYS is loaded in
            ' full with no date filter.
            sqlLog = "SELECT * FROM  UFRUN  WHERE Badgenumber IN (" + sqlWH + ") "
            TableUFRUN = GetData(sqlLog)

            sqlLog = "SELECT * FROM HOLIDAYS "
            TableHolidays = GetData(sqlLog)

            ' This employee list drives the outer loop and is ordered by numeric badge number like
            ' the punch table.
            sqlLog = " SELECT USERINFO.Badgenumber,USERINFO.SSN, USERINFO.Name, USERINFO.USERID, USERINFO.SSN, DEPARTMENTS.DEPTNAME"
            sqlLog &= " FROM USERINFO INNER JOIN DEPARTMENTS ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID WHERE Badgenumber IN (" & sqlWH & ") "
            If My.Settings.ConnType = DB_ACCESS Then sqlLog &= " ORDER by INT(Badgenumber)"
            If My.Settings.ConnType = DB_SQLSERVER Then sqlLog &= " ORDER by CAST(Badgenumber AS bigint)"
            Dim TableEmployees As DataTable = GetData(sqlLog)

            ' Shows the progress panel and disables the search button until one of the exit paths
            ' below restores them.
            SetPanelvisible(True, Panel8)
            SetButtonEnable(False, btsearh)

            ' Each employee gets one grid row per month; ArrListNamaCa is created here, so shift
            ' names collected in earlier months stay listed in later months' rows for the same
            ' employee.
            For Each empRowTB As DataRow In TableEmployees.Rows
                Dim OTOVER_BEGIN As Boolean = False
                ' This resets per employee; the month loop below resets it again for each
                ' month.
                CheckTime_WORKINMONTH = 0
                dratten = dtPunches.Select("Badgenumber = '" + empRowTB("Badgenumber") + "'").Length - 2

                Dim stringID = ""
                ' stringID, name and department start from USERINFO but are overwritten from the
                ' punch rows whenever the employee has punches in the range.
                If RadioButton3.Checked = True Then stringID = empRowTB("Badgenumber") & ""
                If RadioButton4.Checked = True Then stringID = empRowTB("SSN") & ""
                Dim NAME_employees As String = empRowTB("Name")
                Dim departmentName As String = empRowTB("DEPTNAME")
                Dim TableName As String = ""
                Dim ArrListNamaCa As New List(Of String)
                Dim BTBH_RUNNING As Integer = 0
                Dim BTBT_HOLIDAYS As Integer = 0

                Dim UFRUNTIME1 As String = "00:00"
                Dim CheckOut_Time As String = "23:59"
                ' Despite its name this holds a month count: DateDiff counts month boundaries from
                ' the first picked date to one month after the second, so 15 Jan to 20 Mar becomes
                ' Jan to Apr, which is 3 months.
                Dim NumOfDay_On_Month As Integer = DateDiff(DateInterval.Month, DateTimePicker1.Value, DateTimePicker2.Value.AddMonths(1), vbSunday, FirstWeekOfYear.Jan1)

                ' Every numeric counter written to the grid row is reset at the start of each
                ' month; only the shift-name list carries over.
                For gh As Integer = 0 To NumOfDay_On_Month - 1
                    CSUFEarlyTimes = 0
                    CheckTime_WORKINMONTH = 0
                    BTBOvertime = 0
                    BTAOvertime = 0
                    CSUFEarlyminutes = 0
                    CSUFLateTimes = 0
                    CSUFLateminutes = 0
                    CheckTime_Absent = 0
                    CheckTime_Leave = 0
                    CheckTime_Work = 0
                    BTBT_HOLIDAYS = 0
                    BTBH_RUNNING = 0
                    ' A month's days start at the first picked date's day of month and run to that
                    ' month's last day; starting 15 Jan, January covers days 15 to 31 (17 days)
                    ' and February days 15 to 28 (14 in a non-leap year), and the second picked
                    ' date does not shorten the last month.
                    Dim monthDayCount = DateTime.DaysInMonth(DateTimePicker1.Value.AddMonths(gh).Year, DateTimePicker1.Value.AddMonths(gh).Month)
                    Dim lastDayOfMonth = New DateTime(DateTimePicker1.Value.AddMonths(gh).Year, DateTimePicker1.Value.AddMonths(gh).Month, monthDayCount)
                    Dim DayDiff As Integer = DateDiff(DateInterval.Day, DateTimePicker1.Value.AddMonths(gh).Date, lastDayOfMonth.AddDays(+1), vbSunday, FirstWeekOfYear.Jan1)
                    CheckTime_Work = 0
                    For LS As Integer = 0 To DayDiff - 1
                        ' These three hold a day offset of 0 or 1 as text; VB converts them to
                        ' numbers when they are incremented or added to LS.
                        Dim Checktime_IN As String = 0
                        Dim Checktime_OUT As String = 0
                        Dim Checktime_AOuTof As String = 0
                        Dim f_UFRUN As Integer = 0
                        Dim VMINUTES_IN_UFRUN As String = ""
                        Dim _UFRUN_Time As String = ""
                        Dim CoNghi As Boolean = False
                        Dim NghiPhep As Boolean = False
                        Dim ConNghiPhep As Boolean = False
                        Dim HasCheck As Integer = 0
                        Dim Checktime_Day As Date = DateTimePicker1.Value.AddMonths(gh).AddDays(LS).ToString
                        Dim DuRUN As Boolean = False
                        ' Shift rows for this employee whose weekday and date range cover the day;
                        ' DayOfWeek is concatenated as its number, 0 for Sunday to 6 for Saturday,
                        ' and dates are written as #MM/dd/yyyy# with enUS, the form DataTable
                        ' expressions parse.
                        Dim f_SdayChecktime As DataRow() = TableUFRUN.Select("Badgenumber = '" & empRowTB("Badgenumber") & "' And SDAYS = '" & DateTimePicker1.Value.AddMonths(gh).AddDays(LS).DayOfWeek & "'And (STARTDATE <= #" & DateTimePicker1.Value.AddMonths(gh).AddDays(LS).ToString("MM/dd/yyyy", enUS) & "# And ENDDATE >= #" & DateTimePicker1.Value.AddMonths(gh).AddDays(LS).ToString("MM/dd/yyyy", enUS) & "#)")

                        Dim FindRowU_STARTTIME As String
                        Dim FindRowU_ENDTIME As String
                        Dim FindRowU_CHECKINTIME1 As String
                        Dim FindRowU_CHECKINTIME2 As String
                        Dim FindRowU_CHECKOUTTIME1 As String
                        Dim FindRowU_CHECKOUTTIME2 As String
                        Dim FindRowU_TimeLateEarly As Integer
                        Dim FindRowU_TimeLateEarlyEND As Integer
                        Dim FindRowUF_STBOvertime As String
                        Dim FindRowUF_STOBOvertime As String
                        Dim FindRowUF_STAOvertime As String
                        Dim FindRowUF_STOAOvertime As String
                        Dim FindRowUF_BOT As String
                        Dim FindRowUF_AOT As String
                        ' A day can have several shift rows; each is processed in turn and its
                        ' late, early and overtime results add to the same monthly counters.
                        For Each r As DataRow In f_SdayChecktime
                            FindRowU_STARTTIME = FormatDateTime(r("STARTTIME").ToString, DateFormat.ShortTime)
                            FindRowU_ENDTIME = FormatDateTime(r("ENDTIME").ToString, DateFormat.ShortTime)
                            FindRowU_CHECKINTIME1 = FormatDateTime(r("CHECKINTIME1").ToString, DateFormat.ShortTime)
                            FindRowU_CHECKINTIME2 = FormatDateTime(r("CHECKINTIME2").ToString, DateFormat.ShortTime)
                            FindRowU_CHECKOUTTIME1 = FormatDateTime(r("CHECKOUTTIME1").ToString, DateFormat.ShortTime)
                            FindRowU_CHECKOUTTIME2 = FormatDateTime(r("CHECKOUTTIME2").ToString, DateFormat.ShortTime)
                            ' LATEMINUTES and EARLYMINUTES are converted to Integer implicitly; a
                            ' non-numeric value throws and is caught by the outer handler, which
                            ' ends the whole run.
                            FindRowU_TimeLateEarly = r("LATEMINUTES").ToString
                            FindRowU_TimeLateEarlyEND = r("EARLYMINUTES").ToString
                            CSTBOvertime = r("CSTBOvertime").ToString
                            FindRowUF_STBOvertime = r("STBOvertime").ToString
                            FindRowUF_STOBOvertime = r("STOBOvertime").ToString
                            CSTAOvertime = r("CSTAOvertime").ToString
                            FindRowUF_STAOvertime = r("STAOvertime").ToString
                            FindRowUF_STOAOvertime = r("STOAOvertime").ToString
                            FindRowUF_BOT = r("BOT").ToString
                            FindRowUF_AOT = r("AOT").ToString
                            Dim NghiLe As Boolean = False
                            f_UFRUN += 1

                            ' DuRUN becomes True only on the last matching shift row of the day
                            ' and is passed on to CheckOT2.
                            If f_UFRUN = f_SdayChecktime.Length Then DuRUN = True
                            Checktime_IN = 0
                            Checktime_OUT = 0
                            Checktime_AOuTof = 0
                            ' Detects windows that cross midnight and pushes the affected bound to
                            ' the next day; with check-in 22:00 to 23:30 and check-out 05:00 to
                            ' 08:00, Checktime_OUT and Checktime_AOuTof become 1, so the check-out
                            ' window is 05:00 to 08:00 of the following day.
                            If FindRowU_CHECKINTIME1 <> "" Then
                                If CDate(FindRowU_CHECKINTIME1) > CDate(FindRowU_CHECKINTIME2) Then Checktime_IN += 1
                                If CDate(FindRowU_CHECKINTIME2) > CDate(FindRowU_CHECKOUTTIME1) Then Checktime_OUT += 1
                                If CDate(FindRowU_CHECKINTIME1) > CDate(FindRowU_CHECKOUTTIME2) Then Checktime_AOuTof += 1
                            End If
                            UFRUNTIME1 = FindRowU_CHECKINTIME1
                            CheckOut_Time = FindRowU_CHECKOUTTIME2

                            ' Filter for punches inside either the check-in window or the
                            ' check-out window, each bound shifted by the offsets just computed.
                            VMINUTES_IN_UFRUN = " AND ((CHECKTIME >= #" & DateTimePicker1.Value.AddMonths(gh).AddDays(LS).ToString("MM/dd/yyyy", enUS) & " " & FindRowU_CHECKINTIME1 & "# AND CHECKTIME <=  #" & DateTimePicker1.Value.AddMonths(gh).AddDays(LS + Checktime_IN).ToString("MM/dd/yyyy", enUS) & " " & FindRowU_CHECKINTIME2 & "#) OR (CHECKTIME >=  #" & DateTimePicker1.Value.AddMonths(gh).AddDays(LS + Checktime_OUT).ToString("MM/dd/yyyy", enUS) & " " & FindRowU_CHECKOUTTIME1 & "# AND CHECKTIME <=  #" & DateTimePicker1.Value.AddMonths(gh).AddDays(LS + Checktime_AOuTof).ToString("MM/dd/yyyy", enUS) & " " & FindRowU_CHECKOUTTIME2 & "#))"
                            ' Filter for special days covering this date, applied to TableSpecDay
                            ' after the shift loop.
                            _UFRUN_Time = " AND (STARTSPECDAY <= #" & DateTimePicker1.Value.AddMonths(gh).AddDays(LS).ToString("MM/dd/yyyy", enUS) & "# AND ENDSPECDAY >=  #" & DateTimePicker1.Value.AddMonths(gh).AddDays(LS).ToString("MM/dd/yyyy", enUS) & "#)"
                            Dim BTBH_Datetime As String = ""
                            Dim BTAH_Datetime_AOTof As String = ""
                            ' Punches inside the windows, sorted by CHECKTIME, because the first
                            ' check-in and last check-out picks below depend on time order.
                            Dim sql() As DataRow = dtPunches.Select(" Badgenumber = '" & empRowTB("Badgenumber") & "' " & VMINUTES_IN_UFRUN, "CHECKTIME")

                            ' Scans all of the employee's punch rows across the whole range to
                            ' refresh the name fields and collect distinct shift names for the
                            ' NameCa column.
                            Dim f_D() As DataRow = dtPunches.Select(" Badgenumber = '" & empRowTB("Badgenumber") & "' ")

                            For Each rD As DataRow In f_D
                                If RadioButton3.Checked = True Then stringID = rD("Badgenumber") + ""
                                If RadioButton4.Checked = True Then stringID = rD("SSN") + ""
                                NAME_employees = rD("UN") + ""
                                departmentName = rD("DEPTNAME") + ""
                                TableName = rD("NAME") + ""
                                Dim isNew As Boolean = True
                                If ArrListNamaCa.Count > 0 Then
                                    For Each row As String In ArrListNamaCa
                                        If row = rD("NAME") Then
                                            isNew = False
                                            Exit For
                                        End If
                                    Next
                                    If isNew = True Then ArrListNamaCa.Add(rD("NAME"))
                                Else
                                    ArrListNamaCa.Add(rD("NAME"))
                                End If
                            Next

                            If TableHolidays IsNot Nothing Then
                                ' A holiday matches when STARTTIME equals the date, as #MM/dd/yyyy#.
                                CoNghi = TableHolidays.Select("STARTTIME = #" & DateTimePicker1.Value.AddMonths(gh).AddDays(LS).ToString("MM/dd/yyyy", enUS) & "#").Length > 0
                            End If
                            ' On a holiday the shift loop stops here, so the remaining shift rows
                            ' of that day get no late, early or overtime processing.
                            If CoNghi = True Then Exit For
                            ' HasCheck becomes 1 when any punch falls in this shift's windows and
                            ' stays 1 for the rest of the day.
                            If Not String.IsNullOrEmpty(VMINUTES_IN_UFRUN) And dtPunches.Select("Badgenumber = '" + empRowTB("Badgenumber") + "' " & VMINUTES_IN_UFRUN).Length > 0 Then HasCheck = 1
                            If sql IsNot Nothing And sql.Length > 0 Then
                                Dim FindAllCheckInTime As New List(Of DateTime)
                                Dim FindAllCheckOutTime As New List(Of DateTime)
                                Dim BOTOVER As Boolean = False
                                Dim AOTOVER As Boolean = False
                                Dim BCheckInAllDay As DateTime
                                Dim BCheckOUtAllDay As DateTime
                                ' The four window bounds are first built on the same calendar day
                                ' from the shift's time strings; ParseExact throws unless the text
                                ' is exactly HH:mm, which ends the run through the outer handler.
                                Dim BotTime As DateTime = Date.ParseExact(Checktime_Day.ToString("dd/MM/yyyy", enUS) & " " & FindRowU_CHECKOUTTIME1, "dd/MM/yyyy HH:mm", enUS)
                                Dim AotTime As DateTime = Date.ParseExact(Checktime_Day.ToString("dd/MM/yyyy", enUS) & " " & FindRowU_CHECKOUTTIME2, "dd/MM/yyyy HH:mm", enUS)
                                Dim CheckInTime_BOTime As DateTime = Date.ParseExact(Checktime_Day.ToString("dd/MM/yyyy", enUS) & " " & FindRowU_CHECKINTIME1, "dd/MM/yyyy HH:mm", enUS)
                                Dim CheckInTime_AOTime As DateTime = Date.ParseExact(Checktime_Day.ToString("dd/MM/yyyy", enUS) & " " & FindRowU_CHECKINTIME2, "dd/MM/yyyy HH:mm", enUS)
                                Dim CheckOutIn As Boolean = True

                                For Each BT_CheckOut_checkin As DataRow In sql
                                    ' Rolls bounds forward so they stay ordered check-in start,
                                    ' check-in end, check-out start, check-out end; for 22:00,
                                    ' 23:30, 05:00, 08:00 only the second test fires and moves the
                                    ' check-out window to the next day. Once ordered, the tests
                                    ' change nothing on later punches.
                                    If CheckInTime_BOTime > CheckInTime_AOTime Then
                                        CheckInTime_AOTime = CheckInTime_AOTime.AddDays(1)
                                        BotTime = BotTime.AddDays(1)
                                        AotTime = AotTime.AddDays(1)
                                    End If
                                    If CheckInTime_AOTime > BotTime Then
                                        BotTime = BotTime.AddDays(1)
                                        AotTime = AotTime.AddDays(1)
                                    End If
                                    If BotTime > AotTime Then
                                        AotTime = AotTime.AddDays(1)
                                    End If

                                    ' A punch in the check-out window overwrites BCheckOUtAllDay,
                                    ' so the last such punch in time order wins; when AOT is "0"
                                    ' every one is also listed for CheckOT2.
                                    If BotTime <= CDate(BT_CheckOut_checkin("CHECKTIME")) And AotTime >= CDate(BT_CheckOut_checkin("CHECKTIME")) Then
                                        BCheckOUtAllDay = CDate(BT_CheckOut_checkin("CHECKTIME"))
                                        AOTOVER = True
                                        If FindRowUF_AOT = "0" Then FindAllCheckOutTime.Add(BT_CheckOut_checkin("CHECKTIME"))
                                    End If
                                    ' Only the first punch in the check-in window is kept, through
                                    ' the CheckOutIn flag; when BOT is "0" every one is also
                                    ' listed for CheckOT1.
                                    If CheckInTime_BOTime <= CDate(BT_CheckOut_checkin("CHECKTIME")) And CheckInTime_AOTime >= CDate(BT_CheckOut_checkin("CHECKTIME")) Then
                                        If FindRowUF_BOT = "0" Then FindAllCheckInTime.Add(BT_CheckOut_checkin("CHECKTIME"))
                                        If CheckOutIn = True Then
                                            BCheckInAllDay = CDate(BT_CheckOut_checkin("CHECKTIME"))
                                            BOTOVER = True
                                            CheckOutIn = False
                                        End If
                                    End If
                                Next
                                ' Before-shift overtime is computed only when the shift's
                                ' CSTBOvertime flag is 1 and a check-in punch was found.
                                If CSTBOvertime = 1 And BOTOVER = True Then CheckOT1(BTBOvertime, BTOBH, BCheckInAllDay, FindRowUF_STBOvertime, FindRowUF_STOBOvertime, DateTimePicker1.Value.AddMonths(gh).AddDays(LS), FindAllCheckInTime)

                                ' Times are compared here as text rather than as dates; NghiLe is
                                ' passed to CheckOT2 and cleared right after, so it does not leak
                                ' into the next checks.
                                If CheckInTime_BOTime.ToString("HH:mm") >= FindRowUF_STOAOvertime Then NghiLe = True
                                If CSTAOvertime = 1 And AOTOVER = True Then CheckOT2(BTAOvertime, BTOAH, BCheckOUtAllDay, FindRowUF_STAOvertime, FindRowUF_STOAOvertime, DateTimePicker1.Value.AddMonths(gh).AddDays(LS), NghiLe, DuRUN, FindAllCheckOutTime)
                                NghiLe = False

                                ' nếu giờ BTBH lớn hơn giờ BTAH tức là QUẸT SANG NGÀY
                                If CheckInTime_BOTime.ToString("HH:mm") > CheckInTime_AOTime.ToString("HH:mm") Then NghiLe = True
                                ' Late minutes and the late count are computed only when a
                                ' check-in punch was found.
                                If BOTOVER = True Then
                                    CheckINTime(CSUFLateminutes, CSUFLateTimes, FindRowU_TimeLateEarly, BCheckInAllDay, FindRowU_STARTTIME, DateTimePicker1.Value.AddMonths(gh).AddDays(LS), NghiLe)
                                End If
                                NghiLe = False
                                ' For the early-leave check, NghiLe marks a check-in start at or
                                ' after the check-out start time of day, meaning the check-out
                                ' falls on the next calendar day.
                                If CheckInTime_BOTime.ToString("HH:mm") >= BotTime.ToString("HH:mm") Then NghiLe = True
                                If AOTOVER = True Then
                                    CheckOUTTime(CSUFEarlyminutes, CSUFEarlyTimes, FindRowU_TimeLateEarlyEND, BCheckOUtAllDay, FindRowU_ENDTIME, DateTimePicker1.Value.AddMonths(gh).AddDays(LS), NghiLe)
                                End If
                            End If
                        Next

                        ' Holiday status is recomputed after the loop, because the in-loop check
                        ' runs only when the day has at least one shift row.
                        If TableHolidays IsNot Nothing Then
                            CoNghi = TableHolidays.Select("STARTTIME = #" & DateTimePicker1.Value.AddMonths(gh).AddDays(LS).ToString("MM/dd/yyyy", enUS) & "#").Length > 0
                        End If
                        ' Leave is tested only when a shift row set _UFRUN_Time, so a day without
                        ' any matching shift row never counts as leave.
                        If Not String.IsNullOrEmpty(_UFRUN_Time) And TableSpecDay IsNot Nothing Then NghiPhep = TableSpecDay.Select("Badgenumber = '" + empRowTB("Badgenumber") + "' " & _UFRUN_Time).Length > 0
                        If TableUFRUN IsNot Nothing Then
                            ' ConNghiPhep is True when no UFRUN row of any weekday covers the
                            ' date, meaning the employee has no schedule at all that day.
                            ConNghiPhep = TableUFRUN.Select("Badgenumber = '" & empRowTB("Badgenumber") & "' AND (STARTDATE <= #" & DateTimePicker1.Value.AddMonths(gh).AddDays(LS).ToString("MM/dd/yyyy", enUS) & "# AND ENDDATE >=  #" & DateTimePicker1.Value.AddMonths(gh).AddDays(LS).ToString("MM/dd/yyyy", enUS) & "# )").Length = 0
                        End If
                        ' Holidays, unscheduled dates and dates whose weekday has no shift row all
                        ' add to BTBT_HOLIDAYS and set CoNghi; the grid row shows DayDiff minus
                        ' BTBT_HOLIDAYS and BTBH_RUNNING as working days.
                        If CoNghi = True Then
                            BTBT_HOLIDAYS += 1
                        ElseIf ConNghiPhep = True Then
                            BTBT_HOLIDAYS += 1
                            CoNghi = True
                        Else
                            If TableUFRUN.Select("Badgenumber = '" & empRowTB("Badgenumber") & "' And SDAYS = '" & DateTimePicker1.Value.AddMonths(gh).AddDays(LS).DayOfWeek & "'And (STARTDATE <= #" & DateTimePicker1.Value.AddMonths(gh).AddDays(LS).ToString("MM/dd/yyyy", enUS) & "# And ENDDATE >= #" & DateTimePicker1.Value.AddMonths(gh).AddDays(LS).ToString("MM/dd/yyyy", enUS) & "#)").Length = 0 Then
                                BTBT_HOLIDAYS += 1
                                CoNghi = True
                            End If
                        End If

                        ' A leave day counts as leave and, if punched, also as worked; otherwise a
                        ' punched day is worked and an unpunched day is absent only when it is not
                        ' an off day, so a scheduled weekday with no leave and no punch in the
                        ' windows adds 1 to CheckTime_Absent.
                        If NghiPhep = True Then
                            CheckTime_Leave += 1
                            If HasCheck = 1 Then CheckTime_Work += HasCheck
                        Else
                            If HasCheck = 1 Then
                                CheckTime_Work += HasCheck
                            Else
                                If CoNghi = False Then CheckTime_Absent += 1
                            End If
                        End If

                        ' The condition holds whenever CheckBox4 is checked; the two branches then
                        ' take days whose weekday has no shift row, or scheduled days marked off,
                        ' and add the minutes from the first to the last punch of that calendar
                        ' day.
                        If (CheckBox4.Checked = True And CoNghi = True) Or CheckBox4.Checked = True Then
                            If TableUFRUN.Select("Badgenumber = '" & empRowTB("Badgenumber") & "' And SDAYS = '" & DateTimePicker1.Value.AddMonths(gh).AddDays(LS).DayOfWeek & "'And (STARTDATE <= #" & DateTimePicker1.Value.AddMonths(gh).AddDays(LS).ToString("MM/dd/yyyy", enUS) & "# And ENDDATE >= #" & DateTimePicker1.Value.AddMonths(gh).AddDays(LS).ToString("MM/dd/yyyy", enUS) & "#)").Length = 0 And CheckBox4.Checked = True Then
                                Try
                                    ' Compute over no matching rows yields DBNull and the
                                    ' conversion to Date throws; the empty Catch then skips the
                                    ' day, so only days with punches add minutes and a worked day.
                                    ' Punches at 08:05 and 17:20 add 555 minutes.
                                    Dim tn As Date = dtPunches.Compute("MIN(CHECKTIME)", "Badgenumber = '" & empRowTB("Badgenumber") & "' AND CHECKTIME >= #" & Checktime_Day.ToString("MM/dd/yyyy 00:00:00", enUS) & "# and CHECKTIME <=#" & Checktime_Day.ToString("MM/dd/yyyy 23:59:59", enUS) & "#")
                                    ' Round-tripping through MM/dd/yyyy HH:mm text drops the
                                    ' seconds, so the difference counts whole clock minutes.
                                    Dim firstdate As String = tn.ToString("MM/dd/yyyy HH:mm", enUS)
                                    Dim tx As Date = dtPunches.Compute("MAX(CHECKTIME)", "Badgenumber = '" & empRowTB("Badgenumber") & "' AND CHECKTIME >= #" & Checktime_Day.ToString("MM/dd/yyyy 00:00:00", enUS) & "# and CHECKTIME <=#" & Checktime_Day.ToString("MM/dd/yyyy 23:59:59", enUS) & "#")
                                    Dim LastDate As String = tx.ToString("MM/dd/yyyy HH:mm", enUS)
                                    CheckTime_WORKINMONTH += DateDiff(DateInterval.Minute, DateTime.ParseExact(firstdate, "MM/dd/yyyy HH:mm", enUS), DateTime.ParseExact(LastDate, "MM/dd/yyyy HH:mm", enUS), vbSunday, FirstWeekOfYear.Jan1)
                                    CheckTime_Work += 1
                                Catch ex As Exception
                                End Try

                            ElseIf TableUFRUN.Select("Badgenumber = '" & empRowTB("Badgenumber") & "' And SDAYS = '" & DateTimePicker1.Value.AddMonths(gh).AddDays(LS).DayOfWeek & "'And (STARTDATE <= #" & DateTimePicker1.Value.AddMonths(gh).AddDays(LS).ToString("MM/dd/yyyy", enUS) & "# And ENDDATE >= #" & DateTimePicker1.Value.AddMonths(gh).AddDays(LS).ToString("MM/dd/yyyy", enUS) & "#)").Length > 0 And (CheckBox4.Checked = True And CoNghi = True) Then
                                Try
                                    Dim tn As Date = dtPunches.Compute("MIN(CHECKTIME)", "Badgenumber = '" & empRowTB("Badgenumber") & "' AND CHECKTIME >= #" & Checktime_Day.ToString("MM/dd/yyyy 00:00:00", enUS) & "# and CHECKTIME <=#" & Checktime_Day.ToString("MM/dd/yyyy 23:59:59", enUS) & "#")
                                    Dim firstdate As String = tn.ToString("MM/dd/yyyy HH:mm", enUS)
                                    Dim tx As Date = dtPunches.Compute("MAX(CHECKTIME)", "Badgenumber = '" & empRowTB("Badgenumber") & "' AND CHECKTIME >= #" & Checktime_Day.ToString("MM/dd/yyyy 00:00:00", enUS) & "# and CHECKTIME <=#" & Checktime_Day.ToString("MM/dd/yyyy 23:59:59", enUS) & "#")
                                    Dim LastDate As String = tx.ToString("MM/dd/yyyy HH:mm", enUS)
                                    CheckTime_WORKINMONTH += DateDiff(DateInterval.Minute, DateTime.ParseExact(firstdate, "MM/dd/yyyy HH:mm", enUS), DateTime.ParseExact(LastDate, "MM/dd/yyyy HH:mm", enUS), vbSunday, FirstWeekOfYear.Jan1)
                                    CheckTime_Work += 1
                                Catch ex1 As Exception
                                End Try
                            End If
                        End If

                    Next
                    ' Shows the current employee's name on Label11 as progress.
                    SetLabelbox(NAME_employees, Label11)
                    Try
                        Dim NameCa As String = ""
                        ' Joins the collected shift names with " , " for the last grid column.
                        For idx As Integer = 0 To ArrListNamaCa.Count - 1
                            If idx = ArrListNamaCa.Count - 1 Then
                                NameCa &= ArrListNamaCa.Item(idx)
                            Else
                                NameCa &= ArrListNamaCa.Item(idx) & " , "
                            End If
                        Next
                        ' CheckBox1 chooses between minute totals passed through MinuteTOHour and
                        ' raw minute counts; all other arguments are the same in both calls.
                        If CheckBox1.CheckState = CheckState.Checked Then
                            vSetGridViewRealtime10(stringID, NAME_employees, departmentName, DateTimePicker1.Value.AddMonths(gh).ToString("MMMM yyyy"), DayDiff, DayDiff - (BTBT_HOLIDAYS + BTBH_RUNNING), CheckTime_Work, CheckTime_Leave, CheckTime_Absent, MinuteTOHour(CSUFLateminutes), CSUFLateTimes, MinuteTOHour(CSUFEarlyminutes), CSUFEarlyTimes, MinuteTOHour(BTBOvertime), MinuteTOHour(BTAOvertime), MinuteTOHour(CheckTime_WORKINMONTH), NameCa, DataGridView11)
                        Else
                            vSetGridViewRealtime10(stringID, NAME_employees, departmentName, DateTimePicker1.Value.AddMonths(gh).ToString("MMMM yyyy"), DayDiff, DayDiff - (BTBT_HOLIDAYS + BTBH_RUNNING), CheckTime_Work, CheckTime_Leave, CheckTime_Absent, CSUFLateminutes, CSUFLateTimes, CSUFEarlyminutes, CSUFEarlyTimes, BTBOvertime, BTAOvertime, CheckTime_WORKINMONTH, NameCa, DataGridView11)
                        End If
                        TableName = ""
                    Catch ex As Exception
                        ErrorLog(ex)
                    End Try

                Next

                Try
                    ' After each employee, a set RsetThread restores the panel and button and
                    ' calls newThread.Abort; any error there is logged.
                    If RsetThread = True Then
                        SetPanelvisible(False, Panel8)
                        SetButtonEnable(True, btsearh)
                        newThread.Abort()
                    End If
                Catch ex As Exception
                    ErrorLog(ex)
                End Try
            Next
            Try
                ' Normal completion restores the panel and the search button.
                SetPanelvisible(False, Panel8)
                SetButtonEnable(True, btsearh)
            Catch ex As Exception
                ErrorLog(ex)
            End Try
        Catch ex As Exception
            ' Any uncaught error during the run restores the UI the same way and logs the
            ' exception.
            SetPanelvisible(False, Panel8)
            SetButtonEnable(True, btsearh)
            ErrorLog(ex)
        End Try

        ' Reached after both the normal and error paths, but not after the early returns near the
        ' top.
        DisConnectDB()
    End Sub
End Class
