Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The S-VL time clock (a CiF91S-VL answered by the stand-in device program SVLDevice on a
''' loopback port), photo logs, bell times, time zones and the download schedule.
''' </summary>
<Collection("Program")>
Public Class DeviceExtraTests

#Region "Helpers"
    ' The device folder the SDK stand-ins read, beside the test assembly.
    Private Shared ReadOnly Folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Devices")

    ''' <summary>
    ''' Creates the parent folder first because File.WriteAllLines fails when the directory is
    ''' missing. An existing file is overwritten whole. Each line is one "key=value" entry that the
    ''' device side reads.
    ''' </summary>
    Private Shared Sub MakeDevice(file As String, ParamArray lines() As String)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllLines(file, lines)
    End Sub

    Private Shared Function SdkDevice(ip As String, port As Integer) As String
        Return Path.Combine(Folder, ip & "_" & port & ".txt")
    End Function

    ''' <summary>
    ''' Keeps only lines that begin with the key plus "=" and strips that prefix, so key "bell"
    ''' turns "bell=3,0,09:15" into "3,0,09:15". Requiring "=" keeps "log" from matching "logimage"
    ''' lines. File order is kept, and no match gives an empty list.
    ''' </summary>
    Private Shared Function DeviceLines(file As String, key As String) As List(Of String)
        Return IO.File.ReadAllLines(file).Where(Function(l) l.StartsWith(key & "=")).Select(Function(l) l.Substring(key.Length + 1)).ToList()
    End Function

    ' The running S-VL stand-in: its device file, port and process.
    Private Class SvlDevice
        Implements IDisposable
        ''' <summary>
        ''' A temp file with a GUID in its name, so every instance has its own copy of the device
        ''' lines.
        ''' </summary>
        Public File As String
        ''' <summary>
        ''' The loopback port the device program is told to listen on.
        ''' </summary>
        Public Port As Integer
        ''' <summary>
        ''' The device program's process; Dispose waits for it before the file is deleted.
        ''' </summary>
        Private proc As Process

        Public Sub New(ParamArray lines() As String)
            ' Port 0 lets the OS pick a free port. The listener is stopped again at once so the
            ' device program can bind that same port.
            Dim l As New TcpListener(IPAddress.Loopback, 0)
            l.Start()
            Port = CType(l.LocalEndpoint, IPEndPoint).Port
            l.Stop()
            ' The file is written before the process starts because its path is passed on the
            ' command line.
            File = Path.Combine(Path.GetTempPath(), "svl-" & Guid.NewGuid().ToString("N") & ".txt")
            MakeDevice(File, lines)
            Dim exe = DeviceProgram()
            Dim info As New ProcessStartInfo With {.UseShellExecute = False, .RedirectStandardOutput = True, .CreateNoWindow = True}
            ' On Unix the .exe is run through mono, so the exe path becomes the first argument.
            ' Port then file path follow in both branches, with paths quoted to survive spaces.
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                info.FileName = "mono"
                info.Arguments = """" & exe & """ " & Port & " """ & File & """"
            Else
                info.FileName = exe
                info.Arguments = Port & " """ & File & """"
            End If
            proc = New Process With {.StartInfo = info}
            ' The device says it listens before it takes connections; then it names each command.
            Dim listening As New Threading.ManualResetEventSlim
            ' Runs on a reader thread for each output line. Only a line beginning "listening" sets
            ' the event, and the command names printed later are ignored. e.Data is Nothing when
            ' the output stream closes, hence the check.
            AddHandler proc.OutputDataReceived, Sub(s, e)
                                                    If e.Data IsNot Nothing AndAlso e.Data.StartsWith("listening") Then listening.Set()
                                                End Sub
            proc.Start()
            ' Asynchronous reading can only begin after Start and needs RedirectStandardOutput set
            ' above.
            proc.BeginOutputReadLine()
            ' Blocks the constructor until the device reports it listens, so no test connects too
            ' early. After 30 seconds the assertion fails the test with this message.
            Assert.True(listening.Wait(30000), "the S-VL stand-in did not start")
        End Sub

        Public Function Lines(key As String) As List(Of String)
            ' Rereads the file on each call, so it reflects whatever the device program has
            ' written since the last read.
            Return DeviceLines(File, key)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Kills only a process that is still running. WaitForExit makes sure it has ended
            ' before the file is deleted.
            If Not proc.HasExited Then proc.Kill()
            proc.WaitForExit()
            proc.Dispose()
            IO.File.Delete(File)
        End Sub
    End Class

    ' SVLDevice.exe beside the tests when the build put it there, else built from its project.
    Private Shared Function DeviceProgram() As String
        ' A copy placed beside the test assembly by the build is used as is.
        Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SVLDevice.exe")
        If File.Exists(exe) Then Return exe
        ' Otherwise the project is located four folders above the test output directory, under
        ' stubs\Programs\SVLDevice.
        Dim proj = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "Programs", "SVLDevice", "SVLDevice.vbproj"))
        exe = Path.Combine(Path.GetDirectoryName(proj), "bin", "Debug", "net48", "SVLDevice.exe")
        ' Builds only when the project's own net48 output is missing. The build's exit code is not
        ' checked, and the expected path is returned either way.
        If Not File.Exists(exe) Then
            Dim info As New ProcessStartInfo("dotnet", "build """ & proj & """ -nologo -v q") With {.UseShellExecute = False}
            ' Removes MSBuild location variables inherited from the test host process so the child
            ' "dotnet build" is not pointed at the host's MSBuild.
            For Each name In {"MSBuildExtensionsPath", "MSBuildSDKsPath", "MSBUILD_EXE_PATH", "MSBuildLoadMicrosoftTargetsReadOnly"}
                info.EnvironmentVariables.Remove(name)
            Next
            ' Waits for the build to end before the exe path is handed to the caller.
            Using p = Process.Start(info)
                p.WaitForExit()
            End Using
        End If
        Return exe
    End Function

    ' The S-VL device of these tests: users 101-103, one fingerprint, three new logs and one old.
    Private Shared ReadOnly SvlLines As String() = {
        "serial=SVL0001", "firmware=VL-2.3", "clock=2020-01-01 08:00:00", "info=13,3", "info=8,5",
        "user=101,0,1,,4321,Malee", "finger=101,0,46503130314142",
        "user=102,1,1,0098765432,,Boss",
        "user=103,0,1,,,Niran",
        "log=101,2026-12-14 07:55:00,1,0,1", "log=102,2026-12-14 08:05:00,1,0,1",
        "log=101,2026-12-14 17:02:00,1,1,1", "log=103,2026-12-13 08:00:00,1,0,0"}

    ' Starts the program with the S-VL device added as number 1 and connected.
    Private Shared Function ConnectSvl(dev As SvlDevice) As PremiumTime.frm_Main
        Program.Start()
        Dim frm = DeviceTests.OpenManager()
        DeviceTests.AddDevices(frm, {1, "VL front", "CiF91S-VL", "", "127.0.0.1", dev.Port})
        DeviceTests.Connect(frm, 1)
        Assert.Equal("Connected !!", DeviceTests.Log(frm).Last())
        Return frm
    End Function

    ' Runs body with the program started and the S-VL device stand-in connected as number 1.
    Private Shared Sub OnSvl(body As Action(Of PremiumTime.frm_Main, SvlDevice))
        ' The device process is created outside Program.Run and disposed after it returns, so it
        ' outlives the whole body. Each test gets a fresh temp file holding SvlLines.
        Using dev As New SvlDevice(SvlLines)
            Program.Run(Sub()
                            body(ConnectSvl(dev), dev)
                        End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' Joins each row's values with single spaces, and a Nothing table gives an empty list. Empty
    ''' fields still add a space: (101, Malee, 4321, "") gives "101 Malee 4321 ", and (102, Boss,
    ''' "", 0098765432) gives "102 Boss  0098765432".
    ''' </summary>
    Private Shared Function Column(sql As String) As List(Of String)
        Dim dt = PremiumTime.FunctionMain.GetData(sql)
        If dt Is Nothing Then Return New List(Of String)
        Return dt.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray.Select(Function(v) v.ToString()))).ToList()
    End Function

    ' Answers the password confirmation of a delete by typing the code it shows.
    Private Shared ReadOnly ConfirmCode As Action(Of Form) = Steps(DeviceTests.TypeCode)
#End Region

#Region "S-VL"
    ''' <summary>
    ''' The expected counts come from SvlLines: three user lines, and four log lines counting the
    ''' old one whose last field is 0.
    ''' </summary>
    <Fact>
    Public Sub SvlConnectShowsCountsAndSetsClock()
        OnSvl(Sub(frm, dev)
                 ' Serial and firmware shown are the "serial=" and "firmware=" values of the
                 ' device file.
                 Assert.Equal({"3", "4", "SVL0001", "VL-2.3"}, {frm.txtNumUser.Text, frm.txtNumGLog.Text, frm.txtserialnumber.Text, frm.txtfirmware.Text})
                 ' Connecting sets the device clock to the PC's.
                 Dim clock = Date.ParseExact(dev.Lines("clock")(0), "yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
                 ' The device file started at 2020-01-01, so a clock within a minute of now shows
                 ' that connecting wrote it. The two-minute window tolerates time spent in the
                 ' test.
                 Assert.InRange(clock, Date.Now.AddMinutes(-1), Date.Now.AddMinutes(1))
                 ' After this click the user count box reads "n/a", and no message box may have
                 ' been raised.
                 frm.btDeletemachine.PerformClick()
                 Assert.Equal("n/a", frm.txtNumUser.Text)
                 Assert.Empty(UI.Messages)
              End Sub)
    End Sub
    ''' <summary>
    ''' Only the three log lines ending ",1" count as new. The one for user 103 on 2026-12-13 ends
    ''' ",0" and is never taken.
    ''' </summary>
    <Fact>
    Public Sub SvlDownloadNewLogsTakesEachLogOnce()
        OnSvl(Sub(frm, dev)
                 frm.ToolStripMenuItem4.PerformClick()
                 DeviceTests.WaitFor(frm, "Log = 3")
                 ' Each row is "badge time". The first token is the badge, and Substring(4)
                 ' assumes a three-digit badge plus a space. For example, "101 <date text>" keeps
                 ' "101" and reparses the rest, so the result does not depend on the culture's
                 ' date format.
                 Assert.Equal({"101 2026-12-14 07:55:00", "102 2026-12-14 08:05:00", "101 2026-12-14 17:02:00"},
                              Column("SELECT Badgenumber, CHECKTIME FROM CHECKINOUT ORDER BY CHECKTIME").Select(Function(r) r.Split(" "c)(0) & " " & CDate(r.Substring(4)).ToString("yyyy-MM-dd HH:mm:ss")).ToArray())
                 ' After the download the device marks every log line old by setting its last
                 ' field to 0.
                 Assert.All(dev.Lines("log"), Sub(l) Assert.EndsWith(",0", l))
                 ' The device hands out new logs only once.
                 frm.recordListBox.Items.Clear()
                 frm.ToolStripMenuItem4.PerformClick()
                 DeviceTests.WaitFor(frm, "Log = 0")
                 ' The second download adds nothing, so the table still holds the first three
                 ' rows.
                 Assert.Equal("3", PremiumTime.FunctionMain.GetValue("SELECT COUNT(*) FROM CHECKINOUT"))
              End Sub)
    End Sub

    ' Get User List, then Download User Info: the users, the fingerprint and the password reach
    ' the database.
    Private Shared Sub DownloadUsers(frm As PremiumTime.frm_Main)
        ' Button1 lists the device's users; all three user lines must appear. CheckBox1 is set
        ' before Button2 starts the download, and the helper returns only after "Finish" is
        ' logged.
        frm.Button1.PerformClick()
        Assert.Equal(3, frm.CheckedListBox1.Items.Count)
        frm.CheckBox1.Checked = True
        frm.Button2.PerformClick()
        DeviceTests.WaitFor(frm, "Finish")
    End Sub

    <Fact>
    Public Sub SvlDownloadUsers()
        OnSvl(Sub(frm, dev)
                 ' After this download the database holds the users, password, card and
                 ' fingerprint.
                 DownloadUsers(frm)
                 ' User 103 holds no credential and is not taken.
                 Assert.Equal({"101 Malee 4321 ", "102 Boss  0098765432"}, Column("SELECT UserMachineNumber, UMS_Name, Password, CardNumber FROM UserMachineInformation ORDER BY UserMachineNumber").ToArray())
                 ' The template column comes back as bytes and is read as ASCII text. The expected
                 ' text corresponds to the data field of the "finger=" line in SvlLines.
                 Assert.Equal("FP101AB", Text.Encoding.ASCII.GetString(CType(PremiumTime.FunctionMain.GetData("SELECT Finger_TEMPLATE0 FROM FingerTEMPLATE").Rows(0)(0), Byte())))
              End Sub)
    End Sub

    <Fact>
    Public Sub SvlUploadUserToEmptiedDevice()
        OnSvl(Sub(frm, dev)
                 ' Users come from the database filled by this download, so the upload below has
                 ' something to send.
                 DownloadUsers(frm)
                 ' The device loses its users; user 101 goes back from the database.
                 IO.File.WriteAllLines(dev.File, IO.File.ReadAllLines(dev.File).Where(Function(l) Not l.StartsWith("user=") And Not l.StartsWith("finger=")))
                 ' Tab index 1 holds CheckedListBox2. Only the entry starting "ID:101 " is
                 ' checked; the trailing space keeps IDs like 1010 from matching.
                 frm.TabControl1.SelectedIndex = 1
                 For i = 0 To frm.CheckedListBox2.Items.Count - 1
                     frm.CheckedListBox2.SetItemChecked(i, frm.CheckedListBox2.Items(i).ToString().StartsWith("ID:101 "))
                 Next
                 ' Clears old lines so WaitFor sees this upload's "Finish".
                 frm.recordListBox.Items.Clear()
                 frm.Button9.PerformClick()
                 DeviceTests.WaitFor(frm, "Finish")
                 ' The uploaded user and finger lines equal the originals in SvlLines, so the
                 ' download-upload round trip lost nothing.
                 Assert.Equal({"101,0,1,,4321,Malee"}, dev.Lines("user").ToArray())
                 Assert.Equal({"101,0,46503130314142"}, dev.Lines("finger").ToArray())
                 ' User Customize puts a new user on the clock too.
                 DeviceTests.UploadCustomUser(frm, 104, "Dao", "5555", "")
                 Assert.Contains(dev.Lines("user"), Function(l) l.StartsWith("104,0,1,,5555"))
              End Sub)
    End Sub

    ''' <summary>
    ''' Button1 fills the list first. Only the entry containing "103" is checked, and the
    ''' confirmation answer is registered before the click that raises it.
    ''' </summary>
    <Fact>
    Public Sub SvlDeleteUser()
        OnSvl(Sub(frm, dev)
                 frm.Button1.PerformClick()
                 For i = 0 To frm.CheckedListBox1.Items.Count - 1
                     frm.CheckedListBox1.SetItemChecked(i, frm.CheckedListBox1.Items(i).ToString().Contains("103"))
                 Next
                 UI.Answer(ConfirmCode)
                 frm.Button29.PerformClick()
                 ' Only users 101 and 102 remain on the device, in file order, and the list is
                 ' refreshed to the two of them.
                 Assert.Equal({"101", "102"}, dev.Lines("user").Select(Function(l) l.Split(","c)(0)).ToArray())
                 Assert.Equal(2, frm.CheckedListBox1.Items.Count)
              End Sub)
    End Sub

    <Fact>
    Public Sub SvlSetClock()
        OnSvl(Sub(frm, dev)
                 ' Resets the device clock to 2020, because connecting already set it. A current
                 ' clock afterwards can then only come from Button13.
                 IO.File.WriteAllLines(dev.File, IO.File.ReadAllLines(dev.File).Select(Function(l) If(l.StartsWith("clock="), "clock=2020-01-01 08:00:00", l)))
                 frm.TabControl1.SelectedIndex = 2
                 frm.Button13.PerformClick()
                 Dim clock = Date.ParseExact(dev.Lines("clock")(0), "yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
                 Assert.InRange(clock, Date.Now.AddMinutes(-1), Date.Now.AddMinutes(1))
                 ' The operate box shows the time that was set, so it must parse as a date within
                 ' the same window.
                 Assert.InRange(CDate(frm.operateTextBox.Text), Date.Now.AddMinutes(-1), Date.Now.AddMinutes(1))
              End Sub)
    End Sub

    <Fact>
    Public Sub SvlGetAndSetVerifyModeAndInterval()
        ' The device file holds info entries "13,3" and "8,5". Button23 reads entry 13 and
        ' Button25 reads entry 8.
        OnSvl(Sub(frm, dev)
                 ' Device mode 3 is the combo's third entry.
                 frm.TabControl1.SelectedIndex = 2
                 frm.Button23.PerformClick()
                 Assert.Equal(2, frm.ComboBox4.SelectedIndex)
                 frm.ComboBox4.SelectedIndex = 4
                 ' Writing mode index 4 stores "13,6" and leaves entry 8 unchanged.
                 frm.Button22.PerformClick()
                 Assert.Contains("13,6", dev.Lines("info"))
                 Assert.Contains("8,5", dev.Lines("info"))
                 frm.Button25.PerformClick()
                 ' The interval read back is the 5 of "8,5".
                 Assert.Equal(5, frm.NumericUpDown1.Value)
                 frm.NumericUpDown1.Value = 9
                 frm.Button24.PerformClick()
                 ' Writing 9 replaces entry 8. The exact array also fixes the order in which the
                 ' device program leaves the two info lines.
                 Assert.Equal({"8,9", "13,6"}, dev.Lines("info").ToArray())
              End Sub)
    End Sub

    <Fact>
    Public Sub SvlRemoteEnrolment()
        OnSvl(Sub(frm, dev)
                 ' The enrol button is already enabled after connecting to this model.
                 Assert.True(frm.Button21.Enabled)
                 frm.TabControl1.SelectedIndex = 1
                 frm.txtid.Value = 104
                 frm.Button21.PerformClick()
                 ' The device records one enrolment request for ID 104 with the "fp" kind, and the
                 ' log's last line ends with m500 followed by " !!".
                 Assert.Equal({"104,fp"}, dev.Lines("enroll").ToArray())
                 Assert.EndsWith(PremiumTime.mdtext.m500 & " !!", DeviceTests.Log(frm).Last())
              End Sub)
    End Sub
#End Region

#Region "Bells"
    ' Clicks a row of a list view as the user does, which focuses it.
    Private Shared Sub ClickRow(list As ListView, index As Integer)
        ' ListView has no PerformClick, so the row is selected and focused and the protected
        ' Control.OnClick is invoked by reflection. Click handlers that read the focused item then
        ' see this row.
        list.Items(index).Selected = True
        list.Items(index).Focused = True
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(list, {EventArgs.Empty})
    End Sub

    ' Presses a tool of the connected device's window, lets the action drive the dialog it opens
    ' and closes it.
    Private Shared Sub WithDialog(Of T As Form)(tool As ToolStripButton, drive As Action(Of T))
        ' The answer is registered before the click because the dialog opens during PerformClick.
        ' Finally sets Cancel so the dialog closes even when an assertion inside drive throws.
        UI.Answer(Steps(Of T)(Sub(f)
                                  Try
                                      drive(f)
                                  Finally
                                      f.DialogResult = DialogResult.Cancel
                                  End Try
                              End Sub))
        ' A disabled tool would ignore the click and leave the registered answer unused, so its
        ' state is asserted first.
        Assert.True(tool.Enabled)
        tool.PerformClick()
    End Sub

    <Fact>
    Public Sub BellTimesReadAndSetOnSbxpc()
        Program.Run(Sub()
                        Dim file = SdkDevice("10.9.1.63", 5005)
                        MakeDevice(file, "serial=B263", "bell=1,1,07:30", "bell=2,1,16:45")
                        Program.Start()
                        Dim frm = DeviceTests.OpenManager()
                        DeviceTests.AddDevices(frm, {3, "Bell263", "CiF263", "", "10.9.1.63", 5005})
                        DeviceTests.Connect(frm, 3)
                        ' Filled inside the dialog and asserted after it closes, so a failure
                        ' reports after the dialog is gone.
                        Dim shown As String() = Nothing
                        WithDialog(Of PremiumTime.gardezo_BellTime)(frm.ToolStripButton4, Sub(b)
                                           ' The third column of the first three rows. The missing
                                           ' third bell shows "00:00".
                                           shown = b.ListView1.Items.Cast(Of ListViewItem).Take(3).Select(Function(i) i.SubItems(2).Text).ToArray()
                                           ' Row index 2 is the third bell; 09 and 15 are typed
                                           ' into hour and minute before Button1 sets it.
                                           ClickRow(b.ListView1, 2)
                                           b.MaskedTextBox1.Text = "09"
                                           b.MaskedTextBox2.Text = "15"
                                           b.Button1.PerformClick()
                                       End Sub)
                        Assert.Equal({"07:30", "16:45", "00:00"}, shown)
                        Assert.Equal({"Set belltime complete."}, UI.Messages.ToArray())
                        ' Bells 1 and 2 are untouched, and bell 3 is written as "3,0,09:15" with 0
                        ' as its middle field.
                        Assert.Equal({"1,1,07:30", "2,1,16:45", "3,0,09:15"}, DeviceLines(file, "bell").ToArray())
                    End Sub)
    End Sub

    <Fact>
    Public Sub BellTimesReadAndSetOnRiss()
        Program.Run(Sub()
                        Dim file = SdkDevice("10.9.1.18", 5005)
                        MakeDevice(file, "serial=B818", "bell=1,1,08:00", "bell=2,0,12:30")
                        Program.Start()
                        Dim frm = DeviceTests.OpenManager()
                        DeviceTests.AddDevices(frm, {4, "Bell818", "CMi818", "", "10.9.1.18", 5005})
                        DeviceTests.Connect(frm, 4)
                        Dim shown As String() = Nothing
                        WithDialog(Of PremiumTime.gardezo_BellTime)(frm.ToolStripButton4, Sub(b)
                                           ' A "+" marks a checked row. Bell 1 (middle field 1)
                                           ' shows checked, and bell 2 (middle field 0) does not.
                                           shown = b.ListView1.Items.Cast(Of ListViewItem).Take(3).Select(Function(i) i.SubItems(2).Text & If(i.Checked, "+", "")).ToArray()
                                           ClickRow(b.ListView1, 2)
                                           b.MaskedTextBox1.Text = "09"
                                           b.MaskedTextBox2.Text = "15"
                                           b.Button1.PerformClick()
                                       End Sub)
                        Assert.Equal({"08:00+", "12:30", "00:00"}, shown)
                        ' For this model only the presence of "Completed !!" among the messages is
                        ' checked.
                        Assert.Contains("Completed !!", UI.Messages)
                        Assert.Equal({"1,1,08:00", "2,0,12:30", "3,0,09:15"}, DeviceLines(file, "bell").ToArray())
                    End Sub)
    End Sub
#End Region

#Region "Time zone"
    Private Shared Function Sections(acc As PremiumTime.gardezo_AccDoor) As String()
        ' Skips the grid's blank new row and joins cells 1 and 2 with "-", so a section from 08:00
        ' to 17:30 becomes "08:00-17:30".
        Return acc.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(1).Value.ToString() & "-" & r.Cells(2).Value.ToString()).ToArray()
    End Function

    <Fact>
    Public Sub TimeZoneWrittenAndReadBack()
        Program.Run(Sub()
                        ' The device file holds only a serial, so every time zone starts empty.
                        MakeDevice(SdkDevice("10.9.1.21", 5005), "serial=T210")
                        Program.Start()
                        Dim frm = DeviceTests.OpenManager()
                        DeviceTests.AddDevices(frm, {5, "Door", "Ci210-C", "", "10.9.1.21", 5005})
                        DeviceTests.Connect(frm, 5)
                        WithDialog(Of PremiumTime.gardezo_AccDoor)(frm.ToolStripButton3, Sub(acc)
                                              ' Button1 loads zone 2, which comes back with eight
                                              ' sections.
                                              acc.NumericUpDown1.Value = 2
                                              acc.Button1.PerformClick()
                                              Assert.Equal(8, Sections(acc).Length)
                                              acc.DataGridView1.Rows(0).Cells(1).Value = "08:00"
                                              acc.DataGridView1.Rows(0).Cells(2).Value = "17:30"
                                              ' Only the first section is changed before Button2
                                              ' writes the zone; success is the sole message.
                                              acc.Button2.PerformClick()
                                          End Sub)
                        Assert.Equal({PremiumTime.mdtext.txtSuccess}, UI.Messages.ToArray())
                        ' A new dialog reads zone 2 back from the device; zone 1 is untouched.
                        Dim zone2 As String() = Nothing, zone1 As String() = Nothing
                        WithDialog(Of PremiumTime.gardezo_AccDoor)(frm.ToolStripButton3, Sub(acc)
                                              acc.NumericUpDown1.Value = 2
                                              acc.Button1.PerformClick()
                                              zone2 = Sections(acc)
                                              acc.NumericUpDown1.Value = 1
                                              acc.Button1.PerformClick()
                                              zone1 = Sections(acc)
                                          End Sub)
                        ' Zone 2's first section holds the written times and its second stays
                        ' empty, while zone 1's first section stays empty.
                        Assert.Equal("08:00-17:30", zone2(0))
                        Assert.Equal("00:00-00:00", zone2(1))
                        Assert.Equal("00:00-00:00", zone1(0))
                        ' A clock that no longer answers gives an error on opening and on reading, not
                        ' the zone read before.
                        File.Delete(SdkDevice("10.9.1.21", 5005))
                        WithDialog(Of PremiumTime.gardezo_AccDoor)(frm.ToolStripButton3, Sub(acc)
                                              acc.NumericUpDown1.Value = 2
                                              acc.Button1.PerformClick()
                                              zone2 = Sections(acc)
                                          End Sub)
                        ' The grid shows no sections rather than the zone 2 read earlier.
                        Assert.Empty(zone2)
                        ' The messages keep the earlier success, then m209 once on opening and
                        ' once on reading.
                        Assert.Equal({PremiumTime.mdtext.txtSuccess, PremiumTime.mdtext.m209, PremiumTime.mdtext.m209}, UI.Messages.ToArray())
                    End Sub)
    End Sub

    ' Cards beyond the Int32 range on a Ci210-C: the clock's own comes down with the user
    ' download, and one typed in by hand goes to the clock.
    <Fact>
    Public Sub LongCardDownloadedAndUploadedOnCi210C()
        Program.Run(Sub()
                        ' 4000000000 exceeds Int32.MaxValue (2147483647), so the card only fits in
                        ' a wider type.
                        MakeDevice(SdkDevice("10.9.1.22", 5005), "serial=T211", "user=42,0,1,4000000000,,Eve")
                        Program.Start()
                        Dim frm = DeviceTests.OpenManager()
                        DeviceTests.AddDevices(frm, {6, "Door", "Ci210-C", "", "10.9.1.22", 5005})
                        DeviceTests.DownloadUsers(frm, 6)
                        ' The downloaded row shows the long card unchanged.
                        Assert.Equal({"42 42 4000000000  User"}, DeviceTests.DbUsers(6))
                        DeviceTests.UploadCustomUser(frm, 41, "Dana", "", "3000000000")
                        ' The new user 41 is written after the existing line with its card
                        ' 3000000000, also beyond Int32, intact.
                        Assert.Equal({"42,0,1,4000000000,,Eve", "41,0,1,3000000000,,Dana"}, DeviceLines(SdkDevice("10.9.1.22", 5005), "user"))
                    End Sub)
    End Sub
#End Region

#Region "Photo logs"
    <Fact>
    Public Sub PhotoLogsDownloadedAndViewed()
        Program.Run(Sub()
                        ' A 2x1 PNG for each punch.
                        Dim png As String
                        ' A 2x1 bitmap saved as PNG, then base64 encoded, gives the same picture
                        ' data for both punches.
                        Using bmp As New Drawing.Bitmap(2, 1), ms As New MemoryStream()
                            bmp.Save(ms, Drawing.Imaging.ImageFormat.Png)
                            png = Convert.ToBase64String(ms.ToArray())
                        End Using
                        ' Each "logimage" entry is a name, a comma and the picture. In
                        ' "20261214-080100-11" the last part, 11, is the badge.
                        MakeDevice(SdkDevice("10.9.1.20", 5005), "serial=P820", "logimage=20261214-080100-11," & png, "logimage=20261214-120500-12," & png)
                        Program.Start()
                        Dim frm = DeviceTests.OpenManager()
                        DeviceTests.AddDevices(frm, {2, "Photo", "CMi820-C", "", "10.9.1.20", 5005})
                        DeviceTests.Connect(frm, 2)
                        frm.Button19.PerformClick()
                        ' Trailing NUL characters and spaces are trimmed before comparing, so
                        ' padding in the list items does not matter.
                        Assert.Equal({"20261214-080100-11", "20261214-120500-12"}, frm.CheckedListBox1.Items.Cast(Of Object).Select(Function(i) i.ToString().TrimEnd(ChrW(0), " "c)).ToArray())
                        frm.Button4.PerformClick()
                        DeviceTests.WaitFor(frm, "Finish")
                        ' DATEIMG is the name with its dashes removed: "20261214-080100-11"
                        ' becomes "2026121408010011".
                        Assert.Equal({"11 2026121408010011", "12 2026121412050012"}, Column("SELECT Badgenumber, DATEIMG FROM IMGONLINE ORDER BY Badgenumber").ToArray())
                        Dim stored = CType(PremiumTime.FunctionMain.GetData("SELECT IMAG1 FROM IMGONLINE WHERE Badgenumber='11'").Rows(0)(0), Byte())
                        ' The stored bytes re-encode to the same base64 as the device data, so the
                        ' picture is stored unchanged.
                        Assert.Equal(png, Convert.ToBase64String(stored))
                        ' View Image shows the downloaded pictures.
                        frm.ToolStripButton1.PerformClick()
                        ' DoEvents processes pending window messages before the test looks for the
                        ' viewer among the open forms.
                        Application.DoEvents()
                        Dim viewer = Program.OpenForm(Of PremiumTime.gardezo_LogImage)()
                        Assert.NotNull(viewer)
                        Assert.Equal(2, viewer.ListBox1.Items.Count)
                        ' The picture box holds the 2x1 image, so the stored PNG was decoded as
                        ' well as listed.
                        Assert.Equal(New Drawing.Size(2, 1), viewer.PictureBox1.Image.Size)
                        viewer.Close()
                    End Sub)
    End Sub
#End Region

#Region "Download schedule"
    Private Shared Function Slots() As String()
        ' Only slots with a time are listed, ordered by device and slot, as "device/slot HH:mm
        ' Enable", for example "1/1 08:30 True".
        Dim dt = PremiumTime.FunctionMain.GetData("SELECT MachineNumber, TimeNo, TimeCheck, Enable FROM AutoLoadTime WHERE TimeCheck IS NOT NULL ORDER BY MachineNumber, TimeNo")
        Return dt.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString() & "/" & r(1).ToString() & " " & CDate(r(2)).ToString("HH:mm") & " " & r(3).ToString()).ToArray()
    End Function

    <Fact>
    Public Sub ScheduleSavedForTwoDevicesStartedAndStopped()
        Program.Run(Sub()
                        Program.Start()
                        Dim frm = DeviceTests.OpenManager()
                        ' Two devices are added, but no device file is written; the schedule
                        ' dialog only stores settings in the database.
                        DeviceTests.AddDevices(frm, {1, "Front", "CMi820", "", "10.9.1.31", 5005}, {2, "Back", "C28T", "", "10.9.1.32", 5005})
                        ' These are filled inside the dialog and asserted after it closes, on the
                        ' test's own thread.
                        Dim afterBadTime As String() = Nothing, started As DataTable = Nothing, startState As String = Nothing, stopState As String = Nothing, shownPath As String = Nothing
                        UI.Answer(New Action(Of Form)(Sub(f)
                                                          ' BeginInvoke queues the steps onto the dialog's
                                                          ' message loop, so they run once the dialog is
                                                          ' showing. Finally then closes it.
                                                          f.BeginInvoke(New Action(Sub()
                                                                                       Dim a = CType(f, PremiumTime.gardezo_AutoDowload)
                                                                                       Try
                                                                                           ' Save with no device clicked is refused.
                                                                                           a.Button3.PerformClick()
                                                                                           ClickRow(a.ListView1, 0)
                                                                                           For Each day In {a.SundayCheck, a.MondayCheck, a.TuesdayCheck, a.WednesdayCheck, a.ThursdayCheck, a.FridayCheck, a.SaturdayCheck}
                                                                                               day.Checked = True
                                                                                           Next
                                                                                           a.CheckTime1.Checked = True
                                                                                           a.MaskedTextBox1.Text = "08" : a.MaskedTextBox2.Text = "30"
                                                                                           a.CheckTime2.Checked = True
                                                                                           ' For slot 2, MaskedTextBox6 takes the hour and
                                                                                           ' MaskedTextBox5 the minute.
                                                                                           a.MaskedTextBox6.Text = "17" : a.MaskedTextBox5.Text = "45"
                                                                                           a.Button3.PerformClick()
                                                                                           ' Device 2: hour 25 is refused, and the slot is named.
                                                                                           ClickRow(a.ListView1, 1)
                                                                                           a.CheckTime1.Checked = True
                                                                                           a.MaskedTextBox1.Text = "25" : a.MaskedTextBox2.Text = "00"
                                                                                           a.Button3.PerformClick()
                                                                                           ' Taken straight after the refused save, this
                                                                                           ' snapshot must still hold only device 1's two
                                                                                           ' slots.
                                                                                           afterBadTime = Slots()
                                                                                           ' With hour 12 the save succeeds and adds slot "2/1
                                                                                           ' 12:00".
                                                                                           a.MaskedTextBox1.Text = "12"
                                                                                           a.Button3.PerformClick()
                                                                                           ' Start and stop device 1.
                                                                                           ClickRow(a.ListView1, 0)
                                                                                           a.Button1.PerformClick()
                                                                                           startState = a.DvSelectState.Text
                                                                                           ' Captures the shared table while the schedule is
                                                                                           ' running. After Stop the shared field must be
                                                                                           ' Nothing again.
                                                                                           started = PremiumTime.MDIParentmain.dtTimeLoad
                                                                                           a.Button2.PerformClick()
                                                                                           stopState = a.DvSelectState.Text
                                                                                           ' The export switch stores the shown folder.
                                                                                           a.SaveChkB.Checked = False
                                                                                           a.SaveChkB.Checked = True
                                                                                           shownPath = a.txtPath.Text
                                                                                       Finally
                                                                                           f.DialogResult = DialogResult.Cancel
                                                                                       End Try
                                                                                   End Sub))
                                                      End Sub))
                        ' Opens the schedule dialog, which the answer registered above drives.
                        frm.ToolStripButton10.PerformClick()
                        ' The second message is the one raised for the refused hour 25 on device
                        ' 2.
                        Assert.Equal({"Please select device !!", "Time 1 ไม่สำเร็จ !!"}, UI.Messages.ToArray())
                        Assert.Equal({"1/1 08:30 True", "1/2 17:45 True"}, afterBadTime)
                        Assert.Equal({"1/1 08:30 True", "1/2 17:45 True", "2/1 12:00 True"}, Slots())
                        Assert.Equal("Start", startState)
                        Assert.Equal({"1 08:30", "1 17:45"}, started.Rows.Cast(Of DataRow).Select(Function(r) r("MachineNumber").ToString() & " " & CDate(r("TimeCheck")).ToString("HH:mm")).ToArray())
                        Assert.Equal("Stop", stopState)
                        ' After Stop, device 1's StartStatus is False with Sunday and Saturday
                        ' still on. Device 2 has all three False.
                        Assert.Equal({"1 False True True", "2 False False False"}, Column("SELECT MachineNumber, StartStatus, Sunday, Saturday FROM AutoLoadStart ORDER BY MachineNumber").ToArray())
                        Assert.Null(PremiumTime.MDIParentmain.dtTimeLoad)
                        Assert.True(PremiumTime.My.Settings.EnableExport)
                        ' The stored export path equals the folder the dialog showed when the
                        ' switch was turned on.
                        Assert.Equal(shownPath, PremiumTime.My.Settings.ExportPath)
                    End Sub)
    End Sub
#End Region

End Class
