' Wipes tables in a database reached through the shared OleDb connection DBConn, either all at
' once when the form loads or one group per button. Loading sets the button captions and then asks
' for confirmation; on OK, Deletsoft clears eight tables in a fixed order and reports failure by
' rethrowing one kept error. Each button handler asks the same confirmation, runs its own DELETE
' statements on DBConn and shows txtOperationTH unless a step whose error is reported fails first.
' No step runs inside a transaction, so tables cleared before a failure stay cleared.
Imports System.Data.OleDb

Public Class frm_Newsystem

    ''' <summary>
    ''' The prompt runs on every load of the form, so opening it always offers the full wipe first.
    ''' The caption assignments sit in their own Try, so a failure there still lets the prompt
    ''' appear.
    ''' </summary>
    Private Sub frm_Newsystem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            btdeleteDept.Text = m179
            btdeleteUser.Text = m180
            btdeleteFinger.Text = m181
            btdeleteAtt.Text = m182
            btTimetable.Text = m183
            btdeleteshiff.Text = m184

        Catch ex As Exception

        End Try

        Try
            If MsgBox(m198, vbOKCancel, "") = MsgBoxResult.Ok Then
                ' Deletsoft throws only errors it kept; a failed SCHCASS or SHIFT delete is
                ' dropped, and the success message still follows.
                Deletsoft()
                ' This message appears only when every delete in Deletsoft succeeded.
                MsgBox(txtOperationTH, vbOKOnly, HeaderMsg)

            End If
        Catch ex As Exception
            ' Only one error reaches this box even when several deletes failed.
            MsgBox(ex.Message, vbOKOnly, HeaderMsg)

        End Try
    End Sub
    ''' <summary>
    ''' Each DELETE has its own Try, so one failing table does not stop the rest from being cleared.
    ''' Errors are written into failed in order, so the last kept error wins: if USERINFO and
    ''' NUM_RUN both fail, the NUM_RUN exception is thrown. The SCHCASS and SHIFT blocks have empty
    ''' handlers and never set failed. DEPARTMENTS is not touched here.
    ''' </summary>
    Private Sub Deletsoft()
        ' Holds the most recent kept delete error; Nothing means no kept delete failed.
        Dim failed As Exception = Nothing
        Try

            Try
                Dim comm As New OleDbCommand
                Dim strSql As String = ""
                strSql = "Delete From USERINFO"
                ' Runs on the shared DBConn. On a closed connection the command throws, and the
                ' error is kept and raised after the other deletes have run.
                comm = New OleDbCommand(strSql, DBConn)
                comm.ExecuteNonQuery()
            Catch ex As Exception
                failed = ex

            End Try


            Try
                Dim comm As New OleDbCommand
                Dim strSql As String = ""
                strSql = "Delete From TEMPLATE"
                comm = New OleDbCommand(strSql, DBConn)
                comm.ExecuteNonQuery()
            Catch ex As Exception
                failed = ex

            End Try


            Try
                Dim comm As New OleDbCommand
                Dim strSql As String = ""
                strSql = "Delete From CHECKINOUT"
                comm = New OleDbCommand(strSql, DBConn)
                comm.ExecuteNonQuery()
            Catch ex As Exception
                failed = ex

            End Try


            Try
                Dim comm As New OleDbCommand
                Dim strSql As String = ""
                strSql = "Delete From SCHCASS"
                comm = New OleDbCommand(strSql, DBConn)
                comm.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                Dim comm As New OleDbCommand
                Dim strSql As String = ""
                strSql = "Delete From SHIFT"
                comm = New OleDbCommand(strSql, DBConn)
                comm.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                Dim comm As New OleDbCommand
                Dim strSql As String = ""
                strSql = "Delete From NUM_RUN"
                comm = New OleDbCommand(strSql, DBConn)
                comm.ExecuteNonQuery()
            Catch ex As Exception
                failed = ex

            End Try
            Try
                Dim comm As New OleDbCommand
                Dim strSql As String = ""
                strSql = "Delete From NUM_RUN_DEIL"
                comm = New OleDbCommand(strSql, DBConn)
                comm.ExecuteNonQuery()
            Catch ex As Exception
                failed = ex

            End Try

            Try
                Dim comm As New OleDbCommand
                Dim strSql As String = ""
                strSql = "Delete From USER_OF_RUN"
                comm = New OleDbCommand(strSql, DBConn)
                comm.ExecuteNonQuery()
            Catch ex As Exception
                failed = ex
            End Try

        Catch ex As Exception

        End Try
        ' Sits outside the outer Try, so the kept error reaches the caller rather than being
        ' swallowed by the empty handler above.
        If failed IsNot Nothing Then Throw failed

    End Sub

    ''' <summary>
    ''' Empties DEPARTMENTS and then seeds one row; the two steps are separate commands, so a failed
    ''' insert leaves the table empty.
    ''' </summary>
    Private Sub btdeleteDept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btdeleteDept.Click
        Try

            ' The prompt text is joined to HeaderMsg and shown with an empty title; only OK
            ' proceeds.
            If MsgBox("ต้องการเริ่มระบบใหม่หรือไม่" & HeaderMsg, vbOKCancel, "") = MsgBoxResult.Ok Then

                Try
                    Dim comm As New OleDbCommand
                    Dim strSql As String = ""
                    strSql = "Delete From DEPARTMENTS"
                    comm = New OleDbCommand(strSql, DBConn)
                    comm.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message, vbOKOnly, HeaderMsg)
                    ' Leaving here skips the insert, so the seed row is never added on top of rows
                    ' that survived a failed delete.
                    Exit Sub
                End Try

                ' This runs only if the delete above succeeded. When both steps succeed, exactly
                ' one department remains.
                Try
                    Dim comm As New OleDbCommand
                    Dim strSql As String = ""
                    ' Both values are fixed literals; SUBDEPTID is passed as the quoted text '0'.
                    strSql = "INSERT INTO DEPARTMENTS(DEPTNAME,SUBDEPTID)Values("
                    strSql = strSql & "'Our Company' ,"
                    strSql = strSql & "'0' )"
                    comm = New OleDbCommand(strSql, DBConn)
                    comm.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message, vbOKOnly, HeaderMsg)
                    Exit Sub
                End Try


                ' This message shows only when both steps succeeded.
                MsgBox(txtOperationTH, vbOKOnly, HeaderMsg)


            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears USERINFO only; a failure is shown and stops the success message.
    ''' </summary>
    Private Sub btdeleteUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btdeleteUser.Click
        Try

            If MsgBox("ต้องการเริ่มระบบใหม่หรือไม่" & HeaderMsg, vbOKCancel, "") = MsgBoxResult.Ok Then

                Try
                    Dim comm As New OleDbCommand
                    Dim strSql As String = ""
                    strSql = "Delete From USERINFO"
                    comm = New OleDbCommand(strSql, DBConn)
                    comm.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message, vbOKOnly, HeaderMsg)
                    Exit Sub

                End Try

                MsgBox(txtOperationTH, vbOKOnly, HeaderMsg)


            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears TEMPLATE only.
    ''' </summary>
    Private Sub btdeleteFinger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btdeleteFinger.Click
        Try

            If MsgBox("ต้องการเริ่มระบบใหม่หรือไม่" & HeaderMsg, vbOKCancel, "") = MsgBoxResult.Ok Then

                Try
                    Dim comm As New OleDbCommand
                    Dim strSql As String = ""
                    strSql = "Delete From TEMPLATE"
                    comm = New OleDbCommand(strSql, DBConn)
                    comm.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ' The delete's error is discarded above, so this message appears even when
                ' TEMPLATE was not cleared.
                MsgBox(txtOperationTH, vbOKOnly, HeaderMsg)


            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears CHECKINOUT only; a failure is shown and stops the success message.
    ''' </summary>
    Private Sub btdeleteAtt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btdeleteAtt.Click

        Try

            If MsgBox("ต้องการเริ่มระบบใหม่หรือไม่" & HeaderMsg, vbOKCancel, "") = MsgBoxResult.Ok Then

                Try
                    Dim comm As New OleDbCommand
                    Dim strSql As String = ""
                    strSql = "Delete From CHECKINOUT"
                    comm = New OleDbCommand(strSql, DBConn)
                    comm.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message, vbOKOnly, HeaderMsg)
                    Exit Sub

                End Try


                MsgBox(txtOperationTH, vbOKOnly, HeaderMsg)

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears SCHCASS, SHIFT and USER_OF_RUN in that order. Errors from the first two are
    ''' discarded, so only a USER_OF_RUN failure is shown and keeps the success message from
    ''' appearing.
    ''' </summary>
    Private Sub btTimetable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btTimetable.Click
        Try

            If MsgBox("ต้องการเริ่มระบบใหม่หรือไม่" & HeaderMsg, vbOKCancel, "") = MsgBoxResult.Ok Then


                Try
                    Dim comm As New OleDbCommand
                    Dim strSql As String = ""
                    strSql = "Delete From SCHCASS"
                    comm = New OleDbCommand(strSql, DBConn)
                    comm.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                Try
                    Dim comm As New OleDbCommand
                    Dim strSql As String = ""
                    strSql = "Delete From SHIFT"
                    comm = New OleDbCommand(strSql, DBConn)
                    comm.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                Try
                    Dim comm As New OleDbCommand
                    Dim strSql As String = ""
                    strSql = "Delete From USER_OF_RUN"
                    comm = New OleDbCommand(strSql, DBConn)
                    comm.ExecuteNonQuery()
                Catch ex As Exception
                    ' Reached only for the last of the three deletes; earlier ones have already
                    ' run, whatever their outcome.
                    MsgBox(ex.Message, vbOKOnly, HeaderMsg)
                    Exit Sub
                End Try

                MsgBox(txtOperationTH, vbOKOnly, HeaderMsg)


            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears SHIFT and USER_OF_RUN; both handlers are empty, so once OK is chosen the success
    ''' message follows whether or not either delete worked.
    ''' </summary>
    Private Sub btdeleteshiff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btdeleteshiff.Click
        Try

            If MsgBox("ต้องการเริ่มระบบใหม่หรือไม่" & HeaderMsg, vbOKCancel, "") = MsgBoxResult.Ok Then


                Try
                    Dim comm As New OleDbCommand
                    Dim strSql As String = ""
                    strSql = "Delete From SHIFT"
                    comm = New OleDbCommand(strSql, DBConn)
                    comm.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                Try
                    Dim comm As New OleDbCommand
                    Dim strSql As String = ""
                    strSql = "Delete From USER_OF_RUN"
                    comm = New OleDbCommand(strSql, DBConn)
                    comm.ExecuteNonQuery()
                Catch ex As Exception

                End Try


                ' Shown after both attempts regardless of their outcome.
                MsgBox(txtOperationTH, vbOKOnly, HeaderMsg)

            End If

        Catch ex As Exception

        End Try
    End Sub

End Class
