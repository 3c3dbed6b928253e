' Partial code of the main form that turns ListView1 selections into string arrays, maps a device
' model name to its picture file, reads log image records from the device into CheckedListBox1,
' and writes user names and privileges to the device. The upload routines test the Serie string
' and SerieFunction flags to choose one of several device libraries (OCXSBXPC, Dll, OCXFWATTEND,
' F63Dll, FaceDll, ZK). Branch order matters: a Serie value containing several of the tested
' substrings goes to the first matching branch. Most errors are shown in a MsgBox and turned into
' Nothing or False instead of being thrown.
Imports Riss.Devices
Imports System.Text
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    'Get First Image Path Depend Model Fingerprint Device'
    Private Function GetPathImage(ByVal Model As String) As String
        ' The folder part ends with a backslash, so each Case only appends a bare file name.
        Dim PathImage As String = Application.StartupPath.ToString + "\image\"
        ' A model that matches no Case returns just the image folder path, with no file name.
        Select Case Model
            Case "CMi800"
                PathImage += "800.jpg"
            Case "CM802"
                PathImage += "802.jpg"
            Case "CMi802"
                PathImage += "802.jpg"
            Case "C806"
                PathImage += "806.jpg"
            Case "Ci809"
                PathImage += "809.jpg"
            Case "CMi812"
                PathImage += "812.jpg"
            Case "CMi813"
                PathImage += "813.jpg"
            Case "CMi816"
                PathImage += "816.jpg"
            Case "CMi818"
                PathImage += "818.png"
            Case "CMi819"
                PathImage += "819.jpg"
            ' Several model names share one picture file, as here and for Ci100S/C100 and
            ' CiF69S/CiF69TS.
            Case "CMi820", "CMi820-C"
                PathImage += "820.jpg"
            Case "CMi825-C"
                PathImage += "825.jpg"
            Case "CMi880"
                PathImage += "880.jpg"
            Case "Ci210-C", "Ci210-C(Green)"
                PathImage += "210-C.jpg"
            Case "Ci670"
                PathImage += "670.jpg"
            Case "CMi600"
                PathImage += "600.jpg"
            Case "CMi661"
                PathImage += "661.jpg"
            Case "C28T"
                PathImage += "28T.jpg"
            Case "CMiF60"
                PathImage += "F60.png"
            Case "CMiF63"
                PathImage += "F63.png"
            Case "C602"
                PathImage += "602.png"
            Case "Ci26T"
                PathImage += "26T.png"
            Case "CMiF63S"
                PathImage += "F63S.jpg"
            Case "CMiF65S"
                PathImage += "F65S.jpg"
            Case "CMi681S"
                PathImage += "681S.jpg"
            Case "CMi682S"
                PathImage += "682S.jpg"
            Case "CMi683S"
                PathImage += "683S.jpg"
            Case "Ci100S", "C100"
                PathImage += "100S.jpg"
            Case "Ci690S"
                PathImage += "690S.png"
            Case "Ci680S"
                PathImage += "Ci680S.png"
            Case "Ci220"
                PathImage += "220.jpg"
            Case "CiF69S"
                PathImage += "69S.jpg"
            Case "CiF69TS"
                PathImage += "69S.jpg"
            Case "Ci691S"
                PathImage += "Ci691S.jpg"
            Case "Ci691TS"
                PathImage += "Ci691TS.jpg"
            Case "CMi671S"
                PathImage += "CMi671S.png"
            Case "CMiF58S"
                PathImage += "CMi F58S.png"
            Case "CMiF66S"
                PathImage += "CMiF66S.jpg"
            Case "CMiF68S"
                PathImage += "CMiF68S.jpg"
            Case "CMi686"
                PathImage += "CMi686.jpg"
            Case "CMi688"
                PathImage += "cmi688.jpg"
            Case "CMi689"
                PathImage += "cmi689.png"
            Case "CMiF61"
                PathImage += "CMiF61.jpg"
            Case "Ci691TS"
                PathImage += "Ci691TS.jpg"
            Case "CiF263"
                PathImage += "CiF263-VL.jpg"
            Case "CiF91S-VL"
                PathImage += "CiF91S-VL.jpg"
            Case "CiF93S-VL"
                PathImage += "CiF93S-VL.jpg"
            Case "CMiF95S-VL"
                PathImage += "CMiF95S-VL.jpg"
        End Select
        Return PathImage
    End Function
    '============================================================================================='
    '=                  Get String Information From  Listview For Module Connection            ='
    '            This Function Return Scring Array for Connection With Biometric 
    Private Function GetStringConnFromListviewALL() As List(Of String())
        ' An empty selection runs the loop zero times and returns an empty list, not Nothing;
        ' Nothing is returned only after an exception.
        Try
            Dim StringReturn As New List(Of String())
            For Each LstItem As ListViewItem In ListView1.SelectedItems
                ' Each row gets its own 11-slot array (indexes 0 to 10); slots beyond the row's
                ' subitem count stay Nothing.
                Dim StringOtput(10) As String
                Dim ifor As Integer
                ' Subitem 0 is the item's own text, so slot 0 holds the first column.
                For ifor = 0 To ListView1.Items(LstItem.Index).SubItems.Count - 1 Step 1
                    StringOtput(ifor) = ListView1.Items(LstItem.Index).SubItems(ifor).Text
                Next
                StringReturn.Add(StringOtput)
            Next
            Return StringReturn
        Catch ex As Exception
            MsgBox("Please Select Device")
        End Try
        Return Nothing
    End Function
    '============================================================================================='
    '=                  Get String Information From  Listview For Module Connection            ='
    '            This Function Return Scring Array for Connection With Biometric 
    Private Function GetStringConnFromListview() As String()
        Try
            Dim StringOtput(10) As String
            ' With no selection, SelectedItems(0) throws, so the user sees the message and the
            ' caller gets Nothing; a row with more than 11 subitems ends the same way.
            StringOtput(0) = ListView1.SelectedItems(0).Text
            Dim ifor As Integer
            For ifor = 0 To ListView1.SelectedItems(0).SubItems.Count - 1 Step 1
                StringOtput(ifor) = ListView1.SelectedItems(0).SubItems(ifor).Text
            Next
            Return StringOtput
        Catch ex As Exception
            MsgBox("Please Select Device")
        End Try
        Return Nothing
    End Function
    '===============================================================================
    '*   Get Log'
    '   This Function adds Items to CheckedListBox1 From the Log Images of the Device'
    ' Return Value Is Boolean'
    Private Function GetLogImageList() As Boolean
        Try
            Dim NowTimeDateTime As DateTime = DateTime.Now
            ' Records are fetched in packets of at most 1024; each record takes 24 bytes of the
            ' returned buffer.
            Dim CountImage As Integer = Dll.GetLogImageCount
            If CountImage > 0 Then
                Dim ResultImage(CountImage * 24 - 1) As Byte
                Dim ByteReturn() As Byte
                Dim ListByte As New List(Of Byte)
                ' Example: 2500 records give 2500\1024+1 = 3 packets, with offsets 0, 1024 and
                ' 2048 and counts 1024, 1024 and 452.
                Dim IteratorNumber As Integer = CountImage \ 1024 + 1
                ' Exactly 1024 records would otherwise give 2 packets, the second with count 0;
                ' this keeps it to one packet.
                If CountImage = 1024 Then IteratorNumber -= 1
                For PacketImage As Integer = 0 To IteratorNumber - 1 Step 1
                    Dim PacketOffet As Integer = PacketImage * 1024
                    Dim PacketCount As Integer = CountImage - PacketOffet
                    If PacketCount > 1024 Then PacketCount = 1024
                    ' The request is 8 bytes: the packet offset in bytes 0-3 and the record count
                    ' in bytes 4-7, each in the machine's byte order from BitConverter.
                    Dim ByteOrder(7) As Byte
                    Array.Copy(BitConverter.GetBytes(PacketOffet), ByteOrder, 4)
                    Array.Copy(BitConverter.GetBytes(PacketCount), 0, ByteOrder, 4, 4)
                    ByteReturn = Dll.GetLogImageByte(ByteOrder)
                    For IteratingCountic As Integer = 0 To PacketCount - 1 Step 1
                        Dim PacketBTI(22) As Byte
                        ' Only the first 23 bytes of each 24-byte record are decoded as ASCII text
                        ' and added to the list; the 24th byte is skipped.
                        Array.Copy(ByteReturn, IteratingCountic * 24, PacketBTI, 0, 23)
                        CheckedListBox1.Items.Add(Encoding.ASCII.GetString(PacketBTI))
                    Next
                Next
                ' True means at least one packet was read; a count of zero or less returns False
                ' with nothing added.
                Return True
            End If
            Return False
        Catch ex As Exception
            ' After an exception the function ends without a Return, so VB gives the caller False.
            MsgBox(ex.Message)
        End Try
    End Function


    '============================================================================================='
    ' Upload User Any MOdel Fingerprint Or Facescan'
    Private Function UploadUserName(ByVal Parameter As String) As Boolean
        Try
            ' Both group boxes are re-enabled at the start, whatever the upload result.
            SetEnableObjs(True, GroupBox3)
            SetEnableObjs(True, GroupBox4)
            ' "L" uploads every checked entry of CheckedListBox2; "C" uploads the single user
            ' typed into txtid and txtname.
            If Parameter = "L" Then
                For Each BindingX As String In CheckedListBox2.CheckedItems
                    Dim StringCL As String = ""
                    Dim StringName As String = mdtext.m209
                    Dim ArrayData() As String
                    Dim ArrayID() As String
                    Dim ArrayName() As String
                    ' Entries are split on spaces; the text after the colon in the first token is
                    ' the ID, and the remaining tokens rebuild the name.
                    ArrayData = BindingX.Split(Chr(32))
                    ArrayID = ArrayData(0).Split(":")
                    ArrayName = ArrayData(1).Split(":")
                    ' Example: "a:5 b:John Smith" splits into three tokens, giving ID 5 and name
                    ' "John Smith".
                    If ArrayData.Length = 3 Then ArrayName(1) += " " + ArrayData(2)
                    If ArrayData.Length > 3 Then
                        For iStringName As Integer = 2 To ArrayData.Length - 1
                            ' With more than three tokens, empty tokens left by repeated spaces
                            ' are skipped, so runs of spaces collapse to one.
                            If Not String.IsNullOrEmpty(ArrayData(iStringName)) Then ArrayName(1) += " " + ArrayData(iStringName)
                        Next
                    End If
                    Dim UserNameC As New User
                    UserNameC.DIN = Convert.ToUInt64(ArrayID(1))
                    UserNameC.UserName = ArrayName(1)
                    ' VB's And binds tighter than Or, so this reads as: Serie contains "2", or it
                    ' contains "8" without SB100.
                    If Serie.Contains("2") = True Or Serie.Contains("8") = True And SerieFunction.SB100 = False Then
                        ' StringName starts as the m209 text and switches to m210 only when the
                        ' device call reports success.
                        If OCXSBXPC.SetName(ArrayID(1), UserNameC.UserName) = True Then StringName = mdtext.m210
                    ElseIf Serie.Contains("8") = True And SerieFunction.SB100 = True Then
                        If Dll.SetName(UserNameC) = True Then StringName = mdtext.m210
                    ElseIf Serie.Contains("6") = True Then
                        If OCXFWATTEND.SetName(ArrayID(1), UserNameC.UserName) = True Then StringName = mdtext.m210
                    ElseIf Serie.Contains("FaceScan") = True Or Serie.Contains("Series S") = True Or Serie.Contains("Easy express") = True Then
                        ' For FaceScan devices the F63 flag picks F63Dll; "Series S" and "Easy
                        ' express" always use F63Dll.
                        If SerieFunction.F63 = True Or Serie.Contains("Series S") = True Or Serie.Contains("Easy express") = True Then
                            If F63Dll.SetName(ArrayID(1), UserNameC.UserName) = True Then StringName = mdtext.m210
                        ElseIf FaceDll.SetName(ArrayID(1), UserNameC.UserName) = True Then
                            StringName = mdtext.m210
                        End If
                    ElseIf Serie.Contains("Other") = True Then
                        If ZK.SetName(ArrayID(1), UserNameC.UserName) = True Then StringName = mdtext.m210
                    Else
                        If Dll.SetName(UserNameC) = True Then StringName = mdtext.m210
                    End If
                    ' The dashes stand in for an empty name only in the log line; the upload has
                    ' already run with the empty name.
                    If UserNameC.UserName = "" Then UserNameC.UserName = "------"
                    ' Each outcome is written to recordListBox as one row of ID, name and result
                    ' text.
                    StringCL = "     " & UserNameC.DIN & vbTab & "          " & UserNameC.UserName & vbTab & "             " & StringName
                    SetTextListBoxs(StringCL, recordListBox)
                Next
                SetTextListBoxs("<=============== Finish ===============>", recordListBox)
            ElseIf Parameter = "C" Then
                ' The numeric ID goes through Int32 and then a string, because the OCX-style
                ' libraries take the ID as text while Dll takes a User with a UInt64 DIN.
                Dim ConvertINTUserID As Integer = Convert.ToInt32(txtid.Value)
                Dim ConvertSTRUserID As String = ConvertINTUserID.ToString
                Dim deviceUser As New User
                Dim StringNamex As String = ""
                deviceUser.DIN = Convert.ToUInt64(ConvertSTRUserID)
                StringNamex = txtname.Text
                deviceUser.UserName = StringNamex
                ' An empty name stops before any device call; the Finally block still runs
                ' IdleFunction.
                If StringNamex = "" Then
                    Return False
                End If
                If Serie.Contains("2") = True Then
                    If OCXSBXPC.SetName(ConvertSTRUserID, StringNamex) = True Then
                        SetEnableObjs(True, GroupBox3)
                        SetEnableObjs(True, GroupBox4)
                        Return True
                    End If
                ElseIf Serie.Contains("8") = True Then
                    If Serie.Contains("8") = True And SerieFunction.SB100 = True Then
                        If Dll.SetName(deviceUser) = True Then
                            SetEnableObjs(True, GroupBox3)
                            SetEnableObjs(True, GroupBox4)
                            Return True
                        End If
                    ElseIf Serie.Contains("8") = True And SerieFunction.SB100 = False Then
                        If OCXSBXPC.SetName(ConvertSTRUserID, StringNamex) = True Then
                            SetEnableObjs(True, GroupBox3)
                            SetEnableObjs(True, GroupBox4)
                            Return True
                        End If
                    End If
                ElseIf Serie.Contains("6") = True Then
                    If OCXFWATTEND.SetName(ConvertSTRUserID, StringNamex) = True Then
                        SetEnableObjs(True, GroupBox3)
                        SetEnableObjs(True, GroupBox4)
                        Return True
                    End If
                ElseIf Serie.Contains("FaceScan") = True Or Serie.Contains("Series S") = True Or Serie.Contains("Easy express") = True Then
                    If SerieFunction.F63 = True Or Serie.Contains("Series S") = True Or Serie.Contains("Easy express") = True Then
                        If F63Dll.SetName(ConvertSTRUserID, StringNamex) = True Then
                            SetEnableObjs(True, GroupBox3)
                            SetEnableObjs(True, GroupBox4)
                            Return True
                        End If
                    ElseIf FaceDll.SetName(ConvertSTRUserID, StringNamex) = True Then
                        SetEnableObjs(True, GroupBox3)
                        SetEnableObjs(True, GroupBox4)
                        Return True
                    End If
                ElseIf Serie.Contains("Other") = True Then
                End If
            End If
            Return False
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' IdleFunction runs on every exit, including the early returns and after an exception.
            IdleFunction()
        End Try
    End Function
    ''' <summary>
    ''' No Try block here, so a failure converting txtid.Value or a library exception reaches the
    ''' caller.
    ''' </summary>
    Private Function UploadPrivilege() As Boolean
        ' Same precedence as in UploadUserName: "2", or "8" without SB100, goes to OCXSBXPC.
        If Serie.Contains("2") = True Or Serie.Contains("8") = True And SerieFunction.SB100 = False Then
            If OCXSBXPC.ModifyPrivilege(Convert.ToInt32(txtid.Value), SerieFunction.ConvertStringPrivilege(ComboBox5.Text)) Then Return True
        ElseIf Serie.Contains("8") = True And SerieFunction.SB100 = True Then
            If Dll.SetPrivilege(Convert.ToInt32(txtid.Value), SerieFunction.ConvertStringPrivilege(ComboBox5.Text)) Then Return True
        ElseIf Serie.Contains("6") = True Then
            ' The privilege is written 12 times with index 0 to 11, and the first failed call
            ' returns False.
            For IntegerFor As Integer = 0 To 11 Step 1
                If OCXFWATTEND.ModifyPrivilege(Convert.ToInt32(txtid.Value), IntegerFor, SerieFunction.ConvertStringPrivilege(ComboBox5.Text)) = False Then Return False
            Next
            Return True
        ElseIf Serie.Contains("FaceScan") = True Or Serie.Contains("Series S") = True Or Serie.Contains("Easy express") = True Then
            If SerieFunction.F63 = True Or Serie.Contains("Series S") = True Or Serie.Contains("Easy express") = True Then
                For IntegerFor As Integer = 0 To 11 Step 1
                    ' F63Dll also gets indexes 0 to 11, but as the third argument, whereas
                    ' OCXFWATTEND takes the index as the second argument.
                    If F63Dll.ModifyPrivilege(Convert.ToInt32(txtid.Value), SerieFunction.ConvertStringPrivilege(ComboBox5.Text), IntegerFor) = False Then Return False
                Next
            Else
                If FaceDll.ModifyPrivilege(Convert.ToInt32(txtid.Value), SerieFunction.ConvertStringPrivilege(ComboBox5.Text)) = False Then
                    Return False
                End If
            End If
            Return True
        ElseIf Serie.Contains("Other") = True Then
            If ZK.ModifyPrivilege(Convert.ToInt32(txtid.Value), SerieFunction.ConvertStringPrivilege(ComboBox5.Text)) = True Then Return True
        End If
        ' Reached when the chosen library reports failure or Serie matches no branch.
        Return False
    End Function
End Class
