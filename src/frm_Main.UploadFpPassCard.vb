' Uploads stored user credentials (palm, fingerprint, card, password and face data) from the
' database to a connected time-attendance device, one checked entry of CheckedListBox2 at a time.
' Each entry's text is parsed for a user number, privilege and machine number. The matching
' templates or values are queried with GetData or GetObj and put into a Riss.Devices.User and
' Enroll pair. The Serie string then picks which device wrapper receives them, and one result line
' per user goes to recordListBox. Controls are disabled and BusyFunction is called before the
' loop; the Finally block reverses both and disconnects the database whether the batch finishes or
' throws.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports PremiumTime.FunctionMain
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.FileIO
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on one thread over the whole checked list. TypeUpload, textMsg, msgUpload and FpData
    ''' are set in the parse step and read again in the dispatch step, so both steps must set them
    ''' in the same iteration.
    ''' </summary>
    Private Sub UploadFpPassCard()
        Dim ListSplit As String()
        Dim Pass As String
        Dim CardID As String
        Dim Objuser As New Riss.Devices.User
        Dim Enroll As New Riss.Devices.Enroll
        Dim TypeUpload As String
        Dim UserName As String = ""
        Dim msgUpload As String
        Dim textMsg As String = ""
        ' Left untyped because, depending on the branch, it holds a byte array (fingerprint or
        ' face template), a scalar card or password value, or Nothing; later IsArray checks tell
        ' these apart.
        Dim FpData
        Dim ListFaceData As Object = Nothing
        Dim photo As Object = Nothing
        ' msgUpload starts as m209 and becomes m210 only when a device call returns True, so any
        ' path that never succeeds reports m209.
        msgUpload = mdtext.m209
        TypeUpload = ""
        SetEnableObjs(False, GroupBox3)
        SetEnableObjs(False, GroupBox4)
        BusyFunction()
        ' Set to False for the whole batch and set back to True in Finally just before
        ' DisConnectDB, so every query in the loop runs with it False.
        clsConn._fDisconnect = False
        Dim Privilege As String()

        Try
        ' The Try wraps the whole loop, so an exception on one entry ends the batch and the
        ' remaining checked entries are not uploaded.
        For Each item In CheckedListBox2.CheckedItems
            Dim strItem As String = item
            FpData = Nothing
            photo = Nothing
            ' New User and Enroll objects for each entry keep the Enrolls.Add further down from
            ' stacking one user's enrolls onto the next user.
            Objuser = New Riss.Devices.User
            Enroll = New Riss.Devices.Enroll
            Dim ssql As New System.Text.StringBuilder
            ' Entry text is split on single spaces into "key:value" fields, and only the part
            ' after each colon is used. Field positions matter: S-VL uses 0 user number, 1 name, 2
            ' privilege, 3 machine number; the other modes use 0 user number, 1 privilege, 3
            ' machine number, and in fingerprint mode 2 is the finger number.
            ListSplit = strItem.Split(" ")
            Dim ListTemplate As New List(Of Object)
            Dim FaceFp As New List(Of Object)
            ListFaceData = Nothing
            msgUpload = mdtext.m209
            Dim ser As String()
            Dim ser2 As String
            Dim fpindex As String()
            Dim Data As DataTable
            Dim RS As DataTable
            Dim str_box As System.Text.StringBuilder
            Dim Fpdata1 As String
            Dim i As Integer

            Dim fp As Byte()
            Dim ListData As String

            ' The S-VL branch ignores the radio buttons and collects every credential type for the
            ' user in one pass, then sends them all in one S_VL call further down.
            If Serie.Contains("Series S-VL") Then
                ser = ListSplit(0).Split(":")
                UserName = ListSplit(1).Split(":")(1)
                Privilege = ListSplit(2).Split(":")
                ser2 = ListSplit(3).Split(":")(1)
                ' Val then CStr normalises the machine number for the SQL text: "01" becomes "1",
                ' and text that does not start with a number becomes "0".
                ser2 = CStr(Val(ser2))
                ' Convert.ToUInt64 throws on an empty, negative or non-numeric value, which jumps
                ' to the outer Catch.
                Objuser.DIN = Convert.ToUInt64(ser(1))
                Objuser.Privilege = SerieFunction.ConvertStringPrivilege(Privilege(1))
                Enroll.DIN = Objuser.DIN

                TypeUpload = "Palm"
                ssql.Append("SELECT * ")
                ssql.Append("FROM ((FPalmTEMPLATE INNER JOIN UserMachineInformation ON FPalmTEMPLATE.UMS_ID = UserMachineInformation.ID) INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
                ssql.Append("WHERE UserMachineInformation.UserMachineNumber=" & Objuser.DIN & " AND Machine.MachineNumber=" & ser2)
                Data = GetData(ssql.ToString())
                If Not Data Is Nothing Then
                    Dim k As Integer
                    ' Palm columns are Palm_TEMPLATE0 and Palm_TEMPLATE1 of the first row only.
                    ' Each non-null, non-empty one is turned into text by GetByteToStr and
                    ' appended in column order, so ListTemplate has 0 to 2 items.
                    For k = 0 To 1
                        If Not IsDBNull(Data.Rows(0)("Palm_TEMPLATE" & k)) AndAlso CType(Data.Rows(0)("Palm_TEMPLATE" & k), Byte()).Length > 0 Then
                            Dim Plam() As Byte
                            Plam = CType(Data.Rows(0)("Palm_TEMPLATE" & k), Byte())
                            Dim Plam1 As String = GetByteToStr(Plam)
                            ListTemplate.Add(Plam1)
                            textMsg = "ฝ่ามือที่" & k + 1
                        Else

                        End If
                    Next
                End If

                ' TypeUpload and Enroll.EnrollType are reassigned at each S-VL step, and only the
                ' final values (Face) are seen by the dispatch after this block.
                TypeUpload = "FP"
                ssql = New System.Text.StringBuilder
                ssql.Append("SELECT * ")
                ssql.Append("FROM ((FingerTEMPLATE INNER JOIN UserMachineInformation ON FingerTEMPLATE.UMS_ID = UserMachineInformation.ID) INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
                ssql.Append("WHERE UserMachineInformation.UserMachineNumber=" & Objuser.DIN & " AND Machine.MachineNumber=" & ser2)
                RS = GetData(ssql.ToString)
                If Not RS Is Nothing Then
                    ' Same scheme as the palm loop over Finger_TEMPLATE0 to Finger_TEMPLATE9;
                    ' FaceFp collects the finger templates despite its name.
                    For i = 0 To 9
                        If Not IsDBNull(RS.Rows(0)("Finger_TEMPLATE" & i)) AndAlso CType(RS.Rows(0)("Finger_TEMPLATE" & i), Byte()).Length > 0 Then
                            fp = CType(RS.Rows(0)("Finger_TEMPLATE" & i), Byte())
                            Fpdata1 = GetByteToStr(fp)
                            FaceFp.Add(Fpdata1)
                            textMsg = mdtext.m489 & i + 1
                        Else

                        End If
                    Next
                End If

                TypeUpload = "C"
                textMsg = mdtext.m304
                ssql = New System.Text.StringBuilder
                ssql.Append("SELECT UserMachineInformation.CardNumber ")
                ssql.Append("FROM (UserMachineInformation INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
                ssql.Append("WHERE UserMachineInformation.UserMachineNumber=" & Objuser.DIN & " AND Machine.MachineNumber=" & ser2 & "And UserMachineInformation.CardNumber IS NOT NULL")
                ' CardID and Pass are kept in their own variables because S_VL.SetFaceFpPassCard
                ' takes them directly. The EnrollType set alongside them is overwritten by the
                ' face step.
                CardID = GetObj(ssql.ToString)
                Enroll.EnrollType = Riss.Devices.EnrollType.Card
                Enroll.CardID = CardID

                TypeUpload = "PW"
                textMsg = mdtext.m305
                ssql = New System.Text.StringBuilder
                ssql.Append("SELECT UserMachineInformation.Password ")
                ssql.Append("FROM (UserMachineInformation INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
                ssql.Append("WHERE UserMachineInformation.UserMachineNumber=" & Objuser.DIN & " AND Machine.MachineNumber=" & ser2 & "And UserMachineInformation.Password IS NOT NULL")
                Pass = GetObj(ssql.ToString)
                Enroll.EnrollType = Riss.Devices.EnrollType.Password
                Enroll.Password = Pass

                TypeUpload = "Face"
                textMsg = mdtext.m496
                ssql = New System.Text.StringBuilder
                ssql.Append("SELECT FaceTEMPLATE.Face_TEMPLATE ")
                ssql.Append("FROM ((FaceTEMPLATE INNER JOIN UserMachineInformation ON FaceTEMPLATE.UMS_ID = UserMachineInformation.ID) INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
                ssql.Append("WHERE UserMachineInformation.UserMachineNumber=" & Objuser.DIN & " AND Machine.MachineNumber=" & ser2)
                ' The face template and the USERINFO photo read here are passed unchanged as the
                ' last two arguments of the S-VL upload.
                ListFaceData = GetObj(ssql.ToString)
                Enroll.EnrollType = Riss.Devices.EnrollType.Face
                str_box = New System.Text.StringBuilder
                str_box.Append("SELECT PHOTO FROM USERINFO WHERE Badgenumber= '" & Objuser.DIN & "' ")
                photo = GetObj(str_box.ToString)

            Else
                ' Exactly one radio button chooses which single credential type is uploaded for
                ' every checked entry.
                If RadioButton5.Checked Then
                    ser = ListSplit(0).Split(":")
                    Privilege = ListSplit(1).Split(":")
                    ser2 = ListSplit(3).Split(":")(1)
                    ser2 = CStr(Val(ser2))
                    Objuser.DIN = Convert.ToUInt64(ser(1))
                    Objuser.Privilege = SerieFunction.ConvertStringPrivilege(Privilege(1))
                    Enroll.DIN = Objuser.DIN


                    TypeUpload = "FP"


                    ' The finger number in the entry is 1-based, but the column suffix is 0-based:
                    ' "3" gives textMsg finger 3 and queries Finger_TEMPLATE2.
                    fpindex = ListSplit(2).Split(":")
                    textMsg = mdtext.m489 & fpindex(1)
                    fpindex(1) = CInt(fpindex(1)) - 1
                    ssql.Append("SELECT FingerTEMPLATE.Finger_TEMPLATE" & fpindex(1) & " ")
                    ssql.Append("FROM ((FingerTEMPLATE INNER JOIN UserMachineInformation ON FingerTEMPLATE.UMS_ID = UserMachineInformation.ID) INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
                    ssql.Append("WHERE UserMachineInformation.UserMachineNumber=" & Objuser.DIN & " AND Machine.MachineNumber=" & ser2)
                    FpData = GetObj(ssql.ToString)
                    ' Enroll.Fingerprint is filled only for SB100 because Dll.SetFingerPassCard
                    ' receives only the User object; the other uploaders take FpData as a separate
                    ' argument.
                    If SerieFunction.SB100 Then
                        Enroll.Fingerprint = FpData

                    End If
                    ' The 0-based finger index doubles as the enroll type, so fingerprint enroll
                    ' types are 0 to 9. The dispatch relies on this when it treats EnrollType > 9
                    ' as non-fingerprint data.
                    Enroll.EnrollType = fpindex(1)
                ElseIf RadioButton6.Checked Then
                    ser = ListSplit(0).Split(":")
                    Privilege = ListSplit(1).Split(":")
                    ser2 = ListSplit(3).Split(":")(1)
                    ser2 = CStr(Val(ser2))
                    Objuser.DIN = Convert.ToUInt64(ser(1))
                    Objuser.Privilege = SerieFunction.ConvertStringPrivilege(Privilege(1))
                    Enroll.DIN = Objuser.DIN

                    TypeUpload = "C"
                    textMsg = mdtext.m304
                    ssql.Append("SELECT UserMachineInformation.CardNumber ")
                    ssql.Append("FROM (UserMachineInformation INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
                    ssql.Append("WHERE UserMachineInformation.UserMachineNumber=" & Objuser.DIN & " AND Machine.MachineNumber=" & ser2)
                    FpData = GetObj(ssql.ToString)
                    ' With no stored card the entry is logged with the initial m209 text and
                    ' skipped. Nothing is added to Enrolls and no device call is made.
                    If FpData Is Nothing Then
                        SetTextListBoxs("     " & Objuser.DIN & Chr(9) & "       " & textMsg & Chr(9) & "     " & msgUpload, recordListBox)
                        Continue For
                    End If
                    Enroll.EnrollType = Riss.Devices.EnrollType.Card
                    Enroll.CardID = FpData.ToString

                ElseIf RadioButton7.Checked Then
                    ser = ListSplit(0).Split(":")
                    Privilege = ListSplit(1).Split(":")
                    ser2 = ListSplit(3).Split(":")(1)
                    ser2 = CStr(Val(ser2))
                    Objuser.DIN = Convert.ToUInt64(ser(1))
                    Objuser.Privilege = SerieFunction.ConvertStringPrivilege(Privilege(1))
                    Enroll.DIN = Objuser.DIN

                    TypeUpload = "PW"
                    textMsg = mdtext.m305
                    ssql.Append("SELECT UserMachineInformation.Password ")
                    ssql.Append("FROM (UserMachineInformation INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
                    ssql.Append("WHERE UserMachineInformation.UserMachineNumber=" & Objuser.DIN & " AND Machine.MachineNumber=" & ser2 & "And UserMachineInformation.Password IS NOT NULL")
                    FpData = GetObj(ssql.ToString)
                    If FpData Is Nothing Then
                        SetTextListBoxs("     " & Objuser.DIN & Chr(9) & "       " & textMsg & Chr(9) & "     " & msgUpload, recordListBox)
                        Continue For
                    End If
                    ' The password value is sent as its string form; the skip above covers users
                    ' with no stored password.
                    Enroll.EnrollType = Riss.Devices.EnrollType.Password
                    Enroll.Password = FpData.ToString


                ElseIf RadioButton1.Checked Then

                    ser = ListSplit(0).Split(":")
                    Privilege = ListSplit(1).Split(":")
                    ser2 = ListSplit(3).Split(":")(1)
                    ser2 = CStr(Val(ser2))
                    Objuser.DIN = Convert.ToUInt64(ser(1))
                    Objuser.Privilege = SerieFunction.ConvertStringPrivilege(Privilege(1))
                    Enroll.DIN = Objuser.DIN

                    TypeUpload = "Face"
                    textMsg = mdtext.m496
                    ssql.Append("SELECT FaceTEMPLATE.Face_TEMPLATE ")
                    ssql.Append("FROM ((FaceTEMPLATE INNER JOIN UserMachineInformation ON FaceTEMPLATE.UMS_ID = UserMachineInformation.ID) INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
                    ssql.Append("WHERE UserMachineInformation.UserMachineNumber=" & Objuser.DIN & " AND Machine.MachineNumber=" & ser2)
                    FpData = GetObj(ssql.ToString)
                    ' Series 2-VL sends face and fingerprint together. That enroll type later
                    ' routes the upload to SetFpface in the final Else branch of the dispatch.
                    If Serie = "Series 2-VL" Then

                        Enroll.EnrollType = Riss.Devices.EnrollType.FaceAndFingerprint
                    Else
                        Enroll.EnrollType = Riss.Devices.EnrollType.Face
                    End If

                    str_box = New System.Text.StringBuilder
                    str_box.Append("SELECT PHOTO FROM USERINFO WHERE Badgenumber= '" & Objuser.DIN & "' ")
                    photo = GetObj(str_box.ToString)


                ElseIf RadioButton8.Checked Then

                    Dim strSData As String()
                    strSData = ListSplit(0).Split(":")
                    ' This mode always uses User privilege, takes the machine number from
                    ' txtmachinenum instead of the entry text, and reads the card from USERINFO by
                    ' badge number.
                    Privilege = "Privilege:User".Split(":")
                    ser2 = txtmachinenum.Text
                    Objuser.DIN = Convert.ToUInt64(strSData(1))
                    Objuser.Privilege = SerieFunction.ConvertStringPrivilege(Privilege(1))
                    Enroll.DIN = Objuser.DIN
                    TypeUpload = "C"
                    textMsg = mdtext.m304
                    ssql.Append("SELECT CardNo FROM USERINFO WHERE Badgenumber ='" & Objuser.DIN & "' ")
                    FpData = GetObj(ssql.ToString)
                    If FpData Is Nothing Then
                        SetTextListBoxs("     " & Objuser.DIN & Chr(9) & "       " & textMsg & Chr(9) & "     " & msgUpload, recordListBox)
                        Continue For
                    End If
                    Enroll.EnrollType = Riss.Devices.EnrollType.Card
                    Enroll.CardID = FpData.ToString

                End If
            End If

            Objuser.Enrolls.Add(Enroll)
            ' Card and password uploads for series whose name contains 2, 8 or 1 take this branch
            ' first. Fingerprint and face uploads for those series fall through to the later
            ' branches.
            If (Serie.Contains("2") Or Serie.Contains("8") Or Serie.Contains("1")) And (TypeUpload = "C" Or TypeUpload = "PW") Then

                ' CLng requires the card number to be numeric and within Int64 range.
                If Serie.Contains("2") And TypeUpload = "C" And StringConnection(2) = "Ci210-C" Then


                    If OCXSBXPC.UploadCard(Objuser.DIN, CLng(Enroll.CardID)) And OCXSBXPC.ModifyPrivilege(Objuser.DIN, Objuser.Privilege) Then
                        msgUpload = mdtext.m210
                    End If
                ElseIf SB100 Then
                    If Dll.SetFingerPassCard(Objuser) = True Then
                        msgUpload = mdtext.m210
                    End If
                Else
                    If OCXSBXPC.SetPassCard(Objuser.DIN, Enroll.EnrollType, Objuser.Privilege, FpData) And OCXSBXPC.ModifyPrivilege(Objuser.DIN, Objuser.Privilege) Then
                        msgUpload = mdtext.m210
                    End If
                End If

            ElseIf Serie.Contains("6") Then

                Dim dataRes As Object


                ' Byte-array templates are converted to text with GetByteToStr before the call;
                ' scalar card or password values pass through as they are.
                If IsArray(FpData) Then
                    dataRes = GetByteToStr(FpData)
                Else
                    dataRes = FpData
                End If
                If OCXFWATTEND.SetFpPassCard(Objuser.DIN, Enroll.EnrollType, Objuser.Privilege, dataRes) And OCXFWATTEND.ModifyPrivilege(Objuser.DIN, Enroll.EnrollType, Objuser.Privilege) Then
                    msgUpload = mdtext.m210
                End If

            ElseIf (Serie.Contains("FaceScan") Or Serie.Contains("Series S") Or Serie.Contains("Easy express")) Then

                Dim dataRes As Object
                ' The F63 flag, Series S and Easy express all use F63Dll, except S-VL, which has
                ' its own uploader for all credential types.
                If (SerieFunction.F63 Or Serie.Contains("Series S") Or Serie.Contains("Easy express")) Then

                    If Serie.Contains("Series S-VL") Then

                        Dim returnUpload As Decimal
                        returnUpload = S_VL.SetFaceFpPassCard(Objuser.DIN, ListTemplate, FaceFp, Pass, CardID, UserName, Objuser.Privilege, photo, ListFaceData)

                        ' A return of 1 to 9 is treated as an error code and its text from
                        ' ErrorCode_S_VL is appended to m209; any other value counts as success.
                        ' For example, 4 gives m209, spaces, a tab, then ErrorCode_S_VL(4).
                        If returnUpload >= 1 And returnUpload <= 9 Then
                            msgUpload = mdtext.m209 & "    " & Chr(9) & ErrorCode_S_VL(returnUpload)

                            ' The label lists every credential type sent in the single S-VL call.
                            ' Palm is named only for the one model text checked here, and Thai or
                            ' English is chosen by the language settings file name.
                            If txtText.Text = "CiF91S-VL" Then
                                If My.Settings.sLanguage = "LTH2011.ini" Then

                                    textMsg = "ใบหน้า/นิ้ว/การ์ด/รหัสผ่าน/ฝ่ามือ"
                                Else
                                    textMsg = "Face/Fp/Card/Pass/Palm"
                                End If
                            Else
                                If My.Settings.sLanguage = "LTH2011.ini" Then

                                    textMsg = "ใบหน้า/นิ้ว/การ์ด/รหัสผ่าน"
                                Else
                                    textMsg = "Face/Fp/Card/Pass"
                                End If
                            End If

                        Else
                            msgUpload = mdtext.m210
                            If txtText.Text = "CiF91S-VL" Then
                                If My.Settings.sLanguage = "LTH2011.ini" Then

                                    textMsg = "ใบหน้า/นิ้ว/การ์ด/รหัสผ่าน/ฝ่ามือ"
                                Else
                                    textMsg = "Face/Fp/Card/Pass/Palm"
                                End If
                            Else
                                If My.Settings.sLanguage = "LTH2011.ini" Then

                                    textMsg = "ใบหน้า/นิ้ว/การ์ด/รหัสผ่าน"
                                Else
                                    textMsg = "Face/Fp/Card/Pass"
                                End If
                            End If

                        End If
                    Else

                        ' Finger indexes 0 to 9 go as they are. For higher enroll types, a value
                        ' longer than 10 characters with no "-" is kept (a password is converted
                        ' with SortStrToByte). Anything else goes through F63Dll.EncodeCard: card
                        ' "12345", length 5, is encoded, and so is any value of 10 characters or
                        ' fewer, whatever its type.
                        If Enroll.EnrollType > 9 Then
                            If FpData.ToString.Length > 10 And (Not FpData.ToString.Contains("-")) Then

                                If Enroll.EnrollType = Riss.Devices.EnrollType.Password Then
                                    dataRes = SortStrToByte(FpData)
                                Else
                                    dataRes = FpData
                                End If

                            Else
                                dataRes = F63Dll.EncodeCard(FpData)
                            End If
                        Else
                            dataRes = FpData
                        End If
                        If F63Dll.SetFaceFpPassCard(Objuser.DIN, Enroll.EnrollType, Objuser.Privilege, dataRes) Then
                            msgUpload = mdtext.m210
                        End If
                    End If
                Else
                    ' Same array-to-text conversion as the series 6 branch, for face devices
                    ' handled by FaceDll.
                    If IsArray(FpData) Then
                        dataRes = GetByteToStr(FpData)
                    Else
                        dataRes = FpData
                    End If
                    If FaceDll.SetFacePassCard(Objuser.DIN, Enroll.EnrollType, Objuser.Privilege, dataRes) And FaceDll.ModifyPrivilege(Objuser.DIN, Objuser.Privilege) Then
                        msgUpload = mdtext.m210
                    End If
                End If
            ElseIf Serie.Contains("Other") Then

                ' Card, password or template data is passed straight through, with no conversion
                ' and no separate privilege call.
                If ZK.SetPassCard(Objuser.DIN, Enroll.EnrollType, Objuser.Privilege, FpData) Then
                    msgUpload = mdtext.m210
                End If

            ElseIf SB100 Then
                If Dll.SetFingerPassCard(Objuser) = True Then
                    msgUpload = mdtext.m210
                End If
            Else
                ' Face plus fingerprint uploads use SetFpface and then send the USERINFO photo.
                ' The photo result does not affect msgUpload, so the line reports success from
                ' SetFpface and ModifyPrivilege alone.
                If Enroll.EnrollType = Riss.Devices.EnrollType.FaceAndFingerprint Then
                    If OCXSBXPC.SetFpface(Objuser.DIN, Enroll.EnrollType, Objuser.Privilege, FpData) And OCXSBXPC.ModifyPrivilege(Objuser.DIN, Objuser.Privilege) Then
                        msgUpload = mdtext.m210
                    End If
                    If OCXSBXPC.SetProfilePic(Objuser.DIN, photo) Then

                    End If
                Else

                    ' Both calls must return True for success. The Ands do not short-circuit, so
                    ' ModifyPrivilege runs even when SetFinger fails.
                    If OCXSBXPC.SetFinger(Objuser.DIN, Enroll.EnrollType, Objuser.Privilege, FpData) And OCXSBXPC.ModifyPrivilege(Objuser.DIN, Objuser.Privilege) Then
                        msgUpload = mdtext.m210
                    End If
                End If

            End If

            If TypeUpload = "FP" Then
                ' The log line is user number, credential label and result, separated by spaces
                ' and tabs so the columns line up in recordListBox.
                ListData = "     " & Objuser.DIN & Chr(9) & "       " & textMsg & Chr(9) & "     " & msgUpload
                SetTextListBoxs(ListData, recordListBox)
            Else
                ListData = "     " & Objuser.DIN & Chr(9) & "       " & textMsg & Chr(9) & "     " & msgUpload
                SetTextListBoxs(ListData, recordListBox)
            End If

        Next
        ' Series 6 and F63-type devices get one SaveChange after all entries, not one per entry.
        ' When an exception ends the loop, Catch jumps past these calls.
        If Serie.Contains("6") Then
            OCXFWATTEND.SaveChange()
        End If
        ' S-VL needs no commit: "Series S-VL" also holds "Series S", so it is left out here.
        If (SerieFunction.F63 Or (Serie.Contains("Series S") And Not Serie.Contains("S-VL")) Or Serie.Contains("Easy express")) Then
            F63Dll.SaveChange()
        End If

        Catch ex As Exception
            ' The log line reuses m209 as a prefix and adds the exception text; no per-user line
            ' is written for the entry that threw.
            SetTextListBoxs(mdtext.m209 & " " & ex.Message, recordListBox)
        Finally
        ' Runs on success and on exception. The connection flag is set back before DisConnectDB,
        ' and the finish marker is logged before the controls are enabled again.
        IdleFunction()
        clsConn._fDisconnect = True
        MDIParentmain.DisConnectDB()
        SetTextListBoxs("<=============== Finish ===============>", recordListBox)
        SetEnableObjs(True, GroupBox3)
        SetEnableObjs(True, GroupBox4)
        End Try
    End Sub

End Class
