' Downloads attendance logs from each selected device into the database, and separately pulls
' per-user images for the entries checked in CheckedListBox1. DowLog walks ListSelectDV, connects
' to each device, picks a log reader by substring tests on the series name, and skips rows already
' in a CHECKINOUT snapshot taken once before the loop. It then inserts the remaining rows, clears
' device memory only when nothing failed, and writes a per-device summary. DowLogImage swaps the
' OCXSBXPC connection for Dll, reads and stores each checked item's image, then restores OCXSBXPC.
' Both methods hold clsConn._fDisconnect False while writing, set it True afterwards, and finish
' with MDIParentmain.DisConnectDB.
Imports System.IO
Imports System.Threading
Imports System.Globalization

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

#Region "Declare"

#End Region
#Region "Log"
    ''' <summary>
    ''' parameter is compared against "All" and "New"; with "All" the downloaded rows pass through
    ''' FilterLog before insertion, and row results go to recordListBox with a final summary from
    ''' ShowConcludeLog.
    ''' </summary>
    Public Sub DowLog(parameter As String)
        Dim ListCheckInOut As List(Of SerieFunction.GLOG)
        Dim listConclude As New List(Of String)
        Dim isConnect As Boolean
        Dim dtlog As DataTable
        Dim provider As CultureInfo = New CultureInfo("en-US")
        isConnect = False
        Dim dvInfo As String()
        ' The snapshot is loaded once, so rows inserted later in this same run are not in it when
        ' duplicates are checked.
        dtlog = FunctionMain.GetData("SELECT * FROM CHECKINOUT ")
        ' Indexes used per device array: 0 device number, 2 model, 3 connection type, 4 address, 6
        ' password; the DNS branch overwrites index 4 in the shared array itself.
        For Each dvInfo In ListSelectDV
            If dvInfo(3) = "DNS" Then
                dvInfo(4) = URLToIP(dvInfo(4))
            End If
            dvInfo(6) = GetDvPassword(dvInfo(0))
            Serie = GetSeries(dvInfo(2))
            ' Shared SerieFunction state is overwritten for each device before connecting.
            SerieFunction.strConn = dvInfo
            ' SB100 is True only when GetConnectionModel returns 4.
            SerieFunction.SB100 = SerieFunction.GetConnectionModel(dvInfo(2)) = 4
            Dim DeviceNo As String = dvInfo(0)
            Dim CountError As Integer = 0
            Dim CountSuccess As Integer = 0
            Dim CountSkip As Integer = 0
            Dim CountLog As Long = 0
            ' Counters and insertError start fresh for each device; insertError keeps the message
            ' if the insert phase throws.
            Dim clearLog As Action = Nothing
            Dim insertError As String = Nothing

            ' A connection that is already open (statusConn) is reused and is not closed at the
            ' end of the device's pass.
            If CBool(statusConn) Then isConnect = True Else isConnect = Connecting(dvInfo)

            Wait._StrShow = "Query log from device " & DeviceNo & " ...."
            Wait.Start()
            If isConnect = True Then
                BusyFunction()
                ' Branches are tested in order by substring, so a series name containing "2" or
                ' "8" lands here before the FaceScan or Series S tests are reached.
                If Serie.Contains("2") Or Serie.Contains("8") Then
                    If SerieFunction.SB100 = True Then
                        ListCheckInOut = Dll.GetLog(parameter)
                        If ListCheckInOut.Count > 0 Then
                            ' Device memory is cleared only when something was read and
                            ' DelWhenDone is set. This happens after every row is written to the
                            ' database without error.
                            If My.Settings.DelWhenDone = True Then clearLog = Sub() Dll.ClearGLog()
                        End If
                    Else
                        ListCheckInOut = OCXSBXPC.GetLog(parameter)
                        If ListCheckInOut.Count > 0 Then
                            If My.Settings.DelWhenDone = True Then clearLog = Sub() OCXSBXPC.ClearGLog()
                        End If

                    End If
                ElseIf Serie.Contains("FaceScan") Then
                    If SerieFunction.F63 = True Then
                        ListCheckInOut = F63Dll.GetLog(parameter)
                        If ListCheckInOut.Count > 0 Then
                            If My.Settings.DelWhenDone = True Then clearLog = Sub() F63Dll.ClearGLog()
                        End If
                    Else
                        ListCheckInOut = FaceDll.GetLog(parameter)
                        If ListCheckInOut.Count > 0 Then
                            If My.Settings.DelWhenDone = True Then clearLog = Sub() FaceDll.ClearGLog()
                        End If
                    End If
                ElseIf Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                    ' No clearLog is assigned in this branch, so S-VL device memory is not cleared
                    ' here; these reads take the FStart and FStop range.
                    If Serie.Contains("Series S-VL") Then
                        If parameter = "All" Then
                            ListCheckInOut = S_VL.GetLogAll(parameter, FStart, FStop)
                        ElseIf parameter = "New" Then
                            ListCheckInOut = S_VL.GetLog(parameter, FStart, FStop)
                        End If
                    Else
                        ListCheckInOut = F63Dll.GetLog(parameter)
                        If ListCheckInOut.Count > 0 Then
                            If My.Settings.DelWhenDone = True Then clearLog = Sub() F63Dll.ClearGLog()
                        End If
                    End If
                ElseIf Serie.Contains("Other") Then
                    ListCheckInOut = ZK.GetLog(parameter)
                    If ListCheckInOut.Count > 0 Then
                        If My.Settings.DelWhenDone = True Then clearLog = Sub() ZK.ClearGLog()
                    End If
                Else
                    ' Any series name that matches none of the earlier substrings falls back to
                    ' OCXFWATTEND.
                    ListCheckInOut = OCXFWATTEND.GetLog(parameter)

                    If ListCheckInOut.Count > 0 Then
                        If My.Settings.DelWhenDone = True Then clearLog = Sub() OCXFWATTEND.ClearGLog()
                    End If
                End If
                Dim listConcludeLog As New List(Of ListViewItem)
                Try
                    ' An empty list skips insertion and clearing, but the disconnect and the
                    ' summary below still run, reporting Log = 0.
                    If ListCheckInOut.Count = 0 Then Exit Try
                    If parameter = "All" Then
                        ListCheckInOut = FilterLog(ListCheckInOut)
                    End If

                    ' Counted after FilterLog, so for "All" this is the filtered total.
                    CountLog = ListCheckInOut.Count
                    Wait.Close()
                    Wait._StrShow = "Insert log to database ...."
                    Wait.Start()
                    Thread.Sleep(2000)
                    Dim count As Integer = 1
                    ' Held False for the whole insert loop across devices and set back to True
                    ' only after every device has been processed.
                    clsConn._fDisconnect = False

                    For Each row As SerieFunction.GLOG In ListCheckInOut
                        ' Rows with ENROLLID "0" add to CountSkip and take no sequence number, so
                        ' count numbers only the processed rows.
                        If row.ENROLLID <> "0" Then
                            ' The user must exist first: an update is tried, then an insert, and
                            ' if both fail the log row is recorded as an error and not inserted.
                            If clsConn.UpdateUserInfo(row.ENROLLID, "", "", DeviceNo, False) = False Then
                                If clsConn.InsertUserInfo(row.ENROLLID, row.ENROLLID, "", DeviceNo) = False Then
                                    SetTextLogDown(listConcludeLog, count, row.ENROLLID, row.TIMEREC, row.VERIFY, False)
                                    CountError += 1
                                    count += 1
                                    Continue For
                                End If
                            End If
                            Dim sameLogCount As Integer = 0
                            ' The time is formatted MM/dd/yyyy HH:mm:ss with en-US so the
                            ' DataTable date literal parses the same on any machine culture; a
                            ' match counts as success without a new insert.
                            If Not (dtlog Is Nothing) Then _
                                sameLogCount = dtlog.Select("Badgenumber = '" & row.ENROLLID & "' AND CHECKTIME = #" & row.TIMEREC.ToString("MM/dd/yyyy HH:mm:ss", provider) & "# ").Length

                            If sameLogCount = 0 Then
                                If clsConn.InsertLog(DeviceNo, row.ENROLLID, row.TIMEREC, row.VERIFY) = False Then
                                    SetTextLogDown(listConcludeLog, count, row.ENROLLID, row.TIMEREC, row.VERIFY, False)
                                    CountError += 1
                                Else
                                    SetTextLogDown(listConcludeLog, count, row.ENROLLID, row.TIMEREC, row.VERIFY, True)
                                    CountSuccess += 1
                                End If
                            Else
                                SetTextLogDown(listConcludeLog, count, row.ENROLLID, row.TIMEREC, row.VERIFY, True)
                                CountSuccess += 1
                            End If
                            count += 1
                        Else
                            CountSkip += 1
                        End If
                    Next
                    ' Skipped rows do not block clearing, but a single error does, and an
                    ' exception jumps past this line so memory stays intact.
                    If CountError = 0 AndAlso clearLog IsNot Nothing Then clearLog()

                Catch ex As Exception
                    ' The remaining rows of this device are abandoned, the message is appended to
                    ' its summary as "Stopped:", and the loop moves on to the next device.
                    insertError = ex.Message
                End Try
                ' Only connections this method opened are closed; IdleFunction runs either way.
                If Not statusConn Then
                    IdleFunction()
                    Disconnecting()
                Else
                    IdleFunction()
                End If
                Wait.Close()
                Dim ArrayList As ListViewItem() = listConcludeLog.ToArray
                SetTextListBoxs("----------------------- Device No. " & DeviceNo & " -----------------------", recordListBox)
                SetAllTextListBoxs(ArrayList, recordListBox)
                listConclude.Add("Device No." & DeviceNo & "  Log = " & CountLog & ", Success = " _
                                      & CountSuccess & ", Error = " & CountError & ", Skip = " & CountSkip _
                                      & If(insertError Is Nothing, "", ", Stopped: " & insertError))
            Else
                Wait.Close()
                SetTextListBoxs("--- Can't connect Device No. " & DeviceNo & " ---", recordListBox)
            End If
        Next
        Wait.Close()
        clsConn._fDisconnect = True
        SetTextListBoxs("<================= Finish =================>", recordListBox)
        ShowConcludeLog(listConclude)
        ' The database is disconnected once, after every device has been handled.
        MDIParentmain.DisConnectDB()
    End Sub
#End Region
#Region "Image"
    ''' <summary>
    ''' Column 0 holds the checked item text and column 1 its MemoryStream; ReDim's upper bound
    ''' makes it one row larger than the item count.
    ''' </summary>
    Private arrImage As Object(,)
    Private Sub DowLogImage()
        Try
            BusyFunction()
            ' OCXSBXPC and Dll are swapped for the image reads; the restore after the outer Try
            ' runs even when that Try catches an exception.
            OCXSBXPC.Disconnection()
            Dll.Connection()
            clsConn._fDisconnect = False
            ReDim arrImage(CheckedListBox1.Items.Count, 1)
            Dim SumALL As Integer = 0
            Dim SumError As Integer = 0
            For Each itemChecked As String In CheckedListBox1.CheckedItems
                Try
                ' Items are hyphen-separated; the third part is parsed as an integer, so "A-B-007"
                ' gives ENROLLID "7". Too few parts or a non-numeric value throws into the inner
                ' Catch.
                Dim SUM_ As String() = itemChecked.Split("-"c)
                ' Badgenum is the whole item text with the hyphens removed, e.g. "A-B-007" becomes
                ' "AB007".
                Dim Badgenum As String = itemChecked.Replace("-", "").Trim

                Dim ATTsn As String = itemChecked
                Dim ENROLLID As String = CInt(SUM_(2)).ToString
                Dim ATTmachine As String = StringConnection(0)
                ' The request string is "5;" followed by the item text.
                Dim DvParameter As String = String.Format("{0};{1}", 5, itemChecked)
                Dim ATTimage As Byte() = Dll.GetImage(DvParameter)
                Dim streamTmp As New MemoryStream(ATTimage)
                Dim ATTnote As String = mdtext.m210
                If streamTmp Is Nothing Then
                    ATTnote = mdtext.m209
                Else
                    ' SumALL serves as both the arrImage row index and the displayed sequence
                    ' number.
                    arrImage(SumALL, 0) = itemChecked
                    arrImage(SumALL, 1) = streamTmp
                    ' Same update-then-insert user step as DowLog; a failure adds to SumError and
                    ' moves to the next item.
                    If clsConn.UpdateUserInfo(ENROLLID, "", "", StringConnection(0), False) = False Then
                        If clsConn.InsertUserInfo(ENROLLID, ENROLLID, "", StringConnection(0)) = False Then
                            SumError += 1
                            Continue For
                        End If
                    End If
                    If clsConn.InsertImage(ATTmachine, ENROLLID, ATTsn, Badgenum, ATTimage) = False Then
                        ATTnote = mdtext.m209
                    End If
                End If
                Dim log As String = "     " & CStr(SumALL + 1) & vbTab & "        " & itemChecked & vbTab & "    " & ATTnote
                SetTextListBoxs(log, recordListBox)
                SumALL += 1
                Catch ex As Exception
                    ' A failing item is logged with its message and still advances SumALL, so
                    ' later items keep their sequence numbers.
                    SetTextListBoxs("     " & CStr(SumALL + 1) & vbTab & "        " & itemChecked & vbTab & "    " & mdtext.m209 & " " & ex.Message, recordListBox)
                    SumALL += 1
                End Try
            Next
        Catch ex As Exception

        End Try
        clsConn._fDisconnect = True
        ' Dll is disconnected and OCXSBXPC reconnected, restoring the connection state that
        ' existed before the image download began.
        Dll.Disconnection()
        OCXSBXPC.Connection()
        IdleFunction()
        MDIParentmain.DisConnectDB()
        SetTextListBoxs("<===================== Finish =====================>", recordListBox)
    End Sub
#End Region
End Class
