Imports System.Data.OleDb
''' <summary>
''' Confirmation asked by FunctionMain.CheckBeforeDelete before a destructive device action.
''' DialogResult is OK only when the user confirms; Cancel or closing the window gives Cancel.
''' </summary>
Public Class Gardezo_ConfirmPass
    ''' <summary>
    ''' "1" when nobody is logged in as an administrator (user "Supervisor" or "Guest"): there is
    ''' no password to ask for, so the user retypes a code shown on the form. Otherwise the
    ''' password of an administrator (ULogin) is asked for.
    ''' </summary>
    Public _flag As String = ""
    Dim sCode As String = ""

    Private Sub Gardezo_ConfirmPass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = HeaderMsg
            btok.Text = m217
            btcancel.Text = m218
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            If _flag = "1" Then
                sCode = New Random().Next(1000, 10000).ToString
                Label1.Text = "Type this code to confirm"
                lblcode.Text = sCode
                lblcode.Visible = True
                txtpass.PasswordChar = Nothing
            Else
                Label1.Text = m191
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    Private Sub btok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btok.Click
        Dim ok As Boolean = False
        Try
            If _flag = "1" Then
                ok = txtpass.Text.Trim = sCode
            Else
                ok = CheckPass(txtpass.Text.Trim)
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        If ok Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            If _flag = "1" Then
                MsgBox("Invalid code", , HeaderMsg)
            Else
                MsgBox("Invalid password", , HeaderMsg)
            End If
            txtpass.Text = ""
            txtpass.Focus()
        End If
    End Sub

    ''' <summary>
    ''' True when the password is that of an administrator. ULogin.Pw holds the password
    ''' encrypted with clsConn.Encrypassword, so the typed text is encrypted the same way.
    ''' </summary>
    Private Function CheckPass(ByVal sPass As String) As Boolean
        Dim found As Boolean = False
        Try
            MDIParentmain.ConnectDB()
            Dim cmd As New OleDbCommand("SELECT COUNT(*) FROM ULogin WHERE Pw=?", clsConn.DBConn)
            cmd.Parameters.AddWithValue("?", Encrypassword(sPass))
            found = CInt(cmd.ExecuteScalar()) > 0
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        ' The connection is left open: the caller is in the middle of a device action that may
        ' still use it.
        Return found
    End Function

    Private Sub btcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btcancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
