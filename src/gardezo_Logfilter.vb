Public Class gardezo_Logfilter
    ''' <summary>
    ''' The date range read by frm_Main after the dialog closes. Both are set only by OK: FStart is
    ''' the first day at 00:00:00 and FStop the last day at 23:59:59. After Cancel they keep the
    ''' Date default.
    ''' </summary>
    Public FStart As Date
    Public FStop As Date

    Private Sub MenuText()
        Me.Text = m455 & "(ALL)"
        Label1.Text = m156 & " :"
        Label2.Text = m112 & " :"
        Button1.Text = m217
        Button2.Text = m218
    End Sub

    Private Sub gardezo_Logfilter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            MenuText()
        Catch ex As Exception

        End Try
        DateTimePicker1.Value = Date.Today
        DateTimePicker2.Value = Date.Today
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        FStart = DateTimePicker1.Value.Date
        FStop = DateTimePicker2.Value.Date.AddDays(1).AddSeconds(-1)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
