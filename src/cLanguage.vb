''' <summary>
''' Branches on a language code of "TH", "EN" or "JA" and, under "TH", on a text key, catching and
''' discarding any exception.
''' </summary>
Public Class cLanguage
    Public Function TLanguage(ByVal sLang As String, ByVal sT As String) As Object
        Try
            Select Case sLang
                Case "TH"
                    Select Case sT
                        Case "s"
                    End Select
                Case "EN"
                Case "JA"
            End Select
        Catch ex As Exception

        End Try
    End Function
End Class
