' Declares two serializable classes: formulaCl, which is empty, and basicFormat, whose public
' string fields hold format settings with defaults.
Imports System.Math
Imports System.Char
<Serializable()> _
Public Class formulaCl
End Class
<Serializable()> _
Public Class basicFormat
    ''' <summary>
    ''' Fields that hold .NET number and date patterns default to those patterns, such as day-first
    ''' dd/MM/yyyy; all other fields default to the text "0".
    ''' </summary>
    Public _TypeFormat As String = "0"
    Public _NumFormat As String = "00000"
    Public _DateTimeFormat As String = "dd/MM/yyyy HH:mm"
    Public _extractFormat As String = "0"
    Public _DateFormat As String = "dd/MM/yyyy"
    Public _TimeFormat As String = "HH:mm"
    Public _FFormat As String = "0"
    Public _Chboxfont As String = "0"
    Public _TxtChboxfont As String = "0"
    Public _Chboxmidle As String = "0"
    Public _Csingle1 As String = "0"
    Public _Csingle2 As String = "0"
    Public _TxtChboxmidle As String = "0"
    Public _Chboxback As String = "0"
    Public _TxtChboxback As String = "0"
End Class
