' Stand-in for the Riss.Devices .NET SDK of the "Gseries 8" SB100 time clocks (CMi800, CMi820, CMi825-C,
' CMi820-C). The device at the address the program connects to is the plain-text device file described
' in DeviceFile.vb (Devices\<ip>_<port>.txt, COM<n>.txt or USB<n>.txt beside the program); the SBXPCDLL
' stand-in reads and writes the same file. Only the members the program calls.
Imports System.Collections.Generic
Imports System.Text
Imports TimeClockDevices

Namespace Global.Riss.Devices

    Public Enum CommunicationType
        Tcpip
        U2
        USB
    End Enum

    ''' <summary>
    ''' Credential kinds; the program also stores plain numbers here: 0-9 fingers, 10 password,
    ''' 11 card, 12/17 face.
    ''' </summary>
    Public Enum EnrollType
        ENROLL_TYPE_FINGERPRINT = 0
        Password = 10
        ENROLL_TYPE_PASSWORD = 10
        Card = 11
        ENROLL_TYPE_IDENTITY_CARD = 11
        Face = 12
        FaceAndFingerprint = 17
        Administrator = 20
    End Enum

    ''' <summary>The same numbers as EnrollType (the program compares the two).</summary>
    Public Enum BioEnrollType
        PIN = 10
        Card = 11
        PIN2 = 15
    End Enum

    Public Enum CommParam
        FirmwareVersion
        ProductCode
    End Enum

    Public Enum AccessContorlCommand
        PassTimeTable
        GroupTime
        TimeZone
        AC_SET_ACCESS_GROUPS_TIMES
        AC_SET_ACCESS_TIMEZONES
    End Enum

    Public Enum DeviceProperty
        DeviceBusy
        CommParam
        ProductCode
        MACAddress
        DevExtraInfo
        Record
        ClearGLog
        ClearLog
        User
        ClockTime
        LogImage
        Image
        ConstrolTime
        DEVICE_PROPERTY_ACCESS_CONTROL
        DEVICE_PROPERTY_DEVICE_OTHER_DATA
    End Enum

    Public Enum UserProperty
        FingerInfo
        UserNamePrivilege
        UserUpdate
        USER_PROPERTY_NEW_ENROLL
        UserAccessTimeZone
        USER_PROPERTY_ACCESS_CONTROL_SETTINGS
    End Enum

    Public Class Device
        Public Property DN As Integer
        Public Property Password As Integer
        Public Property Model As String
        Public Property SerialNumber As String
        Public Property ConnectionModel As Integer
        Public Property SerialPort As Integer
        Public Property Baudrate As Integer
        Public Property IpAddress As String
        Public Property IpPort As Integer
        Public Property CommunicationType As CommunicationType
    End Class

    Public Class Enroll
        Public Property DIN As UInt64
        Public Property EnrollType As EnrollType
        Public Property Fingerprint As Byte()
        Public Property Password As String
        Public Property CardID As String
    End Class

    Public Class User
        Public Property DIN As UInt64
        Public Property Privilege As Integer
        Public Property Enable As Boolean = True
        Public Property UserName As String
        Public Property Enrolls As New List(Of Enroll)
    End Class

    Public Class Record
        Public Property DIN As UInt64
        Public Property Clock As Date
        Public Property Verify As Integer
    End Class

    ''' <summary>
    ''' One link to one device. Results come back through extraData. Calls on a link that is not
    ''' open throw an exception saying the connection is closed.
    ''' </summary>
    Public Class DeviceConnection
        Private ReadOnly mDevice As Device
        Private mFile As String

        Private Sub New(ByVal device As Device)
            mDevice = device
        End Sub

        Public Shared Function CreateConnection(ByVal device As Device) As DeviceConnection
            Return New DeviceConnection(device)
        End Function

        ''' <summary>1 when a device answers at the address, 0 when none does.</summary>
        Public Function Open() As Integer
            ' The address comes only from the link type and the IP and port, the serial port or
            ' the machine number. Baudrate, Password, ConnectionModel and SerialNumber are
            ' ignored, and nothing is sent anywhere. Open succeeds exactly when a device file
            ' exists at that address, whereas the real SDK opens a link to a physical time clock.
            Dim address As String
            Select Case mDevice.CommunicationType
                Case CommunicationType.Tcpip
                    address = DeviceFile.TcpAddress(mDevice.IpAddress, mDevice.IpPort)
                Case CommunicationType.U2
                    address = "COM" & mDevice.SerialPort
                Case Else
                    address = "USB" & mDevice.DN
            End Select
            mFile = DeviceFile.Locate(address)
            If mFile Is Nothing Then Return 0
            Return 1
        End Function

        Public Sub Close()
            mFile = Nothing
        End Sub

        Private Function LoadDevice() As DeviceFile
            If mFile Is Nothing Then Throw New InvalidOperationException("The connection is closed.")
            Dim dev As DeviceFile = DeviceFile.Load(mFile)
            If dev Is Nothing Then
                mFile = Nothing
                Throw New InvalidOperationException("The connection is closed.")
            End If
            Return dev
        End Function

        Private Shared Function ToUser(ByVal u As DeviceUser) As User
            Dim usr As New User
            usr.DIN = CULng(u.ID)
            usr.Privilege = u.Privilege
            usr.Enable = u.Enabled
            usr.UserName = u.Name
            For Each kind As Integer In u.Credentials()
                Dim e As New Enroll
                e.DIN = usr.DIN
                e.EnrollType = kind
                usr.Enrolls.Add(e)
            Next
            Return usr
        End Function

        Public Function GetProperty(ByVal prop As DeviceProperty, ByVal extraProperty As Object, ByVal device As Device, ByRef extraData As Object) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = LoadDevice()
                Select Case prop
                    Case DeviceProperty.CommParam, DeviceProperty.ProductCode
                        Dim key As String = If(TypeOf extraData Is CommParam AndAlso CType(extraData, CommParam) = CommParam.FirmwareVersion, "firmware", "product")
                        If Not dev.Values.ContainsKey(key) Then Return False
                        extraData = dev.Values(key)
                        Return True
                    Case DeviceProperty.MACAddress
                        If Not dev.Values.ContainsKey("mac") Then Return False
                        extraData = DeviceFile.FromHex(dev.Values("mac"))
                        Return True
                    Case DeviceProperty.DevExtraInfo
                        ' 1 managers, 5 users, 8 attendance logs.
                        Dim value As Integer
                        Select Case CInt(extraProperty)
                            Case 1 : value = dev.Status(1)
                            Case 5 : value = dev.Status(2)
                            Case 8 : value = dev.Status(6)
                            Case Else : Return False
                        End Select
                        extraData = BitConverter.GetBytes(value)
                        Return True
                    Case DeviceProperty.Record
                        Dim onlyNew As Boolean = TypeOf extraProperty Is Boolean AndAlso CBool(extraProperty)
                        Dim list As New List(Of Record)
                        For Each l As DeviceLog In dev.TakeLogs(onlyNew)
                            Dim r As New Record
                            r.DIN = CULng(l.ID)
                            r.Clock = l.Time
                            r.Verify = l.Verify
                            list.Add(r)
                        Next
                        If onlyNew Then dev.Save()
                        extraData = list
                        Return True
                    Case DeviceProperty.User
                        Dim list As New List(Of User)
                        For Each u As DeviceUser In dev.Users
                            If TypeOf extraProperty Is UInt64 AndAlso CULng(u.ID) <> CULng(extraProperty) Then Continue For
                            list.Add(ToUser(u))
                        Next
                        extraData = list
                        Return True
                    Case DeviceProperty.ClockTime
                        extraData = dev.Clock
                        Return True
                    Case DeviceProperty.LogImage
                        ' The request holds the first record and the record count; a count of 0
                        ' asks for the number of pictures. Each record is the picture name in 24
                        ' bytes, padded with spaces.
                        Dim request As Byte() = TryCast(extraProperty, Byte())
                        If request Is Nothing OrElse request.Length < 8 Then Return False
                        Dim first As Integer = BitConverter.ToInt32(request, 0)
                        Dim count As Integer = BitConverter.ToInt32(request, 4)
                        If count = 0 Then
                            extraData = dev.LogImages.Count
                            Return True
                        End If
                        Dim records As Byte() = Encoding.ASCII.GetBytes(New String(" "c, count * 24))
                        For i As Integer = 0 To count - 1
                            If first + i >= dev.LogImages.Count Then Exit For
                            Dim name As Byte() = Encoding.ASCII.GetBytes(dev.LogImages(first + i).Key)
                            Array.Copy(name, 0, records, i * 24, Math.Min(name.Length, 23))
                        Next
                        extraData = records
                        Return True
                    Case DeviceProperty.Image
                        ' "<kind>;<picture name>"
                        Dim text As String = CStr(extraProperty)
                        Dim name As String = text.Substring(text.IndexOf(";"c) + 1).Trim(" "c, ChrW(0))
                        For Each kv In dev.LogImages
                            If kv.Key.Trim = name Then
                                extraData = kv.Value
                                Return True
                            End If
                        Next
                        Return False
                    Case DeviceProperty.ConstrolTime
                        Dim name As String = "riss." & CType(extraProperty, AccessContorlCommand).ToString
                        If Not dev.Data.ContainsKey(name) Then Return False
                        If CType(extraProperty, AccessContorlCommand) = AccessContorlCommand.PassTimeTable Then
                            Dim times As New List(Of Date)
                            For Each t As String In dev.Data(name).Split(";"c)
                                If t <> "" Then times.Add(DeviceFile.ParseTime(t))
                            Next
                            extraData = times
                        Else
                            extraData = DeviceFile.FromHex(dev.Data(name))
                        End If
                        Return True
                    Case DeviceProperty.DEVICE_PROPERTY_DEVICE_OTHER_DATA
                        ' &H41: the bells as 4-byte records (on, hour, minute, 0).
                        If CInt(extraData) <> &H41 Then Return False
                        Dim b(DeviceFile.BellSlots * 4 - 1) As Byte
                        For i As Integer = 0 To DeviceFile.BellSlots - 1
                            b(i * 4) = If(dev.BellOn(i), CByte(1), CByte(0))
                            b(i * 4 + 1) = dev.BellHour(i)
                            b(i * 4 + 2) = dev.BellMinute(i)
                        Next
                        extraData = b
                        Return True
                End Select
                Return False
            End SyncLock
        End Function

        Public Function SetProperty(ByVal prop As DeviceProperty, ByVal extraProperty As Object, ByVal device As Device, ByVal extraData As Object) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = LoadDevice()
                Select Case prop
                    Case DeviceProperty.DeviceBusy
                        Return True
                    Case DeviceProperty.ClearGLog
                        dev.Logs.Clear()
                    Case DeviceProperty.ClearLog
                        dev.SuperLogs.Clear()
                    Case DeviceProperty.User
                        dev.Users.Clear()
                    Case DeviceProperty.ClockTime
                        ' The device takes the PC clock unless a time is handed over.
                        If TypeOf extraData Is Date Then
                            dev.Clock = CDate(extraData)
                        Else
                            dev.Clock = Date.Now
                        End If
                    Case DeviceProperty.ConstrolTime
                        If CType(extraProperty, AccessContorlCommand) <> AccessContorlCommand.PassTimeTable Then Return False
                        Dim times As New List(Of String)
                        For Each t As Date In CType(extraData, List(Of Date))
                            times.Add(t.ToString(DeviceFile.TimeFormat, Globalization.CultureInfo.InvariantCulture))
                        Next
                        dev.Data("riss.PassTimeTable") = String.Join(";", times)
                    Case DeviceProperty.DEVICE_PROPERTY_ACCESS_CONTROL
                        Select Case CType(extraProperty, AccessContorlCommand)
                            Case AccessContorlCommand.AC_SET_ACCESS_GROUPS_TIMES
                                dev.Data("riss.GroupTime") = DeviceFile.ToHex(CType(extraData, Byte()))
                            Case AccessContorlCommand.AC_SET_ACCESS_TIMEZONES
                                dev.Data("riss.TimeZone") = DeviceFile.ToHex(CType(extraData, Byte()))
                            Case Else
                                Return False
                        End Select
                    Case DeviceProperty.DEVICE_PROPERTY_DEVICE_OTHER_DATA
                        If CInt(extraProperty) <> &H41 Then Return False
                        Dim b As Byte() = CType(extraData, Byte())
                        For i As Integer = 0 To Math.Min(DeviceFile.BellSlots, b.Length \ 4) - 1
                            dev.BellOn(i) = (b(i * 4) <> 0)
                            dev.BellHour(i) = b(i * 4 + 1)
                            dev.BellMinute(i) = b(i * 4 + 2)
                        Next
                    Case Else
                        Return False
                End Select
                dev.Save()
                Return True
            End SyncLock
        End Function

        Public Function GetProperty(ByVal prop As UserProperty, ByVal extraProperty As Object, ByVal user As User, ByRef extraData As Object) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = LoadDevice()
                Dim u As DeviceUser = dev.FindUser(CLng(user.DIN))
                If u Is Nothing Then Return False
                Select Case prop
                    Case UserProperty.UserNamePrivilege
                        user.UserName = u.Name
                        user.Privilege = u.Privilege
                        Return True
                    Case UserProperty.FingerInfo
                        ' Fills the enrolls the caller lists (all of the user's when it lists none).
                        If user.Enrolls.Count = 0 Then user.Enrolls.AddRange(ToUser(u).Enrolls)
                        Dim found As Boolean = False
                        For Each e As Enroll In user.Enrolls
                            Select Case CInt(e.EnrollType)
                                Case 0 To 9
                                    If u.Fingers.ContainsKey(CInt(e.EnrollType)) Then
                                        e.Fingerprint = u.Fingers(CInt(e.EnrollType))
                                        found = True
                                    End If
                                Case 10, 15
                                    If u.Password <> "" Then
                                        e.Password = u.Password
                                        found = True
                                    End If
                                Case 11
                                    If u.Card <> "" Then
                                        e.CardID = u.Card
                                        found = True
                                    End If
                                Case 12, 17
                                    If u.Face IsNot Nothing Then
                                        e.Fingerprint = u.Face
                                        found = True
                                    End If
                            End Select
                        Next
                        Return found
                    Case UserProperty.UserAccessTimeZone
                        Return True
                End Select
                Return False
            End SyncLock
        End Function

        Public Function SetProperty(ByVal prop As UserProperty, ByVal extraProperty As Object, ByVal user As User, ByVal extraData As Object) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = LoadDevice()
                Dim id As Long = CLng(user.DIN)
                Dim u As DeviceUser = dev.FindUser(id)
                Select Case prop
                    Case UserProperty.FingerInfo
                        ' Writes the user's credentials; the user is enrolled when new.
                        Dim written As Boolean = False
                        Dim target As DeviceUser = If(u, New DeviceUser With {.ID = id})
                        For Each e As Enroll In user.Enrolls
                            Select Case CInt(e.EnrollType)
                                Case 0 To 9
                                    If e.Fingerprint Is Nothing OrElse e.Fingerprint.Length = 0 Then Continue For
                                    target.Fingers(CInt(e.EnrollType)) = e.Fingerprint
                                Case 10, 15
                                    If String.IsNullOrEmpty(e.Password) Then Continue For
                                    target.Password = e.Password.Trim
                                Case 11
                                    If String.IsNullOrEmpty(e.CardID) Then Continue For
                                    target.Card = e.CardID.Trim
                                Case 12, 17
                                    If e.Fingerprint Is Nothing OrElse e.Fingerprint.Length = 0 Then Continue For
                                    target.Face = e.Fingerprint
                                Case Else
                                    Continue For
                            End Select
                            written = True
                        Next
                        If Not written Then Return False
                        target.Privilege = user.Privilege
                        If u Is Nothing Then dev.Users.Add(target)
                    Case UserProperty.UserNamePrivilege
                        If u Is Nothing Then Return False
                        u.Name = If(user.UserName, "")
                    Case UserProperty.UserUpdate
                        If u Is Nothing Then Return False
                        u.Privilege = user.Privilege
                        u.Enabled = user.Enable
                    Case UserProperty.USER_PROPERTY_NEW_ENROLL
                        ' The device waits for the person to enrol; the request is kept in the file.
                        dev.Enrolls.Add(id & ",fingerprint")
                    Case UserProperty.USER_PROPERTY_ACCESS_CONTROL_SETTINGS
                        If u Is Nothing Then Return False
                    Case Else
                        Return False
                End Select
                dev.Save()
                Return True
            End SyncLock
        End Function
    End Class

End Namespace
