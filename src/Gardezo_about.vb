''' <summary>
''' Help > About: shows the name, version, copyright and description the program's assembly
''' carries (My.Application.Info).
''' </summary>
Public Class Gardezo_about
    Private Sub Gardezo_about_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = m32
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            ' ProductName is empty when the assembly has no product attribute; Title then falls
            ' back to the assembly name.
            If My.Application.Info.ProductName <> "" Then
                lblname.Text = My.Application.Info.ProductName
            Else
                lblname.Text = My.Application.Info.Title
            End If
            lblversion.Text = "Version " & My.Application.Info.Version.ToString
            lblcopyright.Text = My.Application.Info.Copyright
            lbldescription.Text = My.Application.Info.Description
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    Private Sub btok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btok.Click
        Close()
    End Sub
End Class
