' Two device families are wrapped here. RissDevice sends access-control, bell and enrollment
' settings through deviceConn property calls. When one of those calls throws an exception whose
' text contains "closed", it reopens the connection, calls BusyDevice and retries by calling
' itself. SBXPC calls the static SBXPCDLL functions and takes the machine number from strConn(0)
' on every call, after Connection has read the transport settings from strConn. Enrollment
' templates cross the managed/native boundary as pinned Integer arrays, and each integer is stored
' in five bytes: a sign flag followed by four big-endian magnitude bytes, which SetFinger and
' SetFpface decode again.
Imports System.Runtime.InteropServices

Partial Public Class SerieFunction
    Partial Public Class RissDevice
        Inherits SerieFunction

        ''' <summary>
        ''' Sends the whole GroupTime byte array as the access-group time table. On a "closed"
        ''' failure it reopens the connection, marks the device busy and retries with the same
        ''' bytes.
        ''' </summary>
        Public Function SetGroupTime(ByVal GroupTime As Byte()) As Object
            Try
                Dim result As Boolean
                ' The device object and the command constant pick which table is written. The
                ' payload goes to the device unchanged.
                result = deviceConn.SetProperty(Riss.Devices.DeviceProperty.DEVICE_PROPERTY_ACCESS_CONTROL, Riss.Devices.AccessContorlCommand.AC_SET_ACCESS_GROUPS_TIMES, device, GroupTime)
                If (result = True) Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                ' Only exceptions whose text contains "closed" lead to a reconnect. Any other
                ' exception, or a failed Open that does not return a positive value, leaves the
                ' retry branch.
                If ex.ToString().Contains("closed") Then
                    If (deviceConn.Open() > 0) Then
                        BusyDevice()
                        Return SetGroupTime(GroupTime)
                    End If
                End If
            End Try
        End Function

        ''' <summary>
        ''' Same reconnect-and-retry pattern as SetGroupTime, but it writes the timezone table and
        ''' returns False on any other failure.
        ''' </summary>
        Public Function SetTimeZone(ByVal Tz As Byte()) As Boolean
            Try
                Dim result As Boolean
                result = deviceConn.SetProperty(Riss.Devices.DeviceProperty.DEVICE_PROPERTY_ACCESS_CONTROL, Riss.Devices.AccessContorlCommand.AC_SET_ACCESS_TIMEZONES, device, Tz)
                If (result = True) Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                If ex.ToString().Contains("closed") Then
                    If (deviceConn.Open() > 0) Then
                        BusyDevice()
                        Return SetTimeZone(Tz)
                    End If
                End If
            End Try
            Return False
        End Function

        ''' <summary>
        ''' Writes the user's access-control settings, passing the Riss User object straight to the
        ''' library. It resets the shared extraData and extraProperty fields first, so values left
        ''' by an earlier bell call are not reused.
        ''' </summary>
        Public Function SetUserTimeZone(ByVal User As Riss.Devices.User) As Boolean
            extraData = New Object
            extraProperty = New Object
            Dim res As Boolean
            Try
                ' The result comes only from the SetProperty return value. A "closed" exception
                ' reconnects and recurses with the same User.
                res = deviceConn.SetProperty(Riss.Devices.UserProperty.USER_PROPERTY_ACCESS_CONTROL_SETTINGS, extraProperty, User, extraData)
                If res Then
                    Return True
                End If
                Return False
            Catch ex As Exception
                If (ex.ToString().Contains("closed")) Then
                    If (deviceConn.Open() > 0) Then
                        BusyDevice()
                        Return SetUserTimeZone(User)
                    End If
                End If
            End Try
            Return False
        End Function

        ''' <summary>
        ''' Reads the bell schedule. &amp;H41 goes in through extraData as the selector, and on
        ''' success the code reads the returned bytes back from that same field.
        ''' </summary>
        Public Function GetBellTime() As Byte()
            extraData = New Object
            extraData = &H41
            Dim returnBytes As Byte()
            ' When GetProperty reports failure, the method returns Nothing, so callers must check
            ' for Nothing before using the array.
            If Me.deviceConn.GetProperty(Riss.Devices.DeviceProperty.DEVICE_PROPERTY_DEVICE_OTHER_DATA, extraProperty, device, extraData) Then
                returnBytes = extraData
                Return returnBytes
            End If
            Return Nothing
        End Function

        ''' <summary>
        ''' Writes the bell schedule. Unlike GetBellTime, the &amp;H41 selector is placed in
        ''' extraProperty and the schedule bytes in extraData.
        ''' </summary>
        Public Function SetBellTime(ByVal NewBellTime As Byte()) As Boolean
            extraProperty = &H41
            extraData = NewBellTime
            If Me.deviceConn.SetProperty(Riss.Devices.DeviceProperty.DEVICE_PROPERTY_DEVICE_OTHER_DATA, extraProperty, device, extraData) Then
                Return True
            End If
            Return False
        End Function

        ''' <summary>
        ''' Asks the device to start a fingerprint enrollment for EnrollNumber. It refuses (returns
        ''' False) when an existing record with that DIN holds any enroll type other than password
        ''' or identity card.
        ''' </summary>
        Public Function RemoteAddFP(ByVal EnrollNumber As Integer) As Boolean
            Try
                Dim UserInfo As List(Of Riss.Devices.User)
                UserInfo = frm_Main.Dll.GetUserByID(EnrollNumber)

                ' Only entries whose DIN equals EnrollNumber are checked. A user with no enrolls,
                ' or no matching user at all, passes the check.
                For Each item As Riss.Devices.User In UserInfo
                    If item.DIN = EnrollNumber Then
                        For Each it As Riss.Devices.Enroll In item.Enrolls
                            ' A single fingerprint, face or other non-password, non-card enroll is
                            ' enough to return False before anything is sent.
                            If it.EnrollType <> Riss.Devices.EnrollType.ENROLL_TYPE_PASSWORD And it.EnrollType <> Riss.Devices.EnrollType.ENROLL_TYPE_IDENTITY_CARD Then
                                Return False
                            End If
                        Next
                    End If
                Next

                ' Builds a request user holding exactly one fingerprint enroll. Both the user and
                ' the enroll carry the same DIN, converted to UInt64.
                Dim user As New Riss.Devices.User
                Dim enroll As New Riss.Devices.Enroll
                user.DIN = Convert.ToUInt64(EnrollNumber)
                enroll.DIN = user.DIN
                enroll.EnrollType = Riss.Devices.EnrollType.ENROLL_TYPE_FINGERPRINT
                user.Enrolls.Add(enroll)
                ' A True flag in extraProperty goes with the new-enroll request, and no extra data
                ' is sent. Any exception, including a Nothing result from the lookup, is swallowed
                ' and gives False.
                extraProperty = New Object
                extraProperty = True
                ' True means the device accepted the request.
                If deviceConn.SetProperty(Riss.Devices.UserProperty.USER_PROPERTY_NEW_ENROLL, extraProperty, user, Nothing) Then
                    Return True
                End If
            Catch ex As Exception

            End Try
            Return False
        End Function

    End Class


    Partial Public Class SBXPC
        Inherits SerieFunction
        ''' <summary>
        ''' Sizes shared with callers and native buffers. DATASIZE and DATASIZE_face are the integer
        ''' counts of fingerprint and face templates, and each integer becomes five bytes in the
        ''' packed form.
        ''' </summary>
        Public Const DB_ACCESS_TIMEZONE_COUNT As Integer = 50
        Private Const DB_TIMESECTION_COUNT As Integer = 8
        Private Const DB_ALLCOUNT As Integer = 400
        Private Const DATASIZE As Short = 354
        Private Const DATASIZEG6 As Integer = 7354
        Private Const NAMESIZE As Integer = 54
        Public Const MAX_BELLCOUNT_DAY As Short = 24
        ''' <summary>
        ''' The 72-byte bell buffer is sized from dataLen. dataLen can be declared further down
        ''' because it is a constant.
        ''' </summary>
        Public mbyBellInfo As Byte() = New Byte(dataLen - 1) {}
        Private Const dataLen As Integer = 72
        Private Const DATASIZE_face As Short = 6917
        Private Const ARM9Size As Integer = 1404
        Private Const Arm7Size As Integer = 1416
        ''' <summary>
        ''' VB array bounds are upper indexes, so this holds 9 sections (0 to 8) and TimeZoneByte
        ''' holds 2000 bytes.
        ''' </summary>
        Public SectionTZG2(DB_TIMESECTION_COUNT) As SturcSecTionTimeZone
        Public TimeZoneByte(1999) As Byte
        Private timeZoneInfo As UInteger() = New UInteger(1999) {}
        Private Const vmdefault As Integer = 5

        Public AxSBXPC1 As SBXPCDLL

        ''' <summary>
        ''' Opens the link described by strConn: index 0 is the machine number, 3 the transport
        ''' name, 4 and 5 the IP address and port, 6 the timeout and 7 the baud rate. Any conversion
        ''' or library exception gives False.
        ''' </summary>
        Public Function Connection() As Boolean
            Try
                Dim Port As Integer = Convert.ToInt32(strConn(0))
                ' "DNS" waits 2.5 seconds and then takes the same TCP/IP path, using the address
                ' string held in strConn(4).
                If (strConn(3) = "DNS") Then
                    Threading.Thread.Sleep(2500)
                End If
                Select Case strConn(3)
                    Case "TCP/IP", "DNS"
                        Dim ipAddress As String = strConn(4)
                        Dim port_t As Integer = Convert.ToInt32(strConn(5))
                        Dim timeout As Integer = Convert.ToInt32(strConn(6))

                        ' After each successful connect, SBXPCDLL.DotNET is called before
                        ' returning True. An unknown transport name drops out of the Select and
                        ' returns False.
                        If SBXPCDLL.ConnectTcpip(Port, ipAddress, port_t, timeout) Then
                            SBXPCDLL.DotNET()
                            Return True
                        End If
                        Exit Select
                    Case "RS232/RS485"
                        Dim baudrate As Integer = Convert.ToInt32(strConn(7))
                        Dim timeout As Integer = Convert.ToInt32(strConn(6))

                        If SBXPCDLL.ConnectSerial(Port, timeout, baudrate) Then
                            SBXPCDLL.DotNET()
                            Return True
                        End If
                        Exit Select
                    Case "USB LINK"
                        ' USB uses the serial call with zero timeout and zero baud rate.
                        If SBXPCDLL.ConnectSerial(Port, 0, 0) Then
                            SBXPCDLL.DotNET()
                            Return True
                        End If
                        Exit Select
                End Select
            Catch ex As Exception
            End Try
            Return False
        End Function
        ''' <summary>
        ''' Returns True once Disconnect returns. If it throws, the function ends without a Return
        ''' and yields the Boolean default, False.
        ''' </summary>
        Public Function Disconnection() As Boolean
            Try
                SBXPCDLL.Disconnect(CInt(strConn(0)))
                Return True
            Catch ex As Exception

            End Try
        End Function
        ''' <summary>
        ''' EnableDevice with 0 puts the device in the busy state, and IdleDevice passes 1 to
        ''' release it. Both use the machine number in strConn(0).
        ''' </summary>
        Public Function BusyDevice() As Boolean
            Dim port As Integer = Convert.ToInt32(strConn(0))
            Return SBXPCDLL.EnableDevice(port, 0)
        End Function
        Public Function IdleDevice() As Boolean
            Dim port As Integer = Convert.ToInt32(strConn(0))
            Return SBXPCDLL.EnableDevice(port, 1)
        End Function

        ''' <summary>
        ''' Collects attendance records into GLOG objects. "New" reads through ReadGeneralLogData
        ''' with argument 1, "All" reads every stored record, and any other flag returns an empty
        ''' list.
        ''' </summary>
        Public Function GetLog(ByVal flag As String) As List(Of GLOG)
            Dim port As Integer = CInt(strConn(0))
            Dim vPCNum, vPin, vVm, vYear, vMon, vDay, vHour, vMi, vSec As Integer
            Dim LogType As Integer = 0
            vVm = 0
            vYear = 0
            vMon = 0
            vDay = 0
            vHour = 0
            vMi = 0
            vSec = 0
            vPin = 0
            vPCNum = 0
            Dim GLogs As New List(Of GLOG)
            ' Records are pulled one at a time until the Get call returns False. Each record keeps
            ' only the enroll number, the timestamp and the action code, and VERIFY is always 0.
            If flag = "New" Then
                Dim ReadLogBtn As Boolean = SBXPCDLL.ReadGeneralLogData(port, 1)
                If ReadLogBtn Then
                    While SBXPCDLL.GetGeneralLogData(port, vPCNum, vPin, vVm, LogType, vYear, vMon, vDay, vHour, vMi, vSec)
                        ' The device fields go straight into the Date constructor, which throws
                        ' for out-of-range values such as month 0. Nothing in this method catches
                        ' that exception.
                        Dim dt As New Date(vYear, vMon, vDay, vHour, vMi, vSec)
                        Dim Gs As New GLOG
                        Gs.ENROLLID = vPin
                        Gs.TIMEREC = dt
                        Gs.VERIFY = 0
                        Gs.ACTION = Me.GlogType(LogType)
                        GLogs.Add(Gs)
                    End While
                End If
            ElseIf flag = "All" Then
                ' In this branch a failed read queries GetLastError and then returns the empty
                ' list.
                Dim ReadLogBtn As Boolean = SBXPCDLL.ReadAllGLogData(port)
                If ReadLogBtn Then
                    While SBXPCDLL.GetAllGLogData(port, vPCNum, vPin, vVm, LogType, vYear, vMon, vDay, vHour, vMi, vSec)
                        Dim dt As New Date(vYear, vMon, vDay, vHour, vMi, vSec)
                        Dim Gs As New GLOG
                        Gs.ENROLLID = vPin
                        Gs.TIMEREC = dt
                        Gs.VERIFY = 0
                        Gs.ACTION = Me.GlogType(LogType)
                        GLogs.Add(Gs)
                    End While
                Else
                    Dim ErrorCode As Integer
                    SBXPCDLL.GetLastError(port, ErrorCode)
                End If
            End If
            Return GLogs
        End Function

        ''' <summary>
        ''' Reduces the raw log type to its low byte. Both divisors are powers of two: value is
        ''' 131072 and 2 &lt;&lt; 7 is 256. For example, 258 Mod 131072 is 258, and 258 Mod 256 is
        ''' 2. VB's Mod keeps the sign, so a negative input stays negative.
        ''' </summary>
        Public Function GlogType(ByVal Action As Integer) As Integer
            Dim value As Integer = ((2 << 15) << 1)
            Action = (Action Mod value) Mod (2 << 7)
            Return Action
        End Function

        ''' <summary>
        ''' Returns 0 both when the device reports 0 and when the call fails, so callers cannot tell
        ''' the two cases apart.
        ''' </summary>
        Public Function GetDeviceStatus(ByVal parameter As Integer) As Integer
            Dim result As Integer = 0
            Dim value As Integer = 0
            Dim port As Integer = Convert.ToInt32(strConn(0))
            If SBXPCDLL.GetDeviceStatus(port, parameter, value) Then
                result = value
            End If
            Return result
        End Function
        ''' <summary>
        ''' The string parameter must convert with CInt or the method throws. On success it returns
        ''' a boxed Integer, otherwise Nothing.
        ''' </summary>
        Public Function GetDeviceInfo(ByVal parameter As String) As Object
            Dim value As Integer = 0
            Dim port As Integer = Convert.ToInt32(strConn(0))
            If SBXPCDLL.GetDeviceInfo(port, CInt(parameter), value) Then
                Return value
            End If
            Return Nothing
        End Function
        Public Function GetSerialNumber() As String
            Dim port As Integer = Convert.ToInt32(strConn(0))
            Dim str As String = ""
            If SBXPCDLL.GetSerialNumber(port, str) Then
                Return str
            End If
            Return ""
        End Function
        Public Function GetProductCode() As String
            Dim port As Integer = Convert.ToInt32(strConn(0))
            Dim str As String = ""
            If SBXPCDLL.GetProductCode(port, str) Then
                Return str
            Else
                Return ""
            End If
        End Function

        ''' <summary>
        ''' Merges the device's per-backup rows into one USERINFO per enroll number. It returns
        ''' Nothing when the read fails, which is different from an empty list.
        ''' </summary>
        Function GetUser() As List(Of USERINFO)
            Dim port As Integer = Convert.ToInt32(strConn(0))
            Dim dwEnrollNumber As Integer = 0
            Dim dwMachineNumber, dwBackupNumber, dwPrivilege, dwEnable As Integer
            dwMachineNumber = 0
            dwBackupNumber = 0
            dwPrivilege = 0
            dwEnable = 0
            If (SBXPCDLL.ReadAllUserID(port)) Then
                Dim usersll As New List(Of USERINFO)
                Dim userll As New USERINFO
                While (SBXPCDLL.GetAllUserID(port, dwEnrollNumber, dwMachineNumber, dwBackupNumber, dwPrivilege, dwEnable))
                    ' Rows for enroll number 0 are skipped entirely.
                    If dwEnrollNumber = 0 Then
                        Continue While
                    End If
                    ' Privilege and Enable come only from the first row seen for an ID. Later rows
                    ' only add credential flags.
                    Dim vul As List(Of USERINFO) = usersll.Where(Function(u) u.ID = dwEnrollNumber).ToList()
                    If vul.Count = 1 Then
                        userll = vul.First
                    Else
                        userll = New USERINFO
                        usersll.Add(userll)
                        userll.ID = dwEnrollNumber
                        userll.PRIVILEGE = dwPrivilege
                        userll.ENABLE = (dwEnable = 1)
                    End If


                    ' Backup numbers 0 to 9 are finger slots, and the slot stores its index plus
                    ' one. For example, backup 3 sets FINGER(3) = 4. Numbers 10 and 15 set PASS,
                    ' 11 sets CARD and 17 sets FACE, and any other value is ignored.
                    If dwBackupNumber >= 0 And dwBackupNumber < 10 Then
                        userll.FINGER(dwBackupNumber) = dwBackupNumber + 1
                    End If
                    If dwBackupNumber = 10 Or dwBackupNumber = 15 Then
                        userll.PASS = True
                    End If
                    If dwBackupNumber = 11 Then
                        userll.CARD = True
                    End If
                    If dwBackupNumber = 17 Then
                        userll.FACE = True
                    End If

                End While
                Return usersll
            End If
            Return Nothing
        End Function

        ''' <summary>
        ''' Returns one USERINFO per distinct enroll number with only ID filled in. The return type
        ''' is untyped, and the result is Nothing when ReadAllUserID fails.
        ''' </summary>
        Public Function GetAllUserID()
            Dim port As Integer = Convert.ToInt32(strConn(0))
            Dim dwEnrollNumber, dwBackupNumber, dwMachineNumber, dwPrivilege, dwEnable As Integer
            dwEnrollNumber = 0
            dwMachineNumber = 0
            dwBackupNumber = 0
            dwPrivilege = 0
            dwEnable = 0

            If (SBXPCDLL.ReadAllUserID(port)) Then
                Dim UserLL As New Dictionary(Of Long, USERINFO)
                Dim U As New USERINFO

                While (SBXPCDLL.GetAllUserID(port, dwEnrollNumber, dwMachineNumber, dwBackupNumber, dwPrivilege, dwEnable))
                    ' Consecutive rows for the same ID are caught by comparing with U. An ID seen
                    ' earlier but not consecutively is caught by the dictionary check, which
                    ' leaves U pointing at the previous user.
                    If U.ID <> dwEnrollNumber Then
                        If UserLL.ContainsKey(dwEnrollNumber) Then
                            Continue While
                        End If
                        U = New USERINFO
                        U.ID = dwEnrollNumber
                        UserLL.Add(U.ID, U)
                    End If
                End While

                ' Adds the last user only if it is not already a key, so the dictionary never
                ' receives a duplicate key here.
                If U.ID <> 0 Then
                    If UserLL.ContainsKey(U.ID) = False Then
                        UserLL.Add(U.ID, U)
                    End If
                End If

                Return UserLL.Values.ToList()
            End If
            Return Nothing
        End Function

        ''' <summary>
        ''' Scans every row and summarises one user through the ByRef outputs. Username and
        ''' EnableBool are changed only when a matching row exists, while FpCount, Card and Pass are
        ''' always reset first.
        ''' </summary>
        Sub GetUserByID(ByVal EnrollNumberValue As Integer, ByRef Username As String, ByRef FpCount As Integer, ByRef Card As Boolean, ByRef Pass As Boolean, ByRef EnableBool As Boolean)
            Dim port As Integer = Convert.ToInt32(strConn(0))
            Dim dwEnrollNumber, dwBackupNumber, dwMachineNumber, dwPrivilege, dwEnable As Integer
            dwEnrollNumber = 0
            dwMachineNumber = 0
            dwBackupNumber = 0
            dwPrivilege = 0
            dwEnable = 0
            Dim value As Boolean = 1
            Dim userid As String = ""
            FpCount = 0
            Card = False
            Pass = False

            If (SBXPCDLL.ReadAllUserID(port)) Then
                While (SBXPCDLL.GetAllUserID(port, dwEnrollNumber, dwMachineNumber, dwBackupNumber, dwPrivilege, dwEnable))
                    ' The name is fetched again for every matching row, and a name of "0" is
                    ' turned into an empty string.
                    If dwEnrollNumber = EnrollNumberValue Then
                        SBXPCDLL.GetUserName1(port, dwEnrollNumber, Username)
                        If Username = "0" Then
                            Username = ""
                        End If
                        EnableBool = (dwEnable <> 0)
                        ' The selector is offset by 10: backup 10 or 15 sets Pass and 11 sets
                        ' Card. Every other backup number, including 17, adds one to FpCount.
                        Select Case (dwBackupNumber - 10)
                            Case 0
                                Pass = True
                                Exit Select
                            Case 1
                                Card = True
                                Exit Select
                            Case 5
                                Pass = True
                                Exit Select
                            Case Else
                                FpCount += 1
                                Exit Select
                        End Select
                    End If


                End While
            End If
        End Sub

        ''' <summary>
        ''' Reads a face-sized template (DATASIZE_face integers) for one user and backup number, and
        ''' the device fills Privilege. For backup 17 it returns the five-byte packed form. For
        ''' other backups it returns each integer narrowed with CByte.
        ''' </summary>
        Public Function GetFpface(ByVal EnrollNumber As Integer, ByVal BackupNumber As Integer, ByRef Privilege As Integer)
            Dim port As Integer = Convert.ToInt32(strConn(0))
            Dim bd As String = strConn(2)

            ' VB bounds make Data hold 6918 integers and PCBuffer 34586 bytes. Only the first 6917
            ' integers and 34585 bytes are used.
            Dim Data(DATASIZE_face) As Integer
            Dim PCBuffer(DATASIZE_face * 5) As Byte
            Dim result As Integer
            Dim value As Boolean = False

            ' GetEnrollData1 is attempted only after ReadAllUserID succeeds. Otherwise value stays
            ' False and the method returns Nothing.
            If SBXPCDLL.ReadAllUserID(port) Then
                Application.DoEvents()
                ' The array is pinned so the native call can write through the raw address, which
                ' is passed as a 32-bit integer. The handle is freed right after the call.
                Dim handle As GCHandle = GCHandle.Alloc(Data, GCHandleType.Pinned)
                Dim buffer As IntPtr = handle.AddrOfPinnedObject

                Try
                    value = SBXPCDLL.GetEnrollData1(port, EnrollNumber, BackupNumber, Privilege, buffer.ToInt32, result)
                    handle.Free()
                Catch ex As Exception

                End Try

            End If

            If (value) Then
                If BackupNumber <> 17 Then
                    Dim Datas(DATASIZE_face) As Byte, buff(DATASIZE_face) As Byte, userids(DATASIZE_face) As String
                    For i As Integer = 0 To DATASIZE_face - 1
                        Datas(i) = CByte(Data(i))
                        userids(i) = CStr(Data(i))
                    Next
                    Return Datas
                Else
                    ' Packing: byte 0 is 1 for a non-negative value and 0 for a negative one, and
                    ' bytes 1 to 4 hold the magnitude most-significant first. For example, -300
                    ' gives 00 00 00 01 2C, because 300 = 1 × 256 + 44.
                    For i As Integer = 0 To DATASIZE_face - 1
                        PCBuffer(i * 5) = &H1
                        If Data(i) < 0 Then
                            PCBuffer(i * 5) = &H0
                            Data(i) = Math.Abs(Data(i))
                        End If
                        ' 2 << 15 is 65536 and 2 << 7 is 256, so byte 1 is magnitude \ 2^24 and
                        ' byte 2 is (magnitude \ 65536) Mod 256.
                        PCBuffer(i * 5 + 1) = (Data(i) \ (2 << 15)) \ (2 << 7)
                        PCBuffer(i * 5 + 2) = (Data(i) \ (2 << 15)) Mod (2 << 7)
                        PCBuffer(i * 5 + 3) = (Data(i) \ (2 << 7)) Mod (2 << 7)
                        PCBuffer(i * 5 + 4) = Data(i) Mod (2 << 7)
                    Next

                    ' Copies exactly 6917 × 5 = 34585 bytes, so the trailing spare element of
                    ' PCBuffer is dropped.
                    Dim buffer As Byte() = New Byte(34584) {}
                    For i As Integer = 0 To 34584
                        buffer(i) = PCBuffer(i)
                    Next
                    Return buffer
                End If
            End If
            Return Nothing
        End Function
        ''' <summary>
        ''' BackupNumber 10, 11, 15 and 16 return the number from the device as a Long. Other
        ''' backup numbers return 354 integers packed into 1770 bytes, using the same layout as
        ''' GetFpface.
        ''' </summary>
        Public Function GetFpPassCard(ByVal EnrollNumber As Integer, ByVal BackupNumber As Integer, ByRef Privilege As Integer)
            ' Hex backups: &HA = 10, &HB = 11, &HF = 15, &H10 = 16. The model name in strConn(2)
            ' decides whether card numbers are read through the XML request.
            Dim port As Integer = Convert.ToInt32(strConn(0))
            Dim bd As String = strConn(2)

            Dim Data(DATASIZE) As Integer
            Dim PCBuffer(1770) As Byte
            Dim Card_Str As Long = 0
            Dim value As Boolean = False
            ' For the "Ci210-C" model with backup 11 or 15, an XML request carrying the machine
            ' and user IDs is built. GeneralOperationXML reuses cmd to hold the reply, and
            ' UserPriv and CardNum1 are parsed from it.
            If (BackupNumber = &HB Or BackupNumber = &HF) And bd = "Ci210-C" Then
                Dim cmd As String = ""
                value = SBXPCDLL.XML_AddString(cmd, "REQUEST", "GetLongCardNum")
                value = SBXPCDLL.XML_AddString(cmd, "MSGTYPE", "request")
                value = SBXPCDLL.XML_AddInt(cmd, "MachineID", port)

                value = SBXPCDLL.XML_AddInt(cmd, "UserID", EnrollNumber)
                value = SBXPCDLL.GeneralOperationXML(port, cmd)

                If value Then
                    Privilege = SBXPCDLL.XML_ParseInt(cmd, "UserPriv")
                    Card_Str = SBXPCDLL.XML_ParseLong(cmd, "CardNum1")
                    ' A parsed card number of 0 is treated as failure, so the method returns
                    ' Nothing rather than 0.
                    If Card_Str = 0 Then
                        value = False
                    End If
                End If
            Else
                ' Every other combination reads through the pinned-buffer native call. Card_Str
                ' receives the numeric value for the password and card backups.
                If SBXPCDLL.ReadAllUserID(port) Then
                    Dim handle As GCHandle = GCHandle.Alloc(Data, GCHandleType.Pinned)
                    Dim buffer As IntPtr = handle.AddrOfPinnedObject

                    Try
                        value = SBXPCDLL.GetEnrollData1(port, EnrollNumber, BackupNumber, Privilege,
                                                       buffer.ToInt32, Card_Str)
                        handle.Free()
                    Catch ex As Exception

                    End Try
                End If
            End If

            If (value) Then
                ' Backups 10, 11, 15 and 16 return the Long as a boxed value. Every other backup
                ' returns a byte array, so callers must check which type they received.
                If BackupNumber = &HB Or BackupNumber = &HA Or BackupNumber = &HF Or BackupNumber = &H10 Then
                    Return Card_Str
                Else
                    ' Uses the same five-byte sign-and-magnitude packing as GetFpface. 354
                    ' integers fill bytes 0 to 1769, and the array copy then drops PCBuffer's
                    ' spare final element.
                    For i As Integer = 0 To DATASIZE - 1
                        PCBuffer(i * 5) = &H1
                        If Data(i) < 0 Then
                            PCBuffer(i * 5) = &H0
                            Data(i) = Math.Abs(Data(i))
                        End If
                        PCBuffer(i * 5 + 1) = (Data(i) \ (2 << 15)) \ (2 << 7)
                        PCBuffer(i * 5 + 2) = (Data(i) \ (2 << 15)) Mod (2 << 7)
                        PCBuffer(i * 5 + 3) = (Data(i) \ (2 << 7)) Mod (2 << 7)
                        PCBuffer(i * 5 + 4) = Data(i) Mod (2 << 7)
                    Next

                    Dim buffer As Byte() = New Byte(1769) {}
                    For i As Integer = 0 To 1769
                        buffer(i) = PCBuffer(i)
                    Next
                    Return buffer
                End If
            End If
            Return Nothing
        End Function
        ''' <summary>
        ''' Returns an empty string when the name lookup fails. Unlike GetUserByID, a name of "0" is
        ''' passed through unchanged.
        ''' </summary>
        Public Function GetUserName(ByVal EnrollNumber As Integer) As String
            Dim port As Integer = Convert.ToInt32(strConn(0))
            Dim userid As String = ""
            Dim value As Boolean = SBXPCDLL.GetUserName1(port, EnrollNumber, userid)
            If (value = True) Then
                Return userid
            End If
            Return ""
        End Function

        ''' <summary>
        ''' Builds a Date from the device clock. The day-of-week value is read but not used, and
        ''' out-of-range fields make the Date constructor throw.
        ''' </summary>
        Public Function GetMachineTime() As Date
            Dim port As Integer = Convert.ToInt32(strConn(0))
            Dim vyear, vmonth, vday, vhour, vmin, vsec, AlDayOfWeek As Integer


            Dim value As Boolean = SBXPCDLL.GetDeviceTime(port, vyear, vmonth, vday, vhour, vmin, vsec, AlDayOfWeek)
            If value Then
                Dim dt As New Date(vyear, vmonth, vday, vhour, vmin, vsec)
                Return dt
            End If
        End Function

        ''' <summary>
        ''' SetDeviceTime takes only the machine number. On success the method reads the clock back,
        ''' so it returns the time the device actually holds.
        ''' </summary>
        Public Function SetMachineTime() As Date
            Dim port As Integer = Convert.ToInt32(strConn(0))

            Dim value As Boolean = SBXPCDLL.SetDeviceTime(port)
            If value Then
                Return GetMachineTime()
            End If
        End Function

        ''' <summary>
        ''' Writes a fingerprint-sized template that arrives in five-byte packed form. vByte must
        ''' hold at least 354 × 5 = 1770 bytes, or indexing throws before the device is contacted.
        ''' </summary>
        Public Function SetFinger(ByVal EnrollNumber As Integer, ByVal BackupNumber As Integer, ByRef Privilege As Integer, ByVal vByte As Byte()) As Boolean
            Dim port As Integer = Convert.ToInt32(strConn(0))
            Dim bd As String = strConn(2)

            Dim Data(DATASIZE) As Integer
            Dim Card_Str As Integer = 0
            Dim value As Boolean = False
            ' Decoding reverses the packing: magnitude = ((b1 × 256 + b2) × 256 + b3) × 256 + b4,
            ' negated when the flag byte is 0. For example, 01 00 00 01 2C gives 300.
            For i As Integer = 0 To DATASIZE - 1
                Data(i) = vByte(i * 5 + 1)
                Data(i) = Data(i) * (2 << 7) + vByte(i * 5 + 2)
                Data(i) = Data(i) * (2 << 7) + vByte(i * 5 + 3)
                Data(i) = Data(i) * (2 << 7) + vByte(i * 5 + 4)
                If vByte(i * 5) = &H0 Then
                    Data(i) = 0 - Data(i)
                End If
            Next

            Try
                ' The decoded array is pinned for the native write, and 0 is passed as the card
                ' value. Any exception from pinning or from the call gives False.
                Dim handle As GCHandle = GCHandle.Alloc(Data, GCHandleType.Pinned)
                Dim buffer As IntPtr = handle.AddrOfPinnedObject
                value = SBXPCDLL.SetEnrollData1(port, EnrollNumber, BackupNumber, Privilege, buffer.ToInt32, Card_Str)
                handle.Free()
                If value = True Then
                    Return True
                End If
            Catch ex As Exception

            End Try

            Return False
        End Function
        ''' <summary>
        ''' Same decode-and-write flow as SetFinger, but for 6917 integers, so vByte must hold at
        ''' least 34585 bytes.
        ''' </summary>
        Public Function SetFpface(ByVal EnrollNumber As Integer, ByVal BackupNumber As Integer, ByRef Privilege As Integer, ByVal vByte As Byte()) As Boolean
            Dim port As Integer = Convert.ToInt32(strConn(0))
            Dim bd As String = strConn(2)

            Dim Data(DATASIZE_face) As Integer
            Dim Card_Str As Integer = 0
            Dim value As Boolean = False
            ' Each group of five bytes is rebuilt most-significant first, and a flag byte of 0
            ' makes the value negative. This matches the packing that GetFpface applies for backup
            ' 17.
            For i As Integer = 0 To DATASIZE_face - 1
                Data(i) = vByte(i * 5 + 1)
                Data(i) = Data(i) * (2 << 7) + vByte(i * 5 + 2)
                Data(i) = Data(i) * (2 << 7) + vByte(i * 5 + 3)
                Data(i) = Data(i) * (2 << 7) + vByte(i * 5 + 4)
                If vByte(i * 5) = &H0 Then
                    Data(i) = 0 - Data(i)
                End If
            Next

            Try
                Dim handle As GCHandle = GCHandle.Alloc(Data, GCHandleType.Pinned)
                Dim buffer As IntPtr = handle.AddrOfPinnedObject
                value = SBXPCDLL.SetEnrollData1(port, EnrollNumber, BackupNumber, Privilege, buffer.ToInt32, Card_Str)
                handle.Free()
                If value = True Then
                    Return True
                End If
            Catch ex As Exception

            End Try

            Return False
        End Function
    End Class
End Class
