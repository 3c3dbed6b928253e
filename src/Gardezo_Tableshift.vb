Imports System.Data.OleDb
''' <summary>
''' Gives the shift in My.Settings.NUMRUNID its timetables per weekday. Each NUM_RUN_DEIL row
''' (NUM_RUNID, SDAYS, SCHCLASSID) puts one SCHCLASS timetable on one weekday, SDAYS being the
''' DayOfWeek number (0 = Sunday) that the calculation matches through UFRUN. A day may hold several
''' timetables; a day with none is a day off.
''' </summary>
Public Class Gardezo_Tableshift

    Private Sub Gardezo_Tableshift_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = m99
            Label1.Text = m102
            GroupBox1.Text = m459
            Label2.Text = m3
            btadd.Text = m214
            btdelete.Text = m216
            btclose.Text = m217
            ' Item index = SDAYS, so the list runs from Sunday.
            clbDays.Items.Clear()
            clbDays.Items.AddRange(New Object() {m109, m103, m104, m105, m106, m107, m108})
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            MDIParentmain.ConnectDB()
            Dim cmd As New OleDbCommand("SELECT NAME FROM NUM_RUN WHERE NUM_RUNID=?", clsConn.DBConn)
            cmd.Parameters.AddWithValue("?", CInt(My.Settings.NUMRUNID))
            lblName.Text = cmd.ExecuteScalar() & ""
            CallTable()
            callValue()
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        MDIParentmain.DisConnectDB()
    End Sub

    Private Sub CallTable()
        Try
            Dim dt As DataTable = GetData("SELECT SCHCLASSID, SCHNAME FROM SCHCLASS ORDER BY SCHCLASSID")
            If dt IsNot Nothing Then
                cbTable.DataSource = dt
                cbTable.ValueMember = "SCHCLASSID"
                cbTable.DisplayMember = "SCHNAME"
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the shift's days with their timetables, ordered by day and start time.
    ''' </summary>
    Private Sub callValue()
        Try
            MDIParentmain.ConnectDB()
            Dim sSql As String = ""
            sSql = "SELECT NUM_RUN_DEIL.SDAYS, NUM_RUN_DEIL.SCHCLASSID, SCHCLASS.SCHNAME, SCHCLASS.STARTTIME, SCHCLASS.ENDTIME"
            sSql += " FROM NUM_RUN_DEIL INNER JOIN SCHCLASS ON NUM_RUN_DEIL.SCHCLASSID = SCHCLASS.SCHCLASSID"
            sSql += " WHERE NUM_RUN_DEIL.NUM_RUNID=? ORDER BY NUM_RUN_DEIL.SDAYS, SCHCLASS.STARTTIME"
            Dim da As New OleDbDataAdapter(sSql, clsConn.DBConn)
            da.SelectCommand.Parameters.AddWithValue("?", CInt(My.Settings.NUMRUNID))
            Dim dt As New DataTable
            da.Fill(dt)
            dt.Columns.Add("DAYNAME", GetType(String))
            For Each r As DataRow In dt.Rows
                r("DAYNAME") = clbDays.Items(CInt(r("SDAYS"))).ToString
            Next
            T1.DataSource = dt
            ' The hidden columns take no width from the visible ones.
            T1.Columns("SDAYS").Visible = False
            T1.Columns("SDAYS").AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            T1.Columns("SCHCLASSID").Visible = False
            T1.Columns("SCHCLASSID").AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            T1.Columns("DAYNAME").DisplayIndex = 0
            T1.Columns("DAYNAME").HeaderText = m459
            T1.Columns("SCHNAME").HeaderText = m3
            T1.Columns("STARTTIME").HeaderText = m263
            T1.Columns("ENDTIME").HeaderText = m264
            T1.Columns("STARTTIME").DefaultCellStyle.Format = "HH:mm"
            T1.Columns("ENDTIME").DefaultCellStyle.Format = "HH:mm"
            ' Setting Fill again spreads the width over the visible columns once they are set up.
            T1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            T1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Puts the chosen timetable on each ticked day; a day that already has it is left as it is.
    ''' </summary>
    Private Sub btadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btadd.Click
        If cbTable.SelectedValue Is Nothing Or clbDays.CheckedIndices.Count = 0 Then
            MsgBox(txtPleasSelect, MsgBoxStyle.OkOnly, HeaderMsg)
            Exit Sub
        End If
        Try
            MDIParentmain.ConnectDB()
            Dim cmd As OleDbCommand
            For Each d As Integer In clbDays.CheckedIndices
                cmd = New OleDbCommand("SELECT COUNT(*) FROM NUM_RUN_DEIL WHERE NUM_RUNID=? AND SDAYS=? AND SCHCLASSID=?", clsConn.DBConn)
                cmd.Parameters.AddWithValue("?", CInt(My.Settings.NUMRUNID))
                cmd.Parameters.AddWithValue("?", d)
                cmd.Parameters.AddWithValue("?", CInt(cbTable.SelectedValue))
                If CInt(cmd.ExecuteScalar()) = 0 Then
                    cmd = New OleDbCommand("INSERT INTO NUM_RUN_DEIL(NUM_RUNID,SDAYS,SCHCLASSID) VALUES(?,?,?)", clsConn.DBConn)
                    cmd.Parameters.AddWithValue("?", CInt(My.Settings.NUMRUNID))
                    cmd.Parameters.AddWithValue("?", d)
                    cmd.Parameters.AddWithValue("?", CInt(cbTable.SelectedValue))
                    cmd.ExecuteNonQuery()
                End If
            Next
            callValue()
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        MDIParentmain.DisConnectDB()
    End Sub

    ''' <summary>
    ''' Takes the selected timetable off its day.
    ''' </summary>
    Private Sub btdelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btdelete.Click
        If T1.CurrentRow Is Nothing Then
            MsgBox(txtPleasSelect, MsgBoxStyle.OkOnly, HeaderMsg)
            Exit Sub
        End If
        Try
            If MsgBox(txtDeletNow, MsgBoxStyle.OkCancel, HeaderMsg) = MsgBoxResult.Ok Then
                Dim r As DataRow = CType(T1.CurrentRow.DataBoundItem, DataRowView).Row
                MDIParentmain.ConnectDB()
                Dim cmd As New OleDbCommand("DELETE FROM NUM_RUN_DEIL WHERE NUM_RUNID=? AND SDAYS=? AND SCHCLASSID=?", clsConn.DBConn)
                cmd.Parameters.AddWithValue("?", CInt(My.Settings.NUMRUNID))
                cmd.Parameters.AddWithValue("?", CInt(r("SDAYS")))
                cmd.Parameters.AddWithValue("?", CInt(r("SCHCLASSID")))
                cmd.ExecuteNonQuery()
                callValue()
            End If
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        MDIParentmain.DisConnectDB()
    End Sub

    Private Sub btclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btclose.Click
        Me.Close()
    End Sub
End Class
