' Builds per-employee attendance totals for the checked employees over the date range chosen in
' the pickers, and passes one set of totals per employee to vSetGridViewRealtime10 for
' DataGridView10. Punches, special days, shift rows and holidays are loaded once into DataTables,
' and the employee and day loops then filter them in memory with DataTable.Select. For each shift
' row that applies to a day, it finds the punches inside the check-in and check-out windows. It
' hands the earliest in-window punch and the latest out-window punch, with the running counters,
' to CheckINTime, CheckOUTTime, CheckOT1 and CheckOT2. After the shift rows, it tallies days off,
' special days, worked days and scheduled days without punches, and it toggles Panel7 and btsearh
' around the run.
Imports CrystalDecisions.CrystalReports.Engine
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports Ionic.Zip

Partial Public Class frm_calculetor
    Inherits System.Windows.Forms.Form

    Private Sub CountSumWork()
        ' The first column's header follows the ID choice: RadioButton3 reports badge numbers and
        ' RadioButton4 reports SSNs, matching what TimeOFFList is filled with below.
        If RadioButton3.Checked = True Then
            DataGridView10.Columns(0).HeaderText = M224
        End If
        If RadioButton4.Checked = True Then
            DataGridView10.Columns(0).HeaderText = M223
        End If
        Try
            Dim Acctinday As Integer = 0
            Dim totaldayacctinday As Integer = 0
            Dim AcctinHour As Integer = 0
            Dim AcctinMinute As Integer = 0
            Dim sqlLog As String = ""
            Dim aaLateMinutes As Integer = 0
            Dim AcctLate As Integer = 0
            Dim aaEarlyMinutes As Integer = 0
            Dim AccEarlyMinutes As Integer = 0
            Dim AccEarlyDay As Integer = 0
            Dim AcctLateDay As Integer = 0
            Dim AcctLateMinute As Integer = 0
            Dim AcctOTindayMinute As Integer = 0
            Dim AcctOTindayHour As Integer = 0
            Dim AcctOTindayCHK As Integer = 0
            Dim totalOTDay As Integer = 0
            Dim cstbot As Integer = 0
            Dim bot As String
            Dim obot As String
            Dim csta As Integer = 0
            Dim at As String
            Dim oat As String
            Dim dtWorkArray As New DataTable
            Dim dtArray As New DataTable
            Dim dtSpecialDays As New DataTable
            Dim dtrunn As New DataTable
            Dim sqlWH As String = ""
            Try
                ' CheckBox4 also switches on the off-day punch-span totals collected in
                ' AcctOTindayCHK near the end of the day loop, and column 15 is shown only with
                ' it.
                If CheckBox4.Checked = True Then
                    DataGridView10.Columns(15).Visible = True
                Else
                    DataGridView10.Columns(15).Visible = False
                End If
            Catch ex As Exception
            End Try
            ' Builds the comma-separated, quoted IN list from the text cutstring returns for each
            ' checked item, doubling single quotes so a value cannot end the literal early; two
            ' checked items give '101','205'. Every query below reuses this list.
            For m As Integer = 0 To CheckedListBox1.Items.Count - 1
                If CheckedListBox1.GetItemCheckState(m) = CheckState.Checked Then
                    If sqlWH <> "" Then sqlWH += ","
                    sqlWH += "'" & cutstring(CheckedListBox1.Items(m)).ToString.Replace("'", "''") & "'"
                End If
            Next
            Dim datetime1 As DateTime
            Dim datetime2 As DateTime
            ' Each bound combines the date of one picker with the time of another, so punches are
            ' limited to exact moments rather than whole days.
            datetime1 = MergeTime(DateTimePicker1.Value, DateTimePicker3.Value)
            datetime2 = MergeTime(DateTimePicker2.Value, DateTimePicker4.Value)

            ' USERINFO.Name is aliased UN so it does not clash with NUM_RUN.NAME, which later
            ' feeds SENSORID. The GROUP BY lists every selected column, so join rows that repeat
            ' the same punch collapse into one.
            sqlLog = " SELECT USERINFO.Badgenumber, USERINFO.Name as UN, USERINFO.SSN, CHECKINOUT.SENSORID,USERINFO.CardNo, USERINFO.DEFAULTDEPTID,DEPARTMENTS.DEPTNAME, NUM_RUN.NAME,CHECKINOUT.CHECKTIME "
            sqlLog &= " FROM ((CHECKINOUT INNER JOIN (USERINFO INNER JOIN DEPARTMENTS ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID) ON CHECKINOUT.Badgenumber = USERINFO.Badgenumber)"
            sqlLog &= " INNER JOIN (USER_OF_RUN INNER JOIN (NUM_RUN_DEIL INNER JOIN NUM_RUN ON NUM_RUN_DEIL.NUM_RUNID = NUM_RUN.NUM_RUNID ) ON USER_OF_RUN.NUM_OF_RUN_ID = NUM_RUN_DEIL.NUM_RUNID) ON CHECKINOUT.Badgenumber = USER_OF_RUN.Badgenumber)"
            sqlLog &= " Where USERINFO.Badgenumber IN (" & sqlWH & ")  and (CHECKINOUT.CHECKTIME  between @TIME1 And @TIME2)"
            sqlLog &= " GROUP BY USERINFO.Badgenumber, CHECKINOUT.CHECKTIME,USERINFO.Name,USERINFO.SSN, CHECKINOUT.SENSORID,USERINFO.CardNo, USERINFO.DEFAULTDEPTID,DEPARTMENTS.DEPTNAME, NUM_RUN.NAME"
            ' Ordering by a numeric cast keeps badge 9 before badge 10, which a text ordering
            ' would reverse; each connection type needs its own cast syntax.
            If My.Settings.ConnType = DB_ACCESS Then
                sqlLog &= " ORDER by INT(USERINFO.Badgenumber),CHECKINOUT.CHECKTIME ASC"
            End If
            If My.Settings.ConnType = DB_SQLSERVER Then
                sqlLog &= " ORDER by CAST(USERINFO.Badgenumber AS bigint),CHECKINOUT.CHECKTIME ASC"
            End If
            Dim parameterList As New Dictionary(Of String, Object)
            parameterList.Add("@TIME1", datetime1)
            parameterList.Add("@TIME2", datetime2)
            ' With nothing checked, the IN list would be empty and the SQL invalid, so the run
            ' stops before any query.
            If sqlWH = "" Then Exit Sub
            dtWorkArray = GetDataWithDate(sqlLog, parameterList)
            If dtWorkArray Is Nothing Then Exit Sub
            ''''load sp  DaYs
            sqlLog = "SELECT * FROM USER_SPEDAY  WHERE Badgenumber IN (" & sqlWH & ") and (ENDSPECDAY >= @TIME1 And STARTSPECDAY <= @TIME2)"
            ' The same parameter names are reused, so the old values are cleared first.
            parameterList.Clear()
            ' Special days that overlap the pickers' days are loaded, while punches use the merged
            ' date and time bounds.
            parameterList.Add("@TIME1", DateTimePicker1.Value.Date)
            parameterList.Add("@TIME2", DateTimePicker2.Value)
            dtSpecialDays = GetDataWithDate(sqlLog, parameterList)
            If dtSpecialDays IsNot Nothing Then
                For Each dr As DataRow In dtSpecialDays.Rows
                    ' Dropping the time part lets the date-only ConditionSPDate filter match whole
                    ' days; a special day starting 08:00 on a date would otherwise fail
                    ' STARTSPECDAY <= that date.
                    dr("STARTSPECDAY") = DateTime.Parse(dr("STARTSPECDAY") & "").ToShortDateString
                    dr("ENDSPECDAY") = DateTime.Parse(dr("ENDSPECDAY") & "").ToShortDateString
                Next
            End If
            'Load run
            sqlLog = "SELECT * FROM  UFRUN  WHERE Badgenumber IN (" & sqlWH & ") "
            ' Shift rows: each holds a weekday number in SDAYS, a STARTDATE to ENDDATE validity
            ' range, window times and overtime switches read in the day loop.
            dtrunn = GetData(sqlLog)
            sqlLog = "SELECT * FROM HOLIDAYS "
            dtArray = GetData(sqlLog)
            sqlLog = " SELECT USERINFO.Badgenumber,USERINFO.SSN, USERINFO.Name, USERINFO.USERID, USERINFO.SSN, DEPARTMENTS.DEPTNAME"
            sqlLog &= " FROM USERINFO INNER JOIN DEPARTMENTS ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID WHERE Badgenumber IN (" & sqlWH & ") "

            If My.Settings.ConnType = DB_ACCESS Then
                sqlLog &= " ORDER by INT(Badgenumber)"
            End If
            If My.Settings.ConnType = DB_SQLSERVER Then
                sqlLog &= " ORDER by CAST(Badgenumber AS bigint)"
            End If
            ' One row per selected employee drives the outer loop, so employees without punches
            ' still have their totals computed and passed on.
            Dim tb As DataTable = GetData(sqlLog)
            SetPanelvisible(True, Panel7)
            SetButtonEnable(False, btsearh)
            ' The day count is inclusive because DateDiff runs to the day after the end date: the
            ' 1st to the 3rd gives 3, and one day gives 1.
            Dim numday As Integer = DateDiff(DateInterval.Day, DateTimePicker1.Value.Date, DateTimePicker2.Value.Date.AddDays(1))
            For Each dr As DataRow In tb.Rows
                Dim Oncecheck As Boolean = False
                AcctOTindayCHK = 0
                totaldayacctinday = dtWorkArray.Select("Badgenumber = '" + dr("Badgenumber") + "'").Length - 2
                Dim TimeOFFList As String = ""
                ' The value set here remains only when no shift row is processed or the employee
                ' has no punches, since the punch rows overwrite it below.
                If RadioButton3.Checked = True Then
                    TimeOFFList = dr("Badgenumber") + ""
                End If
                If RadioButton4.Checked = True Then
                    TimeOFFList = dr("SSN") + ""
                End If
                Dim stafname As String = dr("Name")
                Dim deptname As String = dr("DEPTNAME")
                Dim SENSORID As String = ""
                Dim ChechOTTimes As Integer = 0
                Dim AcctHoliday As Integer = 0
                Dim aaCHECKINpermitsTime_Late As String = "00:00"
                Dim aaCHECKOUTpermitsTime_Late As String = "23:59"
                ' Per-employee counters: AcctHoliday counts days off, AcctinHour counts days with
                ' a valid punch, AcctinMinute counts special days and AcctLate counts scheduled
                ' days without a punch in any window.
                AccEarlyDay = 0
                AcctOTindayMinute = 0
                AcctOTindayHour = 0
                AccEarlyMinutes = 0
                aaEarlyMinutes = 0
                aaLateMinutes = 0
                AcctLate = 0
                AcctinMinute = 0
                AcctinHour = 0
                AcctHoliday = 0
                ChechOTTimes = 0

                Dim spbot As String
                Dim spat As String
                Dim CheckCHECKINpermitsTimeT As String
                Dim CheckCHECKOUTpermitsTimeT As String
                Dim CHECKINpermitsT As String
                Dim CHECKOUTpermitsT As String
                Dim LateMinutes As Integer
                Dim EarlyMinutes As Integer
                Dim IsIN As String
                Dim IsOut As String
                Dim spRunTimeOut As Boolean
                ' Each day handles its shift rows first and is then classified as a day off, a
                ' special day, a worked day or a day without punches.
                For m As Integer = 0 To numday - 1
                    Dim OTStart As String = 0
                    Dim OTLate As String = 0
                    Dim OTEarly As String = 0
                    Dim Numrunine As Integer = 0
                    Dim ConditionCheckTime As String = ""
                    Dim ConditionSPDate As String = ""
                    Dim Checkholiday As Boolean = False
                    Dim isSpecialDay As Boolean = False
                    Dim hasNoShiftOnDay As Boolean = False
                    Dim IsTimeCheck As Integer = 0
                    ' Only the date part of this value is used later, for the window bounds and
                    ' the off-day span.
                    Dim CheckCHECKINTime As DateTime = DateTimePicker1.Value.AddDays(m).ToString
                    Dim ChecklastRowinTable As Boolean = False

                    ' Matches shift rows valid on this date whose SDAYS equals the weekday number,
                    ' with Sunday as 0. Dates are written as #MM/dd/yyyy# in en-US form, the
                    ' literal format DataTable filters read. Several rows can match.
                    Dim rRowRun As DataRow() = dtrunn.Select("Badgenumber = '" & dr("Badgenumber") & "' And SDAYS = '" & CInt(DateTimePicker1.Value.AddDays(m).DayOfWeek) & "' And (STARTDATE <= #" & DateTimePicker1.Value.AddDays(m).ToString("MM/dd/yyyy", enUS) & "# And ENDDATE >= #" & DateTimePicker1.Value.AddDays(m).ToString("MM/dd/yyyy", enUS) & "#)")
                    For Each rowItem As DataRow In rRowRun

                        ' CHECKINTIME1 and CHECKINTIME2 are the start and end of the check-in
                        ' window, and CHECKOUTTIME1 and CHECKOUTTIME2 bound the check-out window.
                        ' ShortTime gives 24-hour HH:mm text, the shape ParseExact expects below.
                        spbot = FormatDateTime(CDate(rowItem("STARTTIME").ToString), DateFormat.ShortTime)
                        spat = FormatDateTime(CDate(rowItem("ENDTIME").ToString), DateFormat.ShortTime)
                        CheckCHECKINpermitsTimeT = FormatDateTime(CDate(rowItem("CHECKINTIME1").ToString), DateFormat.ShortTime)
                        CheckCHECKOUTpermitsTimeT = FormatDateTime(CDate(rowItem("CHECKINTIME2").ToString), DateFormat.ShortTime)
                        CHECKINpermitsT = FormatDateTime(CDate(rowItem("CHECKOUTTIME1").ToString), DateFormat.ShortTime)
                        CHECKOUTpermitsT = FormatDateTime(CDate(rowItem("CHECKOUTTIME2").ToString), DateFormat.ShortTime)
                        ' These rely on implicit string-to-number conversion. LateMinutes and
                        ' EarlyMinutes go to CheckINTime and CheckOUTTime, and cstbot and csta
                        ' enable CheckOT1 and CheckOT2 when they equal 1.
                        LateMinutes = rowItem("LATEMINUTES").ToString
                        EarlyMinutes = rowItem("EARLYMINUTES").ToString
                        cstbot = rowItem("CSTBOvertime").ToString
                        bot = rowItem("STBOvertime").ToString
                        obot = rowItem("STOBOvertime").ToString
                        csta = rowItem("CSTAOvertime").ToString
                        at = rowItem("STAOvertime").ToString
                        oat = rowItem("STOAOvertime").ToString

                        ' BOT and AOT decide whether in-window and out-window punches are
                        ' collected into the lists passed to CheckOT1 and CheckOT2; only the text
                        ' "0" adds them.
                        IsIN = rowItem("BOT").ToString
                        IsOut = rowItem("AOT").ToString

                        ' ChecklastRowinTable marks the day's last shift row and is passed to
                        ' CheckOT2.
                        Numrunine += 1
                        If Numrunine = rRowRun.Length Then
                            ChecklastRowinTable = True
                        End If

                        ' These are day offsets for the window bounds, and the time values compare
                        ' as time of day only. Example: in-window 21:00–23:30 and out-window
                        ' 05:00–08:00 give OTStart 0, OTLate 1 and OTEarly 1, so the out-window is
                        ' searched on the next day.
                        OTStart = 0
                        OTLate = 0
                        OTEarly = 0
                        If CheckCHECKINpermitsTimeT <> "" Then
                            If CDate(CheckCHECKINpermitsTimeT) > CDate(CheckCHECKOUTpermitsTimeT) Then
                                OTStart += 1 ' ngay hom nay
                            End If
                            If CDate(CheckCHECKOUTpermitsTimeT) > CDate(CHECKINpermitsT) Then
                                OTLate += 1 ' nghi
                            End If
                            If CDate(CheckCHECKINpermitsTimeT) > CDate(CHECKOUTpermitsT) Then
                                OTEarly += 1 ' ngay hom sau
                            End If
                        End If
                        aaCHECKINpermitsTime_Late = CheckCHECKINpermitsTimeT
                        aaCHECKOUTpermitsTime_Late = CHECKOUTpermitsT
                        ' Matches punches inside either window, with each bound shifted by its day
                        ' offset; both rRowsdynamic and IsTimeCheck use it.
                        ConditionCheckTime = " AND ((CHECKTIME >= #" & DateTimePicker1.Value.AddDays(m).ToString("MM/dd/yyyy", enUS) & " " & CheckCHECKINpermitsTimeT & "# AND CHECKTIME <=  #" & DateTimePicker1.Value.AddDays(m + OTStart).ToString("MM/dd/yyyy", enUS) & " " & CheckCHECKOUTpermitsTimeT & "#) OR (CHECKTIME >=  #" & DateTimePicker1.Value.AddDays(m + OTLate).ToString("MM/dd/yyyy", enUS) & " " & CHECKINpermitsT & "# AND CHECKTIME <=  #" & DateTimePicker1.Value.AddDays(m + OTEarly).ToString("MM/dd/yyyy", enUS) & " " & CHECKOUTpermitsT & "#))"
                        ' ConditionSPDate is only built here, so a day with no matching shift row
                        ' never counts as a special day.
                        ConditionSPDate = " AND (STARTSPECDAY <= #" & DateTimePicker1.Value.AddDays(m).ToString("MM/dd/yyyy", enUS) & "# AND ENDSPECDAY >=  #" & DateTimePicker1.Value.AddDays(m).ToString("MM/dd/yyyy", enUS) & "#)"
                        Dim OTInList As String = ""
                        Dim OTOutList As String = ""

                        ' The sort by CHECKTIME is what lets the punch loop keep the earliest
                        ' in-window punch and the latest out-window punch.
                        Dim rRowsdynamic As DataRow() = dtWorkArray.Select(" Badgenumber = '" & dr("Badgenumber") & "' " & ConditionCheckTime, "CHECKTIME")
                        Dim rRowStaff As DataRow() = dtWorkArray.Select(" Badgenumber = '" & dr("Badgenumber") & "' ")
                        ' Display fields are refreshed from the employee's punch rows and the last
                        ' row wins; SENSORID takes the run name from NUM_RUN.NAME.
                        For Each BATT2 As DataRow In rRowStaff
                            If RadioButton3.Checked = True Then
                                TimeOFFList = BATT2("Badgenumber") + ""
                            End If
                            If RadioButton4.Checked = True Then
                                TimeOFFList = BATT2("SSN") + ""
                            End If
                            stafname = BATT2("UN") + ""
                            deptname = BATT2("DEPTNAME") + ""
                            SENSORID = BATT2("NAME") + ""
                        Next
                        If dtArray IsNot Nothing Then
                            ' HOLIDAYS.STARTTIME is matched as a #MM/dd/yyyy# date, like the
                            ' other date filters. Exit For skips late, early and overtime checks
                            ' on a holiday.
                            Checkholiday = dtArray.Select("STARTTIME = #" & DateTimePicker1.Value.AddDays(m).ToString("MM/dd/yyyy", enUS) & "#").Length > 0
                        End If

                        If Checkholiday Then

                            Exit For

                        Else

                            ' Once any shift row has a punch in its windows, IsTimeCheck stays 1
                            ' for the day, and the day is later counted as worked.
                            If Not String.IsNullOrEmpty(ConditionCheckTime) And dtWorkArray.Select("Badgenumber = '" + dr("Badgenumber") + "' " & ConditionCheckTime).Length > 0 Then
                                IsTimeCheck = 1 'có chấm trên bảng thang ( đi làm bình thường )
                            End If

                            If rRowsdynamic IsNot Nothing And rRowsdynamic.Length > 0 Then
                                Dim dateOTsaulist As New List(Of Date)
                                Dim Checkour2 As New List(Of Date)
                                Dim IsOTInday As Boolean = False
                                Dim IsOTOutday As Boolean = False
                                ' The four bounds are built on day m, and the tests inside the
                                ' loop move later bounds forward a day where a window crosses
                                ' midnight. A window time in another shape makes ParseExact throw,
                                ' which reaches the outer Catch and ends the whole run.
                                Dim OutTimeAfterBeGin As DateTime = DateTime.ParseExact(CheckCHECKINTime.ToString("dd/MM/yyyy", enUS) & " " & CHECKINpermitsT, "dd/MM/yyyy HH:mm", enUS)
                                Dim OTOutAfterBeGin As DateTime = DateTime.ParseExact(CheckCHECKINTime.ToString("dd/MM/yyyy", enUS) & " " & CHECKOUTpermitsT, "dd/MM/yyyy HH:mm", enUS)
                                Dim OTInAfterBeGin As DateTime = DateTime.ParseExact(CheckCHECKINTime.ToString("dd/MM/yyyy", enUS) & " " & CheckCHECKINpermitsTimeT, "dd/MM/yyyy HH:mm", enUS)
                                Dim OTTimeBeGin As DateTime = DateTime.ParseExact(CheckCHECKINTime.ToString("dd/MM/yyyy", enUS) & " " & CheckCHECKOUTpermitsTimeT, "dd/MM/yyyy HH:mm", enUS)
                                Dim checkOneTime As Boolean = True
                                Dim OTBeginOut As DateTime
                                Dim Workin As DateTime

                                For Each RowsNH As DataRow In rRowsdynamic

                                    ' Traced with 21:00–23:30 and 05:00–08:00: the first test
                                    ' fails, the second moves both out bounds to the next day, and
                                    ' the third then finds them in order.
                                    If OTInAfterBeGin > OTTimeBeGin Then
                                        OTTimeBeGin = OTTimeBeGin.AddDays(1)
                                        OutTimeAfterBeGin = OutTimeAfterBeGin.AddDays(1)
                                        OTOutAfterBeGin = OTOutAfterBeGin.AddDays(1)
                                    End If
                                    If OTTimeBeGin > OutTimeAfterBeGin Then
                                        OutTimeAfterBeGin = OutTimeAfterBeGin.AddDays(1)
                                        OTOutAfterBeGin = OTOutAfterBeGin.AddDays(1)
                                    End If
                                    If OutTimeAfterBeGin > OTOutAfterBeGin Then
                                        OTOutAfterBeGin = OTOutAfterBeGin.AddDays(1)
                                    End If

                                    ' Each out-window punch overwrites OTBeginOut, so after the
                                    ' sorted loop it holds the latest one.
                                    If OutTimeAfterBeGin <= CDate(RowsNH("CHECKTIME")) And OTOutAfterBeGin >= CDate(RowsNH("CHECKTIME")) Then
                                        OTBeginOut = CDate(RowsNH("CHECKTIME"))
                                        IsOTOutday = True
                                        If IsOut = "0" Then
                                            Checkour2.Add(CDate(RowsNH("CHECKTIME")))
                                        End If
                                    End If
                                    If OTInAfterBeGin <= CDate(RowsNH("CHECKTIME")) And OTTimeBeGin >= CDate(RowsNH("CHECKTIME")) Then

                                        If IsIN = "0" Then
                                            dateOTsaulist.Add(CDate(RowsNH("CHECKTIME")))
                                        End If

                                        ' checkOneTime keeps only the first, and so earliest,
                                        ' in-window punch as Workin.
                                        If checkOneTime Then
                                            Workin = CDate(RowsNH("CHECKTIME"))
                                            IsOTInday = True
                                            checkOneTime = False
                                        End If

                                    End If
                                Next

                                ' CheckOT1 receives bot, obot, the day and the collected in-window
                                ' punches, but only when cstbot is 1 and an in-window punch was
                                ' found.
                                If cstbot = 1 And IsOTInday Then
                                    CheckOT1(AcctOTindayMinute, AcctLateDay, Workin, bot, obot, DateTimePicker1.Value.AddDays(m), dateOTsaulist)
                                End If
                                spRunTimeOut = False
                                ' Zero-padded HH:mm strings compare correctly as text; this flag
                                ' tells CheckOT2 whether the in-window start is at or after oat.
                                If OTInAfterBeGin.ToString("HH:mm") >= oat Then
                                    spRunTimeOut = True
                                End If
                                If csta = 1 And IsOTOutday Then
                                    CheckOT2(AcctOTindayHour, AcctLateMinute, OTBeginOut, at, oat, DateTimePicker1.Value.AddDays(m), spRunTimeOut, ChecklastRowinTable, Checkour2)
                                End If

                                spRunTimeOut = False

                                ' For CheckINTime the flag is set when the in-window wraps past
                                ' midnight, such as 22:00 to 02:00.
                                If OTInAfterBeGin.ToString("HH:mm") > OTTimeBeGin.ToString("HH:mm") Then
                                    spRunTimeOut = True
                                End If
                                If IsOTInday Then
                                    CheckINTime(aaLateMinutes, aaEarlyMinutes, LateMinutes, Workin, spbot, DateTimePicker1.Value.AddDays(m), spRunTimeOut)
                                End If
                                spRunTimeOut = False
                                ' For CheckOUTTime the flag is set when the in-window start is at
                                ' or after the out-window start by clock time, as with 21:00
                                ' against 05:00 on the night shift above.
                                If OTInAfterBeGin.ToString("HH:mm") >= OutTimeAfterBeGin.ToString("HH:mm") Then
                                    spRunTimeOut = True
                                End If
                                If IsOTOutday Then
                                    CheckOUTTime(AccEarlyMinutes, AccEarlyDay, EarlyMinutes, OTBeginOut, spat, DateTimePicker1.Value.AddDays(m), spRunTimeOut)
                                End If

                            End If

                        End If
                    Next

                    ' Recomputed here because the shift loop sets Checkholiday only when a shift
                    ' row exists for the day.
                    If dtArray IsNot Nothing Then
                        Checkholiday = dtArray.Select("STARTTIME = #" & DateTimePicker1.Value.AddDays(m).ToString("MM/dd/yyyy", enUS) & "#").Length > 0
                    End If
                    If Not String.IsNullOrEmpty(ConditionSPDate) And dtSpecialDays IsNot Nothing Then
                        isSpecialDay = dtSpecialDays.Select("Badgenumber = '" + dr("Badgenumber") + "' " & ConditionSPDate).Length > 0
                    End If
                    ' This test ignores the weekday and is true when no shift row's date range
                    ' covers the day at all.
                    If dtrunn IsNot Nothing Then
                        hasNoShiftOnDay = dtrunn.Select("Badgenumber = '" & dr("Badgenumber") & "' AND (STARTDATE <= #" & DateTimePicker1.Value.AddDays(m).ToString("MM/dd/yyyy", enUS) & "# AND ENDDATE >=  #" & DateTimePicker1.Value.AddDays(m).ToString("MM/dd/yyyy", enUS) & "# )").Length = 0
                    End If
                    ' Each day off is counted once, whether it is a holiday, a day outside every
                    ' shift range or a weekday without a shift row; the last two also set
                    ' Checkholiday so they are not counted as missing. Seven days with two
                    ' shiftless weekdays and one holiday give AcctHoliday 3.
                    If Checkholiday Then
                        AcctHoliday += 1
                    Else
                        If hasNoShiftOnDay Then '' khồng xep calu
                            AcctHoliday += 1
                            Checkholiday = True
                        Else
                            'Check cheking in out
                            If dtrunn.Select("Badgenumber = '" & dr("Badgenumber") & "' And SDAYS = '" & DateTimePicker1.Value.AddDays(m).DayOfWeek & "'And (STARTDATE <= #" & DateTimePicker1.Value.AddDays(m).ToString("MM/dd/yyyy", enUS) & "# And ENDDATE >= #" & DateTimePicker1.Value.AddDays(m).ToString("MM/dd/yyyy", enUS) & "#)").Length = 0 Then
                                AcctHoliday += 1
                                Checkholiday = True
                            End If
                        End If
                    End If

                    ' Special days are never counted in AcctLate; a scheduled non-special day
                    ' without a punch in any window adds one to AcctLate.
                    If isSpecialDay Then
                        AcctinMinute += 1
                        If IsTimeCheck = 1 Then
                            AcctinHour += IsTimeCheck
                        End If
                    Else
                        If IsTimeCheck = 1 Then
                            AcctinHour += IsTimeCheck
                        Else
                            If Not Checkholiday Then
                                AcctLate += 1
                            Else

                            End If
                        End If
                    End If

                    ' The condition reduces to CheckBox4.Checked.
                    If CheckBox4.Checked And Checkholiday Or CheckBox4.Checked Then
                        ' Days whose weekday has no shift row get their punch span measured and
                        ' are counted in AcctinHour.
                        If dtrunn.Select("Badgenumber = '" & dr("Badgenumber") & "' And SDAYS = '" & DateTimePicker1.Value.AddDays(m).DayOfWeek & "'And (STARTDATE <= #" & DateTimePicker1.Value.AddDays(m).ToString("MM/dd/yyyy", enUS) & "# And ENDDATE >= #" & DateTimePicker1.Value.AddDays(m).ToString("MM/dd/yyyy", enUS) & "#)").Length = 0 And CheckBox4.Checked Then

                            Try
                                ' The span runs from the day's first punch to its last punch, both
                                ' cut to HH:mm: 07:58:40 to 17:12:10 gives 554 minutes. With no
                                ' punches, Compute returns DBNull, CDate throws and the Catch
                                ' skips the day.
                                Dim CHECKINmax As String = CDate(dtWorkArray.Compute("MIN(CHECKTIME)", "Badgenumber = '" & dr("Badgenumber") & "' AND CHECKTIME >= #" & CheckCHECKINTime.ToString("MM/dd/yyyy 00:00:00", enUS) & "# and CHECKTIME <=#" & CheckCHECKINTime.ToString("MM/dd/yyyy 23:59:59", enUS) & "#")).ToString("MM/dd/yyyy HH:mm", enUS)
                                Dim CHECKOUTmax As String = CDate(dtWorkArray.Compute("MAX(CHECKTIME)", "Badgenumber = '" & dr("Badgenumber") & "' AND CHECKTIME >= #" & CheckCHECKINTime.ToString("MM/dd/yyyy 00:00:00", enUS) & "# and CHECKTIME <=#" & CheckCHECKINTime.ToString("MM/dd/yyyy 23:59:59", enUS) & "#")).ToString("MM/dd/yyyy HH:mm", enUS)
                                AcctOTindayCHK += DateDiff(DateInterval.Minute, DateTime.ParseExact(CHECKINmax, "MM/dd/yyyy HH:mm", enUS), DateTime.ParseExact(CHECKOUTmax, "MM/dd/yyyy HH:mm", enUS))
                                AcctinHour += 1
                            Catch ex2 As Exception
                            End Try
                        Else
                            ' This branch covers days that have a shift for their weekday but are
                            ' listed in HOLIDAYS, and they are measured the same way, up to
                            ' 23:59:59.
                            If dtrunn.Select("Badgenumber = '" & dr("Badgenumber") & "' And SDAYS = '" & DateTimePicker1.Value.AddDays(m).DayOfWeek & "'And (STARTDATE <= #" & DateTimePicker1.Value.AddDays(m).ToString("MM/dd/yyyy", enUS) & "# And ENDDATE >= #" & DateTimePicker1.Value.AddDays(m).ToString("MM/dd/yyyy", enUS) & "#)").Length > 0 And (CheckBox4.Checked And Checkholiday) Then

                                Try
                                    Dim CHECKINmax As String = CDate(dtWorkArray.Compute("MIN(CHECKTIME)", "Badgenumber = '" & dr("Badgenumber") & "' AND CHECKTIME >= #" & CheckCHECKINTime.ToString("MM/dd/yyyy 00:00:00", enUS) & "# and CHECKTIME <=#" & CheckCHECKINTime.ToString("MM/dd/yyyy 23:59:59", enUS) & "#")).ToString("MM/dd/yyyy HH:mm", enUS)
                                    Dim CHECKOUTmax As String = CDate(dtWorkArray.Compute("MAX(CHECKTIME)", "Badgenumber = '" & dr("Badgenumber") & "' AND CHECKTIME >= #" & CheckCHECKINTime.ToString("MM/dd/yyyy 00:00:00", enUS) & "# and CHECKTIME <=#" & CheckCHECKINTime.ToString("MM/dd/yyyy 23:59:59", enUS) & "#")).ToString("MM/dd/yyyy HH:mm", enUS)
                                    AcctOTindayCHK += DateDiff(DateInterval.Minute, DateTime.ParseExact(CHECKINmax, "MM/dd/yyyy HH:mm", enUS), DateTime.ParseExact(CHECKOUTmax, "MM/dd/yyyy HH:mm", enUS))
                                    AcctinHour += 1
                                Catch ex2 As Exception
                                End Try
                            End If
                        End If
                    End If
                Next
                ' Shows the current employee's name as progress.
                SetLabelbox(stafname, Label11)
                Try
                    ' With CheckBox1 checked, the late, early-leave and three overtime minute
                    ' totals pass through Calculetor.MinuteTOHour; otherwise they stay raw
                    ' minutes. Working days are numday minus the days off, since ChechOTTimes
                    ' stays 0.
                    If CheckBox1.CheckState = CheckState.Checked Then

                        Me.vSetGridViewRealtime10(TimeOFFList, stafname, deptname, DateTimePicker1.Value.ToShortDateString & " to " & DateTimePicker2.Value.ToShortDateString, numday, numday - (AcctHoliday + ChechOTTimes), AcctinHour, AcctinMinute, AcctLate, Calculetor.MinuteTOHour(aaLateMinutes), aaEarlyMinutes, Calculetor.MinuteTOHour(AccEarlyMinutes), AccEarlyDay, Calculetor.MinuteTOHour(AcctOTindayMinute), Calculetor.MinuteTOHour(AcctOTindayHour), Calculetor.MinuteTOHour(AcctOTindayCHK), SENSORID, DataGridView10)

                    Else
                        Me.vSetGridViewRealtime10(TimeOFFList, stafname, deptname, DateTimePicker1.Value.ToShortDateString & " to " & DateTimePicker2.Value.ToShortDateString, numday, numday - (AcctHoliday + ChechOTTimes), AcctinHour, AcctinMinute, AcctLate, aaLateMinutes, aaEarlyMinutes, AccEarlyMinutes, AccEarlyDay, AcctOTindayMinute, AcctOTindayHour, AcctOTindayCHK, SENSORID, DataGridView10)

                    End If
                    SENSORID = ""
                Catch ex As Exception
                    ErrorLog(ex)
                End Try
                Try
                    ' RsetThread is checked after each employee; when it is set, the panel and
                    ' button are restored before newThread is aborted.
                    If RsetThread Then

                        SetPanelvisible(False, Panel7)
                        SetButtonEnable(True, btsearh)
                        newThread.Abort()
                    End If
                Catch ex As Exception
                    ErrorLog(ex)
                End Try

            Next
            ' Restores the panel and search button after the last employee.
            Try
                SetPanelvisible(False, Panel7)
                SetButtonEnable(True, btsearh)
            Catch ex As Exception
                ErrorLog(ex)
            End Try

        Catch ex As Exception
            ' Any failure restores the panel and search button before the error is logged, so the
            ' form can start another search.
            SetPanelvisible(False, Panel7)
            SetButtonEnable(True, btsearh)
            ErrorLog(ex)
        End Try
        ' Runs after both the completed loop and the outer Catch.
        Call MDIParentmain.DisConnectDB()
    End Sub
End Class
