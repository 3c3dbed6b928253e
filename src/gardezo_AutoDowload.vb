' Lets the user pick a device listed from the Machine table, edit up to seven daily times and
' weekday flags for it in the AutoLoadTime and AutoLoadStart tables, switch its StartStatus on or
' off, and set log-export options kept in My.Settings. Loading fills the list and captions. A
' click on a row loads that machine's times, days and start state and sets Selected, which the
' save and start/stop handlers require. Every write first tries an UPDATE and falls back to an
' INSERT only when the update call returns False. Most methods read the machine number from the
' focused list item's text, while Button1 and Button2 read it from DvSelectNo, which CheckStart
' fills.
Imports System.Text
Imports System.Data
Public Class gardezo_AutoDowload
    Inherits System.Windows.Forms.Form

    Dim AtLoad As New AutoDownload
    ''' <summary>
    ''' Only ListView1_Click sets this to True, so the automatic row selection during Load does not
    ''' unlock Button1, Button2, Button3 or SaveProfileTime; the user must click a row first.
    ''' </summary>
    Dim Selected As Boolean = False

    ''' <summary>
    ''' Fills every caption from mdtext. The seven m472 labels and the seven m473 labels are the two
    ''' captions beside each time slot's pair of boxes.
    ''' </summary>
    Private Sub MenuText()
            Me.GroupBox1.Text = mdtext.m432
            Me.Label3.Text = mdtext.m48
            Me.Label6.Text = mdtext.m476
            Me.Button3.Text = mdtext.m477
            Me.Button1.Text = mdtext.m478
            Me.Button2.Text = mdtext.m479

            Me.GroupBox4.Text = mdtext.m459
            Me.SundayCheck.Text = mdtext.m466
            Me.MondayCheck.Text = mdtext.m460
            Me.TuesdayCheck.Text = mdtext.m461
            Me.WednesdayCheck.Text = mdtext.m462
            Me.ThursdayCheck.Text = mdtext.m463
            Me.FridayCheck.Text = mdtext.m464
            Me.SaturdayCheck.Text = mdtext.m465

            Me.GroupBox3.Text = mdtext.m226
            Me.Label2.Text = mdtext.m472
            Me.Label7.Text = mdtext.m472
            Me.Label10.Text = mdtext.m472
            Me.Label14.Text = mdtext.m472
            Me.Label17.Text = mdtext.m472
            Me.Label9.Text = mdtext.m472
            Me.Label18.Text = mdtext.m472

            Me.Label4.Text = mdtext.m473
            Me.Label5.Text = mdtext.m473
            Me.Label8.Text = mdtext.m473
            Me.Label12.Text = mdtext.m473
            Me.Label15.Text = mdtext.m473
            Me.Label1.Text = mdtext.m473
            Me.Label13.Text = mdtext.m473

            ' Column order 0 to 5 matches val(0) to val(5) in CallDeviceList, so the two must
            ' change together.
            Me.ListView1.Columns(0).Text = mdtext.m48
            Me.ListView1.Columns(1).Text = mdtext.m249
            Me.ListView1.Columns(2).Text = mdtext.m46
            Me.ListView1.Columns(3).Text = mdtext.m320
            Me.ListView1.Columns(4).Text = mdtext.m319
            Me.ListView1.Columns(5).Text = mdtext.m47
            ' Each slot caption is the shared m226 text plus its slot number, so slot 3 reads m226
            ' & " 3".
            Me.CheckTime1.Text = mdtext.m226 & " 1"
            Me.CheckTime2.Text = mdtext.m226 & " 2"
            Me.CheckTime3.Text = mdtext.m226 & " 3"
            Me.CheckTime4.Text = mdtext.m226 & " 4"
            Me.CheckTime5.Text = mdtext.m226 & " 5"
            Me.CheckTime6.Text = mdtext.m226 & " 6"
            Me.CheckTime7.Text = mdtext.m226 & " 7"
            Me.GroupBox6.Text = mdtext.m504
            Me.Label16.Text = mdtext.m505
            Me.SaveChkB.Text = mdtext.m506
            Me.Button4.Text = mdtext.m507
            Me.SplitBox.Text = mdtext.m523
            Me.Button5.Text = mdtext.m525
    End Sub

    Private Sub GetGroup()
    End Sub
    ''' <summary>
    ''' Adds one list row per Machine record whose Series differs from the literal in the query. Any
    ''' exception while reading rows is swallowed, which leaves the list partly or wholly empty.
    ''' </summary>
    Private Sub CallDeviceList()
        Dim ds As DataTable
        Dim sql As New StringBuilder

        sql.Append("SELECT * FROM Machine WHERE Series <> 'Gseries 8U'")
        ds = FunctionMain.GetData(sql.ToString)

        Try
            If ds.Rows.Count > 0 Then
                For Each rw As DataRow In ds.Rows
                    ' A VB array bound of 5 gives six elements, indexes 0 to 5, one for each
                    ' column.
                    Dim val(5) As String
                    val(0) = rw("MachineNumber").ToString
                    val(1) = rw("MachineAlias").ToString
                    val(2) = rw("Series").ToString
                    val(3) = rw("ProductType").ToString
                    val(4) = rw("ConnectType").ToString
                    val(5) = rw("IP").ToString
                    ' The first array element becomes the item's Text, so MachineNumber is what
                    ' CallTimeLoad, CallDays, CheckStart and the save methods later convert to an
                    ' Integer.
                    Dim Li As New ListViewItem(val)
                    ListView1.Items.Add(Li)
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Clears all fourteen boxes and seven slot checkboxes, then fills them from the focused
    ''' machine's AutoLoadTime rows. Any failure, including having no focused item, is caught and
    ''' leaves the form cleared.
    ''' </summary>
    Private Sub CallTimeLoad()
        Try

            Dim EnrollNumber As Integer
            Dim ds As DataTable
            Dim sql As String

            ClearMaskTextBox()
            ClearCheckbox()
            ' Assigning the item text to an Integer converts it implicitly, so the text in column
            ' 0 must be numeric.
            EnrollNumber = ListView1.Items(ListView1.FocusedItem.Index).Text
            sql = "SELECT * FROM AutoLoadTime WHERE MachineNumber=" & EnrollNumber
            ds = FunctionMain.GetData(sql)
            If ds IsNot Nothing Then
                If ds.Rows.Count > 0 Then
                    For Each rw As DataRow In ds.Rows
                        Dim TimeString As String = ""
                        Dim NewTime As String = ""
                        Dim Spl() As String = Nothing
                        If Not rw("TimeCheck").ToString = "" Then
                            ' ShortTime formatting gives 24-hour hour:minute text. A stored 08:30
                            ' becomes "08:30", and the split yields Spl(0)="08" and Spl(1)="30".
                            NewTime = FormatDateTime(rw("TimeCheck"), DateFormat.ShortTime)
                            Spl = NewTime.Split(CChar(":"))
                        End If

                        ' Each TimeNo maps to one fixed hour/minute box pair: 1→1/2, 2→6/5, 3→9/8,
                        ' 4→15/14, 5→12/11, 6→4/3, 7→10/7. The first box holds the hour.
                        ' SaveProfileTime and the CheckTime handlers use the same pairs. Rows with
                        ' any other TimeNo are ignored.
                        Select Case rw("TimeNo")
                            Case 1
                                ' Setting Checked fires CheckTime1_CheckedChanged, which enables
                                ' or disables the slot's boxes to match. The Enable value is
                                ' converted implicitly to Boolean.
                                CheckTime1.Checked = rw("Enable")
                                ' Spl stays Nothing when TimeCheck is empty, so both boxes get the
                                ' empty TimeString.
                                If Spl Is Nothing Then
                                    MaskedTextBox1.Text = TimeString
                                    MaskedTextBox2.Text = TimeString
                                Else
                                    MaskedTextBox1.Text = Spl(0)
                                    MaskedTextBox2.Text = Spl(1)
                                End If

                            Case 2
                                CheckTime2.Checked = rw("Enable")
                                If Spl Is Nothing Then
                                    MaskedTextBox6.Text = TimeString
                                    MaskedTextBox5.Text = TimeString
                                Else
                                    MaskedTextBox6.Text = Spl(0)
                                    MaskedTextBox5.Text = Spl(1)
                                End If

                            Case 3
                                CheckTime3.Checked = rw("Enable")
                                If Spl Is Nothing Then
                                    MaskedTextBox9.Text = TimeString
                                    MaskedTextBox8.Text = TimeString
                                Else
                                    MaskedTextBox9.Text = Spl(0)
                                    MaskedTextBox8.Text = Spl(1)
                                End If

                            Case 4
                                CheckTime4.Checked = rw("Enable")
                                If Spl Is Nothing Then
                                    MaskedTextBox15.Text = TimeString
                                    MaskedTextBox14.Text = TimeString
                                Else
                                    MaskedTextBox15.Text = Spl(0)
                                    MaskedTextBox14.Text = Spl(1)
                                End If

                            Case 5
                                CheckTime5.Checked = rw("Enable")
                                If Spl Is Nothing Then
                                    MaskedTextBox12.Text = TimeString
                                    MaskedTextBox11.Text = TimeString
                                Else
                                    MaskedTextBox12.Text = Spl(0)
                                    MaskedTextBox11.Text = Spl(1)
                                End If

                            Case 6
                                CheckTime6.Checked = rw("Enable")
                                If Spl Is Nothing Then
                                    MaskedTextBox4.Text = TimeString
                                    MaskedTextBox3.Text = TimeString
                                Else
                                    MaskedTextBox4.Text = Spl(0)
                                    MaskedTextBox3.Text = Spl(1)
                                End If
                            Case 7
                                CheckTime7.Checked = rw("Enable")
                                If Spl Is Nothing Then
                                    MaskedTextBox10.Text = TimeString
                                    MaskedTextBox7.Text = TimeString
                                Else
                                    MaskedTextBox10.Text = Spl(0)
                                    MaskedTextBox7.Text = Spl(1)
                                End If

                        End Select
                    Next
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only the first AutoLoadStart row for the machine is read. Clearing first means a machine
    ''' with no row shows every weekday unchecked.
    ''' </summary>
    Private Sub CallDays()
        Dim intDevSerNumber As Integer
        Dim ds As DataTable
        Dim sql As String
        ClearDaysCheckbox()

        intDevSerNumber = ListView1.Items(ListView1.FocusedItem.Index).Text
        sql = "SELECT * FROM AutoLoadStart WHERE MachineNumber =" & intDevSerNumber
        ds = FunctionMain.GetData(sql.ToString)

        If ds IsNot Nothing Then
            If ds.Rows.Count > 0 Then
                SundayCheck.Checked = ds.Rows(0).Item("Sunday")
                MondayCheck.Checked = ds.Rows(0).Item("Monday")
                TuesdayCheck.Checked = ds.Rows(0).Item("Tuesday")
                WednesdayCheck.Checked = ds.Rows(0).Item("Wednesday")
                ThursdayCheck.Checked = ds.Rows(0).Item("Thursday")
                FridayCheck.Checked = ds.Rows(0).Item("Friday")
                SaturdayCheck.Checked = ds.Rows(0).Item("Saturday")

            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the focused machine number and its start state, and enables exactly one of Button1
    ''' (start) and Button2 (stop).
    ''' </summary>
    Private Sub CheckStart()
        Try
            Dim intDevSerNumber As Integer
            Dim sqlString As String
            Dim status As String

            intDevSerNumber = ListView1.Items(ListView1.FocusedItem.Index).Text
            sqlString = "SELECT StartStatus FROM AutoLoadStart WHERE MachineNumber =" & intDevSerNumber
            status = FunctionMain.GetObj(sqlString)

            ' A String compared with Nothing in VB is compared as empty, so the first two tests
            ' are equivalent. Only a missing, empty or "False" status counts as stopped; any other
            ' text, such as "True", counts as started.
            If status = Nothing Or status = "" Or status = "False" Then
                DvSelectNo.Text = intDevSerNumber.ToString
                DvSelectState.Text = "Stop"
                Button1.Enabled = True
                Button2.Enabled = False
            Else
                DvSelectNo.Text = intDevSerNumber.ToString
                DvSelectState.Text = "Start"
                Button1.Enabled = False
                Button2.Enabled = True

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Empties all fourteen hour and minute boxes so that slots with no stored row show blank.
    ''' </summary>
    Private Sub ClearMaskTextBox()
        MaskedTextBox1.Text = ""
        MaskedTextBox11.Text = ""
        MaskedTextBox12.Text = ""
        MaskedTextBox14.Text = ""
        MaskedTextBox15.Text = ""
        MaskedTextBox2.Text = ""
        MaskedTextBox5.Text = ""
        MaskedTextBox6.Text = ""
        MaskedTextBox8.Text = ""
        MaskedTextBox9.Text = ""
        MaskedTextBox4.Text = ""
        MaskedTextBox3.Text = ""
        MaskedTextBox10.Text = ""
        MaskedTextBox7.Text = ""
    End Sub
    ''' <summary>
    ''' Unchecking fires each slot's CheckedChanged handler, which also disables that slot's boxes.
    ''' </summary>
    Private Sub ClearCheckbox()
        CheckTime1.Checked = False
        CheckTime2.Checked = False
        CheckTime3.Checked = False
        CheckTime4.Checked = False
        CheckTime5.Checked = False
        CheckTime6.Checked = False
        CheckTime7.Checked = False
    End Sub

    Private Sub ClearDaysCheckbox()
        SundayCheck.Checked = False
        MondayCheck.Checked = False
        TuesdayCheck.Checked = False
        WednesdayCheck.Checked = False
        ThursdayCheck.Checked = False
        FridayCheck.Checked = False
        SaturdayCheck.Checked = False
    End Sub

    ''' <summary>
    ''' Writes all seven slots for the focused machine, one slot at a time.
    ''' </summary>
    Private Sub SaveProfileTime()
        If Selected Then
            Dim intDevSerNumber As Integer
            Dim TimeString As String

            intDevSerNumber = ListView1.Items(ListView1.FocusedItem.Index).Text
            TimeString = ""

            ' Every checked slot is validated before any row is written, so one bad time leaves
            ' all slots unchanged. The exit names the slot, and Button3 still goes on to SaveDays.
            If CheckTime1.Checked Then
                If Not CheckTimeSyntax(MaskedTextBox1.Text, MaskedTextBox2.Text) Then MsgBox("Time 1 ไม่สำเร็จ !!", MsgBoxStyle.Critical) : Exit Sub
            End If
            If CheckTime2.Checked Then
                If Not CheckTimeSyntax(MaskedTextBox6.Text, MaskedTextBox5.Text) Then MsgBox("Time 2 ไม่สำเร็จ !!", MsgBoxStyle.Critical) : Exit Sub
            End If
            If CheckTime3.Checked Then
                If Not CheckTimeSyntax(MaskedTextBox9.Text, MaskedTextBox8.Text) Then MsgBox("Time 3 ไม่สำเร็จ !!", MsgBoxStyle.Critical) : Exit Sub
            End If
            If CheckTime4.Checked Then
                If Not CheckTimeSyntax(MaskedTextBox15.Text, MaskedTextBox14.Text) Then MsgBox("Time 4 ไม่สำเร็จ !!", MsgBoxStyle.Critical) : Exit Sub
            End If
            If CheckTime5.Checked Then
                If Not CheckTimeSyntax(MaskedTextBox12.Text, MaskedTextBox11.Text) Then MsgBox("Time 5 ไม่สำเร็จ !!", MsgBoxStyle.Critical) : Exit Sub
            End If
            If CheckTime6.Checked Then
                If Not CheckTimeSyntax(MaskedTextBox4.Text, MaskedTextBox3.Text) Then MsgBox("Time 6 ไม่สำเร็จ !!", MsgBoxStyle.Critical) : Exit Sub
            End If
            If CheckTime7.Checked Then
                If Not CheckTimeSyntax(MaskedTextBox10.Text, MaskedTextBox7.Text) Then MsgBox("Time 7 ไม่สำเร็จ !!", MsgBoxStyle.Critical) : Exit Sub
            End If

            ' An unchecked slot passes Nothing, so SqlUpdateProfile changes only Enable and keeps
            ' the stored time. A failure message names the slot, but the later slots are still
            ' written.
            If CheckTime1.Checked Then ' Set 1 time
                ' Hour "08" and minute "30" give "08:30", the exact HH:mm form that the profile
                ' functions parse.
                TimeString = Trim(MaskedTextBox1.Text & ":" & MaskedTextBox2.Text)
            Else
                TimeString = Nothing
            End If
            If (Not (SqlUpdateProfile(intDevSerNumber, TimeString, 1, CheckTime1.Checked))) Then
                If (Not (SqlInsertProfile(intDevSerNumber, TimeString, 1, CheckTime1.Checked))) Then
                    MsgBox("Time 1 ไม่สำเร็จ !!", MsgBoxStyle.Critical)
                End If
            End If

            If CheckTime2.Checked Then ' Set 2 time
                TimeString = Trim(MaskedTextBox6.Text & ":" & MaskedTextBox5.Text)
            Else
                TimeString = Nothing
            End If
            If (Not (SqlUpdateProfile(intDevSerNumber, TimeString, 2, CheckTime2.Checked))) Then
                If (Not (SqlInsertProfile(intDevSerNumber, TimeString, 2, CheckTime2.Checked))) Then
                    MsgBox("Time 2 ไม่สำเร็จ !!", MsgBoxStyle.Critical)
                End If
            End If

            If CheckTime3.Checked Then ' Set 3 time
                TimeString = Trim(MaskedTextBox9.Text & ":" & MaskedTextBox8.Text)
            Else
                TimeString = Nothing
            End If
            If (Not (SqlUpdateProfile(intDevSerNumber, TimeString, 3, CheckTime3.Checked))) Then
                If (Not (SqlInsertProfile(intDevSerNumber, TimeString, 3, CheckTime3.Checked))) Then
                    MsgBox("Time 3 ไม่สำเร็จ !!", MsgBoxStyle.Critical)
                End If
            End If

            If CheckTime4.Checked Then ' Set 4 time
                TimeString = Trim(MaskedTextBox15.Text & ":" & MaskedTextBox14.Text)
            Else
                TimeString = Nothing
            End If
            If (Not (SqlUpdateProfile(intDevSerNumber, TimeString, 4, CheckTime4.Checked))) Then
                If (Not (SqlInsertProfile(intDevSerNumber, TimeString, 4, CheckTime4.Checked))) Then
                    MsgBox("Time 4 ไม่สำเร็จ !!", MsgBoxStyle.Critical)
                End If
            End If

            If CheckTime5.Checked Then ' Set 5 time
                TimeString = Trim(MaskedTextBox12.Text & ":" & MaskedTextBox11.Text)
            Else
                TimeString = Nothing
            End If
            If (Not (SqlUpdateProfile(intDevSerNumber, TimeString, 5, CheckTime5.Checked))) Then
                If (Not (SqlInsertProfile(intDevSerNumber, TimeString, 5, CheckTime5.Checked))) Then
                    MsgBox("Time 5 ไม่สำเร็จ !!", MsgBoxStyle.Critical)
                End If
            End If

            If CheckTime6.Checked Then 'Set 6 time
                TimeString = Trim(MaskedTextBox4.Text & ":" & MaskedTextBox3.Text)
            Else
                TimeString = Nothing
            End If
            If (Not (SqlUpdateProfile(intDevSerNumber, TimeString, 6, CheckTime6.Checked))) Then
                If (Not (SqlInsertProfile(intDevSerNumber, TimeString, 6, CheckTime6.Checked))) Then
                    MsgBox("Time 6 ไม่สำเร็จ !!", MsgBoxStyle.Critical)
                End If
            End If


            If CheckTime7.Checked Then 'Set 7 time
                TimeString = Trim(MaskedTextBox10.Text & ":" & MaskedTextBox7.Text)
            Else
                TimeString = Nothing
            End If
            If (Not (SqlUpdateProfile(intDevSerNumber, TimeString, 7, CheckTime7.Checked))) Then
                If (Not (SqlInsertProfile(intDevSerNumber, TimeString, 7, CheckTime7.Checked))) Then
                    MsgBox("Time 7 ไม่สำเร็จ !!", MsgBoxStyle.Critical)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Tries an update of the focused machine's weekday flags first. SqlInsertDays runs only when
    ''' that update call returns False.
    ''' </summary>
    Private Sub SaveDays()
        Dim intDevSerNumber As Integer

        intDevSerNumber = ListView1.Items(ListView1.FocusedItem.Index).Text

        If Not (SqlUpdateDays(intDevSerNumber)) Then
            If SqlInsertDays(intDevSerNumber) = False Then
                MsgBox("Insert Days Error !!")
            End If
        End If
    End Sub

    Private Function SqlInsertProfile(ByVal MachineNumber As Integer, ByVal TimeString As String, ByVal TimeNo As Integer, ByVal Status As Boolean) As Boolean
        Try
            Dim sqlCommand As New StringBuilder
            Dim Param As Dictionary(Of String, Object)
            Dim myDate As Date = Nothing

            ' Because comparing with Nothing equals comparing with "", both tests are the same.
            ' ParseExact with "HH:mm" needs two-digit fields: "08:30" parses, while "8:30" throws
            ' and the function returns False.
            If TimeString <> "" And TimeString <> Nothing Then myDate = Date.ParseExact(TimeString, "HH:mm", Nothing)

            If TimeString <> "" And TimeString <> Nothing Then
                sqlCommand.Append("INSERT INTO AutoLoadTime ([MachineNumber],[TimeNo],[TimeCheck],[Enable]) values(")
                ' The Boolean Status is concatenated as the quoted text 'True' or 'False'.
                ' SqlUpdateProfile writes Enable the same way.
                sqlCommand.Append(MachineNumber & "," & TimeNo & ",@TIME,'" & Status & "')")
            Else
                sqlCommand.Append("INSERT INTO AutoLoadTime ([MachineNumber],[TimeNo],[TimeCheck],[Enable]) values(")
                sqlCommand.Append(MachineNumber & "," & TimeNo & ",null,'" & Status & "')")
            End If

            Param = New Dictionary(Of String, Object)
            ' The dictionary is built in both cases but is passed only on the timed branch, where
            ' the command contains @TIME.
            Param.Add("@TIME", myDate)
            If TimeString <> "" And TimeString <> Nothing Then
                If FunctionMain.SetValueWithDate(sqlCommand.ToString, Param) Then
                    Return True
                End If
            Else
                If FunctionMain.SetValue(sqlCommand.ToString) Then
                    Return True
                End If
            End If

        Catch ex As Exception

        End Try
        Return False
    End Function

    ''' <summary>
    ''' Updates the row keyed by machine and slot number. Unlike the insert, a Nothing TimeString
    ''' leaves TimeCheck as it is and changes only Enable.
    ''' </summary>
    Private Function SqlUpdateProfile(ByVal MachineNumber As Integer, ByVal TimeString As String, ByVal TimeNo As Integer, ByVal Status As Boolean) As Boolean
        Try
            Dim SqlCmd As New StringBuilder
            Dim Param As Dictionary(Of String, Object)
            Dim myDate As Date = Nothing

            ' Both tests are equivalent for a String, so the parse runs for any non-empty text.
            ' Text that is not HH:mm throws here, and the Catch returns False.
            If TimeString <> "" Or TimeString <> Nothing Then myDate = Date.ParseExact(TimeString, "HH:mm", Nothing)

            SqlCmd.Append("UPDATE AutoLoadTime SET ")

            ' This holds for Nothing and also for "", and it matches the test at 463, which picks
            ' SetValue because this command has no @TIME placeholder.
            If TimeString = Nothing Then
                SqlCmd.Append("[Enable]= '" & Status & "' ")
            ElseIf TimeString = ":" Then
                SqlCmd.Append("[TimeCheck]= null, ")
                SqlCmd.Append("[Enable]= '" & Status & "' ")
            Else
                SqlCmd.Append("[TimeCheck]= @TIME, ")
                SqlCmd.Append("[Enable]= '" & Status & "' ")
            End If

            ' Machine number and slot number are both concatenated, so each machine/slot pair is
            ' expected to have one row.
            SqlCmd.Append("WHERE MachineNumber = " & MachineNumber & " AND TimeNo=" & TimeNo)
            Param = New Dictionary(Of String, Object)
            Param.Add("@TIME", myDate)
            If TimeString = Nothing Then
                If FunctionMain.SetValue(SqlCmd.ToString) Then
                    Return True
                End If
            Else
                If FunctionMain.SetValueWithDate(SqlCmd.ToString, Param) Then
                    Return True
                End If
            End If

        Catch ex As Exception

        End Try
        Return False
    End Function

    ''' <summary>
    ''' Inserts only MachineNumber and StartStatus. The weekday columns are filled afterwards by
    ''' SqlUpdateDays when the call comes through SqlInsertDays.
    ''' </summary>
    Private Function SqlInsertStart(ByVal MachineNumber As Integer, ByVal Status As Boolean) As Boolean
        Try

            Dim sqlCommand As New StringBuilder
            sqlCommand.Append("INSERT INTO AutoLoadStart ([MachineNumber],[StartStatus]) values(")
            ' Boolean.ToString gives "True" or "False", the same text CheckStart compares with
            ' "False".
            sqlCommand.Append(MachineNumber & ",'" & Status.ToString & "')")

            If FunctionMain.SetValue(sqlCommand.ToString) Then Return True
        Catch ex As Exception

        End Try
        Return False
    End Function

    Private Function SqlUpdateStart(ByVal MachineNumber As Integer, ByVal Status As Boolean) As Boolean
        Try

            Dim SqlCmd As New StringBuilder
            ' The same Boolean-to-text form as the insert, so CheckStart reads either write the
            ' same way.
            SqlCmd.Append("UPDATE AutoLoadStart SET [StartStatus]='" & Status.ToString & "' ")
            SqlCmd.Append("WHERE MachineNumber=" & MachineNumber)
            If FunctionMain.SetValue(SqlCmd.ToString) Then Return True
        Catch ex As Exception

        End Try
        Return False
    End Function

    ''' <summary>
    ''' Declared without a return type, so it returns an Object holding a Boolean; SaveDays compares
    ''' it with False. It creates the row as stopped, then writes the weekday flags into it.
    ''' </summary>
    Private Function SqlInsertDays(ByVal MachineNumber As Integer)
        If SqlInsertStart(MachineNumber, False) Then
            If SqlUpdateDays(MachineNumber) Then
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Reads the seven weekday checkboxes at call time and writes each as 'True' or 'False'. Every
    ''' column except Saturday is followed by a comma, so the clause ends cleanly before WHERE.
    ''' </summary>
    Private Function SqlUpdateDays(ByVal MachineNumber As Integer) As Boolean
        Try
            Dim SqlCmd As New StringBuilder

            SqlCmd.Append("UPDATE AutoLoadStart SET ")

            SqlCmd.Append("[Sunday]='" & SundayCheck.Checked.ToString & "' ,")
            SqlCmd.Append("[Monday]='" & MondayCheck.Checked.ToString & "' ,")
            SqlCmd.Append("[Tuesday]='" & TuesdayCheck.Checked.ToString & "' ,")
            SqlCmd.Append("[Wednesday]='" & WednesdayCheck.Checked.ToString & "' ,")
            SqlCmd.Append("[Thursday]='" & ThursdayCheck.Checked.ToString & "' ,")
            SqlCmd.Append("[Friday]='" & FridayCheck.Checked.ToString & "' ,")
            SqlCmd.Append("[Saturday]='" & SaturdayCheck.Checked.ToString & "' ")
            SqlCmd.Append("WHERE MachineNumber=" & MachineNumber)

            If FunctionMain.SetValue(SqlCmd.ToString) Then Return True
        Catch ex As Exception

        End Try
        Return False
    End Function

    ''' <summary>
    ''' Returns True only for hour 0–23 and minute 0–59 with neither trimmed field one character
    ''' long. ("08","30") passes; ("8","30") fails on length; ("24","00") fails on range; ("","30")
    ''' fails because CInt("") throws.
    ''' </summary>
    Private Function CheckTimeSyntax(ByVal Hr As String, ByVal Min As String) As Boolean
        Try
            If CInt(Hr) > 23 Or CInt(Min) > 59 Then Return False 'format ผิด
            If Trim(Hr).Length = 1 Or Trim(Min).Length = 1 Then Return False
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Starts the one-second clock, fills the list and captions, tries to select the first row,
    ''' then loads that row's times and start state and the export settings.
    ''' </summary>
    Private Sub gardezo_AutoDowload_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Timer1.Interval = 1000
        Timer1.Enabled = True

        Call CallDeviceList()
        Call MenuText()

        Try

            ' Indexing item 0 throws on an empty list; the Catch lets the form open with nothing
            ' selected.
            Me.ListView1.Items(0).Selected = True

        Catch ex As Exception

        End Try

        CallTimeLoad()
        CheckStart()

        ' An empty stored path falls back to an alog folder under the current directory, with a
        ' trailing separator.
        If Not String.IsNullOrEmpty(My.Settings.ExportPath) Then
            txtPath.Text = My.Settings.ExportPath
        Else
            txtPath.Text = Environment.CurrentDirectory & "\alog\"
        End If
        ' This runs after txtPath is filled. When the stored flag is True, the resulting
        ' CheckedChanged saves the path just shown.
        SaveChkB.Checked = My.Settings.EnableExport
        MDIParentmain.DisConnectDB()
    End Sub

    ''' <summary>
    ''' Refreshes the clock label each second with the current local time in 24-hour HH:mm:ss.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Label11.Text = (DateTime.Now).ToString("HH:mm:ss")
    End Sub

    ''' <summary>
    ''' Loads the clicked machine's times, then its days, then its start state, and only then marks
    ''' a device as selected.
    ''' </summary>
    Private Sub ListView1_Click(sender As Object, e As System.EventArgs) Handles ListView1.Click
        CallTimeLoad()
        CallDays()
        CheckStart()
        Selected = True
    End Sub

    ''' <summary>
    ''' Saves the times before the days; a validation exit in SaveProfileTime still lets SaveDays
    ''' run. AutoDownload.ChkTimeDownload and the disconnect follow both writes.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        If Selected Then
            SaveProfileTime()
            SaveDays()
            AutoDownload.ChkTimeDownload()
            MDIParentmain.DisConnectDB()
        Else
            MsgBox("Please select device !!", MsgBoxStyle.Critical)
        End If

    End Sub

#Region "Time Checkbox"
    ''' <summary>
    ''' Each slot handler enables its two labels and hour/minute boxes only while its checkbox is
    ''' checked. These handlers also fire when CallTimeLoad or ClearCheckbox set Checked in code.
    ''' </summary>
    Private Sub CheckTime1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckTime1.CheckedChanged
        If CheckTime1.Checked Then
            Label4.Enabled = True
            Label2.Enabled = True
            MaskedTextBox1.Enabled = True
            MaskedTextBox2.Enabled = True
        Else
            Label4.Enabled = False
            Label2.Enabled = False
            MaskedTextBox1.Enabled = False
            MaskedTextBox2.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Slot 2 uses boxes 6 (hour) and 5 (minute), the same pair CallTimeLoad and SaveProfileTime
    ''' use.
    ''' </summary>
    Private Sub CheckTime2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckTime2.CheckedChanged
        If CheckTime2.Checked Then
            Label7.Enabled = True
            Label5.Enabled = True
            MaskedTextBox5.Enabled = True
            MaskedTextBox6.Enabled = True
        Else
            Label7.Enabled = False
            Label5.Enabled = False
            MaskedTextBox5.Enabled = False
            MaskedTextBox6.Enabled = False
        End If

    End Sub

    Private Sub CheckTime3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckTime3.CheckedChanged
        If CheckTime3.Checked Then
            Label10.Enabled = True
            Label8.Enabled = True
            MaskedTextBox9.Enabled = True
            MaskedTextBox8.Enabled = True
        Else
            Label10.Enabled = False
            Label8.Enabled = False
            MaskedTextBox9.Enabled = False
            MaskedTextBox8.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Slot 4 uses boxes 15 (hour) and 14 (minute).
    ''' </summary>
    Private Sub CheckTime4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckTime4.CheckedChanged
        If CheckTime4.Checked Then
            Label17.Enabled = True
            Label15.Enabled = True
            MaskedTextBox15.Enabled = True
            MaskedTextBox14.Enabled = True
        Else
            Label17.Enabled = False
            Label15.Enabled = False
            MaskedTextBox15.Enabled = False
            MaskedTextBox14.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Slot 5 uses boxes 12 (hour) and 11 (minute).
    ''' </summary>
    Private Sub CheckTime5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckTime5.CheckedChanged
        If CheckTime5.Checked Then
            Label14.Enabled = True
            Label12.Enabled = True
            MaskedTextBox12.Enabled = True
            MaskedTextBox11.Enabled = True
        Else
            Label14.Enabled = False
            Label12.Enabled = False
            MaskedTextBox12.Enabled = False
            MaskedTextBox11.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Slot 6 uses boxes 4 (hour) and 3 (minute).
    ''' </summary>
    Private Sub CheckTime6_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckTime6.CheckedChanged
        If CheckTime6.Checked Then
            Label9.Enabled = True
            Label1.Enabled = True
            MaskedTextBox4.Enabled = True
            MaskedTextBox3.Enabled = True
        Else
            Label9.Enabled = False
            Label1.Enabled = False
            MaskedTextBox4.Enabled = False
            MaskedTextBox3.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Slot 7 uses boxes 10 (hour) and 7 (minute).
    ''' </summary>
    Private Sub CheckTime7_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckTime7.CheckedChanged
        If CheckTime7.Checked Then
            Label18.Enabled = True
            Label13.Enabled = True
            MaskedTextBox10.Enabled = True
            MaskedTextBox7.Enabled = True
        Else
            Label18.Enabled = False
            Label13.Enabled = False
            MaskedTextBox10.Enabled = False
            MaskedTextBox7.Enabled = False
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Sets StartStatus True for the machine shown in DvSelectNo. When DelWhenDone is on, the user
    ''' must confirm first; answering No changes nothing.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If Selected Then
            Dim OK As Boolean = True
            Dim Result As MsgBoxResult
            Dim intDevSerNumber As Integer

            If My.Settings.DelWhenDone Then
                Result = MsgBox("Program will delete all Glogs when download logs complete." & Environment.NewLine & "Do you want to continue?", MsgBoxStyle.YesNo)
                OK = (Result = MsgBoxResult.Yes)
            End If

            If OK Then
                ' Uses the number CheckStart last displayed, not the focused item, so the machine
                ' written is the one whose state is shown.
                intDevSerNumber = DvSelectNo.Text

                ' If both the update and the insert fail, the sub exits before CheckStart, so the
                ' buttons and state label keep their old values.
                If (Not (SqlUpdateStart(intDevSerNumber, True))) Then
                    If Not SqlInsertStart(intDevSerNumber, True) Then
                        Exit Sub
                    End If
                End If

                ' Re-reading the status swaps the enabled buttons, so Button2 becomes the
                ' available action.
                CheckStart()
                AutoDownload.ChkTimeDownload()
                MDIParentmain.DisConnectDB()
            End If
        Else
            MsgBox("Please select device !!", MsgBoxStyle.Critical)
        End If

    End Sub

    ''' <summary>
    ''' On every close, passes the parent form's sync fields to AutoDownload.GetSyncTime, then calls
    ''' ChkTimeDownload and disconnects.
    ''' </summary>
    Private Sub gardezo_AutoDowload_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        AutoDownload.GetSyncTime(MDIParentmain.SyncEnable, MDIParentmain.SyncTime, MDIParentmain.SyncDay)
        AutoDownload.ChkTimeDownload()
        MDIParentmain.DisConnectDB()
    End Sub

    ''' <summary>
    ''' Mirror of Button1: writes StartStatus False without asking for confirmation, then refreshes
    ''' the buttons through CheckStart.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        If Selected Then
            Dim intDevSerNumber As Integer
            intDevSerNumber = DvSelectNo.Text
            If (Not (SqlUpdateStart(intDevSerNumber, False))) Then
                If Not SqlInsertStart(intDevSerNumber, False) Then
                    Exit Sub
                End If
            End If
            CheckStart()
            AutoDownload.ChkTimeDownload()
            MDIParentmain.DisConnectDB()
        Else
            MsgBox("Please select device !!", MsgBoxStyle.Critical)
        End If


    End Sub

#Region "Log Download"

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Trimming before appending "\" keeps a single trailing separator for a drive root
            ' ("D:\" stays "D:\") and leaves the leading "\\" of a network share in place.
            txtPath.Text = FolderBrowserDialog1.SelectedPath.TrimEnd("\"c) & "\"

            ' The same normalized path goes into settings and is saved at once, whatever the state
            ' of SaveChkB.
            My.Settings.ExportPath = FolderBrowserDialog1.SelectedPath.TrimEnd("\"c) & "\"
            My.Settings.Save()
        End If
    End Sub
    ''' <summary>
    ''' Persists the export flag immediately. Turning it on also stores whatever path txtPath shows
    ''' at that moment.
    ''' </summary>
    Private Sub SaveChkB_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles SaveChkB.CheckedChanged
        If SaveChkB.Checked Then

            My.Settings.EnableExport = SaveChkB.Checked
            My.Settings.ExportPath = txtPath.Text

        Else
            My.Settings.EnableExport = SaveChkB.Checked
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Only stores the current path and saves; the SplitBox state itself is not written to settings
    ''' here.
    ''' </summary>
    Private Sub SplitBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles SplitBox.CheckedChanged
        If SplitBox.Checked Then
            My.Settings.ExportPath = txtPath.Text
        End If

        My.Settings.Save()
    End Sub
#End Region

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click

    End Sub
End Class
