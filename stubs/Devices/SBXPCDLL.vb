' Stand-in for SBXPCDLL, the SBXPC time-clock SDK's wrapper class (Shared calls, the first argument of
' nearly every call the machine number), used for "Gseries 8", "Gseries 2" and "Series 2-VL". The device
' at the address the program connects to is the plain-text device file described in DeviceFile.vb
' (Devices\<ip>_<port>.txt, COM<n>.txt or USB<n>.txt beside the program); the Riss.Devices stand-in
' reads and writes the same file. Only the members the program calls.
' Buffers are passed as the Int32 address of a pinned array: finger templates 354 Int32 values (1416
' bytes), faces 6917 Int32 values, bells 72 bytes, long info 3 (time zones) 2000 Int32 values.
' In a 64-bit process the program's IntPtr.ToInt32 keeps only the low 32 bits of the address (Mono does
' not throw there); the stand-in then finds the pinned array those bits belong to among the process's
' writable memory (/proc/self/maps, checked against the array header) and fails the call, touching
' nothing, when it finds none.
' XML requests are a run of <Name>value</Name> elements; binary values travel as base64.
Imports System.Collections.Generic
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security
Imports System.Text.RegularExpressions
Imports TimeClockDevices

Namespace Global

    ''' <summary>
    ''' Maps each machine number to the device file found at connect time, and reloads that file
    ''' under DeviceFile.Gate on every call; calls that change the device save the file before
    ''' returning. ReadGeneralLogData, ReadAllGLogData and ReadAllUserID each take a snapshot into a
    ''' per-machine queue, and the matching Get call hands out one row per call, so a Read must come
    ''' first and Get fails with no data once the queue is empty. Done stores each call's result
    ''' code per machine for GetLastError. Disconnect drops the link and both queues but keeps the
    ''' last error code.
    ''' </summary>
    Public Class SBXPCDLL
        Private Const FingerBytes As Integer = 354 * 4
        Private Const FaceBytes As Integer = 6917 * 4
        Private Const TimeZoneBytes As Integer = 2000 * 4

        ''' <summary>The device file each machine number is connected to.</summary>
        Private Shared ReadOnly Links As New Dictionary(Of Integer, String)
        Private Shared ReadOnly LastErrors As New Dictionary(Of Integer, Integer)
        Private Shared ReadOnly LogQueues As New Dictionary(Of Integer, Queue(Of DeviceLog))
        Private Shared ReadOnly UserQueues As New Dictionary(Of Integer, Queue(Of Integer()))

        ' Error codes kept for GetLastError.
        Private Const ErrNone As Integer = 0
        Private Const ErrNotConnected As Integer = 1
        Private Const ErrNoData As Integer = 2
        Private Const ErrInvalid As Integer = 3

        ''' <summary>
        ''' The full address of the caller's pinned array whose address the program passed as an
        ''' Int32, checked to hold at least the given number of bytes; IntPtr.Zero when there is none.
        ''' </summary>
        Private Shared Function PinnedArray(ByVal address As Integer, ByVal bytes As Integer, ByVal elementSize As Integer) As IntPtr
            If address = 0 Then Return IntPtr.Zero
            If IntPtr.Size = 4 Then Return New IntPtr(address)
            If Not File.Exists("/proc/self/maps") Then Return If(address > 0, New IntPtr(address), IntPtr.Zero)
            Dim low As Long = address And &HFFFFFFFFL
            For Each line As String In File.ReadAllLines("/proc/self/maps")
                ' "start-end perms offset device inode path"
                Dim parts As String() = line.Split(" "c)
                If parts.Length < 2 OrElse Not parts(1).StartsWith("rw") Then Continue For
                Dim range As String() = parts(0).Split("-"c)
                Dim first As Long = Convert.ToInt64(range(0), 16)
                Dim last As Long = Convert.ToInt64(range(1), 16)
                For high As Long = first >> 32 To (last - 1) >> 32
                    Dim candidate As Long = (high << 32) Or low
                    If candidate - 32 < first OrElse candidate + bytes > last Then Continue For
                    ' A one-dimensional array: a type pointer, no bounds and its length just
                    ' before the elements.
                    Dim p As New IntPtr(candidate)
                    If Marshal.ReadInt64(p, -32) = 0 OrElse Marshal.ReadInt64(p, -24) <> 0 Then Continue For
                    Dim count As Long = Marshal.ReadInt64(p, -8)
                    If count > 0 AndAlso count < &H10000000L AndAlso count * elementSize >= bytes Then Return p
                Next
            Next
            Return IntPtr.Zero
        End Function

        Private Shared Function Done(ByVal machine As Integer, ByVal code As Integer) As Boolean
            LastErrors(machine) = code
            Return code = ErrNone
        End Function

        Private Shared Function Connect(ByVal machine As Integer, ByVal address As String) As Boolean
            SyncLock DeviceFile.Gate
                Dim file As String = DeviceFile.Locate(address)
                If file Is Nothing Then
                    Links.Remove(machine)
                    Return Done(machine, ErrNotConnected)
                End If
                Links(machine) = file
                Return Done(machine, ErrNone)
            End SyncLock
        End Function

        ''' <summary>The connected device of a machine number, freshly read; Nothing when there is none.</summary>
        Private Shared Function Open(ByVal machine As Integer) As DeviceFile
            Dim dev As DeviceFile = Nothing
            If Links.ContainsKey(machine) Then dev = DeviceFile.Load(Links(machine))
            If dev Is Nothing Then Done(machine, ErrNotConnected)
            Return dev
        End Function

        Public Shared Function ConnectTcpip(ByVal machine As Integer, ByVal ipAddress As String, ByVal port As Integer, ByVal password As Integer) As Boolean
            Return Connect(machine, DeviceFile.TcpAddress(ipAddress, port))
        End Function

        ''' <summary>
        ''' The device on serial port COM&lt;serialPort&gt; (the program passes the Machine row's
        ''' SerialPort here); serial port 0 is the USB link of that machine number.
        ''' </summary>
        Public Shared Function ConnectSerial(ByVal machine As Integer, ByVal timeout As Integer, ByVal serialPort As Integer) As Boolean
            If serialPort = 0 Then Return Connect(machine, "USB" & machine)
            Return Connect(machine, "COM" & serialPort)
        End Function

        ''' <summary>Switches the wrapper to .NET callers; the stand-in needs no switch.</summary>
        Public Shared Sub DotNET()
        End Sub

        Public Shared Sub Disconnect(ByVal machine As Integer)
            SyncLock DeviceFile.Gate
                Links.Remove(machine)
                LogQueues.Remove(machine)
                UserQueues.Remove(machine)
            End SyncLock
        End Sub

        Public Shared Function GetLastError(ByVal machine As Integer, ByRef errorCode As Integer) As Boolean
            SyncLock DeviceFile.Gate
                errorCode = If(LastErrors.ContainsKey(machine), LastErrors(machine), ErrNone)
                Return True
            End SyncLock
        End Function

        Public Shared Function EnableDevice(ByVal machine As Integer, ByVal flag As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Return Open(machine) IsNot Nothing AndAlso Done(machine, ErrNone)
            End SyncLock
        End Function

#Region "Logs"
        Private Shared Function ReadLogs(ByVal machine As Integer, ByVal onlyNew As Boolean) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open(machine)
                If dev Is Nothing Then Return False
                Dim logs As List(Of DeviceLog) = dev.TakeLogs(onlyNew)
                If onlyNew Then dev.Save()
                LogQueues(machine) = New Queue(Of DeviceLog)(logs)
                If logs.Count = 0 Then Return Done(machine, ErrNoData)
                Return Done(machine, ErrNone)
            End SyncLock
        End Function

        Private Shared Function NextLog(ByVal machine As Integer, ByRef tmachine As Integer, ByRef enrollNumber As Integer, ByRef verifyMode As Integer, ByRef inOutMode As Integer, ByRef year As Integer, ByRef month As Integer, ByRef day As Integer, ByRef hour As Integer, ByRef minute As Integer, ByRef second As Integer) As Boolean
            SyncLock DeviceFile.Gate
                If Not LogQueues.ContainsKey(machine) OrElse LogQueues(machine).Count = 0 Then Return Done(machine, ErrNoData)
                Dim l As DeviceLog = LogQueues(machine).Dequeue
                tmachine = machine
                enrollNumber = CInt(l.ID)
                verifyMode = l.Verify
                inOutMode = l.InOut
                year = l.Time.Year
                month = l.Time.Month
                day = l.Time.Day
                hour = l.Time.Hour
                minute = l.Time.Minute
                second = l.Time.Second
                Return Done(machine, ErrNone)
            End SyncLock
        End Function

        ''' <summary>Reads the logs not downloaded yet and marks them downloaded.</summary>
        Public Shared Function ReadGeneralLogData(ByVal machine As Integer, ByVal flag As Integer) As Boolean
            Return ReadLogs(machine, True)
        End Function

        Public Shared Function ReadAllGLogData(ByVal machine As Integer) As Boolean
            Return ReadLogs(machine, False)
        End Function

        Public Shared Function GetGeneralLogData(ByVal machine As Integer, ByRef tmachine As Integer, ByRef enrollNumber As Integer, ByRef verifyMode As Integer, ByRef inOutMode As Integer, ByRef year As Integer, ByRef month As Integer, ByRef day As Integer, ByRef hour As Integer, ByRef minute As Integer, ByRef second As Integer) As Boolean
            Return NextLog(machine, tmachine, enrollNumber, verifyMode, inOutMode, year, month, day, hour, minute, second)
        End Function

        Public Shared Function GetAllGLogData(ByVal machine As Integer, ByRef tmachine As Integer, ByRef enrollNumber As Integer, ByRef verifyMode As Integer, ByRef inOutMode As Integer, ByRef year As Integer, ByRef month As Integer, ByRef day As Integer, ByRef hour As Integer, ByRef minute As Integer, ByRef second As Integer) As Boolean
            Return NextLog(machine, tmachine, enrollNumber, verifyMode, inOutMode, year, month, day, hour, minute, second)
        End Function

        Public Shared Function EmptyGeneralLogData(ByVal machine As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open(machine)
                If dev Is Nothing Then Return False
                dev.Logs.Clear()
                dev.Save()
                Return Done(machine, ErrNone)
            End SyncLock
        End Function

        Public Shared Function EmptySuperLogData(ByVal machine As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open(machine)
                If dev Is Nothing Then Return False
                dev.SuperLogs.Clear()
                dev.Save()
                Return Done(machine, ErrNone)
            End SyncLock
        End Function
#End Region

#Region "Device"
        Public Shared Function GetDeviceStatus(ByVal machine As Integer, ByVal index As Integer, ByRef value As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open(machine)
                If dev Is Nothing Then Return False
                Dim v As Integer = dev.Status(index)
                If v < 0 Then Return Done(machine, ErrInvalid)
                value = v
                Return Done(machine, ErrNone)
            End SyncLock
        End Function

        Public Shared Function GetDeviceInfo(ByVal machine As Integer, ByVal index As Integer, ByRef value As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open(machine)
                If dev Is Nothing Then Return False
                value = If(dev.Info.ContainsKey(index), dev.Info(index), 0)
                Return Done(machine, ErrNone)
            End SyncLock
        End Function

        Public Shared Function SetDeviceInfo(ByVal machine As Integer, ByVal index As Integer, ByVal value As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open(machine)
                If dev Is Nothing Then Return False
                dev.Info(index) = value
                dev.Save()
                Return Done(machine, ErrNone)
            End SyncLock
        End Function

        Private Shared Function GetValue(ByVal machine As Integer, ByVal key As String, ByRef value As String) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open(machine)
                If dev Is Nothing Then Return False
                If Not dev.Values.ContainsKey(key) Then Return Done(machine, ErrNoData)
                value = dev.Values(key)
                Return Done(machine, ErrNone)
            End SyncLock
        End Function

        Public Shared Function GetSerialNumber(ByVal machine As Integer, ByRef serialNumber As String) As Boolean
            Return GetValue(machine, "serial", serialNumber)
        End Function

        Public Shared Function GetProductCode(ByVal machine As Integer, ByRef productCode As String) As Boolean
            Return GetValue(machine, "product", productCode)
        End Function

        Public Shared Function GetDeviceTime(ByVal machine As Integer, ByRef year As Integer, ByRef month As Integer, ByRef day As Integer, ByRef hour As Integer, ByRef minute As Integer, ByRef second As Integer, ByRef dayOfWeek As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open(machine)
                If dev Is Nothing Then Return False
                Dim t As Date = dev.Clock
                year = t.Year
                month = t.Month
                day = t.Day
                hour = t.Hour
                minute = t.Minute
                second = t.Second
                dayOfWeek = t.DayOfWeek
                Return Done(machine, ErrNone)
            End SyncLock
        End Function

        ''' <summary>Sets the device clock to the PC clock.</summary>
        Public Shared Function SetDeviceTime(ByVal machine As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open(machine)
                If dev Is Nothing Then Return False
                dev.Clock = Date.Now
                dev.Save()
                Return Done(machine, ErrNone)
            End SyncLock
        End Function

        Public Shared Function GetDeviceLongInfo(ByVal machine As Integer, ByVal kind As Integer, ByVal buffer As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open(machine)
                If dev Is Nothing Then Return False
                If kind <> 3 Then Return Done(machine, ErrInvalid)
                Dim data(TimeZoneBytes - 1) As Byte
                If dev.Data.ContainsKey("sbxpc.longinfo3") Then
                    Dim stored As Byte() = DeviceFile.FromHex(dev.Data("sbxpc.longinfo3"))
                    Array.Copy(stored, data, Math.Min(stored.Length, data.Length))
                End If
                Dim target As IntPtr = PinnedArray(buffer, data.Length, 4)
                If target = IntPtr.Zero Then Return Done(machine, ErrInvalid)
                Marshal.Copy(data, 0, target, data.Length)
                Return Done(machine, ErrNone)
            End SyncLock
        End Function

        Public Shared Function SetDeviceLongInfo(ByVal machine As Integer, ByVal kind As Integer, ByVal buffer As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open(machine)
                If dev Is Nothing Then Return False
                If kind <> 3 Then Return Done(machine, ErrInvalid)
                Dim data(TimeZoneBytes - 1) As Byte
                Dim source As IntPtr = PinnedArray(buffer, data.Length, 4)
                If source = IntPtr.Zero Then Return Done(machine, ErrInvalid)
                Marshal.Copy(source, data, 0, data.Length)
                dev.Data("sbxpc.longinfo3") = DeviceFile.ToHex(data)
                dev.Save()
                Return Done(machine, ErrNone)
            End SyncLock
        End Function

        ''' <summary>The bells as 24 on flags, 24 hours and 24 minutes (72 bytes), whatever the kind.</summary>
        Public Shared Function GetBellTime(ByVal machine As Integer, ByVal kind As Integer, ByVal buffer As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open(machine)
                If dev Is Nothing Then Return False
                Dim data As Byte() = dev.BellBlock()
                Dim target As IntPtr = PinnedArray(buffer, data.Length, 1)
                If target = IntPtr.Zero Then Return Done(machine, ErrInvalid)
                Marshal.Copy(data, 0, target, data.Length)
                Return Done(machine, ErrNone)
            End SyncLock
        End Function

        Public Shared Function SetBellTime(ByVal machine As Integer, ByVal kind As Integer, ByVal buffer As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open(machine)
                If dev Is Nothing Then Return False
                Dim data(DeviceFile.BellSlots * 3 - 1) As Byte
                Dim source As IntPtr = PinnedArray(buffer, data.Length, 1)
                If source = IntPtr.Zero Then Return Done(machine, ErrInvalid)
                Marshal.Copy(source, data, 0, data.Length)
                dev.SetBellBlock(data)
                dev.Save()
                Return Done(machine, ErrNone)
            End SyncLock
        End Function
#End Region

#Region "Users"
        ''' <summary>Reads one row per user and credential (0-9 fingers, 10 password, 11 card, 17 face).</summary>
        Public Shared Function ReadAllUserID(ByVal machine As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open(machine)
                If dev Is Nothing Then Return False
                Dim rows As New Queue(Of Integer())
                For Each u As DeviceUser In dev.Users
                    For Each kind As Integer In u.Credentials()
                        rows.Enqueue(New Integer() {CInt(u.ID), kind, u.Privilege, If(u.Enabled, 1, 0)})
                    Next
                Next
                UserQueues(machine) = rows
                Return Done(machine, ErrNone)
            End SyncLock
        End Function

        Public Shared Function GetAllUserID(ByVal machine As Integer, ByRef enrollNumber As Integer, ByRef enrollMachine As Integer, ByRef backupNumber As Integer, ByRef privilege As Integer, ByRef enable As Integer) As Boolean
            SyncLock DeviceFile.Gate
                If Not UserQueues.ContainsKey(machine) OrElse UserQueues(machine).Count = 0 Then Return Done(machine, ErrNoData)
                Dim row As Integer() = UserQueues(machine).Dequeue
                enrollNumber = row(0)
                enrollMachine = machine
                backupNumber = row(1)
                privilege = row(2)
                enable = row(3)
                Return Done(machine, ErrNone)
            End SyncLock
        End Function

        Private Shared Function FindUser(ByVal machine As Integer, ByVal dev As DeviceFile, ByVal enrollNumber As Integer) As DeviceUser
            Dim u As DeviceUser = dev.FindUser(enrollNumber)
            If u Is Nothing Then Done(machine, ErrNoData)
            Return u
        End Function

        Public Shared Function GetUserName1(ByVal machine As Integer, ByVal enrollNumber As Integer, ByRef name As String) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open(machine)
                If dev Is Nothing Then Return False
                Dim u As DeviceUser = FindUser(machine, dev, enrollNumber)
                If u Is Nothing Then Return False
                name = u.Name
                Return Done(machine, ErrNone)
            End SyncLock
        End Function

        Public Shared Function SetUserName1(ByVal machine As Integer, ByVal enrollNumber As Integer, ByVal name As String) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open(machine)
                If dev Is Nothing Then Return False
                Dim u As DeviceUser = FindUser(machine, dev, enrollNumber)
                If u Is Nothing Then Return False
                u.Name = If(name, "")
                dev.Save()
                Return Done(machine, ErrNone)
            End SyncLock
        End Function

        ''' <summary>
        ''' Fingers (0-9) and the face (17) are written to the buffer; the password (10, 15) and the
        ''' card (11) come back as a number in passwordOrCard.
        ''' </summary>
        Public Shared Function GetEnrollData1(ByVal machine As Integer, ByVal enrollNumber As Integer, ByVal backupNumber As Integer, ByRef privilege As Integer, ByVal buffer As Integer, ByRef passwordOrCard As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open(machine)
                If dev Is Nothing Then Return False
                Dim u As DeviceUser = FindUser(machine, dev, enrollNumber)
                If u Is Nothing Then Return False
                Dim data As Byte() = Nothing
                Dim size As Integer
                Select Case backupNumber
                    Case 0 To 9
                        If u.Fingers.ContainsKey(backupNumber) Then data = u.Fingers(backupNumber)
                        size = FingerBytes
                    Case 17
                        data = u.Face
                        size = FaceBytes
                    Case 10, 15, 11
                        Dim text As String = If(backupNumber = 11, u.Card, u.Password)
                        Dim number As Integer
                        If text = "" OrElse Not Integer.TryParse(text, number) Then Return Done(machine, ErrNoData)
                        passwordOrCard = number
                        privilege = u.Privilege
                        Return Done(machine, ErrNone)
                    Case Else
                        Return Done(machine, ErrInvalid)
                End Select
                If data Is Nothing Then Return Done(machine, ErrNoData)
                Dim target As IntPtr = PinnedArray(buffer, size, 4)
                If target = IntPtr.Zero Then Return Done(machine, ErrInvalid)
                Dim block(size - 1) As Byte
                Array.Copy(data, block, Math.Min(data.Length, size))
                Marshal.Copy(block, 0, target, size)
                privilege = u.Privilege
                Return Done(machine, ErrNone)
            End SyncLock
        End Function

        ''' <summary>
        ''' Enrols a credential (0-9 finger and 17 face from the buffer, 10/15 password and 11 card
        ''' from passwordOrCard) with the given privilege; a new enroll number becomes a new user.
        ''' </summary>
        Public Shared Function SetEnrollData1(ByVal machine As Integer, ByVal enrollNumber As Integer, ByVal backupNumber As Integer, ByVal privilege As Integer, ByVal buffer As Integer, ByVal passwordOrCard As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open(machine)
                If dev Is Nothing Then Return False
                Dim size As Integer
                Select Case backupNumber
                    Case 0 To 9 : size = FingerBytes
                    Case 17 : size = FaceBytes
                    Case 10, 11, 15 : size = 0
                    Case Else : Return Done(machine, ErrInvalid)
                End Select
                Dim data As Byte() = Nothing
                If size > 0 Then
                    Dim source As IntPtr = PinnedArray(buffer, size, 4)
                    If source = IntPtr.Zero Then Return Done(machine, ErrInvalid)
                    ReDim data(size - 1)
                    Marshal.Copy(source, data, 0, size)
                End If
                Dim u As DeviceUser = dev.AddUser(enrollNumber)
                Select Case backupNumber
                    Case 0 To 9 : u.Fingers(backupNumber) = data
                    Case 17 : u.Face = data
                    Case 11 : u.Card = passwordOrCard.ToString
                    Case Else : u.Password = passwordOrCard.ToString
                End Select
                u.Privilege = privilege
                dev.Save()
                Return Done(machine, ErrNone)
            End SyncLock
        End Function

        Public Shared Function ModifyPrivilege(ByVal machine As Integer, ByVal enrollNumber As Integer, ByVal enrollMachine As Integer, ByVal backupNumber As Integer, ByVal privilege As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open(machine)
                If dev Is Nothing Then Return False
                Dim u As DeviceUser = FindUser(machine, dev, enrollNumber)
                If u Is Nothing Then Return False
                u.Privilege = privilege
                dev.Save()
                Return Done(machine, ErrNone)
            End SyncLock
        End Function

        Public Shared Function EnableUser(ByVal machine As Integer, ByVal enrollNumber As Integer, ByVal enrollMachine As Integer, ByVal backupNumber As Integer, ByVal flag As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open(machine)
                If dev Is Nothing Then Return False
                Dim u As DeviceUser = FindUser(machine, dev, enrollNumber)
                If u Is Nothing Then Return False
                u.Enabled = (flag <> 0)
                dev.Save()
                Return Done(machine, ErrNone)
            End SyncLock
        End Function

        ''' <summary>Deletes one credential of a user, or the whole user for backup number 12.</summary>
        Public Shared Function DeleteEnrollData(ByVal machine As Integer, ByVal enrollNumber As Integer, ByVal enrollMachine As Integer, ByVal backupNumber As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open(machine)
                If dev Is Nothing Then Return False
                Dim u As DeviceUser = FindUser(machine, dev, enrollNumber)
                If u Is Nothing Then Return False
                If backupNumber = 12 Then
                    dev.Users.Remove(u)
                ElseIf Not dev.DeleteCredential(enrollNumber, backupNumber) Then
                    Return Done(machine, ErrNoData)
                End If
                dev.Save()
                Return Done(machine, ErrNone)
            End SyncLock
        End Function

        Public Shared Function EmptyEnrollData(ByVal machine As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open(machine)
                If dev Is Nothing Then Return False
                dev.Users.Clear()
                dev.Save()
                Return Done(machine, ErrNone)
            End SyncLock
        End Function
#End Region

#Region "XML"
        Private Shared Function AddElement(ByRef xml As String, ByVal name As String, ByVal value As String) As Boolean
            xml = If(xml, "") & "<" & name & ">" & SecurityElement.Escape(value) & "</" & name & ">"
            Return True
        End Function

        ''' <summary>The text of the first &lt;name&gt; element, Nothing when there is none.</summary>
        Private Shared Function ParseElement(ByVal xml As String, ByVal name As String) As String
            Dim m As Match = Regex.Match(If(xml, ""), "<" & Regex.Escape(name) & ">(.*?)</" & Regex.Escape(name) & ">", RegexOptions.Singleline)
            If Not m.Success Then Return Nothing
            Return m.Groups(1).Value.Replace("&lt;", "<").Replace("&gt;", ">").Replace("&quot;", """").Replace("&apos;", "'").Replace("&amp;", "&")
        End Function

        Public Shared Function XML_AddString(ByRef xml As String, ByVal name As String, ByVal value As String) As Boolean
            Return AddElement(xml, name, If(value, ""))
        End Function

        Public Shared Function XML_AddInt(ByRef xml As String, ByVal name As String, ByVal value As Integer) As Boolean
            Return AddElement(xml, name, value.ToString)
        End Function

        Public Shared Function XML_AddLong(ByRef xml As String, ByVal name As String, ByVal value As Long) As Boolean
            Return AddElement(xml, name, value.ToString)
        End Function

        Public Shared Function XML_AddBoolean(ByRef xml As String, ByVal name As String, ByVal value As Boolean) As Boolean
            Return AddElement(xml, name, If(value, "1", "0"))
        End Function

        ''' <summary>Adds size bytes read from the buffer address, as base64.</summary>
        Public Shared Function XML_AddBinaryLong(ByRef xml As String, ByVal name As String, ByVal buffer As Integer, ByVal size As Integer) As Boolean
            If size < 0 Then Return False
            Dim source As IntPtr = PinnedArray(buffer, size, 1)
            If source = IntPtr.Zero Then Return False
            Dim data(size - 1) As Byte
            Marshal.Copy(source, data, 0, size)
            Return AddElement(xml, name, Convert.ToBase64String(data))
        End Function

        Public Shared Function XML_ParseInt(ByVal xml As String, ByVal name As String) As Integer
            Dim value As Integer
            Integer.TryParse(ParseElement(xml, name), value)
            Return value
        End Function

        Public Shared Function XML_ParseLong(ByVal xml As String, ByVal name As String) As Long
            Dim value As Long
            Long.TryParse(ParseElement(xml, name), value)
            Return value
        End Function

        Public Shared Function XML_ParseString(ByVal xml As String, ByVal name As String, ByRef value As String) As Boolean
            Dim text As String = ParseElement(xml, name)
            If text Is Nothing Then Return False
            value = text
            Return True
        End Function

        ''' <summary>Writes at most size bytes of the element's base64 value to the buffer address.</summary>
        Public Shared Function XML_ParseBinaryLong(ByVal xml As String, ByVal name As String, ByVal buffer As Integer, ByVal size As Integer) As Boolean
            Dim text As String = ParseElement(xml, name)
            If text Is Nothing Then Return False
            Dim data As Byte() = Convert.FromBase64String(text)
            Dim count As Integer = Math.Min(data.Length, size)
            Dim target As IntPtr = PinnedArray(buffer, count, 1)
            If target = IntPtr.Zero Then Return False
            Marshal.Copy(data, 0, target, count)
            Return True
        End Function

        ''' <summary>
        ''' Runs the request in xml (its REQUEST element names it) and replaces xml with the answer:
        ''' RESPONSE, MSGTYPE response, MachineID, ResultCode and the values asked for.
        ''' </summary>
        Public Shared Function GeneralOperationXML(ByVal machine As Integer, ByRef xml As String) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open(machine)
                If dev Is Nothing Then Return False
                Dim request As String = ParseElement(xml, "REQUEST")
                Dim userId As Long = XML_ParseLong(xml, "UserID")
                Dim answer As String = ""
                XML_AddString(answer, "RESPONSE", request)
                XML_AddString(answer, "MSGTYPE", "response")
                XML_AddInt(answer, "MachineID", machine)
                Dim u As DeviceUser = dev.FindUser(userId)
                Dim changed As Boolean = False
                Dim values As String = ""
                Select Case request
                    Case "GetLongCardNum"
                        If u Is Nothing OrElse u.Card = "" Then Return Done(machine, ErrNoData)
                        XML_AddInt(values, "UserID", CInt(userId))
                        XML_AddInt(values, "UserPriv", u.Privilege)
                        XML_AddString(values, "CardNum1", u.Card)
                        XML_AddLong(values, "CardNum2", 0)
                    Case "SetLongCardNum"
                        u = dev.AddUser(userId)
                        u.Card = XML_ParseLong(xml, "CardNum1").ToString
                        u.Privilege = XML_ParseInt(xml, "UserPriv")
                        changed = True
                    Case "RemoteEnroll"
                        ' The device waits for the person to enrol; the request is kept in the file.
                        dev.Enrolls.Add(userId & "," & ParseElement(xml, "Backup"))
                        changed = True
                    Case "GetUserPhotoData"
                        If u Is Nothing OrElse u.Photo Is Nothing Then Return Done(machine, ErrNoData)
                        XML_AddInt(values, "PhotoSize", u.Photo.Length)
                        XML_AddString(values, "PhotoData", Convert.ToBase64String(u.Photo))
                    Case "SetUserPhotoData"
                        If u Is Nothing Then Return Done(machine, ErrNoData)
                        Dim text As String = ParseElement(xml, "PhotoData")
                        If text Is Nothing Then Return Done(machine, ErrInvalid)
                        u.Photo = Convert.FromBase64String(text)
                        changed = True
                    Case "GetTimezone"
                        Dim data(1999) As Byte
                        If dev.Data.ContainsKey("sbxpc.timezone") Then
                            Dim stored As Byte() = DeviceFile.FromHex(dev.Data("sbxpc.timezone"))
                            Array.Copy(stored, data, Math.Min(stored.Length, data.Length))
                        End If
                        XML_AddString(values, "TimezoneBinary", Convert.ToBase64String(data))
                    Case "SetTimezone"
                        Dim text As String = ParseElement(xml, "TimezoneBinary")
                        If text Is Nothing Then Return Done(machine, ErrInvalid)
                        dev.Data("sbxpc.timezone") = DeviceFile.ToHex(Convert.FromBase64String(text))
                        changed = True
                    Case "GetUserInfo"
                        If u Is Nothing Then Return Done(machine, ErrNoData)
                        Dim zones As String() = DeviceFile.Fields(If(dev.Data.ContainsKey("sbxpc.user" & userId), dev.Data("sbxpc.user" & userId), ""), 4)
                        XML_AddInt(values, "UserID", CInt(userId))
                        XML_AddInt(values, "UserPriv", u.Privilege)
                        XML_AddString(values, "Timezone1", If(zones(0) = "", "0", zones(0)))
                        XML_AddString(values, "Timezone2", If(zones(1) = "", "0", zones(1)))
                        XML_AddString(values, "Timezone3", If(zones(2) = "", "0", zones(2)))
                        XML_AddString(values, "GroupNo", If(zones(3) = "", "0", zones(3)))
                    Case "SetUserInfo"
                        If u Is Nothing Then Return Done(machine, ErrNoData)
                        dev.Data("sbxpc.user" & userId) = XML_ParseInt(xml, "Timezone1") & "," & XML_ParseInt(xml, "Timezone2") & "," & XML_ParseInt(xml, "Timezone3") & "," & XML_ParseInt(xml, "GroupNo")
                        changed = True
                    Case Else
                        Return Done(machine, ErrInvalid)
                End Select
                If changed Then dev.Save()
                XML_AddString(answer, "ResultCode", "Success")
                xml = answer & values
                Return Done(machine, ErrNone)
            End SyncLock
        End Function
#End Region
    End Class

End Namespace
