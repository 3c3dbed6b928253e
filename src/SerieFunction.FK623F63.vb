' Wraps the FK623 SDK for one terminal: reading, writing and deleting enrollment data, user names,
' privileges, device time and parameters, clearing logs, reading a USB log file, and packing
' access time zones. Every device call passes the shared HandleIndex. strConn(2) picks the SDK
' form: "CiF77S" and "CiF76S" use the _StringID calls with the enroll number as text, and other
' values use the numeric calls. Time zone and weekly pass-time settings travel as fixed binary
' layouts: a structure is marshalled into a byte array and handed to the SDK, and on reads the
' filled array is marshalled back into the structure. Most methods turn a positive SDK result into
' True or the fetched value, and turn exceptions into False or Nothing.
Imports System.Net.Sockets
Imports AxRealSvrOcxTcpLib.AxRealOcx
Imports SBXPCLib.AxSBXPC
Imports Riss.Devices
Imports System.Runtime.InteropServices

Partial Public Class SerieFunction
    Partial Class FK623F63
        ''' <summary>
        ''' Upper bound for time zone IDs; SetPassTime replaces any ID outside 1 to 255 with 1.
        ''' </summary>
        Public Const TIME_ZONE_COUNT As Integer = 255

        ''' <summary>
        ''' Field order is the binary layout the SDK reads. Two Integers (8 bytes) plus six 4-byte
        ''' TIME_SLOT entries (24 bytes) give Marshal.SizeOf 32, which fits the 33-byte buffers,
        ''' declared with upper bound 32, in GetPassTime and SetPassTime.
        ''' </summary>
        Public Structure TIME_ZONE
            Public Size As Integer
            Public TimeZoneId As Integer
            <MarshalAs(UnmanagedType.ByValArray, SizeConst:=6)> Public TimeSlots() As TIME_SLOT

            ''' <summary>
            ''' Call before marshalling a new TIME_ZONE, so that Size is stamped from
            ''' SIZE_TIME_ZONE_STRUCT and TimeSlots holds an array.
            ''' </summary>
            Public Sub Init()
                Size = SIZE_TIME_ZONE_STRUCT
                TimeZoneId = 0
                ReDim TimeSlots(6)
            End Sub
        End Structure

        ''' <summary>
        ''' One window of four bytes: start hour and minute, then end hour and minute.
        ''' </summary>
        Public Structure TIME_SLOT
            Public StartHour As Byte
            Public StartMinute As Byte
            Public EndHour As Byte
            Public EndMinute As Byte
        End Structure
        ''' <summary>
        ''' Marshals to 4 + 4 + 7 + 1 = 16 bytes, which fits the 17-byte buffers used by
        ''' SetUserPassTime and GetUserPassTime.
        ''' </summary>
        Public Structure USER_WEEK_PASS_TIME
            Public Size As Integer
            Public UserId As Integer
            <MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public WeekPassTime() As Byte
            Public Reserved As Byte
            Public Sub Init()
                Size = SIZE_USER_WEEK_PASS_TIME_STRUCT
                UserId = 0
                ReDim WeekPassTime(7)
            End Sub
        End Structure

        ''' <summary>
        ''' Reads one backup slot into a buffer of FACE_DATA_SIZE + 1 bytes. The buffer is returned
        ''' only when the SDK result is positive. An empty strConn, a failed read or an exception
        ''' all give Nothing. The user-data and password outputs are read and then discarded.
        ''' </summary>
        Public Function GetFaceFpPassCard(EnrollNumber As Long, BackupNumber As Integer) As Byte()
            Try
                Dim achFaceFpPassCard(FACE_DATA_SIZE) As Byte
                Dim vUserData As Integer, vPassWord As Integer, enrollnumbers As String
                ' String-ID models get the decimal text of the number, so 1025 becomes "1025".
                enrollnumbers = EnrollNumber
                If strConn.Length > 0 Then
                    If strConn(2).ToString = "CiF77S" Or strConn(2).ToString = "CiF76S" Then
                        If 0 < FK623.FK_GetEnrollData_StringID(HandleIndex, enrollnumbers, BackupNumber, vUserData, achFaceFpPassCard, vPassWord) Then
                            Return achFaceFpPassCard
                        End If
                    ElseIf strConn(2).ToString = "CMiF75S" Then
                        ' CUInt throws OverflowException for a negative EnrollNumber or one above
                        ' UInteger.MaxValue. The Catch below turns that into Nothing.
                        If 0 < FK623.FK_GetEnrollData(HandleIndex, CUInt(EnrollNumber), BackupNumber, vUserData, achFaceFpPassCard, vPassWord) Then
                            Return achFaceFpPassCard
                        End If
                    Else
                        If 0 < FK623.FK_GetEnrollData(HandleIndex, CUInt(EnrollNumber), BackupNumber, vUserData, achFaceFpPassCard, vPassWord) Then
                            Return achFaceFpPassCard
                        End If
                    End If
                End If
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Uses no model check; every model goes through FK_GetEnrollDataWithString. Any result
        ''' that is not positive falls through to Nothing.
        ''' </summary>
        Public Function GetFaceFpPassCardStr(EnrollNumber As Integer, BackupNumber As Integer) As String
            Try
                Dim vUserData As Integer, str As String
                If 0 < FK623.FK_GetEnrollDataWithString(HandleIndex, EnrollNumber, BackupNumber, vUserData, str) Then
                    Return str
                End If
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Calls FK_EnableUser thirteen times, with each status code from 0 to 12 and flag 1. The
        ''' results are ignored, so the method returns True even if every call fails. DisableUser
        ''' repeats the loop with flag 0.
        ''' </summary>
        Public Function EnableUser(EnrollNumber As Long) As Boolean
            Dim status As Integer
            For status = 0 To 12
                Call FK623.FK_EnableUser(HandleIndex, EnrollNumber, status, 1)
            Next
            Return True
        End Function

        Public Function DisableUser(EnrollNumber As Long) As Boolean
            Dim status As Integer
            For status = 0 To 12
                Call FK623.FK_EnableUser(HandleIndex, EnrollNumber, status, 0)
            Next
            Return True
        End Function

        ''' <summary>
        ''' Dispatches on strConn(2) in the same way as the read methods. SDK results are not
        ''' examined.
        ''' </summary>
        Public Function DeleteUser(EnrollNumber As Long, BackupNumber As Integer)
            Dim enrollnumbers As String
            enrollnumbers = EnrollNumber
            If strConn(2).ToString = "CiF77S" Or strConn(2).ToString = "CiF76S" Then
                Call FK623.FK_DeleteEnrollData_StringID(HandleIndex, enrollnumbers, BackupNumber)
            Else
                Call FK623.FK_DeleteEnrollData(HandleIndex, EnrollNumber, BackupNumber)
            End If
        End Function

        ''' <summary>
        ''' Data is passed to the SDK as given, with 0 as the last argument. Returns True only on a
        ''' positive SDK result; any other result, or an exception, ends at the final Return False.
        ''' </summary>
        Public Function SetFaceFpPassCard(EnrollNumber As Integer, BackupNumber As Integer, Privilege As Integer, Data As Object) As Boolean
            Try
                Dim achEnrollNumbers As String
                ' An Integer always converts to non-empty text, for example -5 becomes "-5", so
                ' the Length test passes for any EnrollNumber.
                achEnrollNumbers = EnrollNumber

                If achEnrollNumbers.Length > 0 Then
                    If strConn(2).ToString = "CiF77S" Or strConn(2).ToString = "CiF76S" Then
                        If 0 < FK623.FK_PutEnrollData_StringID(HandleIndex, achEnrollNumbers, BackupNumber, Privilege, Data, 0) Then
                            Return True
                        End If
                    Else
                        If 0 < FK623.FK_PutEnrollData(HandleIndex, EnrollNumber, BackupNumber, Privilege, Data, 0) Then
                            Return True
                        End If
                    End If
                Else
                    If 0 < FK623.FK_PutEnrollData(HandleIndex, EnrollNumber, BackupNumber, Privilege, Data, 0) Then
                        Return True
                    End If
                End If
            Catch ex As Exception
            End Try
            Return False
        End Function

        ''' <summary>
        ''' Nothing else in this class calls FK_SaveEnrollData, so the put, delete and privilege
        ''' methods never invoke it themselves.
        ''' </summary>
        Public Function SaveChange()
            Call FK623.FK_SaveEnrollData(HandleIndex)
        End Function

        ''' <summary>
        ''' Parameter order differs from the SDK call: the method takes Privilege before
        ''' BackupNumber, but FK_ModifyPrivilege receives BackupNumber before Privilege.
        ''' </summary>
        Public Function ModifyPrivilege(EnrollNumber As Integer, Privilege As Integer, BackupNumber As Integer) As Boolean
            Try
                If 0 < FK623.FK_ModifyPrivilege(HandleIndex, EnrollNumber, BackupNumber, Privilege) Then
                    Return True
                End If
            Catch ex As Exception
            End Try
            Return False
        End Function

        ''' <summary>
        ''' Treats any nonzero result as success, including negative values, unlike the 0 &lt; tests
        ''' elsewhere. On failure the function reaches End Function without a Return, which yields
        ''' False.
        ''' </summary>
        Public Function SetName(EnrollNumber As Integer, Name As String) As Boolean
            If strConn(2).ToString = "CiF77S" Or strConn(2).ToString = "CiF76S" Then
                Dim str As String
                str = EnrollNumber
                If FK623.FK_SetUserName_StringID(HandleIndex, str, Name) <> 0 Then
                    Return True
                Else

                End If
            ElseIf strConn(2).ToString = "CMiF75S" Then
                If FK623.FK_SetUserName(HandleIndex, EnrollNumber, Name) <> 0 Then
                    Return True
                Else

                End If
            Else
                If FK623.FK_SetUserName(HandleIndex, EnrollNumber, Name) <> 0 Then
                    Return True
                Else

                End If
            End If
        End Function

        ''' <summary>
        ''' On failure or exception, Nothing converts to the default Date (0001-01-01 00:00:00),
        ''' which is the only failure signal.
        ''' </summary>
        Public Function GetMachineTime() As Date
            Try
                Dim vdtDeviceTime As Date
                vdtDeviceTime = Nothing
                If 0 <> FK623.FK_GetDeviceTime(HandleIndex, vdtDeviceTime) Then
                    Return vdtDeviceTime
                End If
            Catch ex As Exception
            End Try
            Return Nothing
        End Function

        ''' <summary>
        ''' Writes the PC's local clock and then reads the device clock back. The returned value is
        ''' what the device reports, or the default Date on any failure.
        ''' </summary>
        Public Function SetMachineTime() As Date
            Try
                If 0 <> FK623.FK_SetDeviceTime(HandleIndex, Date.Now) Then
                    Return GetMachineTime()
                End If
            Catch ex As Exception
            End Try
            Return Nothing
        End Function

        ''' <summary>
        ''' Returns 0 both on failure and when the parameter's real value is 0, so callers cannot
        ''' tell them apart.
        ''' </summary>
        Public Function GetDeviceInfo(parameter As Integer) As Integer
            Try
                Dim value As Integer = 0
                If 0 < FK623.FK_GetDeviceInfo(HandleIndex, parameter, value) Then
                    Return value
                End If
            Catch ex As Exception
            End Try
            Return 0
        End Function

        ''' <summary>
        ''' Has no declared return type, so the Boolean result comes back boxed as Object.
        ''' </summary>
        Public Function SetDeviceInfo(parameter As Integer, value As Integer)
            Try
                If 0 < FK623.FK_SetDeviceInfo(HandleIndex, parameter, value) Then Return True
            Catch ex As Exception
            End Try
            Return False
        End Function

        ''' <summary>
        ''' ClearSLog, ClearGLog and ClearUser map a positive SDK result to True. Unlike most
        ''' methods here they have no Try, so an SDK exception reaches the caller.
        ''' </summary>
        Public Function ClearSLog() As Boolean
            If 0 < FK623.FK_EmptySuperLogData(HandleIndex) Then
                Return True
            Else
                Return False
            End If
        End Function

        Public Function ClearGLog()
            If 0 < FK623.FK_EmptyGeneralLogData(HandleIndex) Then
                Return True
            Else
                Return False
            End If
        End Function

        Public Function ClearUser() As Boolean
            If 0 < FK623.FK_EmptyEnrollData(HandleIndex) Then
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Calls FK_BenumbAllManager. A result that is not positive, or an exception, gives False.
        ''' </summary>
        Public Function ClearAllPrivilage() As Boolean
            Try
                If 0 < FK623.FK_BenumbAllManager(HandleIndex) Then
                    Return True
                End If
            Catch ex As Exception
            End Try
            Return False
        End Function

        ''' <summary>
        ''' Loads a USB log file, then drains records until FK_GetGeneralLogData returns anything
        ''' but 1, such as -7 at the end. If the load itself
        ''' does not return 1, the function returns Nothing.
        ''' </summary>
        Public Function GetUSBDecry(vstrFileName As String) As List(Of GLOG)
            Dim nResult As Integer = 0
            Dim lstGLog As List(Of GLOG) = New List(Of GLOG)()
            nResult = FK623.FK_USBLoadGeneralLogDataFromFile(HandleIndex, vstrFileName)
            If nResult = 1 Then
                While nResult = 1
                    ' These variables are declared inside the loop, so every record starts from
                    ' zeroed outputs instead of the previous record's values.
                    Dim vUserID As Integer = 0, vVerifyMode As Integer = 0, vIOMode As Integer = 0, vdtTime As Date = Nothing
                    nResult = FK623.FK_GetGeneralLogData(HandleIndex, vUserID, vVerifyMode, vIOMode, vdtTime)
                    If nResult = 1 Then
                        Dim add As GLOG = New GLOG()
                        add.ENROLLID = CStr(vUserID)
                        add.TIMEREC = vdtTime
                        ' VERIFY is filled from the in/out mode and ACTION from the verify mode;
                        ' ZK.GetLog maps its fields the same way.
                        add.VERIFY = vIOMode
                        add.ACTION = vVerifyMode
                        lstGLog.Add(add)
                    End If
                End While
                Return lstGLog
            End If
        End Function

        ''' <summary>
        ''' Decodes the bytes as UTF-8, takes the text after the first colon and round-trips it
        ''' through Long, which strips leading zeros: "IDC_HS1:000123" gives "123". Text without a
        ''' colon throws IndexOutOfRangeException, and a non-numeric card throws
        ''' InvalidCastException.
        ''' </summary>
        Public Function DecodeCard(aByte As Byte()) As String
            Dim str As String
            str = FK623.ByteArrayUtf8ToString(aByte)
            Return CLng(str.Split(":")(1)).ToString()
        End Function

        ''' <summary>
        ''' Prefixes the card text with "IDC_HS1:" and writes it as UTF-16 into a buffer of
        ''' FACE_DATA_SIZE + 1 bytes, so "123" becomes "IDC_HS1:123".
        ''' </summary>
        Public Function EncodeCard(aStr As String) As Byte()
            Dim str As String, aByte() As Byte
            str = "IDC_HS1" & ":" & aStr
            ReDim aByte(FACE_DATA_SIZE)
            FK623.StringToByteArrayUtf16(str, aByte)
            Return aByte
        End Function

        ''' <summary>
        ''' Copies the structure's unmanaged layout into the first SizeOf bytes of aByteArray. If
        ''' the array is shorter than that layout, it returns silently and leaves the array
        ''' untouched. Exceptions are swallowed. Bytes past the structure keep their earlier values.
        ''' </summary>
        Public Sub ConvertStructureToByteArray(aStruct As Object, aByteArray As Byte())
            Try
                Dim aPtr As IntPtr = IntPtr.Zero
                Dim aSize As Integer = Marshal.SizeOf(aStruct)
                If aByteArray.Length < aSize Then
                    Return
                End If
                aPtr = Marshal.AllocHGlobal(aSize)
                Marshal.StructureToPtr(aStruct, aPtr, False)
                Marshal.Copy(aPtr, aByteArray, 0, aSize)
                Marshal.FreeHGlobal(aPtr)
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' Reverse of ConvertStructureToByteArray. Reads the first SizeOf(aType) bytes and returns
        ''' a boxed structure. A short array or an exception gives Nothing.
        ''' </summary>
        Public Function ConvertByteArrayToStructure(aByteArray As Byte(), aType As Type) As Object
            Try
                Dim aStruct As Object
                Dim aPtr As IntPtr
                Dim aSize As Integer = Marshal.SizeOf(aType)
                If aByteArray.Length < aSize Then
                    Return Nothing
                End If
                aPtr = Marshal.AllocHGlobal(aSize)
                Marshal.Copy(aByteArray, 0, aPtr, aSize)
                aStruct = Marshal.PtrToStructure(aPtr, aType)
                Marshal.FreeHGlobal(aPtr)
                Return aStruct
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' The request buffer carries the wanted TimeZoneId to the SDK, and the SDK fills the same
        ''' buffer with that zone's slots, which are then unmarshalled.
        ''' </summary>
        Public Function GetPassTime(TimeZoneID As Integer) As TIME_ZONE
            Dim aByteArray(32) As Byte
            Dim vnResult As Integer
            Dim pTimeZone As New TIME_ZONE
            pTimeZone.Init()
            pTimeZone.TimeZoneId = TimeZoneID
            ConvertStructureToByteArray(pTimeZone, aByteArray)
            vnResult = FK623.FK_HS_GetTimeZone(HandleIndex, aByteArray)
            If 0 < vnResult Then
                Dim temp As Object
                temp = ConvertByteArrayToStructure(aByteArray, GetType(TIME_ZONE))
                pTimeZone = CType(temp, TIME_ZONE)
                Return pTimeZone
            End If
            ' Nothing here is the default TIME_ZONE, with TimeZoneId 0 and TimeSlots set to
            ' Nothing.
            Return Nothing
        End Function

        Public Function SetPassTime(ByVal vTimeZone As TIME_ZONE) As Boolean
            ' Clamps out-of-range IDs on the local copy only: 0, -3 or 300 all become 1, so an
            ' invalid ID overwrites zone 1.
            If vTimeZone.TimeZoneId < 1 Or vTimeZone.TimeZoneId > TIME_ZONE_COUNT Then
                vTimeZone.TimeZoneId = 1
            End If
            Dim aByteArray(32) As Byte
            ConvertStructureToByteArray(vTimeZone, aByteArray)
            Dim vnResult As Integer = FK623.FK_HS_SetTimeZone(HandleIndex, aByteArray)
            If 0 < vnResult Then
                Return True
            Else
                Return False
            End If
        End Function
        ''' <summary>
        ''' Returns True on a positive result. Otherwise it falls off the end, which returns False.
        ''' </summary>
        Public Function SetUserPassTime(ByVal vUserPassTime As USER_WEEK_PASS_TIME) As Boolean
            Dim aByteArray(16) As Byte
            ConvertStructureToByteArray(vUserPassTime, aByteArray)
            Dim vnResult As Integer = FK623.FK_HS_SetUserWeekPassTime(HandleIndex, aByteArray)
            If 0 < vnResult Then Return True
        End Function
        ''' <summary>
        ''' Has no declared return type, so it returns a boxed USER_WEEK_PASS_TIME on success and
        ''' Nothing otherwise.
        ''' </summary>
        Public Function GetUserPassTime(ByVal EnrollNumber As Integer)
            Dim aByteArray(16) As Byte
            Dim pUserPassTime As New USER_WEEK_PASS_TIME
            pUserPassTime.Init()
            pUserPassTime.UserId = EnrollNumber
            ConvertStructureToByteArray(pUserPassTime, aByteArray)
            Dim vnResult As Integer = FK623.FK_HS_GetUserWeekPassTime(HandleIndex, aByteArray)
            If 0 < vnResult Then
                Dim temp As Object
                temp = ConvertByteArrayToStructure(aByteArray, GetType(USER_WEEK_PASS_TIME))
                pUserPassTime = CType(temp, USER_WEEK_PASS_TIME)
                Return pUserPassTime
            Else
                Return Nothing
            End If
        End Function

    End Class
End Class
