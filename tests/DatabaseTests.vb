Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The data jobs on the database: Database settings, Backup, Departments, Leave types,
''' Administrator logins and Forgotten punches, each opened from the main window as a user does.
''' </summary>
<Collection("Program")>
Public Class DatabaseTests

    ' Employees 1, 2 and 10, all in department 1 (the column's default).
    Private Shared Sub AddEmployees()
        PremiumTime.FunctionMain.SetValue("INSERT INTO USERINFO (Badgenumber, Name) VALUES ('1', 'Anna Berg')")
        PremiumTime.FunctionMain.SetValue("INSERT INTO USERINFO (Badgenumber, Name) VALUES ('2', 'Ben Cole')")
        ' The forgotten-punch test picks grid row 2 and expects badge 10 to be written.
        PremiumTime.FunctionMain.SetValue("INSERT INTO USERINFO (Badgenumber, Name) VALUES ('10', 'Cara Diaz')")
    End Sub

    ''' <summary>
    ''' Presses the first ToolStrip item with this Name found anywhere in the form's control tree.
    ''' </summary>
    Private Shared Sub Click(f As Form, tool As String)
        For Each strip In FindAll(Of ToolStrip)(f)
            If strip.Items.ContainsKey(tool) Then
                strip.Items(tool).PerformClick()
                Return
            End If
        Next
        ' The exception makes a missing item fail the test instead of silently doing nothing.
        Throw New Exception("No tool " & tool)
    End Sub

    ''' <summary>
    ''' The search is depth-first with each parent before its children, so First() on the result
    ''' gives the earliest match in control order.
    ''' </summary>
    Private Shared Function FindAll(Of T As Control)(parent As Control) As List(Of T)
        Dim found As New List(Of T)
        For Each c As Control In parent.Controls
            If TypeOf c Is T Then found.Add(CType(c, T))
            ' Every control is searched into, matches included, so controls nested inside a match
            ' are found too.
            found.AddRange(FindAll(Of T)(c))
        Next
        Return found
    End Function

    <Fact>
    Public Sub DatabaseSettingsTestThePathAndSwitchToAnotherFile()
        Program.Run(Sub()
                        Program.Start()
                        Dim other As String = Path.Combine(Environment.CurrentDirectory, "other.mdb")
                        ' A copy of the working database, so the switch to a second file can be
                        ' seen to happen.
                        File.Copy(Path.Combine(Environment.CurrentDirectory, "db", "Pm2014.mdb"), other)
                        ' This department goes into the current file before the switch.
                        PremiumTime.FunctionMain.SetValue("INSERT INTO DEPARTMENTS (DEPTNAME, COMID) VALUES ('Audit', 'OUR')")
                        ' A file that is there but is no database fails the test as well.
                        Dim junk As String = Path.Combine(Environment.CurrentDirectory, "notes.mdb")
                        File.WriteAllText(junk, "not a database")
                        Dim sqlServerOffered As Boolean = True
                        UI.Answer(Steps(Of PremiumTime.gardezo_DB)(
                            Sub(f)
                                sqlServerOffered = f.RadioButton2.Enabled
                                ' Button3 tests the path and Button5 saves. The missing file and
                                ' the junk file each give "Cannot Connect Database". The first
                                ' save after a failed test is refused with "Please test connection
                                ' !!". The copy then gives "Can Connect Database", and the second
                                ' save adds no message.
                                f.TextBox1.Text = Path.Combine(Environment.CurrentDirectory, "nowhere", "Pm2014.mdb")
                                f.Button3.PerformClick()
                                f.TextBox1.Text = junk
                                f.Button3.PerformClick()
                                f.Button5.PerformClick()
                                f.TextBox1.Text = other
                                f.Button3.PerformClick()
                                f.Button5.PerformClick()
                            End Sub))
                        Program.OpenNode("C9")
                        Assert.Equal({"Cannot Connect Database", "Cannot Connect Database", "Please test connection !!", "Can Connect Database"}, UI.Messages)
                        ' The licence check for SQL Server mode refuses here: the mode stays off.
                        Assert.False(sqlServerOffered)
                        ' ConnType stays 0, and PathDBDevice now names the copy.
                        Assert.Equal(0, PremiumTime.My.Settings.ConnType)
                        Assert.Equal(other, PremiumTime.My.Settings.PathDBDevice)
                        Assert.True(PremiumTime.MDIParentmain.DBConnStatus)
                        ' The department added before the switch is in the old file only.
                        Assert.Equal("0", Scalar("SELECT COUNT(*) FROM DEPARTMENTS WHERE DEPTNAME = 'Audit'"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub BackupCopiesTheDatabaseToTheChosenName()
        Program.Run(Sub()
                        Program.Start()
                        AddEmployees()
                        Dim target As String = Path.Combine(Environment.CurrentDirectory, "saved")
                        UI.Answer(Steps(Of Form)(
                            Sub(f)
                                ' The save dialog is a plain Form, so its file name box is found
                                ' by its preset text, bkPm2014.
                                Dim name = FindAll(Of ComboBox)(f).First(Function(c) c.Text = "bkPm2014")
                                name.Text = target
                                ' The '&' mnemonic marker is removed before the caption is
                                ' compared.
                                FindAll(Of Button)(f).First(Function(b) b.Text.Replace("&", "") = "Save").PerformClick()
                            End Sub))
                        Program.Main.btbackupdata.PerformClick()
                        Assert.Equal({"Backup Database completed."}, UI.Messages)
                        ' target has no extension; the backup gets ".mdb" appended and must match
                        ' the source byte for byte.
                        Assert.Equal(File.ReadAllBytes(Path.Combine(Environment.CurrentDirectory, "db", "Pm2014.mdb")), File.ReadAllBytes(target & ".mdb"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub DepartmentsAddRenameAndDelete()
        Program.Run(Sub()
                        Program.Start()
                        AddEmployees()
                        Program.OpenNode("C2")
                        Dim frm = Program.OpenForm(Of PremiumTime.Gardezo_EmployeetoDept)()
                        ' The company node is keyed "OUR"; department nodes under it are keyed by
                        ' DEPTID.
                        frm.TreeView1.SelectedNode = frm.TreeView1.Nodes("OUR")
                        ' The first Add, with an empty name, is refused with the message asserted
                        ' below; after the name is typed, the second Add saves it.
                        UI.Answer(Steps(Of PremiumTime.Gardezo_addDept)(
                            Sub(f)
                                Click(f, "ButonAdd")
                                f.txtdept.Text = "Sales"
                                Click(f, "ButonAdd")
                            End Sub))
                        frm.ToolbtSearch.PerformClick()
                        Assert.Equal({"กรุณากรอกชื่อแผนก"}, UI.Messages)
                        ' DEPTID is assigned by the database, so it is looked up by name and
                        ' company.
                        Dim sales As String = Scalar("SELECT DEPTID FROM DEPARTMENTS WHERE DEPTNAME = 'Sales' AND COMID = 'OUR'")
                        PremiumTime.FunctionMain.SetValue("UPDATE USERINFO SET DEFAULTDEPTID = " & sales & " WHERE Badgenumber = '2'")

                        ' Nodes.Find with True searches the children too, so it reaches the
                        ' department under its company.
                        frm.TreeView1.SelectedNode = frm.TreeView1.Nodes.Find(sales, True)(0)
                        Assert.Equal("Ben Cole", frm.DataGridView2(2, 0).Value)
                        ' The company lists the employees of all its departments.
                        frm.TreeView1.SelectedNode = frm.TreeView1.Nodes("OUR")
                        Assert.Equal(3, frm.DataGridView2.Rows.Count)
                        frm.TreeView1.SelectedNode = frm.TreeView1.Nodes.Find(sales, True)(0)
                        ' The rename goes through the same dialog, opened by ToolStripButton4,
                        ' with Add confirming the new name.
                        UI.Answer(Steps(Of PremiumTime.Gardezo_addDept)(
                            Sub(f)
                                f.txtdept.Text = "Sales East"
                                Click(f, "ButonAdd")
                            End Sub))
                        frm.ToolStripButton4.PerformClick()
                        Assert.Equal("Sales East", Scalar("SELECT DEPTNAME FROM DEPARTMENTS WHERE DEPTID = " & sales))

                        ' Department 1 can be neither renamed nor deleted.
                        UI.Messages.Clear()
                        frm.TreeView1.SelectedNode = frm.TreeView1.Nodes.Find("1", True)(0)
                        frm.ToolStripButton4.PerformClick()
                        frm.ToolbtDeleteLog.PerformClick()
                        Assert.Equal({"Can't edit this department !!", "This department cannot be deleted."}, UI.Messages)

                        frm.TreeView1.SelectedNode = frm.TreeView1.Nodes.Find(sales, True)(0)
                        ' OK confirms the delete question.
                        UI.Answer(DialogResult.OK)
                        frm.ToolbtDeleteLog.PerformClick()
                        Assert.Equal("0", Scalar("SELECT COUNT(*) FROM DEPARTMENTS WHERE DEPTID = " & sales))
                        ' Deleting a department moves its employees back to department 1.
                        Assert.Equal("1", Scalar("SELECT DEFAULTDEPTID FROM USERINFO WHERE Badgenumber = '2'"))
                        Assert.Empty(frm.TreeView1.Nodes.Find(sales, True))
                    End Sub)
    End Sub

    <Fact>
    Public Sub LeaveTypesAddEditAndDelete()
        Program.Run(Sub()
                        Program.Start()
                        ' One leave type is there already.
                        PremiumTime.FunctionMain.SetValue("INSERT INTO LEAVECLASS (LEAVENAME, REPORTSYMBOL) VALUES ('Sick Leave', 'SL')")
                        ' A leave record already uses symbol V, so the test can check that the
                        ' rename carries over to it.
                        PremiumTime.FunctionMain.SetValue("INSERT INTO USER_SPEDAY (Badgenumber, REPORTSYMBL, YUANYING) VALUES ('1', 'V', 'holiday')")
                        Dim shown, left As Integer
                        ' Four OK answers follow the handler, one for each of the four messages
                        ' expected below, so both delete questions are accepted.
                        UI.Answer(Steps(Of PremiumTime.Gardezo_Vacation)(
                            Sub(f)
                                f.btadd.PerformClick()
                                f.txtcode.Text = "V"
                                f.txtname.Text = "Vacation"
                                f.btaccept.PerformClick()
                                ' With Sick Leave already present, the list holds 2 after the add.
                                shown = f.T1.Rows.Count
                                Dim added = f.T1.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(0).Value.ToString() = "V").Index
                                ClickCell(f.T1, added)
                                f.btedit.PerformClick()
                                f.txtcode.Text = "VC"
                                f.btaccept.PerformClick()
                                added = f.T1.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(0).Value.ToString() = "VC").Index
                                ClickCell(f.T1, added)
                                f.btdelete.PerformClick()
                                ' Deleting the last one leaves the list empty.
                                ClickCell(f.T1, 0)
                                ' This second delete removes Sick Leave, the one left.
                                f.btdelete.PerformClick()
                                left = f.T1.Rows.Count
                                ' Setting DialogResult closes the dialog so the test can go on.
                                f.DialogResult = DialogResult.Cancel
                            End Sub), DialogResult.OK, DialogResult.OK, DialogResult.OK, DialogResult.OK)
                        Program.OpenNode("C6")
                        Assert.Equal({"Saved successfully.", "Completed successfully.", "Do you want to delete now?", "Do you want to delete now?"}, UI.Messages)
                        Assert.Equal(2, shown)
                        Assert.Equal(0, left)
                        ' The leave records follow the new symbol.
                        Assert.Equal("VC", Scalar("SELECT REPORTSYMBL FROM USER_SPEDAY WHERE Badgenumber = '1'"))
                        Assert.Equal("0", Scalar("SELECT COUNT(*) FROM LEAVECLASS WHERE LEAVENAME = 'Vacation'"))
                        Assert.Equal("0", Scalar("SELECT COUNT(*) FROM LEAVECLASS"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub AdministratorAddChangeAndRemove()
        Program.Run(Sub()
                        Program.Start()
                        AddEmployees()
                        Dim shownUser As String = Nothing
                        UI.Answer(Steps(Of PremiumTime.Gardezo_authen)(
                            Sub(f)
                                ' Add before any employee is chosen.
                                f.ButonAdd.PerformClick()
                                f.TreeView1.SelectedNode = f.TreeView1.Nodes("OUR").Nodes("1")
                                f.ComboBox1.SelectedValue = "2"
                                f.ButonAdd.PerformClick()
                                f.listAuthors.Items(0).Selected = True
                                shownUser = f.txtus.Text
                                f.txtus.Text = "boss"
                                f.txtpw.Text = "secret"
                                f.btok.PerformClick()
                                f.btcancel.PerformClick()
                                f.DialogResult = DialogResult.Cancel
                            End Sub))
                        Program.Main.ToolStripButton6.PerformClick()
                        Assert.Equal({"Invalid Username or Password", "Saved successfully."}, UI.Messages)
                        ' A new administrator logs in with the badge number as user and password.
                        Assert.Equal("2", shownUser)
                        Dim login = Rows("SELECT Us, Pw FROM ULogin WHERE Badgenumber = '2'").Rows(0)
                        ' Us and Pw are stored encrypted; DeCryPassword must give back exactly
                        ' what was typed.
                        Assert.Equal("boss", PremiumTime.clsConn.DeCryPassword(login("Us").ToString()))
                        Assert.Equal("secret", PremiumTime.clsConn.DeCryPassword(login("Pw").ToString()))
                        ' After the save, the main window's title ends with employee 2's name and
                        ' a space.
                        Assert.EndsWith("Ben Cole ", Program.Main.Text)

                        UI.Answer(Steps(Of PremiumTime.Gardezo_authen)(
                            Sub(f)
                                f.listAuthors.Items(0).Selected = True
                                f.ButonDel.PerformClick()
                                f.DialogResult = DialogResult.Cancel
                            End Sub), DialogResult.OK, DialogResult.Cancel)
                        Program.Main.ToolStripButton6.PerformClick()
                        Assert.Equal("0", Scalar("SELECT COUNT(*) FROM ULogin"))
                        ' With no administrator left, the login name returns to Supervisor.
                        Assert.Equal("Supervisor", PremiumTime.My.Settings.USerNameLogin)
                    End Sub)
    End Sub

    <Fact>
    Public Sub ForgottenPunchAddListAndDelete()
        Program.Run(Sub()
                        Program.Start()
                        AddEmployees()
                        Dim listed As Integer
                        Dim written As DataTable = Nothing
                        UI.Answer(Steps(Of PremiumTime.Gardezo_nonatt)(
                            Sub(f)
                                ' Add with no employee chosen gives "Please Select Employee ID.",
                                ' the first message expected.
                                f.ButonAdd.PerformClick()
                                f.TreeView1.SelectedNode = f.TreeView1.Nodes("OUR")
                                ClickCell(f.DataGridView2, 2)
                                f.DateTimePicker1.Value = New Date(2026, 3, 2)
                                f.DateTimePicker2.Value = New Date(2026, 3, 2, 7, 58, 30)
                                f.ButonAdd.PerformClick()
                                ' Read inside the handler, before the delete below removes the
                                ' row.
                                written = Rows("SELECT Badgenumber, CHECKTIME, CHECKTYPE, sn FROM CHECKINOUT")
                                ' Choosing another row and then coming back reloads the chosen
                                ' employee's punch list.
                                ClickCell(f.DataGridView2, 0)
                                ClickCell(f.DataGridView2, 2)
                                listed = f.DataGridView1.Rows.Count
                                f.DataGridView1.Rows(0).Selected = True
                                f.DataGridView1.CurrentCell = f.DataGridView1(0, 0)
                                f.ButonDel.PerformClick()
                                f.DialogResult = DialogResult.Cancel
                            End Sub))
                        Program.OpenNode("A1")
                        Assert.Equal("Please Select Employee ID.", UI.Messages(0))
                        Assert.Equal(2, UI.Messages.Count)
                        Assert.Equal(1, written.Rows.Count)
                        Assert.Equal("10", written.Rows(0)("Badgenumber"))
                        Assert.Equal(New Date(2026, 3, 2, 7, 58, 30), written.Rows(0)("CHECKTIME"))
                        Assert.Equal("I", written.Rows(0)("CHECKTYPE"))
                        Assert.Equal("U", written.Rows(0)("sn"))
                        Assert.Equal(1, listed)
                        ' The delete leaves no punch at all.
                        Assert.Equal("0", Scalar("SELECT COUNT(*) FROM CHECKINOUT"))
                    End Sub)
    End Sub

    ' Ctrl+Shift+Q in the main window shows the code to send for SQL Server mode, the same code
    ' each time (it comes from the board's serial number); the licence check still refuses.
    <Fact>
    Public Sub SqlLicenceRequestCodeOpensWithCtrlShiftQ()
        Program.Run(Sub()
                        Dim frm = Program.Start()
                        Dim codes As New List(Of String)
                        Dim readCode = New Action(Of Form)(Sub(f)
                                                               codes.Add(CType(f, PremiumTime.Gardezo_AcSQL).TextBox1.Text)
                                                               f.DialogResult = DialogResult.Cancel
                                                           End Sub)
                        ' Two handlers for the two openings of the licence dialog; each records
                        ' the code and closes.
                        UI.Answer(readCode, readCode)
                        ' ProcessCmdKey is protected, so it is called by reflection to feed the
                        ' shortcut as if it were typed.
                        Dim processCmdKey = GetType(Form).GetMethod("ProcessCmdKey", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                        For i = 1 To 2
                            ' &H100 is WM_KEYDOWN, with Q as the key.
                            Dim msg = Message.Create(frm.Handle, &H100, New IntPtr(Keys.Q), IntPtr.Zero)
                            ' A True return means the form handled the shortcut and did not pass
                            ' it on.
                            Assert.True(CBool(processCmdKey.Invoke(frm, {msg, Keys.Control Or Keys.Shift Or Keys.Q})))
                        Next
                        Assert.Equal(2, codes.Count)
                        Assert.NotEmpty(codes(0))
                        Assert.Equal(codes(0), codes(1))
                        ' Showing the code does not change the licence check; it still refuses.
                        Assert.False(PremiumTime.FunctionMain.ActiveSQL())
                    End Sub)
    End Sub
End Class
