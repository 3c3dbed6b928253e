' Lets the user choose between an Access file and a SQL Server database, test that connection, and
' save it to application settings (SQL Server details also go to an XML file). It also sets the
' Windows startup and tray options, backs up or restores the database, and copies an Access
' database's tables into SQL Server. The Testconn flag links these steps: a successful test or a
' finished Load sets it, any edit to a connection field, radio button or authentication choice
' clears it, and saving stops while it is False. DBtest holds the Access connection and TConn the
' SQL Server one, and both are reused across clicks. Button7, which runs the copy, is enabled only
' after a successful SQL Server test and is disabled again by any field edit.
Imports Microsoft.Win32
Imports System.IO
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Xml

Public Class gardezo_DB
    ''' <summary>
    ''' Each assignment to strConn replaces its connection, so every test or copy starts from a new,
    ''' unopened OleDb connection.
    ''' </summary>
    Dim DBtest As New DBTestConn
    Private TConn As New ConnSqlServer
    ''' <summary>
    ''' Gate for Button5: it must be True before any setting is written.
    ''' </summary>
    Dim Testconn As Boolean
    Dim Flag As Boolean = False
    ''' <summary>
    ''' Called first in Load so the captions are set before the controls are filled.
    ''' </summary>
    Private Sub MenuText()
        GroupBox1.Text = m480
        Button1.Text = m481
        Button3.Text = m482
        Button2.Text = m483
        GroupBox2.Text = m484
        CheckBox1.Text = m485
        CheckBox2.Text = m486
        Button5.Text = m251
        Button6.Text = m252

        Label2.Text = m512
        Label1.Text = m513
        Button4.Text = m514
    End Sub
    Private Sub gardezo_DB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MenuText()
        ' Forces a selection so the authentication handler sets the enabled state of the user and
        ' password boxes. The stored value below then overwrites it.
        ddAuthen.SelectedIndex = 0
        ' The SQL Server option can only be picked when SS.Active is True.
        RadioButton2.Enabled = SS.Active
        If Not String.IsNullOrEmpty(My.Settings.PathDBDevice) Then
            TextBox1.Text = My.Settings.PathDBDevice
        Else
            ' With no saved path, the default is a file in the db folder under the current
            ' directory.
            TextBox1.Text = Environment.CurrentDirectory & "\db\Pm2014.mdb"
        End If
        ' Runs before the SS values below are copied into the SQL Server fields.
        MDIParentmain.ReadConnSQLXML()
        ' Falls back to a fixed database name when none is stored.
        txtDBname.Text = If(Not String.IsNullOrEmpty(SS.DBName), SS.DBName, "Pm2014_S8")
        txtServname.Text = SS.ServerName
        ddAuthen.SelectedIndex = SS.Authen
        txtUname.Text = SS.UserName
        txtPass.Text = SS.PassWord
        If My.Settings.ConnType = DB_ACCESS Then RadioButton1.Checked = True
        ' When SQL Server is the stored type but SS.Active is False, neither radio button ends up
        ' checked.
        If My.Settings.ConnType = DB_SQLSERVER Then RadioButton2.Checked = SS.Active
        CheckBox1.Checked = My.Settings.LaunchStartup
        CheckBox2.Checked = My.Settings.StartSystemTray
        ' Set last because the assignments above fire the TextChanged and CheckedChanged handlers,
        ' and those clear the flag. The stored settings can therefore be saved without a new test.
        Testconn = True
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            TextBox1.Text = OpenFileDialog1.FileName
        End If
    End Sub
    ''' <summary>
    ''' If neither radio button is checked, canConnect stays False and the failure path runs. On
    ''' success the connection is closed again at once, so only the result is kept.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim canConnect As Boolean = False
        If RadioButton1.Checked Then
            ' The stored template holds the token path_name, which is replaced by the chosen file
            ' path.
            DBtest.strConn = My.Settings.DBConnStr.Replace("path_name", TextBox1.Text)
            canConnect = DBtest.TestConn()
        End If
        If RadioButton2.Checked Then
            TConn.ServerName = txtServname.Text
            TConn.DBName = txtDBname.Text
            TConn.UserName = txtUname.Text
            TConn.PassWord = txtPass.Text
            TConn.Authen = ddAuthen.SelectedIndex
            canConnect = TConn.CreateConn
        End If
        If canConnect = True Then
            If RadioButton1.Checked = True Then DBtest.DisConn()
            If RadioButton2.Checked = True Then
                TConn.DestroyConn()
                ' Copying into SQL Server is allowed only after a SQL Server test succeeds.
                Button7.Enabled = True
            End If
            MsgBox("Can Connect Database", Microsoft.VisualBasic.MsgBoxStyle.Information)
            Testconn = True
        Else
            Button7.Enabled = False
            MsgBox("Cannot Connect Database", Microsoft.VisualBasic.MsgBoxStyle.Critical)
            Testconn = False
        End If
    End Sub

    ''' <summary>
    ''' Saves only after a passed test. The connection type and details are stored, then the startup
    ''' key, then the tray option. AppRestart is set and the dialog closes with OK.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim nameAPP As String
        If Testconn = True Then
            If RadioButton1.Checked = True Then
                My.Settings.ConnType = DB_ACCESS
                My.Settings.PathDBDevice = TextBox1.Text
                Dim NewStr As String = My.Settings.DBConnStr.Replace("path_name", My.Settings.PathDBDevice)
                ' Writes DBDeviceConnect only when the rebuilt string differs from the stored one.
                If My.Settings.DBDeviceConnect <> NewStr Then My.Settings.DBDeviceConnect = NewStr
                clsConn.DBConn.Close()
            End If
            If RadioButton2.Checked = True Then
                My.Settings.ConnType = DB_SQLSERVER
                WriteConnSQLXML()
                SS.DestroyConn()
            End If
        Else
            MsgBox("Please test connection !!", Microsoft.VisualBasic.MsgBoxStyle.Critical)
            Exit Sub
        End If

        nameAPP = My.Application.Info.DirectoryPath
        Try
        ' Opens the machine-wide Run key for writing. Any exception here is logged, and the
        ' remaining settings are still saved.
        Using newKey As Microsoft.Win32.RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
        Dim strEXE As String = System.Windows.Forms.Application.ExecutablePath
        If CheckBox1.CheckState = CheckState.Checked Then
            newKey.SetValue(Application.ProductName, strEXE)
            My.Settings.LaunchStartup = True
        Else
            ' Checks that the value exists first, because DeleteValue throws when the named value
            ' is missing.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Run", Application.ProductName, Nothing) IsNot Nothing Then
                newKey.DeleteValue(Application.ProductName)
            End If
            My.Settings.LaunchStartup = False
        End If
        End Using
        Catch ex As Exception
            ErrorLog(ex)
        End Try

        If CheckBox2.CheckState = CheckState.Checked Then
            My.Settings.StartSystemTray = True
        Else
            My.Settings.StartSystemTray = False
        End If
        My.Settings.AppRestart = True
        My.Settings.Save()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Picks the current database and a target file, then copies the Access file or issues a SQL
    ''' Server BACKUP. If the save dialog is cancelled, nameDBBackup stays empty and File.Delete
    ''' throws on the empty path. The inner handler logs that, so no copy or backup runs.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim nameDBNow As String = System.Environment.CurrentDirectory
        Dim nameDBBackup As String = ""
        If My.Settings.ConnType = DB_ACCESS Then
            ' An empty stored path means the default file in the db folder.
            If My.Settings.PathDBDevice = String.Empty Then
                nameDBNow &= "\db\Pm2014.mdb"
            Else
                nameDBNow = My.Settings.PathDBDevice
            End If
            Try
                ' This dialog's ShowDialog returns a nullable Boolean, so the result is compared
                ' with True rather than DialogResult.OK.
                Dim FL As New Microsoft.Win32.SaveFileDialog()
                FL.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                FL.FileName = "bkPm2014"
                FL.Filter = "Database Files (*.mdb)|*.mdb*"
                Dim dres As Boolean = True
                If FL.ShowDialog() = dres Then
                    ' The comparison is case-sensitive: "C:\bk" becomes "C:\bk.mdb", and "bk.MDB"
                    ' becomes "bk.MDB.mdb".
                    If Microsoft.VisualBasic.Right(FL.FileName, 4) <> ".mdb" Then
                        nameDBBackup = FL.FileName + ".mdb"
                    Else
                        nameDBBackup = FL.FileName
                    End If
                End If
            Catch ex As Exception
                ErrorLog(ex)
            End Try
        End If

        If My.Settings.ConnType = DB_SQLSERVER Then
            Try
                Dim FL As New Microsoft.Win32.SaveFileDialog()
                FL.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                FL.FileName = "bkPm2014_S8"
                FL.Filter = "SQL Database Backup Files (*.bak)|*.bak*"
                Dim dres As Boolean = True
                If FL.ShowDialog() = dres Then
                    If Microsoft.VisualBasic.Right(FL.FileName, 4) <> ".bak" Then
                        nameDBBackup = FL.FileName + ".bak"
                    Else
                        nameDBBackup = FL.FileName
                    End If
                End If
            Catch ex As Exception
                ErrorLog(ex)
            End Try
        End If
        Try
            Try
                ' Deleting first lets File.Copy, which does not overwrite, succeed on an existing
                ' target. It also gives BACKUP a fresh file instead of adding to an existing one.
                File.Delete(nameDBBackup)
                If My.Settings.ConnType = DB_ACCESS Then
                    File.Copy(nameDBNow, nameDBBackup)
                    MsgBox("Backup Database completed.", _
                         MsgBoxStyle.OkOnly, "Contoso Device")
                End If
                ' The completion message shows only if SS.SetValue returns without throwing.
                If My.Settings.ConnType = DB_SQLSERVER Then
                    ' Quotes in the path are doubled. The database name is bracketed.
                    SS.strQuery = String.Format("BACKUP DATABASE {0} TO DISK='{1}'", QuoteName(SS.DBName), nameDBBackup.Replace("'", "''"))
                    SS.SetValue(Nothing)
                    MsgBox("Backup Database completed.", _
                          MsgBoxStyle.OkOnly, "Contoso Device")
                End If
            Catch ex As Exception
                ErrorLog(ex)
            End Try

        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by all five connection text boxes. Any edit invalidates the last test and the copy
    ''' button.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, txtServname.TextChanged, txtDBname.TextChanged, txtPass.TextChanged, txtUname.TextChanged
        Testconn = False
        Button7.Enabled = False
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' Each radio button enables only its own group of fields.
        GroupBox4.Enabled = RadioButton1.Checked
        Testconn = False
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        GroupBox3.Enabled = RadioButton2.Checked
        ' Restore is offered only for SQL Server.
        Button4.Enabled = RadioButton2.Checked
        Testconn = False
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddAuthen.SelectedIndexChanged
        ' Username and password are editable only when the second authentication entry (index 1)
        ' is selected.
        txtUname.Enabled = If(ddAuthen.SelectedIndex = 1, True, False)
        txtPass.Enabled = If(ddAuthen.SelectedIndex = 1, True, False)
        Testconn = False
    End Sub
    ''' <summary>
    ''' Overwrites dbconnSQL.xml in the startup folder with one Connection element under a Table
    ''' root. The element holds the five field values. The password is stored only in its EncryptDES
    ''' form.
    ''' </summary>
    Private Sub WriteConnSQLXML()
        Dim myXmlTextWriter As New XmlTextWriter(Application.StartupPath & "\dbconnSQL.xml", System.Text.Encoding.UTF8)
        With myXmlTextWriter
            .WriteStartDocument(True)
            .Formatting = Formatting.Indented
            .Indentation = 2
            'Write the Root Element 
            .WriteStartElement("Table")

            .WriteStartElement("Connection")
            .WriteStartElement("DBName")
            .WriteString(txtDBname.Text)
            .WriteEndElement()

            .WriteStartElement("ServerName")
            .WriteString(txtServname.Text)
            .WriteEndElement()

            .WriteStartElement("Authen")
            ' The authentication choice is stored as its index number, not its display text.
            .WriteString(ddAuthen.SelectedIndex)
            .WriteEndElement()

            .WriteStartElement("Username")
            .WriteString(txtUname.Text)
            .WriteEndElement()

            .WriteStartElement("Password")
            .WriteString(Encryption.EncryptDES(txtPass.Text, "YOUR_DES_KEY"))
            ' These three calls close Password, then Connection, then the Table root.
            .WriteEndElement()
            .WriteEndElement()
            .WriteEndElement()
            .WriteEndDocument()
            .Close()
        End With
    End Sub
    ''' <summary>
    ''' Copies the SS values back into the SQL Server fields, skipping them all when SS is Nothing.
    ''' </summary>
    Private Sub ReadConnSQL()
        If SS IsNot Nothing Then
            txtDBname.Text = SS.DBName
            txtServname.Text = SS.ServerName
            ddAuthen.SelectedIndex = SS.Authen
            txtUname.Text = SS.UserName
            txtPass.Text = SS.PassWord

        End If
    End Sub

    ''' <summary>
    ''' Calls MDIParentmain.ConnectDB before placing the RESTORE statement on SS.strQuery. The
    ''' target database name is fixed in the statement and is not taken from txtDBname.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            Dim FL As New Microsoft.Win32.OpenFileDialog()
            FL.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            FL.FileName = "bkPm2014_S8"
            FL.Filter = "SQL Database Backup Files (*.bak)|*.bak*"
            Dim dres As Boolean = True
            Dim nameDBRestore As String
            If FL.ShowDialog() = dres Then
                nameDBRestore = FL.FileName
                MDIParentmain.ConnectDB()
                ' Single quotes in the path are doubled, e.g. C:\o'k.bak becomes 'C:\o''k.bak'.
                SS.strQuery = "RESTORE DATABASE Pm2014_S8 FROM disk='" + nameDBRestore.Replace("'", "''") + "'"
                SS.SetValue(Nothing)
                MsgBox("Restore Database completed.", _
                    MsgBoxStyle.OkOnly, "Contoso Device")
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies every user table of a chosen Access file into the SQL Server database from the
    ''' fields. Each target table is emptied first. Tables named in TableIDENTIFY are filled row by
    ''' row with explicit identity values. All other tables are bulk copied. Per-table errors are
    ''' shown and the loop moves on.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            Dim pathAccessDb As String
            pathAccessDb = OpenFileDialog1.FileName.ToString
            DBtest.strConn = My.Settings.DBConnStr.Replace("path_name", pathAccessDb)
            If Not DBtest.TestConn() Then
                MsgBox("Cannot Connect Database", Microsoft.VisualBasic.MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' The OleDb connection stays open from TestConn and is used for the schema, the reads
            ' and the readers. DisConn closes it only after the loop.
            Dim schemaTable As DataTable = DBtest._DBConn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, Nothing)
            TConn.ServerName = txtServname.Text
            TConn.DBName = txtDBname.Text
            TConn.UserName = txtUname.Text
            TConn.PassWord = txtPass.Text
            TConn.Authen = ddAuthen.SelectedIndex
            TConn.CreateConn()
            ' Only entries of type TABLE are kept, which leaves out system tables and views in the
            ' schema list.
            Dim rows As DataRow() = schemaTable.Select("TABLE_TYPE = 'TABLE'")
            For Each row As DataRow In rows
                Dim tbClass As String = row("TABLE_NAME").ToString
                Try
                    ' This table is skipped entirely: it is neither truncated nor copied.
                    If tbClass = "Paste Errors" Then Continue For
                    ' Reopens the SQL Server connection if it is closed at this point.
                    If TConn.ObjConn.State = ConnectionState.Closed Then TConn.CreateConn()
                    TConn.strQuery = "TRUNCATE TABLE " + QuoteName(tbClass)
                    TConn.SetValue(Nothing)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

                If CBool(TableIDENTIFY(tbClass)) Then
                    Dim q As New Dictionary(Of String, Object)
                    Dim dtacc As DataTable = DBtest.GetData("SELECT * FROM " + QuoteName(tbClass))
                    If dtacc.Rows.Count > 0 Then ' if table NOT empty
                        For Each dr As DataRow In dtacc.Rows
                            ' Cleared for each row because TableSyntex adds fixed parameter names,
                            ' and Dictionary.Add throws on a duplicate key.
                            q.Clear()
                            ' IDENTITY_INSERT lets the explicit IDs from Access be inserted.
                            ' Turning it ON and OFF in the same batch matters because SQL Server
                            ' allows only one table per session to have it ON.
                            TConn.strQuery = "SET IDENTITY_INSERT " + tbClass + " ON "
                            TConn.strQuery &= TableSyntex(tbClass, dr, q) + " "
                            TConn.strQuery &= "SET IDENTITY_INSERT " + tbClass + " OFF"
                            If TConn.ObjConn.State = ConnectionState.Closed Then TConn.CreateConn()
                            ' Only NUM_RUN and SCHCLASS rows add parameters, so only they send
                            ' their dates through Extra with WithDatetime set.
                            If q.Count > 0 Then
                                Dim extra As New ConnSqlServer.Extra
                                extra.WithDatetime = True
                                extra.Item = q
                                TConn.SetValue(extra)
                            Else
                                TConn.SetValue(Nothing)
                            End If
                        Next
                    End If
                Else '---> MS ACCESS TO SQL
                    DBtest.cmd = New OleDbCommand("SELECT * FROM " + QuoteName(tbClass), DBtest._DBConn)
                    DBtest.reader = DBtest.cmd.ExecuteReader

                    ' With no column mappings, SqlBulkCopy matches columns by position, so the
                    ' Access column order must match the SQL Server table. The timeout is 120
                    ' seconds.
                    Using sqlbulk As New SqlBulkCopy(TConn.ObjConn)
                        sqlbulk.DestinationTableName = "dbo." + QuoteName(tbClass)
                        sqlbulk.BulkCopyTimeout = 120
                        Try
                            sqlbulk.WriteToServer(DBtest.reader)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        Finally
                            ' Closed in Finally because an open reader blocks further commands on
                            ' the same OleDb connection, and the next table needs it.
                            DBtest.reader.Close()
                        End Try
                    End Using
                End If
            Next
            DBtest.DisConn()
            TConn.DestroyConn()
            MsgBox("Complete !!", MsgBoxStyle.Information)
        End If
    End Sub
    ''' <summary>
    ''' Brackets an identifier and doubles any closing bracket, e.g. a]b becomes [a]]b].
    ''' </summary>
    Private Function QuoteName(ByVal name As String) As String
        Return "[" & name.Replace("]", "]]") & "]"
    End Function
    ''' <summary>
    ''' Quotes a value as SQL text with single quotes doubled, e.g. O'Neil becomes 'O''Neil'.
    ''' Nothing and DBNull both become ''.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return "'" & Convert.ToString(value).Replace("'", "''") & "'"
    End Function
    ''' <summary>
    ''' Numbers are written unquoted in invariant culture, e.g. 1.5 stays 1.5 rather than 1,5.
    ''' Nothing or DBNull gives an empty string. Any other type, such as Boolean, is quoted as text,
    ''' so True becomes 'True'.
    ''' </summary>
    Private Function SqlNumber(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Select Case Type.GetTypeCode(value.GetType())
            Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                 TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                Return Convert.ToString(value, System.Globalization.CultureInfo.InvariantCulture)
        End Select
        Return SqlText(value)
    End Function
    Private Function OrNull(ByVal literal As String) As String
        ' Both an empty literal and empty quoted text become NULL, so an empty Access string is
        ' stored as NULL.
        If literal.Length = 0 OrElse literal = "''" Then Return "NULL"
        Return literal
    End Function
    ''' <summary>
    ''' Lists, by exact name, the tables copied row by row with explicit identity values. It returns
    ''' an Object, which the caller turns into a Boolean with CBool.
    ''' </summary>
    Private Function TableIDENTIFY(ByVal tbName As String)
        Select Case tbName
            Case "DEPARTMENTS", "LEAVECLASS", "NUM_RUN", "SCHCLASS", "Machine", "UserMachineInformation"
                Return True
        End Select

        Return False
    End Function
    ''' <summary>
    ''' Builds one INSERT for a row, reading Access columns by position, so any unlisted positions
    ''' are not copied. Date and time columns become named parameters added to query rather than
    ''' literals. For a table not listed, only the INSERT INTO prefix is returned. Example:
    ''' DEPARTMENTS with item 0 = 5, item 1 = Sales and item 16 = C1 gives INSERT INTO DEPARTMENTS
    ''' (DEPTID,DEPTNAME,COMID) VALUES(5,'Sales','C1').
    ''' </summary>
    Private Function TableSyntex(ByVal tbName As String, ByVal r As DataRow, ByRef query As Dictionary(Of String, Object)) As String
        Dim tbSecondDATA As String = ""
        Dim Syntex As String = "INSERT INTO " + tbName + " "
        Select Case tbName
            Case "DEPARTMENTS"
                Syntex &= "(DEPTID,DEPTNAME,COMID) "
                Syntex &= String.Format("VALUES({0},{1},{2})", SqlNumber(r.Item(0)), SqlText(r.Item(1)), SqlText(r.Item(16)))
            Case "LEAVECLASS"
                Syntex &= "(LEAVEID, LEAVENAME, REPORTSYMBOL,COLOR) "
                Syntex &= String.Format("VALUES({0},{1},{2},{3})", SqlNumber(r.Item(0)), SqlText(r.Item(1)), SqlText(r.Item(2)), OrNull(SqlNumber(r.Item(3))))
            Case "NUM_RUN"
                Syntex &= "(NUM_RUNID, OLDID, NAME, STARTDATE, ENDDATE) "
                Syntex &= String.Format("VALUES({0},{1},{2},@START,@STOP)", OrNull(SqlNumber(r.Item(0))), OrNull(SqlNumber(r.Item(1))), SqlText(r.Item(2)))
                ' DBNull is passed through unchanged; any other value is converted with CDate.
                query.Add("@START", If(IsDBNull(r.Item(3)), CObj(DBNull.Value), CObj(CDate(r.Item(3)))))
                query.Add("@STOP", If(IsDBNull(r.Item(4)), CObj(DBNull.Value), CObj(CDate(r.Item(4)))))
            Case "SCHCLASS"
                Syntex &= "(SCHCLASSID, SCHNAME, STARTTIME, ENDTIME, LATEMINUTES, EARLYMINUTES, CHECKIN, CHECKOUT,"
                Syntex &= "CHECKINTIME1, CHECKINTIME2, CHECKOUTTIME1, CHECKOUTTIME2, COLOR, AUTOBIND, WorkDay, SensorID, WorkMins)"
                Syntex &= String.Format("VALUES({0},{1},@TIME1,@TIME2,{2},{3},{4},{5},", SqlNumber(r.Item(0)), SqlText(r.Item(1)), OrNull(SqlNumber(r.Item(4))), OrNull(SqlNumber(r.Item(5))), OrNull(SqlNumber(r.Item(6))), OrNull(SqlNumber(r.Item(7))))
                Syntex &= "@TIME3,@TIME4,@TIME5,@TIME6,"
                Syntex &= String.Format("{0},{1},{2},{3},{4})", OrNull(SqlNumber(r.Item(12))), OrNull(SqlNumber(r.Item(13))), OrNull(SqlNumber(r.Item(14))), SqlText(r.Item(15)), OrNull(SqlNumber(r.Item(16))))
                query.Add("@TIME1", If(IsDBNull(r.Item(2)), CObj(DBNull.Value), CObj(CDate(r.Item(2)))))
                query.Add("@TIME2", If(IsDBNull(r.Item(3)), CObj(DBNull.Value), CObj(CDate(r.Item(3)))))
                query.Add("@TIME3", If(IsDBNull(r.Item(8)), CObj(DBNull.Value), CObj(CDate(r.Item(8)))))
                query.Add("@TIME4", If(IsDBNull(r.Item(9)), CObj(DBNull.Value), CObj(CDate(r.Item(9)))))
                query.Add("@TIME5", If(IsDBNull(r.Item(10)), CObj(DBNull.Value), CObj(CDate(r.Item(10)))))
                query.Add("@TIME6", If(IsDBNull(r.Item(11)), CObj(DBNull.Value), CObj(CDate(r.Item(11)))))
            Case "Machine"
                Syntex &= "(ID,MachineAlias,ConnectType,IP,SerialPort,Port,Baudrate,MachineNumber,CommPassword,ProductType,Series)"
                tbSecondDATA = String.Format("VALUES({0},{1},{2},{3},{4},{5},{6},{7},{8},{9},{10})",
                                                        OrNull(SqlNumber(r.Item(0))), OrNull(SqlText(r.Item(1))), OrNull(SqlText(r.Item(2))),
                                                        OrNull(SqlText(r.Item(3))), OrNull(SqlNumber(r.Item(4))), OrNull(SqlNumber(r.Item(5))),
                                                        OrNull(SqlNumber(r.Item(6))), OrNull(SqlNumber(r.Item(7))), OrNull(SqlNumber(r.Item(10))),
                                                        OrNull(SqlText(r.Item(20))), OrNull(SqlText(r.Item(22))))
                Syntex &= tbSecondDATA
            Case "UserMachineInformation"
                Syntex &= "(ID,UserMachineNumber,UI_ID,UMS_Name,CardNumber,Password,Privilege)"
                tbSecondDATA = String.Format("VALUES({0},{1},{2},{3},{4},{5},{6})", OrNull(SqlNumber(r.Item(0))), OrNull(SqlText(r.Item(1))),
                                                        OrNull(SqlText(r.Item(2))), OrNull(SqlText(r.Item(3))), OrNull(SqlText(r.Item(4))),
                                                        OrNull(SqlText(r.Item(5))), OrNull(SqlText(r.Item(6))))
                Syntex &= tbSecondDATA
        End Select
        Return Syntex
    End Function
    ''' <summary>
    ''' Wraps one OleDb connection. Assigning strConn creates a new unopened connection, and reading
    ''' strConn returns Nothing.
    ''' </summary>
    Private Class DBTestConn
        Public _DBConn As OleDbConnection
        Public cmd As OleDbCommand
        Public reader As OleDbDataReader
        Property strConn() As String
            Get
                Return Nothing
            End Get
            Set(ByVal value As String)
                _DBConn = New OleDbConnection(value)
            End Set
        End Property
        ''' <summary>
        ''' Leaves the connection open on success, so callers must call DisConn. Any exception is
        ''' swallowed and reported as False.
        ''' </summary>
        Public Function TestConn() As Boolean
            Try
                _DBConn.Open()
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Sub DisConn()
            _DBConn.Close()
        End Sub
        ''' <summary>
        ''' Fills a new table from the query on the current connection. The adapter leaves an
        ''' already open connection open.
        ''' </summary>
        Public Function GetData(ByVal Query As String) As DataTable
            Dim adp As New OleDbDataAdapter(Query, _DBConn)
            Dim tbl As New DataTable
            adp.Fill(tbl)
            Return tbl
        End Function
    End Class
End Class
