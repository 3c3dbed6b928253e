''' <summary>
''' Reads one access time zone from the connected device, lists its sections in the grid as "HH:mm"
''' start and end times, and writes the edited grid back to the same zone. The Series text chooses
''' the SDK path: SBXPC (with a separate 263 call set for "2-VL"), ZK for "Other", FK623F63 for
''' "Series S" without S-VL, and FWATTEND for "6". ReadZone keeps the record it read, either in one
''' of the Zone fields or in frm_Main.OCXSBXPC.SectionTZG2. WriteZone changes only the times in that
''' record and sends it, so a read has to come before a write. Load does that first read, and a
''' successful write is followed by a fresh read.
''' </summary>
Public Class gardezo_AccDoor
    ''' <summary>
    ''' Set by frm_Main before ShowDialog: the connected device's number and its series
    ''' (D_Group). The device is already connected through frm_Main's shared SDK objects.
    ''' </summary>
    Public MachineNumber As Integer
    ''' <summary>
    ''' Only substring tests are run on this text, and their order decides the branch. It must not
    ''' be Nothing, because Contains is called on it with no check.
    ''' </summary>
    Public Series As String
    ' The last zone read, kept so that Set writes back the same record with the edited times.
    Private ZoneZK As SerieFunction.ZK.TZTime()
    Private ZoneF63 As SerieFunction.FK623F63.TIME_ZONE
    Private ZoneG6 As SerieFunction.FWATTEND.DOORTIME()

    ''' <summary>
    ''' The caption also carries MachineNumber, so each open window shows which device it is
    ''' editing.
    ''' </summary>
    Private Sub MenuText()
        Me.Text = m295 & "  " & m48 & " " & MachineNumber
        Label1.Text = m295 & " :"
        Button1.Text = m443
        Button2.Text = m444
        DataGridView1.Columns(0).HeaderText = m470
        DataGridView1.Columns(1).HeaderText = m263
        DataGridView1.Columns(2).HeaderText = m264
    End Sub

    Private Sub gardezo_AccDoor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            MenuText()
        Catch ex As Exception

        End Try
        ' Number of zones per SDK: SBXPC and ZK keep 50, FK623 keeps TIME_ZONE_COUNT and the
        ' FOWAttend pass times are numbered 1 to 5.
        If Series.Contains("Series S") And Not Series.Contains("Series S-VL") Then
            ' The tests run in order, so a series that passes the first test never reaches the "6"
            ' test. A series that matches neither keeps the maximum set on the control.
            NumericUpDown1.Maximum = SerieFunction.FK623F63.TIME_ZONE_COUNT
        ElseIf Series.Contains("6") Then
            NumericUpDown1.Maximum = 5
        End If
        ' Load reads once so that the Zone fields and SectionTZG2 hold a record before Button2 can
        ' write.
        ReadZone()
    End Sub

    Private Sub AddRow(ByVal No As Integer, ByVal StartHr As Integer, ByVal StartMin As Integer, ByVal EndHr As Integer, ByVal EndMin As Integer)
        ' Hours and minutes are padded to two digits. For example, 8 and 5 become "08:05", which
        ' GetCellTime splits back into 8 and 5.
        DataGridView1.Rows.Add(New Object() {No, StartHr.ToString("00") & ":" & StartMin.ToString("00"), EndHr.ToString("00") & ":" & EndMin.ToString("00")})
    End Sub

    ''' <summary>
    ''' "HH:mm" of a grid cell as hour and minute. Bad text throws, and the caller's Catch shows
    ''' the message.
    ''' </summary>
    Private Sub GetCellTime(ByVal Row As Integer, ByVal Col As Integer, ByRef Hr As Byte, ByRef Min As Byte)
        ' For "08:05" the split gives "08" and "05", so Hr = 8 and Min = 5. Text without a colon
        ' fails at items(1), and a part that is not a number from 0 to 255 fails in CByte.
        Dim items() As String = DataGridView1.Rows(Row).Cells(Col).Value.ToString.Split(New Char() {":"c})
        Hr = CByte(items(0))
        Min = CByte(items(1))
    End Sub

    ''' <summary>
    ''' Reads the zone in NumericUpDown1 from the device and lists its sections.
    ''' </summary>
    Private Sub ReadZone()
        Try
            ' The box holds a 1-based zone number. The SBXPC calls take Zone - 1, while ZK, F63
            ' and FWATTEND receive Zone unchanged.
            Dim Zone As Integer = CInt(NumericUpDown1.Value)
            ' The grid is emptied first, so a failed read leaves no rows from the previous zone.
            DataGridView1.Rows.Clear()
            ' "2-VL" is tested before the plain "2" branch because "2-VL" also contains "2".
            If Series.Contains("2-VL") Then
                ' SetTimeToStruc263 runs only after a successful device read. It copies the chosen
                ' zone into SectionTZG2, and entries 0 to 7 are listed as rows 1 to 8.
                If Not frm_Main.OCXSBXPC.GetTimeZone263() Then
                    MsgBox(m209, MsgBoxStyle.Critical)
                    Exit Sub
                End If
                frm_Main.OCXSBXPC.SetTimeToStruc263(Zone - 1)
                For i As Integer = 0 To 7
                    With frm_Main.OCXSBXPC.SectionTZG2(i)
                        AddRow(i + 1, .StartHr, .StartMin, .EndHr, .EndMin)
                    End With
                Next
            ElseIf Series.Contains("2") Or Series.Contains("8") Then
                If Not frm_Main.OCXSBXPC.GetTimeZone() Then
                    MsgBox(m209, MsgBoxStyle.Critical)
                    Exit Sub
                End If
                frm_Main.OCXSBXPC.SetTimeToStruc(Zone - 1)
                For i As Integer = 0 To 7
                    With frm_Main.OCXSBXPC.SectionTZG2(i)
                        AddRow(i + 1, .StartHr, .StartMin, .EndHr, .EndMin)
                    End With
                Next
            ElseIf Series.Contains("Other") Then
                ZoneZK = frm_Main.ZK.GetTZInfo(Zone)
                If ZoneZK Is Nothing Then
                    MsgBox(m209, MsgBoxStyle.Critical)
                    Exit Sub
                End If
                ' Each day is "HHmm" in and "HHmm" out.
                For i As Integer = 0 To ZoneZK.Length - 1
                    ' Mid is 1-based: for CIn "0830", Mid(1, 2) is "08" and Mid(3, 2) is "30", and
                    ' Val turns them into 8 and 30.
                    AddRow(i + 1, Val(Mid(ZoneZK(i).CIn, 1, 2)), Val(Mid(ZoneZK(i).CIn, 3, 2)), Val(Mid(ZoneZK(i).COut, 1, 2)), Val(Mid(ZoneZK(i).COut, 3, 2)))
                Next
            ElseIf Series.Contains("Series S") And Not Series.Contains("Series S-VL") Then
                ZoneF63 = frm_Main.F63Dll.GetPassTime(Zone)
                ' A read that comes back with no TimeSlots array counts as a failed read.
                If ZoneF63.TimeSlots Is Nothing Then
                    MsgBox(m209, MsgBoxStyle.Critical)
                    Exit Sub
                End If
                For i As Integer = 0 To ZoneF63.TimeSlots.Length - 1
                    With ZoneF63.TimeSlots(i)
                        AddRow(i + 1, .StartHour, .StartMinute, .EndHour, .EndMinute)
                    End With
                Next
            ElseIf Series.Contains("6") Then
                ZoneG6 = frm_Main.OCXFWATTEND.GetPassTime(Zone)
                If ZoneG6 Is Nothing Then
                    MsgBox(m209, MsgBoxStyle.Critical)
                    Exit Sub
                End If
                For i As Integer = 0 To ZoneG6.Length - 1
                    With ZoneG6(i)
                        AddRow(i + 1, .PassStartH, .PassStartM, .PassEndH, .PassEndM)
                    End With
                Next
            End If
        Catch ex As Exception
            ' Every exception ends here as a message box. The grid keeps whatever rows were added
            ' before the failure.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Puts the listed times into the zone last read and writes it back to the device.
    ''' </summary>
    Private Sub WriteZone()
        Try
            Dim Zone As Integer = CInt(NumericUpDown1.Value)
            Dim Result As Boolean = False
            Dim Hr, Min As Byte
            ' This branch handles every series containing "2" or "8", including "2-VL". The 263
            ' calls are chosen inside the loop, so the test order differs from ReadZone but both
            ' lead to the same SDK.
            If Series.Contains("2") Or Series.Contains("8") Then
                ' Row i overwrites SectionTZG2(i) and is then packed into section i of zone Zone -
                ' 1. One SetTimeZone call after the loop sends the whole zone.
                For i As Integer = 0 To DataGridView1.Rows.Count - 1
                    GetCellTime(i, 1, Hr, Min)
                    frm_Main.OCXSBXPC.SectionTZG2(i).StartHr = Hr
                    frm_Main.OCXSBXPC.SectionTZG2(i).StartMin = Min
                    GetCellTime(i, 2, Hr, Min)
                    frm_Main.OCXSBXPC.SectionTZG2(i).EndHr = Hr
                    frm_Main.OCXSBXPC.SectionTZG2(i).EndMin = Min
                    If Series.Contains("2-VL") Then
                        frm_Main.OCXSBXPC.SetStrucToTimeBytes263(Zone - 1, i)
                    Else
                        frm_Main.OCXSBXPC.SetStrucToTimeBytes(Zone - 1, i)
                    End If
                Next
                If Series.Contains("2-VL") Then
                    Result = frm_Main.OCXSBXPC.SetTimeZone263()
                Else
                    Result = frm_Main.OCXSBXPC.SetTimeZone()
                End If
            ElseIf Series.Contains("Other") Then
                For i As Integer = 0 To DataGridView1.Rows.Count - 1
                    GetCellTime(i, 1, Hr, Min)
                    ' Rows are written into ZoneZK by index, so the grid must still hold the rows
                    ' listed from that array. For example, 8 and 30 become "0830" again.
                    ZoneZK(i).CIn = Hr.ToString("00") & Min.ToString("00")
                    GetCellTime(i, 2, Hr, Min)
                    ZoneZK(i).COut = Hr.ToString("00") & Min.ToString("00")
                Next
                Result = frm_Main.ZK.SetTZInfo(Zone, ZoneZK)
            ElseIf Series.Contains("Series S") And Not Series.Contains("Series S-VL") Then
                For i As Integer = 0 To DataGridView1.Rows.Count - 1
                    GetCellTime(i, 1, Hr, Min)
                    ZoneF63.TimeSlots(i).StartHour = Hr
                    ZoneF63.TimeSlots(i).StartMinute = Min
                    GetCellTime(i, 2, Hr, Min)
                    ZoneF63.TimeSlots(i).EndHour = Hr
                    ZoneF63.TimeSlots(i).EndMinute = Min
                Next
                ' TimeZoneId is set from the current box value just before sending.
                ZoneF63.TimeZoneId = Zone
                Result = frm_Main.F63Dll.SetPassTime(ZoneF63)
            ElseIf Series.Contains("6") Then
                ' The pass time goes to the device as the six 4-byte records in the converter's hex
                ' form, joined by single spaces.
                Dim strZone As String = ""
                For i As Integer = 0 To DataGridView1.Rows.Count - 1
                    GetCellTime(i, 1, Hr, Min)
                    ZoneG6(i).PassStartH = Hr
                    ZoneG6(i).PassStartM = Min
                    GetCellTime(i, 2, Hr, Min)
                    ZoneG6(i).PassEndH = Hr
                    ZoneG6(i).PassEndM = Min
                    If i > 0 Then strZone &= " "
                    strZone &= frm_Main.OCXFWATTEND.ConvertMarshalStructureToString(ZoneG6(i))
                Next
                Result = frm_Main.OCXFWATTEND.SetPassTime(strZone, Zone)
            End If
            ' After a successful write the zone is read again, so the grid shows what the device
            ' now holds.
            If Result Then
                MsgBox(txtSuccess)
                ReadZone()
            Else
                MsgBox(m209, MsgBoxStyle.Critical)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ReadZone()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        WriteZone()
    End Sub
End Class
