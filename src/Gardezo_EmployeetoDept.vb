' Shows a tree of companies with their departments and, for the selected node, a grid of the
' employees whose default department is that node or belongs to that company. On load the captions
' are filled and CallDp builds the tree. Selecting a node stores its name in IDdept and runs
' SearchEmployee. The toolbar buttons open Gardezo_addDept or Gardezo_employeeMove, or delete a
' department, then rebuild the tree or grid. Every handler wraps its steps in Try blocks and ends
' with MDIParentmain.DisConnectDB.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient

Public Class Gardezo_EmployeetoDept
    ''' <summary>
    ''' Name of the last selected tree node: a DEPTID for a department node or a COMID for a company
    ''' node. The edit and delete guards read this value rather than the current selection.
    ''' </summary>
    Dim IDdept As String
    Dim IDCom As String

    Private Sub Gardezo_EmployeetoDept_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Pins the form to the top-left and fills its container; a failure here is ignored.
            Top = 0
            Left = 0
            Dock = System.Windows.Forms.DockStyle.Fill
        Catch ex As Exception

        End Try

        Try
            ' The six grid headers must stay in the order SearchEmployee fills the columns: 0
            ' badge number, 1 SSN, 2 name, 3 department name, 4 card number, 5 privilege.
            Me.Text = m15

            ToolStripButton1.Text = m147
            ToolbtSearch.Text = m148
            ToolStripButton4.Text = m149
            ToolbtDeleteLog.Text = m150

            DataGridView2.Columns(0).HeaderText = m224
            DataGridView2.Columns(1).HeaderText = m223
            DataGridView2.Columns(2).HeaderText = m160
            DataGridView2.Columns(3).HeaderText = m221
            DataGridView2.Columns(4).HeaderText = m167
            DataGridView2.Columns(5).HeaderText = m212
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try

        Catch ex As Exception
            ErrorLog(ex)

        End Try
        Try
            CallDp()
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        MDIParentmain.DisConnectDB()
    End Sub
    ''' <summary>
    ''' Looks up the company of a department. Depid is placed unquoted into the SQL, so callers pass
    ''' the numeric name of a department node.
    ''' </summary>
    Private Function GetCom(ByVal Depid As String) As String
        Dim sSql As String = "SELECT COMID FROM DEPARTMENTS WHERE DEPTID = " & Depid
        Return GetValue(sSql).ToString
    End Function
    Private Sub ToolbtSearch_Click(sender As Object, e As EventArgs) Handles ToolbtSearch.Click
        Try
            Dim f As New Gardezo_addDept
            ' A numeric node name marks a department, so both the department and its company are
            ' passed. Otherwise the node is a company and only ComID is set. With no selection,
            ' the NullReferenceException is logged and no dialog opens, but the tree is still
            ' rebuilt.
            If Varmoduls.IsNumeric(TreeView1.SelectedNode.Name) Then
                f.DeptID = TreeView1.SelectedNode.Name
                f.ComID = GetCom(TreeView1.SelectedNode.Name)
            Else
                f.ComID = TreeView1.SelectedNode.Name
            End If
            f.FlagValue = "ADD"
            f.ShowDialog()
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            ' Rebuilding clears and re-adds every node, so changes made in the dialog appear and
            ' the previous selection is lost.
            CallDp()
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        MDIParentmain.DisConnectDB()
    End Sub
    ''' <summary>
    ''' Loads all companies and all departments in two queries, then builds a two-level tree.
    ''' Departments are matched to their company in memory with DataTable.Select, so no query is run
    ''' per company.
    ''' </summary>
    Private Sub CallDp()

        TreeView1.Nodes.Clear()
        TreeView1.ImageList = ImageList1
        Dim dt As DataTable
        Dim dt2 As DataTable
        Dim sSql As String = "SELECT * FROM COMPANY"
        dt = GetData(sSql)

        sSql = "SELECT * FROM DEPARTMENTS"
        dt2 = GetData(sSql)

        Dim dr As DataRow()

        ' Moves the company with COMID 'OUR' to the top: its values are copied into a new row, the
        ' original is removed and the copy is inserted at index 0. If no such company exists,
        ' dr(0) throws and the caller logs it with the tree left empty.
        dr = dt.Select("COMID = 'OUR'")
        Dim theNewRow As DataRow
        theNewRow = dt.NewRow()
        theNewRow.ItemArray = dr(0).ItemArray
        dt.Rows.Remove(dr(0))
        dt.Rows.InsertAt(theNewRow, 0)

        For Each row As DataRow In dt.Rows
            Dim node1 As New TreeNode
            node1.Text = row("COMNAMETH")
            ' The node Name carries the id that the rest of the form relies on to tell department
            ' nodes (numeric DEPTID) from company nodes (COMID).
            node1.Name = row("COMID")
            node1.ImageIndex = 0
            node1.SelectedImageIndex = 0
            Dim dt3 = dt2.Select("COMID ='" & row("COMID") & "'")
            For Each row2 As DataRow In dt3
                Dim node2 As New TreeNode
                node2.Text = row2("DEPTNAME")
                node2.Name = row2("DEPTID")
                node2.ImageIndex = 1
                ' Department nodes use image 1 normally and image 2 when selected; company nodes
                ' use image 0 in both states.
                node2.SelectedImageIndex = 2
                node1.Nodes.Add(node2)
            Next
            TreeView1.Nodes.Add(node1)
        Next
        TreeView1.ExpandAll()
    End Sub

    Private Sub TreeView1_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterSelect
        Try
            IDdept = TreeView1.SelectedNode.Name
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            ' Refreshes the grid for the node just chosen, whether it is a department or a
            ' company.
            SearchEmployee(TreeView1.SelectedNode.Name.ToString())
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        MDIParentmain.DisConnectDB()
    End Sub

    ''' <summary>
    ''' Returns the text before the first colon: "12:Sales" gives "12", and text with no colon comes
    ''' back whole.
    ''' </summary>
    Private Function cutstring(sSstring As String) As String
        Try
            Dim ss As String()
            ss = Split(sSstring, ":")

            cutstring = ss(0)

        Catch ex As Exception
            ErrorLog(ex)
        End Try
        cutstring = cutstring
    End Function

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Try
            ' Editing is refused for the 'OUR' company node and for department 1, based on the
            ' last selection stored in IDdept.
            If IDdept = "OUR" Or IDdept = "1" Then
                MsgBox("Can't edit this department !!", MsgBoxStyle.Critical)
                Return
            End If
            Dim f As New Gardezo_addDept
            ' Edit treats the selection as a department: its name becomes DeptID and its company
            ' is looked up through GetCom.
            f.DeptID = TreeView1.SelectedNode.Name
            f.ComID = GetCom(TreeView1.SelectedNode.Name)
            f.FlagValue = "EDIT"
            f.ShowDialog()

        Catch ex As Exception

        End Try
        Try
            CallDp()
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        MDIParentmain.DisConnectDB()
    End Sub

    Private Sub ToolbtDeleteLog_Click(sender As Object, e As EventArgs) Handles ToolbtDeleteLog.Click
        Try

            MDIParentmain.ConnectDB()
            ' Department 1 cannot be deleted because it is the department employees are moved to
            ' below.
            If IDdept = 1 Then
                MsgBox(m410, MsgBoxStyle.Exclamation)
                MDIParentmain.DisConnectDB()
                Return
            End If
            If MsgBox(m198 & HeaderMsg, MsgBoxStyle.OkCancel, "") = MsgBoxResult.Ok Then
                Try

                    Dim sSql As String = ""
                    ' Before deleting, employees whose default department is this one are moved to
                    ' department 1. The SUPDEPTID<>0 condition matches the delete below, so a
                    ' top-level department keeps both its employees and its row. If this update
                    ' fails, the delete is skipped.
                    sSql = "Update  USERINFO SET"
                    sSql &= " DEFAULTDEPTID='1' "
                    sSql &= " Where DEFAULTDEPTID=" & IDdept & " and DEFAULTDEPTID IN (SELECT DEPTID FROM DEPARTMENTS WHERE SUPDEPTID<>0)"
                    SetValue(sSql)
                Catch ex As Exception
                    ErrorLog(ex)
                    MsgboxError()
                    MDIParentmain.DisConnectDB()
                    Return
                End Try
                Try
                    Dim sSql As String = ""
                    ' Only a department with a nonzero SUPDEPTID is removed, the same set whose
                    ' employees were just reassigned.
                    sSql = "Delete From DEPARTMENTS Where DEPTID=" & IDdept & " and SUPDEPTID<>0"
                    SetValue(sSql)
                Catch ex As Exception
                    ErrorLog(ex)
                End Try
            End If

        Catch ex As Exception

        End Try
        Try
            CallDp()
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        MDIParentmain.DisConnectDB()
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Dim IDEm As String
        Try
            ' Joins the column-0 badge numbers of the selected rows, each followed by a comma; for
            ' example, badges 101 and 102 give "101,102,". With no selection IDEm stays Nothing.
            For row As Integer = 0 To DataGridView2.SelectedRows.Count - 1
                IDEm &= DataGridView2.SelectedRows(row).Cells(0).Value.ToString & ","
            Next
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try

            Dim fDeptov As New Gardezo_employeeMove
            fDeptov.sDeptvalue = IDEm
            fDeptov.ShowDialog()
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            ' Reloads the grid for the current node so that moved employees disappear from it.
            SearchEmployee(TreeView1.SelectedNode.Name.ToString())

        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        MDIParentmain.DisConnectDB()
    End Sub
    ''' <summary>
    ''' A numeric sDept lists one department. Any other value lists every department of the company
    ''' with that COMID, with single quotes doubled inside the literal. The grid is cleared first,
    ''' and each cell is set in its own Try, so a bad value leaves only that cell empty.
    ''' </summary>
    Private Function SearchEmployee(ByVal sDept As String) As Boolean

        Try
            DataGridView2.Rows.Clear()
            DataGridView2.Refresh()
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            Dim sSql As String = ""
            sSql = "SELECT USERINFO.Badgenumber, USERINFO.SSN, USERINFO.Name, USERINFO.Gender, USERINFO.TITLE, USERINFO.FPHONE, USERINFO.BIRTHDAY, USERINFO.HIREDDAY, USERINFO.street, USERINFO.CITY, USERINFO.STATE, USERINFO.ZIP, USERINFO.OPHONE, DEPARTMENTS.DEPTNAME, USERINFO.MINZU, USERINFO.CardNo, USERINFO.privilege "
            sSql &= "FROM USERINFO INNER JOIN DEPARTMENTS ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID "
            If Varmoduls.IsNumeric(sDept) Then
                sSql &= "WHERE DEFAULTDEPTID= " & sDept
            Else
                sSql &= "WHERE DEFAULTDEPTID IN ((SELECT DEPTID FROM DEPARTMENTS WHERE COMID='" & Replace(sDept, "'", "''") & "'))"
            End If
            ' Badge numbers are sorted as numbers, so "9" comes before "10". The cast syntax
            ' differs by database type, and other connection types get no ORDER BY.
            If My.Settings.ConnType = DB_ACCESS Then sSql &= " ORDER BY INT(USERINFO.Badgenumber)"
            If My.Settings.ConnType = DB_SQLSERVER Then sSql &= " ORDER BY CAST(USERINFO.Badgenumber AS bigint)"


            Dim DS As DataSet = GetDataDS(sSql, "", Nothing)

            If DS.Tables(0).Rows.Count <> 0 Then
                For id As Integer = 0 To DS.Tables(0).Rows.Count - 1
                    DataGridView2.Rows.Add()
                    Try
                        ' CLng shows the badge as a number; a badge that is not numeric leaves
                        ' this cell empty.
                        DataGridView2(0, DataGridView2.Rows.Count - 1).Value = CLng(DS.Tables(0).Rows(id).Item("Badgenumber"))

                    Catch ex As Exception
                    End Try

                    Try
                        DataGridView2(1, DataGridView2.Rows.Count - 1).Value = DS.Tables(0).Rows(id).Item("SSN").ToString()

                    Catch ex As Exception
                    End Try
                    Try
                        DataGridView2(2, DataGridView2.Rows.Count - 1).Value = DS.Tables(0).Rows(id).Item("Name").ToString()
                    Catch ex As Exception
                    End Try
                    Try
                        DataGridView2(3, DataGridView2.Rows.Count - 1).Value = DS.Tables(0).Rows(id).Item("DEPTNAME").ToString()
                    Catch ex As Exception
                    End Try
                    Try
                        DataGridView2(4, DataGridView2.Rows.Count - 1).Value = DS.Tables(0).Rows(id).Item("CardNo").ToString()
                    Catch ex As Exception
                    End Try

                    ' A privilege that is not a number shows as Invalid.
                    Select Case If(Microsoft.VisualBasic.Information.IsNumeric(DS.Tables(0).Rows(id).Item("privilege")), CInt(DS.Tables(0).Rows(id).Item("privilege")), -1)
                        Case 0
                            Try
                                DataGridView2(5, DataGridView2.Rows.Count - 1).Value = "User"
                            Catch ex As Exception
                            End Try
                        Case 1
                            Try
                                DataGridView2(5, DataGridView2.Rows.Count - 1).Value = "Admin"
                            Catch ex As Exception
                            End Try
                        Case 2
                            Try
                                DataGridView2(5, DataGridView2.Rows.Count - 1).Value = "Supervisor"
                            Catch ex As Exception
                            End Try
                        ' Privilege values 2 and 3 both display as Supervisor.
                        Case 3
                            Try
                                DataGridView2(5, DataGridView2.Rows.Count - 1).Value = "Supervisor"
                            Catch ex As Exception
                            End Try
                        Case Else
                            Try
                                DataGridView2(5, DataGridView2.Rows.Count - 1).Value = "Invalid"
                            Catch ex As Exception
                            End Try
                    End Select
                Next
            Else

                ' With no rows the grid was already cleared above, and DataSource is also reset.
                DataGridView2.DataSource = Nothing
            End If

        Catch ex As Exception
            ErrorLog(ex)

        End Try

    End Function
End Class
