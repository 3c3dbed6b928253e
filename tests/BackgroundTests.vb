Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The main window's background work: the scheduled download and clock sync of its timer, the
''' realtime monitor, the USB import and the online update.
''' </summary>
<Collection("Program")>
Public Class BackgroundTests

    ' The device folder the stand-ins read, beside the test assembly.
    Private Shared ReadOnly Folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Devices")

    ' Two devices: number, alias, model, series, IP, port.
    Private Shared ReadOnly Front As Object() = {1, "Front", "C28T", "Gseries 2", "10.9.11.1", 5005}
    Private Shared ReadOnly Gate As Object() = {2, "Gate", "C100", "Other", "10.9.11.2", 4370}

    ''' <summary>
    ''' The file name is built from the IP (index 4) and port (index 5), so each device array maps
    ''' to its own file under Folder; for Front that is the IP, an underscore, 5005 and ".txt".
    ''' </summary>
    Private Shared Function DeviceFile(d As Object()) As String
        Return Path.Combine(Folder, d(4) & "_" & d(5) & ".txt")
    End Function

    ' Registers the device in the Machine table and, with lines, puts its device file in place.
    Private Shared Sub AddDevice(d As Object(), ParamArray lines() As String)
        ' String.Format fills the placeholders from the device array by index: {0} number into
        ' MachineNumber, {1} alias, {2} model into ProductType, {3} series, {4} IP and {5} port.
        ' Connect type, serial port, baud rate and the empty password are the same for every
        ' device.
        Assert.True(PremiumTime.FunctionMain.SetValue(String.Format(
            "INSERT INTO Machine (MachineAlias,ConnectType,IP,SerialPort,Port,Baudrate,MachineNumber,CommPassword,ProductType,Series) VALUES ('{1}','TCP/IP','{4}',1,{5},115200,{0},'','{2}','{3}')", d)))
        Directory.CreateDirectory(Folder)
        ' With no lines the file is removed, so a device registered that way has no file to read.
        ' File.Delete does not throw when the file is already absent.
        If lines.Length > 0 Then File.WriteAllLines(DeviceFile(d), lines) Else File.Delete(DeviceFile(d))
    End Sub

    ' The rows of a query; GetData gives Nothing for none.
    Private Shared Function Rows(sql As String) As List(Of DataRow)
        Dim table = PremiumTime.FunctionMain.GetData(sql)
        ' Turning Nothing into an empty list lets callers count or select without a null check.
        If table Is Nothing Then Return New List(Of DataRow)
        Return table.Rows.Cast(Of DataRow).ToList()
    End Function

    ' Pumps until the condition holds or the time is up.
    Private Shared Function WaitFor(condition As Func(Of Boolean), milliseconds As Integer) As Boolean
        Dim until = DateTime.Now.AddMilliseconds(milliseconds)
        ' The condition is tested before each pump, so one that already holds returns at once.
        ' Each pass pumps for 50 ms, which keeps the window's messages (timer ticks among them)
        ' moving while the test waits.
        While Not condition() AndAlso DateTime.Now < until
            UI.Pump(50)
        End While
        ' The condition is tested once more after the deadline, so one that became true during the
        ' last pump still counts.
        Return condition()
    End Function

    ' The second a coming tick of the main timer falls in, well inside that second.
    Private Shared Function NextTickSecond() As Date
        Dim ticks As New List(Of Date)
        ' Each Tick appends the moment it fired. The handler is removed in Finally so it stops
        ' recording once a slot is chosen, even when an assertion fails.
        Dim record As EventHandler = Sub(s, e) ticks.Add(Date.Now)
        AddHandler Program.Main.Timer1.Tick, record
        Try
            Do
                Dim seen = ticks.Count
                ' Waits up to 3 s for a tick beyond those already counted; if none comes the
                ' assertion fails rather than looping forever.
                Assert.True(WaitFor(Function() ticks.Count > seen, 3000))
                ' Projects a tick 3000 ms after the latest recorded one.
                Dim coming = ticks(ticks.Count - 1).AddMilliseconds(3000)
                ' Only a projected tick 150 to 850 ms into its second is taken, so a tick arriving
                ' a little early or late stays in the same second. For example, a last tick at
                ' hh:mm:00.400 projects to hh:mm:03.400, which gives hh:mm:03.000. A projection at
                ' .900 is rejected, and the loop waits for the next tick.
                If coming.Millisecond > 150 AndAlso coming.Millisecond < 850 Then
                    Return coming.AddMilliseconds(-coming.Millisecond)
                End If
            Loop
        Finally
            RemoveHandler Program.Main.Timer1.Tick, record
        End Try
    End Function

    <Fact>
    Public Sub DownloadSlotDueNowFetchesBothDevicesWritesAutoLogAndShowsBalloon()
        Program.Run(Sub()
                        Dim frm = Program.Start()
                        Dim work = Environment.CurrentDirectory
                        ' Of Front's three punches, one matches the row inserted below, and one
                        ' belongs to badge 22, which has no user line. The expected CHECKINOUT
                        ' rows keep just two for badge 21, so neither the duplicate nor badge 22
                        ' becomes a new row.
                        AddDevice(Front, "user=21,0,1,,,Anan", "log=21,2026-12-14 08:01:00,1,0,1", "log=21,2026-12-14 17:02:00,1,1,1", "log=22,2026-12-14 08:05:00,1,0,0")
                        AddDevice(Gate, "user=31,0,1,,,Boon", "log=31,2026-12-14 07:55:00,1,0,1")
                        ' A third device set to download at the same time that has no device file.
                        AddDevice({3, "Lost", "C100", "Other", "10.9.11.3", 4370})
                        ' One of the punches is in the database already (received in real time): it is not added twice.
                        Assert.True(PremiumTime.FunctionMain.SetValueWithDate("INSERT INTO CHECKINOUT (Badgenumber,CHECKTIME,SENSORID,VERIFYCODE,sn) VALUES ('21',@TIME,'1','0','S')", New Dictionary(Of String, Object) From {{"@TIME", #12/14/2026 08:01:00#}}))
                        PremiumTime.My.Settings.EnableExport = True
                        ' ExportPath ends with a separator so the AutoLog file lands inside the
                        ' working folder, where the assertions below look for it.
                        PremiumTime.My.Settings.ExportPath = work & Path.DirectorySeparatorChar
                        ' The slot is taken before the schedule rows are written, so it is still a
                        ' few seconds ahead when ChkTimeDownload reads the schedule.
                        Dim slot = NextTickSecond()
                        For Each number In {1, 2, 3}
                            ' Devices 1 to 3 each get an AutoLoadStart row of eight 'True' flags
                            ' and an AutoLoadTime row with index 1 at the slot. Device 3 has no
                            ' file, so it must come out as Connect Fail without stopping the other
                            ' two.
                            Assert.True(PremiumTime.FunctionMain.SetValue("INSERT INTO AutoLoadStart VALUES (" & number & ",'True','True','True','True','True','True','True','True')"))
                            Assert.True(PremiumTime.FunctionMain.SetValueWithDate("INSERT INTO AutoLoadTime VALUES (" & number & ",1,@TIME,'True')", New Dictionary(Of String, Object) From {{"@TIME", slot}}))
                        Next
                        ' As the download settings do on every change.
                        PremiumTime.AutoDownload.ChkTimeDownload()

                        ' 12 s covers the wait until the slot plus the downloads of all three
                        ' devices.
                        Assert.True(WaitFor(Function() frm.NotifyIcon2.BalloonTipText.StartsWith("Device No."), 12000), "no balloon")
                        ' The balloon has one line per device in number order, joined by
                        ' vbNewLine.
                        Assert.Equal("Device No. 1 Log Count : 2 Completed !!" & vbNewLine & "Device No. 2 Log Count : 1 Completed !!" & vbNewLine & "Device No. 3 Connect Fail !!", frm.NotifyIcon2.BalloonTipText)
                        ' Each row becomes badge@SENSORID in time order. SENSORID carries the
                        ' number of the device the punch came from, so Gate's punch reads 31@2.
                        Dim logs = Rows("SELECT Badgenumber, SENSORID FROM CHECKINOUT ORDER BY CHECKTIME").Select(Function(r) r(0).ToString & "@" & r(1).ToString).ToArray()
                        Assert.Equal(New String() {"31@2", "21@1", "21@1"}, logs)
                        ' Single() also asserts that exactly one AutoLog file was written for the
                        ' run.
                        Dim export = Directory.GetFiles(work, "AutoLog_*.txt").Single()
                        Dim lines = File.ReadAllLines(export)
                        ' Of the five lines, the first three must end in a tab and Done, and the
                        ' last must start with the finish stamp.
                        Assert.Equal(5, lines.Length)
                        Assert.All(lines.Take(3), Sub(l) Assert.EndsWith(vbTab & "Done", l))
                        Assert.StartsWith("Date Export Finish : ", lines(4))
                        ' The device marks what it handed over.
                        Assert.Contains("log=21,2026-12-14 08:01:00,1,0,0", File.ReadAllLines(DeviceFile(Front)))
                        ' With delete after download, logs the database refuses stay on the device.
                        PremiumTime.My.Settings.DelWhenDone = True
                        ' This trigger aborts every insert into CHECKINOUT, so the database
                        ' refuses every punch of the next run.
                        PremiumTime.FunctionMain.SetValue("CREATE TRIGGER KeepOut BEFORE INSERT ON CHECKINOUT BEGIN SELECT RAISE(ABORT, 'full'); END")
                        ' A new punch is appended so the second run has something to try to write.
                        File.AppendAllLines(DeviceFile(Front), {"log=21,2026-12-15 08:00:00,1,0,1"})
                        ' Clearing the balloon lets the wait below see only the second run's
                        ' result.
                        frm.NotifyIcon2.BalloonTipText = ""
                        slot = NextTickSecond()
                        ' A second AutoLoadTime row (index 2) is added for device 1 alone, at the
                        ' new slot.
                        Assert.True(PremiumTime.FunctionMain.SetValueWithDate("INSERT INTO AutoLoadTime VALUES (1,2,@TIME,'True')", New Dictionary(Of String, Object) From {{"@TIME", slot}}))
                        PremiumTime.AutoDownload.ChkTimeDownload()
                        Assert.True(WaitFor(Function() frm.NotifyIcon2.BalloonTipText.StartsWith("Device No."), 12000), "no balloon")
                        ' Front still holds four log lines (the three it started with plus the
                        ' appended one), so the refused punch was not deleted from the device.
                        Assert.Equal(4, File.ReadAllLines(DeviceFile(Front)).Count(Function(l) l.StartsWith("log=")))
                    End Sub)
    End Sub

    <Fact>
    Public Sub ClockSyncSetsEveryDeviceClockAtSyncTime()
        Program.Run(Sub()
                        Program.Start()
                        AddDevice(Front, "clock=2020-01-01 00:00:00")
                        AddDevice(Gate, "clock=2020-01-01 00:00:00")
                        ' The sync setting holds hours and minutes only: the next minute, every day.
                        Dim due = Date.Now.AddSeconds(2).AddMinutes(1)
                        PremiumTime.My.Settings.SyncEnable = True
                        PremiumTime.My.Settings.SyncTime = due.ToString("HH:mm")
                        PremiumTime.My.Settings.SyncDay = "7"
                        ' The main window's SyncEnable, SyncTime and SyncDay are passed so the
                        ' settings just saved are loaded into them.
                        PremiumTime.AutoDownload.GetSyncTime(PremiumTime.MDIParentmain.SyncEnable, PremiumTime.MDIParentmain.SyncTime, PremiumTime.MDIParentmain.SyncDay)
                        Dim clock = Function(d As Object()) File.ReadAllLines(DeviceFile(d)).First(Function(l) l.StartsWith("clock="))
                        ' 66 s allows up to a full minute before due's minute starts, plus the
                        ' time to reach both devices.
                        Assert.True(WaitFor(Function() clock(Front) <> "clock=2020-01-01 00:00:00" AndAlso clock(Gate) <> "clock=2020-01-01 00:00:00", 66000), "clocks not set")
                        For Each d In {Front, Gate}
                            ' Substring(6) drops the "clock=" prefix before parsing.
                            Dim set0 = Date.ParseExact(clock(d).Substring(6), "yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
                            ' The clock written must lie between the start of due's minute and
                            ' now, that is, each device was given the time at or after the sync
                            ' moment.
                            Assert.InRange(set0, due.Date.AddHours(due.Hour).AddMinutes(due.Minute), Date.Now)
                        Next
                    End Sub)
    End Sub

    <Fact>
    Public Sub RealtimeMonitorWritesReceivedPunchesAndStops()
        ' UI.Run with its own Finally is used so the monitor is disposed and the program stopped
        ' even when an assertion fails part way.
        UI.Run(Sub()
                   Dim monitor As PremiumTime.frm_Monitor = Nothing
                   Try
                       Program.Start()
                       AddDevice(Front)
                       AddDevice(Gate)
                       ' The stub directory goes on PATH before the toolbar button opens the
                       ' monitor, since opening it runs regsvr32.
                       UseRegsvr32Stub()
                       Program.Main.ToolStripButton2.PerformClick()
                       monitor = Program.OpenForm(Of PremiumTime.frm_Monitor)()
                       Assert.NotNull(monitor)
                       Dim port = FreePort()
                       ' A port number the network has not: the monitor stays stopped.
                       monitor.nmUDP.Value = 70000
                       monitor.btnStart.PerformClick()
                       Assert.Equal("Start", monitor.btnStart.Text)
                       monitor.nmUDP.Value = port
                       ' With Insert checked, received punches are written to CHECKINOUT as well
                       ' as shown.
                       monitor.chkInsert.Checked = True
                       monitor.btnStart.PerformClick()
                       Assert.Equal("Stop", monitor.btnStart.Text)
                       Using sender As New TcpClient("127.0.0.1", port)
                           ' Three newline-ended lines: the first field is the device number, the
                           ' second the badge, the third lands in SENSORID, and the last is the
                           ' time. The third line comes from device 0.
                           Dim punches = "1,21,1,0,2026-12-15 08:01:02" & vbLf & "2,31,2,1,2026-12-15 08:02:03" & vbLf & "0,14,1,0,2026-12-15 08:03:04" & vbLf
                           Dim bytes = Text.Encoding.ASCII.GetBytes(punches)
                           sender.GetStream().Write(bytes, 0, bytes.Length)
                       End Using
                       Assert.True(WaitFor(Function() monitor.dgvRealtime.Rows.Count = 3, 5000), "punches not shown")
                       ' A punch of device 0 is shown but not written.
                       Assert.Equal(New String() {"T", "T", "F"}, monitor.dgvRealtime.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(7).Value.ToString).ToArray())
                       ' Only the time of day is compared, formatted as HH:mm:ss.
                       Dim logs = Rows("SELECT Badgenumber, SENSORID, CHECKTIME FROM CHECKINOUT ORDER BY CHECKTIME").Select(Function(r) r(0).ToString & "@" & r(1).ToString & " " & CDate(r(2)).ToString("HH:mm:ss")).ToArray()
                       Assert.Equal(New String() {"21@1 08:01:02", "31@2 08:02:03"}, logs)
                       monitor.btnStart.PerformClick()
                       Assert.Equal("Start", monitor.btnStart.Text)
                       ' Once stopped, the monitor no longer listens on the port, so a new
                       ' connection is refused with SocketException.
                       Assert.Throws(Of SocketException)(Sub() Call New TcpClient("127.0.0.1", port).Close())
                   Finally
                       If monitor IsNot Nothing Then monitor.Dispose()
                       Program.Stop()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub UsbImportAsksForDeviceThenReadsTheChosenFileWithTheDeviceHelper()
        Program.Run(Sub()
                        Program.Start()
                        AddDevice(Front)
                        Program.Main.ToolStripButton7.PerformClick()
                        Dim usb = Program.OpenForm(Of PremiumTime.Gardezo_USB)()
                        ' The device list shows "number : alias (model)" for each registered
                        ' device.
                        Assert.Equal(New String() {"1 : Front (C28T)"}, usb.ComboBox1.Items.Cast(Of String).ToArray())
                        ' Pressing import before a device is chosen only shows the prompt.
                        usb.Button2.PerformClick()
                        Assert.Equal(New String() {"Please Select Device"}, UI.Messages.ToArray())
                        usb.ComboBox1.SelectedIndex = 0
                        ' The file the chooser (Button1) puts in the box.
                        Dim glog = Path.Combine(Environment.CurrentDirectory, "AGL_001.dat")
                        File.WriteAllText(glog, "")
                        usb.TextBox1.Text = glog
                        UI.Messages.Clear()
                        usb.Button2.PerformClick()
                        ' The device series' log-file reader is a Windows DLL: here the file cannot be read.
                        Assert.Equal(New String() {"Can not read file " & glog}, UI.Messages.ToArray())
                        ' Nothing reaches CHECKINOUT when the file cannot be read.
                        Assert.Equal(0, Rows("SELECT * FROM CHECKINOUT").Count)
                    End Sub)
    End Sub

    <Fact>
    Public Sub UpdateIsOfferedForANewerVersionAndNotForTheCurrentOne()
        Program.Run(Sub()
                        Program.Start()
                        ' Lets the first tick's own check (to the unused address) go by.
                        UI.Pump(1500)
                        ' The program's version as the update check reads it (Application.ProductVersion
                        ' of the program's assembly); a copy of the stand-in site that offers just that.
                        Dim current = CType(Attribute.GetCustomAttribute(GetType(PremiumTime.Upgrade).Assembly, GetType(Reflection.AssemblyInformationalVersionAttribute)), Reflection.AssemblyInformationalVersionAttribute).InformationalVersion
                        ' Four levels above the test output folder is taken as the repository
                        ' root, where stubs/UpdateSite lies.
                        Dim stubSite = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "UpdateSite"))
                        Dim currentSite = Path.Combine(Environment.CurrentDirectory, "site")
                        Directory.CreateDirectory(Path.Combine(currentSite, "newpro", "download", "auto_update"))
                        ' An INI-style file whose [Program] section has Version equal to the
                        ' current version, so this site has nothing newer to offer.
                        File.WriteAllText(Path.Combine(currentSite, "newpro", "download", "auto_update", "Pmupdate.txt"), "[Program]" & vbCrLf & "Version = " & current & vbCrLf)
                        For Each siteFolder In {stubSite, currentSite}
                            Using site As New UpdateSite(siteFolder)
                                PremiumTime.My.Settings.UpdateSite = site.Address
                                UI.Messages.Clear()
                                ' No is queued as the answer to any update question, so nothing
                                ' beyond the version file is fetched.
                                UI.Answer(DialogResult.No)
                                Program.Main.btupdateprogram.PerformClick()
                                ' The version file request is awaited first, so the check has
                                ' really run before the messages are judged.
                                Assert.True(WaitFor(Function() site.Requests.Contains("/newpro/download/auto_update/Pmupdate.txt"), 5000))
                                ' The stubSite run waits for the question. The currentSite run has
                                ' no message to wait for, so it pumps a fixed 1.5 s, in which any
                                ' wrong offer would appear.
                                If siteFolder = stubSite Then WaitFor(Function() UI.Messages.Count > 0, 5000) Else UI.Pump(1500)
                                If siteFolder = currentSite Then
                                    Assert.True(UI.Messages.Count = 0, "update offered for the program's own version " & current)
                                Else
                                    Assert.Equal(New String() {"Found new update program, Do you want to update?"}, UI.Messages.ToArray())
                                End If
                                ' Nothing past the question is fetched.
                                Assert.DoesNotContain("/newpro/download/auto_update/upg8.zip", site.Requests)
                            End Using
                        Next
                    End Sub)
    End Sub

    ' The realtime monitor opener runs regsvr32; its stand-in is in the repository's stubs folder.
    Private Shared Sub UseRegsvr32Stub()
        Dim stub = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "regsvr32"))
        Dim pathVar = Environment.GetEnvironmentVariable("PATH")
        ' The stub folder is added only once, so repeated tests do not grow PATH. It is put first
        ' so a PATH search finds its regsvr32 before any other.
        If Not pathVar.Split(Path.PathSeparator).Contains(stub) Then Environment.SetEnvironmentVariable("PATH", stub & Path.PathSeparator & pathVar)
    End Sub

    Private Shared Function FreePort() As Integer
        ' Port 0 lets the system choose a free port. The listener is stopped at once so the caller
        ' can bind that port.
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim port = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Return port
    End Function

    ' Serves a folder as the update site on this machine and records the paths asked for.
    Private Class UpdateSite
        Implements IDisposable
        Private ReadOnly listener As New HttpListener
        Public ReadOnly Requests As New List(Of String)
        Public ReadOnly Address As String
        Private ReadOnly folder As String

        Public Sub New(folder As String)
            Me.folder = folder
            Dim port = FreePort()
            Address = "http://127.0.0.1:" & port
            listener.Prefixes.Add(Address & "/")
            listener.Start()
            ' Only one request is awaited at a time; each Serve call begins the wait for the next.
            listener.BeginGetContext(AddressOf Serve, Nothing)
        End Sub

        Private Sub Serve(result As IAsyncResult)
            Dim context As HttpListenerContext
            Try
                ' EndGetContext throws once Dispose has closed the listener; Serve then just
                ' returns, which ends the chain of waits.
                context = listener.EndGetContext(result)
                ' The next wait begins before this request is answered, so a second request need
                ' not wait for the first.
                listener.BeginGetContext(AddressOf Serve, Nothing)
            Catch ex As Exception
                Exit Sub
            End Try
            Dim p = context.Request.Url.AbsolutePath
            ' Requests is locked because Serve runs on callback threads while the test reads the
            ' list.
            SyncLock Requests
                Requests.Add(p)
            End SyncLock
            ' The leading slash is trimmed so Path.Combine treats the URL path as relative. For
            ' example, /newpro/download/auto_update/Pmupdate.txt maps to that path under folder.
            Dim file = Path.Combine(folder, p.TrimStart("/"c))
            Dim bytes As Byte() = {}
            If IO.File.Exists(file) Then
                bytes = IO.File.ReadAllBytes(file)
            ElseIf Not Directory.Exists(file) Then
                context.Response.StatusCode = 404
            End If
            ' ContentLength64 must be set before the body is written; an empty array answers with
            ' no body.
            context.Response.ContentLength64 = bytes.Length
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            listener.Close()
        End Sub
    End Class
End Class
