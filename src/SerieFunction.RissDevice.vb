' Shared helpers map device model strings to model groups, privilege codes and connection-model
' numbers. The nested RissDevice class drives one device through the Riss.Devices library:
' Connection builds the Device and DeviceConnection from the shared strConn array and opens it,
' and the other members reuse those two fields. Callers must call Connection first. BusyDevice and
' IdleDevice toggle the device state around reads. Several readers reopen the connection and retry
' when the error text mentions "closed".
Partial Public Class SerieFunction



    ''' <summary>
    ''' Returns the whole group of models that the given model belongs to, as one string of
    ''' single-quoted, comma-separated names. For example, "CiF76S" gives "'CiF77S', 'CiF76S',
    ''' 'CMiF75S'", and an unlisted model such as "X1" gives just "'X1'". With no As clause the
    ''' result is typed Object.
    ''' </summary>
    Public Shared Function CanTranferPass(ByVal Device As String)
        Select Case Device
            Case "C806", "CMi800", "CMi820", "CMi825-C", "CMi820-C", "Ci809", "CM802", "CMi802", "CMi812", "CMi813", "CMi816", "CMi818", "CMi819", "CMi880", "Ci670", "CMi661", "C602", "Ci670", "C28T", "Ci210-C", "Ci26T", "CMiF60", _
                               "Ci220", "Ci210-C(Green)", "C100", "H22", "test2"
                Return "'C806','CMi800','CMi820','CMi825-C','CMi820-C','Ci809', 'CM802', 'CMi802', 'CMi812', 'CMi813', 'CMi816', 'CMi818', 'CMi819', 'CMi880', 'Ci670', 'CMi661', 'C602', 'Ci670', 'C28T', 'Ci210-C', 'Ci26T', 'CMiF60','Ci220','Ci210-C(Green)','C100','H22','test2'"
            Case "CMiF63", "CMiF63S", "CMiF65S", "CMi681S", "CMi682S", "CMi683S", "Ci100S", "Ci690S", "Ci680S", "CiF69S", "Ci680S", "Ci691TS", "CiF69TS", "CMi671S", "CMiF58S", "CMiF66S", "CMiF68S", "CMi688", "CMi689", "CMi686", _
                             "CMiF61"
                Return "'CMiF63', 'CMiF63S', 'CMiF65S', 'CMi681S', 'CMi682S', 'CMi683S', 'Ci100S', 'Ci690S','Ci680S', 'CiF69S','Ci680S','Ci691TS','CiF69TS','CMi671S','CMiF58S','CMiF66S','CMiF68S','CMi686','CMi688','CMi689','CMiF61'"
            Case "CiF77S", "CiF76S", "CMiF75S"
                Return "'CiF77S', 'CiF76S', 'CMiF75S'"
            Case Else
                Return "'" & Device & "'"
        End Select
    End Function

    ''' <summary>
    ''' Works like CanTranferPass but uses a single face group. A member such as "H22" returns the
    ''' full quoted list, and any other model returns only itself in quotes.
    ''' </summary>
    Public Shared Function CanTranferFace(ByVal Device As String)
        Select Case Device
            Case "CMiF63", "CMiF63S", "CMiF65S", "CiF69S", "CiF69TS", "CMiF58S", "CMiF63S", "CMiF65S", "CMiF66S", "CMiF68S", _
                             "CMiF61", "H22", "test2", "Ci210-C(Green)", "CiF77S", "CiF76S", "CMiF75S"
                Return "'CMiF63', 'CMiF63S', 'CMiF65S', 'CiF69S','CiF69TS','CMiF58S','CMiF63S','CMiF65S','CMiF66S','CMiF68S','CMiF61','H22','test2','Ci210-C(Green)','CiF77S', 'CiF76S', 'CMiF75S'"
            Case Else
                Return "'" & Device & "'"
        End Select
    End Function

    ''' <summary>
    ''' Left-pads a one-character value with a zero, so "7" becomes "07". Values of length 0 or 2
    ''' and more come back unchanged, and Nothing throws on .Length.
    ''' </summary>
    Public Shared Function ChkTimeFormat(ByVal value As String)

        If value.Length = 1 Then
            value = "0" & value
        End If

        Return value
    End Function

    ''' <summary>
    ''' Converts in both directions between numeric privilege codes and role names, using the table
    ''' for the current model in strConn(2). Unknown input always yields "0".
    ''' </summary>
    Public Shared Function ConvertStringPrivilege(ByVal strPrivilege As String) As String
        Dim OutPutPrivilege As String = ""
        ' In this group only "0" and "2" are codes, so "1" falls to Else and becomes "0".
        If strConn(2) = "Ci210-C(Green)" Or strConn(2) = "H22" Or strConn(2) = "test2" Then
            Select Case strPrivilege
                Case "0"
                    OutPutPrivilege = "User"
                Case "2"
                    OutPutPrivilege = "S.Manager"
                Case "S.Manager"
                    OutPutPrivilege = "2"
                Case "User"
                    OutPutPrivilege = "0"
                Case Else
                    OutPutPrivilege = "0"
            End Select
        ElseIf strConn(2) = "C100" Then
            Select Case strPrivilege
                Case "0"
                    OutPutPrivilege = "User"
                Case "1"
                    OutPutPrivilege = "Enroller"
                Case "2"
                    OutPutPrivilege = "Admin"
                Case "3"
                    OutPutPrivilege = "SuperAdmin"
                Case "User"
                    OutPutPrivilege = "0"
                Case "Enroller"
                    OutPutPrivilege = "1"
                Case "Admin"
                    OutPutPrivilege = "2"
                Case "SuperAdmin"
                    OutPutPrivilege = "3"
                Case Else
                    OutPutPrivilege = "0"
            End Select
        Else
            ' Default table: "1" is "S.Manager" here, while in the first group S.Manager is "2".
            Select Case strPrivilege
                Case "0"
                    OutPutPrivilege = "User"
                Case "1"
                    OutPutPrivilege = "S.Manager"
                Case "2"
                    OutPutPrivilege = "Admin"
                Case "User"
                    OutPutPrivilege = "0"
                Case "S.Manager"
                    OutPutPrivilege = "1"
                Case "Admin"
                    OutPutPrivilege = "2"
                Case Else
                    OutPutPrivilege = "0"

            End Select
        End If
        Return OutPutPrivilege
    End Function
    ''' <summary>
    ''' Returns 1 for models accepted by IsZd2910 and 4 for those accepted by IsZD3000. Null, empty
    ''' or other models return 0, the Integer default. For example, "CMi818" gives 1 and "CMi820"
    ''' gives 4.
    ''' </summary>
    Public Shared Function GetConnectionModel(ByVal Model As String) As Integer
        Dim lResult As Integer
        If String.IsNullOrEmpty(Model) = False Then
            If IsZd2910(Model) Then
                lResult = 1
            ElseIf IsZD3000(Model) Then
                lResult = 4
            Else
            End If
        Else
        End If
        Return lResult
    End Function
    ''' <summary>
    ''' Returns True only for the four listed model names, and False for null or empty input.
    ''' </summary>
    Public Shared Function IsZD3000(ByVal mode As String) As Boolean
        Dim Model As String
        Dim lResult As Boolean = False
        Model = mode
        If String.IsNullOrEmpty(Model) = False Then
            Select Case Model
                Case "CMi800", "CMi820", "CMi825-C", "CMi820-C"
                    lResult = True
                Case Else
                    lResult = False
            End Select
        End If
        Return lResult
    End Function
    ''' <summary>
    ''' Returns True only for the five listed model names, and False for null or empty input.
    ''' </summary>
    Public Shared Function IsZd2910(ByVal model As String) As Boolean
        Dim lResult As Boolean
        lResult = False
        If String.IsNullOrEmpty(model) = False Then
            Select Case model
                Case "CMi818", "Ci809", "CMi812", "CM230", "CMi802"
                    lResult = True
                Case Else
                    lResult = False
            End Select
        End If
        Return lResult
    End Function

#Region "RissDevice"


    Partial Public Class RissDevice
        Inherits SerieFunction


        ''' <summary>
        ''' Both fields are set by Connection, and every later call uses them. Calling any of those
        ''' members before Connection finds them Nothing.
        ''' </summary>
        Public device As Riss.Devices.Device
        Public deviceConn As Riss.Devices.DeviceConnection

        ''' <summary>
        ''' Builds the device from strConn and opens it. The indexes used are 0 for DN, 2 for model,
        ''' 3 for link type, 4 and 5 for IP and port, 6 for password, and 7 and 8 for serial port
        ''' and baud rate. Returns True only when Open returns a positive value, and any exception
        ''' gives False.
        ''' </summary>
        Public Function Connection() As Boolean
            Dim ex As Exception
            device = New Riss.Devices.Device()
            device.DN = Convert.ToInt32(strConn(0))
            device.Password = Convert.ToInt32(strConn(6))
            device.Model = strConn(2)
            device.SerialNumber = "1"

            ' SB100 picks connection model 4 when True and 0 when False.
            If SB100 = True Then
                device.ConnectionModel = 4
            End If

            If SB100 = False Then
                device.ConnectionModel = 0
            End If
            ' A DNS link waits 2.5 seconds before it is set up like a TCP/IP link.
            If strConn(3) = "DNS" Then
                Threading.Thread.Sleep(2500)
            End If
            Select Case strConn(3)

                Case "TCP/IP", "DNS"
                    device.SerialPort = 0
                    device.Baudrate = 0
                    device.IpAddress = strConn(4)
                    device.IpPort = Convert.ToInt32(strConn(5))
                    device.CommunicationType = Riss.Devices.CommunicationType.Tcpip

                Case "RS232/RS485"
                    device.SerialPort = Convert.ToInt32(strConn(7))
                    device.Baudrate = Convert.ToInt32(strConn(8))
                    device.CommunicationType = Riss.Devices.CommunicationType.U2
                ' USB sets only the communication type. A link type not listed here leaves the
                ' type at the library default.
                Case "USB LINK"
                    device.CommunicationType = Riss.Devices.CommunicationType.USB
            End Select

            deviceConn = Riss.Devices.DeviceConnection.CreateConnection(device)

            Try
                If deviceConn.Open() > 0 Then

                    Return True
                End If
                ' Open device.
            Catch ex
            End Try

            Return False
        End Function
        ''' <summary>
        ''' Errors from Close are swallowed, including the one raised when deviceConn is still
        ''' Nothing.
        ''' </summary>
        Public Sub Disconnection()
            Try
                deviceConn.Close()
            Catch ex As Exception
            End Try

        End Sub
        ''' <summary>
        ''' Sends DeviceBusy with value 0 and the shared extraProperty object. IdleDevice sends
        ''' value 1 with Nothing.
        ''' </summary>
        Public Sub BusyDevice()
            Try
                deviceConn.SetProperty(Riss.Devices.DeviceProperty.DeviceBusy, extraProperty, device, 0)
            Catch ex As Exception
                ' busy device may disconnect by itself already,therefore no sustomize error msg.
            End Try
        End Sub

        Public Sub setfaceM500()
        End Sub

        Public Sub IdleDevice()
            Try
                deviceConn.SetProperty(Riss.Devices.DeviceProperty.DeviceBusy, Nothing, device, 1)
            Catch ex As Exception
                ' busy device may disconnect by itself already,therefore no sustomize error msg.
            End Try
        End Sub

        ''' <summary>
        ''' extraData first holds the FirmwareVersion selector, and GetProperty replaces it with the
        ''' result. On an exception whose text contains "closed", the method reopens the link, marks
        ''' the device busy and calls itself again. Other failures return an empty string.
        ''' </summary>
        Public Function GetFirmwareVer() As String
            Dim ex As Exception
            extraData = New Object()
            extraProperty = New Object()
            extraData = Riss.Devices.CommParam.FirmwareVersion

            Try
                If deviceConn.GetProperty(Riss.Devices.DeviceProperty.CommParam, extraProperty, device, extraData) Then
                    Return extraData
                End If
            Catch ex
                If ex.ToString.Contains("closed") Then
                    If deviceConn.Open() > 0 Then
                        BusyDevice()
                        Return GetFirmwareVer()
                    End If
                End If
            End Try
            Return ""
        End Function

        ''' <summary>
        ''' Same pattern as GetFirmwareVer, using the ProductCode property. The result goes through
        ''' CStr.
        ''' </summary>
        Public Function GetModel()
            Dim ex As Exception
            extraData = New Object()
            extraProperty = New Object()
            extraData = Riss.Devices.CommParam.ProductCode

            Try
                If deviceConn.GetProperty(Riss.Devices.DeviceProperty.ProductCode, extraProperty, device, extraData) Then
                    Return CStr(extraData)
                End If
            Catch ex
                If ex.ToString.Contains("closed") Then
                    If deviceConn.Open() > 0 Then
                        BusyDevice()
                        Return GetModel()
                    End If
                End If
            End Try
            Return ""
        End Function

        ''' <summary>
        ''' flag "New" sends True and "All" sends False. Any other flag leaves a plain new Object as
        ''' the parameter. Each returned Record is copied into a GLOG with its DIN, Clock and
        ''' Verify. Failures and exceptions give an empty list, and this method does not reconnect.
        ''' </summary>
        Public Function GetLog(ByVal flag As String) As List(Of GLOG)
            Dim ListLog = New List(Of GLOG)

            extraProperty = New Object()
            extraData = New Object()

            If flag = "New" Then
                extraProperty = True
            ElseIf flag = "All" Then
                extraProperty = False
            End If

            Try
                If deviceConn.GetProperty(Riss.Devices.DeviceProperty.Record, extraProperty, device, extraData) Then
                    For Each CRecord As Riss.Devices.Record In CType(extraData, List(Of Riss.Devices.Record))
                        Dim GLOG As New GLOG
                        GLOG.ENROLLID = CRecord.DIN
                        GLOG.TIMEREC = CRecord.Clock
                        GLOG.VERIFY = CRecord.Verify
                        ListLog.Add(GLOG)
                    Next
                    Return ListLog
                End If
            Catch ex As Exception
            End Try
            Return ListLog

        End Function

        ''' <summary>
        ''' Passes parameter as the request and returns the first byte of the byte array that comes
        ''' back, for example 5 from {5, 0}. A False result from GetProperty leaves the value at 0.
        ''' A "closed" error reconnects and retries in the same way as GetFirmwareVer.
        ''' </summary>
        Public Function GetDeviceInfo(ByVal parameter As Integer) As Integer
            Dim lResult As Integer
            Try

                extraData = New Object()
                extraProperty = parameter
                Dim lResult2 As Boolean = deviceConn.GetProperty(Riss.Devices.DeviceProperty.DevExtraInfo, extraProperty, device, extraData)

                If lResult2 Then
                    Dim value As Byte() = extraData
                    lResult = value(0)

                End If
            Catch ex As Exception
                If ex.ToString.Contains("closed") Then
                    If deviceConn.Open() > 0 Then
                        BusyDevice()
                        Return GetDeviceInfo(parameter)
                    End If
                End If
            End Try
            Return lResult
        End Function
    End Class
 
#End Region
End Class
