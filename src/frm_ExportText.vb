' Searches stored attendance punches for employees picked from a company and department tree,
' shows the results in one of three tabs, and hands the chosen grid to an export dialog. Load
' builds the tree, and selecting a node fills the checked employee list. The search button saves
' the date, time and shift settings, then starts a background thread whose worker depends on the
' selected tab: raw punches, each day's first and last punch, or a per-day in/out summary. Each
' worker reads the form's pickers and checked list, queries the database, and passes results and
' UI changes back through Invoke-based helpers. The shared rset flag lets the stop buttons end the
' summary loop early.
Imports System.Threading
Imports System.Globalization

Public Class frm_ExportText
    ''' <summary>
    ''' Fixed culture used both to parse the "HH:mm" shift settings and to format the date literals
    ''' in the DataTable filters, so neither depends on the machine's regional settings.
    ''' </summary>
    Dim enUS As New CultureInfo("en-US") '<= for dateTime

#Region "Delegate"
    ''' <summary>
    ''' Signatures the Set* helpers below use to re-enter themselves on the UI thread through
    ''' Invoke, since the search workers run on a background thread.
    ''' </summary>
    Public Delegate Sub ButtonEnable(ByVal [text] As Boolean, ByVal obj As Button)
    Public Delegate Sub Panelvisible(ByVal [text] As Boolean, ByVal obj As Panel)
    Public Delegate Sub SetLabelCallback(ByVal [text] As String, ByVal obj As Label)
    Public Delegate Sub SetDgvDatasourceCallBack(ByVal Source As Object, ByVal Dgv As DataGridView)
#End Region

    ''' <summary>
    ''' Stop flag. Each search resets it to False and StopThread sets it to True. Only the summary
    ''' worker checks it, between rows.
    ''' </summary>
    Dim rset As Boolean
    ''' <summary>
    ''' Holds the most recently started worker. Each search overwrites it, and IsBackground lets the
    ''' process exit while a worker is still running.
    ''' </summary>
    Dim newThread As Thread
    Private Sub frm_ExportText_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Captions and headers are assigned from shared values. One failing assignment skips
            ' the rest of its block only, because every group has its own Try.
            Label7.Text = M522
            Me.Text = M6
            Label3.Text = M111
            Label8.Text = M111
            Label12.Text = M111
            Label4.Text = M112
            CIn.Text = M112
            Label11.Text = M112

            btsearh.Text = M120
            ToolStripButton10.Text = M121
            btselectall.Text = M118
            btcancelall.Text = M119

            TabControl1.TabPages(0).Text = M6
            TabControl1.TabPages(1).Text = M399
            TabControl1.TabPages(2).Text = M400
            GroupBox1.Text = M227
            GroupBox2.Text = M228

        Catch ex As Exception

        End Try
        Try
            Me.Top = 0
            Me.Left = 0
            ' Fill docking makes the form take up its parent's whole client area, so the Top and
            ' Left values above only matter before docking applies.
            Me.Dock = DockStyle.Fill
            Try
                ' Export stays disabled until a worker's Finally block re-enables it, so there is
                ' always a finished result to hand to the export dialog.
                ToolStripButton10.Enabled = False
            Catch ex1 As Exception
            End Try
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            ' The start date comes back from the saved setting, but the end date always starts at
            ' the current moment.
            DateTimePicker1.Value = My.Settings.dstart
            DateTimePicker2.Value = Now
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            ToolStripButton10.Enabled = False
        Catch ex As Exception
            ErrorLog(ex)
        End Try

        Try
            ' Builds the tree before any employee list exists. Selecting a node later triggers
            ' LoadNodeEmployees.
            DepartmenNode()
            CheckedListBox1.CheckOnClick = True
        Catch ex As Exception
            ErrorLog(ex)
        End Try

        ' Header order here must match the DataPropertyName mapping each worker sets on the same
        ' column indexes.
        Try
            DataGridView1.Columns(0).HeaderText = M224
            DataGridView1.Columns(1).HeaderText = M223
            DataGridView1.Columns(2).HeaderText = M160
            DataGridView1.Columns(3).HeaderText = M221
            DataGridView1.Columns(4).HeaderText = M202
            DataGridView1.Columns(5).HeaderText = M48
            DataGridView1.Columns(6).HeaderText = M347
            DataGridView1.Columns(7).HeaderText = M394
            DataGridView1.Columns(8).HeaderText = M393
            DataGridView1.Columns(9).HeaderText = M14
        Catch ex As Exception
            ErrorLog(ex)
        End Try

        Try
            DataGridView2.Columns(0).HeaderText = M224
            DataGridView2.Columns(1).HeaderText = M223
            DataGridView2.Columns(2).HeaderText = M160
            DataGridView2.Columns(3).HeaderText = M221
            DataGridView2.Columns(4).HeaderText = M202
            DataGridView2.Columns(5).HeaderText = M48
            DataGridView2.Columns(6).HeaderText = M394
            DataGridView2.Columns(7).HeaderText = M14
        Catch ex As Exception
            ErrorLog(ex)
        End Try

        Try
            DataGridView5.Columns(0).HeaderText = M224
            DataGridView5.Columns(1).HeaderText = M223
            DataGridView5.Columns(2).HeaderText = M160
            DataGridView5.Columns(3).HeaderText = M221
            DataGridView5.Columns(4).HeaderText = M202
            DataGridView5.Columns(5).HeaderText = M263
            DataGridView5.Columns(6).HeaderText = M264
            DataGridView5.Columns(7).HeaderText = M401
        Catch ex As Exception
            ErrorLog(ex)
        End Try

        Try
            MaskedTextBox3.Text = My.Settings.Oduty
            MaskedTextBox1.Text = My.Settings.Oduty1
            MaskedTextBox2.Text = My.Settings.Offduty
            MaskedTextBox4.Text = My.Settings.Offduty1
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        ' Ends with the same DisConnectDB call each query path makes once its database work is
        ' done.
        MDIParentmain.DisConnectDB()
    End Sub

    ''' <summary>
    ''' Saves the pickers and shift fields before starting a worker. The summary worker reads
    ''' My.Settings.Oduty and the related settings rather than the text boxes, so this order keeps
    ''' it in step with what is on screen.
    ''' </summary>
    Private Sub btsearh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btsearh.Click
        Try
            My.Settings.dstart = DateTimePicker1.Value
            My.Settings.dstop = DateTimePicker2.Value
        Catch ex As Exception
            ErrorLog(ex)
        End Try

        Try
            My.Settings.Oduty = MaskedTextBox3.Text
            My.Settings.Oduty1 = MaskedTextBox1.Text
            My.Settings.Offduty = MaskedTextBox2.Text
            My.Settings.Offduty1 = MaskedTextBox4.Text
            My.Settings.Save()
        Catch ex As Exception
            ErrorLog(ex)
        End Try

        Try
            ' Compares dates only. For example, a start on the 10th and an end on the 9th gives
            ' -1, so no worker starts. Equal dates give 0 and are allowed.
            If DateDiff(DateInterval.Day, Convert.ToDateTime(DateTimePicker1.Value).Date, Convert.ToDateTime(DateTimePicker2.Value).Date) < 0 Then Exit Sub
            Select Case (TabControl1.SelectedIndex)
                Case 0
                    Try
                        rset = False
                        DataGridView1.DataSource = Nothing
                        ' The grid was cleared just above, so an empty result leaves it blank
                        ' instead of showing the previous search. The worker disables this button
                        ' as its first step.
                        newThread = New Thread(AddressOf SerchOnValueRealtime)
                        newThread.IsBackground = True
                        newThread.Start()
                    Catch ex As Exception
                        ErrorLog(ex)
                    End Try
                Case 1
                    Try
                        rset = False
                        DataGridView2.DataSource = Nothing
                        newThread = New Thread(AddressOf CHECKFIRTINOUT)
                        newThread.IsBackground = True
                        newThread.Start()
                    Catch ex As Exception
                        ErrorLog(ex)
                    End Try
                Case 2
                    Try
                        rset = False
                        newThread = New Thread(AddressOf SerchOnValueRealtimeEasy1)
                        newThread.IsBackground = True
                        newThread.Start()
                    Catch ex As Exception
                    End Try
            End Select
        Catch ex1 As Exception
            ErrorLog(ex1)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the export dialog modally for the grid that belongs to the current tab. ShowDialog
    ''' blocks here until that dialog closes.
    ''' </summary>
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        Select Case (TabControl1.SelectedIndex)
            Case 0
                Try
                    Dim frm As New Gardezo_exporttxt
                    frm.dgviewExport = DataGridView1
                    frm._index = 0
                    frm.vDeviceEnable = True
                    frm.ShowDialog()
                Catch ex As Exception
                    ErrorLog(ex)
                End Try
            Case 1
                Try
                    Dim frm1 As New Gardezo_exporttxt
                    frm1.dgviewExport = DataGridView2
                    frm1._index = 1
                    frm1.vDeviceEnable = True
                    frm1.ShowDialog()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Case 2
                Try
                    Dim frm2 As New Gardezo_exporttxt
                    frm2.dgviewExport = DataGridView5
                    frm2._index = 2
                    ' Only the summary tab sets Tag to 2 and vDeviceEnable to False. The other two
                    ' tabs pass True.
                    frm2.Tag = 2
                    frm2.vDeviceEnable = False
                    frm2.ShowDialog()
                Catch ex As Exception
                    ErrorLog(ex)
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Checks every employee in the list. The workers build their badge filter only from
    ''' CheckedItems.
    ''' </summary>
    Private Sub btselectall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btselectall.Click
        Try
            Dim I As Integer
            For I = 0 To CheckedListBox1.Items.Count - 1
                CheckedListBox1.SetItemCheckState(I, CheckState.Checked)
            Next
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    Private Sub btcancelall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btcancelall.Click
        Try
            Dim I As Integer
            For I = 0 To CheckedListBox1.Items.Count - 1
                CheckedListBox1.SetItemCheckState(I, CheckState.Unchecked)
            Next
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Node keys are COMID for company nodes and DEPTID for department nodes, and LoadNodeEmployees
    ''' tells them apart by whether the key is numeric.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Try
            LoadNodeEmployees(TreeView1.SelectedNode.Name)
            MDIParentmain.DisConnectDB()
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    Private Sub btcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            rset = True
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Export is disabled only on a tab at index 3. Every other tab index enables it.
        ToolStripButton10.Enabled = Not (TabControl1.SelectedIndex = 3)
    End Sub

    ''' <summary>
    ''' Refills the checked list with "Badgenumber:Name" entries, all checked, for either one
    ''' department or every department of one company. The workers later reduce each entry through
    ''' cutstring to the value matched against Badgenumber. The return value is always Nothing.
    ''' </summary>
    Private Function LoadNodeEmployees(ByVal sDp As String)
        Try
            ' Cleared first so an empty or failing query leaves an empty list instead of the
            ' previous node's employees.
            CheckedListBox1.Items.Clear()
        Catch ex As Exception
        End Try
        Try
            Dim ds As DataSet
            Dim sFrom As String = ""
            MDIParentmain.ConnectDB()
            sFrom = "SELECT USERINFO.USERID,USERINFO.Badgenumber, USERINFO.SSN, USERINFO.Name, USERINFO.Gender, USERINFO.TITLE, USERINFO.FPHONE, " & _
            "USERINFO.BIRTHDAY, USERINFO.HIREDDAY, USERINFO.street, USERINFO.CITY, USERINFO.STATE, USERINFO.ZIP, USERINFO.OPHONE, " & _
            "DEPARTMENTS.DEPTNAME, USERINFO.MINZU, USERINFO.CardNo, USERINFO.privilege, " & _
            "COMPANY.COMID, COMPANY.COMNAMETH "
            sFrom += "FROM (USERINFO INNER JOIN DEPARTMENTS ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID) " & _
            "INNER JOIN COMPANY ON DEPARTMENTS.COMID = COMPANY.COMID "
            ' A numeric key is used directly as DEFAULTDEPTID. Any other key is treated as a
            ' COMID, with single quotes doubled so the text stays one SQL literal.
            If Varmoduls.IsNumeric(sDp) = True Then
                sFrom += "WHERE DEFAULTDEPTID= " & sDp
            Else
                sFrom += "WHERE DEFAULTDEPTID IN ((SELECT DEPTID FROM DEPARTMENTS WHERE COMID='" & Replace(sDp, "'", "''") & "'))"
            End If
            ' Badge numbers are sorted as integers so that "10" follows "9". Each branch uses its
            ' own engine's conversion syntax.
            If My.Settings.ConnType = DB_ACCESS Then sFrom = sFrom & " ORDER BY INT(USERINFO.Badgenumber)"
            If My.Settings.ConnType = DB_SQLSERVER Then sFrom = sFrom & " ORDER BY CAST(USERINFO.Badgenumber AS bigint)"
            ds = GetDataDS(sFrom, "", Nothing)
            If ds.Tables(0).Rows.Count = 0 Then Exit Try
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                ' The second argument checks each new item, so a fresh selection searches everyone
                ' in it until items are unchecked.
                CheckedListBox1.Items.Add(ds.Tables(0).Rows(i)("Badgenumber").ToString & ":" & ds.Tables(0).Rows(i)("Name").ToString, True)
            Next i
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Rebuilds the tree as companies, with the 'OUR' company first, each holding its departments
    ''' in DEPTID order. Company nodes are keyed by COMID and department nodes by DEPTID.
    ''' </summary>
    Sub DepartmenNode()
        Try
            Dim row As Integer = 0
            Dim ds As DataSet
            Dim sFrom As String
            Dim tn As New TreeNode
            Try
                TreeView1.Nodes.Clear()
            Catch ex As Exception
                ErrorLog(ex)
            End Try
            Try
                TreeView1.ImageList = ImageList1
            Catch ex As Exception
            End Try
            sFrom = " SELECT  COMID, COMNAMETH"
            sFrom = sFrom & " FROM COMPANY"
            ds = GetDataDS(sFrom, "", Nothing)
            Dim tnF As New TreeNode
            ' The first query's connection is closed here if still open. Each department query
            ' below calls GetDataDS again.
            If clsConn.DBConn.State = ConnectionState.Open Then clsConn.DBConn.Close()
            If ds.Tables(0).Rows.Count = 0 Then Exit Sub
            ' COMPANY must contain a row with COMID 'OUR'. Without it, dr(0) throws and the outer
            ' Catch logs the error, leaving the tree empty.
            Dim dr() = ds.Tables(0).Select("COMID = 'OUR'")
            'Add 'our' record to first row
            Dim drRow = ds.Tables(0).NewRow()
            ' Copies the values into a new detached row because the existing row is already in the
            ' table. The original is removed, and the copy is inserted at position 0.
            drRow.ItemArray = dr(0).ItemArray
            ds.Tables(0).Rows.Remove(dr(0))
            ds.Tables(0).Rows.InsertAt(drRow, 0)
            For Node As Integer = 0 To ds.Tables(0).Rows.Count - 1
                ' The node key is the COMID, and it is handed to LoadNodeEmployees when the node is
                ' selected. Image 0 is used for companies.
                TreeView1.Nodes.Add(ds.Tables(0).Rows(Node)("COMID").ToString, ds.Tables(0).Rows(Node)("COMNAMETH").ToString, 0, 0)
                ' Each company has its own Try, so a failing department query logs the error and
                ' the loop moves on to the next company.
                Try
                    sFrom = " SELECT     COMPANY.COMID, COMPANY.COMNAMETH, DEPARTMENTS.DEPTID, DEPARTMENTS.DEPTNAME, DEPARTMENTS.SUPDEPTID"
                    sFrom = sFrom & " FROM COMPANY INNER JOIN"
                    sFrom = sFrom & "   DEPARTMENTS ON COMPANY.COMID = DEPARTMENTS.COMID"
                    sFrom = sFrom & "  WHERE  DEPARTMENTS.COMID ='" & Replace(ds.Tables(0).Rows(Node)("COMID").ToString, "'", "''") & "' order by DEPARTMENTS.DEPTID asc"
                    Dim ds1 As DataSet = GetDataDS(sFrom, "", Nothing)
                    If ds1.Tables(0).Rows.Count = 0 Then Exit Try
                    For F As Integer = 0 To ds1.Tables(0).Rows.Count - 1
                        ' TreeView1.Nodes(Node) lines up with row Node because the tree was
                        ' cleared and companies were added in the same order. Departments use
                        ' image 1, and image 2 when selected.
                        TreeView1.Nodes(Node).Nodes.Add(ds1.Tables(0).Rows(F)("DEPTID").ToString, ds1.Tables(0).Rows(F)("DEPTNAME").ToString, 1, 2)
                    Next F
                Catch ex As Exception
                    ErrorLog(ex)
                End Try
            Next Node
            TreeView1.ExpandAll()
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

#Region "Serch On value Real Time"
    ''' <summary>
    ''' Worker for tab 0. It lists every punch of the checked employees between the merged start and
    ''' end date-times, ordered by numeric badge and then time.
    ''' </summary>
    Private Sub SerchOnValueRealtime()
        Try
            ' UI changes go through the Invoke helpers because this runs on the background thread
            ' started by btsearh_Click.
            SetPanelvisible(True, Panel2)
            SetLabelbox("In Processing", Label1)
            SetButtonEnable(False, btsearh)
            SetButtonEnable(False, ToolStripButton10)
        Catch ex As Exception

        End Try
        Try
            Dim ds1 As DataTable
            Dim sFrom1 As String
            ' Each bound joins a date picker with a time picker through MergeTime, giving the full
            ' window that is passed as @TIME1 and @TIME2.
            Dim Ftime As DateTime = MergeTime(DateTimePicker1.Value, DateTimePicker3.Value)
            Dim Stime As DateTime = MergeTime(DateTimePicker2.Value, DateTimePicker4.Value)
            Dim addSesor As String = ""

            ' Builds a quoted, comma-separated IN list with single quotes doubled. For example,
            ' two checked items reduced to 7 and 12 give "'7','12',", and the trailing comma is
            ' cut off next.
            For Each i As Object In CheckedListBox1.CheckedItems
                addSesor = addSesor & String.Format("'{0}',", Replace(cutstring(i.ToString), "'", "''"))
            Next
            ' At least one item must be checked. With none, Substring receives length -1 and
            ' throws, the Catch logs it, and Finally restores the buttons.
            addSesor = addSesor.Substring(0, addSesor.Length - 1)

            sFrom1 = ""
            sFrom1 &= "   SELECT USERINFO.Badgenumber, USERINFO.Name, USERINFO.SSN, USERINFO.CardNo, USERINFO.DEFAULTDEPTID, DEPARTMENTS.DEPTNAME, " & _
            "CHECKINOUT.CHECKTIME, CHECKINOUT.SENSORID, CHECKINOUT.VERIFYCODE, CHECKINOUT.WorkCode, CHECKINOUT.sn, CODEJOB.CODENAME,COMPANY.COMNAMETH, COMPANY.COMNAMEEN"
            ' Inner joins keep only punches whose badge has a user and department. The left joins
            ' keep punches that have no matching job code or company.
            sFrom1 &= " FROM ((CHECKINOUT INNER JOIN (USERINFO INNER JOIN DEPARTMENTS ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID) ON CHECKINOUT.Badgenumber = USERINFO.Badgenumber) LEFT JOIN CODEJOB ON CHECKINOUT.CHECKTYPE = CODEJOB.VALUEJOB)LEFT JOIN  COMPANY ON DEPARTMENTS.COMID = COMPANY.COMID"
            sFrom1 &= " Where USERINFO.Badgenumber IN (" & addSesor & ") AND CHECKINOUT.CHECKTIME  between @TIME1 And @TIME2"
            If My.Settings.ConnType = DB_ACCESS Then sFrom1 += " ORDER BY INT(USERINFO.Badgenumber), CHECKINOUT.CHECKTIME ASC "
            If My.Settings.ConnType = DB_SQLSERVER Then sFrom1 += " ORDER BY CAST(USERINFO.Badgenumber AS bigint), CHECKINOUT.CHECKTIME ASC "
            Dim dicParam As New Dictionary(Of String, Object)

            dicParam.Add("@TIME1", Ftime)
            dicParam.Add("@TIME2", Stime)
            ds1 = GetDataWithDate(sFrom1, dicParam)
            ' With no rows, the grid stays as cleared by the search button. Exit Try still runs
            ' Finally.
            If ds1.Rows.Count = 0 Then Exit Try

            ' Columns are defined in the designer, so AutoGenerateColumns is off and each column
            ' is tied to a result field by name. Header order in Load must match these indexes.
            DataGridView1.AutoGenerateColumns = False
            DataGridView1.Columns(0).DataPropertyName = "Badgenumber"
            DataGridView1.Columns(1).DataPropertyName = "SSN"
            DataGridView1.Columns(2).DataPropertyName = "Name"
            DataGridView1.Columns(3).DataPropertyName = "DEPTNAME"
            DataGridView1.Columns(4).DataPropertyName = "CHECKTIME"
            DataGridView1.Columns(5).DataPropertyName = "SENSORID"
            DataGridView1.Columns(6).DataPropertyName = "VERIFYCODE"
            DataGridView1.Columns(8).DataPropertyName = "sn"
            DataGridView1.Columns(9).DataPropertyName = "COMNAMETH"

            ' Binding goes through vSetDgvDatasource so DataSource is set on the grid's own
            ' thread.
            vSetDgvDatasource(ds1, DataGridView1)
        Catch ex As Exception
            ErrorLog(ex)
        Finally
            ' Finally runs on success, on an empty result and on error, so the panel always hides
            ' and both buttons come back.
            SetPanelvisible(False, Panel2)
            SetButtonEnable(True, btsearh)
            SetButtonEnable(True, ToolStripButton10)
        End Try
        MDIParentmain.DisConnectDB()
    End Sub
#End Region

#Region "Check Time First In/Out"
    Private Sub CHECKFIRTINOUT()

        Try
            SetPanelvisible(True, Panel3)
            SetLabelbox("In Processing ...", Label2)
            SetButtonEnable(False, btsearh)
            SetButtonEnable(False, ToolStripButton10)
        Catch ex As Exception

        End Try

        Try
            Dim ds As DataTable

            Dim dt As New DataTable
            dt.Columns.Add("Badgenumber")
            dt.Columns.Add("SSN")
            dt.Columns.Add("Name")
            dt.Columns.Add("DEPTNAME")
            dt.Columns.Add("CHECKTIME", GetType(DateTime))
            dt.Columns.Add("SENSORID", GetType(Integer))
            dt.Columns.Add("IO")
            dt.Columns.Add("COMNAMETH")

            Dim Ftime As DateTime = MergeTime(DateTimePicker1.Value, DateTimePicker3.Value)
            Dim Stime As DateTime = MergeTime(DateTimePicker2.Value, DateTimePicker4.Value)
            Dim addSesor As String = ""

            For Each i As Object In CheckedListBox1.CheckedItems
                addSesor = addSesor & String.Format("'{0}',", Replace(cutstring(i.ToString), "'", "''"))
            Next
            addSesor = addSesor.Substring(0, addSesor.Length - 1)
            Dim sFrom As String
            sFrom = ""
            sFrom = "SELECT    USERINFO.Badgenumber, USERINFO.Name, USERINFO.SSN, USERINFO.CardNo, USERINFO.DEFAULTDEPTID, DEPARTMENTS.DEPTNAME, t1.CHECKTIME, t1.SENSORID, COMPANY.COMNAMETH, COMPANY.COMNAMEEN,"
            ' When a day has a single punch, min and max are equal, and both CASE and SWITCH
            ' return the first match, so that punch is labelled 'I'.
            If My.Settings.ConnType = DB_SQLSERVER Then
                sFrom &= " CASE WHEN t1.CHECKTIME = t2.min_mdate THEN 'I' WHEN t1.CHECKTIME = t2.max_mdate THEN 'O' END as IO "
            Else
                sFrom &= " SWITCH (t1.CHECKTIME = t2.min_mdate , 'I' , t1.CHECKTIME = t2.max_mdate , 'O') as IO "
            End If
            sFrom &= " FROM  (((CHECKINOUT  t1 "
            sFrom &= " Left Join "
            ' Derived table t2 gives one row per badge and calendar day, holding that day's first
            ' and last punch. The two branches use each engine's way of dropping the time part.
            sFrom &= " (SELECT "
            sFrom &= " MIN(CHECKTIME) AS min_mdate,"
            sFrom &= " MAX(CHECKTIME) AS max_mdate,"
            sFrom &= " Badgenumber"
            sFrom &= " FROM "
            sFrom &= " CHECKINOUT "
            If My.Settings.ConnType = DB_SQLSERVER Then
                sFrom &= " GROUP BY Badgenumber,DATEADD(day, DATEDIFF(day, 0, CHECKTIME), 0))  t2"
            Else
                sFrom &= " GROUP BY Badgenumber,DateValue(CHECKTIME))  t2"
            End If
            ' t2 is joined on badge only, so each punch meets every day's row for that badge. The
            ' WHERE clause below keeps only the pairing whose min or max equals the punch time.
            sFrom &= " ON t1.Badgenumber = t2.Badgenumber )"
            sFrom &= " INNER JOIN (USERINFO INNER JOIN DEPARTMENTS ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID) "
            sFrom &= " ON t1.Badgenumber = USERINFO.Badgenumber )"
            sFrom &= " Left outer JOIN COMPANY ON DEPARTMENTS.COMID = COMPANY.COMID )"
            sFrom &= " WHERE "
            sFrom &= " t1.Badgenumber = t2.Badgenumber "
            sFrom &= " AND t1.CHECKTIME IN (t2.min_mdate , t2.max_mdate)"
            sFrom &= " AND t1.CHECKTIME between @TIME1 And @TIME2 "
            sFrom = sFrom & " And t1.Badgenumber IN (" & addSesor & ") "

            Dim dicParam As New Dictionary(Of String, Object)

            dicParam.Add("@TIME1", Ftime)
            dicParam.Add("@TIME2", Stime)

            ds = GetDataWithDate(sFrom, dicParam)

            ' Exit Sub inside Try still runs Finally, so the panel and buttons are restored.
            If ds Is Nothing Then
                Exit Sub
            End If

            ' Designer columns are mapped by name onto the query's fields, including the computed
            ' IO column.
            DataGridView2.AutoGenerateColumns = False
            DataGridView2.Columns(0).DataPropertyName = "Badgenumber"
            DataGridView2.Columns(1).DataPropertyName = "SSN"
            DataGridView2.Columns(2).DataPropertyName = "Name"
            DataGridView2.Columns(3).DataPropertyName = "DEPTNAME"
            DataGridView2.Columns(4).DataPropertyName = "CHECKTIME"
            DataGridView2.Columns(5).DataPropertyName = "SENSORID"
            DataGridView2.Columns(6).DataPropertyName = "IO"
            DataGridView2.Columns(7).DataPropertyName = "COMNAMETH"

            vSetDgvDatasource(ds, DataGridView2)
        Catch ex As Exception
            ErrorLog(ex)
        Finally
            SetPanelvisible(False, Panel3)
            SetButtonEnable(True, btsearh)
            SetButtonEnable(True, ToolStripButton10)
        End Try

        MDIParentmain.DisConnectDB()


    End Sub
#End Region

#Region "Serch On value Real Time Easy"

    ''' <summary>
    ''' Worker for tab 2. It builds one summary row per checked employee per day, holding the
    ''' earliest punch in the on-duty window, the latest in the off-duty window, and the count of
    ''' punches between the two.
    ''' </summary>
    Private Sub SerchOnValueRealtimeEasy1()

        Try
            SetPanelvisible(True, Panel4)
            SetLabelbox("In Processing ...", Label5)
            SetButtonEnable(False, btsearh)
            SetButtonEnable(False, ToolStripButton10)
        Catch ex As Exception

        End Try
        Try
            Dim dt As DataTable
            Dim ds As DataTable
            Dim ds1 As DataTable

            dt = New DataTable
            ' Typed Int64 so badge numbers sort numerically in the grid. Each num assigned later
            ' must therefore convert to an integer.
            dt.Columns.Add("Badgenumber", GetType(System.Int64))
            dt.Columns.Add("SSN")
            dt.Columns.Add("Name")
            dt.Columns.Add("DEPTNAME")
            dt.Columns.Add("CHECKTIME", GetType(DateTime))
            dt.Columns.Add("IN")
            dt.Columns.Add("OUT")
            dt.Columns.Add("Count")
            ' Each setting must be in exact "HH:mm" form. Any other text makes ParseExact throw,
            ' and the Catch logs it before any row is built.
            Dim default_inTime As DateTime = DateTime.ParseExact(My.Settings.Oduty, "HH:mm", enUS)
            Dim default_inTime1 As DateTime = DateTime.ParseExact(My.Settings.Oduty1, "HH:mm", enUS)
            Dim default_outTime As DateTime = DateTime.ParseExact(My.Settings.Offduty, "HH:mm", enUS)
            Dim default_outTime1 As DateTime = DateTime.ParseExact(My.Settings.Offduty1, "HH:mm", enUS)

            ' These bounds limit the database query, and Ftime is also the base that each day's
            ' windows are offset from.
            Dim Ftime As DateTime = MergeTime(DateTimePicker1.Value, DateTimePicker3.Value)
            Dim Stime As DateTime = MergeTime(DateTimePicker2.Value, DateTimePicker4.Value)

            Dim addSesor As String = ""
            For Each i As Object In CheckedListBox1.CheckedItems
                addSesor = addSesor & String.Format("'{0}',", Replace(cutstring(i.ToString), "'", "''"))
            Next
            addSesor = addSesor.Substring(0, addSesor.Length - 1)

            Dim sFrom As String
            sFrom = ""
            ' Loads every user with their department once, so the per-day loop can look up SSN,
            ' name and department without more queries.
            sFrom = "  SELECT USERINFO.USERID, USERINFO.Badgenumber,USERINFO.SSN, USERINFO.Name, DEPARTMENTS.DEPTNAME"
            sFrom = sFrom & " FROM USERINFO INNER JOIN DEPARTMENTS ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID"
            If My.Settings.ConnType = DB_ACCESS Then sFrom = sFrom & " ORDER BY INT(Badgenumber)"
            If My.Settings.ConnType = DB_SQLSERVER Then sFrom = sFrom & " ORDER BY CAST(Badgenumber AS bigint)"
            ds = GetData(sFrom)

            ' Fetches only badge and time for the checked employees within the range. Per-day
            ' filtering then happens in memory on this table.
            sFrom = " SELECT Badgenumber, CHECKTIME"
            sFrom = sFrom & " FROM CHECKINOUT"
            sFrom = sFrom & " Where Badgenumber IN (" & addSesor & ") AND (CHECKTIME between @TIME1 And @TIME2)"
            sFrom = sFrom & " ORDER by CHECKTIME ASC"

            Dim dicParam As New Dictionary(Of String, Object)

            dicParam.Add("@TIME1", Ftime)
            dicParam.Add("@TIME2", Stime)

            ds1 = GetDataWithDate(sFrom, dicParam)

            For Each obj As Object In CheckedListBox1.CheckedItems 'All Name
                Dim num As String = cutstring(obj.ToString)
                ' DateDiff counts whole days, and the loop includes both ends. For example, a
                ' start on the 1st and an end on the 3rd gives i = 0, 1 and 2, which is three rows
                ' per employee.
                For i As Integer = 0 To DateDiff(DateInterval.Day, DateTimePicker1.Value.Date, DateTimePicker2.Value.Date)
                    Dim iT As Object
                    Dim oT As Object
                    Dim Count As Long = 0
                    ' Each checked badge must exist in the user table. Otherwise the (0) index
                    ' throws and the whole search ends in the Catch.
                    Dim UseRow As DataRow = ds.Select("Badgenumber = '" & num & "'")(0)
                    ' When the punch query returns Nothing, the row is still added with empty IN
                    ' and OUT values and a Count of 0.
                    If ds1 IsNot Nothing Then
                        Dim n_Ftime As DateTime = Ftime.AddDays(i)
                        Dim Ftimes As DateTime = MergeTime(n_Ftime, default_inTime)
                        Dim Ftimes1 As DateTime = MergeTime(n_Ftime, default_inTime1)
                        Dim Stimes As DateTime = MergeTime(n_Ftime, default_outTime)
                        Dim Stimes1 As DateTime = MergeTime(n_Ftime, default_outTime1)

                        ' The four bounds must run in time order. When the on-duty end falls
                        ' before its start, for example 23:00 to 01:00, it and both off-duty
                        ' bounds move to the next day.
                        If Ftimes > Ftimes1 Then
                            Ftimes1 = Ftimes1.AddDays(1)
                            Stimes = Stimes.AddDays(1)
                            Stimes1 = Stimes1.AddDays(1)
                        Else
                            ' Example: on-duty 22:00 to 23:30 and off-duty 06:00 to 08:00. Since
                            ' 23:30 is later than 06:00, the off-duty window becomes 06:00 to
                            ' 08:00 on the following morning.
                            If Ftimes1 > Stimes Then
                                Stimes = Stimes.AddDays(1)
                                Stimes1 = Stimes1.AddDays(1)
                            Else
                                ' Covers an off-duty window that crosses midnight, such as 23:00
                                ' to 01:00, by moving only its end forward one day.
                                If Stimes > Stimes1 Then
                                    Stimes1 = Stimes1.AddDays(1)
                                End If
                            End If
                        End If


                        ' Dates are written as #MM/dd/yyyy HH:mm:ss# with the fixed culture, the
                        ' month-first literal form the DataTable expression parser reads. Both
                        ' ends are inclusive.
                        Dim filterCheck As String = String.Format("Badgenumber = '{0}' AND (CHECKTIME >= #{1}# AND CHECKTIME <= #{2}#)", num, Ftimes.ToString("MM/dd/yyyy HH:mm:ss", enUS), Ftimes1.ToString("MM/dd/yyyy HH:mm:ss", enUS))
                        Dim filterCheck1 As String = String.Format("Badgenumber = '{0}' AND (CHECKTIME >= #{1}# AND CHECKTIME <= #{2}#)", num, Stimes.ToString("MM/dd/yyyy HH:mm:ss", enUS), Stimes1.ToString("MM/dd/yyyy HH:mm:ss", enUS))
                        ' Spans from the on-duty start to the off-duty end, so Count includes
                        ' punches in both windows and any in between.
                        Dim SearchText As String = String.Format("Badgenumber = '{0}' AND (CHECKTIME >= #{1}# AND CHECKTIME <= #{2}#)", num, Ftimes.ToString("MM/dd/yyyy HH:mm:ss", enUS), Stimes1.ToString("MM/dd/yyyy HH:mm:ss", enUS))

                        ' Compute returns DBNull when no row matches the filter, and that case is
                        ' turned into "-----" below.
                        iT = ds1.Compute("MIN(CHECKTIME)", filterCheck)
                        oT = ds1.Compute("MAX(CHECKTIME)", filterCheck1)
                        If iT IsNot DBNull.Value Then
                            iT = CDate(iT).ToString("HH:mm")
                        Else
                            iT = "-----"
                        End If
                        If oT IsNot DBNull.Value Then
                            oT = CDate(oT).ToString("HH:mm")
                        Else
                            oT = "-----"
                        End If

                        Count = ds1.Select(SearchText).Length
                    End If
                    Dim rowaddNew As DataRow = dt.NewRow
                    rowaddNew.Item(0) = num
                    rowaddNew.Item(1) = UseRow("SSN")
                    rowaddNew.Item(2) = UseRow("Name")
                    rowaddNew.Item(3) = UseRow("DEPTNAME")
                    rowaddNew.Item(4) = Ftime.AddDays(i)
                    rowaddNew.Item(5) = iT
                    rowaddNew.Item(6) = oT
                    rowaddNew.Item(7) = Count
                    dt.Rows.Add(rowaddNew)
                    ' A stop request ends the inner day loop after the current row, and the outer
                    ' check ends the employee loop, so the rows built so far are still shown.
                    If rset = True Then Exit For
                Next
                If rset = True Then Exit For
            Next

            ' Unlike the other two grids, AutoGenerateColumns is not switched off here. Columns
            ' are still mapped by name to the table built above.
            DataGridView5.Columns(0).DataPropertyName = "Badgenumber"
            DataGridView5.Columns(1).DataPropertyName = "SSN"
            DataGridView5.Columns(2).DataPropertyName = "Name"
            DataGridView5.Columns(3).DataPropertyName = "DEPTNAME"
            DataGridView5.Columns(4).DataPropertyName = "CHECKTIME"
            DataGridView5.Columns(5).DataPropertyName = "IN"
            DataGridView5.Columns(6).DataPropertyName = "OUT"
            DataGridView5.Columns(7).DataPropertyName = "Count"

            vSetDgvDatasource(dt, DataGridView5)
        Catch x As Exception
            ErrorLog(x)
        Finally
            SetPanelvisible(False, Panel4)
            SetButtonEnable(True, btsearh)
            SetButtonEnable(True, ToolStripButton10)
        End Try
        MDIParentmain.DisConnectDB()
    End Sub
#End Region

    ''' <summary>
    ''' Shared by the three stop buttons. Only the summary worker checks rset, so these buttons do
    ''' not interrupt the other two queries.
    ''' </summary>
    Private Sub StopThread(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click, Button2.Click, Button8.Click
        rset = True
    End Sub

    ''' <summary>
    ''' If called from the worker thread, it re-invokes itself on the UI thread with the same
    ''' arguments. Invoke waits, so the grid is bound before the worker goes on to Finally.
    ''' </summary>
    Private Sub vSetDgvDatasource(ByVal Source As Object, ByVal Dgv As DataGridView)
        If Dgv.InvokeRequired Then
            Dim d As New SetDgvDatasourceCallBack(AddressOf vSetDgvDatasource)
            Me.Invoke(d, New Object() {Source, Dgv})
        Else
            Dgv.DataSource = Source
        End If
    End Sub
    ''' <summary>
    ''' Same Invoke pattern as vSetDgvDatasource, keyed on the form's InvokeRequired. Errors are
    ''' logged, not thrown, so a failed UI update does not abort the worker.
    ''' </summary>
    Private Sub SetLabelbox(ByVal [text] As String, ByVal obj As Label)
        Try
            If Me.InvokeRequired Then
                Dim d As New SetLabelCallback(AddressOf SetLabelbox)
                Me.Invoke(d, New Object() {[text], obj})
            Else
                obj.Text = [text]
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Invoke-safe setter for Button.Enabled. The workers use it to lock the search and export
    ''' buttons while running and to release them in Finally.
    ''' </summary>
    Private Sub SetButtonEnable(ByVal [text] As Boolean, ByVal obj As Button)
        Try
            If Me.InvokeRequired Then
                Dim d As New ButtonEnable(AddressOf SetButtonEnable)
                Me.Invoke(d, New Object() {[text], obj})
            Else
                obj.Enabled = [text]
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Invoke-safe setter for a panel's visibility. Each worker shows its own progress panel at the
    ''' start and hides it in Finally.
    ''' </summary>
    Private Sub SetPanelvisible(ByVal [text] As Boolean, ByVal obj As Panel)
        Try
            If Me.InvokeRequired Then
                Dim d As New Panelvisible(AddressOf SetPanelvisible)
                Me.Invoke(d, New Object() {[text], obj})
            Else
                obj.Visible = [text]
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

End Class
