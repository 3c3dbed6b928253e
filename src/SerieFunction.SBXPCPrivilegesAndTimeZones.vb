' Wraps calls to the SBXPCDLL and FOWAttend libraries for fingerprint and attendance terminals.
' The SBXPC part covers user privileges, enabling users, names, cards, photos, log and user
' clearing, per-user time zones, the device time-zone table and bell times; every call reads the
' machine number from strConn(0). Two families handle time zones. The "263" methods move the table
' through the timeZoneInfo buffer with Get/SetDeviceLongInfo, and the others move TimeZoneByte
' through XML. The expected order is: fetch the table, copy one zone into SectionTZG2 with
' SetTimeToStruc, edit it, write sections back with SetStrucToTimeBytes, then send. FWATTEND opens
' a connection, keeps its handle in fnCommHandleIndex, and reuses that handle to disconnect or
' disable the device.
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices

Partial Public Class SerieFunction


#Region "SSR SBXPC"

    Partial Public Class SBXPC
        Inherits SerieFunction
        '-----------------------SecTionTimeZona---------------------------
        Public Structure SturcSecTionTimeZone
            ''' <summary>
            ''' The four byte fields follow the same order as the first four bytes of each 5-byte
            ''' section in the time-zone buffers: start hour, start minute, end hour, end minute.
            ''' </summary>
            Dim StartHr As Byte
            Dim StartMin As Byte
            Dim EndHr As Byte
            Dim EndMin As Byte
        End Structure

#Region "Privilage"

        ''' <summary>
        ''' Sends the password through SetEnrollData1 with Nothing as the data object. Any exception
        ''' is swallowed and ends as False. A True result comes back boxed in the Object return
        ''' type.
        ''' </summary>
        Public Function SetPassCard(ByVal EnrollNumber As Integer, ByVal BackupNumber As Integer, ByRef Privilege As Int32, ByVal Pass As String) As Object 'Add Password
            Dim port As Integer = Convert.ToInt32(strConn(0))
            Dim connStr As String = strConn(2)
            Dim myObject As Object = Nothing
            Dim ret As Boolean = False
            Try
                ret = SBXPCDLL.SetEnrollData1(port, EnrollNumber, BackupNumber, Privilege, myObject, Pass)
                If ret = True Then
                    Return True
                End If
            Catch ex As Exception
            End Try
            Return False
        End Function

        ''' <summary>
        ''' Writes 0 at address 12 for each user in turn. An empty list returns False. The first
        ''' failing user returns False at once and skips the rest, so some users may already have
        ''' been cleared. Only a full pass returns True.
        ''' </summary>
        Public Function ClearAllPrivilage(ByVal User As List(Of USERINFO)) As Boolean
            If User.Count = 0 Then
                Return False
            End If
            For Each row In User
                Dim port1 As Integer = Convert.ToInt32(strConn(0))
                Dim m_port As Integer = port1
                Dim DIN As Long = row.ID
                Dim Address As Long = 12
                Dim value As Long = 0

                ' The machine number is passed both as the port and as the second machine
                ' argument, the same way ModifyPrivilege does it.
                If SBXPCDLL.ModifyPrivilege(port1, DIN, m_port, Address, value) Then
                    ClearAllPrivilage = True
                Else
                    Return False
                End If
            Next
        End Function

        ''' <summary>
        ''' Single-user form of ClearAllPrivilage: it writes the given privilege value instead of 0
        ''' to the same address 12.
        ''' </summary>
        Public Function ModifyPrivilege(ByVal DIN As Integer, ByVal Privilege As Integer) As Object
            Dim port As Integer = Convert.ToInt32(strConn(0))
            Dim m_port As Integer = port
            Dim Address As Long = 12
            Dim Dta As Long = Privilege
            If SBXPCDLL.ModifyPrivilege(port, DIN, m_port, Address, Dta) = True Then
                Return True
            Else
                Return False
            End If
        End Function
#End Region
        ''' <summary>
        ''' Uses the MachineNumber argument rather than strConn(0), so the caller chooses the
        ''' terminal. A flag of 1 goes to EnableUser, and DisableUser below sends 0 through the same
        ''' library call.
        ''' </summary>
        Public Function EnableUser(ByVal MachineNumber As Integer, ByVal EnrollNumber As Integer) As Boolean
            Dim ENABLE_Fg As Integer
            Dim Address As Integer
            Address = 12
            ENABLE_Fg = 1
            'เปิดลายนิ้วมือ
            If SBXPCDLL.EnableUser(MachineNumber, EnrollNumber, MachineNumber, Address, ENABLE_Fg) Then
                Return True
            Else
                Return False
            End If
        End Function
        ''' <summary>
        ''' Same call as EnableUser, with the flag set to 0.
        ''' </summary>
        Public Function DisableUser(ByVal MachineNumber As Integer, ByVal EnrollNumber As Integer) As Boolean
            Dim ENABLE_Fg As Integer
            Dim Address As Integer
            Address = 12
            ENABLE_Fg = 0
            If SBXPCDLL.EnableUser(MachineNumber, EnrollNumber, MachineNumber, Address, ENABLE_Fg) Then
                Return True
            Else
                Return False
            End If
        End Function
        ''' <summary>
        ''' Passes the parameter code and value through unchanged and returns the library's success
        ''' flag boxed as Object.
        ''' </summary>
        Public Function SetDeviceInfo(ByVal parameter As Integer, ByVal value As Integer) As Object
            Dim port As Integer = Convert.ToInt32(strConn(0))
            If SBXPCDLL.SetDeviceInfo(port, parameter, value) = True Then
                Return True
            Else
                Return False
            End If
        End Function
        ''' <summary>
        ''' Builds the request header by hand rather than through MakeXMLCommandHeader, and adds
        ''' MachineID with XML_AddLong instead of XML_AddInt. Success requires both a True from
        ''' GeneralOperationXML and a ResultCode of exactly "Success" in the reply that is parsed
        ''' back into strXML.
        ''' </summary>
        Public Function RemoteFP(ByVal vEnrollNumber As Integer) As Boolean
            Dim port As Integer
            Dim strXML As String
            Dim ResultCode As String
            strXML = ""
            port = Convert.ToInt32(strConn(0))
            SBXPCDLL.XML_AddString(strXML, "REQUEST", "RemoteEnroll")
            SBXPCDLL.XML_AddString(strXML, "MSGTYPE", "request") 'ต้องเป็น Op ที่ซอฟไปขอ  ขอ request เขาก็ต้องตอบกลับ ถ้าเราเขียน protocol มุณถึงจะใส่ response หรือ event
            SBXPCDLL.XML_AddLong(strXML, "MachineID", port)
            SBXPCDLL.XML_AddLong(strXML, "UserID", vEnrollNumber)
            SBXPCDLL.XML_AddString(strXML, "Backup", "RemoteEnrollFP")
            SBXPCDLL.XML_AddBoolean(strXML, "ShowProgress", False)
            If (SBXPCDLL.GeneralOperationXML(port, strXML)) Then
                ' ResultCode is cleared before parsing, so a missing ResultCode element leaves it
                ' empty and the method returns False.
                ResultCode = ""
                SBXPCDLL.XML_ParseString(strXML, "ResultCode", ResultCode)
                If ResultCode = "Success" Then
                    Return True
                End If
            End If
            Return False
        End Function

        ''' <summary>
        ''' The request string is reused as the reply, and the photo is parsed out of it. Returns
        ''' Nothing if the operation fails, if parsing fails, or if any exception occurs.
        ''' </summary>
        Public Overloads Function GetProfilePic(ByVal UID As Integer) As Byte()
            Dim res As Boolean
            Dim port As Integer = Convert.ToInt32(strConn(0))
            Dim xmlstring As String = ""
            xmlstring = MakeXMLCommandHeader("GetUserPhotoData")
            SBXPCDLL.XML_AddLong(xmlstring, "UserID", UID)
            res = SBXPCDLL.GeneralOperationXML(port, xmlstring)
            Dim bufSize As Integer = 8192
            Try
                If (res) Then
                    ' The default of 8192 is replaced by the PhotoSize from the reply. For
                    ' example, a size of 5000 gives an array with indices 0 to 4999, and a size of
                    ' 0 gives an empty array.
                    bufSize = SBXPCDLL.XML_ParseInt(xmlstring, "PhotoSize")
                    Dim mybuff() As Byte
                    ReDim mybuff(bufSize - 1)
                    ' The array is pinned so the native parser can write into it by address, and
                    ' it is unpinned in Finally even when parsing throws.
                    Dim myHandle As GCHandle = GCHandle.Alloc(mybuff, GCHandleType.Pinned)
                    Try
                        Dim myDataPtr As IntPtr = myHandle.AddrOfPinnedObject()
                        res = SBXPCDLL.XML_ParseBinaryLong(xmlstring, "PhotoData", myDataPtr.ToInt32, bufSize)
                    Finally
                        myHandle.Free()
                    End Try
                    If Not res Then
                        Return Nothing
                    End If
                    Return mybuff
                Else
                    Return Nothing
                End If
            Catch
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Pic must not be Nothing, because Pic.Length is read outside any Try. The array is pinned
        ''' only while XML_AddBinaryLong reads it. PhotoSize is added after PhotoData, and any
        ''' exception from the send gives False.
        ''' </summary>
        Public Function SetProfilePic(ByVal UID As Integer, ByVal Pic() As Byte) As Boolean
            Dim port As Integer = Convert.ToInt32(strConn(0))
            Dim res As Boolean
            Dim xmlstring As String = ""
            'convert byte array to ptr to byte array
            Dim PicSize As Integer = Pic.Length
            Dim mybuff() As Byte = Pic
            Dim myHandle As GCHandle = GCHandle.Alloc(mybuff, GCHandleType.Pinned)
            Try
                Dim myDataPtr As IntPtr = myHandle.AddrOfPinnedObject()

                'generate xml string
                xmlstring = MakeXMLCommandHeader("SetUserPhotoData")
                SBXPCDLL.XML_AddLong(xmlstring, "UserID", UID)

                SBXPCDLL.XML_AddBinaryLong(xmlstring, "PhotoData", myDataPtr.ToInt32, PicSize)
            Finally
                myHandle.Free()
            End Try
            SBXPCDLL.XML_AddInt(xmlstring, "PhotoSize", PicSize)

            'call operation
            Try
                res = SBXPCDLL.GeneralOperationXML(port, xmlstring)
                If (res) Then
                    Return True
                Else
                    Return False
                End If
            Catch
                Return False
            End Try
        End Function

#Region "Upload"

        ''' <summary>
        ''' Produces the three-element header (REQUEST, MSGTYPE "request", MachineID) that the photo
        ''' methods start from. Other methods in this class write the same three elements inline.
        ''' </summary>
        Public Function MakeXMLCommandHeader(ByVal request As String) As String
            Dim port As Integer = Convert.ToInt32(strConn(0))
            Dim res As String = ""
            SBXPCDLL.XML_AddString(res, "REQUEST", request)
            SBXPCDLL.XML_AddString(res, "MSGTYPE", "request") 'ต้องเป็น Op ที่ซอฟไปขอ  ขอ request เขาก็ต้องตอบกลับ ถ้าเราเขียน protocol มุณถึงจะใส่ response หรือ event
            SBXPCDLL.XML_AddInt(res, "MachineID", port)
            Return res
        End Function

        ''' <summary>
        ''' Sends the card as CardNum1 with CardNum2 set to 0 and UserPriv set to 0, so the call
        ''' also sends privilege 0 for the user.
        ''' </summary>
        Public Function UploadCard(ByVal EnrollNumber As Integer, ByVal CardNumber As Long) As Boolean
            Dim port As Integer
            Dim strXML As String
            strXML = ""
            port = Convert.ToInt32(strConn(0))
            Dim iRet As Boolean = SBXPCDLL.XML_AddString(strXML, "REQUEST", "SetLongCardNum")
            iRet = SBXPCDLL.XML_AddString(strXML, "MSGTYPE", "request") And iRet
            iRet = SBXPCDLL.XML_AddInt(strXML, "MachineID", port)
            iRet = SBXPCDLL.XML_AddInt(strXML, "UserID", EnrollNumber)
            iRet = SBXPCDLL.XML_AddInt(strXML, "UserPriv", 0)
            iRet = SBXPCDLL.XML_AddLong(strXML, "CardNum1", CardNumber)
            iRet = SBXPCDLL.XML_AddLong(strXML, "CardNum2", 0)
            ' Each assignment above overwrites iRet, so only the result of GeneralOperationXML
            ' decides the return value.
            iRet = SBXPCDLL.GeneralOperationXML(port, strXML)
            If iRet Then
                Return True
            End If
            Return False
        End Function

#End Region

        ''' <summary>
        ''' Passes the name string straight to SetUserName1 with no length or character checks.
        ''' </summary>
        Public Function SetName(ByVal EnrollNumber As Integer, ByVal Name As String) As Boolean 'Update
            Dim port1 As Integer = Convert.ToInt32(strConn(0))
            If SBXPCDLL.SetUserName1(port1, EnrollNumber, Name) Then
                Return True
            Else
                Return False
            End If

        End Function

        ''' <summary>
        ''' Returns the library's success flag for emptying the super log on the terminal in
        ''' strConn(0).
        ''' </summary>
        Public Function ClearSLog() As Boolean 'Clear Log
            Dim port1 As Integer = Convert.ToInt32(strConn(0))
            If (SBXPCDLL.EmptySuperLogData(port1)) Then
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Same pattern as ClearSLog, but it empties the general log. Without an As clause, the
        ''' Boolean comes back as Object.
        ''' </summary>
        Public Function ClearGLog()
            Dim port1 As Integer = Convert.ToInt32(strConn(0))
            If (SBXPCDLL.EmptyGeneralLogData(port1)) Then
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Empties all enroll data on the terminal and returns the result as Object.
        ''' </summary>
        Public Function ClearUser()
            Dim port1 As Integer = Convert.ToInt32(strConn(0))
            If (SBXPCDLL.EmptyEnrollData(port1)) Then
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Deletes one user, passing the machine number twice and the fixed value 12, in the same
        ''' way as the privilege calls.
        ''' </summary>
        Public Function DeleteUser(ByVal EnrollNumber As Integer)
            Dim port1 As Integer = Convert.ToInt32(strConn(0))
            If SBXPCDLL.DeleteEnrollData(port1, EnrollNumber, port1, 12) Then
                Return True
            Else
                Return False
            End If
        End Function

        ''-------------------ComTimeZone----------------------

        Public Function GetTimeZone263() As Boolean

            Dim res As Boolean
            Dim xmlstring As String = ""
            res = False
            Dim port As Integer = Convert.ToInt32(strConn(0))
            Try
                ' timeZoneInfo is pinned so GetDeviceLongInfo can fill it in place under kind 3.
                ' Exceptions are swallowed, so any failure returns False and leaves the buffer in
                ' whatever state it reached.
                Dim TimeZoneHandle As GCHandle = GCHandle.Alloc(timeZoneInfo, GCHandleType.Pinned)
                Try
                    Dim TimeZonePtr As IntPtr = TimeZoneHandle.AddrOfPinnedObject()
                    res = SBXPCDLL.GetDeviceLongInfo(port, 3, TimeZonePtr.ToInt32)
                Finally
                    TimeZoneHandle.Free()
                End Try

            Catch ex As Exception


            End Try
            Return res
        End Function

        ''' <summary>
        ''' Sends the whole timeZoneInfo buffer under kind 3, so any zone edited with
        ''' SetStrucToTimeBytes263 must already be written into it before this call.
        ''' </summary>
        Public Function SetTimeZone263() As Boolean
            Dim res As Boolean
            Dim xmlstring As String = ""
            res = False
            Dim port As Integer = Convert.ToInt32(strConn(0))
            Try
                Dim TimeZoneHandle As GCHandle = GCHandle.Alloc(timeZoneInfo, GCHandleType.Pinned)
                Try
                    Dim TimeZonePtr As IntPtr = TimeZoneHandle.AddrOfPinnedObject()
                    res = SBXPCDLL.SetDeviceLongInfo(port, 3, TimeZonePtr.ToInt32)
                Finally
                    TimeZoneHandle.Free()
                End Try
                If (res) Then
                    Return True
                End If
            Catch ex As Exception


            End Try
            Return False
        End Function


        ''' <summary>
        ''' Copies one zone out of timeZoneInfo into SectionTZG2 indices 0 to 7. Each zone takes 8
        ''' sections of 5 bytes, which is 40 bytes. For example, zone 2, section 3 reads bytes
        ''' (2*8+3)*5 = 95 through 98, and byte 99 is not read.
        ''' </summary>
        Public Sub SetTimeToStruc263(ByVal TimeZoneNo As Integer)
            Dim i As Integer
            For i = 0 To 7 'แบ่งเป็น 7 วัน
                SectionTZG2(i).StartHr = timeZoneInfo((TimeZoneNo * 8 + i) * 5)
                SectionTZG2(i).StartMin = timeZoneInfo((TimeZoneNo * 8 + i) * 5 + 1)
                SectionTZG2(i).EndHr = timeZoneInfo((TimeZoneNo * 8 + i) * 5 + 2)
                SectionTZG2(i).EndMin = timeZoneInfo((TimeZoneNo * 8 + i) * 5 + 3)
            Next

        End Sub
        ''' <summary>
        ''' The reverse of SetTimeToStruc263 for a single section. It writes only the first four
        ''' bytes of the slot, so the fifth byte keeps its previous value.
        ''' </summary>
        Public Sub SetStrucToTimeBytes263(ByVal TimeZoneNo As Integer, ByVal Section As Integer)
            timeZoneInfo((TimeZoneNo * 8 + Section) * 5) = SectionTZG2(Section).StartHr
            timeZoneInfo((TimeZoneNo * 8 + Section) * 5 + 1) = SectionTZG2(Section).StartMin
            timeZoneInfo((TimeZoneNo * 8 + Section) * 5 + 2) = SectionTZG2(Section).EndHr
            timeZoneInfo((TimeZoneNo * 8 + Section) * 5 + 3) = SectionTZG2(Section).EndMin
        End Sub
        ''' <summary>
        ''' Packs the same zone into all five time-zone fields of the enroll record and writes it
        ''' with SetEnrollData1, using a pinned 6918-integer buffer. Any exception returns False.
        ''' </summary>
        Public Function SetUserTimeZone263(ByVal EnrollNumber As Integer, ByVal BackupNumber As Integer, ByRef Privilege As Int32, ByVal Zone As Integer) As Object
            Try
                Dim port As Integer = Convert.ToInt32(strConn(0))
                Dim connStr As String = strConn(2)
                Dim myBuff(6917) As Integer
                Dim Timezone As Integer = 0
                Dim ret As Boolean = False
                ' Each step shifts the value by 6 bits and adds Zone-1. For example, Zone = 3
                ' gives 2*(64^4+64^3+64^2+64+1) = 34087042. Zones 1 to 64 keep every field within
                ' 0..63, and Zone 64 gives 1073741823.
                Timezone = Convert.ToInt32(Zone - 1)
                Timezone = (Timezone * 64) + Convert.ToInt32(Zone - 1)
                Timezone = (Timezone * 64) + Convert.ToInt32(Zone - 1)
                Timezone = (Timezone * 64) + Convert.ToInt32(Zone - 1)
                Timezone = (Timezone * 64) + Convert.ToInt32(Zone - 1)
                Try
                    Dim myHandle1 As GCHandle = GCHandle.Alloc(myBuff, GCHandleType.Pinned)
                    Try
                        Dim myStringPtr1 As IntPtr = myHandle1.AddrOfPinnedObject()
                        ret = SBXPCDLL.SetEnrollData1(port, EnrollNumber, BackupNumber, Privilege, myStringPtr1.ToInt32, Timezone)
                    Finally
                        myHandle1.Free()
                    End Try
                    If ret = True Then
                        Return True
                    End If
                Catch ex As Exception
                End Try
                Return False
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Reads the enroll record with GetEnrollData1 into a pinned 6918-integer buffer. It then
        ''' splits the packed Timezone value into 6-bit fields, using the reverse of the packing in
        ''' SetUserTimeZone263.
        ''' </summary>
        Public Function GetUserTimezone263(ByVal EnrollNumber As Integer, ByVal BackupNumber As Integer, ByRef Privilege As Int32) As Integer
            Dim port As Integer = Convert.ToInt32(strConn(0))
            Dim connStr As String = strConn(2)
            Dim myBuff(6917) As Integer
            Dim Timezone As Integer = 0
            Dim ret As Boolean = False
            Dim dwTimeZone1 As Integer

            Try

                Dim dwTimeZone5 As Integer
                Dim dwTimeZone4 As Integer
                Dim dwTimeZone3 As Integer
                Dim dwTimeZone2 As Integer

                Dim myHandle As GCHandle = GCHandle.Alloc(myBuff, GCHandleType.Pinned)
                Try
                    Dim myStringPtr As IntPtr = myHandle.AddrOfPinnedObject()

                    ret = SBXPCDLL.GetEnrollData1(port, EnrollNumber, BackupNumber, Privilege, myStringPtr.ToInt32, Timezone)
                Finally
                    myHandle.Free()
                End Try
                If ret = True Then
                    ' Mod 64 takes the lowest 6 bits, and \ 64 shifts them off. With 34087042,
                    ' each field comes out as 2.
                    dwTimeZone1 = Timezone Mod 64
                    Timezone = Timezone \ 64
                    dwTimeZone2 = Timezone Mod 64
                    Timezone = Timezone \ 64
                    dwTimeZone3 = Timezone Mod 64
                    Timezone = Timezone \ 64
                    dwTimeZone4 = Timezone Mod 64
                    Timezone = Timezone \ 64
                    dwTimeZone5 = Timezone Mod 64
                    Timezone = Timezone \ 64
                End If
            Catch ex As Exception

            End Try
            ' If GetEnrollData1 fails or throws, this returns 0, which is not a valid zone.
            If Not ret Then
                Return 0
            End If
            ' Only the lowest field is returned, with 1 added back. For 34087042 this returns 3.
            Return dwTimeZone1 + 1
        End Function

        ''' <summary>
        ''' Fetches the table over XML. The reply replaces xmlstring, and TimezoneBinary is copied
        ''' into TimeZoneByte.
        ''' </summary>
        Public Function GetTimeZone() As Boolean

            Dim res As Boolean
            Dim xmlstring As String = ""
            res = False
            Dim port As Integer = Convert.ToInt32(strConn(0))
            Try
                SBXPCDLL.XML_AddString(xmlstring, "REQUEST", "GetTimezone")
                SBXPCDLL.XML_AddString(xmlstring, "MSGTYPE", "request") 'ต้องเป็น Op ที่ซอฟไปขอ  ขอ request เขาก็ต้องตอบกลับ ถ้าเราเขียน protocol มุณถึงจะใส่ response หรือ event
                SBXPCDLL.XML_AddInt(xmlstring, "MachineID", port)

                res = SBXPCDLL.GeneralOperationXML(port, xmlstring)
                If (res) Then
                    Dim TimeZoneHandle As GCHandle = GCHandle.Alloc(TimeZoneByte, GCHandleType.Pinned)
                    Dim TimeZonePtr As IntPtr = TimeZoneHandle.AddrOfPinnedObject()

                    Try
                        ' The parser may write up to 2000 bytes, so TimeZoneByte must be at least
                        ' that long. A failed parse or an exception leaves res False.
                        res = SBXPCDLL.XML_ParseBinaryLong(xmlstring, "TimezoneBinary", TimeZonePtr.ToInt32, 2000)
                        If (res) Then

                        End If
                    Catch ex As Exception
                        res = False
                    Finally
                        TimeZoneHandle.Free()
                    End Try
                End If
            Catch ex As Exception


            End Try
            Return res
        End Function

        ''' <summary>
        ''' Sends the first 2000 bytes of TimeZoneByte as TimezoneBinary. The buffer is pinned only
        ''' while XML_AddBinaryLong reads it, and the send happens only if adding the binary
        ''' succeeded.
        ''' </summary>
        Public Function SetTimeZone() As Boolean
            Dim res As Boolean
            Dim xmlstring As String = ""
            res = False
            Dim port As Integer = Convert.ToInt32(strConn(0))
            Try
                Dim TimeZoneHandle As GCHandle = GCHandle.Alloc(TimeZoneByte, GCHandleType.Pinned)
                Dim TimeZonePtr As IntPtr = TimeZoneHandle.AddrOfPinnedObject()

                SBXPCDLL.XML_AddString(xmlstring, "REQUEST", "SetTimezone")
                SBXPCDLL.XML_AddString(xmlstring, "MSGTYPE", "request") 'ต้องเป็น Op ที่ซอฟไปขอ  ขอ request เขาก็ต้องตอบกลับ ถ้าเราเขียน protocol มุณถึงจะใส่ response หรือ event
                SBXPCDLL.XML_AddInt(xmlstring, "MachineID", port)
                res = SBXPCDLL.XML_AddBinaryLong(xmlstring, "TimezoneBinary", TimeZonePtr.ToInt32, 2000)
                TimeZoneHandle.Free()
                If (res) Then
                    res = SBXPCDLL.GeneralOperationXML(port, xmlstring)
                    If (res) Then
                        Return True
                    End If
                End If
            Catch ex As Exception
            End Try
            Return False
        End Function

        ''' <summary>
        ''' Same 40-bytes-per-zone layout as SetTimeToStruc263, but it reads from TimeZoneByte. For
        ''' example, zone 0, section 1 reads bytes 5 through 8.
        ''' </summary>
        Public Sub SetTimeToStruc(ByVal TimeZoneNo As Integer)
            Dim i As Integer
            For i = 0 To 7 'แบ่งเป็น 7 วัน
                SectionTZG2(i).StartHr = TimeZoneByte((TimeZoneNo * 8 + i) * 5)
                SectionTZG2(i).StartMin = TimeZoneByte((TimeZoneNo * 8 + i) * 5 + 1)
                SectionTZG2(i).EndHr = TimeZoneByte((TimeZoneNo * 8 + i) * 5 + 2)
                SectionTZG2(i).EndMin = TimeZoneByte((TimeZoneNo * 8 + i) * 5 + 3)
            Next

        End Sub
        ''' <summary>
        ''' Writes one SectionTZG2 entry back into TimeZoneByte. SetTimeZone must be called
        ''' afterwards to send the change to the device.
        ''' </summary>
        Public Sub SetStrucToTimeBytes(ByVal TimeZoneNo As Integer, ByVal Section As Integer)
            TimeZoneByte((TimeZoneNo * 8 + Section) * 5) = SectionTZG2(Section).StartHr
            TimeZoneByte((TimeZoneNo * 8 + Section) * 5 + 1) = SectionTZG2(Section).StartMin
            TimeZoneByte((TimeZoneNo * 8 + Section) * 5 + 2) = SectionTZG2(Section).EndHr
            TimeZoneByte((TimeZoneNo * 8 + Section) * 5 + 3) = SectionTZG2(Section).EndMin
        End Sub

        ''' <summary>
        ''' Sets Timezone1 to the given value and sends 0 for Timezone2, Timezone3 and GroupNo, so
        ''' those are cleared as well. Returns True or False boxed as Object.
        ''' </summary>
        Public Function SetUserTimeZone(ByVal EnrollNumber As Integer, ByVal TimeZone As Integer) As Object
            Try
                Dim port As Integer = Convert.ToInt32(strConn(0))
                Dim xmlstring As String = ""
                SBXPCDLL.XML_AddString(xmlstring, "REQUEST", "SetUserInfo")
                SBXPCDLL.XML_AddString(xmlstring, "MSGTYPE", "request") 'ต้องเป็น Op ที่ซอฟไปขอ  ขอ request เขาก็ต้องตอบกลับ ถ้าเราเขียน protocol มุณถึงจะใส่ response หรือ event
                SBXPCDLL.XML_AddInt(xmlstring, "MachineID", port)
                SBXPCDLL.XML_AddInt(xmlstring, "UserID", EnrollNumber)
                SBXPCDLL.XML_AddInt(xmlstring, "Timezone1", TimeZone)
                SBXPCDLL.XML_AddInt(xmlstring, "Timezone2", 0)
                SBXPCDLL.XML_AddInt(xmlstring, "Timezone3", 0)
                SBXPCDLL.XML_AddInt(xmlstring, "GroupNo", 0)

                If (SBXPCDLL.GeneralOperationXML(port, xmlstring)) Then
                    Return True
                End If
            Catch ex As Exception
            End Try
            Return False
        End Function

        ''' <summary>
        ''' Returns Timezone1 from the GetUserInfo reply. If the operation fails, no Return runs and
        ''' the function ends with the Integer default of 0.
        ''' </summary>
        Public Function GetUserTimezone(ByVal EnrollNumber As Integer) As Integer
            Dim port As Integer = Convert.ToInt32(strConn(0))

            Dim xmlstring As String = ""
            SBXPCDLL.XML_AddString(xmlstring, "REQUEST", "GetUserInfo")
            SBXPCDLL.XML_AddString(xmlstring, "MSGTYPE", "request") 'ต้องเป็น Op ที่ซอฟไปขอ  ขอ request เขาก็ต้องตอบกลับ ถ้าเราเขียน protocol มุณถึงจะใส่ response หรือ event
            SBXPCDLL.XML_AddInt(xmlstring, "MachineID", port)
            SBXPCDLL.XML_AddInt(xmlstring, "UserID", EnrollNumber)


            If (SBXPCDLL.GeneralOperationXML(port, xmlstring)) Then

                ' The reply replaces xmlstring in GeneralOperationXML, so the parse reads the
                ' device's answer.
                Dim UserTimeZone = SBXPCDLL.XML_ParseInt(xmlstring, "Timezone1")
                Return UserTimeZone
            Else
            End If
        End Function

        ''---------ComBellTime----------------------
        Public Function GetBellTime263() As Byte()
            ' Kind 0 is used for reading and SetBellTime263 uses kind 5. On success the method
            ' returns the shared mbyBellInfo array itself, so a caller's edits to it are what
            ' SetBellTime263 sends.
            Dim KindOfData As Integer = 0
            Dim port As Integer = Convert.ToInt32(strConn(0))
            Dim myHandle As GCHandle = GCHandle.Alloc(mbyBellInfo, GCHandleType.Pinned)
            Dim ret As Boolean
            Try
                Dim myPointer As IntPtr = myHandle.AddrOfPinnedObject()
                ret = SBXPCDLL.GetBellTime(port, KindOfData, myPointer.ToInt32)
            Finally
                myHandle.Free()
            End Try
            If ret = True Then
                Return mbyBellInfo
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Sends mbyBellInfo as it stands, including any edits made through the array returned by
        ''' GetBellTime263.
        ''' </summary>
        Public Function SetBellTime263() As Boolean

            Dim KindOfData As Integer = 5
            Dim port As Integer = Convert.ToInt32(strConn(0))
            Dim myHandle As GCHandle = GCHandle.Alloc(mbyBellInfo, GCHandleType.Pinned)
            Dim myPointer As IntPtr = myHandle.AddrOfPinnedObject()
            Dim ret As Boolean = SBXPCDLL.SetBellTime(port, KindOfData, myPointer.ToInt32)
            myHandle.Free()
            If ret = True Then
                Return True
            Else
                Return False
            End If


        End Function

        ''' <summary>
        ''' Reads into a local 73-byte array (indices 0 to 72) rather than mbyBellInfo, and shows a
        ''' message box on success. Returns the array, or Nothing, as Object.
        ''' </summary>
        Public Function GetBellTime()
            Dim myBuff(72) As Byte
            Dim myHandle As GCHandle = GCHandle.Alloc(myBuff, GCHandleType.Pinned)
            Dim ThisPointer As IntPtr = myHandle.AddrOfPinnedObject()
            Dim port As Integer = Convert.ToInt32(strConn(0))

            Dim KindOfData As Integer = 0

            Dim ret As Boolean = SBXPCDLL.GetBellTime(port, KindOfData, ThisPointer.ToInt32)
            myHandle.Free()
            If ret Then
                MsgBox("อิอิ")
                Return myBuff
            End If
            Return Nothing
        End Function

    End Class
#End Region

#Region "AxRealTime"

    Partial Public Class FWATTEND
        Inherits SerieFunction
        Public Const MAX_PASSTIMECOUNT = 6
        Private Const DataLen As Integer = 24
        Private Const DATASIZEG6 As Integer = 7354
        Private Const RUNERR_DATAARRAY_END = -7
        Private Const MAX_USERTIMEGROUPCOOUNT As Integer = 7     'Maximum count of user time group
        Private Const MAX_TIMEGROUP = 255
        Private Const MAX_PASSCTRLGROUP_COUNT As Integer = 50    'Maximum count of  pass group
        Private Const MAX_PASSCTRL_COUNT As Integer = 7         'Maximum count of pass
        Private Const MAX_BELLCOUNT_DAY As Short = 24            'Maximum count of a day
        ''' <summary>
        ''' Both arrays are declared with upper bound count - 1, so they hold exactly 7 and 24
        ''' elements.
        ''' </summary>
        Private gTimeValueBuff(MAX_USERTIMEGROUPCOOUNT - 1) As Integer
        Private mlngTmpBuff(DataLen - 1) As Integer
        ''' <summary>
        ''' Holds the handle from the last successful Connection. It stays 0 until a connection
        ''' succeeds.
        ''' </summary>
        Private fnCommHandleIndex As Integer


        ''' <summary>
        ''' strConn(3) selects the transport. str "1" selects FOWAttend1, and any other value
        ''' selects FOWAttend2. A handle greater than zero counts as success. Unknown transports,
        ''' non-positive handles and exceptions all return False.
        ''' </summary>
        Public Function Connection(ByVal str As String) As Boolean
            Dim iRet As Integer
            Dim comKey As Integer
            Dim dwVerifyMode As String
            Dim portCom As Integer
            Dim bRate As Integer
            Dim port As Integer
            Try
                port = Convert.ToInt32(strConn(0))
                Select Case strConn(3)
                    Case "TCP/IP", "DNS"
                        ' For TCP/IP and DNS, strConn(4) is passed as the address argument,
                        ' strConn(5) as the device port and strConn(6) as the communication key.
                        dwVerifyMode = strConn(4)
                        portCom = Convert.ToInt32(strConn(5)) 'พอร์ตอุปกรณ์
                        comKey = Convert.ToInt32(strConn(6)) 'Com Key ของอุปกรณ์
                        If str = "1" Then
                            iRet = mdlPublic.FOWAttend1.FK_ConnectNet(port, dwVerifyMode, portCom, 10, 0, comKey, 1261)
                            If iRet > 0 Then
                                ' fnCommHandleIndex is set to iRet, and Disconnection
                                ' and BusyDevice pass that handle back.
                                fnCommHandleIndex = iRet
                                Return True
                            End If
                        Else
                            iRet = mdlPublic.FOWAttend2.FK_ConnectNet(port, dwVerifyMode, portCom, 10, 0, comKey, 1261)
                            If iRet > 0 Then
                                fnCommHandleIndex = iRet
                                Return True
                            End If
                        End If


                    ' For serial links, strConn(7) is the COM port and strConn(8) the baud rate.
                    Case "RS232/RS485"
                        bRate = Convert.ToInt32(strConn(8))
                        portCom = Convert.ToInt32(strConn(7))

                        If str = "1" Then
                            iRet = FOWAttend1.FK_ConnectComm(port, portCom, bRate, "", 0, 1261, 10)
                            If iRet > 0 Then
                                fnCommHandleIndex = iRet
                                Return True
                            End If
                        Else
                            iRet = FOWAttend2.FK_ConnectComm(port, portCom, bRate, "", 0, 1261, 10)
                            If iRet > 0 Then
                                fnCommHandleIndex = iRet
                                Return True
                            End If
                        End If

                    ' USB needs only the machine number and the fixed value shared by the other
                    ' connect calls.
                    Case "USB LINK"
                        If str = "1" Then
                            iRet = FOWAttend1.FK_ConnectUSB(port, 1261)
                            If iRet > 0 Then
                                fnCommHandleIndex = iRet
                                Return True
                            End If
                        Else
                            iRet = FOWAttend2.FK_ConnectUSB(port, 1261)
                            If iRet > 0 Then
                                fnCommHandleIndex = iRet
                                Return True
                            End If
                        End If


                End Select
            Catch ex As Exception

            End Try
            Return False
        End Function

        ''' <summary>
        ''' str must match the value given to Connection so the handle goes back to the same
        ''' library. Exceptions are swallowed and the result is always True.
        ''' </summary>
        Public Function Disconnection(ByVal str As String)
            Try
                If str = "1" Then
                    FOWAttend1.FK_DisConnect(fnCommHandleIndex)
                Else
                    FOWAttend2.FK_DisConnect(fnCommHandleIndex)
                End If

            Catch ex As Exception

            End Try
            Return True
        End Function

        ''' <summary>
        ''' Always uses FOWAttend1 with a flag of 0, whichever library opened the handle, and always
        ''' returns True.
        ''' </summary>
        Public Function BusyDevice()
            Try
                FOWAttend1.FK_EnableDevice(fnCommHandleIndex, 0)
            Catch ex As Exception

            End Try

            Return True
        End Function


    End Class


#End Region

End Class
