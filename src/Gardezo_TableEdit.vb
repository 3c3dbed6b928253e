Imports System.Data.OleDb
''' <summary>
''' Renames one NUM_RUN shift. The caller sets IDtxt to the shift's NUM_RUNID before ShowDialog.
''' </summary>
Public Class Gardezo_TableEdit
    ''' <summary>
    ''' NUM_RUNID of the shift to rename, as text.
    ''' </summary>
    Public IDtxt As String

    Private Sub Gardezo_TableEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = m215
            Label1.Text = m102
            btaccept.Text = m217
            btcancel.Text = m218
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            MDIParentmain.ConnectDB()
            Dim cmd As New OleDbCommand("SELECT NAME FROM NUM_RUN WHERE NUM_RUNID=?", clsConn.DBConn)
            ' If IDtxt is not a number, CInt throws here; the Catch logs it and the name box stays
            ' empty.
            cmd.Parameters.AddWithValue("?", CInt(IDtxt))
            ' ExecuteScalar gives Nothing when no shift has this ID, and the column can be DBNull;
            ' the & "" turns both into an empty box instead of an error.
            txtname.Text = cmd.ExecuteScalar() & ""
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        ' This runs whether or not the read succeeded, so the form never keeps the connection open
        ' after loading.
        MDIParentmain.DisConnectDB()
    End Sub

    Private Sub btaccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btaccept.Click
        ' A blank name is rejected before any connection is opened, and the dialog stays open for
        ' another try.
        If txtname.Text.Trim = "" Then
            MsgBox("Please enter the shift name", MsgBoxStyle.OkOnly, HeaderMsg)
            Exit Sub
        End If
        Try
            MDIParentmain.ConnectDB()
            Dim cmd As New OleDbCommand("UPDATE NUM_RUN SET NAME=? WHERE NUM_RUNID=?", clsConn.DBConn)
            cmd.Parameters.AddWithValue("?", txtname.Text.Trim)
            cmd.Parameters.AddWithValue("?", CInt(IDtxt))
            cmd.ExecuteNonQuery()
            ' The caller only gets OK after the UPDATE has run; if it throws, the dialog stays
            ' open and shows the error message instead.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        MDIParentmain.DisConnectDB()
    End Sub

    Private Sub btcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btcancel.Click
        ' Closing a dialog shown with ShowDialog leaves DialogResult as Cancel, so the caller
        ' knows nothing was renamed.
        Me.Close()
    End Sub
End Class
