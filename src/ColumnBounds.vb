Imports System.Collections
Imports System.Windows.Forms
Public Class ColumnBounds
    Inherits ArrayList

    Public Shadows Function Add(ByVal ColumnBound As ColumnBound) As Integer
        ' Widens RightExtents to this column's right edge when it reaches past the widest so far,
        ' e.g. Left 10 and Width 5 against extents 12 gives 15.
        If ColumnBound.Left + ColumnBound.Width > _RightExtents Then _RightExtents = ColumnBound.Left + ColumnBound.Width
        ' Overwrites any Page set by the caller.
        ColumnBound.Page = _CurrentPage
        Return MyBase.Add(ColumnBound)
    End Function
    Public Shadows Sub Clear()
        _CurrentPage = 1
        _RightExtents = 0.0
        MyBase.Clear()
    End Sub
    ''' <summary>
    ''' Opens a new page: later columns get the next number, and extents restart from zero, covering
    ''' only this page.
    ''' </summary>
    Public Sub NextPage()
        _CurrentPage = _CurrentPage + 1
        _RightExtents = 0
    End Sub
    ''' <summary>
    ''' Equals the page counter, which only NextPage raises and Clear resets.
    ''' </summary>
    Friend ReadOnly Property TotalPages() As Integer
        Get
            Return _CurrentPage
        End Get
    End Property
    Default Public Shadows Property Item(ByVal Index As Integer) As ColumnBound
        Get
            Return CType(MyBase.Item(Index), ColumnBound)
        End Get
        Set(ByVal Value As ColumnBound)
            MyBase.Item(Index) = Value
        End Set
    End Property
    Public ReadOnly Property RightExtents() As Double
        Get
            Return _RightExtents
        End Get
    End Property

    Private _CurrentPage As Integer = 1
    Private _RightExtents As Double

End Class
