Imports System.Data.OleDb
''' <summary>
''' Adds, edits and deletes COMPANY rows. The row with COMID 'OUR' is the program's own company:
''' other screens put it first and need it, so it can be edited but not deleted.
''' </summary>
Public Class Gardezo_Company
    ''' <summary>
    ''' "ADD", "EDIT" or "": tells btaccept whether to insert or update.
    ''' </summary>
    Dim FagAction As String = ""
    ''' <summary>
    ''' COMID of the row last clicked.
    ''' </summary>
    Dim IDCom As String = ""
    ''' <summary>
    ''' The edited columns, in the order of the text boxes returned by Fields.
    ''' </summary>
    Dim Cols As String() = {"COMNAMETH", "COMNAMEEN", "ADDRESSTH1", "ADDRESSTH2", "PROVICETH", "ZIPCODETH", "PHONE", "FAX", "CODENUMBER", "CODETAX", "CODESOCIAL", "CODEBANK"}

    Private Function Fields() As TextBox()
        Return New TextBox() {txtCOMNAMETH, txtCOMNAMEEN, txtADDRESSTH1, txtADDRESSTH2, txtPROVICETH, txtZIPCODETH, txtPHONE, txtFAX, txtCODENUMBER, txtCODETAX, txtCODESOCIAL, txtCODEBANK}
    End Function

    Private Sub Gardezo_Company_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = m14
            lblCOMNAMETH.Text = m14
            btadd.Text = m214
            btedit.Text = m215
            btdelete.Text = m216
            btaccept.Text = m217
            btcancel.Text = m218
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            EnableMenu()
            callValue()
            DataEnable(False)
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        MDIParentmain.DisConnectDB()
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

    Private Sub DataEnable(ByVal bValue As Boolean)
        For Each t As TextBox In Fields()
            t.Enabled = bValue
        Next
    End Sub

    Private Sub txtClear()
        For Each t As TextBox In Fields()
            t.Text = ""
        Next
    End Sub

    ''' <summary>
    ''' Fills the grid; only the two company names are shown, the other columns fill the boxes
    ''' when a row is clicked.
    ''' </summary>
    Private Sub callValue()
        Try
            Dim dt As DataTable = GetData("SELECT COMID," & String.Join(",", Cols) & " FROM COMPANY")
            T1.DataSource = dt
            If dt IsNot Nothing Then
                For i As Integer = 0 To T1.Columns.Count - 1
                    T1.Columns(i).Visible = (i = 1 Or i = 2)
                Next
                T1.Columns(1).HeaderText = m14
                T1.Columns(2).HeaderText = lblCOMNAMEEN.Text
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    Private Sub btadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btadd.Click
        FagAction = "ADD"
        EDitEnable()
        DataEnable(True)
        txtClear()
    End Sub

    Private Sub btedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btedit.Click
        If IDCom = "" Then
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
    End Sub

    Private Sub btdelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btdelete.Click
        If IDCom = "" Then
            MsgBox(txtPleasSelect, MsgBoxStyle.OkOnly, HeaderMsg)
            Exit Sub
        End If
        If IDCom = "OUR" Then
            MsgBox("Can't delete this company !!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Try
            If MsgBox(txtDeletNow, MsgBoxStyle.OkCancel, HeaderMsg) = MsgBoxResult.Ok Then
                MDIParentmain.ConnectDB()
                ' The company's departments go to 'OUR' first, so they and their employees stay
                ' in the trees, which list departments under their company.
                Dim cmd As New OleDbCommand("UPDATE DEPARTMENTS SET COMID=? WHERE COMID=?", clsConn.DBConn)
                cmd.Parameters.AddWithValue("?", "OUR")
                cmd.Parameters.AddWithValue("?", IDCom)
                cmd.ExecuteNonQuery()
                cmd = New OleDbCommand("DELETE FROM COMPANY WHERE COMID=?", clsConn.DBConn)
                cmd.Parameters.AddWithValue("?", IDCom)
                cmd.ExecuteNonQuery()
                IDCom = ""
                txtClear()
                callValue()
            End If
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        MDIParentmain.DisConnectDB()
    End Sub

    Private Sub btaccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btaccept.Click
        ' Every tree shows COMNAMETH as the company node text, so it cannot be empty.
        If txtCOMNAMETH.Text.Trim = "" Then
            MsgBox("Please enter the company name", MsgBoxStyle.OkOnly, HeaderMsg)
            Exit Sub
        End If
        Try
            MDIParentmain.ConnectDB()
            Dim cmd As OleDbCommand
            Select Case FagAction
                Case "ADD"
                    ' A new COMID is "COM" and five hex digits: never numeric, since a numeric
                    ' node name means a department in the trees.
                    cmd = New OleDbCommand("INSERT INTO COMPANY(COMID," & String.Join(",", Cols) & ") VALUES(?,?,?,?,?,?,?,?,?,?,?,?,?)", clsConn.DBConn)
                    cmd.Parameters.AddWithValue("?", Varmoduls.GetRandomPasswordUsingGUID(5))
                    For Each t As TextBox In Fields()
                        cmd.Parameters.AddWithValue("?", t.Text.Trim)
                    Next
                    cmd.ExecuteNonQuery()
                    MsgBox(txtSaveok, , HeaderMsg)
                Case "EDIT"
                    cmd = New OleDbCommand("UPDATE COMPANY SET " & String.Join("=?,", Cols) & "=? WHERE COMID=?", clsConn.DBConn)
                    For Each t As TextBox In Fields()
                        cmd.Parameters.AddWithValue("?", t.Text.Trim)
                    Next
                    cmd.Parameters.AddWithValue("?", IDCom)
                    cmd.ExecuteNonQuery()
                    MsgBox(txtSuccess, , HeaderMsg)
            End Select
            FagAction = ""
            IDCom = ""
            txtClear()
            EnableMenu()
            DataEnable(False)
            callValue()
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        MDIParentmain.DisConnectDB()
    End Sub

    Private Sub T1_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles T1.CellMouseClick
        ' A header click gives RowIndex -1; while adding or editing the boxes keep their text.
        If e.RowIndex < 0 Or FagAction <> "" Then Exit Sub
        Try
            IDCom = T1.Rows(e.RowIndex).Cells(0).Value.ToString
            Dim t As TextBox() = Fields()
            For i As Integer = 0 To t.Length - 1
                t(i).Text = T1.Rows(e.RowIndex).Cells(i + 1).Value.ToString
            Next
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
End Class
