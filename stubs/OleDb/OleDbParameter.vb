' Stands for System.Data.OleDb.OleDbParameter and OleDbParameterCollection with the Jet OLE DB
' provider: Jet binds the values by their order in the collection, so the names are kept but not
' matched against the statement.
Namespace Global.System.Data.OleDb

    Public Class OleDbParameter

        Public Property ParameterName As String
        Public Property Value As Object

        Friend Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            Me.Value = value
        End Sub

    End Class

    Public Class OleDbParameterCollection

        Private ReadOnly _items As New List(Of OleDbParameter)

        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As OleDbParameter
            Get
                Return _items(index)
            End Get
        End Property

        ''' <summary>
        ''' Adds a parameter of the given type with no value yet; the value set on it decides how
        ''' it is bound.
        ''' </summary>
        Public Function Add(ByVal parameterName As String, ByVal oleDbType As OleDbType) As OleDbParameter
            Return AddWithValue(parameterName, Nothing)
        End Function

        ''' <summary>
        ''' The obsolete Add(name, value), which Add(name, SqlDbType.X) also binds to: the SqlDbType
        ''' value is only a first value, replaced by the caller's .Value.
        ''' </summary>
        Public Function Add(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Return AddWithValue(parameterName, value)
        End Function

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Dim p As New OleDbParameter(parameterName, value)
            _items.Add(p)
            Return p
        End Function

    End Class

End Namespace
