Imports PremiumTime.mdlPublic
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.IO

Partial Public Class SerieFunction

    Partial Public Class FWATTEND
        Inherits SerieFunction

        ''' <summary>
        ''' 1 enables the device and BusyDevice passes 0. True is returned whatever the device call
        ''' does.
        ''' </summary>
        Public Function IdleDevice()
            Try
                FOWAttend1.FK_EnableDevice(fnCommHandleIndex, 1)
            Catch ex As Exception
            End Try
            Return True
        End Function

        ''' <summary>
        '''   Enable user
        ''' </summary>
        ''' <param name="EnrollNumber" type="int">
        '''     <para>
        ''' User ID number
        '''     </para>
        ''' </param>
        ''' <returns>
        '''   Return true if Enable user successfully. Otherwise return false.
        ''' </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function EnableUser(ByVal EnrollNumber As Integer) As Boolean
            Try
                Dim i As Integer = 0
                ' Slots 0 to 11 are all updated: ten fingers, the password and the card. The
                ' result of each call is ignored, so True only means that no exception was raised.
                Do
                    FOWAttend1.FK_EnableUser(fnCommHandleIndex, EnrollNumber, i, 1)
                    i = i + 1
                Loop While i <= 11

                Return True
            Catch ex As Exception
            End Try
            Return False
        End Function

        ''' <summary>
        '''   Disable user
        ''' </summary>
        ''' <param name="EnrollNumber" type="int">
        '''     <para>
        ''' User ID number
        '''     </para>
        ''' </param>
        ''' <returns>
        '''   Return true if disable user successfully. Otherwise return false.
        ''' </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function DisableUser(ByVal EnrollNumber As Integer) As Boolean
            Try
                Dim i As Integer = 0
                Do
                    FOWAttend1.FK_EnableUser(fnCommHandleIndex, EnrollNumber, i, 0)
                    i = i + 1
                Loop While i <= 11

                Return True
            Catch ex As Exception
            End Try
            Return False
        End Function

        ''' <summary>
        '''   Clear Super log
        ''' </summary>
        ''' <returns>
        '''   Return true if clear successfully. Otherwise return false.
        ''' </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function ClearSLog() As Boolean
            Try
                If FOWAttend1.FK_EmptySuperLogData(fnCommHandleIndex) > 0 Then
                    Return True
                End If
            Catch ex As Exception
            End Try
            Return False
        End Function

        ''' <summary>
        '''   Clear user's attendance log
        ''' </summary>
        ''' <returns>
        '''   Return true if clear successfully. Otherwise return false.
        ''' </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function ClearGLog() As Boolean
            Try
                If FOWAttend1.FK_EmptyGeneralLogData(fnCommHandleIndex) > 0 Then
                    Return True
                End If
            Catch ex As Exception
            End Try
            Return False
        End Function

        ''' <summary>
        '''   Clear user data in device
        ''' </summary>
        ''' <returns>
        '''   Return true if clear successfully. Otherwise return false.
        ''' </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function ClearUser() As Boolean
            ' This method has no Try block, so exceptions from the device call reach the caller.
            If FOWAttend1.FK_EmptyEnrollData(fnCommHandleIndex) > 0 Then
                Return True
            End If
            Return False
        End Function

        ''' <summary>
        '''   Down grade level for all manager in device
        ''' </summary>
        ''' <returns>
        '''   Return true if successful. Otherwise return false.
        ''' </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function ClearAllPrivilage() As Boolean
            Try
                If FOWAttend1.FK_BenumbAllManager(fnCommHandleIndex) Then
                    Return True
                End If
            Catch ex As Exception
            End Try
            Return False
        End Function

        ''' <summary>
        '''   Modify user privilege in device
        ''' </summary>
        ''' <param name="EnrollNumber">
        '''     <para>
        ''' User ID number
        '''     </para>
        ''' </param>
        ''' <param name="BackupNumber">
        '''     <para>
        ''' User finger or password or card number (0~9) password(10) card(11)
        '''     </para>
        ''' </param>
        ''' <param name="Privilege">
        '''     <para>
        ''' Privilege(0=user,8=enroll,a=manager,c=auto)
        '''     </para>
        ''' </param>
        ''' <returns>
        '''   Return true if successful. Otherwise return false.
        ''' </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function ModifyPrivilege(ByVal EnrollNumber As Integer, ByVal BackupNumber As Integer, ByVal Privilege As Integer) As Boolean
            Try
                If FOWAttend1.FK_ModifyPrivilege(fnCommHandleIndex, EnrollNumber, BackupNumber, Privilege) Then
                    Return True
                End If
            Catch ex As Exception
            End Try
            Return False
        End Function

        ''' <summary>
        '''   Get device's status information
        ''' </summary>
        ''' <param name="parameter">
        '''     <para>
        ''' Device status type (1~6)
        '''     </para>
        ''' </param>
        ''' <returns>
        '''   Return device status information if successful. Otherwise return 0.
        ''' </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function GetDeviceStatus(ByVal parameter As Integer) As Integer
            Try
                ' 0 is returned both on failure and when the device really reports 0, so callers
                ' cannot tell the two apart.
                Dim vnValue As Integer = 0
                If FOWAttend1.FK_GetDeviceStatus(fnCommHandleIndex, parameter, vnValue) Then
                    Return vnValue
                End If
            Catch ex As Exception
            End Try
            Return 0
        End Function

        ''' <summary>
        '''   Get device's information
        ''' </summary>
        ''' <param name="parameter">
        '''     <para>
        ''' Device information type (1~6)
        '''     </para>
        ''' </param>
        ''' <returns>
        '''   Return device information if successful. Otherwise return 0.
        ''' </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function GetDeviceInfo(ByVal parameter As Integer) As Integer
            Try
                Dim vnValue As Integer = 0
                ' As with GetDeviceStatus, a result of 0 is ambiguous between failure and a real
                ' value.
                If FOWAttend1.FK_GetDeviceInfo(fnCommHandleIndex, parameter, vnValue) > 0 Then
                    Return vnValue
                End If
            Catch ex As Exception
            End Try
            Return 0
        End Function

        ''' <summary>
        '''   Get product data
        ''' </summary>
        ''' <param name="parameter">
        '''     <para>
        ''' Product data type (1~6)
        '''     </para>
        ''' </param>
        ''' <returns>
        '''   Return some information about device if successful. Otherwise return empty string.
        ''' </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function GetProductdata(ByVal parameter As Integer) As String
            Try
                ' The string is filled with 256 spaces before the call. If the call fails, "" is
                ' returned rather than the padding.
                Dim vsTmpStr As String = Space(256)
                If FOWAttend1.FK_GetProductData(fnCommHandleIndex, parameter, vsTmpStr) Then
                    Return vsTmpStr
                End If
            Catch ex As Exception
            End Try
            Return ""
        End Function

        ''' <summary>
        '''   Get device's version
        ''' </summary>
        ''' <returns>
        '''   Return device's version if successful. Otherwise return 0.
        ''' </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function GetDeviceVersion() As Integer
            Try
                Dim vnValue As Integer = 0
                If FOWAttend1.FK_GetDeviceVersion(fnCommHandleIndex, vnValue) Then
                    Return vnValue
                End If
            Catch ex As Exception
            End Try
            Return 0
        End Function

        ''' <summary>
        '''   Get attendance log from machine (All or New log)
        ''' </summary>
        ''' <param name="flag">
        '''     <para>
        ''' "New" for read new log
        ''' "All" for read all log
        '''     </para>
        ''' </param>
        ''' <returns>
        '''   Return attendance log if successful. Otherwise return an empty list.
        ''' </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function GetLog(ByVal flag As String) As List(Of GLOG)
            Dim sMachineNumber As Integer
            Dim EnrollNumber As Integer
            Dim VerifyMode As Integer
            Dim InOutMode As Integer
            Dim TimeRec As DateTime
            Dim Ret As Integer
            Dim GlogList As New List(Of GLOG)

            Try
                Dim re As Boolean = False
                ' The flag is compared case-sensitively. Any value other than "New" or "All" skips
                ' loading and returns an empty list.
                If flag = "New" Then
                    If 1 = FOWAttend1.FK_LoadGeneralLogData(fnCommHandleIndex, 1) Then
                        re = True
                    End If
                ElseIf flag = "All" Then
                    If 1 = FOWAttend1.FK_LoadGeneralLogData(fnCommHandleIndex, 0) Then
                        re = True
                    End If
                End If

                If re Then

                    Ret = 0

                    ' Any result other than 1, including -7 for end of data, ends the loop.
                    Do
                        ' The outputs are reset on each pass, so a failed read cannot leave the
                        ' previous record's values in place.
                        EnrollNumber = 0
                        VerifyMode = 0
                        InOutMode = 0
                        TimeRec = Nothing
                        Ret = FOWAttend1.FK_GetGeneralLogData(fnCommHandleIndex, EnrollNumber, VerifyMode, InOutMode, TimeRec)
                        If Ret = 1 Then
                            Dim mLog As New GLOG
                            mLog.ENROLLID = EnrollNumber
                            mLog.TIMEREC = TimeRec
                            ' The VERIFY field receives InOutMode. VerifyMode is read but not
                            ' stored.
                            mLog.VERIFY = InOutMode
                            GlogList.Add(mLog)
                        End If

                    Loop While (Ret = 1)

                    Return GlogList
                End If

            Catch ex As Exception
            End Try
            Return GlogList
        End Function

        ''' <summary>
        '''   Get all user information
        ''' </summary>
        ''' <returns>
        '''   Return the list of user if successful. Otherwise return null.
        ''' </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function GetUser() As List(Of USERINFO)
            Dim vnMachineID As Integer
            Dim vnEnrollNumber As Integer
            Dim vnFingerIndex As Integer
            Dim vnPrivilege As Integer
            Dim vnBackupNumber As Integer
            Dim vnRet As Integer
            Dim vnGoodFinger As Boolean = False
            Dim vnTmpStr As String
            Dim vsMachineName As String
            Dim vfEnabled As Boolean

            vnRet = 0

            If FOWAttend1.FK_ReadAllUserID(fnCommHandleIndex) <> 1 Then
                Return Nothing
            End If

            Try
                Dim lstUsers As New List(Of USERINFO)
                Dim mUser As New USERINFO
                ' The device returns one record per enrolled credential slot, so one user can
                ' appear several times. Records are merged by ID into a single USERINFO.
                Do
                    vnEnrollNumber = 0
                    vnMachineID = 0
                    vnPrivilege = 0
                    vnBackupNumber = 0
                    vnRet = FOWAttend1.FK_GetAllUserID(fnCommHandleIndex, vnEnrollNumber, vnMachineID, vnPrivilege, vnBackupNumber)

                    If vnRet = 1 Then
                        ' IDs are added to the list only when absent, so at most one match exists.
                        ' Privilege and enabled state are taken from the first record seen for
                        ' each ID.
                        Dim data = lstUsers.Where(Function(o) o.ID = vnEnrollNumber).ToList()
                        If data.Count = 1 Then
                            mUser = data.First()
                        Else
                            mUser = New USERINFO()
                            lstUsers.Add(mUser)

                            mUser.ID = vnEnrollNumber
                            mUser.PRIVILEGE = vnPrivilege
                            ' The fourth output value is read as the enabled flag. 1 means enabled
                            ' and anything else means disabled.
                            mUser.ENABLE = (vnBackupNumber = 1)
                        End If
                        ' The second output value is the credential slot. Slots 0 to 9 are
                        ' fingers, 10 is a password and 11 is a card.
                        If vnMachineID >= 0 And vnMachineID < 10 Then
                            ' The slot number plus one is stored, so a nonzero entry marks an
                            ' enrolled finger. For example, slot 0 is stored as 1.
                            mUser.FINGER(vnMachineID) = vnMachineID + 1
                        End If
                        If vnMachineID = 10 Then
                            mUser.PASS = True
                        End If
                        If vnMachineID = 11 Then
                            mUser.CARD = True
                        End If

                    End If
                Loop While (vnRet = 1)
                ' Nothing is returned when the user list cannot be read or an exception occurs. A
                ' device with no users yields an empty list.
                Return lstUsers
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        '''   Get user name from device
        ''' </summary>
        ''' <param name="EnrollNumber">
        '''     <para>
        ''' User ID number
        '''     </para>
        ''' </param>
        ''' <returns>
        '''   Return user name if successful. Otherwise return empty string.
        ''' </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function GetUserName(ByVal EnrollNumber As Integer) As String
            Try
                Dim Name As String = ""
                If FOWAttend1.FK_GetUserName(fnCommHandleIndex, EnrollNumber, Name) Then
                    Return Name
                End If
            Catch ex As Exception
            End Try
            Return ""
        End Function

        ''' <summary>
        ''' There is no declared return type. Slots below 10 return a Byte array, slots 10 and 11
        ''' return a String, and failure returns "". Callers must check the runtime type. Privilege
        ''' receives the value the device reports.
        ''' </summary>
        Public Function GetFpPassCard(ByVal EnrollNumber As Integer, ByVal BackupNumber As Integer, ByRef Privilege As Integer)
            Dim Data As String
            Try

                ' The buffer is filled with DATASIZEG6 (7354) spaces before the call.
                ' GetEnrollDataWithString below passes an empty string instead.
                Data = "".PadRight(DATASIZEG6)

                If FOWAttend2.FK_GetEnrollDataWithString(fnCommHandleIndex, EnrollNumber, BackupNumber, Privilege, Data) > 0 Then
                    If BackupNumber < 10 Then
                        Dim ByteArray() As Byte = GetStrToByte(Data)
                        Return ByteArray
                    ElseIf BackupNumber >= 10 Then
                        Return Data
                    End If
                End If

            Catch ex As Exception
            End Try

            Return ""
        End Function

        ''' <summary>
        '''   Get data from device (Template for finger, Password, Card Number)
        ''' </summary>
        ''' <param name="EnrollNumber">
        '''     <para>
        ''' User ID number
        '''     </para>
        ''' </param>
        ''' <param name="BackupNumber">
        '''     <para>
        ''' User finger (0~9) or password(10) or card(11)
        '''     </para>
        ''' </param>
        ''' <returns>
        '''   Return user data if successful. Otherwise return empty string.
        ''' </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function GetEnrollDataWithString(ByVal EnrollNumber As Integer, ByVal BackupNumber As Integer) As String
            Try
                Dim Data As String
                Dim Privilege As Integer = 0
                Data = ""

                If FOWAttend2.FK_GetEnrollDataWithString(fnCommHandleIndex, EnrollNumber, BackupNumber, Privilege, Data) > 0 Then
                    Return Data
                End If
            Catch ex As Exception
            End Try
            Return ""
        End Function

        ''' <summary>
        ''' The result has the form ID:fingers:card:password:enabled. For example,
        ''' "25:2:YES:NO:True" means user 25 has two fingers and a card, no password, and is
        ''' enabled. Nothing is returned if the user list cannot be read, and "" if the ID is
        ''' absent.
        ''' </summary>
        Public Function GetUserByID(ByVal CurrentEnrollNumber As Integer) As String
            Dim vsPass, vsIsPrivilege As String
            Dim vnCounter As Integer
            Dim vsTemp, retUser As String
            Try
                Dim users As New List(Of String)
                Dim bExist As Boolean = False
                Dim vnRet As Integer = 0
                retUser = ""
                If FOWAttend1.FK_ReadAllUserID(fnCommHandleIndex) <> 1 Then
                    Return Nothing
                End If
                vsPass = "0"
                vsIsPrivilege = "NO"
                vsTemp = "NO"
                vnCounter = 0
                Do
                    Dim lngEnrollNumber As Integer = 0
                    Dim lngBackupNumber As Integer = 0
                    Dim lngPrivilege As Integer = 0
                    Dim lngEnable As Integer = 0
                    Dim vstrEnrollName As String = ""

                    vnRet = FOWAttend1.FK_GetAllUserID(fnCommHandleIndex, lngEnrollNumber, lngBackupNumber, lngPrivilege, lngEnable)
                    If vnRet = 1 Then

                        ' The whole list is walked even after a match, because one user's
                        ' credentials are spread over several records.
                        If lngEnrollNumber = CurrentEnrollNumber Then

                            bExist = True
                            ' Each matching record overwrites this value, so the enabled flag
                            ' comes from the last record for the user.
                            vnCounter = lngEnable

                            ' Slot 10 sets the value stored in vsIsPrivilege, and slot 11 sets
                            ' vsTemp. Every other slot adds one to the finger count held in
                            ' vsPass.
                            Select Case lngBackupNumber
                                Case 10
                                    vsIsPrivilege = "YES"
                                Case 11
                                    vsTemp = "YES"
                                Case Else
                                    vsPass = (CInt(vsPass) + 1).ToString()
                            End Select
                        End If

                    End If
                Loop While (vnRet = 1)

                If bExist Then
                    Dim val As String = ""
                    If vnCounter = 1 Then val = "True" Else val = "False"
                    retUser = CurrentEnrollNumber & ":" & vsPass & ":" & vsTemp & ":" & vsIsPrivilege & ":" & val
                    Return retUser
                End If

            Catch ex As Exception
            End Try
            Return ""
        End Function

        ''' <summary>
        '''   Get machine's date and time
        ''' </summary>
        ''' <returns>
        '''   Return date and time if successful.
        ''' </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function GetMachineTime() As DateTime
            Try
                Dim vdtValue As DateTime
                vdtValue = Nothing
                If FOWAttend1.FK_GetDeviceTime(fnCommHandleIndex, vdtValue) Then
                    Return vdtValue
                End If
            Catch ex As Exception
            End Try
            Return Nothing
        End Function

        ''' <summary>
        '''   Set user's finger or password or card number to device
        ''' </summary>
        ''' <param name="EnrollNumber">
        '''     <para>
        ''' User ID number
        '''     </para>
        ''' </param>
        ''' <param name="BackupNumber">
        '''     <para>
        ''' User finger (0~9) or password(10) or card(11)
        '''     </para>
        ''' </param>
        ''' <param name="Privilege">
        '''     <para>
        ''' Privilege(0=user,8=enroll,a=manager,c=auto)
        '''     </para>
        ''' </param>
        ''' <param name="data">
        '''     <para>
        ''' Data of user finger or password or card
        '''     </para>
        ''' </param>
        ''' <returns>
        '''   Return true if successful. Otherwise return false.
        ''' </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function SetFpPassCard(ByVal EnrollNumber As Integer, ByVal BackupNumber As Integer, ByVal Privilege As Integer, ByVal data As String) As Boolean
            Try
                If FOWAttend1.FK_PutEnrollDataWithString(fnCommHandleIndex, EnrollNumber, BackupNumber, Privilege, data) > 0 Then
                    Return True
                End If

            Catch ex As Exception
            End Try
            Return False
        End Function

        ''' <summary>
        '''   Set user name to device
        ''' </summary>
        ''' <param name="EnrollNumber">
        '''     <para>
        ''' User ID number
        '''     </para>
        ''' </param>
        ''' <param name="Name">
        '''     <para>
        ''' user name
        '''     </para>
        ''' </param>
        ''' <returns>
        '''   Return true if successful. Otherwise return false.
        ''' </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function SetName(ByVal EnrollNumber As Integer, ByVal Name As String) As Boolean
            Try
                If FOWAttend1.FK_SetUserName(fnCommHandleIndex, EnrollNumber, Name) > 0 Then
                    Return True
                End If
            Catch ex As Exception
            End Try
            Return False
        End Function

        ''' <summary>
        '''   Set machine's date and time
        ''' </summary>
        ''' <returns>
        '''   Return date and time if successful.
        ''' </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function SetMachineTime() As DateTime
            Try
                ' The clock is set from this PC's local time. It is then read back, so the caller
                ' sees the value the device actually holds.
                If FOWAttend1.FK_SetDeviceTime(fnCommHandleIndex, DateTime.Now) Then
                    Return GetMachineTime()
                End If
            Catch ex As Exception
            End Try
            Return Nothing
        End Function

        ''' <summary>
        '''   Set device's information
        ''' </summary>
        ''' <param name="parameter">
        '''     <para>
        ''' Device information type (1~6)
        '''     </para>
        ''' </param>
        ''' <param name="value">
        '''     <para>
        ''' Device information
        '''     </para>
        ''' </param>
        ''' <returns>
        '''   Return true if successful. Otherwise return false.
        ''' </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function SetDeviceInfo(ByVal parameter As Integer, ByVal value As Integer)
            Try
                If FOWAttend1.FK_SetDeviceInfo(fnCommHandleIndex, parameter, value) > 0 Then
                    Return True
                End If
            Catch ex As Exception
            End Try
            Return False
        End Function

        ''' <summary>
        '''   Delete user data in machine
        ''' </summary>
        ''' <param name="EnrollNumber">
        '''     <para>
        ''' User ID number
        '''     </para>
        ''' </param>
        ''' <param name="BackupNumber">
        '''     <para>
        ''' User finger (0~9) or password(10) or card(11)
        '''     </para>
        ''' </param>
        ''' <returns>
        '''   Return true if successful. Otherwise return false.
        ''' </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function DeleteUser(ByVal EnrollNumber As Integer, ByVal BackupNumber As Integer)
            ' There is no Try block here, so exceptions propagate. The return type is undeclared
            ' but always Boolean.
            If FOWAttend1.FK_DeleteEnrollData(fnCommHandleIndex, EnrollNumber, BackupNumber) Then
                Return True
            End If
            Return False
        End Function

        ''' <summary>
        '''   Save change
        ''' </summary>
        ''' <returns>
        '''   Return true if successful. Otherwise return false.
        ''' </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function SaveChange() As Boolean
            ' There is no Try block here, so exceptions propagate to the caller.
            If FOWAttend1.FK_SaveEnrollData(fnCommHandleIndex) Then
                Return True
            End If

            Return False
        End Function

        Public Function LoadGLog(ByVal Path As String) As List(Of String)
            Dim lstControl As New List(Of String)
            Dim iMachineNumber As Integer
            Dim sMachineNumber As Integer
            Dim iEnrollNumber As Integer
            Dim Enrollnumber As Integer
            Dim Verifymode As Integer
            Dim InOutMode As Integer
            Dim dtLog As DateTime
            Dim Row As Integer
            Row = 0
            ' File reads use handle 1 rather than fnCommHandleIndex. Nothing is returned if the
            ' file cannot be loaded, and an empty list if it has no records.
            If FOWAttend1.FK_USBLoadGeneralLogDataFromFile(1, Path) > 0 Then
                ' The loop stops at the first result that is not positive. The output variables
                ' are not reset between records.
                While (FOWAttend1.FK_GetGeneralLogData(1, Enrollnumber, Verifymode, InOutMode, dtLog) > 0)
                    Row = Row + 1
                    ' Each row is tab-separated: row number starting at 1, enroll number, verify
                    ' mode, in/out mode, and time as yyyy/MM/dd HH:mm:ss formatted with the EN
                    ' culture.
                    lstControl.Add(Row.ToString & vbTab & Enrollnumber & vbTab & Verifymode & vbTab & InOutMode & vbTab & dtLog.ToString("yyyy/MM/dd HH:mm:ss", EN))
                End While
            Else
                Return Nothing
            End If
            Return lstControl
        End Function

        ''' <summary>
        '''   Get passing time by ID
        ''' </summary>
        ''' <param name="PassTimeID">
        '''     <para>
        ''' Passing time ID (1~5)
        '''     </para>
        ''' </param>
        ''' <returns>
        '''   Return Passing time by ID in the struct format if successful. Otherwise return null.
        ''' </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function GetPassTime(ByVal PassTimeID As Integer) As DOORTIME()
            Dim MachineNumber As Integer = 0
            Dim StartHour, StartMinute As Integer
            Dim EndHour, EndMinute As Integer
            Dim Data As String = ""
            Dim TempStr As String
            Dim k As Integer
            Dim InterValue As Integer
            StartHour = 0
            EndHour = 0
            k = 0

            ' An upper bound of 5 gives six slots, 0 to 5. The loop below fills every one of them.
            Dim DoorTimeObj(5) As DOORTIME
            If FOWAttend1.FK_GetPassTimeWithString(fnCommHandleIndex, PassTimeID, Data) Then
                ' Data is split into six slots of equal width. The +1 stands in for the separator
                ' the last slot does not have. If Data holds six 4-byte entries in the converter's
                ' hex form joined by single spaces, its length is 6 * 11 + 5 = 71, so each slot is
                ' (71 + 1) / 6 = 12 characters.
                InterValue = (Data.Length + 1) / 6
                For k = 0 To 5
                    ' Slot k starts at character k * InterValue + 1. With a width of 12, slots
                    ' start at 1, 13, 25, …, and each keeps its trailing space. The converter then
                    ' reads four bytes from it.
                    TempStr = Mid(Data, ((k * InterValue) + 1), InterValue)
                    DoorTimeObj(k) = CType(ConvertStringToMarshalStructure(TempStr, 5), DOORTIME)
                Next
                Return DoorTimeObj
            End If
            ' Nothing is returned only when the device call reports failure. Exceptions are not
            ' caught here.
            Return Nothing
        End Function


        ''' <summary>
        '''   Get user's passing time
        ''' </summary>
        ''' <param name="EnrollNumber">
        '''     <para>
        ''' User ID number
        '''     </para>
        ''' </param>
        ''' <returns>
        '''   Return User's passing time if successful. Otherwise return null.
        ''' </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function GetUserPassTimeWithString(ByVal EnrollNumber As Integer) As String
            Try
                Dim vstrTmp As String = ""
                If FOWAttend1.FK_GetUserPassTimeWithString(fnCommHandleIndex, EnrollNumber, vstrTmp) > 0 Then
                    Return vstrTmp
                End If
            Catch ex As Exception
            End Try
            ' Nothing is returned on failure, not "".
            Return Nothing
        End Function

        ''' <summary>
        '''   Set passing time
        ''' </summary>
        ''' <param name="PassTimeID">
        '''     <para>
        ''' Passing time ID (1~5)
        '''     </para>
        ''' </param>
        ''' <param name="vstrTmp">
        '''     <para>
        ''' Passing time value
        '''     </para>
        ''' </param>
        ''' <returns>
        '''   Return true if successful. Otherwise return false.
        ''' </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function SetPassTime(ByVal vstrTmp As String, ByVal PassTimeID As Integer)
            Try
                If FOWAttend1.FK_SetPassTimeWithString(fnCommHandleIndex, PassTimeID, vstrTmp) > 0 Then
                    Return True
                End If
            Catch ex As Exception
            End Try
            Return False
        End Function

        ''' <summary>
        '''   Set user's passingtime
        ''' </summary>
        ''' <param name="EnrollNumber">
        '''     <para>
        ''' User ID number
        '''     </para>
        ''' </param>
        ''' <param name="temp">
        '''     <para>
        ''' user's passing time value
        '''     </para>
        ''' </param>
        ''' <returns>
        '''   Return true if successful. Otherwise return false.
        ''' </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function SetUserPassTimeWithString(ByVal EnrollNumber As Integer, ByVal temp As String) As Boolean
            Try

                If FOWAttend1.FK_SetUserPassTimeWithString(fnCommHandleIndex, EnrollNumber, temp) > 0 Then
                    Return True
                End If
            Catch ex As Exception
            End Try
            Return False
        End Function

        ''' <summary>
        '''   Convert string to structure
        ''' </summary>
        ''' <param name="astrBuff">
        '''     <para>
        ''' astrBuff
        '''     </para>
        ''' </param>
        ''' <param name="anTypeNumber">
        '''     <para>
        ''' anTypeNumber
        '''     </para>
        ''' </param>
        ''' <returns>
        '''   Return structure if successful. Otherwise return Nothing.
        ''' </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function ConvertStringToMarshalStructure(ByVal astrBuff As String, ByVal anTypeNumber As Integer) As Object
            Dim lnIndex As Long
            Dim lnLen As Long
            Dim lnDataLen As Long
            Dim lyByte() As Byte
            Dim lptrTmp As IntPtr
            Dim lobjTmpVal As Object

            Dim lTInfo As New BELLINFO()
            Dim lTDoor As New DOORTIME()

            ' The input holds one byte per three characters: two hex digits and a separator. For
            ' "0A 1B", the length is 5. 5 / 3 + 1 is about 2.67, which rounds to 3 when stored in
            ' a Long, so three bytes are copied: 0A, 1B and a trailing zero.
            lnDataLen = astrBuff.Length / 3 + 1
            ' ReDim takes an upper bound, so the array has lnDataLen + 1 elements. Only the first
            ' lnDataLen of them are copied to unmanaged memory.
            ReDim lyByte(lnDataLen)

            lnIndex = 1
            lnLen = astrBuff.Length

            Do While (lnIndex <= lnLen)
                ' lnIndex steps 1, 4, 7, …, so (lnIndex - 1) / 3 is always a whole number 0, 1, 2,
                ' …. Each Mid reads the two hex digits at that position and skips the separator.
                lyByte((lnIndex - 1) / 3) = CByte(Val("&H" & Mid(astrBuff, CInt(lnIndex), 2)))
                lnIndex = lnIndex + 3
            Loop

            ' The unmanaged block must be at least as large as the target structure. DOORTIME
            ' needs 4 bytes, which is 11 characters of hex. BELLINFO needs 72 bytes.
            lptrTmp = Marshal.AllocCoTaskMem(CInt(lnDataLen))
            Marshal.Copy(lyByte, 0, lptrTmp, CInt(lnDataLen))

            ' Type number 1 gives a BELLINFO and 5 gives a DOORTIME. Any other number returns
            ' Nothing, but the buffer is still freed.
            Select Case anTypeNumber
                Case 1
                    lobjTmpVal = CType(Marshal.PtrToStructure(lptrTmp, GetType(BELLINFO)), BELLINFO)
                Case 5
                    lobjTmpVal = CType(Marshal.PtrToStructure(lptrTmp, GetType(DOORTIME)), DOORTIME)
                Case Else
                    lobjTmpVal = Nothing
            End Select
            ' PtrToStructure has already copied the bytes into a managed value, so the block can
            ' be freed before the result is returned.
            Marshal.FreeCoTaskMem(lptrTmp)

            Return lobjTmpVal
        End Function

        ''' <summary>
        '''   Convert structure to string
        ''' </summary>
        ''' <param name="aptrVal">
        '''     <para>
        ''' aptrVal
        '''     </para>
        ''' </param>
        ''' <returns>
        '''   Return string if successful. Otherwise return empty string.
        ''' </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function ConvertMarshalStructureToString(ByVal aptrVal As Object) As String
            Dim vnCount As Long, vnFullLen As Long
            Dim vptrTmp As IntPtr
            Dim lyBuff() As Byte
            Dim lstrTmp As String

            vnFullLen = Marshal.SizeOf(aptrVal)

            vptrTmp = Marshal.AllocCoTaskMem(CInt(vnFullLen))
            ' False is passed because the block was just allocated and holds no earlier structure
            ' to release.
            Marshal.StructureToPtr(aptrVal, vptrTmp, False)
            ' The array gets one spare element from the upper-bound ReDim. The loop below formats
            ' only the first vnFullLen bytes.
            ReDim lyBuff(vnFullLen)
            Marshal.Copy(vptrTmp, lyBuff, 0, CInt(vnFullLen))
            Marshal.FreeCoTaskMem(vptrTmp)

            ConvertMarshalStructureToString = ""
            vnCount = 0

            Do While (vnCount <= (vnFullLen - 1))
                lstrTmp = Format(lyBuff(vnCount), "X")

                ' Format with "X" drops leading zeros, so single digits are padded. This keeps
                ' every byte exactly two characters wide, which the three-character stride of the
                ' reverse conversion relies on.
                If (lstrTmp.Length = 1) Then
                    lstrTmp = "0" & lstrTmp
                End If

                ConvertMarshalStructureToString = ConvertMarshalStructureToString & lstrTmp & " "
                vnCount = vnCount + 1
            Loop

            ' Only the separator after the last byte is removed, so n bytes give 3n - 1
            ' characters.
            ConvertMarshalStructureToString = Trim(ConvertMarshalStructureToString)

        End Function

        ''' <summary>
        ''' The four bytes are marshalled in declared order: start hour, start minute, end hour, end
        ''' minute. That makes 4 bytes, or 11 characters of hex.
        ''' </summary>
        Structure DOORTIME
            Dim PassStartH, PassStartM As Byte
            Dim PassEndH, PassEndM As Byte

            Sub Initialize()
                Me.PassStartH = 0
                Me.PassStartM = 0
                Me.PassEndH = 0
                Me.PassEndM = 0
            End Sub
        End Structure

        ''' <summary>
        ''' Each array is marshalled inline as exactly 24 bytes, so the structure takes 72 bytes, or
        ''' 215 characters of hex.
        ''' </summary>
        Structure BELLINFO
            <MarshalAs(UnmanagedType.ByValArray, SizeConst:=24)> _
            Dim mValid() As Byte
            <MarshalAs(UnmanagedType.ByValArray, SizeConst:=24)> _
            Dim mHour() As Byte
            <MarshalAs(UnmanagedType.ByValArray, SizeConst:=24)> _
            Dim mMinute() As Byte

            Sub Initialize()
                ReDim Me.mValid(DataLen - 1)
                ReDim Me.mHour(DataLen - 1)
                ReDim Me.mMinute(DataLen - 1)
            End Sub
        End Structure

    End Class

    Partial Public Class LWATTEND
        Private fnCommHandleIndex As Integer
        Private Const DATASIZE As Integer = 18304

        ''' <summary>
        ''' strConn holds the settings in fixed positions: 0 is the comm key, 3 the connection type,
        ''' 4 the host, 5 the timeout, 6 the port, 7 the COM port and 8 the baud rate. An unknown
        ''' type or a conversion error returns False.
        ''' </summary>
        Public Function Connection() As Boolean
            Try
                Dim commkey As Integer = Convert.ToInt32(strConn(0))
                Dim iRet As Integer
                Select Case strConn(3)
                    Case "TCP/IP", "DNS"
                        Dim ip As String = CStr(strConn(4))
                        Dim timeout As Integer = Convert.ToInt32(strConn(5))
                        Dim port As Integer = Convert.ToInt32(strConn(6))
                        iRet = LFWAttend.FK_ConnectNet(ip, timeout, 5000, port, 1261)
                        If iRet > 0 Then
                            ' The handle the call returns is kept on success and is left unchanged
                            ' on failure.
                            fnCommHandleIndex = iRet
                            Return True
                        End If
                    Case "RS232/RS485"
                        Dim baudrate As Integer = Convert.ToInt32(strConn(8))
                        Dim com As Integer = Convert.ToInt32(strConn(7))
                        iRet = LFWAttend.FK_ConnectComm(commkey, com, baudrate, "", 0, 1261)
                        If iRet > 0 Then
                            fnCommHandleIndex = iRet
                            Return True
                        End If
                    Case "USB LINK"
                        iRet = LFWAttend.FK_ConnectUSB(commkey, 1261)
                        If iRet > 0 Then
                            fnCommHandleIndex = iRet
                            Return True
                        End If
                End Select
            Catch ex As Exception
            End Try
            Return False
        End Function

        ''' <summary>
        ''' True is returned even if disconnecting fails.
        ''' </summary>
        Public Function Disconnection()
            Try
                LFWAttend.FK_DisConnect(fnCommHandleIndex)
            Catch ex As Exception
            End Try
            Return True
        End Function

        Public Function GetDeviceStatus(ByVal parameter As Integer) As Integer
            Try
                Dim vnValue As Integer = 0
                If LFWAttend.FK_GetDeviceStatus(fnCommHandleIndex, parameter, vnValue) Then
                    Return vnValue
                End If
            Catch ex As Exception
            End Try
            Return 0
        End Function

        ''' <summary>
        ''' 0 disables the device and IdleDevice passes 1 to enable it again. True is returned
        ''' either way.
        ''' </summary>
        Public Function BusyDevice()
            Try
                LFWAttend.FK_EnableDevice(fnCommHandleIndex, 0)
            Catch ex As Exception
            End Try
            Return True
        End Function

        Public Function IdleDevice()
            Try
                LFWAttend.FK_EnableDevice(fnCommHandleIndex, 1)
            Catch ex As Exception
            End Try
            Return True
        End Function

    End Class

End Class
