Partial Public Class Gardezo_exporttxt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the list of columns to choose from with the headers of the grid the caller handed in.
    ''' </summary>
    Private Sub Gardezo_exporttxt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Export_advance()
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

End Class
