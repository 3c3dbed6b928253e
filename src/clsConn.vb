' Connection and data-access helpers for a database of device users, biometric templates and
' check-in/out records. A connection comes either from an application setting or from
' sqldbconn.ini. The lines of that file are split by GenData and decrypted by DeCryPassword before
' a provider-specific connection string is chosen, and Encrypassword produces the matching
' ciphertext. InsertSystemLog and nameUser run directly on the module's DBConn. The SQLExpress
' region builds SQL text, escapes values through SqlText, SqlNumber and SqlName, and passes the
' text to FunctionMain.SetValue, SetValueArray, SetValueWithDate, GetObj and GetData. Most
' template, password and card routines first resolve the UserMachineInformation ID that links an
' enroll number to a machine number through UserMachine and Machine, then act on rows keyed by
' that ID.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System.Math
Imports System.Data.OleDb
Module clsConn
    ''' <summary>
    ''' ConnType, DBType, Servername and DBname hold the values read from sqldbconn.ini still in
    ''' their Base64 cipher form; every use passes them through DeCryPassword first.
    ''' </summary>
    Dim ConnType As String
    Dim DBType As String
    Dim Servername As String
    Dim DBname As String
    ''' <summary>
    ''' Like the private fields above, UserDB and PWDB keep the ciphertext read by ConnectDBsql1,
    ''' not the plain user name or password.
    ''' </summary>
    Public UserDB As String
    Public PWDB As String
    Public _fDisconnect As Boolean = True
    Dim Modif As Date
    ''' <summary>
    ''' Module-wide connection used directly by InsertSystemLog and nameUser, so it must already be
    ''' open before either is called.
    ''' </summary>
    Public DBConn As New System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' Written by both ReadLinkConDb and ReadLanguage, so it holds whichever of the two values was
    ''' read last.
    ''' </summary>
    Public strCon As String
    Public strConn As String
    Public sqlComm As String

    Public LenthY As Integer
    Public Log230List As ListBox
    Public strFileDB As String = "db\att2000.sdf"
    ''' <summary>
    ''' Opens a connection from the DBDeviceConnect setting. Because DBConn is ByRef, the caller's
    ''' variable is replaced by the new object. Any failure is swallowed and the function ends
    ''' without a Return, so it yields the Boolean default False.
    ''' </summary>
    Function ConnectDBsql(ByRef DBConn As OleDb.OleDbConnection) As Boolean
        Try
            DBConn = New OleDb.OleDbConnection(My.Settings.DBDeviceConnect)
            DBConn.Open()
            Return True
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Builds the connection from sqldbconn.ini, where each line looks like "label: ciphertext".
    ''' After decryption, the database type picks one of four connection-string shapes. Returns True
    ''' only when Open succeeds. A missing or short file, a failed decryption, a missing CE file or
    ''' an Open error all give False.
    ''' </summary>
    Function ConnectDBsql1(ByRef DBConn As OleDb.OleDbConnection) As Boolean
        Try
            Dim str As String = ""
            Dim StrData(10) As String
            ' Any file error here is caught by the outer Catch, which returns False.
            Using Fs As StreamReader = File.OpenText(Application.StartupPath & "\sqldbconn.ini")
            Dim i As Integer = 0

            Do
                StrData(i) = Fs.ReadLine
                i += 1
            Loop While Fs.Peek <> -1
            ' The first six lines are positional: server, type, database, user, password,
            ' connection type. A line without a colon makes GenData throw, which ends in the outer
            ' Catch.
            Servername = GenData(StrData(0))
            DBType = GenData(StrData(1))
            DBname = GenData(StrData(2))
            UserDB = GenData(StrData(3))
            PWDB = GenData(StrData(4))
            ConnType = GenData(StrData(5))
            Fs.Close()
            End Using
            ' If DBType fails to decrypt, DeCryPassword returns Nothing and Trim gives "". No Case
            ' then matches, and DBConn is opened exactly as the caller passed it in.
            Select Case Trim(DeCryPassword(DBType))
                Case "ODBC"
                    Try
                        ' The ODBC branch only changes the ConnectionString of the object passed
                        ' in instead of creating a new one, so DBConn must not be Nothing on this
                        ' path.
                        DBConn.ConnectionString = "DSN=" & DeCryPassword(Servername) & ";UID=" & DeCryPassword(UserDB) & ";PWD=" & DeCryPassword(PWDB) & ";"
                    Catch ex As Exception
                    End Try
                Case "Access"
                    ' The Access branch ignores the decrypted server and database names and always
                    ' points at the fixed .mdb under the startup folder's db directory.
                    str = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\db\att2011.mdb; Persist Security Info=False"
                    DBConn = New OleDb.OleDbConnection(str)
                Case "MSSql"
                    Try
                        str = "Provider=SQLOLEDB.1;User ID=" & DeCryPassword(UserDB) & ";Password=" & DeCryPassword(PWDB) & ";Initial Catalog=" & DeCryPassword(DBname) & ";Data Source=" & DeCryPassword(Servername)
                        DBConn = New OleDb.OleDbConnection(str)
                    Catch ex As Exception
                    End Try
                ' The decrypted database name becomes a file name: a name N means the provider
                ' opens <startup>\db\N.sdf.
                Case "MSSqlCE"
                    str = " Provider=Microsoft.SQLSERVER.CE.OLEDB.3.5; Data Source=" & Application.StartupPath & "\db\" & DeCryPassword(DBname) & ".sdf"
                    ' Exit Function skips the Return statements, so a missing .sdf file makes the
                    ' function return the default False without trying to open anything.
                    If Not IO.File.Exists(Application.StartupPath & "\db\" & DeCryPassword(DBname) & ".sdf") Then
                        Exit Function
                    End If
                    DBConn = New OleDb.OleDbConnection(str)
            End Select
            ' This single Open covers every branch, so a connection-string mistake in any branch
            ' surfaces here as False.
            DBConn.Open()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns the first line of dbconn.ini unchanged and caches it in strCon. If the file is
    ''' missing or unreadable, the exception is swallowed and the String default Nothing is
    ''' returned.
    ''' </summary>
    Function ReadLinkConDb() As String
        Try
            Dim str As String = ""
            Dim Fs As StreamReader = File.OpenText(Application.StartupPath & "\dbconn.ini")
            Dim i As Integer = 0

            str = Fs.ReadLine
            strCon = str
            Fs.Close()
            Return str
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Reads the first line of Slanguage.dat. The caller receives the raw line, while strCon
    ''' receives only the part after the colon. Example: a line "Lang: EN" returns "Lang: EN" and
    ''' sets strCon to "EN".
    ''' </summary>
    Function ReadLanguage() As String
        Try
            Dim str As String = ""
            Dim Fs As StreamReader = File.OpenText(Application.StartupPath & "\Slanguage.dat")
            Dim i As Integer = 0

            str = Fs.ReadLine
            strCon = GenData(str)
            Fs.Close()
            Return str
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Overwrites dbconn.ini with one line, the counterpart of ReadLinkConDb. On a write error it
    ''' closes the writer if it was created and returns False.
    ''' </summary>
    Function WriteLinkConDb(ByVal s As String) As Boolean
        Dim sWriter
        Try
            sWriter = New StreamWriter(Application.StartupPath & "\dbconn.ini")
            sWriter.WriteLine(s)
            sWriter.Close()
            Return True
        Catch ex As Exception
            If sWriter IsNot Nothing Then
                sWriter.Close()
            End If
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Splits on ":" and returns the trimmed second piece, so "Server : abc" yields "abc". Text
    ''' after a second colon is dropped, and a string with no colon throws IndexOutOfRangeException,
    ''' which callers must catch.
    ''' </summary>
    Function GenData(ByVal ParamIn As String) As String
        Dim Arrdata
        Arrdata = ParamIn.Split(":")
        Return Trim(Arrdata(1))
    End Function
    ''' <summary>
    ''' Rijndael with its default 128-bit block, CBC mode and PKCS7 padding, over ASCII bytes,
    ''' returned as Base64. Padding always adds at least one byte: a 5-character input becomes one
    ''' 16-byte block (24 Base64 characters), and a 16-character input becomes 32 bytes (44
    ''' characters). Any exception yields Nothing.
    ''' </summary>
    Public Function Encrypassword(ByVal msVsp As String) As String
        ' Tạo buffer để chứa dữ liệu
        Try
            Dim msEnCode As MemoryStream
            msEnCode = New MemoryStream
            Dim cryRin As New RijndaelManaged
            ' Tạo key
            cryRin.Key = System.Text.Encoding.ASCII.GetBytes("YOUR-16-CHAR-KEY")
            ' Because the IV is fixed rather than random, the same plaintext always produces the
            ' same Base64 output.
            Dim bIV() As Byte = {11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25, 26}
            cryRin.IV = bIV
            Dim enTrans As ICryptoTransform
            enTrans = cryRin.CreateEncryptor
            Dim csEnCode As CryptoStream
            csEnCode = New CryptoStream(msEnCode, enTrans, CryptoStreamMode.Write)
            ' Chuỗi nhận được convert ra byte
            Dim bVsp As Byte() = System.Text.Encoding.ASCII.GetBytes(msVsp)
            ' Ghi dữ liệu vào
            csEnCode.Write(bVsp, 0, bVsp.Length)
            ' Close flushes the final padded block into the memory stream; reading msEnCode before
            ' this line would miss the last block.
            csEnCode.Close()
            ' Trả về chuỗi đã được mã hóa 
            Dim strEncoded As String = Convert.ToBase64String(msEnCode.ToArray())
            Return strEncoded
        Catch ex As Exception
        End Try

    End Function
    ''' <summary>
    ''' Reverses Encrypassword: Base64 decode, Rijndael decrypt with the same key and IV, then ASCII
    ''' decode. Input that is not valid Base64, or that was made with another key, throws inside the
    ''' Try and returns Nothing.
    ''' </summary>
    Public Function DeCryPassword(ByVal varvl As String) As String
        Try
            Dim msDeCode As MemoryStream
            msDeCode = New MemoryStream
            Dim crDRin As New RijndaelManaged
            crDRin.Key = System.Text.Encoding.ASCII.GetBytes("YOUR-16-CHAR-KEY")
            Dim bIV() As Byte = {11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25, 26}
            crDRin.IV = bIV

            Dim deTrans As ICryptoTransform
            deTrans = crDRin.CreateDecryptor

            Dim csDeCode As CryptoStream
            csDeCode = New CryptoStream(msDeCode, deTrans, CryptoStreamMode.Write)
            ' convert chuỗi nhận được ra Byte

            Dim bVspCode As Byte() = Convert.FromBase64String(varvl)
            csDeCode.Write(bVspCode, 0, bVspCode.Length)
            ' Close runs the final block and strips the padding; a padding mismatch throws here
            ' and ends in the Catch.
            csDeCode.Close()
            ' Trả về chuỗi đã được giải mã
            Dim strDecoded As String = System.Text.Encoding.ASCII.GetString(msDeCode.ToArray())
            Return strDecoded
        Catch ex As Exception
        End Try

    End Function
    ''' <summary>
    ''' Overwrites the file at FullPath with strData. Returns True only after both Write and Close
    ''' succeed, and False on any exception.
    ''' </summary>
    Public Function SaveTextToFile(ByVal strData As String, ByVal FullPath As String, Optional ByVal ErrInfo As String = "") As Boolean
        Dim bAns As Boolean = False
        Dim objReader As StreamWriter
        Try
            objReader = New StreamWriter(FullPath)
            objReader.Write(strData)
            objReader.Close()
            bAns = True
        Catch Ex As Exception
        End Try
        Return bAns
    End Function
    ''' <summary>
    ''' Writes one SystemLog row on the module DBConn. LogTime always receives the current clock
    ''' time (Now), while the dt argument goes into LogDescr. Returns False on any database error.
    ''' </summary>
    Public Function InsertSystemLog(ByVal op As String, ByVal dt As String, ByVal uid As String) As Boolean
        Try
        Catch ex As Exception
        End Try
        Dim cmd As New OleDb.OleDbCommand
        Dim Sql As String = ""
        Try
            Sql = "INSERT INTO SystemLog (Operator,LogTime,LogDescr,USERID)"
            Sql &= "  VALUES (@param1, @param2, @param3,@param4)"
            ' OleDb binds parameters by position, not by name, so the four Add calls below must
            ' stay in the same order as the columns in the INSERT.
            Dim cm = New OleDbCommand(Sql, clsConn.DBConn)
            cm.Parameters.Add("@param1", SqlDbType.NVarChar).Value = op
            cm.Parameters.Add("@param2", SqlDbType.DateTime).Value = Now
            cm.Parameters.Add("@param3", SqlDbType.NVarChar).Value = dt
            cm.Parameters.Add("@param4", SqlDbType.NVarChar).Value = uid
            cm.CommandType = CommandType.Text
            cm.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reorders a day-first string into month/day/year before CDate parses it. Example: "AABBCCCC"
    ''' becomes "BB/AA/CCCC". Empty input or Nothing returns "" instead of a date, so the Object
    ''' result may be either type.
    ''' </summary>
    Public Function StrToDate(ByVal strIn As String)
        If Len(strIn & "") = 0 Then
            Return ""
        End If
        ' CDate parses using the current culture, so the rebuilt month-first string is only read
        ' as month/day under a culture that expects that order.
        Return CDate(Mid(strIn, 3, 2) & "/" & Strings.Left(strIn, 2) & "/" & Strings.Right(strIn, 4))
    End Function
    ''' <summary>
    ''' Returns the NAME of the first USERINFO row whose Badgenumber matches, or "" when no row
    ''' matches or NAME cannot be read. If the query itself fails, the function variable keeps its
    ''' default Nothing.
    ''' </summary>
    Public Function nameUser(ByVal bgen As String) As String

        Try
            Dim da As OleDbDataAdapter
            Dim ds As DataSet
            Dim Sql As String = "  SELECT * From USERINFO "
            ' The "?" placeholder is positional; the "@Badgenumber" name given below is not what
            ' binds it to the query.
            Sql &= "  WHERE Badgenumber=?"
            da = New OleDbDataAdapter(Sql, DBConn)
            da.SelectCommand.Parameters.AddWithValue("@Badgenumber", bgen & "")
            ds = New DataSet
            da.Fill(ds, "Mc")
            If ds.Tables(0).Rows.Count <> 0 Then
                Dim strDetail As String = ""
                Try
                    nameUser = ds.Tables(0).Rows(0)("NAME").ToString
                Catch ex As Exception
                    nameUser = ""
                End Try

            Else
                nameUser = ""
            End If
        Catch ex As Exception
        End Try
        Return nameUser
    End Function
#Region "SQLExpress"
    ''' <summary>
    ''' Returns the Machine rows whose Series is not 'Gseries 8U', or Nothing when no row qualifies,
    ''' so callers must test for Nothing rather than an empty table.
    ''' </summary>
    Public Function GetDtDv()
        Dim dt As DataTable = GetData("SELECT * FROM Machine WHERE Series <> 'Gseries 8U'")
        If dt.Rows.Count > 0 Then
            Return dt
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Registers a user on a machine in four steps: add a UserMachineInformation row, look up the
    ''' machine's ID, link the new row through UserMachine, and add a USERINFO row if the badge has
    ''' none. Returns True only when every step succeeds. A failure in a later step leaves earlier
    ''' inserts in place.
    ''' </summary>
    Public Function InsertUserInfo(ByVal EnrollNumber As String, ByVal Name As String, ByVal Privilege As String, ByVal MachineNumber As String)
        ' An empty name falls back to the enroll number, so name 7 is stored for enroll number 7
        ' with no name.
        If String.IsNullOrEmpty(Name) Then
            Name = EnrollNumber
        End If
        Dim sqlStatement As New System.Text.StringBuilder
        sqlStatement.Append("INSERT INTO UserMachineInformation ([UserMachineNumber],[UMS_Name],[Privilege])values(")
        sqlStatement.Append(SqlNumber(EnrollNumber) & ",'" & SqlText(Name) & "','" & SqlText(Privilege) & "')")
        If FunctionMain.SetValue(sqlStatement.ToString) Then
            sqlStatement = New System.Text.StringBuilder
            sqlStatement.Append("SELECT ID FROM Machine WHERE MachineNumber=" & SqlNumber(MachineNumber))
            Dim M_ID As String = GetObj(sqlStatement.ToString)
            sqlStatement = New System.Text.StringBuilder
            ' The new row is found as a UserMachineInformation row that has no UserMachine link
            ' yet. This relies on the row just inserted being the only unlinked one.
            sqlStatement.Append("SELECT UserMachineInformation.ID FROM UserMachine RIGHT JOIN UserMachineInformation ON UserMachine.UMI_ID= UserMachineInformation.ID WHERE UserMachine.UMI_ID IS NULL")
            Dim UMI_ID As String = GetObj(sqlStatement.ToString)
            ' An empty ID means no unlinked row was found; the function then returns False with
            ' the UserMachineInformation row already inserted.
            If UMI_ID <> "" Then
                sqlStatement = New System.Text.StringBuilder
                sqlStatement.Append("INSERT INTO UserMachine ([UMI_ID],[M_ID])values(")
                sqlStatement.Append("'" & UMI_ID & "'," & M_ID & ")")
                If FunctionMain.SetValue(sqlStatement.ToString) Then
                    sqlStatement = New System.Text.StringBuilder
                    ' An existing USERINFO row for the badge is kept unchanged and counts as
                    ' success; a new one is created only when the lookup returns nothing.
                    sqlStatement.Append("SELECT USERID FROM USERINFO WHERE Badgenumber='" & SqlText(EnrollNumber) & "'")
                    Dim UserID As String = GetObj(sqlStatement.ToString)
                    If String.IsNullOrEmpty(UserID) Then
                        sqlStatement = New System.Text.StringBuilder
                        sqlStatement.Append("INSERT INTO USERINFO ([Badgenumber],[Name]) values(")
                        sqlStatement.Append("'" & SqlText(EnrollNumber) & "','" & SqlText(Name) & "')")
                        If FunctionMain.SetValue(sqlStatement.ToString) Then
                            Return True
                        End If
                    Else
                        Return True
                    End If
                End If
            End If
        End If
        Return False
    End Function
    ''' <summary>
    ''' Updates the name and privilege of an existing machine link, then keeps USERINFO's Name in
    ''' step with it. Returns False when no link exists for the machine and enroll number. Returns
    ''' True once the UserMachineInformation update succeeds; the result of the USERINFO writes is
    ''' not checked.
    ''' </summary>
    Public Function UpdateUserInfo(ByVal EnrollNumber As String, ByVal Name As String, ByVal Privilege As String, ByVal MachineNumber As String, ByVal ChkAddName As Boolean)
        Dim sqlStatement As New System.Text.StringBuilder
        sqlStatement.Append("SELECT UserMachineInformation.ID FROM (UserMachineInformation INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
        sqlStatement.Append("WHERE Machine.MachineNumber =" & SqlNumber(MachineNumber) & " AND UserMachineInformation.UserMachineNumber=" & SqlNumber(EnrollNumber))
        Dim UMI_ID As String = GetObj(sqlStatement.ToString)
        ''kiem tra co username khac 
        If (UMI_ID <> "" Or UMI_ID <> Nothing) Then
            Dim chkUser As Boolean = CheckUsername(EnrollNumber)
            sqlStatement = New System.Text.StringBuilder
            sqlStatement.Append("UPDATE UserMachineInformation SET ")
            Dim sdata As String = ""
            ' A non-blank name is written only when ChkAddName is set. A blank name is replaced by
            ' the enroll number only when USERINFO has no name yet for that badge.
            If Name.Trim <> "" And ChkAddName = True Then
                sdata &= "[UMS_Name]='" & SqlText(Name) & "' "

            End If
            If Name.Trim = "" And chkUser = False Then
                sdata &= "[UMS_Name]='" & SqlText(EnrollNumber) & "' "
            End If
            ' The comma is added only when a name clause already exists. Example: blank name, no
            ' USERINFO name, enroll 7, privilege 0 gives "[UMS_Name]='7' ,[Privilege]='0' ".
            If Not String.IsNullOrEmpty(Privilege) Then
                If Not String.IsNullOrEmpty(sdata) Then
                    sdata += ","
                End If
                sdata &= "[Privilege]='" & SqlText(Privilege) & "' "
            End If

            ' With nothing to set, the function reports success without running any statement or
            ' touching USERINFO.
            If String.IsNullOrEmpty(sdata) Then
                Return True
            End If
            sqlStatement.Append(sdata & "WHERE ID=" & UMI_ID)
            If FunctionMain.SetValue(sqlStatement.ToString) Then
                sqlStatement = New System.Text.StringBuilder
                sqlStatement.Append("SELECT Name FROM USERINFO WHERE Badgenumber='" & SqlText(EnrollNumber) & "'")
                Dim UserName As String = GetObj(sqlStatement.ToString)
                ' A Nothing result is treated as "no USERINFO row", which leads to the INSERT
                ' below. An empty string means the row exists but has no name.
                If (UserName) IsNot Nothing Then
                    ' With ChkAddName, an empty USERINFO name is filled from Name or the enroll
                    ' number, and an existing name is overwritten only by a non-empty Name.
                    If (ChkAddName) Then
                        If String.IsNullOrEmpty(UserName) Then
                            sqlStatement = New System.Text.StringBuilder
                            sqlStatement.Append("UPDATE USERINFO SET ")
                            If Not String.IsNullOrEmpty(Name) Then
                                sqlStatement.Append("[Name]='" & SqlText(Name) & "'")
                            Else
                                sqlStatement.Append("[Name]='" & SqlText(EnrollNumber) & "'")
                            End If
                            sqlStatement.Append(" WHERE Badgenumber='" & SqlText(EnrollNumber) & "'")
                            SetValue(sqlStatement.ToString)
                        Else
                            If Not String.IsNullOrEmpty(Name) Then
                                sqlStatement = New System.Text.StringBuilder
                                sqlStatement.Append("UPDATE USERINFO SET ")
                                sqlStatement.Append("[Name]='" & SqlText(Name) & "'")
                                sqlStatement.Append(" WHERE Badgenumber='" & SqlText(EnrollNumber) & "'")
                                SetValue(sqlStatement.ToString)
                            End If
                        End If
                    Else
                        ' Without ChkAddName, USERINFO is changed only to fill an empty name with
                        ' the enroll number; an existing name is never overwritten.
                        If String.IsNullOrEmpty(UserName) Then
                            sqlStatement = New System.Text.StringBuilder
                            sqlStatement.Append("UPDATE USERINFO SET ")
                            sqlStatement.Append("[Name]='" & SqlText(EnrollNumber) & "'")
                            sqlStatement.Append(" WHERE Badgenumber='" & SqlText(EnrollNumber) & "'")
                            SetValue(sqlStatement.ToString)
                        End If
                    End If
                Else
                    ' The new USERINFO row takes Name if given, otherwise the enroll number,
                    ' matching the fallback used in InsertUserInfo.
                    sqlStatement = New System.Text.StringBuilder
                    sqlStatement.Append("INSERT INTO USERINFO ([Badgenumber],[Name]) values(")
                    If Not String.IsNullOrEmpty(Name) Then
                        sqlStatement.Append("'" & SqlText(EnrollNumber) & "','" & SqlText(Name) & "')")
                    Else
                        sqlStatement.Append("'" & SqlText(EnrollNumber) & "','" & SqlText(EnrollNumber) & "')")
                    End If
                    SetValue(sqlStatement.ToString)
                End If
                ' True here reflects only the UserMachineInformation update; the USERINFO
                ' statements above may have failed.
                Return True
            End If
        End If
        Return False
    End Function
    Public Function InsertPalm(ByVal EnrollNumber As String, ByVal MachineNumber As String, ByVal FpNo As String, ByVal FpData As Byte())
        Dim sqlStatement As New System.Text.StringBuilder
        sqlStatement.Append("SELECT UserMachineInformation.ID FROM (UserMachineInformation INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
        sqlStatement.Append("WHERE Machine.MachineNumber=" & SqlNumber(MachineNumber) & " AND UserMachineInformation.UserMachineNumber=" & SqlNumber(EnrollNumber))
        Dim UMS_ID As String = GetObj(sqlStatement.ToString)
        sqlStatement = New System.Text.StringBuilder
        ' SqlName doubles any "]" in FpNo, so the value cannot close the bracketed column name
        ' early.
        sqlStatement.Append("INSERT INTO FPalmTEMPLATE ([UMS_ID],[Palm_TEMPLATE" & SqlName(FpNo) & "])values(")
        sqlStatement.Append(UMS_ID & ",@parameter)")
        If SetValueArray(sqlStatement.ToString, FpData) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function UpdatePalm(ByVal EnrollNumber As String, ByVal MachineNumber As String, ByVal FpNo As String, ByVal FpData As Byte()) As Boolean
        Dim sqlStatement As New System.Text.StringBuilder
        sqlStatement.Append("SELECT UserMachineInformation.ID FROM (UserMachineInformation INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
        sqlStatement.Append("WHERE Machine.MachineNumber=" & SqlNumber(MachineNumber) & " AND UserMachineInformation.UserMachineNumber=" & SqlNumber(EnrollNumber))
        Dim UMS_ID As String = GetObj(sqlStatement.ToString)
        sqlStatement = New System.Text.StringBuilder
        sqlStatement.Append("UPDATE FPalmTEMPLATE SET [Palm_TEMPLATE" & SqlName(FpNo) & "]=@parameter WHERE UMS_ID=" & UMS_ID)
        If SetValueArray(sqlStatement.ToString, FpData) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Same lookup and blob insert as InsertPalm, but into FingerTEMPLATE. FpNo is used as-is, so
    ''' "0" writes [Finger_TEMPLATE0].
    ''' </summary>
    Public Function InsertFinger(ByVal EnrollNumber As String, ByVal MachineNumber As String, ByVal FpNo As String, ByVal FpData As Byte())
        Dim sqlStatement As New System.Text.StringBuilder
        sqlStatement.Append("SELECT UserMachineInformation.ID FROM (UserMachineInformation INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
        sqlStatement.Append("WHERE Machine.MachineNumber=" & SqlNumber(MachineNumber) & " AND UserMachineInformation.UserMachineNumber=" & SqlNumber(EnrollNumber))
        Dim UMS_ID As String = GetObj(sqlStatement.ToString)
        sqlStatement = New System.Text.StringBuilder
        sqlStatement.Append("INSERT INTO FingerTEMPLATE ([UMS_ID],[Finger_TEMPLATE" & SqlName(FpNo) & "])values(")
        sqlStatement.Append(UMS_ID & ",@parameter)")
        If SetValueArray(sqlStatement.ToString, FpData) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function UpdateFinger(ByVal EnrollNumber As String, ByVal MachineNumber As String, ByVal FpNo As String, ByVal FpData As Byte()) As Boolean
        Dim sqlStatement As New System.Text.StringBuilder
        sqlStatement.Append("SELECT UserMachineInformation.ID FROM (UserMachineInformation INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
        sqlStatement.Append("WHERE Machine.MachineNumber=" & SqlNumber(MachineNumber) & " AND UserMachineInformation.UserMachineNumber=" & SqlNumber(EnrollNumber))
        Dim UMS_ID As String = GetObj(sqlStatement.ToString)
        sqlStatement = New System.Text.StringBuilder
        sqlStatement.Append("UPDATE FingerTEMPLATE SET [Finger_TEMPLATE" & SqlName(FpNo) & "]=@parameter WHERE UMS_ID=" & UMS_ID)
        If SetValueArray(sqlStatement.ToString, FpData) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function InsertFace(ByVal EnrollNumber As String, ByVal MachineNumber As String, ByVal FaceData As String)
        Dim sqlStatement As New System.Text.StringBuilder
        sqlStatement.Append("SELECT UserMachineInformation.ID FROM (UserMachineInformation INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
        sqlStatement.Append("WHERE Machine.MachineNumber=" & SqlNumber(MachineNumber) & " AND UserMachineInformation.UserMachineNumber=" & SqlNumber(EnrollNumber))
        Dim UMS_ID As String = GetObj(sqlStatement.ToString)
        sqlStatement = New System.Text.StringBuilder
        sqlStatement.Append("INSERT INTO FaceTEMPLATE ([UMS_ID],[Face_TEMPLATE])values(")
        sqlStatement.Append(UMS_ID & ",'" & SqlText(FaceData) & "')")
        If FunctionMain.SetValue(sqlStatement.ToString) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function UpdateFace(ByVal EnrollNumber As String, ByVal MachineNumber As String, ByVal FaceData As String)
        Dim sqlStatement As New System.Text.StringBuilder
        sqlStatement.Append("SELECT UserMachineInformation.ID FROM (UserMachineInformation INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
        sqlStatement.Append("WHERE Machine.MachineNumber=" & SqlNumber(MachineNumber) & " AND UserMachineInformation.UserMachineNumber=" & SqlNumber(EnrollNumber))
        Dim UMS_ID As String = GetObj(sqlStatement.ToString)
        sqlStatement = New System.Text.StringBuilder
        sqlStatement.Append("UPDATE FaceTEMPLATE SET [Face_TEMPLATE]='" & SqlText(FaceData) & "' WHERE UMS_ID=" & UMS_ID)
        If FunctionMain.SetValue(sqlStatement.ToString) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function InsertFace263(ByVal EnrollNumber As String, ByVal MachineNumber As String, ByVal FaceData As Byte())
        Dim sqlStatement As New System.Text.StringBuilder
        sqlStatement.Append("SELECT UserMachineInformation.ID FROM (UserMachineInformation INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
        sqlStatement.Append("WHERE Machine.MachineNumber=" & SqlNumber(MachineNumber) & " AND UserMachineInformation.UserMachineNumber=" & SqlNumber(EnrollNumber))
        Dim UMS_ID As String = GetObj(sqlStatement.ToString)
        sqlStatement = New System.Text.StringBuilder
        sqlStatement.Append("INSERT INTO FaceTEMPLATE ([UMS_ID],[Face_TEMPLATE])values(")
        sqlStatement.Append(UMS_ID & ",@parameter)")
        If SetValueArray(sqlStatement.ToString, FaceData) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function UpdateFace263(ByVal EnrollNumber As String, ByVal MachineNumber As String, ByVal FaceData As Byte())
        Dim sqlStatement As New System.Text.StringBuilder
        sqlStatement.Append("SELECT UserMachineInformation.ID FROM (UserMachineInformation INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
        sqlStatement.Append("WHERE Machine.MachineNumber=" & SqlNumber(MachineNumber) & " AND UserMachineInformation.UserMachineNumber=" & SqlNumber(EnrollNumber))
        Dim UMS_ID As String = GetObj(sqlStatement.ToString)
        sqlStatement = New System.Text.StringBuilder
        sqlStatement.Append("UPDATE FaceTEMPLATE SET [Face_TEMPLATE]=@parameter WHERE UMS_ID=" & UMS_ID)
        If SetValueArray(sqlStatement.ToString, FaceData) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Writes data into the UserMachineInformation column named by parameter, then copies it to
    ''' USERINFO. Password maps to Pin1 and CardNumber maps to CardNo. Returns True only when both
    ''' updates succeed.
    ''' </summary>
    Public Function UpdatePassCard(ByVal EnrollNumber As String, ByVal MachineNumber As String, ByVal data As String, ByVal parameter As String)
        Dim sqlStatement As String
        ' Single quotes are removed from data here, while the USERINFO statement below doubles
        ' them through SqlText.
        sqlStatement = "UPDATE UserMachineInformation SET [" & SqlName(parameter) & "]='" & data.Replace("'", "") & "' WHERE "
        Dim Condition As String = "ID ="
        Condition &= "(SELECT UserMachineInformation.ID FROM (UserMachineInformation INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID "
        Condition &= "WHERE Machine.MachineNumber =" & SqlNumber(MachineNumber) & " AND UserMachineInformation.UserMachineNumber=" & SqlNumber(EnrollNumber) & ")"
        sqlStatement &= Condition
        If SetValue(sqlStatement) Then
            ' Only Password and CardNumber have a USERINFO column mapped; no other parameter value
            ' adds a SET clause.
            sqlStatement = "UPDATE USERINFO SET "
            If parameter = "Password" Then
                sqlStatement &= "[Pin1]='" & SqlText(data) & "'"
            ElseIf parameter = "CardNumber" Then
                sqlStatement &= "[CardNo]='" & SqlText(data) & "'"
            End If
            sqlStatement &= " WHERE Badgenumber='" & SqlText(EnrollNumber) & "'"
            If SetValue(sqlStatement) Then
                Return True
            End If
        End If

        Return False
    End Function
    ''' <summary>
    ''' Adds one CHECKINOUT row with sn fixed to 'S'. The timestamp is sent as a parameter, so it
    ''' never depends on how a date would be formatted as SQL text. Any exception yields False.
    ''' </summary>
    Public Function InsertLog(ByVal MachineNumber As String, ByVal EnrollNumber As String, ByVal Time As Date, ByVal Verify As String)
        Try
            ' Format slots: {0} badge, {1} the literal "@TIME" placeholder, {2} machine number
            ' into SENSORID, {3} verify code.
            Dim sqlStatement As String = String.Format("INSERT INTO CHECKINOUT ([Badgenumber],[CHECKTIME],[SENSORID],[VERIFYCODE],[sn]) values('{0}',{1},'{2}','{3}','S')", SqlText(EnrollNumber), "@TIME", SqlText(MachineNumber), SqlText(Verify))
            Dim dic As New Dictionary(Of String, Object)
            dic.Add("@TIME", Time)
            ' The dictionary key must match the "@TIME" placeholder placed into the SQL text
            ' above.
            If (SetValueWithDate(sqlStatement.ToString, dic)) Then
                Return True
            End If
        Catch ex As Exception

        End Try
        Return False
    End Function
    ''' <summary>
    ''' Stores an image for a badge unless a row with the same badge and image name already exists,
    ''' in which case it returns True without writing. The machine number is stored in INSIDE.
    ''' </summary>
    Public Function InsertImage(ByVal MachineNumber As String, ByVal EnrollNumber As String, ByVal ImgName As String, ByVal DateImg As String, ByVal Data As Object)
        Dim sqlStatement As New System.Text.StringBuilder
        sqlStatement.Append("SELECT * FROM IMGONLINE WHERE Badgenumber='" & SqlText(EnrollNumber) & "' and IMAGENAME='" & SqlText(ImgName) & "'")
        Dim dt As DataTable = GetData(sqlStatement.ToString)
        If dt IsNot Nothing Then
            If dt.Rows.Count > 0 Then
                Return True
            End If
        End If
        sqlStatement = New System.Text.StringBuilder
        sqlStatement.Append("INSERT INTO IMGONLINE ([Badgenumber],[IMAGENAME],[DATEIMG],[INSIDE],[IMAG1]) VALUES (")
        sqlStatement.Append("'" & SqlText(EnrollNumber) & "','" & SqlText(ImgName) & "','" & SqlText(DateImg) & "','" & SqlText(MachineNumber) & "',@parameter)")

        ' CType requires Data to actually be a Byte array; anything else throws here, outside any
        ' Try.
        If SetValueArray(sqlStatement.ToString, CType(Data, Byte())) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Returns True when no CHECKINOUT row has this badge at this exact second, so True means "not
    ''' a duplicate". The whole table is loaded and filtered in memory, so its cost grows with the
    ''' table.
    ''' </summary>
    Public Function CheckTimeDuplicate(ByVal EnrollNumber As String, ByVal Time As Date) As Boolean
        Dim sqlStatement As New System.Text.StringBuilder
        sqlStatement.Append("SELECT * FROM CHECKINOUT")
        Dim dt As DataTable = GetData(sqlStatement.ToString)
        ' DataTable.Select reads #...# as a date literal. Matching is to the whole second, so a
        ' stored time carrying fractional seconds would not match.
        If dt.Select("Badgenumber='" & SqlText(EnrollNumber) & "' AND CHECKTIME =#" & Time.ToString("MM/dd/yyyy HH:mm:ss") & "#").Length = 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Sets the PHOTO blob of the badge's USERINFO row. The untyped bRet gives True on success and
    ''' Nothing otherwise, so callers should test for True.
    ''' </summary>
    Public Function InsertPicProfile(ByVal UID As String, ByVal bytePIC As Byte())
        Dim bRet
        Dim sqlStatement As String = "UPDATE USERINFO SET [PHOTO]=@parameter WHERE Badgenumber='" & SqlText(UID) & "'"
        If (SetValueArray(sqlStatement.ToString, bytePIC)) Then
            bRet = True
        Else

        End If
        Return bRet
    End Function
    ''' <summary>
    ''' Clears one finger slot. FpNo is 1-based here, so FpNo "1" clears [Finger_TEMPLATE0] and "10"
    ''' clears [Finger_TEMPLATE9], while InsertFinger and UpdateFinger use FpNo directly.
    ''' </summary>
    Public Function DeleteFingerDB(ByVal MachineNumber As String, ByVal EnrollNumber As String, ByVal FpNo As String)
        Dim sqlStatement As New System.Text.StringBuilder
        sqlStatement.Append("SELECT UserMachineInformation.ID FROM (UserMachineInformation INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
        sqlStatement.Append("WHERE Machine.MachineNumber=" & SqlNumber(MachineNumber) & " AND UserMachineInformation.UserMachineNumber=" & SqlNumber(EnrollNumber))
        Dim UMS_ID As String = GetObj(sqlStatement.ToString)
        sqlStatement = New System.Text.StringBuilder
        ' CInt throws for a non-numeric FpNo, since nothing here catches it.
        sqlStatement.Append("UPDATE FingerTEMPLATE SET [Finger_TEMPLATE" & CInt(FpNo) - 1 & "]=NULL WHERE UMS_ID=" & UMS_ID)
        If FunctionMain.SetValue(sqlStatement.ToString) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Clears only the Password column of the machine link; Pin1 in USERINFO, written by
    ''' UpdatePassCard, is left as it is.
    ''' </summary>
    Public Function DeletePassDB(ByVal MachineNumber As String, ByVal EnrollNumber As String)
        Dim sqlStatement As New System.Text.StringBuilder
        sqlStatement.Append("SELECT UserMachineInformation.ID FROM (UserMachineInformation INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
        sqlStatement.Append("WHERE Machine.MachineNumber =" & SqlNumber(MachineNumber) & " AND UserMachineInformation.UserMachineNumber=" & SqlNumber(EnrollNumber))
        Dim UMI_ID As String = GetObj(sqlStatement.ToString)
        sqlStatement = New System.Text.StringBuilder
        sqlStatement.Append("UPDATE UserMachineInformation SET [Password]=NULL WHERE ID=" & UMI_ID)
        If FunctionMain.SetValue(sqlStatement.ToString) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Clears only CardNumber on the machine link; CardNo in USERINFO is left as it is.
    ''' </summary>
    Public Function DeleteCardDB(ByVal MachineNumber As String, ByVal EnrollNumber As String)
        Dim sqlStatement As New System.Text.StringBuilder
        sqlStatement.Append("SELECT UserMachineInformation.ID FROM (UserMachineInformation INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
        sqlStatement.Append("WHERE Machine.MachineNumber =" & SqlNumber(MachineNumber) & " AND UserMachineInformation.UserMachineNumber=" & SqlNumber(EnrollNumber))
        Dim UMI_ID As String = GetObj(sqlStatement.ToString)
        sqlStatement = New System.Text.StringBuilder
        sqlStatement.Append("UPDATE UserMachineInformation SET [CardNumber]=NULL WHERE ID=" & UMI_ID)
        If FunctionMain.SetValue(sqlStatement.ToString) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Deletes only the finger templates for the link. The link, its other templates and the
    ''' USERINFO row remain, and the result is always True.
    ''' </summary>
    Public Function DeleteUserDB(ByVal MachineNumber As String, ByVal EnrollNumber As String)
        Dim sqlStatement As New System.Text.StringBuilder
        sqlStatement.Append("SELECT UserMachineInformation.ID FROM (UserMachineInformation INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
        sqlStatement.Append("WHERE Machine.MachineNumber =" & SqlNumber(MachineNumber) & " AND UserMachineInformation.UserMachineNumber=" & SqlNumber(EnrollNumber))
        Dim UMI_ID As String = GetObj(sqlStatement.ToString)
        sqlStatement = New System.Text.StringBuilder
        ' The outcome of SetValue is ignored, which is why this method cannot report failure.
        sqlStatement.Append("DELETE FROM FingerTEMPLATE WHERE UMS_ID=" & UMI_ID)
        FunctionMain.SetValue(sqlStatement.ToString)
        Return True
    End Function
    Public Function DeleteFaceDB(ByVal MachineNumber As String, ByVal EnrollNumber As String)
        Dim sqlStatement As New System.Text.StringBuilder
        sqlStatement.Append("SELECT UserMachineInformation.ID FROM (UserMachineInformation INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
        sqlStatement.Append("WHERE Machine.MachineNumber=" & SqlNumber(MachineNumber) & " AND UserMachineInformation.UserMachineNumber=" & SqlNumber(EnrollNumber))
        Dim UMS_ID As String = GetObj(sqlStatement.ToString)
        sqlStatement = New System.Text.StringBuilder
        sqlStatement.Append("UPDATE FaceTEMPLATE SET Face_TEMPLATE=NULL WHERE UMS_ID=" & UMS_ID)
        If FunctionMain.SetValue(sqlStatement.ToString) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Removes a user from one machine completely. Rows that reference the link ID (palm, finger
    ''' and face templates, then the UserMachine link) go before the UserMachineInformation row
    ''' itself. Each result is ignored and True is always returned. USERINFO is not touched.
    ''' </summary>
    Public Function DeleteUser_SeriesS_VL(ByVal MachineNumber As String, ByVal EnrollNumber As String)
        Dim sqlStatement As New System.Text.StringBuilder
        sqlStatement.Append("SELECT UserMachineInformation.ID FROM (UserMachineInformation INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
        sqlStatement.Append("WHERE Machine.MachineNumber =" & SqlNumber(MachineNumber) & " AND UserMachineInformation.UserMachineNumber=" & SqlNumber(EnrollNumber))
        Dim UMI_ID As String = GetObj(sqlStatement.ToString)
        sqlStatement = New System.Text.StringBuilder
        sqlStatement.Append("DELETE FROM FPalmTEMPLATE WHERE UMS_ID=" & UMI_ID)
        FunctionMain.SetValue(sqlStatement.ToString)
        sqlStatement = New System.Text.StringBuilder
        sqlStatement.Append("DELETE FROM FingerTEMPLATE WHERE UMS_ID=" & UMI_ID)
        FunctionMain.SetValue(sqlStatement.ToString)
        sqlStatement = New System.Text.StringBuilder
        sqlStatement.Append("DELETE FROM FaceTEMPLATE WHERE UMS_ID=" & UMI_ID)
        FunctionMain.SetValue(sqlStatement.ToString)
        sqlStatement = New System.Text.StringBuilder
        sqlStatement.Append("DELETE FROM UserMachine WHERE UMI_ID=" & UMI_ID)
        FunctionMain.SetValue(sqlStatement.ToString)
        sqlStatement = New System.Text.StringBuilder
        sqlStatement.Append("DELETE FROM UserMachineInformation WHERE ID=" & UMI_ID)
        FunctionMain.SetValue(sqlStatement.ToString)
        Return True
    End Function
    ''' <summary>
    ''' Returns False only when the user on this machine has no card, no password and no non-null
    ''' finger template. Face and palm templates are not considered.
    ''' </summary>
    Public Function CheckUserReference(ByVal MachineNumber As String, ByVal EnrollNumber As String)
        Dim flagFinger As Boolean = True
        Dim flagCarPass As Boolean = True
        Dim dt As DataTable
        Dim sqlStatement As New System.Text.StringBuilder
        sqlStatement.Append("SELECT UserMachineInformation.ID FROM (UserMachineInformation INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
        sqlStatement.Append("WHERE Machine.MachineNumber =" & SqlNumber(MachineNumber) & " AND UserMachineInformation.UserMachineNumber=" & SqlNumber(EnrollNumber))
        Dim UMI_ID As String = GetObj(sqlStatement.ToString)

        sqlStatement = New Text.StringBuilder
        sqlStatement.Append("SELECT CardNumber,Password FROM UserMachineInformation WHERE ID=" & UMI_ID)
        dt = GetData(sqlStatement.ToString)
        ' Rows(0) assumes the link lookup found a row. Both CardNumber and Password must be DBNull
        ' to clear flagCarPass.
        If dt.Rows(0).Item(0) Is DBNull.Value And dt.Rows(0).Item(1) Is DBNull.Value Then
            flagCarPass = False
        End If

        sqlStatement = New System.Text.StringBuilder
        sqlStatement.Append("SELECT UserMachineInformation.ID FROM (UserMachineInformation INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
        sqlStatement.Append("WHERE Machine.MachineNumber=" & SqlNumber(MachineNumber) & " AND UserMachineInformation.UserMachineNumber=" & SqlNumber(EnrollNumber))
        Dim UMS_ID As String = GetObj(sqlStatement.ToString)
        sqlStatement = New System.Text.StringBuilder
        sqlStatement.Append("SELECT * FROM FingerTEMPLATE WHERE UMS_ID=" & UMS_ID)
        dt = GetData(sqlStatement.ToString)
        If Not dt Is Nothing Then
            If dt.Rows.Count > 0 Then
                ' Scans Finger_TEMPLATE0 through Finger_TEMPLATE9 and stops at the first non-null
                ' slot. flagFinger becomes False only when slot 9 is reached and is also null.
                For i As Integer = 0 To 9
                    If dt.Rows(0).Item("Finger_TEMPLATE" & CStr(i)) IsNot DBNull.Value Then
                        Exit For
                    End If
                    If i = 9 Then
                        flagFinger = False
                    End If
                Next
            Else
                flagFinger = False
            End If
        Else
            flagFinger = False
        End If
        ' The user still counts as referenced if either a card/password or a finger template
        ' remains.
        If flagFinger = False And flagCarPass = False Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' True when USERINFO has a non-empty Name for the badge. Otherwise the function ends without a
    ''' Return and yields the Boolean default False.
    ''' </summary>
    Public Function CheckUsername(ByVal EnrollNumber As String) As Boolean
        Dim sqlStatement As New System.Text.StringBuilder
        sqlStatement.Append("SELECT Name FROM USERINFO WHERE Badgenumber='" & SqlText(EnrollNumber) & "'")
        Dim UserName As String = GetObj(sqlStatement.ToString)
        If (UserName) IsNot Nothing And Not String.IsNullOrEmpty(UserName) Then
            Return True
        End If
    End Function
    ''' <summary>
    ''' Makes a value safe inside a single-quoted SQL literal by doubling quotes: it's becomes
    ''' it''s. Nothing becomes "".
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return (value & "").Replace("'", "''")
    End Function
    ''' <summary>
    ''' A value that parses as a Long is returned unquoted, so "42" stays 42. Any other non-blank
    ''' value becomes a quoted, escaped literal, so "A1" becomes 'A1'. Blank input is returned
    ''' unchanged.
    ''' </summary>
    Private Function SqlNumber(ByVal value As String) As String
        Dim n As Long
        If String.IsNullOrWhiteSpace(value) OrElse Long.TryParse(value, n) Then
            Return value & ""
        End If
        Return "'" & SqlText(value) & "'"
    End Function
    ''' <summary>
    ''' Escapes text placed inside [ ] identifiers by doubling the closing bracket: a]b becomes
    ''' a]]b.
    ''' </summary>
    Private Function SqlName(ByVal value As String) As String
        Return (value & "").Replace("]", "]]")
    End Function
#End Region
End Module
