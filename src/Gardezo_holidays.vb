Imports System.Data.OleDb
''' <summary>
''' Adds, changes and deletes HOLIDAYS rows. One row is one day off: HOLIDAYNAME and STARTTIME
''' (the day at midnight), which the calculation and the reports match by day.
''' </summary>
Public Class Gardezo_holidays
    ''' <summary>
    ''' "ADD", "EDIT" or "": tells btaccept whether to insert or update.
    ''' </summary>
    Dim FagAction As String = ""
    ''' <summary>
    ''' Name and day of the row last clicked; they identify the row to change or delete.
    ''' </summary>
    Dim OldName As String = ""
    ''' <summary>
    ''' Nothing means no row is selected, which btedit and btdelete check before acting. The grid
    ''' cell's value is kept as it is and converted with CDate only where it is used.
    ''' </summary>
    Dim OldDate As Object = Nothing

    ''' <summary>
    ''' Sets the captions first, then the browse-state buttons, the grid and the locked inputs. The
    ''' shared connection is closed at the end even if an earlier step failed.
    ''' </summary>
    Private Sub Gardezo_holidays_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = m17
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
            DataEnableFlase()
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        MDIParentmain.DisConnectDB()
    End Sub

    ''' <summary>
    ''' Browse state, where a row can be picked. EDitEnable switches every one of these five buttons
    ''' the other way while an add or edit is pending.
    ''' </summary>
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
        txtname.Enabled = True
        DateTimePicker1.Enabled = True
    End Sub

    ''' <summary>
    ''' The name box and date picker take input only while an add or edit is pending.
    ''' </summary>
    Private Sub DataEnableFlase()
        txtname.Enabled = False
        DateTimePicker1.Enabled = False
    End Sub

    ''' <summary>
    ''' Reloads the grid sorted by day after every change. If GetData returns Nothing, the grid is
    ''' emptied and the header setup is skipped.
    ''' </summary>
    Private Sub callValue()
        Try
            Dim dt As DataTable = GetData("SELECT HOLIDAYNAME, STARTTIME FROM HOLIDAYS ORDER BY STARTTIME")
            T1.DataSource = dt
            If dt IsNot Nothing Then
                T1.Columns(0).HeaderText = "Holiday name"
                T1.Columns(1).HeaderText = "Date"
                ' Shows only day, month and four-digit year, since stored days carry no time part.
                T1.Columns(1).DefaultCellStyle.Format = "dd/MM/yyyy"
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' OldName and OldDate are kept, so cancelling an add leaves the earlier selection usable.
    ''' </summary>
    Private Sub btadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btadd.Click
        FagAction = "ADD"
        EDitEnable()
        DataEnableTrue()
        txtname.Text = ""
        DateTimePicker1.Value = Date.Today
    End Sub

    ''' <summary>
    ''' The inputs already hold the clicked row's values, which become the starting point for the
    ''' edit.
    ''' </summary>
    Private Sub btedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btedit.Click
        If OldDate Is Nothing Then
            MsgBox(txtPleasSelect, MsgBoxStyle.OkOnly, HeaderMsg)
            Exit Sub
        End If
        FagAction = "EDIT"
        EDitEnable()
        DataEnableTrue()
    End Sub

    ''' <summary>
    ''' Cancel does not reset the inputs or the selection, so typed text stays on screen.
    ''' </summary>
    Private Sub btcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btcancel.Click
        FagAction = ""
        EnableMenu()
        DataEnableFlase()
    End Sub

    Private Sub btdelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btdelete.Click
        If OldDate Is Nothing Then
            MsgBox(txtPleasSelect, MsgBoxStyle.OkOnly, HeaderMsg)
            Exit Sub
        End If
        Try
            If MsgBox(txtDeletNow, MsgBoxStyle.OkCancel, HeaderMsg) = MsgBoxResult.Ok Then
                MDIParentmain.ConnectDB()
                ' Both name and day must match, so any rows sharing the same name and day are all
                ' removed together.
                Dim cmd As New OleDbCommand("DELETE FROM HOLIDAYS WHERE HOLIDAYNAME=? AND STARTTIME=?", clsConn.DBConn)
                cmd.Parameters.AddWithValue("?", OldName)
                cmd.Parameters.Add("?", OleDbType.Date).Value = CDate(OldDate)
                cmd.ExecuteNonQuery()
                ' Clearing the selection makes a later edit or delete require a fresh click.
                OldName = ""
                OldDate = Nothing
                txtname.Text = ""
                callValue()
            End If
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        MDIParentmain.DisConnectDB()
    End Sub

    Private Sub btaccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btaccept.Click
        ' A name of only spaces counts as empty, and nothing is sent to the database.
        If txtname.Text.Trim = "" Then
            MsgBox("Please enter the holiday name", MsgBoxStyle.OkOnly, HeaderMsg)
            Exit Sub
        End If
        Try
            MDIParentmain.ConnectDB()
            Dim cmd As OleDbCommand
            Select Case FagAction
                Case "ADD"
                    cmd = New OleDbCommand("INSERT INTO HOLIDAYS(HOLIDAYNAME,STARTTIME) VALUES(?,?)", clsConn.DBConn)
                    cmd.Parameters.AddWithValue("?", txtname.Text.Trim)
                    ' Date drops the time part, so the stored value is the day at midnight.
                    cmd.Parameters.Add("?", OleDbType.Date).Value = DateTimePicker1.Value.Date
                    cmd.ExecuteNonQuery()
                    MsgBox(txtSaveok, , HeaderMsg)
                Case "EDIT"
                    ' OleDb binds ? markers by position, so the parameters must be added as new
                    ' name, new day, old name, old day.
                    cmd = New OleDbCommand("UPDATE HOLIDAYS SET HOLIDAYNAME=?, STARTTIME=? WHERE HOLIDAYNAME=? AND STARTTIME=?", clsConn.DBConn)
                    cmd.Parameters.AddWithValue("?", txtname.Text.Trim)
                    cmd.Parameters.Add("?", OleDbType.Date).Value = DateTimePicker1.Value.Date
                    cmd.Parameters.AddWithValue("?", OldName)
                    cmd.Parameters.Add("?", OleDbType.Date).Value = CDate(OldDate)
                    cmd.ExecuteNonQuery()
                    MsgBox(txtSuccess, , HeaderMsg)
            End Select
            ' This reset runs only after a successful command. If the command throws, the screen
            ' stays in edit mode so the input can be corrected and accepted again.
            FagAction = ""
            OldName = ""
            OldDate = Nothing
            txtname.Text = ""
            EnableMenu()
            DataEnableFlase()
            callValue()
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        ' Runs on every path, including an early failure inside the Try.
        MDIParentmain.DisConnectDB()
    End Sub

    Private Sub T1_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles T1.CellMouseClick
        ' A header click gives RowIndex -1 and changes nothing.
        If e.RowIndex < 0 Or FagAction <> "" Then Exit Sub
        Try
            ' If a conversion throws, the failure is only logged, and any fields already set keep
            ' their new values.
            OldName = T1.Rows(e.RowIndex).Cells(0).Value.ToString
            OldDate = T1.Rows(e.RowIndex).Cells(1).Value
            txtname.Text = OldName
            DateTimePicker1.Value = CDate(OldDate)
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
End Class
