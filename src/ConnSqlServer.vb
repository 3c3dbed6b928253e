' Wraps one SQL Server connection configured through public fields. Set the server, database,
' Authen and, for SQL logins, the credentials, then call CreateConn. Each query method runs the
' text in strQuery against ObjConn, optionally binding parameters from an Extra. DestroyConn
' releases the connection.
Imports System.Data.SqlClient
Public Class ConnSqlServer
    Public Const AUTHEN_WINDOW As Integer = 0
    Public Const AUTHEN_SQLSERVER As Integer = 1
    Public Active As Boolean = False
    Public ServerName As String
    Public UserName As String
    Public PassWord As String
    Public DBName As String
    Public Authen As Integer
    Public strQuery As String
    Public ObjConn As New SqlConnection
    Public ObjCmm As SqlCommand
    ''' <summary>
    ''' Each Item entry becomes a parameter named by its key. It is typed Image when WithArray or
    ''' WithByte is set and DateTime when WithDatetime is set. With no flag set, no parameters are
    ''' added. Item starts as Nothing and must be assigned before use.
    ''' </summary>
    Public Class Extra
        Public WithByte As Boolean = False
        Public WithArray As Boolean = False
        Public WithDatetime As Boolean = False
        Public Item As Dictionary(Of String, Object)
    End Class
    ''' <summary>
    ''' Disposes any previous connection, builds a connection string from Authen, and opens it. Any
    ''' exception yields False with no detail kept.
    ''' </summary>
    Public Function CreateConn() As Boolean
        Try
            If ObjConn IsNot Nothing Then ObjConn.Dispose()
            ObjConn = New SqlConnection
            ' An Authen value other than the two constants leaves ConnectionString empty, so Open
            ' throws and the function returns False.
            Select Case Authen
                Case AUTHEN_WINDOW
                    ObjConn.ConnectionString = (String.Format("Server={0};Integrated Security=SSPI;Database={1};Max Pool Size=400;Connect Timeout=20;", _
                                                             ServerName, DBName))
                Case AUTHEN_SQLSERVER
                    ObjConn.ConnectionString = (String.Format("Server={0};UID={1};PASSWORD={2};Database={3};Max Pool Size=400;Connect Timeout=20;", _
                                                             ServerName, UserName, PassWord, DBName))
            End Select
            ObjConn.Open()
            Return True
        Catch ex As Exception

        End Try
        Return False
    End Function
    ''' <summary>
    ''' With no Extra, the adapter fills the table and opens and closes ObjConn itself if it is
    ''' closed.
    ''' </summary>
    Public Function GetData(Optional ex As Extra = Nothing) As DataTable
        Dim dt As New DataTable
        If ex IsNot Nothing Then
            Dim adt As New SqlDataAdapter
            Dim cmd As New SqlCommand(strQuery, ObjConn)
            With cmd
                For Each item In ex.Item
                    If ex.WithArray Then .Parameters.Add(item.Key, SqlDbType.Image).Value = item.Value
                    If ex.WithByte Then .Parameters.Add(item.Key, SqlDbType.Image).Value = item.Value
                    If ex.WithDatetime Then .Parameters.Add(item.Key, SqlDbType.DateTime).Value = item.Value
                Next
            End With
            adt.SelectCommand = cmd
            adt.Fill(dt)
        Else
            With New SqlDataAdapter(strQuery, ObjConn)
                .Fill(dt)
            End With
        End If
        Return dt
    End Function
    ''' <summary>
    ''' With an Extra, tbName and ExDataset are ignored. Without one, tbName names the filled table,
    ''' and a supplied ExDataset receives the rows while the returned DataSet stays empty.
    ''' </summary>
    Public Function GetDataDS(Optional ex As Extra = Nothing _
                            , Optional tbName As String = "" _
                            , Optional ByRef ExDataset As DataSet = Nothing) As DataSet
        Dim dt As New DataSet()
        If ex IsNot Nothing Then
            Dim adt As New SqlDataAdapter()
            Dim cmd As New SqlCommand(strQuery, ObjConn)
            With cmd
                For Each item In ex.Item
                    If ex.WithArray Then .Parameters.Add(item.Key, SqlDbType.Image).Value = item.Value
                    If ex.WithByte Then .Parameters.Add(item.Key, SqlDbType.Image).Value = item.Value
                    If ex.WithDatetime Then .Parameters.Add(item.Key, SqlDbType.DateTime).Value = item.Value
                Next
            End With
            adt.SelectCommand = cmd
            adt.Fill(dt)
        Else
            With New SqlDataAdapter(strQuery, ObjConn)
                If Not String.IsNullOrEmpty(tbName) Then
                    If ExDataset Is Nothing Then .Fill(dt, tbName)
                    If ExDataset IsNot Nothing Then .Fill(ExDataset, tbName)
                Else
                    If ExDataset Is Nothing Then .Fill(dt)
                    If ExDataset IsNot Nothing Then .Fill(ExDataset)
                End If
            End With
        End If
        Return dt
    End Function

    ''' <summary>
    ''' Returns the first column of the first row, or Nothing when no rows come back. ObjConn must
    ''' already be open.
    ''' </summary>
    Public Function GetValue(Optional obj As Extra = Nothing) As Object
        Dim result As Object
        With New SqlCommand(strQuery, ObjConn)
            If obj IsNot Nothing Then
                For Each item In obj.Item
                    If obj.WithArray Then .Parameters.Add(item.Key, SqlDbType.Image).Value = item.Value
                    If obj.WithByte Then .Parameters.Add(item.Key, SqlDbType.Image).Value = item.Value
                    If obj.WithDatetime Then .Parameters.Add(item.Key, SqlDbType.DateTime).Value = item.Value
                Next
            End If
            result = .ExecuteScalar()
        End With
        Return result
    End Function
    ''' <summary>
    ''' Returns True only when at least one row was affected. Zero rows or -1, as DDL reports, give
    ''' False.
    ''' </summary>
    Public Function SetValue(Optional ex As Extra = Nothing) As Boolean
        With New SqlCommand(strQuery, ObjConn)
            If ex IsNot Nothing Then
                For Each item In ex.Item
                    If ex.WithArray Then .Parameters.Add(item.Key, SqlDbType.Image).Value = item.Value
                    If ex.WithByte Then .Parameters.Add(item.Key, SqlDbType.Image).Value = item.Value
                    If ex.WithDatetime Then .Parameters.Add(item.Key, SqlDbType.DateTime).Value = item.Value
                Next
            End If
            Return .ExecuteNonQuery > 0
        End With
    End Function
    ''' <summary>
    ''' CreateConn must run again before any further query.
    ''' </summary>
    Public Sub DestroyConn()
        ObjConn.Close()
        ObjConn.Dispose()
    End Sub
End Class
