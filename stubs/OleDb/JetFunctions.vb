' Stands for the Jet expression functions the program's SQL calls (INT, CLng, SWITCH, DateValue),
' given to SQLite as functions of the same names through Mono.Data.Sqlite.
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Module JetFunctions

        Private _registered As Boolean

        ''' <summary>
        ''' Makes the functions known to every SQLite connection opened after this call.
        ''' </summary>
        Friend Sub Register()
            If _registered Then Return
            SqliteFunction.RegisterFunction(GetType(JetInt))
            SqliteFunction.RegisterFunction(GetType(JetCLng))
            SqliteFunction.RegisterFunction(GetType(JetSwitch))
            SqliteFunction.RegisterFunction(GetType(JetDateValue))
            _registered = True
        End Sub

        ''' <summary>
        ''' A number or numeric text as Double; Nothing for NULL and for anything else (the
        ''' functions answer NULL then: an exception must not cross SQLite's native call).
        ''' </summary>
        Friend Function ToNumber(ByVal value As Object) As Double?
            If value Is Nothing OrElse value Is DBNull.Value OrElse TypeOf value Is Byte() Then Return Nothing
            Dim d As Double
            If Double.TryParse(Convert.ToString(value, CultureInfo.InvariantCulture), NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return d
            Return Nothing
        End Function

    End Module

    ''' <summary>
    ''' INT(x): the largest whole number not above x.
    ''' </summary>
    <SqliteFunction(Name:="INT", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetInt
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim d As Double? = ToNumber(args(0))
            If d Is Nothing Then Return DBNull.Value
            Return Math.Floor(d.Value)
        End Function
    End Class

    ''' <summary>
    ''' CLng(x): x rounded to a whole number, halves to even.
    ''' </summary>
    <SqliteFunction(Name:="CLNG", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetCLng
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim d As Double? = ToNumber(args(0))
            If d Is Nothing Then Return DBNull.Value
            Return Math.Round(d.Value, MidpointRounding.ToEven)
        End Function
    End Class

    ''' <summary>
    ''' SWITCH(condition1, value1, condition2, value2, …): the value after the first true
    ''' condition, NULL when none is true.
    ''' </summary>
    <SqliteFunction(Name:="SWITCH", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class JetSwitch
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            For k As Integer = 0 To args.Length - 2 Step 2
                Dim condition As Double? = ToNumber(args(k))
                If condition IsNot Nothing AndAlso condition.Value <> 0 Then Return args(k + 1)
            Next
            Return DBNull.Value
        End Function
    End Class

    ''' <summary>
    ''' DateValue(x): the date part of x, in the stored date form.
    ''' </summary>
    <SqliteFunction(Name:="DATEVALUE", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetDateValue
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim d As Date
            If args(0) Is Nothing OrElse Not Date.TryParse(Convert.ToString(args(0), CultureInfo.InvariantCulture), CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return DBNull.Value
            Return d.Date.ToString(JetSql.StoredDateFormat, CultureInfo.InvariantCulture)
        End Function
    End Class

End Namespace
