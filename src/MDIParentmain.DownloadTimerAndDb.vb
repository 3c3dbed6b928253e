Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Threading.Tasks
Imports System.Xml
Imports Newtonsoft.Json
Imports Microsoft.Win32
Imports Newtonsoft.Json.Linq


Partial Public Class MDIParentmain
    Inherits System.Windows.Forms.Form

    Private Sub TimerDownload(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' Chkupdate is set before any work, so this startup block runs once per session even
            ' when opening the monitor or starting the upgrade fails.
            If Not Chkupdate Then
                Chkupdate = True
                Try
                    If My.Settings.RTstartup Then
                        ToolStripButton2_Click(Nothing, Nothing)
                    End If
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                Dim Upg As New Upgrade()
                ' The upgrade runs on a background thread, so it does not hold the UI thread and
                ' ends with the process.
                Dim ThreadUpgrade As New System.Threading.Thread(AddressOf Upg.Start)
                ThreadUpgrade.IsBackground = True
                ThreadUpgrade.Start()
            End If
        Catch ex As Exception
        End Try

        Try
            ' A schedule fires only on a tick whose long-time string equals it exactly, so it is
            ' missed unless some tick lands within that second.
            Dim mTime = Date.Now
            Dim DateTImecurr As String = mTime.ToLongTimeString
            If SyncEnable And SyncDay Is Nothing = False Then
                ' SyncDay "7" means a time sync every day. Any other value is compared with
                ' DayOfWeek, where 0 is Sunday, so "3" fires only on Wednesdays.
                If SyncDay = "7" Then
                    If DateTImecurr = SyncTime.ToLongTimeString Then
                        Dim objAutoDownload As New AutoDownload()
                        ' The sync thread is started and not waited on, and AutoSyncThread is
                        ' overwritten by the next matching tick.
                        AutoSyncThread = New Threading.Thread(AddressOf objAutoDownload.SynTimeDevice)
                        Dim frm As New SerieFunction.SBXPC
                        AutoSyncThread.Start(frm.AxSBXPC1)
                    End If
                Else
                    Dim mTime1 = Date.Now
                    If mTime1.DayOfWeek = CInt(SyncDay) Then
                        If DateTImecurr = SyncTime.ToLongTimeString Then
                            Dim objAutoDownload As New AutoDownload()
                            AutoSyncThread = New Threading.Thread(AddressOf objAutoDownload.SynTimeDevice)
                            Dim frm As New SerieFunction.SBXPC
                            AutoSyncThread.Start(frm.AxSBXPC1)
                        End If
                    End If
                End If
            End If
            If dtTimeLoad IsNot Nothing Then
                ' The current time, for example "08:30:00", is matched as a substring of each
                ' TimeCheck value, and every matching row names one machine to download.
                Dim rowFound = dtTimeLoad.Select(String.Format("convert(TimeCheck,System.String) LIKE '%{0}%'", DateTImecurr))
                If rowFound.Length > 0 Then
                    ' Both lists are replaced before the downloads, so the balloon tip and the
                    ' export show only this run's entries.
                    AutoDownload.ListComplete = New List(Of String)
                    AutoDownload.ListExport = New List(Of String)
                    For Each row As DataRow In rowFound
                        ' _fDisconnect stays False while machines are processed and becomes True
                        ' only after the loop, before the single DisConnectDB call.
                        clsConn._fDisconnect = False
                        ' param(2) has three slots: the machine number, the matched time and the
                        ' control from a new SBXPC form.
                        Dim param(2) As Object
                        param(0) = row("MachineNumber").ToString
                        param(1) = DateTImecurr
                        Dim frm As New SerieFunction.SBXPC

                        param(2) = frm.AxSBXPC1

                        Dim objAuto As New AutoDownload

                        objAuto.Parameter = param

                        Dim bTask(0) As Task
                        bTask(0) = Task.Factory.StartNew(New System.Action(AddressOf objAuto.RunAutoDownload))


                        ' Waiting on the one task blocks the UI thread, so machines download one
                        ' at a time, with a one-second pause after each.
                        Task.WaitAny(bTask)
                        Threading.Thread.Sleep(1000)
                    Next
                    clsConn._fDisconnect = True
                    DisConnectDB()
                    If My.Settings.EnableExport Then
                        ExportTxT()
                    End If
                    ShowBallonTip()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub
    ''' <summary>
    ''' Builds the tip text from ListComplete with line breaks only between entries, so ["A","B"]
    ''' becomes "A", a new line, then "B". The list is then emptied so the next tip does not repeat
    ''' it.
    ''' </summary>
    Private Sub ShowBallonTip()
        Dim strMsg As String
        If AutoDownload.ListComplete IsNot Nothing Then
            If AutoDownload.ListComplete.Count > 0 Then
                NotifyIcon2.BalloonTipTitle = "Auto Download " & DateTime.Now.ToShortTimeString()

                For i = 0 To AutoDownload.ListComplete.Count - 1
                    If i <> AutoDownload.ListComplete.Count - 1 Then
                        ' strMsg starts as Nothing, which string concatenation treats as empty.
                        strMsg += AutoDownload.ListComplete.Item(i) & vbNewLine
                    Else
                        strMsg += AutoDownload.ListComplete.Item(i)
                    End If
                Next
                NotifyIcon2.BalloonTipText = strMsg
                NotifyIcon2.ShowBalloonTip(20)
                AutoDownload.ListComplete = New List(Of String)
            End If
        End If


    End Sub
    Private Sub ExportTxT()
        ' ExportPath is joined directly to the file name, so it needs a trailing separator. The
        ' time stamp keeps each export's file name separate down to the second.
        Dim TimeCurr As String = "AutoLog_" & DateTime.Now.ToString("ddMMyyyy_HHmmss")
        Using sw As StreamWriter = New StreamWriter(My.Settings.ExportPath & TimeCurr & ".txt")
            For Each str As String In AutoDownload.ListExport
                sw.WriteLine(str)
            Next
            sw.WriteLine("-------------------------------------------------------------")
            sw.WriteLine("Date Export Finish : " & DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss"))
        End Using
    End Sub

    ''' <summary>
    ''' Returns True when the selected connection is already open or opens successfully. Returns
    ''' False for any other connection type, for SQL Server when SS is not active, or when opening
    ''' throws.
    ''' </summary>
    Public Shared Function ConnectDB() As Boolean
        Try
            If CDbl(My.Settings.ConnType) = ConnectionType.ADO Then
                If clsConn.DBConn.State = ConnectionState.Closed Then
                    Return clsConn.ConnectDBsql(clsConn.DBConn)
                Else
                    Return True
                End If
            ElseIf CDbl(My.Settings.ConnType) = ConnectionType.SQLSERVER And SS.Active Then
                If SS.ObjConn.State = ConnectionState.Closed Then
                    Return SS.CreateConn()
                Else
                    Return True
                End If
            End If
        Catch ex As Exception

        End Try
        Return False
    End Function
    ''' <summary>
    ''' Closes and disposes the connection for the configured type, and any error is ignored.
    ''' </summary>
    Public Shared Sub DisConnectDB()
        Try
            If CDbl(My.Settings.ConnType) = ConnectionType.ADO Then
                clsConn.DBConn.Close()
                clsConn.DBConn.Dispose()
            End If
            If CDbl(My.Settings.ConnType) = ConnectionType.SQLSERVER And SS.Active Then
                SS.DestroyConn()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' result must have at least nine slots. When no Machine row matches, it is left unchanged.
    ''' </summary>
    Public Shared Sub GetConnectionStringFromDB(ByVal MachineNumber As Integer, ByRef result As String())
        Dim dt As DataTable
        Dim sql As New Text.StringBuilder
        sql.Append("SELECT * FROM Machine WHERE MachineNumber=" & MachineNumber)
        dt = GetData(sql.ToString)
        If dt.Rows.Count > 0 Then
            result(0) = dt.Rows(0).Item("MachineNumber").ToString
            result(1) = dt.Rows(0).Item("MachineAlias").ToString
            result(2) = dt.Rows(0).Item("ProductType").ToString
            result(3) = dt.Rows(0).Item("ConnectType").ToString
            result(4) = dt.Rows(0).Item("IP").ToString
            result(5) = dt.Rows(0).Item("Port").ToString
            ' An empty CommPassword is stored as "0".
            If dt.Rows(0).Item("CommPassword").ToString <> "" Then
                result(6) = dt.Rows(0).Item("CommPassword").ToString
            End If
            If dt.Rows(0).Item("CommPassword").ToString = "" Then
                result(6) = "0"
            End If
            result(7) = dt.Rows(0).Item("SerialPort").ToString
            result(8) = dt.Rows(0).Item("Baudrate").ToString
        End If
    End Sub
    Public Shared Sub ReadConnSQLXML()
        Try
            Dim xml As New XmlDocument()
            ' With no resolver, external resources referenced by the file are not loaded.
            xml.XmlResolver = Nothing
            xml.Load(Application.StartupPath & "\dbconnSQL.xml")
            Dim nList As XmlNodeList
            nList = xml.DocumentElement.SelectNodes("/Table/Connection")
            ' Each Connection node overwrites the SS fields, so the last node wins. A missing node
            ' or file stops reading and keeps the values already set.
            For Each item As XmlNode In nList
                SS.DBName = item.SelectSingleNode("DBName").InnerText
                SS.ServerName = item.SelectSingleNode("ServerName").InnerText
                SS.Authen = CInt(item.SelectSingleNode("Authen").InnerText)
                SS.UserName = item.SelectSingleNode("Username").InnerText
                SS.PassWord = DecryptDES(item.SelectSingleNode("Password").InnerText, "HIPPGPM")
            Next

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs)
        ' This uses the form's default instance, so the same window is shown each time.
        FrmSBXPC_Test.Show()
    End Sub

End Class
