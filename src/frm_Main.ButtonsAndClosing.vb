' Event handlers on the main form that read and write device settings, look up a user profile,
' save and upload one user's credentials, delete checked upload entries from the database, and
' shut device connections when the form closes. Handlers that talk to a device pick a driver
' object by testing substrings of Serie, so the order of the If/ElseIf tests decides which driver
' wins when a series string matches several tests. Device work is wrapped between BusyFunction and
' IdleFunction, and results are written as lines into recordListBox through SetTextListBoxs.
Imports Riss.Devices

Partial Public Class frm_Main
    Inherits Form

    ''' <summary>
    ''' Writes ComboBox4's selection to the device. The setting key and value depend on the driver:
    ''' key 13 with the raw index, key 13 with index plus one, key 11, or the "mode" setting on
    ''' S-VL. For example, index 0 is sent as 0 to the "2"/"1" family but as 1 to the "8" family.
    ''' FaceScan deliberately sends nothing.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button22.Click
        SetTextListBoxs(mdtext.m215 & " " & mdtext.m445 & " ...", recordListBox)
        BusyFunction()
        If (Serie.Contains("2") Or Serie.Contains("8") Or Serie.Contains("1")) Then
            ' The outer test admitted "2", "8" or "1"; this inner test separates out "2"/"1", so
            ' the Else branch only runs for series matched by "8" alone.
            If (Serie.Contains("2") Or Serie.Contains("1")) Then
                If OCXSBXPC.SetDeviceInfo(13, ComboBox4.SelectedIndex) Then SetTextListBoxs(mdtext.m210, recordListBox)
            Else
                ' On SB100 devices the Dll connection is dropped and OCXSBXPC connected just for
                ' this call, then swapped back after it, so the rest of the form finds Dll
                ' connected again.
                If SerieFunction.SB100 Then
                    Dll.Disconnection()
                    OCXSBXPC.Connection()
                End If
                If OCXSBXPC.SetDeviceInfo(13, ComboBox4.SelectedIndex + 1) Then SetTextListBoxs(mdtext.m210, recordListBox)
                If SerieFunction.SB100 Then
                    OCXSBXPC.Disconnection()
                    Dll.Connection()
                End If
            End If
        ElseIf Serie.Contains("6") Then
            If OCXFWATTEND.SetDeviceInfo(11, ComboBox4.SelectedIndex) Then SetTextListBoxs(mdtext.m210, recordListBox)
        ElseIf Serie.Contains("FaceScan") Then

        ElseIf Serie.Contains("Series S-VL") Then
            If S_VL.SetDeviceSetting("mode", ComboBox4.SelectedIndex) Then SetTextListBoxs(mdtext.m210, recordListBox)
        End If
        IdleFunction()
    End Sub

    ''' <summary>
    ''' Reads the device's interval setting into NumericUpDown1. Key 8 is used for OCXSBXPC, F63Dll,
    ''' ZK and OCXFWATTEND, key 7 for FaceDll, and S-VL returns a list whose first item is taken.
    ''' The returned value must lie within the control's Minimum..Maximum range, or assigning Value
    ''' throws.
    ''' </summary>
    Private Sub Button25_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button25.Click

        BusyFunction()
        If Serie.Contains("8") Or Serie.Contains("2") Then

            If SerieFunction.SB100 Then
                Dll.Disconnection()
                OCXSBXPC.Connection()
            End If
            NumericUpDown1.Value = OCXSBXPC.GetDeviceInfo(8)

            If SerieFunction.SB100 Then
                OCXSBXPC.Disconnection()
                Dll.Connection()
            End If

        ElseIf Serie.Contains("FaceScan") Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
            If Serie.Contains("Series S-VL") Then
                Dim data As New List(Of String)
                data = S_VL.GetDeviceSetting()
                ' A Nothing result leaves NumericUpDown1 unchanged.
                If Not data Is Nothing Then NumericUpDown1.Value = data.Item(0)
            Else
                If SerieFunction.F63 Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                    NumericUpDown1.Value = F63Dll.GetDeviceInfo(8)
                Else
                    NumericUpDown1.Value = FaceDll.GetDeviceInfo(7)
                End If
            End If
        ElseIf Serie.Contains("Other") Then
            NumericUpDown1.Value = ZK.GetDeviceInfo(8)
        Else
            NumericUpDown1.Value = OCXFWATTEND.GetDeviceInfo(8)
        End If
        IdleFunction()
    End Sub

    ''' <summary>
    ''' Write counterpart of Button25_Click, using the same driver choice and the same keys (8, or 7
    ''' for FaceDll, "interval" for S-VL). Success is reported only when the driver returns True.
    ''' </summary>
    Private Sub Button24_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button24.Click
        SetTextListBoxs(mdtext.m215 & " " & mdtext.m446 & " ...", recordListBox)
        BusyFunction()

        If Serie.Contains("8") Or Serie.Contains("2") Then
            If SerieFunction.SB100 Then
                Dll.Disconnection()
                OCXSBXPC.Connection()
            End If

            If OCXSBXPC.SetDeviceInfo(8, NumericUpDown1.Value) Then SetTextListBoxs(mdtext.m210, recordListBox)

            If SerieFunction.SB100 Then
                OCXSBXPC.Disconnection()
                Dll.Connection()
            End If

        ElseIf Serie.Contains("FaceScan") Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
            If Serie.Contains("Series S-VL") Then
                If S_VL.SetDeviceSetting("interval", NumericUpDown1.Value) Then SetTextListBoxs(mdtext.m210, recordListBox)
            Else
                If SerieFunction.F63 Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                    If F63Dll.SetDeviceInfo(8, NumericUpDown1.Value) Then SetTextListBoxs(mdtext.m210, recordListBox)
                Else
                    If FaceDll.SetDeviceInfo(7, NumericUpDown1.Value) Then SetTextListBoxs(mdtext.m210, recordListBox)
                End If
            End If
        ElseIf Serie.Contains("Other") Then
            ' The ZK call's result is not checked, so no success line is written for this branch.
            ZK.SetDeviceInfo(8, NumericUpDown1.Value)
        Else
            If OCXFWATTEND.SetDeviceInfo(8, NumericUpDown1.Value) Then SetTextListBoxs(mdtext.m210, recordListBox)
        End If

        IdleFunction()
    End Sub

    ''' <summary>
    ''' Shows the profile for the DIN in dinTextBox. Devices whose connection string contains "28T"
    ''' are queried through OCXSBXPC and formatted here as one tab-separated row. Other "8"/"2"
    ''' devices go through Dll. The "6" and FaceScan series do not query the device:
    ''' SetProfileToListbox gets a User with only DIN set. The Finish line is added for every
    ''' series, including ones that matched no branch.
    ''' </summary>
    Private Sub Button26_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button26.Click

        recordListBox.Items.Clear()
        BusyFunction()

        If Serie.Contains("8") Or Serie.Contains("2") Then
            Dim str, pass As String
            Dim privilege As Integer
            Dim enable, facescan, passcard As Boolean
            SetHeadListBox("Profile")
            If (StringConnection(2).Contains("28T")) Then
                pass = ""
                OCXSBXPC.GetUserByID(CInt(dinTextBox.Value), pass, privilege, enable, facescan, passcard)

                ' Spaces are stripped from the returned password before it is shown.
                str = "    " & dinTextBox.Value & vbTab & "     " & pass.Replace(" ", "") & vbTab & vbTab & privilege & vbTab & enable & vbTab & facescan & vbTab & passcard.ToString

                SetTextListBoxs(str, recordListBox)
            Else
                ' This is the reverse of the swap used elsewhere. When the device is not SB100,
                ' OCXSBXPC holds the session, so it is closed and Dll opened for the lookup, then
                ' restored at the end.
                If Not SerieFunction.SB100 Then
                    OCXSBXPC.Disconnection()
                    Dll.Connection()
                End If
                Dim userList As List(Of User)
                userList = Dll.GetUserByID(dinTextBox.Value)
                For Each userItem As User In userList
                    ' Dll.GetUserByID returns a list, and only entries whose DIN equals the
                    ' entered value are displayed. For example, entering 12 shows DIN 12 and no
                    ' other entry.
                    If CDec(userItem.DIN) = CInt(dinTextBox.Value) Then SetProfileToListbox(userItem)
                Next
                If Not SerieFunction.SB100 Then
                    Dll.Disconnection()
                    OCXSBXPC.Connection()
                End If
            End If

        ElseIf Serie.Contains("6") Then
            SetHeadListBox("Profile")
            Dim newUser As New User
            newUser.DIN = CULng(dinTextBox.Value)
            SetProfileToListbox(newUser)
        ElseIf Serie.Contains("FaceScan") Then
            SetHeadListBox("ProfileFace")
            Dim newUser As New User
            newUser.DIN = CULng(dinTextBox.Value)
            SetProfileToListbox(newUser)
        End If
        IdleFunction()

        SetTextListBoxs("<=============== Finish ===============>", recordListBox)
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton4.Click
        BusyFunction()
        ' The bell-time dialog gets the series string from StringConnection(2) and runs modally.
        Dim Bell As New gardezo_BellTime
        Bell.Series = StringConnection(2)
        Bell.ShowDialog()
    End Sub

    Private Sub Button18_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button18.Click
        ListView2.Items.Clear()
        BusyFunction()
        ShowDeviceInfo(StringConnection(2))
        IdleFunction()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton5.Click
        ' The shared database connection is closed before DatabaseSetting runs.
        clsConn.DBConn.Close()
        DatabaseSetting()
    End Sub


    ''' <summary>
    ''' Selecting a credential filter enables Button31 and Button9, disables Button10, then reloads
    ''' the upload list with every entry checked. Button31_Click later reads which of these radio
    ''' buttons is checked to decide which credential to delete.
    ''' </summary>
    Private Sub RadioButton5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton5.Click
        Button31.Enabled = True
        Button10.Enabled = False
        Button9.Enabled = True
        GetUserUploadList()
        CheckListBoxAllChecked(CheckedListBox2)
    End Sub

    Private Sub RadioButton6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton6.Click
        Button31.Enabled = True
        Button10.Enabled = False
        Button9.Enabled = True
        GetUserUploadList()
        CheckListBoxAllChecked(CheckedListBox2)
    End Sub

    Private Sub RadioButton7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton7.Click
        Button31.Enabled = True
        Button10.Enabled = False
        Button9.Enabled = True
        GetUserUploadList()
        CheckListBoxAllChecked(CheckedListBox2)
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' On tab 1 a default filter is applied. The Click handler is called directly because
        ' setting Checked in code does not raise Click, so both lines are needed to get the same
        ' result as a user click. F60 models default to RadioButton1, the others to RadioButton5.
        If TabControl1.SelectedIndex = 1 Then
            If Not StringConnection(2).Contains("F60") Then
                RadioButton5_Click(Nothing, Nothing)
                RadioButton5.Checked = True
            Else
                RadioButton1_Click(Nothing, Nothing)
                RadioButton1.Checked = True
            End If

            ' For CiF7, RadioButton1 is enabled and its handler is run again, but the Checked
            ' state chosen above is left as it was.
            If StringConnection(2).Contains("CiF7") Then
                RadioButton1_Click(Nothing, Nothing)
                RadioButton1.Enabled = True
            End If

            GetUserUploadList()
            CheckListBoxAllChecked(CheckedListBox2)

        ElseIf TabControl1.SelectedIndex = 2 Then
            Button5.Enabled = False
        End If
        ' This runs after any tab change, not only on tab 1.
        If txtText.Text = "CMi686" Then
            RadioButton6.Checked = False
        End If
    End Sub

    Private Sub ToolStripButton1_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.EnabledChanged
        ' Button19 mirrors the enabled state of ToolStripButton1.
        If ToolStripButton1.Enabled Then
            Button19.Enabled = True
        Else
            Button19.Enabled = False
        End If
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton4.CheckedChanged
        ' CheckedChanged fires both when a button gains and when it loses the check, so each
        ' handler acts only when its own button becomes checked.
        If RadioButton4.Checked Then
            GroupBox3.Enabled = True
        End If
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked Then
            GroupBox3.Enabled = False
        End If
    End Sub

    Private Sub Button27_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button27.Click
        SearchCustom()
    End Sub

    ''' <summary>
    ''' Saves the user typed into the custom fields to the database, then uploads to the device
    ''' after a Yes answer. GroupBox3 and GroupBox4 are disabled during the work and re-enabled
    ''' after the Try block, so they come back even when an exception was logged.
    ''' </summary>
    Private Sub Button28_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button28.Click
        Try
            SetEnableObjs(False, GroupBox3)
            SetEnableObjs(False, GroupBox4)

            Dim m As String = mdtext.m209
            Dim din As Long = CLng(txtid.Value)
            Dim Name As String = txtname.Text

            Dim level As String = ComboBox5.Text
            ' StringConnection(0) is converted to Integer here, so a non-numeric value throws and
            ' is handled by the Catch.
            Dim group As Integer = StringConnection(0)
            Dim Card As String = TextBox5.Text
            Dim Pass As String = TextBox4.Text

            Dim profilename As Object = Nothing
            Dim profileupload As Boolean = False
            Dim passcard As Object = Nothing
            Dim passpass As Object = Nothing

            Dim str As String

            If (MsgBox(mdtext.m490, MsgBoxStyle.YesNo) = MsgBoxResult.Yes) Then
                ' An update is tried first, and the user is inserted only when UpdateUserInfo
                ' returns False. In both cases the password and card are stored only when they are
                ' not blank.
                If clsConn.UpdateUserInfo(din, Name, level, group, True) Then
                    If Pass.Trim <> "" Then
                        clsConn.UpdatePassCard(din, group, Pass, "Password")
                    End If

                    If Card.Trim <> "" Then
                        clsConn.UpdatePassCard(din, group, Card, "CardNumber")
                    End If

                    GetUserUploadList()
                Else
                    clsConn.InsertUserInfo(din, Name, level, group)

                    If Pass.Trim <> "" Then
                        clsConn.UpdatePassCard(din, group, Pass, "Password")
                    End If

                    If Card.Trim <> "" Then
                        clsConn.UpdatePassCard(din, group, Card, "CardNumber")
                    End If

                    GetUserUploadList()
                End If
                BusyFunction()


                If Serie.Contains("Series S-VL") Then

                    Dim ret As Decimal = 0

                    Dim lPassword As New List(Of Object)
                    Dim pass_card As New List(Of Object)
                    Dim passname As Integer
                    Dim passpic As Byte()
                    Dim passface As Byte()

                    If SerieFunction.ConvertStringPrivilege(ComboBox5.Text) Then
                        passname = 1
                    Else
                        passname = 0
                    End If

                    If Pass = "" Then
                        Pass = Nothing
                    End If

                    If Card = "" Then
                        Card = Nothing
                    End If

                    If Name = "" Then
                        Name = Nothing
                    End If

                    ret = S_VL.SetFaceFpPassCard(din, pass_card, lPassword, Pass, Card, Name, passname, passpic, passface)

                    ' Return codes 1 through 9 are turned into text by ErrorCode_S_VL and appended
                    ' to the failure message. Any other value, including 0, counts as success.
                    If ret >= 1 And ret <= 9 Then
                        m = mdtext.m209 & "    " & vbTab & ErrorCode_S_VL(ret)
                    Else
                        m = mdtext.m210
                    End If

                    If Pass <> "" Then
                        passpass = Pass
                    End If
                    If Card <> "" Then
                        passcard = Card
                    End If
                    If Name <> "" Then
                        profilename = True
                    End If

                    profileupload = True

                Else
                    ' passpass and passcard are passed to CustomUploadPassCard and read afterwards
                    ' as outcome flags for the report rows below.
                    CustomUploadPassCard(din, passpass, passcard)
                    profileupload = UploadPrivilege()
                    If Name.Trim <> "" Then profilename = UploadUserName("C")
                    ' After the upload, changes are committed with SaveChange for the "6" family
                    ' and the F63-style families. S-VL is excluded explicitly because it also
                    ' contains "Series S".
                    If Serie.Contains("6") Then OCXFWATTEND.SaveChange()
                    If SerieFunction.F63 Or (Serie.Contains("Series S") And Not Serie.Contains("S-VL")) Or Serie.Contains("Easy express") Then F63Dll.SaveChange()

                End If

                recordListBox.Items.Clear()
                SetHeadListBox("UploadCustom")

                ' A report row is written only for a credential whose flag was set. m starts as
                ' m209 and is never reset, so once one row switches it to m210, every later row
                ' also shows m210.
                If passpass <> Nothing Then
                    If CBool(passpass) Then m = mdtext.m210
                    str = "     " & group & vbTab & "           " & din & vbTab & "          " & mdtext.m305 & "        " & m
                    SetTextListBoxs(str, recordListBox)
                End If

                If passcard <> Nothing Then
                    If CBool(passcard) Then m = mdtext.m210
                    str = "     " & group & vbTab & "           " & din & vbTab & "          " & mdtext.m304 & "        " & m
                    SetTextListBoxs(str, recordListBox)
                End If

                If profilename <> Nothing Then
                    If CBool(profilename) Then m = mdtext.m210
                    str = "     " & group & vbTab & "           " & din & vbTab & "          " & mdtext.m44 & "        " & m
                    SetTextListBoxs(str, recordListBox)
                End If

                ' The privilege row is always written, whatever happened to the other rows.
                If profileupload Then m = mdtext.m210
                str = "     " & group & vbTab & "           " & din & vbTab & "          " & mdtext.m212 & "        " & m
                SetTextListBoxs(str, recordListBox)

                SetTextListBoxs("<=============== Finish ===============>", recordListBox)
            Else

            End If
        Catch ex As Exception
            FunctionMain.ErrorLog(ex)
        End Try
        SetEnableObjs(True, GroupBox3)
        SetEnableObjs(True, GroupBox4)
        CheckListBoxAllChecked(CheckedListBox2)
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton10.Click
        Dim auto As New gardezo_AutoDowload
        auto.ShowDialog()
    End Sub

    Private Sub RadioButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton1.Click
        Button31.Enabled = True
        Button10.Enabled = False
        Button9.Enabled = True
        GetUserUploadList()
        CheckListBoxAllChecked(CheckedListBox2)
    End Sub

    Private Sub Button29_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button29.Click
        recordListBox.Items.Clear()
        ' Nothing is deleted unless CheckBeforeDelete returns True. The user list is then reloaded
        ' and every entry checked again.
        If FunctionMain.CheckBeforeDelete() Then
            SetHeadListBox("Delete")
            BusyFunction()
            DeleteUser()
            GetUserList()
            IdleFunction()
            CheckListBoxAllChecked(CheckedListBox1)
            SetTextListBoxs("<=============== Finish ===============>", recordListBox)
        End If
    End Sub

    Private Sub Button30_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button30.Click
        If StartBrowser Then
            SearchStatus = True
            ' SearchStatus is raised before GetUserList, and entries are re-checked only when
            ' GetUserList returns True.
            If GetUserList() Then CheckListBoxAllChecked(CheckedListBox1)
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox1.SelectedIndexChanged

        Try
            ' Index 0 lists everyone and reloads at once. Indexes 1 and 2 fill ComboBox2 by
            ' department or company and do not reload here; the reload happens through
            ' ComboBox2_SelectedIndexChanged. SearchMember is set only after byDepartment or
            ' byCompany returns.
            Select Case ComboBox1.SelectedIndex
                Case 0
                    ComboBox2.Enabled = False
                    SearchMember = False
                    GetUserUploadList()
                    CheckListBoxAllChecked(CheckedListBox2)
                Case 1
                    ComboBox2.Enabled = True
                    byDepartment()
                    SearchMember = True
                Case 2
                    ComboBox2.Enabled = True
                    byCompany()
                    SearchMember = True
            End Select
        Catch ex As Exception
            FunctionMain.ErrorLog(ex)
        End Try

    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        GetUserUploadList()
        CheckListBoxAllChecked(CheckedListBox2)
    End Sub

    ''' <summary>
    ''' Deletes each checked upload entry from the database. _fDisconnect is held False during the
    ''' loop and set back to True afterwards, followed by DisConnectDB.
    ''' </summary>
    Private Sub Button31_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button31.Click
        If FunctionMain.CheckBeforeDelete() Then
            clsConn._fDisconnect = False

            For Each strName As String In CheckedListBox2.CheckedItems

                ' Items are split on single spaces. The value after ':' in the first token and the
                ' value after ':' in the last token (the DIN) identify the user.
                Dim str() As String = strName.Split(CChar(" "))
                ' After this shift the array still has six elements, so str(str.Length - 1) still
                ' reads the original last token.
                If str.Length = 6 Then
                    str(1) &= " " & str(2)  'cuz data has 6 elem. but no password
                    str(2) = str(3)
                    str(3) = str(4)
                    str(4) = str(5)
                End If
                Dim str1() As String = str(0).Split(CChar(":"))
                Dim str2() As String = str(str.Length - 1).Split(CChar(":"))
                Dim dinPers As String = str2(1)

                ' An exact match is used here, unlike the Contains tests elsewhere.
                If Serie = "Series S-VL" Then
                    clsConn.DeleteUser_SeriesS_VL(dinPers, str1(1))
                Else

                    If RadioButton5.Checked Then
                        For Each dataName As String In str
                            ' Only the first token containing "Fp" is used, and its value after
                            ' ':' is passed as the finger position.
                            If dataName.Contains("Fp") Then
                                Dim pos() As String = dataName.Split(CChar(":"))
                                clsConn.DeleteFingerDB(dinPers, str1(1), pos(1))
                                Exit For
                            End If
                        Next
                    ElseIf RadioButton6.Checked Then
                        clsConn.DeleteCardDB(dinPers, str1(1))
                    ElseIf RadioButton7.Checked Then
                        clsConn.DeletePassDB(dinPers, str1(1))
                    ElseIf RadioButton1.Checked Then
                        clsConn.DeleteFaceDB(dinPers, str1(1))
                    End If

                    ' After one credential type is removed, the user row itself is deleted only
                    ' when CheckUserReference reports no remaining references.
                    If clsConn.CheckUserReference(dinPers, str1(1)) = False Then
                        clsConn.DeleteUserDB(dinPers, str1(1))
                    End If

                End If

            Next
            GetUserUploadList()
        End If
        clsConn._fDisconnect = True
        MDIParentmain.DisConnectDB()
    End Sub

    Private Sub Button32_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button32.Click
        ' SearchUploadList is raised before the reload so GetUserUploadList can use it.
        SearchUploadList = True
        GetUserUploadList()
        CheckListBoxAllChecked(CheckedListBox2)
    End Sub

    ''' <summary>
    ''' Starts remote fingerprint enrollment for the DIN in txtid. Series 2-VL uses OCXSBXPC and
    ''' S-VL uses S_VL; any other series opens Dll just for this call and closes it afterwards. m500
    ''' is appended on True and m501 on False, and CInt rounds the ID shown in the message.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button21.Click
        Dim str As String = "Remote Add Finger ..."
        recordListBox.Items.Add(str)
        BusyFunction()

        If Serie.Contains("Series 2-VL") Then
            If OCXSBXPC.RemoteFP(txtid.Value) Then
                str = mdtext.m502 & " : " & CInt(txtid.Value).ToString & mdtext.m500 & " !!"
                recordListBox.Items.Add(str)
            Else
                str = mdtext.m502 & " : " & CInt(txtid.Value).ToString & mdtext.m501 & " !!"
                recordListBox.Items.Add(str)
            End If
        ElseIf Serie.Contains("Series S-VL") Then
            If S_VL.RemoteFP(txtid.Value) Then
                str = mdtext.m502 & " : " & CInt(txtid.Value).ToString & mdtext.m500 & " !!"
                recordListBox.Items.Add(str)
            Else
                str = mdtext.m502 & " : " & CInt(txtid.Value).ToString & mdtext.m501 & " !!"
                recordListBox.Items.Add(str)
            End If

        Else
            Dll.Connection()
            If Dll.RemoteAddFP(txtid.Value) Then
                str = mdtext.m502 & " : " & CInt(txtid.Value).ToString & mdtext.m500 & " !!"
                recordListBox.Items.Add(str)
            Else
                str = mdtext.m502 & " : " & CInt(txtid.Value).ToString & mdtext.m501 & " !!"
                recordListBox.Items.Add(str)
            End If
            Dll.Disconnection()
        End If

        IdleFunction()
    End Sub

    Private Sub NotifyIcon1_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles NotifyIcon1.DoubleClick
        ' The form is restored from the tray: it is shown in the taskbar at normal size and the
        ' tray icon is hidden. ConfigToolStripMenuItem_Click does the same.
        Me.ShowInTaskbar = True
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        Me.NotifyIcon1.Visible = False
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitToolStripMenuItem.Click
        ' Close raises FormClosed, which shuts the device connection.
        Me.Close()
    End Sub

    Private Sub ConfigToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ConfigToolStripMenuItem.Click
        Me.ShowInTaskbar = True
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        Me.NotifyIcon1.Visible = False
    End Sub

    ''' <summary>
    ''' Idles and disconnects whichever driver matches Serie, using the same SB100 choice between
    ''' Dll and OCXSBXPC as the other handlers. If Serie is Nothing, no device call is made. "Series
    ''' S-VL" contains "Series S", so it falls to the F63Dll branch.
    ''' </summary>
    Private Sub frm_Main_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        If Not T Is Nothing Then T.Abort()
        If Not Serie Is Nothing Then
            If Serie.Contains("8") Or Serie.Contains("2") Then
                If SerieFunction.SB100 Then
                    Dll.IdleDevice()
                    Dll.Disconnection()
                Else
                    OCXSBXPC.IdleDevice()
                    OCXSBXPC.Disconnection()
                End If
            ElseIf Serie.Contains("6") Then
                OCXFWATTEND.IdleDevice()
                OCXFWATTEND.Disconnection("1")
            ElseIf Serie.Contains("FaceScan") Then

                If SerieFunction.F63 Then
                    F63Dll.IdleDevice()
                    F63Dll.Disconnection()
                Else
                    FaceDll.IdleDevice()
                    FaceDll.Disconnection()
                End If
            ElseIf Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                F63Dll.IdleDevice()
                F63Dll.Disconnection()
            ElseIf Serie.Contains("Other") Then
                ZK.Disconnection()
            End If
        End If

    End Sub

    ''' <summary>
    ''' This is the inverse of the other filter buttons: Button10 is enabled, while Button31 and
    ''' Button9 are disabled, so Button31_Click cannot be used in this mode.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton2.Click
        Button31.Enabled = False
        Button10.Enabled = True
        Button9.Enabled = False
        GetUserUploadList()
        CheckListBoxAllChecked(CheckedListBox2)
    End Sub
End Class
