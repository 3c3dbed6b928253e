Imports System.Web.Script.Serialization
Imports System.Data.OleDb

Imports PremiumTime.HIP_API_Renlezo
Imports System.Globalization
Imports Newtonsoft.Json
Imports PremiumTime.NetworkingClass
Imports PremiumTime.ULSMS
Imports System.Data.SqlClient
Imports PremiumTime.MySQLConnection
Imports PremiumTime.sqliteDB

Partial Public Class SerieFunction
    Partial Public Class S_VL

        '        '''''''''''''''''''''''
        ''SetFaceFpPassCard
        '        '''''''''''''''''''''''
        Public Function SetFaceFpPassCard(ByVal EnrollNumber As Integer, ByRef PALM As List(Of Object), ByVal Fp As List(Of Object), ByVal Pwd As String, ByVal Card As String, ByVal UserName As String, ByVal Privilege As Integer, ByVal Profile As Object, ByVal Face As Object) As Integer
            ' Packs one user record into a SetUserInfo request, sends it through NetClass and
            ' reads the reply straight after. The return is the last fail code in the reply, or 0
            ' when the reply is empty, does not deserialize or lists no fail codes. An exception
            ' is caught and the function then ends without a Return, so it also yields 0, the
            ' Integer default.
            Try
                Dim res_code As Integer
                Dim idxfp As Integer
                Dim idxpalm As Integer
                ' Holds the last fail code seen in the reply. It stays 0 unless result_data
                ' carries at least one entry, and it is converted back to Integer on return.
                Dim failCode As Decimal = 0

                Dim SetUserInfoModel As New SetUserInfoModel
                SetUserInfoModel.cmd = "SetUserInfo"
                Dim SetUserInfoDataModel As New SetUserInfoDataModel

                Dim listUser As New ArrayList
                Dim userModel As New UserModel
                ' The integer enroll number becomes the device user id through implicit string
                ' conversion; for example 1234 is sent as "1234".
                Dim strUserId As String = EnrollNumber
                userModel.userId = strUserId
                userModel.name = UserName
                userModel.privilege = Privilege
                userModel.card = Card
                userModel.pwd = Pwd
                ' The face field is only assigned when GetByteToStr yields a non-empty string.
                ' Otherwise the model keeps whatever value it had before.
                Dim strFaceTmp As String = GetByteToStr(Face)
                If Not String.IsNullOrEmpty(strFaceTmp) AndAlso strFaceTmp IsNot Nothing Then
                    userModel.face = strFaceTmp
                End If

                ' Each palm entry is turned into text with ToString, and empty strings are
                ' dropped. idxpalm counts the entries kept, so palm is only set when at least one
                ' template is left. For example {"", "abc"} gives palm = {"abc"}.
                Dim listStrPalmTmp As New ArrayList
                For iPalm As Integer = 0 To PALM.Count - 1
                    Dim strTmpPalm As String = PALM(iPalm).ToString()
                    If Not String.IsNullOrEmpty(strTmpPalm) AndAlso strTmpPalm IsNot Nothing Then
                        listStrPalmTmp.Add(strTmpPalm)
                        idxpalm += 1
                    End If
                Next

                ' ToArray with GetType(String) returns a plain Array. It is narrowed to String()
                ' by implicit conversion, which needs Option Strict Off.
                Dim strPalmTmp() As String = listStrPalmTmp.ToArray(GetType(String))
                If idxpalm > 0 Then
                    userModel.palm = strPalmTmp
                End If

                ' Profile may arrive as DBNull or as Nothing. In both cases photo is left unset,
                ' and only a real value is passed to SortByteToStr.
                If Not IsDBNull(Profile) AndAlso Profile IsNot Nothing Then
                    userModel.photo = SortByteToStr(Profile)
                End If

                ' Fingerprints follow the same rule as palms: empty entries are skipped and idxfp
                ' counts the kept ones, so fps is assigned only when idxfp > 0.
                Dim listStrFingerTmp As New ArrayList
                For iFP As Integer = 0 To Fp.Count - 1
                    Dim strTmpFp As String = Fp(iFP).ToString()
                    If Not String.IsNullOrEmpty(strTmpFp) AndAlso strTmpFp IsNot Nothing Then
                        listStrFingerTmp.Add(strTmpFp)
                        idxfp += 1
                    End If
                Next

                Dim strFingerTmp() As String = listStrFingerTmp.ToArray(GetType(String))
                If idxfp > 0 Then
                    userModel.fps = strFingerTmp
                End If
                ' Both validity fields are sent as the same fixed eight-digit string, with update
                ' = 1 and photoEnroll = 0, for every user written by this method.
                userModel.vaildStart = "00000000"
                userModel.vaildEnd = "00000000"
                userModel.update = 1
                userModel.photoEnroll = 0

                ' The request format takes an array of users, so the single record is wrapped in a
                ' one-element UserModel array.
                listUser.Add(userModel)
                Dim listUserModel As UserModel() = listUser.ToArray(GetType(UserModel))
                SetUserInfoDataModel.users = listUserModel

                SetUserInfoModel.data = SetUserInfoDataModel
                Dim jsonSetUserInfo As String = JsonConvert.SerializeObject(SetUserInfoModel)
                ' SendCommand and ReceiveData are paired on the shared NetClass connection. The
                ' reply read next is taken as the answer to this request, so no other command may
                ' be sent between the two calls.
                NetClass.SendCommand(jsonSetUserInfo)

                Dim ResultSetUserInfo As String = NetClass.ReceiveData
                Dim ResultSetUserInfoModel As DeviceResponseModel = JsonConvert.DeserializeObject(Of DeviceResponseModel)(ResultSetUserInfo)
                ' An empty reply or a failed deserialization leaves failCode at 0. The caller
                ' cannot tell this case apart from a fully successful write.
                If ResultSetUserInfo = "" Or ResultSetUserInfoModel Is Nothing Then

                Else
                    If ResultSetUserInfoModel.result_data IsNot Nothing Then
                        ' The loop overwrites failCode on each pass, so only the last entry
                        ' survives. For example failCode [3, 7] returns 7.
                        If Not ResultSetUserInfoModel.result_data.failCode.Count <= 0 Then 'not zero
                            For Each iKode As Integer In ResultSetUserInfoModel.result_data.failCode
                                failCode = (iKode)
                            Next
                        End If
                    End If
                End If
                Return Convert.ToInt32(failCode)
            Catch ex As Exception
            End Try

        End Function

        '        '''''''''''''''''''''''''''''''''''''''''''''''''''
        ''            DeleteUserInfo
        '        '''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Function DeleteUser(ByVal EnrollNumber As Integer)
            Dim CountUSerd As Integer = Convert.ToInt32(SerieFunction.strConn(0))
            Dim DeleteUserModel As New DeleteUserModel
            DeleteUserModel.cmd = "DeleteUserInfo"
            Dim DeleteUserDataModel As New DeleteUserDataModel
            ' The integer is converted to text and split on commas. Because an integer has no
            ' comma, users always holds exactly one id; for example 25 gives {"25"} with
            ' usersCount = 1.
            Dim strUserId As String = EnrollNumber
            Dim userStr As String = strUserId
            Dim users() As String = userStr.Split(",")
            Dim Countusers As Integer = users.Length
            DeleteUserDataModel.usersCount = Countusers
            DeleteUserDataModel.usersId = users
            DeleteUserModel.data = DeleteUserDataModel
            Dim jsonDeleteUserInfo As String = JsonConvert.SerializeObject(DeleteUserModel)
            ' There is no Try block here, so exceptions from sending, receiving or deserializing
            ' reach the caller.
            Dim res_Int = NetClass.SendCommand(jsonDeleteUserInfo)

            Dim ResultDeleteUserInfo As String = NetClass.ReceiveData
            Dim ResultDeleteUserInfoModel As DeviceResponseModel = JsonConvert.DeserializeObject(Of DeviceResponseModel)(ResultDeleteUserInfo)
            ' Any non-empty reply that deserializes returns True whatever result_code holds, and
            ' False otherwise. The function has no declared type, so the Boolean comes back as
            ' Object.
            If ResultDeleteUserInfo = "" Or ResultDeleteUserInfoModel Is Nothing Then

            Else
                Dim res_code As Integer = ResultDeleteUserInfoModel.result_code
                Return True
            End If

            Return False
        End Function

        Public Function ClearAllPrivilage() As Boolean
            ' Sends a ClearManager command that carries no data. It returns True for any non-empty
            ' reply that parses, regardless of result_code, and False on an empty reply, a parse
            ' failure or an exception.
            Try
                Dim ClearManagerModel As New DeviceCommandModel
                ClearManagerModel.cmd = "ClearManager"
                Dim jsonClearManager As String = JsonConvert.SerializeObject(ClearManagerModel)
                Dim ResultCodeClearManager = NetClass.SendCommand(jsonClearManager)

                Dim ResultClearManager As String = NetClass.ReceiveData
                Dim ResultClearManagerModel As DeviceResponseModel = JsonConvert.DeserializeObject(Of DeviceResponseModel)(ResultClearManager)
                If ResultClearManager = "" Or ResultClearManagerModel Is Nothing Then

                Else
                    Dim ResultCodeSetDeviceSetting As Integer = ResultClearManagerModel.result_code
                    Return True
                End If
            Catch ex As Exception

            End Try
            Return False
        End Function


        Public Function GetDeviceSetting() As List(Of String)

            ' The result is a two-element list: index 0 is reverifyTime and index 1 is the
            ' verify-mode combo index, both stored as strings. Callers depend on this order.
            ' Nothing is returned on an empty or unparsed reply and on any exception.
            Try
                Dim listVal As New List(Of String)
                Dim GetDeviceSettingModel As New GetDeviceSettingModel
                GetDeviceSettingModel.cmd = "GetDeviceSetting"
                Dim jsonGetDeviceSetting As String = JsonConvert.SerializeObject(GetDeviceSettingModel)
                Dim ResultCodeGetDeviceSetting = NetClass.SendCommand(jsonGetDeviceSetting)

                Dim ResultGetDeviceSetting As String = NetClass.ReceiveData
                Dim ResultGetDeviceSettingModel As GetDeviceSettingResponseModel = JsonConvert.DeserializeObject(Of GetDeviceSettingResponseModel)(ResultGetDeviceSetting)

                If ResultGetDeviceSetting = "" Or ResultGetDeviceSettingModel Is Nothing Then
                    ' Jumps to the shared Return Nothing at the end, the same exit the Catch path
                    ' reaches.
                    GoTo out
                Else
                    Dim ResultGetDeviceSettingCode As Integer = ResultGetDeviceSettingModel.result_code
                    Dim ResultGetDeviceSettingValue As Integer = ResultGetDeviceSettingModel.result_data.verifyMode
                    ' Translates the device verifyMode into a list position. For example a device
                    ' value of 6 is stored as "4".
                    Dim comboVerifyMode As Integer = GetVerifyModeCmbInxByValue(ResultGetDeviceSettingValue)
                    listVal.Add(ResultGetDeviceSettingModel.result_data.reverifyTime)
                    listVal.Add(comboVerifyMode)
                    Return listVal
                End If
            Catch ex As Exception

            End Try
out:
            Return Nothing
        End Function

        ''' <summary>
        ''' Maps device verify-mode values 1, 2, 3, 4 and 6 to list positions 0 to 4. Any other
        ''' value, 5 included, falls back to 1, the position of device value 2.
        ''' GetVerifyValueByComboInx performs the reverse mapping.
        ''' </summary>
        Public Function GetVerifyModeCmbInxByValue(ByVal Value As Integer) As Integer
            Select Case Value
                Case 1
                    Return 0
                Case 2
                    Return 1
                Case 3
                    Return 2
                Case 4
                    Return 3
                Case 6
                    Return 4
                Case Else
                    Return 1
            End Select
        End Function

        Public Function SetDeviceSetting(ByVal parameter As String, ByVal value As Integer)
            ' Changes one setting per call. parameter "interval" fills reverifyTime and "mode"
            ' fills verifyMode. Any other name leaves both as empty strings but still sends the
            ' command. It returns True for any parsed non-empty reply and False on an empty reply
            ' or an exception.
            Try
                Dim Pinterval As String
                If parameter = "interval" Then
                    ' value is converted implicitly to its decimal text, so 5 is sent as "5".
                    Pinterval = value
                Else
                    Pinterval = ""
                End If

                Dim Pmode As String
                If parameter = "mode" Then
                    ' Turns a list position back into the device value before it becomes a string.
                    ' For example position 4 becomes 6, sent as "6".
                    Pmode = GetVerifyValueByComboInx(value)
                Else
                    Pmode = ""
                End If

                Dim SetDeviceSettingModel As New SetDeviceSettingModel
                SetDeviceSettingModel.cmd = "SetDeviceSetting"
                Dim SetDeviceSettingDataModel As New DataModelDeviceSetting
                ' Every other field is set to Nothing explicitly. Only reverifyTime and verifyMode
                ' carry data from this call.
                SetDeviceSettingDataModel.MultiCheck = Nothing
                SetDeviceSettingDataModel.alarmDelay = Nothing
                SetDeviceSettingDataModel.antiPass = Nothing
                SetDeviceSettingDataModel.devName = Nothing
                SetDeviceSettingDataModel.distance = Nothing
                SetDeviceSettingDataModel.inOut = Nothing
                SetDeviceSettingDataModel.interval = Nothing
                SetDeviceSettingDataModel.language = Nothing
                SetDeviceSettingDataModel.liveThreshold = Nothing
                SetDeviceSettingDataModel.living = Nothing
                SetDeviceSettingDataModel.matchThreshold = Nothing
                SetDeviceSettingDataModel.openDoorDelay = Nothing
                SetDeviceSettingDataModel.pushEnable = Nothing
                SetDeviceSettingDataModel.pushServerHost = Nothing
                SetDeviceSettingDataModel.pushServerPort = Nothing
                SetDeviceSettingDataModel.reverifyTime = Pinterval
                SetDeviceSettingDataModel.screensaversTime = Nothing
                SetDeviceSettingDataModel.serverHost = Nothing
                SetDeviceSettingDataModel.serverPort = Nothing
                SetDeviceSettingDataModel.sleepTime = Nothing
                SetDeviceSettingDataModel.tamperAlarm = Nothing
                SetDeviceSettingDataModel.verifyMode = Pmode
                SetDeviceSettingDataModel.volume = Nothing
                SetDeviceSettingDataModel.wiegandType = Nothing
                SetDeviceSettingModel.data = SetDeviceSettingDataModel
                Dim jsonSetDeviceSetting As String = JsonConvert.SerializeObject(SetDeviceSettingModel)
                ' Whatever SendCommand returns is converted to Integer here. Only the reply read
                ' afterwards decides the outcome.
                Dim ResultCodeSetDeviceSetting As Integer = NetClass.SendCommand(jsonSetDeviceSetting)

                Dim ResultSetDeviceSetting As String = NetClass.ReceiveData
                Dim ResultSetDeviceSettingModel As SetDeviceSettingResponseModel = JsonConvert.DeserializeObject(Of SetDeviceSettingResponseModel)(ResultSetDeviceSetting)

                If ResultSetDeviceSetting = "" Or ResultSetDeviceSettingModel Is Nothing Then

                Else
                    Dim ResultTrueFalse As Integer = ResultSetDeviceSettingModel.result_code
                    Return True
                End If
            Catch ex As Exception

            End Try
            Return False
        End Function

        ''' <summary>
        ''' Converts a list position into the device verify-mode value, the reverse of
        ''' GetVerifyModeCmbInxByValue. An unknown position yields 2, which maps back to position 1,
        ''' so a round trip of device value 5 ends as 2.
        ''' </summary>
        Public Function GetVerifyValueByComboInx(ByVal index As Integer) As Integer
            Select Case index
                Case 0
                    Return 1
                Case 1
                    Return 2
                Case 2
                    Return 3
                Case 3
                    Return 4
                Case 4
                    Return 6
                Case Else
                    Return 2
            End Select
        End Function

        ''' <summary>
        ''' Sends ClearLogData with no data. It returns True for any non-empty reply that parses,
        ''' False for an empty or unparsed reply, and False when an exception is caught.
        ''' </summary>
        Public Function ClearLog() As Boolean
            Try
                Dim ClearDataLogModel As New DeviceCommandModel
                ClearDataLogModel.cmd = "ClearLogData"
                Dim jsonClearLogData As String = JsonConvert.SerializeObject(ClearDataLogModel)
                Dim ResultCodeClearOpLog = NetClass.SendCommand(jsonClearLogData)

                Dim ResultClearLogData As String = NetClass.ReceiveData
                Dim ResultClearLogDataModel As DeviceResponseModel = JsonConvert.DeserializeObject(Of DeviceResponseModel)(ResultClearLogData)

                If ResultClearLogData = "" Or ResultClearLogDataModel Is Nothing Then
                    Return False
                Else
                    Dim ResultClearOpLogCode As Integer = ResultClearLogDataModel.result_code
                    Return True
                End If
            Catch ex As Exception

            End Try
            Return False
        End Function

        ''' <summary>
        ''' Sends the local PC clock to the device as 14 digits in yyyyMMddHHmmss order. On any
        ''' non-empty reply it returns DateTime.Now read after the reply, which can be slightly
        ''' later than the time sent.
        ''' </summary>
        Public Function SetMachineTime() As DateTime
            Try
                Dim SetTimeModel As New SetTimeModel
                SetTimeModel.cmd = "SetTime"
                Dim SetTimeDataModel As New SetTimeDataModel
                Dim dateNow As Date = Now
                Dim strsyncTime As String = Format(dateNow, "yyyyMMddHHmmss")
                SetTimeDataModel.syncTime = strsyncTime
                SetTimeModel.data = SetTimeDataModel
                Dim jsonSetTime As String = JsonConvert.SerializeObject(SetTimeModel)
                Dim res_int = NetClass.SendCommand(jsonSetTime)

                Dim ResultSetTime As String = NetClass.ReceiveData
                Dim ResultSetTimeRes As DeviceResponseModel = JsonConvert.DeserializeObject(Of DeviceResponseModel)(ResultSetTime)

                ' Only emptiness of the reply is checked here. A reply that fails to deserialize
                ' throws and is caught, and an empty one falls through, so both return Nothing,
                ' which for DateTime is DateTime.MinValue.
                If ResultSetTime = "" Then

                Else
                    Return DateTime.Now
                End If
            Catch ex As Exception

            End Try

            Return Nothing
        End Function

        ''' <summary>
        ''' Asks the device to enter enrollment mode for the given user with feature "fp". It
        ''' returns True for any parsed non-empty reply. With no Try block, exceptions reach the
        ''' caller.
        ''' </summary>
        Public Function RemoteFP(ByVal vEnrollNumber As Integer) As Boolean
            Dim EnterEnrollModel As New EnterEnrollModel
            EnterEnrollModel.cmd = "EnterEnroll"
            Dim EnterEnrollDataModel As New EnterEnrollDataModel
            Dim strUserIdEnroll As String = vEnrollNumber
            Dim strFeature As String = "fp"
            EnterEnrollDataModel.userId = strUserIdEnroll
            EnterEnrollDataModel.feature = strFeature
            EnterEnrollModel.data = EnterEnrollDataModel
            Dim jsonEnterEnroll As String = JsonConvert.SerializeObject(EnterEnrollModel)

            Dim res_int = NetClass.SendCommand(jsonEnterEnroll)

            Dim ResultEnterEnroll As String = NetClass.ReceiveData
            Dim ResultEnterEnrollModel As DeviceResponseModel = JsonConvert.DeserializeObject(Of DeviceResponseModel)(ResultEnterEnroll)
            If ResultEnterEnroll = "" Or ResultEnterEnrollModel Is Nothing Then

            Else
                Dim resultEnterEnrollCode As Integer = ResultEnterEnrollModel.result_code
                Return True
            End If
            Return False
        End Function

        Public Function GetLog(ByVal flag As String, ByVal FStart As DateTime, ByVal FStop As DateTime) As List(Of GLOG)
            ' Fetches attendance records package by package. It requests packageId 0, 1, 2 and so
            ' on until the device replies with packageId 0 or a non-zero result_code. Each
            ' record's compact time string is parsed into a GLOG and added to one list.
            Try
                Dim listGLOG As New List(Of SerieFunction.GLOG)
                Dim c As Integer = 0
                Dim iErrConnect As Integer = 0
                Dim vpackageId As Integer = 0
                While True
                    Dim GetLogDataModel As New GetLogDataModel
                    GetLogDataModel.cmd = "GetLogData"
                    Dim GetLogDataDataModel As New GetLogDataDataModel
                    Dim NewLogn As Integer
                    ' "New" sends newLog 1 and "All" sends 0. Any other flag leaves NewLogn at 0,
                    ' which behaves like "All".
                    If flag = "New" Then
                        NewLogn = 1
                    ElseIf flag = "All" Then
                        NewLogn = 0
                    End If
                    GetLogDataDataModel.packageId = vpackageId
                    GetLogDataDataModel.newLog = NewLogn
                    ' Only the date part of FStart and FStop is sent, so the range covers whole
                    ' days whatever the time of day.
                    GetLogDataDataModel.beginTime = FStart.ToString("yyyyMMdd")
                    GetLogDataDataModel.endTime = FStop.ToString("yyyyMMdd")
                    GetLogDataDataModel.clearMark = Nothing
                    GetLogDataModel.data = GetLogDataDataModel
                    Dim jsonGetLogData As String = JsonConvert.SerializeObject(GetLogDataModel)

' The retry target resends the same JSON for the current package after a reconnect, so the package
' number does not advance on failure.
Retrycmdsend:
                    Dim res_int = NetClass.SendCommand(jsonGetLogData)

                    Dim ResultGetLogData As String = NetClass.ReceiveData
                    Dim ResultGetLog As GetLogDataResponseModel = JsonConvert.DeserializeObject(Of GetLogDataResponseModel)(ResultGetLogData)

                    If ResultGetLogData = "" Or ResultGetLog Is Nothing Then

                        ' iErrConnect is never reset, so failures add up over the whole call
                        ' rather than per package. On the third one, Exit Function returns Nothing
                        ' and the records already gathered are dropped.
                        iErrConnect += 1

                        If iErrConnect = 3 Then 'bila retry 3 kali masi tidak ada data
                            Exit Function
                        End If

                        ' RECONNECT IF NO PCKT COMING
                        NetClass.ReConnect()
                        GoTo Retrycmdsend
                    End If

                    Dim res_code As Integer = ResultGetLog.result_code
                    Dim UserIdGetLog As Integer
                    ' A non-zero result_code ends the loop. The records collected from earlier
                    ' packages are still returned.
                    If res_code = 0 Then
                        Dim CountLog As Integer = ResultGetLog.result_data.logsCount
                        Dim logTimeText As String = String.Empty
                        Dim strYear As String = String.Empty
                        Dim strLastSingleDate As String = String.Empty
                        Dim strHour As String = String.Empty
                        Dim strMinutes As String = String.Empty
                        Dim strSecond As String = String.Empty
                        Dim strmonth As String = String.Empty
                        ' The loop runs on logsCount from the reply, not on the array length. Each
                        ' time string must hold at least 14 characters laid out as yyyyMMddHHmmss.
                        For index As Integer = 0 To CountLog - 1

                            UserIdGetLog = ResultGetLog.result_data.logs(index).userId
                            strYear = ResultGetLog.result_data.logs(index).time.Substring(0, 4)
                            strmonth = ResultGetLog.result_data.logs(index).time.Substring(4, 2)
                            strLastSingleDate = ResultGetLog.result_data.logs(index).time.Substring(6, 2)
                            strHour = ResultGetLog.result_data.logs(index).time.Substring(8, 2)
                            strMinutes = ResultGetLog.result_data.logs(index).time.Substring(10, 2)
                            strSecond = ResultGetLog.result_data.logs(index).time.Substring(12, 2)

                            ' The digit groups are rejoined with separators so that ParseExact can
                            ' read them with a fixed pattern and the en-US culture, making the
                            ' result independent of the machine's locale.
                            logTimeText = strYear & "-" & strmonth & "-" & strLastSingleDate & " " & strHour & ":" & strMinutes & ":" & strSecond
                            Dim vDateTimeLog As DateTime = DateTime.ParseExact(logTimeText, "yyyy-MM-dd HH:mm:ss", New CultureInfo("en-US"))

                            Dim NewGlog As GLOG = New GLOG
                            NewGlog.ENROLLID = UserIdGetLog
                            NewGlog.TIMEREC = vDateTimeLog
                            ' VERIFY is always 0 for these records, and ACTION copies the device
                            ' ioMode.
                            NewGlog.VERIFY = 0
                            NewGlog.ACTION = ResultGetLog.result_data.logs(index).ioMode

                            listGLOG.Add(NewGlog)
                            c += 1
                        Next
                    Else
                        Exit While
                    End If
                    ' The packageId in the reply only signals whether to continue. The next
                    ' request uses the local counter plus one, not the value the device sent.
                    Dim vpackageIdTmp = ResultGetLog.result_data.packageId
                    If vpackageIdTmp <> 0 Then

                        vpackageId += 1
                    Else
                        Exit While
                    End If
                End While
                ' When an exception is caught the function ends without a Return, so the caller
                ' receives Nothing rather than a partial list.
                Return listGLOG
            Catch ex As Exception

            End Try

        End Function


        Public Function GetLogAll(ByVal flag As String, ByVal FStart As DateTime, ByVal FStop As DateTime) As List(Of GLOG)
            ' Reads logs through the paged command, 30 per page. Page 0 is requested first to
            ' learn allLogCount. If the page count rounds to 0, that first reply is used directly;
            ' otherwise pages 0 up to the count minus one are requested again in a loop.
            ' Exceptions return Nothing.
            Try
                Dim listGLOG As New List(Of SerieFunction.GLOG)
                Dim idx As Integer
                Dim c As Integer = 0
                Dim iErrConnect As Integer = 0

                Dim GetLogDataPageModel As New GetLogDataPageModel
                GetLogDataPageModel.cmd = "GetLogDataPage"
                Dim GetLogDataPageDataModel As New GetLogDataPageDataModel
                Dim PageCount As Integer = 30

                GetLogDataPageDataModel.page = 0
                GetLogDataPageDataModel.pageCount = PageCount
                GetLogDataPageDataModel.beginTime = FStart.ToString("yyyyMMdd")
                GetLogDataPageDataModel.endTime = FStop.ToString("yyyyMMdd")
                GetLogDataPageModel.data = GetLogDataPageDataModel
                Dim jsonGetLogDataPage As String = JsonConvert.SerializeObject(GetLogDataPageModel)


Retrycmdsend:
                Dim res_int = NetClass.SendCommand(jsonGetLogDataPage)

                Dim ResultGetLogDataPage As String = NetClass.ReceiveData
                Dim ResultGetLogPage As GetLogDataPageResponseModel = JsonConvert.DeserializeObject(Of GetLogDataPageResponseModel)(ResultGetLogDataPage)

                ' iErrConnect is shared by this request and every later page request. The third
                ' failure in total exits with Nothing.
                If ResultGetLogDataPage = "" Or ResultGetLogPage Is Nothing Then

                    iErrConnect += 1

                    If iErrConnect = 3 Then 'bila retry 3 kali masi tidak ada data
                        Exit Function
                    End If

                    ' RECONNECT IF NO PCKT COMING
                    NetClass.ReConnect()
                    GoTo Retrycmdsend
                End If
                Dim res_code As Integer = ResultGetLogPage.result_code
                Dim UserIdGetLog As Integer
                If res_code = 0 Then
                    Dim CountAllLog As Integer = ResultGetLogPage.result_data.allLogCount
                    ' CInt on the Double quotient uses banker's rounding. For example 44 logs give
                    ' 1.47 → 1 page, 45 give 1.5 → 2 and 75 give 2.5 → 2. When the count is not a
                    ' multiple of 30, only the number of pages computed here is fetched.
                    Dim CountFirstPage As Integer = CInt(CountAllLog / PageCount)

                    ' The count rounds to 0 only when allLogCount is 15 or fewer (15/30 = 0.5
                    ' rounds to 0, 16/30 rounds to 1). So all of those records fit within the
                    ' first page reply read by index.
                    If CountFirstPage <= 0 Then
                        Dim logTimeText As String = String.Empty
                        Dim strDateNonLoop As String = String.Empty
                        Dim stryear As String = String.Empty
                        Dim strHour As String = String.Empty
                        Dim strMinutes As String = String.Empty
                        Dim strSecond As String = String.Empty
                        Dim strmonth As String = String.Empty
                        For index As Integer = 0 To CountAllLog - 1
                            UserIdGetLog = ResultGetLogPage.result_data.logs(index).userId
                            stryear = ResultGetLogPage.result_data.logs(index).time.Substring(0, 4)
                            strmonth = ResultGetLogPage.result_data.logs(index).time.Substring(4, 2)
                            strDateNonLoop = ResultGetLogPage.result_data.logs(index).time.Substring(6, 2)
                            strHour = ResultGetLogPage.result_data.logs(index).time.Substring(8, 2)
                            strMinutes = ResultGetLogPage.result_data.logs(index).time.Substring(10, 2)
                            strSecond = ResultGetLogPage.result_data.logs(index).time.Substring(12, 2)

                            logTimeText = stryear & "-" & strmonth & "-" & strDateNonLoop & " " & strHour & ":" & strMinutes & ":" & strSecond
                            Dim vDateTimeLog As DateTime = DateTime.ParseExact(logTimeText, "yyyy-MM-dd HH:mm:ss", New CultureInfo("en-US"))

                            Dim NewGlog As GLOG = New GLOG
                            NewGlog.ENROLLID = UserIdGetLog
                            NewGlog.TIMEREC = vDateTimeLog
                            NewGlog.VERIFY = 0
                            NewGlog.ACTION = ResultGetLogPage.result_data.logs(index).ioMode

                            listGLOG.Add(NewGlog)
                            c += 1
                        Next
                    Else
                        ' Page 0 is requested again inside this loop, so in this branch the
                        ' records from the first reply are never read.
                        For iLoopOneLoopAfterOne As Integer = 0 To CountFirstPage - 1
                            ' The same request objects are reused, and only page changes between
                            ' iterations before reserializing.
                            GetLogDataPageDataModel.page = iLoopOneLoopAfterOne
                            GetLogDataPageDataModel.pageCount = PageCount
                            GetLogDataPageDataModel.beginTime = FStart.ToString("yyyyMMdd")
                            GetLogDataPageDataModel.endTime = FStop.ToString("yyyyMMdd")
                            GetLogDataPageModel.data = GetLogDataPageDataModel
                            jsonGetLogDataPage = JsonConvert.SerializeObject(GetLogDataPageModel)


' This retry target resends the current page's JSON after a reconnect, so the page index stays the
' same.
Retrycmdsend2:
                            res_int = NetClass.SendCommand(jsonGetLogDataPage)

                            ResultGetLogDataPage = NetClass.ReceiveData
                            Dim ResultGetLogPageLoopAfterOne As GetLogDataPageResponseModel = JsonConvert.DeserializeObject(Of GetLogDataPageResponseModel)(ResultGetLogDataPage)

                            If ResultGetLogDataPage = "" Or ResultGetLogPage Is Nothing Then

                                iErrConnect += 1

                                If iErrConnect = 3 Then 'bila retry 3 kali masi tidak ada data
                                    Exit Function
                                End If

                                ' RECONNECT IF NO PCKT COMING
                                NetClass.ReConnect()
                                GoTo Retrycmdsend2
                            End If
                            res_code = ResultGetLogPage.result_code
                            Dim UserIdGetLogLoopAfterOne As Integer
                            If res_code = 0 Then
                                CountAllLog = ResultGetLogPage.result_data.allLogCount
                                Dim strDateLoopAfterOne As String = String.Empty
                                Dim strHourLoopAfterOneAfterOne As String = String.Empty
                                Dim strMinutesLoopAfterOne As String = String.Empty
                                Dim strSecondLoopAfterOne As String = String.Empty
                                Dim logTimeTextLoopAfterOne As String = String.Empty
                                Dim stryearLoopAfterOne As String = String.Empty
                                Dim strmonthLoopAfterOne As String = String.Empty
                                ' Within the loop, records are taken from this page's own reply
                                ' and bounded by its logs array length rather than by a count
                                ' field.
                                For index As Integer = 0 To ResultGetLogPageLoopAfterOne.result_data.logs.Length - 1
                                    UserIdGetLogLoopAfterOne = ResultGetLogPageLoopAfterOne.result_data.logs(index).userId
                                    If UserIdGetLogLoopAfterOne = Nothing Then
                                        Dim strUserIdLogLoopAfterOneToStr As String = UserIdGetLogLoopAfterOne
                                    End If
                                    stryearLoopAfterOne = ResultGetLogPageLoopAfterOne.result_data.logs(index).time.Substring(0, 4)
                                    strmonthLoopAfterOne = ResultGetLogPageLoopAfterOne.result_data.logs(index).time.Substring(4, 2)
                                    strDateLoopAfterOne = ResultGetLogPageLoopAfterOne.result_data.logs(index).time.Substring(6, 2)
                                    strHourLoopAfterOneAfterOne = ResultGetLogPageLoopAfterOne.result_data.logs(index).time.Substring(8, 2)
                                    strMinutesLoopAfterOne = ResultGetLogPageLoopAfterOne.result_data.logs(index).time.Substring(10, 2)
                                    strSecondLoopAfterOne = ResultGetLogPageLoopAfterOne.result_data.logs(index).time.Substring(12, 2)

                                    logTimeTextLoopAfterOne = stryearLoopAfterOne & "-" & strmonthLoopAfterOne & "-" & strDateLoopAfterOne & " " & strHourLoopAfterOneAfterOne & ":" & strMinutesLoopAfterOne & ":" & strSecondLoopAfterOne
                                    Dim vDateTimeLog As DateTime = DateTime.ParseExact(logTimeTextLoopAfterOne, "yyyy-MM-dd HH:mm:ss", New CultureInfo("en-US"))

                                    Dim NewGlog As GLOG = New GLOG
                                    NewGlog.ENROLLID = UserIdGetLogLoopAfterOne
                                    NewGlog.TIMEREC = vDateTimeLog
                                    NewGlog.VERIFY = 0
                                    NewGlog.ACTION = ResultGetLogPageLoopAfterOne.result_data.logs(index).ioMode

                                    listGLOG.Add(NewGlog)
                                    c += 1
                                Next
                            End If
                        Next
                    End If
                End If

                ' The list holds records from every page processed. On an early exit or an
                ' exception the caller receives Nothing instead.
                Return listGLOG
            Catch ex As Exception

            End Try
        End Function
    End Class
End Class
