' Stand-in support for the time-clock SDK stand-ins in this folder (Riss.Devices, SBXPCDLL, zkemkeeper):
' the time clocks themselves cannot be had, so each device is one plain-text file that the three
' stand-ins read and write. Riss.Devices and SBXPCDLL read and write the same file for the same address.
'
' Where: the folder "Devices" beside the program, one file per device, named after the address the
' program connects to:
'   <ip>_<port>.txt   TCP/IP and DNS links, e.g. Devices/192.168.1.201_5005.txt
'   COM<n>.txt        serial (RS232/RS485) links, e.g. Devices/COM1.txt
'   USB<n>.txt        USB links, n = the machine number, e.g. Devices/USB1.txt
' No file at that address = no device there: the connect fails.
'
' Content: UTF-8 text, one item per line as key=value. Blank lines are ignored; lines starting with #
' are comments and stay at the top when the device writes the file back. Fields are separated by
' commas; the last field of a line may itself hold commas. All keys may be left out.
'   serial=<serial number>
'   product=<product code>
'   firmware=<firmware version>
'   mac=<six hex bytes, e.g. 00-17-61-10-20-30>
'   clock=<yyyy-MM-dd HH:mm:ss>   the device clock when the file was last written; it runs on from the
'                                 file's modification time (no line: the device clock is the PC clock)
'   info=<index>,<value>          device settings by index (8 re-verify interval, 13 verify mode ...)
'   user=<id>,<privilege>,<enabled 1|0>,<card, empty for none>,<password, empty for none>,<name>
'   finger=<id>,<finger 0-9>,<template as hex>
'   face=<id>,<template as hex>
'   photo=<id>,<picture as base64>
'   log=<id>,<yyyy-MM-dd HH:mm:ss>,<verify mode>,<in/out mode>,<1 not yet downloaded | 0 downloaded>
'   slog=<text>                   one management log entry
'   bell=<slot 1-24>,<on 1|0>,<HH:mm>
'   logimage=<name>,<picture as base64>   a picture taken at a punch; the name has at most 23
'                                 characters and its third "-" part is the user id, e.g. 20261215-080102-12
'   enroll=<id>,<kind>            a remote enrolment the program started on the device
'   data=<name>,<value>           tables the program writes and reads back (time zones, group times ...)
' Privilege 0 is a plain user; any higher privilege counts as a manager.
' Credential numbers used by the SDK calls: 0-9 fingers, 10 and 15 password, 11 card, 12 and 17 face.
'
' Example:
'   clock=2026-12-15 08:00:00
'   user=1,0,1,,1234,Somchai
'   user=2,3,1,0012345678,,Admin
'   log=1,2026-12-15 07:58:12,1,0,1
Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports System.Text
Imports System.Globalization

Namespace Global.TimeClockDevices

    Friend Class DeviceUser
        Public ID As Long
        Public Privilege As Integer
        Public Enabled As Boolean = True
        Public Card As String = ""
        Public Password As String = ""
        Public Name As String = ""
        Public Fingers As New SortedDictionary(Of Integer, Byte())
        Public Face As Byte()
        Public Photo As Byte()

        ''' <summary>
        ''' The credential numbers this user holds, in the order fingers, face, password, card.
        ''' </summary>
        Public Function Credentials() As List(Of Integer)
            Dim list As New List(Of Integer)(Fingers.Keys)
            If Face IsNot Nothing Then list.Add(17)
            If Password <> "" Then list.Add(10)
            If Card <> "" Then list.Add(11)
            Return list
        End Function
    End Class

    Friend Class DeviceLog
        Public ID As Long
        Public Time As Date
        Public Verify As Integer
        Public InOut As Integer
        Public IsNew As Boolean
    End Class

    Friend Class DeviceFile
        ''' <summary>Every load-change-save of any device file runs under this lock.</summary>
        Public Shared ReadOnly Gate As New Object
        Public Const TimeFormat As String = "yyyy-MM-dd HH:mm:ss"
        Public Const BellSlots As Integer = 24

        Public FilePath As String
        Public Header As New List(Of String)
        Public Values As New Dictionary(Of String, String)
        Public ClockOffset As TimeSpan
        Public Info As New SortedDictionary(Of Integer, Integer)
        Public Users As New List(Of DeviceUser)
        Public Logs As New List(Of DeviceLog)
        Public SuperLogs As New List(Of String)
        Public BellOn(BellSlots - 1) As Boolean
        Public BellHour(BellSlots - 1) As Byte
        Public BellMinute(BellSlots - 1) As Byte
        Public LogImages As New List(Of KeyValuePair(Of String, Byte()))
        Public Enrolls As New List(Of String)
        Public Data As New SortedDictionary(Of String, String)

        Public Shared Function Locate(ByVal address As String) As String
            Dim file As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Devices", address & ".txt")
            If IO.File.Exists(file) Then Return file
            Return Nothing
        End Function

        Public Shared Function TcpAddress(ByVal ip As String, ByVal port As Integer) As String
            Return (ip & "").Trim & "_" & port.ToString
        End Function

        Public Shared Function Load(ByVal file As String) As DeviceFile
            If file Is Nothing OrElse Not IO.File.Exists(file) Then Return Nothing
            Dim dev As New DeviceFile
            dev.FilePath = file
            Dim clock As String = Nothing
            For Each raw As String In IO.File.ReadAllLines(file, Encoding.UTF8)
                Dim line As String = raw.Trim
                If line = "" Then Continue For
                If line.StartsWith("#") Then
                    dev.Header.Add(raw)
                    Continue For
                End If
                Dim eq As Integer = line.IndexOf("="c)
                If eq < 0 Then Continue For
                Dim key As String = line.Substring(0, eq).Trim.ToLowerInvariant
                Dim value As String = line.Substring(eq + 1).Trim
                ' A line whose fields do not read is left out, as a device drops a damaged record.
                Try
                    Select Case key
                        Case "clock"
                            clock = value
                        Case "info"
                            Dim p As String() = Fields(value, 2)
                            dev.Info(CInt(p(0))) = CInt(p(1))
                        Case "user"
                            Dim p As String() = Fields(value, 6)
                            Dim u As DeviceUser = dev.AddUser(CLng(p(0)))
                            u.Privilege = If(p(1) = "", 0, CInt(p(1)))
                            u.Enabled = (p(2) <> "0")
                            u.Card = p(3)
                            u.Password = p(4)
                            u.Name = p(5)
                        Case "finger"
                            Dim p As String() = Fields(value, 3)
                            dev.AddUser(CLng(p(0))).Fingers(CInt(p(1))) = FromHex(p(2))
                        Case "face"
                            Dim p As String() = Fields(value, 2)
                            dev.AddUser(CLng(p(0))).Face = FromHex(p(1))
                        Case "photo"
                            Dim p As String() = Fields(value, 2)
                            dev.AddUser(CLng(p(0))).Photo = Convert.FromBase64String(p(1))
                        Case "log"
                            Dim p As String() = Fields(value, 5)
                            Dim l As New DeviceLog
                            l.ID = CLng(p(0))
                            l.Time = ParseTime(p(1))
                            l.Verify = If(p(2) = "", 0, CInt(p(2)))
                            l.InOut = If(p(3) = "", 0, CInt(p(3)))
                            l.IsNew = (p(4) <> "0")
                            dev.Logs.Add(l)
                        Case "slog"
                            dev.SuperLogs.Add(value)
                        Case "bell"
                            Dim p As String() = Fields(value, 3)
                            Dim slot As Integer = CInt(p(0)) - 1
                            Dim t As String() = p(2).Split(":"c)
                            dev.BellOn(slot) = (p(1) <> "0")
                            dev.BellHour(slot) = CByte(t(0))
                            dev.BellMinute(slot) = CByte(t(1))
                        Case "logimage"
                            Dim p As String() = Fields(value, 2)
                            dev.LogImages.Add(New KeyValuePair(Of String, Byte())(p(0), Convert.FromBase64String(p(1))))
                        Case "enroll"
                            dev.Enrolls.Add(value)
                        Case "data"
                            Dim p As String() = Fields(value, 2)
                            dev.Data(p(0)) = p(1)
                        Case Else
                            dev.Values(key) = value
                    End Select
                Catch ex As Exception
                End Try
            Next
            If clock IsNot Nothing Then
                Try
                    dev.ClockOffset = ParseTime(clock) - IO.File.GetLastWriteTime(file)
                Catch ex As Exception
                End Try
            End If
            Return dev
        End Function

        Public Sub Save()
            Dim sb As New StringBuilder
            For Each h As String In Header
                sb.AppendLine(h)
            Next
            For Each kv In Values
                sb.AppendLine(kv.Key & "=" & kv.Value)
            Next
            sb.AppendLine("clock=" & Clock.ToString(TimeFormat, CultureInfo.InvariantCulture))
            For Each kv In Info
                sb.AppendLine("info=" & kv.Key & "," & kv.Value)
            Next
            For Each u As DeviceUser In Users
                sb.AppendLine("user=" & u.ID & "," & u.Privilege & "," & If(u.Enabled, "1", "0") & "," & u.Card & "," & u.Password & "," & u.Name)
                For Each f In u.Fingers
                    sb.AppendLine("finger=" & u.ID & "," & f.Key & "," & ToHex(f.Value))
                Next
                If u.Face IsNot Nothing Then sb.AppendLine("face=" & u.ID & "," & ToHex(u.Face))
                If u.Photo IsNot Nothing Then sb.AppendLine("photo=" & u.ID & "," & Convert.ToBase64String(u.Photo))
            Next
            For Each l As DeviceLog In Logs
                sb.AppendLine("log=" & l.ID & "," & l.Time.ToString(TimeFormat, CultureInfo.InvariantCulture) & "," & l.Verify & "," & l.InOut & "," & If(l.IsNew, "1", "0"))
            Next
            For Each s As String In SuperLogs
                sb.AppendLine("slog=" & s)
            Next
            For i As Integer = 0 To BellSlots - 1
                If BellOn(i) Or BellHour(i) <> 0 Or BellMinute(i) <> 0 Then
                    sb.AppendLine("bell=" & (i + 1) & "," & If(BellOn(i), "1", "0") & "," & BellHour(i).ToString("00") & ":" & BellMinute(i).ToString("00"))
                End If
            Next
            For Each kv In LogImages
                sb.AppendLine("logimage=" & kv.Key & "," & Convert.ToBase64String(kv.Value))
            Next
            For Each s As String In Enrolls
                sb.AppendLine("enroll=" & s)
            Next
            For Each kv In Data
                sb.AppendLine("data=" & kv.Key & "," & kv.Value)
            Next
            IO.File.WriteAllText(FilePath, sb.ToString, New UTF8Encoding(False))
        End Sub

        ''' <summary>The device clock, running on from the moment the file was written.</summary>
        Public Property Clock As Date
            Get
                Dim t As Date = Date.Now.Add(ClockOffset)
                Return New Date(t.Year, t.Month, t.Day, t.Hour, t.Minute, t.Second)
            End Get
            Set(ByVal value As Date)
                ClockOffset = value - Date.Now
            End Set
        End Property

        Public Function FindUser(ByVal id As Long) As DeviceUser
            For Each u As DeviceUser In Users
                If u.ID = id Then Return u
            Next
            Return Nothing
        End Function

        Public Function AddUser(ByVal id As Long) As DeviceUser
            Dim u As DeviceUser = FindUser(id)
            If u Is Nothing Then
                u = New DeviceUser
                u.ID = id
                Users.Add(u)
            End If
            Return u
        End Function

        ''' <summary>
        ''' The counts the status calls read: 1 managers, 2 users, 3 fingerprints, 4 passwords,
        ''' 5 management logs, 6 attendance logs, 7 cards, 9 faces. -1 for any other index.
        ''' </summary>
        Public Function Status(ByVal index As Integer) As Integer
            Select Case index
                Case 1 : Return Users.Where(Function(u) u.Privilege > 0).Count
                Case 2 : Return Users.Count
                Case 3 : Return Users.Sum(Function(u) u.Fingers.Count)
                Case 4 : Return Users.Where(Function(u) u.Password <> "").Count
                Case 5 : Return SuperLogs.Count
                Case 6 : Return Logs.Count
                Case 7 : Return Users.Where(Function(u) u.Card <> "").Count
                Case 9 : Return Users.Where(Function(u) u.Face IsNot Nothing).Count
            End Select
            Return -1
        End Function

        ''' <summary>
        ''' The attendance logs to hand out: all of them, or only those not downloaded yet, which
        ''' are then marked as downloaded.
        ''' </summary>
        Public Function TakeLogs(ByVal onlyNew As Boolean) As List(Of DeviceLog)
            Dim list As New List(Of DeviceLog)
            For Each l As DeviceLog In Logs
                If onlyNew And Not l.IsNew Then Continue For
                list.Add(l)
                If onlyNew Then l.IsNew = False
            Next
            Return list
        End Function

        ''' <summary>
        ''' Removes one credential (0-9 finger, 10/15 password, 11 card, 17 face) of a user.
        ''' False when the user or the credential is not there.
        ''' </summary>
        Public Function DeleteCredential(ByVal id As Long, ByVal kind As Integer) As Boolean
            Dim u As DeviceUser = FindUser(id)
            If u Is Nothing Then Return False
            Select Case kind
                Case 0 To 9
                    Return u.Fingers.Remove(kind)
                Case 10, 15
                    If u.Password = "" Then Return False
                    u.Password = ""
                Case 11
                    If u.Card = "" Then Return False
                    u.Card = ""
                Case 17
                    If u.Face Is Nothing Then Return False
                    u.Face = Nothing
                Case Else
                    Return False
            End Select
            Return True
        End Function

        ''' <summary>The bell table as 24 on flags, 24 hours and 24 minutes.</summary>
        Public Function BellBlock() As Byte()
            Dim b(BellSlots * 3 - 1) As Byte
            For i As Integer = 0 To BellSlots - 1
                b(i) = If(BellOn(i), CByte(1), CByte(0))
                b(BellSlots + i) = BellHour(i)
                b(BellSlots * 2 + i) = BellMinute(i)
            Next
            Return b
        End Function

        Public Sub SetBellBlock(ByVal b As Byte())
            For i As Integer = 0 To BellSlots - 1
                BellOn(i) = (b(i) <> 0)
                BellHour(i) = b(BellSlots + i)
                BellMinute(i) = b(BellSlots * 2 + i)
            Next
        End Sub

        Public Shared Function Fields(ByVal value As String, ByVal count As Integer) As String()
            Dim parts As String() = value.Split(New Char() {","c}, count)
            Dim result(count - 1) As String
            For i As Integer = 0 To count - 1
                result(i) = If(i < parts.Length, parts(i).Trim, "")
            Next
            Return result
        End Function

        Public Shared Function ParseTime(ByVal text As String) As Date
            Return Date.ParseExact(text.Trim, TimeFormat, CultureInfo.InvariantCulture)
        End Function

        Public Shared Function ToHex(ByVal data As Byte()) As String
            If data Is Nothing Then Return ""
            Return BitConverter.ToString(data).Replace("-", "")
        End Function

        Public Shared Function FromHex(ByVal text As String) As Byte()
            text = text.Replace("-", "").Replace(" ", "")
            Dim b(text.Length \ 2 - 1) As Byte
            For i As Integer = 0 To b.Length - 1
                b(i) = Convert.ToByte(text.Substring(i * 2, 2), 16)
            Next
            Return b
        End Function
    End Class

End Namespace
