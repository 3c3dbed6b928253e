' Shared helpers that run SQL against one of two backends, chosen by comparing
' My.Settings.ConnType with DB_ACCESS or DB_SQLSERVER. The Access branch reopens the shared DBConn
' when it is closed and runs an OleDb command. The SQL Server branch runs only while SS.Active is
' True, and it writes the query into SS.strQuery just before calling an SS method, so strQuery has
' to be set again before each call. ListExportsTimeTab2 collapses grid rows to one per badge and
' day and fills the date column with the first and last punches that CheckTimeEasy1 reads from
' CHECKINOUT. ErrorLog and LogInsertCHECKINOUT append to per-day text files in an errorlog folder,
' and ErrorLog raises StatusError so that MsgboxError can later show one alert. The rest covers
' XML saving, a password-confirm dialog, date/time merging, a license check against the
' motherboard serial, and ListItemWait, which ticks an elapsed-time line in a ListView from a
' worker thread.
Imports System.Threading
Imports System.Globalization
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.IO
Imports System.Xml.Serialization
Imports System.Xml
Imports System.Text
Imports Microsoft.Win32
Imports System.Management
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb

Module FunctionMain
    ''' <summary>
    ''' Shared by every SQL Server branch below; each caller sets its strQuery and then calls one of
    ''' its methods.
    ''' </summary>
    Public SS As New ConnSqlServer
    ''' <summary>
    ''' These two values are compared with My.Settings.ConnType; any other setting value matches
    ''' neither branch, so the helpers return their empty defaults.
    ''' </summary>
    Public Const DB_ACCESS = 0
    Public Const DB_SQLSERVER = 1
    ''' <summary>
    ''' The fixed text MsgboxError shows; the real exception text goes only to the log file.
    ''' </summary>
    Dim MsgError As String = "Error"
    ''' <summary>
    ''' Set by ErrorLog and cleared by MsgboxError, so several errors logged between two MsgboxError
    ''' calls produce a single alert.
    ''' </summary>
    Public StatusError As Boolean
    ''' <summary>
    ''' Used by ParseExact so that the dd/MM/yyyy parse does not depend on the user's regional
    ''' settings.
    ''' </summary>
    Dim enUS As CultureInfo = New CultureInfo("en-US")
    Declare Function LoadLibrary Lib "kernel32" Alias "LoadLibraryA" (ByVal lpLibFileName As String) As IntPtr
    Declare Function FreeLibrary Lib "kernel32" (ByVal hLibModule As IntPtr) As Long

    ''' <summary>
    ''' Loads the library and frees it again at once; when the load fails the function falls through
    ''' and returns its default False.
    ''' </summary>
    Function IsDLLAvailable(ByVal DllFilename As String) As Boolean
        Dim hLib As IntPtr
        'load the DLL
        hLib = LoadLibrary(DllFilename)
        ' LoadLibrary returns zero on failure, so only a handle above 32 counts as a successful
        ' load.
        If hLib.ToInt64() > 32 Then
            'If the load was successful then the DLL exists and is valid
            FreeLibrary(hLib) 'free the DLL from memory
            IsDLLAvailable = True ' return the fact that the load was successful
            Exit Function
        End If
    End Function
    ''' <summary>
    ''' Works in two passes. The first pass copies into dt only the first source row for each pair
    ''' of column 0 value and calendar day in column 4. The second pass copies dt into a new grid
    ''' with the same columns and replaces column 4 with the day followed by the in and out times.
    ''' For example, three rows for badge 12 on the same day become one output row.
    ''' </summary>
    Public Function ListExportsTimeTab2(DataGridView2 As DataGridView) As DataGridView
        Dim gardezo As New Gardezo_exporttxt
        Dim dtg_Geterror As New DataGridView
        ' dt gets one column per grid column in the same order, so column index j means the same
        ' field in both passes. Two grid columns with the same header text would collide, because
        ' DataTable column names must be unique.
        Dim dt As New DataTable
        Dim sFind = ""
        ' Turning off the blank new-row means that output row i lines up with dt row i in the
        ' second pass.
        dtg_Geterror.AllowUserToAddRows = False
        For Each col As DataGridViewColumn In DataGridView2.Columns
            dt.Columns.Add(col.HeaderText)
            dtg_Geterror.Columns.Add(col.Name, col.HeaderText)
        Next
        For Each row As DataGridViewRow In DataGridView2.Rows
            ' A DataTable.Select filter built from the header names; the cell value is placed
            ' between single quotes.
            sFind = "[" & DataGridView2.Columns(0).HeaderText & "] = '" & row.Cells(0).Value & "' "
            ' Column 4 must hold text that starts with a dd/MM/yyyy date followed by a space;
            ' anything else makes ParseExact throw, and the whole method fails.
            Dim d1 = DateTime.ParseExact(row.Cells(4).Value.Split(" ")(0), "dd/MM/yyyy", enUS)
            ' LIKE '%date%' matches any stored cell whose text contains that day, so rows with
            ' different times on the same day count as duplicates.
            sFind &= "  AND [" & DataGridView2.Columns(4).HeaderText & "] like '%" & d1.ToString("dd/MM/yyyy") & "%'"

            If dt.Select(sFind).Length = 0 Then
                Dim dr = dt.NewRow
                For Each col As DataGridViewColumn In DataGridView2.Columns
                    dr(col.Index) = row.Cells(col.Index).Value
                Next
                dt.Rows.Add(dr)
            End If
        Next
        For i As Integer = 0 To dt.Rows.Count - 1
            dtg_Geterror.Rows.Add()
            For j As Integer = 0 To dtg_Geterror.Columns.Count - 1
                ' Column index 4 is fixed as the date column; every other cell is copied through
                ' as text.
                If j = 4 Then
                    Dim s As String = ""
                    Dim s1 As String = ""
                    Dim d1 = DateTime.ParseExact(dt.Rows(i).Item(j).ToString.Split(" ")(0), "dd/MM/yyyy", enUS)
                    ' f = 0 asks for the earliest punch in the on-duty window that runs from Oduty
                    ' to Oduty1.
                    s = CheckTimeEasy1(dt.Rows(i).Item(0).ToString, d1, My.Settings.Oduty, My.Settings.Oduty1, 0)
                    ' f = 1 asks for the latest punch in the off-duty window. s1 starts with a
                    ' space, so the cell reads "date in  out" with two spaces before the out time,
                    ' or "-----" in place of either time.
                    s1 = s1 + " " + CheckTimeEasy1(dt.Rows(i).Item(0).ToString, d1, My.Settings.Offduty, My.Settings.Offduty1, 1)

                    dtg_Geterror.Rows(i).Cells(j).Value = d1.ToString("dd/MM/yyyy") + " " + s + " " + s1
                Else
                    dtg_Geterror.Rows(i).Cells(j).Value = dt.Rows(i).Item(j).ToString
                End If
            Next

        Next
        Return dtg_Geterror
    End Function
    ''' <summary>
    ''' Returns the first (f = 0) or last (f = 1) CHECKTIME for the badge between sDate plus st and
    ''' sDate plus sp, as a short time. It returns "-----" when there is no row or the value will
    ''' not convert, and Nothing if any other exception is thrown.
    ''' </summary>
    Private Function CheckTimeEasy1(ByVal sBnum As String, ByVal sDate As Date, ByVal st As String, ByVal sp As String, ByVal f As Integer) As String
        Dim Giovao As String
        Try
            Try
                ' A failure to connect is ignored here; the Fill below then throws and the outer
                ' Catch leads to a Nothing result.
                ConnectDBsql(DBConn)
            Catch ex As Exception
            End Try

            Dim SQL As String = ""
            SQL = " SELECT  CHECKINOUT.CHECKTIME"
            SQL &= " FROM CHECKINOUT INNER JOIN USERINFO ON CHECKINOUT.Badgenumber = USERINFO.Badgenumber"
            SQL &= " WHERE (USERINFO.Badgenumber=? )"
            ' Access # date literals need month-first order, which is why the invariant MM/dd/yyyy
            ' format is used. st and sp are appended as raw time text, and BETWEEN includes both
            ' ends.
            SQL &= " And (CHECKINOUT.CHECKTIME  between #" & sDate.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & " " & st & "# And #" & sDate.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & " " & sp & "#) ORDER BY CHECKTIME ASC"
            Dim da As New OleDbDataAdapter(SQL, DBConn)
            ' OleDb binds ? placeholders by position, so the "@Badgenumber" name is only a label.
            ' A Nothing badge is sent as an empty string.
            da.SelectCommand.Parameters.AddWithValue("@Badgenumber", If(sBnum, ""))
            Dim dt As New DataSet
            da.Fill(dt, "Tdp")

            Try
                ' Closes the shared DBConn after each lookup; the Access branches of the other
                ' helpers reopen it when they find it closed.
                If DBConn.State = ConnectionState.Open Then DBConn.Close()
            Catch ex As Exception
            End Try

            ' Rows come back in ascending CHECKTIME order, so row 0 is the earliest punch and the
            ' last row is the latest.
            If dt.Tables(0).Rows.Count <> 0 Then
                Select Case f
                    Case 0  'Giờ vào
                        Try
                            Giovao = FormatDateTime(System.Convert.ToDateTime(dt.Tables(0).Rows(0)("CHECKTIME")), DateFormat.ShortTime).ToString
                        Catch ex As Exception
                            Giovao = "-----"
                        End Try

                    Case 1  'Giờ ra
                        Try
                            Giovao = FormatDateTime(System.Convert.ToDateTime(dt.Tables(0).Rows(dt.Tables(0).Rows.Count - 1)("CHECKTIME")), DateFormat.ShortTime).ToString
                        Catch ex As Exception
                            Giovao = "-----"
                        End Try

                End Select
            Else
                Giovao = "-----"
            End If

            Return Giovao
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns the first Badgenumber whose SSN matches, or "" when none does; there is no Try, so
    ''' database errors reach the caller.
    ''' </summary>
    Private Function GetBadgenumber(ByVal SSN As String) As String
        GetBadgenumber = ""
        ConnectDBsql(DBConn)
        Dim SQL As String = "  SELECT Badgenumber FROM USERINFO  Where SSN = ? "
        Dim da As New OleDbDataAdapter(SQL, DBConn)
        da.SelectCommand.Parameters.AddWithValue("@SSN", If(SSN, ""))
        Dim dt As New DataSet
        da.Fill(dt, "Tdp")

        If DBConn.State = ConnectionState.Open Then DBConn.Close()

        If dt.Tables(0).Rows.Count <> 0 Then Return dt.Tables(0).Rows(0)("Badgenumber").ToString Else Return GetBadgenumber
    End Function
    ''' <summary>
    ''' Adds the exception text to today's Error_ddMMyyyy.text below a dashed separator. It calls
    ''' DelLogFile first so that the folder exists and older logs are pruned, and any failure while
    ''' writing is silently dropped.
    ''' </summary>
    Public Function ErrorLog(ByVal LogError As Exception)
        Try
            Dim ErrorText As String
            Dim fileLog As String
            ErrorText = LogError.ToString
            StatusError = True
            DelLogFile()
            ' VB string literals have no escape sequences, so "\\" puts two backslashes into the
            ' path, and Windows path handling accepts them.
            fileLog = My.Application.Info.DirectoryPath & "\\errorlog\\" & "Error_" & DateTime.Now.ToString("ddMMyyyy") & ".text"
            If IO.File.Exists(fileLog) Then
                ' The whole file is read and written back on every call, so each call costs more
                ' as the day's log grows.
                ErrorText = IO.File.ReadAllText(fileLog) & vbNewLine & "--------------------------------------------------------------------------------------------------------" & vbNewLine & ErrorText
            End If
            IO.File.WriteAllText(My.Application.Info.DirectoryPath & "\\errorlog\\" & "Error_" & DateTime.Now.ToString("ddMMyyyy") & ".text", ErrorText)
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Adds the SQL text as a new line to today's Insert_ddMMyyyy.text, with no separator, and
    ''' ignores any error.
    ''' </summary>
    Public Function LogInsertCHECKINOUT(ByVal SQL As String)
        Try
            Dim fileLog As String
            DelLogFile()
            fileLog = My.Application.Info.DirectoryPath & "\\errorlog\\" & "Insert_" & DateTime.Now.ToString("ddMMyyyy") & ".text"
            If IO.File.Exists(fileLog) Then
                SQL = IO.File.ReadAllText(fileLog) & vbNewLine & SQL
            End If
            IO.File.WriteAllText(My.Application.Info.DirectoryPath & "\\errorlog\\" & "Insert_" & DateTime.Now.ToString("ddMMyyyy") & ".text", SQL)
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Creates the errorlog folder when it is missing. Otherwise it passes every file whose
    ''' last-modified day is before today to DeleteFile, so only logs written today remain.
    ''' </summary>
    Private Function DelLogFile()
        Try
            Dim lastDirectory As String = "" ' or string.Empty
            lastDirectory = My.Application.Info.DirectoryPath & "\\errorlog\\"
            If IO.Directory.Exists(lastDirectory) = False Then
                IO.Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\\errorlog\\")
            Else
                Dim FilesInDirectory = IO.Directory.GetFiles(lastDirectory)
                For Each filePath As String In FilesInDirectory
                    Dim lastModifiedDate As DateTime = FileDateTime(filePath)
                    If lastModifiedDate.Date < DateTime.Today Then
                        DeleteFile(filePath)
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Shows the generic error box only when ErrorLog has run since the last call, then clears the
    ''' flag.
    ''' </summary>
    Public Function MsgboxError()
        If StatusError Then
            MsgBox(MsgError, MsgBoxStyle.Critical, "Premium Time")
            StatusError = False
        End If
    End Function
    ''' <summary>
    ''' Writes the object as indented UTF-8 XML; on failure it shows the exception message and
    ''' returns False.
    ''' </summary>
    Public Function SaveXML(ByVal FileName As String, ByVal DataToSerialize As Object, ByVal objType As Type) As Boolean
        ' Mapping the empty prefix to the empty namespace stops XmlSerializer from writing its
        ' default xsi and xsd namespace declarations on the root element.
        Dim ns As New XmlSerializerNamespaces() : ns.Add("", "")
        Dim xws As New XmlWriterSettings()
        With xws
            .Encoding = Encoding.UTF8
            .Indent = True
            .NewLineChars = Environment.NewLine
            .NewLineOnAttributes = False
            .ConformanceLevel = ConformanceLevel.Document
        End With
        Try
            Dim xw As XmlWriter = XmlWriter.Create(FileName, xws)
            Dim xs As New XmlSerializer(objType)
            xs.Serialize(xw, DataToSerialize, ns)
            xw.Close()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Sets _flag to "1" on the confirm dialog when the login name is Supervisor or Guest, and
    ''' returns True only when the dialog closes with OK.
    ''' </summary>
    Public Function CheckBeforeDelete() As Boolean
        Dim f As New Gardezo_ConfirmPass
        Select Case My.Settings.USerNameLogin
            Case "Supervisor", "Guest"
                f._flag = "1"
        End Select
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then Return True Else Return False
    End Function
    ''' <summary>
    ''' Joins the date of Dates with the hours, minutes and seconds of Time and drops milliseconds;
    ''' for example, a Time of 17:30:45.500 gives 17:30:45 on the day in Dates.
    ''' </summary>
    Public Function MergeTime(ByVal Dates As Date, ByVal Time As Date) As Date
        Dim d1 As Date = New Date(Dates.Year, Dates.Month, Dates.Day, Time.Hour, Time.Minute, Time.Second)
        Return d1
    End Function
    ''' <summary>
    ''' Queries the OleDb "Tables" schema with a four-slot restriction array; slot 2 is the table
    ''' name, and the other slots stay Nothing so they do not filter. It always uses DBConn whatever
    ''' the ConnType, and GetSchema needs that connection to be open.
    ''' </summary>
    Public Function IsTableExist(ByVal tableName As String) As Boolean
        Dim IsExist As Boolean = False
        Dim myRestrictions(3) As String
        myRestrictions(2) = tableName
        Dim myTableSchema As DataTable = DBConn.GetSchema("Tables", myRestrictions)
        If myTableSchema.Rows.Count > 0 Then IsExist = True
        Return IsExist
    End Function
    ''' <summary>
    ''' Runs a DDL statement: Access through ExecuteNonQuery, SQL Server through SS.GetData with its
    ''' result thrown away. It returns True when either branch ran, and any exception goes to the
    ''' caller.
    ''' </summary>
    Public Function CreateTableInAccess(ByVal Sql As String) As Boolean
        Dim DBC As Boolean = False
        Dim T1 As New DataTable
        If My.Settings.ConnType = DB_ACCESS Then
            If DBConn.State = ConnectionState.Closed Then ConnectDBsql(DBConn)
            Dim cnCommand1 As New OleDbCommand(Sql, DBConn)
            cnCommand1.ExecuteNonQuery()
            DBC = True
        End If
        ' VB's And does not short-circuit, so SS.Active is read even in Access mode.
        If My.Settings.ConnType = DB_SQLSERVER And SS.Active = True Then
            If SS.ObjConn.State = ConnectionState.Closed Then SS.CreateConn()
            SS.strQuery = Sql
            T1 = SS.GetData()
            DBC = True
        End If
        Return DBC
    End Function
    ''' <summary>
    ''' Returns Nothing rather than an empty table when no rows match, so callers must test for
    ''' Nothing. The Access branch leaves DBConn open.
    ''' </summary>
    Public Function GetData(ByVal SQL As String) As DataTable
        Dim DT As New DataTable
        If My.Settings.ConnType = DB_ACCESS Then
            If DBConn.State = ConnectionState.Closed Then ConnectDBsql(DBConn)
            Dim da As New OleDbDataAdapter(SQL, DBConn)
            da.Fill(DT)
        End If
        If My.Settings.ConnType = DB_SQLSERVER And SS.Active = True Then
            If SS.ObjConn.State = ConnectionState.Closed Then SS.CreateConn()
            SS.strQuery = SQL
            DT = SS.GetData()
        End If
        If DT.Rows.Count <> 0 Then
            Return DT
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' When ExDataset is supplied, rows are filled into the caller's dataset, under tbName when one
    ''' is given, instead of into the local DTS.
    ''' </summary>
    Public Function GetDataDS(ByVal SQL As String, Optional ByVal tbName As String = "", Optional ByRef ExDataset As DataSet = Nothing) As DataSet
        Dim DTS As New DataSet
        If My.Settings.ConnType = DB_ACCESS Then
            If DBConn.State = ConnectionState.Closed Then ConnectDBsql(DBConn)
            Dim da As New OleDbDataAdapter(SQL, DBConn)
            If Not String.IsNullOrEmpty(tbName) Then
                If ExDataset Is Nothing Then da.Fill(DTS, tbName)
                If Not ExDataset Is Nothing Then da.Fill(ExDataset, tbName)
            Else
                ' Only the Access fill without a table name swallows errors, which leaves DTS with
                ' no tables and makes the method return Nothing.
                Try
                    If ExDataset Is Nothing Then da.Fill(DTS)
                    If Not ExDataset Is Nothing Then da.Fill(ExDataset)
                Catch ex As Exception

                End Try
            End If
        End If
        If My.Settings.ConnType = DB_SQLSERVER And SS.Active = True Then
            If SS.ObjConn.State = ConnectionState.Closed Then SS.CreateConn()
            SS.strQuery = SQL
            If Not String.IsNullOrEmpty(tbName) Then
                If ExDataset Is Nothing Then DTS = SS.GetDataDS(, tbName)
                If Not ExDataset Is Nothing Then DTS = SS.GetDataDS(, tbName, ExDataset)
            Else
                If ExDataset Is Nothing Then DTS = SS.GetDataDS
                If Not ExDataset Is Nothing Then DTS = SS.GetDataDS(, , ExDataset)
            End If
        End If
        ' Only the first table is checked, so a dataset whose first table is empty returns Nothing
        ' even if later tables have rows.
        If DTS.Tables.Count = 0 Then
            Return Nothing
        ElseIf DTS.Tables(0).Rows.Count <> 0 Then
            Return DTS
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Returns the first column of the first row as text, or "" when there are no rows; a DBNull
    ''' value also gives "". Unlike GetData, the Access branch closes DBConn afterwards.
    ''' </summary>
    Public Function GetValue(ByVal SQL As String) As String
        Dim DT As New DataTable
        If My.Settings.ConnType = DB_ACCESS Then
            If DBConn.State = ConnectionState.Closed Then ConnectDBsql(DBConn)
            Dim da As New OleDbDataAdapter(SQL, DBConn)
            da.Fill(DT)

            If DBConn.State = ConnectionState.Open Then DBConn.Close()
        End If
        If My.Settings.ConnType = DB_SQLSERVER And SS.Active = True Then
            If SS.ObjConn.State = ConnectionState.Closed Then SS.CreateConn()
            SS.strQuery = SQL
            DT = SS.GetData()
        End If
        If DT.Rows.Count <> 0 Then
            Return DT.Rows(0).Item(0).ToString
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' ExecuteScalar gives the first column of the first row, or Nothing when no row comes back.
    ''' The result is an untyped Object.
    ''' </summary>
    Public Function GetObj(ByVal SQL As String)
        Dim Obj
        If My.Settings.ConnType = DB_ACCESS Then
            If DBConn.State = ConnectionState.Closed Then ConnectDBsql(DBConn)
            Dim cnCommand As New OleDbCommand(SQL, DBConn)
            Obj = cnCommand.ExecuteScalar
        End If
        If My.Settings.ConnType = DB_SQLSERVER And SS.Active = True Then
            If SS.ObjConn.State = ConnectionState.Closed Then SS.CreateConn()
            SS.strQuery = SQL
            Obj = SS.GetValue()
        End If
        If Not Obj Is Nothing Then
            Return Obj
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Returns True only when the Access statement changes at least one row or SS.SetValue reports
    ''' success. An UPDATE that matches no rows, or any exception, gives False.
    ''' </summary>
    Public Function SetValue(ByVal SQL As String) As Boolean
        Try
            If My.Settings.ConnType = DB_ACCESS Then
                If DBConn.State = ConnectionState.Closed Then ConnectDBsql(DBConn)
                Dim cnCommand As New OleDbCommand(SQL, DBConn)
                If cnCommand.ExecuteNonQuery > 0 Then
                    Return True
                End If
            End If
            If My.Settings.ConnType = DB_SQLSERVER And SS.Active = True Then
                If SS.ObjConn.State = ConnectionState.Closed Then SS.CreateConn()
                SS.strQuery = SQL
                If SS.SetValue Then
                    Return True
                End If
            End If
        Catch ex As Exception
        End Try

        Return False
    End Function
    ''' <summary>
    ''' Binds the byte array as the only parameter, so the SQL must contain exactly one placeholder.
    ''' There is no Try, so errors reach the caller.
    ''' </summary>
    Public Function SetValueArray(ByVal SQL As String, ByVal Array() As Byte)
        If My.Settings.ConnType = DB_ACCESS Then
            If DBConn.State = ConnectionState.Closed Then ConnectDBsql(DBConn)
            Dim cnCommand As New OleDbCommand(SQL, DBConn)
            cnCommand.Parameters.AddWithValue("@parameter", Array)
            If cnCommand.ExecuteNonQuery > 0 Then
                Return True
            End If
        End If
        If My.Settings.ConnType = DB_SQLSERVER And SS.Active = True Then
            If SS.ObjConn.State = ConnectionState.Closed Then SS.CreateConn()
            SS.strQuery = SQL
            Dim Dic As Dictionary(Of String, Object) = New Dictionary(Of String, Object)
            Dic.Add("@parameter", Array)
            Dim E As New ConnSqlServer.Extra
            E.WithArray = True
            E.Item = Dic
            If SS.SetValue(E) Then
                Return True
            End If
        End If
        Return False
    End Function
    ''' <summary>
    ''' Takes the same path as SetValueArray but carries a string array as the single parameter.
    ''' </summary>
    Public Function SetValueArrayStr(ByVal SQL As String, ByVal Array() As String)
        If My.Settings.ConnType = DB_ACCESS Then
            If DBConn.State = ConnectionState.Closed Then ConnectDBsql(DBConn)
            Dim cnCommand As New OleDbCommand(SQL, DBConn)
            cnCommand.Parameters.AddWithValue("@parameter", Array)
            If cnCommand.ExecuteNonQuery > 0 Then
                Return True
            End If
        End If
        If My.Settings.ConnType = DB_SQLSERVER And SS.Active = True Then
            If SS.ObjConn.State = ConnectionState.Closed Then SS.CreateConn()
            SS.strQuery = SQL
            Dim Dic As Dictionary(Of String, Object) = New Dictionary(Of String, Object)
            Dic.Add("@parameter", Array)
            Dim E As New ConnSqlServer.Extra
            E.WithArray = True
            E.Item = Dic
            If SS.SetValue(E) Then
                Return True
            End If
        End If
        Return False
    End Function
    ''' <summary>
    ''' Each dictionary entry becomes a Date parameter in the dictionary's enumeration order;
    ''' because OleDb binds by position, that order must match the ? placeholders. A value that
    ''' CDate cannot convert throws inside the Try, and the method returns False.
    ''' </summary>
    Public Function SetValueWithDate(ByVal SQL As String, ByVal arr As Dictionary(Of String, Object)) As Boolean
        Try
            If My.Settings.ConnType = DB_ACCESS Then
                If DBConn.State = ConnectionState.Closed Then ConnectDBsql(DBConn)
                Dim cnCommand As New OleDbCommand(SQL, DBConn)
                For Each item In arr
                    cnCommand.Parameters.Add(item.Key, OleDbType.Date).Value = CDate(item.Value)
                Next
                If cnCommand.ExecuteNonQuery > 0 Then
                    Return True
                End If
            End If
            If My.Settings.ConnType = DB_SQLSERVER And SS.Active = True Then
                If SS.ObjConn.State = ConnectionState.Closed Then SS.CreateConn()
                SS.strQuery = SQL
                Dim E As New ConnSqlServer.Extra
                E.WithDatetime = True
                E.Item = arr
                If SS.SetValue(E) Then
                    Return True
                End If
            End If
        Catch ex As Exception
        End Try
        Return False
    End Function
    Public Function SetValueWithByte(ByVal SQL As String, ByVal arr As Dictionary(Of String, Object)) As Boolean
        Try
            If My.Settings.ConnType = DB_ACCESS Then
                If DBConn.State = ConnectionState.Closed Then ConnectDBsql(DBConn)
                Dim cnCommand As New OleDbCommand(SQL, DBConn)
                Dim value
                For Each item In arr
                    ' An entry holding Nothing is sent as DBNull, so that column is written as
                    ' NULL.
                    If Not item.Value Is Nothing Then
                        value = item.Value
                    Else
                        value = DBNull.Value
                    End If
                    cnCommand.Parameters.Add(item.Key, SqlDbType.Image).Value = value
                Next
                If cnCommand.ExecuteNonQuery > 0 Then
                    Return True
                End If
            End If
            If My.Settings.ConnType = DB_SQLSERVER And SS.Active = True Then
                If SS.ObjConn.State = ConnectionState.Closed Then SS.CreateConn()
                SS.strQuery = SQL
                Dim E As New ConnSqlServer.Extra
                E.WithByte = True
                E.Item = arr
                If SS.SetValue(E) Then
                    Return True
                End If
            End If
        Catch ex As Exception
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Binds date parameters as SetValueWithDate does. Unlike GetData, it returns an empty table
    ''' rather than Nothing when no rows match, and an Access fill error is shown in a message box
    ''' and not thrown.
    ''' </summary>
    Public Function GetDataWithDate(ByVal SQL As String, ByVal arr As Dictionary(Of String, Object)) As DataTable
        Dim DT As New DataTable
        If My.Settings.ConnType = DB_ACCESS Then
            If DBConn.State = ConnectionState.Closed Then ConnectDBsql(DBConn)
            Dim da As New OleDbDataAdapter
            Dim cmd As New OleDbCommand(SQL, DBConn)
            For Each item In arr
                cmd.Parameters.Add(item.Key, OleDbType.Date).Value = CDate(item.Value)
            Next
            da.SelectCommand = cmd
            Try
                da.Fill(DT)
            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            End Try

        End If
        If My.Settings.ConnType = DB_SQLSERVER And SS.Active = True Then
            If SS.ObjConn.State = ConnectionState.Closed Then SS.CreateConn()
            SS.strQuery = SQL
            Dim E As New ConnSqlServer.Extra
            E.WithDatetime = True
            E.Item = arr
            DT = SS.GetData(E)
        End If
        Return DT
    End Function
    ''' <summary>
    ''' Combines the date binding of GetDataWithDate with the dataset and ExDataset handling and the
    ''' Nothing rules of GetDataDS; here the Access fill errors are not caught.
    ''' </summary>
    Public Function GetDataWithDateDS(ByVal SQL As String, ByVal arr As Dictionary(Of String, Object), Optional ByVal tbName As String = "", Optional ByRef ExDataset As DataSet = Nothing)
        Dim DTS As New DataSet
        If My.Settings.ConnType = DB_ACCESS Then
            If DBConn.State = ConnectionState.Closed Then ConnectDBsql(DBConn)
            Dim da As New OleDbDataAdapter
            Dim cmd As New OleDbCommand(SQL, DBConn)
            For Each item In arr
                cmd.Parameters.Add(item.Key, OleDbType.Date).Value = CDate(item.Value)
            Next
            da.SelectCommand = cmd
            If Not String.IsNullOrEmpty(tbName) Then
                If ExDataset Is Nothing Then da.Fill(DTS, tbName)
                If Not ExDataset Is Nothing Then da.Fill(ExDataset, tbName)
            Else
                If ExDataset Is Nothing Then da.Fill(DTS)
                If Not ExDataset Is Nothing Then da.Fill(ExDataset)
            End If
        End If
        If My.Settings.ConnType = DB_SQLSERVER And SS.Active = True Then
            If SS.ObjConn.State = ConnectionState.Closed Then SS.CreateConn()
            SS.strQuery = SQL
            Dim E As New ConnSqlServer.Extra
            E.WithDatetime = True
            E.Item = arr
            If Not String.IsNullOrEmpty(tbName) Then
                If ExDataset Is Nothing Then DTS = SS.GetDataDS(E, tbName)
                If Not ExDataset Is Nothing Then DTS = SS.GetDataDS(E, tbName, ExDataset)
            Else
                If ExDataset Is Nothing Then DTS = SS.GetDataDS(E)
                If Not ExDataset Is Nothing Then DTS = SS.GetDataDS(E, , ExDataset)
            End If
        End If
        If DTS.Tables.Count = 0 Then
            Return Nothing
        ElseIf DTS.Tables(0).Rows.Count <> 0 Then
            Return DTS
        Else
            Return Nothing
        End If
    End Function
    Public Function ActiveSQL() As Boolean
        Try
            ' Pmsql.key is a relative path, so it is looked up in the current working directory,
            ' and only its first line, without the "Key=" prefix, is used.
            Dim Key As String = File.ReadAllLines("Pmsql.key")(0).Replace("Key=", "").Trim
            ' The key line is passed through Encryption.DecryptDES, Encryption.Decording and
            ' DecryMB in turn, and the result must equal the motherboard serial. A missing file or
            ' any decoding failure gives False.
            Dim S As String = Encryption.DecryptDES(Key, "ENCRYPTION_KEY_PLACEHOLDER").Replace("LICENSE_SALT_PLACEHOLDER", "").Trim
            S = Encryption.Decording(S)
            Return (DecryMB(S) = GetSLMB)
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Encrypts the motherboard serial with the same key string that DecryMB uses.
    ''' </summary>
    Public Function EncryMB() As String
        Return Encryption.EncryptDES(GetSLMB, "ENCRYPTION_KEY_PLACEHOLDER")
    End Function
    Private Function DecryMB(ByVal value As String) As String
        Return Encryption.DecryptDES(value, "ENCRYPTION_KEY_PLACEHOLDER")
    End Function
    ''' <summary>
    ''' Returns the SerialNumber of the first Win32_BaseBoard object from WMI, or Nothing when the
    ''' query returns none.
    ''' </summary>
    Private Function GetSLMB() As String
        Dim u As String
        Dim searcher As New ManagementObjectSearcher("Select * From Win32_BaseBoard")
        Dim queryObj As New ManagementObject
        For Each queryObj In searcher.Get
            u = queryObj("serialnumber")
            Exit For
        Next
        Return u
    End Function
    ''' <summary>
    ''' Start launches a thread that adds a "_StrShow mm:ss" line to LB and rewrites it once a
    ''' second until Close aborts the thread. LB and _StrShow must be set before Start is called.
    ''' </summary>
    Public Class ListItemWait
        Public LB As ListView
        Private timer As New System.Windows.Forms.Timer
        Private _TimeCount As DateTime
        Public _StrShow As String = ""
        Public Delegate Sub SetTextListBox(ByVal [text] As String, ByVal [obj] As ListView)
        Public Delegate Sub EditTextListBox(ByVal [text] As String, ByVal [obj] As ListView)
        Private _indexSet As Integer
        Private T As Thread
        Public Sub Start()
            T = New Thread(AddressOf Initialize)
            T.Start()
        End Sub
        Public Sub Initialize()

            ' Nothing gives DateTime.MinValue, so the display starts at 00:00; because hours are
            ' not shown, it wraps back to 00:00 after 59:59.
            _TimeCount = Nothing
            AddTextListBox(_StrShow & _TimeCount.ToString("mm:ss"), LB)
            ' The loop never exits by itself, and a new Thread runs in the foreground by default,
            ' so Close must be called or the thread keeps the process alive.
            Do
                Threading.Thread.Sleep(1000)
                Operation()
            Loop

        End Sub
        Private Sub Operation()
            _TimeCount = _TimeCount.AddSeconds(1)
            EditTextListBoxs(_StrShow & _TimeCount.ToString("mm:ss"), LB)
        End Sub
        Public Sub Close()
            Try
                If Not T Is Nothing Then T.Abort()

            Catch ex As Exception

            End Try

        End Sub
        ''' <summary>
        ''' When called off the UI thread, it hands itself to Invoke to add the row on the UI
        ''' thread, then remembers that row's index in _indexSet.
        ''' </summary>
        Private Sub AddTextListBox(ByVal [text] As String, ByVal [obj] As ListView)
            If [obj].InvokeRequired Then
                Dim d As New SetTextListBox(AddressOf AddTextListBox)
                Dim args(1) As Object
                args(0) = [text]
                args(1) = obj
                [obj].Invoke(d, args)
            Else
                [obj].Items.Add([text])
                ' Later edits target this index, so removing items above it would make the ticks
                ' overwrite a different row.
                _indexSet = [obj].Items.Count - 1
                [obj].EnsureVisible(_indexSet)
            End If
        End Sub
        Private Sub EditTextListBoxs(ByVal [text] As String, ByVal [obj] As ListView)
            If [obj].InvokeRequired Then
                Dim d As New EditTextListBox(AddressOf EditTextListBoxs)
                Dim args(1) As Object
                args(0) = [text]
                args(1) = obj
                [obj].Invoke(d, args)
            Else
                ' Rewrites the row added by AddTextListBox; it runs on the UI thread through the
                ' same Invoke pattern.
                [obj].Items(_indexSet).Text = [text]
            End If
        End Sub
    End Class
End Module
