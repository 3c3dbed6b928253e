' Moves employees to a department: the caller hands in a comma-joined badge list through
' sDeptvalue, Load fills TreeView1 with departments, and ButonAdd writes the selected node's Name
' as DEFAULTDEPTID of each listed badge. The list must be set before the form is shown and Add is
' clicked, or Add only shows the prompt.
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
            frm_employee.CallDp(TreeView1)
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        MDIParentmain.DisConnectDB()
    End Sub


    Private Sub ButonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButonAdd.Click
        ' Only a department node (numeric name) can receive employees.
        If TreeView1.SelectedNode Is Nothing OrElse Not Varmoduls.IsNumeric(TreeView1.SelectedNode.Name) OrElse String.IsNullOrEmpty(vBadge) Then
            MsgBox(txtPleasSelect, MsgBoxStyle.OkOnly, HeaderMsg)
            Exit Sub
        End If
        Try
            MDIParentmain.ConnectDB()
            ' "101,102," splits into "101", "102" and "", and the Trim check skips the empty last
            ' piece, so two rows are updated.
            For Each sBadge As String In vBadge.Split(","c)
                If sBadge.Trim <> "" Then
                    Dim cmd As New OleDbCommand("UPDATE USERINFO SET DEFAULTDEPTID=? WHERE Badgenumber=?", clsConn.DBConn)
                    ' OleDb binds ? parameters by position, so the department must be added before
                    ' the badge to match the statement's order.
                    cmd.Parameters.AddWithValue("?", CInt(TreeView1.SelectedNode.Name))
                    cmd.Parameters.AddWithValue("?", sBadge.Trim)
                    cmd.ExecuteNonQuery()
                End If
            Next
            ' The form closes only after every update ran; an error part-way keeps it open behind
            ' the error message.
            MsgBox(txtSaveok, , HeaderMsg)
            Me.Close()
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        ' Runs after both success and error, so the ConnectDB above is always matched.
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
            ' Shows which department the employees will go to.
            Label1.Text = m221 & " : " & TreeView1.SelectedNode.Text
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
End Class
