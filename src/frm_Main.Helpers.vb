' Helpers for the main form that read the local database through FunctionMain, fill and sort
' tables and combo boxes, and send user, idle and busy commands to attendance devices. The device
' object for each command is chosen by substring tests on the Serie string. A background loop in
' TimeTrick compares the clock with scheduled times in dtTimeLoad. On a match it starts
' RunAutoDownload on its own thread and waits on _WaitHandle_FirstThreadDone, so scheduled
' downloads run one at a time. Results from any thread are written to recordListBox through
' SetTextListBoxs.
Imports System.Data.OleDb
Imports System.Data
Imports System.Threading
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports Newtonsoft.Json.Linq
Imports AxInterop.SBXPCLib
Imports AxInterop.RealSvrOcxTcpLib
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frm_Main
    Inherits Form

#Region "Function and Sub"

    ''' <summary>
    ''' Appends the rows of dtOld to dtNew in ascending UserMachineNumber order, using dtOld's
    ''' DefaultView. Values are copied by column position, so dtNew needs at least as many columns
    ''' in the same order. Rows already in dtNew are kept, which lets SubSeriesAndSort build its
    ''' result one group at a time.
    ''' </summary>
    Private Sub SortDataTable(ByVal dtOld As DataTable, ByRef dtNew As DataTable)
        Dim dr As DataRowView
        dtOld.DefaultView.Sort = "UserMachineNumber" & " " & "ASC"
        For Each dr In dtOld.DefaultView
            dtNew.Rows.Add()
            For i As Integer = 0 To dtOld.Columns.Count - 1
                ' The row just added is always the last one, so Count - 1 addresses it.
                dtNew.Rows(dtNew.Rows.Count - 1).Item(i) = dr(i)
            Next
        Next
    End Sub
    ''' <summary>
    ''' Splits dt into runs of consecutive rows that share a MachineNumber, sorts each run by
    ''' UserMachineNumber, and appends the runs in order. Rows are removed from dt as they are used.
    ''' Example: machines 1,1,2,1 give three passes: the two 1s sorted, then the 2, then the last 1
    ''' on its own. An empty dt throws at Rows(0), shows the message and returns Nothing.
    ''' </summary>
    Private Function SubSeriesAndSort(ByVal dt As DataTable)
        Try
            Dim numend As String = dt.Rows(0)("MachineNumber").ToString
            Dim num_ck As String = numend
            Dim NumOnSerieNxt As String = ""
            Dim j As Integer = 0
            Dim dtSorted As DataTable
            dtSorted = dt.Clone
            While dt.Rows.Count > 0
                If num_ck = numend And j > 0 Then Exit While

                Dim rowdelete As New List(Of DataRow)
                Dim dtSerieNot As New DataTable
                dtSerieNot = dt.Clone
                ' The scan stops at the first row with a different machine number, so each pass
                ' takes only the run at the front of dt.
                For Each irow As DataRow In dt.Rows
                    If irow("MachineNumber").ToString = numend Then
                        dtSerieNot.ImportRow(irow)
                        rowdelete.Add(irow)
                    Else
                        NumOnSerieNxt = irow("MachineNumber").ToString
                        Exit For
                    End If
                Next

                ' Rows are removed after the scan because removing them inside the For Each over
                ' dt.Rows would invalidate that loop.
                For Each rtorow As DataRow In rowdelete
                    dt.Rows.Remove(rtorow)

                Next
                ' The row that ended the scan is now first in dt, so its machine number becomes
                ' the key for the next pass. On the last pass the old value stays, but dt is then
                ' empty and the loop ends.
                numend = NumOnSerieNxt
                Call SortDataTable(dtSerieNot, dtSorted)

            End While
            Return dtSorted
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Indexes the users by ID and returns the IDs in ascending order, so callers can walk
    ''' listEnroll in ID order. A duplicate ID makes Add throw. The error is swallowed, Nothing is
    ''' returned and listEnroll stays partly filled.
    ''' </summary>
    Public Function SortList(ByVal list As List(Of USERINFO), ByRef listEnroll As Dictionary(Of Long, USERINFO)) As List(Of Long)

        Try
            listEnroll = New Dictionary(Of Long, USERINFO)
            For Each Item As USERINFO In list
                listEnroll.Add(Item.ID, Item)
            Next

            Dim listkey As List(Of Long) = listEnroll.Keys.ToList
            listkey.Sort()
            Return listkey
        Catch ex As Exception

        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' Loads one user's name, password, card number and privilege for the machine in ComboBox3 and
    ''' the ID in txtid into the edit fields. Val turns non-numeric machine text into 0. A query
    ''' with no rows throws at Rows(0) and is ignored silently. The message appears only when
    ''' GetData returns Nothing. DisConnectDB runs in every case.
    ''' </summary>
    Private Sub SearchCustom()

        Dim sql As New Text.StringBuilder
        sql.Append("SELECT UserMachineInformation.UMS_Name,UserMachineInformation.Privilege,UserMachineInformation.Password,UserMachineInformation.CardNumber ")
        sql.Append("FROM (UserMachineInformation INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
        sql.Append("WHERE Machine.MachineNumber=" & Val(ComboBox3.Text) & " AND UserMachineInformation.UserMachineNumber=" & Convert.ToInt64(txtid.Value))
        Dim dt As DataTable = FunctionMain.GetData(sql.ToString)
        Try
            If dt IsNot Nothing Then
                txtname.Text = dt.Rows(0)("UMS_Name").ToString
                TextBox4.Text = dt.Rows(0)("Password").ToString
                TextBox5.Text = dt.Rows(0)("CardNumber").ToString
                ComboBox5.SelectedIndex = ConvertStringPrivilege(dt.Rows(0)("Privilege").ToString)
            Else
                MsgBox("Not found information !!", MsgBoxStyle.Critical)
            End If
        Catch ex As Exception
        End Try

        MDIParentmain.DisConnectDB()
    End Sub


    ''' <summary>
    ''' Deletes each checked user from the current device and logs one line per user with the result
    ''' text. When SB100 is set, the Dll connection is closed and OCXSBXPC is opened for the loop,
    ''' then the two are swapped back at the end.
    ''' </summary>
    Private Sub DeleteUser()

        If SB100 Then
            Call Dll.Disconnection()
            Call OCXSBXPC.Connection()
        End If
        For Each item In CheckedListBox1.CheckedItems
            ' Item text is split at the first space, then at the colon, so "ID:15 Name" yields
            ' "15". An item without a colon throws at nUMN(1).
            Dim sUMN As String = item
            ' The result starts as m209 and becomes m210 when a delete call reports success. The
            ' looped branches set m210 without checking the return values.
            Dim StdOut As String = m209
            Dim arrUMN As String() = sUMN.Split(" ")
            Dim nUMN As String() = arrUMN(0).Split(":")
            Dim svUMN As String = nUMN(1)
            ' The tests run in order with Contains, so a Serie that contains "8" or "2" takes this
            ' branch even if it also contains "FaceScan" or "Series S".
            If Serie.Contains("8") Or Serie.Contains("2") Then
                If OCXSBXPC.DeleteUser(svUMN) Then
                    StdOut = m210
                End If
            ElseIf Serie.Contains("6") Then
                For i = 0 To 11
                    OCXFWATTEND.DeleteUser(svUMN, i)
                Next
                StdOut = m210
            ElseIf Serie.Contains("FaceScan") Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                If Serie.Contains("Series S-VL") Then
                    If S_VL.DeleteUser(svUMN) Then
                        StdOut = m210
                    End If
                Else
                    If F63 = True Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                        For i = 0 To 12
                            F63Dll.DeleteUser(svUMN, i)
                        Next

                    Else
                        For i = 10 To 12
                            FaceDll.DeleteUser(svUMN, i)
                        Next

                    End If
                    StdOut = m210
                End If
            ElseIf Serie.Contains("Other") Then
                If ZK.DeleteUser(svUMN, 12) Then
                    StdOut = m210
                End If
            End If
            SetTextListBoxs("     " & svUMN & vbTab & "          " & m438 & vbTab & "             " & StdOut, recordListBox)
        Next

        If SB100 Then
            Call OCXSBXPC.Disconnection()
            Call Dll.Connection()
        End If
    End Sub

    ''' <summary>
    ''' Fills ComboBox2 with department names and inserts a "===company===" header whenever the
    ''' company differs from the previous row. Rows are ordered by department name only, so one
    ''' company can get several headers. Example: (A,X),(B,Y),(C,X) gives ===X===, A, ===Y===, B,
    ''' ===X===, C.
    ''' </summary>
    Private Sub byDepartment()
        Try
            ' DataSource is cleared first because WinForms does not allow Items to be changed
            ' while the box is data-bound.
            ComboBox2.DataSource = Nothing
            ComboBox2.Items.Clear()
            ComboBox2.Text = Nothing
        Catch ex As Exception

        End Try

        Try
            Dim strsql As String
            strsql = "SELECT DEPARTMENTS.DEPTID,DEPARTMENTS.DEPTNAME,COMPANY.COMNAMETH From DEPARTMENTS INNER JOIN COMPANY ON DEPARTMENTS.COMID = COMPANY.COMID ORDER BY DEPTNAME ASC"
            Dim dt As DataTable = FunctionMain.GetData(strsql)
            If Not dt.Rows.Count = 0 Then
                Dim checknamecom As String = ""

                For Each row As DataRow In dt.Rows

                    If row("COMNAMETH") <> checknamecom Then
                        checknamecom = row("COMNAMETH").ToString
                        ComboBox2.Items.Add("===" & checknamecom & "===")
                    End If
                    ComboBox2.Items.Add(row("DEPTNAME").ToString)
                Next


            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fills ComboBox2 with every company name, without headers, in the order the query returns
    ''' them.
    ''' </summary>
    Private Sub byCompany()
        Try
            ComboBox2.DataSource = Nothing
            ComboBox2.Items.Clear()
            ComboBox2.Text = Nothing
        Catch ex As Exception

        End Try
        Try
            Dim strsql As String
            strsql = "SELECT COMID,COMNAMETH From COMPANY"
            Dim dt As DataTable = FunctionMain.GetData(strsql)
            If Not dt.Rows.Count = 0 Then

                For Each row As DataRow In dt.Rows
                    ComboBox2.Items.Add(row("COMNAMETH").ToString)
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns the badge numbers for the department (index 1) or company (index 2) selected in
    ''' ComboBox2. Nothing is returned for a header entry, no rows, another index, or a badge that
    ''' cannot be converted to Integer. Single quotes are doubled so the name stays inside the SQL
    ''' literal.
    ''' </summary>
    Private Function GetSearchMember() As List(Of Integer)
        If ComboBox1.SelectedIndex = 1 Then
            If Not ComboBox2.SelectedItem.Contains("===") Then
                Dim sql As New Text.StringBuilder
                ' The subquery compares with "=", so the department name must match at most one
                ' DEPTID.
                sql.Append("SELECT USERINFO.Badgenumber FROM USERINFO WHERE DEFAULTDEPTID=(")
                sql.Append("SELECT DEPTID FROM DEPARTMENTS WHERE DEPTNAME='" & ComboBox2.SelectedItem.ToString.Replace("'", "''") & "')")
                Dim dt As DataTable = FunctionMain.GetData(sql.ToString)
                Try
                    If Not dt.Rows.Count = 0 Then
                        Dim getmember As New List(Of Integer)
                        For Each row As DataRow In dt.Rows
                            getmember.Add(row("Badgenumber"))
                        Next
                        Return getmember
                    End If
                Catch ex As Exception

                End Try

            End If

        ElseIf ComboBox1.SelectedIndex = 2 Then

            Dim sql As New Text.StringBuilder
            sql.Append("SELECT USERINFO.Badgenumber FROM (USERINFO INNER JOIN DEPARTMENTS ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID) INNER JOIN COMPANY ON DEPARTMENTS.COMID = COMPANY.COMID ")
            sql.Append("WHERE COMPANY.COMNAMETH= '" & ComboBox2.SelectedItem.ToString.Replace("'", "''") & "' ORDER BY int(USERINFO.Badgenumber)")
            Dim dt As DataTable = FunctionMain.GetData(sql.ToString)
            Try
                If Not dt.Rows.Count = 0 Then
                    Dim getmember As New List(Of Integer)
                    For Each row As DataRow In dt.Rows
                        getmember.Add(row("Badgenumber"))
                    Next
                    Return getmember
                End If
            Catch ex As Exception

            End Try

        End If
        Return Nothing
    End Function


    ''' <summary>
    ''' Loads every ULogin row into the caller's dt and returns True when at least one exists.
    ''' </summary>
    Private Function CheckULogin(ByRef dt As DataTable)
        Dim sql As New Text.StringBuilder
        sql.Append("SELECT * FROM ULogin")
        dt = FunctionMain.GetData(sql.ToString)
        If dt.Rows.Count > 0 Then Return True
        Return False
    End Function

    ''' <summary>
    ''' GetSeries by Model
    ''' </summary>
    Public Shared Function GetSeries(ByVal Model As String) As String
        ' Finds the device-list row whose D_Name equals Model and returns its D_Group. If no row
        ' matches, the (0) index throws.
        Dim Serie As String = MDIParentmain.dsDv.Tables(0).Select("D_Name = '" + Model + "'")(0)("D_Group").ToString
        Return Serie
    End Function

    ''' <summary>
    ''' Copies connection settings of the machine into result slots 0 to 8, so the array must have
    ''' at least nine elements. RunAutoDownload passes eleven and fills 9 and 10 itself. If no
    ''' machine row exists, result is left untouched.
    ''' </summary>
    Public Shared Sub GetConnectionStringFromDB(ByVal MachineNumber As Integer, ByRef result() As Object)

        Dim sql As New Text.StringBuilder
        sql.Append("SELECT * FROM Machine WHERE MachineNumber=" & MachineNumber)
        Dim dt As DataTable = FunctionMain.GetData(sql.ToString)

        If dt.Rows.Count > 0 Then
            result(0) = dt.Rows(0)("MachineNumber").ToString
            result(1) = dt.Rows(0)("MachineAlias").ToString
            result(2) = dt.Rows(0)("ProductType").ToString
            result(3) = dt.Rows(0)("ConnectType").ToString
            result(4) = dt.Rows(0)("IP").ToString
            result(5) = dt.Rows(0)("Port").ToString
            ' Together with the next test, slot 6 always gets either the stored password or "0"
            ' when it is empty.
            If Not dt.Rows(0)("CommPassword").ToString = "" Then
                result(6) = dt.Rows(0)("CommPassword").ToString
            End If
            If dt.Rows(0)("CommPassword").ToString = "" Then
                result(6) = "0"
            End If
            result(7) = dt.Rows(0)("SerialPort").ToString
            result(8) = dt.Rows(0)("Baudrate").ToString
        End If

    End Sub

    Public Shared Function URLToIP(ByVal vName As String) As String
        Try
            Dim entry As IPHostEntry
            entry = Dns.GetHostByName("www.google.co.th")
            Dim arr As IPAddress() = entry.AddressList
        Catch ex As Exception

        End Try

        ' The loop overwrites the result, so the last address from GetHostAddresses is returned.
        ' An empty list returns Nothing, and a lookup error returns "".
        Try
            For Each IP As IPAddress In Dns.GetHostAddresses(vName.Trim.ToString)
                URLToIP = IP.ToString
            Next
            Return URLToIP
        Catch ex As Exception

        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Returns the machine's CommPassword, or "0" when the stored value is empty, matching the
    ''' default used in GetConnectionStringFromDB.
    ''' </summary>
    Public Shared Function GetDvPassword(ByVal dvNo As String) As String
        Dim cmdText As String = "SELECT CommPassword FROM Machine WHERE MachineNumber=" & Val(dvNo)
        Dim ByObj = FunctionMain.GetObj(cmdText.ToString).ToString

        If Not String.IsNullOrEmpty(ByObj) Then Return ByObj

        Return "0"
    End Function

    ''' <summary>
    ''' Hides the form and its taskbar button and leaves the tray icon as the only visible entry.
    ''' </summary>
    Private Sub StartToTray()
        Me.Hide()
        Me.ShowInTaskbar = False
        Me.NotifyIcon1.Visible = True
    End Sub

    ''' <summary>
    ''' Puts the device into idle using the same Serie dispatch as BusyFunction. Only this method
    ''' includes "1" in the first test. "Series S-VL" takes no action here.
    ''' </summary>
    Private Sub IdleFunction()
        If Serie.Contains("8") Or Serie.Contains("2") Or Serie.Contains("1") Then
            If SB100 Then
                Dll.IdleDevice()
            Else
                OCXSBXPC.IdleDevice()
            End If
        ElseIf Serie.Contains("6") Then
            OCXFWATTEND.IdleDevice()
        ElseIf Serie.Contains("FaceScan") Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
            If F63 = True Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                If Serie.Contains("Series S-VL") Then

                Else
                    F63Dll.IdleDevice()
                End If
            Else
                FaceDll.IdleDevice()
            End If
        ElseIf Serie.Contains("Other") Then
            ZK.IdleDevice()
        End If
    End Sub
    ''' <summary>
    ''' Puts the device into busy. Unlike IdleFunction, "FaceScan" and the "Series S"/"Easy express"
    ''' cases are separate branches, and "Series S-VL" again does nothing.
    ''' </summary>
    Private Sub BusyFunction()
        If Serie.Contains("8") Or Serie.Contains("2") Or Serie.Contains("1") Then
            If SB100 Then
                Dll.BusyDevice()
            Else
                OCXSBXPC.BusyDevice()
            End If

        ElseIf Serie.Contains("6") Then
            OCXFWATTEND.BusyDevice()
        ElseIf Serie.Contains("FaceScan") Then
            If F63 = True Then
                F63Dll.BusyDevice()
            Else
                FaceDll.BusyDevice()
            End If
        ElseIf Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
            If Serie.Contains("Series S-VL") Then

            Else
                F63Dll.BusyDevice()
            End If
        ElseIf Serie.Contains("Other") Then
            ZK.BusyDevice()
        End If
    End Sub

    ''' <summary>
    ''' Sets the captions from the language strings. The download button gets a second line in Thai
    ''' or English, depending on whether sLanguage contains "TH". ComboBox6 is appended to and not
    ''' cleared, so each call adds eight more entries.
    ''' </summary>
    Private Sub MenuText()
        btAddmachine.Text = m134
        btEditmachine.Text = m40
        btdownload.Text = m41 & Environment.NewLine()

        If My.Settings.sLanguage.Contains("TH") Then
            btdownload.Text &= "เวลาเข้าออก"
        Else
            btdownload.Text &= "In-out Time"
        End If

        btDeletemachine.Text = m430
        ToolStripMenuItem4.Text = m455 + "(NEW)"
        btdownloadReccord.Text = m455 + "(ALL)"
        ToolStripButton3.Text = m295
        ToolStripButton4.Text = m431
        ToolStripButton10.Text = m432

        label8.Text = m43
        label11.Text = m249
        Label9.Text = m319
        label23.Text = m332

        Label19.Text = m54
        Label22.Text = m56
        Label15.Text = m52
        Label20.Text = m55

        Label32.Text = m433
        Label37.Text = m495
        Label43.Text = m496

        TabControl1.TabPages(0).Text = m41
        TabControl1.TabPages(1).Text = m42
        TabControl1.TabPages(2).Text = m59

        GroupBox1.Text = m222
        Button30.Text = m434
        Button3.Text = m219
        Button6.Text = m119

        GroupBox6.Text = m435
        CheckBox1.Text = m436
        Button1.Text = m307
        Button2.Text = m437
        Button4.Text = m315
        Button8.Text = m497
        Button7.Text = m498
        Button19.Text = m314
        Button29.Text = m438

        GroupBox2.Text = m439
        Label1.Text = m159
        Label2.Text = m44
        Button26.Text = m434

        GroupBox13.Text = m222
        Label6.Text = m440
        Button32.Text = m434
        Button11.Text = m219
        Button17.Text = m119

        GroupBox4.Text = m42
        RadioButton1.Text = m496
        RadioButton2.Text = m44
        RadioButton5.Text = m258
        RadioButton6.Text = m304
        RadioButton7.Text = m191
        Button9.Text = m42
        Button10.Text = m317
        Button31.Text = m441

        GroupBox3.Text = m316 & " :"
        Label27.Text = m48 & " :"
        Label3.Text = m159 & " :"
        Label31.Text = m212 & " :"
        Label4.Text = m44 & " :"
        Label33.Text = m191 & " :"
        Label34.Text = m304 & " :"
        Button21.Text = m499
        Button27.Text = m442
        Button28.Text = m42

        GroupBox9.Text = m68
        GroupBox11.Text = m445
        GroupBox12.Text = m446
        Button12.Text = m443
        Button23.Text = m443
        Button25.Text = m443
        Button13.Text = m444
        Button22.Text = m444
        Button24.Text = m444
        Label5.Text = m226
        Label28.Text = m447
        Label29.Text = m226

        GroupBox10.Text = m448
        Button5.Text = m449
        Button15.Text = m450
        Button16.Text = m451
        Button14.Text = m452
        Button18.Text = m453

        ListView1.Columns(0).Text = m48
        ListView1.Columns(1).Text = m249
        ListView1.Columns(2).Text = m320
        ListView1.Columns(3).Text = m319
        ListView1.Columns(4).Text = m47
        ListView1.Columns(5).Text = m49
        ListView1.Columns(8).Text = m476

        ComboBox6.Items.Add(m466)
        ComboBox6.Items.Add(m460)
        ComboBox6.Items.Add(m461)
        ComboBox6.Items.Add(m462)
        ComboBox6.Items.Add(m463)
        ComboBox6.Items.Add(m464)
        ComboBox6.Items.Add(m465)
        ComboBox6.Items.Add(m515)


        CheckBox3.Text = m508
        Button34.Text = m511

        CheckBox4.Text = m516
        Label35.Text = m517

    End Sub

    ''' <summary>
    ''' Runs while StartTrick is True and checks the clock against every TimeCheck in dtTimeLoad.
    ''' keeptime stops the same second from starting more than one download. It also means that when
    ''' two rows share a time, only the first one triggers.
    ''' </summary>
    Private Sub TimeTrick()
        Dim keeptime As String = ""
        While StartTrick = True
            Try
                Dim strTime As String = DateTime.Now.ToLongTimeString
                If dtTimeLoad Is Nothing Then Exit Try
                For Each row As DataRow In dtTimeLoad.Rows

                    If strTime = FormatDateTime(row("TimeCheck"), DateFormat.LongTime) And Not strTime = keeptime Then

                        ' objData has three slots. Slot 2 is left empty and reaches
                        ' RunAutoDownload as arr(2).
                        Dim objData(2) As Object
                        objData(0) = row("MachineNumber").ToString
                        objData(1) = strTime

                        AutoDownThread = New Threading.Thread(AddressOf RunAutoDownload)

                        AutoDownThread.Start(objData)
                        keeptime = strTime
                        ' This loop blocks until the download thread calls Set, so scheduled
                        ' downloads never overlap.
                        _WaitHandle_FirstThreadDone.WaitOne()

                    End If
                Next
            Catch ex As Exception

            End Try

        End While

    End Sub


    ''' <summary>
    ''' Builds the eleven-slot settings array (machine settings 0 to 8, trigger time 9, arr(2) in
    ''' 10) and runs the download. The waiting loop is signalled before the log is written, so it is
    ''' not held while Invoke waits for the UI thread. The Finally block signals on failure too,
    ''' such as a non-numeric machine number in CInt, and signalled prevents a second Set.
    ''' </summary>
    Private Sub RunAutoDownload(ByVal arr() As Object)
        Dim signalled As Boolean = False
        Try
            Dim resultObj(10) As Object
            GetConnectionStringFromDB(CInt(arr(0)), resultObj)
            resultObj(9) = arr(1)
            resultObj(10) = arr(2)
            Dim cAutoDown As New AutoDownload
            Dim StdLog As String = ""
            cAutoDown.AutoDowLogNew(resultObj, StdLog)

            _WaitHandle_FirstThreadDone.Set()
            signalled = True

            SetTextListBoxs(StdLog, recordListBox)

        Catch ex As Exception

        Finally
            If Not signalled Then _WaitHandle_FirstThreadDone.Set()
        End Try

    End Sub

    ''' <summary>
    ''' Adds a line to the ListView from any thread. Off the UI thread, it calls itself again
    ''' through Me.Invoke, which blocks the caller until the item is added.
    ''' </summary>
    Private Sub SetTextListBoxs(ByVal text As String, ByVal obj As ListView)
        If obj.InvokeRequired Then
            Dim d As New SetTextListBox(AddressOf SetTextListBoxs)
            Me.Invoke(d, New Object() {text, obj})

        Else
            obj.Items.Add(text)
            obj.EnsureVisible(obj.Items.Count - 1) 'Scroll to last appended item 
        End If

    End Sub

#End Region


End Class
