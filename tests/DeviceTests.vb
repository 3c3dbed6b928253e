Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The device manager (toolbar Time clocks) on device files: a "Gseries 8" CMi820 on Riss.Devices,
''' a "Gseries 2" C28T on SBXPCDLL and an "Other" C100 on zkemkeeper.
''' </summary>
<Collection("Program")>
Public Class DeviceTests

    ' The device folder the stand-ins read, beside the test assembly.
    Private Shared ReadOnly Folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Devices")

    ''' <summary>
    ''' Builds the path of one device's file as "&lt;ip&gt;_&lt;port&gt;.txt" inside Folder, so a
    ''' device at port 4370 gets a name ending in "_4370.txt"; MakeDevice, DeviceLines and the
    ''' direct File calls in the tests all go through it so they hit the same file.
    ''' </summary>
    Private Shared Function DeviceFile(ip As String, port As Integer) As String
        Return Path.Combine(Folder, ip & "_" & port & ".txt")
    End Function

    ' Writes a device file at ip:port with the given lines.
    Private Shared Sub MakeDevice(ip As String, port As Integer, ParamArray lines() As String)
        ' WriteAllLines does not create missing folders, so the folder is created first;
        ' CreateDirectory does nothing when it already exists.
        Directory.CreateDirectory(Folder)
        ' WriteAllLines replaces any existing file, so each call starts the device with exactly
        ' the given lines and nothing left from an earlier test.
        File.WriteAllLines(DeviceFile(ip, port), lines)
    End Sub

    ''' <summary>
    ''' Returns the values of the lines keyed "key=", with the prefix cut off: for key "log" the
    ''' line "log=11,…,1" yields "11,…,1". The "=" is part of the match, so a key cannot match a
    ''' longer key that merely starts with it. ReadAllLines throws if the device file does not
    ''' exist.
    ''' </summary>
    Private Shared Function DeviceLines(ip As String, port As Integer, key As String) As List(Of String)
        Return File.ReadAllLines(DeviceFile(ip, port)).Where(Function(l) l.StartsWith(key & "=")).Select(Function(l) l.Substring(key.Length + 1)).ToList()
    End Function

    ' The three device models of these tests: number, alias, model, series, IP, port.
    Private Shared ReadOnly Riss As Object() = {1, "Front", "CMi820", "Gseries 8", "10.9.0.8", 5005}
    Private Shared ReadOnly Sbxpc As Object() = {2, "Back", "C28T", "Gseries 2", "10.9.0.2", 5005}
    ''' <summary>
    ''' Zk sits on a different port from the other two; because DeviceFile keys on both IP and port,
    ''' each of the three models still gets its own file.
    ''' </summary>
    Private Shared ReadOnly Zk As Object() = {3, "Gate", "C100", "Other", "10.9.0.3", 4370}

    ' Opens the device manager from the main toolbar.
    Friend Shared Function OpenManager() As PremiumTime.frm_Main
        ' PerformClick raises the toolbar button's Click; DoEvents then lets the form opened by
        ' that click be created and shown before it is looked up.
        Program.Main.ToolStripButton1.PerformClick()
        Application.DoEvents()
        Return Program.OpenForm(Of PremiumTime.frm_Main)()
    End Function

    ' Fills gardezo_Device with one device and saves it.
    Private Shared Sub FillDevice(dlg As PremiumTime.gardezo_Device, d As Object())
        ' The array layout is number, alias, model, series, IP, port; index 3 (series) is never
        ' typed in, and DeviceListAddAndEdit expects the stored series to match the chosen model.
        dlg.NumericUpDown1.Value = CInt(d(0))
        dlg.TextBox1.Text = CStr(d(1))
        ' The model combo is matched by its item text; IndexOf returns -1 for a text not in the
        ' list, which leaves nothing selected.
        dlg.ComboBox1.SelectedIndex = dlg.ComboBox1.Items.IndexOf(CStr(d(2)))
        ' The first connection type is always taken; DeviceListAddAndEdit expects it stored as
        ' "TCP/IP".
        dlg.ComboBox2.SelectedIndex = 0
        dlg.TextBox4.Text = CStr(d(4))
        dlg.TextBox5.Text = CStr(d(5))
        ' Button2 saves the current entry, so calling FillDevice once per device adds them one
        ' after another in the same open dialog.
        dlg.Button2.PerformClick()
    End Sub

    ' Adds devices through frm_Main ▸ Device and closes the dialog, which reloads the list.
    Friend Shared Sub AddDevices(frm As PremiumTime.frm_Main, ParamArray devices()() As Object)
        ' The answer is queued before btAddmachine is clicked, because that click only returns
        ' once the dialog has closed; the steps fill every device and then press Button3 to close
        ' it.
        UI.Answer(Steps(Of PremiumTime.gardezo_Device)(Sub(dlg)
                                                           For Each d In devices
                                                               FillDevice(dlg, d)
                                                           Next
                                                           dlg.Button3.PerformClick()
                                                       End Sub))
        frm.btAddmachine.PerformClick()
        ' Messages shown while adding are dropped so later checks, such as
        ' Assert.Empty(UI.Messages), only see what their own steps produced.
        UI.Messages.Clear()
    End Sub

    ' Selects the device row with the given number and presses Connect.
    Friend Shared Sub Connect(frm As PremiumTime.frm_Main, number As Integer)
        ' Clearing first keeps an earlier selection from carrying over; if no row has the number,
        ' nothing stays selected and the Connect button shows "Please Select Device".
        frm.ListView1.SelectedItems.Clear()
        For Each item As ListViewItem In frm.ListView1.Items
            If item.Text = CStr(number) Then item.Selected = True
        Next
        ' btEditmachine is the button that connects to the selected device; DoEvents lets the form
        ' process what the click posted before the caller reads the log or the fields.
        frm.btEditmachine.PerformClick()
        Application.DoEvents()
    End Sub

    ' Selects the device rows with the given numbers.
    Private Shared Sub SelectDevices(frm As PremiumTime.frm_Main, ParamArray numbers() As Integer)
        frm.ListView1.SelectedItems.Clear()
        For Each item As ListViewItem In frm.ListView1.Items
            ' Rows are matched on their first column as a number; CInt throws if a row's text is
            ' not numeric.
            If numbers.Contains(CInt(item.Text)) Then item.Selected = True
        Next
    End Sub

    ' Lets the worker thread of a download or upload run until the form's log shows the text.
    Friend Shared Sub WaitFor(frm As PremiumTime.frm_Main, text As String)
        ' The deadline is 60 seconds from now; the loop pumps messages every 100 ms so the
        ' worker's log updates reach recordListBox.
        Dim until = Date.Now.AddSeconds(60)
        ' The match is on a substring, so a matching line left from an earlier operation satisfies
        ' the wait at once; Upload clears the log before pressing its button for that reason.
        While Not Log(frm).Any(Function(l) l.Contains(text)) AndAlso Date.Now < until
            UI.Pump(100)
        End While
        ' After a timeout this assertion fails and reports the log it searched.
        Assert.Contains(Log(frm), Function(l) l.Contains(text))
    End Sub

    ' The CHECKINOUT rows as "badge time".
    Private Shared Function Punches() As List(Of String)
        ' Ordering by CHECKTIME interleaves the punches of all devices by time, not by device.
        Dim dt = PremiumTime.FunctionMain.GetData("SELECT Badgenumber, CHECKTIME FROM CHECKINOUT ORDER BY CHECKTIME")
        ' A query that returns no table is treated as having no punches.
        If dt Is Nothing Then Return New List(Of String)
        ' Each row becomes "badge yyyy-MM-dd HH:mm" with seconds dropped, so badge 11 punched at
        ' 08:01:00 gives "11 <day> 08:01".
        Return dt.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString() & " " & CDate(r(1)).ToString("yyyy-MM-dd HH:mm")).ToList()
    End Function

    ' Waits until a worker thread of the user pages has re-enabled the Download group.
    Private Shared Sub WaitForUsers(frm As PremiumTime.frm_Main)
        ' The first pause gives the worker time to disable GroupBox7; without it the loop could
        ' still see the group enabled from before the download started and return at once.
        UI.Pump(300)
        Dim until = Date.Now.AddSeconds(60)
        ' Unlike WaitFor, nothing is asserted after the 60-second deadline; the callers check the
        ' log themselves.
        While Not frm.GroupBox7.Enabled AndAlso Date.Now < until
            UI.Pump(100)
        End While
    End Sub

    ' UserMachineInformation of a machine as "id name card password privilege".
    Friend Shared Function DbUsers(machine As Integer) As List(Of String)
        ' The machine number is joined into the SQL as text; the joins lead from a user's
        ' information row through UserMachine to the Machine row with that number, ordered by the
        ' user's number on the device.
        Dim dt = PremiumTime.FunctionMain.GetData("SELECT UserMachineInformation.* FROM (UserMachineInformation INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID WHERE Machine.MachineNumber = " & machine & " ORDER BY UserMachineNumber")
        If dt Is Nothing Then Return New List(Of String)
        ' String.Join turns each field into text, and a null or empty card leaves two spaces in a
        ' row: id 21, name "21", no card, password 2121 and privilege User give "21 21  2121
        ' User".
        Return dt.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r("UserMachineNumber"), r("UMS_Name"), r("CardNumber"), r("Password"), r("Privilege"))).ToList()
    End Function

    ' The finger templates stored for a user of a machine, as "finger:hex".
    Private Shared Function DbFingers(machine As Integer, id As Integer) As List(Of String)
        ' Follows the same joins as DbUsers, further narrowed to one user number, and starts from
        ' the template rows that belong to that user.
        Dim dt = PremiumTime.FunctionMain.GetData("SELECT FingerTEMPLATE.* FROM ((FingerTEMPLATE INNER JOIN UserMachineInformation ON FingerTEMPLATE.UMS_ID = UserMachineInformation.ID) INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID WHERE Machine.MachineNumber = " & machine & " AND UserMachineInformation.UserMachineNumber = " & id)
        Dim list As New List(Of String)
        If dt Is Nothing Then Return list
        For Each r As DataRow In dt.Rows
            ' Each template row has ten columns, Finger_TEMPLATE0 to Finger_TEMPLATE9, one per
            ' finger index; null columns are skipped.
            For n = 0 To 9
                ' BitConverter.ToString writes bytes as "0A-0B-0C"; removing the dashes and
                ' prefixing the index gives "0:0A0B0C", the same hex form the device files use.
                If Not IsDBNull(r("Finger_TEMPLATE" & n)) Then list.Add(n & ":" & BitConverter.ToString(CType(r("Finger_TEMPLATE" & n), Byte())).Replace("-", ""))
            Next
        Next
        Return list
    End Function

    ' Answers Gardezo_ConfirmPass by typing the code it shows (the user is Supervisor).
    Friend Shared ReadOnly TypeCode As New Action(Of Form)(Sub(f)
                                                                ' The cast throws if any other form is answered with
                                                                ' this action.
                                                                Dim dlg = CType(f, PremiumTime.Gardezo_ConfirmPass)
                                                                ' The dialog shows its code in lblcode; copying that
                                                                ' text into txtpass is what lets the OK button
                                                                ' accept it.
                                                                dlg.txtpass.Text = dlg.lblcode.Text
                                                                dlg.btok.PerformClick()
                                                            End Sub)

    ' Connects, browses the device's users and downloads them with names.
    Friend Shared Sub DownloadUsers(frm As PremiumTime.frm_Main, number As Integer)
        ' Connects the device, presses Button1 to list its users, ticks CheckBox1 so names are
        ' taken too, presses Button2 to download them and waits for the worker to finish.
        Connect(frm, number)
        frm.Button1.PerformClick()
        frm.CheckBox1.Checked = True
        frm.Button2.PerformClick()
        WaitForUsers(frm)
    End Sub

    ' Picks a kind on the upload page, ticks every listed item and presses the button.
    Private Shared Sub Upload(frm As PremiumTime.frm_Main, kind As RadioButton, button As Button)
        ' Page 1 of TabControl1 is the upload page.
        frm.TabControl1.SelectedIndex = 1
        ' Setting Checked raises CheckedChanged only when the value changes, and PerformClick
        ' raises Click; doing both runs the page's handlers even when the kind was already chosen.
        kind.Checked = True
        kind.PerformClick()
        ' Every item in the list is ticked, so the upload covers all users listed for that kind.
        For i = 0 To frm.CheckedListBox2.Items.Count - 1
            frm.CheckedListBox2.SetItemChecked(i, True)
        Next
        ' The log is cleared so the "Finish" WaitFor looks for can only come from this upload.
        frm.recordListBox.Items.Clear()
        button.PerformClick()
        WaitFor(frm, "Finish")
    End Sub

    ' Fills User Customize on the upload page with a plain user, and uploads it after saving it to
    ' the database.
    Friend Shared Sub UploadCustomUser(frm As PremiumTime.frm_Main, id As Integer, name As String, password As String, card As String)
        frm.TabControl1.SelectedIndex = 1
        frm.RadioButton4.Checked = True
        frm.txtid.Value = id
        frm.txtname.Text = name
        frm.TextBox4.Text = password
        frm.TextBox5.Text = card
        ' Index 0 is the plain user privilege; DbUsers then reports it as "User".
        frm.ComboBox5.SelectedIndex = 0
        ' Yes is queued for the question Button28 asks before it saves and uploads.
        UI.Answer(DialogResult.Yes)
        frm.Button28.PerformClick()
    End Sub

    Friend Shared Function Log(frm As PremiumTime.frm_Main) As List(Of String)
        ' Log entries may be ListViewItems or plain objects; both are read as their shown text so
        ' tests can compare strings.
        Return frm.recordListBox.Items.Cast(Of Object).Select(Function(i) If(TypeOf i Is ListViewItem, CType(i, ListViewItem).Text, i.ToString())).ToList()
    End Function

    <Fact>
    Public Sub DeviceListAddAndEdit()
        Program.Run(Sub()
                        Program.Start()
                        Dim frm = OpenManager()
                        ' The manager opens on an empty list, so all three rows come from
                        ' AddDevices.
                        Assert.Equal(0, frm.ListView1.Items.Count)
                        AddDevices(frm, Riss, Sbxpc, Zk)
                        ' Row order in the list is not relied on; the numbers are sorted as text
                        ' before comparing.
                        Assert.Equal({"1", "2", "3"}, frm.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(t) t).ToArray())
                        ' Rows(0) throws if device 2 was not written to the Machine table.
                        Dim row = PremiumTime.FunctionMain.GetData("SELECT * FROM Machine WHERE MachineNumber=2").Rows(0)
                        Assert.Equal("C28T", row("ProductType"))
                        Assert.Equal("Gseries 2", row("Series"))
                        Assert.Equal("TCP/IP", row("ConnectType"))
                        Assert.Equal("10.9.0.2", row("IP"))
                        ' Edit: pick device 3 in the dialog's list, change its address; a number
                        ' already taken is refused.
                        UI.Answer(New Action(Of Form)(Sub(f)
                                                          ' BeginInvoke posts the steps to the dialog's
                                                          ' thread, so they run from its message loop after
                                                          ' the answering callback has returned.
                                                          f.BeginInvoke(New Action(Sub()
                                                                                       Dim dlg = CType(f, PremiumTime.gardezo_Device)
                                                                                       dlg.ListView1.Items(2).Selected = True
                                                                                       ' ListView has no PerformClick, and selecting an
                                                                                       ' item alone raises no Click; the protected OnClick
                                                                                       ' is invoked by reflection so the dialog loads the
                                                                                       ' selected device, here the third row, into its
                                                                                       ' fields.
                                                                                       GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(dlg.ListView1, {EventArgs.Empty})
                                                                                       dlg.TextBox4.Text = "10.9.0.33"
                                                                                       ' Saving with the loaded device changes its address
                                                                                       ' in place instead of adding a fourth device.
                                                                                       dlg.Button2.PerformClick()
                                                                                       ' Number 1 is already taken, so this save is refused
                                                                                       ' with a message and nothing is added.
                                                                                       FillDevice(dlg, {1, "Copy", "C100", "Other", "10.9.0.9", 4370})
                                                                                       dlg.Button3.PerformClick()
                                                                                   End Sub))
                                                      End Sub))
                        frm.btAddmachine.PerformClick()
                        Assert.Contains("Device No. 1 already exists", UI.Messages)
                        ' Three rows prove both that the edit did not add a device and that the
                        ' duplicate was refused.
                        Assert.Equal("3", PremiumTime.FunctionMain.GetValue("SELECT COUNT(*) FROM Machine"))
                        Dim edited = frm.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "3")
                        ' Sub-item 4 of a row is the IP address and sub-item 2 is the model.
                        Assert.Equal("10.9.0.33", edited.SubItems(4).Text)
                        Assert.Equal("C100", edited.SubItems(2).Text)
                    End Sub)
    End Sub
    ' Three devices with users and logs; the Riss device's clock runs an hour behind.
    Private Shared Sub MakeThreeDevices()
        ' Device file lines are key=value. In a user line the fields are number, privilege,
        ' enabled flag, card, password and name; a log line ends with a flag that is 1 while the
        ' log is new.
        MakeDevice(CStr(Riss(4)), CInt(Riss(5)), "serial=R820", "firmware=V8.1", "clock=2020-01-01 08:00:00",
                   "user=11,0,1,,1111,Anna", "finger=11,0,0A0B0C", "user=12,1,1,0012345678,1212,Boss",
                   "log=11,2026-12-14 08:01:00,1,0,1", "log=12,2026-12-14 08:02:00,1,0,1")
        ' The SBXPC device has one user with one template at finger index 3 and one new log.
        MakeDevice(CStr(Sbxpc(4)), CInt(Sbxpc(5)), "serial=S28", "user=21,0,1,,2121,Ben", "finger=21,3,ABCD",
                   "log=21,2026-12-14 09:00:00,1,0,1")
        ' The third ZK log already carries the flag 0, so a download of new logs must skip it.
        MakeDevice(CStr(Zk(4)), CInt(Zk(5)), "serial=Z100", "firmware=ZK6", "mac=00-17-61-10-20-30",
                   "user=31,0,1,555,,Cat", "finger=31,1,0D0E", "finger=31,2,0F10",
                   "log=31,2026-12-14 07:00:00,1,0,1", "log=31,2026-12-14 17:00:00,1,1,1", "log=31,2026-12-13 17:00:00,1,1,0")
    End Sub

    ' The clock a device file holds.
    Private Shared Function DeviceClock(d As Object()) As Date
        ' Takes the first clock line of the device file and parses it in the invariant culture; it
        ' throws if the file has no clock line or a differently formatted one.
        Return Date.ParseExact(DeviceLines(CStr(d(4)), CInt(d(5)), "clock")(0), "yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
    End Function

    <Fact>
    Public Sub ConnectShowsInformationAndSetsClockThenDisconnect()
        Program.Run(Sub()
                        MakeThreeDevices()
                        Program.Start()
                        Dim frm = OpenManager()
                        AddDevices(frm, Riss, Sbxpc, Zk)
                        ' Riss (SB100): 2 users, 2 logs.
                        Connect(frm, 1)
                        ' Connecting writes "Connected !!" as the last log line.
                        Assert.Equal("Connected !!", Log(frm).Last())
                        ' User count, log count and firmware shown match the two user lines, two
                        ' log lines and firmware line of the Riss device file.
                        Assert.Equal({"2", "2", "V8.1"}, {frm.txtNumUser.Text, frm.txtNumGLog.Text, frm.txtfirmware.Text})
                        Assert.Equal("Front", frm.label7.Text)
                        ' Sub-item 8 is the status column; it reads "Connect" while the device is
                        ' connected and is empty after disconnecting.
                        Assert.Equal("Connect", frm.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "1").SubItems(8).Text)
                        ' The file's clock was far in the past, so a value within a minute of now
                        ' shows connecting set the device clock.
                        Assert.InRange(DeviceClock(Riss), Date.Now.AddMinutes(-1), Date.Now.AddMinutes(1))
                        Assert.True(frm.TabControl1.Enabled)
                        ' btDeletemachine disconnects; the tabs are disabled and the fields reset
                        ' to "n/a".
                        frm.btDeletemachine.PerformClick()
                        Assert.False(frm.TabControl1.Enabled)
                        Assert.Equal("n/a", frm.txtNumUser.Text)
                        Assert.Equal("", frm.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "1").SubItems(8).Text)
                        ' SBXPC and zkemkeeper.
                        Connect(frm, 2)
                        Assert.Equal({"1", "1", "S28"}, {frm.txtNumUser.Text, frm.txtNumGLog.Text, frm.txtserialnumber.Text})
                        frm.btDeletemachine.PerformClick()
                        Connect(frm, 3)
                        ' User, template, log, serial and firmware counts follow the ZK file: one
                        ' user, two finger lines and three logs.
                        Assert.Equal({"1", "2", "3", "Z100", "ZK6"}, {frm.txtNumUser.Text, frm.txtNumFinger.Text, frm.txtNumGLog.Text, frm.txtserialnumber.Text, frm.txtfirmware.Text})
                        frm.btDeletemachine.PerformClick()
                        ' None of the three connects may show a message.
                        Assert.Empty(UI.Messages)
                    End Sub)
    End Sub
    <Fact>
    Public Sub ConnectFailsWithoutDeviceAndWarnsWhenLogIsFull()
        Program.Run(Sub()
                        ' The C100's log holds 80000; at a 20% alert 16000 logs warn.
                        MakeDevice(CStr(Zk(4)), CInt(Zk(5)), {"user=31,0,1,,,Cat"}.Concat(Enumerable.Range(0, 16000).Select(Function(n) "log=31," & New Date(2026, 1, 1).AddMinutes(n).ToString("yyyy-MM-dd HH:mm:ss") & ",1,0,0")).ToArray())
                        ' With no file for the SBXPC device, connecting to device 2 fails.
                        If File.Exists(DeviceFile(CStr(Sbxpc(4)), CInt(Sbxpc(5)))) Then File.Delete(DeviceFile(CStr(Sbxpc(4)), CInt(Sbxpc(5))))
                        Program.Start()
                        Dim frm = OpenManager()
                        AddDevices(frm, Sbxpc, Zk)
                        Connect(frm, 2)
                        Assert.Equal("Cannot connect to the device", Log(frm).Last())
                        ' A failed connect leaves the tabs disabled.
                        Assert.False(frm.TabControl1.Enabled)
                        ' Nothing selected.
                        frm.ListView1.SelectedItems.Clear()
                        ' Pressing Connect with no row selected shows only a message.
                        frm.btEditmachine.PerformClick()
                        Assert.Equal({"Please Select Device"}, UI.Messages)
                        ' Index 0 of the alert combo stores a 20% alert; index 2 stores 60%.
                        frm.ComboBox7.SelectedIndex = 0
                        Assert.Equal(20, PremiumTime.My.Settings.LogAlert)
                        UI.Messages.Clear()
                        ' OK is queued for the full-log warning that connecting to device 3
                        ' raises.
                        UI.Answer(DialogResult.OK)
                        Connect(frm, 3)
                        Assert.Equal("16000", frm.txtNumGLog.Text)
                        Assert.Single(UI.Messages, Function(m) m.StartsWith("Warning ! the Glog"))
                        ' After the warning the manager switches to tab 2.
                        Assert.Equal(2, frm.TabControl1.SelectedIndex)
                        frm.btDeletemachine.PerformClick()
                    End Sub)
    End Sub
    <Fact>
    Public Sub DownloadNewLogsThenWithDeleteThenAllInRange()
        Program.Run(Sub()
                        MakeThreeDevices()
                        Program.Start()
                        Dim frm = OpenManager()
                        AddDevices(frm, Riss, Sbxpc, Zk)
                        ' New logs of devices 1 and 3, not connected; the ZK log already taken stays.
                        SelectDevices(frm, 1, 3)
                        frm.ToolStripMenuItem4.PerformClick()
                        WaitFor(frm, "Finish")
                        ' The summary lines carry two spaces after the device number; matching is
                        ' on the whole line.
                        Assert.Contains("Device No.1  Log = 2, Success = 2, Error = 0, Skip = 0", Log(frm))
                        Assert.Contains("Device No.3  Log = 2, Success = 2, Error = 0, Skip = 0", Log(frm))
                        ' Four punches: two new logs from each selected device, sorted by time
                        ' across devices; the ZK log already flagged 0 is not taken.
                        Assert.Equal({"31 2026-12-14 07:00", "11 2026-12-14 08:01", "12 2026-12-14 08:02", "31 2026-12-14 17:00"}, Punches())
                        ' After a download every Riss log carries the flag 0, so it would not be
                        ' taken again.
                        Assert.All(DeviceLines(CStr(Riss(4)), CInt(Riss(5)), "log"), Sub(l) Assert.EndsWith(",0", l))
                        ' Without delete after download, all three ZK logs stay on the device.
                        Assert.Equal(3, DeviceLines(CStr(Zk(4)), CInt(Zk(5)), "log").Count)
                        ' With delete after download: asked first, then the device's log is empty.
                        frm.CheckBox4.Checked = True
                        Assert.True(PremiumTime.My.Settings.DelWhenDone)
                        ' Yes is queued for the warning that every log will be deleted, checked
                        ' after the download.
                        UI.Answer(DialogResult.Yes)
                        SelectDevices(frm, 2)
                        frm.ToolStripMenuItem4.PerformClick()
                        WaitFor(frm, "Finish")
                        Assert.Contains(UI.Messages, Function(m) m.StartsWith("Program will delete all Glogs"))
                        Assert.Contains("21 2026-12-14 09:00", Punches())
                        ' With delete after download, the SBXPC device's log is empty once its one
                        ' log is stored.
                        Assert.Empty(DeviceLines(CStr(Sbxpc(4)), CInt(Sbxpc(5)), "log"))
                        frm.CheckBox4.Checked = False
                        ' All logs of 13 December from the ZK device.
                        UI.Answer(New Action(Of Form)(Sub(f)
                                                          Dim dlg = CType(f, PremiumTime.gardezo_Logfilter)
                                                          dlg.DateTimePicker1.Value = New Date(2026, 12, 13)
                                                          dlg.DateTimePicker2.Value = New Date(2026, 12, 13)
                                                          dlg.Button1.PerformClick()
                                                      End Sub))
                        SelectDevices(frm, 3)
                        ' btdownloadReccord downloads all logs within the chosen range, new or
                        ' not.
                        frm.btdownloadReccord.PerformClick()
                        WaitFor(frm, "Finish")
                        ' Only the one ZK log of that day falls in the range.
                        Assert.Contains("Device No.3  Log = 1, Success = 1, Error = 0, Skip = 0", Log(frm))
                        Assert.Equal("31 2026-12-13 17:00", Punches().First())
                        ' Six punches: the four new logs, the SBXPC log and the log from the
                        ' range.
                        Assert.Equal(6, Punches().Count)
                        ' With delete after download, a log the database refuses stays on the device.
                        File.AppendAllLines(DeviceFile(CStr(Riss(4)), CInt(Riss(5))), {"log=11,2026-12-15 08:00:00,1,0,1"})
                        ' This SQLite trigger aborts every insert into CHECKINOUT, so no
                        ' downloaded log can be stored.
                        PremiumTime.FunctionMain.SetValue("CREATE TRIGGER KeepOut BEFORE INSERT ON CHECKINOUT BEGIN SELECT RAISE(ABORT, 'full'); END")
                        frm.CheckBox4.Checked = True
                        UI.Answer(DialogResult.Yes)
                        SelectDevices(frm, 1)
                        frm.ToolStripMenuItem4.PerformClick()
                        WaitFor(frm, "Finish")
                        ' The two earlier Riss logs and the appended one all remain, so nothing is
                        ' deleted when storing fails.
                        Assert.Equal(3, DeviceLines(CStr(Riss(4)), CInt(Riss(5)), "log").Count)
                    End Sub)
    End Sub
    <Fact>
    Public Sub BrowseAndDownloadUsersWithTemplatesCardAndPassword()
        Program.Run(Sub()
                        MakeThreeDevices()
                        Program.Start()
                        Dim frm = OpenManager()
                        AddDevices(frm, Riss, Sbxpc, Zk)
                        Dim browsed As New List(Of String)
                        For Each d In {Riss, Sbxpc, Zk}
                            Connect(frm, CInt(d(0)))
                            frm.Button1.PerformClick()
                            ' The browse list's checked entries are collected for each device
                            ' before its users are downloaded.
                            browsed.AddRange(frm.CheckedListBox1.CheckedItems.Cast(Of String))
                            frm.CheckBox1.Checked = True
                            frm.Button2.PerformClick()
                            WaitForUsers(frm)
                            ' Each device's download must reach "Finish" without any "Failed"
                            ' line.
                            Assert.Contains(Log(frm), Function(l) l.Contains("Finish"))
                            Assert.DoesNotContain(Log(frm), Function(l) l.Contains("Failed"))
                            frm.btDeletemachine.PerformClick()
                        Next
                        Assert.Equal({"ID:11 Privilege:User Fp:1 Pass Enable:True", "ID:12 Privilege:S.Manager Pass Card Enable:True",
                                      "ID:21 Privilege:User Fp:4 Pass Enable:True", "ID:31 Privilege:User Card Enable:True"}, browsed)
                        ' Names are the user numbers: the device lists carry no names.
                        Assert.Equal({"11 11  1111 User", "12 12 0012345678 1212 S.Manager"}, DbUsers(1))
                        ' Only finger 0 of user 11 has a template, stored as the hex from the
                        ' device file.
                        Assert.Equal({"0:0A0B0C"}, DbFingers(1, 11))
                        Assert.Equal({"21 21  2121 User"}, DbUsers(2))
                        Assert.Equal({"31 31 555  User"}, DbUsers(3))
                    End Sub)
    End Sub
    <Fact>
    Public Sub ClearUsersThenUploadFingersPasswordsAndNames()
        Program.Run(Sub()
                        MakeThreeDevices()
                        Program.Start()
                        Dim frm = OpenManager()
                        AddDevices(frm, Sbxpc)
                        ' The database now holds user 21 with its template and password.
                        DownloadUsers(frm, 2)
                        ' Delete All User: OK, then a wrong code is refused, then the right one.
                        UI.Answer(DialogResult.OK, New Action(Of Form)(Sub(f)
                                                                           Dim dlg = CType(f, PremiumTime.Gardezo_ConfirmPass)
                                                                           f.BeginInvoke(New Action(Sub()
                                                                                                        dlg.txtpass.Text = "x"
                                                                                                        dlg.btok.PerformClick()
                                                                                                        TypeCode(dlg)
                                                                                                    End Sub))
                                                                       End Sub))
                        ' Page 2 of TabControl1 holds the clearing buttons.
                        frm.TabControl1.SelectedIndex = 2
                        frm.Button16.PerformClick()
                        Assert.Contains("Invalid code", UI.Messages)
                        ' Deleting all users also removes their templates from the device.
                        Assert.Empty(DeviceLines(CStr(Sbxpc(4)), CInt(Sbxpc(5)), "user"))
                        Assert.Empty(DeviceLines(CStr(Sbxpc(4)), CInt(Sbxpc(5)), "finger"))
                        ' RadioButton5 lists templates and Button9 uploads them.
                        Upload(frm, frm.RadioButton5, frm.Button9)
                        ' The SDK hands templates in its fixed-size buffer.
                        Assert.StartsWith("21,3,ABCD00", DeviceLines(CStr(Sbxpc(4)), CInt(Sbxpc(5)), "finger").Single())
                        ' RadioButton7 lists passwords and also uploads with Button9; RadioButton2
                        ' lists names and uploads with Button10.
                        Upload(frm, frm.RadioButton7, frm.Button9)
                        Upload(frm, frm.RadioButton2, frm.Button10)
                        ' The name uploaded is "21", since the downloaded name is the user's
                        ' number.
                        Assert.Equal({"21,0,1,,2121,21"}, DeviceLines(CStr(Sbxpc(4)), CInt(Sbxpc(5)), "user"))
                    End Sub)
    End Sub
    <Fact>
    Public Sub AddOneUserByHandSearchAndUpload()
        Program.Run(Sub()
                        MakeThreeDevices()
                        Program.Start()
                        Dim frm = OpenManager()
                        AddDevices(frm, Sbxpc)
                        Connect(frm, 2)
                        frm.TabControl1.SelectedIndex = 1
                        frm.RadioButton4.Checked = True
                        ' Search for a user the database does not hold.
                        frm.txtid.Value = 40
                        ' Button27 searches the database by the number in txtid.
                        frm.Button27.PerformClick()
                        Assert.Equal({"Not found information !!"}, UI.Messages)
                        UploadCustomUser(frm, 40, "Dan", "4040", "99887766")
                        ' Saving writes the user to the database for machine 2 with the chosen
                        ' User privilege.
                        Assert.Equal({"40 Dan 99887766 4040 User"}, DbUsers(2))
                        ' The device line carries number, privilege 0, enabled, card, password and
                        ' name.
                        Assert.Contains("40,0,1,99887766,4040,Dan", DeviceLines(CStr(Sbxpc(4)), CInt(Sbxpc(5)), "user"))
                        ' Searching finds it again.
                        frm.txtname.Text = ""
                        frm.Button27.PerformClick()
                        Assert.Equal("Dan", frm.txtname.Text)
                        Assert.Equal("99887766", frm.TextBox5.Text)
                        ' On the Riss model the card goes up as a card, and the password stays.
                        AddDevices(frm, Riss)
                        Connect(frm, 1)
                        UploadCustomUser(frm, 151, "Eve", "4321", "0000555502")
                        ' Only number, privilege, enabled flag, card and password are checked; the
                        ' name field is not.
                        Assert.Contains(DeviceLines(CStr(Riss(4)), CInt(Riss(5)), "user"), Function(l) l.StartsWith("151,0,1,0000555502,4321,"))
                    End Sub)
    End Sub
    <Fact>
    Public Sub DisableEnableDeleteFromDatabaseAndFromDevice()
        Program.Run(Sub()
                        MakeThreeDevices()
                        Program.Start()
                        Dim frm = OpenManager()
                        AddDevices(frm, Sbxpc)
                        DownloadUsers(frm, 2)
                        ' Disable, then enable user 21.
                        frm.Button7.PerformClick()
                        Assert.Equal({"21,0,0,,2121,Ben"}, DeviceLines(CStr(Sbxpc(4)), CInt(Sbxpc(5)), "user"))
                        ' The browse list is refreshed and shows the user as disabled.
                        Assert.Equal({"ID:21 Privilege:User Fp:4 Pass Enable:False"}, frm.CheckedListBox1.Items.Cast(Of String))
                        frm.Button8.PerformClick()
                        Assert.Equal({"21,0,1,,2121,Ben"}, DeviceLines(CStr(Sbxpc(4)), CInt(Sbxpc(5)), "user"))
                        ' Delete the password, then the finger from the database; with the last one
                        ' the user's template row goes.
                        frm.TabControl1.SelectedIndex = 1
                        ' Passwords are deleted first, then the one template; each kind lists one
                        ' checked item for user 21.
                        For Each kind In {frm.RadioButton7, frm.RadioButton5}
                            kind.Checked = True
                            kind.PerformClick()
                            Assert.Equal(1, frm.CheckedListBox2.CheckedItems.Count)
                            ' The code dialog is answered before each Button31 press, which
                            ' deletes the checked items from the database.
                            UI.Answer(TypeCode)
                            frm.Button31.PerformClick()
                            ' After each deletion the list for that kind is empty.
                            Assert.Equal(0, frm.CheckedListBox2.Items.Count)
                        Next
                        ' Both the card and the password are now empty, hence three spaces before
                        ' "User".
                        Assert.Equal({"21 21   User"}, DbUsers(2))
                        ' Deleting the last template removes the user's whole template row.
                        Assert.Equal("0", PremiumTime.FunctionMain.GetValue("SELECT COUNT(*) FROM FingerTEMPLATE"))
                        ' Delete user 21 from the device; cancelling the code asks nothing of the device.
                        frm.TabControl1.SelectedIndex = 0
                        ' Cancelling the code dialog must leave the device untouched.
                        UI.Answer(New Action(Of Form)(Sub(f) CType(f, PremiumTime.Gardezo_ConfirmPass).btcancel.PerformClick()))
                        frm.Button29.PerformClick()
                        Assert.Single(DeviceLines(CStr(Sbxpc(4)), CInt(Sbxpc(5)), "user"))
                        ' With the shown code typed in, Button29 deletes the user and the user's
                        ' templates from the device.
                        UI.Answer(TypeCode)
                        frm.Button29.PerformClick()
                        Assert.Empty(DeviceLines(CStr(Sbxpc(4)), CInt(Sbxpc(5)), "user"))
                        Assert.Empty(DeviceLines(CStr(Sbxpc(4)), CInt(Sbxpc(5)), "finger"))
                        Assert.Contains("Finish", Log(frm).Last())
                    End Sub)
    End Sub
    ' Presses a Device Information button that asks OK/Cancel and then the confirmation code.
    Private Shared Sub Confirmed(button As Button)
        ' Two answers are queued in order: OK for the question, then the shown code for the dialog
        ' that follows.
        UI.Answer(DialogResult.OK, TypeCode)
        button.PerformClick()
    End Sub

    <Fact>
    Public Sub DeviceInformationClockVerifyModeAndClearing()
        Program.Run(Sub()
                        MakeThreeDevices()
                        ' Two info lines are added for the verify mode and re-verify interval
                        ' buttons to read and write.
                        File.AppendAllLines(DeviceFile(CStr(Riss(4)), CInt(Riss(5))), {"info=13,2", "info=8,5"})
                        Program.Start()
                        Dim frm = OpenManager()
                        AddDevices(frm, Riss, Zk)
                        Connect(frm, 1)
                        frm.TabControl1.SelectedIndex = 2
                        ' Clock: the file's clock of 2020 was set on connect; read it back.
                        frm.operateTextBox.Text = ""
                        frm.Button12.PerformClick()
                        ' CDate parses the shown time in the current culture.
                        Assert.InRange(CDate(frm.operateTextBox.Text), Date.Now.AddMinutes(-1), Date.Now.AddMinutes(1))
                        ' Verify mode (one-based on the 8 series) and re-verify interval.
                        frm.Button23.PerformClick()
                        ' The stored verify mode 2 shows as index 1, and index 3 is written back
                        ' as 4.
                        Assert.Equal(1, frm.ComboBox4.SelectedIndex)
                        frm.ComboBox4.SelectedIndex = 3
                        frm.Button22.PerformClick()
                        frm.Button25.PerformClick()
                        ' The re-verify interval is read from the second info line (5) and written
                        ' back as 9.
                        Assert.Equal(5D, frm.NumericUpDown1.Value)
                        frm.NumericUpDown1.Value = 9
                        frm.Button24.PerformClick()
                        ' Sorting by length, then text, compares the two info lines regardless of
                        ' their order in the file.
                        Assert.Equal({"13,4", "8,9"}, DeviceLines(CStr(Riss(4)), CInt(Riss(5)), "info").OrderByDescending(Function(l) l.Length).ThenBy(Function(l) l))
                        ' Clearing: privileges, then attendance logs; Cancel clears nothing.
                        UI.Answer(DialogResult.Cancel)
                        ' With Cancel answered, Button15 clears no logs.
                        frm.Button15.PerformClick()
                        Assert.Equal(2, DeviceLines(CStr(Riss(4)), CInt(Riss(5)), "log").Count)
                        Confirmed(frm.Button14)
                        ' Button14 sets every user's privilege field to 0.
                        Assert.All(DeviceLines(CStr(Riss(4)), CInt(Riss(5)), "user"), Sub(u) Assert.Equal("0", u.Split(","c)(1)))
                        ' A clock whose users cannot be read reports the clearing as failed.
                        Dim saved = File.ReadAllLines(DeviceFile(CStr(Riss(4)), CInt(Riss(5))))
                        ' Without its device file the clock's users cannot be read, so clearing
                        ' privileges must report failure; the file is written back afterwards.
                        File.Delete(DeviceFile(CStr(Riss(4)), CInt(Riss(5))))
                        ' The log is cleared so the last line can only come from this attempt.
                        frm.recordListBox.Items.Clear()
                        Confirmed(frm.Button14)
                        Assert.Equal(PremiumTime.mdtext.m209, Log(frm).Last())
                        File.WriteAllLines(DeviceFile(CStr(Riss(4)), CInt(Riss(5))), saved)
                        ' Opening the tab leaves "Delete All SLog" disabled.
                        Assert.False(frm.Button5.Enabled)
                        Confirmed(frm.Button15)
                        Assert.Empty(DeviceLines(CStr(Riss(4)), CInt(Riss(5)), "log"))
                        ' Clearing logs leaves both users on the device.
                        Assert.Equal(2, DeviceLines(CStr(Riss(4)), CInt(Riss(5)), "user").Count)
                        ' Device information list (it leaves the SB100 device on SBXPCDLL).
                        frm.Button18.PerformClick()
                        ' The counts show the cleared privileges and logs: no manager and no logs,
                        ' two users, one template, one card and two passwords.
                        Assert.Equal("Manager Count=0|User Count=2|Finger Count=1|Card Count=1|Password Count=2|SLog Count=0|GLog Count=0", String.Join("|", frm.ListView2.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "=" & i.SubItems(1).Text)))
                        frm.btDeletemachine.PerformClick()
                        ' zkemkeeper: clock, re-verify interval, clear logs.
                        Connect(frm, 3)
                        frm.TabControl1.SelectedIndex = 2
                        ' The ZK device clock is read the same way; its file had no clock line
                        ' before connecting.
                        frm.Button12.PerformClick()
                        Assert.InRange(CDate(frm.operateTextBox.Text), Date.Now.AddMinutes(-1), Date.Now.AddMinutes(1))
                        ' The interval 7 is written, the field set to 0, and reading it back must
                        ' restore 7.
                        frm.NumericUpDown1.Value = 7
                        frm.Button24.PerformClick()
                        frm.NumericUpDown1.Value = 0
                        frm.Button25.PerformClick()
                        Assert.Equal(7D, frm.NumericUpDown1.Value)
                        Confirmed(frm.Button15)
                        ' Confirmed clearing empties the ZK device's log.
                        Assert.Empty(DeviceLines(CStr(Zk(4)), CInt(Zk(5)), "log"))
                    End Sub)
    End Sub
    <Fact>
    Public Sub SyncLogAlertDeleteAfterSettingsAndExportLog()
        Program.Run(Sub()
                        MakeThreeDevices()
                        Program.Start()
                        Dim frm = OpenManager()
                        AddDevices(frm, Zk)
                        ' Clock sync: an hour out of range is saved as 00.
                        frm.CheckBox3.Checked = True
                        Assert.True(PremiumTime.My.Settings.SyncEnable)
                        ' The masked text "2530" reads as 25:30; hour 25 is out of range and is
                        ' saved as hour 00, giving "00:30".
                        frm.MaskedTextBox1.Text = "2530"
                        ' Index 7 of the day combo is saved as "7".
                        frm.ComboBox6.SelectedIndex = 7
                        frm.Button34.PerformClick()
                        Assert.Equal("00:30", PremiumTime.My.Settings.SyncTime)
                        Assert.Equal("7", PremiumTime.My.Settings.SyncDay)
                        ' Saving also updates MDIParentmain's shared sync fields.
                        Assert.True(PremiumTime.MDIParentmain.SyncEnable)
                        Assert.Equal("00:30", PremiumTime.MDIParentmain.SyncTime.ToString("HH:mm"))
                        frm.CheckBox3.Checked = False
                        Assert.False(PremiumTime.My.Settings.SyncEnable)
                        Assert.False(frm.Button34.Enabled)
                        ' Log alert and delete after download.
                        frm.ComboBox7.SelectedIndex = 2
                        Assert.Equal(60, PremiumTime.My.Settings.LogAlert)
                        frm.CheckBox4.Checked = True
                        Assert.True(PremiumTime.My.Settings.DelWhenDone)
                        ' Answering No to the delete-after warning downloads nothing.
                        UI.Answer(DialogResult.No)
                        SelectDevices(frm, 3)
                        frm.ToolStripMenuItem4.PerformClick()
                        ' No "Finish" is expected here, so a fixed pause replaces WaitFor.
                        UI.Pump(500)
                        Assert.Empty(Punches())
                        ' All three ZK logs stay on the device.
                        Assert.Equal(3, DeviceLines(CStr(Zk(4)), CInt(Zk(5)), "log").Count)
                        ' Save the activity log of a connect to a file.
                        Connect(frm, 3)
                        ' The activity log is exported to a file in the current directory.
                        Dim path = IO.Path.Combine(Environment.CurrentDirectory, "activity.txt")
                        ' Mono's file dialog: type the name, press Save.
                        UI.Answer(New Action(Of Form)(Sub(f)
                                                          Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
                                                          Dim dlgType = GetType(FileDialog)
                                                          ' GetField returns Nothing on a FileDialog without
                                                          ' these private fields, and GetValue would then
                                                          ' throw.
                                                          CType(dlgType.GetField("fileNameComboBox", flags).GetValue(frm.SaveFileDialog1), Control).Text = path
                                                          CType(dlgType.GetField("openSaveButton", flags).GetValue(frm.SaveFileDialog1), Button).PerformClick()
                                                      End Sub))
                        ' Button33 opens SaveFileDialog1 and writes the log to the chosen file.
                        frm.Button33.PerformClick()
                        Dim lines = File.ReadAllLines(path)
                        ' The file starts with the connect's log lines and ends with an export
                        ' line.
                        Assert.Equal({"Connecting ...", "Connected !!"}, lines.Take(2))
                        Assert.StartsWith("Date Export : ", lines.Last())
                    End Sub)
    End Sub
End Class
