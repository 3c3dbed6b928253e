Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
''' <summary>
''' Windows form for managing the login credentials of employees, which are stored in the ULogin
''' table. On load it sets its captions, fills the list with each employee that has a login row, and
''' builds a tree of companies and their departments. Choosing a department fills the combo box with
''' that department's employees. Choosing a list entry stores its badge number in IDBagnumber and
''' shows the decrypted user name and password. Add inserts a login for the combo's employee, OK
''' saves the edited credentials and Delete removes a login; OK and Delete both act on IDBagnumber,
''' so they affect whichever entry was last selected.
''' </summary>
Public Class Gardezo_authen
    ''' <summary>
    ''' Badge number of the last selected list entry, set only by listAuthors_SelectedIndexChanged
    ''' and used as the WHERE key by btok_Click and ButonDel_Click.
    ''' </summary>
    Dim IDBagnumber As String
    ''' <summary>
    ''' Captions, the login list and the department tree each load inside their own Try, so a
    ''' failure in one stage is logged and the later stages still run before the connection is
    ''' closed.
    ''' </summary>
    Private Sub Gardezo_authen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = m188
            ButonAdd.Text = m185
            ButonDel.Text = m187
            Label3.Text = m256
            Label1.Text = m190
            Label2.Text = m191
            btok.Text = m217
            btcancel.Text = m218
        Catch ex As Exception
            ErrorLog(ex)
        End Try

        Try
            tview()
            listAuthors.LargeImageList = Me.imagesLarge
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            DepartmenNode()
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        MDIParentmain.DisConnectDB()
    End Sub
   
    ''' <summary>
    ''' Rebuilds TreeView1 with one root node per COMPANY row, keyed by COMID, and one child node
    ''' per department, keyed by DEPTID. The key becomes SelectedNode.Name, which
    ''' TreeView1_AfterSelect passes to SearchEmployee.
    ''' </summary>
    Public Sub DepartmenNode()
        Try


            Dim iCountRecord As Integer = 0

            Dim TVN As New TreeNode
            Try
                TreeView1.Nodes.Clear()
            Catch ex As Exception
                ErrorLog(ex)
            End Try
            Try
                TreeView1.ImageList = ImageList1
            Catch ex As Exception
                ErrorLog(ex)
            End Try
            Dim strsql As String
            strsql = " SELECT  COMID, COMNAMETH"
            strsql = strsql & " FROM COMPANY"

            Dim rs As DataSet

            rs = GetDataDS(strsql, "", Nothing)


            Dim Nd1 As New TreeNode
            ' Moves the row whose COMID is 'OUR' to index 0 so that company is listed first. If no
            ' such row exists, rsSo(0) throws and the outer Catch logs it, leaving the tree empty
            ' after the earlier Clear.
            If rs.Tables(0).Rows.Count <> 0 Then

                Dim rsSo() As DataRow
                rsSo = rs.Tables(0).Select("COMID = 'OUR'")
                Dim TargetRow As DataRow = rs.Tables(0).NewRow
                TargetRow.ItemArray = rsSo(0).ItemArray
                rs.Tables(0).Rows.Remove(rsSo(0))
                rs.Tables(0).Rows.InsertAt(TargetRow, 0)
                For i As Integer = 0 To rs.Tables(0).Rows.Count - 1
                    ' Nodes are added in row order to a cleared tree, so root node i matches row
                    ' i; Nodes(i) below relies on this. Companies use image 0.
                    TreeView1.Nodes.Add(rs.Tables(0).Rows(i).Item("COMID").ToString, rs.Tables(0).Rows(i).Item("COMNAMETH").ToString, 0, 0)
                    ' Each company's department query has its own Try, so a failure only drops
                    ' that company's children.
                    Try
                        strsql = " SELECT     COMPANY.COMID, COMPANY.COMNAMETH, DEPARTMENTS.DEPTID, DEPARTMENTS.DEPTNAME, DEPARTMENTS.SUPDEPTID"
                        strsql = strsql & " FROM COMPANY INNER JOIN"
                        strsql = strsql & "   DEPARTMENTS ON COMPANY.COMID = DEPARTMENTS.COMID"
                        strsql = strsql & "  WHERE  DEPARTMENTS.COMID ='" & Replace(rs.Tables(0).Rows(i).Item("COMID").ToString, "'", "''") & "'"
                        Dim rsDept As DataSet
                        rsDept = GetDataDS(strsql, "", Nothing)
                        If rsDept.Tables(0).Rows.Count <> 0 Then

                            For R As Integer = 0 To rsDept.Tables(0).Rows.Count - 1
                                ' Department nodes show image 1 normally and image 2 when
                                ' selected.
                                TreeView1.Nodes(i).Nodes.Add(rsDept.Tables(0).Rows(R).Item("DEPTID").ToString, rsDept.Tables(0).Rows(R).Item("DEPTNAME").ToString, 1, 2)
                            Next R

                        End If
                    Catch ex As Exception
                        ErrorLog(ex)
                    End Try
                Next i
                TreeView1.ExpandAll()
            End If
        Catch ex As Exception
            ErrorLog(ex)

        End Try
    End Sub
    ''' <summary>
    ''' Binds ComboBox1 so it displays the Name and holds the Badgenumber of each employee whose
    ''' default department is sDept. When nothing matches, the box stays empty.
    ''' </summary>
    Private Function SearchEmployee(ByVal sDept As String) As Boolean
        Try
            ' The DataSource is released first because Items cannot be cleared while the combo box
            ' is data-bound.
            ComboBox1.DataSource = Nothing
            ComboBox1.Items.Clear()
        Catch ex As Exception
            ErrorLog(ex)
        End Try


        Dim rs As DataSet

        Try
            Dim strEmp As String
            strEmp = ""
            strEmp = "  SELECT USERINFO.Badgenumber, USERINFO.Name"
            strEmp = strEmp & " FROM (USERINFO INNER JOIN DEPARTMENTS ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID) INNER JOIN COMPANY ON DEPARTMENTS.COMID = COMPANY.COMID"
            ' CInt needs a numeric key. Selecting a company root node, whose name is a COMID such
            ' as 'OUR', makes CInt throw; the Catch logs this and the combo box stays empty.
            strEmp = strEmp & " Where USERINFO.DEFAULTDEPTID= " & CInt(sDept)
            ' Badge numbers are cast to numbers for sorting so that "10" comes after "9" rather
            ' than after "1". Access and SQL Server need different cast syntax, and any other
            ' ConnType gets no ORDER BY.
            If My.Settings.ConnType = DB_ACCESS Then
                strEmp = strEmp & " ORDER BY INT(USERINFO.Badgenumber)"
            End If
            If My.Settings.ConnType = DB_SQLSERVER Then
                strEmp = strEmp & " ORDER BY CAST(USERINFO.Badgenumber AS bigint)"
            End If

            rs = GetDataDS(strEmp, "", Nothing)

            If rs.Tables(0).Rows.Count <> 0 Then
                ComboBox1.DisplayMember = rs.Tables(0).Columns.Item(1).ColumnName
                ComboBox1.ValueMember = rs.Tables(0).Columns.Item(0).ColumnName
                ComboBox1.DataSource = rs.Tables(0)
            End If

        Catch ex As Exception
            ErrorLog(ex)
        End Try

    End Function
   
    ''' <summary>
    ''' Loads the ULogin row for badge bg and shows its decrypted Us and Pw. If no row matches, both
    ''' text boxes keep their previous contents. The connection opened here is not closed in this
    ''' method.
    ''' </summary>
    Sub showpw(ByVal bg As String)
        Try
            Dim rs As DataSet
            Dim cm As String

            cm = ""
            cm = " SELECT ULogin.Badgenumber, USERINFO.Name, ULogin.Us, ULogin.Pw, ULogin.ID"
            cm = cm & " FROM ULogin INNER JOIN USERINFO ON ULogin.Badgenumber = USERINFO.Badgenumber"
            cm = cm & " Where ULogin.Badgenumber = '" & Replace(bg.Trim, "'", "''") & "'"


            Call MDIParentmain.ConnectDB()
            rs = GetDataDS(cm, "", Nothing)
            If rs.Tables(0).Rows.Count <> 0 Then
                ' A failure to decrypt Us is ignored without logging, while a Pw failure is
                ' logged; in both cases that text box is left unchanged.
                Try
                    txtus.Text = DeCryPassword(rs.Tables(0).Rows(0)("Us").ToString)
                Catch ex As Exception

                End Try

                Try
                    txtpw.Text = DeCryPassword(rs.Tables(0).Rows(0)("Pw").ToString)
                Catch ex As Exception
                    ErrorLog(ex)
                End Try
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Refills listAuthors with one item per employee that has a ULogin row. The item text is the
    ''' name and SubItems(1) is the badge number, which listAuthors_SelectedIndexChanged reads back.
    ''' With no rows the list stays empty and the columns are not rebuilt.
    ''' </summary>
    Private Sub tview()

        Try
            listAuthors.Items.Clear()
        Catch ex As Exception
            ErrorLog(ex)
        End Try


        Dim rsEm As DataSet
        Try
            Dim cm As String
            cm = ""
            cm = " SELECT USERINFO.Badgenumber, USERINFO.SSN, USERINFO.Name, ULogin.Us, ULogin.Pw"
            cm = cm & " FROM ULogin INNER JOIN USERINFO ON ULogin.Badgenumber = USERINFO.Badgenumber"

            rsEm = GetDataDS(cm, "", Nothing)

            If rsEm.Tables(0).Rows.Count <> 0 Then
                listAuthors.BeginUpdate()
                listAuthors.SmallImageList = imagesLarge
                listAuthors.LargeImageList = imagesLarge
                For i As Integer = 0 To rsEm.Tables(0).Rows.Count - 1
                    Dim lstemp1 As New ListViewItem(rsEm.Tables(0).Rows(i)("Name").ToString)
                    lstemp1.ImageIndex = 0
                    lstemp1.SubItems.Add(rsEm.Tables(0).Rows(i)("Badgenumber").ToString)

                    listAuthors.Items.Add(lstemp1)
                Next
                ' Columns are cleared and added again on every refresh so they do not build up.
                listAuthors.Columns.Clear()
                listAuthors.Columns.Add("ชื่อ-สกุล", 100, HorizontalAlignment.Center)
                listAuthors.Columns.Add("รหัสพนักงาน", 100, HorizontalAlignment.Center)
                listAuthors.EndUpdate()
            End If

        Catch ex As Exception
            ErrorLog(ex)
        End Try


    End Sub

    ''' <summary>
    ''' Trims, encrypts and quote-escapes the two text boxes and writes them to the row of
    ''' IDBagnumber. It then reloads them, saves the selected item's name as the login name, and
    ''' shows that name in the main window title.
    ''' </summary>
    Private Sub btok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btok.Click
        If listAuthors.SelectedItems.Count = 0 Then
            MsgBox("Invalid Username or Password", , HeaderMsg)
        Else
            Try
                ' Emptiness is checked before trimming, so input made only of spaces passes and is
                ' saved as an empty value.
                If txtus.Text <> "" And txtpw.Text <> "" Then
                    Dim strsql As String
                    strsql = ""
                    strsql = "Update  [ULogin] SET "
                    strsql = strsql & " [Us]='" & Replace(Encrypassword(txtus.Text.Trim), "'", "''") & "',"
                    strsql = strsql & " [Pw]='" & Replace(Encrypassword(txtpw.Text.Trim), "'", "''") & "'"
                    strsql = strsql & " Where Badgenumber='" & Replace(IDBagnumber.Trim, "'", "''") & "'"
                    Call MDIParentmain.ConnectDB()
                    Call SetValue(strsql)


                    MsgBox(txtSaveok, , HeaderMsg)
                    Try
                        Call showpw(IDBagnumber.Trim)
                    Catch ex As Exception
                        ErrorLog(ex)
                    End Try

                    My.Settings.USerNameLogin = listAuthors.SelectedItems(0).Text
                    My.Settings.Save()
                    ' Splits the title on single spaces and replaces word 14. Runs of spaces
                    ' produce empty words that still count toward the index. A title with fewer
                    ' words throws, and the Catch logs it.
                    Dim headA() As String = MDIParentmain.Text.Split(" ")
                    headA(14) = My.Settings.USerNameLogin
                    Dim strh As String = ""
                    For Each str As String In headA

                        strh += str + " "
                    Next
                    MDIParentmain.Text = strh
                Else
                    ' Exit Sub skips the refresh below and the DisConnectDB call at the end.
                    MsgBox("Invalid Username or Password", , HeaderMsg)
                    Exit Sub
                End If
            Catch ex As Exception
                ErrorLog(ex)
            End Try
            ' Runs after a save or a caught failure. It clears the boxes and reloads the list,
            ' while IDBagnumber keeps the old badge.
            Try
                Call txtcl()
                Call tview()
            Catch ex As Exception
                ErrorLog(ex)
            End Try
        End If
        Call MDIParentmain.DisConnectDB()
    End Sub
    Sub txtcl()
        txtus.Text = ""
        txtpw.Text = ""
    End Sub
    
    ''' <summary>
    ''' Inserts a ULogin row for the combo's employee with both user name and password set to the
    ''' encrypted badge number, so badge 105 gets 105/105. Existing rows are not checked here; a
    ''' rejected insert is logged. The list is reloaded either way.
    ''' </summary>
    Private Sub ButonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButonAdd.Click
        Try
            ' SelectedValue is Nothing while the combo box is unbound, and VB compares Nothing as
            ' equal to "", so that case shows the message.
            If ComboBox1.SelectedValue <> "" Then
                Dim Strsql As String = ""
                Strsql = "INSERT INTO [ULogin](" & "[Badgenumber],[Us],[Pw]"
                Strsql = Strsql & ")Values("
                Strsql = Strsql & "'" & Replace(CStr(ComboBox1.SelectedValue), "'", "''") & "' ,"
                Strsql = Strsql & "'" & Replace(Encrypassword(ComboBox1.SelectedValue), "'", "''") & "' ,"
                Strsql = Strsql & "'" & Replace(Encrypassword(ComboBox1.SelectedValue), "'", "''") & "' )"
                Call SetValue(Strsql)
            Else
                MsgBox("Invalid Username or Password", , HeaderMsg)
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            Call txtcl()
            Call tview()
        Catch ex As Exception
            ErrorLog(ex)
            Call MsgboxError()
        End Try
        Call MDIParentmain.DisConnectDB()
    End Sub
   
    ''' <summary>
    ''' Performs the same insert as ButonAdd_Click on its own DBConn connection, closes it, and then
    ''' records the combo's text as the login name. Returns False when no employee is selected or
    ''' the insert fails.
    ''' </summary>
    Private Function InsertS() As Boolean
        Try
            If ComboBox1.SelectedValue = "" Then
                MsgBox("Plase select user!", , HeaderMsg)
                Return False
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            Dim cmd As New OleDbCommand()
            Dim strsql As String
            strsql = ""
            strsql = "INSERT INTO [ULogin](" & "[Badgenumber],[Us],[Pw]"
            strsql = strsql & ")Values("
            strsql = strsql & "'" & Replace(CStr(ComboBox1.SelectedValue), "'", "''") & "' ,"
            strsql = strsql & "'" & Replace(Encrypassword(ComboBox1.SelectedValue), "'", "''") & "' ,"
            strsql = strsql & "'" & Replace(Encrypassword(ComboBox1.SelectedValue), "'", "''") & "' )"
            Call ConnectDBsql(DBConn)
            Dim cmd1 As New OleDbCommand(strsql, DBConn)
            cmd1.ExecuteNonQuery()

            If DBConn.State = ConnectionState.Open Then
                DBConn.Close()
            End If
            MsgBox(txtSuccess, , HeaderMsg)

            My.Settings.USerNameLogin = ComboBox1.Text
            My.Settings.Save()
            ' Replaces the whole title with a fixed prefix, txtUserLog and the login name;
            ' btok_Click later edits word 14 of whatever title is present.
            MDIParentmain.Text = "TALVOVEX Premium Time (build 10/02/2014) V 1.3.6    " & txtUserLog & " " & My.Settings.USerNameLogin
            ' A failure while loading the credentials is ignored because the row has already been
            ' inserted.
            Try
                Call showpw(ComboBox1.SelectedValue.ToString)
            Catch ex As Exception

            End Try
            Return True
        Catch ex As Exception
            ErrorLog(ex)
            Return False
        End Try
    End Function
    
    ''' <summary>
    ''' After confirmation, saves "Supervisor" as the login name before deleting the ULogin row of
    ''' IDBagnumber, so that setting is kept even if the delete fails. It then offers to exit the
    ''' application. The list is reloaded whether or not anything was deleted.
    ''' </summary>
    Private Sub ButonDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButonDel.Click
        Try

            If Not listAuthors.SelectedItems.Count <= 0 Then
                If MsgBox(m187 & HeaderMsg, MsgBoxStyle.OkCancel, "") = vbOK Then
                    Try
                        My.Settings.USerNameLogin = "Supervisor"
                        My.Settings.Save()
                        Dim Strsql As String
                        Strsql = ""

                        Strsql = "Delete From [ULogin] Where Badgenumber='" & Replace(IDBagnumber.Trim, "'", "''") & "'"
                        Call MDIParentmain.ConnectDB()
                        Call SetValue(Strsql)
                        If MsgBox("Software will be restart !!", MsgBoxStyle.OkCancel, "TALVOVEX Premium Time") = vbOK Then
                            Application.Exit()
                        End If
                    Catch ex As Exception
                        ErrorLog(ex)
                    End Try
                End If
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            Call tview()
        Catch ex As Exception
            ErrorLog(ex)
            Call MsgboxError()
        End Try

    End Sub

    ''' <summary>
    ''' Takes the badge number of the first selected index only. When the selection is cleared, the
    ''' loop does not run and AuthorID stays Nothing, so IDBagnumber becomes Nothing and bg.Trim
    ''' throws inside showpw, where the error is logged.
    ''' </summary>
    Private Sub listAuthors_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles listAuthors.SelectedIndexChanged
        Try
            Dim AuthorID As String
            Dim IDx As Integer
            '<-Get selected Author ID->
            With listAuthors.SelectedIndices
                For Each IDx In listAuthors.SelectedIndices
                    AuthorID = listAuthors.Items(IDx).SubItems(1).Text
                    Exit For
                Next
            End With
            IDBagnumber = AuthorID
            Try
                Call showpw(AuthorID)
            Catch ex As Exception
                ErrorLog(ex)
            End Try
        Catch ex As Exception
            ErrorLog(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Node names are DEPTID for departments and COMID for companies, so only department nodes
    ''' normally produce employees. The connection is closed after the query.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Try
            SearchEmployee(TreeView1.SelectedNode.Name.ToString)
            Call MDIParentmain.DisConnectDB()
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form, and any exception from Close is ignored.
    ''' </summary>
    Private Sub btcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btcancel.Click
        Try
            Close()
        Catch ex As Exception

        End Try
    End Sub
End Class
