' Drives the main form's device panel: it loads saved devices from the database, reads status
' counters from the device, enables controls by model, lists enrolled users, uploads one user's
' password or card, and turns numeric error codes into messages. Every device-facing method picks
' one driver object (OCXSBXPC, Dll, F63Dll, FaceDll, OCXFWATTEND, ZK or S_VL) by substring tests
' on the Serie text and the SerieFunction flags, and the first matching branch wins. The
' connection array read by GetDeviceInfo uses the column order GetDeviceList writes into
' ListView1. User listing works through the form's listEnroll and SearchStatus state.
Option Explicit On
Imports System.Text
Imports System.Data
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Xml.XPath

Imports System.String
Imports System.IO
Imports System.Net.Sockets
Imports System.Text.UTF8Encoding
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Imports Ionic.Zip
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Linq

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps result codes 1 to 9 to a message, in Thai when the sLanguage setting equals
    ''' "LTH2011.ini" and in English otherwise; any other code, including 0, returns an empty
    ''' string.
    ''' </summary>
    Public Function ErrorCode_S_VL(ByVal err As Integer) As String
        Dim Err_Str As String = ""
        Select Case err
            Case 1
                Err_Str = If(My.Settings.sLanguage = "LTH2011.ini", "ข้อผิดพลาด userId", "UserId format error")
            Case 2
                Err_Str = If(My.Settings.sLanguage = "LTH2011.ini", "ข้อผิดพลาดรูปแบบรูปภาพ", "Photo format error")
            Case 3
                Err_Str = If(My.Settings.sLanguage = "LTH2011.ini", "ข้อผิดพลาดการลงทะเบียนรูปภาพ", "Photo registration error")
            Case 4
                Err_Str = If(My.Settings.sLanguage = "LTH2011.ini", "ข้อผิดพลาดการจัดเก็บ", "Storage error")
            Case 5
                Err_Str = If(My.Settings.sLanguage = "LTH2011.ini", "ข้อผิดพลาดการดาวน์โหลดข้อมูลใบหน้า", "Facial data download error")
            Case 6
                Err_Str = If(My.Settings.sLanguage = "LTH2011.ini", "ข้อผิดพลาดการจัดเก็บข้อมูลใบหน้า", "Facial data storage error")
            Case 7
                Err_Str = If(My.Settings.sLanguage = "LTH2011.ini", "ข้อผิดพลาดการดาวน์โหลดข้อมูลลายนิ้วมือ", "Fingerprint data download error")
            Case 8
                Err_Str = If(My.Settings.sLanguage = "LTH2011.ini", "ข้อผิดพลาดการดาวน์โหลดข้อมูลฝ่ามือ", "Palm data download error")
            Case 9
                Err_Str = If(My.Settings.sLanguage = "LTH2011.ini", "ลงทะเบียนซ้ำ (ข้อมูลมีอยู่แล้วในผู้ใช้อื่น)", "Duplicate registration")
        End Select
        Return Err_Str
    End Function

    ''' <summary>
    ''' Sends the password from TextBox4 and the card from TextBox5 for one user, reporting each
    ''' result through the ByRef flags. An empty box skips that credential, and a series that no
    ''' branch matches leaves its flag as it was, so callers should set both flags before calling.
    ''' The numeric argument 10 is passed with a password and 11 with a card. EMachineNo stays 0 and
    ''' is used as the privilege value.
    ''' </summary>
    Private Sub CustomUploadPassCard(ByVal EnrollNumber As Integer, ByRef PassBool As Object, ByRef CardBool As Object)
        Dim EMachineNo As Integer = 0
        If TextBox4.Text.Trim <> "" Then
            Dim Password As String = TextBox4.Text.Trim
            ' No password branch exists for series 6, so PassBool is left unchanged for those
            ' devices.
            If Serie.Contains("2") Or Serie.Contains("8") Then
                If SerieFunction.SB100 Then
                    Dim tmpUser As New Riss.Devices.User
                    Dim tmpEnroll As Riss.Devices.Enroll
                    ' Convert.ToUInt64 throws OverflowException for a negative EnrollNumber, and
                    ' nothing here catches it.
                    tmpUser.DIN = System.Convert.ToUInt64(EnrollNumber)
                    tmpUser.Privilege = EMachineNo
                    tmpEnroll = New Riss.Devices.Enroll
                    tmpEnroll.DIN = tmpUser.DIN
                    tmpEnroll.EnrollType = Riss.Devices.EnrollType.Password
                    tmpEnroll.Password = Password
                    tmpUser.Enrolls.Add(tmpEnroll)
                    If Dll.SetFingerPassCard(tmpUser) Then
                        PassBool = True
                    Else
                        PassBool = False
                    End If
                Else
                    If OCXSBXPC.SetPassCard(EnrollNumber, 10, EMachineNo, Password) Then
                        PassBool = True
                    Else
                        PassBool = False
                    End If
                End If
            ElseIf Serie.Contains("FaceScan") Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                ' Series S and Easy express models use the F63 driver even when the F63 flag is
                ' false.
                If SerieFunction.F63 Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                    If F63Dll.SetFaceFpPassCard(EnrollNumber, 10, EMachineNo, Password) Then
                        PassBool = True
                    Else
                        PassBool = False
                    End If
                Else
                    If FaceDll.SetFacePassCard(EnrollNumber, 10, EMachineNo, Password) Then
                        PassBool = True
                    Else
                        PassBool = False
                    End If
                End If
            ElseIf Serie.Contains("Other") Then
                ' The ZK call's return value is assigned directly instead of going through an If
                ' like the other branches.
                PassBool = ZK.SetPassCard(EnrollNumber, 10, EMachineNo, Password)
            End If
        End If

        If TextBox5.Text.Trim <> "" Then
            Dim Card As String = TextBox5.Text.Trim
            ' The card branch also accepts series 1, which the password branch does not.
            If Serie.Contains("2") Or Serie.Contains("8") Or Serie.Contains("1") Then
                ' Product types Ci210-C, H22 and test2 take a separate card upload call and skip
                ' the SB100 check. Index 2 of StringConnection holds the product type.
                If StringConnection(2) = "Ci210-C" Or StringConnection(2) = "H22" Or StringConnection(2) = "test2" Then
                    If OCXSBXPC.UploadCard(EnrollNumber, Card) Then
                        CardBool = True
                    Else
                        CardBool = False
                    End If
                ElseIf SerieFunction.SB100 Then
                    Dim tmpUser As New Riss.Devices.User
                    Dim tmpEnroll As Riss.Devices.Enroll
                    tmpUser.DIN = System.Convert.ToUInt64(EnrollNumber)
                    tmpUser.Privilege = EMachineNo
                    tmpEnroll = New Riss.Devices.Enroll
                    tmpEnroll.DIN = tmpUser.DIN
                    tmpEnroll.EnrollType = Riss.Devices.EnrollType.Card
                    tmpEnroll.CardID = Card
                    tmpUser.Enrolls.Add(tmpEnroll)
                    If Dll.SetFingerPassCard(tmpUser) Then
                        CardBool = True
                    Else
                        CardBool = False
                    End If
                Else
                    If OCXSBXPC.SetPassCard(EnrollNumber, 11, EMachineNo, Card) Then
                        CardBool = True
                    Else
                        CardBool = False
                    End If
                End If
            ElseIf Serie.Contains("6") Then
                If OCXFWATTEND.SetFpPassCard(EnrollNumber, 11, EMachineNo, Card) Then
                    CardBool = True
                Else
                    CardBool = False
                End If
            ElseIf Serie.Contains("FaceScan") Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                If SerieFunction.F63 Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                    ' The F63 driver receives the card number after EncodeCard has converted it.
                    ' The FaceDll branch below sends the raw text.
                    Dim cardEncod = F63Dll.EncodeCard(Card)
                    If F63Dll.SetFaceFpPassCard(EnrollNumber, 11, EMachineNo, cardEncod) Then
                        CardBool = True
                    Else
                        CardBool = False
                    End If
                Else
                    If FaceDll.SetFacePassCard(EnrollNumber, 11, EMachineNo, Card) Then
                        CardBool = True
                    Else
                        CardBool = False
                    End If
                End If
            ElseIf Serie.Contains("Other") Then
                CardBool = ZK.SetPassCard(EnrollNumber, 11, EMachineNo, Card)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends every line of recordListBox to the file at Path, then opens that file with the
    ''' program the system associates with it. Write errors are swallowed. Process.Start is outside
    ''' the Try, so a failure to open the file reaches the caller.
    ''' </summary>
    Private Sub ExportTxT(ByVal Path As String)
        Try
            Using sw As New System.IO.StreamWriter(Path, True)
                Dim texttile As String
                ' Each item is converted to String as it is read, so an item that cannot be
                ' converted throws, and the Catch ends the export.
                For Each texttile In recordListBox.Items
                    sw.WriteLine(texttile)
                Next
            End Using
        Catch ex As Exception
        End Try
        Process.Start(Path)
    End Sub

    ''' <summary>
    ''' Prepares the form for a connected device. It locks device add, edit and list selection,
    ''' turns on download and monitoring, then enables tabs and options by model. Later blocks
    ''' override earlier ones, so the Series S-VL block at the end has the final say on the radio
    ''' buttons and TextBox4.
    ''' </summary>
    Private Sub EnableButton(ByVal Device As String)
        btAddmachine.Enabled = False
        btEditmachine.Enabled = False
        ListView1.Enabled = False
        btdownload.Enabled = True
        btDeletemachine.Enabled = True
        btfUSB.Enabled = True

        startmonitor.Enabled = True
        stopmoniter.Enabled = True

        ToolStripButton9.Enabled = True

        ' SerieFunction decides per product type whether the image-log, access-control and
        ' bell-time tools apply.
        If SerieFunction.ImageLogList(Device) Then
            ToolStripButton1.Enabled = True
        End If
        If SerieFunction.AccessControlList(Device) Then
            ToolStripButton3.Enabled = True
        End If
        If SerieFunction.BellTimeList(Device) Then
            ToolStripButton4.Enabled = True
        End If

        ' And binds tighter than Or in VB, so this reads as (none of the excluded models or
        ' series) Or Series S-VL. For example, Series S-VL enables GroupBox11 even though its
        ' Serie text also contains "Series S".
        If Not Device.Contains("806") And Not Device.Contains("F60") And Not Device.Contains("F63") And Not Device.Contains("C100") And Not Serie.Contains("Series S") And Not Serie.Contains("Easy express") Or Serie.Contains("Series S-VL") Then
            GroupBox11.Enabled = True
            If Device.Contains("670") Then
                Button23.Enabled = False
            End If
        End If

        If Device.Contains("820-C") Or Device.Contains("CiF263") Or Serie.Contains("Series S-VL") Then
            Button21.Enabled = True
        End If

        ' Face enrollment is available for FaceScan and the listed face models. The CMiF7 and F63
        ' blocks below can enable it again, and the S-VL block turns it off.
        RadioButton1.Enabled = Serie.Contains("FaceScan") Or Device.Contains("F63S") Or Device.Contains("F65S") Or Device.Contains("CiF69S") Or Device.Contains("CiF69TS") Or Device.Contains("CMiF58S") Or Device.Contains("CMiF63S") Or Device.Contains("CMiF65S") Or Device.Contains("CMiF66S") Or Device.Contains("CMiF68S") Or Device.Contains("CMiF61")

        RadioButton5.Enabled = Not Device.Contains("F60") And Not Device.Contains("C100") And Not Device.Contains("Ci100S")

        If Device.Contains("CMiF7") Then
            RadioButton1.Enabled = True
            RadioButton5.Enabled = True

        End If

        ' These models do not take a password from this form, so the box is cleared and disabled.
        ' For Series S-VL, TextBox4 is enabled again further down.
        If Device.Contains("F63") Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Or Serie.Contains("Series 2-VL") Then
            TextBox4.Clear()
            TextBox4.Enabled = False

            If Device.Contains("F63") Or Device.Contains("F63S") Or Device.Contains("F65S") Or Device.Contains("CiF69S") Or Device.Contains("CiF69TS") Or Device.Contains("CMiF75S") Or Device.Contains("CMiF68S") Or Device.Contains("CiF76S") Or Device.Contains("CiF77S") Or Device.Contains("CiF263") Or Serie.Contains("Series S-VL") Then
                CheckBox2.Enabled = True
                RadioButton1.Enabled = True
            Else
                CheckBox2.Enabled = False
            End If
        Else
            CheckBox2.Enabled = False
        End If

        ' txtText holds the product type that GetDeviceInfo writes, so this test only matches
        ' after that method has filled the box.
        If txtText.Text = "CMi686" Then
            RadioButton6.Enabled = False
        End If

        txtname.Enabled = Not Serie.Contains("Other")

        ' S-VL devices clear and disable every enrollment radio button and allow only the TextBox4
        ' path, Button9 and the remaining controls.
        If Serie.Contains("Series S-VL") Then
            TextBox4.Enabled = True
            Button9.Enabled = True
            Button10.Enabled = False

            Button31.Enabled = False

            RadioButton1.Checked = False
            RadioButton2.Checked = False
            RadioButton5.Checked = False
            RadioButton6.Checked = False
            RadioButton7.Checked = False
            RadioButton8.Checked = False

            RadioButton1.Enabled = False
            RadioButton2.Enabled = False
            RadioButton5.Enabled = False
            RadioButton6.Enabled = False
            RadioButton7.Enabled = False
            RadioButton8.Enabled = False

        End If
        TabControl1.Enabled = True
    End Sub

    ''' <summary>
    ''' Refills ListView1 with every stored machine except the 'Gseries 8U' series. It returns True
    ''' when a table came back, even an empty one, and False when GetData returned Nothing. An
    ''' exception leaves the function with its default value, False.
    ''' </summary>
    Private Function GetDeviceList() As Boolean

        Try
            ListView1.Items.Clear()
            MDIParentmain.ConnectDB()

            Dim sqlstr As New StringBuilder
            sqlstr.Append("SELECT * FROM Machine WHERE Series <> 'Gseries 8U'")
            Dim dt As DataTable = FunctionMain.GetData(sqlstr.ToString)
            If Not dt Is Nothing Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    ' Eleven slots are allocated but only indexes 0 to 7 are filled. That order
                    ' (number, alias, product type, connect type, IP, port, serial port, baud
                    ' rate) is the index order GetDeviceInfo expects in strConn.
                    Dim strArr(10) As String
                    strArr(0) = dt.Rows(i).Item("MachineNumber").ToString()
                    strArr(1) = dt.Rows(i).Item("MachineAlias").ToString()
                    strArr(2) = dt.Rows(i).Item("ProductType").ToString()
                    strArr(3) = dt.Rows(i).Item("ConnectType").ToString()
                    strArr(4) = dt.Rows(i).Item("IP").ToString()
                    strArr(5) = dt.Rows(i).Item("Port").ToString()
                    strArr(6) = dt.Rows(i).Item("SerialPort").ToString()
                    strArr(7) = dt.Rows(i).Item("Baudrate").ToString()
                    Dim oLs As New ListViewItem(strArr)
                    ListView1.Items.Add(oLs)
                Next
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Reads user, fingerprint, face and log counters plus the serial number and firmware through
    ''' the driver for the current series, and shows them together with the connection fields from
    ''' strConn. It then compares the log count against a per-model capacity. The device is put into
    ''' busy mode before reading and returned to idle afterwards.
    ''' </summary>
    Private Sub GetDeviceInfo(ByVal strConn() As String)

        Dim tmpUser As String = "", tmpFp As String = "", tmpFace As String = "0", tmpAdminCount As String = "", DeviceName As String = "", i As Integer, NoLog As String = ""
        Dim numGlog As Integer = 0, DeviceLogFrom As Integer = 0, MacAddress As String = ""

        If Serie.Contains("8") Then
            ' SB100 devices need both drivers. The Dll connection is closed before OCXSBXPC
            ' connects to read the log counters, and Dll is reconnected so that IdleDevice
            ' releases the device on the connection the caller expects. The OCXSBXPC admin count
            ' replaces the one read through Dll.
            If SerieFunction.SB100 Then
                Dll.BusyDevice()
                i = SerieFunction.LogFullS8(strConn(2))
                tmpUser = Dll.GetDeviceInfo(5)          'User
                tmpAdminCount = Dll.GetDeviceInfo(1)    'Admin
                tmpFp = Dll.GetDeviceInfo(8)            'Fingerprint
                DeviceName = Dll.GetFirmwareVer()

                Dll.Disconnection()

                OCXSBXPC.Connection()
                tmpAdminCount = OCXSBXPC.GetDeviceStatus(1)     'Admin
                numGlog = OCXSBXPC.GetDeviceStatus(6)   'Glog    
                DeviceLogFrom = OCXSBXPC.GetDeviceStatus(5)
                OCXSBXPC.Disconnection()

                Dll.Connection()            'Reconnection by dll
                Dll.IdleDevice()
            Else
                OCXSBXPC.BusyDevice()
                i = SerieFunction.LogFullS8(strConn(2))
                tmpUser = OCXSBXPC.GetDeviceStatus(2)   'User
                tmpAdminCount = OCXSBXPC.GetDeviceStatus(1)     'Admin
                tmpFp = OCXSBXPC.GetDeviceStatus(3) 'Fingerprint
                numGlog = 0                                 'Glog
                DeviceLogFrom = OCXSBXPC.GetDeviceStatus(5)
                NoLog = OCXSBXPC.GetSerialNumber()
                OCXSBXPC.Disconnection()

                Dll.Connection()
                DeviceName = Dll.GetFirmwareVer()
                numGlog = Dll.GetDeviceInfo(8)

                Dll.Disconnection()

                OCXSBXPC.Connection()

                OCXSBXPC.IdleDevice()
            End If
        ElseIf Serie.Contains("2") Or Serie.Contains("1") Or NoLog.Contains("Series 2-VL") Then
            OCXSBXPC.BusyDevice()
            ' CiF263 uses a fixed capacity of 60000 instead of a SerieFunction lookup and reads
            ' its face count from status 9.
            If strConn(2) = "CiF263" Then
                i = 60000
                tmpUser = OCXSBXPC.GetDeviceStatus(2)       'User
                tmpAdminCount = OCXSBXPC.GetDeviceStatus(1) 'Admin
                tmpFp = OCXSBXPC.GetDeviceStatus(3)         'Fingerprint
                tmpFace = OCXSBXPC.GetDeviceStatus(9)       'Face
                numGlog = 0                                 'Num Glog
                DeviceLogFrom = OCXSBXPC.GetDeviceStatus(5)
                NoLog = OCXSBXPC.GetSerialNumber()          'No LOG
                ' The log count read here replaces the 0 set a few lines above.
                numGlog = OCXSBXPC.GetDeviceStatus(6)
                DeviceName = "n/a"
            Else
                i = SerieFunction.LogFullS2(strConn(2))
                tmpUser = OCXSBXPC.GetDeviceStatus(2)                       'User
                tmpAdminCount = OCXSBXPC.GetDeviceStatus(1)                 'Admin
                tmpFp = OCXSBXPC.GetDeviceInfo(3)                           'Fingerprint
                numGlog = 0                                                 'Num Glog
                DeviceLogFrom = OCXSBXPC.GetDeviceStatus(5)
                NoLog = OCXSBXPC.GetSerialNumber()                          'No LOG
                numGlog = OCXSBXPC.GetDeviceStatus(6)
            End If
            OCXSBXPC.IdleDevice()
        ElseIf Serie.Contains("FaceScan") Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
            If SerieFunction.F63 Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                ' S_VL.GetDeviceInfo fills objResult, and every counter, the device ID and the
                ' firmware are then read from result_data rather than from separate status calls.
                If Serie.Contains("Series S-VL") Then
                    S_VL.GetDeviceInfo()
                    i = S_VL.objResult.result_data.logLimit
                    tmpUser = S_VL.objResult.result_data.userCount
                    tmpAdminCount = S_VL.objResult.result_data.managerCount
                    tmpFp = S_VL.objResult.result_data.fpCount
                    tmpFace = S_VL.objResult.result_data.faceCount
                    numGlog = S_VL.objResult.result_data.allLogCount
                    DeviceLogFrom = S_VL.objResult.result_data.logCount
                    NoLog = S_VL.objResult.result_data.deviceId
                    DeviceName = S_VL.objResult.result_data.firmware
                    MacAddress = "n/a"
                Else
                    F63Dll.BusyDevice()
                    i = SerieFunction.LogFullSs(strConn(2))
                    tmpUser = F63Dll.GetDeviceStatus(2)     'User
                    tmpAdminCount = F63Dll.GetDeviceStatus(1)   'Admin
                    tmpFp = F63Dll.GetDeviceStatus(3)       'Fingerprint
                    tmpFace = F63Dll.GetDeviceStatus(10)    'Face
                    numGlog = F63Dll.GetDeviceStatus(8)     'Num Glog
                    DeviceLogFrom = F63Dll.GetDeviceStatus(7)
                    NoLog = F63Dll.GetProductdata(1)          'No LOG
                    DeviceName = "n/a"
                    MacAddress = "n/a"
                    F63Dll.IdleDevice()
                End If
            Else
                FaceDll.BusyDevice()
                i = SerieFunction.LogFullFace(strConn(2))
                tmpUser = FaceDll.GetDeviceStatus(1)     'User
                tmpAdminCount = FaceDll.GetDeviceStatus(2)  'Admin
                tmpFp = FaceDll.GetDeviceStatus(4)       'Fingerprint
                tmpFace = FaceDll.GetDeviceStatus(5)     'Face
                numGlog = FaceDll.GetDeviceStatus(10)     'Num Glog
                DeviceLogFrom = FaceDll.GetDeviceStatus(11)
                NoLog = FaceDll.GetProductdata(1)          'No LOG
                DeviceName = "n/a"
                MacAddress = "n/a"
                FaceDll.IdleDevice()
            End If
        ElseIf Serie.Contains("Other") Then
            ZK.BusyDevice()
            i = SerieFunction.LogFullZK(strConn(2))
            tmpUser = ZK.GetDeviceStatus(2)         'User
            tmpAdminCount = ZK.GetDeviceStatus(1)   'Admin
            tmpFp = ZK.GetDeviceStatus(3)           'Fingerprint
            tmpFace = 0                             'Face
            numGlog = ZK.GetDeviceStatus(6)         'Glog
            DeviceLogFrom = ZK.GetDeviceStatus(5)

            NoLog = ZK.GetSerialNumber()            'No LOG
            DeviceName = ZK.GetFirmware()           'Device Mode
            MacAddress = ZK.GetMacAddress()
            ZK.IdleDevice()
        Else
            OCXFWATTEND.BusyDevice()
            i = SerieFunction.LogFullS6(strConn(2))
            tmpUser = OCXFWATTEND.GetDeviceStatus(2)        'User
            tmpAdminCount = OCXFWATTEND.GetDeviceStatus(1)  'Admin
            tmpFp = OCXFWATTEND.GetDeviceStatus(3)          'Fingerprint
            numGlog = OCXFWATTEND.GetDeviceStatus(8)        'Num Glog
            DeviceLogFrom = OCXFWATTEND.GetDeviceStatus(7)
            NoLog = OCXFWATTEND.GetProductdata(1)           'No LOG
            DeviceName = "n/a"
            MacAddress = "n/a"
            OCXFWATTEND.IdleDevice()
        End If
        txtserialnumber.Text = NoLog

        txtNumGLog.Text = CStr(numGlog)
        txtfirmware.Text = DeviceName
        txtNumUser.Text = tmpUser

        txtNumFinger.Text = tmpFp
        txtNumFace.Text = tmpFace
        label7.Text = strConn(1)
        txtText.Text = strConn(2)
        txtconnect.Text = strConn(3)
        txtIpaddress.Text = strConn(4)

        txtmachinenum.Text = strConn(0)
        txtport.Text = strConn(5)

        Try
            PictureBox1.Image = System.Drawing.Image.FromFile(GetPathImage(strConn(2)))
        Catch ex As Exception
        End Try

        ' Scales capacity by the LogAlert percentage using floating division, then rounds with
        ' CInt. For example, a capacity of 100000 with LogAlert 80 gives 80000, so a log count of
        ' 80000 or more triggers the prompt.
        i = CInt(i * (My.Settings.LogAlert / 100))
        ' CInt throws if the log-count box holds non-numeric text.
        If CInt(txtNumGLog.Text) >= i Then
            If MsgBox("Warning ! the Glog(General log file) is growing that should clear Glog, please.", MsgBoxStyle.OkCancel, "Zentra Device") = MsgBoxResult.Ok Then
                ' Choosing OK switches to the third tab, index 2.
                TabControl1.SelectTab(2)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds CheckedListBox1 with one line per enrolled user, ordered by the ID list SortList
    ''' returns. It returns True only if at least one line was added. SortList receives listEnroll,
    ''' which is then read as a lookup keyed by user ID, so both are cleared first to avoid stale
    ''' entries.
    ''' </summary>
    Private Function GetUserList() As Boolean

        CheckedListBox1.Items.Clear()

        listEnroll.Clear()

        Dim userId As Long
        Dim User As SerieFunction.USERINFO
        Dim User_UserId As List(Of Long)

        If Serie.Contains("8") Then
            If SerieFunction.SB100 Then
                User_UserId = SortList(Dll.GetUser2(), listEnroll)
            Else
                User_UserId = SortList(OCXSBXPC.GetUser(), listEnroll)
            End If
        ElseIf Serie.Contains("2") Or Serie.Contains("1") Then
            User_UserId = SortList(OCXSBXPC.GetUser(), listEnroll)
        ElseIf Serie.Contains("6") Then
            User_UserId = SortList(OCXFWATTEND.GetUser(), listEnroll)

        ElseIf Serie.Contains("FaceScan") Then
            If SerieFunction.F63 Then
                User_UserId = SortList(F63Dll.GetUser(), listEnroll)
            Else
                User_UserId = SortList(FaceDll.GetUser(), listEnroll)
            End If
        ElseIf Serie.Contains("Series S") Then
            If Serie.Contains("Series S-VL") Then
                User_UserId = SortList(S_VL.GetUser(), listEnroll)
            Else
                User_UserId = SortList(F63Dll.GetUser(), listEnroll)
            End If
        ElseIf Serie.Contains("Easy express") Then
            User_UserId = SortList(F63Dll.GetUser(), listEnroll)
        ElseIf Serie.Contains("Other") Then
            User_UserId = SortList(ZK.GetUser(), listEnroll)
        End If

        Try
            ' An empty enrollment lookup returns False right away, before SearchStatus is reset.
            If listEnroll.Count = 0 Then Return False
            For Each userId In User_UserId
                Try
                    ' Each user is handled inside its own Try, so a missing key or bad record
                    ' skips only that line.
                    User = listEnroll(userId)
                    Dim strinout As String = ""
                    Dim EnrollFpLength = Array.FindAll(User.FINGER, AddressOf findEnrollFp).Length > 0
                    If EnrollFpLength Then
                        Dim t As String = " Fp:"
                        For Each fnum As Integer In Array.FindAll(User.FINGER, AddressOf selectEnrollFp)
                            ' Builds the list with a pipe after each index and then trims the last
                            ' pipe. For example, indexes 0 and 3 give " Fp:0|3|", which becomes "
                            ' Fp:0|3".
                            t = t & String.Format("{0}|", fnum)
                        Next
                        strinout = strinout & t.Substring(0, t.Length - 1)
                    End If


                    ' Palm indexes go into a separate string and are appended after the Pass, Card
                    ' and Face flags in the final line.
                    Dim f As String = ""
                    Dim EnrollPalmLength = Array.FindAll(User.PALM, AddressOf findEnrollPalm).Length > 0
                    If EnrollPalmLength Then
                        Dim p As String = " Plam:"
                        For Each pnum As Integer In Array.FindAll(User.PALM, AddressOf selectEnrollPalm)
                            p = p & String.Format("{0}|", pnum)
                        Next
                        f = f & p.Substring(0, p.Length - 1)
                    End If

                    If User.PASS Then strinout = strinout & " Pass"
                    If User.CARD Then strinout = strinout & " Card"
                    If User.FACE Then strinout = strinout & " Face"

                    ' Produces lines like "ID:7 Privilege:<text> Fp:0|3 Pass Card Enable:True".
                    ' The search filter below matches against this whole string.
                    Dim text = String.Format("ID:{0} Privilege:{1}{2}{3} Enable:{4}", User.ID, SerieFunction.ConvertStringPrivilege(User.PRIVILEGE), strinout, f, User.ENABLE)
                    ' When a search is active, only lines containing TextBox1's text are kept.
                    ' String.Contains is case-sensitive, so the search text must match the case of
                    ' the line.
                    If SearchStatus Then
                        Dim search As String = TextBox1.Text
                        If text.Contains(search) Then
                            CheckedListBox1.Items.Add(text)
                        End If
                    Else
                        CheckedListBox1.Items.Add(text)
                    End If
                Catch ex As Exception
                End Try
            Next
            ' The search applies to one call only. Resetting SearchStatus here means the next
            ' refresh lists every user again.
            SearchStatus = False
            If Not CheckedListBox1.Items.Count = 0 Then Return True

        Catch ex As Exception
        End Try
        Return False
    End Function

End Class
