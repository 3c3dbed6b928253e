' A dialog for adding a department under a company or renaming an existing one. The caller sets
' DeptID, ComID and FlagValue before the form loads. Load caches every department joined with its
' company name in dtDep, then binds the company combo. Selecting a company refills the grid from
' that cache, and clicking a grid row copies its name into the text box. The Add button runs an
' INSERT or an UPDATE through SetValue, depending on the flag, and closes the form on success.
Imports System.Data.OleDb
Public Class Gardezo_addDept
    ''' <summary>
    ''' Department id kept as a string; it is used unquoted in both the dtDep filter and the
    ''' UPDATE's WHERE clause.
    ''' </summary>
    Private vdept As String
    Private vCom As String
    ''' <summary>
    ''' Mode switch that Load and the Add button compare against exactly "ADD" or "EDIT"; any other
    ''' value makes the Add button do nothing but connect and disconnect.
    ''' </summary>
    Private Flagv As String
    Private dtDep As DataTable
    ''' <summary>
    ''' The setters only store values, so they must be called before Load runs for them to take
    ''' effect.
    ''' </summary>
    Public WriteOnly Property DeptID() As String
        Set(ByVal value As String)
            vdept = value
        End Set
    End Property
    Public WriteOnly Property ComID() As String
        Set(ByVal value As String)
            vCom = value
        End Set
    End Property
    Public WriteOnly Property FlagValue() As String
        Set(ByVal value As String)
            Flagv = value
        End Set
    End Property
    Private Sub Gardezo_addDept_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Text = m221
            Label1.Text = m14
            tdept.Text = m221
            ButonAdd.Text = m217
            ButonDel.Text = m218
        Catch ex As Exception
        End Try
        ' CallDep must run before Companyname2: binding and selecting in the combo fire
        ' SelectedIndexChanged, and GetDep does nothing while dtDep is still Nothing.
        Try

            CallDep()
            Companyname2()
            ComboBox1.SelectedValue = vCom
            If Flagv = "EDIT" Then
                ' With vdept "5" the filter is "DEPTID=5"; if no row matches, indexing (0) throws,
                ' the Catch logs it and the text box stays empty.
                Dim cName As String = dtDep.Select("DEPTID=" & vdept)(0)("DEPTNAME")
                txtdept.Text = cName
            End If


        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try

        Catch ex As Exception
            ErrorLog(ex)
        End Try

        ' Reached even if loading failed, because both Catch blocks only log the error.
        MDIParentmain.DisConnectDB()
    End Sub
    Private Sub Companyname2()
        Try
            Dim SQL As String
            SQL = ""
            SQL = " SELECT  COMID, COMNAMETH"
            SQL &= " FROM COMPANY"
            Dim da As DataSet = GetDataDS(SQL, "", Nothing)
            Dim root As New TreeNode
            ' An empty company table leaves the combo unbound, so SelectedValue stays Nothing for
            ' the INSERT.
            If da.Tables(0).Rows.Count <> 0 Then
                ComboBox1.DisplayMember = da.Tables(0).Columns(1).ColumnName
                ComboBox1.ValueMember = da.Tables(0).Columns(0).ColumnName
                ComboBox1.DataSource = da.Tables(0)
            End If

        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
    Private Sub CallDep()
        ' One cached query serves both the per-company grid filter and the EDIT prefill, so
        ' departments added later are not seen until the form reloads.
        dtDep = GetData("SELECT DEPARTMENTS.*,COMPANY.COMNAMETH FROM DEPARTMENTS INNER JOIN COMPANY ON DEPARTMENTS.COMID = COMPANY.COMID")
    End Sub
    Private Sub Deptname()

        Try
            Dim SQL As String
            SQL = ""
            SQL = "SELECT     DEPARTMENTS.DEPTID, DEPARTMENTS.DEPTNAME, COMPANY.COMNAMETH"
            SQL &= " FROM         DEPARTMENTS INNER JOIN"
            SQL &= " COMPANY ON DEPARTMENTS.COMID = COMPANY.COMID"

            Dim da As New OleDbDataAdapter(SQL, clsConn.DBConn)

            Dim dtet As New DataSet

            ' Rows are appended to Timeview without clearing it first.
            da.Fill(dtet, "Tdp")

            Dim root As New TreeNode
            If dtet.Tables(0).Rows.Count <> 0 Then

                For i As Integer = 0 To dtet.Tables(0).Rows.Count - 1
                    Timeview.Rows.Add()
                    Timeview.Item(0, Timeview.Rows.Count - 1).Value = dtet.Tables(0).Rows(i).Item("DEPTNAME").ToString
                    Timeview.Item(1, Timeview.Rows.Count - 1).Value = dtet.Tables(0).Rows(i).Item("COMNAMETH").ToString
                Next
                With Timeview
                    .Columns(0).HeaderText = m221
                    .Columns(1).HeaderText = m14
                End With
            End If

        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
    Private Function CallDepartment()

        Try
            Dim cmd As New OleDbCommand
            Dim SQL As String
            SQL = ""
            SQL = "INSERT INTO DEPARTMENTS(DEPTNAME,COMID)"
            SQL &= "Values("

            ' Single quotes are doubled so the name survives as a SQL literal; O'Neil becomes
            ' 'O''Neil'.
            SQL &= "'" & txtdept.Text.Replace("'", "''") & "' ,"
            SQL &= "'" & ComboBox1.SelectedValue & "' )"

            cmd = New OleDbCommand(SQL, clsConn.DBConn)
            cmd.ExecuteNonQuery()
            Me.Close()
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Function

    Private Sub ButonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButonAdd.Click
        Try
            ' The connection is opened on every click and closed at the end whatever the outcome.
            MDIParentmain.ConnectDB()
            If Flagv = "ADD" Then
                If txtdept.Text <> "" Then
                    Try
                        Dim SQL As String
                        SQL = ""
                        SQL = "INSERT INTO DEPARTMENTS(DEPTNAME,COMID)"
                        SQL &= "Values("

                        SQL &= "'" & txtdept.Text.Replace("'", "''") & "' ,"
                        SQL &= "'" & ComboBox1.SelectedValue & "' )"
                        SetValue(SQL)
                        ' Close is reached only if SetValue did not throw; on an error the form
                        ' stays open with the text intact.
                        Me.Close()

                    Catch ex As Exception
                        ErrorLog(ex)
                    End Try
                Else
                    MessageBox.Show("กรุณากรอกชื่อแผนก")
                End If
            End If
            If Flagv = "EDIT" Then
                If txtdept.Text <> "" Then
                    Try
                        Dim SQL As String
                        SQL = ""
                        SQL = "Update  DEPARTMENTS SET"
                        SQL &= " DEPTNAME='" & txtdept.Text.Replace("'", "''") & "' "
                        ' CInt throws for a non-numeric id, and the inner Catch then logs it
                        ' without closing the form.
                        SQL &= " Where DEPTID=" & CInt(vdept)
                        SetValue(SQL)
                        Me.Close()
                    Catch ex As Exception
                        ErrorLog(ex)
                    End Try
                Else
                    MessageBox.Show("Please select Dept.")
                End If
            End If

        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        ' Still runs after Me.Close above, because Close does not end this handler.
        MDIParentmain.DisConnectDB()
    End Sub

    Private Sub ButonDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButonDel.Click
        Try
            Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Timeview_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Timeview.CellClick
        Dim strDeptname As String
        ' Skips clicks that leave no current row and rows whose first cell is still empty.
        If Timeview.CurrentRow Is Nothing OrElse Timeview.CurrentRow.Cells(0).Value Is Nothing Then Exit Sub
        strDeptname = Timeview.CurrentRow.Cells(0).Value.ToString()
        txtdept.Text = strDeptname
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        GetDep(ComboBox1.SelectedValue)
    End Sub
    Private Sub GetDep(ByVal COMID As String)
        If Not dtDep Is Nothing Then
            ' Clearing first keeps rows from piling up when the company changes.
            Timeview.Rows.Clear()
            ' COMID is quoted as text, so a value of 3 gives the filter "COMID='3'".
            For Each r As DataRow In dtDep.Select("COMID='" & COMID & "'")
                Timeview.Rows.Add()
                Timeview(0, Timeview.Rows.Count - 1).Value = r("DEPTNAME")
                Timeview(1, Timeview.Rows.Count - 1).Value = r("COMNAMETH")
            Next
            With Timeview
                .Columns(0).HeaderText = m221
                .Columns(1).HeaderText = m14
            End With
        End If
    End Sub
End Class
