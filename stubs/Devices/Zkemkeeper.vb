' Stand-in for the zkemkeeper COM SDK (interop namespace zkemkeeper: CZKEM and its class CZKEMClass), used
' for the series "Other" (model C100). The device at the address the program connects to is the
' plain-text device file described in DeviceFile.vb (Devices\<ip>_<port>.txt, COM<n>.txt or USB<n>.txt
' beside the program). Only the members the program calls.
' Status indices: 1 managers, 2 users, 3 fingerprints, 4 passwords, 5 management logs, 6 attendance
' logs, 7 cards, 9 faces. ClearData: 1 attendance logs, 2 fingerprint templates, 5 users.
Imports System.Collections.Generic
Imports System.Globalization
Imports TimeClockDevices

Namespace Global.zkemkeeper

    Public Class CZKEM
        Private mFile As String
        Private mLogs As New Queue(Of DeviceLog)
        Private mUsers As New Queue(Of DeviceUser)
        ''' <summary>The card of the user last read, handed out by GetStrCardNumber.</summary>
        Private mCard As String = "0"
        ''' <summary>The card SetStrCardNumber gave for the next SetUserInfo; Nothing when none.</summary>
        Private mNextCard As String

        ''' <summary>When True, ReadGeneralLogData reads only the logs not downloaded yet and marks them.</summary>
        Public Property ReadMark As Boolean

        Private Function Connect(ByVal address As String) As Boolean
            SyncLock DeviceFile.Gate
                mFile = DeviceFile.Locate(address)
                Return mFile IsNot Nothing
            End SyncLock
        End Function

        Private Function Open() As DeviceFile
            If mFile Is Nothing Then Return Nothing
            Return DeviceFile.Load(mFile)
        End Function

        Public Function Connect_Net(ByVal ipAddress As String, ByVal port As Integer) As Boolean
            Return Connect(DeviceFile.TcpAddress(ipAddress, port))
        End Function

        ''' <summary>
        ''' Only comPort chooses the device file (COM plus the port number). machineNumber and
        ''' baudRate are ignored, whereas the SDK opens the serial link at that baud rate and uses
        ''' the machine number to address the device.
        ''' </summary>
        Public Function Connect_Com(ByVal comPort As Integer, ByVal machineNumber As Integer, ByVal baudRate As Integer) As Boolean
            Return Connect("COM" & comPort)
        End Function

        Public Function Connect_USB(ByVal machineNumber As Integer) As Boolean
            Return Connect("USB" & machineNumber)
        End Function

        Public Sub Disconnect()
            mFile = Nothing
            mLogs.Clear()
            mUsers.Clear()
        End Sub

        ''' <summary>
        ''' The enabled argument and machineNumber are ignored, so the device is never locked. In
        ''' the zkemkeeper SDK, passing False disables the device's keypad and readers until it is
        ''' enabled again. Here the call only reports whether the device file is found and loads.
        ''' </summary>
        Public Function EnableDevice(ByVal machineNumber As Integer, ByVal enabled As Boolean) As Boolean
            SyncLock DeviceFile.Gate
                Return Open() IsNot Nothing
            End SyncLock
        End Function

        ''' <summary>
        ''' In the SDK this call tells the device to refresh its data after changes. Here every
        ''' write method already saves the device file before it returns, so there is nothing to
        ''' refresh, and the call only reports whether the file loads.
        ''' </summary>
        Public Function RefreshData(ByVal machineNumber As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Return Open() IsNot Nothing
            End SyncLock
        End Function

#Region "Logs"
        Private Function ReadLogs(ByVal onlyNew As Boolean) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open()
                If dev Is Nothing Then Return False
                mLogs = New Queue(Of DeviceLog)(dev.TakeLogs(onlyNew))
                If onlyNew Then dev.Save()
                Return True
            End SyncLock
        End Function

        Public Function ReadGeneralLogData(ByVal machineNumber As Integer) As Boolean
            Return ReadLogs(ReadMark)
        End Function

        Public Function ReadAllGLogData(ByVal machineNumber As Integer) As Boolean
            Return ReadLogs(False)
        End Function

        ''' <summary>The next log read; the time as yyyy-MM-dd HH:mm:ss.</summary>
        Public Function GetGeneralLogDataStr(ByVal machineNumber As Integer, ByRef enrollNumber As Integer, ByRef verifyMode As Integer, ByRef inOutMode As Integer, ByRef timeStr As String) As Boolean
            If mLogs.Count = 0 Then Return False
            Dim l As DeviceLog = mLogs.Dequeue
            enrollNumber = CInt(l.ID)
            verifyMode = l.Verify
            inOutMode = l.InOut
            timeStr = l.Time.ToString(DeviceFile.TimeFormat, CultureInfo.InvariantCulture)
            Return True
        End Function

        Public Function ClearGLog(ByVal machineNumber As Integer) As Boolean
            Return ClearData(machineNumber, 1)
        End Function
#End Region

#Region "Users"
        Public Function ReadAllUserID(ByVal machineNumber As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open()
                If dev Is Nothing Then Return False
                mUsers = New Queue(Of DeviceUser)(dev.Users)
                Return True
            End SyncLock
        End Function

        Public Function GetAllUserInfo(ByVal machineNumber As Integer, ByRef enrollNumber As Integer, ByRef name As String, ByRef password As String, ByRef privilege As Integer, ByRef enabled As Boolean) As Boolean
            If mUsers.Count = 0 Then Return False
            Dim u As DeviceUser = mUsers.Dequeue
            enrollNumber = CInt(u.ID)
            name = u.Name
            password = u.Password
            privilege = u.Privilege
            enabled = u.Enabled
            mCard = If(u.Card = "", "0", u.Card)
            Return True
        End Function

        Public Function GetUserInfo(ByVal machineNumber As Integer, ByVal enrollNumber As Integer, ByRef name As String, ByRef password As String, ByRef privilege As Integer, ByRef enabled As Boolean) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open()
                If dev Is Nothing Then Return False
                Dim u As DeviceUser = dev.FindUser(enrollNumber)
                If u Is Nothing Then Return False
                name = u.Name
                password = u.Password
                privilege = u.Privilege
                enabled = u.Enabled
                mCard = If(u.Card = "", "0", u.Card)
                Return True
            End SyncLock
        End Function

        ''' <summary>Writes the user (a new enroll number becomes a new user) with the card set last by SetStrCardNumber.</summary>
        Public Function SetUserInfo(ByVal machineNumber As Integer, ByVal enrollNumber As Integer, ByVal name As String, ByVal password As String, ByVal privilege As Integer, ByVal enabled As Boolean) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open()
                If dev Is Nothing Then Return False
                Dim u As DeviceUser = dev.AddUser(enrollNumber)
                u.Name = If(name, "")
                u.Password = If(password, "").Trim
                u.Privilege = privilege
                u.Enabled = enabled
                If mNextCard IsNot Nothing Then
                    u.Card = If(mNextCard.Trim = "0", "", mNextCard.Trim)
                    mNextCard = Nothing
                End If
                dev.Save()
                Return True
            End SyncLock
        End Function

        Public Function GetStrCardNumber(ByRef cardNumber As String) As Boolean
            cardNumber = mCard
            Return True
        End Function

        Public Function SetStrCardNumber(ByVal cardNumber As String) As Boolean
            mNextCard = If(cardNumber, "0")
            Return True
        End Function

        ''' <summary>Deletes one credential (0-9 finger, 10 password, 11 card) or, for 12, the whole user.</summary>
        Public Function DeleteEnrollData(ByVal machineNumber As Integer, ByVal enrollNumber As Integer, ByVal enrollMachineNumber As Integer, ByVal backupNumber As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open()
                If dev Is Nothing Then Return False
                Dim u As DeviceUser = dev.FindUser(enrollNumber)
                If u Is Nothing Then Return False
                If backupNumber = 12 Then
                    dev.Users.Remove(u)
                ElseIf Not dev.DeleteCredential(enrollNumber, backupNumber) Then
                    Return False
                End If
                dev.Save()
                Return True
            End SyncLock
        End Function

        Public Function ClearData(ByVal machineNumber As Integer, ByVal dataFlag As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open()
                If dev Is Nothing Then Return False
                Select Case dataFlag
                    Case 1
                        dev.Logs.Clear()
                    Case 2
                        For Each u As DeviceUser In dev.Users
                            u.Fingers.Clear()
                        Next
                    Case 5
                        dev.Users.Clear()
                    Case Else
                        Return False
                End Select
                dev.Save()
                Return True
            End SyncLock
        End Function

        Public Function ClearAdministrators(ByVal machineNumber As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open()
                If dev Is Nothing Then Return False
                For Each u As DeviceUser In dev.Users
                    u.Privilege = 0
                Next
                dev.Save()
                Return True
            End SyncLock
        End Function
#End Region

#Region "Device"
        Public Function GetDeviceStatus(ByVal machineNumber As Integer, ByVal status As Integer, ByRef value As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open()
                If dev Is Nothing Then Return False
                Dim v As Integer = dev.Status(status)
                If v < 0 Then Return False
                value = v
                Return True
            End SyncLock
        End Function

        Public Function GetDeviceInfo(ByVal machineNumber As Integer, ByVal info As Integer, ByRef value As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open()
                If dev Is Nothing Then Return False
                value = If(dev.Info.ContainsKey(info), dev.Info(info), 0)
                Return True
            End SyncLock
        End Function

        Public Function SetDeviceInfo(ByVal machineNumber As Integer, ByVal info As Integer, ByVal value As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open()
                If dev Is Nothing Then Return False
                dev.Info(info) = value
                dev.Save()
                Return True
            End SyncLock
        End Function

        Private Function GetValue(ByVal key As String, ByRef value As String) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open()
                If dev Is Nothing OrElse Not dev.Values.ContainsKey(key) Then Return False
                value = dev.Values(key)
                Return True
            End SyncLock
        End Function

        Public Function GetFirmwareVersion(ByVal machineNumber As Integer, ByRef version As String) As Boolean
            Return GetValue("firmware", version)
        End Function

        Public Function GetDeviceMAC(ByVal machineNumber As Integer, ByRef mac As String) As Boolean
            Return GetValue("mac", mac)
        End Function

        Public Function GetSerialNumber(ByVal machineNumber As Integer, ByRef serialNumber As String) As Boolean
            Return GetValue("serial", serialNumber)
        End Function

        Public Function GetDeviceTime(ByVal machineNumber As Integer, ByRef year As Integer, ByRef month As Integer, ByRef day As Integer, ByRef hour As Integer, ByRef minute As Integer, ByRef second As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open()
                If dev Is Nothing Then Return False
                Dim t As Date = dev.Clock
                year = t.Year
                month = t.Month
                day = t.Day
                hour = t.Hour
                minute = t.Minute
                second = t.Second
                Return True
            End SyncLock
        End Function

        ''' <summary>Sets the device clock to the PC clock.</summary>
        Public Function SetDeviceTime(ByVal machineNumber As Integer) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open()
                If dev Is Nothing Then Return False
                dev.Clock = Date.Now
                dev.Save()
                Return True
            End SyncLock
        End Function
#End Region

#Region "Time zones"
        ''' <summary>A time zone as seven days of HHmm in and HHmm out (56 digits); all zero until set.</summary>
        Public Function GetTZInfo(ByVal machineNumber As Integer, ByVal index As Integer, ByRef timeZone As String) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open()
                If dev Is Nothing Then Return False
                timeZone = If(dev.Data.ContainsKey("zk.tz" & index), dev.Data("zk.tz" & index), New String("0"c, 56))
                Return True
            End SyncLock
        End Function

        Public Function SetTZInfo(ByVal machineNumber As Integer, ByVal index As Integer, ByVal timeZone As String) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open()
                If dev Is Nothing Then Return False
                dev.Data("zk.tz" & index) = If(timeZone, "")
                dev.Save()
                Return True
            End SyncLock
        End Function

        ''' <summary>The user's three time zones as "a:b:c"; 0 for none.</summary>
        Public Function GetUserTZStr(ByVal machineNumber As Integer, ByVal enrollNumber As Integer, ByRef timeZones As String) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open()
                If dev Is Nothing OrElse dev.FindUser(enrollNumber) Is Nothing Then Return False
                timeZones = If(dev.Data.ContainsKey("zk.usertz" & enrollNumber), dev.Data("zk.usertz" & enrollNumber), "0:0:0")
                Return True
            End SyncLock
        End Function

        Public Function SetUserTZStr(ByVal machineNumber As Integer, ByVal enrollNumber As Integer, ByVal timeZones As String) As Boolean
            SyncLock DeviceFile.Gate
                Dim dev As DeviceFile = Open()
                If dev Is Nothing OrElse dev.FindUser(enrollNumber) Is Nothing Then Return False
                dev.Data("zk.usertz" & enrollNumber) = If(timeZones, "")
                dev.Save()
                Return True
            End SyncLock
        End Function
#End Region
    End Class

    Public Class CZKEMClass
        Inherits CZKEM
    End Class

End Namespace
