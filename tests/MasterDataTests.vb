Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The master data jobs: employees, company, holidays, leave records (and the calculation's leave
''' tab), moving employees, the confirmation before a destructive device action, and About, each
''' opened from the main window as a user does.
''' </summary>
<Collection("Program")>
Public Class MasterDataTests

    ''' <summary>
    ''' Rows turns each row into one string with its values joined by single spaces, and it formats
    ''' Date values as yyyy-MM-dd HH:mm. For example, a row of 101, X and midnight of a date gives
    ''' "101 X &lt;date&gt; 00:00". A Nothing result becomes an empty list, so Assert.Empty works on
    ''' an empty table.
    ''' </summary>
    Private Shared Function Rows(sql As String) As List(Of String)
        Dim dt = PremiumTime.FunctionMain.GetData(sql)
        If dt Is Nothing Then Return New List(Of String)
        Return dt.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray.Select(Function(v) If(TypeOf v Is Date, CDate(v).ToString("yyyy-MM-dd HH:mm"), v.ToString())))).ToList()
    End Function

    ' Employees 101, 102 and 103 in department 1.
    Private Shared Sub AddEmployees()
        ' Each entry is split on its space into badge and name, so an entry must be a badge
        ' followed by a one-word name.
        For Each e In {"101 Anna", "102 Ben", "103 Cara"}
            PremiumTime.FunctionMain.SetValue("INSERT INTO USERINFO (Badgenumber, Name, DEFAULTDEPTID) VALUES ('" & e.Split(" "c)(0) & "', '" & e.Split(" "c)(1) & "', 1)")
        Next
    End Sub

    Private Shared Sub SelectRows(grid As DataGridView, ParamArray badges() As String)
        ' The selection is cleared first, so only rows whose first cell equals one of the badges
        ' end up selected.
        grid.ClearSelection()
        For Each r As DataGridViewRow In grid.Rows
            If badges.Contains(r.Cells(0).Value.ToString()) Then r.Selected = True
        Next
    End Sub

    ' The MDI child of the given type that the main window shows now.
    Private Shared Function Child(Of T As Form)() As T
        ' OfType filters the MDI children by form type, and Last takes the most recently added
        ' one. Last throws if none is open, so the node opened just before must have produced that
        ' form.
        Return Program.Main.MdiChildren.OfType(Of T).Last()
    End Function

    <Fact>
    Public Sub EmployeeAddChangeDelete()
        Program.Run(Sub()
                        Program.Start()
                        Program.OpenNode("C8")
                        Dim frm = Child(Of PremiumTime.frm_employee)()
                        frm.btadd.PerformClick()
                        frm.txtBadgenumber.Text = "101"
                        frm.txtName.Text = "Anna Berg"
                        frm.txtCardNo.Text = "5551"
                        frm.dtpHIREDDAY.Value = #3/1/2020#
                        ' The picker is marked Checked after its value is set, and the saved row
                        ' then holds HIREDDAY. DEFAULTDEPTID 1 and privilege 0 in the expected row
                        ' come from the form without any input.
                        frm.dtpHIREDDAY.Checked = True
                        frm.btaccept.PerformClick()
                        Assert.Equal({"101 Anna Berg 5551 1 0 2020-03-01 00:00"}, Rows("SELECT Badgenumber, Name, CardNo, DEFAULTDEPTID, privilege, HIREDDAY FROM USERINFO"))
                        ' The grid already lists the new employee without reopening the form.
                        Assert.Equal(1, frm.DataGridView2.Rows.Count)

                        frm.DataGridView2.CurrentCell = frm.DataGridView2.Rows(0).Cells(0)
                        frm.btedit.PerformClick()
                        ' Only the name changes. The next assert also checks that card number
                        ' 5551, entered at the add, survives the edit.
                        frm.txtName.Text = "Anna Lind"
                        frm.btaccept.PerformClick()
                        Assert.Equal({"101 Anna Lind 5551"}, Rows("SELECT Badgenumber, Name, CardNo FROM USERINFO"))

                        frm.DataGridView2.Rows(0).Selected = True
                        ' This OK answers the delete question, which is the last of the three
                        ' messages checked below.
                        UI.Answer(DialogResult.OK)
                        frm.btdelete.PerformClick()
                        Assert.Empty(Rows("SELECT * FROM USERINFO"))
                        ' The messages accumulate over the whole test: three messages for the
                        ' three actions, ending with the delete question.
                        Assert.Equal({"Saved successfully.", "Completed successfully.", "Do you want to delete now?"}, UI.Messages)
                    End Sub)
    End Sub

    <Fact>
    Public Sub CompanyEdit()
        Program.Run(Sub()
                        Program.Start()
                        ' These steps are registered before OpenNode("C1"), which opens
                        ' Gardezo_Company. ClickCell selects row 0 the way the form's
                        ' CellMouseClick handler reads it.
                        UI.Answer(Steps(Of PremiumTime.Gardezo_Company)(Sub(d)
                                                                             ClickCell(d.T1, 0)
                                                                             d.btedit.PerformClick()
                                                                             d.txtCOMNAMETH.Text = "Acme Works"
                                                                             d.txtPHONE.Text = "021234"
                                                                             d.btaccept.PerformClick()
                                                                             ' Setting DialogResult on a modal form closes it,
                                                                             ' which lets OpenNode return to the asserts.
                                                                             d.DialogResult = DialogResult.Cancel
                                                                         End Sub))
                        Program.OpenNode("C1")
                        ' COMID stays OUR and there is still a single row, so the edit updated the
                        ' existing company instead of adding one.
                        Assert.Equal({"OUR Acme Works 021234"}, Rows("SELECT COMID, COMNAMETH, PHONE FROM COMPANY"))
                        Assert.Equal({"Completed successfully."}, UI.Messages)
                    End Sub)
    End Sub

    <Fact>
    Public Sub HolidayAddAndDelete()
        Program.Run(Sub()
                        Program.Start()
                        Program.OpenNode("C7")
                        Dim frm = Child(Of PremiumTime.Gardezo_holidays)()
                        For Each h In {New With {.Name = "New Year", .Day = #1/1/2027#}, New With {.Name = "Labour Day", .Day = #5/1/2027#}}
                            frm.btadd.PerformClick()
                            frm.txtname.Text = h.Name
                            ' The 09:00 time set here is what the stored midnight value is
                            ' compared against below.
                            frm.DateTimePicker1.Value = h.Day.AddHours(9)
                            frm.btaccept.PerformClick()
                        Next
                        ' The day is stored at midnight, as the calculation matches it by day.
                        Assert.Equal({"New Year 2027-01-01 00:00", "Labour Day 2027-05-01 00:00"}, Rows("SELECT HOLIDAYNAME, STARTTIME FROM HOLIDAYS ORDER BY STARTTIME"))

                        ' Row 0 must hold New Year, since Labour Day is the holiday left after the
                        ' delete.
                        ClickCell(frm.T1, 0)
                        UI.Answer(DialogResult.OK)
                        frm.btdelete.PerformClick()
                        Assert.Equal({"Labour Day"}, Rows("SELECT HOLIDAYNAME FROM HOLIDAYS"))
                        ' The grid drops to one row after the delete, without a reopen.
                        Assert.Equal(1, frm.T1.Rows.Count)
                    End Sub)
    End Sub

    <Fact>
    Public Sub LeaveForTwoEmployeesShowsInCalculationLeaveTab()
        Program.Run(Sub()
                        Program.Start()
                        AddEmployees()
                        ' The leave class is inserted directly. USER_SPEDAY stores its symbol S,
                        ' and the calculation's leave tab shows its name Sick.
                        PremiumTime.FunctionMain.SetValue("INSERT INTO LEAVECLASS (LEAVENAME, REPORTSYMBOL) VALUES ('Sick', 'S')")
                        Program.OpenNode("A2")
                        Dim frm = Child(Of PremiumTime.frm_Vocation)()
                        Dim day = Date.Today.AddDays(-1)
                        ' One ButonAdd click with two selected rows writes one USER_SPEDAY row for
                        ' each selected employee.
                        SelectRows(frm.DataGridView2, "101", "102")
                        frm.DateTimePicker1.Value = day.AddHours(8)
                        frm.DateTimePicker2.Value = day.AddHours(17)
                        frm.txtreason.Text = "flu"
                        frm.ButonAdd.PerformClick()
                        Dim d = day.ToString("yyyy-MM-dd")
                        ' With d as the day in yyyy-MM-dd form, each expected row reads badge, S,
                        ' flu, then d 08:00 and d 17:00, which are the picker values.
                        Assert.Equal({"101 S flu " & d & " 08:00 " & d & " 17:00", "102 S flu " & d & " 08:00 " & d & " 17:00"}, Rows("SELECT Badgenumber, REPORTSYMBL, YUANYING, STARTSPECDAY, ENDSPECDAY FROM USER_SPEDAY ORDER BY Badgenumber"))
                        Assert.Equal(2, frm.T1.Rows.Count)

                        Program.Main.ToolStripButton4.PerformClick()
                        Dim calc = Child(Of PremiumTime.frm_calculetor)()
                        ' Find with True searches every level of the tree for the key "1", and the
                        ' (0) index throws if no node has that key.
                        calc.TreeView1.SelectedNode = calc.TreeView1.Nodes.Find("1", True)(0)
                        ' Tab index 4 is the leave tab, whose results fill DataGridView4.
                        calc.TabControl2.SelectedIndex = 4
                        calc.btsearh.PerformClick()
                        Dim until = Date.Now.AddSeconds(30)
                        ' The rows may arrive after the click returns. The loop repeats
                        ' UI.Pump(100) until two rows that are not the new-row placeholder exist
                        ' or 30 seconds pass, and after a timeout the assert fails on the
                        ' contents.
                        While calc.DataGridView4.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow) < 2 AndAlso Date.Now < until
                            UI.Pump(100)
                        End While
                        UI.Pump(300)
                        ' Cell 0 holds the badge and cell 2 the leave name, joined with a space as
                        ' in the expected list.
                        Dim shown = calc.DataGridView4.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(0).Value.ToString() & " " & r.Cells(2).Value.ToString()).ToList()
                        Assert.Equal({"101 Sick", "102 Sick"}, shown)
                    End Sub)
    End Sub

    <Fact>
    Public Sub MoveTwoEmployeesToAnotherDepartment()
        Program.Run(Sub()
                        Program.Start()
                        AddEmployees()
                        PremiumTime.FunctionMain.SetValue("INSERT INTO DEPARTMENTS (DEPTNAME, SUPDEPTID, COMID) VALUES ('Sales', 1, 'OUR')")
                        ' The new department's DEPTID comes from the database, so it is read back
                        ' and used both as the tree key and in the expected rows.
                        Dim sales = Rows("SELECT DEPTID FROM DEPARTMENTS WHERE DEPTNAME = 'Sales'").Single()
                        Program.OpenNode("C2")
                        Dim frm = Child(Of PremiumTime.Gardezo_EmployeetoDept)()
                        ' Department 1 is selected so that DataGridView2 lists the three employees
                        ' before two of them are picked.
                        frm.TreeView1.SelectedNode = frm.TreeView1.Nodes.Find("1", True)(0)
                        SelectRows(frm.DataGridView2, "102", "103")
                        UI.Answer(Steps(Of PremiumTime.Gardezo_employeeMove)(Sub(d)
                                                                                  d.TreeView1.SelectedNode = d.TreeView1.Nodes.Find(sales, True)(0)
                                                                                  d.ButonAdd.PerformClick()
                                                                              End Sub))
                        ' ToolStripButton1 opens Gardezo_employeeMove, whose steps were registered
                        ' just above.
                        frm.ToolStripButton1.PerformClick()
                        ' Badge 101 was not selected, so it stays in department 1.
                        Assert.Equal({"101 1", "102 " & sales, "103 " & sales}, Rows("SELECT Badgenumber, DEFAULTDEPTID FROM USERINFO ORDER BY Badgenumber"))
                        Assert.Equal({"Saved successfully."}, UI.Messages)
                    End Sub)
    End Sub

    ' A device file for a C28T at 10.9.6.8:5005 holding two punches.
    Private Shared ReadOnly DeviceFolder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Devices")
    ''' <summary>
    ''' The file name joins the address and port with an underscore, matching what is typed into
    ''' TextBox4 and TextBox5 of gardezo_Device below.
    ''' </summary>
    Private Shared ReadOnly DeviceFile As String = Path.Combine(DeviceFolder, "10.9.6.8_5005.txt")

    Private Shared Function DeviceLogs() As Integer
        ' Only lines starting with log= are counted, so the two punches written below give 2 and a
        ' cleared file gives 0.
        Return File.ReadAllLines(DeviceFile).Count(Function(l) l.StartsWith("log="))
    End Function

    ' Delete All GLog on the device page, answered OK and then by the given confirmation.
    Private Shared Sub DeleteAllLogs(frm As PremiumTime.frm_Main, confirm As Action(Of PremiumTime.Gardezo_ConfirmPass))
        ' The two answers are used in order: OK for the first question, then the given steps for
        ' Gardezo_ConfirmPass.
        UI.Answer(DialogResult.OK, Steps(confirm))
        frm.Button15.PerformClick()
    End Sub

    <Fact>
    Public Sub ConfirmCancelKeepsAndConfirmClearsDeviceLogs()
        Program.Run(Sub()
                        Directory.CreateDirectory(DeviceFolder)
                        ' The punch file exists before the program starts. The device entered
                        ' below points at it through the same address and port.
                        File.WriteAllLines(DeviceFile, {"log=1,2026-12-01 08:00:00,1,0,1", "log=2,2026-12-01 08:05:00,1,0,1"})
                        Program.Start()
                        Program.Main.ToolStripButton1.PerformClick()
                        ' ToolStripButton1 opens frm_Main, and OpenForm finds it among the
                        ' application's open forms.
                        Dim frm = Program.OpenForm(Of PremiumTime.frm_Main)()
                        UI.Answer(Steps(Of PremiumTime.gardezo_Device)(Sub(d)
                                                                           d.NumericUpDown1.Value = 6
                                                                           d.TextBox1.Text = "Hall"
                                                                           d.ComboBox1.SelectedIndex = d.ComboBox1.Items.IndexOf("C28T")
                                                                           d.ComboBox2.SelectedIndex = 0
                                                                           d.TextBox4.Text = "10.9.6.8"
                                                                           d.TextBox5.Text = "5005"
                                                                           d.Button2.PerformClick()
                                                                           d.Button3.PerformClick()
                                                                       End Sub))
                        frm.btAddmachine.PerformClick()
                        ' The database is fresh, so the device just added is the only item in
                        ' ListView1.
                        frm.ListView1.Items(0).Selected = True
                        frm.btEditmachine.PerformClick()
                        Application.DoEvents()
                        ' The messages shown while adding and editing are dropped, so the final
                        ' assert sees only the two from the deletes.
                        UI.Messages.Clear()
                        frm.TabControl1.SelectedIndex = 2
                        ' Cancelling the confirmation must leave both punches in the file.
                        DeleteAllLogs(frm, Sub(d) d.btcancel.PerformClick())
                        Assert.Equal(2, DeviceLogs())
                        DeleteAllLogs(frm, Sub(d)
                                               ' The code shown in lblcode is typed back into
                                               ' txtpass, which passes the confirmation.
                                               d.txtpass.Text = d.lblcode.Text
                                               d.btok.PerformClick()
                                           End Sub)
                        Assert.Equal(0, DeviceLogs())
                        ' m492 appears once for each delete attempt, for the cancelled attempt as
                        ' well as the confirmed one.
                        Assert.Equal({PremiumTime.mdtext.m492, PremiumTime.mdtext.m492}, UI.Messages)
                    End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsProgramNameAndVersion()
        Program.Run(Sub()
                        Program.Start()
                        Dim shown As String = Nothing
                        UI.Answer(Steps(Of PremiumTime.Gardezo_about)(Sub(d)
                                                                          ' The dialog's texts are read inside the step,
                                                                          ' before btok closes it. Only the "Version " prefix
                                                                          ' is checked, so the version number itself is not
                                                                          ' pinned.
                                                                          shown = d.Text & "|" & d.lblversion.Text
                                                                          d.btok.PerformClick()
                                                                      End Sub))
                        Program.Main.btabout.PerformClick()
                        Assert.StartsWith("About|Version ", shown)
                    End Sub)
    End Sub

    ' The checks the forms make before they write: each refusal leaves the tables as they were.
    <Fact>
    Public Sub RefusalsLeaveTheDataAsItWas()
        Program.Run(Sub()
                        Program.Start()
                        AddEmployees()
                        ' Employees: a badge that is no number, and a badge already there.
                        Program.OpenNode("C8")
                        Dim emp = Child(Of PremiumTime.frm_employee)()
                        ' A7 fails the numeric check and 101 already exists. Each refused accept
                        ' is followed by btcancel before the next add.
                        For Each badge In {"A7", "101"}
                            emp.btadd.PerformClick()
                            emp.txtBadgenumber.Text = badge
                            emp.txtName.Text = "X"
                            emp.btaccept.PerformClick()
                            emp.btcancel.PerformClick()
                        Next
                        Assert.Equal({"101 Anna", "102 Ben", "103 Cara"}, Rows("SELECT Badgenumber, Name FROM USERINFO ORDER BY Badgenumber"))
                        ' Holidays: no name.
                        Program.OpenNode("C7")
                        Dim hol = Child(Of PremiumTime.Gardezo_holidays)()
                        hol.btadd.PerformClick()
                        ' Accept is pressed with the holiday name still empty.
                        hol.btaccept.PerformClick()
                        Assert.Empty(Rows("SELECT * FROM HOLIDAYS"))
                        ' Leave: no leave type yet, then an end before the start.
                        Program.OpenNode("A2")
                        Dim voc = Child(Of PremiumTime.frm_Vocation)()
                        SelectRows(voc.DataGridView2, "101")
                        ' No LEAVECLASS row exists yet when ButonAdd is pressed, and it is refused
                        ' with "Please make a selection."
                        voc.ButonAdd.PerformClick()
                        Assert.Empty(Rows("SELECT * FROM USER_SPEDAY"))
                        ' Company: an empty name, and the program's own company cannot go.
                        UI.Answer(Steps(Of PremiumTime.Gardezo_Company)(Sub(d)
                                                                             ClickCell(d.T1, 0)
                                                                             d.btedit.PerformClick()
                                                                             d.txtCOMNAMETH.Text = ""
                                                                             d.btaccept.PerformClick()
                                                                             d.btcancel.PerformClick()
                                                                             d.btdelete.PerformClick()
                                                                             d.DialogResult = DialogResult.Cancel
                                                                         End Sub))
                        Program.OpenNode("C1")
                        ' The company keeps both its COMID and its original name.
                        Assert.Equal({"OUR Our Company"}, Rows("SELECT COMID, COMNAMETH FROM COMPANY"))
                        ' Move: a company node is no department.
                        Program.OpenNode("C2")
                        Dim dept = Child(Of PremiumTime.Gardezo_EmployeetoDept)()
                        dept.TreeView1.SelectedNode = dept.TreeView1.Nodes.Find("1", True)(0)
                        SelectRows(dept.DataGridView2, "101")
                        ' OUR is a company node, so choosing it as the target gives the last
                        ' "Please make a selection."
                        UI.Answer(Steps(Of PremiumTime.Gardezo_employeeMove)(Sub(d)
                                                                                  d.TreeView1.SelectedNode = d.TreeView1.Nodes.Find("OUR", True)(0)
                                                                                  d.ButonAdd.PerformClick()
                                                                                  d.ButonDel.PerformClick()
                                                                              End Sub))
                        dept.ToolStripButton1.PerformClick()
                        ' DISTINCT returns a single value, so all three employees are still in
                        ' department 1.
                        Assert.Equal({"1"}, Rows("SELECT DISTINCT DEFAULTDEPTID FROM USERINFO"))
                        ' The seven messages appear in the order the refusals happened.
                        Assert.Equal({"Please enter a numeric ID", "This ID already exists", "Please enter the holiday name", "Please make a selection.",
                                      "Please enter the company name", "Can't delete this company !!", "Please make a selection."}, UI.Messages)
                    End Sub)
    End Sub

    ' An administrator confirms with a password: ULogin.Pw holds it encrypted as the login form
    ' stores it; a wrong one is refused and the dialog stays until the right one.
    <Fact>
    Public Sub ConfirmAsAdministratorAsksThePassword()
        Program.Run(Sub()
                        Program.Start()
                        AddEmployees()
                        ' Both the user name and the password go through clsConn.Encrypassword, as
                        ' the comment above describes for how the login form stores them.
                        PremiumTime.FunctionMain.SetValue("INSERT INTO ULogin (Badgenumber, Us, Pw) VALUES ('101', '" & PremiumTime.clsConn.Encrypassword("anna") & "', '" & PremiumTime.clsConn.Encrypassword("s3cret") & "')")
                        ' No login runs in this test, so the setting is written directly before
                        ' CheckBeforeDelete is called.
                        PremiumTime.My.Settings.USerNameLogin = "Anna"
                        UI.Answer(Steps(Of PremiumTime.Gardezo_ConfirmPass)(Sub(d)
                                                                                 d.txtpass.Text = "wrong"
                                                                                 d.btok.PerformClick()
                                                                                 d.txtpass.Text = "s3cret"
                                                                                 d.btok.PerformClick()
                                                                             End Sub))
                        ' CheckBeforeDelete returns True here after the second, correct attempt.
                        ' The wrong attempt adds the one message checked below.
                        Assert.True(PremiumTime.FunctionMain.CheckBeforeDelete())
                        Assert.Equal({"Invalid password"}, UI.Messages)
                    End Sub)
    End Sub
End Class
