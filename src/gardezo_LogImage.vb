Public Class gardezo_LogImage
    ''' <summary>
    ''' Filled by frm_Main.DowLogImage: column 0 is the log entry text, column 1 the MemoryStream of
    ''' its image. Rows are filled from 0 in download order; rows after the last download stay
    ''' Nothing.
    ''' </summary>
    Public arrImage As Object(,)
    ''' <summary>
    ''' Number of rows to look at, from 0.
    ''' </summary>
    Public CountArr As Integer
    ' Row of arrImage behind each ListBox1 entry.
    Private RowImage As New List(Of Integer)

    Private Sub gardezo_LogImage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ListBox1.Items.Clear()
            RowImage.Clear()
            For i As Integer = 0 To CountArr - 1
                If Not arrImage(i, 0) Is Nothing And Not arrImage(i, 1) Is Nothing Then
                    ListBox1.Items.Add(arrImage(i, 0).ToString)
                    RowImage.Add(i)
                End If
            Next
            If ListBox1.Items.Count > 0 Then ListBox1.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Try
            If ListBox1.SelectedIndex < 0 Then Exit Sub
            Dim streamImage As IO.MemoryStream = arrImage(RowImage(ListBox1.SelectedIndex), 1)
            streamImage.Position = 0
            PictureBox1.Image = Image.FromStream(streamImage)
        Catch ex As Exception
            PictureBox1.Image = Nothing
        End Try
    End Sub
End Class
