' Drives two kinds of time-attendance terminal. The ZK class calls methods of the zkemkeeper
' ZKDevice object and addresses the terminal by the machine number in strConn(0) to read and set
' its clock, users, passwords, cards, privileges, time zones and logs. The S_VL class sends JSON
' commands, serialized with Newtonsoft.Json, through a NetworkingClass. Connection must run first,
' because it fills NetClass, which every later call uses. GetUser and GetFaceFpPassCard page
' through replies by packageId until the device returns 0. After a failed reply they reconnect and
' resend, and they give up after three failures.
Imports zkemkeeper
Imports System.Net.Sockets
Imports System.IO.Ports
Imports System.Threading
Imports System.Management
Imports System.Net
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports Microsoft.VisualBasic
Imports Newtonsoft.Json

Partial Public Class SerieFunction
    Partial Public Class ZK
        ''' <summary>
        ''' Reads the terminal clock into six Object out-values and builds a DateTime from them. If
        ''' GetDeviceTime fails, Nothing is returned, which for a DateTime is the default value
        ''' DateTime.MinValue, so callers must test for that rather than for a null reference.
        ''' </summary>
        Public Function GetMachineTime() As DateTime
            Dim dwYear As Object
            Dim dwMonth As Object
            Dim dwDay As Object
            Dim dwHour As Object
            Dim dwMinute As Object
            Dim dwSecond As Object
            ' strConn(0) holds the machine number as text and is converted implicitly, as in every
            ' method of this class.
            Dim dwMachineNumber As Integer = strConn(0)
            If ZKDevice.GetDeviceTime(dwMachineNumber, dwYear, dwMonth, dwDay, dwHour, dwMinute, dwSecond) Then
                Return New DateTime(dwYear, dwMonth, dwDay, dwHour, dwMinute, dwSecond)
            Else
                Return Nothing
            End If
        End Function
        ''' <summary>
        ''' SerialNumber stays Nothing if the device call does not fill it, and the return value of
        ''' GetSerialNumber is not checked.
        ''' </summary>
        Public Function GetSerialNumber() As String
            Dim SerialNumber As String
            Dim iMachineNumber As Int32 = Convert.ToInt32(strConn(0))
            ZKDevice.GetSerialNumber(iMachineNumber, SerialNumber)
            Return SerialNumber
        End Function

        ''' <summary>
        ''' Renames an enrolled user by reading the whole user record and writing it back with only
        ''' the name changed. If the user is not found, nothing is written and False is returned.
        ''' </summary>
        Public Function SetName(ByVal EnrollNumber As Integer, ByVal Name As String) As Boolean
            Dim iMachineNumber As Integer = strConn(0)
            Dim sCardNumber As Object = 0
            Dim bEnabled As Object
            Dim sOldName As Object
            Dim sPassword As Object
            Dim iPrivilege As Object

            If ZKDevice.GetUserInfo(iMachineNumber, EnrollNumber, sOldName, sPassword, iPrivilege, bEnabled) Then
                ' The card number read here is written back into the SDK card buffer before
                ' SetUserInfo, so the saved record keeps the same card value.
                ZKDevice.GetStrCardNumber(sCardNumber) 'Get The card Number
                ZKDevice.SetStrCardNumber(sCardNumber) 'Set The card Number

                Return ZKDevice.SetUserInfo(iMachineNumber, EnrollNumber, Name, sPassword, iPrivilege, bEnabled)
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Writes a password or a card for a user. BackupNumber 10 stores Data as the password and
        ''' keeps the existing card. BackupNumber 11 stores Data as the card and keeps the existing
        ''' password. Any other value writes nothing and returns False, but RefreshData still runs.
        ''' </summary>
        Public Function SetPassCard(ByVal EnrollNumber As Integer, ByVal BackupNumber As Integer, ByVal Privilege As Integer, ByVal Data As String) As Boolean
            Dim iMachineNumber As Integer
            Dim iSuccess As Boolean = False


            iMachineNumber = strConn(0)
            Dim sCardNumber As Object = 0
            Dim bEnabled As Object
            Dim sName As Object
            Dim sPassword As Object
            Dim iPrivilege As Object

            ' If the user does not exist, name and password stay Nothing and the card stays 0, so
            ' a record is written with the new credential, the given privilege, and enabled set to
            ' True.
            If Not ZKDevice.GetUserInfo(iMachineNumber, EnrollNumber, sName, sPassword, iPrivilege, bEnabled) Then
                bEnabled = True
            Else
                ZKDevice.GetStrCardNumber(sCardNumber) 'Get The card Number
            End If

            If BackupNumber = 10 Then
                ZKDevice.SetStrCardNumber(sCardNumber) 'Set The card Number
                If ZKDevice.SetUserInfo(iMachineNumber, EnrollNumber, sName, Data, Privilege, bEnabled) Then
                    iSuccess = True
                End If
            ElseIf BackupNumber = 11 Then
                ZKDevice.SetStrCardNumber(Data) 'Set The card Number
                If ZKDevice.SetUserInfo(iMachineNumber, EnrollNumber, sName, sPassword, Privilege, bEnabled) Then
                    iSuccess = True
                End If
            End If
            ' RefreshData runs on every path so that the terminal reloads its data even when
            ' SetUserInfo failed.
            ZKDevice.RefreshData(iMachineNumber)
            Return iSuccess
        End Function


        ''' <summary>
        ''' Calls SetDeviceTime with only the machine number, refreshes the terminal, and then reads
        ''' the clock back through GetMachineTime, so the value returned is what the device now
        ''' reports. On failure it returns the default DateTime.
        ''' </summary>
        Public Function SetMachineTime() As DateTime
            Dim dwMachineNumber As Integer = strConn(0)
            If ZKDevice.SetDeviceTime(dwMachineNumber) Then
                ZKDevice.RefreshData(dwMachineNumber)
                Return GetMachineTime()
            Else
                Return Nothing
            End If
        End Function
        ''' <summary>
        ''' Passes a parameter code and a value straight to the SDK without checking them. The
        ''' meaning of the codes is up to the device.
        ''' </summary>
        Public Function SetDeviceInfo(ByVal parameter As Integer, ByVal value As Integer) As Boolean
            Dim iMachineNumber As Integer = Convert.ToInt32(strConn(0))
            Return ZKDevice.SetDeviceInfo(iMachineNumber, parameter, value)
        End Function
        ''' <summary>
        ''' Changes only the privilege of a user and keeps the name, password, enabled flag and card
        ''' read from the device. If GetUserInfo fails, CardNumber stays "0" and the name and
        ''' password stay Nothing, yet SetStrCardNumber and SetUserInfo are still called with those
        ''' values.
        ''' </summary>
        Public Function ModifyPrivilege(ByVal EnrollNumber As Integer, ByVal Privilege As Integer) As Boolean
            Dim CardNumber As String = "0"

            Dim iMachineNumber As Integer
            Dim isEnabled As Object
            Dim sName As Object
            Dim sPassword As Object
            Dim iPrivilege As Object

            iMachineNumber = Convert.ToInt32(strConn(0))
            If ZKDevice.GetUserInfo(iMachineNumber, EnrollNumber, sName, sPassword, iPrivilege, isEnabled) Then
                ZKDevice.GetStrCardNumber(CardNumber) 'Get The card Number

            End If
            ZKDevice.SetStrCardNumber(CardNumber) 'Set The card Number

            Return ZKDevice.SetUserInfo(iMachineNumber, EnrollNumber, sName, sPassword, Privilege, isEnabled)
        End Function
        Public Function ClearGLog() As Boolean
            Dim iMachineNumber As Integer = Convert.ToInt32(strConn(0))
            Return ZKDevice.ClearGLog(iMachineNumber)
        End Function
        ''' <summary>
        ''' Calls ClearData with data codes 2 and 5 and then refreshes the terminal. The result is
        ''' True whatever the two ClearData calls report.
        ''' </summary>
        Public Function ClearUser() As Boolean
            Dim iMachineNumber As Integer = Convert.ToInt32(strConn(0))
            ZKDevice.ClearData(iMachineNumber, 2)
            ZKDevice.ClearData(iMachineNumber, 5)
            ZKDevice.RefreshData(iMachineNumber)
            Return True
        End Function
        ''' <summary>
        ''' Passes the SDK result of ClearAdministrators straight through.
        ''' </summary>
        Public Function ClearAllPrivilage() As Boolean
            Dim iMachineNumber As Integer

            iMachineNumber = Convert.ToInt32(strConn(0))
            Return ZKDevice.ClearAdministrators(iMachineNumber)
        End Function
        ''' <summary>
        ''' Holds one day of a time zone as two 4-character strings, in the same layout as the
        ''' device string that GetTZInfo slices.
        ''' </summary>
        Public Structure TZTime
            Public CIn As String
            Public COut As String
        End Structure
        ''' <summary>
        ''' Cuts the time-zone string of the device into 8-character blocks, one per day: the first
        ''' 4 characters go to CIn and the last 4 to COut. For example, a 56-character string gives
        ''' 7 blocks for indices 0 to 6, and a block "08001700" becomes CIn "0800" and COut "1700".
        ''' If the SDK call fails, Nothing is returned.
        ''' </summary>
        Public Function GetTZInfo(ByVal Index As Integer) As TZTime()
            Dim iMachineNumber As Integer = Convert.ToInt32(strConn(0))
            Dim strMsg As String
            If ZKDevice.GetTZInfo(iMachineNumber, Index, strMsg) Then
                Dim TZDay(6) As TZTime 'WEEK HAVE 7 DAY WE NEED TO READ DAY BY DAY
                Dim tmpVal As String
                ' Integer division drops any incomplete block at the end, so a 60-character string
                ' still gives 7 full blocks.
                For i As Integer = 0 To strMsg.Length \ 8 - 1
                    tmpVal = strMsg.Substring(i * 8, 8)
                    TZDay(i).CIn = tmpVal.Substring(0, 4)
                    TZDay(i).COut = tmpVal.Substring(4, 4)
                Next
                Return TZDay
            Else
                Return Nothing
            End If
        End Function
        ''' <summary>
        ''' Does the reverse of GetTZInfo: it joins CIn and COut of days 0 to 6 into one string.
        ''' TZDay must have at least 7 elements, and each part should be 4 characters so that the
        ''' device can slice the string back at the same offsets.
        ''' </summary>
        Public Function SetTZInfo(ByVal Index As Integer, ByVal TZDay() As TZTime)
            Dim iMachineNumber As Integer = Convert.ToInt32(strConn(0))
            Dim strMsg As String
            For i As Integer = 0 To 6
                ' strMsg starts as Nothing, and in VB & treats Nothing as an empty string, so the
                ' first step needs no set-up.
                strMsg &= TZDay(i).CIn & TZDay(i).COut
            Next
            Return ZKDevice.SetTZInfo(iMachineNumber, Index, strMsg)
        End Function
        ''' <summary>
        ''' Joins the first three entries of TZ with colons, for example {"1","2","0"} becomes
        ''' "1:2:0". TZ must have at least three elements, and any later ones are ignored.
        ''' </summary>
        Public Function SetUserTZ(ByVal EnrollNumber As Integer, ByVal TZ() As String) As Boolean
            Dim iMachineNumber As Integer = Convert.ToInt32(strConn(0))
            Dim tzstr1 As String = String.Format("{0}:{1}:{2}", TZ(0), TZ(1), TZ(2))
            Return ZKDevice.SetUserTZStr(iMachineNumber, EnrollNumber, tzstr1)
        End Function
        ''' <summary>
        ''' Splits the user's time-zone string on ":" and so undoes the format of SetUserTZ. The
        ''' result of GetUserTZStr is not checked before the split.
        ''' </summary>
        Public Function GetUserTZ(ByVal EnrollNumber As Integer) As String()
            Dim iMachineNumber As Integer = Convert.ToInt32(strConn(0))
            Dim tzstr1 As String
            ZKDevice.GetUserTZStr(iMachineNumber, EnrollNumber, tzstr1)
            Dim tzs As String() = tzstr1.Split(":")
            Return tzs
        End Function
    End Class
    Partial Public Class S_VL
        ''' <summary>
        ''' Shared across all S_VL instances. GetFaceFpPassCard uses it for BackupNumber 13 to
        ''' choose palm(0) when it is 1 and palm(1) when it is 2.
        ''' </summary>
        Public Shared iPalmCount As Integer
        ''' <summary>
        ''' Receives the return value of ConnectToServer. Connection treats 0 as a successful
        ''' connect.
        ''' </summary>
        Dim gnCommHandleIndex As Long
        ''' <summary>
        ''' Filled only by Connection. Every other S_VL method calls into it, so Connection must run
        ''' first.
        ''' </summary>
        Private NetClass As NetworkingClass
        ''' <summary>
        ''' Holds the last deserialized GetDeviceInfo reply, set even when that method returns
        ''' Nothing.
        ''' </summary>
        Public objResult As DeviceResponseModel
#Region "USER PRIVILAGE"
        Public Const PERSONAL_VERIFY As Integer = 1
        Public Const FC_OR_FP_OR_C_OR_P As Integer = 2
        Public Const P_AND_FC_OR_FP As Integer = 3
        Public Const C_AND_FC_OR_FP As Integer = 4
        Public Const FP_AND_FC As Integer = 6
#End Region

#Region "network"
        ''' <summary>
        ''' Opens the link described by strConn. Index 3 gives the link type, 4 the host, 5 the
        ''' port, 6 the protocol or baud rate, and 7 the COM port. Only the "TCP/IP" and "DNS" types
        ''' make a connection. The serial and USB cases open nothing, so they fall through to False.
        ''' Any exception, such as a non-numeric port, is swallowed and also gives False.
        ''' </summary>
        Public Function Connection() As Boolean
            Try
                Dim strHostIP As String
                Dim iPort As Integer
                Dim iTimeOut As Integer
                Dim iProtocolType As Integer
                Dim iMachineNumber As Integer

                NetClass = NetworkingModule.GetNetworkingClassInstance()
                iTimeOut = 3000
                iMachineNumber = Convert.ToInt32(strConn(0))
                ' For a "DNS" link the method waits 2.5 seconds before connecting.
                If strConn(3) = "DNS" Then Thread.Sleep(2500)

                Select Case strConn(3)
                    Case "TCP/IP", "DNS"
                        strHostIP = strConn(4)
                        iPort = Convert.ToInt32(strConn(5))
                        iProtocolType = Convert.ToInt32(strConn(6))
                        ' The timeout is the fixed 3000 set above.
                        gnCommHandleIndex = NetClass.ConnectToServer(strHostIP, iPort, iTimeOut)
                        If gnCommHandleIndex = 0 Then
                            Return True
                        End If

                    Case "RS232/RS485"
                        Dim iBaudRate As Integer
                        Dim iComPort As Integer
                        iComPort = Convert.ToInt32(strConn(7))
                        iBaudRate = Convert.ToInt32(strConn(6))

                    Case "USB LINK"

                End Select


            Catch ex As Exception

            End Try
            Return False
        End Function

        ''' <summary>
        ''' If Connection never ran, NetClass is Nothing and the call throws, which is caught and
        ''' reported as False.
        ''' </summary>
        Public Function Disconnection() As Boolean
            Try
                NetClass.CloseConnect()
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Builds a list of USERINFO in two nested paging loops. The outer loop requests
        ''' GetUserIdList pages, starting at packageId 0. For each ID found, the inner loop requests
        ''' GetUserInfo pages and folds that user's name, privilege and credential flags into one
        ''' USERINFO per ID. A missing or unparsable reply triggers a reconnect and a resend. The
        ''' third failure jumps to err and returns Nothing, and any partial list is discarded.
        ''' </summary>
        Public Function GetUser() As List(Of USERINFO)
            Dim ErrCpt As Integer
            Dim listing As New List(Of USERINFO)
            Dim u As New USERINFO
            Dim getuseridlist As GetUserIdListModel
            Dim getuseridlistdata As GetUserIdListDataModel
            Dim packageId As Integer = 0
            Dim serializedata As String
            Dim respcode As Integer
            Dim res As String
            Dim resObj As GetUserIdListResponseModel
            Dim resultCode As Integer
            Dim listUserIdList As List(Of String)
            Dim usersCount As Integer
            Dim list_User As List(Of USERINFO)
            Dim getuserinfo As GetUserInfoModel
            Dim getuserinfodata As GetUserInfoDataModel
            Dim users_Id() As String
            Dim userinfopackageId As Integer
            Dim usersCounter As Integer
            Dim userinfoserializedata As String
            Dim userinforespcode As Integer
            Dim userinfores As String
            Dim userinfoObj As GetUserInfoResponseModel
            Dim fpsCount As Integer
            Dim resultPackageId As Integer
            Dim palmCounter As Integer
            Dim facex As Integer
            Dim fpsIndex As Integer
            Dim face As String
            Dim palmPrimary As String
            Dim palmSecondary As String
            Dim photocount As Integer
            Dim photo As String
            Dim vaildEnd As String
            Dim vaildStart As String
            Dim pwd As String
            Dim card As String
            Dim name As String
            Dim privilege As Integer
            Dim errFingerRead As Exception
            Dim Count As Integer
            Dim fpsItmArr As String
            Dim resArr() As String
            Dim resultPacakageId As Integer
            Dim palmIndex As Integer

            While True

                getuseridlist = New GetUserIdListModel
                getuseridlist.cmd = "GetUserIdList"

                getuseridlistdata = New GetUserIdListDataModel
                getuseridlistdata.packageId = packageId
                getuseridlist.data = getuseridlistdata
                serializedata = JsonConvert.SerializeObject(getuseridlist)
                ' The return code of SendCommand is stored but not checked. Only the received text
                ' decides success.
                respcode = NetClass.SendCommand(serializedata)
                res = NetClass.ReceiveData()
                Try
                    resObj = JsonConvert.DeserializeObject(Of GetUserIdListResponseModel)(res)
                Catch ex As Exception
                    resObj = Nothing
                End Try
                ' An empty or unparsable reply counts toward ErrCpt. ErrCpt is reset only when a
                ' GetUserInfo request starts, so failures of the ID-list request before any user
                ' has been read add up across retries.
                If res = "" Or resObj Is Nothing Then
                    ErrCpt += 1
                    If ErrCpt = 3 Then
                        GoTo err
                    End If
                    NetClass.ReConnect()
                    Continue While
                End If
                resultCode = resObj.result_code
                listUserIdList = New List(Of String)
                ' A non-zero result_code on the ID list ends the loops and returns the users
                ' gathered so far, not Nothing.
                If resultCode = 0 Then
                    usersCount = resObj.result_data.usersCount
                    For i = 0 To usersCount - 1
                        Dim userId As String

                        Dim usrs As String = resObj.result_data.users(i).userId
                        ' Each comma-separated ID in the entry is requested on its own, so
                        ' users(0) of each reply is that user.
                        resArr = usrs.Split(",")
                        ' Each ID gets its own GetUserInfo paging, and userinfopackageId restarts
                        ' at 0 for every ID.
                        For Each oneId As String In resArr
                        userinfopackageId = 0
                        Do
                            ' Each new GetUserInfo request starts with a fresh failure budget of
                            ' three.
                            ErrCpt = 0
                            serializedata = ""
                            res = ""
                            getuserinfo = New GetUserInfoModel
                            getuserinfo.cmd = "GetUserInfo"
                            getuserinfodata = New GetUserInfoDataModel
                            getuserinfodata.packageId = userinfopackageId
                            getuserinfodata.usersId = New String() {oneId}
                            getuserinfo.data = getuserinfodata

                            serializedata = JsonConvert.SerializeObject(getuserinfo)
                            Do
                                NetClass.SendCommand(serializedata)
                                res = NetClass.ReceiveData()
                                Try
                                    userinfoObj = JsonConvert.DeserializeObject(Of GetUserInfoResponseModel)(res)
                                    ' Unlike the ID-list request, a deserialization exception here
                                    ' also counts as a failure and leads to a reconnect, and the
                                    ' loop then resends.
                                    If res = "" Or userinfoObj Is Nothing Then
                                        ErrCpt += 1
                                        If ErrCpt = 3 Then
                                            GoTo err
                                        End If
                                        NetClass.ReConnect()
                                        ' This Continue Do resends the same GetUserInfo request
                                        ' after a reconnect.
                                        Continue Do
                                    End If
                                    Exit Do
                                Catch ex As Exception
                                    ErrCpt += 1
                                    If ErrCpt = 3 Then
                                        GoTo err
                                    End If
                                    NetClass.ReConnect()
                                End Try
                            Loop

                            userId = userinfoObj.result_data.users(0).userId
                            name = userinfoObj.result_data.users(0).name
                            privilege = userinfoObj.result_data.users(0).privilege
                            card = userinfoObj.result_data.users(0).card
                            pwd = userinfoObj.result_data.users(0).pwd
                            vaildStart = userinfoObj.result_data.users(0).vaildStart
                            vaildEnd = userinfoObj.result_data.users(0).vaildEnd
                            If userinfoObj.result_data.users(0).fps Is Nothing Then
                                fpsCount = 0
                            Else
                                fpsCount = userinfoObj.result_data.users(0).fps.Length
                            End If

                            ' Matches on the numeric ID, so a user that shows up in several pages
                            ' or ID entries is merged into one entry. Name and privilege come from
                            ' the first reply only, and later replies can only add flags.
                            list_User = listing.Where(Function(usr) usr.ID = CLng(userId)).ToList

                            ' The existing entry is reused only when exactly one match is found.
                            ' Because entries are added only when no match exists, there is never
                            ' more than one.
                            If list_User.Count = 1 Then
                                u = list_User.First
                            Else
                                u = New USERINFO
                                listing.Add(u)

                                u.ID = CLng(userId)
                                u.PRIVILEGE = CStr(privilege)
                                u.ENABLE = True
                                u.NAME = name
                            End If

                            ' Slot idx is marked with finger number idx + 1. For example, three
                            ' templates give FINGER(0..2) = 1, 2, 3. The guard checks the slot
                            ' index, so only the first ten slots are marked.
                            For idx As Integer = 0 To fpsCount - 1
                                If idx >= 0 And idx < 10 Then
                                    u.FINGER(idx) = idx + 1
                                End If
                            Next

                            ' The card flag is set when the card string is not empty. A VB
                            ' comparison with Nothing treats Nothing as "", so Nothing also counts
                            ' as no card. The flag is only ever set and never cleared.
                            If Not (card = "") And Not (card = Nothing) Then
                                u.CARD = True
                            End If


                            If Not (pwd = "") And Not (pwd = Nothing) Then
                                u.PASS = True
                            End If

                            face = userinfoObj.result_data.users(0).face
                            ' The device reports "0" when no face is enrolled, so it is treated
                            ' like an empty string and FACE stays unset.
                            If face = "0" Then face = ""
                            If face = "" Then
                                facex = 0
                            Else
                                facex = 1
                                u.FACE = True
                            End If

                            'Palm
                            If userinfoObj.result_data.users(0).palm Is Nothing Then
                                palmCounter = 0
                            Else
                                palmCounter = userinfoObj.result_data.users(0).palm.Length
                            End If

                            ' Only the first two palm entries are marked, PALM(0) = 1 and PALM(1)
                            ' = 2. Any further entries are skipped by the Select.
                            For palmIndex = 0 To palmCounter - 1
                                Select Case palmIndex
                                    Case 0
                                        palmPrimary = userinfoObj.result_data.users(0).palm(palmIndex)
                                        u.PALM(palmIndex) = 1
                                    Case 1
                                        palmSecondary = userinfoObj.result_data.users(0).palm(palmIndex)
                                        u.PALM(palmIndex) = 2
                                End Select


                            Next

                            'Photo
                            photo = userinfoObj.result_data.users(0).photo
                            If photo = "" Then
                                photocount = 0
                            Else
                                photocount = 1
                            End If

                            ' A non-zero packageId in the reply means that more pages follow for
                            ' this ID, so the next page number is requested. 0 ends the loop for
                            ' this ID.
                            resultPacakageId = userinfoObj.result_data.packageId
                            If resultPacakageId <> 0 Then
                                userinfopackageId += 1
                            Else

                                Exit Do
                            End If

                        Loop
                        Next
                    Next
                    ' The same paging rule applies to the ID list: a non-zero packageId asks for
                    ' the next page, and 0 ends the loop and returns the list.
                    resultPackageId = resObj.result_data.packageId
                    If resultPackageId <> 0 Then
                        packageId = packageId + 1
                    Else

                        Exit While
                    End If
                Else
                    Exit While
                End If


            End While

            Return listing
err:
            Return Nothing

        End Function
#End Region

        ''' <summary>
        ''' Sends GetDeviceInfo and stores the parsed reply in objResult. It returns that object
        ''' when the reply text is not empty and Nothing otherwise. The return type is Object
        ''' because none is declared.
        ''' </summary>
        Public Function GetDeviceInfo()
            Dim deviceInfoRequest As New GetDeviceInfoModel With {.cmd = "GetDeviceInfo"}
            Dim serializeData As String = JsonConvert.SerializeObject(deviceInfoRequest)
            Dim respCode As Integer = NetClass.SendCommand(serializeData)

            Dim res As String = NetClass.ReceiveData()
            objResult = JsonConvert.DeserializeObject(Of DeviceResponseModel)(res)
            If res <> "" Then
                Return objResult
            End If
            Return Nothing
        End Function
        ''' <summary>
        ''' Fetches one credential of one user as an Object, chosen by BackupNumber. 10 gives the
        ''' password, 11 the card, 12 the face data, 13 a palm chosen by iPalmCount, 17 the photo,
        ''' and 0 to 9 the fingerprint template in that slot. Failures, exceptions, a non-zero
        ''' result_code and any other BackupNumber all give Nothing. When a reply holds several
        ''' users, each one overwrites result1, so the last user read is returned.
        ''' </summary>
        Public Function GetFaceFpPassCard(ByVal EnrollNumber As Long, ByVal BackupNumber As Integer)
            Dim result1 As Object = Nothing
            Dim Count As Integer
            Dim usersRead As Integer
            Try

                Dim packageId As Integer = 0
                ' A Long becomes a plain digit string with no comma, so the split gives exactly
                ' one ID.
                Dim usersItmArr As String = EnrollNumber
                Dim usersId() As String = (usersItmArr.Split(","))

                Dim usersIdCount = usersId.Length
                If usersIdCount <= 0 Then
                    GoTo fin
                End If
                While True


                    Dim getuserinfo = New GetUserInfoModel()
                    getuserinfo.cmd = "GetUserInfo"

                    Dim getuserinfodata = New GetUserInfoDataModel()
                    getuserinfodata.packageId = packageId
                    getuserinfodata.usersId = usersId
                    getuserinfo.data = getuserinfodata

                    Dim serializePackage As String = JsonConvert.SerializeObject(getuserinfo)
                    Dim userobj As GetUserInfoResponseModel
                    While True
                        NetClass.SendCommand(serializePackage)
                        Dim res As String = NetClass.ReceiveData()

                        userobj = New GetUserInfoResponseModel
                        Try

                            userobj = JsonConvert.DeserializeObject(Of GetUserInfoResponseModel)(res)
                            ' An empty or unparsable reply, or an exception, adds to Count. Count
                            ' is not reset between pages, so three failures over the whole call
                            ' jump to fin and return Nothing.
                            If res = "" Or userobj Is Nothing Then
                                Count += 1
                                If Count = 3 Then
                                    GoTo fin
                                End If
                                NetClass.ReConnect()
                                Continue While
                            End If
                            Exit While
                        Catch ex As Exception
                            Count += 1
                            If Count = 3 Then
                                GoTo fin
                            End If
                            NetClass.ReConnect()
                        End Try
                    End While
                    Dim result_code As Integer = userobj.result_code
                    If result_code = 0 Then

                        Dim resultUsersCount As Integer = userobj.result_data.usersCount
                        For usrCount = 0 To resultUsersCount - 1
                            Dim userId = userobj.result_data.users(usrCount).userId
                            Dim name = userobj.result_data.users(usrCount).name

                            Dim privilege = userobj.result_data.users(usrCount).privilege
                            Dim card = userobj.result_data.users(usrCount).card
                            Dim passWord = userobj.result_data.users(usrCount).pwd
                            Dim vaildStart = userobj.result_data.users(usrCount).vaildStart
                            Dim vaildEnd = userobj.result_data.users(usrCount).vaildEnd

                            Select Case BackupNumber
                                Case 10
                                    result1 = passWord
                                Case 11
                                    result1 = card
                                Case 12
                                    Dim face = userobj.result_data.users(usrCount).face
                                    ' The device's "0" means no face enrolled and is returned as
                                    ' an empty value.
                                    If face = "0" Then face = ""
                                    result1 = face
                                    Dim facex As Integer
                                    If face = "" Then
                                        facex = 0
                                    Else
                                        facex = 1
                                    End If
                                Case 13
                                    Dim palmCount As Integer
                                    If userobj.result_data.users(usrCount).palm Is Nothing Then
                                        palmCount = 0
                                    Else
                                        palmCount = userobj.result_data.users(usrCount).palm.Length
                                    End If
                                    ' The palm is picked by the shared iPalmCount, not by
                                    ' palmCount: 1 gives palm(0) and 2 gives palm(1). Any other
                                    ' value leaves result1 unchanged.
                                    Select Case iPalmCount - 1
                                        Case 0
                                            Dim palmPrimary = userobj.result_data.users(usrCount).palm(0)
                                            result1 = palmPrimary
                                        Case 1
                                            Dim palmSecondary = userobj.result_data.users(usrCount).palm(1)
                                            result1 = palmSecondary
                                    End Select
                                Case 17
                                    Dim photo = userobj.result_data.users(usrCount).photo
                                    result1 = photo
                                    Dim photocount As Integer
                                    If photo = "" Then
                                        photocount = 0
                                    Else
                                        photocount = 1
                                    End If
                                ' For fingerprints, BackupNumber is itself the index into fps, so
                                ' slot 3 returns fps(3). Every inner case does the same lookup. An
                                ' index past the end of fps throws, and the outer Catch turns that
                                ' into Nothing.
                                Case 0 To 9
                                    Dim fpsCount As Integer
                                    If userobj.result_data.users(usrCount).fps Is Nothing Then
                                        fpsCount = 0
                                    Else
                                        fpsCount = userobj.result_data.users(usrCount).fps.Length
                                    End If

                                    Select Case BackupNumber
                                        Case 0
                                            Dim tmp = userobj.result_data.users(usrCount).fps(BackupNumber)
                                            result1 = tmp
                                        Case 1
                                            Dim tmp = userobj.result_data.users(usrCount).fps(BackupNumber)
                                            result1 = tmp
                                        Case 2
                                            Dim tmp = userobj.result_data.users(usrCount).fps(BackupNumber)
                                            result1 = tmp
                                        Case 3
                                            Dim tmp = userobj.result_data.users(usrCount).fps(BackupNumber)
                                            result1 = tmp
                                        Case 4
                                            Dim tmp = userobj.result_data.users(usrCount).fps(BackupNumber)
                                            result1 = tmp
                                        Case 5
                                            Dim tmp = userobj.result_data.users(usrCount).fps(BackupNumber)
                                            result1 = tmp
                                        Case 6
                                            Dim tmp = userobj.result_data.users(usrCount).fps(BackupNumber)
                                            result1 = tmp
                                        Case 7
                                            Dim tmp = userobj.result_data.users(usrCount).fps(BackupNumber)
                                            result1 = tmp
                                        Case 8
                                            Dim tmp = userobj.result_data.users(usrCount).fps(BackupNumber)
                                            result1 = tmp
                                        Case 9
                                            Dim tmp = userobj.result_data.users(usrCount).fps(BackupNumber)
                                            result1 = tmp
                                    End Select
                            End Select

                            usersRead += 1
                        Next


                        ' The value is returned only after the last page, the one whose packageId
                        ' is 0. Earlier pages only set result1, and the next page is then
                        ' requested.
                        Dim resultPackageId As Integer = userobj.result_data.packageId
                        If resultPackageId <> 0 Then
                            packageId = packageId + 1
                        Else
                            Return result1
                        End If
                    Else
                        Exit While
                    End If
                End While
' A jump to fin comes from inside the Try. Execution falls out of the Try and reaches fin1, which
' returns Nothing.
fin:
            Catch ex As Exception
                GoTo fin1
            End Try
fin1:
            Return Nothing

        End Function

    End Class

End Class
