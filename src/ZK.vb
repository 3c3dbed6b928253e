' Drives a terminal through the zkemkeeper CZKEM COM object held in ZKDevice. It opens and closes
' the link, disables and re-enables the terminal, deletes and enables users, and reads attendance
' logs, the user list, a user's password or card, and device status, info, firmware and MAC
' address. strConn supplies the settings: index 0 is the machine number passed to each SDK call
' that takes one, index 3 the transport, and later indexes the address, port, COM port or baud
' rate. The list readers follow a load-then-iterate pattern: one call loads data into the SDK, and
' then a Get loop drains it record by record into GLOG or USERINFO lists.
Imports System.Runtime.InteropServices.Marshal
Imports System.Globalization
Partial Public Class SerieFunction
    Partial Class ZK
        ''' <summary>
        ''' A single COM instance per ZK object. The link opened by Connection lives in this
        ''' instance, so every later call relies on it.
        ''' </summary>
        Dim ZKDevice As zkemkeeper.CZKEM = New zkemkeeper.CZKEMClass
        ''' <summary>
        ''' Reads strConn(6) as the timeout for TCP/IP and DNS but as the COM port for RS232/RS485.
        ''' An unknown transport, a failed connect or an unparsable setting (caught here) all give
        ''' False.
        ''' </summary>
        Public Function Connection() As Boolean
            Try
                Dim vnMachineNumber As Integer = Convert.ToInt32(strConn(0))
                Select Case strConn(3)
                    Case "TCP/IP", "DNS"
                        Dim vstrIP As String = strConn(4)
                        Dim vnPort As Integer = Convert.ToInt32(strConn(5))
                        Dim vnTimeOut As Integer = Convert.ToInt32(strConn(6))
                        If ZKDevice.Connect_Net(vstrIP, vnPort) Then Return True
                    Case "RS232/RS485"
                        Dim vnBaudRate As Integer = Convert.ToInt32(strConn(7))
                        Dim vnComPort As Integer = Convert.ToInt32(strConn(6))
                        If ZKDevice.Connect_Com(vnComPort, vnMachineNumber, vnBaudRate) Then Return True
                    Case "USB LINK"
                        If ZKDevice.Connect_USB(vnMachineNumber) Then Return True
                End Select
            Catch ex As Exception
            End Try
            Return False
        End Function

#Disable Warning BC42105 ' Function không trả về giá trị trên một trong các đường dẫn điều khiển 
#Disable Warning BC42105 ' Function không trả về giá trị trên một trong các đường dẫn điều khiển 
#Disable Warning BC42105 ' Function không trả về giá trị trên một trong các đường dẫn điều khiển 
#Disable Warning BC42105 ' Function không trả về giá trị trên một trong các đường dẫn điều khiển 
        ''' <summary>
        ''' Contains no Return, so it always yields False, whether or not Disconnect succeeds.
        ''' </summary>
        Public Function Disconnection() As Boolean
#Enable Warning BC42105 ' Function không trả về giá trị trên một trong các đường dẫn điều khiển 
#Enable Warning BC42105 ' Function không trả về giá trị trên một trong các đường dẫn điều khiển 
#Enable Warning BC42105 ' Function không trả về giá trị trên một trong các đường dẫn điều khiển 
#Enable Warning BC42105 ' Function không trả về giá trị trên một trong các đường dẫn điều khiển 
            Try
                ZKDevice.Disconnect()
            Catch ex As Exception
            End Try
        End Function

        ''' <summary>
        ''' EnableDevice with False disables the terminal; IdleDevice passes True to turn it back
        ''' on.
        ''' </summary>
        Public Function BusyDevice() As Boolean
            Dim vnMachineNumber As Integer = Convert.ToInt32(strConn(0))
            Return ZKDevice.EnableDevice(vnMachineNumber, False)
        End Function

        Public Function DeleteUser(EnrollNumber As Integer, Backupnumber As Integer) As Boolean
            Dim vnMachineNumber As Integer = Convert.ToInt32(strConn(0))
            ' EnrollNumber is passed in both the second and third argument positions of
            ' DeleteEnrollData.
            Return ZKDevice.DeleteEnrollData(vnMachineNumber, EnrollNumber, EnrollNumber, Backupnumber)
        End Function

        Public Function IdleDevice() As Boolean
            Dim vnMachineNumber As Integer = Convert.ToInt32(strConn(0))
            Return ZKDevice.EnableDevice(vnMachineNumber, True)
        End Function

        ''' <summary>
        ''' Reads the user's record and writes it back with only the last argument replaced by flag.
        ''' The card is re-set through SetStrCardNumber so SetUserInfo keeps it. If GetUserInfo
        ''' fails, the method returns a boxed False.
        ''' </summary>
        Public Function EnableUser(EnrollNumber As Integer, flag As Boolean)
            Dim vnMachineNumber As Integer = strConn(0)
            Dim Privilege As Object = 0
            Dim retEnableUser As Object = False
            Dim CardNumber As Object
            Dim Name As Object
            Dim enabled As Object
            Dim idwerrorcode As Object

            If (ZKDevice.GetUserInfo(vnMachineNumber, EnrollNumber, Name, CardNumber, idwerrorcode, enabled)) Then
                ' Starts the card string as "0", since Privilege is 0, before GetStrCardNumber
                ' overwrites it with the card held for the user just read.
                Dim strCardnumber As String = Privilege
                ZKDevice.GetStrCardNumber(strCardnumber)
                Privilege = strCardnumber

                ZKDevice.SetStrCardNumber(Privilege)
                retEnableUser = ZKDevice.SetUserInfo(vnMachineNumber, EnrollNumber, Name, CardNumber, idwerrorcode, flag)
            End If
            Return retEnableUser
        End Function

        ''' <summary>
        ''' "New" sets ReadMark before ReadGeneralLogData, while "All" uses ReadAllGLogData. Any
        ''' other flag returns an empty list. There is no Try, so a timestamp that does not match
        ''' yyyy-MM-dd HH:mm:ss throws FormatException out of GetLog.
        ''' </summary>
        Public Function GetLog(flag As String) As List(Of GLOG)
            Dim vDwMachineNumber As Integer = strConn(0)
            Dim vDwVerifyMode As Integer = 0
            Dim vDwInOutMode As Integer = 0
            Dim vDwEnrollNumber1 As Integer = 0
            Dim rec As String = String.Empty
            Dim lstGLOG As List(Of GLOG) = New List(Of GLOG)()
            If flag = "New" Then
                ZKDevice.ReadMark = True
                If (ZKDevice.ReadGeneralLogData(vDwMachineNumber)) Then
                    While (ZKDevice.GetGeneralLogDataStr(vDwMachineNumber, vDwEnrollNumber1, vDwVerifyMode, vDwInOutMode, rec))
                        ' A fixed en-US culture and an exact pattern make parsing independent of
                        ' the PC's regional settings.
                        Dim TimeRec As Date = Date.ParseExact(rec, "yyyy-MM-dd HH:mm:ss", New CultureInfo("en-US"))
                        Dim newLog As GLOG = New GLOG()

                        newLog.ENROLLID = vDwEnrollNumber1
                        newLog.TIMEREC = TimeRec
                        newLog.VERIFY = vDwInOutMode
                        newLog.ACTION = vDwVerifyMode
                        lstGLOG.Add(newLog)
                    End While
                End If
            ElseIf flag = "All" Then
                If ZKDevice.ReadAllGLogData(vDwMachineNumber) Then
                    While (ZKDevice.GetGeneralLogDataStr(vDwMachineNumber, vDwEnrollNumber1, vDwVerifyMode, vDwInOutMode, rec))
                        Dim TimeRec As Date = Date.ParseExact(rec, "yyyy-MM-dd HH:mm:ss", New CultureInfo("en-US"))
                        Dim newLog As GLOG = New GLOG()

                        newLog.ENROLLID = vDwEnrollNumber1
                        newLog.TIMEREC = TimeRec
                        newLog.VERIFY = vDwInOutMode
                        newLog.ACTION = vDwVerifyMode
                        lstGLOG.Add(newLog)
                    End While
                End If
            End If
            Return lstGLOG
        End Function

        ''' <summary>
        ''' Returns Nothing when ReadAllUserID fails, but an empty list when the load succeeds with
        ''' no users.
        ''' </summary>
        Public Function GetUser() As List(Of USERINFO)
            Dim vnMachineNumber As Integer = Convert.ToInt32(strConn(0))
            If ZKDevice.ReadAllUserID(vnMachineNumber) Then
                Dim lstUser As List(Of USERINFO) = New List(Of USERINFO)()
                Dim idwEnrollNumber As Integer
                Dim sName As String
                Dim sPassword As String
                Dim idwVerifyMode As Integer
                Dim bEnabled As Boolean
                While ZKDevice.GetAllUserInfo(vnMachineNumber, idwEnrollNumber, sName, sPassword, idwVerifyMode, bEnabled)
                    Dim temp As String
                    ZKDevice.GetStrCardNumber(temp)

                    Dim user As USERINFO = New USERINFO()

                    user.ID = idwEnrollNumber
                    ' PRIVILEGE is taken from the output named idwVerifyMode.
                    user.PRIVILEGE = idwVerifyMode
                    user.ENABLE = bEnabled
                    user.PASS = Not String.IsNullOrEmpty(sPassword)
                    ' A card string of "0" means no card. Any other text, including Nothing, sets
                    ' CARD to True.
                    user.CARD = temp <> "0"
                    lstUser.Add(user)
                End While
                Return lstUser
            End If
            Return Nothing
        End Function

        ''' <summary>
        ''' Scans the whole user list for selectEnrollNumber. BackupNumber 10 returns a non-empty
        ''' password and 11 returns a card other than "0". Any other number, a missing user, empty
        ''' data or a failed load gives "".
        ''' </summary>
        Public Function GetPassCard(selectEnrollNumber As Integer, BackupNumber As Integer)
            Dim vnMachineNumber As Integer = Convert.ToInt32(strConn(0))
            If ZKDevice.ReadAllUserID(vnMachineNumber) Then
                Dim idwEnrollNumber As Integer
                Dim sName As String
                Dim sPassword As String
                Dim idwVerifyMode As Integer
                Dim bEnabled As Boolean
                While ZKDevice.GetAllUserInfo(vnMachineNumber, idwEnrollNumber, sName, sPassword, idwVerifyMode, bEnabled)
                    If idwEnrollNumber <> selectEnrollNumber Then Continue While
                    If BackupNumber = 10 AndAlso Not String.IsNullOrEmpty(sPassword) Then Return sPassword
                    Dim temp As String
                    If BackupNumber = 11 Then
                        ZKDevice.GetStrCardNumber(temp)
                        If temp <> "0" Then Return temp
                    End If
                End While
            End If
            Return ""
        End Function

        Public Function GetDeviceStatus(parameter As Integer) As Integer
            Dim value As Integer
            Dim vnMachineNumber As Integer = Convert.ToInt32(strConn(0))
            ' The SDK result is ignored; if the call fails, value stays 0.
            ZKDevice.GetDeviceStatus(vnMachineNumber, parameter, value)
            Return value
        End Function

        ''' <summary>
        ''' The value comes back as Object and stays Nothing if the SDK does not fill it.
        ''' </summary>
        Public Function GetDeviceInfo(parameter As Integer)
            Dim value As Object
            Dim vnMachineNumber As Integer = Convert.ToInt32(strConn(0))
            ZKDevice.GetDeviceInfo(vnMachineNumber, parameter, value)
            Return value
        End Function

        ''' <summary>
        ''' Returns Nothing if the SDK leaves the output unset. GetMacAddress behaves the same way.
        ''' </summary>
        Public Function GetFirmware() As String
            Dim value As String
            Dim vnMachineNumber As Integer = Convert.ToInt32(strConn(0))
            ZKDevice.GetFirmwareVersion(vnMachineNumber, value)
            Return value
        End Function

        Public Function GetMacAddress() As String
            Dim vMacAddress As String
            Dim vnMachineNumber As Integer = Convert.ToInt32(strConn(0))
            ZKDevice.GetDeviceMAC(vnMachineNumber, vMacAddress)
            Return vMacAddress
        End Function
    End Class

End Class
