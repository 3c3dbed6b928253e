Imports System.Data.OleDb

''' <summary>
''' Maintains the Machine table of devices. On load, the model list is filled from
''' MDIParentmain.dsDv and the saved devices are listed. Clicking a list item copies its row into
''' the fields, and Save either inserts a new row or updates the picked one. EditID is the shared
''' state that picks INSERT or UPDATE and sets which row the duplicate check skips; ListSeries maps
''' each ComboBox1 index to the series put in TextBox2. ClearText sets EditID back to 0, so the next
''' Save inserts, and each Save reloads the list so every item's Tag holds a fresh row.
''' </summary>
Public Class gardezo_Device
    ' Machine.ID of the row shown for editing; 0 while a new device is being entered.
    Private EditID As Integer = 0
    ' Series (D_Group) of each model in ComboBox1, in the same order.
    Private ListSeries As New List(Of String)

    Private Sub MenuText()
        Me.Text = m134
        Label1.Text = m48
        Label2.Text = m249
        Label3.Text = m320
        Label4.Text = m46
        Label5.Text = m191
        Label6.Text = m319
        Label7.Text = m47
        Label8.Text = m49
        ' The column captions follow the order of strArr in GetMachineList.
        ListView1.Columns(0).Text = m48
        ListView1.Columns(1).Text = m249
        ListView1.Columns(2).Text = m320
        ListView1.Columns(3).Text = m319
        ListView1.Columns(4).Text = m47
        ListView1.Columns(5).Text = m49
        Button1.Text = m214
        Button2.Text = m511
    End Sub

    Private Sub gardezo_Device_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A failure while setting captions is ignored, so the form still loads.
        Try
            MenuText()
        Catch ex As Exception

        End Try
        Try
            ' The model list is the model-to-series table filled by MDIParentmain.AssignDvInfo.
            ComboBox1.Items.Clear()
            ' ListSeries is cleared along with ComboBox1 so that index i in both still means the
            ' same model.
            ListSeries.Clear()
            For Each row As DataRow In MDIParentmain.dsDv.Tables(0).Rows
                ComboBox1.Items.Add(row("D_Name").ToString)
                ListSeries.Add(row("D_Group").ToString)
            Next
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        ClearText()
        GetMachineList()
    End Sub

    Private Sub ClearText()
        EditID = 0
        NumericUpDown1.Value = NumericUpDown1.Minimum
        TextBox1.Text = ""
        ' Setting -1 raises ComboBox1_SelectedIndexChanged, which ignores negative indexes.
        ComboBox1.SelectedIndex = -1
        TextBox2.Text = ""
        TextBox3.Text = "0"
        ' ComboBox2, ComboBox3 and ComboBox4 must each hold at least one item, or setting index 0
        ' throws.
        ComboBox2.SelectedIndex = 0
        TextBox4.Text = ""
        TextBox5.Text = ""
        ComboBox3.SelectedIndex = 0
        ComboBox4.SelectedIndex = 0
        ListView1.SelectedItems.Clear()
    End Sub

    ''' <summary>
    ''' Lists every Machine row; each item keeps its DataRow in Tag for editing.
    ''' </summary>
    Private Sub GetMachineList()
        Try
            ListView1.Items.Clear()
            MDIParentmain.ConnectDB()
            Dim dt As DataTable = FunctionMain.GetData("SELECT * FROM Machine ORDER BY MachineNumber")
            If Not dt Is Nothing Then
                For Each row As DataRow In dt.Rows
                    ' strArr(5) has six elements, indexes 0 to 5, one per list column.
                    Dim strArr(5) As String
                    strArr(0) = row("MachineNumber").ToString
                    strArr(1) = row("MachineAlias").ToString
                    strArr(2) = row("ProductType").ToString
                    strArr(3) = row("ConnectType").ToString
                    strArr(4) = row("IP").ToString
                    strArr(5) = row("Port").ToString
                    Dim item As New ListViewItem(strArr)
                    ' The whole row goes into Tag because ID, Series, CommPassword, SerialPort and
                    ' Baudrate are not shown as columns but are needed for editing.
                    item.Tag = row
                    ListView1.Items.Add(item)
                Next
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        ' This runs after the Try, so the connection is closed even when the query fails.
        MDIParentmain.DisConnectDB()
    End Sub

    Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click
        Try
            If ListView1.SelectedItems.Count = 0 Then Exit Sub
            Dim row As DataRow = ListView1.SelectedItems(0).Tag
            ' A nonzero EditID makes the next Save run UPDATE on this row.
            EditID = CInt(row("ID"))
            NumericUpDown1.Value = CInt(row("MachineNumber"))
            TextBox1.Text = row("MachineAlias").ToString
            ' IndexOf gives -1 when the stored model is not in the list; nothing is then selected
            ' and Save refuses to run.
            ComboBox1.SelectedIndex = ComboBox1.Items.IndexOf(row("ProductType").ToString)
            ' This runs after the ComboBox1 change handler has filled in the list's series, so the
            ' stored series wins.
            TextBox2.Text = row("Series").ToString
            TextBox3.Text = row("CommPassword").ToString
            ComboBox2.SelectedIndex = ComboBox2.Items.IndexOf(row("ConnectType").ToString)
            TextBox4.Text = row("IP").ToString
            TextBox5.Text = row("Port").ToString
            ComboBox3.SelectedIndex = ComboBox3.Items.IndexOf(row("SerialPort").ToString)
            ComboBox4.SelectedIndex = ComboBox4.Items.IndexOf(row("Baudrate").ToString)
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.SelectedIndex >= 0 Then
            ' This relies on ListSeries being in the same order as ComboBox1.Items, as the load
            ' builds them.
            TextBox2.Text = ListSeries(ComboBox1.SelectedIndex)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Saves the fields as a new Machine row, or over the row picked in the list.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ComboBox1.SelectedIndex < 0 Then
            ComboBox1.Focus()
            MsgBox("Please select model", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Try
            MDIParentmain.ConnectDB()
            Dim SQLstr As String
            Dim Sqlcmd As OleDbCommand

            ' A machine number may belong to one row only, because every caller looks devices up
            ' by it.
            SQLstr = "SELECT COUNT(*) FROM Machine WHERE MachineNumber=? AND ID<>?"
            Sqlcmd = New OleDbCommand(SQLstr, clsConn.DBConn)
            Sqlcmd.Parameters.AddWithValue("@MachineNumber", CInt(NumericUpDown1.Value))
            ' When editing ID 7 with number 3, only rows other than ID 7 that have number 3 are
            ' counted, so keeping the row's own number passes.
            Sqlcmd.Parameters.AddWithValue("@ID", EditID)
            If CInt(Sqlcmd.ExecuteScalar) > 0 Then
                ' The early exit skips the Catch, so the connection has to be closed here.
                MDIParentmain.DisConnectDB()
                NumericUpDown1.Focus()
                MsgBox("Device No. " & NumericUpDown1.Value & " already exists", MsgBoxStyle.Critical)
                Exit Sub
            End If

            ' OleDb binds ? placeholders by position, so the AddWithValue calls below keep the
            ' column order of the statement.
            If EditID = 0 Then
                SQLstr = "INSERT INTO Machine(MachineNumber,MachineAlias,ProductType,Series,ConnectType,IP,Port,CommPassword,SerialPort,Baudrate)" &
                         " VALUES(?,?,?,?,?,?,?,?,?,?)"
            Else
                SQLstr = "UPDATE Machine SET MachineNumber=?,MachineAlias=?,ProductType=?,Series=?,ConnectType=?,IP=?," &
                         "Port=?,CommPassword=?,SerialPort=?,Baudrate=? WHERE ID=?"
            End If
            Sqlcmd = New OleDbCommand(SQLstr, clsConn.DBConn)
            Sqlcmd.Parameters.AddWithValue("@MachineNumber", CInt(NumericUpDown1.Value))
            Sqlcmd.Parameters.AddWithValue("@MachineAlias", TextBox1.Text.Trim)
            Sqlcmd.Parameters.AddWithValue("@ProductType", ComboBox1.Text)
            Sqlcmd.Parameters.AddWithValue("@Series", TextBox2.Text)
            Sqlcmd.Parameters.AddWithValue("@ConnectType", ComboBox2.Text)
            Sqlcmd.Parameters.AddWithValue("@IP", TextBox4.Text.Trim)
            ' Val reads the leading number, so "4370x" gives 4370 and an empty box gives 0.
            Sqlcmd.Parameters.AddWithValue("@Port", CInt(Val(TextBox5.Text)))
            Sqlcmd.Parameters.AddWithValue("@CommPassword", TextBox3.Text.Trim)
            Sqlcmd.Parameters.AddWithValue("@SerialPort", CInt(Val(ComboBox3.Text)))
            Sqlcmd.Parameters.AddWithValue("@Baudrate", CInt(Val(ComboBox4.Text)))
            ' ID is added last because it matches the final WHERE ID=? placeholder.
            If EditID <> 0 Then Sqlcmd.Parameters.AddWithValue("@ID", EditID)
            Sqlcmd.ExecuteNonQuery()
            MDIParentmain.DisConnectDB()
            MsgBox(txtSaveok)
            ' ClearText sets EditID to 0, so the next Save inserts a new row.
            ClearText()
            GetMachineList()
        Catch ex As Exception
            ' The connection is closed here as well because the normal close is skipped on
            ' failure.
            MDIParentmain.DisConnectDB()
            ErrorLog(ex)
            MsgboxError()
        End Try
    End Sub
End Class
