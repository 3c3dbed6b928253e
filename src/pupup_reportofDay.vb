' Builds a report chooser dialog from a company combo, a department combo, a checked list of
' employees and a tree of report ids. Picking a company refills the departments through
' Deportment. Picking a department resolves the company and department ids in FindDep_Com and
' refills the employee list in LoadNodeEmployees, with every entry checked as "badge:name".
' Selecting a tree node stores its Name in _idReport, and Button1 dispatches on that id to a
' builder. The builder queries the database, keeps only rows whose badge matches a checked
' employee, copies their fields into a typed DataSet and opens frm_ReportCal, or
' frm_attendanceReport for A5.
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.Win32


''' <summary>
''' State is shared between handlers only through the form's controls and _idReport, so the order of
''' user actions decides which ids and rows each report sees.
''' </summary>
Public Class pupup_reportofDay
    ''' <summary>
    ''' Used only in the Load handler, where TreeView2 is handed to its ReportMenuOfDay method.
    ''' </summary>
    Dim zkmol As New Zkmodule
    ''' <summary>
    ''' Holds the Name of the last selected TreeView2 node, such as "A1" to "A5", "B1" or "B2". It
    ''' stays Nothing until a node is selected, so Button1_Click falls through to its Case Else
    ''' prompt.
    ''' </summary>
    Dim _idReport As String
#Region "properties"
    ''' <summary>
    ''' Each block has its own Try so that a failure in one step, such as loading companies, does
    ''' not stop the captions, the list setup or the report tree from loading.
    ''' </summary>
    Private Sub pupup_reportofDay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Failures in this block are caught without ErrorLog, though Company logs its own query
        ' errors internally.
        Try 'เปลี่ยนภาษาในฟอร์ม
            Me.Text = mdtext.m136
            Company()

        Catch ex As Exception
        End Try
        Try 'ภาษา
            Button1.Text = mdtext.m349
            btselects.Text = mdtext.m251
            btcancel.Text = mdtext.m252
            Label3.Text = mdtext.m14
            Label4.Text = mdtext.m221
            Label1.Text = mdtext.m111
            Label2.Text = mdtext.m112
        Catch ex As Exception
        End Try
        ' CheckOnClick makes a single click toggle an item's check box instead of first only
        ' selecting the item.
        CheckedListBox1.CheckOnClick = True
        Try
            ' The node Names in TreeView2 are the ids that TreeView2_AfterSelect copies into
            ' _idReport and Button1_Click switches on.
            zkmol.ReportMenuOfDay(TreeView2)
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        CheckedListBox1.CheckOnClick = True
        ' Closes the connection once the form has loaded its combo and tree data.
        MDIParentmain.DisConnectDB()
    End Sub
    ''' <summary>
    ''' Converts any value to text and doubles each single quote, so the result can sit between
    ''' quotes in the SQL strings built below; for example, it's becomes it''s.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function
    ''' <summary>
    ''' Loads every company and moves the row whose COMID is 'OUR' to the top before binding
    ''' ComboBox1. The company with that id is therefore listed first.
    ''' </summary>
    Sub Company()
        Dim count As Integer = 0

        Dim newNode = New TreeNode
        Try
            ' The tree is emptied first so a repeated call does not add to stale nodes.
            TreeView1.Nodes.Clear()
        Catch ex As Exception
        End Try
        Try
            Dim sql As String
            sql = " SELECT  COMID, COMNAMETH"
            sql &= " FROM COMPANY"

            Dim dsn As DataSet = GetDataDS(sql, "", Nothing)
            ' The combo is bound only when at least one company exists; with an empty table it
            ' keeps whatever it held before.
            If dsn.Tables(0).Rows.Count <> 0 Then
                Dim foundRows() As Data.DataRow
                ' The code reads foundRows(0), so a company with COMID 'OUR' must exist. With
                ' none, indexing throws, the Catch logs it, and ComboBox1 stays unbound.
                foundRows = dsn.Tables(0).Select("COMID = 'OUR'")
                ' A new row takes a copy of the 'OUR' row's values; then the original is removed
                ' and the copy inserted at index 0. Rows X, OUR, Y thus become OUR, X, Y.
                Dim mvRow As Data.DataRow = dsn.Tables(0).NewRow
                mvRow.ItemArray = foundRows(0).ItemArray
                dsn.Tables(0).Rows.Remove(foundRows(0))
                dsn.Tables(0).Rows.InsertAt(mvRow, 0)
                ' COMNAMETH (column 1) is what the user sees, and COMID (column 0) becomes
                ' SelectedValue, which Deportment and FindDep_Com read.
                ComboBox1.DisplayMember = (dsn.Tables(0).Columns(1).ColumnName)
                ComboBox1.ValueMember = (dsn.Tables(0).Columns(0).ColumnName)
                ComboBox1.DataSource = dsn.Tables(0)
            End If

        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills ComboBox2 with "all" at index 0, followed by the department names of the company
    ''' chosen in ComboBox1. Setting SelectedIndex to 0 after the Clear changes the index from -1,
    ''' which raises ComboBox2_SelectedIndexChanged and so reloads the employee list.
    ''' </summary>
    Sub Deportment() 'ลิสรายชื่อ แผนกให้เลือก
        Dim count As Integer = 0

        Try

            Dim sql As String
            sql = " SELECT   DEPARTMENTS.DEPTID, DEPARTMENTS.DEPTNAME, DEPARTMENTS.SUPDEPTID"
            sql &= " FROM COMPANY INNER JOIN"
            sql &= "   DEPARTMENTS ON COMPANY.COMID = DEPARTMENTS.COMID"
            ' Filters by the selected COMID value, not by the displayed name, quoted through
            ' SqlText.
            sql &= "  WHERE  DEPARTMENTS.COMID ='" & SqlText(ComboBox1.SelectedValue) & "'"
            MDIParentmain.ConnectDB()
            Dim ds As DataSet = GetDataDS(sql, "", Nothing)
            If ds.Tables(0).Rows.Count <> 0 Then
                ComboBox2.Items.Clear()
                ' "all" takes index 0, so the department in query row n sits at combo index n+1.
                ' FindDep_Com and EmployeeAll treat index 0 as "no department filter".
                ComboBox2.Items.Add("all")
                For count = 0 To ds.Tables(0).Rows.Count - 1
                    ' Only the name is stored. FindDep_Com later finds the department id again by
                    ' matching this text.
                    ComboBox2.Items.Add(ds.Tables(0).Rows(count).Item(1))
                Next
                ComboBox2.SelectedIndex = 0

            Else
                ' Even with no departments the combo keeps its single "all" entry, so index 0
                ' stays valid for the later checks.
                ComboBox2.Items.Clear()
                ComboBox2.Items.Add("all")
                ComboBox2.SelectedIndex = 0
            End If

        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Returns its results through the ByRef arguments. With a department chosen, it filters by
    ''' department name and returns the first matching row's COMID and DEPTID. With "all", it
    ''' filters by the company's displayed name and returns that COMID with depID -1. Because the
    ''' match is by name, two departments that share a name resolve to whichever row the query
    ''' returns first.
    ''' </summary>
    Sub FindDep_Com(ByRef comID As String, ByRef depID As Integer)
        Dim count As Integer = 0
        Try
            Dim sql As String
            sql = " SELECT   DEPARTMENTS.DEPTID, DEPARTMENTS.DEPTNAME, DEPARTMENTS.SUPDEPTID,COMPANY.COMNAMETH,COMPANY.COMID"
            sql &= " FROM COMPANY INNER JOIN"
            sql &= "   DEPARTMENTS ON COMPANY.COMID = DEPARTMENTS.COMID"
            ' Index 0 is the "all" entry that Deportment adds, so any other index means a real
            ' department name.
            If ComboBox2.SelectedIndex <> 0 Then
                sql &= " WHERE DEPARTMENTS.DEPTNAME ='" & SqlText(ComboBox2.Text) & "'"
            Else
                sql &= " WHERE COMPANY.COMNAMETH ='" & SqlText(ComboBox1.Text) & "'" 'ที่เลือก combo 
            End If

            MDIParentmain.ConnectDB()
            Dim ds As DataSet = GetDataDS(sql, "", Nothing)

            ' With no matching rows, the fallback below takes the id straight from
            ' ComboBox1.SelectedValue.
            If ds.Tables(0).Rows.Count <> 0 Then
                Try
                    If ComboBox2.SelectedIndex <> 0 Then
                        ' Database values are converted implicitly to String and Integer. A failed
                        ' conversion is swallowed by the inner Try and leaves the arguments as the
                        ' caller passed them.
                        comID = ds.Tables(0).Rows(0)("COMID")
                        depID = ds.Tables(0).Rows(0)("DEPTID")
                    Else
                        comID = ds.Tables(0).Rows(0)("COMID")
                        ' -1 is the value LoadNodeEmployees reads as "whole company", because
                        ' CDbl("-1") is not greater than 0.
                        depID = -1
                    End If
                Catch ex As Exception

                End Try
            Else
                Try
                    ' If ComboBox1 has no selection, SelectedValue is Nothing and ToString throws;
                    ' the empty Catch then leaves both arguments unchanged.
                    comID = ComboBox1.SelectedValue.ToString
                    depID = -1
                Catch ex As Exception

                End Try
            End If

        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
#End Region
#Region "Report"
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect

        Try
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
#Region "Attendance"
    ''' <summary>
    ''' Clears and refills CheckedListBox1 with every employee of one department, or of the whole
    ''' company when sDep is not positive. Each entry is added already checked. The caller passes an
    ''' Integer, which arrives here as text, such as "7" or "-1".
    ''' </summary>
    Private Function LoadNodeEmployees(ByVal sCom As String, ByVal sDep As String)
        Try
            CheckedListBox1.Items.Clear()
        Catch ex As Exception
        End Try
        Try

            Dim sql As String
            sql = ""
            MDIParentmain.ConnectDB()
            sql = "  SELECT USERINFO.Badgenumber, USERINFO.SSN, USERINFO.Name, USERINFO.Gender, USERINFO.TITLE, USERINFO.FPHONE, USERINFO.BIRTHDAY, USERINFO.HIREDDAY, USERINFO.street, USERINFO.CITY, USERINFO.STATE, USERINFO.ZIP, USERINFO.OPHONE, DEPARTMENTS.DEPTNAME, USERINFO.MINZU, USERINFO.CardNo, USERINFO.privilege, COMPANY.COMID, COMPANY.COMNAMETH"
            sql &= " FROM (USERINFO INNER JOIN DEPARTMENTS ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID) INNER JOIN COMPANY ON DEPARTMENTS.COMID = COMPANY.COMID"
            ' A non-numeric sDep makes CDbl throw. The outer Catch logs it, and the list stays
            ' empty after the Clear above.
            If CDbl(sDep) > 0 Then
                ' CInt can still fail for a number CDbl accepts; for example, "3000000000"
                ' overflows Int32. The query then falls back to the company filter instead of the
                ' department.
                Try
                    sql &= " Where USERINFO.DEFAULTDEPTID= " & CInt(sDep)
                Catch ex As Exception
                    sql &= " Where COMPANY.COMID= '" & SqlText(sCom) & "'"
                End Try
            Else
                sql &= " Where COMPANY.COMID= '" & SqlText(sCom) & "'"
            End If
            ' Badge numbers are sorted as numbers in each dialect, INT() for Access and CAST to
            ' bigint for SQL Server, so 10 comes after 9 rather than after 1. Any other ConnType
            ' gets no ORDER BY.
            If My.Settings.ConnType = DB_ACCESS Then sql &= " ORDER BY INT(Badgenumber)"
            If My.Settings.ConnType = DB_SQLSERVER Then sql &= " ORDER BY CAST(Badgenumber AS bigint)"
            Dim ds As DataSet = GetDataDS(sql, "", Nothing)
            If ds.Tables(0).Rows.Count <> 0 Then
                For count = 0 To ds.Tables(0).Rows.Count - 1
                    ' The "badge:name" text is what every report builder passes to cutstring and
                    ' compares with a row's Badgenumber. The True argument checks the item on
                    ' insertion.
                    CheckedListBox1.Items.Add(ds.Tables(0).Rows(count).Item("Badgenumber").ToString & ":" & ds.Tables(0).Rows(count).Item("Name").ToString, True)
                Next
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Function
    ''' <summary>
    ''' Copies the chosen node's text into the caption and its Name into _idReport. It then resizes
    ''' the employee list: for A5 the list is 100 high at y 100, otherwise 148 high at y 52. Its
    ''' bottom edge sits at 200 in both layouts.
    ''' </summary>
    Private Sub TreeView2_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView2.AfterSelect
        Try
            Me.Text = Me.TreeView2.SelectedNode.Text
        Catch ex As Exception
            ErrorLog(ex)
        End Try

        Try
            _idReport = Me.TreeView2.SelectedNode.Name
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            If _idReport = "A5" Then
                CheckedListBox1.Height = 100
                CheckedListBox1.Location = New Point(300, 100)
            Else
                CheckedListBox1.Height = 148
                CheckedListBox1.Location = New Point(300, 52)
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Runs the builder for the current _idReport. B1 and B2 both run SerchOnValueRealtime. Each
    ''' call has its own Try, so a builder's exception is logged here and the dialog stays open.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Select Case _idReport
                'Attendance
                Case "A1" ''Employee All
                    Try
                        EmployeeAll()
                    Catch ex As Exception
                        ErrorLog(ex)
                    End Try
                Case "A2" 'Employee
                    Try
                        Employee()
                    Catch ex As Exception
                        ErrorLog(ex)
                    End Try
                Case "A3" 'Holydays
                    Try
                        Holydays()
                    Catch ex As Exception
                        ErrorLog(ex)
                    End Try
                Case "A4" 'LEAVE
                    Try
                        EmpLeave()
                    Catch ex As Exception
                        ErrorLog(ex)
                    End Try
                Case "A5" 'Report Check data
                    Try
                        AttendanceReport()
                    Catch ex As Exception
                        ErrorLog(ex)
                    End Try
                    'Data collection
                Case "B1"
                    Try
                        SerchOnValueRealtime()
                    Catch ex As Exception
                        ErrorLog(ex)
                    End Try
                Case "B2"
                    Try
                        SerchOnValueRealtime()
                    Catch ex As Exception
                        ErrorLog(ex)
                    End Try
                Case Else
                    MsgBox("Please Select report")
            End Select
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fetches every leave entry of every employee, joined to the department and the leave class,
    ''' with no WHERE clause. It then keeps in memory only the rows whose badge matches a checked
    ''' item. The work grows as checked items × fetched rows.
    ''' </summary>
    Sub EmpLeave()
        ProgressBar1.Visible = True
        Dim sql As String
        sql = "   SELECT USERINFO.Badgenumber, USERINFO.SSN, USERINFO.Name, USER_SPEDAY.STARTSPECDAY, USER_SPEDAY.ENDSPECDAY, USER_SPEDAY.YUANYING, USER_SPEDAY.DATE, USER_SPEDAY.SPCHECK, USER_SPEDAY.SPVALUE, USER_SPEDAY.TStart, USER_SPEDAY.TStop, LEAVECLASS.LEAVENAME, LEAVECLASS.REPORTSYMBOL, DEPARTMENTS.DEPTNAME, DEPARTMENTS.DEPTID"
        sql &= " FROM ((USERINFO INNER JOIN DEPARTMENTS ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID) INNER JOIN USER_SPEDAY ON USERINFO.Badgenumber = USER_SPEDAY.Badgenumber) INNER JOIN LEAVECLASS ON USER_SPEDAY.REPORTSYMBL = LEAVECLASS.REPORTSYMBOL"
        Try
            MDIParentmain.ConnectDB()
        Catch ex As Exception

        End Try
        ' This Try has only a Finally. An exception here is not caught in this method; it is
        ' logged by Button1_Click after the connection is closed below.
        Try
        Dim ds As DataSet = GetDataDS(sql, "", Nothing)

        Dim da As DataRow
        Dim mydataset1 As New DataSet1
        If ds.Tables(0).Rows.Count <> 0 Then

            ' PerformStep runs once per emitted row, while Maximum is the total number of fetched
            ' rows. The bar fills completely only if every fetched row belongs to a checked
            ' employee.
            ProgressBar1.Maximum = ds.Tables(0).Rows.Count
            ' CheckedIndices also includes items in the Indeterminate state, so the explicit check
            ' keeps only fully checked ones.
            For Each i As Object In CheckedListBox1.CheckedIndices
                If CheckedListBox1.GetItemCheckState(i) = CheckState.Checked Then
                    For count = 0 To ds.Tables(0).Rows.Count - 1
                        ' For each checked item, every fetched row is scanned, so one employee
                        ' with several leave entries produces several report rows.
                        If ds.Tables(0).Rows(count).Item("Badgenumber").ToString = cutstring(CheckedListBox1.Items(i)).ToString Then
                            da = mydataset1.Tables("Leave").NewRow

                            Try
                                da.Item(0) = ds.Tables(0).Rows(count).Item("Badgenumber").ToString
                            Catch ex As Exception
                                da.Item(0) = ""

                            End Try
                            Try
                                da.Item(1) = ds.Tables(0).Rows(count).Item("SSN").ToString
                            Catch ex As Exception
                                da.Item(1) = ""
                            End Try
                            Try
                                da.Item(2) = ds.Tables(0).Rows(count).Item("NAME").ToString
                            Catch ex As Exception
                                da.Item(2) = ""
                            End Try
                            Try
                                ' A DBNull or unparsable date makes CDate throw, and the field
                                ' becomes an empty string instead of aborting the row.
                                da.Item(3) = CDate(ds.Tables(0).Rows(count).Item("STARTSPECDAY")).ToString("dd/MM/yyyy")
                            Catch ex As Exception
                                da.Item(3) = ""
                            End Try
                            Try
                                da.Item(4) = CDate(ds.Tables(0).Rows(count).Item("ENDSPECDAY")).ToString("dd/MM/yyyy")
                            Catch ex As Exception
                                da.Item(4) = ""
                            End Try
                            Try
                                da.Item(5) = ds.Tables(0).Rows(count).Item("YUANYING").ToString
                            Catch ex As Exception
                                da.Item(5) = ""
                            End Try
                            Try
                                ' FormatDateTime with ShortTime gives a 24-hour hour:minute form,
                                ' such as 13:05.
                                da.Item(6) = FormatDateTime(CDate(ds.Tables(0).Rows(count).Item("TStart")), DateFormat.ShortTime)
                            Catch ex As Exception
                                da.Item(6) = ""
                            End Try
                            Try
                                da.Item(7) = FormatDateTime(CDate(ds.Tables(0).Rows(count).Item("TStop")), DateFormat.ShortTime)
                            Catch ex As Exception
                                da.Item(7) = ""
                            End Try
                            mydataset1.Tables("Leave").Rows.Add(da)
                            ProgressBar1.PerformStep()
                        End If
                    Next
                End If
            Next
            ProgressBar1.Visible = False
            ProgressBar1.Visible = False
            ' The report form receives the filled dataset, a heading, the table name inside that
            ' dataset and the .rpt file to render. ShowDialog blocks until the report window is
            ' closed.
            Dim myFrom As New frm_ReportCal
            myFrom.sDset = mydataset1
            myFrom.sHDText = "EMPLOYEE LEAVE"
            myFrom.sDtname = "Leave"
            myFrom.sRptName = "A_LEAVE.rpt"
            myFrom.ShowDialog()
        End If
        Finally
        ' Runs whether the query succeeds or throws, because it sits in the Finally.
        MDIParentmain.DisConnectDB()
        End Try
    End Sub
    ''' <summary>
    ''' Lists every holiday, ordered by start time, with its name and start date. The checked
    ''' employee list plays no part here. The report opens even when the query returns no rows,
    ''' because that block is outside the row-count test.
    ''' </summary>
    Sub Holydays()
        ProgressBar1.Visible = True
        Try
            MDIParentmain.ConnectDB()
            Dim sql As String
            sql = ""
            sql = " SELECT HOLIDAYS.*"
            sql &= "  FROM HOLIDAYS ORDER BY STARTTIME ASC"

            Dim ds As DataSet = GetDataDS(sql, "", Nothing)

            Dim da As DataRow
            Dim mydataset1 As New DataSet1
            If ds.Tables(0).Rows.Count <> 0 Then
                ProgressBar1.Maximum = ds.Tables(0).Rows.Count
                For count = 0 To ds.Tables(0).Rows.Count - 1
                    da = mydataset1.Tables("DataTable1").NewRow
                    da.Item(0) = ds.Tables(0).Rows(count).Item("HOLIDAYNAME").ToString
                    ' Only the start date is shown, formatted dd/MM/yyyy; a null STARTTIME throws
                    ' and is caught, without ErrorLog, by the outer Try.
                    da.Item(1) = CDate(ds.Tables(0).Rows(count).Item("STARTTIME")).ToString("dd/MM/yyyy")
                    mydataset1.Tables("DataTable1").Rows.Add(da)
                    ProgressBar1.PerformStep()

                Next
            End If
            Try
                ProgressBar1.Visible = False
                Dim myFrom As New frm_ReportCal
                myFrom.sDset = mydataset1
                myFrom.sHDText = "HOLIDAY OF YEARS"
                myFrom.sDtname = "DataTable1"
                myFrom.sRptName = "A_HOLIDAY.rpt"
                myFrom.ShowDialog()
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try
        ' Runs on both the normal and the caught path, so the connection is closed and the bar
        ' hidden either way.
        MDIParentmain.DisConnectDB()
        ProgressBar1.Visible = False
    End Sub
    ''' <summary>
    ''' Builds the basic employee list for the checked employees, optionally limited to the
    ''' department chosen in ComboBox2. Unlike Employee, it opens the report even when nothing was
    ''' fetched, because the report block follows the row-count test.
    ''' </summary>
    Sub EmployeeAll()
        ProgressBar1.Visible = True
        Try
            Try
                MDIParentmain.ConnectDB()
            Catch ex As Exception

            End Try
            Dim sql As String
            sql = ""
            sql = " SELECT USERINFO.*, DEPARTMENTS.DEPTNAME"
            sql &= "  FROM USERINFO INNER JOIN DEPARTMENTS ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID "

            ' With "all" there is no WHERE, so users of every company are fetched; only the
            ' checked list narrows the output.
            If ComboBox2.SelectedIndex <> 0 Then
                Try
                    Dim comID As String
                    Dim depID As Integer
                    ' FindDep_Com resolves the department id from the combo text and opens the
                    ' connection again through MDIParentmain.ConnectDB.
                    FindDep_Com(comID, depID)
                    sql &= "  WHERE  DEPARTMENTS.DEPTID=" & depID
                Catch ex As Exception

                End Try
            End If
            Dim ds As DataSet = GetDataDS(sql, "", Nothing)

            Dim da As DataRow
            Dim mydataset1 As New DataSet1
            If ds.Tables(0).Rows.Count <> 0 Then

                ProgressBar1.Maximum = ds.Tables(0).Rows.Count
                For Each i As Object In CheckedListBox1.CheckedIndices
                    If CheckedListBox1.GetItemCheckState(i) = CheckState.Checked Then
                        For count = 0 To ds.Tables(0).Rows.Count - 1
                            If ds.Tables(0).Rows(count).Item("Badgenumber").ToString = cutstring(CheckedListBox1.Items(i)).ToString Then
                                da = mydataset1.Tables("DataTable3").NewRow

                                Try
                                    ' Pads the badge number to five digits, so 42 becomes "00042".
                                    ' A non-numeric badge makes CInt throw and leaves the field
                                    ' empty.
                                    da.Item(0) = Format(CInt(ds.Tables(0).Rows(count).Item("Badgenumber").ToString), "#00000")
                                Catch ex As Exception
                                    da.Item(0) = ""
                                End Try
                                Try
                                    da.Item(1) = ds.Tables(0).Rows(count).Item("SSN").ToString
                                Catch ex As Exception
                                    da.Item(1) = ""
                                End Try
                                Try
                                    da.Item(2) = ds.Tables(0).Rows(count).Item("Name").ToString
                                Catch ex As Exception
                                    da.Item(2) = ""
                                End Try
                                Try
                                    da.Item(3) = ds.Tables(0).Rows(count).Item("Gender").ToString
                                Catch ex As Exception
                                    da.Item(3) = ""
                                End Try
                                Try
                                    da.Item(4) = CDate(ds.Tables(0).Rows(count).Item("BIRTHDAY")).ToString("dd/MM/yyyy")
                                Catch ex As Exception
                                    da.Item(4) = ""
                                End Try
                                Try
                                    da.Item(5) = CDate(ds.Tables(0).Rows(count).Item("HIREDDAY")).ToString("dd/MM/yyyy")
                                Catch ex As Exception
                                    da.Item(5) = ""
                                End Try
                                Try
                                    da.Item(6) = ds.Tables(0).Rows(count).Item("DEPTNAME").ToString
                                Catch ex As Exception
                                    da.Item(6) = ""
                                End Try

                                mydataset1.Tables("DataTable3").Rows.Add(da)
                                ProgressBar1.PerformStep()

                            End If
                        Next
                    End If
                Next

            End If
            Try
                ProgressBar1.Visible = False
                Dim myFrom As New frm_ReportCal
                myFrom.sDset = mydataset1
                myFrom.sHDText = "Employee Report"
                myFrom.sDtname = "DataTable3"
                myFrom.sRptName = "A_EMP001.rpt"
                myFrom.ShowDialog()
            Catch ex As Exception
            End Try

        Catch ex As Exception
            ErrorLog(ex)
        End Try
        MDIParentmain.DisConnectDB()
        ProgressBar1.Visible = False
    End Sub
    ''' <summary>
    ''' Builds the detailed employee record, including company details, photo and logo bytes, into
    ''' the Employeeall table of DataSetRPT. The query and the loop are not wrapped in Try. An
    ''' exception leaves this method before DisConnectDB and is logged by Button1_Click.
    ''' </summary>
    Sub Employee()
        ProgressBar1.Visible = True
        Dim sql As String
        ' No WHERE clause: every employee of every company is fetched, and only the checked list
        ' narrows the output.
        sql = " SELECT USERINFO.*, DEPARTMENTS.DEPTNAME, COMPANY.*"
        sql &= "  FROM USERINFO INNER JOIN (COMPANY INNER JOIN DEPARTMENTS ON COMPANY.COMID = DEPARTMENTS.COMID) ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID"
        Try
            MDIParentmain.ConnectDB()
        Catch ex As Exception
        End Try

        Dim ds As DataSet = GetDataDS(sql, "", Nothing)

        Dim da As DataRow
        Dim mydataset1 As New DataSetRPT
        If ds.Tables(0).Rows.Count <> 0 Then

            ProgressBar1.Maximum = ds.Tables(0).Rows.Count
            For Each i As Object In CheckedListBox1.CheckedIndices
                If CheckedListBox1.GetItemCheckState(i) = CheckState.Checked Then
                    For count = 0 To ds.Tables(0).Rows.Count - 1
                        If ds.Tables(0).Rows(count).Item("Badgenumber").ToString = cutstring(CheckedListBox1.Items(i)).ToString Then
                            da = mydataset1.Tables("Employeeall").NewRow
                            Try
                                ' USERID is padded to five digits, so 7 becomes "00007"; a
                                ' non-numeric value leaves the field empty.
                                da.Item("USERID") = Format(CInt(ds.Tables(0).Rows(count).Item("USERID").ToString), "#00000")
                            Catch ex As Exception
                                da.Item("USERID") = ""

                            End Try
                            Try
                                da.Item("Badgenumber") = ds.Tables(0).Rows(count).Item("Badgenumber").ToString

                            Catch ex As Exception
                                da.Item("Badgenumber") = ""
                            End Try
                            Try
                                da.Item("SSN") = ds.Tables(0).Rows(count).Item("SSN").ToString
                            Catch ex As Exception
                                da.Item("SSN") = ""
                            End Try
                            Try
                                da.Item("Name") = ds.Tables(0).Rows(count).Item("Name").ToString
                            Catch ex As Exception
                                da.Item("Name") = ""
                            End Try
                            Try
                                da.Item("Gender") = ds.Tables(0).Rows(count).Item("Gender").ToString
                            Catch ex As Exception
                                da.Item("Gender") = ""
                            End Try
                            Try
                                da.Item("TITLE") = ds.Tables(0).Rows(count).Item("TITLE").ToString
                            Catch ex As Exception
                                da.Item("TITLE") = ""
                            End Try
                            Try
                                da.Item("PAGER") = ds.Tables(0).Rows(count).Item("PAGER").ToString
                            Catch ex As Exception
                                da.Item("PAGER") = ""
                            End Try
                            Try
                                da.Item("BIRTHDAY") = CDate(ds.Tables(0).Rows(count).Item("BIRTHDAY")).ToString("dd/MM/yyyy")
                            Catch ex As Exception
                                da.Item("BIRTHDAY") = ""
                            End Try
                            Try
                                da.Item("HIREDDAY") = CDate(ds.Tables(0).Rows(count).Item("HIREDDAY")).ToString("dd/MM/yyyy")
                            Catch ex As Exception
                                da.Item("HIREDDAY") = ""
                            End Try
                            Try
                                da.Item("street") = ds.Tables(0).Rows(count).Item("street").ToString
                            Catch ex As Exception
                                da.Item("street") = ""
                            End Try
                            Try
                                da.Item("CITY") = ds.Tables(0).Rows(count).Item("CITY").ToString
                            Catch ex As Exception
                                da.Item("CITY") = ""
                            End Try
                            Try
                                da.Item("STATE") = ds.Tables(0).Rows(count).Item("STATE").ToString
                            Catch ex As Exception
                                da.Item("STATE") = ""
                            End Try
                            Try
                                da.Item("ZIP") = ds.Tables(0).Rows(count).Item("ZIP").ToString
                            Catch ex As Exception
                                da.Item("ZIP") = ""
                            End Try
                            Try
                                da.Item("OPHONE") = ds.Tables(0).Rows(count).Item("OPHONE").ToString
                            Catch ex As Exception
                                da.Item("OPHONE") = ""
                            End Try
                            Try
                                da.Item("FPHONE") = ds.Tables(0).Rows(count).Item("FPHONE").ToString
                            Catch ex As Exception
                                da.Item("FPHONE") = ""
                            End Try
                            Try
                                ' DirectCast to Byte() throws for a DBNull photo. The empty Catch
                                ' then leaves the column at its default instead of setting it to
                                ' "".
                                da.Item("PHOTO") = DirectCast(ds.Tables(0).Rows(count).Item("PHOTO"), Byte())
                            Catch ex As Exception
                            End Try
                            Try
                                da.Item("CardNo") = ds.Tables(0).Rows(count).Item("CardNo").ToString
                            Catch ex As Exception
                                da.Item("CardNo") = ""
                            End Try
                            Try
                                da.Item("DEPTID") = ds.Tables(0).Rows(count).Item("DEPTID").ToString
                            Catch ex As Exception
                                da.Item("DEPTID") = ""
                            End Try
                            Try
                                da.Item("DEPTNAME") = ds.Tables(0).Rows(count).Item("DEPTNAME").ToString
                            Catch ex As Exception
                                da.Item("DEPTNAME") = ""
                            End Try
                            Try
                                da.Item("COMID") = ds.Tables(0).Rows(count).Item("COMID").ToString
                            Catch ex As Exception
                                da.Item("COMID") = ""
                            End Try
                            Try
                                da.Item("COMNAMETH") = ds.Tables(0).Rows(count).Item("COMNAMETH").ToString
                            Catch ex As Exception
                                da.Item("COMNAMETH") = ""
                            End Try
                            Try
                                da.Item("ADDRESSTH1") = ds.Tables(0).Rows(count).Item("ADDRESSTH1").ToString
                            Catch ex As Exception
                                da.Item("ADDRESSTH1") = ""
                            End Try
                            Try
                                da.Item("ADDRESSTH2") = ds.Tables(0).Rows(count).Item("ADDRESSTH2").ToString
                            Catch ex As Exception
                                da.Item("ADDRESSTH2") = ""
                            End Try
                            Try
                                da.Item("PROVICETH") = ds.Tables(0).Rows(count).Item("PROVICETH").ToString
                            Catch ex As Exception
                                da.Item("PROVICETH") = ""
                            End Try
                            Try
                                da.Item("ZIPCODETH") = ds.Tables(0).Rows(count).Item("ZIPCODETH").ToString
                            Catch ex As Exception
                                da.Item("ZIPCODETH") = ""
                            End Try
                            Try
                                da.Item("PHONE") = ds.Tables(0).Rows(count).Item("PHONE").ToString
                            Catch ex As Exception
                                da.Item("PHONE") = ""
                            End Try
                            Try
                                da.Item("FAX") = ds.Tables(0).Rows(count).Item("FAX").ToString
                            Catch ex As Exception
                                da.Item("FAX") = ""
                            End Try
                            Try
                                da.Item("CODENUMBER") = ds.Tables(0).Rows(count).Item("CODENUMBER").ToString
                            Catch ex As Exception
                                da.Item("CODENUMBER") = ""
                            End Try
                            Try
                                da.Item("CODETAX") = ds.Tables(0).Rows(count).Item("CODETAX").ToString
                            Catch ex As Exception
                                da.Item("CODETAX") = ""
                            End Try
                            Try
                                da.Item("CODESOCIAL") = ds.Tables(0).Rows(count).Item("CODESOCIAL").ToString
                            Catch ex As Exception
                                da.Item("CODESOCIAL") = ""
                            End Try
                            Try
                                da.Item("CODEBANK") = ds.Tables(0).Rows(count).Item("CODEBANK").ToString
                            Catch ex As Exception
                                da.Item("CODEBANK") = ""
                            End Try
                            Try
                                ' Same handling as PHOTO: a missing logo leaves COMLOGO unset
                                ' rather than failing the whole row.
                                da.Item("COMLOGO") = DirectCast(ds.Tables(0).Rows(count).Item("COMLOGO"), Byte())
                            Catch ex As Exception

                            End Try

                            mydataset1.Tables("Employeeall").Rows.Add(da)
                            ProgressBar1.PerformStep()

                        End If
                    Next
                End If
            Next
            ' The report opens only when the query returned rows; with none, the method just
            ' closes the connection.
            ProgressBar1.Visible = False
            ProgressBar1.Visible = False
            Dim myFrom As New frm_ReportCal
            myFrom.sDset = mydataset1
            myFrom.sHDText = "Employee Detail"
            myFrom.sDtname = "Employeeall"
            myFrom.sRptName = "A_EMP002.rpt"
            myFrom.ShowDialog()
        End If
        MDIParentmain.DisConnectDB()
    End Sub
#End Region
#Region "Collection"
    ''' <summary>
    ''' Lists raw check-in and check-out records of the checked employees between the two pickers'
    ''' dates, with the punch time formatted to the second. It fills the _rowdata table of
    ''' DataSetRPT and opens the report even when nothing matched.
    ''' </summary>
    Sub SerchOnValueRealtime()
        Try
            MDIParentmain.ConnectDB()
        Catch ex As Exception

        End Try
        Dim mydataset1 As New DataSetRPT
        ProgressBar1.Visible = True
        Try
            Dim sql As String
            sql = ""

            sql = " SELECT USERINFO.Badgenumber, USERINFO.Name, USERINFO.SSN, CHECKINOUT.SENSORID,USERINFO.CardNo, USERINFO.DEFAULTDEPTID,DEPARTMENTS.DEPTNAME, CHECKINOUT.CHECKTIME"
            sql &= " FROM CHECKINOUT INNER JOIN (USERINFO INNER JOIN DEPARTMENTS ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID) ON CHECKINOUT.USERID = USERINFO.USERID"
            ' Dates go inside # # literals, formatted as MM/dd/yyyy in the invariant culture. The end
            ' bound is 23:59:59 of the last day, so the whole range from the start date to the
            ' end of the end date is covered.
            sql &= " Where (CHECKINOUT.CHECKTIME  between #" & DateTimePicker1.Value.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# And #" & DateTimePicker2.Value.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) _
                     & " 23:59:59#)"
            ' The rows are in time order, and the outer loop runs over checked items. The output
            ' is therefore grouped by employee in checked-list order, and chronological within
            ' each employee.
            sql &= " ORDER by CHECKINOUT.CHECKTIME ASC "


            Dim ds As DataSet = GetDataDS(sql, "", Nothing)

            If ds.Tables(0).Rows.Count <> 0 Then
                Dim count As Integer
                Dim da As DataRow
                ProgressBar1.Maximum = ds.Tables(0).Rows.Count
                For Each i As Object In CheckedListBox1.CheckedIndices
                    If CheckedListBox1.GetItemCheckState(i) = CheckState.Checked Then
                        For count = 0 To ds.Tables(0).Rows.Count - 1
                            If ds.Tables(0).Rows(count).Item("Badgenumber").ToString = cutstring(CheckedListBox1.Items(i)).ToString Then
                                Dim str1 As String = ""
                                Dim str2 As String = ""
                                Dim str3 As String = ""
                                Dim str4 As String = ""

                                da = mydataset1.Tables("_rowdata").NewRow
                                Try
                                    da("_r1") = ds.Tables(0).Rows(count).Item("Badgenumber").ToString
                                Catch ex As Exception
                                    da("_r1") = ""
                                End Try
                                Try
                                    da("_r2") = ds.Tables(0).Rows(count).Item("SSN").ToString
                                Catch ex As Exception
                                    da("_r2") = ""
                                End Try
                                Try
                                    da("_r3") = ds.Tables(0).Rows(count).Item("Name").ToString
                                Catch ex As Exception
                                    da("_r3") = ""
                                End Try
                                Try
                                    da("_r4") = ds.Tables(0).Rows(count).Item("DEPTNAME").ToString
                                Catch ex As Exception
                                    da("_r4") = ""
                                End Try
                                Try
                                    ' Format gives day, month, year, then 24-hour time with
                                    ' seconds, so a punch at 9:05:03 ends with "09:05:03".
                                    da("_r5") = Format(ds.Tables(0).Rows(count).Item("CHECKTIME"), "dd/MM/yyyy HH:mm:ss")
                                Catch ex As Exception
                                    da("_r5") = ""
                                End Try


                                mydataset1.Tables("_rowdata").Rows.Add(da)
                                ProgressBar1.PerformStep()
                            End If
                        Next
                    End If
                Next
            End If
            ' This block sits outside the row-count test, so an empty range still opens the report
            ' with an empty table.
            Try
                ProgressBar1.Visible = False
                Dim myFrom As New frm_ReportCal
                myFrom.sDset = mydataset1
                myFrom.sHDText = "Raw Attendance All"
                myFrom.sDtname = "_rowdata"
                myFrom.sRptName = "A_ATT001.rpt"
                myFrom.ShowDialog()
            Catch ex As Exception
            End Try
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        MDIParentmain.DisConnectDB()
    End Sub

#End Region
#End Region
 
   
    ''' <summary>
    ''' Resolves the company and department ids from both combos, then rebuilds the employee list.
    ''' Because the new entries arrive checked, any earlier check choices are discarded.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        Try
            Dim comID As String
            Dim depID As Integer
            FindDep_Com(comID, depID)
            ' depID is an Integer passed to a String parameter, so -1 arrives as "-1" and selects
            ' the whole-company filter.
            Call LoadNodeEmployees(comID, depID)
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        ' FindDep_Com and LoadNodeEmployees each open the connection, and it is closed here after
        ' both.
        MDIParentmain.DisConnectDB()
    End Sub
    ''' <summary>
    ''' Checks that the picker range spans at least a week and no more than one monthly cycle. It
    ''' then collects the checked employees' badge numbers and hands them, with the two dates, to
    ''' frm_attendanceReport.
    ''' </summary>
    Private Sub AttendanceReport()
        ProgressBar1.Visible = True
        Dim sql As String
        sql = "   SELECT * FROM USERINFO "

        ' An end date before the start date is rejected with a message, and nothing is queried.
        If DateTimePicker2.Value < DateTimePicker1.Value Then
            MsgBox("เวลาเริ่มต้นต้องมากกว่าช่วงเวลาสิ้นสุด")
            ProgressBar1.Visible = False
        Else
            ' Counts whole calendar months between the two dates, ignoring days. Start month 12
            ' with end month 1 of the next year gives 1×12 + 1 − 12 = 1.
            Dim monthSpan As Integer = (DateTimePicker2.Value.Year - DateTimePicker1.Value.Year) * 12 + DateTimePicker2.Value.Month - DateTimePicker1.Value.Month
            If monthSpan = 0 Then
                ' Within one month the day difference must be at least 6. The 1st to the 7th
                ' passes (7 − 1 = 6); the 1st to the 6th is rejected.
                If DateTimePicker2.Value.Day - DateTimePicker1.Value.Day < 6 Then
                    MsgBox("ช่วงเวลาอย่างน้อย 1 สัปดาห์")
                    ProgressBar1.Visible = False
                    Exit Sub
                End If
            ElseIf monthSpan = 1 Then
                ' Into the next month the end day must be smaller than the start day: the 15th to
                ' the 14th passes, the 15th to the 15th is rejected.
                If DateTimePicker2.Value.Day >= DateTimePicker1.Value.Day Then
                    MsgBox("สามารถกำหมดช่วงได้ไม่เกิน 1 รอบเดือน")
                    ProgressBar1.Visible = False
                    Exit Sub
                End If
            Else
                ' Two or more calendar months apart is always rejected, whatever the days.
                MsgBox("สามารถกำหมดช่วงได้ไม่เกิน 1 รอบเดือน")
                ProgressBar1.Visible = False
                Exit Sub
            End If

            Dim ds As DataSet = GetDataDS(sql, "", Nothing)

            Dim da As DataRow
            Dim mydataset1 As New DataSet1
            Dim str1 As String = ""

            If ds.Tables(0).Rows.Count <> 0 Then
                Dim count As Integer
                ProgressBar1.Maximum = ds.Tables(0).Rows.Count
                For Each i As Object In CheckedListBox1.CheckedIndices
                    If CheckedListBox1.GetItemCheckState(i) = CheckState.Checked Then
                        For count = 0 To ds.Tables(0).Rows.Count - 1
                            If ds.Tables(0).Rows(count).Item("Badgenumber").ToString = cutstring(CheckedListBox1.Items(i)).ToString Then

                                ' Builds a comma-separated list of quoted badges, such as
                                ' '101','205'. It stays empty when no checked item matches a user
                                ' row.
                                If Not String.IsNullOrEmpty(str1) Then
                                    str1 &= ","
                                End If
                                str1 &= "'" & ds.Tables(0).Rows(count).Item("Badgenumber").ToString & "'"

                            End If
                        Next
                    End If
                Next
                ProgressBar1.Visible = False
                ProgressBar1.Visible = False
                Dim myFrom As New frm_attendanceReport
                Dim cul As New Globalization.CultureInfo("en-US")
                ' The dates and the badge list are set through the name frm_attendanceReport
                ' rather than through the myFrom instance; only the caption goes to myFrom. Both
                ' dates are cut to midnight with .Date.
                frm_attendanceReport.DayEnd = DateTimePicker2.Value.Date
                frm_attendanceReport.DayStart = DateTimePicker1.Value.Date
                frm_attendanceReport.Comm = str1
                myFrom.Text = mdtext.m420
                myFrom.ShowDialog()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Checks every employee in the list; the report builders then include all of them.
    ''' </summary>
    Private Sub btselects_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btselects.Click
        Try
            For count = 0 To CheckedListBox1.Items.Count - 1
                CheckedListBox1.SetItemChecked(count, True)
            Next
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Unchecks every employee. A report run afterwards emits no rows, though several builders
    ''' still open an empty report.
    ''' </summary>
    Private Sub btcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btcancel.Click
        Try
            For count = 0 To CheckedListBox1.Items.Count - 1
                CheckedListBox1.SetItemChecked(count, False)
            Next
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Me.Close()
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Refills the department combo for the newly chosen company. Its SelectedIndex reset in turn
    ''' reloads the employee list, and the connection is closed afterwards.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Deportment()
        MDIParentmain.DisConnectDB()
    End Sub
End Class
