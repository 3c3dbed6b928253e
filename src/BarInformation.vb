''' <summary>
''' Holds one bar to draw: its row label, start and end times, normal and hover colours, and an
''' index. The constructor sets all of them together, and each can be changed later through its
''' public property.
''' </summary>
Public Class BarInformation
    Public Property RowText As String
    Public Property FromTime As DateTime
    Public Property ToTime As DateTime
    Public Property Color As Color
    Public Property HoverColor As Color
    Public Property Index As Integer

    Public Sub New(ByVal rowText As String, ByVal fromTime As DateTime, _
        ByVal totime As DateTime, ByVal color As Color, ByVal hoverColor As Color, ByVal index As Integer)
        Me.RowText = rowText
        Me.FromTime = fromTime
        Me.ToTime = totime
        Me.Color = color
        Me.HoverColor = hoverColor
        Me.Index = index
    End Sub
End Class
