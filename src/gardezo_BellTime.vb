''' <summary>
''' Shows and edits a device's bell times, and picks one of three device paths from the series name.
''' When Series contains "2", the form reads bytes through frm_Main.OCXSBXPC into dataBytes, decodes
''' 24 slots into mBellInfo, and ShowValue lists them as numbered HH:MM rows. Any other series swaps
''' the connection to frm_Main.Dll, lists ten 4-byte records, then reads again through the FK623
''' calls. Clicking a row copies its time into the two masked boxes and stores the row index.
''' Button1 writes that time back through the path chosen by SerieFunction.strConn(2), and closing
''' the form undoes the connection swap.
''' </summary>
Public Class gardezo_BellTime
    ''' <summary>
    ''' Must be set before the form loads, because the Load handler and ShowValue call
    ''' Series.Contains on it.
    ''' </summary>
    Public Series As String
    ''' <summary>
    ''' Raw bell bytes shared by the read and write paths: either the 72-byte slot layout decoded by
    ''' ByteToBellInfo, or the 4-byte-per-record layout used by GetBellTimeS8 and SetBellTime.
    ''' </summary>
    Private dataBytes() As Byte
    Private fchkValid(23) As CheckBox
    Private ftxtHour(23) As TextBox
    Private ftxtMinute(23) As TextBox
    ''' <summary>
    ''' Decoded 24-slot schedule; GetValue edits one slot of it before it is encoded again for
    ''' writing.
    ''' </summary>
    Private mBellInfo As BELLINFO
    Private mnBellCount As Integer
    Private fnCommHandleIndex As Long
    Public Const gstrNoDevice As String = "No Device"
    Private mBellCount As Integer

    ' ========================= Start Set Bell Time ======================
    Private Sub SetBellTimeS7()
        Dim s As String
        Dim tempVLoop As Integer
        Dim bytBellInfo(1024) As Byte
        Application.DoEvents()
        GetValue()
        ConvertStructureToByteArray(mBellInfo, bytBellInfo)
        ' Passing 0 disables the device for the transfer, and only a return of 1 counts as
        ' success; the success branch re-enables it with 1 afterwards.
        tempVLoop = FK623.FK_EnableDevice(fnCommHandleIndex, 0)
        If tempVLoop <> 1 Then
            s = gstrNoDevice
            MessageBox.Show(s)
        Else
            ' The 1025-byte buffer holds the structure as produced by ConvertStructureToByteArray,
            ' and ReturnResultPrint turns the result code into the text shown to the user.
            tempVLoop = FK623.FK_SetBellTime(fnCommHandleIndex, mBellCount, bytBellInfo)
            s = ReturnResultPrint(tempVLoop)
            MessageBox.Show(s)
            tempVLoop = FK623.FK_EnableDevice(fnCommHandleIndex, 1)
            ShowValue()
        End If
    End Sub
    Private Sub ReadValue()
        Dim s As String
        Dim tempVLoop As Integer
        Dim bytBellInfo(1024) As Byte
        Application.DoEvents()
        tempVLoop = FK623.FK_EnableDevice(fnCommHandleIndex, 0)
        If tempVLoop <> 1 Then
            s = gstrNoDevice
            MessageBox.Show(s)
        Else
            ' The list is redrawn only when the read returns 1, but the device is re-enabled
            ' whatever the read returned.
            tempVLoop = FK623.FK_GetBellTime(fnCommHandleIndex, mBellCount, bytBellInfo)
            If tempVLoop = 1 Then
                mBellInfo = ConvertByteArrayToStructure(bytBellInfo, GetType(BELLINFO))
                ShowValue()
            End If
            tempVLoop = FK623.FK_EnableDevice(fnCommHandleIndex, 1)
        End If

    End Sub

    ''' <summary>
    ''' Layout: bytes 0-23 are the valid flags, 24-47 the hours and 48-71 the minutes of slots 1-24,
    ''' so data needs at least 72 bytes. For example, slot 3's minute is at byte 50.
    ''' </summary>
    Public Sub ByteToBellInfo(ByVal data() As Byte)
        Dim n As Integer
        For n = 0 To 23
            mBellInfo.mValid(n) = data(n)
            mBellInfo.mHour(n) = data(24 + n)
            mBellInfo.mMinute(n) = data(48 + n)
        Next
    End Sub

    ''' <summary>
    ''' Exact inverse of ByteToBellInfo. It writes into the caller's existing array, so data must
    ''' already hold 72 or more bytes.
    ''' </summary>
    Public Sub BellInfotoByte(ByRef data() As Byte)
        Dim n As Integer
        For n = 0 To 23
            data(n) = mBellInfo.mValid(n)
            data(24 + n) = mBellInfo.mHour(n)
            data(48 + n) = mBellInfo.mMinute(n)
        Next
    End Sub

    ' Show value
    Private Sub ShowValue()
        ' Any failing statement, such as decoding a missing dataBytes, is skipped and the list is
        ' still built from whatever mBellInfo holds.
        On Error Resume Next
        Dim Index As Integer
        Dim txt(2) As String
        Dim Hour, Minute As String
        Dim Item_ As ListViewItem

        ListView1.Items.Clear()
        If Series.Contains("CiF263") Then

            ' The CiF263 series keeps its bytes raw after reading, so they are decoded here each
            ' time the list is drawn.
            ByteToBellInfo(dataBytes)

            For Index = 0 To 30 - 7
                txt(1) = (Index + 1).ToString
                Hour = ""
                Minute = ""

                ' Pads single digits: 7 gives "07", 0 gives "00" and 15 stays "15"; the minute
                ' below uses the same rule.
                If CStr(mBellInfo.mHour(Index)).Length = 1 Then
                    If CStr(mBellInfo.mHour(Index)) = "0" Then
                        Hour = "00"
                    Else
                        Hour = "0" + CStr(mBellInfo.mHour(Index))
                    End If
                Else
                    Hour = CStr(mBellInfo.mHour(Index))
                End If

                If CStr(mBellInfo.mMinute(Index)).Length = 1 Then
                    If CStr(mBellInfo.mMinute(Index)) = "0" Then
                        Minute = "00"
                    Else
                        Minute = "0" + CStr(mBellInfo.mMinute(Index))
                    End If
                Else
                    Minute = CStr(mBellInfo.mMinute(Index))
                End If
                txt(2) = Hour + ":" + Minute

                Item_ = New ListViewItem(txt)
                ListView1.Items().Add(Item_)

            Next
        Else
            For Index = 0 To 23
                txt(1) = (Index + 1).ToString
                Hour = ""
                Minute = ""

                If CStr(mBellInfo.mHour(Index)).Length = 1 Then
                    If CStr(mBellInfo.mHour(Index)) = "0" Then
                        Hour = "00"
                    Else
                        Hour = "0" + CStr(mBellInfo.mHour(Index))
                    End If
                Else
                    Hour = CStr(mBellInfo.mHour(Index))
                End If

                If CStr(mBellInfo.mMinute(Index)).Length = 1 Then
                    If CStr(mBellInfo.mMinute(Index)) = "0" Then
                        Minute = "00"
                    Else
                        Minute = "0" + CStr(mBellInfo.mMinute(Index))
                    End If
                Else
                    Minute = CStr(mBellInfo.mMinute(Index))
                End If
                txt(2) = Hour + ":" + Minute

                Item_ = New ListViewItem(txt)
                ListView1.Items().Add(Item_)

            Next
        End If
    End Sub

    Private Sub GetValue()
        Dim Index As Integer
        For Index = 0 To 23
            ' Only the row last clicked, which is row 0 until a click happens, is updated. CByte
            ' throws on non-numeric text or on values above 255.
            If Index = IndexListview Then
                mBellInfo.mHour(Index) = CByte(MaskedTextBox1.Text)
                mBellInfo.mMinute(Index) = CByte(MaskedTextBox2.Text)
            End If
        Next

    End Sub

    Private Sub GetBellTimeS8()
        Try
            dataBytes = frm_Main.Dll.GetBellTime
            Dim bytBell(3) As Byte
            Dim txt(2) As String
            Dim Hour, Minute As String
            Dim Item_ As ListViewItem

            ' The Dll series uses 4-byte records: byte 0 is on/off, byte 1 is the hour and byte 2
            ' is the minute. Ten records read 40 bytes. A shorter array ends the list early
            ' with a message.
            For i As Integer = 0 To 9
                ' Record i starts at byte i*4; record 3 copies bytes 12-15.
                Array.Copy(dataBytes, i * 4, bytBell, 0, bytBell.Length)
                txt(1) = (i + 1).ToString
                Hour = ""
                Minute = ""

                If bytBell(1).ToString.Length = 1 Then
                    ' The byte is compared with the string "0" through Visual Basic's implicit
                    ' conversion, so an hour of 0 shows as "00" and 9 shows as "09".
                    If bytBell(1) = "0" Then
                        Hour = "00"
                    Else
                        Hour = "0" + bytBell(1).ToString
                    End If
                Else
                    Hour = bytBell(1).ToString
                End If

                If bytBell(2).ToString.Length = 1 Then
                    If bytBell(2) = "0" Then
                        Minute = "00"
                    Else
                        Minute = "0" + bytBell(2).ToString
                    End If
                Else
                    Minute = bytBell(2).ToString
                End If
                txt(2) = Hour + ":" + Minute

                Item_ = New ListViewItem(txt)
                ListView1.Items().Add(Item_)
                ' Byte 0 of the record drives the row's checkbox, which SetBellTime later reads
                ' back.
                If bytBell(0) = 1 Then
                    ListView1.Items(ListView1.Items.Count - 1).Checked = True
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub GetBellTimeS2()
        If (Series.Contains("CiF263")) Then
            ' CiF263 bytes stay raw here and are decoded by ShowValue; other series are decoded at
            ' once, unless the read returned Nothing.
            dataBytes = frm_Main.OCXSBXPC.GetBellTime263
        Else
            dataBytes = frm_Main.OCXSBXPC.GetBellTime
            If dataBytes IsNot Nothing Then ByteToBellInfo(dataBytes)
        End If

    End Sub

    Private Sub SetBellTime()
        Dim Index As Integer
        Dim bytData(2) As Byte
        ' The row number in column 1 is one-based, so row "3" means record 2 at byte offset 8. A
        ' focused row is required; the NullReferenceException otherwise raised is caught by
        ' Button1.
        Index = CInt(ListView1.Items(ListView1.FocusedItem.Index).SubItems(1).Text) - 1

        If ListView1.Items(ListView1.FocusedItem.Index).Checked = True Then
            bytData(0) = 1
        Else
            bytData(0) = 0
        End If

        bytData(1) = CByte(MaskedTextBox1.Text)
        bytData(2) = CByte(MaskedTextBox2.Text)
        ' For row 3, checked, 08:30 this sets dataBytes(8)=1, dataBytes(9)=8 and dataBytes(10)=30;
        ' the record's fourth byte is left as read.
        For i As Integer = 0 To 2
            dataBytes(Index * 4 + i) = bytData(i)
        Next
        ' The device is marked busy during the write. On success the list is cleared and read
        ' again from the device, so it shows what was stored.
        frm_Main.Dll.BusyDevice()
        If frm_Main.Dll.SetBellTime(dataBytes) Then
            MsgBox("Completed !!")
            ListView1.Items.Clear()
            GetBellTimeS8()
        End If
        frm_Main.Dll.IdleDevice()
    End Sub

    Private Sub MenuText()
        ' Column 0 is not renamed; only the labels, buttons and the number and time columns take
        ' their text from these strings.
        Label1.Text = m472
        Label2.Text = m473
        Button1.Text = m444
        Button2.Text = m443
        ListView1.Columns(1).Text = m470
        ListView1.Columns(2).Text = m226

    End Sub
    Private Sub gardezo_BellTime_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' "CiF263" contains "2", so that series also takes this branch.
            If (Series.Contains("2")) Then

                ' Runs before GetBellTimeS2, which can write into mBellInfo's arrays through
                ' ByteToBellInfo.
                mBellInfo.Initialize()

                frm_Main.OCXSBXPC.BusyDevice()
                ' Column 0 is moved to the last display position and centred in both branches.
                ListView1.Columns(0).DisplayIndex = ListView1.Columns.Count - 1
                ListView1.Columns(0).TextAlign = HorizontalAlignment.Center
                GetBellTimeS2()

                MenuText()
                ShowValue()
                frm_Main.OCXSBXPC.IdleDevice()
            Else
                ListView1.Columns(0).DisplayIndex = ListView1.Columns.Count - 1
                ListView1.Columns(0).TextAlign = HorizontalAlignment.Center
                ' Switches from the OCXSBXPC connection to the Dll one; FormClosing switches it
                ' back.
                frm_Main.OCXSBXPC.Disconnection()
                frm_Main.Dll.Connection()
                GetBellTimeS8()

                MenuText()
                frm_Main.Dll.IdleDevice()
                ' After the Dll listing, the FK623 read runs too, and it replaces the list only if
                ' it succeeds.
                ReadValue()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    Private IndexListview As Integer
    Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click
        ' Column 2 holds "HH:MM", so splitting on ':' gives the hour and minute texts for the two
        ' boxes.
        Dim txttime As String = ListView1.Items(ListView1.FocusedItem.Index).SubItems(2).Text
        Dim items() As String = txttime.Split(New Char() {":"c})
        MaskedTextBox1.Text = items(0)
        MaskedTextBox2.Text = items(1)
        IndexListview = ListView1.FocusedItem.Index
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim checkTimeFields As Boolean = False
            ' Models in this list use the 24-slot structure and need both boxes filled; every
            ' other model takes the 4-byte Dll write in SetBellTime.
            Select Case SerieFunction.strConn(2)
                Case "Ci670", "Ci210-C", "C100", "Ci680S", "Ci690S", "Ci691S", "CiF69S", "CiF69TS", "CiF77S", "CiF76S", "CMiF75S", "CiF263"
                    checkTimeFields = True
                Case Else
                    checkTimeFields = False
            End Select

            If checkTimeFields Then
                If MaskedTextBox1.Text = "" Then
                    MaskedTextBox1.Focus()
                    MsgBox("Please enter hours", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                If MaskedTextBox2.Text = "" Then
                    MaskedTextBox2.Focus()
                    MsgBox("Please enter minutes", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                If Series.Contains("CiF263") Then
                    SetBellTime263()
                Else
                    SetBellTimeS7()
                End If

            Else

                SetBellTime()
            End If
            ' Both boxes are reset after any write attempt that did not throw, including one the
            ' device refused; the empty-field exits skip this reset.
            MaskedTextBox1.Text = "00"
            MaskedTextBox2.Text = "00"


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub gardezo_BellTime_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Errors are swallowed so that the form still closes if either connection call fails.
            frm_Main.Dll.Disconnection()
            frm_Main.OCXSBXPC.Connection()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    End Sub

    Private Sub SetBellTime263()

        GetValue()
        ' Encodes the edited slots into the same dataBytes array that GetBellTime263 returned, so
        ' the later ShowValue decodes exactly what was sent.
        BellInfotoByte(dataBytes)
        ' Called with no argument; on a true result the list is redrawn and a confirmation is
        ' shown, and on false nothing is reported.
        If frm_Main.OCXSBXPC.SetBellTime263 Then
            ShowValue()
            MsgBox("Set belltime complete.", MsgBoxStyle.Information)
        End If
    End Sub

End Class
