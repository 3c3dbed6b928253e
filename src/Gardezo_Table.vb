Imports System.Data.OleDb
''' <summary>
''' Adds, changes and deletes the timetables in SCHCLASS. One timetable is one working period of a
''' day: its start and end, the punch windows for check-in and check-out, the grace minutes for
''' late arrival and early leave, the break minutes taken off the worked time, and the overtime
''' windows before and after the period. The calculation reads these columns through UFRUN on the
''' weekdays that a shift (Gardezo_Tableshift) gives the timetable.
''' </summary>
Public Class Gardezo_Table
    ''' <summary>
    ''' "ADD", "EDIT" or "": tells btaccept whether to insert or update.
    ''' </summary>
    Dim FagAction As String = ""
    ''' <summary>
    ''' SCHCLASSID of the row last clicked, 0 when none.
    ''' </summary>
    Dim IDSch As Integer = 0
    ''' <summary>
    ''' The columns written, in the order of the ? placeholders of the INSERT and the UPDATE.
    ''' </summary>
    Dim Cols() As String = {"SCHNAME", "STARTTIME", "ENDTIME", "LATEMINUTES", "EARLYMINUTES", "CHECKINTIME1", "CHECKINTIME2", "CHECKOUTTIME1", "CHECKOUTTIME2", "WorkMins", "CSTBOvertime", "STBOvertime", "STOBOvertime", "BOT", "CSTAOvertime", "STAOvertime", "STOAOvertime", "AOT"}

    Private Sub Gardezo_Table_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = m3
            btadd.Text = m214
            btedit.Text = m215
            btdelete.Text = m216
            btaccept.Text = m511
            btcancel.Text = m218
            Label1.Text = m44
            Label2.Text = m263
            Label3.Text = m264
            Label4.Text = m230
            Label5.Text = m300
            GroupBox1.Text = m227
            GroupBox2.Text = m228
            Label7.Text = m156
            Label8.Text = m112
            Label9.Text = m156
            Label10.Text = m112
            chkBOT.Text = m272
            chkAOT.Text = m273
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            EnableMenu()
            callValue()
            DataEnableFlase()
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

    Private Sub DataEnableTrue()
        Panel1.Enabled = True
    End Sub

    Private Sub DataEnableFlase()
        Panel1.Enabled = False
    End Sub

    ''' <summary>
    ''' Lists every timetable; the grid shows name, start and end, and keeps the other columns
    ''' hidden for T1_CellMouseClick.
    ''' </summary>
    Private Sub callValue()
        Try
            Dim dt As DataTable = GetData("SELECT SCHCLASSID," & String.Join(",", Cols) & " FROM SCHCLASS ORDER BY SCHCLASSID")
            T1.DataSource = dt
            If dt IsNot Nothing Then
                ' The hidden columns take no width from the visible ones.
                For Each c As DataGridViewColumn In T1.Columns
                    c.Visible = (c.Index >= 1 And c.Index <= 3)
                    If Not c.Visible Then c.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                Next
                T1.Columns(1).HeaderText = m44
                T1.Columns(2).HeaderText = m263
                T1.Columns(3).HeaderText = m264
                T1.Columns(2).DefaultCellStyle.Format = "HH:mm"
                T1.Columns(3).DefaultCellStyle.Format = "HH:mm"
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Times are kept as a time of day on 30/12/1899, the way Access keeps a time without a date.
    ''' </summary>
    Private Function TimeToDB(ByVal d As Date) As Date
        Return New Date(1899, 12, 30, d.Hour, d.Minute, 0)
    End Function

    Private Function TimeFromDB(ByVal v As Object) As Date
        If IsDBNull(v) Then Return Date.Today
        Return Date.Today.Add(CDate(v).TimeOfDay)
    End Function

    ''' <summary>
    ''' The overtime windows are "HH:mm" text, which the calculation parses with ParseExact.
    ''' </summary>
    Private Function TimeFromText(ByVal s As String) As Date
        Dim d As Date
        If Date.TryParseExact(s, "HH:mm", Nothing, Globalization.DateTimeStyles.None, d) Then Return Date.Today.Add(d.TimeOfDay)
        Return Date.Today
    End Function

    Private Sub ClearData()
        txtname.Text = ""
        dtStart.Value = Date.Today.AddHours(8)
        dtEnd.Value = Date.Today.AddHours(17)
        numLate.Value = 0
        numEarly.Value = 0
        numWork.Value = 0
        dtIn1.Value = Date.Today.AddHours(6)
        dtIn2.Value = Date.Today.AddHours(10)
        dtOut1.Value = Date.Today.AddHours(16)
        dtOut2.Value = Date.Today.AddHours(20)
        chkBOT.Checked = False
        dtBOT1.Value = Date.Today
        dtBOT2.Value = Date.Today
        chkBScan.Checked = False
        chkAOT.Checked = False
        dtAOT1.Value = Date.Today
        dtAOT2.Value = Date.Today
        chkAScan.Checked = False
    End Sub

    Private Sub btadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btadd.Click
        FagAction = "ADD"
        EDitEnable()
        DataEnableTrue()
        ClearData()
    End Sub

    Private Sub btedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btedit.Click
        If IDSch = 0 Then
            MsgBox(txtPleasSelect, MsgBoxStyle.OkOnly, HeaderMsg)
            Exit Sub
        End If
        FagAction = "EDIT"
        EDitEnable()
        DataEnableTrue()
    End Sub

    Private Sub btcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btcancel.Click
        FagAction = ""
        EnableMenu()
        DataEnableFlase()
    End Sub

    ''' <summary>
    ''' Deletes the timetable and the weekday rows of the shifts that use it.
    ''' </summary>
    Private Sub btdelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btdelete.Click
        If IDSch = 0 Then
            MsgBox(txtPleasSelect, MsgBoxStyle.OkOnly, HeaderMsg)
            Exit Sub
        End If
        Try
            If MsgBox(txtDeletNow, MsgBoxStyle.OkCancel, HeaderMsg) = MsgBoxResult.Ok Then
                MDIParentmain.ConnectDB()
                Dim cmd As New OleDbCommand("DELETE FROM NUM_RUN_DEIL WHERE SCHCLASSID=?", clsConn.DBConn)
                cmd.Parameters.AddWithValue("?", IDSch)
                cmd.ExecuteNonQuery()
                cmd = New OleDbCommand("DELETE FROM SCHCLASS WHERE SCHCLASSID=?", clsConn.DBConn)
                cmd.Parameters.AddWithValue("?", IDSch)
                cmd.ExecuteNonQuery()
                IDSch = 0
                ClearData()
                callValue()
            End If
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        MDIParentmain.DisConnectDB()
    End Sub

    ''' <summary>
    ''' Adds the values of the fields in the order of Cols. CSTBOvertime and CSTAOvertime are 1 when
    ''' the overtime window counts; BOT and AOT are 0 when the overtime is taken from the scans
    ''' (the calculation's scan mode), otherwise 1.
    ''' </summary>
    Private Sub AddValues(ByVal cmd As OleDbCommand)
        cmd.Parameters.AddWithValue("?", txtname.Text.Trim)
        cmd.Parameters.Add("?", OleDbType.Date).Value = TimeToDB(dtStart.Value)
        cmd.Parameters.Add("?", OleDbType.Date).Value = TimeToDB(dtEnd.Value)
        cmd.Parameters.AddWithValue("?", CInt(numLate.Value))
        cmd.Parameters.AddWithValue("?", CInt(numEarly.Value))
        cmd.Parameters.Add("?", OleDbType.Date).Value = TimeToDB(dtIn1.Value)
        cmd.Parameters.Add("?", OleDbType.Date).Value = TimeToDB(dtIn2.Value)
        cmd.Parameters.Add("?", OleDbType.Date).Value = TimeToDB(dtOut1.Value)
        cmd.Parameters.Add("?", OleDbType.Date).Value = TimeToDB(dtOut2.Value)
        cmd.Parameters.AddWithValue("?", CInt(numWork.Value))
        cmd.Parameters.AddWithValue("?", If(chkBOT.Checked, 1, 0))
        cmd.Parameters.AddWithValue("?", dtBOT1.Value.ToString("HH:mm"))
        cmd.Parameters.AddWithValue("?", dtBOT2.Value.ToString("HH:mm"))
        cmd.Parameters.AddWithValue("?", If(chkBScan.Checked, 0, 1))
        cmd.Parameters.AddWithValue("?", If(chkAOT.Checked, 1, 0))
        cmd.Parameters.AddWithValue("?", dtAOT1.Value.ToString("HH:mm"))
        cmd.Parameters.AddWithValue("?", dtAOT2.Value.ToString("HH:mm"))
        cmd.Parameters.AddWithValue("?", If(chkAScan.Checked, 0, 1))
    End Sub

    Private Sub btaccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btaccept.Click
        If txtname.Text.Trim = "" Then
            MsgBox("Please enter the time table name", MsgBoxStyle.OkOnly, HeaderMsg)
            Exit Sub
        End If
        Try
            MDIParentmain.ConnectDB()
            Dim cmd As OleDbCommand
            Select Case FagAction
                Case "ADD"
                    cmd = New OleDbCommand("INSERT INTO SCHCLASS(" & String.Join(",", Cols) & ") VALUES(" & String.Join(",", Enumerable.Repeat("?", Cols.Length)) & ")", clsConn.DBConn)
                    AddValues(cmd)
                    cmd.ExecuteNonQuery()
                    MsgBox(txtSaveok, , HeaderMsg)
                Case "EDIT"
                    cmd = New OleDbCommand("UPDATE SCHCLASS SET " & String.Join("=?,", Cols) & "=? WHERE SCHCLASSID=?", clsConn.DBConn)
                    AddValues(cmd)
                    cmd.Parameters.AddWithValue("?", IDSch)
                    cmd.ExecuteNonQuery()
                    MsgBox(txtSuccess, , HeaderMsg)
            End Select
            FagAction = ""
            IDSch = 0
            ClearData()
            EnableMenu()
            DataEnableFlase()
            callValue()
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        MDIParentmain.DisConnectDB()
    End Sub

    Private Sub T1_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles T1.CellMouseClick
        ' A header click gives RowIndex -1 and changes nothing.
        If e.RowIndex < 0 Or FagAction <> "" Then Exit Sub
        Try
            Dim r As DataRow = CType(T1.Rows(e.RowIndex).DataBoundItem, DataRowView).Row
            IDSch = CInt(r("SCHCLASSID"))
            txtname.Text = r("SCHNAME") & ""
            dtStart.Value = TimeFromDB(r("STARTTIME"))
            dtEnd.Value = TimeFromDB(r("ENDTIME"))
            numLate.Value = Val(r("LATEMINUTES") & "")
            numEarly.Value = Val(r("EARLYMINUTES") & "")
            dtIn1.Value = TimeFromDB(r("CHECKINTIME1"))
            dtIn2.Value = TimeFromDB(r("CHECKINTIME2"))
            dtOut1.Value = TimeFromDB(r("CHECKOUTTIME1"))
            dtOut2.Value = TimeFromDB(r("CHECKOUTTIME2"))
            numWork.Value = Val(r("WorkMins") & "")
            chkBOT.Checked = (r("CSTBOvertime") & "" = "1")
            dtBOT1.Value = TimeFromText(r("STBOvertime") & "")
            dtBOT2.Value = TimeFromText(r("STOBOvertime") & "")
            chkBScan.Checked = (r("BOT") & "" = "0")
            chkAOT.Checked = (r("CSTAOvertime") & "" = "1")
            dtAOT1.Value = TimeFromText(r("STAOvertime") & "")
            dtAOT2.Value = TimeFromText(r("STOAOvertime") & "")
            chkAScan.Checked = (r("AOT") & "" = "0")
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
End Class
