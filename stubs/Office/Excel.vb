' Stands for Microsoft Excel driven through its automation interface
' (Microsoft.Office.Interop.Excel). Excel is a host program and is not rebuilt: a workbook keeps
' the cells the program gives it and SaveAs writes them to the named file as tab-separated text,
' one line per row in row order; Workbooks.Open reads such a file back.
Imports System.IO
Imports System.Text

Namespace Global.Microsoft.Office.Interop.Excel

    Public Class Application

        Private ReadOnly _workbooks As Workbooks

        Public Sub New()
            _workbooks = New Workbooks
        End Sub

        Public ReadOnly Property Workbooks() As Workbooks
            Get
                Return _workbooks
            End Get
        End Property

        ''' <summary>
        ''' The cells of the active workbook's sheet; Cells(row, column) is one cell, counted from 1.
        ''' </summary>
        Public ReadOnly Property Cells() As Range
            Get
                Return _workbooks.ActiveWorkbook.ActiveSheet.Cells
            End Get
        End Property

        Public Property Visible As Boolean

        Public Property DisplayAlerts As Boolean

        ''' <summary>
        ''' No Excel process runs beside the program, so quitting leaves nothing to close.
        ''' </summary>
        Public Sub Quit()
        End Sub

    End Class

    Public Class Workbooks

        Private ReadOnly _items As New List(Of Workbook)

        Friend Sub New()
        End Sub

        ''' <summary>
        ''' A new workbook with one empty sheet; it becomes the active workbook.
        ''' </summary>
        Public Function Add(Optional ByVal Template As Object = Nothing) As Workbook
            Dim book As New Workbook
            _items.Add(book)
            Return book
        End Function

        ''' <summary>
        ''' Reads a tab-separated file, as SaveAs writes it, into a new active workbook.
        ''' </summary>
        Public Function Open(ByVal Filename As String) As Workbook
            Dim book As Workbook = Add()
            book.ActiveSheet.ReadDelimited(File.ReadAllText(Filename, Encoding.UTF8))
            Return book
        End Function

        Friend ReadOnly Property ActiveWorkbook() As Workbook
            Get
                Return _items(_items.Count - 1)
            End Get
        End Property

    End Class

    Public Class Workbook

        Private ReadOnly _sheet As New Worksheet

        Friend Sub New()
        End Sub

        Public ReadOnly Property ActiveSheet() As Worksheet
            Get
                Return _sheet
            End Get
        End Property

        ''' <summary>
        ''' Writes the sheet to Filename as tab-separated text (UTF-8), whatever its extension.
        ''' </summary>
        Public Sub SaveAs(ByVal Filename As String)
            File.WriteAllText(Filename, _sheet.ToDelimited(), New UTF8Encoding(True))
        End Sub

    End Class

    Public Class Worksheet

        Private ReadOnly _values As New Dictionary(Of Point, Object)
        Private ReadOnly _formats As New Dictionary(Of Point, Object)
        Private ReadOnly _cells As Range
        Private ReadOnly _columns As Range

        Friend Sub New()
            _cells = New Range(Me, 1, 1)
            _columns = New Range(Me, 1, 1)
        End Sub

        Public ReadOnly Property Cells() As Range
            Get
                Return _cells
            End Get
        End Property

        Public ReadOnly Property Columns() As Range
            Get
                Return _columns
            End Get
        End Property

        Friend Property Value(ByVal row As Integer, ByVal column As Integer) As Object
            Get
                Dim v As Object = Nothing
                _values.TryGetValue(New Point(column, row), v)
                Return v
            End Get
            Set(ByVal v As Object)
                _values(New Point(column, row)) = v
            End Set
        End Property

        Friend Property NumberFormat(ByVal row As Integer, ByVal column As Integer) As Object
            Get
                Dim f As Object = Nothing
                _formats.TryGetValue(New Point(column, row), f)
                Return f
            End Get
            Set(ByVal f As Object)
                _formats(New Point(column, row)) = f
            End Set
        End Property

        ''' <summary>
        ''' Rows 1 to the last used row, columns 1 to the last used column; an empty cell gives an
        ''' empty field. A field holding a tab, a line break or a quote is quoted, its quotes doubled.
        ''' </summary>
        Friend Function ToDelimited() As String
            Dim lastRow As Integer = 0
            Dim lastCol As Integer = 0
            For Each p As Point In _values.Keys
                lastRow = Math.Max(lastRow, p.Y)
                lastCol = Math.Max(lastCol, p.X)
            Next
            Dim sb As New StringBuilder
            For r As Integer = 1 To lastRow
                For c As Integer = 1 To lastCol
                    If c > 1 Then
                        sb.Append(vbTab)
                    End If
                    Dim text As String = Convert.ToString(Value(r, c))
                    If text.IndexOfAny(New Char() {ControlChars.Tab, ControlChars.Cr, ControlChars.Lf, """"c}) >= 0 Then
                        text = """" & text.Replace("""", """""") & """"
                    End If
                    sb.Append(text)
                Next
                sb.Append(vbCrLf)
            Next
            Return sb.ToString
        End Function

        ''' <summary>
        ''' Fills the cells from text written by ToDelimited.
        ''' </summary>
        Friend Sub ReadDelimited(ByVal text As String)
            Dim row As Integer = 1
            Dim col As Integer = 1
            Dim field As New StringBuilder
            Dim i As Integer = 0
            Do While i < text.Length
                Dim ch As Char = text(i)
                If ch = """"c AndAlso field.Length = 0 Then
                    i += 1
                    Do While i < text.Length
                        If text(i) = """"c Then
                            If i + 1 < text.Length AndAlso text(i + 1) = """"c Then
                                field.Append(""""c)
                                i += 1
                            Else
                                Exit Do
                            End If
                        Else
                            field.Append(text(i))
                        End If
                        i += 1
                    Loop
                ElseIf ch = ControlChars.Tab Then
                    If field.Length > 0 Then
                        Value(row, col) = field.ToString
                    End If
                    field.Length = 0
                    col += 1
                ElseIf ch = ControlChars.Cr OrElse ch = ControlChars.Lf Then
                    If field.Length > 0 Then
                        Value(row, col) = field.ToString
                    End If
                    field.Length = 0
                    If ch = ControlChars.Cr AndAlso i + 1 < text.Length AndAlso text(i + 1) = ControlChars.Lf Then
                        i += 1
                    End If
                    row += 1
                    col = 1
                Else
                    field.Append(ch)
                End If
                i += 1
            Loop
            If field.Length > 0 Then
                Value(row, col) = field.ToString
            End If
        End Sub

    End Class

    ''' <summary>
    ''' Cells of a sheet counted from a first cell: Item(row, column) is the cell that many rows
    ''' and columns on (Item(1, 1) is the first cell itself). Setting Item stores a value there.
    ''' </summary>
    Public Class Range

        Private ReadOnly _sheet As Worksheet
        Private ReadOnly _row As Integer
        Private ReadOnly _column As Integer

        Friend Sub New(ByVal sheet As Worksheet, ByVal row As Integer, ByVal column As Integer)
            _sheet = sheet
            _row = row
            _column = column
        End Sub

        Default Public Property Item(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer) As Object
            Get
                Return New Range(_sheet, _row + RowIndex - 1, _column + ColumnIndex - 1)
            End Get
            Set(ByVal value As Object)
                _sheet.Value(_row + RowIndex - 1, _column + ColumnIndex - 1) = value
            End Set
        End Property

        ''' <summary>
        ''' The number format of the first cell ("@" is text). It is kept with the cell; the
        ''' delimited text writes every value as its text either way.
        ''' </summary>
        Public Property NumberFormat() As Object
            Get
                Return _sheet.NumberFormat(_row, _column)
            End Get
            Set(ByVal value As Object)
                _sheet.NumberFormat(_row, _column) = value
            End Set
        End Property

        ''' <summary>
        ''' Delimited text has no column widths, so there is nothing to fit.
        ''' </summary>
        Public Sub AutoFit()
        End Sub

    End Class

End Namespace
