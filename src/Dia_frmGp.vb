' Adds a new group to the Menuview table from the name typed in txtnameGp. The OK handler first
' asks CheckVal whether that name already exists, then rejects an empty name, then calls
' InsertMainMenu to store it. The accepted name is kept in NewNodeNameGP. The form closes only
' after a successful insert.
Imports System.Data.OleDb

Public Class Dia_frmGp

    Private mNewNodeNameGP As String
    Private mDetailGP As String

    Public Property NewNodeNameGP() As String
        Get
            Return mNewNodeNameGP
        End Get
        Set(ByVal value As String)
            mNewNodeNameGP = value
        End Set
    End Property

    Public Property NewDetailGP() As String
        Get
            Return mDetailGP
        End Get
        Set(ByVal value As String)
            mDetailGP = value
        End Set
    End Property


    Private Sub Dia_frmGp_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btok_Click(sender As Object, e As EventArgs) Handles btok.Click
        Try
            ' CheckVal returns True only when no Menuview row already has this MName. A duplicate
            ' shows the second message and leaves the dialog open; this check runs before the
            ' empty-name check.
            If CheckVal(txtnameGp.Text) = True Then
                If txtnameGp.Text <> String.Empty Then
                    mNewNodeNameGP = txtnameGp.Text
                Else
                    MessageBox.Show("กรุณากรอกข้อมูลให้ครบ")
                    Exit Sub
                End If
                Try
                    InsertMainMenu()
                Catch ex As Exception
                    FunctionMain.ErrorLog(ex)
                    ' Clearing the stored name on a failed insert keeps NewNodeNameGP from
                    ' reporting a group that was never saved.
                    mNewNodeNameGP = Nothing
                    FunctionMain.MsgboxError()
                    Exit Sub
                End Try
                ' Runs only when the insert succeeded.
                Me.Close()
            Else
                MessageBox.Show("ชื่อของกลุ่มซ้ำ กรุณากรอกข้อมูลใหม่")
                Exit Sub
            End If

        Catch ex As Exception
            FunctionMain.ErrorLog(ex)
            FunctionMain.MsgboxError()
        End Try
    End Sub

    Private Function InsertMainMenu()
        Dim Sqlcmd As New OleDbCommand
        Dim SQLstr As String = ""

        Try
            SQLstr = "INSERT INTO Menuview(MID,MName)values("
            SQLstr += "? ,"
            SQLstr += "? )"
            Sqlcmd = New OleDbCommand(SQLstr, clsConn.DBConn)
            ' OLE DB binds ? placeholders by position, not by name, so these two AddWithValue
            ' calls must stay in MID, MName order.
            Sqlcmd.Parameters.AddWithValue("@MID", Varmoduls.GetRandomPasswordUsingGUID(5))
            Sqlcmd.Parameters.AddWithValue("@MName", txtnameGp.Text.Trim())
            Sqlcmd.ExecuteNonQuery()

        Catch ex As Exception
            Throw
        End Try
    End Function

    Function CheckVal(ByVal StrName As String) As Boolean
        Dim SQLstr As String = ""
        Try
            SQLstr = "Select * from Menuview Where MName=?"
            Dim da As New OleDbDataAdapter(SQLstr, clsConn.DBConn)
            ' A Nothing name is sent as an empty string rather than as a null parameter.
            da.SelectCommand.Parameters.AddWithValue("@MName", If(StrName, String.Empty))
            Dim ds As New DataSet
            da.Fill(ds, "Tdp")
            ' One or more matching rows marks the name as taken.
            If ds.Tables(0).Rows.Count <> 0 Then
                Return False
            Else
                Return True
            End If

        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Closes without inserting or setting either property.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub
End Class
