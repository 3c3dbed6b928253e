''' <summary>
''' On load, puts the string returned by EncryMB into TextBox1 for display.
''' </summary>
Public Class Gardezo_AcSQL
    Private Sub Gardezo_AcSQL_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = EncryMB()
    End Sub

End Class
