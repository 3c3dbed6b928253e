' Copies enrollment data from the connected attendance device into the local database for each
' user ticked in CheckedListBox1. DowFpPassCard reads each user's palms, fingerprints, face,
' password, card and optional profile picture through the device wrapper chosen by the Serie text.
' It writes the user row and each template through clsConn, then adds one status line per item to
' recordListBox. The run is bracketed: group boxes are disabled, busy state is set and
' clsConn._fDisconnect is cleared before the loop, and all are restored afterwards, followed by a
' database disconnect. Small helpers convert negative card numbers, format log lines, echo report
' lines and sort attendance logs by time.
Imports PremiumTime.SerieFunction
Imports System.Threading
Imports Newtonsoft.Json
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Runtime.InteropServices
Imports RissDevice3G.S1UB102



Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Needs listEnroll filled beforehand, keyed by the user ID text that appears in the checked
    ''' list items; it returns at once without touching the UI when listEnroll is Nothing.
    ''' </summary>
    Private Sub DowFpPassCard()

        If listEnroll Is Nothing Then
            Exit Sub
        End If

        ' The three group boxes stay disabled for the whole download and are re-enabled only after
        ' the Try block, so the user cannot start a second run meanwhile.
        SetEnableObjs(False, GroupBox6)
        SetEnableObjs(False, GroupBox7)
        SetEnableObjs(False, GroupBox8)
        Dim iTemplateLength As Integer = 0

        Dim uname As String = "            "
        ' User and f are created once and reused for every checked item; only DIN and EnrollType
        ' are overwritten, so any other state on them carries over between users.
        Dim User As New Riss.Devices.User
        Dim f As New Riss.Devices.Enroll


        Dim extractData As String
        ' Devices whose series name contains "6" are switched from connection "1" to "2" for the
        ' download; the reverse switch after the Try block restores connection "1" even when an
        ' exception ended the loop.
        If Serie.Contains("6") Then
            OCXFWATTEND.Disconnection("1")
            OCXFWATTEND.Connection("2")
        End If


        BusyFunction()
        ' _fDisconnect stays False while the loop runs and is set back to True before DisConnectDB
        ' at the end.
        clsConn._fDisconnect = False
        Try
            For Each l_val As String In CheckedListBox1.CheckedItems
                uname = ""

                ' Takes the first space-separated token and keeps the part after its first colon,
                ' e.g. "ID:00012 Somchai" gives "00012" and DIN 12. An item with no colon in that
                ' token throws; the Catch below reports it and the remaining items are not
                ' processed.
                extractData = l_val.Split(" ")(0).Split(":")(1)

                User.DIN = Convert.ToUInt64(extractData)
                f.DIN = User.DIN

                ' The lookup uses the text as extracted, so "00012" and "12" are different keys
                ' even though they give the same DIN.
                Dim Row As USERINFO = listEnroll.Item(extractData)

                ' With CheckBox1 ticked the stored name is the real name, read from the device for
                ' Series 2-VL and from the cached row otherwise; unticked, the user ID doubles as
                ' the name.
                If CheckBox1.Checked Then
                    If Serie.Contains("Series 2-VL") Then
                        uname = OCXSBXPC.GetUserName(Row.ID)
                    Else
                        uname = Row.NAME
                    End If
                Else
                    uname = Row.ID
                End If


                ' Palms are processed only when at least one entry passes CheckEnroll; the loop
                ' then visits each entry accepted by IsEnrollNumber.
                If Array.FindAll(Row.PALM, AddressOf CheckEnroll).Length > 0 Then

                    For Each lPalm As Integer In Array.FindAll(Row.PALM, AddressOf IsEnrollNumber)
                        Dim m As String = mdtext.m210
                        Dim obj1 As Object = Nothing
                        ' Only Series S-VL has a palm read: it sets the palm number on S_VL and
                        ' asks for slot 13. Every other series leaves obj1 Nothing, so each palm
                        ' is reported as m209.
                        If Serie = "Series S-VL" Then
                            S_VL.iPalmCount = lPalm
                            obj1 = GetStrToByte(S_VL.GetFaceFpPassCard(Row.ID, 13))
                        End If


                        ' Each status starts as m210 and becomes m209 if the read gave nothing or
                        ' if both the update and the fallback insert fail.
                        If obj1 Is Nothing Then
                            m = mdtext.m209

                        Else


                            ' Upsert pattern used throughout: try UpdateUserInfo first and insert
                            ' only when the update returns False. The first entry of
                            ' StringConnection is passed as the connection to use.
                            If clsConn.UpdateUserInfo(Row.ID, uname, ConvertStringPrivilege(Row.PRIVILEGE), StringConnection.ElementAt(0), CheckBox1.CheckState) = False Then
                                If clsConn.InsertUserInfo(Row.ID, uname, ConvertStringPrivilege(Row.PRIVILEGE), StringConnection.ElementAt(0)) = False Then
                                    m = mdtext.m209
                                End If
                            End If

                            ' Palm and finger numbers are 1-based in the row and 0-based in
                            ' storage, so palm 1 is saved as slot 0.
                            If clsConn.UpdatePalm(Row.ID, StringConnection.ElementAt(0), lPalm - 1, obj1) = False Then
                                If clsConn.InsertPalm(Row.ID, StringConnection.ElementAt(0), lPalm - 1, obj1) = False Then
                                    m = mdtext.m209
                                End If
                            End If

                        End If


                        Dim msg = "     " & Row.ID & "	        ฝ่ามือที่" & lPalm & "	                 " & m
                        SetTextListBoxs(msg, recordListBox)
                    Next
                End If


                If Array.FindAll(Row.FINGER, AddressOf CheckEnroll).Length > 0 Then


                    For Each lfp As Integer In Array.FindAll(Row.FINGER, AddressOf IsEnrollNumber)
                        Dim m As String = mdtext.m210
                        Dim obj1 As Object = Nothing
                        ' The digit tests run first, so any series name containing 8, 2 or 1,
                        ' including "Series 2-VL", takes this branch even if it would also match a
                        ' later test.
                        If Serie.Contains("8") Or Serie.Contains("2") Or Serie.Contains("1") Then
                            f.EnrollType = lfp - 1
                            ' New Byte(497) allocates 498 bytes, the buffer size handed to
                            ' Dll.GetFinger through the enroll record.
                            f.Fingerprint = New Byte(497) {}
                            User.Enrolls.Add(f)
                            If SB100 = True Then
                                obj1 = Dll.GetFinger(User)
                            Else
                                obj1 = OCXSBXPC.GetFpPassCard(Row.ID, lfp - 1, iTemplateLength)
                            End If

                        ElseIf Serie.Contains("6") Then
                            obj1 = OCXFWATTEND.GetFpPassCard(Row.ID, lfp - 1, iTemplateLength)

                        ElseIf Serie.Contains("FaceScan") Then


                            ' F63 is tested before the series name, so with F63 set the F63 reader
                            ' is used for any FaceScan device.
                            If F63 Then
                                obj1 = F63Dll.GetFaceFpPassCard(Row.ID, (lfp - 1))
                            Else
                                obj1 = GetStrToByte(FaceDll.GetFacePassCard(Row.ID, (lfp - 1)))
                            End If

                        ElseIf Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                            If Serie = "Series S-VL" Then
                                obj1 = GetStrToByte(S_VL.GetFaceFpPassCard(Row.ID, (lfp - 1)))
                            Else
                                obj1 = F63Dll.GetFaceFpPassCard(Row.ID, (lfp - 1))
                            End If

                        End If

                        If obj1 Is Nothing Then
                            m = mdtext.m209

                        Else


                            If clsConn.UpdateUserInfo(Row.ID, uname, ConvertStringPrivilege(Row.PRIVILEGE), StringConnection.ElementAt(0), CheckBox1.CheckState) = False Then
                                If clsConn.InsertUserInfo(Row.ID, uname, ConvertStringPrivilege(Row.PRIVILEGE), StringConnection.ElementAt(0)) = False Then
                                    m = mdtext.m209
                                End If
                            End If

                            ' Example: finger 3 in the row is fetched from device slot 2 and
                            ' stored under index 2.
                            If clsConn.UpdateFinger(Row.ID, StringConnection.ElementAt(0), lfp - 1, obj1) = False Then
                                If clsConn.InsertFinger(Row.ID, StringConnection.ElementAt(0), lfp - 1, obj1) = False Then
                                    m = mdtext.m209
                                End If
                            End If

                        End If


                        Dim msg = "     " & Row.ID & "	        " & mdtext.m489 & lfp & "	                 " & m
                        SetTextListBoxs(msg, recordListBox)
                    Next
                End If


                If Row.FACE Then
                    Dim m As String = mdtext.m210
                    Dim str As String = ""
                    Dim enrollData As Object = Nothing

                    ' Face data sits in slot 12 for most readers; Gseries H uses slot 16 and
                    ' Series 2-VL reads slot 17 through GetFpface. As with fingers, F63 is checked
                    ' before the series name.
                    If F63 Then
                        str = SortByteToStr(F63Dll.GetFaceFpPassCard(Row.ID, 12))

                    ElseIf Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                        If Serie = "Series S-VL" Then
                            enrollData = GetStrToByte(S_VL.GetFaceFpPassCard(Row.ID, 12))
                        Else
                            enrollData = F63Dll.GetFaceFpPassCard(Row.ID, 12)
                        End If

                    ElseIf Serie.Contains("Gseries H") Then
                        str = OCXSBXPC.GetFpPassCard(Row.ID, 16, iTemplateLength)

                    ElseIf Serie.Contains("Series 2-VL") Then
                        enrollData = OCXSBXPC.GetFpface(Row.ID, 17, iTemplateLength)
                    Else
                        str = FaceDll.GetFacePassCard(Row.ID, 12)
                    End If


                    ' These series write the face bytes to the database. "Series S" is an exact
                    ' match here, although the fetch above uses Contains. The other series write
                    ' the face text, and a face that came back empty gives m209.
                    If Serie.Contains("Series 2-VL") Or Serie = "Series S-VL" Or Serie = "Series S" Then
                        If enrollData IsNot Nothing AndAlso Not String.IsNullOrEmpty(enrollData.ToString) Then

                            If clsConn.UpdateUserInfo(Row.ID, uname, ConvertStringPrivilege(Row.PRIVILEGE), StringConnection.ElementAt(0), CheckBox1.CheckState) = False Then
                                If clsConn.InsertUserInfo(Row.ID, uname, ConvertStringPrivilege(Row.PRIVILEGE), StringConnection.ElementAt(0)) = False Then
                                    m = mdtext.m209
                                End If
                            End If

                            If clsConn.UpdateFace263(Row.ID, StringConnection.ElementAt(0), enrollData) = False Then
                                If clsConn.InsertFace263(Row.ID, StringConnection.ElementAt(0), enrollData) = False Then
                                    m = mdtext.m209
                                End If
                            End If

                        Else
                            m = mdtext.m209

                        End If
                    ElseIf Not String.IsNullOrEmpty(str) Then
                        If clsConn.UpdateUserInfo(Row.ID, uname, ConvertStringPrivilege(Row.PRIVILEGE), StringConnection.ElementAt(0), CheckBox1.CheckState) = False Then
                            If clsConn.InsertUserInfo(Row.ID, uname, ConvertStringPrivilege(Row.PRIVILEGE), StringConnection.ElementAt(0)) = False Then
                                m = mdtext.m209
                            End If
                        End If

                        If clsConn.UpdateFace(Row.ID, StringConnection.ElementAt(0), str) = False Then
                            If clsConn.InsertFace(Row.ID, StringConnection.ElementAt(0), str) = False Then
                                m = mdtext.m209
                            End If
                        End If
                    Else
                        m = mdtext.m209
                    End If


                    Dim msg = "     " & Row.ID & "	        " & mdtext.m496 & "	                 " & m
                    SetTextListBoxs(msg, recordListBox)
                End If

                If Row.PASS Then
                    Dim name As String = "Password"
                    Dim passcard As String = ""
                    Dim m As String = mdtext.m210
                    Dim iTemplateLengthPW As Integer = 0
                    Dim iFingerNumber As Integer = 0
                    ' Slot 10 holds the password on every series; extractData is reused here as
                    ' the label text for the status line.
                    f.EnrollType = 10
                    extractData = mdtext.m305

                    Dim str As String = ""
                    ' Same series order as for fingerprints; a series that matches no branch
                    ' leaves str empty, so no database write is attempted.
                    If Serie.Contains("8") Or Serie.Contains("2") Or Serie.Contains("1") Then
                        User.Enrolls.Add(f)
                        If SB100 Then
                            str = Dll.GetPassCard(User, name)
                        Else
                            str = OCXSBXPC.GetFpPassCard(Row.ID, 10, iTemplateLength)
                        End If
                    ElseIf Serie.Contains("6") Then
                        str = OCXFWATTEND.GetFpPassCard(Row.ID, 10, iTemplateLength)
                    ElseIf Serie.Contains("FaceScan") Then
                        If F63 Then
                            str = SortByteToStr(F63Dll.GetFaceFpPassCard(Row.ID, 10))
                        Else
                            str = FaceDll.GetFacePassCard(Row.ID, 10)
                        End If
                    ElseIf Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                        If Serie.Contains("Series S-VL") Then
                            str = S_VL.GetFaceFpPassCard(Row.ID, 10)
                        Else
                            str = SortByteToStr(F63Dll.GetFaceFpPassCard(Row.ID, 10))
                        End If
                    ElseIf Serie.Contains("Other") Then
                        str = ZK.GetPassCard(Row.ID, 10)

                    End If

                    If str <> "" Then

                        If clsConn.UpdateUserInfo(Row.ID, uname, ConvertStringPrivilege(Row.PRIVILEGE), StringConnection.ElementAt(0), CheckBox1.CheckState) = False Then
                            If clsConn.InsertUserInfo(Row.ID, uname, ConvertStringPrivilege(Row.PRIVILEGE), StringConnection.ElementAt(0)) = False Then
                                m = mdtext.m209
                            End If
                        End If

                        ' Password and card both go through UpdatePassCard, told apart by the
                        ' field name "Password" or "CardNumber"; there is no insert fallback, so a
                        ' False return is reported as m209.
                        If clsConn.UpdatePassCard(Row.ID, StringConnection.ElementAt(0), str, name) = False Then
                            m = mdtext.m209
                        End If

                    End If

                    Dim msg = "     " & Row.ID & "	        " & extractData & "	                 " & m
                    SetTextListBoxs(msg, recordListBox)
                End If

                If Row.CARD Then
                    Dim name As String = "CardNumber"
                    Dim passcard As String = ""
                    Dim s As String = mdtext.m210
                    Dim iTemplateLengthPW = 0
                    Dim iFingerNumber As Integer = 0
                    ' Slot 11 holds the card number, following the same path as the password with
                    ' the field name "CardNumber".
                    f.EnrollType = 11
                    extractData = mdtext.m304

                    Dim str As String = ""

                    If Serie.Contains("8") Or Serie.Contains("2") Or Serie.Contains("1") Then
                        User.Enrolls.Add(f)
                        If SB100 Then
                            str = Dll.GetPassCard(User, name)
                        Else
                            str = OCXSBXPC.GetFpPassCard(Row.ID, 11, iTemplateLength)
                        End If

                    ElseIf Serie.Contains("6") Then
                        str = OCXFWATTEND.GetFpPassCard(Row.ID, 11, iTemplateLength)
                    ElseIf Serie.Contains("FaceScan") Then
                        If F63 Then
                            str = SortByteToStr(F63Dll.GetFaceFpPassCard(Row.ID, 11))
                        Else
                            str = FaceDll.GetFacePassCard(Row.ID, 11)
                        End If
                    ElseIf Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                        If Serie.Contains("Series S-VL") Then
                            str = S_VL.GetFaceFpPassCard(Row.ID, 11)
                        Else
                            ' For non-VL Series S and Easy express the raw card value is passed
                            ' through F63Dll.DecodeCard before being stored.
                            Dim obj2 = F63Dll.GetFaceFpPassCard(Row.ID, 11)
                            str = F63Dll.DecodeCard(obj2)
                        End If
                    ElseIf Serie.Contains("Other") Then
                        str = ZK.GetPassCard(Row.ID, 11)

                    End If


                    If str <> "" Then

                        If clsConn.UpdateUserInfo(Row.ID, uname, ConvertStringPrivilege(Row.PRIVILEGE), StringConnection.ElementAt(0), CheckBox1.CheckState) = False Then
                            If clsConn.InsertUserInfo(Row.ID, uname, ConvertStringPrivilege(Row.PRIVILEGE), StringConnection.ElementAt(0)) = False Then
                                s = mdtext.m209
                            End If
                        End If

                        If clsConn.UpdatePassCard(Row.ID, StringConnection.ElementAt(0), str, name) = False Then
                            s = mdtext.m209
                        End If

                    End If

                    Dim msg = "     " & Row.ID & "	        " & extractData & "	                 " & s
                    SetTextListBoxs(msg, recordListBox)
                End If


                ' extract profile image

                Dim BytesProfile As Byte() = Nothing
                ' CheckBox2 turns on the profile-picture copy, which is the last step for each
                ' user.
                If CheckBox2.Checked Then

                    If Serie.Contains("Series 2-VL") Then
                        BytesProfile = OCXSBXPC.GetProfilePic(Row.ID)
                    ElseIf Serie = "Series S-VL" Then
                        Dim obj = S_VL.GetFaceFpPassCard(Row.ID, 17)

                        ' Continue For moves on to the next checked item; since this is the last
                        ' step, nothing else for the current user is skipped.
                        If obj Is Nothing Then
                            Continue For
                        Else
                            ' S-VL returns the picture as Base64 text; invalid Base64 throws and
                            ' the Catch ends the whole run.
                            BytesProfile = Convert.FromBase64String(obj)

                        End If

                    Else
                        BytesProfile = F63Dll.GetProfilePic(Row.ID)
                    End If


                    If Not BytesProfile Is Nothing Then
                        ' Pictures are only inserted, with no update attempt; an empty result from
                        ' the device writes nothing.
                        clsConn.InsertPicProfile(Row.ID, BytesProfile)
                    End If

                End If
            Next

        Catch ex As Exception
            ' Any exception from a device call, conversion or database call lands here, shows the
            ' full exception text and stops processing the remaining users; the cleanup below
            ' still runs.
            MessageBox.Show(ex.ToString)
        End Try

        If Serie.Contains("6") Then
            OCXFWATTEND.Disconnection("2")
            OCXFWATTEND.Connection("1")
        End If
        IdleFunction()
        clsConn._fDisconnect = True

        ' The database connection is closed once per run, after all users have been written.
        MDIParentmain.DisConnectDB()


        SetTextListBoxs("<============ Finish ============>", recordListBox)
        SetEnableObjs(True, GroupBox6)
        SetEnableObjs(True, GroupBox7)
        SetEnableObjs(True, GroupBox8)

    End Sub

    ''' <summary>
    ''' Maps a negative signed card number to the unsigned value of its low 32 bits; non-negative
    ''' text is returned unchanged. An empty string throws at Substring(0, 1).
    ''' </summary>
    Private Function ToUnsignedCardNumber(ByVal cardno As String)
        Dim substr = cardno.Substring(0, 1)
        If substr = "-" Then
            Dim sReturn As String = Nothing
            ' ToString("X") on a negative Int64 gives all 16 hex digits of its two's-complement
            ' form, e.g. -1 gives FFFFFFFFFFFFFFFF.
            Dim sTmp = Convert.ToInt64(cardno).ToString("X")

            ' Dropping the first 8 hex digits keeps the low 32 bits: "FFFFFFFF" parses to
            ' 4294967295, and -2 ends up as 4294967294.
            sReturn = sTmp.Substring(8)
            cardno = Convert.ToInt64(sReturn, 16).ToString
        End If
        Return cardno
    End Function

    ''' <summary>
    ''' Builds one tab-padded log line (count, user ID, time, verify mode, T or F for the flag) and
    ''' appends it as a ListViewItem to the caller's list; the function returns no value.
    ''' </summary>
    Private Function SetTextLogDown(ByVal Listlog As List(Of ListViewItem), ByVal LogCount As String, ByVal UID As String, ByVal TIME As Date, ByVal VERIFY As String, ByVal FLAG As Boolean)

        Dim flagString As String = If(FLAG, "T", "F")
        ' TIME.ToString uses the current culture's date format, so the line's layout follows the
        ' machine's regional settings.
        Dim context As String = "   " & LogCount & "	     " & UID & "	             " & TIME.ToString & "  " & VERIFY & " " & flagString

        Dim newItem As New ListViewItem((context))
        Listlog.Add(newItem)


    End Function

    ''' <summary>
    ''' Writes each report line to recordListBox in list order.
    ''' </summary>
    Private Sub ShowConcludeLog(ByVal ListReport As List(Of String))
        For Each item In ListReport
            SetTextListBoxs(item, recordListBox)
        Next
    End Sub

    ''' <summary>
    ''' Keeps the logs for which CheckGLogDuplicate returns True and returns them as a new list
    ''' sorted by TIMEREC ascending; the input list is not reordered.
    ''' </summary>
    Private Function FilterLog(ByVal ListLog As List(Of GLOG))
        Dim listGen = (From item In ListLog
                      Where CheckGLogDuplicate(item.ENROLLID, item.TIMEREC)
                      Order By item.TIMEREC).ToList

        Return listGen
    End Function

End Class
