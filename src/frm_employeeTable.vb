' Shows a company and department tree, the employees of the selected node, and the shift-run
' assignments of one selected employee. Loading builds the tree from COMPANY and DEPARTMENTS and
' stores the selected node's key in _dpt; SearchEmployee then filters USERINFO by that key. When
' exactly one employee row is selected, VUserOfRun binds that badge's USER_OF_RUN rows to
' Timeview; with none or several selected, Timeview is cleared. The toolbar opens
' Gardezo_Optionshift for the selected badges or deletes their assignments, and Timeview's delete
' column removes a single assignment. Button1 narrows the loaded assignments by date without
' querying the database again.
Imports System.Data.OleDb
Imports System.Globalization
Public Class frm_employeeTable
#Region "Varible"
    ''' <summary>
    ''' Badge number of the single selected employee, set in DataGridView2_SelectionChanged and
    ''' passed to VUserOfRun.
    ''' </summary>
    Dim IDUser As String
#End Region

#Region "FUNCTION"
    Private Sub frm_employeeTable_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Each setup step has its own Try, so a failure in one (for example a missing column
        ' index) is logged and the later steps still run.
        Try
            Me.Timeview.AutoGenerateColumns = False
            Me.DataGridView2.AutoGenerateColumns = False
            Me.Text = m101
            Me.TabControl1.TabPages(0).Text = m221
            Me.TabControl2.TabPages(0).Text = m222
            Me.ToolStripButton1.Text = m117
            Me.ToolStripButton41.Text = m219
            Me.ToolbtDeleteLog1.Text = m220
            Me.Label1.Text = m111
            Me.Label2.Text = m112

            Me.Button1.Text = m120
            Me.btdelete.Text = m274
            Me.DataGridView2.Columns(0).HeaderText = m159
            Me.DataGridView2.Columns(1).HeaderText = m223
            Me.DataGridView2.Columns(2).HeaderText = m160
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            Me.Top = 0
            Me.Left = 0
            Me.Dock = DockStyle.Fill

        Catch ex As Exception
            ErrorLog(ex)
        End Try

        Try
            DepartmenNode()
            ' The node Name is the key given in DepartmenNode: COMID for a company node, DEPTID
            ' for a department node. SearchEmployee relies on this to choose its filter.
            _dpt = Me.TreeView1.SelectedNode.Name.ToString
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try

            ' Must run after _dpt is set above, because the employee query is built from it.
            CallEmployee()

        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            With Timeview
                .Columns(0).HeaderText = m102
                .Columns(1).HeaderText = m111
                .Columns(2).HeaderText = m112
                .Columns(3).HeaderText = m274
            End With

        Catch ex As Exception
            ErrorLog(ex)
        End Try
        MDIParentmain.DisConnectDB()

    End Sub
    Public Sub DepartmenNode()
        Try
            Dim N As Integer = 0
            Dim ds As DataSet
            Dim Cmanage, strsql, dept As String
            Dim node As New TreeNode
            Try

                Me.TreeView1.Nodes.Clear()

            Catch ex As Exception
                ErrorLog(ex)
            End Try
            Try
                Me.TreeView1.ImageList = Me.ImageList1
            Catch ex As Exception

            End Try

            strsql = " SELECT  COMID, COMNAMETH"
            strsql = strsql & " FROM COMPANY"
            ds = GetDataDS(strsql, "", Nothing)
            Dim tTnode As New TreeNode
            If ds.Tables(0).Rows.Count <> 0 Then
                ' Moves the COMPANY row with COMID 'OUR' to the top. Its values are copied into a
                ' new row, the original is removed and the copy is inserted at index 0. If no such
                ' row exists, dr(0) raises, the outer Catch logs it and no nodes are added.
                Dim dr = ds.Tables(0).Select("COMID = 'OUR'")
                Dim newdr As DataRow = ds.Tables(0).NewRow()
                newdr.ItemArray = dr(0).ItemArray
                ds.Tables(0).Rows.Remove(dr(0))
                ds.Tables(0).Rows.InsertAt(newdr, 0)
                For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                    ' Node key is COMID and text is COMNAMETH, with image 0 both unselected and
                    ' selected.
                    Me.TreeView1.Nodes.Add(ds.Tables(0).Rows(i).Item("COMID").ToString, ds.Tables(0).Rows(i).Item("COMNAMETH").ToString, 0, 0)

                    Try
                        strsql = " SELECT     COMPANY.COMID, COMPANY.COMNAMETH, DEPARTMENTS.DEPTID, DEPARTMENTS.DEPTNAME, DEPARTMENTS.SUPDEPTID"
                        strsql = strsql & " FROM COMPANY INNER JOIN"
                        strsql = strsql & "   DEPARTMENTS ON COMPANY.COMID = DEPARTMENTS.COMID"
                        ' Single quotes in COMID are doubled so the value stays inside the SQL
                        ' string literal.
                        strsql = strsql + "  WHERE  DEPARTMENTS.COMID ='" & Replace(ds.Tables(0).Rows(i).Item("COMID").ToString, "'", "''") & "' order by DEPARTMENTS.DEPTID asc"
                        Dim Tdept As DataSet = GetDataDS(strsql, "", Nothing)


                        If Tdept.Tables(0).Rows.Count <> 0 Then
                            For ii As Integer = 0 To Tdept.Tables(0).Rows.Count - 1

                                ' Nodes(i) is the company node added in this same pass, because
                                ' nodes and rows are added in the same order. Department nodes use
                                ' DEPTID as key, image 1 unselected and image 2 selected.
                                Me.TreeView1.Nodes(i).Nodes.Add(Tdept.Tables(0).Rows(ii).Item("DEPTID").ToString, Tdept.Tables(0).Rows(ii).Item("DEPTNAME").ToString, 1, 2)


                            Next
                        End If
                    Catch ex As Exception

                        ' A failed department query leaves only this company without children; the
                        ' loop continues with the next company.
                        ErrorLog(ex)
                    End Try


                Next i
                Me.TreeView1.ExpandAll()
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Binds Timeview to every assignment of the badge, ordered by STARTDATE, and returns no value.
    ''' Timeview_DataBindingComplete then colours the rows that cover today.
    ''' </summary>
    Private Function VUserOfRun(ByVal IDUser As String) As String
        Try
            Dim ssql As String = ""
            ssql += "SELECT USER_OF_RUN.ID, USER_OF_RUN.Badgenumber, USER_OF_RUN.STARTDATE, USER_OF_RUN.ENDDATE, NUM_RUN.NAME "
            ssql += "FROM NUM_RUN INNER JOIN USER_OF_RUN ON NUM_RUN.NUM_RUNID = USER_OF_RUN.NUM_OF_RUN_ID "
            ssql += "WHERE USER_OF_RUN.Badgenumber = '" & Replace(IDUser, "'", "''") & "' ORDER BY USER_OF_RUN.STARTDATE"
            Timeview.DataSource = GetData(ssql)
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Function
    ''' <summary>
    ''' Returns NUM_OF_RUN_ID of the first assignment for USERID whose STARTDATE..ENDDATE range
    ''' covers dt, or 0 if none does. Dates are written as invariant yyyy/MM/dd inside # delimiters.
    ''' IDUser is placed unquoted, so it must be numeric text.
    ''' </summary>
    Private Function ChekIDVUserOfRun(ByVal dt As Date, ByVal IDUser As String) As Integer
        Try
            Dim ssql As String
            ssql = ""
            ssql = "SELECT     USER_OF_RUN.NUM_OF_RUN_ID, USER_OF_RUN.STARTDATE, USER_OF_RUN.ENDDATE, USER_OF_RUN.USERID"
            ssql += "  FROM         USER_OF_RUN INNER JOIN" _
                  & "  NUM_RUN_DEIL ON USER_OF_RUN.NUM_OF_RUN_ID = NUM_RUN_DEIL.NUM_RUNID"
            ssql += " WHERE USER_OF_RUN.USERID=(" & IDUser & ") and USER_OF_RUN.STARTDATE <=#" & dt.ToString("yyyy/MM/dd", CultureInfo.InvariantCulture) & "# and USER_OF_RUN.ENDDATE >=#" & dt.ToString("yyyy/MM/dd", CultureInfo.InvariantCulture) & "#"

            Dim adp As New OleDbDataAdapter(ssql, clsConn.DBConn)
            Dim ds As New DataSet
            adp.Fill(ds, "Tdp")
            Dim ch As New TreeNode
            If ds.Tables(0).Rows.Count <> 0 Then
                Return CInt(ds.Tables(0).Rows.Item(0).Item("NUM_OF_RUN_ID").ToString)
            Else
                Return 0
            End If

        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Function
    ''' <summary>
    ''' Counts NUM_RUN_DEIL rows for the run Nrun on day SDAYS = dt. COUNT(*) yields one row, so the
    ''' result is that count. CInt(Nrun) raises on non-numeric text, which is caught and logged.
    ''' </summary>
    Private Function CheckNum_Run_DTL(ByVal Nrun As String, ByVal dt As Integer) As Integer
        Try
            Dim strsql As String
            strsql = " SELECT COUNT(*) AS v"
            strsql += " FROM  NUM_RUN_DEIL WHERE NUM_RUNID=" & CInt(Nrun) & " And SDAYS=" & dt & ""
            Dim adp As New OleDbDataAdapter(strsql, clsConn.DBConn)
            Dim ds As New DataSet
            adp.Fill(ds, "Tdp")
            If ds.Tables(0).Rows.Count <> 0 Then
                Return CInt(ds.Tables(0).Rows.Item(0).Item(0))
            Else
                Return 0
            End If
        Catch ex As Exception

            ErrorLog(ex)
        End Try
    End Function

    ''' <summary>
    ''' Clearing DataSource first forces the grid to rebind fully; any exception here is swallowed
    ''' without logging.
    ''' </summary>
    Private Sub CallEmployee()
        Try
            DataGridView2.DataSource = Nothing

            SearchEmployee()

        Catch ex As Exception
        End Try
    End Sub
    Private Sub SearchEmployee()


        Try

            Dim strsql As String

            strsql = ""
            Try
                MDIParentmain.ConnectDB()
            Catch ex As Exception
            End Try
            strsql = "SELECT USERINFO.Badgenumber, USERINFO.SSN, USERINFO.Name "
            strsql += "FROM (USERINFO INNER JOIN DEPARTMENTS ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID) INNER JOIN COMPANY ON DEPARTMENTS.COMID = COMPANY.COMID "
            ' A numeric key means a department node, so that DEPTID is matched directly (key 12
            ' gives WHERE DEFAULTDEPTID= 12). Any other key is treated as a COMID and expands to
            ' all of that company's departments.
            If Varmoduls.IsNumeric(_dpt) = True Then
                strsql = strsql & "WHERE DEFAULTDEPTID= " & _dpt

            Else
                strsql = strsql & "WHERE DEFAULTDEPTID IN ((SELECT DEPTID FROM DEPARTMENTS WHERE COMID='" & Replace(_dpt, "'", "''") & "'))"
            End If
            ' Badge numbers are text, so they are cast for numeric order (2 before 10), using the
            ' syntax of the configured database; other connection types get no ORDER BY.
            If My.Settings.ConnType = DB_ACCESS Then
                strsql = strsql + " ORDER BY INT(USERINFO.Badgenumber)"
            End If
            If My.Settings.ConnType = DB_SQLSERVER Then
                strsql = strsql + " ORDER BY CAST(USERINFO.Badgenumber AS bigint)"

            End If

            DataGridView2.DataSource = GetData(strsql)
            MDIParentmain.DisConnectDB()
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    Private Function CallUSEROFRUM(ByVal _bad As String) As String
        Try
            Dim strsql As String = ""
            Try
                MDIParentmain.ConnectDB()
            Catch ex As Exception
            End Try
            strsql = " SELECT *"
            strsql += " FROM NUM_RUN INNER JOIN USER_OF_RUN ON NUM_RUN.NUM_RUNID = USER_OF_RUN.NUM_OF_RUN_ID"
            strsql += " WHERE USER_OF_RUN.Badgenumber='" & Replace(_bad.Trim, "'", "''") & "'"
            strsql += " AND (USER_OF_RUN.STARTDATE <= @param1 AND @param1 <= USER_OF_RUN.ENDDATE)"

            Dim dic As New Dictionary(Of String, Object)

            dic.Add("@param1", Date.Now.Date)

            Dim Datasets As DataSet = GetDataWithDateDS(strsql, dic, "", Nothing)

            Dim ch As New TreeNode
            If Datasets IsNot Nothing Then
                If Datasets.Tables(0).Rows.Count <> 0 Then
                    Try
                        Return Datasets.Tables(0).Rows.Item(0).Item("NAME").ToString
                    Catch ex As Exception
                        Return ""
                    End Try

                Else
                    Return ""
                End If
            Else
                Return ""
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Function
    ''' <summary>
    ''' Key of the tree node last selected; see the comment in the Load handler for its two forms.
    ''' </summary>
    Dim _dpt As String
    ''' <summary>
    ''' Each node selection updates _dpt and reloads the employee grid for that company or
    ''' department.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterSelect
        Try
            _dpt = ""
            _dpt = Me.TreeView1.SelectedNode.Name
        Catch ex As Exception
        End Try
        Try
            CallEmployee()

        Catch ex As Exception

            ErrorLog(ex)
        End Try
        MDIParentmain.DisConnectDB()

    End Sub
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            Dim s As String = ""
            Try
                For i As Integer = 0 To Me.DataGridView2.SelectedRows.Count - 1

                    ' Builds a quoted, comma-separated badge list: selected badges 101 and 205
                    ' give "'101','205',", and the trailing comma is cut below.
                    s += "'" & Me.DataGridView2.SelectedRows(i).Cells(0).Value.ToString & "',"

                Next


                If Not String.IsNullOrEmpty(s) Then
                    s = s.Substring(0, s.Length - 1)
                End If
            Catch ex As Exception

            End Try
            If String.IsNullOrEmpty(s) Then
                MsgBox(txtPleasSelect, MsgBoxStyle.OkOnly, HeaderMsg)
            Else

                ' The badge list is handed to the dialog through SidEm; the dialog runs modally
                ' before the refresh below.
                Dim gardezo As New Gardezo_Optionshift
                gardezo.SidEm = s
                gardezo.ShowDialog()
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            ' Reloads the assignment view after the dialog closes, since the dialog may have
            ' changed this employee's runs.
            DataGridView2_SelectionChanged(Nothing, Nothing)

        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()

        End Try
        MDIParentmain.DisConnectDB()
    End Sub
    Private Sub btdelete_Click(sender As Object, e As EventArgs) Handles btdelete.Click

        Dim _s As String = ""
        For i As Integer = 0 To Me.DataGridView2.SelectedRows.Count - 1

            ' Same list as in ToolStripButton1_Click, with quotes in badges doubled for the IN
            ' clause.
            _s += "'" & Replace(Me.DataGridView2.SelectedRows(i).Cells(0).Value.ToString, "'", "''") & "',"

        Next


        If Not String.IsNullOrEmpty(_s) Then
            _s = _s.Substring(0, _s.Length - 1)
        End If
        Try

            Dim ssql As String = ""
            ' Removes every assignment of all selected employees at once, with no confirmation.
            ssql = "Delete From USER_OF_RUN Where Badgenumber IN (" & _s & ")"
            SetValue(ssql)

        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            CallEmployee()
            ' Timeview is emptied because the assignments it showed were just deleted.
            Me.Timeview.DataSource = Nothing

        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        MDIParentmain.DisConnectDB()
    End Sub
    Private Sub Timeview_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Timeview.CellMouseClick

        ' Column 3 is the delete column (its header is set from m274 at load); row index -1 is the
        ' header, which is ignored.
        If e.ColumnIndex = 3 AndAlso e.RowIndex >= 0 Then
            ' Cell 4 holds the assignment's ID, which is placed unquoted in the DELETE below.
            Dim runId As String = CStr(Timeview.Rows(e.RowIndex).Cells(4).Value)

            If SetValue("DELETE FROM USER_OF_RUN WHERE ID=" & runId) Then
                ' BeginInvoke defers the refresh until this click handler returns, so Timeview is
                ' not rebound while its own mouse event is still running.
                Me.BeginInvoke(New EventHandler(AddressOf DataGridView2_SelectionChanged), Nothing, EventArgs.Empty)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Marks in orange each row whose inclusive start..end range contains today. For example, start
    ''' day 1, end day 10 and today day 5 gives orange. Cells 1 and 2 must hold dates for CDate.
    ''' </summary>
    Private Sub Timeview_DataBindingComplete(ByVal sender As Object, ByVal e As DataGridViewBindingCompleteEventArgs) Handles Timeview.DataBindingComplete
        For Each row As DataGridViewRow In Timeview.Rows


            Dim dtst As Date = CDate(row.Cells(1).Value)
            Dim dtend As Date = CDate(row.Cells(2).Value)

            If Date.Now.Date >= dtst And Date.Now.Date <= dtend Then
                row.DefaultCellStyle.BackColor = Color.Orange
            End If
        Next

    End Sub

#End Region

    Private Sub ToolStripButton41_Click(sender As Object, e As EventArgs) Handles ToolStripButton41.Click
        ' SelectAll selects several rows, so the refresh call clears Timeview.
        Me.DataGridView2.SelectAll()
        DataGridView2_SelectionChanged(Nothing, Nothing)
    End Sub

    Private Sub ToolbtDeleteLog1_Click(sender As Object, e As EventArgs) Handles ToolbtDeleteLog1.Click
        ' With no selection, the refresh call clears Timeview and resets txtname.
        Me.DataGridView2.ClearSelection()
        DataGridView2_SelectionChanged(Nothing, Nothing)
    End Sub

    Private Sub DataGridView2_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView2.SelectionChanged
        Try
            With Me.DataGridView2
                ' Details appear only when exactly one employee is selected; zero or several show
                ' "---".
                If .SelectedRows.Count > 1 Or .SelectedRows.Count = 0 Then
                    Me.Timeview.DataSource = Nothing
                    Me.txtname.Text = "---"
                Else
                    Me.IDUser = .SelectedRows(0).Cells(0).Value.ToString
                    VUserOfRun(Me.IDUser)
                    MDIParentmain.DisConnectDB()
                    ' Labels from m159, m223 and m160 are paired with badge, SSN and name, from
                    ' cells 0, 1 and 2.
                    Dim _s As String = m159 & " :     {0}              " & m223 & " :     {1}              " & m160 & " :     {2}"
                    Me.txtname.Text = String.Format(_s, Me.IDUser, .SelectedRows(0).Cells(1).Value.ToString, .SelectedRows(0).Cells(2).Value.ToString)

                End If
            End With

        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    Private Sub Timeview_SelectionChanged(sender As Object, e As EventArgs) Handles Timeview.SelectionChanged
        ' Any selection in Timeview is cleared at once, so rows never stay highlighted over their
        ' orange status colour.
        Me.Timeview.ClearSelection()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' Filters the already-loaded table through its DefaultView with inclusive bounds. Dates
        ' are written as en-US MM/dd/yyyy inside #, as DataView RowFilter expects, and the
        ' picker's time of day is dropped by the format.
        Dim filterStr As String = String.Format("STARTDATE >= #{0}# AND STARTDATE <= #{1}#", DateTimePicker1.Value.ToString("MM/dd/yyyy", New CultureInfo("en-US")), DateTimePicker2.Value.ToString("MM/dd/yyyy", New CultureInfo("en-US")))
        If Timeview.DataSource IsNot Nothing Then
            ' DataSource must be a DataTable for this cast. When Timeview is unbound, the button
            ' does nothing.
            CType(Timeview.DataSource, DataTable).DefaultView.RowFilter = filterStr
        End If

    End Sub
    Dim RsetThread As Boolean
End Class
