Imports System.Data.OleDb
''' <summary>
''' Employees (USERINFO): lists them by company and department (tree on the left), and adds,
''' edits and deletes rows with the columns the lists and reports read.
''' </summary>
Public Class frm_employee
    ''' <summary>
    ''' "ADD", "EDIT" or "": tells btaccept whether to insert or update.
    ''' </summary>
    Dim FagAction As String = ""
    ''' <summary>
    ''' Holds every employee joined with DEPTNAME and COMID. ShowEmployee only changes the filter on
    ''' its DefaultView, so selecting a node in the tree never queries the database again.
    ''' </summary>
    Dim dtEmp As DataTable
    ''' <summary>
    ''' This table is the cbDEPT data source. SelectDept looks for rows by index, which lines up
    ''' with the combo items because the table is bound with no sort.
    ''' </summary>
    Dim dtDept As DataTable
    ''' <summary>
    ''' Name of the selected tree node: a DEPTID (numeric) or a COMID; "" shows everyone.
    ''' </summary>
    Dim _dpt As String = ""
    ''' <summary>
    ''' Text columns of USERINFO, in the order of the boxes returned by TextFields.
    ''' </summary>
    Dim TextCols As String() = {"SSN", "Name", "Gender", "TITLE", "CardNo", "OPHONE", "FPHONE", "PAGER", "street", "CITY", "STATE", "ZIP", "MINZU"}

    ''' <summary>
    ''' The order must match TextCols entry for entry. SelectionChanged fills box i from column
    ''' TextCols(i), and the INSERT and UPDATE add one parameter per box, in this order, for the
    ''' placeholders built from TextCols.
    ''' </summary>
    Private Function TextFields() As Control()
        Return New Control() {txtSSN, txtName, cbGender, txtTITLE, txtCardNo, txtOPHONE, txtFPHONE, txtPAGER, txtstreet, txtCITY, txtSTATE, txtZIP, txtMINZU}
    End Function

    Private Sub frm_employee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Top = 0
            Me.Left = 0
            Me.Dock = DockStyle.Fill
        Catch ex As Exception
        End Try
        Try
            ' With generation off, the grid keeps its five set-up columns instead of adding a
            ' column for each field of the joined query.
            Me.DataGridView2.AutoGenerateColumns = False
            Me.Text = m18
            btadd.Text = m214
            btedit.Text = m215
            btdelete.Text = m216
            btaccept.Text = m217
            btcancel.Text = m218
            lblBadgenumber.Text = m224
            lblSSN.Text = m223
            lblName.Text = m160
            lblDEPT.Text = m221
            lblCardNo.Text = m167
            DataGridView2.Columns(0).HeaderText = m224
            DataGridView2.Columns(1).HeaderText = m223
            DataGridView2.Columns(2).HeaderText = m160
            DataGridView2.Columns(3).HeaderText = m221
            DataGridView2.Columns(4).HeaderText = m167
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        ' Each loading step has its own Try, so a tree that fails to build does not stop the
        ' departments and employees from loading.
        Try
            CallDp(TreeView1)
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            ' The departments are loaded first. Loading the employees binds the grid, whose
            ' SelectionChanged calls SelectDept, and SelectDept reads dtDept.
            CallDept()
            CallEmployee()
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        ' The form opens in browse mode, with the inputs locked and the tree and grid usable.
        EnableMenu()
        DataEnable(False)
        MDIParentmain.DisConnectDB()
    End Sub

    ''' <summary>
    ''' Company nodes are named by COMID and department nodes by DEPTID, with 'OUR' first. frm_Vocation
    ''' and Gardezo_employeeMove fill their trees with it too.
    ''' </summary>
    Friend Shared Sub CallDp(ByVal tree As TreeView)
        ' Clearing first lets the same tree be filled again without doubling its nodes.
        tree.Nodes.Clear()
        Dim dt As DataTable = GetData("SELECT * FROM COMPANY")
        Dim dt2 As DataTable = GetData("SELECT * FROM DEPARTMENTS")

        ' The 'OUR' row is copied into a new row, the original is removed and the copy is inserted
        ' at index 0, so that company becomes the first node. dr(0) needs COMPANY to hold a COMID
        ' 'OUR' row.
        Dim dr As DataRow() = dt.Select("COMID = 'OUR'")
        Dim theNewRow As DataRow = dt.NewRow()
        theNewRow.ItemArray = dr(0).ItemArray
        dt.Rows.Remove(dr(0))
        dt.Rows.InsertAt(theNewRow, 0)

        For Each row As DataRow In dt.Rows
            Dim node1 As New TreeNode
            node1.Text = row("COMNAMETH").ToString
            node1.Name = row("COMID").ToString
            If dt2 IsNot Nothing Then
                ' Departments are matched to their company by COMID. Single quotes are doubled so
                ' the Select filter literal stays intact.
                For Each row2 As DataRow In dt2.Select("COMID ='" & row("COMID").ToString.Replace("'", "''") & "'")
                    Dim node2 As New TreeNode
                    node2.Text = row2("DEPTNAME").ToString
                    node2.Name = row2("DEPTID").ToString
                    node1.Nodes.Add(node2)
                Next
            End If
            tree.Nodes.Add(node1)
        Next
        tree.ExpandAll()
    End Sub

    ''' <summary>
    ''' The department list shows "company : department", since names may repeat across companies.
    ''' </summary>
    Private Sub CallDept()
        ' Because of the inner join, departments whose COMID has no COMPANY row are left out of
        ' the combo.
        dtDept = GetData("SELECT DEPARTMENTS.DEPTID, DEPARTMENTS.DEPTNAME, COMPANY.COMNAMETH FROM DEPARTMENTS INNER JOIN COMPANY ON DEPARTMENTS.COMID = COMPANY.COMID")
        If dtDept IsNot Nothing Then
            ' DNAME is an expression column worked out for each row. For example, company "Head
            ' Office" and department "Sales" give "Head Office : Sales".
            dtDept.Columns.Add("DNAME", GetType(String), "COMNAMETH + ' : ' + DEPTNAME")
            cbDEPT.DisplayMember = "DNAME"
            cbDEPT.ValueMember = "DEPTID"
            cbDEPT.DataSource = dtDept
        End If
    End Sub

    Private Sub CallEmployee()
        ' Because of the inner join, employees whose DEFAULTDEPTID matches no DEPTID are not
        ' listed. The joined COMID is what lets ShowEmployee filter by company.
        Dim sSql As String = "SELECT USERINFO.Badgenumber, USERINFO.SSN, USERINFO.Name, USERINFO.Gender, USERINFO.TITLE, USERINFO.BIRTHDAY, USERINFO.HIREDDAY, USERINFO.DEFAULTDEPTID, USERINFO.CardNo, USERINFO.OPHONE, USERINFO.FPHONE, USERINFO.PAGER, USERINFO.street, USERINFO.CITY, USERINFO.STATE, USERINFO.ZIP, USERINFO.MINZU, DEPARTMENTS.DEPTNAME, DEPARTMENTS.COMID "
        sSql &= "FROM USERINFO INNER JOIN DEPARTMENTS ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID"
        ' The badge number is sorted as a number, in each provider's own syntax, so that "10"
        ' comes after "9" and not before "2". Any other ConnType gets no ORDER BY.
        If My.Settings.ConnType = DB_ACCESS Then sSql &= " ORDER BY INT(USERINFO.Badgenumber)"
        If My.Settings.ConnType = DB_SQLSERVER Then sSql &= " ORDER BY CAST(USERINFO.Badgenumber AS bigint)"
        dtEmp = GetData(sSql)
        ShowEmployee()
    End Sub

    ''' <summary>
    ''' Shows the employees of the selected department, or of every department of the selected
    ''' company.
    ''' </summary>
    Private Sub ShowEmployee()
        If dtEmp Is Nothing Then
            DataGridView2.DataSource = Nothing
        Else
            ' A numeric node name is taken as a DEPTID and compared without quotes: node "5" gives
            ' "DEFAULTDEPTID = 5". Any other name is taken as a COMID: node "OUR" gives "COMID =
            ' 'OUR'".
            If _dpt = "" Then
                dtEmp.DefaultView.RowFilter = ""
            ElseIf Varmoduls.IsNumeric(_dpt) Then
                dtEmp.DefaultView.RowFilter = "DEFAULTDEPTID = " & _dpt
            Else
                dtEmp.DefaultView.RowFilter = "COMID = '" & _dpt.Replace("'", "''") & "'"
            End If
            DataGridView2.DataSource = dtEmp.DefaultView
        End If
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Try
            ' The filter key is the node's Name, which CallDp set to the COMID or DEPTID, not the
            ' text shown.
            _dpt = TreeView1.SelectedNode.Name
            ShowEmployee()
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    Private Sub EnableMenu()
        btadd.Enabled = True
        btedit.Enabled = True
        btdelete.Enabled = True
        btaccept.Enabled = False
        btcancel.Enabled = False
    End Sub

    Private Sub EDitEnable()
        btadd.Enabled = False
        btedit.Enabled = False
        btdelete.Enabled = False
        btaccept.Enabled = True
        btcancel.Enabled = True
    End Sub

    ''' <summary>
    ''' The badge number can be typed only when adding: it is the key other tables use.
    ''' </summary>
    Private Sub DataEnable(ByVal bValue As Boolean)
        For Each c As Control In TextFields()
            c.Enabled = bValue
        Next
        dtpBIRTHDAY.Enabled = bValue
        dtpHIREDDAY.Enabled = bValue
        cbDEPT.Enabled = bValue
        ' FagAction must be set before this is called. btadd_Click sets "ADD" first, so only
        ' adding opens the badge box.
        txtBadgenumber.Enabled = bValue And FagAction = "ADD"
        ' The tree and grid are locked while editing, so the selection cannot change under the
        ' record being edited.
        TreeView1.Enabled = Not bValue
        DataGridView2.Enabled = Not bValue
    End Sub

    ''' <summary>
    ''' The date pickers are left unchecked, so GetDate saves NULL unless the user ticks them.
    ''' </summary>
    Private Sub txtClear()
        txtBadgenumber.Text = ""
        For Each c As Control In TextFields()
            c.Text = ""
        Next
        dtpBIRTHDAY.Value = Date.Today
        dtpBIRTHDAY.Checked = False
        dtpHIREDDAY.Value = Date.Today
        dtpHIREDDAY.Checked = False
    End Sub

    ''' <summary>
    ''' This is the reverse of GetDate: DBNull shows today's date unchecked, and any other value is
    ''' shown and checked.
    ''' </summary>
    Private Sub SetDate(ByVal dtp As DateTimePicker, ByVal value As Object)
        If IsDBNull(value) Then
            dtp.Value = Date.Today
            dtp.Checked = False
        Else
            dtp.Value = CDate(value)
            dtp.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Only the date part is kept, so the time of day is dropped before saving.
    ''' </summary>
    Private Function GetDate(ByVal dtp As DateTimePicker) As Object
        If dtp.Checked Then Return dtp.Value.Date
        Return DBNull.Value
    End Function

    ''' <summary>
    ''' Selects a department by its DEPTID as text (DEFAULTDEPTID and DEPTID need not come back
    ''' as the same number type).
    ''' </summary>
    Private Sub SelectDept(ByVal sDept As String)
        ' Resetting to -1 first means a DEPTID that is not found leaves nothing selected, and
        ' btaccept then refuses to save.
        cbDEPT.SelectedIndex = -1
        If dtDept Is Nothing Then Exit Sub
        For i As Integer = 0 To dtDept.Rows.Count - 1
            ' The loop does not stop at a match, so if DEPTIDs repeated, the last match would win.
            If dtDept.Rows(i)("DEPTID").ToString = sDept Then cbDEPT.SelectedIndex = i
        Next
    End Sub

    Private Sub DataGridView2_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView2.SelectionChanged
        ' During add or edit, selection changes caused by rebinding do not overwrite what the user
        ' has typed.
        If FagAction <> "" Then Exit Sub
        Try
            If DataGridView2.CurrentRow Is Nothing Then Exit Sub
            ' The item is a DataRowView because the grid is bound to dtEmp.DefaultView.
            Dim drv As DataRowView = CType(DataGridView2.CurrentRow.DataBoundItem, DataRowView)
            txtBadgenumber.Text = drv("Badgenumber").ToString
            Dim c As Control() = TextFields()
            For i As Integer = 0 To c.Length - 1
                ' cbGender is filled through Text as well, just like the text boxes.
                c(i).Text = drv(TextCols(i)).ToString
            Next
            SetDate(dtpBIRTHDAY, drv("BIRTHDAY"))
            SetDate(dtpHIREDDAY, drv("HIREDDAY"))
            SelectDept(drv("DEFAULTDEPTID").ToString)
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' FagAction is set before DataEnable, so the badge box is enabled for the new record.
    ''' </summary>
    Private Sub btadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btadd.Click
        FagAction = "ADD"
        EDitEnable()
        DataEnable(True)
        txtClear()
        ' The department of the selected tree node is proposed.
        If Varmoduls.IsNumeric(_dpt) Then SelectDept(_dpt)
        txtBadgenumber.Focus()
    End Sub

    Private Sub btedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btedit.Click
        ' Editing needs a record loaded in the boxes. An empty badge box means no row has been
        ' shown.
        If txtBadgenumber.Text = "" Then
            MsgBox(txtPleasSelect, MsgBoxStyle.OkOnly, HeaderMsg)
            Exit Sub
        End If
        FagAction = "EDIT"
        EDitEnable()
        DataEnable(True)
    End Sub

    Private Sub btcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btcancel.Click
        FagAction = ""
        EnableMenu()
        DataEnable(False)
        ' Calling the handler directly, now that FagAction is empty, reloads the current row into
        ' the boxes and throws away unsaved edits.
        DataGridView2_SelectionChanged(Nothing, Nothing)
    End Sub

    Private Sub btdelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btdelete.Click
        If DataGridView2.SelectedRows.Count = 0 Then
            MsgBox(txtPleasSelect, MsgBoxStyle.OkOnly, HeaderMsg)
            Exit Sub
        End If
        Try
            If MsgBox(txtDeletNow, MsgBoxStyle.OkCancel, HeaderMsg) = MsgBoxResult.Ok Then
                MDIParentmain.ConnectDB()
                For Each row As DataGridViewRow In DataGridView2.SelectedRows
                    ' One DELETE is sent for each selected row, keyed on cell 0, the badge number.
                    ' OLE DB binds ? placeholders by position.
                    Dim cmd As New OleDbCommand("DELETE FROM USERINFO WHERE Badgenumber=?", clsConn.DBConn)
                    cmd.Parameters.AddWithValue("?", row.Cells(0).Value.ToString)
                    cmd.ExecuteNonQuery()
                Next
                ' Reloading keeps the current _dpt filter, so the list stays on the same tree
                ' node.
                txtClear()
                CallEmployee()
            End If
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        ' The connection is closed whether the delete succeeds, fails or is cancelled.
        MDIParentmain.DisConnectDB()
    End Sub

    Private Sub btaccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btaccept.Click
        ' In EDIT mode the badge box is locked, so this is the badge of the loaded row, which is
        ' then used as the WHERE key.
        Dim sBadge As String = txtBadgenumber.Text.Trim
        ' Lists sort the badge number as a number and devices use it as the enroll number.
        If Not Varmoduls.IsNumeric(sBadge) Then
            MsgBox("Please enter a numeric ID", MsgBoxStyle.OkOnly, HeaderMsg)
            Exit Sub
        End If
        ' SelectedValue is Nothing when SelectDept found no match or the user cleared the combo.
        If cbDEPT.SelectedValue Is Nothing Then
            MsgBox(txtPleasSelect, MsgBoxStyle.OkOnly, HeaderMsg)
            Exit Sub
        End If
        Try
            MDIParentmain.ConnectDB()
            Dim cmd As OleDbCommand
            Select Case FagAction
                Case "ADD"
                    ' The duplicate check runs before the insert. On a match, the connection is
                    ' closed here, because Exit Sub skips the close at the end.
                    cmd = New OleDbCommand("SELECT COUNT(*) FROM USERINFO WHERE Badgenumber=?", clsConn.DBConn)
                    cmd.Parameters.AddWithValue("?", sBadge)
                    If CInt(cmd.ExecuteScalar()) > 0 Then
                        MsgBox("This ID already exists", MsgBoxStyle.OkOnly, HeaderMsg)
                        MDIParentmain.DisConnectDB()
                        Exit Sub
                    End If
                    ' privilege 0 is a normal user; the lists read it as a number.
                    cmd = New OleDbCommand("INSERT INTO USERINFO(Badgenumber," & String.Join(",", TextCols) & ",BIRTHDAY,HIREDDAY,DEFAULTDEPTID,privilege) VALUES(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", clsConn.DBConn)
                    ' Parameters are added in placeholder order: the badge, 13 text values, 2
                    ' dates, the department and the privilege, 18 in all for the 18 ? marks.
                    cmd.Parameters.AddWithValue("?", sBadge)
                    For Each c As Control In TextFields()
                        cmd.Parameters.AddWithValue("?", c.Text.Trim)
                    Next
                    ' The type is set to Date explicitly, so the same parameter can carry either a
                    ' date or the DBNull from GetDate.
                    cmd.Parameters.Add("?", OleDbType.Date).Value = GetDate(dtpBIRTHDAY)
                    cmd.Parameters.Add("?", OleDbType.Date).Value = GetDate(dtpHIREDDAY)
                    cmd.Parameters.AddWithValue("?", CInt(cbDEPT.SelectedValue))
                    cmd.Parameters.AddWithValue("?", 0)
                    cmd.ExecuteNonQuery()
                    MsgBox(txtSaveok, , HeaderMsg)
                Case "EDIT"
                    ' Join with "=?," and a closing "=?" turns {"SSN","Name"} into "SSN=?,Name=?".
                    ' The badge appears only in the WHERE clause and is added last.
                    cmd = New OleDbCommand("UPDATE USERINFO SET " & String.Join("=?,", TextCols) & "=?,BIRTHDAY=?,HIREDDAY=?,DEFAULTDEPTID=? WHERE Badgenumber=?", clsConn.DBConn)
                    For Each c As Control In TextFields()
                        cmd.Parameters.AddWithValue("?", c.Text.Trim)
                    Next
                    cmd.Parameters.Add("?", OleDbType.Date).Value = GetDate(dtpBIRTHDAY)
                    cmd.Parameters.Add("?", OleDbType.Date).Value = GetDate(dtpHIREDDAY)
                    cmd.Parameters.AddWithValue("?", CInt(cbDEPT.SelectedValue))
                    cmd.Parameters.AddWithValue("?", sBadge)
                    cmd.ExecuteNonQuery()
                    MsgBox(txtSuccess, , HeaderMsg)
            End Select
            ' After a save, the form goes back to browse mode and reloads dtEmp, so the grid shows
            ' the new or changed row.
            FagAction = ""
            EnableMenu()
            DataEnable(False)
            CallEmployee()
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        MDIParentmain.DisConnectDB()
    End Sub
End Class
