' Stands for WMI (System.Management), a Windows host that can't be had here: answers the program's
' one query, "Select * From Win32_BaseBoard", with this machine's board serial number from
' /sys/class/dmi/id/board_serial (empty where the machine gives none). Any other class has no
' objects.
Namespace Global.System.Management

    Public Class ManagementObjectSearcher

        Private ReadOnly _query As String

        Public Sub New(ByVal queryString As String)
            _query = queryString
        End Sub

        Public Function [Get]() As List(Of ManagementObject)
            Dim found As New List(Of ManagementObject)
            If _query.Trim.EndsWith("From Win32_BaseBoard", StringComparison.OrdinalIgnoreCase) Then
                Dim serial As String = ""
                Try
                    serial = IO.File.ReadAllText("/sys/class/dmi/id/board_serial").Trim
                Catch ex As Exception
                End Try
                Dim board As New ManagementObject
                board._properties("SerialNumber") = serial
                found.Add(board)
            End If
            Return found
        End Function

    End Class

    Public Class ManagementObject

        Friend ReadOnly _properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                Return _properties(propertyName)
            End Get
        End Property

    End Class

End Namespace
