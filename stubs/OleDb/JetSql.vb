' Stands for the Jet SQL dialect of the Jet OLE DB provider (System.Data.OleDb over
' Microsoft.Jet.OLEDB.4.0): turns the Jet syntax the program sends into SQLite syntax, and turns
' bound values into the forms the SQLite file stores. Dates are kept as text
' 'yyyy-MM-dd HH:mm:ss' (time-only values on 1899-12-30, as Jet keeps them), so that text
' comparison is date order.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Global.System.Data.OleDb

    Friend Module JetSql

        Friend Const StoredDateFormat As String = "yyyy-MM-dd HH:mm:ss"

        ' #m/d/y#, #d/m/y# (when the month would be above 12) and #y/m/d#, with an optional time
        ' H:mm or H:mm:ss.
        Private ReadOnly DateLiteral As New Regex("\G#\s*(\d{1,4})[/.\-](\d{1,2})[/.\-](\d{1,4})(?:\s+(\d{1,2}):(\d{1,2})(?::(\d{1,2}))?)?\s*#")
        Private ReadOnly NestedSubquery As New Regex("\G\(\s*(\()\s*SELECT\b", RegexOptions.IgnoreCase)
        Private ReadOnly EndsWithIn As New Regex("\bIN\s*$", RegexOptions.IgnoreCase)

        ''' <summary>
        ''' Returns the SQLite text of a Jet statement. Each ? and each distinct @name becomes a
        ''' placeholder @p0, @p1 … in order of first appearance, as Jet binds by position;
        ''' slotCount is how many values the statement takes.
        ''' </summary>
        Friend Function Translate(ByVal sql As String, ByRef slotCount As Integer) As String
            Dim sb As New StringBuilder(sql.Length + 16)
            Dim named As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
            Dim dropped As New HashSet(Of Integer)
            slotCount = 0
            Dim i As Integer = 0
            While i < sql.Length
                Dim c As Char = sql(i)
                If dropped.Contains(i) Then
                    i += 1
                    Continue While
                End If
                Select Case c
                    Case "'"c, "["c
                        Dim after As Integer = EndOfQuoted(sql, i)
                        sb.Append(sql, i, after - i)
                        i = after
                    Case "#"c
                        Dim m As Match = DateLiteral.Match(sql, i)
                        If m.Success Then
                            sb.Append("'").Append(JetDate(m).ToString(StoredDateFormat, CultureInfo.InvariantCulture)).Append("'")
                            i += m.Length
                        Else
                            sb.Append(c)
                            i += 1
                        End If
                    Case "?"c
                        sb.Append("@p").Append(slotCount)
                        slotCount += 1
                        i += 1
                    Case "@"c
                        Dim j As Integer = i + 1
                        While j < sql.Length AndAlso IsNameChar(sql(j))
                            j += 1
                        End While
                        Dim name As String = sql.Substring(i, j - i)
                        If Not named.ContainsKey(name) Then
                            named.Add(name, slotCount)
                            slotCount += 1
                        End If
                        sb.Append("@p").Append(named(name))
                        i = j
                    Case "("c
                        ' IN ((SELECT …)): SQLite would read the inner parentheses as a single
                        ' value, so the inner pair is left out.
                        Dim m As Match = NestedSubquery.Match(sql, i)
                        If m.Success AndAlso EndsWithIn.IsMatch(sb.ToString()) Then
                            Dim inner As Integer = m.Groups(1).Index
                            Dim close As Integer = EndOfQuoted(sql, inner) - 1
                            Dim k As Integer = close + 1
                            While k < sql.Length AndAlso Char.IsWhiteSpace(sql(k))
                                k += 1
                            End While
                            If sql(close) = ")"c AndAlso k < sql.Length AndAlso sql(k) = ")"c Then
                                dropped.Add(inner)
                                dropped.Add(close)
                            End If
                        End If
                        sb.Append(c)
                        i += 1
                    Case Else
                        If Char.IsDigit(c) AndAlso (i = 0 OrElse Not IsNameChar(sql(i - 1))) Then
                            ' A number glued to the next word (5And) gets a space after it.
                            Dim j As Integer = i
                            While j < sql.Length AndAlso (Char.IsDigit(sql(j)) OrElse sql(j) = "."c)
                                j += 1
                            End While
                            sb.Append(sql, i, j - i)
                            If j < sql.Length AndAlso Char.IsLetter(sql(j)) Then sb.Append(" ")
                            i = j
                        Else
                            sb.Append(c)
                            i += 1
                        End If
                End Select
            End While
            Return sb.ToString()
        End Function

        ''' <summary>
        ''' The value as it is bound to SQLite: dates as stored text, Nothing as NULL.
        ''' </summary>
        Friend Function ToStored(ByVal value As Object) As Object
            If value Is Nothing Then Return DBNull.Value
            If TypeOf value Is Date Then Return CDate(value).ToString(StoredDateFormat, CultureInfo.InvariantCulture)
            Return value
        End Function

        Private Function JetDate(ByVal m As Match) As Date
            Dim a As Integer = CInt(m.Groups(1).Value)
            Dim b As Integer = CInt(m.Groups(2).Value)
            Dim c As Integer = CInt(m.Groups(3).Value)
            Dim year, month, day As Integer
            If m.Groups(1).Value.Length > 2 Then
                year = a : month = b : day = c
            ElseIf a > 12 Then
                day = a : month = b : year = c
            Else
                month = a : day = b : year = c
            End If
            Dim hour, minute, second As Integer
            If m.Groups(4).Success Then hour = CInt(m.Groups(4).Value)
            If m.Groups(5).Success Then minute = CInt(m.Groups(5).Value)
            If m.Groups(6).Success Then second = CInt(m.Groups(6).Value)
            Return New Date(year, month, day, hour, minute, second)
        End Function

        ''' <summary>
        ''' For a quote, bracket or parenthesis at start, the index just past its closing
        ''' partner, or the end of the text when there is none.
        ''' </summary>
        Private Function EndOfQuoted(ByVal sql As String, ByVal start As Integer) As Integer
            Dim open As Char = sql(start)
            Dim j As Integer = start + 1
            Select Case open
                Case "'"c
                    While j < sql.Length
                        If sql(j) = "'"c Then
                            If j + 1 < sql.Length AndAlso sql(j + 1) = "'"c Then
                                j += 2
                                Continue While
                            End If
                            Return j + 1
                        End If
                        j += 1
                    End While
                Case "["c
                    While j < sql.Length
                        If sql(j) = "]"c Then Return j + 1
                        j += 1
                    End While
                Case "("c
                    Dim depth As Integer = 1
                    While j < sql.Length
                        Select Case sql(j)
                            Case "'"c, "["c
                                j = EndOfQuoted(sql, j)
                                Continue While
                            Case "("c
                                depth += 1
                            Case ")"c
                                depth -= 1
                                If depth = 0 Then Return j + 1
                        End Select
                        j += 1
                    End While
            End Select
            Return sql.Length
        End Function

        Private Function IsNameChar(ByVal c As Char) As Boolean
            Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "$"c
        End Function

    End Module

End Namespace
