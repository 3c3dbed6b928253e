''' <summary>
''' Lazily creates one shared NetworkingClass and returns it, so every caller uses the same
''' connection.
''' </summary>
Module NetworkingModule

    Private NetClassInstance As NetworkingClass

    Public Function GetNetworkingClassInstance() As NetworkingClass
        If NetClassInstance Is Nothing Then
            NetClassInstance = New NetworkingClass
        End If
        GetNetworkingClassInstance = NetClassInstance
    End Function

End Module
