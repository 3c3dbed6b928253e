Imports System.Globalization

''' <summary>
''' Imports an attendance log file for one device: the user picks a machine from the Machine table
''' and a file, the file is parsed by the helper for the device's series, and each record is written
''' to the database with a T/F row in ListView1 and totals in Label3.
''' </summary>
Public Class Gardezo_USB
    ' Machine number and model of each ComboBox1 entry, in the same order.
    Private ListDevice As New List(Of String)
    Private ListModel As New List(Of String)

    Private Sub MenuText()
        Me.Text = m39
        Label1.Text = m134
        Button2.Text = m39
        ListView1.Columns(0).Text = m470
        ListView1.Columns(1).Text = m223
        ListView1.Columns(2).Text = m226
        ListView1.Columns(3).Text = m133
    End Sub

    Private Sub Gardezo_USB_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            MenuText()
        Catch ex As Exception

        End Try
        Try
            ' The combo box and both lists are cleared and filled together so they stay
            ' index-aligned, because Button2_Click uses SelectedIndex directly as an index into
            ' ListDevice and ListModel.
            ComboBox1.Items.Clear()
            ListDevice.Clear()
            ListModel.Clear()
            MDIParentmain.ConnectDB()
            Dim dt As DataTable = FunctionMain.GetData("SELECT * FROM Machine ORDER BY MachineNumber")
            If Not dt Is Nothing Then
                For Each row As DataRow In dt.Rows
                    ' With MachineNumber 3, alias Door and ProductType X, the entry reads "3 :
                    ' Door (X)".
                    ComboBox1.Items.Add(row("MachineNumber").ToString & " : " & row("MachineAlias").ToString & " (" & row("ProductType").ToString & ")")
                    ListDevice.Add(row("MachineNumber").ToString)
                    ListModel.Add(row("ProductType").ToString)
                Next
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        MDIParentmain.DisConnectDB()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim OpenFD As New OpenFileDialog
        OpenFD.Title = "USB"
        OpenFD.Filter = "All Files (*.*)|*.*"
        If OpenFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBox1.Text = OpenFD.FileName
        End If
    End Sub

    ''' <summary>
    ''' Reads the log file with the helper of the device's SDK (FOWAttend for the series with "6",
    ''' FK623 for the others), then stores each record in CHECKINOUT the way frm_Main.DowLog does:
    ''' the user first, a record already in CHECKINOUT counts as Success, ID "0" is skipped.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ComboBox1.SelectedIndex < 0 Then
            MsgBox("Please Select Device")
            Exit Sub
        End If
        If TextBox1.Text = "" Then
            MsgBox("Please select file")
            Exit Sub
        End If
        ' The fixed en-US culture makes the file's timestamps parse, and the DataTable filter
        ' dates format, the same way on any machine culture.
        Dim provider As CultureInfo = New CultureInfo("en-US")
        Dim DeviceNo As String = ListDevice(ComboBox1.SelectedIndex)
        Dim ListCheckInOut As List(Of SerieFunction.GLOG) = Nothing
        Dim CountError As Integer = 0
        Dim CountSuccess As Integer = 0
        Dim CountSkip As Integer = 0
        ListView1.Items.Clear()
        Label3.Text = ""
        Try
            Dim Serie As String = frm_Main.GetSeries(ListModel(ComboBox1.SelectedIndex))
            If Serie.Contains("6") Then
                ' Each line: row number, enroll number, verify mode, in/out mode and the time as
                ' yyyy/MM/dd HH:mm:ss, separated by tabs. VERIFY takes the in/out mode, as in
                ' FWATTEND.GetLog.
                Dim ListLine As List(Of String) = frm_Main.OCXFWATTEND.LoadGLog(TextBox1.Text)
                If Not ListLine Is Nothing Then
                    ListCheckInOut = New List(Of SerieFunction.GLOG)
                    For Each line As String In ListLine
                        ' Field 0, the row number, is not used. A line with fewer than five fields
                        ' throws, and the parse stops there, but the records already added stay in
                        ' the list and are still imported.
                        Dim field() As String = line.Split(vbTab)
                        Dim add As New SerieFunction.GLOG
                        add.ENROLLID = field(1)
                        add.VERIFY = CInt(field(3))
                        ' The ACTION value is kept on the record but is not passed to InsertLog
                        ' below.
                        add.ACTION = CInt(field(2))
                        ' The time must match the pattern exactly, with two-digit parts; any other
                        ' form throws a FormatException.
                        add.TIMEREC = DateTime.ParseExact(field(4), "yyyy/MM/dd HH:mm:ss", provider)
                        ListCheckInOut.Add(add)
                    Next
                End If
            Else
                ListCheckInOut = frm_Main.F63Dll.GetUSBDecry(TextBox1.Text)
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        ' The list is Nothing when the helper returned nothing or an exception came before the
        ' list was created.
        If ListCheckInOut Is Nothing Then
            MsgBox("Can not read file " & TextBox1.Text, MsgBoxStyle.Critical)
            Exit Sub
        End If

        Try
            Cursor.Current = Cursors.WaitCursor
            MDIParentmain.ConnectDB()
            ' Loaded once; rows inserted by this import are not added to it.
            Dim dtlog As DataTable = FunctionMain.GetData("SELECT * FROM CHECKINOUT ")
            ' This is set back to True after the loop, outside the Try, so it is restored even
            ' when the loop throws.
            clsConn._fDisconnect = False
            Dim count As Integer = 1
            For Each row As SerieFunction.GLOG In ListCheckInOut
                ' Records with ID "0" are counted as skipped and get no row in ListView1.
                If row.ENROLLID = "0" Then
                    CountSkip += 1
                    Continue For
                End If
                Dim OK As Boolean = True
                ' The user is updated first and inserted only if the update fails; if both fail,
                ' the record is an error and no log is written.
                If clsConn.UpdateUserInfo(row.ENROLLID, "", "", DeviceNo, False) = False Then
                    If clsConn.InsertUserInfo(row.ENROLLID, row.ENROLLID, "", DeviceNo) = False Then
                        OK = False
                    End If
                End If
                If OK Then
                    Dim sameLogCount As Integer = 0
                    If Not (dtlog Is Nothing) Then _
                        sameLogCount = dtlog.Select("Badgenumber = '" & row.ENROLLID & "' AND CHECKTIME = #" & row.TIMEREC.ToString("MM/dd/yyyy HH:mm:ss", provider) & "# ").Length
                    If sameLogCount = 0 Then
                        OK = clsConn.InsertLog(DeviceNo, row.ENROLLID, row.TIMEREC, row.VERIFY)
                    End If
                End If
                If OK Then
                    CountSuccess += 1
                Else
                    CountError += 1
                End If
                ' The count numbers only the records that were not skipped, starting at 1.
                ListView1.Items.Add(New ListViewItem(New String() {count, row.ENROLLID, row.TIMEREC.ToString, If(OK, "T", "F")}))
                count += 1
            Next
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        clsConn._fDisconnect = True
        MDIParentmain.DisConnectDB()
        Cursor.Current = Cursors.Default
        ' Log is the number of parsed records. For example, 10 records, 2 with ID "0" and 1 that
        ' fails give Success 7, Error 1 and Skip 2, unless an exception ended the loop early.
        Label3.Text = "Device No." & DeviceNo & "  Log = " & ListCheckInOut.Count & ", Success = " _
                      & CountSuccess & ", Error = " & CountError & ", Skip = " & CountSkip
    End Sub
End Class
