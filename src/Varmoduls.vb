' Holds the program-wide state and helper routines that forms share: the database connection
' string, device and connection fields, shift values, and export settings. All of it lives in one
' module, so every field is a single shared copy that any caller can read or overwrite. The
' helpers fall into groups: they split colon-, dash- and space-delimited records; convert between
' number bases; switch card numbers between a 10-digit and an 8-digit form; fill grid check
' columns; fade forms; and map device model codes to numbers. Most helpers catch and discard their
' own exceptions, so a failure shows up as a default or Nothing return value.
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Module Varmoduls

    Public HeaderMsg As String = "TALVOVEX Premium Time... "
    Public strIPaddress, StrPorts, StrName, StrGerneration, StrDetail, StrType As String
    ''' <summary>
    ''' Built once, when the module is first used, from the DBConnect setting as the Jet data
    ''' source, so a later change to that setting does not update this string.
    ''' </summary>
    Public strCon As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & My.Settings.DBConnect & "; Persist Security Info=False"
    Public btConnectG8, btConnectG2 As Boolean
    Public Const gstrNoDevice As String = "No Device"
    Public sIPConnect, sIPConnect6, sIPConnectzk, sIPConnect2 As String
    Public nHandleindex As Integer
    Public Lnk As String = ""
    Public FilenameLinkExport As String = ""
    Public Const FK_Company As Integer = 1
    Public Const FK_328 As Integer = 101
    Public Const FK_338 As Integer = 102
    Public Const FK_528 As Integer = 201
    Public Const FK_526 As Integer = 202
    Public Const MAX_BELLCOUNT_DAY As Integer = 8

    Public strcon1 As String = ""
    Public sqlval As String = ""
    Public IDShiftval1, vStartval1, vStopval1, vNameval1 As String
    ''' <summary>
    ''' One shared table for the whole program; nothing in this module adds to it or reads from it.
    ''' </summary>
    Public m_byConnect As New Hashtable()
    Public OpenApplication As Integer

    ''' <summary>
    ''' Declares the Windows Sleep call, which blocks the calling thread for the given number of
    ''' milliseconds; on the UI thread this freezes the forms for that time.
    ''' </summary>
    Public Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Integer)
    Public USerBagLogin As String
    Public ImgOnWebCam As Object
    Public MName As String
    Public MDetail As String
    Public EXPortType As Integer
    Public Du1 As String
    Public Du2 As String
    Public Du3 As String
    Public DEPT_ As String
    Public DATEFROM1 As String
    Public TIMEFROM1 As String
    Public DATETO1 As String
    Public TIMETO1 As String
    ''' <summary>
    ''' These four properties read and write the matching public fields (IDShiftval1, vStartval1,
    ''' vStopval1, vNameval1), so setting either the property or the field changes the same value.
    ''' </summary>
    Public Property IDShift1() As String
        Get
            Return IDShiftval1
        End Get
        Set(ByVal value As String)
            IDShiftval1 = value
        End Set
    End Property
    Public Property vStart1() As String
        Get
            Return vStartval1
        End Get
        Set(ByVal value As String)
            vStartval1 = value
        End Set
    End Property
    Public Property vStop1() As String
        Get
            Return vStopval1
        End Get

        Set(ByVal value As String)
            vStopval1 = value
        End Set
    End Property
    Public Property vName1() As String
        Get
            Return vNameval1
        End Get
        Set(ByVal value As String)
            vNameval1 = value
        End Set
    End Property

    ''' <summary>
    ''' Maps the device result codes 0 through 8 to their names; any other code leaves the return
    ''' value unassigned, so the caller gets Nothing rather than a string.
    ''' </summary>
    Function ErrorPrint(ByVal aErrorCode As Integer) As String
        Select Case aErrorCode
            Case 0
                ErrorPrint = "SUCCESS"
                Exit Function
            Case 1
                ErrorPrint = "ERR_COMPORT_ERROR"
                Exit Function
            Case 2
                ErrorPrint = "ERR_WRITE_FAIL"
                Exit Function
            Case 3
                ErrorPrint = "ERR_READ_FAIL"
                Exit Function
            Case 4
                ErrorPrint = "ERR_INVALID_PARAM"
                Exit Function
            Case 5
                ErrorPrint = "ERR_NON_CARRYOUT"
                Exit Function
            Case 6
                ErrorPrint = "ERR_LOG_END"
                Exit Function
            Case 7
                ErrorPrint = "ERR_MEMORY"
                Exit Function
            Case 8
                ErrorPrint = "ERR_MULTIUSER"
                Exit Function
            Case Else
                Exit Function
        End Select
    End Function

#Region "showGrid ช่อง CheckBox"
    ''' <summary>
    ''' Late-bound over any grid-like object that exposes Rows and Cells; sets column sindex of
    ''' every row to True, does nothing on an empty grid, and silently stops at the first row that
    ''' throws.
    ''' </summary>
    Public Function GridCheckTrue(ByVal Grd As Object, ByVal sindex As Integer)
        Try
            Dim icount As Integer = CInt(Grd.Rows.Count - 1)
            For index = 0 To icount
                Grd.Rows(index).Cells(sindex).Value = True
            Next
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Same walk as GridCheckTrue but clears the column to False.
    ''' </summary>
    Public Function GridCheckFlas(ByVal Grd As Object, ByVal sindex As Integer)

        Try
            Dim icount As Integer = CInt(Grd.Rows.Count - 1)
            For index = 0 To icount
                Grd.Rows(index).Cells(sindex).Value = False
            Next
        Catch ex As Exception

        End Try

    End Function
#End Region

#Region "Status Bar"
    Public Sub Display_StatusBar(ByVal sServerName As String, ByVal sDataBaseName As String, ByVal sFormName As String, ByVal sLoginUserName As String)
        ' Writes only the server name into the main MDI form's status strip, as "Server: "
        ' followed by the name.
        MDIParentmain.StatusStrip.Text = "Server: " & sServerName
    End Sub
#End Region

    Public FlagMENU As String

#Region "แปลง URL เป็น IP"
    Public Function CloseMachine(ByVal vNumberMachine As Integer) As Boolean

    End Function
#End Region
    Public Function URLToIP(ByVal vName As String) As String
        Dim ipAddr() As System.Net.IPAddress
        Try

            Dim myhost As System.Net.IPHostEntry = System.Net.Dns.GetHostByName("www.google.co.th")
            ipAddr = myhost.AddressList
        Catch ex As Exception

        End Try
        Try
            ' Resolves the trimmed host name; the loop overwrites the result with each address, so
            ' the last address listed is the one returned. A lookup error returns "", while a name
            ' that resolves to no addresses returns Nothing.
            Dim ips() As System.Net.IPAddress = System.Net.Dns.GetHostAddresses(vName.Trim.ToString())
            For Each ip As System.Net.IPAddress In ips
                URLToIP = ip.ToString()
                Continue For
            Next
            Return URLToIP
        Catch
            URLToIP = ""
        End Try
    End Function
#Region "Get ภาพในเครื่องไปเก็บในฐานข้อมูล ในใบประกาศ"
    ''' <summary>
    ''' Reads the whole file into a byte array for storing in the database; if the file cannot be
    ''' opened or read, the exception is swallowed and Nothing is returned.
    ''' </summary>
    Public Function GetPhoto(ByVal filePath As String) As Byte()
        Try
            Dim fs As New System.IO.FileStream(filePath,
                                                 IO.FileMode.Open,
                                                  IO.FileAccess.Read)

            Dim ImageData As Byte()
            Dim br As System.IO.BinaryReader
            br = New System.IO.BinaryReader(fs)
            ImageData = br.ReadBytes(fs.Length)
            br.Close()
            fs.Close()
            Return ImageData
        Catch ex As Exception

        End Try
    End Function
#End Region
    ''' <summary>
    ''' The cutstring family splits a colon-delimited record and returns one field: index 0 here, 1
    ''' for the name, 2 for finger, 3 for pass and 4 for card. For "A:B:C:D:E" they return A, B, C,
    ''' D and E. A record with too few fields throws inside the Try, and the function returns
    ''' Nothing.
    ''' </summary>
    Public Function cutstring(ByVal sSstring As String) As String
        Try
            Dim sarr() As String = Split(sSstring, ":")
            cutstring = sarr(0)

        Catch ex As Exception

        End Try
        Return cutstring
    End Function


    Public Function cutstringFinger(ByVal sSstring As String) As String
        Try
            Dim sarr() As String = Split(sSstring, ":")

            cutstringFinger = sarr(2)

        Catch ex As Exception

        End Try
        Return cutstringFinger
    End Function
    Public Function cutstringPass(ByVal sSstring As String) As String
        Try
            Dim sarr() As String = Split(sSstring, ":")

            cutstringPass = sarr(3)

        Catch ex As Exception

        End Try
        Return cutstringPass
    End Function
    Public Function cutstringCard(ByVal sSstring As String) As String
        Try
            Dim sarr() As String = Split(sSstring, ":")

            cutstringCard = sarr(4)

        Catch ex As Exception

        End Try
        Return cutstringCard
    End Function
#Region "Cutstring Name"
    Public Function cutstringName(ByVal sSstring As String) As String
        Try
            Dim sarr() As String = Split(sSstring, ":")

            cutstringName = sarr(1)

        Catch ex As Exception

        End Try
        Return cutstringName
    End Function
#End Region
#Region "Cutstring Employee Code"
    ''' <summary>
    ''' Joins the first two dash-separated parts without the dash, so "AB-12-345" gives "AB12";
    ''' fewer than two parts returns Nothing.
    ''' </summary>
    Public Function cutstringSq1(ByVal sSstring As String) As String
        Try
            Dim sarr() As String = Split(sSstring, "-")
            cutstringSq1 = sarr(0) + sarr(1)
        Catch ex As Exception

        End Try
        Return cutstringSq1
    End Function

    ''' <summary>
    ''' Returns the third dash-separated part, so "AB-12-345" gives "345"; fewer than three parts
    ''' returns Nothing.
    ''' </summary>
    Public Function cutstringSq(ByVal sSstring As String) As String
        Try
            Dim sarr() As String = Split(sSstring, "-")
            cutstringSq = sarr(2)
        Catch ex As Exception

        End Try
        Return cutstringSq
    End Function
#End Region
#Region "CutstringBlank"
    ''' <summary>
    ''' Returns the text before the first space, or the whole string when there is no space.
    ''' </summary>
    Public Function cutstringBlank(ByVal sSstring As String) As String
        Try
            Dim sarr() As String = Split(sSstring, " ")
            cutstringBlank = sarr(0)
        Catch ex As Exception

        End Try
        Return cutstringBlank
    End Function
#End Region

#Region " Generate Password "
    Public Function GetRandomPasswordUsingGUID(ByVal length As Integer) _
                                          As String

        ' Get the GUID 
        Dim guidResult As String _
                      = System.Guid.NewGuid().ToString()

        ' Remove the hyphens. 
        guidResult = guidResult.Replace("-", String.Empty)

        ' Make sure length is valid. 
        If length <= 0 OrElse _
             length > guidResult.Length Then

            ' The GUID without hyphens is 32 hex characters, so length must be 1 to 32. The result
            ' carries a "COM" prefix and is 3 characters longer than requested; for example,
            ' length 5 gives an 8-character string.
            Throw New ArgumentException("Length must be between 1 and " & _
                                            guidResult.Length)
        End If

        ' Return the first length bytes. 
        Return "COM" & guidResult.Substring(0, length)
    End Function

#End Region

#Region "Check Record in DB"
    ''' <summary>
    ''' Counts rows by loading every row of the named table through clsConn.DBConn into a DataSet.
    ''' vT is pasted straight after FROM, so it must be valid SQL text there. On any error the
    ''' function returns 0, the Integer default.
    ''' </summary>
    Public Function CheckValueInTable(ByVal vT As String) As Integer
        Dim vCun As Integer

        Try
            Dim cmd As New OleDb.OleDbCommand
            Dim sqlstr As String
            Dim da As OleDb.OleDbDataAdapter
            Dim ds As DataSet

            sqlstr = ""
            sqlstr = "select * From " & vT

            da = New OleDb.OleDbDataAdapter(sqlstr, clsConn.DBConn)
            ds = New DataSet
            da.Fill(ds, "Tdp")

            vCun = ds.Tables(0).Rows.Count
            Return vCun
        Catch ex As Exception
        End Try
    End Function
#End Region


#Region "FadeIN"
    ''' <summary>
    ''' These fields back the fade loops; _i is shared module state, and _MaxOpacity is an Integer,
    ''' so the loops run between the whole numbers 0 and 1.
    ''' </summary>
    Private _MinOpacity As Integer = 0
    Private _MaxOpacity As Integer = 1
    Private _i As Double

    ''' <summary>
    ''' A hidden form is first set to opacity 0 and then shown, so it does not flash at full
    ''' opacity. The loop then raises opacity in FadeStep increments, with a repaint at each step;
    ''' 0.25 gives 0, 0.25, 0.5, 0.75 and 1. The loop blocks the calling thread until it finishes,
    ''' and FadeStep must be positive or the loop never advances.
    ''' </summary>
    Public Sub FadeIn(TargetForm As System.Windows.Forms.Form, FadeStep As Double)
        Try
            If Not TargetForm.Visible Then
                TargetForm.Opacity = 0
                TargetForm.Visible = True
            End If

            For _i = 0 To _MaxOpacity Step FadeStep
                TargetForm.Opacity = _i
                TargetForm.Refresh()
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Steps opacity down from 1 toward 0 by FadeStep on a form that is already visible; it leaves
    ''' Visible unchanged, so hiding or closing the form is up to the caller.
    ''' </summary>
    Public Sub FadeOut(TargetForm As System.Windows.Forms.Form, FadeStep As Double)
        Try
            If Not TargetForm.Visible Then Exit Try

            For _i = 1 To _MinOpacity Step -FadeStep
                TargetForm.Opacity = _i
                TargetForm.Refresh()
            Next
        Catch ex As Exception

        End Try
    End Sub
#End Region
#Region "แปลง Format ตัวเลขใหเป็นอักขระ"

    Public Function FormatValueExport(ByVal value As Object, ByVal formatvl As Object) As String
        Try

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Accepts only digits with an optional leading minus sign: "-12" passes, while "1-2", "1.5",
    ''' "" and Nothing fail. Within this module it takes the place of the Visual Basic IsNumeric,
    ''' and HexTodec relies on that.
    ''' </summary>
    Public Function IsNumeric(ByVal strVal As String) As Boolean
        If Not strVal Is Nothing Then
            Dim negCheck As New Regex("[^0-9-]")
            Dim posCheck As New Regex("^-[0-9]+$|^[0-9]+$")
            Return Not negCheck.IsMatch(strVal) AndAlso posCheck.IsMatch(strVal)
        Else
            Return False
        End If
    End Function


#End Region
#Region "แปลง Hex To Dec"
    ''' <summary>
    ''' Reverses the uppercased text so that position i carries weight inBase^i. Digit characters
    ''' add their value, and any other character is treated as a letter digit worth Asc - 55. For
    ''' "1F" in base 16 the reversed text is "F1", giving 15*1 + 1*16 = 31, which is returned as
    ''' "31".
    ''' </summary>
    Public Function HexTodec(ByVal value As Object, ByVal inBase As Object) As String
        Dim i As Object
        Dim n As Object
        Dim p As Object
        Dim o As Object

        n = StrReverse(UCase(value))
        For i = 0 To Len(n) - 1
            p = Mid(n, i + 1, 1)
            If Not IsNumeric(p) Then
                o = o + (Asc(p) - 65 + 10) * (inBase ^ i)
            Else
                o = o + inBase ^ i * CInt(p)
            End If
        Next

        HexTodec = CStr(o)
    End Function
#End Region
#Region "แปลง Dec To Hex"
    ''' <summary>
    ''' Repeated division: each remainder becomes one digit, with values of 10 and above written as
    ''' letters from A. The digits are collected least significant first and then reversed. For 255
    ''' in base 16 the remainders are 15 and 15, giving "FF". The loop body always runs once, so 0
    ''' yields "0".
    ''' </summary>
    Public Function DecToHex(ByVal value As Object, ByVal outBase As Object) As String
        Dim vtInt As Object
        Dim r As Object
        Dim s As Object

        Dim bValue As Boolean

        vtInt = outBase
        r = value
        Do
            s = r Mod vtInt
            r = Int(r / vtInt)
            bValue = (s >= 10)
            If bValue Then
                s = Chr(65 + (s - 10))
            End If
            DecToHex = DecToHex & s
            bValue = (r <> 0)
        Loop Until (Not bValue)
        DecToHex = StrReverse(DecToHex)
        Return DecToHex
    End Function
#End Region

    'Function Get HEX Card 10 Digit to 8 Digit
    Public Function CardNo10To8Digit(ByVal value As Object) As String
        Dim val As String = Format(CInt(value), "0000000000")
        Dim chrCardPT As String

        Try
            ' The value's hex form is split into its first two hex digits, read as decimal, and
            ' the next four, read as decimal and padded to five digits. For example, 1234567 is
            ' 12D687 in hex, which gives "18" and "54919", so the result is "1854919". A hex form
            ' shorter than six digits is padded with leading zeros first.
            chrCardPT = HexTodec(DecToHex(value, 16).PadLeft(6, "0"c).Substring(0, 2), 16) & Format(CInt(HexTodec(DecToHex(value, 16).PadLeft(6, "0"c).Substring(2, 4), 16)), "#00000")
        Catch ex As Exception

        End Try
        ' If either conversion throws, chrCardPT is never assigned and Nothing is returned.
        Return chrCardPT

    End Function
    ''' <summary>
    ''' Reverses CardNo10To8Digit. The value is zero-padded to 8 digits, or used as given if it is
    ''' not an integer. Its first 3 digits go to hex, and its last 5 go to hex padded to 4 digits.
    ''' The joined hex is read back as decimal and padded to 10 digits. For "01854919", 18 becomes
    ''' "12" and 54919 becomes "D687", so "12D687" gives "0001234567". Input shorter than 8
    ''' characters returns Nothing.
    ''' </summary>
    Public Function CardNo8To10Digit(ByVal value As Object) As String
        Dim chrCardPT As String
        Dim chrCard As String = ""
        Try
            chrCard = Format(CInt(value), "#00000000")
        Catch ex As Exception
            chrCard = value

        End Try

        Try
            chrCardPT = Format(CInt(HexTodec(DecToHex(chrCard.Substring(0, 3), 16) & DecToHex(chrCard.Substring(3, 5), 16).PadLeft(4, "0"c), 16)), "#0000000000")
        Catch ex As Exception

        End Try
        Return chrCardPT

    End Function

    ''' <summary>
    ''' Releases the COM wrapper and then always forces a full garbage collection in Finally, so
    ''' each call carries that cost. A non-COM argument throws, and the exception is swallowed.
    ''' </summary>
    Public Function releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally : GC.Collect()
        End Try
    End Function

#Region "ลบไฟล์ Word ที่เรียกใช้"
    ''' <summary>
    ''' Deletes the file only if it exists; a locked or protected file raises an error that is
    ''' discarded, and the file stays.
    ''' </summary>
    Public Function DeleteFile(ByVal FileToDelete As String)
        Try
            If System.IO.File.Exists(FileToDelete) = True Then
                System.IO.File.Delete(FileToDelete)

            End If

        Catch ex As Exception

        End Try

    End Function
#End Region

    ''' <summary>
    ''' Decodes the bytes as ASCII text and returns a string, not a number; ASCII decoding turns
    ''' bytes above 127 into "?". A non-byte-array argument returns Nothing.
    ''' </summary>
    Public Function ByteArrayToInteger(ByVal dbytes As Object) As String
        Try
            Dim a As New System.Text.ASCIIEncoding
            Dim vv As String = a.GetString(dbytes)
            Return vv
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Same ASCII decoding with a typed byte array parameter.
    ''' </summary>
    Public Function ByteArrayToStr(dbytes() As Byte) As String
        Try
            Dim a As New System.Text.ASCIIEncoding
            Dim vv As String = a.GetString(dbytes)
            Return vv
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Returns 9 for CMI800, CMI820 and CMI825, and 5 for every other code, including unknown ones.
    ''' </summary>
    Public Function CheckDegit(ByVal s As String) As Integer
        Try
            Select Case s
                Case "CM210"
                    CheckDegit = 5
                Case "CM230"
                    CheckDegit = 5
                Case "CM260"
                    CheckDegit = 5
                Case "CMI600"
                    CheckDegit = 5
                Case "CMI661"
                    CheckDegit = 5
                Case "CM602"
                    CheckDegit = 5
                Case "CMI800"
                    CheckDegit = 9
                Case "C806"
                    CheckDegit = 5
                Case "CM818"
                    CheckDegit = 5
                Case "CM812"
                    CheckDegit = 5
                Case "CMI820"
                    CheckDegit = 9
                Case "CMI825"
                    CheckDegit = 9
                Case "CMI808"
                    CheckDegit = 5
                Case Else
                    CheckDegit = 5
            End Select
            Return CheckDegit

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Returns 2 for CMI600, CMI661 and CM602; 4 for CM210, CM230, CM260, CM812, CM818 and CMI808;
    ''' and 3 for CMI800, C806, CMI820, CMI825 and any unknown code.
    ''' </summary>
    Public Function CheckTypeConnect(ByVal s As String) As Integer
        Try
            Select Case s
                Case "CM210"
                    CheckTypeConnect = 4
                Case "CM230"
                    CheckTypeConnect = 4
                Case "CM260"
                    CheckTypeConnect = 4
                Case "CMI600"
                    CheckTypeConnect = 2
                Case "CMI661"
                    CheckTypeConnect = 2
                Case "CM602"
                    CheckTypeConnect = 2
                Case "CMI800"
                    CheckTypeConnect = 3
                Case "C806"
                    CheckTypeConnect = 3
                Case "CM818"
                    CheckTypeConnect = 4
                Case "CM812"
                    CheckTypeConnect = 4
                Case "CMI820"
                    CheckTypeConnect = 3
                Case "CMI825"
                    CheckTypeConnect = 3
                Case "CMI808"
                    CheckTypeConnect = 4
                Case Else
                    CheckTypeConnect = 3
            End Select
            Return CheckTypeConnect

        Catch ex As Exception

        End Try
    End Function
End Module
