' Stand-in for an S-VL time clock (models CiF91S-VL, CiF93S-VL, CMiF95S-VL), which the program
' reaches over TCP: it listens on 127.0.0.1 at the port given on its command line and answers the
' JSON commands the program sends, from a device file laid out as stubs/Devices/DeviceFile.vb says.
'
' Start: SVLDevice.exe <port> [device file]
'   The device file defaults to Devices/127.0.0.1_<port>.txt under the current folder; with no such
'   file there is no device and the program ends with exit code 1. Once listening it writes
'   "listening 127.0.0.1:<port>" on its standard output, then the name of each command it answers.
'   It runs until it is ended.
'
' Framing, both ways: a 32-byte header (Int32 little-endian length of the UTF-8 body, Int32 marker
' &H18181818, Int32 0, 20 zero bytes) followed by the body. Requests are {"cmd": ..., "data": {...}},
' replies {"result_code": n, "result_data": {...}}; result_code 0 is success, -1 an unknown command,
' -2 a parameter error.
'
' How the device file's items are sent: finger templates, face and palm are the text of the stored
' bytes (the device keeps the template text), the photo is Base64. Palms are kept as
' data=palm.<id>.<n>,<text>; the verify mode as info=13 and the re-verify time as info=8.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports System.Globalization
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports TimeClockDevices

Module SVLDevice
    Private Const Marker As Integer = &H18181818
    Private Const HeaderSize As Integer = 32
    ' Users and logs handed out per package.
    Private Const PackageSize As Integer = 20
    Private Const LogLimit As Integer = 100000
    Private DeviceFilePath As String

    Function Main(ByVal args As String()) As Integer
        If args.Length < 1 Then
            Console.Error.WriteLine("usage: SVLDevice <port> [device file]")
            Return 2
        End If
        Dim port As Integer = CInt(args(0))
        If args.Length > 1 Then
            DeviceFilePath = Path.GetFullPath(args(1))
        Else
            DeviceFilePath = Path.Combine(Environment.CurrentDirectory, "Devices", DeviceFile.TcpAddress("127.0.0.1", port) & ".txt")
        End If
        If Not File.Exists(DeviceFilePath) Then
            Console.Error.WriteLine("no device file " & DeviceFilePath)
            Return 1
        End If
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("listening 127.0.0.1:" & port)
        Console.Out.Flush()
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim t As New Thread(Sub() Serve(client))
            t.IsBackground = True
            t.Start()
        Loop
    End Function

    ' One connection: requests are answered in turn until the program closes the link.
    Private Sub Serve(ByVal client As TcpClient)
        Try
            Using client
                Dim stream As NetworkStream = client.GetStream()
                Do
                    Dim header As Byte() = ReadExact(stream, HeaderSize)
                    If header Is Nothing Then Exit Do
                    If BitConverter.ToInt32(header, 4) <> Marker Then Exit Do
                    Dim body As Byte() = ReadExact(stream, BitConverter.ToInt32(header, 0))
                    If body Is Nothing Then Exit Do
                    Dim reply As Byte() = Encoding.UTF8.GetBytes(Answer(Encoding.UTF8.GetString(body)))
                    Dim packet(HeaderSize + reply.Length - 1) As Byte
                    BitConverter.GetBytes(reply.Length).CopyTo(packet, 0)
                    BitConverter.GetBytes(Marker).CopyTo(packet, 4)
                    reply.CopyTo(packet, HeaderSize)
                    stream.Write(packet, 0, packet.Length)
                Loop
            End Using
        Catch ex As IOException
        Catch ex As SocketException
        End Try
    End Sub

    Private Function ReadExact(ByVal stream As NetworkStream, ByVal count As Integer) As Byte()
        Dim buffer(count - 1) As Byte
        Dim got As Integer = 0
        While got < count
            Dim n As Integer = stream.Read(buffer, got, count - got)
            If n <= 0 Then Return Nothing
            got += n
        End While
        Return buffer
    End Function

    Private Function Reply(ByVal code As Integer, Optional ByVal data As JObject = Nothing) As String
        Dim o As New JObject
        o("result_code") = code
        If data IsNot Nothing Then o("result_data") = data
        Return o.ToString(Formatting.None)
    End Function

    ' Answers one request; the device file is read for it and written back when it changed.
    Private Function Answer(ByVal json As String) As String
        Dim request As JObject
        Try
            request = JObject.Parse(json)
        Catch ex As JsonException
            Return Reply(-2)
        End Try
        Dim cmd As String = CStr(request("cmd"))
        Console.WriteLine(cmd)
        Dim data As JObject = TryCast(request("data"), JObject)
        If data Is Nothing Then data = New JObject
        SyncLock DeviceFile.Gate
            Dim dev As DeviceFile = DeviceFile.Load(DeviceFilePath)
            If dev Is Nothing Then Return Reply(-4)
            Try
                Select Case cmd
                    Case "GetDeviceInfo" : Return GetDeviceInfo(dev)
                    Case "GetUserIdList" : Return GetUserIdList(dev, data)
                    Case "GetUserInfo" : Return GetUserInfo(dev, data)
                    Case "SetUserInfo" : Return SetUserInfo(dev, data)
                    Case "DeleteUserInfo" : Return DeleteUserInfo(dev, data)
                    Case "ClearManager"
                        For Each u As DeviceUser In dev.Users
                            u.Privilege = 0
                        Next
                        dev.Save()
                        Return Reply(0)
                    Case "ClearLogData"
                        dev.Logs.Clear()
                        dev.Save()
                        Return Reply(0)
                    Case "SetTime"
                        dev.Clock = Date.ParseExact(CStr(data("syncTime")), "yyyyMMddHHmmss", CultureInfo.InvariantCulture)
                        dev.Save()
                        Return Reply(0)
                    Case "EnterEnroll"
                        dev.Enrolls.Add(CLng(CStr(data("userId"))) & "," & CStr(data("feature")))
                        dev.Save()
                        Return Reply(0)
                    Case "GetDeviceSetting"
                        Dim r As New JObject
                        r("verifyMode") = If(dev.Info.ContainsKey(13), dev.Info(13), 2)
                        r("reverifyTime") = If(dev.Info.ContainsKey(8), dev.Info(8), 0)
                        r("devName") = If(dev.Values.ContainsKey("product"), dev.Values("product"), "")
                        Return Reply(0, r)
                    Case "SetDeviceSetting"
                        ' Settings sent as null or empty stay as they are.
                        Dim mode As Integer, interval As Integer
                        If Integer.TryParse(CStr(data("verifyMode")), mode) Then dev.Info(13) = mode
                        If Integer.TryParse(CStr(data("reverifyTime")), interval) Then dev.Info(8) = interval
                        dev.Save()
                        Return Reply(0)
                    Case "GetLogData" : Return GetLogData(dev, data)
                    Case "GetLogDataPage" : Return GetLogDataPage(dev, data)
                    Case Else
                        Return Reply(-1)
                End Select
            Catch ex As Exception
                ' A field missing or of the wrong form.
                Return Reply(-2)
            End Try
        End SyncLock
    End Function

    Private Function GetDeviceInfo(ByVal dev As DeviceFile) As String
        Dim r As New JObject
        r("userCount") = dev.Status(2)
        r("managerCount") = dev.Status(1)
        r("fpCount") = dev.Status(3)
        r("faceCount") = dev.Status(9)
        r("pwdCount") = dev.Status(4)
        r("cardCount") = dev.Status(7)
        r("allLogCount") = dev.Logs.Count
        r("logCount") = dev.Logs.Where(Function(l) l.IsNew).Count
        r("logLimit") = LogLimit
        r("deviceId") = If(dev.Values.ContainsKey("serial"), dev.Values("serial"), "")
        r("firmware") = If(dev.Values.ContainsKey("firmware"), dev.Values("firmware"), "")
        Return Reply(0, r)
    End Function

    ' The user ids in packages of PackageSize; packageId in the reply is the next package, 0 after
    ' the last.
    Private Function GetUserIdList(ByVal dev As DeviceFile, ByVal data As JObject) As String
        Dim package As Integer = CInt(data("packageId"))
        Dim page = dev.Users.Skip(package * PackageSize).Take(PackageSize).ToList
        Dim users As New JArray
        For Each u As DeviceUser In page
            users.Add(New JObject(New JProperty("userId", u.ID.ToString)))
        Next
        Dim r As New JObject
        r("usersCount") = page.Count
        r("users") = users
        r("packageId") = If(dev.Users.Count > (package + 1) * PackageSize, package + 1, 0)
        Return Reply(0, r)
    End Function

    Private Function GetUserInfo(ByVal dev As DeviceFile, ByVal data As JObject) As String
        Dim users As New JArray
        For Each id As JToken In CType(data("usersId"), JArray)
            Dim u As DeviceUser = dev.FindUser(CLng(CStr(id)))
            If u Is Nothing Then Continue For
            Dim o As New JObject
            o("userId") = u.ID.ToString
            o("name") = u.Name
            o("privilege") = u.Privilege
            o("card") = u.Card
            o("pwd") = u.Password
            o("vaildStart") = "00000000"
            o("vaildEnd") = "00000000"
            o("fps") = New JArray(u.Fingers.Values.Select(Function(b) Encoding.UTF8.GetString(b)))
            o("face") = If(u.Face Is Nothing, "", Encoding.UTF8.GetString(u.Face))
            o("palm") = New JArray(Palms(dev, u.ID))
            o("photo") = If(u.Photo Is Nothing, "", Convert.ToBase64String(u.Photo))
            users.Add(o)
        Next
        Dim r As New JObject
        r("usersCount") = users.Count
        r("users") = users
        r("packageId") = 0
        Return Reply(If(users.Count = 0, -2, 0), r)
    End Function

    Private Function Palms(ByVal dev As DeviceFile, ByVal id As Long) As List(Of String)
        Dim list As New List(Of String)
        For n As Integer = 0 To 1
            Dim key As String = "palm." & id & "." & n
            If dev.Data.ContainsKey(key) Then list.Add(dev.Data(key))
        Next
        Return list
    End Function

    ' Adds or updates users; failCode holds one code per user, 0 stored, 1 a user id that is not a
    ' number.
    Private Function SetUserInfo(ByVal dev As DeviceFile, ByVal data As JObject) As String
        Dim failCode As New JArray
        For Each o As JObject In CType(data("users"), JArray)
            Dim id As Long
            If Not Long.TryParse(CStr(o("userId")), id) OrElse id <= 0 Then
                failCode.Add(1)
                Continue For
            End If
            Dim u As DeviceUser = dev.AddUser(id)
            u.Name = If(CStr(o("name")), "")
            u.Privilege = If(o("privilege") Is Nothing OrElse o("privilege").Type = JTokenType.Null, 0, CInt(o("privilege")))
            u.Card = If(CStr(o("card")), "")
            u.Password = If(CStr(o("pwd")), "")
            u.Fingers.Clear()
            Dim fps As JArray = TryCast(o("fps"), JArray)
            If fps IsNot Nothing Then
                For i As Integer = 0 To fps.Count - 1
                    u.Fingers(i) = Encoding.UTF8.GetBytes(CStr(fps(i)))
                Next
            End If
            Dim face As String = CStr(o("face"))
            u.Face = If(String.IsNullOrEmpty(face), Nothing, Encoding.UTF8.GetBytes(face))
            Dim photo As String = CStr(o("photo"))
            u.Photo = If(String.IsNullOrEmpty(photo), Nothing, Convert.FromBase64String(photo))
            Dim palm As JArray = TryCast(o("palm"), JArray)
            For n As Integer = 0 To 1
                Dim key As String = "palm." & id & "." & n
                If palm IsNot Nothing AndAlso n < palm.Count Then dev.Data(key) = CStr(palm(n)) Else dev.Data.Remove(key)
            Next
            failCode.Add(0)
        Next
        dev.Save()
        Dim r As New JObject
        r("failCode") = failCode
        Return Reply(0, r)
    End Function

    Private Function DeleteUserInfo(ByVal dev As DeviceFile, ByVal data As JObject) As String
        For Each id As JToken In CType(data("usersId"), JArray)
            Dim u As DeviceUser = dev.FindUser(CLng(CStr(id)))
            If u Is Nothing Then Continue For
            dev.Users.Remove(u)
            For n As Integer = 0 To 1
                dev.Data.Remove("palm." & u.ID & "." & n)
            Next
        Next
        dev.Save()
        Return Reply(0)
    End Function

    ' Logs whose day lies from beginTime to endTime (yyyyMMdd).
    Private Function InRange(ByVal dev As DeviceFile, ByVal data As JObject) As List(Of DeviceLog)
        Dim first As Date = Date.ParseExact(CStr(data("beginTime")), "yyyyMMdd", CultureInfo.InvariantCulture)
        Dim last As Date = Date.ParseExact(CStr(data("endTime")), "yyyyMMdd", CultureInfo.InvariantCulture)
        Return dev.Logs.Where(Function(l) l.Time.Date >= first And l.Time.Date <= last).ToList
    End Function

    Private Function LogArray(ByVal logs As IEnumerable(Of DeviceLog)) As JArray
        Dim a As New JArray
        For Each l As DeviceLog In logs
            Dim o As New JObject
            o("userId") = l.ID.ToString
            o("time") = l.Time.ToString("yyyyMMddHHmmss", CultureInfo.InvariantCulture)
            o("ioMode") = l.InOut
            a.Add(o)
        Next
        Return a
    End Function

    ' newLog 1: the next package of logs not yet downloaded, whatever their day, which are then
    ' marked as downloaded; newLog 0: package packageId of all logs in the range.
    Private Function GetLogData(ByVal dev As DeviceFile, ByVal data As JObject) As String
        Dim package As Integer = CInt(data("packageId"))
        Dim list As List(Of DeviceLog)
        Dim page As List(Of DeviceLog)
        Dim more As Boolean
        If CInt(data("newLog")) = 1 Then
            list = dev.Logs.Where(Function(l) l.IsNew).ToList
            page = list.Take(PackageSize).ToList
            more = list.Count > PackageSize
            For Each l As DeviceLog In page
                l.IsNew = False
            Next
            dev.Save()
        Else
            list = InRange(dev, data)
            page = list.Skip(package * PackageSize).Take(PackageSize).ToList
            more = list.Count > (package + 1) * PackageSize
        End If
        Dim r As New JObject
        r("logsCount") = page.Count
        r("logs") = LogArray(page)
        r("packageId") = If(more, package + 1, 0)
        Return Reply(0, r)
    End Function

    ' Page page (from 0) of pageCount logs in the range, with the count of all logs in the range.
    Private Function GetLogDataPage(ByVal dev As DeviceFile, ByVal data As JObject) As String
        Dim size As Integer = CInt(data("pageCount"))
        Dim list As List(Of DeviceLog) = InRange(dev, data)
        Dim r As New JObject
        r("allLogCount") = list.Count
        r("logs") = LogArray(list.Skip(CInt(data("page")) * size).Take(size))
        Return Reply(0, r)
    End Function
End Module
