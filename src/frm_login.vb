Public Class frm_login
    ''' <summary>
    ''' True after a user and password that match a ULogin row; False when the user goes on as a
    ''' guest. Both ways close the form with DialogResult OK.
    ''' </summary>
    Public Pass As Boolean = False

    Private Sub frm_login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = txtLogin
            Label1.Text = m190
            Label2.Text = m191
            btok.Text = txtLogin
            btguest.Text = txtGuest
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Us and Pw hold Encrypassword of the trimmed texts (Gardezo_authen), so the typed texts are
    ''' encrypted the same way and compared with every row. The match's employee name becomes
    ''' USerNameLogin, as Gardezo_authen does when it changes a login.
    ''' </summary>
    Private Sub btok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btok.Click
        Try
            Dim rs As DataSet
            Dim cm As String
            cm = " SELECT ULogin.Us, ULogin.Pw, USERINFO.Name"
            cm = cm & " FROM ULogin LEFT JOIN USERINFO ON ULogin.Badgenumber = USERINFO.Badgenumber"
            rs = GetDataDS(cm, "", Nothing)
            If Not rs Is Nothing Then
                For Each dr As DataRow In rs.Tables(0).Rows
                    If dr("Us").ToString = Encrypassword(txtus.Text.Trim) And dr("Pw").ToString = Encrypassword(txtpw.Text.Trim) Then
                        My.Settings.USerNameLogin = dr("Name").ToString
                        My.Settings.Save()
                        Pass = True
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        MDIParentmain.DisConnectDB()
        If Pass = True Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            MsgBox(txtLoginFail, , HeaderMsg)
        End If
    End Sub

    Private Sub btguest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btguest.Click
        Pass = False
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
