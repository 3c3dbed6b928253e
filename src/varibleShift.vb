''' <summary>
''' Holds shift time values as public module strings shared program-wide.
''' </summary>
Module varibleShift
    Public TidTime As String
    Public TstartTime As String
    Public TstopTime As String
    Public TrelaxTime As String
    Public TdayTime As String
End Module
