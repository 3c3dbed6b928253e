Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' xUnit runs the tests of one collection one after another, so every test in the "Program"
''' collection runs alone and never in parallel with another.
''' </summary>
<Collection("Program")>
Public Class ReportTests

    ' Two employees of department 1 on the shift "Day" (08:00-17:00, Monday to Friday, in
    ' 07:00-09:00, out 16:00-20:00, 60 minutes of break, overtime after 17:30), a holiday on
    ' Thursday 3 December 2026, a sick day of Ben on Friday 4 December and their punches of
    ' Tuesday 1 and Wednesday 2 December.
    Private Shared ReadOnly Seed() As String = {
        "INSERT INTO USERINFO (Badgenumber, SSN, Name, Gender, HIREDDAY, DEFAULTDEPTID) VALUES ('1', 'E001', 'Anna Berg', 'Female', #01/05/2025#, 1)",
        "INSERT INTO USERINFO (Badgenumber, SSN, Name, Gender, HIREDDAY, DEFAULTDEPTID) VALUES ('2', 'E002', 'Ben Carter', 'Male', #03/10/2025#, 1)",
        "INSERT INTO SCHCLASS (SCHNAME, STARTTIME, ENDTIME, LATEMINUTES, EARLYMINUTES, CHECKINTIME1, CHECKINTIME2, CHECKOUTTIME1, CHECKOUTTIME2, WorkMins, CSTBOvertime, STBOvertime, STOBOvertime, BOT, CSTAOvertime, STAOvertime, STOAOvertime, AOT) VALUES ('Day', #12/30/1899 08:00#, #12/30/1899 17:00#, 0, 0, #12/30/1899 07:00#, #12/30/1899 09:00#, #12/30/1899 16:00#, #12/30/1899 20:00#, 60, 0, '06:00', '07:00', 1, 1, '17:30', '20:00', 1)",
        "INSERT INTO NUM_RUN (NAME, CYLE, UNITS) VALUES ('Office', 1, 1)",
        "INSERT INTO NUM_RUN_DEIL (NUM_RUNID, SDAYS, SCHCLASSID) VALUES (1, 1, 1)",
        "INSERT INTO NUM_RUN_DEIL (NUM_RUNID, SDAYS, SCHCLASSID) VALUES (1, 2, 1)",
        "INSERT INTO NUM_RUN_DEIL (NUM_RUNID, SDAYS, SCHCLASSID) VALUES (1, 3, 1)",
        "INSERT INTO NUM_RUN_DEIL (NUM_RUNID, SDAYS, SCHCLASSID) VALUES (1, 4, 1)",
        "INSERT INTO NUM_RUN_DEIL (NUM_RUNID, SDAYS, SCHCLASSID) VALUES (1, 5, 1)",
        "INSERT INTO USER_OF_RUN (Badgenumber, NUM_OF_RUN_ID, STARTDATE, ENDDATE, ISNOTOF_RUN, ORDER_RUN) VALUES ('1', 1, #12/01/2026#, #12/31/2026#, 0, 0)",
        "INSERT INTO USER_OF_RUN (Badgenumber, NUM_OF_RUN_ID, STARTDATE, ENDDATE, ISNOTOF_RUN, ORDER_RUN) VALUES ('2', 1, #12/01/2026#, #12/31/2026#, 0, 0)",
        "INSERT INTO LEAVECLASS (LEAVENAME, REPORTSYMBOL, COLOR) VALUES ('Sick leave', 'S', 0)",
        "INSERT INTO USER_SPEDAY (Badgenumber, STARTSPECDAY, ENDSPECDAY, REPORTSYMBL, YUANYING, [DATE], TStart, TStop) VALUES ('2', #12/04/2026 08:00#, #12/04/2026 17:00#, 'S', 'flu', #12/01/2026 10:00#, #12/30/1899 08:00#, #12/30/1899 17:00#)",
        "INSERT INTO HOLIDAYS (HOLIDAYNAME, STARTTIME) VALUES ('Founders day', #12/03/2026#)",
        "INSERT INTO CHECKINOUT (Badgenumber, CHECKTIME, CHECKTYPE, VERIFYCODE, SENSORID, sn) VALUES ('1', #12/01/2026 07:55#, 'I', 1, '1', 'S')",
        "INSERT INTO CHECKINOUT (Badgenumber, CHECKTIME, CHECKTYPE, VERIFYCODE, SENSORID, sn) VALUES ('1', #12/01/2026 17:45#, 'O', 1, '1', 'S')",
        "INSERT INTO CHECKINOUT (Badgenumber, CHECKTIME, CHECKTYPE, VERIFYCODE, SENSORID, sn) VALUES ('1', #12/02/2026 08:10#, 'I', 1, '1', 'S')",
        "INSERT INTO CHECKINOUT (Badgenumber, CHECKTIME, CHECKTYPE, VERIFYCODE, SENSORID, sn) VALUES ('1', #12/02/2026 16:50#, 'O', 1, '1', 'S')",
        "INSERT INTO CHECKINOUT (Badgenumber, CHECKTIME, CHECKTYPE, VERIFYCODE, SENSORID, sn) VALUES ('2', #12/01/2026 08:00#, 'I', 1, '1', 'S')",
        "INSERT INTO CHECKINOUT (Badgenumber, CHECKTIME, CHECKTYPE, VERIFYCODE, SENSORID, sn) VALUES ('2', #12/01/2026 17:00#, 'O', 1, '1', 'S')",
        "INSERT INTO CHECKINOUT (Badgenumber, CHECKTIME, CHECKTYPE, VERIFYCODE, SENSORID, sn) VALUES ('2', #12/02/2026 08:05#, 'I', 1, '1', 'S')",
        "INSERT INTO CHECKINOUT (Badgenumber, CHECKTIME, CHECKTYPE, VERIFYCODE, SENSORID, sn) VALUES ('2', #12/02/2026 17:05#, 'O', 1, '1', 'S')"}

    ''' <summary>
    ''' Starts the program and then runs each Seed statement through FunctionMain.SetValue in array
    ''' order. The first statement that returns False fails the test, with that statement as the
    ''' message. The order matters. NUM_RUN_DEIL and USER_OF_RUN refer to shift 1 and schedule 1,
    ''' and the punches refer to badges 1 and 2, so each of these depends on rows inserted before
    ''' it.
    ''' </summary>
    Private Shared Sub StartSeeded()
        Program.Start()
        For Each stmt In Seed
            Assert.True(PremiumTime.FunctionMain.SetValue(stmt), stmt)
        Next
    End Sub

    ' Picks department 1 in a form's tree, which lists its employees, and ticks them all.
    Private Shared Sub PickAllEmployees(tree As TreeView, selectAll As ToolStripButton)
        ' Takes the first child of the first root node, so the tree must already hold at least one
        ' root with a child. The node is selected before the click so that select-all acts on the
        ' employees that node lists.
        tree.SelectedNode = tree.Nodes(0).Nodes(0)
        selectAll.PerformClick()
    End Sub

    ' Opens Attendance Records from the main window with department 1's employees ticked and the
    ' given range.
    Private Shared Function OpenRecords(first As Date, last As Date) As PremiumTime.frm_ExportText
        ' ToolStripButton3 of the main window opens the records form. The range is set only after
        ' the employees are ticked, and every caller clicks btsearh right after this returns.
        Program.Main.ToolStripButton3.PerformClick()
        Dim frm = Program.OpenForm(Of PremiumTime.frm_ExportText)()
        PickAllEmployees(frm.TreeView1, frm.btselectall)
        frm.DateTimePicker1.Value = first
        frm.DateTimePicker2.Value = last
        Return frm
    End Function

    ' Lets a worker thread run until the button it disabled is enabled again.
    Private Shared Sub WaitFor(done As Func(Of Boolean), Optional ms As Integer = 20000)
        ' The deadline is fixed once, so ms bounds the whole wait, not each step. With the default
        ' of 20000, a search that enables its button after 5 seconds ends the loop then, while one
        ' still running after 20 seconds fails the test.
        Dim until = DateTime.Now.AddMilliseconds(ms)
        ' One longer pump comes before the first check, so done() is not first read in the moment
        ' right after the click, while the button may still be enabled.
        UI.Pump(300)
        While Not done() AndAlso DateTime.Now < until
            UI.Pump(100)
        End While
        ' done() is read once more after the loop, so a condition that turns true just at the
        ' deadline still passes. Otherwise the test stops with "timed out" instead of checking a
        ' half-filled grid.
        Assert.True(done(), "timed out")
    End Sub

    Private Shared Function Cells(grid As DataGridView, row As Integer) As String()
        ' Reads FormattedValue rather than Value, so assertions compare the text the grid shows,
        ' such as "07:55", and not the underlying times. Convert.ToString turns a Nothing into an
        ' empty string.
        Return grid.Rows(row).Cells.Cast(Of DataGridViewCell).Select(Function(c) Convert.ToString(c.FormattedValue)).ToArray()
    End Function

    ' Answers Mono's save dialog with the given path, as a user typing it and pressing Save.
    Private Shared Function SaveAs(path As String) As Action(Of Form)
        ' The handler receives the dialog's form, so the FileDialog is reached through that form's
        ' private owner field. The two FileDialog fields are looked up on GetType(FileDialog)
        ' because GetField with NonPublic does not return private fields declared on a base class
        ' when asked on a derived type. If any field name differs, GetField returns Nothing and
        ' the next GetValue throws.
        Return Sub(frm)
                   Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic
                   Dim owner = frm.GetType().GetField("owner", flags).GetValue(frm)
                   ' Setting the combo box's Text stands for the typed path, so it must happen
                   ' before openSaveButton is clicked and takes it as the chosen file.
                   CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(owner), ComboBox).Text = path
                   CType(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(owner), Button).PerformClick()
               End Sub
    End Function

    ' The report the viewer of frm_ReportCal or frm_attendanceReport was given.
    Private Shared Function ShownReport(viewer As CrystalDecisions.Windows.Forms.CrystalReportViewer) As CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' CType throws if the viewer was given anything but a ReportDocument, for example a path
        ' string, so a test fails where the report is captured.
        Return CType(viewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
    End Function

    ' The report designs frm_ReportCal looks for beside the running program (report\<name>.rpt,
    ' under the test host that is the host's folder); the viewer stand-in reads none, so empty
    ' files stand for installed reports. Returns the files made here, to be deleted afterwards.
    Private Shared Function InstallReports() As List(Of String)
        ' Only what this method creates goes into made. An existing report folder or an existing
        ' .rpt file is left out, so Uninstall deletes nothing that was there before.
        Dim made As New List(Of String)
        Dim folder = Path.Combine(Application.StartupPath, "report")
        If Not Directory.Exists(folder) Then
            Directory.CreateDirectory(folder)
            made.Add(folder)
        End If
        ' These are the seven designs the report tests check by file name. The first three come
        ' from the calculation form and the other four from the general report window.
        For Each name In {"A_CALL001", "A_CALL002", "A_SUMTIME", "A_EMP001", "A_EMP002", "A_HOLIDAY", "A_LEAVE"}
            Dim file = Path.Combine(folder, name & ".rpt")
            If Not IO.File.Exists(file) Then
                IO.File.WriteAllText(file, "")
                made.Add(file)
            End If
        Next
        ' When the folder is created it is the first entry, and reversing moves it to the end.
        ' Example: {folder, A_CALL001.rpt, …, A_LEAVE.rpt} becomes {A_LEAVE.rpt, …, folder}. The
        ' files are therefore deleted first, and the non-recursive Directory.Delete then finds the
        ' folder empty.
        made.Reverse()
        Return made
    End Function

    Private Shared Sub Uninstall(made As List(Of String))
        ' Directory.Exists tells a created folder from a created file. An item already gone goes
        ' to File.Delete, which does not throw for a missing file, and an empty list deletes
        ' nothing.
        For Each item In made
            If Directory.Exists(item) Then Directory.Delete(item) Else File.Delete(item)
        Next
    End Sub

    ' The PDF export's font C:\WINDOWS\Fonts\tahoma.ttf, below the working folder. Under Mono
    ' iTextSharp first asks whether the name exists as it is (one file whose name holds the
    ' backslashes, made with cp) and then opens it through MONO_IOMAP (folders C:/WINDOWS/Fonts),
    ' so the font goes in both places.
    Private Shared Sub InstallPdfFont()
        ' The system's DejaVu Sans is copied under the name the PDF export looks for, so it must
        ' exist on the machine running the test.
        Const font As String = "/usr/share/fonts/truetype/dejavu/DejaVuSans.ttf"
        ' The copy runs without the shell and is waited for, so the file is in place before the
        ' next steps and the export.
        Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("cp", font & " 'C:\WINDOWS\Fonts\tahoma.ttf'") With {.UseShellExecute = False}).WaitForExit()
        ' Path.Combine joins with "/" here, giving the relative folders C:/WINDOWS/Fonts under the
        ' working folder. CreateDirectory makes any missing level and does nothing for levels that
        ' already exist.
        Directory.CreateDirectory(Path.Combine("C:", "WINDOWS", "Fonts"))
        ' File.Copy is called without overwrite, so it needs tahoma.ttf to be absent from that
        ' folder before this runs.
        File.Copy(font, Path.Combine("C:", "WINDOWS", "Fonts", "tahoma.ttf"))
    End Sub

    ''' <summary>
    ''' The seven tabs of the calculation form are searched in turn for 1 to 4 December 2026. Each
    ''' search waits for btsearh to come back before the next tab, so every grid is filled before
    ''' any of them is checked.
    ''' </summary>
    <Fact>
    Public Sub CalculationTabsCountWorkLateEarlyOvertimeHolidayAndLeave()
        Program.Run(Sub()
                        StartSeeded()
                        Program.Main.ToolStripButton4.PerformClick()
                        Dim frm = Program.OpenForm(Of PremiumTime.frm_calculetor)()
                        PickAllEmployees(frm.TreeView1, frm.btselectall)
                        For t = 0 To 6
                            frm.TabControl2.SelectedIndex = t
                            frm.DateTimePicker1.Value = New Date(2026, 12, 1)
                            frm.DateTimePicker2.Value = New Date(2026, 12, 4, 23, 59, 0)
                            frm.btsearh.PerformClick()
                            WaitFor(Function() frm.btsearh.Enabled)
                        Next
                        ' Raw punches and punches per day.
                        Assert.Equal(8, frm.DataGridView2.Rows.Count)
                        ' DataGridView2 holds the eight seeded punches, four per employee. Past
                        ' its first five columns, the first day row of badge 1 holds just its two
                        ' punches of 1 December.
                        Assert.Equal({"07:55", "17:45"}, Cells(frm.DataGridView5, 0).Skip(5).ToArray())
                        ' Shift-based: worked time less the 60 minutes of break, overtime after
                        ' 17:30, late and early against 08:00-17:00, the holiday and the leave.
                        Dim anna1 = Cells(frm.DataGridView8, 0), anna2 = Cells(frm.DataGridView8, 1)
                        ' Worked: on 1 December, in at 07:55 and out at 17:45 is 9:50, and less
                        ' the 60-minute break that gives 08:50. Leaving at 17:45 is 15 minutes
                        ' past the 17:30 overtime start, which gives 00:15.
                        Assert.Equal({"08:50", "00:15", "07:55", "17:45"}, {anna1(5), anna1(9), anna1(11), anna1(12)})
                        ' Worked: on 2 December, in at 08:10 and out at 16:50 is 8:40, and less 60
                        ' minutes that gives 07:40. Arriving 10 minutes after 08:00 and leaving 10
                        ' minutes before 17:00 give the late and early 00:10.
                        Assert.Equal({"07:40", "00:10", "00:10"}, {anna2(5), anna2(13), anna2(14)})
                        ' As these assertions bear out, the rows run per employee and then per
                        ' day, four days each. Row 2 is badge 1's holiday on the 3rd, and row 3 is
                        ' badge 1's Friday, which has no punches. Row 7 is badge 2's Friday,
                        ' showing the leave name with its reason in brackets.
                        Assert.Equal("Founders day", Cells(frm.DataGridView8, 2)(15))
                        Assert.Equal("Absent", Cells(frm.DataGridView8, 3)(15))
                        Assert.Equal("Sick leave (flu)", Cells(frm.DataGridView8, 7)(15))
                        ' Summary of tab 2, the leave list, the counts and the month.
                        Assert.Equal({"16:30", "00:10", "00:10", "", "00:15"}, Cells(frm.DataGridView9, 0).Skip(3).ToArray())
                        ' The leave row is badge 2's USER_SPEDAY entry, shown under the name of
                        ' the LEAVECLASS whose symbol is its REPORTSYMBL 'S'.
                        Assert.Equal({"2", "Ben Carter", "Sick leave"}, Cells(frm.DataGridView4, 0).Take(3).ToArray())
                        Assert.Equal({"4", "3", "2", "0", "1", "10", "1", "10", "1", "0", "15"}, Cells(frm.DataGridView10, 0).Skip(4).Take(11).ToArray())
                        Assert.Equal({"4", "3", "2", "1", "0", "5"}, Cells(frm.DataGridView10, 1).Skip(4).Take(6).ToArray())
                        ' December 2026 has 31 days, and 23 of them fall Monday to Friday, the
                        ' holiday on the 3rd among them.
                        Assert.Equal({"December 2026", "31", "22", "2", "0", "20"}, Cells(frm.DataGridView11, 0).Skip(3).Take(6).ToArray())
                    End Sub)
    End Sub

    ' A start later in the day than the end still counts the end day, a punch in a day's last
    ' minute belongs to that day, a day without a shift keeps its punches when the schedule is
    ' ticked, and a search that finds nothing empties the grid.
    <Fact>
    Public Sub CalculationTakesWholeDaysAndEmptiesTheGridWhenNothingIsFound()
        Program.Run(Sub()
                        StartSeeded()
                        ' This punch comes 30 seconds before midnight on 4 December, well after
                        ' the 09:00 end picked below. It is inserted before the form opens.
                        PremiumTime.FunctionMain.SetValue("INSERT INTO CHECKINOUT (Badgenumber, CHECKTIME, CHECKTYPE, VERIFYCODE, SENSORID, sn) VALUES ('1', #12/04/2026 23:59:30#, 'O', 1, '1', 'S')")
                        Program.Main.ToolStripButton4.PerformClick()
                        Dim frm = Program.OpenForm(Of PremiumTime.frm_calculetor)()
                        PickAllEmployees(frm.TreeView1, frm.btselectall)
                        For t = 0 To 1
                            frm.TabControl2.SelectedIndex = t
                            ' The 15:00 start lies later in the day than the 09:00 end. Taking the
                            ' days whole still gives 8 day rows: two employees by 1 to 4 December.
                            frm.DateTimePicker1.Value = New Date(2026, 12, 1, 15, 0, 0)
                            frm.DateTimePicker2.Value = New Date(2026, 12, 4, 9, 0, 0)
                            frm.btsearh.PerformClick()
                            WaitFor(Function() frm.btsearh.Enabled)
                        Next
                        Dim days = Enumerable.Range(0, frm.DataGridView5.Rows.Count).Select(Function(r) Cells(frm.DataGridView5, r))
                        Assert.Equal(8, days.Count())
                        ' c is a string array, so Contains looks for a cell whose text is exactly
                        ' "23:59". The 30 seconds of the punch do not show.
                        Assert.Contains(days, Function(c) c.Contains("23:59"))
                        ' 5 December 2026 is a Saturday. The schedule's NUM_RUN_DEIL rows cover
                        ' days 1 to 5 only, so this punch falls on a day with no shift.
                        PremiumTime.FunctionMain.SetValue("INSERT INTO CHECKINOUT (Badgenumber, CHECKTIME, CHECKTYPE, VERIFYCODE, SENSORID, sn) VALUES ('1', #12/05/2026 10:15#, 'I', 1, '1', 'S')")
                        ' Tab 1 is still selected from the loop, and CheckBox3 is ticked only for
                        ' this search.
                        frm.CheckBox3.Checked = True
                        frm.DateTimePicker1.Value = New Date(2026, 12, 5)
                        frm.DateTimePicker2.Value = New Date(2026, 12, 5)
                        frm.btsearh.PerformClick()
                        WaitFor(Function() frm.btsearh.Enabled)
                        Assert.Equal("10:15", Cells(frm.DataGridView5, 0)(5))
                        ' Tab 0's grid still holds rows from the first loop, so the final zero
                        ' shows that a search finding nothing empties the grid rather than leaving
                        ' it as it was.
                        frm.TabControl2.SelectedIndex = 0
                        Assert.True(frm.DataGridView2.Rows.Count > 0)
                        ' No seeded punch falls in November 2026.
                        frm.DateTimePicker1.Value = New Date(2026, 11, 1)
                        frm.DateTimePicker2.Value = New Date(2026, 11, 2)
                        frm.btsearh.PerformClick()
                        WaitFor(Function() frm.btsearh.Enabled)
                        Assert.Equal(0, frm.DataGridView2.Rows.Count)
                    End Sub)
    End Sub

    <Fact>
    Public Sub CalculationStopEndsARunningSearch()
        Program.Run(Sub()
                        StartSeeded()
                        Program.Main.ToolStripButton4.PerformClick()
                        Dim frm = Program.OpenForm(Of PremiumTime.frm_calculetor)()
                        PickAllEmployees(frm.TreeView1, frm.btselectall)
                        ' Tab 2 with a range of about 37 years keeps the search running past the
                        ' 300 pump, so Stop has work to end.
                        frm.TabControl2.SelectedIndex = 2
                        frm.DateTimePicker1.Value = New Date(1990, 1, 1)
                        frm.DateTimePicker2.Value = New Date(2026, 12, 31)
                        frm.btsearh.PerformClick()
                        UI.Pump(300)
                        Assert.False(frm.btsearh.Enabled)
                        ' The progress panel with Stop shows, and belongs to the window's thread.
                        Assert.True(frm.Panel3.Visible)
                        Assert.False(frm.Panel3.InvokeRequired)
                        ' Button3 sits in Panel3. The shorter limit of 5000 requires the search to
                        ' end soon after it is clicked.
                        frm.Button3.PerformClick()
                        WaitFor(Function() frm.btsearh.Enabled, 5000)
                        ' The grid is bound only when the whole range is done.
                        Assert.Equal(0, frm.DataGridView8.Rows.Count)
                    End Sub)
    End Sub

    ' Searching again on a tab gives the same grid again, on every tab of the calculation and of
    ' the attendance records.
    <Fact>
    Public Sub SearchingAgainGivesTheGridAgain()
        Program.Run(Sub()
                        StartSeeded()
                        Program.Main.ToolStripButton4.PerformClick()
                        Dim calc = Program.OpenForm(Of PremiumTime.frm_calculetor)()
                        PickAllEmployees(calc.TreeView1, calc.btselectall)
                        calc.DateTimePicker1.Value = New Date(2026, 12, 1)
                        calc.DateTimePicker2.Value = New Date(2026, 12, 4, 23, 59, 0)
                        ' calcGrids lists, in tab order, the grid each tab fills, so calcGrids(t)
                        ' is read after each search of tab t.
                        Dim calcGrids = {calc.DataGridView2, calc.DataGridView5, calc.DataGridView8, calc.DataGridView9, calc.DataGridView4, calc.DataGridView10, calc.DataGridView11}
                        For t = 0 To 6
                            calc.TabControl2.SelectedIndex = t
                            Dim counts As New List(Of Integer)
                            ' Three searches in a row change nothing in between. Equal counts show
                            ' that each search replaces the previous rows rather than adding to
                            ' them, and counts(0) > 0 keeps an empty grid from passing.
                            For i = 1 To 3
                                calc.btsearh.PerformClick()
                                WaitFor(Function() calc.btsearh.Enabled)
                                counts.Add(calcGrids(t).Rows.Count)
                            Next
                            Assert.True(counts(0) > 0, "tab " & t)
                            Assert.Equal({counts(0), counts(0), counts(0)}, counts.ToArray())
                        Next
                        Dim rec = OpenRecords(New Date(2026, 12, 1), New Date(2026, 12, 2))
                        Dim recGrids = {rec.DataGridView1, rec.DataGridView2, rec.DataGridView5}
                        For t = 0 To 2
                            rec.TabControl1.SelectedIndex = t
                            For i = 1 To 3
                                rec.btsearh.PerformClick()
                                ' The wait also requires rows in that tab's grid, so a repeat
                                ' counts as done only once its grid is filled again.
                                WaitFor(Function() rec.btsearh.Enabled AndAlso recGrids(t).Rows.Count > 0)
                            Next
                        Next
                        ' After three searches per tab, the first two record tabs each still hold
                        ' 8 rows (the punches of 1 and 2 December), not 16 or 24.
                        Assert.Equal({8, 8}, {rec.DataGridView1.Rows.Count, rec.DataGridView2.Rows.Count})
                    End Sub)
    End Sub

    <Fact>
    Public Sub AttendanceRecordsTabsAndExportOfChosenColumns()
        ' Each run writes into a new folder under the temp path, so exports of earlier runs can
        ' never satisfy the file assertions.
        Dim dir = Path.Combine(Path.GetTempPath(), "rt-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim kept As New List(Of String)
        UI.Run(Sub()
                   Try
                       StartSeeded()
                       ' Notes which layout files already existed beside the program, so the
                       ' Finally block deletes only the ones this test made.
                       kept.AddRange({"OutputSyn.bin", "OutputCol.bin"}.Where(Function(n) File.Exists(Path.Combine(Application.StartupPath, n))))
                       Dim frm = OpenRecords(New Date(2026, 12, 1), New Date(2026, 12, 2))
                       Dim grids = {frm.DataGridView1, frm.DataGridView2, frm.DataGridView5}
                       For t = 0 To 2
                           frm.TabControl1.SelectedIndex = t
                           frm.btsearh.PerformClick()
                           WaitFor(Function() frm.btsearh.Enabled AndAlso grids(t).Rows.Count > 0)
                       Next
                       Assert.Equal(8, frm.DataGridView1.Rows.Count)
                       Assert.Equal({"I", "O"}, {Cells(frm.DataGridView2, 0)(6), Cells(frm.DataGridView2, 1)(6)})
                       ' The per-day tab shows badge 1 on 1 December with its date, first punch
                       ' and last punch side by side.
                       Assert.Equal({"12/01/2026", "07:55", "17:45"}, Cells(frm.DataGridView5, 0).Skip(4).Take(3).ToArray())
                       frm.TabControl1.SelectedIndex = 0
                       ' The export dialog lists the grid's columns; two are chosen and written
                       ' as text, then as a Word document.
                       UI.Answer(New Action(Of Form)(Sub(dlg)
                                                         Dim ex = CType(dlg, PremiumTime.Gardezo_exporttxt)
                                                         ' On TabPage2, each column is selected in ListBox1
                                                         ' and added with btadd1, Enroll No. first and
                                                         ' Date/Time second.
                                                         ex.TabControl1.SelectedTab = ex.TabPage2
                                                         For Each col In {"Enroll No.", "Date/Time"}
                                                             ex.ListBox1.SelectedItem = col
                                                             ex.btadd1.PerformClick()
                                                         Next
                                                         For Each kind In {"txt", "doc"}
                                                             ' RadioButton3 switches the second export to the
                                                             ' Word type. It is only set before that pass.
                                                             If kind = "doc" Then ex.RadioButton3.Checked = True
                                                             ex.Txtdir.Text = Path.Combine(dir, "rec." & kind)
                                                             ' Before each click of txtsendtext, the path goes
                                                             ' both into Txtdir and into My.Settings.strex.
                                                             PremiumTime.My.Settings.strex = ex.Txtdir.Text
                                                             ex.txtsendtext.PerformClick()
                                                         Next
                                                         ' Setting DialogResult on the modal dialog closes
                                                         ' it, which lets ToolStripButton10.PerformClick
                                                         ' return.
                                                         ex.DialogResult = DialogResult.Cancel
                                                     End Sub))
                       frm.ToolStripButton10.PerformClick()
                   Finally
                       ' Program.Stop runs even when an assertion above fails, and it comes before
                       ' the layout files are removed.
                       Program.Stop()
                       ' The export dialog keeps its layout beside the running program (here the
                       ' test host); files it made there are removed.
                       For Each name In {"OutputSyn.bin", "OutputCol.bin"}
                           If Not kept.Contains(name) Then File.Delete(Path.Combine(Application.StartupPath, name))
                       Next
                   End Try
               End Sub)
        ' The export files are read only after UI.Run has returned.
        Dim txt = File.ReadAllLines(Path.Combine(dir, "rec.txt"))
        Assert.Equal(8, txt.Length)
        ' Worked: badge 1 is written as 00001, followed at once, with nothing in between, by the
        ' date and time with the day first, 01/12/2026 07:55. The 8 lines are the 8 punches.
        Assert.Equal("0000101/12/2026 07:55", txt(0))
        ' The Word export has one extra first line. After that, it matches the text export line
        ' for line.
        Assert.Equal(txt, File.ReadAllLines(Path.Combine(dir, "rec.doc")).Skip(1).ToArray())
    End Sub

    ' The export layout chosen once (type, open-after-export, columns, number format, separator)
    ' shows again when Export is opened the next time, and exports the same file.
    <Fact>
    Public Sub ExportLayoutIsKeptForTheNextExport()
        Dim dir = Path.Combine(Path.GetTempPath(), "rt-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim shown As New List(Of String)
        UI.Run(Sub()
                   Try
                       StartSeeded()
                       Dim frm = OpenRecords(New Date(2026, 12, 1), New Date(2026, 12, 2))
                       frm.btsearh.PerformClick()
                       WaitFor(Function() frm.btsearh.Enabled AndAlso frm.DataGridView1.Rows.Count > 0)
                       UI.Answer(New Action(Of Form)(Sub(dlg)
                                                         Dim ex = CType(dlg, PremiumTime.Gardezo_exporttxt)
                                                         ' The first dialog sets the layout: RadioButton3 on,
                                                         ' CheckBox1 off, Name then Enroll No. as columns,
                                                         ' "000" in TextBox4, and on tab 3 the first ListBox3
                                                         ' entry with ";" as the separator.
                                                         ex.RadioButton3.Checked = True
                                                         ex.CheckBox1.Checked = False
                                                         ex.TabControl1.SelectedIndex = 1
                                                         For Each col In {"Name", "Enroll No."}
                                                             ex.ListBox1.SelectedItem = col
                                                             ex.btadd1.PerformClick()
                                                         Next
                                                         ex.TextBox4.Text = "000"
                                                         ex.TabControl1.SelectedIndex = 3
                                                         ex.ListBox3.SelectedIndex = 0
                                                         ex.ChkBetweenBack.Checked = True
                                                         ex.rdBSym.Checked = True
                                                         ex.tbBvalue.Text = ";"
                                                         ' Here the path is given only in My.Settings.strex,
                                                         ' not in Txtdir.
                                                         PremiumTime.My.Settings.strex = Path.Combine(dir, "first.doc")
                                                         ex.txtsendtext.PerformClick()
                                                         ex.DialogResult = DialogResult.Cancel
                                                     End Sub),
                                 New Action(Of Form)(Sub(dlg)
                                                         Dim ex = CType(dlg, PremiumTime.Gardezo_exporttxt)
                                                         ' Records what the second dialog shows on opening:
                                                         ' the two check states, the format, the preview in
                                                         ' Label1, and then the chosen columns of ListBox2 in
                                                         ' their order.
                                                         shown.AddRange({ex.RadioButton3.Checked, ex.CheckBox1.Checked, ex.TextBox4.Text, ex.Label1.Text})
                                                         shown.AddRange(ex.ListBox2.Items.Cast(Of String))
                                                         PremiumTime.My.Settings.strex = Path.Combine(dir, "second.doc")
                                                         ex.txtsendtext.PerformClick()
                                                         ex.DialogResult = DialogResult.Cancel
                                                     End Sub))
                       ' The export dialog is opened twice, once for each of the two handlers
                       ' prepared above.
                       frm.ToolStripButton10.PerformClick()
                       frm.ToolStripButton10.PerformClick()
                   Finally
                       Program.Stop()
                       ' Both layout files are deleted here, whether or not they existed before
                       ' the test.
                       For Each name In {"OutputSyn.bin", "OutputCol.bin"}
                           File.Delete(Path.Combine(Application.StartupPath, name))
                       Next
                   End Try
               End Sub)
        Dim first = File.ReadAllLines(Path.Combine(dir, "first.doc"))
        ' Worked: the name, then badge 1 padded by "000" to 001, joined by ";", give the line
        ' "Anna Berg;001".
        Assert.Contains("Anna Berg;001", first)
        Assert.Equal({"True", "False", "000", "Anna Berg;001", "Name", "Enroll No."}, shown.ToArray())
        ' The second export comes from the kept layout alone, and it equals the first export line
        ' for line.
        Assert.Equal(first, File.ReadAllLines(Path.Combine(dir, "second.doc")))
    End Sub

    <Fact>
    Public Sub AttendanceRecordsIgnoreAnEndBeforeTheStart()
        UI.Run(Sub()
                   Try
                       StartSeeded()
                       ' The start, 2 December, is a day after the end, 1 December.
                       Dim frm = OpenRecords(New Date(2026, 12, 2), New Date(2026, 12, 1))
                       frm.btsearh.PerformClick()
                       ' A fixed pump replaces WaitFor here, because no finished search is
                       ' expected to wait on.
                       UI.Pump(1000)
                       Assert.Equal(0, frm.DataGridView1.Rows.Count)
                       Assert.Empty(UI.Messages)
                   Finally
                       Program.Stop()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub CalculationReportsAndExports()
        Dim dir = Path.Combine(Path.GetTempPath(), "rt-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        ' reports collects each ReportDocument a viewer form received, in the order the forms
        ' opened. They are checked after the program has stopped.
        Dim reports As New List(Of CrystalDecisions.CrystalReports.Engine.ReportDocument)
        Dim installed As New List(Of String)
        Dim keep As Action(Of Form) = Sub(f)
                                          reports.Add(ShownReport(CType(f, PremiumTime.frm_ReportCal).CrystalReportViewer1))
                                          f.DialogResult = DialogResult.Cancel
                                      End Sub
        ' The column chooser: none but the ID, the name, the date and the worked time.
        Dim choose As Action(Of Form) = Sub(f)
                                            Dim c = CType(f, PremiumTime.Gardezo_colcalexport)
                                            c.Button6.PerformClick()
                                            ' Items 0, 1, 3 and 5 are the columns Enroll No.,
                                            ' Name, Date/Time and Work Time{1}, as the Excel
                                            ' header asserted below shows.
                                            For Each i In {0, 1, 3, 5}
                                                c.CheckedListBox1.SetItemChecked(i, True)
                                            Next
                                            c.Button1.PerformClick()
                                        End Sub
        UI.Run(Sub()
                   Try
                       StartSeeded()
                       ' The comma in the new name forces the CSV export to quote that field, as
                       ' the expected CSV line shows.
                       PremiumTime.FunctionMain.SetValue("UPDATE USERINFO SET Name = 'Berg, Anna' WHERE Badgenumber = '1'")
                       ' installed starts as an empty list and is filled inside Try. The Finally
                       ' therefore removes what was made even if a later step fails, and removes
                       ' nothing if StartSeeded fails first.
                       installed = InstallReports()
                       InstallPdfFont()
                       Program.Main.ToolStripButton4.PerformClick()
                       Dim frm = Program.OpenForm(Of PremiumTime.frm_calculetor)()
                       PickAllEmployees(frm.TreeView1, frm.btselectall)
                       frm.DateTimePicker1.Value = New Date(2026, 12, 1)
                       frm.DateTimePicker2.Value = New Date(2026, 12, 4, 23, 59, 0)
                       For t = 0 To 6
                           frm.TabControl2.SelectedIndex = t
                           frm.btsearh.PerformClick()
                           WaitFor(Function() frm.btsearh.Enabled)
                       Next
                       ' Tab 2 is the shift-based daily grid, and its 8 rows are the data
                       ' A_CALL001 receives.
                       frm.TabControl2.SelectedIndex = 2
                       UI.Answer(keep, keep, keep)
                       ' Each of the three report items is answered by keep. They produce
                       ' A_CALL001, then A_CALL002 with its first parameter "All", then A_SUMTIME
                       ' with one row per employee.
                       frm.ToolStripMenuItem10.PerformClick()
                       frm.SumReportAllToolStripMenuItem.PerformClick()
                       frm.ToolStripMenuItem11.PerformClick()
                       For Each item In {frm.ToolStripMenuItem7, frm.ToolStripMenuItem8, frm.ToolStripMenuItem9, frm.ExportToPDFFileToolStripMenuItem}
                           ' Each export gets a save path named after its menu item with no
                           ' extension, and the column chooser. The files read afterwards carry
                           ' .xls, .csv, .txt and .pdf.
                           UI.Answer(SaveAs(Path.Combine(dir, "calc-" & item.Name)), choose)
                           item.PerformClick()
                       Next
                       Assert.Empty(UI.Messages)
                   Finally
                       Program.Stop()
                       Uninstall(installed)
                   End Try
               End Sub)
        ' Exactly three report forms were captured, one per report menu item.
        Assert.Equal(3, reports.Count)
        Assert.Equal("A_CALL001.rpt", Path.GetFileName(reports(0).FileName))
        Assert.Equal(8, reports(0).DataSource.Rows.Count)
        Assert.Equal("A_CALL002.rpt", Path.GetFileName(reports(1).FileName))
        Assert.Equal("All", reports(1).DataDefinition.ParameterFields(0).CurrentValue)
        Assert.Equal("A_SUMTIME.rpt", Path.GetFileName(reports(2).FileName))
        Assert.Equal(2, reports(2).DataSource.Rows.Count)
        ' The chosen columns of the eight rows, as Excel cells, CSV, text and PDF.
        Assert.Equal({"Enroll No.", "Name", "Date/Time", "Work Time{1}"}, File.ReadAllLines(Path.Combine(dir, "calc-ToolStripMenuItem7.xls"))(0).TrimStart(ChrW(&HFEFF)).Split(ControlChars.Tab))
        ' Worked: row 1 is the first data line after the header. It reads 1, the quoted "Berg,
        ' Anna", 12/01/2026 and 08:50 from the daily grid's first row, then a trailing comma.
        Assert.Equal("1,""Berg, Anna"",12/01/2026,08:50,", File.ReadAllLines(Path.Combine(dir, "calc-ToolStripMenuItem8.csv"))(1))
        ' The 9 lines are the header and the eight rows.
        Assert.Equal(9, File.ReadAllLines(Path.Combine(dir, "calc-ToolStripMenuItem9.txt")).Length)
        ' The PDF is checked only for its leading %PDF signature.
        Assert.StartsWith("%PDF", File.ReadAllText(Path.Combine(dir, "calc-ExportToPDFFileToolStripMenuItem.pdf")))
    End Sub

    ' Answers the modal window of a job and the forms it opens: the window once with start (which
    ' must return, posting its work with BeginInvoke, so the forms it opens are answered), then
    ' each other form in turn with others; the window itself is left open meanwhile.
    Private Shared Sub AnswerWindow(start As Action(Of Form), others As Queue(Of Action(Of Form)))
        ' started is shared by every call of self, so start runs for the first form only.
        Dim started = False
        Dim self As Action(Of Form) = Nothing
        ' self refers to itself, so it is declared as Nothing first and assigned here. Each call
        ' passes it to UI.Answer again before acting on the form.
        self = Sub(frm)
                   UI.Answer(self)
                   If Not started Then
                       started = True
                       start(frm)
                   ElseIf TypeOf frm IsNot PremiumTime.pupup_reportofDay AndAlso others.Count > 0 Then
                       others.Dequeue()(frm)
                   End If
               End Sub
        UI.Answer(self)
    End Sub

    <Fact>
    Public Sub GeneralReportsShowTheirTablesAndCheckTheMonthlyRange()
        Dim reports As New List(Of CrystalDecisions.CrystalReports.Engine.ReportDocument)
        Dim installed As New List(Of String)
        Dim keep As Action(Of Form) = Sub(f)
                                          ' keep accepts either viewer form type, whichever one
                                          ' shows the report, and takes the report from that
                                          ' form's viewer.
                                          Dim viewer = If(TypeOf f Is PremiumTime.frm_ReportCal, CType(f, PremiumTime.frm_ReportCal).CrystalReportViewer1, CType(f, PremiumTime.frm_attendanceReport).CrystalReportViewer1)
                                          reports.Add(ShownReport(viewer))
                                          f.DialogResult = DialogResult.Cancel
                                      End Sub
        UI.Run(Sub()
                   Try
                       StartSeeded()
                       installed = InstallReports()
                       AnswerWindow(Sub(w)
                                        Dim p = CType(w, PremiumTime.pupup_reportofDay)
                                        p.BeginInvoke(Sub()
                                                          ' This first click comes with no node chosen in
                                                          ' TreeView2.
                                                          p.Button1.PerformClick()
                                                          ' The nodes found by keys A1 to A4 are each run
                                                          ' once, and the first four keep handlers catch their
                                                          ' reports.
                                                          For Each key In {"A1", "A2", "A3", "A4"}
                                                              p.TreeView2.SelectedNode = p.TreeView2.Nodes.Find(key, True)(0)
                                                              p.Button1.PerformClick()
                                                          Next
                                                          p.TreeView2.SelectedNode = p.TreeView2.Nodes.Find("A5", True)(0)
                                                          ' Report A5 is tried with four ranges in turn: an
                                                          ' end a day before the start; 1 to 4 December; 15
                                                          ' November to 15 December; and the whole of
                                                          ' December. The fifth captured report is the monthly
                                                          ' sheet for December.
                                                          For Each range In {({New Date(2026, 12, 10), New Date(2026, 12, 9)}), ({New Date(2026, 12, 1), New Date(2026, 12, 4)}), ({New Date(2026, 11, 15), New Date(2026, 12, 15)}), ({New Date(2026, 12, 1), New Date(2026, 12, 31)})}
                                                              p.DateTimePicker1.Value = range(0)
                                                              p.DateTimePicker2.Value = range(1)
                                                              p.Button1.PerformClick()
                                                          Next
                                                          ' Setting DialogResult closes the window, so
                                                          ' Program.Main.ToolStripButton5.PerformClick returns
                                                          ' to the assertion.
                                                          p.DialogResult = DialogResult.Cancel
                                                      End Sub)
                                    End Sub, New Queue(Of Action(Of Form))({keep, keep, keep, keep, keep}))
                       Program.Main.ToolStripButton5.PerformClick()
                       ' The four expected messages in order: the one from the click with no
                       ' report chosen, then one for each of the first three ranges.
                       Assert.Equal({"Please Select report", "เวลาเริ่มต้นต้องมากกว่าช่วงเวลาสิ้นสุด", "ช่วงเวลาอย่างน้อย 1 สัปดาห์", "สามารถกำหมดช่วงได้ไม่เกิน 1 รอบเดือน"}, UI.Messages)
                   Finally
                       Program.Stop()
                       Uninstall(installed)
                   End Try
               End Sub)
        ' Reports are compared by file name alone, in the order they were captured.
        Assert.Equal({"A_EMP001.rpt", "A_EMP002.rpt", "A_HOLIDAY.rpt", "A_LEAVE.rpt"}, reports.Take(4).Select(Function(r) Path.GetFileName(r.FileName)))
        ' Employee list and detail of the two, the holiday, Ben's leave.
        Assert.Equal({2, 2, 1, 1}, reports.Take(4).Select(Function(r) r.DataSource.Rows.Count))
        ' The monthly sheet: Anna worked the 1st and 2nd, the 3rd is the holiday, the 4th absent;
        ' Ben's 4th is his leave symbol.
        Dim sheet = reports(4).DataSource
        ' Worked for badge 1: WD is 2 for the two days with punches. Day01 and Day02 show 1, Day03
        ' shows H for the holiday and Day04 shows A for absent.
        Assert.Equal({"2", "0", "1", "1", "H", "A"}, {"WD", "LE", "Day01", "Day02", "Day03", "Day04"}.Select(Function(c) sheet.Rows(0)(c).ToString()))
        ' Row 1 is badge 2. Its 4 December shows S, the REPORTSYMBL of its USER_SPEDAY row.
        Assert.Equal("S", sheet.Rows(1)("Day04").ToString())
    End Sub
End Class
