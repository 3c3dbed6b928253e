' Stores attendance data through OLE DB: check-in and check-out rows, USERINFO rows keyed by badge
' number, TEMPLATE rows, PIN and card values, and photo logs. It also finds a serial port in the
' registry, fills menu tree views and maps day numbers to text. Most user writes first ask
' CheckUserID whether a badge exists, then insert or update USERINFO, then write the related row.
' Some methods run on the shared Conn_n field and then dispose it and set it to Nothing, so later
' Conn_n users on the same instance get no connection; others use clsConn.DBConn or the
' FunctionMain helpers. Most errors are caught and end as False or Nothing.
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Imports System.Net.Mail
Imports System.Data.OleDb
Imports System
Imports System.Windows.Forms
Imports System.IO.Ports
Imports System.Data
Imports System.Threading
Imports System.Globalization
Imports System.Data.SqlClient
Imports System.Collections.Generic
Public Class Zkmodule
  
    ''' <summary>
    ''' Per-instance connection used by INserUserINFOName, InsertDataCHEKINOUT1,
    ''' INserUserINFOPW_AND_CARD, ITemPWandCard, CheckBadNumber, DeptNode and UserNode.
    ''' INserUserINFOName, INserUserINFOPW_AND_CARD and CheckBadNumber dispose it and set it to
    ''' Nothing after their command runs.
    ''' </summary>
    Private Conn_n As New OleDb.OleDbConnection
    Public mNewOnclikTreeview As String
    ''' <summary>
    ''' Wraps the public field mNewOnclikTreeview, so a write through either one is seen by both.
    ''' </summary>
    Public Property newOnclikTreeview() As String
        Get
            Return mNewOnclikTreeview
        End Get
        Set(getonclickTreeview As String)
            mNewOnclikTreeview = getonclickTreeview
        End Set
    End Property

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a '...' SQL literal. For example, ab'c
    ''' becomes ab''c.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Reads HARDWARE\DEVICEMAP\SERIALCOMM, where each value name is a device and each value is its
    ''' port name. Only the \Device\USBSER000 entry is checked, against instance keys 0 to 10 under
    ''' one fixed USB enum path. On the first instance whose PortName equals the mapped port, sCom
    ''' gets that port and the result is True. Otherwise the result is False: sCom is "" if any
    ''' entry had a value, and unchanged if the SERIALCOMM key is missing.
    ''' </summary>
    Public Function SearchforCom(ByRef sCom As String) As Boolean

        Dim key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("HARDWARE\\DEVICEMAP\\SERIALCOMM")
        If key Is Nothing Then Return False
        Dim str1() As String = key.GetValueNames
        Dim i As Integer
        Dim str2 As String, str3 As String
        Dim str4 As Integer
        Dim key1 As Microsoft.Win32.RegistryKey
        For i = 0 To str1.Length - 1
            str2 = key.GetValue(str1(i)).ToString
            ' An entry with an empty value is skipped and does not clear sCom.
            If str2 = "" Then Continue For
            sCom = ""
            If (str1(i) = "\Device\USBSER000") Then
                ' Tries eleven instance subkeys, 0 through 10 inclusive. A missing subkey is
                ' skipped.
                For str4 = 0 To 10
                    str3 = ""
                    key1 = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\\CurrentControlSet\\Enum\\USB\\VID_1B55&PID_B400\\" & str4.ToString & "\\Device Parameters")
                    If Not key1 Is Nothing Then
                        str3 = key1.GetValue("PortName").ToString
                        key1.Close()
                        If str2 = str3 Then
                            sCom = str3
                            Return True
                        End If
                    End If
                Next
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' Badge "0" is refused. The method first tries to insert a new user. If that insert gives
    ''' False, the badge is treated as existing and its Name is updated. Errors in this user step
    ''' are swallowed. The result then comes only from the CHECKINOUT insert, which is written with
    ''' sn "S".
    ''' </summary>
    Public Function INserUserINFO(ByVal Badgen As String, ByVal sVerify As String, ByVal sSensor As String, ByVal Checktime As DateTime, ByVal sName As String) As Boolean
        If (Badgen = "0") Then Return False
        ' InertnewUser gives False when the insert fails or throws, for example when a row for the
        ' badge already exists. Only then does the update run.
        If Not InertnewUser(Badgen) Then

            Try

                Dim Comm As New OleDbCommand
                Dim _sql As String = ""

                _sql = "Update USERINFO SET"

                ' With an empty name, the SET clause assigns Badgenumber to its own value. This
                ' keeps the statement valid while leaving Name untouched.
                If (sName = "") Then
                    _sql += " Badgenumber='" & SqlText(Badgen) & "'"
                Else
                    _sql += " Badgenumber='" & SqlText(Badgen) & "',"
                    _sql += " Name='" & SqlText(sName) & "'"
                End If
                _sql = _sql & " Where Badgenumber='" & SqlText(Badgen) & "'"

                Try
                    ' A connect failure is ignored, and SetValue still runs.
                    MDIParentmain.ConnectDB()
                Catch ex As Exception
                End Try
                FunctionMain.SetValue(_sql)

            Catch ex As Exception
            End Try

        End If
        Try

            ' Workcode 0 goes into a String parameter as "0". InsertDataCHEKINOUT does not use
            ' Chektype or Workcode.
            If Not InsertDataCHEKINOUT(Badgen, Checktime, "", sVerify, sSensor, 0, "S") Then
                Return False
            End If

            Return True

        Catch ex As Exception
        End Try
        Return False

    End Function

    ''' <summary>
    ''' New users get their badge number as their Name. The result is SetValue's result, or False if
    ''' anything throws.
    ''' </summary>
    Private Function InertnewUser(Badgen As String) As Boolean
        Try
            Dim Comm As New OleDbCommand
            Dim _sql As String = ""

            _sql = "INSERT INTO USERINFO(Badgenumber,Name)Values("
            _sql = _sql & "'" + SqlText(Badgen) & "' ,"
            _sql = _sql & "'" & SqlText(Badgen) & "' )"

            MDIParentmain.ConnectDB()
            Return FunctionMain.SetValue(_sql)
        Catch ex As Exception
        End Try
        Return False
    End Function


    ''' <summary>
    ''' Binds the badge as a parameter and gives True when at least one USERINFO row matches. On an
    ''' exception the Catch ends without a Return, so VB returns the default False. Callers
    ''' therefore treat a failed lookup like a missing user.
    ''' </summary>
    Public Function CheckUserID(ByVal Badgen As String) As Boolean
        Dim strSql As String = ""
        Try
            strSql = "Select [USERID] from [USERINFO] Where [Badgenumber]=@param1"
            Dim da As New OleDbDataAdapter(strSql, clsConn.DBConn)
            da.SelectCommand.Parameters.AddWithValue("@param1", Badgen)
            Dim ds As New DataSet()
            da.Fill(ds, "Tdp")

            If (ds.Tables(0).Rows.Count <> 0) Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
        End Try
    End Function

    Public Function InsertDataCHEKINOUT(ByVal UID As String, ByVal Checktime As DateTime, ByVal Chektype As String, ByVal VERIFY As String, ByVal sSensor As String, ByVal Workcode As String, ByVal sn As String) As Boolean
        Try
            Dim _sql As String = ""

            _sql = "INSERT INTO CHECKINOUT([Badgenumber],[CHECKTIME],[VERIFYCODE]"
            _sql = _sql + "  ,[SENSORID],[sn])Values("
            _sql = _sql + "'" & SqlText(UID) & "',"
            _sql = _sql + "@TIME1,"
            _sql = _sql + "'" & SqlText(VERIFY) & "',"
            _sql = _sql + "'" & SqlText(sSensor) & "',"
            _sql = _sql + "'" & SqlText(sn) & "')"

            Dim Dictionary As New Dictionary(Of String, Object)
            Dictionary.Add("@TIME1", Checktime)
            Return FunctionMain.SetValueWithDate(_sql, Dictionary)
        Catch ex As Exception
            FunctionMain.ErrorLog(ex)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Uses Conn_n with positional OLE DB parameters, which bind in the order they are added, not
    ''' by name. The sn and Workcode arguments are not used, and the sn column is given "S". The
    ''' result is True after ExecuteNonQuery and False on any exception.
    ''' </summary>
    Public Function InsertDataCHEKINOUT1(ByVal UID As String, ByVal Checktime As DateTime, ByVal Chektype As String, ByVal VERIFY As Integer, ByVal sSensor As String, ByVal Workcode As Integer, ByVal sn As String) As Boolean
        Try
            Dim Comm As New OleDbCommand
            Dim strSql As String = ""
            Try

            Catch ex As Exception

            End Try

            ' The culture change stays on the calling thread after this method returns, which
            ' affects later formatting and parsing there.
            Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
            strSql = "INSERT INTO [CHECKINOUT] ([Badgenumber],[CHECKTIME],[VERIFYCODE],[SENSORID],[sn])"
            strSql = strSql & "  VALUES (@param1, @param2,@param3,@param4,@param5)"
            Dim Comms As New OleDbCommand(strSql, Conn_n)

            Comms.Parameters.Add("@param1", SqlDbType.Text).Value = UID.ToString()
            Comms.Parameters.Add("@param2", SqlDbType.DateTime).Value = Checktime
            Comms.Parameters.Add("@param3", SqlDbType.Int).Value = VERIFY
            Comms.Parameters.Add("@param4", SqlDbType.Text).Value = sSensor
            Comms.Parameters.Add("@param5", SqlDbType.Int).Value = "S"

            Comms.CommandType = CommandType.Text
            Comms.ExecuteNonQuery()
            Return True
        Catch ex As Exception
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Badge "0" is refused. "9999999" marks "no row or lookup failed" and selects the insert path;
    ''' any other value selects the update. After the command, Conn_n is disposed and set to
    ''' Nothing.
    ''' </summary>
    Public Function INserUserINFOName(ByVal Badgen As String, ByVal sName As String) As Boolean
        Dim Comm As New OleDbCommand
        Dim _sql As String = ""
        If (Badgen = "0") Then Return False
        Try
            Dim user_id As String
            Try
                user_id = If(CheckUserID(Badgen), "", "9999999")
            Catch ex As Exception
                user_id = "9999999"
            End Try

            ' Insert uses @param1 and @param2. Update uses @param1, @param2 and @param3 with a
            ' name, or only @param1 and @param3 with an empty name.
            Select Case user_id
                Case "9999999"
                    _sql = "INSERT INTO USERINFO(Badgenumber,NAME)Values("
                    _sql = _sql + "@param1 ,"
                    _sql = _sql + "@param2 )"
                Case Else
                    _sql = "Update USERINFO SET"
                    If (sName = "") Then
                        _sql += " Badgenumber=@param1"
                    Else
                        _sql += " Badgenumber=@param1,"
                        _sql += " Name=@param2"
                    End If

                    _sql = _sql & " Where Badgenumber=@param3 "

            End Select
            Comm = New OleDbCommand(_sql, Conn_n)
            Comm.Parameters.AddWithValue("@param1", Badgen)
            ' Parameters are added only when the SQL holds their marker, in marker order, because
            ' OLE DB binds by position. For an existing badge "15" with no name, the SQL is SET
            ' Badgenumber=? Where Badgenumber=?, bound to "15", "15".
            If user_id = "9999999" OrElse sName <> "" Then Comm.Parameters.AddWithValue("@param2", sName)
            If user_id <> "9999999" Then Comm.Parameters.AddWithValue("@param3", Badgen)
            Comm.ExecuteNonQuery()
            Conn_n.Dispose()
            Conn_n = Nothing
        Catch ex As Exception
            Return False
        End Try
        ' True once the write has run. A database error gives False.
        Return True
    End Function
    ''' <summary>
    ''' Badge "0" is refused. The user step inserts or updates USERINFO on clsConn.DBConn, and its
    ''' errors are ignored. The result then comes only from InsertTemplate, called with the trimmed
    ''' badge.
    ''' </summary>
    Public Function INserUserINFOFB(ByVal Badgen As String, ByVal Mtype As String, ByVal ewMachine As String, ByVal FingerID As String, ByVal ePivilage As String, ByVal Tmpdata As String, ByVal idsub As String, ByVal ChckWrite As Boolean) As Boolean
        Dim Comm As New OleDbCommand
        Dim _sql As String = ""
        If (Badgen = "0") Then Return False

        ' ePivilage is a String compared with a number, so VB converts it to a number; for
        ' example, "7" becomes "0". A non-numeric value throws here, before any Try, so the
        ' exception reaches the caller.
        If (ePivilage > 3) Then
            ePivilage = 0
        End If

        Try
            Dim isNewUser As Boolean = Not CheckUserID(Badgen)
            If isNewUser Then
                _sql = "INSERT INTO USERINFO([Badgenumber],[privilege],[Name])Values("
                _sql = _sql + "@param1 ,"
                _sql = _sql + "@param2 ,"
                _sql = _sql + "@param3 )"
            Else
                _sql = "Update USERINFO SET"
                _sql = _sql + " [privilege]=@param2"
                _sql = _sql & " Where Badgenumber=@param3"
            End If

            Comm = New OleDbCommand(_sql, clsConn.DBConn)
            ' @param1 exists only in the insert SQL, so it is added only there to keep the
            ' positional order. In an insert, @param3 fills Name with the badge number; in an
            ' update it fills the Where clause.
            If isNewUser Then Comm.Parameters.AddWithValue("@param1", Badgen)
            Comm.Parameters.AddWithValue("@param2", ePivilage)
            Comm.Parameters.AddWithValue("@param3", Badgen)
            Comm.ExecuteNonQuery()

        Catch ex As Exception
        End Try

        Try
            ' The return value comes from the template write. Errors in the user insert or update
            ' above are ignored, and an exception from InsertTemplate gives False.
            If Not InsertTemplate(Badgen.Trim, Mtype, FingerID, Tmpdata, idsub, ChckWrite) Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' FingerID 0 to 9 writes a TEMPLATE row. An existing badge and finger pair is overwritten only
    ''' when chwrite is True, otherwise the result is False; a missing pair is inserted with idsub
    ''' as MachineNumber. FingerID 10 sets USERINFO.Pin1 and 11 sets CardNo. Any other ID, or a
    ''' caught database error, reaches End Function and gives the default False. A non-numeric
    ''' FingerID makes CInt throw to the caller. Mtype is not used.
    ''' </summary>
    Public Function InsertTemplate(ByVal Badg As String, ByVal Mtype As String, ByVal FingerID As String, ByVal TEMPLATE As String, ByVal idsub As String, ByVal chwrite As Boolean) As Boolean
        Select Case CInt(FingerID)
            Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9
                ' CheckTemplate also gives False on a lookup error, which sends that case to the
                ' insert path.
                If CheckTemplate(Badg, Mtype, FingerID, idsub) Then
                    If chwrite = True Then
                        Try
                            Dim strSql As String
                            strSql = "Update TEMPLATE SET TEMPLATE=@param1"
                            strSql = strSql & " where Badgenumber=@param2"
                            strSql = strSql & " And FINGERID=@param3"
                            Dim Comm As New OleDbCommand(strSql, clsConn.DBConn)
                            Comm.Parameters.Add("@param1", SqlDbType.Text).Value = TEMPLATE
                            Comm.Parameters.Add("@param2", SqlDbType.Text).Value = Badg
                            Comm.Parameters.Add("@param3", SqlDbType.Text).Value = FingerID
                            Comm.CommandType = CommandType.Text
                            Comm.ExecuteNonQuery()
                            Return True
                        Catch ex As Exception
                        End Try
                    Else
                        Return False
                    End If
                Else
                    Try
                        Dim Comm As New OleDbCommand("INSERT INTO TEMPLATE (Badgenumber,FINGERID,TEMPLATE,MachineNumber) VALUES (@param1, @param2, @param3,@param4)", clsConn.DBConn)

                        Comm.Parameters.Add("@param1", SqlDbType.Text).Value = Badg
                        Comm.Parameters.Add("@param2", SqlDbType.Text).Value = FingerID
                        Comm.Parameters.Add("@param3", SqlDbType.Text).Value = TEMPLATE
                        Comm.Parameters.Add("@param4", SqlDbType.Text).Value = idsub
                        Comm.CommandType = CommandType.Text
                        Comm.ExecuteNonQuery()
                        Return True
                    Catch ex As Exception
                    End Try
                End If
            Case 10
                Try
                    Dim strSql As String
                    strSql = "Update USERINFO SET Pin1=@param1"
                    strSql = strSql & " where Badgenumber=@param2"
                    Dim Comm As New OleDbCommand(strSql, clsConn.DBConn)
                    Comm.Parameters.Add("@param1", SqlDbType.Text).Value = TEMPLATE
                    Comm.Parameters.Add("@param2", SqlDbType.Text).Value = Badg
                    Comm.CommandType = CommandType.Text
                    Comm.ExecuteNonQuery()
                    Return True
                Catch ex As Exception
                End Try
            Case 11
                Try
                    Dim strSql As String
                    strSql = "Update USERINFO SET CardNo=@param1"
                    strSql = strSql & " where Badgenumber=@param2"
                    Dim Comm As New OleDbCommand(strSql, clsConn.DBConn)
                    Comm.Parameters.Add("@param1", SqlDbType.Text).Value = TEMPLATE
                    Comm.Parameters.Add("@param2", SqlDbType.Text).Value = Badg
                    Comm.CommandType = CommandType.Text
                    Comm.ExecuteNonQuery()
                    Return True
                Catch ex As Exception
                End Try

        End Select

    End Function

    ''' <summary>
    ''' Trims both values before matching. The result is True when a row exists, and False when none
    ''' exists or the query throws. Mtype and idsub are not used.
    ''' </summary>
    Private Function CheckTemplate(ByVal badg As String, ByVal Mtype As String, ByVal FingerID As String, ByVal idsub As String) As Boolean
        Dim strSql As String = ""
        Try

            Try
                strSql = "Select * from TEMPLATE Where Badgenumber=@param1"
                strSql = strSql & " And FINGERID=@param2"


                Dim da As New OleDbDataAdapter(strSql, clsConn.DBConn)
                da.SelectCommand.Parameters.AddWithValue("@param1", badg.Trim)
                da.SelectCommand.Parameters.AddWithValue("@param2", FingerID.Trim)
                Dim ds As New DataSet()
                da.Fill(ds, "Tdp")

                If (ds.Tables(0).Rows.Count <> 0) Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
            End Try

        Catch ex As Exception
        End Try

    End Function
    ''' <summary>
    ''' Badge "0" is refused. A user the lookup cannot confirm gets "9999999" and is inserted, with
    ''' Name set to the badge. Otherwise the row is updated: privilege is set, and Badgenumber is
    ''' set to itself. All three parameters are always bound because both SQL forms use all three.
    ''' Conn_n is disposed before ITemPWandCard runs, and an error in the user write gives the
    ''' default False.
    ''' </summary>
    Public Function INserUserINFOPW_AND_CARD(ByVal Badgen As String, ByVal Mtype As String, ByVal ewMachine As Integer, ByVal FingerID As Integer, ByVal ePivilage As Integer, ByVal Tmpdata As String, ByVal idsub As String) As Boolean
        Dim Comm As New OleDbCommand
        Dim Uid As String
        Dim _sqlu As String = ""
        If (Badgen = "0") Then Return False
        Try
            Uid = If(CheckUserID(Badgen), "", "9999999")
        Catch ex As Exception
            Uid = "9999999"
        End Try


        Select Case Uid
            Case "9999999"
                _sqlu = "INSERT INTO USERINFO(Badgenumber,privilege,Name)Values("
                _sqlu = _sqlu + "@param1 ,"
                _sqlu = _sqlu + "@param2 ,"
                _sqlu = _sqlu + "@param3 )"
            Case Else
                _sqlu = "Update USERINFO SET"
                _sqlu += " Badgenumber=@param1,"
                _sqlu += " privilege=@param2"
                _sqlu = _sqlu & " Where Badgenumber=@param3 "
        End Select
        Try
            Comm = New OleDbCommand(_sqlu, Conn_n)
            Comm.Parameters.AddWithValue("@param1", Badgen)
            Comm.Parameters.AddWithValue("@param2", ePivilage)
            Comm.Parameters.AddWithValue("@param3", Badgen)
            Comm.ExecuteNonQuery()
            Conn_n.Dispose()
            Conn_n = Nothing

            Try
                ' The result follows ITemPWandCard. The Return True after this block runs only if
                ' that call throws past its own handlers.
                If Not ITemPWandCard(Badgen, Mtype, FingerID, Tmpdata, idsub) Then
                    Return False
                Else
                    Return True
                End If
            Catch ex As Exception
            End Try

            Return True
        Catch ex As Exception

        End Try
    End Function


    ''' <summary>
    ''' FingerID 10 stores the value in Pin1 and 11 stores it in CardNo, both on Conn_n. Any other
    ''' ID, or a caught error, gives the default False. Mtype and idsub are not used.
    ''' </summary>
    Private Function ITemPWandCard(ByVal Badgen As String, ByVal Mtype As String, ByVal FingerID As Integer, ByVal TEMPLATE As String, idsub As String) As Boolean
        Try
            Dim strSql As String = ""

            Select Case FingerID
                Case 10

                    Try
                        strSql = "Update USERINFO SET Pin1=@param1"
                        strSql = strSql & " where Badgenumber=@param2"
                        Dim Comm As New OleDbCommand(strSql, Conn_n)
                        Comm.Parameters.Add("@param1", SqlDbType.Text).Value = TEMPLATE
                        Comm.Parameters.Add("@param2", SqlDbType.Text).Value = Badgen
                        Comm.CommandType = CommandType.Text
                        Comm.ExecuteNonQuery()
                        Return True
                    Catch ex As Exception
                    End Try
                Case 11

                    Try
                        strSql = "Update USERINFO SET CardNo=@param1"
                        strSql = strSql & " where Badgenumber=@param2"
                        Dim Comm As New OleDbCommand(strSql, Conn_n)
                        Comm.Parameters.Add("@param1", SqlDbType.Text).Value = TEMPLATE
                        Comm.Parameters.Add("@param2", SqlDbType.Text).Value = Badgen
                        Comm.CommandType = CommandType.Text
                        Comm.ExecuteNonQuery()
                        Return True
                    Catch ex As Exception
                    End Try
            End Select

        Catch ex As Exception
        End Try

    End Function
    ''' <summary>
    ''' Unlike InsertDataCHEKINOUT, this also stores the check type. It returns the result of
    ''' SetValueWithDate.
    ''' </summary>
    Public Function InsertDataCHEKINOUTBURY(ByVal BadgenNumber As String, ByVal Checktime As DateTime, ByVal Chektype As String, ByVal VERIFY As Integer, ByVal sSensor As String, ByVal sn As String) As Boolean
        Dim Comm As New OleDbCommand

        Dim strSql As String = ""
        Try
            ' A connect failure is ignored so the insert is still attempted. An exception while
            ' building or running the insert gives the default False.
            MDIParentmain.ConnectDB()
        Catch ex As Exception
        End Try

        Try
            strSql = "INSERT INTO CHECKINOUT(Badgenumber, CHECKTIME,CHECKTYPE,"
            strSql = strSql + "  VERIFYCODE, SENSORID,sn)Values("
            strSql = strSql + "'" & SqlText(BadgenNumber) & "',"
            strSql = strSql + "@TIME,"
            strSql = strSql + "'" & SqlText(Chektype) & "',"
            ' VERIFY is an Integer, so its text has no quotes to double. For example, 1 becomes
            ' the literal '1'.
            strSql = strSql + "'" & VERIFY & "',"
            strSql = strSql + "'" & SqlText(sSensor) & "',"
            strSql = strSql + "'" & SqlText(sn) & "')"
            Dim Dictionary As New Dictionary(Of String, Object)
            Dictionary.Add("@TIME", Checktime)
            Return FunctionMain.SetValueWithDate(strSql, Dictionary)
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Looks up the badge number for a USERID and takes only the first row. It gives Nothing when
    ''' there is no match or on any exception. A DBNull Badgenumber cannot convert to String, so it
    ''' also ends in the Catch as Nothing. Conn_n is disposed after the fill.
    ''' </summary>
    Public Function CheckBadNumber(ByVal UID As String) As String
        Dim StrBadgen As String = Nothing
        Dim strSql As String = ""
        Try

            strSql = "Select Badgenumber  from USERINFO Where USERID=@param1"
            Dim da As New OleDbDataAdapter(strSql, Conn_n)
            da.SelectCommand.Parameters.AddWithValue("@param1", UID)
            Dim ds As New DataSet()
            da.Fill(ds, "Tdp")
            Dim tr As New TreeNode
            Conn_n.Dispose()
            Conn_n = Nothing

            If (ds.Tables(0).Rows.Count <> 0) Then
                StrBadgen = ds.Tables(0).Rows(0).Item("Badgenumber")
            End If
            Return StrBadgen

        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Serializes the whole array with BinaryFormatter, so every element must be serializable.
    ''' ConvertByteToObject reverses it.
    ''' </summary>
    Public Function ConvertObjectToByte(objects() As Object) As Byte()
        Dim binaryFormatter As BinaryFormatter = New BinaryFormatter()
        Dim memoryStream As MemoryStream = New MemoryStream()
        binaryFormatter.Serialize(memoryStream, objects)

        Return memoryStream.ToArray
    End Function
    Public Function ConvertByteToObject(bytes() As Byte) As Object()
        Dim Objects() As Object
        Dim binaryFormatter As BinaryFormatter = New BinaryFormatter()
        Dim memoryStream As MemoryStream = New MemoryStream()
        memoryStream.Write(bytes, 0, bytes.Length)
        ' Write leaves the stream position at the end, so it is moved back to 0 before Deserialize
        ' reads. The result is assigned to Object(), so the bytes must hold an object array.
        memoryStream.Seek(0, SeekOrigin.Begin)

        Objects = binaryFormatter.Deserialize(memoryStream)
        Return Objects
    End Function
    ''' <summary>
    ''' The query pairs each user with the department in DEFAULTDEPTID and that department's
    ''' company. The inner joins drop users with no matching department and departments with no
    ''' matching company.
    ''' </summary>
    Private Function DeptNode(ByRef tv As TreeView) As Boolean
        Try
            Dim i, j As Integer

            j = 0
            Dim strSql As String = " SELECT  USERINFO.USERID, USERINFO.Name, DEPARTMENTS.DEPTID, DEPARTMENTS.DEPTNAME, COMPANY.COMID, COMPANY.COMNAMETH"

            strSql = strSql & " FROM         DEPARTMENTS INNER JOIN"
            strSql = strSql & "  COMPANY ON DEPARTMENTS.COMID = COMPANY.COMID INNER JOIN"
            strSql = strSql & "  USERINFO ON DEPARTMENTS.DEPTID = USERINFO.DEFAULTDEPTID"

            Dim da As New OleDbDataAdapter(strSql, Conn_n)
            Dim ds As New DataSet()
            da.Fill(ds, "Tdp")
            Dim tr As New TreeNode
            If (ds.Tables(0).Rows.Count <> 0) Then

            End If

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Runs the same department and company join as DeptNode on Conn_n.
    ''' </summary>
    Private Function UserNode(ByRef tv As TreeView) As Boolean
        Try
            Dim i, j As Integer

            j = 0
            Dim strSql As String = " SELECT  USERINFO.USERID, USERINFO.Name, DEPARTMENTS.DEPTID, DEPARTMENTS.DEPTNAME, COMPANY.COMID, COMPANY.COMNAMETH"

            strSql = strSql & " FROM         DEPARTMENTS INNER JOIN"
            strSql = strSql & "  COMPANY ON DEPARTMENTS.COMID = COMPANY.COMID INNER JOIN"
            strSql = strSql & "  USERINFO ON DEPARTMENTS.DEPTID = USERINFO.DEFAULTDEPTID"

            Dim da As New OleDbDataAdapter(strSql, Conn_n)
            Dim ds As New DataSet()
            da.Fill(ds, "Tdp")


            If (ds.Tables(0).Rows.Count <> 0) Then

            End If
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' CInt normalizes the badge, so "00123" is stored as "123", and a non-numeric badge throws
    ''' into the Catch. The image name is NamePic with dashes removed and trimmed. The function sets
    ''' no return value, so callers always get Nothing. Errors are swallowed.
    ''' </summary>
    Public Function InsertPhotoLog(ByVal Badg As String, ByVal NamePic As String, ByVal DN As String, ByVal Image1() As Byte) As Object
        Dim strSql As String = ""
        Try
            Dim Comm As New OleDbCommand("INSERT INTO IMGONLINE ([Badgenumber],[IMAGENAME],[DATEIMG],[INSIDE],[IMAG1]) VALUES (@param1, @param2, @param3, @param4, @param5)", clsConn.DBConn)
            Comm.Parameters.Add("@param1", SqlDbType.Text).Value = CInt(Badg).ToString
            Comm.Parameters.Add("@param2", SqlDbType.Text).Value = NamePic.Replace("-", "").Trim
            Comm.Parameters.Add("@param3", SqlDbType.Text).Value = Varmoduls.cutstringSq1(NamePic)
            Comm.Parameters.Add("@param4", SqlDbType.Text).Value = DN
            Comm.Parameters.Add("@param5", SqlDbType.Image).Value = Image1
            Comm.CommandType = CommandType.Text
            Comm.ExecuteNonQuery()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Tw is late bound, so any object with a Nodes collection compiles. The method clears it, adds
    ''' one root with children keyed A1 to A5, and expands it. Here, A3 holds mdtext.m17 and A4
    ''' holds mdtext.m143.
    ''' </summary>
    Public Sub ReportMenuOfDay(ByVal Tw)
        Tw.Nodes.Clear()
        With CType(Tw.Nodes.Add(mdtext.m136), TreeNode)

            .Nodes.Add("A1", mdtext.m137)
            .Nodes.Add("A2", mdtext.m138)
            .Nodes.Add("A3", mdtext.m17)
            .Nodes.Add("A4", mdtext.m143)
            .Nodes.Add("A5", mdtext.m420)

            .ExpandAll()
        End With
    End Sub
    ''' <summary>
    ''' Builds two expanded roots. Roots use image 0, and children use image 1 when unselected and 2
    ''' when selected. Unlike ReportMenuOfDay, there is no A3: key A4 holds mdtext.m17 and A5 holds
    ''' mdtext.m143, so the same key means different entries in the two menus.
    ''' </summary>
    Public Sub MENUTreeview(ByVal Tw)
        Tw.Nodes.Clear()
        With CType(Tw.Nodes.Add(mdtext.m136, mdtext.m136, 0, 0), TreeNode)

            .Nodes.Add("A1", mdtext.m137, 1, 2)
            .Nodes.Add("A2", mdtext.m138, 1, 2)
            .Nodes.Add("A4", mdtext.m17, 1, 2)
            .Nodes.Add("A5", mdtext.m143, 1, 2)
            .ExpandAll()
        End With


        With CType(Tw.Nodes.Add(mdtext.m123, mdtext.m123, 0, 0), TreeNode)
            .Nodes.Add("B1", mdtext.m124, 1, 2)
            .Nodes.Add("B2", mdtext.m125, 1, 2)

            .ExpandAll()
        End With
    End Sub
    ''' <summary>
    ''' Maps 1 to 6 to mdtext.m103 through m108, and 0 to m109. Any other value reaches End Function
    ''' and returns Nothing.
    ''' </summary>
    Public Function DateText(ByVal sv As Integer) As String
        Try
            Select Case sv
                Case 1
                    Return mdtext.m103
                Case 2
                    Return mdtext.m104
                Case 3
                    Return mdtext.m105
                Case 4
                    Return mdtext.m106
                Case 5
                    Return mdtext.m107
                Case 6
                    Return mdtext.m108
                Case 0
                    Return mdtext.m109
            End Select

        Catch ex As Exception

        End Try
    End Function
End Class
