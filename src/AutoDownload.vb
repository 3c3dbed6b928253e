' Downloads new attendance logs from clock devices into the database, and pushes the current time
' to devices. RunAutoDownload reads one machine's fields from the Machine table into an
' eleven-slot array and adds two slots from Parameter. AutoDowLogNew then publishes that array
' through SerieFunction.strConn, picks a device class by series, reads the log and writes each
' record through InsertLogToDB, which checks it against a CHECKINOUT snapshot. Results are added
' to the shared ListComplete and ListExport lists, so both must be created before a download runs.
' GetSyncTime and ChkTimeDownload only read schedule settings for callers to act on.
Imports System.Threading
Imports System.Text
Imports Newtonsoft.Json
Public Class AutoDownload
    ''' <summary>
    ''' Shared by every instance: ListComplete gets one summary line per device run, and ListExport
    ''' gets one tab-separated line per log record, ending in Done or Fail.
    ''' </summary>
    Public Shared ListComplete, ListExport As List(Of String)
    ''' <summary>
    ''' Set through Parameter before RunAutoDownload runs: slot 0 is the machine number, and slots 1
    ''' and 2 are copied into connection slots 9 and 10.
    ''' </summary>
    Private _parameter As Object()
    ''' <summary>
    ''' Snapshot of CHECKINOUT taken by AutoDowLogNew before the device is read; InsertLogToDB
    ''' searches it to skip records already stored.
    ''' </summary>
    Private _dt As DataTable
    Private td(1) As Thread

    Public WriteOnly Property Parameter() As Object()
        Set(ByVal value As Object())
            _parameter = value
        End Set
    End Property

    ''' <summary>
    ''' Results come back through the ByRef arguments. Enable is True only when SyncEnable is on and
    ''' SyncTime is not empty, and Time and Day are left untouched otherwise. SyncTime is split on
    ''' its colon, so a value with no colon throws at index 1.
    ''' </summary>
    Public Shared Sub GetSyncTime(ByRef Enable As Boolean, ByRef Time As DateTime, ByRef Day As Integer)
        If My.Settings.SyncEnable Then
            Enable = True
            Dim strHour, strMinute As String
            If Not String.IsNullOrEmpty(My.Settings.SyncTime) Then
                ' Each part is padded to two digits so ParseExact with "HH:mm:ss" accepts it; for
                ' example "7:5" becomes "07:05:00", which is then given with today's date to
                ' FunctionMain.MergeTime.
                strHour = String.Format("{0:00}", CInt(My.Settings.SyncTime.Split(":")(0)))
                strMinute = String.Format("{0:00}", CInt(My.Settings.SyncTime.Split(":")(1)))
                Day = CInt(My.Settings.SyncDay)
                Time = FunctionMain.MergeTime(Date.Now, Date.ParseExact(strHour & ":" & strMinute & ":" & "00", "HH:mm:ss", Nothing))
            Else
                Enable = False
            End If
        Else
            Enable = False
        End If
    End Sub

    ''' <summary>
    ''' For each device row, builds the same eleven-slot layout that GetConnectionStringFromDB fills
    ''' and stores it in SerieFunction.strConn. SDKSynctime is called right after, so this array is
    ''' the one in place while that device is handled.
    ''' </summary>
    Public Sub SynTimeDevice(ByVal OCX As AxSBXPCLib.AxSBXPC)
        Dim tbDevices As DataTable = clsConn.GetDtDv()
        If tbDevices IsNot Nothing Then
            For Each itDevice As DataRow In tbDevices.Rows
                Dim str(10) As Object
                str(0) = itDevice("MachineNumber").ToString 'MachineNumber
                str(1) = itDevice("MachineAlias").ToString 'MachineAlias
                str(2) = itDevice("ProductType").ToString 'ProductType 
                str(3) = itDevice("ConnectType").ToString 'ConnectType
                ' A DNS host name is resolved to an IP here, so slot 4 always holds an address.
                If str(3) = "DNS" Then 'IP
                    str(4) = Varmoduls.URLToIP(itDevice("IP").ToString)
                Else
                    str(4) = itDevice("IP").ToString
                End If
                str(5) = itDevice("Port").ToString ' Port
                ' An empty CommPassword is stored as "0"; any other value is kept as it is.
                If Not itDevice("CommPassword").ToString = "" Then 'CommPassword
                    str(6) = itDevice("CommPassword").ToString
                End If
                If itDevice("CommPassword").ToString = "" Then
                    str(6) = "0"
                End If
                str(7) = itDevice("SerialPort").ToString 'Serial Port
                str(8) = itDevice("Baudrate").ToString 'Baudrate
                str(9) = itDevice("Series").ToString 'Series
                ' Slot 10 carries the ActiveX control; only the SBXPC branch of SDKSynctime reads
                ' it.
                str(10) = OCX
                SerieFunction.strConn = str
                SDKSynctime(itDevice("Series").ToString)
            Next
        End If
    End Sub

    ''' <summary>
    ''' The series text picks the device class. Each branch connects, sets the machine time and
    ''' disconnects, and does so only if the connection succeeds. A series not listed here does
    ''' nothing, and a failed connection is passed over with no message.
    ''' </summary>
    Public Sub SDKSynctime(ByVal Series As String)
        Select Case Series
            Case "Gseries 8", "Gseries 2", "Series 2-VL"
                Dim SBXPC As New SerieFunction.SBXPC
                SBXPC.AxSBXPC1 = SerieFunction.strConn(10)
                If SBXPC.Connection = True Then
                    SBXPC.SetMachineTime()
                    SBXPC.Disconnection()
                End If
            Case "Gseries 6"
                Dim FWATTEND As New SerieFunction.FWATTEND
                If FWATTEND.Connection("1") = True Then
                    FWATTEND.SetMachineTime()
                    FWATTEND.Disconnection("1")
                End If
            Case "FaceScan", "Series S"
                ' The shared SerieFunction.F63 flag is set when the product type in slot 2
                ' contains "F63". "Series S" always uses FK623F63, while FaceScan uses it only
                ' with that flag and uses LWATTEND otherwise.
                SerieFunction.F63 = SerieFunction.strConn(2).ToString.Contains("F63")
                If SerieFunction.F63 Or Series = "Series S" Then
                    Dim FK623F63 As New SerieFunction.FK623F63
                    If FK623F63.Connection = True Then
                        FK623F63.SetMachineTime()
                        FK623F63.Disconnection()
                    End If
                Else
                    Dim LWATTEND As New SerieFunction.LWATTEND
                    If LWATTEND.Connection = True Then
                        LWATTEND.SetMachineTime()
                        LWATTEND.Disconnection()
                    End If
                End If
            Case "Series S-VL"
                Dim S_VL As New SerieFunction.S_VL
                If S_VL.Connection = True Then
                    S_VL.SetMachineTime()
                    S_VL.Disconnection()
                End If
            Case "Other"
                Dim ZK As New SerieFunction.ZK
                If ZK.Connection = True Then
                    ZK.SetMachineTime()
                    ZK.Disconnection()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Fills slots 0 to 8 of the caller's array from the first matching Machine row and leaves
    ''' slots 9 and 10 to the caller. When no row matches, the array is left untouched. The IP is
    ''' stored unresolved; AutoDowLogNew resolves it when slot 3 is "DNS".
    ''' </summary>
    Public Sub GetConnectionStringFromDB(ByVal MachineNumber As Integer, ByRef result As Object())
        Dim sbSQL As New StringBuilder
        sbSQL.Append("SELECT * FROM Machine WHERE MachineNumber=" & MachineNumber)
        Dim table As DataTable = FunctionMain.GetData(sbSQL.ToString())
        If table.Rows.Count > 0 Then
            result(0) = table.Rows(0)("MachineNumber").ToString 'MachineNumber
            result(1) = table.Rows(0)("MachineAlias").ToString 'MachineAlias
            result(2) = table.Rows(0)("ProductType").ToString 'ProductType 
            result(3) = table.Rows(0)("ConnectType").ToString 'ConnectType
            result(4) = table.Rows(0)("IP").ToString() 'IP
            result(5) = table.Rows(0)("Port").ToString() ' Port
            ' Same rule as in SynTimeDevice: an empty password becomes "0".
            If Not table.Rows(0)("CommPassword").ToString() = "" Then 'CommPassword
                result(6) = table.Rows(0)("CommPassword").ToString
            End If
            If table.Rows(0)("CommPassword").ToString() = "" Then
                result(6) = "0"
            End If
            result(7) = table.Rows(0)("SerialPort").ToString() '' Serial Port
            result(8) = table.Rows(0)("Baudrate").ToString '' Baudrate
        End If
    End Sub

    ''' <summary>
    ''' The series comes from the product type in slot 2 through frm_Main.GetSeries. For a connected
    ''' device, the flow is to connect, mark it busy, read the "New" log, write each record, then
    ''' clear if allowed, idle and disconnect. txtresult is set whether or not the connection
    ''' succeeds.
    ''' </summary>
    Public Sub AutoDowLogNew(ByVal obj_parameter() As Object, ByRef txtresult As String)
        Dim Series As String = frm_Main.GetSeries(obj_parameter(2)) 'Series Machine
        Dim value As String = obj_parameter(1) 'MachineAlias
        Dim MachineNumber As String = obj_parameter(0) 'MachineNumber
        Dim CountFalse As Integer = 0
        Dim CountTrue As Integer = 0
        Dim GlogList As List(Of SerieFunction.GLOG) = Nothing
        ' Idles and closes the device after its logs are written; clears them first when all were written.
        Dim releaseDevice As Action(Of Boolean) = Nothing
        ' Arrays are reference types, so the resolved IP also replaces slot 4 in the caller's
        ' array.
        If obj_parameter(3) = "DNS" Then
            obj_parameter(4) = frm_Main.URLToIP(obj_parameter(4))
        End If
        ' Published before any device class is created, so each class is constructed while this
        ' machine's array is in place.
        SerieFunction.strConn = obj_parameter
        Dim strCmndStr As String = obj_parameter(9)
        Dim sbSQL As New StringBuilder
        sbSQL.Append("SELECT * FROM CHECKINOUT")
        ' The whole CHECKINOUT table is loaded once per run for InsertLogToDB's duplicate check.
        _dt = FunctionMain.GetData(sbSQL.ToString())
        ' Stays False for a series not listed below, which gives the "Connect Fail" message.
        Dim connected As Boolean = False
        Select Case Series
            Case "Gseries 2", "Gseries 8", "Series 2-VL"
                ' When GetConnectionModel returns 4 for the product type, SB100 is set and
                ' RissDevice is used; otherwise SBXPC is used with the ActiveX control from slot
                ' 10.
                SerieFunction.SB100 = SerieFunction.GetConnectionModel(obj_parameter(2)) = 4
                If SerieFunction.SB100 Then
                    Dim RissDevice As New SerieFunction.RissDevice
                    connected = RissDevice.Connection()
                    If connected Then
                        ' The device is held busy while its log is read and written. The log is
                        ' cleared only when DelWhenDone is on, at least one record came back and
                        ' every record was written.
                        RissDevice.BusyDevice()
                        GlogList = RissDevice.GetLog("New")
                        releaseDevice = Sub(clear As Boolean)
                                            If My.Settings.DelWhenDone AndAlso clear Then
                                                If GlogList.Count > 0 Then
                                                    RissDevice.ClearGLog()
                                                End If
                                            End If
                                            RissDevice.IdleDevice()
                                            RissDevice.Disconnection()
                                        End Sub
                    End If
                Else
                    Dim SBXPC As New SerieFunction.SBXPC
                    SBXPC.AxSBXPC1 = obj_parameter(10)
                    connected = SBXPC.Connection()
                    If connected Then
                        SBXPC.BusyDevice()
                        GlogList = SBXPC.GetLog("New")
                        releaseDevice = Sub(clear As Boolean)
                                            If My.Settings.DelWhenDone AndAlso clear Then
                                                If GlogList.Count > 0 Then
                                                    SBXPC.ClearGLog()
                                                End If
                                            End If
                                            SBXPC.IdleDevice()
                                            SBXPC.Disconnection()
                                        End Sub
                    End If
                End If
            Case "Gseries 6"
                Dim FWATTEND As New SerieFunction.FWATTEND
                connected = FWATTEND.Connection("1")
                If connected Then
                    FWATTEND.BusyDevice()
                    GlogList = FWATTEND.GetLog("New")
                    releaseDevice = Sub(clear As Boolean)
                                        If My.Settings.DelWhenDone AndAlso clear Then
                                            If GlogList.Count > 0 Then
                                                FWATTEND.ClearGLog()
                                            End If
                                        End If
                                        FWATTEND.IdleDevice()
                                        FWATTEND.Disconnection("1")
                                    End Sub
                End If
            Case "FaceScan", "Series S"
                SerieFunction.F63 = obj_parameter(2).ToString.Contains("F63")
                If SerieFunction.F63 Or Series = "Series S" Then
                    Dim FK623F63 As New SerieFunction.FK623F63
                    connected = FK623F63.Connection
                    If connected Then
                        FK623F63.BusyDevice()
                        GlogList = FK623F63.GetLog("New")
                        releaseDevice = Sub(clear As Boolean)
                                            If My.Settings.DelWhenDone AndAlso clear Then
                                                If GlogList.Count > 0 Then
                                                    FK623F63.ClearGLog()
                                                End If
                                            End If
                                            FK623F63.IdleDevice()
                                            FK623F63.Disconnection()
                                        End Sub
                    End If
                Else
                    Dim LW As New SerieFunction.LWATTEND
                    connected = LW.Connection
                    If connected Then
                        LW.BusyDevice()
                        GlogList = LW.GetLog("New")
                        releaseDevice = Sub(clear As Boolean)
                                            If My.Settings.DelWhenDone AndAlso clear Then
                                                If GlogList.Count > 0 Then
                                                    LW.ClearGLog()
                                                End If
                                            End If
                                            LW.IdleDevice()
                                            LW.Disconnection()
                                        End Sub
                    End If
                End If
            Case "Series S-VL"
                Dim S_VL As New SerieFunction.S_VL
                connected = S_VL.Connection
                If connected Then
                    ' This branch reads with a from and to of the current time, marks the device
                    ' neither busy nor idle, and disconnects before records are written.
                    ' releaseDevice stays Nothing here, so nothing is cleared afterwards.
                    GlogList = S_VL.GetLog("New", Date.Now, Date.Now)
                    If My.Settings.DelWhenDone Then
                    End If
                    S_VL.Disconnection()
                End If
            Case "Other"
                Dim ZK As New SerieFunction.ZK
                connected = ZK.Connection
                If connected Then
                    ZK.BusyDevice()
                    GlogList = ZK.GetLog("New")
                    releaseDevice = Sub(clear As Boolean)
                                        If My.Settings.DelWhenDone AndAlso clear Then
                                            If GlogList.Count > 0 Then
                                                ZK.ClearGLog()
                                            End If
                                        End If
                                        ZK.IdleDevice()
                                        ZK.Disconnection()
                                    End Sub
                End If
        End Select
        If Not GlogList Is Nothing Then
            For Each gl As SerieFunction.GLOG In GlogList
                ' Records with ENROLLID 0 are skipped and counted in neither total, so they never
                ' keep the log from being cleared.
                If Not gl.ENROLLID = 0 Then
                    Dim EnrollNumber As String = gl.ENROLLID
                    Dim Time As DateTime = gl.TIMEREC
                    Dim VerifyMode As String = gl.VERIFY
                    ' InsertLogToDB also returns True for a record already in the snapshot, so
                    ' duplicates are listed as Done.
                    If InsertLogToDB(MachineNumber, EnrollNumber, Time, VerifyMode) Then
                        ListExport.Add(MachineNumber & vbTab & EnrollNumber & vbTab & Time.ToString & vbTab & VerifyMode & vbTab & "Done")
                        CountTrue = CountTrue + 1
                    Else
                        ListExport.Add(MachineNumber & vbTab & EnrollNumber & vbTab & Time.ToString & vbTab & VerifyMode & vbTab & "Fail")
                        CountFalse = CountFalse + 1
                    End If
                End If
            Next
        End If
        ' The log may be cleared only when no record failed. For example, with 10 records of which
        ' 1 failed, clear is False and the log stays on the device, while idle and disconnect
        ' still run. With an empty list, clear is True but the count check inside skips ClearGLog.
        If releaseDevice IsNot Nothing Then releaseDevice(CountFalse = 0)
        ' A connected device always reports a count, even when it is 0.
        If connected Then
            txtresult = "Device No. " & MachineNumber & " Log Count : " & CountTrue & " Completed !!"
            ListComplete.Add(txtresult)
        Else
            txtresult = "Device No. " & MachineNumber & " Connect Fail !!"
            ListComplete.Add(txtresult)
        End If
    End Sub


    ''' <summary>
    ''' Loads today's enabled auto-download times into MDIParentmain.dtTimeLoad, or sets it to
    ''' Nothing when no machine is scheduled or the first query returns Nothing. DisConnectDB runs
    ''' at the end on every path.
    ''' </summary>
    Public Shared Sub ChkTimeDownload()
        ' DayOfWeek.ToString gives the English enum name, such as "Monday", which is used as a
        ' column name in AutoLoadStart.
        Dim nowdate As String = DateTime.Now.DayOfWeek.ToString()
        Dim strSQL As New StringBuilder
        Dim tb As DataTable
        Dim ListDevice As New List(Of String)
        strSQL.Append("SELECT MachineNumber FROM AutoLoadStart WHERE StartStatus='True' AND " & nowdate & "='True'")
        tb = FunctionMain.GetData(strSQL.ToString)
        If Not tb Is Nothing Then
            If tb.Rows.Count > 0 Then
                For Each dr As DataRow In tb.Rows
                    ListDevice.Add(dr("MachineNumber").ToString) 'MachineNumber
                Next
                strSQL = New StringBuilder
                strSQL.Append("SELECT AutoLoadTime.*")
                strSQL.Append("FROM AutoLoadTime LEFT JOIN Machine ON AutoLoadTime.MachineNumber = Machine.MachineNumber ")
                ' Machines of series 'Gseries 8U' are excluded, along with any time row whose
                ' Enable is not 'True'.
                strSQL.Append("WHERE Machine.Series <> 'Gseries 8U' AND AutoLoadTime.MachineNumber in (")
                ' ListDevice is never empty here because the row count was checked. The last
                ' number closes the IN list; for example, machines 3 and 7 give "in (3,7)".
                For i As Integer = 0 To ListDevice.Count - 1
                    If i = ListDevice.Count - 1 Then
                        strSQL.Append(ListDevice(i) & ")")
                    Else
                        strSQL.Append(ListDevice(i) & ",")
                    End If
                Next
                strSQL.Append(" AND AutoLoadTime.Enable='True' ORDER BY AutoLoadTime.MachineNumber ASC")
                MDIParentmain.dtTimeLoad = FunctionMain.GetData(strSQL.ToString())
            Else
                MDIParentmain.dtTimeLoad = Nothing
            End If
        Else
            MDIParentmain.dtTimeLoad = Nothing
        End If
        MDIParentmain.DisConnectDB()
    End Sub


    ''' <summary>
    ''' Parameter must be set first. A new AutoDownload instance does the work, so its own _dt
    ''' snapshot is used. Any exception is caught with no handling, so a thrown error ends the run
    ''' without adding a line to ListComplete.
    ''' </summary>
    Public Sub RunAutoDownload()
        Try
            Dim txt_result As String = ""
            Dim ParameterDevice(10) As Object
            Dim beg As New PremiumTime.AutoDownload
            beg.GetConnectionStringFromDB(_parameter(0), ParameterDevice)
            ParameterDevice(9) = _parameter(1)
            ParameterDevice(10) = _parameter(2)
            beg.AutoDowLogNew(ParameterDevice, txt_result)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Makes sure the user exists first: UpdateUserInfo is tried, and InsertUserInfo is tried when
    ''' it returns False. If both fail, the function returns False and the log is not written. The
    ''' string machine number from AutoDowLogNew is converted to Integer on the call.
    ''' </summary>
    Private Function InsertLogToDB(ByVal Machinenumber As Integer, ByVal EnrollNumber As Long, ByVal Time As Date, ByVal VerifyMode As String) As Boolean
        If clsConn.UpdateUserInfo(EnrollNumber, "", "", Machinenumber, False) = False Then
            If clsConn.InsertUserInfo(EnrollNumber, "", "", Machinenumber) = False Then
                Return False
            End If
        End If
        If Not _dt Is Nothing Then
            ' DataTable.Select expects date literals between # signs in month-first invariant
            ' form, so 08:30 on the 5th of March is written as #03/05/<year> 08:30:00#. A match
            ' means the record is already stored, and True is returned with no insert.
            If _dt.Select("Badgenumber='" & EnrollNumber & "' AND CHECKTIME =#" & Time.ToString("MM/dd/yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "#").Length = 0 Then
                If clsConn.InsertLog(Machinenumber, EnrollNumber, Time, VerifyMode) = True Then
                    Return True
                End If
            Else
                Return True
            End If
        Else
            ' Without a snapshot, the record is inserted with no duplicate check.
            If clsConn.InsertLog(Machinenumber, EnrollNumber, Time, VerifyMode) = True Then
                Return True
            End If
        End If
        Return False
    End Function
End Class
