' Handles frm_Main's user-panel actions: enabling or disabling the users ticked in
' CheckedListBox1, filling the verify-mode and privilege combo boxes, writing one user's profile
' row, and listing a device's record counts. Each method picks a device backend by substring tests
' on Serie, and the combo boxes also test the model text in StringConnection(2). When several
' substrings match, the order of the If/ElseIf tests decides which backend wins. Per-user outcomes
' go to recordListBox as tab-padded text rows through SetTextListBoxs, and counts go to ListView2.
' On some series the Dll and OCXSBXPC connections are swapped around the device calls and swapped
' back afterwards.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Net.Mail
Imports System.Threading
Imports Microsoft.Office.Interop
Imports Microsoft.Win32
Imports Newtonsoft.Json.Linq
Imports Riss.Devices
Imports System.Web
Imports System.Management
Imports Ionic.Zip
Imports System.Data.OleDb
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Net.NetworkInformation
Imports iTextSharp.text
Imports System.Data.Odbc
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form


#Region "Set function in User Panel"

    ''' <summary>
    ''' Walks every checked item, sends an enable request for the ID parsed from it to the backend
    ''' matching Serie, and logs one row per user. m209 is the default result text and is replaced
    ''' by m210 only when the call returns True. Serie is tested for "8" or "2" first, so a series
    ''' containing either digit takes the OCXSBXPC path even if it would also match a later test.
    ''' </summary>
    Private Sub SetEnableUser()
        If Serie.Contains("8") Or Serie.Contains("2") Then
            ' With SB100 set, the OCXSBXPC calls run only after Dll is disconnected and OCXSBXPC
            ' is connected. The block after the loop reverses this, so the two blocks must stay
            ' paired.
            If SerieFunction.SB100 Then
                Dll.Disconnection()
                OCXSBXPC.Connection()
            End If
            For Each i In CheckedListBox1.CheckedItems
                Dim Temp As String = i
                ' The ID is the text after the first colon of the item's first space-separated
                ' word: "ID:15 X" gives "ID:15", then {"ID","15"}, so line is "15". An item
                ' without a colon leaves sArr with one element, and sArr(1) then throws; nothing
                ' here catches it.
                Dim sArr() As String = Temp.Split(" ")(0).Split(":")
                Dim line As String = sArr(1)
                Dim Indata As String = StringConnection(0)
                Dim Result As String = m209
                If OCXSBXPC.EnableUser(Indata, line) = True Then
                    Result = m210
                End If
                ' Spaces and tabs pad the ID, the action label m497 and the result into columns
                ' that line up with the other rows written to recordListBox.
                Dim Action As String = "     " & line & vbTab & "          " & m497 & vbTab & "             " & Result
                SetTextListBoxs(Action, recordListBox)
            Next
            If SerieFunction.SB100 Then
                OCXSBXPC.Disconnection()
                Dll.Connection()
            End If
        ElseIf Serie.Contains("6") Then
            For Each i In CheckedListBox1.CheckedItems
                Dim Temp As String = i
                Dim sArr() As String = Temp.Split(" ")(0).Split(":")
                Dim line As String = sArr(1)
                Dim Result As String = m209
                If OCXFWATTEND.EnableUser(line) = True Then
                    Result = m210
                End If
                Dim Action As String = "     " & line & vbTab & "          " & m497 & vbTab & "             " & Result
                SetTextListBoxs(Action, recordListBox)
            Next
        ElseIf Serie.Contains("FaceScan") Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
            For Each i In CheckedListBox1.CheckedItems
                Dim Temp As String = i
                Dim sArr() As String = Temp.Split(" ")(0).Split(":")
                Dim line As String = sArr(1)
                Dim Result As String = m209
                ' Series S and Easy express always use F63Dll. Other FaceScan devices use F63Dll
                ' only when SerieFunction.F63 is set, and otherwise use FaceDll.
                If SerieFunction.F63 Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                    If F63Dll.EnableUser(line) = True Then
                        Result = m210
                    End If
                Else
                    If FaceDll.EnableUser(line) = True Then
                        Result = m210
                    End If
                End If
                Dim Action As String = "     " & line & vbTab & "          " & m497 & vbTab & "             " & Result
                SetTextListBoxs(Action, recordListBox)
            Next
        ElseIf Serie.Contains("Other") Then
            For Each i In CheckedListBox1.CheckedItems
                Dim Temp As String = i
                Dim sArr() As String = Temp.Split(" ")(0).Split(":")
                Dim line As String = sArr(1)
                Dim Indata As String = StringConnection(0)
                Dim Result As String = m209
                ' The second argument True requests enabling; SetDisableUser calls the same method
                ' with False.
                If ZK.EnableUser(line, True) Then
                    Result = m210
                End If
                Dim Action As String = "     " & line & vbTab & "          " & m497 & vbTab & "             " & Result
                SetTextListBoxs(Action, recordListBox)
            Next
        End If
        ' The finish marker is written even when no branch matched Serie or nothing was checked,
        ' so the log always ends with it.
        SetTextListBoxs("<=============== Finish ===============>", recordListBox)
    End Sub
    ''' <summary>
    ''' Same flow and branch order as SetEnableUser, but each backend receives a disable request and
    ''' each row carries the m498 label instead of m497.
    ''' </summary>
    Private Sub SetDisableUser()
        If Serie.Contains("8") Or Serie.Contains("2") Then
            If SerieFunction.SB100 Then
                Dll.Disconnection()
                OCXSBXPC.Connection()
            End If
            For Each i In CheckedListBox1.CheckedItems
                Dim Temp As String = i
                Dim sArr() As String = Temp.Split(" ")(0).Split(":")
                Dim line As String = sArr(1)
                Dim Indata As String = StringConnection(0)
                Dim Result As String = m209
                If OCXSBXPC.DisableUser(Indata, line) = True Then
                    Result = m210
                End If
                Dim Action As String = "     " & line & vbTab & "          " & m498 & vbTab & "             " & Result
                SetTextListBoxs(Action, recordListBox)
            Next
            If SerieFunction.SB100 Then
                OCXSBXPC.Disconnection()
                Dll.Connection()
            End If
        ElseIf Serie.Contains("6") Then
            For Each i In CheckedListBox1.CheckedItems
                Dim Temp As String = i
                Dim sArr() As String = Temp.Split(" ")(0).Split(":")
                Dim line As String = sArr(1)
                Dim Result As String = m209
                If OCXFWATTEND.DisableUser(line) = True Then
                    Result = m210
                End If
                Dim Action As String = "     " & line & vbTab & "          " & m498 & vbTab & "             " & Result
                SetTextListBoxs(Action, recordListBox)
            Next
        ElseIf Serie.Contains("FaceScan") Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
            For Each i In CheckedListBox1.CheckedItems
                Dim Temp As String = i
                Dim sArr() As String = Temp.Split(" ")(0).Split(":")
                Dim line As String = sArr(1)
                Dim Result As String = m209
                If SerieFunction.F63 Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                    If F63Dll.DisableUser(line) = True Then
                        Result = m210
                    End If
                Else
                    If FaceDll.DisableUser(line) = True Then
                        Result = m210
                    End If
                End If
                Dim Action As String = "     " & line & vbTab & "          " & m498 & vbTab & "             " & Result
                SetTextListBoxs(Action, recordListBox)
            Next
        ElseIf Serie.Contains("Other") Then
            For Each i In CheckedListBox1.CheckedItems
                Dim Temp As String = i
                Dim sArr() As String = Temp.Split(" ")(0).Split(":")
                Dim line As String = sArr(1)
                Dim Indata As String = StringConnection(0)
                Dim Result As String = m209
                If ZK.EnableUser(line, False) Then
                    Result = m210
                End If
                Dim Action As String = "     " & line & vbTab & "          " & m498 & vbTab & "             " & Result
                SetTextListBoxs(Action, recordListBox)
            Next
        End If
        SetTextListBoxs("<=============== Finish ===============>", recordListBox)
    End Sub

#Region "Combobox"

    ''' <summary>
    ''' Rebuilds ComboBox4's verify-mode list for the model named in StringConnection(2). Substrings
    ''' are tested in order and the first match wins, so a model containing both "600" and "F63"
    ''' gets the 670/600 list. Only the Series S-VL test looks at Serie instead of the model text.
    ''' </summary>
    Private Sub SetComboboxVerify()
        ' Any exception from clearing is swallowed, so the list is still rebuilt afterwards.
        Try
            ComboBox4.Items.Clear()
        Catch ex As Exception
        End Try
        If StringConnection(2).Contains("800") OrElse StringConnection(2).Contains("820") OrElse StringConnection(2).Contains("825") Then
            ComboBox4.Items.Add("FP or Card or PWD")
            ComboBox4.Items.Add("FP+Card")
            ComboBox4.Items.Add("Card+PWD")
            ComboBox4.Items.Add("FP+Card+PWD")
            ComboBox4.Items.Add("FP")
            ComboBox4.Items.Add("Card")
            ComboBox4.Items.Add("ID+PWD")
        ElseIf StringConnection(2).Contains("210-C") Then
            ComboBox4.Items.Add("FP or Card or PWD")
            ComboBox4.Items.Add("Card+FP")
            ComboBox4.Items.Add("FP+PWD")
            ComboBox4.Items.Add("Card+PWD")
            ComboBox4.Items.Add("FP+Card+PWD")
        ElseIf StringConnection(2).Contains("670") Or StringConnection(2).Contains("600") Then
            ComboBox4.Items.Add("FP or Card or PWD")
            ComboBox4.Items.Add("FP+PWD")
            ComboBox4.Items.Add("FP+Card")
            ComboBox4.Items.Add("Card")
        ElseIf StringConnection(2).Contains("F63") Then
            ComboBox4.Items.Add("Face or FP or PWD or Card")
            ComboBox4.Items.Add("PWD + (Face or FP)")
            ComboBox4.Items.Add("Card + (Face or FP)")
        ElseIf Serie.Contains("Series S-VL") Then
            ComboBox4.Items.Add("1:1")
            ComboBox4.Items.Add("FC/FP/C/P")
            ComboBox4.Items.Add("P+(FC/FP)")
            ComboBox4.Items.Add("C+(FC/FP)")
            ComboBox4.Items.Add("FP+FC")
        Else
            ComboBox4.Items.Add("FP or Card or PWD")
            ComboBox4.Items.Add("FP")
            ComboBox4.Items.Add("Card+FP")
            ComboBox4.Items.Add("Card")
            ComboBox4.Items.Add("ID+FP")
            ComboBox4.Items.Add("ID+PWD")
            ComboBox4.Items.Add("Card+PWD")
            ComboBox4.Items.Add("FP+PWD")
            ComboBox4.Items.Add("FP+Card+PWD")
        End If
        ' Every branch adds at least one entry, so index 0 always exists. It selects that branch's
        ' first mode, for example "1:1" on Series S-VL.
        ComboBox4.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Rebuilds ComboBox5 with the privilege names for the model. A model containing "670", or any
    ''' Series S device, gets two entries; a model containing "C100" gets four; all others get
    ''' three. Nothing is selected afterwards, because clearing the items leaves SelectedIndex at -1
    ''' and this method never sets it.
    ''' </summary>
    Private Sub SetComboboxPrivilege()
        Try
            ComboBox5.Items.Clear()
        Catch ex As Exception
        End Try
        If StringConnection(2).Contains("670") Or StringConnection(2).Contains("F60") Or StringConnection(2).Contains("F63") Or StringConnection(2).Contains("210-C") Or StringConnection(2).Contains("28T") Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
            ComboBox5.Items.Add("User")
            ComboBox5.Items.Add("S.Manager")
        ElseIf StringConnection(2).Contains("C100") Then
            ComboBox5.Items.Add("User")
            ComboBox5.Items.Add("Enroller")
            ComboBox5.Items.Add("Admin")
            ComboBox5.Items.Add("SuperAdmin")
        Else
            ComboBox5.Items.Add("User")
            ComboBox5.Items.Add("S.Manager")
            ComboBox5.Items.Add("Admin")
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Writes one row for User to recordListBox: ID, name without spaces, card value, manager flag,
    ''' finger flag and enabled state. Any exception in the body is caught and discarded, so a
    ''' failed read writes no row at all. Series outside the three branches, such as Other, still
    ''' get a row with ID 0, an empty name, card "0" and both flags "NO".
    ''' </summary>
    Private Sub SetProfileToListbox(ByVal User As User)
        Try
            Dim i As Integer = 0
            Dim name As String = ""
            Dim manager As String = "NO"
            Dim finger As String = "NO"
            Dim card As String = "0"
            If Serie.Contains("8") Or Serie.Contains("2") Then
                i = User.DIN.ToString
                ' The connection swap here is the reverse of the enable and disable methods. When
                ' SB100 is False, the name is read through OCXSBXPC with Dll disconnected
                ' meanwhile and reconnected afterwards; when SB100 is True, it is read through
                ' Dll. If OCXSBXPC.Connection returns False, name stays empty. nameTextBox is
                ' filled only on this series.
                If SerieFunction.SB100 = False Then
                    Dll.Disconnection()
                    If OCXSBXPC.Connection Then
                        name = OCXSBXPC.GetUserName(i)
                        nameTextBox.Text = name
                    End If
                    OCXSBXPC.Disconnection()
                    Dll.Connection()
                Else
                    name = Dll.GetUserName(i)
                    nameTextBox.Text = name
                End If
                ' Counts enrolments by type: 11 sets manager to "YES", 10 or 15 sets finger to
                ' "YES", and any other type adds one to card, which is kept as text. Types {10,
                ' 11, 3, 4} give finger "YES", manager "YES" and card "2".
                For Each E As Enroll In User.Enrolls
                    Select Case E.EnrollType
                        Case 11
                            manager = "YES"
                        Case 10
                            finger = "YES"
                        Case 15
                            finger = "YES"
                        Case Else
                            card = (Convert.ToInt32(card) + 1).ToString
                    End Select
                Next
            ElseIf Serie.Contains("6") Then
                i = User.DIN.ToString
                name = OCXFWATTEND.GetUserName(User.DIN)
                ' The GetUserByID result is split on colons, and fields 1 to 4 are taken as card,
                ' manager, finger and the enabled flag. The fourth field must be text that
                ' Convert.ToBoolean accepts, such as "True". Fewer than five fields throws into
                ' the catch below. The User passed in is modified here, not just read.
                Dim sArr() As String = OCXFWATTEND.GetUserByID(User.DIN).Split(":")
                card = sArr(1)
                manager = sArr(2)
                finger = sArr(3)
                User.Enable = Convert.ToBoolean(sArr(4))
            ElseIf Serie.Contains("FaceScan") Then
                i = User.DIN.ToString
                name = FaceDll.GetUsername(User.DIN)
                ' Uses the same colon-separated layout as the OCXFWATTEND branch above.
                Dim sArr() As String = FaceDll.GetUserByID(User.DIN).Split(":")
                card = sArr(1)
                manager = sArr(2)
                finger = sArr(3)
                User.Enable = Convert.ToBoolean(sArr(4))
            End If
            ' Spaces are stripped from the name so it does not break the tab-separated columns.
            Dim Action As String = "    " & i & vbTab & "     " & name.Replace(" ", "") & vbTab & vbTab & card & vbTab & manager & vbTab & finger & vbTab & User.Enable.ToString
            SetTextListBoxs(Action, recordListBox)
        Catch ex As Exception
        End Try

    End Sub
#Region "device info"
    ''' <summary>
    ''' Reads manager, user, finger, card, password and log counts from the backend chosen by Serie,
    ''' and appends them to ListView2 as label/value rows. ListView2 is not cleared first, so a
    ''' second call lists each count again unless the caller clears it. Each backend's
    ''' GetDeviceStatus uses its own codes: the manager count is code 1 on OCXFWATTEND, F63Dll,
    ''' OCXSBXPC and ZK, but code 2 on FaceDll.
    ''' </summary>
    Private Sub ShowDeviceInfo(ByVal Device As String)
        Dim item As ListViewItem
        Dim SizePWD_Template As String = ""
        Dim ManagerCount As String = ""
        Dim UserCount As String = ""
        Dim FingerCount As String = ""
        Dim FaceCount As String = ""
        Dim PasswordCount As String = ""
        Dim CardCount As String = ""
        Dim SmartLogCount As String = ""

        ' Here "6" and the face series are tested before "2" and "8", the reverse of the order
        ' used in the enable and disable methods.
        If Serie.Contains("6") Then
            ManagerCount = OCXFWATTEND.GetDeviceStatus(1)
            UserCount = OCXFWATTEND.GetDeviceStatus(2)
            FingerCount = OCXFWATTEND.GetDeviceStatus(3)
            PasswordCount = OCXFWATTEND.GetDeviceStatus(4)
            SmartLogCount = OCXFWATTEND.GetDeviceStatus(7)
            CardCount = OCXFWATTEND.GetDeviceStatus(9)
            SizePWD_Template = OCXFWATTEND.GetDeviceStatus(8)
        ElseIf Serie.Contains("FaceScan") Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
            ' Series S-VL must be tested before the broader Series S test, because "Series S-VL"
            ' also contains "Series S". Its counts are read from S_VL.objResult.result_data after
            ' the GetDeviceInfo call, not from that call's return value.
            If Serie.Contains("Series S-VL") Then
                Dim kq As Object = S_VL.GetDeviceInfo
                UserCount = S_VL.objResult.result_data.userCount
                ManagerCount = S_VL.objResult.result_data.managerCount
                FingerCount = S_VL.objResult.result_data.fpCount
                FaceCount = S_VL.objResult.result_data.faceCount
                SmartLogCount = S_VL.objResult.result_data.allLogCount
                SizePWD_Template = S_VL.objResult.result_data.logCount
                PasswordCount = S_VL.objResult.result_data.pwdCount
                CardCount = S_VL.objResult.result_data.cardCount
            ElseIf SerieFunction.F63 Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                ManagerCount = F63Dll.GetDeviceStatus(1)
                UserCount = F63Dll.GetDeviceStatus(2)
                FingerCount = F63Dll.GetDeviceStatus(3)
                PasswordCount = F63Dll.GetDeviceStatus(4)
                SmartLogCount = F63Dll.GetDeviceStatus(7)
                CardCount = F63Dll.GetDeviceStatus(9)
                SizePWD_Template = F63Dll.GetDeviceStatus(8)
                FaceCount = F63Dll.GetDeviceStatus(10)
            Else
                ManagerCount = FaceDll.GetDeviceStatus(2)
                UserCount = FaceDll.GetDeviceStatus(3)
                ' FaceDll is not asked for a finger count, so Finger Count shows 0 on these
                ' devices.
                FingerCount = 0
                PasswordCount = FaceDll.GetDeviceStatus(6)
                SmartLogCount = FaceDll.GetDeviceStatus(11)
                CardCount = FaceDll.GetDeviceStatus(7)
                SizePWD_Template = FaceDll.GetDeviceStatus(10)
                FaceCount = FaceDll.GetDeviceStatus(5)
            End If
        ElseIf Serie.Contains("2") Then
            ' On series "2", every count comes from OCXSBXPC with no connection swap.
            SizePWD_Template = OCXSBXPC.GetDeviceStatus(6)
            ManagerCount = OCXSBXPC.GetDeviceStatus(1)
            UserCount = OCXSBXPC.GetDeviceStatus(2)
            FingerCount = OCXSBXPC.GetDeviceStatus(3)
            PasswordCount = OCXSBXPC.GetDeviceStatus(4)
            SmartLogCount = OCXSBXPC.GetDeviceStatus(5)
            CardCount = OCXSBXPC.GetDeviceStatus(7)
        ElseIf Serie.Contains(8) Then
            ' The 210-C model reads its log size from OCXSBXPC directly. Other models take it from
            ' Dll.GetDeviceInfo(8), between the connection swaps.
            If StringConnection(2).Contains("210-C") Then
                SizePWD_Template = OCXSBXPC.GetDeviceStatus(6)
            Else
                ' Both paths end with Dll disconnected and OCXSBXPC connected, which the OCXSBXPC
                ' reads below depend on. When SB100 is True, Dll is reconnected after those reads.
                If SerieFunction.SB100 = False Then
                    OCXSBXPC.Disconnection()
                    Dll.Connection()
                End If
                SizePWD_Template = Dll.GetDeviceInfo(8)
                Dll.Disconnection()
                OCXSBXPC.Connection()
            End If
            ManagerCount = OCXSBXPC.GetDeviceStatus(1)
            UserCount = OCXSBXPC.GetDeviceStatus(2)
            FingerCount = OCXSBXPC.GetDeviceStatus(3)
            PasswordCount = OCXSBXPC.GetDeviceStatus(4)
            SmartLogCount = OCXSBXPC.GetDeviceStatus(5)
            CardCount = OCXSBXPC.GetDeviceStatus(7)
            If SerieFunction.SB100 AndAlso Not StringConnection(2).Contains("210-C") Then
                OCXSBXPC.Disconnection()
                Dll.Connection()
            End If
        ElseIf Serie.Contains("Other") Then
            ManagerCount = ZK.GetDeviceStatus(1)
            UserCount = ZK.GetDeviceStatus(2)
            FingerCount = ZK.GetDeviceStatus(3)
            PasswordCount = ZK.GetDeviceStatus(4)
            SmartLogCount = ZK.GetDeviceStatus(5)
            ' No card count is read for Other, so the row shows 0.
            CardCount = 0
            SizePWD_Template = ZK.GetDeviceStatus(6)
        End If
        ' Each row pairs a fixed label with the string read above. If Serie matches no branch,
        ' every value is still empty and the rows show blank text.
        item = New ListViewItem
        item.Text = "Manager Count"
        item.SubItems.Add(ManagerCount)
        ListView2.Items.Add(item)

        item = New ListViewItem
        item.Text = "User Count"
        item.SubItems.Add(UserCount)
        ListView2.Items.Add(item)

        item = New ListViewItem
        item.Text = "Finger Count"
        item.SubItems.Add(FingerCount)
        ListView2.Items.Add(item)

        item = New ListViewItem
        item.Text = "Card Count"
        item.SubItems.Add(CardCount)
        ListView2.Items.Add(item)

        item = New ListViewItem
        item.Text = "Password Count"
        item.SubItems.Add(PasswordCount)
        ListView2.Items.Add(item)

        ' The Face Count row appears only for the listed face models. The test mixes Serie, the
        ' model text in StringConnection(2) and the Device argument, which is used nowhere else.
        If Serie.Contains("Series S-VL") Or Serie.Contains("FaceScan") Or StringConnection(2).Contains("F63S") Or StringConnection(2).Contains("F65S") Or StringConnection(2).Contains("CiF69S") Or Device.Contains("CiF69TS") Or Device.Contains("CMiF58S") Or Device.Contains("CMiF63S") Or Device.Contains("CMiF65S") Or Device.Contains("CMiF66S") Or Device.Contains("CMiF68S") Or Device.Contains("CMiF61") Then
            item = New ListViewItem
            item.Text = "Face Count"
            item.SubItems.Add(FaceCount)
            ListView2.Items.Add(item)
        End If

        item = New ListViewItem
        item.Text = "SLog Count"
        item.SubItems.Add(SmartLogCount)
        ListView2.Items.Add(item)

        ' The GLog Count row shows SizePWD_Template, which each branch fills from its own source,
        ' such as code 8 on OCXFWATTEND and logCount on Series S-VL.
        item = New ListViewItem
        item.Text = "GLog Count"
        item.SubItems.Add(SizePWD_Template)
        ListView2.Items.Add(item)
    End Sub
#End Region

    ''' <summary>
    ''' Opens the gardezo_DB form as a modal dialog; the call returns only after the dialog is
    ''' closed.
    ''' </summary>
    Private Sub DatabaseSetting()
        Dim gardezo_Database As New gardezo_DB
        gardezo_DB.ShowDialog()
    End Sub

#End Region
End Class
