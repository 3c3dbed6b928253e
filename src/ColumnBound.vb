''' <summary>
''' Holds one column's left edge, width and page number, and checks each value as it is set. Left
''' and Width accept zero or more and throw ArgumentException below zero. Page must be at least 1
''' and starts at 1. ColumnBounds.Add overwrites Page with the collection's current page, so a Page
''' set beforehand does not last.
''' </summary>
Public Class ColumnBound
    ' Left of column
    Public Property Left() As Double
        Get
            Return _Left
        End Get
        Set(ByVal Value As Double)
            If Value < 0 Then Throw New ArgumentException("Left must be greater than zero")
            _Left = Value
        End Set
    End Property
    Public Property Width() As Double
        Get
            Return _Width
        End Get
        Set(ByVal Value As Double)
            If Value < 0 Then Throw New ArgumentException("Width must be greater than zero")
            _Width = Value
        End Set
    End Property
    Public Property Page() As Integer
        Get
            Return _Page
        End Get
        Set(ByVal Value As Integer)
            If Value < 1 Then Throw New ArgumentOutOfRangeException("Page", "Must be greater than zero")
            _Page = Value
        End Set
    End Property

    ' Namely the one the ColumnBound will exist on when added to the ColumnBounds collection
    Private _Page As Integer = 1

    Private _Left As Double
    Private _Width As Double
End Class
