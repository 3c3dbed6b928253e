''' <summary>
''' Load copies TextShow into txtShow and TextHead into the title, so callers set both before
''' showing.
''' </summary>
Public Class Gardezo_Conn

    Public TextHead As String
    Public TextShow As String
    Private Sub Gardezo_Conn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtShow.Text = TextShow
        Me.Text = TextHead
    End Sub
End Class
