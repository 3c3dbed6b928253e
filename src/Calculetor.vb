''' <summary>
''' Computes attendance figures for one date from time-clock scans: overtime before and after the
''' shift, late and early minutes, worked time and a comma-separated status text. Shift settings
''' live in the shared fields of ListValue and must be set before CalculetorTimeWork runs.
''' CalculetorTimeWork picks check-in and check-out scans from drMain and passes them to CheckOT1,
''' CheckOT2, CheckINTime and CheckOUTTime, which add minutes to ByRef counters. MinuteTOHour turns
''' each minute total into HH:mm text. GetTimeIN_OUT and CheckTimeINOUT each find first and last
''' scans, one from the database and one from a DataTable.
''' </summary>
Module Calculetor
    Public Class ListValue
        ''' <summary>
        ''' All clock-time fields hold "HH:mm" text that is read by ParseExact, which throws on any
        ''' other format.
        ''' </summary>
        Public Shared BOT1, BOT2, AOT1, AOT2 As String
        Public Shared LATEMINUTES, EARLYMINUTES As Integer
        Public Shared CheckOUTTime1, CheckOUTTime2, CheckINTime1, CheckINTime2, StartTime, EndTime As String
        ''' <summary>
        ''' CBOT or CAOT equal to 1 turns on the OT1 or OT2 step. BScanOT or AScanOT equal to "0"
        ''' makes that overtime need at least three scans in its window.
        ''' </summary>
        Public Shared CBOT, CAOT, BScanOT, AScanOT As String

    End Class

#Region "Calculetor OT1 OT2  LATE EARLY"
    Private enUS As New System.Globalization.CultureInfo("en-US")
    ''' <summary>
    ''' Adds minutes from the first check-in up to BOT2 when that check-in falls after BOT1. Example
    ''' with BScanOT not "0": BOT1 06:00, BOT2 08:00 and a check-in at 06:30 add 90, while a
    ''' check-in at 05:50 adds nothing.
    ''' </summary>
    Public Sub CheckOT1(ByRef OT1 As Integer, ByRef CountOT1 As Integer, ByVal StratTime As Date, ByVal BOT1 As String, ByVal BOT2 As String, ByVal _date As Date, ByVal ListScanIN As List(Of Date))
        Dim BOT1_D As Date = MergeTime(_date, Date.ParseExact(BOT1, "HH:mm", Nothing))
        Dim BOT2_D As Date = MergeTime(_date, Date.ParseExact(BOT2, "HH:mm", Nothing))
        Dim StratTime_D As Date = MergeTime(StratTime, Date.ParseExact(StratTime.ToString("HH:mm"), "HH:mm", Nothing))

        If StratTime > BOT1_D Then

            CountOT1 += 1
#Region "Scan IN  Setting OT1 "
            ' Fewer than three scans end the method after CountOT1 has already been incremented.
            ' Otherwise a second scan before BOT2 ends the overtime there, so scans at 06:30,
            ' 07:15 and 08:40 give 45 minutes.
            If ListValue.BScanOT = "0" Then
                If ListScanIN.Count >= 3 Then
                    If ListScanIN(1) < BOT2_D Then
                        BOT2_D = ListScanIN(1)
                    End If
                Else
                    Exit Sub
                End If
            End If

#End Region
            If StratTime < BOT2_D Then
                OT1 += (BOT2_D - StratTime_D).TotalMinutes
            End If

        End If
    End Sub


    ''' <summary>
    ''' Adds minutes from AOT1 to the check-out, capped at AOT2, and only for the last shift.
    ''' Example with AScanOT not "0": AOT1 18:00, AOT2 20:00 and a check-out at 19:15 add 75, while
    ''' a check-out at 21:00 adds 120.
    ''' </summary>
    Public Sub CheckOT2(ByRef OT2 As Integer, ByRef CountOT2 As Integer, ByVal TimeEnd As Date, ByVal AOT1 As String, ByVal AOT2 As String, ByVal _date As Date, ByVal CrossDate As Boolean, ByVal LastShift As Boolean, ByVal ListScanOUT As List(Of Date))
        Dim AOT1_D As Date = MergeTime(_date, Date.ParseExact(AOT1, "HH:mm", Nothing))
        Dim AOT2_D As Date = MergeTime(_date, Date.ParseExact(AOT2, "HH:mm", Nothing))
        Dim TimeEnd_D As Date = MergeTime(TimeEnd, Date.ParseExact(TimeEnd.ToString("HH:mm"), "HH:mm", Nothing))

        Dim Condition As Short = 0
        ' Zero-padded HH:mm strings compare in clock order. So for a 22:00–02:00 window only AOT2
        ' moves a day, while a 01:00–03:00 window moves both.
        If CrossDate Then
            AOT2_D = AOT2_D.AddDays(1)
            If AOT1_D.ToString("HH:mm") < AOT2_D.ToString("HH:mm") Then
                AOT1_D = AOT1_D.AddDays(1)
            End If
        End If

        If TimeEnd > AOT1_D And LastShift Then

            CountOT2 += 1
#Region "Scan OUT Setting OT2 "

            ' Fewer than three scans cancel the overtime after CountOT2 has already been
            ' incremented. Otherwise a second scan later than AOT1 becomes the start of the
            ' overtime.
            If ListValue.AScanOT = "0" Then
                If ListScanOUT.Count >= 3 Then
                    If ListScanOUT(1) > AOT1_D Then
                        AOT1_D = ListScanOUT(1)
                    End If
                Else
                    Exit Sub
                End If
            End If

#End Region

            If TimeEnd > AOT2_D Then
                OT2 += (AOT2_D - AOT1_D).TotalMinutes
            Else
                OT2 += (TimeEnd_D - AOT1_D).TotalMinutes
            End If

        End If
    End Sub

    ''' <summary>
    ''' Adds only the lateness beyond the grace. Example: start 08:00, LATEMINUTES 5 and a scan at
    ''' 08:12 add 7 to LateTime and 1 to LateCount, while a scan at 08:05 adds nothing.
    ''' </summary>
    Public Sub CheckINTime(ByRef LateTime As Integer, ByRef LateCount As Integer, ByVal LATEMINUTES As Integer, ByVal _Time As Date, ByVal StartTime As String, ByVal _date As Date, ByVal CrossDate As Boolean)
        Dim StartTime_D As Date = MergeTime(_date, Date.ParseExact(StartTime, "HH:mm", Nothing))
        _Time = MergeTime(_Time, Date.ParseExact(_Time.ToString("HH:mm"), "HH:mm", Nothing))
        If StartTime_D < _Time Then
            If DateDiff(DateInterval.Minute, StartTime_D, _Time) > LATEMINUTES Then
                LateCount += 1
                LateTime += (_Time - StartTime_D).TotalMinutes - LATEMINUTES
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds only the early shortfall beyond the grace, with EndTime on the next day when CrossDate
    ''' is set. Example: end 17:00, EARLYMINUTES 10 and a scan at 16:40 add 10.
    ''' </summary>
    Public Sub CheckOUTTime(ByRef LateTime As Integer, ByRef LateCount As Integer, ByVal EARLYMINUTES As Integer, ByVal _Time As Date, ByVal EndTime As String, ByVal _date As Date, ByVal CrossDate As Boolean)
        Dim EndTime_D As Date = MergeTime(_date, Date.ParseExact(EndTime, "HH:mm", Nothing))
        _Time = MergeTime(_Time, Date.ParseExact(_Time.ToString("HH:mm"), "HH:mm", Nothing))
        If CrossDate Then
            EndTime_D = EndTime_D.AddDays(1)
        End If
        If EndTime_D > _Time Then
            If DateDiff(DateInterval.Minute, _Time, EndTime_D) > EARLYMINUTES Then
                LateCount += 1
                LateTime += (EndTime_D - _Time).TotalMinutes - EARLYMINUTES
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the earliest scan in IN mode or the latest in OUT mode, as HH:mm. The scans are the
    ''' CHECKINOUT rows for the badge between the start and end times from the first drTime row,
    ''' placed on DayCheckInOut. Returns Nothing for a missing or empty drTime, for an sMode other
    ''' than IN or OUT, or after a logged exception, and returns "" when no scan matches.
    ''' </summary>
    Public Function GetTimeIN_OUT(ByVal drTime As DataTable, ByVal colStart As String, ByVal colEnd As String, ByVal DayCheckInOut As Date, ByVal Badgenumber As String, ByVal sMode As String) As String
        GetTimeIN_OUT = Nothing
        Dim myTable As DataTable
        If drTime Is Nothing Then Exit Function
        If drTime.Rows.Count = 0 Then Exit Function
        Dim sqlDateFormat As String = "MM/dd/yyyy HH:mm"
        Dim DateTimeFormat As String = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern & " HH:mm"
        Dim sDateFormat As String = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern
        Dim addHour As Short = 0
        Try
            Dim sTime, sTime2 As String
            sTime = drTime.Rows(0)(colStart)
            sTime2 = drTime.Rows(0)(colEnd)
            ' The text is written as en-US MM/dd/yyyy HH:mm, which the ParseExact below expects.
            sTime = DayCheckInOut.ToString("MM/dd/yyyy", enUS) & " " & CDate(sTime).ToString("HH:mm", enUS)
            sTime2 = DayCheckInOut.ToString("MM/dd/yyyy", enUS) & " " & CDate(sTime2).ToString("HH:mm", enUS)
            ' In OUT mode a shift starting at 20:00 or later gets its search window stretched 24
            ' hours past the end time.
            If sMode = "OUT" Then
                Dim dtTimeIn As DateTime
                Dim dtTimeIn2 As DateTime
                dtTimeIn = DateTime.ParseExact(sTime, "MM/dd/yyyy HH:mm", enUS)
                ' addHour is still 0 at this point, so this tests the start time's own hour.
                dtTimeIn2 = dtTimeIn.AddHours(addHour)
                If dtTimeIn2.Hour >= 20 Then
                    addHour = 24
                End If
            End If
            ' The # delimiters mark date literals in the query text, and doubled apostrophes keep
            ' the badge number inside its string literal. ORDER BY CHECKTIME puts the earliest
            ' scan first and the latest last.
            myTable = GetData("SELECT * FROM CHECKINOUT WHERE Badgenumber = '" & Replace(Badgenumber, "'", "''") & "' AND CHECKTIME BETWEEN  #" & DateTime.ParseExact(sTime, "MM/dd/yyyy HH:mm", enUS).ToString(sqlDateFormat, enUS) & "# AND #" & DateTime.ParseExact(sTime2, "MM/dd/yyyy HH:mm", enUS).AddHours(addHour).ToString(sqlDateFormat, enUS) & "# ORDER BY CHECKTIME")
            If myTable Is Nothing Then Return ""
            If myTable.Rows.Count = 0 Then Return ""
            If sMode = "IN" Then
                Dim _CheckTime As Date = myTable.Rows(0).Item("CHECKTIME")
                GetTimeIN_OUT = _CheckTime.ToString("HH:mm")
            ElseIf sMode = "OUT" Then
                Dim _CheckTime As Date = myTable.Rows(myTable.Rows.Count - 1).Item("CHECKTIME")
                GetTimeIN_OUT = _CheckTime.ToString("HH:mm")
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Function

    ''' <summary>
    ''' Hours do not wrap at 24: "135" gives "02:15" and "1500" gives "25:00". Non-numeric text
    ''' throws in CInt.
    ''' </summary>
    Public Function MinuteTOHour(ByVal sMinute As String) As String
        Dim HH As Integer = 0
        Dim MM As Integer = 0
        If sMinute = "" Then Return "00:00"
        MM = CInt(sMinute) Mod 60
        HH = (CInt(sMinute) - MM) / 60
        Return String.Format("{0:00}:{1:00}", HH, MM)
    End Function

    ''' <summary>
    ''' Searches dtTime in memory. TimeCheckIn and TimeCheckOut go between # marks in the filter, so
    ''' they must be date text that the DataTable expression parser accepts. TimeIn is the earliest
    ''' matching scan, and an output becomes "" when nothing matches.
    ''' </summary>
    Public Function CheckTimeINOUT(ByVal TimeCheckIn As String, ByVal TimeCheckOut As String, ByVal dtTime As DataTable, ByVal Badgenumber As String, ByRef TimeIn As String, ByRef TimeOut As String)
        Dim drCheckIn() As DataRow = dtTime.Select(" Badgenumber = '" & Replace(Badgenumber, "'", "''") & "' AND CHECKTIME >= #" & TimeCheckIn & "#", "CHECKTIME")
        If drCheckIn Is Nothing OrElse drCheckIn.Length = 0 Then
            TimeIn = ""
        Else
            TimeIn = FormatDateTime(drCheckIn(0)("CHECKTIME"), DateFormat.ShortTime)
        End If

        ' TimeOut is the last scan for the badge at or after TimeCheckOut.
        Dim drCheckOut() As DataRow = dtTime.Select(" Badgenumber = '" & Replace(Badgenumber, "'", "''") & "' AND CHECKTIME >= #" & TimeCheckOut & "#", "CHECKTIME")
        If drCheckOut Is Nothing OrElse drCheckOut.Length = 0 Then
            TimeOut = ""
        Else
            TimeOut = FormatDateTime(drCheckOut(drCheckOut.Length - 1)("CHECKTIME"), DateFormat.ShortTime)
        End If

    End Function

    ''' <summary>
    ''' Writes overtime to _V8 and _V9, late and early time as HH:mm to _V13 and _V14, scan times to
    ''' _V11 and _V12 with their sn in _V11_s and _V12_s, worked time to _V5 and status markers to
    ''' _V15. Apart from _V10, each output is assigned only when there is something to report, so
    ''' incoming values otherwise stay.
    ''' </summary>
    Public Function CalculetorTimeWork(ByVal _V4 As String, ByRef _V5 As String, ByRef _V6 As String, ByRef _V8 As String, ByRef _V9 As String, ByRef _V10 As String, ByRef _V11 As String, ByRef _V12 As String, ByRef _V13 As String, ByRef _V14 As String, ByRef _V15 As String, ByVal _date As Date, ByVal drMain() As DataRow, ByRef _V11_s As String, ByRef _V12_s As String, ByVal LastShift As Boolean)


        Dim ListScanOUT As New List(Of Date) 'rule
        Dim ListScanIN As New List(Of Date) 'rule

#Region "Setting Value"
        Dim AllCheckInHasValue As Boolean = False 'Check
        Dim AllCheckOutHasValue As Boolean = False 'Check
        Dim CheckCaseOT2 As Boolean = False
#Region "CheckOUT Time 1 and 2"
        Dim BOT1_CheckOUT As Date = MergeTime(_date, Date.ParseExact(ListValue.CheckOUTTime1, "HH:mm", Nothing)) ' case : CheckOutTime1
        Dim BOT2_CheckOUT As Date = MergeTime(_date, Date.ParseExact(ListValue.CheckOUTTime2, "HH:mm", Nothing)) ' case : CheckOutTime2
#End Region
#Region "CheckIN Time 1 and 2"
        Dim AOT1_CheckIN As Date = MergeTime(_date, Date.ParseExact(ListValue.CheckINTime1, "HH:mm", Nothing))
        Dim AOT2_CheckIN As Date = MergeTime(_date, Date.ParseExact(ListValue.CheckINTime2, "HH:mm", Nothing))
#End Region
        ' Windows are pushed forward so they run in time order. Example: with check-in 20:00–23:00
        ' and check-out 04:00–09:00, the second test moves the check-out window to the next day
        ' because 23:00 is after 04:00.
        If AOT1_CheckIN > AOT2_CheckIN Then
            AOT2_CheckIN = AOT2_CheckIN.AddDays(1)
            BOT1_CheckOUT = BOT1_CheckOUT.AddDays(1)
            BOT2_CheckOUT = BOT2_CheckOUT.AddDays(1)
        End If
        If AOT2_CheckIN > BOT1_CheckOUT Then
            BOT1_CheckOUT = BOT1_CheckOUT.AddDays(1)
            BOT2_CheckOUT = BOT2_CheckOUT.AddDays(1)
        End If
        If BOT1_CheckOUT > BOT2_CheckOUT Then
            BOT2_CheckOUT = BOT2_CheckOUT.AddDays(1)
        End If

        Dim check As Boolean = True
        Dim Time_Out As Date
        Dim Time_In As Date
        ' Each row is tested against both windows on its own. The check-out keeps the last
        ' in-window row in drMain order, while the check-in keeps only the first, guarded by
        ' check.
        For Each dr In drMain
            If BOT1_CheckOUT <= CDate(dr("CHECKTIME")) And BOT2_CheckOUT >= CDate(dr("CHECKTIME")) Then
                Time_Out = dr("CHECKTIME")
                AllCheckOutHasValue = True
                _V12_s = dr("sn")

                If ListValue.AScanOT = "0" Then ListScanOUT.Add(dr("CHECKTIME"))
            End If
            If AOT1_CheckIN <= CDate(dr("CHECKTIME")) And AOT2_CheckIN >= CDate(dr("CHECKTIME")) Then
                If ListValue.BScanOT = "0" Then ListScanIN.Add(dr("CHECKTIME"))

                If check Then
                    Time_In = dr("CHECKTIME")
                    AllCheckInHasValue = True
                    _V11_s = dr("sn")
                    check = False
                End If
            End If
        Next
#End Region
#Region "OT1"
        If ListValue.CBOT = 1 And AllCheckInHasValue Then
            Dim OT1, CountOT1 As Integer

            CheckOT1(OT1, CountOT1, Time_In, ListValue.BOT1, ListValue.BOT2, _date, ListScanIN)
            If OT1 > 0 Then
                _V8 = MinuteTOHour(OT1)
            End If
            OT1 = 0
        End If
#End Region
#Region "OT2"
        ' A check-in window starting at or after AOT2, such as 22:00 against 06:00, makes CheckOT2
        ' treat the overtime window as crossing midnight.
        If AOT1_CheckIN.ToString("HH:mm") >= ListValue.AOT2 Then
            CheckCaseOT2 = True
        End If

        If ListValue.CAOT = 1 And AllCheckOutHasValue Then
            Dim OT2, CountOT2 As Integer
            CheckOT2(OT2, CountOT2, Time_Out, ListValue.AOT1, ListValue.AOT2, _date, CheckCaseOT2, LastShift, ListScanOUT)
            If OT2 > 0 Then
                _V9 = MinuteTOHour(OT2)
            End If
            OT2 = 0
        End If
#End Region
#Region "LATE"
        CheckCaseOT2 = False
        If AOT1_CheckIN.ToString("HH:mm") >= AOT2_CheckIN.ToString("HH:mm") Then
            CheckCaseOT2 = True
        End If
        If AllCheckInHasValue Then
            Dim LateTime, LateCount As Integer
            CheckINTime(LateTime, LateCount, ListValue.LATEMINUTES, Time_In, ListValue.StartTime, _date, CheckCaseOT2)
            If LateTime > 0 Then
                _V13 = MinuteTOHour(LateTime)
            End If
            LateTime = 0
        End If
#End Region
#Region "EARLY"
        CheckCaseOT2 = False
        ' A check-in window starting at or after the check-out window's clock time, such as 20:00
        ' against 04:00, puts EndTime on the next day.
        If AOT1_CheckIN.ToString("HH:mm") >= BOT1_CheckOUT.ToString("HH:mm") Then
            CheckCaseOT2 = True
        End If
        If AllCheckOutHasValue Then
            Dim EarlyTime, EarlyCount As Integer
            CheckOUTTime(EarlyTime, EarlyCount, ListValue.EARLYMINUTES, Time_Out, ListValue.EndTime, _date, CheckCaseOT2)
            If EarlyTime > 0 Then
                _V14 = MinuteTOHour(EarlyTime)
            End If
            EarlyTime = 0
        End If

#End Region
#Region "CalTimeWork and CheckIn CheckOut"
        If AllCheckInHasValue Then
            _V11 = Time_In.ToString("HH:mm")
        End If
        If AllCheckOutHasValue Then
            _V12 = Time_Out.ToString("HH:mm")
        End If

        ' Example: 08:00 to 17:00 with _V6 "60" gives 540 − 60 = 480 minutes, stored as "08:00".
        ' _V6 must be numeric text or CInt throws.
        If _V12 <> "" And _V11 <> "" Then
            _V5 = DateDiff(DateInterval.Minute, Time_In, Time_Out)
            _V5 = MinuteTOHour(CInt(_V5) - CInt(_V6))
        End If

#End Region

#Region "other"
        ' Runs before the markers below are appended. It clears _V15 only when _V15 equals
        ' mdtext.m229, a scan time exists and _V4 differs from mdtext.m243.
        If (_V12 <> "" Or _V11 <> "") And _V4 <> mdtext.m243 And _V15 = mdtext.m229 Then
            _V15 = ""
        End If

        ' Markers are joined with commas: m298 for a check-out only, m299 for a check-in only,
        ' then m230 and m300 for any late or early value, including values passed in.
        If _V11 = "" And _V12 <> "" Then
            If _V15 <> "" Then _V15 &= ","
            _V15 &= mdtext.m298
        ElseIf _V11 <> "" And _V12 = "" Then
            If _V15 <> "" Then _V15 &= ","
            _V15 &= mdtext.m299
        End If

        If _V13 <> "" Then
            If _V15 <> "" Then _V15 &= ","
            _V15 &= mdtext.m230
        End If

        If _V14 <> "" Then
            If _V15 <> "" Then _V15 &= ","
            _V15 &= mdtext.m300
        End If


        _V10 = ListValue.StartTime & " ~" & ListValue.EndTime
#End Region
    End Function

#End Region

End Module
