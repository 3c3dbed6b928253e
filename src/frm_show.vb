Public Class frm_show
    ''' <summary>
    ''' True once the splash has run its time and closed itself. MenuText goes on to the login only
    ''' when this is True.
    ''' </summary>
    Public _showfrom As Boolean = False

    Private Sub frm_show_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = HeaderMsg
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        _showfrom = True
        Close()
    End Sub
End Class
