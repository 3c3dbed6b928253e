Partial Public Class SerieFunction
    Partial Public Class S_VL

#Region "JSON requests"
        ''' <summary>
        ''' A command with no data: ClearManager, ClearLogData.
        ''' </summary>
        Public Class DeviceCommandModel
            ''' <summary>
            ''' cmd holds the command name; every request type here keeps this same key and adds a
            ''' data object only when the command takes arguments.
            ''' </summary>
            Public Property cmd As String
        End Class

        ''' <summary>
        ''' Same shape as DeviceCommandModel and GetDeviceSettingModel, where only cmd is sent.
        ''' </summary>
        Public Class GetDeviceInfoModel
            Public Property cmd As String
        End Class

        Public Class GetDeviceSettingModel
            Public Property cmd As String
        End Class

        ''' <summary>
        ''' The reply to this request, UserListDataModel, also carries a packageId field, so the id
        ''' list moves one package at a time.
        ''' </summary>
        Public Class GetUserIdListModel
            Public Property cmd As String
            Public Property data As GetUserIdListDataModel
        End Class

        ''' <summary>
        ''' packageId is an Integer, so a model built without setting it sends 0.
        ''' </summary>
        Public Class GetUserIdListDataModel
            Public Property packageId As Integer
        End Class

        Public Class GetUserInfoModel
            Public Property cmd As String
            Public Property data As GetUserInfoDataModel
        End Class

        Public Class GetUserInfoDataModel
            Public Property packageId As Integer
            ''' <summary>
            ''' usersId is Nothing until assigned; the package number and the id array travel
            ''' together in one data object.
            ''' </summary>
            Public Property usersId() As String()
        End Class

        Public Class SetUserInfoModel
            Public Property cmd As String
            Public Property data As SetUserInfoDataModel
        End Class

        Public Class SetUserInfoDataModel
            ''' <summary>
            ''' users reuses UserModel, the same type that GetUserInfo returns, so a user read from
            ''' the device can be placed in this array without conversion.
            ''' </summary>
            Public Property users() As UserModel()
        End Class

        ''' <summary>
        ''' One user as SetUserInfo sends it and GetUserInfo returns it.
        ''' </summary>
        Public Class UserModel
            ''' <summary>
            ''' Reference fields left unset stay Nothing, and the Integer fields privilege, update
            ''' and photoEnroll stay 0.
            ''' </summary>
            Public Property userId As String
            Public Property name As String
            Public Property privilege As Integer
            Public Property card As String
            Public Property pwd As String
            Public Property face As String
            ''' <summary>
            ''' palm and fps are String arrays, so several entries can be sent for one user, while
            ''' face and photo each hold a single string.
            ''' </summary>
            Public Property palm() As String()
            Public Property photo As String
            Public Property fps() As String()
            ''' <summary>
            ''' vaildStart and vaildEnd are spelled as they stand; with no name attributes the
            ''' property names become the JSON keys, so renaming them changes the message.
            ''' </summary>
            Public Property vaildStart As String
            Public Property vaildEnd As String
            Public Property update As Integer
            Public Property photoEnroll As Integer
        End Class

        Public Class DeleteUserModel
            Public Property cmd As String
            Public Property data As DeleteUserDataModel
        End Class

        Public Class DeleteUserDataModel
            ''' <summary>
            ''' Nothing in the class ties usersCount to the length of usersId; the caller sets both,
            ''' for example 3 together with a three-element array.
            ''' </summary>
            Public Property usersCount As Integer
            Public Property usersId() As String()
        End Class

        Public Class SetDeviceSettingModel
            Public Property cmd As String
            ''' <summary>
            ''' Uses the same DataModelDeviceSetting that GetDeviceSettingResponseModel returns, so
            ''' settings read from the device can be edited and sent back as one object.
            ''' </summary>
            Public Property data As DataModelDeviceSetting
        End Class

        ''' <summary>
        ''' Device settings: the data of SetDeviceSetting and the result_data of GetDeviceSetting.
        ''' </summary>
        Public Class DataModelDeviceSetting
            ''' <summary>
            ''' Every setting is a String, including numeric-looking ones such as volume, the ports
            ''' and the thresholds, so numbers are written and read as text. MultiCheck alone starts
            ''' with a capital letter, and since property names form the keys that case is kept.
            ''' </summary>
            Public Property MultiCheck As String
            Public Property alarmDelay As String
            Public Property antiPass As String
            Public Property devName As String
            Public Property distance As String
            Public Property inOut As String
            Public Property interval As String
            Public Property language As String
            Public Property liveThreshold As String
            Public Property living As String
            Public Property matchThreshold As String
            Public Property openDoorDelay As String
            Public Property pushEnable As String
            Public Property pushServerHost As String
            Public Property pushServerPort As String
            Public Property reverifyTime As String
            Public Property screensaversTime As String
            Public Property serverHost As String
            Public Property serverPort As String
            Public Property sleepTime As String
            Public Property tamperAlarm As String
            Public Property verifyMode As String
            Public Property volume As String
            Public Property wiegandType As String
        End Class

        ''' <summary>
        ''' syncTime is a plain String and the class applies no date format, so the caller formats
        ''' the time before sending.
        ''' </summary>
        Public Class SetTimeModel
            Public Property cmd As String
            Public Property data As SetTimeDataModel
        End Class

        Public Class SetTimeDataModel
            Public Property syncTime As String
        End Class

        Public Class EnterEnrollModel
            Public Property cmd As String
            Public Property data As EnterEnrollDataModel
        End Class

        Public Class EnterEnrollDataModel
            Public Property userId As String
            Public Property feature As String
        End Class

        Public Class GetLogDataModel
            Public Property cmd As String
            Public Property data As GetLogDataDataModel
        End Class

        ''' <summary>
        ''' Two log requests share one response type: this one selects logs by packageId together
        ''' with newLog, clearMark and a time range, while GetLogDataPageDataModel selects them by
        ''' page and pageCount. Left unset, newLog is 0 and clearMark is Nothing.
        ''' </summary>
        Public Class GetLogDataDataModel
            Public Property packageId As Integer
            Public Property newLog As Integer
            Public Property beginTime As String
            Public Property endTime As String
            Public Property clearMark As String
        End Class

        Public Class GetLogDataPageModel
            Public Property cmd As String
            Public Property data As GetLogDataPageDataModel
        End Class

        Public Class GetLogDataPageDataModel
            Public Property page As Integer
            Public Property pageCount As Integer
            Public Property beginTime As String
            Public Property endTime As String
        End Class
#End Region

#Region "JSON responses"
        ''' <summary>
        ''' Every response model pairs an Integer result_code with a result_data object whose type
        ''' depends on the command, except SetDeviceSettingResponseModel, which carries result_code
        ''' only.
        ''' </summary>
        Public Class DeviceResponseModel
            Public Property result_code As Integer
            Public Property result_data As DeviceInfoDataModel
        End Class

        ''' <summary>
        ''' result_data of GetDeviceInfo; SetUserInfo returns failCode in it.
        ''' </summary>
        Public Class DeviceInfoDataModel
            Public Property userCount As Integer
            Public Property managerCount As Integer
            Public Property fpCount As Integer
            Public Property faceCount As Integer
            Public Property pwdCount As Integer
            Public Property cardCount As Integer
            Public Property allLogCount As Integer
            Public Property logCount As Integer
            Public Property logLimit As Integer
            Public Property deviceId As String
            Public Property firmware As String
            ''' <summary>
            ''' failCode is the only array in this type and stays Nothing unless filled, so code
            ''' that reads a SetUserInfo reply checks it before indexing.
            ''' </summary>
            Public Property failCode() As Integer()
        End Class

        Public Class GetDeviceSettingResponseModel
            Public Property result_code As Integer
            Public Property result_data As DataModelDeviceSetting
        End Class

        Public Class SetDeviceSettingResponseModel
            Public Property result_code As Integer
        End Class

        Public Class GetUserIdListResponseModel
            Public Property result_code As Integer
            Public Property result_data As UserListDataModel
        End Class

        Public Class GetUserInfoResponseModel
            Public Property result_code As Integer
            Public Property result_data As UserListDataModel
        End Class

        ''' <summary>
        ''' result_data of GetUserIdList (users carry userId only) and of GetUserInfo.
        ''' </summary>
        Public Class UserListDataModel
            ''' <summary>
            ''' usersCount and the users array are separate fields, and nothing here checks that
            ''' usersCount equals the length of users.
            ''' </summary>
            Public Property usersCount As Integer
            Public Property users() As UserModel()
            Public Property packageId As Integer
        End Class

        Public Class GetLogDataResponseModel
            Public Property result_code As Integer
            Public Property result_data As LogListDataModel
        End Class

        Public Class GetLogDataPageResponseModel
            Public Property result_code As Integer
            Public Property result_data As LogListDataModel
        End Class

        ''' <summary>
        ''' result_data of GetLogData (logsCount, packageId) and of GetLogDataPage (allLogCount).
        ''' </summary>
        Public Class LogListDataModel
            ''' <summary>
            ''' Fields that a given command does not fill keep their defaults, so a GetLogData reply
            ''' leaves allLogCount at 0, and a page reply leaves logsCount and packageId at 0.
            ''' </summary>
            Public Property logsCount As Integer
            Public Property allLogCount As Integer
            Public Property logs() As LogModel()
            Public Property packageId As Integer
        End Class

        ''' <summary>
        ''' time is kept as a String and ioMode as an Integer, and no parsing happens in this class.
        ''' </summary>
        Public Class LogModel
            Public Property userId As String
            Public Property time As String
            Public Property ioMode As Integer
        End Class
#End Region

    End Class
End Class
