' Builds a per-employee, per-day attendance report in which a scheduled shift may run past
' midnight, and binds the result to DataGridView8. CalReportUpdateThredCrossDay first loads the
' data it needs as in-memory tables: punches in the picked range, leave periods, shift schedules,
' holidays and the user list. It then walks each user and each calendar day, matches the day's
' schedule rows, and filters punches to each shift's check-in and check-out window. Before each
' call to CalculetorTimeWork it fills the shared ListValue fields. Rows accumulate in dtSource
' through SetDtTmp1Shift (the first shift of a day) and SetDtTmpDynamic (later shifts).
Imports PremiumTime.FunctionMain
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports PremiumTime.Calculetor


Partial Public Class frm_calculetor
    Inherits System.Windows.Forms.Form

    Private Sub CalReportUpdateThredCrossDay()
        ' Clears the grid before any query runs, so a failed or cancelled run leaves it empty
        ' rather than showing the previous report.
        SetDgvSource(DataGridView8, Nothing)
        Try
            Dim dgv As New DataGridView
            Dim dtSource As New DataTable
            Dim sqlWH As String = ""
            Dim str3 As String = ""
            Dim strSQL As String = ""
            Dim strName As String = ""
            Dim strSSN As String = ""
            ' Sets the ORDER BY expression placed into {0} of both user queries: CLng for ConnType
            ' 0 and CAST AS bigint for ConnType 1. Either one makes badges sort as numbers, so "9"
            ' comes before "10".
            If CDbl(My.Settings.ConnType) = 0 Then strSSN = "CLng(USERINFO.Badgenumber)"
            If CDbl(My.Settings.ConnType) = 1 Then strSSN = "CAST(USERINFO.Badgenumber AS bigint)"
            Dim InTime As Date
            Dim OutTime As Date
            Dim portionX As Boolean = False
            Dim checkAbs As Boolean = False
            Dim checkout As Boolean
            Dim nrowLeng As Integer = 0
            ' dtSource gets its base column layout here; AddDtColFromShift widens it later when a
            ' day has more than one shift.
            IntialColumnCalShift(dtSource)

            ' Collects every checked user into a quoted, comma-separated list for the IN clauses,
            ' for example '12','305'. Single quotes inside a value are doubled.
            For i As Integer = 0 To CheckedListBox1.Items.Count - 1
                If CheckedListBox1.GetItemCheckState(i) = CheckState.Checked Then
                    If sqlWH <> "" Then
                        sqlWH = sqlWH + ","
                    End If
                    sqlWH = sqlWH + "'" + cutstring(CheckedListBox1.Items(i)).ToString.Replace("'", "''") & "'"
                End If
            Next
            ' The report window runs from the date in DateTimePicker1 at the time in
            ' DateTimePicker3 to the date in DateTimePicker2 at the time in DateTimePicker4. Only
            ' these two bounds go in as parameters; the badge list is concatenated into the SQL
            ' text.
            InTime = MergeTime(DateTimePicker1.Value, DateTimePicker3.Value)
            OutTime = MergeTime(DateTimePicker2.Value, DateTimePicker4.Value)

            strSQL = " SELECT CHECKINOUT.sn,USERINFO.Badgenumber, USERINFO.Name as UN, USERINFO.SSN, CHECKINOUT.SENSORID,USERINFO.CardNo, USERINFO.DEFAULTDEPTID,DEPARTMENTS.DEPTNAME, NUM_RUN.NAME,CHECKINOUT.CHECKTIME "
            strSQL = strSQL & " FROM ((CHECKINOUT INNER JOIN (USERINFO INNER JOIN DEPARTMENTS ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID) ON CHECKINOUT.Badgenumber = USERINFO.Badgenumber)"
            strSQL = strSQL & " INNER JOIN (USER_OF_RUN INNER JOIN (NUM_RUN_DEIL INNER JOIN NUM_RUN ON NUM_RUN_DEIL.NUM_RUNID = NUM_RUN.NUM_RUNID ) ON USER_OF_RUN.NUM_OF_RUN_ID = NUM_RUN_DEIL.NUM_RUNID) ON CHECKINOUT.Badgenumber = USER_OF_RUN.Badgenumber)"
            strSQL = strSQL & " Where USERINFO.Badgenumber IN (" & sqlWH & ")  and (CHECKINOUT.CHECKTIME  between @TIME1 And @TIME2)"
            strSQL = strSQL & " GROUP BY USERINFO.Badgenumber, CHECKINOUT.CHECKTIME,USERINFO.Name,USERINFO.SSN, CHECKINOUT.SENSORID,USERINFO.CardNo, USERINFO.DEFAULTDEPTID,DEPARTMENTS.DEPTNAME, NUM_RUN.NAME,CHECKINOUT.sn"
            strSQL = strSQL & " ORDER by  {0},CHECKINOUT.CHECKTIME"

            Dim mondata As New Dictionary(Of String, Object)
            mondata.Add("@TIME1", InTime)
            mondata.Add("@TIME2", OutTime)

            ' With nothing checked the method returns here, before any query runs and before the
            ' panel or button states change.
            If sqlWH = "" Then
                Exit Sub
            End If

            Dim dtChk As DataTable
            ' If the numeric cast in the ORDER BY fails, for example on a badge that is not a
            ' number, the same query runs again ordered by the raw text column.
            Try
                dtChk = GetDataWithDate(String.Format(strSQL, strSSN), mondata)
            Catch ex As Exception
                strSSN = "USERINFO.Badgenumber"
                dtChk = GetDataWithDate(String.Format(strSQL, strSSN), mondata)
            End Try

            Dim dtSpecialDays As DataTable
            strSQL = "SELECT * FROM USER_SPEDAY  WHERE Badgenumber IN (" & sqlWH & ") "
            dtSpecialDays = GetData(strSQL)
            If Not dtSpecialDays Is Nothing Then
                For Each row As DataRow In dtSpecialDays.Rows
                    ' Rewrites both leave-period bounds as short date strings, which drops their
                    ' time of day. The later date-only comparisons against the report day then
                    ' match whole days.
                    row("STARTSPECDAY") = Date.Parse((row("STARTSPECDAY") & "")).ToShortDateString
                    row("ENDSPECDAY") = Date.Parse((row("ENDSPECDAY") & "")).ToShortDateString
                Next
            End If

            Dim dtUFrun As DataTable
            ' UFRUN holds the shift schedule. Each row ties a badge to a weekday number (SDAYS), a
            ' STARTDATE to ENDDATE validity range, shift times, check-in and check-out windows,
            ' and overtime settings.
            strSQL = "SELECT * FROM  UFRUN  WHERE Badgenumber IN (" & sqlWH & ")  "
            dtUFrun = GetData(strSQL)

            Dim dtHoliday As DataTable
            strSQL = "SELECT * FROM HOLIDAYS "
            dtHoliday = GetData(strSQL)

            strSQL = " SELECT USERINFO.Badgenumber,USERINFO.SSN, USERINFO.Name, USERINFO.USERID, USERINFO.SSN, DEPARTMENTS.DEPTNAME"
            strSQL = strSQL & " FROM USERINFO INNER JOIN DEPARTMENTS ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID WHERE Badgenumber IN (" & sqlWH & ") "
            strSQL = strSQL & " ORDER by {0}   "

            Dim Usertable As DataTable

            Usertable = GetData(String.Format(strSQL, strSSN))
            SetPanelvisible(True, Panel3)
            SetButtonEnable(False, btsearh)

            ' The shown badge comes from Badgenumber when RadioButton3 is checked and from SSN
            ' when RadioButton4 is checked. All lookups below still use Badgenumber.
            For Each RwU As DataRow In Usertable.Rows
                Dim badgenumber As String = ""
                If RadioButton3.Checked Then badgenumber = RwU("Badgenumber") + ""
                If RadioButton4.Checked Then badgenumber = RwU("SSN") + ""
                strName = RwU("name") + ""
                str3 = RwU("DEPTNAME") + ""

                ' The day count is inclusive. Picking the 1st to the 3rd gives DateDiff 2, so k
                ' runs 0, 1, 2 and covers three days.
                For k As Integer = 0 To DateDiff(DateInterval.Day, DateTimePicker1.Value.Date, DateTimePicker2.Value.Date)
                    SetLabelbox(strName & " " & DateTimePicker1.Value.AddDays(k), Label6)

                    Dim gcalStatus As String = ""
                    Dim gennerMin As String = ""
                    Dim VDif As String = "0"
                    Dim VWHday As String = "0"
                    Dim Vintime1 As String = ""
                    Dim VOverTimeD As String = ""
                    Dim VWHmonth As String = ""
                    Dim Vincome As String = ""
                    Dim VInTime As String = ""
                    Dim VrowsN As String = ""
                    Dim VOutTime As String = ""
                    Dim VOTMinDate As String = ""
                    Dim VOuTimeY As String = ""
                    Dim VInTimeY As String = ""
                    Dim gcalbox As String = ""
                    Dim CBOT As Integer = 0
                    Dim CAOT As Integer = 0
                    Dim lastdayofweek As String = CStr(0)
                    Dim rowsNAftDis As Integer = 0
                    Dim rowsNBefDis As Integer = 0
                    Dim OTMinDateInc As Boolean = False
                    Dim SpecDate As Boolean = False
                    Dim GetDataOK As Boolean = CheckBox4.Checked
                    ' With no schedule table, the day is skipped entirely: control jumps to UnReg,
                    ' moves to the next day and adds no row.
                    If dtUFrun Is Nothing Then
                        If gcalStatus = "" Then
                            gcalStatus = mdtext.m243
                        End If
                        GoTo UnReg
                    End If
                    Dim strWS As String = ""
                    ' Date literals in DataTable.Select must use the #MM/dd/yyyy# form, so the
                    ' dates are formatted with enUS. This filter picks the user's schedule rows
                    ' for this weekday whose validity range contains the day.
                    strWS = String.Format("Badgenumber = '{0}' And SDAYS = '{1}' AND STARTDATE <= #{2}# AND ENDDATE >= #{3}#", RwU("Badgenumber"), CInt(DateTimePicker1.Value.AddDays(k).DayOfWeek), DateTimePicker1.Value.AddDays(k).ToString("MM/dd/yyyy", enUS), DateTimePicker1.Value.AddDays(k).ToString("MM/dd/yyyy", enUS))

                    ' lastSunRow is the number of shifts scheduled for the day. It lets the loop
                    ' tell when it has reached the last shift.
                    Dim lastSunRow As Integer = dtUFrun.Select(strWS, "CHECKINTIME1").Length
                    Dim rudR() As DataRow = dtUFrun.Select(strWS, "CHECKINTIME1")
                    Dim strODateTime As String
                    Dim strEndDateTime As String
                    ' One pass per scheduled shift, in order of first check-in time. All output
                    ' strings are reset so that values from one shift never leak into the next.
                    For Each rowdr2 As DataRow In rudR
                        gcalStatus = ""
                        gennerMin = ""
                        VDif = "0"
                        VWHday = "0"
                        Vintime1 = ""
                        VOverTimeD = ""
                        VWHmonth = ""
                        Vincome = ""
                        VInTime = ""
                        VrowsN = ""
                        VOutTime = ""
                        VOTMinDate = ""
                        VOuTimeY = ""
                        VInTimeY = ""
                        gcalbox = ""

                        Dim VSHIFT As String = FormatDateTime(rowdr2("STARTTIME").ToString, DateFormat.ShortTime)
                        Dim VENDSHIFT As String = FormatDateTime(rowdr2("ENDTIME").ToString, DateFormat.ShortTime)
                        Dim vShiftIn1 As String = FormatDateTime(rowdr2("CHECKINTIME1").ToString, DateFormat.ShortTime)
                        Dim vShiftIn2 As String = FormatDateTime(rowdr2("CHECKINTIME2").ToString, DateFormat.ShortTime)
                        Dim vShiftOut1 As String = FormatDateTime(rowdr2("CHECKOUTTIME1").ToString, DateFormat.ShortTime)
                        Dim vShiftOut2 As String = FormatDateTime(rowdr2("CHECKOUTTIME2").ToString, DateFormat.ShortTime)
                        ' These fields convert implicitly from string to Integer. An empty value
                        ' throws, which is caught by the outer handler and stops the whole report.
                        Dim VLatein As Integer = rowdr2("LATEMINUTES").ToString
                        Dim VEarlyOUt As Integer = rowdr2("EARLYMINUTES").ToString
                        CBOT = rowdr2("CSTBOvertime").ToString
                        Dim vSTBOvertime As String = rowdr2("STBOvertime").ToString
                        Dim vSTOBOvertime As String = rowdr2("STOBOvertime").ToString
                        CAOT = rowdr2("CSTAOvertime").ToString
                        Dim vSTAOvertime As String = rowdr2("STAOvertime").ToString
                        Dim VSTOAOvertime As String = rowdr2("STOAOvertime").ToString
                        Dim vBOT As String = rowdr2("BOT").ToString
                        Dim vAOT As String = rowdr2("AOT").ToString
                        VDif = rowdr2("WorkMins").ToString
                        ' portionX records that at least one shift exists for this day, which
                        ' picks the branch taken after the loop. rowsNBefDis counts the shifts
                        ' visited so far.
                        portionX = True
                        rowsNBefDis = rowsNBefDis + 1

                        ' Marks the last shift of the day; CalculetorTimeWork receives this as
                        ' OTMinDateInc.
                        If rowsNBefDis = lastSunRow Then
                            OTMinDateInc = True
                        End If

                        If vShiftIn1 <> "" Then
                            ' A check-in time later than the final check-out time (for example
                            ' 22:00 against 06:00) means the shift crosses midnight. The flag is
                            ' set when the weekday has a single schedule row, or when this is the
                            ' second shift.
                            If CDate(vShiftIn1) > CDate(vShiftOut2) Then
                                If dtUFrun.Select("Badgenumber = '" & RwU("Badgenumber") & "' And SDAYS = '" & DateTimePicker1.Value.AddDays(k).DayOfWeek & "'").Length = 1 Then
                                    lastdayofweek = CStr(1)
                                ElseIf rowsNAftDis = 1 Then
                                    lastdayofweek = CStr(1)
                                End If
                            End If
                        End If
                        rowsNAftDis += 1

                        ' Each window boundary is anchored to the report day. ParseExact needs the
                        ' ShortTime text to be in HH:mm form; anything else throws into the outer
                        ' handler.
                        Dim dtmTimeOut As DateTime = MergeTime(DateTimePicker1.Value.AddDays(k), Date.ParseExact(vShiftOut1, "HH:mm", Nothing))
                        Dim dtmTimeOuT2 As DateTime = MergeTime(DateTimePicker1.Value.AddDays(k), Date.ParseExact(vShiftOut2, "HH:mm", Nothing))
                        Dim dtmTimeIn As DateTime = MergeTime(DateTimePicker1.Value.AddDays(k), Date.ParseExact(vShiftIn1, "HH:mm", Nothing))
                        Dim dtmTimeIn2 As DateTime = MergeTime(DateTimePicker1.Value.AddDays(k), Date.ParseExact(vShiftIn2, "HH:mm", Nothing))

                        ' These three checks push later boundaries to the next day whenever they
                        ' would otherwise fall before an earlier one. Example: windows 22:00–23:00
                        ' in and 05:00–07:00 out on day D. In2 23:00 is later than Out 05:00, so
                        ' both out bounds move to D+1, giving a window from D 22:00 to D+1 07:00.
                        If dtmTimeIn > dtmTimeIn2 Then
                            dtmTimeIn2 = dtmTimeIn2.AddDays(1)
                            dtmTimeOuT2 = dtmTimeOuT2.AddDays(1)
                            dtmTimeOut = dtmTimeOut.AddDays(1)
                            lastdayofweek = CStr(1)
                        End If

                        If dtmTimeIn2 > dtmTimeOut Then
                            dtmTimeOut = dtmTimeOut.AddDays(1)
                            dtmTimeOuT2 = dtmTimeOuT2.AddDays(1)
                            lastdayofweek = CStr(1)
                        End If

                        If dtmTimeOut > dtmTimeOuT2 Then
                            dtmTimeOuT2 = dtmTimeOuT2.AddDays(1)
                            lastdayofweek = CStr(1)
                        End If

                        Dim VDiLy As String = vShiftIn1
                        Dim VOutEnd As String = vShiftOut2
                        strODateTime = ""
                        strEndDateTime = ""
                        checkAbs = False
                        checkout = False
                        SpecDate = False
                        ' Punches count for this shift only if they fall between the first
                        ' check-in bound and the last check-out bound.
                        strODateTime = " AND CHECKTIME >= #" & dtmTimeIn.ToString("MM/dd/yyyy HH:mm", enUS) & "# AND CHECKTIME <=  #" & dtmTimeOuT2.ToString("MM/dd/yyyy HH:mm", enUS) & "#"

                        strEndDateTime = " AND STARTSPECDAY <= #" & DateTimePicker1.Value.AddDays(k).ToString("MM/dd/yyyy 00:00:00", enUS) & "# AND ENDSPECDAY >= #" & DateTimePicker1.Value.AddDays(k).ToString("MM/dd/yyyy 00:00:00", enUS) & "#"
                        If Not dtHoliday Is Nothing Then
                            ' The holiday date is matched as a #MM/dd/yyyy# date.
                            SpecDate = dtHoliday.Select("STARTTIME = #" & DateTimePicker1.Value.AddDays(k).ToString("MM/dd/yyyy", enUS) & "#").Length > 0
                        End If

                        If Not dtSpecialDays Is Nothing Then
                            ' checkAbs is true when a leave period for this user covers the report
                            ' day.
                            checkAbs = dtSpecialDays.Select("Badgenumber = '" + RwU("Badgenumber") + "' " & strEndDateTime).Length > 0
                        End If
                        If Not dtUFrun Is Nothing Then
                            ' checkout is true when no schedule row of any weekday covers this
                            ' date. That is treated as a day off, the same as a weekday with no
                            ' schedule row at all.
                            checkout = dtUFrun.Select("Badgenumber = '" & RwU("Badgenumber") & "' AND (STARTDATE <= #" & DateTimePicker1.Value.AddDays(k).ToString("MM/dd/yyyy", enUS) & "# AND ENDDATE >=  #" & DateTimePicker1.Value.AddDays(k).ToString("MM/dd/yyyy", enUS) & "# )").Length = 0
                        End If
                        ' A holiday sets status m243 and the holiday name, then leaves the shift
                        ' loop at once. Remaining shifts are ignored, and the row is written by
                        ' the block after the loop.
                        If SpecDate = True Then
                            gcalStatus = mdtext.m243
                            gcalbox = dtHoliday.Select("STARTTIME = #" & DateTimePicker1.Value.AddDays(k).ToString("MM/dd/yyyy", enUS) & "#")(0)("HOLIDAYNAME")
                            Exit For
                        End If
                        If checkout = True Then
                            gcalStatus = mdtext.m243
                            SpecDate = True
                        Else
                            If dtUFrun.Select("Badgenumber = '" & RwU("Badgenumber") & "' AND SDAYS = '" & DateTimePicker1.Value.AddDays(k).DayOfWeek & "' ").Length = 0 Then
                                gcalStatus = mdtext.m243
                                SpecDate = True
                            Else
                                gcalStatus = mdtext.m242
                            End If
                        End If

                        ' For leave, the box text is the LEAVECLASS name looked up by the first
                        ' matching period's REPORTSYMBL. The period's YUANYING is appended in
                        ' parentheses when it is not empty.
                        If checkAbs = True Then
                            gcalbox = FunctionMain.GetValue(("SELECT LEAVENAME FROM LEAVECLASS WHERE REPORTSYMBOL = '" & CStr(dtSpecialDays.Select("Badgenumber = '" + RwU("Badgenumber") + "' " & strEndDateTime)(0)("REPORTSYMBL") & "").Replace("'", "''") & "' "))
                            If (dtSpecialDays.Select("Badgenumber = '" + RwU("Badgenumber") + "' " & strEndDateTime)(0)("YUANYING") & "") <> "" Then
                                gcalbox = gcalbox + (" (" & dtSpecialDays.Select("Badgenumber = '" + RwU("Badgenumber") + "' " & strEndDateTime)(0)("YUANYING") & ")")
                            End If

                        ElseIf SpecDate = False Then
                            ' VInTime and VOutTime were cleared at the top of this loop, so on a
                            ' working day without leave the box starts as m229, before any punch
                            ' is processed.
                            If VInTime = "" And VOutTime = "" Then
                                gcalbox = mdtext.m229
                            End If
                        End If

                        ' Punches inside the window on a day with no status yet mark it m242.
                        ' Without any punch table, the shift is marked m243 and skipped.
                        If Not dtChk Is Nothing Then
                            If dtChk.Select("Badgenumber = '" + RwU("Badgenumber") + "' " & strODateTime).Length > 0 Then
                                If gcalStatus = "" Then
                                    gcalStatus = mdtext.m242
                                End If
                            End If
                        Else
                            If gcalStatus = "" Then
                                gcalStatus = mdtext.m243
                            End If
                            GoTo deCheck
                        End If

                        Dim dataOneday() As DataRow = dtChk.Select("Badgenumber = '" + RwU("Badgenumber") + "' " & strODateTime, "CHECKTIME")
                        Dim VinTime11 As String = ""
                        Dim vINTime22 As String = ""
                        If dataOneday IsNot Nothing And dataOneday.Length > 0 Then

                            ' ListValue is shared state read by CalculetorTimeWork, so every field
                            ' must be set for this shift before the call below.
                            ListValue.BOT1 = vSTBOvertime 'Phut thiu Tang ca  Sang truoc gio
                            ListValue.BOT2 = vSTOBOvertime 'Phut thieu tang ca sang Sau  gio
                            ListValue.AOT1 = vSTAOvertime 'phut thieu Tang ca  chieu truoc gio
                            ListValue.AOT2 = VSTOAOvertime 'phut thieu Tang ca chieu sau gio

                            ListValue.LATEMINUTES = VLatein 'so phut tre
                            ListValue.EARLYMINUTES = VEarlyOUt
                            ListValue.CheckOUTTime1 = vShiftOut1
                            ListValue.CheckOUTTime2 = vShiftOut2
                            ListValue.CheckINTime1 = vShiftIn1
                            ListValue.CheckINTime2 = vShiftIn2
                            ListValue.StartTime = VSHIFT
                            ListValue.EndTime = VENDSHIFT
                            ListValue.CBOT = CStr(CBOT)
                            ListValue.CAOT = CStr(CAOT)
                            ListValue.BScanOT = vBOT
                            ListValue.AScanOT = vAOT
                            ' The first shift of a day calculates and then appends a new row
                            ' through SetDtTmp1Shift. Later shifts write into that same last row
                            ' instead of adding one.
                            If rowsNAftDis = 1 Then
                                CalculetorTimeWork(gcalStatus, gennerMin, VDif, VOverTimeD, VWHmonth, Vincome, VInTime, VOutTime, VOuTimeY, VInTimeY, gcalbox, DateTimePicker1.Value.AddDays(k), dataOneday, VrowsN, VOTMinDate, OTMinDateInc)
                                SetDtTmp1Shift(badgenumber, strName, str3, DateTimePicker1.Value.AddDays(k).Date, gcalStatus, gennerMin, VDif, Vintime1, VOverTimeD, VWHmonth, Vincome, VInTime, VOutTime, VOuTimeY, VInTimeY, gcalbox, dtSource, VrowsN, VOTMinDate)
                            ElseIf rowsNAftDis > 1 Then
                                ' nrowLeng keeps the largest shift count seen on any day. Columns
                                ' for the extra shifts are added only when this day exceeds it, so
                                ' the table grows once per new maximum.
                                If rowsNBefDis > 1 And nrowLeng < rowsNBefDis Then
                                    nrowLeng = rowsNBefDis
                                    AddDtColFromShift(rowsNBefDis, dtSource)
                                End If
                                CalculetorTimeWork(gcalStatus, Vintime1, VDif, VOverTimeD, VWHmonth, Vincome, VInTime, VOutTime, VOuTimeY, VInTimeY, gcalbox, DateTimePicker1.Value.AddDays(k), dataOneday, VrowsN, VOTMinDate, OTMinDateInc)
                                ' Column 9 of the day's row is overwritten with the total from the
                                ' latest shift's calculation. The per-shift cells are then filled
                                ' by SetDtTmpDynamic using the shift index rowsNAftDis.
                                dtSource.Rows(dtSource.Rows.Count - 1).Item(9) = VWHmonth
                                SetDtTmpDynamic(Vintime1, Vincome, VInTime, VOutTime, VOuTimeY, VInTimeY, gcalbox, rowsNAftDis, dtSource, VrowsN, VOTMinDate)
                            End If

                        Else
                            ' With no punches in the window, the rows are still written, carrying
                            ' only the status and box text already set, and CalculetorTimeWork is
                            ' not called.
                            If rowsNAftDis = 1 Then
                                DateTimePicker1.Value.AddDays(k).ToShortDateString()

                                SetDtTmp1Shift(badgenumber, strName, str3, DateTimePicker1.Value.AddDays(k).Date, gcalStatus, gennerMin, VDif, Vintime1, VOverTimeD, VWHmonth, Vincome, VInTime, VOutTime, VOuTimeY, VInTimeY, gcalbox, dtSource, VrowsN, VOTMinDate)
                            ElseIf rowsNAftDis > 1 Then
                                If rowsNBefDis > 1 And nrowLeng < rowsNBefDis Then
                                    nrowLeng = rowsNBefDis
                                    AddDtColFromShift(rowsNBefDis, dtSource)
                                End If
                                dtSource.Rows(dtSource.Rows.Count - 1).Item(9) = VWHmonth
                                SetDtTmpDynamic(Vintime1, Vincome, VInTime, VOutTime, VOuTimeY, VInTimeY, gcalbox, rowsNAftDis, dtSource, VrowsN, VOTMinDate)
                            End If
                        End If
deCheck:
                    Next

                    ' When CheckBox4 is checked and the day had no shift or was a day off or
                    ' holiday, the raw first and last punch of the calendar day (00:00:00 to
                    ' 23:59:59) are reported. The gap between them in minutes goes through
                    ' MinuteTOHour. Example: punches at 08:10 and 17:40 give 570 minutes.
                    If GetDataOK = True And (portionX = False Or SpecDate = True) Then

                        ' With no punches that day, Compute yields DBNull and CDate throws. The
                        ' empty Catch then leaves the in and out times and the gap as they were.
                        Try
                            VInTime = CDate(dtChk.Compute("MIN(CHECKTIME)", "Badgenumber = '" & RwU("Badgenumber") & "' AND CHECKTIME >= #" & DateTimePicker1.Value.AddDays(k).ToString("MM/dd/yyyy 00:00:00", enUS) & "# and CHECKTIME <=#" & DateTimePicker1.Value.AddDays(k).ToString("MM/dd/yyyy 23:59:59", enUS) & "#")).ToString("MM/dd/yyyy HH:mm", enUS)

                            VOutTime = CDate(dtChk.Compute("MAX(CHECKTIME)", "Badgenumber = '" & RwU("Badgenumber") & "' AND CHECKTIME >= #" & DateTimePicker1.Value.AddDays(k).ToString("MM/dd/yyyy 00:00:00", enUS) & "# and CHECKTIME <=#" & DateTimePicker1.Value.AddDays(k).ToString("MM/dd/yyyy 23:59:59", enUS) & "#")).ToString("MM/dd/yyyy HH:mm", enUS)
                            gennerMin = DateDiff(DateInterval.Minute, DateTime.ParseExact(VInTime, "MM/dd/yyyy HH:mm", enUS), DateTime.ParseExact(VOutTime, "MM/dd/yyyy HH:mm", enUS))
                            gennerMin = MinuteTOHour(gennerMin)

                            VInTime = DateTime.ParseExact(VInTime, "MM/dd/yyyy HH:mm", enUS).ToString("HH:mm")
                            VOutTime = DateTime.ParseExact(VOutTime, "MM/dd/yyyy HH:mm", enUS).ToString("HH:mm")

                        Catch ex As Exception

                        End Try
                        ' A day that had schedule rows but came out as a day off keeps m243; a day
                        ' with no matching schedule row gets m429.
                        If portionX = True Then
                            gcalStatus = mdtext.m243
                        End If
                        If portionX = False Then
                            gcalStatus = mdtext.m429
                        End If

                        SetDtTmp1Shift(badgenumber, strName, str3, DateTimePicker1.Value.AddDays(k).Date, gcalStatus, gennerMin, VDif, Vintime1, VOverTimeD, VWHmonth, Vincome, VInTime, VOutTime, VOuTimeY, VInTimeY, gcalbox, dtSource, VrowsN, VOTMinDate)
                    ElseIf portionX = True And SpecDate = True Then
                        gcalStatus = mdtext.m243
                        SetDtTmp1Shift(badgenumber, strName, str3, DateTimePicker1.Value.AddDays(k).Date, gcalStatus, gennerMin, VDif, Vintime1, VOverTimeD, VWHmonth, Vincome, VInTime, VOutTime, VOuTimeY, VInTimeY, gcalbox, dtSource, VrowsN, VOTMinDate)
                    ElseIf portionX = False Then
                        If gcalStatus = "" Then
                            gcalStatus = mdtext.m429
                        End If
                        SetDtTmp1Shift(badgenumber, strName, str3, DateTimePicker1.Value.AddDays(k).Date, gcalStatus, gennerMin, VDif, Vintime1, VOverTimeD, VWHmonth, Vincome, VInTime, VOutTime, VOuTimeY, VInTimeY, gcalbox, dtSource, VrowsN, VOTMinDate)
                    End If

                    ' portionX is declared outside the day loop, so it must be reset here before
                    ' the next day.
                    portionX = False

                    ' Cancellation is checked once per day, after that day's rows are written. The
                    ' UI is restored before newThread is aborted.
                    If RsetThread = True Then
                        SetPanelvisible(False, Panel3)
                        SetButtonEnable(True, btsearh)
                        newThread.Abort()
                        Exit Sub
                    End If
UnReg:
                Next

            Next

            ' The table is bound first and then IntialDGV8 runs against the bound grid. The busy
            ' panels are hidden and the search button is enabled again only after that.
            SetDgvSource(DataGridView8, dtSource)
            IntialDGV8()
            SetPanelvisible(False, Panel3)
            SetPanelvisible(False, Panel5)
            SetButtonEnable(True, btsearh)
        Catch ex As Exception
            ' Any failure is logged and the UI is restored. The grid stays empty because it was
            ' cleared at the start.
            ErrorLog(ex)
            SetPanelvisible(False, Panel3)
            SetButtonEnable(True, btsearh)
        End Try
        ' The database connection is closed whether the report finished or failed.
        MDIParentmain.DisConnectDB()
    End Sub
End Class
