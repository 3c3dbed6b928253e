' Reads and writes terminal data through the Riss.Devices connection held in deviceConn: the MAC
' address, users and their enrolments, fingerprint templates, passwords, card numbers, log images,
' the clock, access time tables and log or user clearing. Each method passes a request value and a
' result holder to deviceConn.GetProperty or SetProperty against device or a User, then casts the
' result to the type it returns. The two public fields extraProperty and extraData are shared by
' all these calls, so a method that does not reset them sends whatever the previous call left
' there. Most methods catch an exception whose text contains "closed", reopen the connection, call
' BusyDevice and retry by calling themselves. If the reopen does not return a positive value, they
' fall through to an empty default.
Imports Riss.Devices
Imports System.Xml.XPath
Imports System.Net.Sockets
Imports System.Text
Imports System.Runtime.InteropServices
Imports System.Management
Imports System.Security.Permissions
Imports System.Security.Cryptography
Partial Public Class SerieFunction

#Region " Class Variables "
    Partial Public Class RissDevice
        Inherits SerieFunction

        ''' <summary>
        ''' Shared request and result holders for every device call in this class. extraProperty
        ''' carries the request argument and extraData receives the reply, and both keep their
        ''' values between calls unless a method resets them.
        ''' </summary>
        Public extraData, extraProperty As Object
        Private Const ARM9Size As Integer = 1404
        Private Const Arm7Size As Integer = 1416
        ''' <summary>
        ''' Builds a MAC string by formatting the first six reply bytes with Hex. Hex does not pad,
        ''' so the bytes 0, 26, 5, … give "0-1A-5-…" and not "00-1A-05-…". It returns "" when the
        ''' read fails or throws for a reason other than a closed connection.
        ''' </summary>
        Public Function GetMacAddress() As String
            Try
                extraData = New Object
                extraProperty = New Object
                ' The reply must be a Byte array of at least six bytes. Otherwise the cast or the
                ' indexing throws and the method returns "".
                Dim bolConn As Boolean = deviceConn.GetProperty(DeviceProperty.MACAddress, extraProperty, device, extraData)
                If bolConn = True Then
                    Dim DataMAC As Byte() = DirectCast(extraData, Byte())
                    Dim MACAdrress As String = CStr(Hex(DataMAC(0))) & "-" & Hex(DataMAC(1)) & "-" & Hex(DataMAC(2)) & "-" & Hex(DataMAC(3)) & "-" & Hex(DataMAC(4)) & "-" & Hex(DataMAC(5))
                    Return MACAdrress
                End If
            Catch ex As Exception


                ' A closed connection is detected only by the word "closed" in the exception text.
                ' The method is re-entered only after Open reports a positive result.
                If ex.ToString.Contains("closed") Then
                    If deviceConn.Open > 0 Then
                        Me.BusyDevice()
                        Return Me.GetMacAddress
                    End If
                End If

            End Try
            Return ""
        End Function


        ''' <summary>
        ''' Converts the device's user list into USERINFO records and leaves NAME empty. Each
        ''' enrolment type is reduced to flags: types 0–9 set the matching FINGER slot, type 11 sets
        ''' CARD, and types 10 or 15 set PASS.
        ''' </summary>
        Public Function GetUser2() As List(Of USERINFO)
            extraData = New Object
            extraProperty = New Object
            Dim UserInfoList As New List(Of USERINFO)
            Dim DIN_Used As New List(Of Integer)
            Try

                ' The success flag is ignored. If the read leaves extraData as a plain Object, the
                ' cast on the next line throws and, unless the text says "closed", an empty list
                ' is returned.
                deviceConn.GetProperty(DeviceProperty.User, extraProperty, device, extraData)
                Dim userList As List(Of User) = DirectCast(extraData, List(Of User))

                For Each usr As User In userList
                    Dim uInfo As New USERINFO
                    uInfo.ID = usr.DIN
                    uInfo.NAME = ""
                    uInfo.PRIVILEGE = usr.Privilege
                    uInfo.ENABLE = usr.Enable
                    For Each current As Enroll In usr.Enrolls
                        ' For example, enrolments of type 3 and 11 give FINGER(3) = 4 and CARD =
                        ' True, while PASS stays False. The slot stores idx + 1, so a zero slot
                        ' means no enrolment.
                        Dim idx As Integer = CInt(current.EnrollType)
                        If idx >= 0 And idx < 10 Then
                            uInfo.FINGER(idx) = idx + 1
                        End If
                        ' The Or keeps a flag set once any enrolment matched. Later enrolments
                        ' cannot clear it.
                        uInfo.CARD = uInfo.CARD Or (idx = 11)
                        uInfo.PASS = uInfo.PASS Or (idx = 10 Or idx = 15)
                    Next
                    UserInfoList.Add(uInfo)
                Next

            Catch ex As Exception
                ' Any other exception ends the loop, and the users converted so far are returned.
                If ex.ToString.Contains("closed") Then
                    If deviceConn.Open > 0 Then
                        Me.BusyDevice()
                        Return Me.GetUser2
                    End If
                End If
            End Try
            Return UserInfoList
        End Function

        ''' <summary>
        ''' Asks the device for a single user. The DIN is passed as a UInt64 in extraProperty as the
        ''' request filter, and the reply is returned as the device's own list. It returns Nothing
        ''' on a failure that is not a closed connection.
        ''' </summary>
        Public Function GetUserByID(ByVal DIN As Integer) As List(Of User)
            extraProperty = New Object
            extraData = New Object
            extraProperty = Convert.ToUInt64(DIN)
            Dim retUserList As List(Of User)
            Try
                deviceConn.GetProperty(DeviceProperty.User, extraProperty, device, extraData)
                Dim userList As List(Of User) = DirectCast(extraData, List(Of User))
                retUserList = userList
            Catch ex As Exception
                If ex.ToString.Contains("closed") Then
                    If deviceConn.Open > 0 Then
                        Me.BusyDevice()
                        Return Me.GetUserByID(DIN)
                    End If
                End If
                Return Nothing
            End Try
            Return retUserList
        End Function

        ''' <summary>
        ''' Loads the fingerprint enrolment into the given User object in place and returns the raw
        ''' template bytes of its first enrolment. If the user has no enrolment after the read,
        ''' Item(0) throws and the method returns Nothing.
        ''' </summary>
        Public Function GetFinger(ByVal user As User) As Byte()
            Try
                Dim stringData As String = ""
                extraData = New Object
                Dim bolTmpFings As Boolean
                bolTmpFings = deviceConn.GetProperty(UserProperty.FingerInfo, Nothing, user, extraData)
                If bolTmpFings = True Then
                    Dim currentEnroll As Enroll = user.Enrolls.Item(0)
                    Return currentEnroll.Fingerprint
                End If
            Catch ex As Exception
                If ex.ToString.Contains("closed") Then
                    If deviceConn.Open > 0 Then
                        Me.BusyDevice()
                        Return Me.GetFinger(user)
                    End If
                End If
            End Try
            Return Nothing
        End Function

        ''' <summary>
        ''' Loads enrolment data into the User in place and picks one field of the first enrolment
        ''' by the flag text. Only "Password" or "CardNumber" select a value, and any other flag
        ''' returns "".
        ''' </summary>
        Public Function GetPassCard(ByVal User As Riss.Devices.User, ByVal flag As String) As String
            Try
                extraData = New Object
                Dim bolIsConnected As Boolean
                ' extraProperty is not reset here, so this call sends whatever value the previous
                ' method left in it.
                bolIsConnected = deviceConn.GetProperty(UserProperty.FingerInfo, extraProperty, User, extraData)

                If bolIsConnected = True Then
                    Dim x As String = ""
                    If flag = "Password" Then
                        x = User.Enrolls.Item(0).Password
                    ElseIf flag = "CardNumber" Then
                        x = User.Enrolls.Item(0).CardID
                    End If
                    Return x
                End If
            Catch ex As Exception


                If ex.ToString.Contains("closed") Then
                    If deviceConn.Open > 0 Then
                        Me.BusyDevice()
                        Return Me.GetPassCard(User, flag)
                    End If
                End If

            End Try
            Return ""
        End Function

        ''' <summary>
        ''' Turns a raw template into text, eight upper-case hex digits per little-endian Int32
        ''' word. Input shorter than 1404 bytes gives String.Empty, and any exception during
        ''' conversion gives "".
        ''' </summary>
        Public Function GetFingerprintString(ByVal data As Byte()) As String
            Try

                If data Is Nothing OrElse data.Length < ARM9Size Then Return String.Empty

                ' Data length controls which format sent by the device is hardware (ARM9 or ARM7)
                ' ARM9 = 1404
                ' ARM7 = 1416
                Dim dataSize = data.Length
                Dim fingerprintData As New StringBuilder
                ' For 1404 bytes the loop reads words 0 to 350. For 1416 bytes it skips the first
                ' two words, and Len = (1416 - 4) \ 4 = 353, so it reads words 2 to 352. Both give
                ' 351 words, or 2808 characters. For any other length of 1404 or more the same
                ' skip rule applies, so 1410 bytes gives words 2 to 350.
                Dim Skip = If(dataSize = ARM9Size, 0, 2)
                Dim Len = If(dataSize = ARM9Size, dataSize \ 4, (dataSize - 4) \ 4)

                For idx = Skip To Len - 1
                    ' PadLeft keeps every word exactly eight characters. GetByteOffFingerprint can
                    ' then cut the string at fixed eight-character offsets, and negative words
                    ' print as their full two's-complement form.
                    fingerprintData.Append(BitConverter.ToInt32(data, idx * 4).ToString("X").PadLeft(8, "0"c))
                Next
                Return fingerprintData.ToString
            Catch
            End Try
            Return ""
        End Function

        ''' <summary>
        ''' Reverses GetFingerprintString. Each eight-character hex group is parsed back into an
        ''' Int32 and written as four bytes in the machine's byte order.
        ''' </summary>
        Public Function GetByteOffFingerprint(ByVal fingerPrint As String) As Byte()
            Try
                ' 5 * (70 * 8) + 8 = 2808 characters, which is exactly the 351 groups read by the
                ' loop below. A shorter string returns Nothing. Extra characters after the first
                ' 2808 are ignored.
                If fingerPrint.Length < 5 * (70 * 8) + 8 Then Return Nothing

                Dim dataSize = If(SB100, Arm7Size, ARM9Size)
                Dim fingerData As New List(Of Byte)

                ' 0 To 5 * 70 runs 351 times, so the result is always 351 * 4 = 1404 bytes. A
                ' group that is not valid hex throws and the method returns Nothing.
                For idx As Integer = 0 To 5 * 70
                    ' Unprocess as Int32 value figer print is stored by the device
                    fingerData.AddRange(BitConverter.GetBytes(Convert.ToInt32(fingerPrint.Substring(idx * 8, 8), 16)))
                Next
                ' Restore original data as send by the device
                Return fingerData.ToArray
            Catch
            End Try
            Return Nothing
        End Function

        ''' <summary>
        ''' Sends an eight-byte array as the log-image request and parses the reply's text form as
        ''' the count. A reply that does not parse throws FormatException and is reported as 0.
        ''' </summary>
        Public Function GetLogImageCount() As Integer
            Try
                extraProperty = New Byte(7) {}
                Dim bolIsConnected As Boolean
                bolIsConnected = deviceConn.GetProperty(DeviceProperty.LogImage, extraProperty, device, extraData)
                If bolIsConnected = True Then
                    Dim cou As Integer = Convert.ToInt32(extraData.ToString)
                    Return cou
                End If
            Catch ex As Exception


                If ex.ToString.Contains("closed") Then
                    If deviceConn.Open > 0 Then
                        Me.BusyDevice()
                        Return Me.GetLogImageCount
                    End If
                End If

            End Try
            Return 0
        End Function

        ''' <summary>
        ''' Uses the caller's info bytes as the log-image request in place of extraProperty. The
        ''' reply is returned as a byte array typed as Object.
        ''' </summary>
        Public Function GetLogImageByte(ByVal info As Byte()) As Object
            Dim LogImage As Byte()
            Try
                Dim bolIsConnected As Boolean
                bolIsConnected = deviceConn.GetProperty(DeviceProperty.LogImage, info, device, extraData)
                If bolIsConnected = True Then
                    ' The assignment converts extraData to Byte() at run time. A reply of another
                    ' type throws and ends in Nothing.
                    LogImage = extraData
                    Return LogImage
                End If
            Catch ex As Exception
                If ex.ToString.Contains("closed") Then
                    If deviceConn.Open > 0 Then
                        Me.BusyDevice()
                        Return Me.GetLogImageByte(info)
                    End If
                End If


            End Try
            Return Nothing
        End Function

        ''' <summary>
        ''' Requests an image selected by the typeAndName string and returns the reply bytes, or
        ''' Nothing when the read fails.
        ''' </summary>
        Public Function GetImage(ByVal typeAndName As String) As Byte()
            Try
                Dim bolIsConnected As Boolean
                bolIsConnected = deviceConn.GetProperty(DeviceProperty.Image, typeAndName, device, extraData)
                If bolIsConnected = True Then
                    Dim imageByte As Byte() = extraData
                    Return imageByte
                End If
            Catch ex As Exception


                If ex.ToString.Contains("closed") Then
                    If deviceConn.Open > 0 Then
                        Me.BusyDevice()
                        Return Me.GetImage(typeAndName)
                    End If
                End If

            End Try
            Return Nothing
        End Function

        ''' <summary>
        ''' Writes the fingerprint, password and card enrolments already held in the User object,
        ''' with True as the extra argument.
        ''' </summary>
        Public Function SetFingerPassCard(ByVal user As User) As Boolean
            Try
                extraProperty = True
                Dim boolConnected As Boolean = deviceConn.SetProperty(UserProperty.FingerInfo, extraProperty, user, Nothing)
                If boolConnected = True Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception


                If ex.ToString.Contains("closed") Then
                    If deviceConn.Open > 0 Then
                        Me.BusyDevice()
                        Return Me.SetFingerPassCard(user)
                    End If
                End If

            End Try
            ' Nothing converts to False for a Boolean result, so this path reports failure.
            Return Nothing
        End Function

        ''' <summary>
        ''' "Get" reads the device clock. "Set" writes the clock with the current extraProperty and
        ''' then reads it back. Any other flag, or any failure, returns Nothing, which for a Date is
        ''' the default 00:00 of 1/1/0001.
        ''' </summary>
        Public Function GetSetMachineTime(ByVal flag As String) As Date
            Try
                If flag = "Get" Then

                    Dim bolIsConnected As Boolean = deviceConn.GetProperty(DeviceProperty.ClockTime, extraProperty, device, extraData)
                    If bolIsConnected = True Then
                        Dim machineTime As Date = CDate(extraData)
                        Return machineTime
                    End If
                ElseIf flag = "Set" Then
                    extraData = New Object
                    ' The write is sent once and, if it succeeds, sent a second time. The clock is
                    ' read back only when both writes report success.
                    If deviceConn.SetProperty(DeviceProperty.ClockTime, extraProperty, device, extraData) = True Then
                        Dim bolConn As Boolean = deviceConn.SetProperty(DeviceProperty.ClockTime, extraProperty, device, extraData)
                        If bolConn = True Then
                            Dim bolIsConnected As Boolean = deviceConn.GetProperty(DeviceProperty.ClockTime, extraProperty, device, extraData)
                            If bolIsConnected = True Then
                                Dim machineTime As Date = CDate(extraData)
                                Return machineTime
                            End If
                        End If
                    End If
                End If
            Catch ex As Exception
                If ex.ToString.Contains("closed") Then
                    If deviceConn.Open > 0 Then
                        Me.BusyDevice()
                        Return Me.GetSetMachineTime(flag)
                    End If
                End If

            End Try
            Return Nothing
        End Function

        ''' <summary>
        ''' Clears one device log through DeviceProperty.ClearLog and reports the device's answer.
        ''' </summary>
        Public Function ClearSLog() As Boolean
            Try
                Dim Response As Boolean
                Response = deviceConn.SetProperty(DeviceProperty.ClearLog, extraProperty, device, extraData)
                If Response = True Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception


                If ex.ToString.Contains("closed") Then
                    If deviceConn.Open > 0 Then
                        ' Unlike the methods above, this retries the write directly without
                        ' BusyDevice or recursion. An exception thrown by this retry is not caught
                        ' here and reaches the caller.
                        If deviceConn.SetProperty(DeviceProperty.ClearLog, extraProperty, device, extraData) = True Then
                            Return True
                        Else
                            Return False

                        End If
                    End If

                End If

            End Try
            Return Nothing
        End Function

        ''' <summary>
        ''' Same flow as ClearSLog, but for DeviceProperty.ClearGLog. A second failure inside the
        ''' catch block also propagates.
        ''' </summary>
        Public Function ClearGLog() As Boolean
            Try
                Dim Response As Boolean
                Response = deviceConn.SetProperty(DeviceProperty.ClearGLog, extraProperty, device, extraData)
                If Response = True Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception

                If ex.ToString.Contains("closed") Then
                    If deviceConn.Open > 0 Then
                        If deviceConn.SetProperty(DeviceProperty.ClearGLog, extraProperty, device, extraData) = True Then
                            Return True
                        Else
                            Return False

                        End If
                    End If

                End If
            End Try
            Return Nothing
        End Function

        ''' <summary>
        ''' Sends a user write with no user argument and the current extraProperty, and returns the
        ''' device's answer. On a closed connection it retries once directly, like the log-clearing
        ''' methods.
        ''' </summary>
        Public Function ClearUser() As Boolean
            Try
                Dim Response As Boolean
                Response = deviceConn.SetProperty(DeviceProperty.User, extraProperty, device, extraData)
                If Response = True Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception


                If ex.ToString.Contains("closed") Then
                    If deviceConn.Open > 0 Then
                        If deviceConn.SetProperty(DeviceProperty.User, extraProperty, device, extraData) = True Then
                            Return True
                        Else
                            Return False

                        End If
                    End If

                End If


            End Try

            Return Nothing
        End Function

        ''' <summary>
        ''' Resets every user on the device to privilege 0 and enabled. There is no
        ''' closed-connection retry, and an empty user list counts as success.
        ''' </summary>
        Public Function ClearAllPrivilage() As Boolean
            extraData = New Object
            extraProperty = New Object
            Dim retVal As Boolean = False
            Dim userList As New List(Of User)
            Try
                ' If the read throws, the method reports False without changing anything.
                deviceConn.GetProperty(DeviceProperty.User, extraProperty, device, extraData)
                userList = DirectCast(extraData, List(Of User))
            Catch
                Return False
            End Try
            If userList.Count = 0 Then
                retVal = True
            Else
                Dim user_update As User

                ' Every user is rewritten with privilege 0 and enabled. The first write that
                ' returns False or throws stops the loop, and users before it stay changed.
                For Each d In userList
                    user_update = New User
                    user_update.DIN = d.DIN
                    user_update.Privilege = 0
                    user_update.Enable = True

                    ' Each update carries one enrolment of type Administrator with the user's DIN,
                    ' the same shape that SetPrivilege sends.
                    Dim enrollAdmin As New Enroll
                    enrollAdmin.DIN = user_update.DIN
                    enrollAdmin.EnrollType = EnrollType.Administrator
                    user_update.Enrolls.Add(enrollAdmin)
                    Try

                        If deviceConn.SetProperty(UserProperty.UserUpdate, Nothing, user_update, Nothing) = True Then
                            retVal = True
                        Else
                            Return False
                        End If

                    Catch ex As Exception
                        Return False
                    End Try
                Next
            End If
            Return retVal
        End Function

        ''' <summary>
        ''' Writes the User's name and privilege fields with False as the extra argument. Any
        ''' failure or exception is reported as False.
        ''' </summary>
        Public Function SetName(ByVal User As Riss.Devices.User) As Boolean
            Try
                Dim pDataType As UserProperty = UserProperty.UserNamePrivilege
                Dim boolConnected As Boolean
                boolConnected = deviceConn.SetProperty(pDataType, False, User, Nothing)
                If boolConnected = True Then
                    Return True
                End If
            Catch ex As Exception
            End Try

            Return False
        End Function


        Public Function GetDeviceInfoString(ByVal Index As Integer, ByVal value As Integer) As String
            Dim txt As String = ""
            Select Case Index

            End Select
            Return txt
        End Function

        ''' <summary>
        ''' Fills a new User holding only the DIN with its name and privilege data from the device
        ''' and returns UserName. With no declared return type, the result is an Object. Failures
        ''' return "".
        ''' </summary>
        Public Function GetUserName(ByVal DIN As Integer)
            Try
                extraData = New Object
                extraProperty = New Object
                Dim user As User = New User
                user.DIN = Convert.ToUInt64(DIN)
                If deviceConn.GetProperty(UserProperty.UserNamePrivilege, extraProperty, user, extraData) Then
                    Return user.UserName
                End If
            Catch ex As Exception
            End Try
            Return ""
        End Function

        ''' <summary>
        ''' Builds a User with the given DIN and privilege plus one Administrator enrolment and
        ''' sends it as a user update. There is no Try, so a non-numeric DIN or a device exception
        ''' reaches the caller. The call also sends the current shared extraProperty and extraData.
        ''' </summary>
        Public Function SetPrivilege(ByVal DIN As String, ByVal Privilege As Integer)
            Dim user As User = New User
            user.DIN = Convert.ToUInt64(DIN)
            user.Privilege = Privilege
            Dim enroll As Enroll = New Enroll
            enroll.DIN = user.DIN
            enroll.EnrollType = EnrollType.Administrator
            user.Enrolls.Add(enroll)

            If deviceConn.SetProperty(UserProperty.UserUpdate, extraProperty, user, extraData) = True Then
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Reads the pass-time table by passing AccessContorlCommand.PassTimeTable as the request
        ''' argument and casts the reply to a list of dates.
        ''' </summary>
        Public Function GetPassTime() As List(Of Date)
            Try
                Dim bolIsConnected As Boolean
                bolIsConnected = deviceConn.GetProperty(DeviceProperty.ConstrolTime, AccessContorlCommand.PassTimeTable, device, extraData)
                If bolIsConnected = True Then
                    Dim PasstTime As List(Of Date) = CType(extraData, List(Of Date))
                    Return PasstTime
                End If
                Return Nothing
            Catch ex As Exception
                If ex.ToString.Contains("closed") Then
                    If deviceConn.Open > 0 Then
                        Me.BusyDevice()
                        Return Me.GetPassTime
                    End If
                End If
            End Try
            Return Nothing
        End Function

        ''' <summary>
        ''' Reads the group time data selected by AccessContorlCommand.GroupTime as raw bytes.
        ''' </summary>
        Public Function GetGroupTime() As Byte()
            Try

                Dim bolIsConnected As Boolean
                bolIsConnected = deviceConn.GetProperty(DeviceProperty.ConstrolTime, AccessContorlCommand.GroupTime, device, extraData)
                If bolIsConnected = True Then
                    Dim GroupTime As Byte() = CType(extraData, Byte())
                    Return GroupTime
                End If
                Return Nothing
            Catch ex As Exception
                If ex.ToString.Contains("closed") Then
                    If deviceConn.Open > 0 Then
                        Me.BusyDevice()
                        Return Me.GetGroupTime
                    End If
                End If
            End Try
            Return Nothing
        End Function

        ''' <summary>
        ''' Reads the time-zone table selected by AccessContorlCommand.TimeZone as raw bytes, first
        ''' resetting extraData so that no earlier reply is reused.
        ''' </summary>
        Public Function GetTimeZone() As Byte()
            Try
                extraData = New Object
                Dim bolIsConnected As Boolean
                bolIsConnected = deviceConn.GetProperty(DeviceProperty.ConstrolTime, AccessContorlCommand.TimeZone, device, extraData)
                If bolIsConnected = True Then
                    Dim TimeZone As Byte() = CType(extraData, Byte())
                    Return TimeZone
                End If
                Return Nothing
            Catch ex As Exception
                If ex.ToString.Contains("closed") Then
                    If deviceConn.Open > 0 Then
                        Me.BusyDevice()
                        Return Me.GetTimeZone
                    End If
                End If
            End Try
            Return Nothing
        End Function

        ''' <summary>
        ''' Fills the access time zone into the caller's User in place and returns that same
        ''' instance on success, or Nothing otherwise.
        ''' </summary>
        Public Function GetUserTimeZone(ByVal user As Riss.Devices.User) As Riss.Devices.User
            extraData = New Object
            extraProperty = New Object
            Dim bolConn As Boolean
            Try
                bolConn = deviceConn.GetProperty(UserProperty.UserAccessTimeZone, extraProperty, user, extraData)
                If bolConn = True Then
                    Return user
                End If
                Return Nothing
            Catch ex As Exception
                If ex.ToString.Contains("closed") Then
                    If deviceConn.Open > 0 Then
                        Me.BusyDevice()
                        Return Me.GetUserTimeZone(user)
                    End If
                End If
            End Try
            Return Nothing
        End Function

        ''' <summary>
        ''' Writes a new pass-time table. The list travels in extraData and the command selector in
        ''' the request argument, which is the reverse of how GetPassTime reads it.
        ''' </summary>
        Public Function SetPassTime(ByVal NewPassTime As List(Of Date)) As Boolean
            extraData = New Object
            extraData = NewPassTime
            Try

                If deviceConn.SetProperty(DeviceProperty.ConstrolTime, AccessContorlCommand.PassTimeTable, device, extraData) = True Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception


                If ex.ToString.Contains("closed") Then
                    If deviceConn.Open > 0 Then
                        Me.BusyDevice()
                        Return Me.SetPassTime(NewPassTime)
                    End If
                End If

            End Try
            Return False
        End Function

    End Class
#End Region

End Class
