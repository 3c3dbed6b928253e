Imports System.Data.OleDb
''' <summary>
''' Moves the employees listed by Gardezo_EmployeetoDept (its selected grid rows) to the department
''' chosen in the tree.
''' </summary>
Public Class Gardezo_employeeMove
    Private vBadge As String
    ''' <summary>
    ''' Badge numbers joined with commas, with a trailing comma, e.g. "101,102,". Nothing when no
    ''' row was selected.
    ''' </summary>
    Public WriteOnly Property sDeptvalue() As String
        Set(ByVal value As String)
            vBadge = value
        End Set
    End Property

    Private Sub Gardezo_employeeMove_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = m147
            ButonAdd.Text = m217
            ButonDel.Text = m218
            Label1.Text = m221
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
    ''' Company nodes are named by COMID and department nodes by DEPTID, with 'OUR' first, as in
    ''' the department tree of Gardezo_EmployeetoDept.
    ''' </summary>
    Private Sub CallDp()
        TreeView1.Nodes.Clear()
        Dim dt As DataTable = GetData("SELECT * FROM COMPANY")
        Dim dt2 As DataTable = GetData("SELECT * FROM DEPARTMENTS")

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
                For Each row2 As DataRow In dt2.Select("COMID ='" & row("COMID").ToString.Replace("'", "''") & "'")
                    Dim node2 As New TreeNode
                    node2.Text = row2("DEPTNAME").ToString
                    node2.Name = row2("DEPTID").ToString
                    node1.Nodes.Add(node2)
                Next
            End If
            TreeView1.Nodes.Add(node1)
        Next
        TreeView1.ExpandAll()
    End Sub

    Private Sub ButonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButonAdd.Click
        ' Only a department node (numeric name) can receive employees.
        If TreeView1.SelectedNode Is Nothing OrElse Not Varmoduls.IsNumeric(TreeView1.SelectedNode.Name) OrElse String.IsNullOrEmpty(vBadge) Then
            MsgBox(txtPleasSelect, MsgBoxStyle.OkOnly, HeaderMsg)
            Exit Sub
        End If
        Try
            MDIParentmain.ConnectDB()
            For Each sBadge As String In vBadge.Split(","c)
                If sBadge.Trim <> "" Then
                    Dim cmd As New OleDbCommand("UPDATE USERINFO SET DEFAULTDEPTID=? WHERE Badgenumber=?", clsConn.DBConn)
                    cmd.Parameters.AddWithValue("?", CInt(TreeView1.SelectedNode.Name))
                    cmd.Parameters.AddWithValue("?", sBadge.Trim)
                    cmd.ExecuteNonQuery()
                End If
            Next
            MsgBox(txtSaveok, , HeaderMsg)
            Me.Close()
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        MDIParentmain.DisConnectDB()
    End Sub

    Private Sub ButonDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButonDel.Click
        Try
            Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Try
            Label1.Text = m221 & " : " & TreeView1.SelectedNode.Text
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
End Class
