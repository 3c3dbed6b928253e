Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The shift jobs: timetables, shifts and their days, assigning shifts to employees, their
''' history and cancelling, and the calculation's shift-based tab that reads them through UFRUN.
''' </summary>
<Collection("Program")>
Public Class ShiftTests

    ' Runs sql with the given dates for its ? placeholders, in order.
    Private Shared Sub Exec(sql As String, ParamArray dates() As Date)
        ' Keys @D0, @D1 and so on follow the order of dates, the order the ? placeholders take
        ' them in; the statement is the assertion message, so a failed insert names its SQL.
        Dim values As New Dictionary(Of String, Object)
        For i As Integer = 0 To dates.Length - 1
            values.Add("@D" & i, dates(i))
        Next
        Assert.True(PremiumTime.FunctionMain.SetValueWithDate(sql, values), sql)
    End Sub

    ''' <summary>
    ''' 30 December 1899 is day zero of OLE Automation dates, so a time-only value read back from
    ''' the database carries this date; the timetable test compares STARTTIME and ENDTIME against
    ''' it.
    ''' </summary>
    Private Shared Function TimeOfDay(hour As Integer) As Date
        Return New Date(1899, 12, 30, hour, 0, 0)
    End Function

    ' Employees 101 and 102, timetables 1 "Day" (08-17, late 10) and 2 "Late" (13-22, 30 minutes
    ' break), shift 1 "Office" with Day on Monday to Friday and Late on Saturday.
    Private Shared Sub AddShiftData()
        PremiumTime.FunctionMain.SetValue("INSERT INTO USERINFO (Badgenumber, SSN, Name) VALUES ('101', 'E101', 'Ann Lee')")
        PremiumTime.FunctionMain.SetValue("INSERT INTO USERINFO (Badgenumber, SSN, Name) VALUES ('102', 'E102', 'Bob Ray')")
        ' Exec fills the six trailing ? of each row in column order: Day gets STARTTIME 08:00,
        ' ENDTIME 17:00, CHECKINTIME1/2 06:00 and 10:00, CHECKOUTTIME1/2 16:00 and 20:00; Late's
        ' WorkMins of 30 is the break the calculation test subtracts.
        Dim cols As String = "INSERT INTO SCHCLASS (SCHNAME, LATEMINUTES, EARLYMINUTES, WorkMins, CSTBOvertime, CSTAOvertime, BOT, AOT, STBOvertime, STOBOvertime, STAOvertime, STOAOvertime, STARTTIME, ENDTIME, CHECKINTIME1, CHECKINTIME2, CHECKOUTTIME1, CHECKOUTTIME2) VALUES "
        Exec(cols & "('Day', 10, 0, 0, 0, 0, 1, 1, '00:00', '00:00', '00:00', '00:00', ?, ?, ?, ?, ?, ?)", TimeOfDay(8), TimeOfDay(17), TimeOfDay(6), TimeOfDay(10), TimeOfDay(16), TimeOfDay(20))
        Exec(cols & "('Late', 5, 5, 30, 0, 0, 1, 1, '00:00', '00:00', '00:00', '00:00', ?, ?, ?, ?, ?, ?)", TimeOfDay(13), TimeOfDay(22), TimeOfDay(11), TimeOfDay(15), TimeOfDay(21), TimeOfDay(23))
        ' The day rows below refer to this shift as NUM_RUNID 1, so the data relies on it being
        ' the first NUM_RUN row; the shift-in-use test likewise counts on Spare being 2.
        PremiumTime.FunctionMain.SetValue("INSERT INTO NUM_RUN (NAME, CYLE, UNITS) VALUES ('Office', 1, 1)")
        ' Days 1 to 5 point to timetable 1 and day 6 to timetable 2, leaving day 0 with none; the
        ' calculation test takes 0 as Sunday and 6 as Saturday.
        For d As Integer = 1 To 5
            PremiumTime.FunctionMain.SetValue("INSERT INTO NUM_RUN_DEIL (NUM_RUNID, SDAYS, SCHCLASSID) VALUES (1, " & d & ", 1)")
        Next
        PremiumTime.FunctionMain.SetValue("INSERT INTO NUM_RUN_DEIL (NUM_RUNID, SDAYS, SCHCLASSID) VALUES (1, 6, 2)")
    End Sub

    Private Shared Sub Assign(badge As String, shift As Integer, first As Date, last As Date)
        ' ENDDATE is moved to 23:59:59 on the last day so the whole day is covered: 31 March
        ' becomes 31 March 23:59:59, the value the overlap test reads back from the form. Badge
        ' and shift are pasted into the SQL; only the dates are parameters.
        Exec("INSERT INTO USER_OF_RUN (Badgenumber, NUM_OF_RUN_ID, STARTDATE, ENDDATE, ISNOTOF_RUN, ORDER_RUN) VALUES ('" & badge & "', " & shift & ", ?, ?, 0, 0)", first, last.AddHours(23).AddMinutes(59).AddSeconds(59))
    End Sub

    ' Runs body on the next form of type T that shows, inside that form's modal loop: for a dialog
    ' that another dialog opens.
    Private Shared Sub WhenShown(Of T As Form)(body As Action(Of T))
        ' A Windows Forms timer ticks on the UI thread and keeps ticking inside a nested modal
        ' loop, so polling every 50 ms finds the dialog once it shows; it must be set up before
        ' the click that opens that dialog.
        Dim ticker As New Timer With {.Interval = 50}
        AddHandler ticker.Tick, Sub()
                                    Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                    If f Is Nothing Then Exit Sub
                                    ' Disposed before body runs, so body fires once even when it
                                    ' opens further dialogs and the loop keeps pumping ticks.
                                    ticker.Dispose()
                                    body(f)
                                End Sub
        ticker.Start()
    End Sub

    ' A mouse click on a grid cell, as the forms read it in CellMouseClick.
    Private Shared Sub ClickCell(grid As DataGridView, row As Integer)
        ' A hidden cell cannot become the current cell, so the row's first visible one is chosen;
        ' the protected OnCellMouseClick is then called by reflection with column 0 and the row,
        ' raising CellMouseClick as a left click would.
        grid.CurrentCell = grid.Rows(row).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        Dim args As New DataGridViewCellMouseEventArgs(0, row, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
        GetType(DataGridView).GetMethod("OnCellMouseClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, {args})
    End Sub

    ' A click on a shift of frm_Table's list.
    Private Shared Sub PickShift(f As PremiumTime.frm_Table, name As String)
        ' Clearing first leaves only the named item selected; First throws if no item has that
        ' text. Click is then raised through the protected OnClick, so the list's Click handlers
        ' see that selection.
        f.listAuthors.SelectedItems.Clear()
        f.listAuthors.Items.Cast(Of ListViewItem).First(Function(i) i.Text = name).Selected = True
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f.listAuthors, {EventArgs.Empty})
    End Sub

    ' frm_employeeTable (tree B3) with the company's employees listed and the given rows selected.
    Private Shared Function OpenAssignments(ParamArray selected() As Integer) As PremiumTime.frm_employeeTable
        ' Selecting the OUR node lists the employees in DataGridView2. Setting CurrentCell selects
        ' its row, so the selection is cleared and rebuilt from the given indices; at least one
        ' index is needed, or selected(0) throws.
        Program.OpenNode("B3")
        Dim frm = Program.OpenForm(Of PremiumTime.frm_employeeTable)()
        frm.TreeView1.SelectedNode = frm.TreeView1.Nodes("OUR")
        frm.DataGridView2.CurrentCell = frm.DataGridView2(0, selected(0))
        frm.DataGridView2.ClearSelection()
        For Each r In selected
            frm.DataGridView2.Rows(r).Selected = True
        Next
        Return frm
    End Function

    <Fact>
    Public Sub TimetablesAreAddedChangedAndDeleted()
        Program.Run(Sub()
                        Program.Start()
                        UI.Answer(Steps(Of PremiumTime.Gardezo_Table)(
                            Sub(f)
                                ' Accepting before any name is given yields the first expected
                                ' message, the name prompt.
                                f.btadd.PerformClick()
                                f.btaccept.PerformClick()
                                f.txtname.Text = "Day"
                                ' Only the time of day is kept: the row is later read back as
                                ' TimeOfDay(8) and TimeOfDay(17).
                                f.dtStart.Value = Date.Today.AddHours(8)
                                f.dtEnd.Value = Date.Today.AddHours(17)
                                f.numLate.Value = 10
                                f.btaccept.PerformClick()
                                f.btadd.PerformClick()
                                f.txtname.Text = "Late"
                                f.dtStart.Value = Date.Today.AddHours(13)
                                f.dtEnd.Value = Date.Today.AddHours(22)
                                f.numWork.Value = 30
                                f.btaccept.PerformClick()
                                ' Row 0 is Day, the first one added; its late minutes become 15.
                                ClickCell(f.T1, 0)
                                f.btedit.PerformClick()
                                f.numLate.Value = 15
                                f.btaccept.PerformClick()
                                ' A shift day pointing to timetable 2, Late, is added so deleting
                                ' that timetable is seen to remove its shift days too; the delete
                                ' prompt gets OK, the default.
                                PremiumTime.FunctionMain.SetValue("INSERT INTO NUM_RUN_DEIL (NUM_RUNID, SDAYS, SCHCLASSID) VALUES (1, 6, 2)")
                                ClickCell(f.T1, 1)
                                f.btdelete.PerformClick()
                                ' Cancel ends the dialog's modal loop, so OpenNode returns and the
                                ' test goes on.
                                f.DialogResult = DialogResult.Cancel
                            End Sub))
                        ' The answer queued above is taken by the dialog this node opens; its
                        ' steps run inside that dialog's modal loop.
                        Program.OpenNode("B1")
                        Assert.Equal({"Please enter the time table name", "Saved successfully.", "Saved successfully.", "Completed successfully.", "Do you want to delete now?"}, UI.Messages)
                        Dim t = Rows("SELECT SCHNAME, STARTTIME, ENDTIME, LATEMINUTES FROM SCHCLASS")
                        Assert.Equal(1, t.Rows.Count)
                        Assert.Equal("Day", t.Rows(0)("SCHNAME"))
                        Assert.Equal(TimeOfDay(8), t.Rows(0)("STARTTIME"))
                        Assert.Equal(TimeOfDay(17), t.Rows(0)("ENDTIME"))
                        Assert.Equal("15", t.Rows(0)("LATEMINUTES").ToString())
                        ' The deleted timetable leaves no shift day behind.
                        Assert.Equal("0", Scalar("SELECT COUNT(*) FROM NUM_RUN_DEIL"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub ShiftIsMadeRenamedAndGivenTimetablesForItsDays()
        Program.Run(Sub()
                        Program.Start()
                        AddShiftData()
                        ' Only the employees and timetables are kept, so the shift is built
                        ' through the forms from nothing.
                        PremiumTime.FunctionMain.SetValue("DELETE FROM NUM_RUN_DEIL")
                        PremiumTime.FunctionMain.SetValue("DELETE FROM NUM_RUN")
                        Dim shown As String = ""
                        UI.Answer(Steps(Of PremiumTime.frm_Table)(
                            Sub(f)
                                ' After ToolStripButton1 the list holds an item New Shift, which
                                ' is picked; its edit dialog opens from ToolStripButton2 once
                                ' WhenShown is waiting for it.
                                f.ToolStripButton1.PerformClick()
                                PickShift(f, "New Shift")
                                WhenShown(Of PremiumTime.Gardezo_TableEdit)(
                                    Sub(e)
                                        ' An empty name gives the expected shift-name prompt
                                        ' before the real name is saved.
                                        e.txtname.Text = ""
                                        e.btaccept.PerformClick()
                                        e.txtname.Text = "Office"
                                        e.btaccept.PerformClick()
                                    End Sub)
                                f.ToolStripButton2.PerformClick()
                                PickShift(f, "Office")
                                WhenShown(Of PremiumTime.Gardezo_Tableshift)(
                                    Sub(s)
                                        shown = s.lblName.Text
                                        ' Adding with no day checked gives "Please make a
                                        ' selection."; the item index is the stored SDAYS value,
                                        ' so items 1 to 5 become days 1 to 5 on cbTable's first
                                        ' timetable.
                                        s.btadd.PerformClick()
                                        For d As Integer = 1 To 5
                                            s.clbDays.SetItemChecked(d, True)
                                        Next
                                        s.cbTable.SelectedIndex = 0
                                        s.btadd.PerformClick()
                                        ' Each item is set so that only day 6 stays checked,
                                        ' whatever the first add left behind; it goes on the
                                        ' second timetable.
                                        For d As Integer = 0 To 6
                                            s.clbDays.SetItemChecked(d, d = 6)
                                        Next
                                        s.cbTable.SelectedIndex = 1
                                        s.btadd.PerformClick()
                                        ' Tuesday is the second row, the list running by day.
                                        s.T1.CurrentCell = s.T1(s.T1.Columns("DAYNAME").Index, 1)
                                        ' Deleting Tuesday leaves days 1, 3, 4 and 5 on timetable
                                        ' 1 and day 6 on timetable 2, the rows the test checks at
                                        ' its end.
                                        s.btdelete.PerformClick()
                                        s.btclose.PerformClick()
                                    End Sub)
                                f.ToolStripButton4.PerformClick()
                                f.DialogResult = DialogResult.Cancel
                            End Sub), DialogResult.OK, DialogResult.OK, DialogResult.OK)
                        Program.OpenNode("B2")
                        Assert.Equal({"Please enter the shift name", "Please make a selection.", "Do you want to delete now?"}, UI.Messages)
                        Assert.Equal("Office", shown)
                        Assert.Equal("Office", Scalar("SELECT NAME FROM NUM_RUN"))
                        Dim days = Rows("SELECT SDAYS, SCHCLASSID FROM NUM_RUN_DEIL ORDER BY SDAYS")
                        Assert.Equal({"1:1", "3:1", "4:1", "5:1", "6:2"}, days.Rows.Cast(Of DataRow).Select(Function(r) r("SDAYS").ToString() & ":" & r("SCHCLASSID").ToString()))
                    End Sub)
    End Sub

    <Fact>
    Public Sub ShiftInUseIsNotDeletedAndAnUnusedOneIs()
        Program.Run(Sub()
                        Program.Start()
                        AddShiftData()
                        ' A second shift, Spare, used as NUM_RUNID 2 and assigned to nobody, while
                        ' Office is assigned to 101 below.
                        PremiumTime.FunctionMain.SetValue("INSERT INTO NUM_RUN (NAME, CYLE, UNITS) VALUES ('Spare', 1, 1)")
                        PremiumTime.FunctionMain.SetValue("INSERT INTO NUM_RUN_DEIL (NUM_RUNID, SDAYS, SCHCLASSID) VALUES (2, 1, 1)")
                        Assign("101", 1, New Date(2026, 3, 1), New Date(2026, 3, 31))
                        UI.Answer(Steps(Of PremiumTime.frm_Table)(
                            Sub(f)
                                ' Office is in use, so after its confirmation the delete is
                                ' refused; Spare, after ToolStripButton5, is deleted with one
                                ' confirmation, together with its one shift day.
                                PickShift(f, "Office")
                                f.ToolStripButton3.PerformClick()
                                PickShift(f, "Spare")
                                f.ToolStripButton5.PerformClick()
                                f.ToolStripButton3.PerformClick()
                                f.DialogResult = DialogResult.Cancel
                            End Sub), DialogResult.OK, DialogResult.OK, DialogResult.OK)
                        Program.OpenNode("B2")
                        Assert.Equal({"Do you want to delete now?", "This have Employee use.", "Do you want to delete now?"}, UI.Messages)
                        Assert.Equal("Office", Scalar("SELECT NAME FROM NUM_RUN"))
                        ' Office keeps all six of its days; Spare leaves no day behind.
                        Assert.Equal("6", Scalar("SELECT COUNT(*) FROM NUM_RUN_DEIL WHERE NUM_RUNID = 1"))
                        Assert.Equal("0", Scalar("SELECT COUNT(*) FROM NUM_RUN_DEIL WHERE NUM_RUNID = 2"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub ShiftIsAssignedToTwoEmployeesAndAnOverlapIsRefused()
        Program.Run(Sub()
                        Program.Start()
                        AddShiftData()
                        ' With only the two employees listed, rows 0 and 1 select both, so one
                        ' assignment covers 101 and 102.
                        Dim frm = OpenAssignments(0, 1)
                        UI.Answer(Steps(Of PremiumTime.Gardezo_Optionshift)(
                            Sub(f)
                                f.DateTimePicker1.Value = New Date(2026, 3, 1)
                                f.DateTimePicker2.Value = New Date(2026, 3, 31)
                                ' No DialogResult is set here: after Button1 the dialog has to end
                                ' by itself, or it is failed as an unanswered dialog.
                                f.Button1.PerformClick()
                            End Sub))
                        frm.ToolStripButton1.PerformClick()
                        UI.Answer(Steps(Of PremiumTime.Gardezo_Optionshift)(
                            Sub(f)
                                ' 31 March to 10 April shares 31 March with the saved range, so
                                ' each employee is refused with one message; Cancel then closes
                                ' the dialog.
                                f.DateTimePicker1.Value = New Date(2026, 3, 31)
                                f.DateTimePicker2.Value = New Date(2026, 4, 10)
                                f.Button1.PerformClick()
                                f.DialogResult = DialogResult.Cancel
                            End Sub))
                        frm.ToolStripButton1.PerformClick()
                        ' Sorted before comparing, so the order in which the two employees are
                        ' checked does not matter.
                        Assert.Equal({"ID '101' is time dupicate", "ID '102' is time dupicate"}, UI.Messages.OrderBy(Function(m) m))
                        Dim runs = Rows("SELECT Badgenumber, NUM_OF_RUN_ID, STARTDATE, ENDDATE FROM USER_OF_RUN ORDER BY Badgenumber")
                        Assert.Equal({"101", "102"}, runs.Rows.Cast(Of DataRow).Select(Function(r) r("Badgenumber").ToString()))
                        ' Only the first assignment is stored, ending 31 March at 23:59:59.
                        For Each r As DataRow In runs.Rows
                            Assert.Equal("1", r("NUM_OF_RUN_ID").ToString())
                            Assert.Equal(New Date(2026, 3, 1), r("STARTDATE"))
                            Assert.Equal(New Date(2026, 3, 31, 23, 59, 59), r("ENDDATE"))
                        Next
                    End Sub)
    End Sub

    <Fact>
    Public Sub HistoryShowsOneEmployeesShiftsAndFiltersThemByStart()
        Program.Run(Sub()
                        Program.Start()
                        AddShiftData()
                        Assign("101", 1, New Date(2026, 3, 1), New Date(2026, 3, 31))
                        Assign("101", 1, New Date(2026, 5, 1), New Date(2026, 5, 31))
                        Assign("102", 1, New Date(2026, 3, 1), New Date(2026, 3, 31))
                        ' Selecting only row 0, employee 101, fills Timeview with that employee's
                        ' two assignments and none of 102's; column 0 is the shift name, column 1
                        ' the start date.
                        Dim frm = OpenAssignments(0)
                        Assert.Equal(2, frm.Timeview.Rows.Count)
                        Assert.Equal("Office", frm.Timeview(0, 0).Value)
                        Assert.Equal(New Date(2026, 5, 1), frm.Timeview(1, 1).Value)
                        Assert.Contains("Ann Lee", frm.txtname.Text)
                        ' The range 1 April to 1 June keeps only the assignment starting 1 May.
                        frm.DateTimePicker1.Value = New Date(2026, 4, 1)
                        frm.DateTimePicker2.Value = New Date(2026, 6, 1)
                        frm.Button1.PerformClick()
                        Assert.Equal(1, frm.Timeview.Rows.Count)
                        Assert.Equal(New Date(2026, 5, 1), frm.Timeview(1, 0).Value)
                    End Sub)
    End Sub

    <Fact>
    Public Sub OneAssignmentAndThenAllOfAnEmployeeAreCancelled()
        Program.Run(Sub()
                        Program.Start()
                        AddShiftData()
                        Assign("101", 1, New Date(2026, 3, 1), New Date(2026, 3, 31))
                        Assign("101", 1, New Date(2026, 5, 1), New Date(2026, 5, 31))
                        Assign("101", 1, New Date(2026, 7, 1), New Date(2026, 7, 31))
                        Assign("102", 1, New Date(2026, 3, 1), New Date(2026, 3, 31))
                        Dim frm = OpenAssignments(0)
                        ' Maximizing and pumping lets the grid lay out, so the cancel cell of row
                        ' 2 has a display rectangle to click inside.
                        Program.Main.WindowState = FormWindowState.Maximized
                        UI.Pump(300)
                        ' A mouse click on the last row's cancel button, through the grid's own click
                        ' handling: the grid is bound anew while it still handles the click.
                        Dim grid = frm.Timeview
                        ' Column 3 of row 2 is the cancel button of the July assignment, the last
                        ' of the three rows.
                        Dim cell = grid.GetCellDisplayRectangle(3, 2, False)
                        GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, {New MouseEventArgs(MouseButtons.Left, 1, cell.X + 5, cell.Y + 5, 0)})
                        UI.Pump(300)
                        Assert.Equal({New Date(2026, 3, 1), New Date(2026, 5, 1)}, Rows("SELECT STARTDATE FROM USER_OF_RUN WHERE Badgenumber = '101' ORDER BY STARTDATE").Rows.Cast(Of DataRow).Select(Function(r) CDate(r(0))))
                        Assert.Equal(2, grid.Rows.Count)
                        ' btdelete cancels every assignment of the selected employee, 101, and
                        ' leaves 102's in place.
                        frm.btdelete.PerformClick()
                        Assert.Equal("0", Scalar("SELECT COUNT(*) FROM USER_OF_RUN WHERE Badgenumber = '101'"))
                        Assert.Equal("1", Scalar("SELECT COUNT(*) FROM USER_OF_RUN WHERE Badgenumber = '102'"))
                        Assert.Null(grid.DataSource)
                    End Sub)
    End Sub

    <Fact>
    Public Sub CalculationTakesEachWeekdaysTimetableOfTheShift()
        Program.Run(Sub()
                        Program.Start()
                        AddShiftData()
                        Assign("101", 1, New Date(2026, 3, 1), New Date(2026, 3, 31))
                        ' Saturday 7 March on the Late timetable, Monday 9 March on the Day one.
                        For Each t In {New Date(2026, 3, 7, 13, 10, 0), New Date(2026, 3, 7, 22, 0, 0), New Date(2026, 3, 9, 7, 58, 0), New Date(2026, 3, 9, 17, 5, 0)}
                            ' Two punches a day, both inside March, the month 101 is assigned to
                            ' Office.
                            Exec("INSERT INTO CHECKINOUT (Badgenumber, CHECKTIME, CHECKTYPE, sn) VALUES ('101', ?, 'I', 'S1')", t)
                        Next
                        ' ToolStripButton4 opens frm_calculetor; tab index 2 is its shift-based
                        ' calculation.
                        Program.Main.ToolStripButton4.PerformClick()
                        Dim frm = Program.OpenForm(Of PremiumTime.frm_calculetor)()
                        frm.TabControl2.SelectedIndex = 2
                        frm.DateTimePicker1.Value = New Date(2026, 3, 7)
                        frm.DateTimePicker2.Value = New Date(2026, 3, 9)
                        frm.TreeView1.SelectedNode = frm.TreeView1.Nodes("OUR")
                        frm.CheckedListBox1.SetItemChecked(1, False)
                        ' The result is bound some time after the search returns, so messages are
                        ' pumped 100 ms at a time for up to 20 seconds until DataGridView8 has a
                        ' data source.
                        frm.btsearh.PerformClick()
                        Dim until = Date.Now.AddSeconds(20)
                        While frm.DataGridView8.DataSource Is Nothing AndAlso Date.Now < until
                            UI.Pump(100)
                        End While
                        Dim result = CType(frm.DataGridView8.DataSource, DataTable).Rows.Cast(Of DataRow).ToList()
                        ' One row per day from 7 to 9 March, all for 101: Saturday, Sunday and
                        ' Monday.
                        Assert.Equal({"101", "101", "101"}, result.Select(Function(r) r("Column0").ToString()))
                        ' 13:10 to 22:00 less the 30 minutes' break, 5 minutes late after the grace.
                        Assert.Equal("08:20", result(0)("Column5"))
                        Assert.Contains("13:10", result(0).ItemArray)
                        Assert.Contains("00:05", result(0).ItemArray)
                        ' Sunday has no timetable in the shift.
                        Assert.Equal(PremiumTime.mdtext.m429, result(1)("Column4"))
                        ' 07:58 to 17:05 is 9 h 7 m, and Day has WorkMins 0, giving 09:07.
                        Assert.Equal("09:07", result(2)("Column5"))
                        Assert.Contains("07:58", result(2).ItemArray)
                    End Sub)
    End Sub
End Class
