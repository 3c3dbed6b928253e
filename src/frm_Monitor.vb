''' <summary>
''' Receives attendance log records pushed by devices through AxRealSvrOcxTcp1, shows them in a grid
''' and can also write them to the database. The receive event only enqueues records under a lock on
''' QueRecText, and Timer1_Tick later drains that queue on the form's thread into the DataTable
''' bound to dgvRealtime. Listen opens or closes the network port and starts or stops Timer1 with
''' it. A separate one-second timer counts _sec down and calls DisConnectDB once it reaches zero
''' while _fDisconnect is set; each processed record sets the countdown back to 5. The port and
''' insert flag are kept in Realtime.bin as an Int32 followed by a Boolean.
''' </summary>
Public Class frm_Monitor

    ''' <summary>
    ''' One queued record; Operation takes the event's anInOutMode and Action takes its
    ''' anVerifyMode.
    ''' </summary>
    Private Structure Log
        Public DeviceID As Integer
        Public Enrollnumber As Integer
        Public Operation As Integer
        Public Action As Integer
        Public TimeATT As DateTime
    End Structure
    <Serializable()> _
    Private Structure Setting
        Public Port As Integer
        Public ToDB As Boolean
    End Structure
    ''' <summary>
    ''' Last non-minimized window state, which the tray double-click restores.
    ''' </summary>
    Public _size As FormWindowState
    Private _dtLog As DataTable
    Private _BS As New BindingSource
    Private QueRecText As New Queue
    ''' <summary>
    ''' True while the network is open; Listen flips it only after OpenNetwork succeeds.
    ''' </summary>
    Private _ListenStatus As Boolean = False
    Private _TableName As DataTable
    Private FileNameCustom As String = "Realtime.bin"
    Dim _connPort As Integer
    ''' <summary>
    ''' Seconds left before DisDB may disconnect; each processed record resets it to 5.
    ''' </summary>
    Dim _sec As Integer = 5
    Dim _swip As Boolean = False

    ''' <summary>
    ''' Returns the first IPv4 address of the host, or an empty string if there is none.
    ''' </summary>
    Private Function GetLocalIPAddress() As String
        Dim addresses As System.Net.IPAddress() = System.Net.Dns.GetHostAddresses(System.Net.Dns.GetHostName())
        For Each ip As System.Net.IPAddress In addresses
            If ip.AddressFamily.Equals(System.Net.Sockets.AddressFamily.InterNetwork) Then
                Return ip.ToString()
            End If
        Next
        Return String.Empty
    End Function
    Private Sub Listen()
        If _ListenStatus = False Then
            ' The port is copied to _connPort, so closing uses the port that was opened even if
            ' nmUDP changes later.
            _connPort = nmUDP.Value
            ' If OpenNetwork returns 0 or less, nothing changes and the button stays "Start".
            If (AxRealSvrOcxTcp1.OpenNetwork(_connPort) > 0) Then
                NotifyIcon1.BalloonTipText = "Realtime Monitor is starting...."
                NotifyIcon1.ShowBalloonTip(20)
                btnStart.Text = "Stop"
                StartToolStripMenuItem.Text = "Stop Monitor"
                _ListenStatus = True
                Timer1.Start()
            End If
        Else
            AxRealSvrOcxTcp1.CloseNetwork(_connPort)
            NotifyIcon1.BalloonTipText = "Realtime Monitor is stoped."
            NotifyIcon1.ShowBalloonTip(20)
            btnStart.Text = "Start"
            StartToolStripMenuItem.Text = "Start Monitor"
            _ListenStatus = False
            Timer1.Stop()
        End If
    End Sub

    ''' <summary>
    ''' Column order must match the positional values passed to Rows.Add in Timer1_Tick.
    ''' </summary>
    Private Sub buildDT()
        _dtLog = New DataTable
        _dtLog.Columns.Add(New DataColumn("No", GetType(Int64)))
        _dtLog.Columns.Add(New DataColumn("Dvno"))
        _dtLog.Columns.Add(New DataColumn("Userid"))
        _dtLog.Columns.Add(New DataColumn("Names"))
        _dtLog.Columns.Add(New DataColumn("Operation"))
        _dtLog.Columns.Add(New DataColumn("Action"))
        _dtLog.Columns.Add(New DataColumn("Time", GetType(DateTime)))
        _dtLog.Columns.Add(New DataColumn("Success"))
    End Sub

    Private Sub GetTableName()
        Dim sqlTable As String = "SELECT Badgenumber,Name FROM USERINFO"
        ' GetName looks names up in this table; if it stays Nothing, every name is empty.
        _TableName = GetData(sqlTable)
        DisConnectDB()
    End Sub

    Private Sub MenuText()
        GroupBox1.Text = m193
        chkInsert.Text = m518
        dgvRealtime.Columns(1).HeaderText = m48
        dgvRealtime.Columns(2).HeaderText = m159
        dgvRealtime.Columns(3).HeaderText = m160
        dgvRealtime.Columns(6).HeaderText = m226
        dgvRealtime.Columns(7).HeaderText = m511
    End Sub

    Private Sub LoadConfig()
        Dim Setting As Setting
        ' If the file is missing, the controls keep their current values.
        If System.IO.File.Exists(Application.StartupPath & "\" & FileNameCustom) Then

            Setting = New Setting

            Try
                Using fStream = New System.IO.FileStream(Application.StartupPath & "\" & FileNameCustom, IO.FileMode.OpenOrCreate)
                    Using reader As New System.IO.BinaryReader(fStream)
                        Setting.Port = reader.ReadInt32()
                        Setting.ToDB = reader.ReadBoolean()
                    End Using
                End Using
            Catch ex As Exception
                ' A failed read falls back to port 7005 with database insert on.
                Setting.Port = 7005
                Setting.ToDB = True
            End Try

            nmUDP.Value = Setting.Port
            chkInsert.Checked = Setting.ToDB
            chkStartup.Checked = My.Settings.RTstartup
        End If
    End Sub

    Private Sub SaveConfig()
        Dim Setting As Setting
        Setting = New Setting
        Setting.Port = nmUDP.Value
        Setting.ToDB = chkInsert.Checked

        ' OpenOrCreate does not truncate the file, but every write is the same 5 bytes, so the old
        ' record is fully overwritten.
        Using fStream = New System.IO.FileStream(Application.StartupPath & "\" & FileNameCustom, IO.FileMode.OpenOrCreate)
            Using writer As New System.IO.BinaryWriter(fStream)
                writer.Write(Setting.Port)
                writer.Write(Setting.ToDB)
                writer.Flush()
                fStream.Position = 0
            End Using
        End Using
    End Sub

    Private Sub frm_Monitor_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            MenuText()
            buildDT()
            GetTableName()
            _BS.DataSource = _dtLog
            dgvRealtime.DataSource = _BS
            ' LoadConfig runs before the ConnectDB check, so a failed connection overrides a saved
            ' ToDB of True.
            LoadConfig()
            If ConnectDB() = False Then
                chkInsert.Enabled = False
                chkInsert.Checked = False
            End If
            ' This timer is only referenced here and drives DisDB once per second for the life of
            ' the form.
            Dim timer As New System.Windows.Forms.Timer()
            timer.Interval = 1000
            AddHandler timer.Tick, AddressOf DisDB
            timer.Start()
            ' Listen runs last so that it opens the port loaded from the file.
            If My.Settings.RTstartup = True Then
                Listen()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub listener_ReceiveHandler(sender As Object, e As AxRealSvrOcxTcpLib._DRealSvrOcxTcpEvents_OnReceiveGLogDataEvent) Handles AxRealSvrOcxTcp1.OnReceiveGLogData
        ' Only enqueues; all grid and database work is left to Timer1_Tick.
        SyncLock (QueRecText.SyncRoot)
            Dim rec As New Log
            rec.DeviceID = e.anDeviceID
            rec.Enrollnumber = e.anSEnrollNumber
            rec.Operation = e.anInOutMode
            rec.Action = e.anVerifyMode
            rec.TimeATT = e.anLogDate

            QueRecText.Enqueue(rec)
        End SyncLock
    End Sub

    Private Function InsertLogToDB(Machinenumber As Integer, EnrollNumber As Long, Time As Date, VerifyMode As String) As Boolean
        ' Updates the user record first and inserts it only if the update returns False. If both
        ' fail, no log is written.
        If UpdateUserInfo(EnrollNumber, "", "", Machinenumber, False) = False Then
            If InsertUserInfo(EnrollNumber, "", "", Machinenumber) = False Then Return False
        End If
        ' At the call site, VerifyMode receives the record's in/out mode value.
        If InsertLog(Machinenumber, EnrollNumber, Time, VerifyMode) Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Function GetName(ID As String) As String
        Dim nameResult As String = ""

        If Not _TableName Is Nothing Then

            ' Takes the second column (Name) of the first row whose Badgenumber matches.
            Dim row() As DataRow = _TableName.Select("Badgenumber = '" & ID & "'")
            If row.Length > 0 Then nameResult = row(0)(1).ToString
        End If

        Return nameResult
    End Function

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim rec As New Log
        Dim check As Boolean
        ' Drains every queued record on each tick.
        While QueRecText.Count > 0
            ResetDisconnectCountdown()
            _swip = True
            rec = QueRecText.Dequeue
            check = False
            With rec
                If chkInsert.Checked Then
                    ' Records from device 0 are never inserted, but they are still shown, marked
                    ' "F".
                    If Not .DeviceID = 0 Then
                        check = InsertLogToDB(.DeviceID, .Enrollnumber, .TimeATT, .Operation)
                    End If
                End If

                ' Row number is the grid count plus one; for example, with 3 rows the new row gets
                ' 4.
                Dim cnt As Integer = dgvRealtime.Rows.Count + 1

                _dtLog.Rows.Add(cnt, .DeviceID, .Enrollnumber, _
                    GetName(.Enrollnumber.ToString), .Operation, _
                    .Action, .TimeATT, If(check = True, "T", "F"))
                ' Keeps the newest row in view.
                dgvRealtime.FirstDisplayedScrollingRowIndex = dgvRealtime.RowCount - 1

            End With
        End While
    End Sub

    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        Listen()
    End Sub

    Private Sub frm_Monitor_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Minimizing hides the form to the tray; any other state is remembered for restoring.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.Visible = False

        Else
            _size = Me.WindowState

        End If
        Me.Refresh()

    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Visible = True
            If Me.WindowState = FormWindowState.Minimized Then
                Me.WindowState = _size
            End If
        End If
    End Sub

    Private Sub StartToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StartToolStripMenuItem.Click
        Listen()
    End Sub

    ''' <summary>
    ''' Closes the port that Listen opened and saves the same 5-byte settings as SaveConfig. An
    ''' error is shown but does not cancel closing.
    ''' </summary>
    Private Sub frm_Monitor_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            AxRealSvrOcxTcp1.CloseNetwork(_connPort)
            Dim Setting As Setting

            Setting = New Setting
            Setting.Port = nmUDP.Value
            Setting.ToDB = chkInsert.Checked

            Using fStream = New System.IO.FileStream(Application.StartupPath & "\" & FileNameCustom, IO.FileMode.OpenOrCreate)
                Using writer As New System.IO.BinaryWriter(fStream)
                    writer.Write(Setting.Port)
                    writer.Write(Setting.ToDB)
                    writer.Flush()

                    fStream.Position = 0
                End Using


            End Using


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Counts down once per second. At zero it disconnects only if _fDisconnect is set; otherwise
    ''' _sec stays 0 and the check repeats every second. For example, after the last record, five
    ''' ticks take _sec from 5 to 0 and the sixth tick disconnects.
    ''' </summary>
    Private Sub DisDB()
        If _sec = 0 Then
            If _fDisconnect = True Then
                DisConnectDB()
                ResetDisconnectCountdown()
                _swip = False
            End If
        Else
            _sec -= 1
        End If
    End Sub
    Private Sub ResetDisconnectCountdown()
        _sec = 5
    End Sub

    Private Sub chkStartup_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkStartup.CheckedChanged
        ' Saved at once; Load reads it to decide whether to start listening automatically.
        My.Settings.RTstartup = chkStartup.Checked
        My.Settings.Save()
    End Sub
End Class
