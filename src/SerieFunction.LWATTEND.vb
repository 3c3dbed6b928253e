' Wraps two attendance-terminal libraries behind nested classes that read and write attendance
' logs, enrolled users, names, enrollment records, device time and device settings. LWATTEND
' passes fnCommHandleIndex to every LFWAttend call. FK623F63 opens its own connection in
' Connection, keeps the handle in HandleIndex and passes it to every FK623 call, so Connection
' must succeed before its other methods are used, and Disconnection releases the handle. Bulk
' reads follow a two-phase pattern: a load call (FK_LoadGeneralLogData or FK_ReadAllUserID) must
' return 1, then a fetch call is repeated until it returns anything but 1. Most methods catch
' exceptions and return an empty string, False, Nothing or 0 instead of throwing.
Partial Public Class SerieFunction

    Partial Public Class LWATTEND

        ' พวกแจ้งค่าเครื่อง
        Public Function GetProductdata(ByVal parameter As Integer) As String
            Try
                ' The string is pre-sized to 256 characters so the call has room to write the
                ' value into it. A false result or an exception returns an empty string instead.
                Dim sValue As String = Space(256)
                If LFWAttend.FK_GetProductData(fnCommHandleIndex, parameter, sValue) Then
                    Return sValue
                End If
            Catch ex As Exception
            End Try
            Return ""
        End Function

        ''' <summary>
        ''' Reads attendance records into GLOG objects. "New" passes 1 to the load call and "All"
        ''' passes 0. Any other flag loads nothing and returns an empty list.
        ''' </summary>
        Public Function GetLog(ByVal flag As String) As List(Of GLOG)
            Dim result As New List(Of GLOG)

            Try

                Dim strRet As Boolean = False

                If flag = "New" Then
                    strRet = (LFWAttend.FK_LoadGeneralLogData(fnCommHandleIndex, 1) = 1)
                ElseIf flag = "All" Then
                    strRet = (LFWAttend.FK_LoadGeneralLogData(fnCommHandleIndex, 0) = 1)
                End If

                ' Records are pulled only after the load returned 1. Each FK_GetGeneralLogData
                ' call fills sUID, iVerifyMode, iInOutMode and dt for one record.
                If strRet = True Then
                    Dim KeepGetData As Integer = 0
                    Do
                        ' These locals are declared with initializers inside the loop, so they are
                        ' reset on every pass and a record never inherits values from the previous
                        ' one.
                        Dim sUID As Integer = 0
                        Dim iVerifyMode As Integer = 0
                        Dim iInOutMode As Integer = 0
                        Dim dt As DateTime = Nothing


                        ' The loop ends when the call returns anything but 1, such as -7 at the
                        ' end of the records.
                        KeepGetData = LFWAttend.FK_GetGeneralLogData(fnCommHandleIndex, sUID, iVerifyMode, iInOutMode, dt)
                        If KeepGetData = 1 Then
                            ' Each successful read becomes one GLOG, with iInOutMode stored as
                            ' VERIFY. Because result is declared outside the Try, an exception in
                            ' mid-loop still returns the records gathered so far.
                            Dim G As New GLOG
                            G.ENROLLID = sUID
                            G.TIMEREC = dt
                            G.VERIFY = iInOutMode
                            result.Add(G)
                        End If
                    Loop While (KeepGetData = 1)
                End If
            Catch ex As Exception

            End Try
            Return result

        End Function

        ''' <summary>
        ''' Builds one USERINFO per distinct ID from the device's user enumeration. That enumeration
        ''' can yield the same ID more than once, and the repeats are merged into one entry. Returns
        ''' Nothing when FK_ReadAllUserID does not return 1, or on an exception.
        ''' </summary>
        Public Function GetUser() As List(Of USERINFO)
            Dim result As New List(Of USERINFO)

            Dim ErrorCode As Integer = 0
            Dim sEnrollNumber As Integer = 0
            Dim sName As String = ""
            Dim strRet As Boolean = True
            Dim ID As Integer = 0
            Dim iVerifyMode As Integer = 0
            Dim sEnabled As Integer = 0

            ' A failed read returns Nothing rather than an empty list, so callers must check for
            ' Nothing.
            If LFWAttend.FK_ReadAllUserID(fnCommHandleIndex) <> 1 Then
                Return Nothing
            Else
                Try
                    Dim U As New USERINFO
                    Do
                        ID = 0
                        ' ID is reset before each call so that a failed call cannot leave the
                        ' previous record's ID behind. iVerifyMode carries the mode value that
                        ' drives PRIVILEGE and the credential flags.
                        ErrorCode = LFWAttend.FK_GetAllUserID(fnCommHandleIndex, ID, iVerifyMode, 0, sEnabled)
                        If ErrorCode = 1 Then

                            ' Linear search over the entries built so far. A known ID reuses its
                            ' USERINFO, so later records only add flags. A new ID takes PRIVILEGE
                            ' and ENABLE from its first record only. Example: records (5, mode 10)
                            ' then (5, mode 11) give one user 5 with PASS and CARD both True and
                            ' PRIVILEGE 10.
                            Dim p As List(Of USERINFO) = result.Where(Function(o) o.ID = ID).ToList

                            If p.Count = 1 Then
                                U = p.First
                            Else
                                U = New USERINFO
                                result.Add(U)
                                U.ID = ID
                                U.PRIVILEGE = (iVerifyMode)
                                U.ENABLE = sEnabled = 1
                            End If


                            ' Mode 12 or 17 sets FACE, 10 sets PASS and 11 sets CARD. Any other
                            ' mode adds no flag but still creates the entry.
                            If iVerifyMode = 17 Then
                                U.FACE = True
                            End If

                            If iVerifyMode = 12 Then
                                U.FACE = True
                            End If

                            If iVerifyMode = 10 Then
                                U.PASS = True
                            End If

                            If iVerifyMode = 11 Then
                                U.CARD = True
                            End If

                        End If
                    Loop While (ErrorCode = 1)

                    Return result

                Catch ex As Exception
                    ' An exception discards the partial list and jumps to Disconnect, which
                    ' returns Nothing.
                    GoTo Disconnect
                End Try

            End If

Disconnect:
            Return Nothing
        End Function


        Public Function GetUsername(ByVal EnrollNumber As Integer) As String
            Try
                Dim sName As String = ""
                Dim sPassword As String = ""
                Dim sCard As String = ""
                Dim iPrivilege As Integer
                Dim iVerifyMode As Integer
                Dim DateTmp As DateTime     'Not set in this sample
                Dim lEnabled As Integer
                ' FK_GetOneUserInfo fills several outputs, but only the name is returned. A false
                ' result or an exception gives an empty string.
                If LFWAttend.FK_GetOneUserInfo(fnCommHandleIndex, EnrollNumber, iPrivilege, iVerifyMode, DateTmp, sName, sPassword, sCard, lEnabled) Then
                    Return sName
                End If
            Catch ex As Exception
            End Try
            Return ""
        End Function

        Public Function GetFacePassCard(ByVal EnrollNumber As Integer, ByVal BackupNumber As Integer) As String

            Try
                ' The padded string is the buffer the call writes into. A positive size returns
                ' that buffer string, while zero, a negative size or an exception returns an empty
                ' string.
                Dim sp As String = "".PadRight(54912)
                Dim size As Integer = LFWAttend.FK_GetEnrollDataWithString(fnCommHandleIndex, EnrollNumber, BackupNumber, sp)
                If size > 0 Then
                    Return sp
                End If
            Catch ex As Exception
            End Try
            Return ""
        End Function

        Public Function EnableUser(ByVal EnrollNumber As Integer) As Boolean
            Try
                ' The result of FK_EnableUser is ignored, so True only means no exception was
                ' thrown. DisableUser passes 0 where this method passes 1.
                LFWAttend.FK_EnableUser(fnCommHandleIndex, EnrollNumber, 1)
                Return True
            Catch ex As Exception
            End Try
            Return False
        End Function

        Public Function DisableUser(ByVal EnrollNumber As Integer) As Boolean
            Try
                LFWAttend.FK_EnableUser(fnCommHandleIndex, EnrollNumber, 0)
                Return True
            Catch ex As Exception
            End Try
            Return False
        End Function

        ''' <summary>
        ''' Scans the entire user enumeration for one enrollment number and packs the matching
        ''' records into "number:count:card:face:enabled". Count starts at "0" and rises by one for
        ''' each matching record with mode 12. Example: user 7 with records of modes 12, 12 and 11,
        ''' whose last match has sEnabled 1, gives "7:2:YES:NO:True".
        ''' </summary>
        Public Function GetUserByID(ByVal CurrentEnrollNumber As Integer) As String
            Try
                Dim LogList As New List(Of String)
                Dim ErrorCode As Integer = 0

                Dim Found As Boolean = False
                Dim ID As Integer = 0
                Dim iVerify As String
                Dim iPrivilege As Integer = 0
                Dim Password As String = ""
                Dim Card As String = ""
                Dim Face As String = ""
                Dim Enfinger As Integer
                Dim iVerifyMode As Integer = 0
                Dim iMachinePrivilege As Integer = 0
                Dim sEnabled As Integer = 0

                ' A failed read returns Nothing. A number that is not found, or an exception,
                ' returns an empty string.
                If LFWAttend.FK_ReadAllUserID(fnCommHandleIndex) <> 1 Then
                    Return Nothing
                Else
                    iVerify = "0"
                    Face = "NO"
                    Card = "NO"
                    iPrivilege = 0
                    iMachinePrivilege = 0
                    ' The loop does not stop at the first match, because one user can appear in
                    ' several records, and each one can add to the result.
                    Do
                        ' All outputs are cleared before each call so a record never carries over
                        ' values from the one before it.
                        iVerifyMode = 0 : sEnabled = 0 : iMachinePrivilege = 0 : ID = 0
                        Password = ""
                        ErrorCode = LFWAttend.FK_GetAllUserID(fnCommHandleIndex, ID, iVerifyMode, iMachinePrivilege, sEnabled)
                        If ErrorCode = 1 Then
                            If ID = CurrentEnrollNumber Then
                                Found = True
                                ' iPrivilege ends up holding sEnabled from the last matching
                                ' record. Only the value 1 turns into "True" in the final field.
                                iPrivilege = sEnabled
                                Select Case iVerifyMode
                                    Case 10
                                        Face = "YES"
                                    Case 11
                                        Card = "YES"
                                    Case 12
                                        iVerify = (CInt(iVerify) + 1).ToString
                                End Select
                            End If
                        End If
                    Loop While (ErrorCode = 1)

                    If Found = True Then
                        Dim Tmp As String = ""
                        If iPrivilege = 1 Then
                            Tmp = "True"
                        Else
                            Tmp = "False"
                        End If
                        Return CurrentEnrollNumber & ":" & iVerify & ":" & Card & ":" & Face & ":" & Tmp
                    End If
                End If
            Catch ex As Exception
            End Try
            Return ""
        End Function

        Public Function SetFacePassCard(ByVal EnrollNumber As Integer, ByVal BackupNumber As Integer, ByVal Privilege As Integer, ByVal data As String) As Boolean
            Try
                ' FK_SaveEnrollData runs only after a successful put, to commit the written
                ' record. Its own result is not checked, so True reflects the put alone.
                If LFWAttend.FK_PutEnrollDataWithString(fnCommHandleIndex, EnrollNumber, BackupNumber, data) > 0 Then
                    LFWAttend.FK_SaveEnrollData(fnCommHandleIndex)
                    Return True
                End If
            Catch ex As Exception

            End Try
            Return False
        End Function
        Public Function SetName(ByVal EnrollNumber As Integer, ByVal Name As String) As Boolean
            Try
                ' Returns True only when FK_SetOneUserInfo reports success. A false result or an
                ' exception gives False.
                If LFWAttend.FK_SetOneUserInfo(fnCommHandleIndex, EnrollNumber, 0, 1, Nothing, Name, Nothing, Nothing) Then
                    Return True
                End If
            Catch ex As Exception
            End Try
            Return False
        End Function

        Public Function ModifyPrivilege(ByVal EnrollNumber As Integer, ByVal Privilege As Integer) As Boolean
            Try
                ' A positive return counts as success. Zero, a negative value or an exception
                ' returns False.
                If LFWAttend.FK_ModifyPrivilege(fnCommHandleIndex, EnrollNumber, Privilege) > 0 Then
                    Return True
                End If
            Catch ex As Exception
            End Try
            Return False
        End Function

        Public Function GetMachineTime() As DateTime
            Try
                ' On failure or an exception the method returns Nothing, which for DateTime is
                ' DateTime.MinValue. Callers can compare against that value to detect failure.
                Dim DeviceTime As New DateTime
                If LFWAttend.FK_GetDeviceTime(fnCommHandleIndex, DeviceTime) Then
                    Return DeviceTime
                End If
            Catch ex As Exception
            End Try
            Return Nothing
        End Function

        Public Function SetMachineTime() As DateTime
            Try
                ' Sends the local clock to the device, then reads it back through GetMachineTime.
                ' The returned value is what the device reports, not DateTime.Now. A failure
                ' yields DateTime.MinValue.
                If LFWAttend.FK_SetDeviceTime(fnCommHandleIndex, System.DateTime.Now()) Then
                    Return GetMachineTime()
                End If
            Catch ex As Exception
            End Try
            Return Nothing
        End Function

        ' 1: Device ID
        ' 2 : COMM Password
        ' 3 : Free Number Of Data In The Log Data
        ' 4 : Device Language
        ' 5 : Voice Prompt
        Public Function GetDeviceInfo(ByVal parameter As Integer) As Integer
            Dim sValue As Integer = 0
            Try
                ' 0 is returned both for a stored value of zero and for failure, so the two cases
                ' cannot be told apart.
                If LFWAttend.FK_GetDeviceInfo(fnCommHandleIndex, parameter, sValue) > 0 Then
                    Return sValue
                End If
            Catch ex As Exception

            End Try

            Return 0
        End Function
        ''' <summary>
        ''' No return type is declared, so the Boolean result comes back typed as Object.
        ''' </summary>
        Public Function SetDeviceInfo(ByVal parameter As Integer, ByVal value As Integer)
            Try
                If LFWAttend.FK_SetDeviceInfo(fnCommHandleIndex, parameter, value) > 0 Then
                    Return True
                End If
            Catch ex As Exception

            End Try
            Return False
        End Function

        Public Function ClearSLog() As Boolean
            Try
                ' A positive return is success. Zero, a negative value or an exception gives
                ' False.
                If LFWAttend.FK_EmptySuperLogData(fnCommHandleIndex) > 0 Then
                    Return True
                End If
            Catch ex As Exception
            End Try
            Return False
        End Function

        Public Function ClearGLog() As Boolean
            Try
                ' Same success rule as ClearSLog, applied to the general log.
                If LFWAttend.FK_EmptyGeneralLogData(fnCommHandleIndex) > 0 Then
                    Return True
                End If
            Catch ex As Exception

            End Try
            Return False
        End Function

        Public Function ClearUser() As Boolean
            ' Unlike the other clear methods, this one has no Try, so an exception from the call
            ' reaches the caller.
            If LFWAttend.FK_EmptyEnrollData(fnCommHandleIndex) > 0 Then
                Return True
            End If
            Return False
        End Function

        Public Function ClearAllPrivilage() As Boolean
            Try
                ' Returns True only when FK_BenumbAllManager returns a positive value. Exceptions
                ' are swallowed and give False.
                If LFWAttend.FK_BenumbAllManager(fnCommHandleIndex) > 0 Then
                    Return True
                End If
            Catch ex As Exception

            End Try
            Return False
        End Function

        ' For LCM time attendance terminal, if you use LFCard to enroll user, 
        ' you don't need delete template
        Public Function DeleteUser(ByVal EnrollNumber As Integer, ByVal BackupNumber As Integer) As Boolean
            ' There is no Try here, so exceptions propagate. A false result from
            ' FK_DeleteEnrollData returns False.
            If LFWAttend.FK_DeleteEnrollData(fnCommHandleIndex, EnrollNumber, BackupNumber) Then
                Return True
            End If
            Return False
        End Function



    End Class

    Partial Public Class FK623F63

        Const PROTOCOL_TCPIP As Integer = 0
        Const PROTOCOL_UDP As Integer = 1
        Const PWD_DATA_SIZE = 40
        Const FP_DATA_SIZE = 1680
        Const FACE_DATA_SIZE = 20080
        Const VEIN_DATA_SIZE = 3080

        Public Const TIME_SLOT_COUNT = 6    ' 一天的时间段个数
        Public Const SIZE_TIME_ZONE_STRUCT = 32  ' 一个时段所占的内存 单位：byte
        Public Const SIZE_USER_WEEK_PASS_TIME_STRUCT = 16 ' 用户每周的通行时间 单位：byte
        Const DATASIZE = 18304

        ''' <summary>
        ''' Handle from the last connect call. Every FK623 call in this class passes it, and
        ''' Connection treats a value above 0 as connected.
        ''' </summary>
        Private HandleIndex As Integer

        ''' <summary>
        ''' strConn(0) is the first argument of every connect call, and strConn(3) chooses the
        ''' transport. For network connections, slots 4, 5 and 6 give the address, TCP port and
        ''' timeout. For serial connections, slot 7 gives the timeout and slot 8 the baud rate. The
        ''' declared return type is Object, holding a Boolean.
        ''' </summary>
        Public Function Connection()
            Try
                Dim Port As Integer = Convert.ToInt32(strConn(0))

                Select Case strConn(3)
                    Case "TCP/IP", "DNS"
                        Dim strValue As String = CStr(strConn(4))
                        Dim TCPPort As Integer = Convert.ToInt32(strConn(5))
                        Dim TimeOut As Integer = Convert.ToInt32(strConn(6))
                        HandleIndex = FK623.FK_ConnectNet(Port, strValue, TCPPort, 5000, PROTOCOL_TCPIP, TimeOut, 1261)
                    Case "RS232/RS485"
                        Dim BaudRate As Integer = Convert.ToInt32(strConn(8))
                        Dim TimeOut As Integer = Convert.ToInt32(strConn(7))
                        HandleIndex = FK623.FK_ConnectComm(Port, TimeOut, BaudRate, "", 0, 1261, 3000)
                    Case "USB LINK"
                        HandleIndex = FK623.FK_ConnectUSB(Port, 1261)
                End Select

                ' A non-numeric entry in strConn makes Convert.ToInt32 throw, and the Catch then
                ' lets the method return False.
                If (HandleIndex > 0) Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
            End Try
            Return False
        End Function

        Public Function Disconnection()
            Try
                ' Errors from the disconnect are swallowed, and HandleIndex keeps its old value
                ' afterwards.
                FK623.FK_DisConnect(HandleIndex)
            Catch ex As Exception

            End Try
        End Function

        Public Function BusyDevice()
            ' BusyDevice passes 0 and IdleDevice passes 1 to FK_EnableDevice. Neither method
            ' checks the result.
            FK623.FK_EnableDevice(HandleIndex, 0)
        End Function

        Public Function IdleDevice()
            FK623.FK_EnableDevice(HandleIndex, 1)
        End Function

        ''' <summary>
        ''' Uses the same load-then-fetch loop as LWATTEND.GetLog, but the fetch call depends on the
        ''' model string in strConn(2). There is no exception handling here, so errors reach the
        ''' caller.
        ''' </summary>
        Public Function GetLog(ByVal flag As String) As List(Of GLOG)
            Dim result As New List(Of GLOG)

            Dim strRet As Boolean = False

            If flag = "New" Then
                strRet = (FK623.FK_LoadGeneralLogData(HandleIndex, 1) = 1)

            ElseIf flag = "All" Then
                strRet = (FK623.FK_LoadGeneralLogData(HandleIndex, 0) = 1)

            End If

            If strRet = True Then
                Dim KeepGetData As Integer = 0

                Do
                    Dim dwMachineNumber As Long = 0
                    Dim dwEnrollNumber As Integer = 0
                    Dim dwVerifyMode As Integer = 0

                    Dim dateTimeRecord As DateTime = Nothing
                    ' Each record starts from DateTime.MinValue, so a fetch that writes no time
                    ' leaves that value behind.
                    dateTimeRecord = DateTime.MinValue

                    Dim strid As String = "0"

                    ' For the two string-ID models, the user field arrives as text in strid. Its
                    ' first space-separated token is converted to a number: "00123 x" gives 123,
                    ' and an empty token gives 0.
                    If strConn(2).ToString = "CiF77S" Or strConn(2).ToString = "CiF76S" Then ' 77S New Get FK_Getlog
                        KeepGetData = FK623.FK_GetGeneralLogData_StringID(HandleIndex, strid, dwEnrollNumber, dwVerifyMode, dateTimeRecord)
                        If KeepGetData = 1 Then
                            strid = strid.ToString.Trim
                            Dim strList() As String = strid.ToString.Split(" "c)
                            Dim arrValue As Char() = strList(0).ToCharArray()
                            Dim strData As String = ""
                            For c As Integer = 0 To arrValue.Length - 1
                                If Varmoduls.IsNumeric(arrValue(c)) Then
                                    strData = strData & arrValue(c)
                                End If
                            Next
                            If strList(0).ToString = String.Empty Then
                                dwMachineNumber = 0
                            Else
                                dwMachineNumber = strList(0)
                            End If
                        End If
                    ElseIf strConn(2).ToString = "CMiF75S" Then ' 75S use Get_Fk_GetlogOld
                        ' All other model strings use the numeric fetch, which fills
                        ' dwMachineNumber directly.
                        KeepGetData = FK623.FK_GetGeneralLogData(HandleIndex, dwMachineNumber, dwEnrollNumber,
                                                             dwVerifyMode, dateTimeRecord)
                    Else
                        KeepGetData = FK623.FK_GetGeneralLogData(HandleIndex, dwMachineNumber, dwEnrollNumber,
                                                           dwVerifyMode, dateTimeRecord)
                    End If

                    If KeepGetData = 1 Then
                        Dim G As New GLOG
                        ' ENROLLID comes from dwMachineNumber, which the string-ID branch sets
                        ' from the parsed token.
                        G.ENROLLID = dwMachineNumber
                        G.TIMEREC = dateTimeRecord
                        G.VERIFY = dwVerifyMode
                        result.Add(G)
                    End If

                Loop While (KeepGetData = 1)

            End If

            Return result

        End Function

        ''' <summary>
        ''' Reads the photo in two steps. The first call, with a 4-byte buffer, reports the photo
        ''' size in Size. A buffer of exactly Size bytes is then allocated and the photo fetched
        ''' again. Example: Size 2048 gives New Byte(2047), which holds 2048 bytes. Failure or an
        ''' exception returns Nothing.
        ''' </summary>
        Public Function GetProfilePic(ByVal UID As Integer) As Byte()
            Dim PicBuffer As Byte() = New Byte(3) {}
            Dim Size As Integer = 0
            Dim ErrorCode As Integer = 0
            Try

                ErrorCode = FK623.FK_GetEnrollPhoto(HandleIndex, UID, PicBuffer, Size)
                ' ErrorCode is converted to Boolean here, so any non-zero code counts as success.
                If ErrorCode Then

                    PicBuffer = New Byte(Size - 1) {}
                    ErrorCode = FK623.FK_GetEnrollPhoto(HandleIndex, UID, PicBuffer, Size)

                    Return PicBuffer

                End If
            Catch ex As Exception
            End Try

            Return Nothing
        End Function

        Public Function GetDeviceStatus(parameter As Integer) As Integer
            Dim ErrorCode As Integer = 0
            Dim iValue As Integer = 0
            Try

                ' As above, any non-zero code is success. 0 is returned both for failure and for a
                ' real value of 0.
                ErrorCode = FK623.FK_GetDeviceStatus(HandleIndex, parameter, iValue)
                If ErrorCode Then
                    Return iValue
                End If

            Catch ex As Exception

            End Try
            Return 0
        End Function


        Public Function GetProductdata(ByVal parameter As Integer) As String
            Try
                Dim sValue As String = Space(256)
                ' Uses the same 256-character output buffer as LWATTEND.GetProductdata, with the
                ' same empty-string result on failure.
                If FK623.FK_GetProductData(HandleIndex, parameter, sValue) Then
                    Return sValue
                End If
            Catch ex As Exception
            End Try
            Return ""
        End Function

        ''' <summary>
        ''' Works like LWATTEND.GetUser, but also reads each user's name and, for some models, a
        ''' text ID. Returns Nothing if FK_ReadAllUserID does not return 1.
        ''' </summary>
        Public Function GetUser() As List(Of USERINFO)
            Dim result As New List(Of USERINFO)

            Dim ErrorCode As Integer = 0
            Dim NameCode As Integer = 0
            Dim sEnrollNumber As Integer = 0
            Dim sName As String = ""

            If FK623.FK_ReadAllUserID(HandleIndex) <> 1 Then
                Return Nothing
            Else
                Try
                    Dim U As New USERINFO
                    Do

                        Dim ID As Long = 0
                        Dim iVerifyMode As Integer = 0
                        Dim sEnabled As Integer = 0
                        Dim lBackupNumber As Integer = 0
                        Dim sPwd As String = ""
                        Dim sCard As String = ""



                        ' strConn(2) chooses the enumeration. For the two string-ID models, the ID
                        ' arrives as text in sCard. It becomes a Long when it has only digits and
                        ' spaces. Otherwise a warning box says the employee code format is
                        ' invalid, and ID stays 0 for that record.
                        Select Case strConn(2).ToString
                            Case "CMiF75S", "CiF76S", "CiF77S"
                                If strConn(2).ToString = "CMiF75S" Then

                                    ErrorCode = FK623.FK_GetAllUserID(HandleIndex, ID, iVerifyMode, lBackupNumber, sEnabled)
                                    ' The name is read in the same pass as the ID. NameCode is not
                                    ' checked, so a failed name read leaves sName as it was.
                                    NameCode = FK623.FK_GetUserName(HandleIndex, ID, sName)

                                Else

                                    ErrorCode = FK623.FK_GetAllUserID_StringID(HandleIndex, sCard, iVerifyMode, lBackupNumber, sEnabled)
                                    NameCode = FK623.FK_GetUserName_StringID(HandleIndex, sCard, sName)

                                End If

                                If sCard = String.Empty Then
                                    ID = ID
                                Else
                                    If sCard = String.Empty Then
                                        sCard = "0"
                                    End If
                                    If System.Text.RegularExpressions.Regex.IsMatch(sCard, "^[0-9 ]+$") = False Then
                                        MessageBox.Show(" รหัสพนักงาน " & sCard & " Format ไม่ถูกต้อง กรุณาตรวจสอบ  !!!", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Else
                                        ID = Convert.ToInt64(sCard)
                                    End If
                                End If
                            Case Else
                                ErrorCode = FK623.FK_GetAllUserID(HandleIndex, ID, iVerifyMode, lBackupNumber, sEnabled)
                                NameCode = FK623.FK_GetUserName(HandleIndex, ID, sName)
                        End Select

                        If ErrorCode = 1 Then

                            ' Records are merged by ID as in LWATTEND.GetUser. NAME, PRIVILEGE and
                            ' ENABLE come from the first record seen for each ID.
                            Dim p As List(Of USERINFO) = result.Where(Function(o) o.ID = ID).ToList

                            If p.Count = 1 Then
                                U = p.First
                            Else
                                U = New USERINFO
                                result.Add(U)
                                U.ID = ID
                                U.PRIVILEGE = (lBackupNumber)
                                U.ENABLE = sEnabled = 1

                                U.NAME = sName



                            End If

                            ' Modes 0 to 9 fill fingerprint slots with the mode plus one. For
                            ' example, mode 3 sets FINGER(3) to 4. Modes 10, 11, 12 and 17 set
                            ' PASS, CARD and FACE in the checks that follow.
                            If iVerifyMode >= 0 And iVerifyMode < 10 Then
                                U.FINGER(iVerifyMode) = iVerifyMode + 1
                            End If

                            If iVerifyMode = 10 Then
                                U.PASS = True
                            End If

                            If iVerifyMode = 11 Then
                                U.CARD = True
                            End If

                            If iVerifyMode = 12 Then
                                U.FACE = True
                            End If

                            If iVerifyMode = 17 Then
                                U.FACE = True
                            End If


                        End If
                    Loop While (ErrorCode = 1)

                    Return result

                Catch ex As Exception
                    ' Shows the full exception text in a message box, then discards the partial
                    ' list and returns Nothing through Disconnect.
                    MessageBox.Show(ex.ToString)
                    GoTo Disconnect
                End Try

            End If

Disconnect:
            Return Nothing
        End Function


        Public Function GetUsername(ByVal EnrollNumber As Integer) As String
            Try

                Dim sName As String = ""

                ' Reads only the name through FK_GetUserName. A false result or an exception
                ' returns an empty string.
                If FK623.FK_GetUserName(HandleIndex, EnrollNumber, sName) Then
                    Return sName
                End If
            Catch ex As Exception
            End Try
            Return ""
        End Function


    End Class

End Class
