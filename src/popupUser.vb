' Fills a grid with users whose SECURITYFLAGS is below 1, each paired with its department name,
' and logs the form's opening. Double-clicking a row sets that user's SECURITYFLAGS to '1', found
' by badge number, and closes the form. Both steps go through clsConn.DBConn, and a flagged user
' falls outside the load filter.
Imports System.Data.OleDb
Public Class popupUser
    Private Sub popupUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The caption set here is also the screen name passed to InsertSystemLog below, so it
            ' must be set first.
            Me.Text = m222
        Catch ex As Exception

        End Try
        Try
            ' USERView logs its own errors, so this outer Catch seldom sees any.
            Call USERView()
        Catch ex As Exception

        End Try
        Try
            clsConn.InsertSystemLog(My.Settings.USerNameLogin, Me.Text, USerBagLogin)
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
    Private Sub USERView()
        Try
            ' Clearing first stops a second call from adding duplicate rows.
            DataGridView1.Rows.Clear()
        Catch ex As Exception
        End Try
        Try
            Dim adaptV As OleDbDataAdapter
            Dim ds As DataSet
            Dim sql As String
            sql = ""
            Try

            Catch ex As Exception

            End Try

            ' The inner join leaves out any user whose DEFAULTDEPTID matches no DEPTID. The filter
            ' keeps a user with flag 0 and drops one with flag 1.
            sql = " SELECT  USERINFO.Badgenumber, USERINFO.SSN, USERINFO.Name, DEPARTMENTS.DEPTNAME"
            sql = sql & " FROM DEPARTMENTS INNER JOIN"
            sql = sql & " USERINFO ON DEPARTMENTS.DEPTID = USERINFO.DEFAULTDEPTID"
            sql = sql & " WHERE  USERINFO.SECURITYFLAGS < 1  "

            adaptV = New OleDbDataAdapter(sql, clsConn.DBConn)
            ds = New DataSet()
            adaptV.Fill(ds, "Tdp")
            ' Both branches set the same headers, so an empty result still shows labelled columns.
            If ds.Tables(0).Rows.Count <> 0 Then
                For j As Integer = 0 To ds.Tables(0).Rows.Count - 1
                    DataGridView1.Rows.Add()
                    ' Each cell has its own Try, so a failed column leaves only that cell blank.
                    ' Rows.Count - 1 points at the row just added.
                    Try
                        DataGridView1.Item(0, DataGridView1.Rows.Count - 1).Value = ds.Tables(0).Rows(j)("Badgenumber").ToString
                    Catch ex As Exception
                    End Try
                    Try
                        DataGridView1.Item(1, DataGridView1.Rows.Count - 1).Value = ds.Tables(0).Rows(j)("Name").ToString
                    Catch ex As Exception
                    End Try
                    Try
                        DataGridView1.Item(2, DataGridView1.Rows.Count - 1).Value = ds.Tables(0).Rows(j)("DEPTNAME").ToString
                    Catch ex As Exception
                    End Try
                Next
                With DataGridView1
                    .Columns(0).HeaderText = m223
                    .Columns(1).HeaderText = m160
                    .Columns(2).HeaderText = m221
                End With
            Else
                With DataGridView1
                    .Columns(0).HeaderText = m223
                    .Columns(1).HeaderText = m160
                    .Columns(2).HeaderText = m221
                End With
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    Private Sub DataGridView1_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick
        Try
            Try
                Dim cmd As OleDbCommand = New OleDbCommand
                Dim sql As String = ""
                sql = "Update  USERINFO SET"
                ' Setting the flag to '1' takes this user out of the load query's "< 1" filter.
                sql = sql & " SECURITYFLAGS='1' "
                sql = sql & " Where Badgenumber=?"
                cmd = New OleDbCommand(sql, clsConn.DBConn)
                ' Cells(0) holds Badgenumber, the key the update matches on. A header double-click
                ' gives RowIndex -1; the inner Catch passes that exception on to the outer one, so
                ' nothing is saved and the error is logged.
                cmd.Parameters.AddWithValue("?", Convert.ToString(DataGridView1.Rows(e.RowIndex).Cells(0).Value))
                ' The message and close come only after the update succeeds. On failure the form
                ' stays open.
                cmd.ExecuteNonQuery()
                MsgBox(txtSaveok, , HeaderMsg)
                Me.Close()
            Catch ex As Exception
                Throw
            End Try
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
End Class
