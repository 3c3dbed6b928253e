' Answers per-model questions about device model-name strings: feature support, log capacity, and
' which other models a device can exchange fingerprint or card data with. It also converts between
' strings, byte arrays and Base64 text. Each lookup is a Select Case or equality test on the exact
' model string, so an unlisted model takes the fallback branch. ListDevice is the only member here
' that reads shared state, the device table held in MDIParentmain.dsDv. The members shown are
' Shared and independent of each other, so no call order is required.
Partial Public Class SerieFunction
    Public Shared strConn() As Object
    Public Shared SB100 As Boolean = False
    Public Shared F63 As Boolean = False
    Public EN As New System.Globalization.CultureInfo("en-US")
    ''' <summary>
    ''' Returns True only when the name exactly matches one of the listed models; any other name
    ''' gives False.
    ''' </summary>
    Public Shared Function AccessControlList(ByVal ModelName) As Boolean
        Select Case ModelName
            Case "C806", "Ci809", "Ci670", "Ci210-C", "C100", "Ci680S", "Ci690S", "Ci691S", "CiF69S", "CiF69TS",
                 "CiF77S", "CiF76S",
                 "CiF263", "CiF91S-VL", "CiF93S-VL"
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' True only for the two listed models; every other name, including Nothing, gives False.
    ''' </summary>
    Public Shared Function ImageLogList(ByVal ModelName) As Boolean
        Select Case ModelName
            Case "CMi820-C", "CMi825-C"
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Same pattern as AccessControlList but with its own list; a model can be in both, for example
    ''' "Ci670".
    ''' </summary>
    Public Shared Function BellTimeList(ByVal ModelName) As Boolean
        Select Case ModelName
            Case "CMi812", "CMi818", "Ci670", "Ci210-C", "C100", "Ci680S", "Ci690S", "Ci691S", "CiF69S",
                "CiF69TS",
                 "CiF77S", "CiF76S", "CMiF75S", "CiF263"
                Return True
            Case Else
                Return False
        End Select
    End Function
    ''' <summary>
    ''' ASCIIEncoding turns each character into one byte, and any character above 127 becomes the
    ''' byte for '?', so text such as "é" does not survive a round trip through GetByteToStr.
    ''' </summary>
    Public Shared Function GetStrToByte(ByVal FingerStr As String)
        Dim dbytes
        Try
            Dim encode As New System.Text.ASCIIEncoding()
            Dim byteArray As Byte() = encode.GetBytes(FingerStr)
            dbytes = byteArray
            Return dbytes
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Reverse of GetStrToByte: each byte becomes one character, and bytes above 127 decode as '?'.
    ''' </summary>
    Public Shared Function GetByteToStr(ByVal dbytes() As Byte) As String
        Try
            Dim encode As New System.Text.ASCIIEncoding()
            Dim Fstr As String = encode.GetString(dbytes)
            Return Fstr
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Base64 keeps arbitrary bytes intact, unlike the ASCII pair above. Every three bytes become
    ''' four characters, so a 6-byte array gives an 8-character string. A Nothing array returns
    ''' Nothing instead of throwing.
    ''' </summary>
    Public Shared Function SortByteToStr(ByVal Source() As Byte) As String
        If Source Is Nothing Then
            Return Nothing
        Else
            Dim Temp As String = Convert.ToBase64String(Source)
            Return Temp
        End If
    End Function
    ''' <summary>
    ''' Inverse of SortByteToStr. Convert throws on Nothing or on text that is not valid Base64,
    ''' such as a length that is not a multiple of four.
    ''' </summary>
    Public Shared Function SortStrToByte(ByVal Source As String) As Byte()
        Dim Temp() As Byte = Convert.FromBase64String(Source)
        Return Temp
    End Function
    ''' <summary>
    ''' Capacity is 50000 only for "C806"; every other model name gets 100000.
    ''' </summary>
    Public Shared Function LogFullS8(ByVal ModelName As String) As Integer
        If ModelName = "C806" Then
            Return 50000
        Else
            Return 100000
        End If
    End Function
    ''' <summary>
    ''' Worked example: "CMi661" gives 120000, "Ci670" gives 60000, and any unlisted name gives
    ''' 50000.
    ''' </summary>
    Public Shared Function LogFullS6(ByVal ModelName As String) As Integer
        Select Case ModelName
            Case "CMi600", "Ci670"
                Return 60000
            Case "CMi661"
                Return 120000
            Case Else
                Return 50000
        End Select

    End Function
    ''' <summary>
    ''' Only "C28T" gets the smaller 50000 figure; every other name gets 100000.
    ''' </summary>
    Public Shared Function LogFullS2(ByVal ModelName As String) As Integer
        If ModelName = "C28T" Then
            Return 50000
        Else
            Return 100000
        End If
    End Function
    ''' <summary>
    ''' Both listed models give 200000.
    ''' </summary>
    Public Shared Function LogFullFace(ByVal ModelName As String) As Integer
        Select Case ModelName
            Case "CMiF60", "CMiF63"
                Return 200000
        End Select

    End Function
    ''' <summary>
    ''' The three listed models get 160000; any other name gets 200000.
    ''' </summary>
    Public Shared Function LogFullSs(ByVal ModelName As String) As Integer
        Select Case ModelName
            Case "CMi681S", "CMi682S", "CMi683S"
                Return 160000
            Case Else
                Return 200000
        End Select
    End Function
    ''' <summary>
    ''' "C100" gives 80000.
    ''' </summary>
    Public Shared Function LogFullZK(ByVal ModelName As String) As Integer
        Select Case ModelName
            Case "C100"
                Return 80000
            Case Else

        End Select

    End Function
    ''' <summary>
    ''' Builds a DataTable.Select filter and doubles each single quote so the series stays one
    ''' literal: "A'B" becomes D_Group = 'A''B'. The D_Name of each matching row is added in the
    ''' order Select returns them, and an unmatched series gives an empty list.
    ''' </summary>
    Public Shared Function ListDevice(ByVal Series As String) As List(Of String)
        Dim ListDV As New List(Of String)
        For Each row As DataRow In MDIParentmain.dsDv.Tables(0).Select("D_Group = '" & Replace(Series, "'", "''") & "'")
            ListDV.Add(row("D_Name"))
        Next
        Return ListDV
    End Function
    ''' <summary>
    ''' Returns the group of model names a device can share fingerprint data with, as one string of
    ''' single-quoted names joined by commas. For example, "CMi800" gives
    ''' "'CMi800','CMi820','CMi825-C', 'CMi820-C'".
    ''' </summary>
    Public Shared Function CanTranferFp(ByVal Device As String)
        Select Case Device
            Case "C806", "Ci809", "CM802", "CMi802", "CMi812", "CMi813", "CMi816", "CMi818", "CMi819", "CMi880",
                "C28T", "Ci210-C", "Ci26T", "Ci220", "Ci210-C(Green)"

                Return "'C806','Ci809','CM802','CMi802','CMi812','CMi813','CMi816','CMi818','CMi819','CMi880','Ci670','CMi661','C602','Ci670','C28T','Ci210-C','Ci26T','Ci220','Ci210-C(Green)'"
            Case "CMi800", "CMi820", "CMi825-C", "CMi820-C"
                Return "'CMi800','CMi820','CMi825-C', 'CMi820-C'"
            Case "Ci670", "CMi661", "C602", "CMi600"
                Return "'Ci670','CMi661','C602','CMi600'"
            Case "CMiF63", "CMiF63S", "CMiF65S", "CMi681S", "CMi682S", "CMi683S", "Ci100S", "Ci690S", "Ci691S", "Ci680S", "Ci680S", "Ci691S", "Ci691TS", "CiF69TS", "CMi671S", "CMiF58S", "CMiF66S", "CMiF68S", "CMi686", "CMi688", "CMi689", "CMiF61"
                Return "'CMiF63', 'CMiF63S', 'CMiF65S', 'CMi681S', 'CMi682S', 'CMi683S', 'Ci100S', 'Ci690S','Ci691S','Ci680S', 'Ci680S','Ci691S','Ci691TS','CiF69TS','CMi671S','CMiF58S','CMiF66S','CMiF68S','CMi686','CMi688','CMi689','CMiF61'"
            Case "CiF77S", "CiF76S", "CMiF75S"
                Return "'CiF77S', 'CiF76S', 'CMiF75S'"
            ' An unlisted device is grouped only with itself, with its name wrapped in single
            ' quotes.
            Case Else
                Return "'" & Device & "'"
        End Select

    End Function
    ''' <summary>
    ''' Same shape as CanTranferFp but for card data, with its own groupings; here "C806" joins the
    ''' "CMi800" group.
    ''' </summary>
    Public Shared Function CanTranferCard(ByVal Device As String)
        Select Case Device
            Case "Ci809", "CM802", "CMi802", "CMi812", "CMi813", "CMi816", "CMi818", "CMi819", "CMi880", "Ci670", "CMi661", "C602", "Ci670",
                 "C28T", "Ci210-C", "Ci26T", "CMiF60", "Ci220", "Ci210-C(Green)", "H22", "test2"
                Return "'Ci809','CM802','CMi802','CMi812','CMi813','CMi816','CMi818','CMi819','CMi880','Ci670','CMi661','C602','Ci670','C28T','Ci210-C','Ci26T','CMiF60','Ci220','Ci210-C(Green)','H22','test2'"
            Case "C806", "CMi800", "CMi820", "CMi825-C", "CMi820-C"
                Return "'C806','CMi800','CMi820','CMi825-C','CMi820-C'"
            Case "CMiF63", "CMiF63S", "CMiF65S", "CMi681S", "CMi682S", "CMi683S", "Ci100S", "C100", "Ci690S", "Ci691S", "Ci680S", "CiF69S", "Ci680S", "Ci691TS", "CiF69TS", "CMi671S", "CMiF58S", "CMiF66S", "CMiF68S", "CMi688", "CMi689", "CMi686"
                Return "'CMiF63', 'CMiF63S', 'CMiF65S', 'CMi681S', 'CMi682S', 'CMi683S', 'Ci100S','C100', 'Ci690S','Ci691S', 'Ci680S', 'CiF69S','Ci680S','Ci691S','Ci691TS','CiF69TS','CMi671S','CMiF58S','CMiF66S','CMiF68S','CMi688','CMi689','CMi686'"
            Case "CiF77S", "CiF76S", "CMiF75S"
                Return "'CiF77S', 'CiF76S', 'CMiF75S'"
            ' As in CanTranferFp, an unknown device yields just its own quoted name.
            Case Else
                Return "'" & Device & "'"
        End Select
    End Function


End Class
