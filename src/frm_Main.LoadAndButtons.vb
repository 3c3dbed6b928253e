' Handles the main form's startup and the buttons that drive the attendance devices: picking and
' connecting a machine, downloading users, logs and log images, clearing device data, and reading
' or setting the device clock. The edit-machine handler connects to a device and stores the shared
' state that every later handler reads: Serie, SB100, StringConnection and SerieFunction.strConn.
' Each device operation picks a wrapper (OCXFWATTEND, OCXSBXPC, Dll, F63Dll, FaceDll, S_VL or ZK)
' by matching substrings of Serie and then checking the F63 and SB100 flags. Short operations run
' inline between BusyFunction and IdleFunction. Long transfers start on the shared thread field T,
' and their UI updates go back through the two Invoke helpers.
Imports System.Data.OleDb
Imports System.Threading
Imports System.Windows.Forms
Imports System.Net
Imports Newtonsoft.Json


Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds a batch of rows to a ListView from any thread and scrolls so the newest row is visible.
    ''' </summary>
    Private Sub SetAllTextListBoxs(ByVal listlog As ListViewItem(), ByVal obj As ListView)
        ' When called from a worker thread such as T, the method wraps itself in a
        ' SetAllTextListBox delegate and runs again on the UI thread through Me.Invoke, which
        ' waits until the UI thread has run it.
        If obj.InvokeRequired Then
            Dim d As New SetAllTextListBox(AddressOf SetAllTextListBoxs)
            Me.Invoke(d, New Object() {listlog, obj})
        Else
            obj.Items.AddRange(listlog)
            ' Uses the count after AddRange, so the view scrolls to the last row just added.
            obj.EnsureVisible(obj.Items.Count - 1)
        End If
    End Sub
    ''' <summary>
    ''' Enables or disables a control from any thread, using the same Invoke pattern as
    ''' SetAllTextListBoxs.
    ''' </summary>
    Private Sub SetEnableObjs(ByVal Status As Boolean, ByVal obj As Control)

        If obj.InvokeRequired Then
            Dim d As New SetEnableObj(AddressOf SetEnableObjs)
            Me.Invoke(d, New Object() {Status, obj})
        Else
            obj.Enabled = Status
        End If
    End Sub
    Private Sub frm_Main_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub
    ''' <summary>
    ''' Runs when the form loads. It sets the form's position and the menu text, disables the device
    ''' buttons until a machine is connected, makes sure the palm template table exists, and fills
    ''' the device list.
    ''' </summary>
    Private Sub frm_Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Errors from placing the form are ignored, so the rest of the load still runs.
        Try
            Me.Top = 0
            Me.Left = 0
            Me.Dock = DockStyle.Fill
        Catch ex As Exception

        End Try
        MenuText()
        DisableButton()
        ChkSyncTime()
        If MDIParentmain.ConnectDB() Then
            Dim sqlc As String
            ' IsTableExist is checked first, so the CREATE TABLE runs only on a database that has
            ' no FPalmTEMPLATE table.
            If IsTableExist("FPalmTEMPLATE") Then
            Else
                ' Access DDL: an AUTOINCREMENT primary key, a numeric UMS_ID, and two OLEOBJECT
                ' columns that hold binary template data. The result of CreateTableInAccess is not
                ' acted on.
                sqlc = "CREATE TABLE FPalmTEMPLATE (ID AUTOINCREMENT PRIMARY KEY," &
                            " UMS_ID NUMBER, " &
                            "Palm_TEMPLATE0 OLEOBJECT, " &
                            "Palm_TEMPLATE1 OLEOBJECT)"
                If CreateTableInAccess(sqlc) Then
                End If
            End If
            ' Runs while the database connection from ConnectDB is still open.
            GetDeviceList()
        Else
            ' If the database cannot be opened, the buttons that add, edit or download machines
            ' are disabled, because they need the stored device list.
            btAddmachine.Enabled = False
            btEditmachine.Enabled = False
            btdownload.Enabled = False
            ToolStripButton10.Enabled = False
        End If
        ' Runs on both paths, so the connection opened by ConnectDB is always closed.
        MDIParentmain.DisConnectDB()

        Wait.LB = recordListBox
        ' set alert box
        Dim alertText = My.Settings.LogAlert & "%"
        ComboBox7.Text = alertText
        ' DelWhenDone is also read by both log-download handlers to decide whether to ask for
        ' confirmation first.
        CheckBox4.Checked = My.Settings.DelWhenDone
    End Sub

    ''' <summary>
    ''' Opens the add-device dialog modally. The device list is reloaded only when the dialog
    ''' returns Cancel, and any error is ignored.
    ''' </summary>
    Private Sub btAddmachine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddmachine.Click
        Try
            Dim addDevice As New gardezo_Device
            If addDevice.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                GetDeviceList()
                MDIParentmain.DisConnectDB()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Connects to the one machine selected in ListView1 and loads its state into the form. If more
    ''' than one row is selected, it returns without doing anything.
    ''' </summary>
    Private Sub btEditmachine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEditmachine.Click
        Try
            If ListView1.SelectedItems.Count > 1 Then
                Exit Sub
            End If
            SetTextListBoxs(mdtext.m192 & " ...", recordListBox)
            ' The returned array is indexed by position. Index 0 is the machine number (it is
            ' matched against the list text), 2 is the model, 3 is the connection type, 4 is the
            ' address and 6 is the password.
            Dim strMachine = GetStringConnFromListview()
            Dim connOk As Boolean = False
            Dim item As ListViewItem
            ' Nothing means no machine was resolved, so there is nothing to connect.
            If strMachine Is Nothing Then

            Else
                ' A DNS entry is resolved to an IP address before connecting, so the connect step
                ' always receives the address in field 4.
                If strMachine(3) = "DNS" Then
                    strMachine(4) = URLToIP(strMachine(4))
                End If
                ' The password is read from storage by machine number, not taken from the list
                ' row.
                strMachine(6) = GetDvPassword(strMachine(0))
                ' Serie, SerieFunction.strConn and SB100 are set before Connecting. Every later
                ' handler branches on these globals. SB100 is True only when GetConnectionModel
                ' returns 4.
                Serie = GetSeries(strMachine(2))
                SerieFunction.strConn = strMachine
                SB100 = (GetConnectionModel(strMachine(2)) = 4)
                ' On success, the array is kept in StringConnection for the disconnect and
                ' door-access handlers. The controls that depend on the model are then enabled and
                ' reset.
                If Connecting(strMachine) Then
                    statusConn = True
                    StringConnection = strMachine
                    GetDeviceInfo(strMachine)
                    ComboBox1.SelectedIndex = 0
                    CheckListBoxAllChecked(CheckedListBox2)
                    EnableButton(strMachine(2))
                    SetComboboxVerify()
                    SetComboboxPrivilege()
                    ComboBox5.SelectedIndex = 0
                    ComboBox3.Text = strMachine(0)
                    recordListBox.Items.Add(mdtext.m194 & " !!")
                    ' Right after connecting, the device clock is set from this PC through the
                    ' set-time handler.
                    Call Button13_Click(Button13, e)
                    For Each item In ListView1.Items
                        If item.Text = strMachine(0) Then
                            ' Column 8 of the machine's row shows connection status. The
                            ' disconnect handler clears it again.
                            item.SubItems(8).Text = mdtext.m40
                            Exit Sub
                        End If
                    Next
                Else
                    SetTextListBoxs(mdtext.m211, recordListBox)
                End If
            End If
        Catch ex As Exception
            ' The exception text is added to the failure message so the cause shows in the log
            ' list.
            SetTextListBoxs(mdtext.m211 & " " & ex.Message, recordListBox)
        End Try
        MDIParentmain.DisConnectDB()
    End Sub

    ''' <summary>
    ''' Disconnects the current device and resets the form. The worker thread in T is aborted first,
    ''' so no transfer is still using the connection while it is closed.
    ''' </summary>
    Private Sub btDeletemachine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDeletemachine.Click
        Dim item As ListViewItem
        If Not T Is Nothing Then
            T.Abort()
        End If
        ' The digit markers are tested first. A Serie that contains "2" takes this branch even if
        ' it also contains one of the family names tested below.
        If Serie.Contains("8") Or Serie.Contains("2") Or Serie.Contains("1") Then
            ' SB100 devices are connected through Dll, and the others in this group through
            ' OCXSBXPC, so the same wrapper that opened the connection is the one that closes it.
            If SB100 Then
                Dll.IdleDevice()
                Dll.Disconnection()
            Else
                OCXSBXPC.IdleDevice()
                OCXSBXPC.Disconnection()
            End If
        ElseIf Not (Serie.Contains("FaceScan") Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Or Serie.Contains("Other")) Then
            OCXFWATTEND.IdleDevice()
            OCXFWATTEND.Disconnection("1")
        ElseIf Serie.Contains("FaceScan") Then
            ' On F63 devices the two text boxes and three buttons are cleared and re-enabled,
            ' ready for the next session.
            If F63 Then
                F63Dll.IdleDevice()
                F63Dll.Disconnection()
                TextBox4.Clear()
                TextBox5.Clear()
                TextBox4.Enabled = True
                TextBox5.Enabled = True
                Button7.Enabled = True
                Button8.Enabled = True
                Button5.Enabled = True
            Else
                FaceDll.IdleDevice()
                FaceDll.Disconnection()
            End If
        ElseIf Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
            ' "Series S-VL" also contains "Series S", so it has to be tested inside this branch
            ' before F63Dll is used.
            If Serie.Contains("Series S-VL") Then
                S_VL.Disconnection()
            Else
                F63Dll.IdleDevice()
                F63Dll.Disconnection()
            End If
        ElseIf Serie.Contains("Other") Then
            ZK.Disconnection()
        End If
        ' The status, buttons, fields and StartBrowser flag are reset the same way whichever
        ' wrapper was used.
        statusConn = False
        DisableButton()
        ClearTxT()
        StartBrowser = False

        For Each item In ListView1.Items
            ' The row is found by the machine number saved when the connection was made, and only
            ' its status column is cleared.
            If item.Text = StringConnection(0) Then
                item.SubItems(8).Text = ""
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Reads the user list from the connected device on the UI thread. The three group boxes are
    ''' locked while it runs.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Cursor.Current = Cursors.WaitCursor

        BusyFunction()
        SetEnableObjs(False, GroupBox6)
        SetEnableObjs(False, GroupBox7)
        SetEnableObjs(False, GroupBox8)

        ' On failure, the user selection and download controls stay disabled, so no action can run
        ' on an empty list.
        If Not GetUserList() Then
            CheckBox1.Enabled = False
            GroupBox8.Enabled = False
            Button3.Enabled = False
            Button6.Enabled = False
            Button2.Enabled = False
        Else
            ' On SB100 devices GroupBox8 is left disabled even after a successful read.
            If SB100 Then
                GroupBox8.Enabled = False
            Else
                GroupBox8.Enabled = True
            End If
            ' GroupBox7 is enabled only on success, while GroupBox6 is re-enabled below either
            ' way.
            StartBrowser = True 'for listview autoupdate
            CheckBox1.Enabled = True
            Button2.Enabled = True
            Button3.Enabled = True
            Button4.Enabled = False
            Button6.Enabled = True
            GroupBox7.Enabled = True
        End If

        IdleFunction()
        ' Every listed user starts checked.
        CheckListBoxAllChecked(CheckedListBox1)

        SetEnableObjs(True, GroupBox6)
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Downloads fingerprint, password and card data on a background thread. T is replaced, so the
    ''' disconnect handler can abort only the most recent worker.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ''User Info :: FingerID , Name
        recordListBox.Items.Clear()
        SetHeadListBox("Fp")
        T = New Thread(AddressOf DowFpPassCard)
        T.Start()
    End Sub

    ''' <summary>
    ''' Downloads new logs from all devices chosen in the list, on a background thread.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Try
            recordListBox.Items.Clear()
            Dim OK As Boolean = True
            ' When DelWhenDone is on, the user must confirm first, because the logs on the device
            ' are deleted after the download.
            If My.Settings.DelWhenDone Then
                Dim ans = MsgBox("Program will delete all Glogs when download logs complete." & Environment.NewLine & _
                                 "Do you want to continue?", MsgBoxStyle.YesNo)
                ' The first "=" assigns and the second compares, so OK is True only when the user
                ' answers Yes.
                OK = ans = MsgBoxResult.Yes
            End If
            'ตั้ง  Delete Glogs When done >> if  No continue to donwload
            If OK Then
                SetHeadListBox("Log")
                ListSelectDV.Clear()
                ' The target list is rebuilt from the current selection before the thread starts,
                ' and the thread reads it as ListSelectDV.
                ListSelectDV = GetStringConnFromListviewALL()
                T = New Thread(AddressOf StartDownloadLogAllNew)
                ' "New" is passed as the thread argument to StartDownloadLogAllNew.
                T.Start("New")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the new-log download, but it first asks for a date range. FStart and FStop are
    ''' taken from the filter dialog whatever way it was closed.
    ''' </summary>
    Private Sub btdownloadReccord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btdownloadReccord.Click
        Try
            Dim dlFilter As New gardezo_Logfilter
            dlFilter.ShowDialog()
            FStart = dlFilter.FStart
            FStop = dlFilter.FStop
            recordListBox.Items.Clear()

            Dim OK As Boolean = True
            If My.Settings.DelWhenDone Then
                Dim ans = MsgBox("Program will delete all Glogs when download logs complete." & Environment.NewLine & _
                                 "Do you want to continue?", MsgBoxStyle.YesNo)
                OK = ans = MsgBoxResult.Yes
            End If
            'ตั้ง  Delete Glogs When done >> if  No continue to donwload
            If OK Then
                SetHeadListBox("Log")
                ListSelectDV.Clear()
                ListSelectDV = GetStringConnFromListviewALL()
                T = New Thread(AddressOf StartDownloadLogAll)
                ' "All" is passed to StartDownloadLogAll, which reads the FStart and FStop range
                ' set above.
                T.Start("All")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Opens the door-access dialog for the connected machine. The machine number comes from
    ''' StringConnection(0) and must be numeric for CInt. Any error is ignored.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            BusyFunction()
            Dim access As New gardezo_AccDoor
            access.MachineNumber = CInt(StringConnection(0))
            access.Series = Serie
            access.ShowDialog()
            IdleFunction()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Uploads fingerprint, password and card data on the shared worker thread T.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        recordListBox.Items.Clear()
        SetHeadListBox("Up")
        T = New Thread(AddressOf UploadFpPassCard)
        T.Start()
    End Sub
    ''' <summary>
    ''' Loads the list of users to upload only when the second tab page has focus.
    ''' </summary>
    Private Sub TabControl1_TabIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.TabIndexChanged
        If TabControl1.TabPages.Item(1).Focused Then
            GetUserUploadList()
        End If 'user for upload
    End Sub

    ''' <summary>
    ''' Loads the list of log images into CheckedListBox1. On success it disables the user-download
    ''' controls, so Button4 and Button2 never both work on that list.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        CheckedListBox1.Items.Clear()
        BusyFunction()
        If GetLogImageList() Then
            GroupBox7.Enabled = True
            Button4.Enabled = True
            Button2.Enabled = False
            GroupBox8.Enabled = False
            CheckBox1.Enabled = False
        Else
            Button4.Enabled = False
        End If
        IdleFunction()
        CheckListBoxAllChecked(CheckedListBox1)
    End Sub
    ''' <summary>
    ''' Downloads the checked log images on the shared worker thread.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        recordListBox.Items.Clear()
        SetHeadListBox("LogImage")
        T = New Thread(AddressOf DowLogImage)
        T.Start()
    End Sub
    ''' <summary>
    ''' Passes the downloaded image array and the number of listed images to a modeless viewer.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Dim logImageForm As New gardezo_LogImage
        logImageForm.arrImage = arrImage
        logImageForm.CountArr = CheckedListBox1.Items.Count
        logImageForm.Show()
    End Sub
    ''' <summary>
    ''' Reads the device clock into operateTextBox. Here "6" is tested first, then the face and S
    ''' families, then "Other", and everything else goes to the SB100/OCXSBXPC branch.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        BusyFunction()
        If Serie.Contains("6") Then
            operateTextBox.Text = OCXFWATTEND.GetMachineTime
        ElseIf Serie.Contains("FaceScan") Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
            ' For S-VL, the device clock is set from this PC and the PC time is shown. The nested
            ' handler runs its own BusyFunction/IdleFunction pair before this one's IdleFunction.
            If Serie.Contains("Series S-VL") Then
                Button13_Click(sender, e)
                operateTextBox.Text = DateTime.Now
            ElseIf F63 Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                operateTextBox.Text = F63Dll.GetMachineTime
            Else
                operateTextBox.Text = FaceDll.GetMachineTime
            End If
        ElseIf (Serie.Contains("Other")) Then
            operateTextBox.Text = ZK.GetMachineTime
        Else
            If SB100 Then
                ' The same Dll call reads or writes the clock depending on its "Get" or "Set"
                ' argument.
                operateTextBox.Text = Dll.GetSetMachineTime("Get")

            Else
                operateTextBox.Text = OCXSBXPC.GetMachineTime
            End If
        End If
        IdleFunction()
    End Sub
    ''' <summary>
    ''' Sets the device clock and shows the result in operateTextBox. It uses the same branches as
    ''' the read handler, and the edit-machine handler also calls it right after connecting.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        BusyFunction()
        If Serie.Contains("6") Then
            operateTextBox.Text = OCXFWATTEND.SetMachineTime()
        ElseIf Serie.Contains("FaceScan") Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
            If Serie.Contains("Series S-VL") Then
                operateTextBox.Text = S_VL.SetMachineTime()
            ElseIf F63 Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                operateTextBox.Text = F63Dll.SetMachineTime()
            Else
                operateTextBox.Text = FaceDll.SetMachineTime()
            End If
        ElseIf (Serie.Contains("Other")) Then
            operateTextBox.Text = ZK.SetMachineTime()
        Else
            If SB100 Then
                operateTextBox.Text = Dll.GetSetMachineTime("Set")

            Else
                operateTextBox.Text = OCXSBXPC.SetMachineTime()
            End If
        End If
        IdleFunction()
    End Sub

    ''' <summary>
    ''' Clears one log type on the device after two checks: a confirmation box, then
    ''' CheckBeforeDelete. Each branch writes m210 to the log list on success and m209 on failure.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim ck As Boolean = MsgBox(mdtext.m491, MsgBoxStyle.OkCancel) = MsgBoxResult.Ok
        If ck Then
            ck = CheckBeforeDelete()
            If ck Then
                SetTextListBoxs(mdtext.m449 & " ...", recordListBox)
                BusyFunction()
                If Serie.Contains("6") Then
                    ck = OCXFWATTEND.ClearSLog()
                    If ck Then
                        SetTextListBoxs(mdtext.m210, recordListBox)
                    Else
                        SetTextListBoxs(mdtext.m209, recordListBox)
                    End If
                ElseIf Serie.Contains("FaceScan") Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                    If F63 Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                        Dim ck1 = F63Dll.ClearSLog()
                        If ck1 Then
                            SetTextListBoxs(mdtext.m210, recordListBox)
                        Else
                            SetTextListBoxs(mdtext.m209, recordListBox)
                        End If
                    Else
                        Dim ck1 = FaceDll.ClearSLog()
                        If ck1 Then
                            SetTextListBoxs(mdtext.m210, recordListBox)
                        Else
                            SetTextListBoxs(mdtext.m209, recordListBox)
                        End If
                    End If
                Else
                    If SB100 Then
                        ck = Dll.ClearSLog
                        If ck Then
                            SetTextListBoxs(mdtext.m210, recordListBox)
                        Else
                            SetTextListBoxs(mdtext.m209, recordListBox)
                        End If
                    Else
                        Dim ck1 = OCXSBXPC.ClearSLog()
                        If ck1 Then
                            SetTextListBoxs(mdtext.m210, recordListBox)
                        Else
                            SetTextListBoxs(mdtext.m209, recordListBox)
                        End If
                    End If
                End If
                IdleFunction()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the device logs after the same two checks. Only success is written to the log list; a
    ''' failed clear writes nothing.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Dim ck As Boolean = MsgBox(mdtext.m492, MsgBoxStyle.OkCancel) = MsgBoxResult.Ok
        If ck Then
            ck = CheckBeforeDelete()
            If ck Then
                SetTextListBoxs(mdtext.m450 & " ...", recordListBox)
                BusyFunction()
                If Serie.Contains("6") Then
                    If OCXFWATTEND.ClearGLog() Then
                        SetTextListBoxs(mdtext.m210, recordListBox)
                    End If
                ElseIf Serie.Contains("FaceScan") Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                    If Serie.Contains("Series S-VL") Then
                        If S_VL.ClearLog() Then
                            SetTextListBoxs(mdtext.m210, recordListBox)
                        End If
                    ElseIf F63 Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                        If F63Dll.ClearGLog() Then
                            SetTextListBoxs(mdtext.m210, recordListBox)
                        End If
                    Else
                        If FaceDll.ClearGLog() Then
                            SetTextListBoxs(mdtext.m210, recordListBox)
                        End If
                    End If
                ElseIf (Serie.Contains("Other")) Then
                    If ZK.ClearGLog() Then
                        SetTextListBoxs(mdtext.m210, recordListBox)
                    End If
                Else
                    If SB100 Then
                        If Dll.ClearGLog Then
                            SetTextListBoxs(mdtext.m210, recordListBox)
                        End If
                    Else
                        If OCXSBXPC.ClearGLog() Then
                            SetTextListBoxs(mdtext.m210, recordListBox)
                        End If
                    End If
                End If
                IdleFunction()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the users on the device after the same two checks. S-VL devices delete users one at a
    ''' time, taking the IDs from the loaded user list.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Dim ck As Boolean = MsgBox(mdtext.m493, MsgBoxStyle.OkCancel) = MsgBoxResult.Ok
        If ck Then
            ck = CheckBeforeDelete()
            If ck Then
                SetTextListBoxs(mdtext.m451 & " ...", recordListBox)
                BusyFunction()
                If Serie.Contains("6") Then
                    ck = OCXFWATTEND.ClearUser
                    If ck Then
                        SetTextListBoxs(mdtext.m210, recordListBox)
                    End If
                ElseIf Serie.Contains("FaceScan") Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                    If Serie.Contains("Series S-VL") Then
                        ' S-VL needs the user list loaded first. With an empty list it shows a
                        ' message, logs failure and returns after calling IdleFunction itself.
                        If CheckedListBox1.Items.Count = 0 Then
                            MsgBox("กรุณาสอบถามข้อมูลผู้ใช้ก่อน", MsgBoxStyle.Critical, HeaderMsg)
                            SetTextListBoxs(mdtext.m209, recordListBox)
                            IdleFunction()
                            Return
                        End If
                        Dim strArr() As String

                        Dim idNum As String
                        Dim allOk As Boolean = True
                        Dim a_Text As String
                        Dim strParts() As String
                        ' Every listed item is deleted, checked or not. An item such as "ID:15
                        ' Name" gives "ID:15" from the first space-separated part, then "15" after
                        ' the colon, so DeleteUser(15) is called.
                        For Each a_Text In CheckedListBox1.Items
                            Dim strTemp1 As String = mdtext.m209
                            strParts = a_Text.Split(CChar(" "))
                            strArr = strParts(0).Split(CChar(":"))
                            idNum = strArr(1)
                            ' The result of each delete is collected, so the failure message
                            ' below is written if any delete fails.
                            ck = S_VL.DeleteUser(CInt(idNum))

                            If ck Then
                            Else
                                allOk = False
                            End If
                        Next
                        ' One failed delete is enough to log m209 for the whole batch.
                        If allOk Then
                            SetTextListBoxs(mdtext.m210, recordListBox)
                        Else
                            SetTextListBoxs(mdtext.m209, recordListBox)
                        End If
                    ElseIf F63 Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                        Dim h = F63Dll.ClearUser
                        If h Then
                            SetTextListBoxs(mdtext.m210, recordListBox)
                        End If
                    Else
                        Dim h = FaceDll.ClearUser
                        If h Then
                            SetTextListBoxs(mdtext.m210, recordListBox)
                        End If
                    End If
                ElseIf (Serie.Contains("Other")) Then
                    If ZK.ClearUser Then
                        SetTextListBoxs(mdtext.m210, recordListBox)
                    End If
                Else
                    If SB100 Then
                        If Dll.ClearUser Then
                            SetTextListBoxs(mdtext.m210, recordListBox)
                        End If
                    Else
                        If OCXSBXPC.ClearUser Then
                            SetTextListBoxs(mdtext.m210, recordListBox)
                        End If
                    End If
                End If
                IdleFunction()
                ' The list is cleared afterwards because the users it showed may no longer be on
                ' the device.
                CheckedListBox1.Items.Clear()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the privileges of all users after the same two checks, logging m210 on success and
    ''' m209 on failure.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Dim ck As Boolean = MsgBox(mdtext.m494, MsgBoxStyle.OkCancel) = MsgBoxResult.Ok
        If ck Then
            ck = CheckBeforeDelete()
            If ck Then
                SetTextListBoxs(mdtext.m452 & " ...", recordListBox)
                BusyFunction()
                If Serie.Contains("6") Then
                    ck = OCXFWATTEND.ClearAllPrivilage
                    If ck Then
                        SetTextListBoxs(mdtext.m210, recordListBox)
                    Else
                        SetTextListBoxs(mdtext.m209, recordListBox)
                    End If
                ElseIf Serie.Contains("FaceScan") Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                    If Serie.Contains("Series S-VL") Then
                        Dim ck1 = S_VL.ClearAllPrivilage
                        If ck1 Then
                            SetTextListBoxs(mdtext.m210, recordListBox)
                        Else
                            SetTextListBoxs(mdtext.m209, recordListBox)
                        End If
                    ElseIf F63 Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                        Dim ck1 = F63Dll.ClearAllPrivilage
                        If ck1 Then
                            SetTextListBoxs(mdtext.m210, recordListBox)
                        Else
                            SetTextListBoxs(mdtext.m209, recordListBox)
                        End If
                    Else
                        Dim ck1 = FaceDll.ClearAllPrivilage
                        If ck1 Then
                            SetTextListBoxs(mdtext.m210, recordListBox)
                        Else
                            SetTextListBoxs(mdtext.m209, recordListBox)
                        End If
                    End If
                ElseIf (Serie.Contains("Other")) Then
                    If ZK.ClearAllPrivilage Then
                        SetTextListBoxs(mdtext.m210, recordListBox)
                    Else
                        SetTextListBoxs(mdtext.m209, recordListBox)
                    End If
                Else
                    If SB100 Then
                        If Dll.ClearAllPrivilage Then
                            SetTextListBoxs(mdtext.m210, recordListBox)
                        Else
                            SetTextListBoxs(mdtext.m209, recordListBox)
                        End If
                    Else
                        ' For OCXSBXPC, all user IDs are fetched first and passed in, so each of
                        ' them can be cleared.
                        Dim getUser As List(Of SerieFunction.USERINFO) = OCXSBXPC.GetAllUserID()
                        If OCXSBXPC.ClearAllPrivilage(getUser) Then
                            SetTextListBoxs(mdtext.m210, recordListBox)
                        Else
                            SetTextListBoxs(mdtext.m209, recordListBox)
                        End If
                    End If
                End If
                IdleFunction()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uploads face data on the shared worker thread with the argument "L". BusyFunction is called
    ''' before the thread starts.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        recordListBox.Items.Clear()
        SetHeadListBox("UpName")
        BusyFunction()
        T = New Thread(AddressOf UploadFaceData)
        T.Start("L")


    End Sub

    ''' <summary>
    ''' Enables the checked users on the device, then reloads the list so it shows their new state,
    ''' with every user checked again.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        recordListBox.Items.Clear()
        SetHeadListBox("")
        BusyFunction()
        SetEnableUser()
        GetUserList()
        IdleFunction()
        CheckListBoxAllChecked(CheckedListBox1)
    End Sub

    ''' <summary>
    ''' Disables the checked users, then reloads and rechecks the list the same way as Button8.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        recordListBox.Items.Clear()
        SetHeadListBox("")
        BusyFunction()
        SetDisableUser()
        GetUserList()
        IdleFunction()
        CheckListBoxAllChecked(CheckedListBox1)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        CheckListBoxAllChecked(CheckedListBox1)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        CheckListBoxAllUnChecked(CheckedListBox1)
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        CheckListBoxAllChecked(CheckedListBox2)
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        CheckListBoxAllUnChecked(CheckedListBox2)
    End Sub

    ''' <summary>
    ''' Reads one device setting into ComboBox4's selected index. "2" is tested before "8", so a
    ''' Serie containing both takes the first path.
    ''' </summary>
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        BusyFunction()
        If Serie.Contains("2") Or Serie.Contains("8") Then
            If Serie.Contains("2") Then
                ComboBox4.SelectedIndex = OCXSBXPC.GetDeviceInfo(13)
            Else
                ' On SB100 devices the value is read through OCXSBXPC. The Dll connection is
                ' dropped for the read and restored afterwards, so the open connection is the same
                ' before and after.
                If SB100 Then
                    Dll.Disconnection()
                    OCXSBXPC.Connection()
                End If
                ' On "8" devices the value is shifted down by one to give the list index: a device
                ' value of 3 selects index 2.
                ComboBox4.SelectedIndex = OCXSBXPC.GetDeviceInfo(13) - 1
                If SB100 Then
                    OCXSBXPC.Disconnection()
                    Dll.Connection()
                End If
            End If
        ElseIf Serie.Contains("6") Then
            ComboBox4.SelectedIndex = OCXFWATTEND.GetDeviceInfo(11)
        ElseIf Serie.Contains("FaceScan") Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
            If Serie.Contains("Series S-VL") Then
                Dim vlInfo = New List(Of String)
                vlInfo = S_VL.GetDeviceSetting
                ' If GetDeviceSetting returns Nothing, the selection is left as it was; otherwise
                ' the list's second item is used as the index.
                If Not vlInfo Is Nothing Then
                    ComboBox4.SelectedIndex = vlInfo.Item(1)
                End If
            ElseIf F63 Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                ComboBox4.SelectedIndex = F63Dll.GetDeviceInfo(24)
            Else
                ComboBox4.SelectedIndex = FaceDll.GetDeviceInfo(7)
            End If
        End If
        IdleFunction()
    End Sub

End Class
