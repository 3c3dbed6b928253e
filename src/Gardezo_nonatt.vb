''' <summary>
''' A form for adding and removing check-in/out records for one employee, all stored in CHECKINOUT
''' with sn set to "U". On load it builds a company-to-department tree. Picking a tree node lists
''' that node's employees, and picking an employee lists their "U" records. The add button inserts
''' one record through the Zkmodule field, and the delete button removes the selected records by
''' their times. The query paths call MDIParentmain.ConnectDB and the handlers call DisConnectDB
''' when they finish, so the connection is shared and reopened per action.
''' </summary>
Public Class Gardezo_nonatt
    ''' <summary>
    ''' The Zkmodule instance is used only by ButonAdd_Click, to insert a record.
    ''' </summary>
    Dim Zmodul As New Zkmodule

    ''' <summary>
    ''' Each stage has its own Try, so a failure while setting captions still lets the tree and the
    ''' employee list load. CallDp must run first, because SearchEmployee reads the name of the
    ''' tree's selected node.
    ''' </summary>
    Private Sub Gardezo_nonatt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try             '===ภาษา
            Me.Text = m132  'เพิ่มการบันทึกเวลาทำงาน พนักงานลืมลงเวลาเข้าออก
            Me.Label1.Text = m133  '    สถานะ
            Me.Label2.Text = m134 'เครื่อง
            Me.ButonAdd.Text = m217  'บันทึก
            Me.ButonDel.Text = m218  'ยกเลิก
            Me.Label3.Text = m202  'สถานะ
            Me.DataGridView2.Columns(0).HeaderText = m223 'รหัส
            Me.DataGridView2.Columns(1).HeaderText = m202 'ชื่อ-นามสกุล/สถานะ
            Me.DataGridView1.Columns(0).HeaderText = m223  'รหัส
            Me.DataGridView1.Columns(1).HeaderText = m202  'ชื่อ-นามสกุล/สถานะ
        Catch ex As Exception
            ErrorLog(ex)
        End Try

        Try
            Call CallDp()
            Call SearchEmployee(Me.TreeView1.SelectedNode.Name.ToString)
        Catch ex As Exception
            ErrorLog(ex)
        End Try

        Try
            ' Selecting the first status entry gives CheckINOut a defined text before the user
            ' changes anything.
            txtstatus.SelectedIndex = 0
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        ' SearchEmployee opened the connection, and it is closed here after the first load.
        Call MDIParentmain.DisConnectDB()
    End Sub

    ''' <summary>
    ''' Reads COMPANY and DEPARTMENTS once each, then filters departments per company in memory
    ''' rather than querying per company. Company nodes get image 0. Department nodes get image 1,
    ''' or image 2 when selected.
    ''' </summary>
    Private Sub CallDp()

        TreeView1.Nodes.Clear()

        TreeView1.ImageList = ImageList1

        Dim sSQL As String
        Dim dtc As DataTable
        Dim dtd As DataTable

        sSQL = "SELECT * FROM COMPANY"
        dtc = GetData(sSQL)

        sSQL = "SELECT * FROM DEPARTMENTS"
        dtd = GetData(sSQL)

        Dim dtrType() As DataRow
        ' Moves the company whose COMID is 'OUR' to the top of the tree. Its values are copied
        ' into a new row, the original is removed, and the copy is inserted at index 0. If no such
        ' row exists, dtrType(0) throws and Load logs the error.
        dtrType = dtc.Select("COMID = 'OUR'")
        Dim newRow As DataRow = dtc.NewRow
        newRow.ItemArray = dtrType(0).ItemArray
        dtc.Rows.Remove(dtrType(0))
        ' insert at index
        dtc.Rows.InsertAt(newRow, 0)

        For Each dtr As DataRow In dtc.Rows
            Dim nodeRoot As New TreeNode
            nodeRoot.Text = dtr("COMNAMETH")
            ' A company node's Name is its COMID, and a department node's Name is its DEPTID.
            ' SearchEmployee tells the two apart by whether the name is numeric.
            nodeRoot.Name = dtr("COMID")
            nodeRoot.ImageIndex = 0
            nodeRoot.SelectedImageIndex = 0
            Dim dtrChild() As DataRow
            dtrChild = dtd.Select("COMID ='" & dtr("COMID") & "'")
            For Each dtrC As DataRow In dtrChild
                Dim nodeChild As New TreeNode
                nodeChild.Text = dtrC("DEPTNAME")
                nodeChild.Name = dtrC("DEPTID")
                nodeChild.ImageIndex = 1
                nodeChild.SelectedImageIndex = 2
                nodeRoot.Nodes.Add(nodeChild)
            Next
            TreeView1.Nodes.Add(nodeRoot)
        Next

        Me.TreeView1.ExpandAll()


    End Sub

#Region "Add DepartmenTree"
    ''' <summary>
    ''' Builds the same tree with one joined query per company, listing departments in ascending
    ''' DEPTID order. Departments attach through Nodes(index), which lines up with the company row
    ''' index because the tree is cleared first and companies are added in row order.
    ''' </summary>
    Sub DepartmenNode()
        Try
            Dim indexNode As Integer = 0
            Dim nodex As New TreeNode

            Try
                TreeView1.Nodes.Clear()
            Catch ex As Exception
                ErrorLog(ex)
            End Try

            Try

                'ถ้าสงใช้ imageList รูป ให้ใส่บรรทัดนี้ด้วย
                TreeView1.ImageList = ImageList1

            Catch ex As Exception
                ErrorLog(ex)
            End Try

            Dim _sql As String

            'Edit 18-12-2013
            _sql = " SELECT  COMID, COMNAMETH"
            _sql += " FROM COMPANY"

            Dim da As OleDb.OleDbDataAdapter
            da = New OleDb.OleDbDataAdapter(_sql, clsConn.DBConn)
            Dim ds As New DataSet
            da.Fill(ds, "Tdp")

            Dim dvMain As New TreeNode
            If ds.Tables(0).Rows.Count <> 0 Then
                For index As Integer = 0 To ds.Tables(0).Rows.Count - 1
                    'Add Company Node
                    TreeView1.Nodes.Add(ds.Tables(0).Rows(index).Item("COMID").ToString, ds.Tables(0).Rows(index).Item("COMNAMETH").ToString, 0, 0)

                    Try

                        'Edit 18-12-2013
                        _sql = " SELECT     COMPANY.COMID, COMPANY.COMNAMETH, DEPARTMENTS.DEPTID, DEPARTMENTS.DEPTNAME, DEPARTMENTS.SUPDEPTID"
                        _sql += " FROM COMPANY INNER JOIN"
                        _sql += "   DEPARTMENTS ON COMPANY.COMID = DEPARTMENTS.COMID"
                        ' Doubling single quotes keeps a COMID that contains a quote inside the
                        ' SQL string literal.
                        _sql += "  WHERE  DEPARTMENTS.COMID ='" & ds.Tables(0).Rows(index).Item("COMID").ToString.Replace("'", "''") & "' order by DEPARTMENTS.DEPTID asc"

                        Dim da_dp As OleDb.OleDbDataAdapter
                        da_dp = New OleDb.OleDbDataAdapter(_sql, clsConn.DBConn)
                        Dim ds_dp As New DataSet
                        da_dp.Fill(ds_dp, "Tdp")

                        If ds_dp.Tables(0).Rows.Count <> 0 Then
                            For index_dp As Integer = 0 To ds_dp.Tables(0).Rows.Count - 1
                                'Add Department Node
                                TreeView1.Nodes(index).Nodes.Add(ds_dp.Tables(0).Rows(index_dp).Item("DEPTID").ToString, ds_dp.Tables(0).Rows(index_dp).Item("DEPTNAME").ToString, 1, 2)
                            Next
                        End If
                    Catch ex As Exception
                        ErrorLog(ex)
                    End Try

                Next
                TreeView1.ExpandAll()
            End If

        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Fills DataGridView2 with badge and name for the selected node. A numeric name filters on one
    ''' department, so "3" gives "WHERE DEFAULTDEPTID= 3". Any other name, such as "OUR", selects
    ''' every department with that COMID through a subquery. It opens the connection but leaves
    ''' closing it to its callers.
    ''' </summary>
    Private Function SearchEmployee(ByVal sDept As String) As Boolean
        Try
            Dim dtData As DataSet
            Dim sSQL As String = ""
            Try
                Call MDIParentmain.ConnectDB()
            Catch ex As Exception
            End Try

            Try
                Me.DataGridView2.Rows.Clear()
            Catch ex As Exception
            End Try

            sSQL = "SELECT USERINFO.Badgenumber,USERINFO.Name "
            sSQL &= "FROM USERINFO INNER JOIN DEPARTMENTS ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID "

            If IsNumeric(sDept) Then
                sSQL &= "WHERE DEFAULTDEPTID= " & sDept
            Else
                sSQL &= "WHERE DEFAULTDEPTID IN ((SELECT DEPTID FROM DEPARTMENTS WHERE COMID='" & Replace(sDept, "'", "''") & "'))"
            End If
            ' Ordering casts the badge to a number so that badge 10 sorts after 9, not after 1.
            ' The cast syntax differs between Access and SQL Server, and any other ConnType gets
            ' no ORDER BY.
            If My.Settings.ConnType = DB_ACCESS Then '//1=sql,0=access 
                sSQL &= " ORDER BY INT(USERINFO.Badgenumber)"
            ElseIf My.Settings.ConnType = DB_SQLSERVER Then
                sSQL &= " ORDER BY CAST(USERINFO.Badgenumber AS bigint)"
            End If

            dtData = GetDataDS(sSQL, "", Nothing)

            If dtData.Tables(0).Rows.Count <> 0 Then
                For i As Integer = 0 To dtData.Tables(0).Rows.Count - 1
                    Me.DataGridView2.Rows.Add()
                    ' CLng requires a numeric badge. A non-numeric one throws and is logged,
                    ' leaving the rows added so far.
                    Me.DataGridView2.Item(0, Me.DataGridView2.Rows.Count - 1).Value = CLng(dtData.Tables(0).Rows(i).Item("Badgenumber"))
                    Me.DataGridView2.Item(1, Me.DataGridView2.Rows.Count - 1).Value = dtData.Tables(0).Rows(i).Item("Name").ToString
                Next
                Me.DataGridView2.Columns(0).HeaderText = m223 'รหัส
                Me.DataGridView2.Columns(1).HeaderText = m202 'ชื่อ-นามสกุล/สถานะ
            Else
                DataGridView2.DataSource = Nothing
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Function

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Try
            Call SearchEmployee(Me.TreeView1.SelectedNode.Name.ToString)
            Call MDIParentmain.DisConnectDB()
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Maps the status text to a record direction. The two Thai labels and "CIn"/"COut" give "I" or
    ''' "O". Any other text, including an empty one, gives "I".
    ''' </summary>
    Private Function CheckINOut(ByVal vSt As String) As String
        Try
            Select Case vSt
                Case "เข้า"
                    Return "I"
                Case "ออก"
                    Return "O"
                Case "CIn"
                    Return "I"
                Case "COut"
                    Return "O"
                Case Else
                    Return "I"
            End Select
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Function

    ''' <summary>
    ''' Copies the clicked employee's badge and name into the text boxes, then lists only that
    ''' employee's "U" records. Clicking a header gives RowIndex -1, which throws and is logged.
    ''' </summary>
    Private Sub DataGridView2_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView2.CellMouseClick
        Try
            With Me.DataGridView2
                Me.txtID.Text = .Rows(e.RowIndex).Cells(0).Value
                Me.txtname.Text = .Rows(e.RowIndex).Cells(1).Value
                Me.DataGridView1.Rows.Clear()
            End With

            Call MDIParentmain.ConnectDB()

            Dim strsql As String
            Dim dsfind As DataSet
            Dim i As Integer
            strsql = ""

            strsql = "SELECT Badgenumber,CHECKTIME FROM CHECKINOUT"
            ' Badgenumber is matched as quoted text, with quotes doubled.
            strsql = strsql & " Where Badgenumber='" & Me.txtID.Text.Replace("'", "''") & "' and sn='U'"

            dsfind = GetDataDS(strsql, "", Nothing)
            If dsfind.Tables(0).Rows.Count > 0 Then

                For i = 0 To dsfind.Tables(0).Rows.Count - 1
                    DataGridView1.Rows.Add()
                    Me.DataGridView1.Item(0, Me.DataGridView1.Rows.Count - 1).Value = dsfind.Tables(0).Rows(i)("Badgenumber").ToString
                    Me.DataGridView1.Item(1, Me.DataGridView1.Rows.Count - 1).Value = CDate(dsfind.Tables(0).Rows(i)("checktime"))
                Next

            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Call MDIParentmain.DisConnectDB()
    End Sub

    ''' <summary>
    ''' The record time combines the date from DateTimePicker1 with the time from DateTimePicker2.
    ''' If merging fails, the error is logged and sd keeps its default DateTime value.
    ''' </summary>
    Private Sub ButonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButonAdd.Click
        If Me.txtID.Text.Trim = "" Then
            MsgBox("Please Select Employee ID.", MsgBoxStyle.OkOnly, HeaderMsg) 'Please Select Employee ID.
            Exit Sub
        End If

        Dim sd As DateTime
        Try
            sd = MergeTime(Me.DateTimePicker1.Value, Me.DateTimePicker2.Value)
        Catch ex As Exception
            ErrorLog(ex)
        End Try

        Try
            '===== กรณีอุปกรณ์ไม่ใช่รุ่นไบโอ ต้องใช้รุ่น หรือ ค่าว่าง(U)
            If Zmodul.InsertDataCHEKINOUTBURY(Me.txtID.Text.Trim, sd, CheckINOut(Me.txtstatus.Text.ToString), 1, Me.txtmac.Text.Trim, "U") Then
                MsgBox(txtOperationTH, MsgBoxStyle.OkOnly, HeaderMsg)
                ' On success the new record is appended to DataGridView1 directly instead of being
                ' re-read from the database.
                Me.DataGridView1.Rows.Add()
                Me.DataGridView1.Item(0, Me.DataGridView1.Rows.Count - 1).Value = Me.txtID.Text.Trim
                Me.DataGridView1.Item(1, Me.DataGridView1.Rows.Count - 1).Value = sd
                Me.DataGridView1.Columns(0).HeaderText = m223  'รหัส
                Me.DataGridView1.Columns(1).HeaderText = m202  'ชื่อ-นามสกุล/สถานะ
            Else
                MsgBox(txtCannotOperationTH, MsgBoxStyle.OkOnly, HeaderMsg)
            End If

        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        Call MDIParentmain.DisConnectDB()
    End Sub

    Private Sub ButonDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButonDel.Click
        Try
            Call MDIParentmain.ConnectDB()

            Dim cmd As New OleDb.OleDbCommand()
            Dim cmdtext As String = ""
            Dim i As Integer = 0
            Dim cm_para As String = ""
            Dim dicPara As New Dictionary(Of String, Object)
            For Each row As DataGridViewRow In Me.DataGridView1.SelectedRows
                i += 1
                cm_para &= "@TIME" & i.ToString & ","
                dicPara.Add("@TIME" & i.ToString, row.Cells(1).Value)
            Next

            ' With no rows selected, Exit Try skips the delete and goes straight to DisConnectDB.
            If String.IsNullOrEmpty(cm_para) Then Exit Try
            ' Drops the trailing comma left by the loop.
            cm_para = cm_para.Substring(0, cm_para.Length - 1)

            ' The badge comes from the current row. Every listed row belongs to the employee whose
            ' records were loaded, so one badge covers all the selected times.
            cmdtext = "Delete From CHECKINOUT Where Badgenumber = '" & Replace(CStr(Me.DataGridView1.Rows(Me.DataGridView1.CurrentRow.Index).Cells(0).Value), "'", "''") & "' and sn='U' and CHECKTIME IN (" & cm_para & ")"

            ' Rows are removed from the grid only when SetValueWithDate reports success, so a
            ' failed delete leaves the list unchanged.
            If SetValueWithDate(cmdtext, dicPara) Then
                For Each row As DataGridViewRow In Me.DataGridView1.SelectedRows
                    Me.DataGridView1.Rows.Remove(row)
                Next
            End If

        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Call MDIParentmain.DisConnectDB()
    End Sub


End Class
