' Stands for System.Data.OleDb.OleDbConnection with the Jet OLE DB provider
' (Microsoft.Jet.OLEDB.4.0). The database named by Data Source is an SQLite file, opened through
' Mono.Data.Sqlite; the connection string's other keys are not used. A missing database file is
' made from the SQL script of the same name with the extension .sql, when that script stands
' beside it.
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Inherits DbConnection

        Private _connectionString As String = ""
        Private _sqlite As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(ByVal value As String)
                _connectionString = If(value, "")
            End Set
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                If _sqlite Is Nothing Then Return ConnectionState.Closed
                Return _sqlite.State
            End Get
        End Property

        ''' <summary>
        ''' The open SQLite connection the commands run on.
        ''' </summary>
        Friend ReadOnly Property Sqlite As SqliteConnection
            Get
                Return _sqlite
            End Get
        End Property

        Public Overrides Sub Open()
            If State = ConnectionState.Open Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            If _connectionString = "" Then Throw New InvalidOperationException("The ConnectionString property has not been initialized.")
            Dim file As String = DataSource
            If file = "" Then Throw New ArgumentException("No Data Source in the connection string.")
            If Not IO.File.Exists(file) Then
                Dim script As String = Path.ChangeExtension(file, ".sql")
                If Not IO.File.Exists(script) Then Throw New FileNotFoundException("Could not find file '" & file & "'.", file)
                CreateFromScript(file, script)
            End If
            JetFunctions.Register()
            Dim conn As New SqliteConnection("Data Source=" & file)
            Try
                conn.Open()
                ' Like Jet, opening reads the file, so a file that is no database fails here.
                Using cmd As SqliteCommand = conn.CreateCommand()
                    cmd.CommandText = "SELECT COUNT(*) FROM sqlite_master"
                    cmd.ExecuteScalar()
                End Using
            Catch
                conn.Dispose()
                Throw
            End Try
            _sqlite = conn
        End Sub

        Public Overrides Sub Close()
            If _sqlite Is Nothing Then Return
            _sqlite.Dispose()
            _sqlite = Nothing
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                Close()
                _connectionString = ""
            End If
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>
        ''' The database file named by Data Source, with backslashes read as folder separators.
        ''' </summary>
        Public Overrides ReadOnly Property DataSource As String
            Get
                For Each part As String In _connectionString.Split(";"c)
                    Dim eq As Integer = part.IndexOf("="c)
                    If eq > 0 AndAlso String.Equals(part.Substring(0, eq).Trim(), "Data Source", StringComparison.OrdinalIgnoreCase) Then
                        Return part.Substring(eq + 1).Trim().Replace("\"c, Path.DirectorySeparatorChar)
                    End If
                Next
                Return ""
            End Get
        End Property

        ''' <summary>
        ''' GetSchema("Tables", {catalog, schema, table name, table type}).
        ''' </summary>
        Public Overrides Function GetSchema(ByVal collectionName As String, ByVal restrictionValues() As String) As DataTable
            If Not String.Equals(collectionName, "Tables", StringComparison.OrdinalIgnoreCase) Then Throw New NotSupportedException(collectionName)
            Return Tables(restrictionValues)
        End Function

        ''' <summary>
        ''' GetOleDbSchemaTable(OleDbSchemaGuid.Tables, {catalog, schema, table name, table type}).
        ''' </summary>
        Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions() As Object) As DataTable
            If schema <> OleDbSchemaGuid.Tables Then Throw New NotSupportedException(schema.ToString())
            Return Tables(restrictions)
        End Function

        ''' <summary>
        ''' One row per table (TABLE_TYPE 'TABLE') and per saved query (TABLE_TYPE 'VIEW'),
        ''' filtered by table name (index 2) and type (index 3) when given.
        ''' </summary>
        Private Function Tables(ByVal restrictions As IList) As DataTable
            If State <> ConnectionState.Open Then Throw New InvalidOperationException("Invalid operation. The connection is closed.")
            Dim name As Object = Nothing
            Dim type As Object = Nothing
            If restrictions IsNot Nothing AndAlso restrictions.Count > 2 Then name = restrictions(2)
            If restrictions IsNot Nothing AndAlso restrictions.Count > 3 Then type = restrictions(3)
            Dim result As New DataTable("Tables")
            result.Columns.Add("TABLE_CATALOG", GetType(String))
            result.Columns.Add("TABLE_SCHEMA", GetType(String))
            result.Columns.Add("TABLE_NAME", GetType(String))
            result.Columns.Add("TABLE_TYPE", GetType(String))
            Using cmd As SqliteCommand = _sqlite.CreateCommand()
                cmd.CommandText = "SELECT name, upper(type) FROM sqlite_master WHERE type IN ('table','view') AND name NOT LIKE 'sqlite!_%' ESCAPE '!'" &
                                  " AND (@name IS NULL OR name = @name COLLATE NOCASE) AND (@type IS NULL OR upper(type) = upper(@type)) ORDER BY name"
                cmd.Parameters.AddWithValue("@name", If(name, DBNull.Value))
                cmd.Parameters.AddWithValue("@type", If(type, DBNull.Value))
                Using rd As SqliteDataReader = cmd.ExecuteReader()
                    While rd.Read()
                        result.Rows.Add(DBNull.Value, DBNull.Value, rd.GetString(0), rd.GetString(1))
                    End While
                End Using
            End Using
            Return result
        End Function

        ''' <summary>
        ''' Runs the script on a new file beside the database and then gives it the database's
        ''' name, so that a failed script leaves no half-made database behind.
        ''' </summary>
        Private Shared Sub CreateFromScript(ByVal file As String, ByVal script As String)
            Dim temp As String = file & "." & Guid.NewGuid().ToString("N")
            Try
                Using conn As New SqliteConnection("Data Source=" & temp)
                    conn.Open()
                    Using cmd As SqliteCommand = conn.CreateCommand()
                        cmd.CommandText = IO.File.ReadAllText(script)
                        cmd.ExecuteNonQuery()
                    End Using
                End Using
                If Not IO.File.Exists(file) Then IO.File.Move(temp, file)
            Finally
                If IO.File.Exists(temp) Then IO.File.Delete(temp)
            End Try
        End Sub

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Throw New NotSupportedException()
            End Get
        End Property

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            Throw New NotSupportedException()
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand(Nothing, Me)
        End Function

    End Class

End Namespace
