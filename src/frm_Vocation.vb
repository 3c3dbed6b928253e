Imports System.Data.OleDb
''' <summary>
''' Records leave and absence: one USER_SPEDAY row per chosen employee, with a leave type of
''' LEAVECLASS (REPORTSYMBL = LEAVECLASS.REPORTSYMBOL, which the calculation's leave tab joins on).
''' Lists the records of the employees under the selected tree node and deletes selected ones.
''' </summary>
Public Class frm_Vocation
    ''' <summary>
    ''' Employee list from CallEmployee. ShowEmployee filters it by the selected node and shows it
    ''' in DataGridView2, where the Add button reads the badge from cell 0 of each selected row.
    ''' </summary>
    Dim dtEmp As DataTable
    ''' <summary>
    ''' Leave records from CallVocation, shown in T1. It carries DEFAULTDEPTID and COMID only so
    ''' that the node filter works on it the same way as on dtEmp.
    ''' </summary>
    Dim dtLeave As DataTable
    ''' <summary>
    ''' Name of the selected tree node: a DEPTID (numeric) or a COMID; "" shows everyone.
    ''' </summary>
    Dim _dpt As String = ""

    ''' <summary>
    ''' Each block has its own Try, so a failure in the captions or the tree does not stop the data
    ''' from loading. The connection is closed at the end whatever happened.
    ''' </summary>
    Private Sub frm_Vocation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Top = 0
            Me.Left = 0
            Me.Dock = DockStyle.Fill
        Catch ex As Exception
        End Try
        Try
            Me.DataGridView2.AutoGenerateColumns = False
            Me.Text = m9
            ButonAdd.Text = m217
            btdelete.Text = m216
            ToolStripButton41.Text = m219
            ToolbtDeleteLog1.Text = m220
            lblleave.Text = m152
            lblstart.Text = m111
            lblstop.Text = m112
            DataGridView2.Columns(0).HeaderText = m224
            DataGridView2.Columns(1).HeaderText = m223
            DataGridView2.Columns(2).HeaderText = m160
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        ' A whole day by default.
        DateTimePicker1.Value = Date.Today
        ' The end defaults to 23:59 today. The seconds are dropped when saving, so this records a
        ' whole day.
        DateTimePicker2.Value = Date.Today.AddHours(23).AddMinutes(59)
        Try
            ' The tree's node names later become _dpt in TreeView1_AfterSelect.
            frm_employee.CallDp(TreeView1)
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            ' _dpt is still "" here, so both grids first show every employee and every record.
            CallLeaveClass()
            CallEmployee()
            CallVocation()
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        MDIParentmain.DisConnectDB()
    End Sub


    Private Sub CallLeaveClass()
        Dim dt As DataTable = GetData("SELECT REPORTSYMBOL, LEAVENAME FROM LEAVECLASS")
        If dt IsNot Nothing Then
            ComboBox1.DisplayMember = "LEAVENAME"
            ComboBox1.ValueMember = "REPORTSYMBOL"
            ' The display and value members are set before the DataSource. SelectedValue is then
            ' the REPORTSYMBOL that is saved as REPORTSYMBL. If the query fails, the combo stays
            ' empty and Add refuses to save.
            ComboBox1.DataSource = dt
        End If
    End Sub

    Private Sub CallEmployee()
        Dim sSql As String = "SELECT USERINFO.Badgenumber, USERINFO.SSN, USERINFO.Name, USERINFO.DEFAULTDEPTID, DEPARTMENTS.COMID "
        sSql &= "FROM USERINFO INNER JOIN DEPARTMENTS ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID"
        ' Numeric ordering puts "10" after "9". The connection types use different syntax, and any
        ' other type leaves the list unordered.
        If My.Settings.ConnType = DB_ACCESS Then sSql &= " ORDER BY INT(USERINFO.Badgenumber)"
        If My.Settings.ConnType = DB_SQLSERVER Then sSql &= " ORDER BY CAST(USERINFO.Badgenumber AS bigint)"
        dtEmp = GetData(sSql)
        ShowEmployee()
    End Sub

    Private Sub CallVocation()
        Dim sSql As String = "SELECT USER_SPEDAY.Badgenumber, USERINFO.Name, LEAVECLASS.LEAVENAME, USER_SPEDAY.STARTSPECDAY, USER_SPEDAY.ENDSPECDAY, USER_SPEDAY.YUANYING, USERINFO.DEFAULTDEPTID, DEPARTMENTS.COMID"
        sSql &= " FROM ((USER_SPEDAY INNER JOIN USERINFO ON USER_SPEDAY.Badgenumber = USERINFO.Badgenumber)"
        sSql &= " INNER JOIN DEPARTMENTS ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID)"
        ' The LEFT JOIN keeps records whose symbol matches no leave class. Their LEAVENAME is then
        ' null.
        sSql &= " LEFT JOIN LEAVECLASS ON USER_SPEDAY.REPORTSYMBL = LEAVECLASS.REPORTSYMBOL"
        sSql &= " ORDER BY USER_SPEDAY.STARTSPECDAY"
        dtLeave = GetData(sSql)
        ShowVocation()
    End Sub

    ''' <summary>
    ''' Row filter for the selected node: a department, or every department of a company.
    ''' </summary>
    Private Function NodeFilter() As String
        ' Both tables have DEFAULTDEPTID and COMID columns, so one filter serves both. For
        ' example, node "12" gives DEFAULTDEPTID = 12, and node "A'B" gives COMID = 'A''B'.
        If _dpt = "" Then Return ""
        If Varmoduls.IsNumeric(_dpt) Then Return "DEFAULTDEPTID = " & _dpt
        Return "COMID = '" & _dpt.Replace("'", "''") & "'"
    End Function

    Private Sub ShowEmployee()
        If dtEmp Is Nothing Then
            DataGridView2.DataSource = Nothing
        Else
            ' Changing the filter only re-filters the loaded rows. The database is not queried
            ' again.
            dtEmp.DefaultView.RowFilter = NodeFilter()
            DataGridView2.DataSource = dtEmp.DefaultView
        End If
    End Sub

    Private Sub ShowVocation()
        If dtLeave Is Nothing Then
            T1.DataSource = Nothing
        Else
            dtLeave.DefaultView.RowFilter = NodeFilter()
            T1.DataSource = dtLeave.DefaultView
            ' These indices follow the column order of the SELECT in CallVocation. Reordering that
            ' query means changing every index here.
            T1.Columns(0).HeaderText = m224
            T1.Columns(1).HeaderText = m160
            T1.Columns(2).HeaderText = m152
            T1.Columns(3).HeaderText = m111
            T1.Columns(4).HeaderText = m112
            T1.Columns(5).HeaderText = lblreason.Text
            T1.Columns(3).DefaultCellStyle.Format = "dd/MM/yyyy HH:mm"
            T1.Columns(4).DefaultCellStyle.Format = "dd/MM/yyyy HH:mm"
            ' Columns 6 and 7 are DEFAULTDEPTID and COMID, which are needed only for the filter.
            T1.Columns(6).Visible = False
            T1.Columns(7).Visible = False
        End If
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Try
            ' Selecting a node re-applies the filter to both grids from the tables already loaded.
            _dpt = TreeView1.SelectedNode.Name
            ShowEmployee()
            ShowVocation()
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Saves one record per selected employee. STARTSPECDAY/ENDSPECDAY hold date and time of the
    ''' start and end; TStart/TStop hold the times alone (on 30/12/1899, as Access stores a time);
    ''' DATE is when the record was made.
    ''' </summary>
    Private Sub ButonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButonAdd.Click
        If DataGridView2.SelectedRows.Count = 0 Or ComboBox1.SelectedValue Is Nothing Then
            MsgBox(txtPleasSelect, MsgBoxStyle.OkOnly, HeaderMsg)
            Exit Sub
        End If
        Dim d1 As Date = DateTimePicker1.Value
        Dim d2 As Date = DateTimePicker2.Value
        ' The seconds are cut so that the stored start and end fall on whole minutes. Delete later
        ' finds a record by these exact values.
        Dim dStart As New Date(d1.Year, d1.Month, d1.Day, d1.Hour, d1.Minute, 0)
        Dim dStop As New Date(d2.Year, d2.Month, d2.Day, d2.Hour, d2.Minute, 0)
        ' Equal start and end times are accepted. Only an end before the start is refused.
        If dStop < dStart Then
            MsgBox("The end is before the start", MsgBoxStyle.OkOnly, HeaderMsg)
            Exit Sub
        End If
        ' Now is read once, so every row of one save gets the same DATE.
        Dim n As Date = Now
        Try
            MDIParentmain.ConnectDB()
            ' One insert per selected employee. An exception stops the loop at that employee and
            ' skips the success message and the refresh.
            For Each row As DataGridViewRow In DataGridView2.SelectedRows
                ' OleDb binds the ? placeholders by position, so the parameters below must be
                ' added in the order of the column list.
                Dim cmd As New OleDbCommand("INSERT INTO USER_SPEDAY(Badgenumber,STARTSPECDAY,ENDSPECDAY,REPORTSYMBL,YUANYING,[DATE],TStart,TStop) VALUES(?,?,?,?,?,?,?,?)", clsConn.DBConn)
                cmd.Parameters.AddWithValue("?", row.Cells(0).Value.ToString)
                cmd.Parameters.Add("?", OleDbType.Date).Value = dStart
                cmd.Parameters.Add("?", OleDbType.Date).Value = dStop
                cmd.Parameters.AddWithValue("?", ComboBox1.SelectedValue.ToString)
                cmd.Parameters.AddWithValue("?", txtreason.Text.Trim)
                cmd.Parameters.Add("?", OleDbType.Date).Value = New Date(n.Year, n.Month, n.Day, n.Hour, n.Minute, n.Second)
                ' For example, a start of 08:30 on any day gives a TStart of 30/12/1899 08:30, and
                ' the stop time is made the same way.
                cmd.Parameters.Add("?", OleDbType.Date).Value = New Date(1899, 12, 30, dStart.Hour, dStart.Minute, 0)
                cmd.Parameters.Add("?", OleDbType.Date).Value = New Date(1899, 12, 30, dStop.Hour, dStop.Minute, 0)
                cmd.ExecuteNonQuery()
            Next
            MsgBox(txtSaveok, , HeaderMsg)
            txtreason.Text = ""
            ' Reloads the records so that the new rows appear under the current node filter.
            CallVocation()
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        ' Runs after both success and failure.
        MDIParentmain.DisConnectDB()
    End Sub

    Private Sub btdelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btdelete.Click
        If T1.SelectedRows.Count = 0 Then
            MsgBox(txtPleasSelect, MsgBoxStyle.OkOnly, HeaderMsg)
            Exit Sub
        End If
        Try
            If MsgBox(txtDeletNow, MsgBoxStyle.OkCancel, HeaderMsg) = MsgBoxResult.Ok Then
                MDIParentmain.ConnectDB()
                For Each row As DataGridViewRow In T1.SelectedRows
                    ' A record is matched by badge, start and end together. Every row sharing
                    ' those three values is deleted along with it.
                    Dim cmd As New OleDbCommand("DELETE FROM USER_SPEDAY WHERE Badgenumber=? AND STARTSPECDAY=? AND ENDSPECDAY=?", clsConn.DBConn)
                    cmd.Parameters.AddWithValue("?", row.Cells("Badgenumber").Value.ToString)
                    ' T1's cells are read by field name, so this does not depend on the column
                    ' positions used for the headers.
                    cmd.Parameters.Add("?", OleDbType.Date).Value = CDate(row.Cells("STARTSPECDAY").Value)
                    cmd.Parameters.Add("?", OleDbType.Date).Value = CDate(row.Cells("ENDSPECDAY").Value)
                    cmd.ExecuteNonQuery()
                Next
                ' Reloads once, after all the selected rows are deleted, and only when the user
                ' confirmed.
                CallVocation()
            End If
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        MDIParentmain.DisConnectDB()
    End Sub

    Private Sub ToolStripButton41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton41.Click
        ' Selects every employee in the current filtered view, for a save for all of them.
        DataGridView2.SelectAll()
    End Sub

    Private Sub ToolbtDeleteLog1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolbtDeleteLog1.Click
        ' Clears the employee selection, which makes Add refuse until employees are chosen again.
        DataGridView2.ClearSelection()
    End Sub
End Class
