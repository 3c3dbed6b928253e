' Stands for System.Data.OleDb.OleDbCommand with the Jet OLE DB provider: the Jet SQL text is
' turned into SQLite SQL (JetSql) and run on the connection's SQLite file; the parameters are
' bound by position, as Jet binds them.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbCommand
        Inherits DbCommand

        Private _commandText As String = ""
        Private _connection As OleDbConnection
        Private ReadOnly _parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            Me.CommandText = cmdText
            _connection = connection
        End Sub

        Public Overrides Property CommandText As String
            Get
                Return _commandText
            End Get
            Set(ByVal value As String)
                _commandText = If(value, "")
            End Set
        End Property

        ''' <summary>
        ''' Only CommandType.Text is sent by the program.
        ''' </summary>
        Public Overrides Property CommandType As CommandType = CommandType.Text

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
            Set(ByVal value As DbConnection)
                _connection = CType(value, OleDbConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Public Overrides Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = ToSqlite("ExecuteNonQuery")
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>
        ''' The first column of the first row; Nothing when there is no row, DBNull.Value for NULL.
        ''' </summary>
        Public Overrides Function ExecuteScalar() As Object
            Using cmd As SqliteCommand = ToSqlite("ExecuteScalar")
                Return cmd.ExecuteScalar()
            End Using
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return CType(ExecuteDbDataReader(CommandBehavior.Default), OleDbDataReader)
        End Function

        ''' <summary>
        ''' Reads the whole result at once, so that the SQLite statement is finished before the
        ''' reader is handed out: a reader the caller leaves open holds no lock on the file.
        ''' Columns with a declared type keep it (DATETIME gives Date); others hold the values as
        ''' they come. A repeated column name gets a number, as Fill does (SSN, SSN1).
        ''' </summary>
        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Dim result As New DataTable
            Dim records As Integer
            Using cmd As SqliteCommand = ToSqlite("ExecuteReader")
                Using rd As SqliteDataReader = cmd.ExecuteReader()
                    For i As Integer = 0 To rd.FieldCount - 1
                        Dim name As String = rd.GetName(i)
                        Dim unique As String = name
                        Dim n As Integer = 0
                        While result.Columns.Contains(unique)
                            n += 1
                            unique = name & n
                        End While
                        If rd.GetDataTypeName(i) = "" Then
                            result.Columns.Add(unique, GetType(Object))
                        Else
                            result.Columns.Add(unique, rd.GetFieldType(i))
                        End If
                    Next
                    Dim values(rd.FieldCount - 1) As Object
                    While rd.Read()
                        rd.GetValues(values)
                        result.Rows.Add(values)
                    End While
                    records = rd.RecordsAffected
                End Using
            End Using
            result.AcceptChanges()
            Return New OleDbDataReader(result, records)
        End Function

        ''' <summary>
        ''' The SQLite command for this Jet statement, with the parameter values bound in order.
        ''' Values beyond the statement's placeholders are not used.
        ''' </summary>
        Private Function ToSqlite(ByVal method As String) As SqliteCommand
            If _connection Is Nothing OrElse _connection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException(method & " requires an open and available Connection. The connection's current state is closed.")
            End If
            Dim slots As Integer
            Dim sql As String = JetSql.Translate(_commandText, slots)
            If _parameters.Count < slots Then Throw New InvalidOperationException("No value given for one or more required parameters.")
            Dim cmd As SqliteCommand = _connection.Sqlite.CreateCommand()
            cmd.CommandText = sql
            For i As Integer = 0 To slots - 1
                cmd.Parameters.AddWithValue("@p" & i, JetSql.ToStored(_parameters(i).Value))
            Next
            Return cmd
        End Function

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Throw New NotSupportedException()
            End Get
        End Property

        Public Overrides Property CommandTimeout As Integer
            Get
                Throw New NotSupportedException()
            End Get
            Set(ByVal value As Integer)
                Throw New NotSupportedException()
            End Set
        End Property

        Public Overrides Property DesignTimeVisible As Boolean
            Get
                Throw New NotSupportedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotSupportedException()
            End Set
        End Property

        Public Overrides Property UpdatedRowSource As UpdateRowSource
            Get
                Throw New NotSupportedException()
            End Get
            Set(ByVal value As UpdateRowSource)
                Throw New NotSupportedException()
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Throw New NotSupportedException()
            End Get
            Set(ByVal value As DbTransaction)
                Throw New NotSupportedException()
            End Set
        End Property

        Public Overrides Sub Cancel()
            Throw New NotSupportedException()
        End Sub

        Public Overrides Sub Prepare()
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Throw New NotSupportedException()
        End Function

    End Class

End Namespace
