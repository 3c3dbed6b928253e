' Runs the report tabs of a form: it localizes captions and grid headers, starts one background
' report worker for the selected tab, and exports the selected tab's grid to a file. On load, the
' form takes its captions and column headers from the mNNN values, restores the start date from
' settings, and calls DepartmenNode and CareateGridview. The search button saves the date range,
' asks any running worker to stop by raising RsetThread, and waits for it to end. It then clears
' the flag and starts the worker that matches TabControl2.SelectedIndex. The stop buttons only
' raise the flag. The export menu items use the same tab-index-to-grid mapping, build the column
' list and table with GetColExport, and pass them to export or ExportText with a format tag.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.OleDb
Imports Microsoft.Office.Interop

Partial Public Class frm_calculetor
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
    Friend WithEvents btsaveto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents btselectall As System.Windows.Forms.ToolStripButton
    Friend WithEvents btcancelall As System.Windows.Forms.ToolStripButton
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents DataGridView5 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridView11 As System.Windows.Forms.DataGridView
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ExportToPDFFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Only the most recently started report thread is kept here. Starting another report first
    ''' asks the previous thread to stop and waits for it to end, then replaces this reference.
    ''' </summary>
    Dim newThread As Threading.Thread
    ''' <summary>
    ''' Stop request shared between the UI thread and the report worker. The stop buttons and the
    ''' wait loop in btsearh_Click set it to True. Each start path sets it to False just before
    ''' Start. The wait loop can only end once the running worker has finished after this is raised.
    ''' </summary>
    Dim RsetThread As Boolean
    ''' <summary>
    ''' Each setup step has its own Try, so one failing grid or caption does not stop the steps
    ''' after it. Only DisConnectDB at the end is outside any Try.
    ''' </summary>
    Private Sub frm_calculetor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Puts the form at the top-left corner and docks it to fill its container. The
            ' check-on-click setting means one click toggles an item in CheckedListBox1 instead of
            ' first selecting it.
            Me.Top = 0
            Me.Left = 0
            Me.Dock = DockStyle.Fill
            CheckedListBox1.CheckOnClick = True
        Catch ex As Exception

        End Try
        ' The tool-strip captions are in a nested Try at the end of this block, so a failure there
        ' is swallowed without reaching ErrorLog.
        Try
            btsearh.Text = m120
            ToolStripMenuItem11.Text = m144
            btselectall.Text = m219
            btcancelall.Text = m220
            Label1.Text = m221
            Label3.Text = m111
            Label4.Text = m112
            CheckBox4.Text = m421
            CheckBox1.Text = m428
            btsaveto.Text = m121
            ToolStripMenuItem5.Text = m359
            RadioButton3.Text = m224
            RadioButton4.Text = m223
            ' Tab pages 0 to 6 are captioned here in the same order that btsearh_Click and the
            ' three export handlers use for their Select Case. Reordering the tabs means changing
            ' all of these places.
            TabControl2.TabPages.Item(0).Text = m128
            TabControl2.TabPages.Item(1).Text = m129
            TabControl2.TabPages.Item(2).Text = m130
            TabControl2.TabPages.Item(3).Text = m301
            TabControl2.TabPages.Item(4).Text = m131
            TabControl2.TabPages.Item(5).Text = m418
            TabControl2.TabPages.Item(6).Text = m426
            Try
                ToolStripDropDownButton2.Text = m121
                ToolStripDropDownButton1.Text = m349
                ToolStripMenuItem10.Text = m127
                ' Captions are built by concatenation, so the suffix is appended to whatever m127
                ' or m121 holds, with no separator added for "All".
                SumReportAllToolStripMenuItem.Text = m127 & "All"
                ToolStripMenuItem7.Text = m121 & " EXCEL"
                ToolStripMenuItem8.Text = m121 & " CSV"
                ToolStripMenuItem9.Text = m121 & " TEXT"
                ExportToPDFFileToolStripMenuItem.Text = m121 & " PDF"
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try
        Try
            ' Column indexes 0 to 3 must already exist in DataGridView2. If a column is missing,
            ' the indexer throws, the remaining headers and widths in this block are skipped, and
            ' the error is logged.
            With Me.DataGridView2
                .Columns(0).HeaderText = m224
                .Columns(0).Width = 100
                .Columns(1).HeaderText = m160
                .Columns(1).Width = 150
                .Columns(2).HeaderText = m221
                .Columns(2).Width = 120
                .Columns(3).HeaderText = m202
                .Columns(3).Width = 180
            End With
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            With Me.DataGridView5
                .Columns(0).HeaderText = m224
                .Columns(0).Width = 80
                .Columns(1).HeaderText = m162
                .Columns(1).Width = 100
                .Columns(2).HeaderText = m160
                .Columns(2).Width = 100
                .Columns(3).HeaderText = m221
                .Columns(3).Width = 80
            End With
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            ' Only the start date comes back from settings. The end date is always reset to the
            ' current time, even though btsearh_Click also saves dstop.
            Me.DateTimePicker1.Value = My.Settings.dstart
            Me.DateTimePicker2.Value = Now()
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            ' DepartmenNode and CareateGridview run in separate Try blocks, so a failure in the
            ' first still lets the second run.
            DepartmenNode()
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            CareateGridview()
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            ' DataGridView4 needs eight columns, 0 to 7. Columns 5 and 6 reuse the headers of
            ' columns 3 and 4 with m226 appended.
            With Me.DataGridView4
                .Columns(0).HeaderText = m223
                .Columns(0).Width = 100
                .Columns(1).HeaderText = m160
                .Columns(1).Width = 120
                .Columns(2).HeaderText = m152
                .Columns(2).Width = 100
                .Columns(3).HeaderText = m111
                .Columns(3).Width = 150
                .Columns(4).HeaderText = m112
                .Columns(4).Width = 100
                .Columns(5).HeaderText = m111 & m226
                .Columns(5).Width = 100
                .Columns(6).HeaderText = m112 & m226
                .Columns(6).Width = 100
                .Columns(7).HeaderText = m75
                .Columns(7).Width = 100
            End With
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            ' Headers are set before widths here. A missing column stops the block at the first
            ' failing index, which leaves later headers and all widths unset.
            With Me.DataGridView9
                .Columns(0).HeaderText = m223
                .Columns(1).HeaderText = m203
                .Columns(2).HeaderText = m221
                .Columns(0).Width = 80
                .Columns(1).Width = 100
                .Columns(2).Width = 80
            End With
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            With Me.DataGridView10
                .Columns(0).HeaderText = m223
                .Columns(1).HeaderText = m203
                .Columns(2).HeaderText = m221
                .Columns(3).HeaderText = m158
                .Columns(4).HeaderText = m412
                .Columns(5).HeaderText = m413
                .Columns(6).HeaderText = m414
                .Columns(7).HeaderText = m131
                .Columns(8).HeaderText = m229
                .Columns(9).HeaderText = m230
                .Columns(10).HeaderText = m415
                .Columns(11).HeaderText = m300
                .Columns(12).HeaderText = m416
                .Columns(13).HeaderText = m272
                .Columns(14).HeaderText = m273
                .Columns(15).HeaderText = m421
                .Columns(16).HeaderText = m102
                ' Only columns 6 to 9, 12 to 14 and 16 get explicit widths. The other columns keep
                ' whatever width they already had. The trailing notes repeat the column index.
                .Columns(6).Width = 110 '06
                .Columns(7).Width = 60 '07
                .Columns(8).Width = 60 '08
                .Columns(9).Width = 60 '09
                .Columns(12).Width = 120 '12
                .Columns(13).Width = 70 '13
                .Columns(14).Width = 70 '14
                .Columns(16).Width = 120 '16
            End With
            ' This block is nested inside the DataGridView10 Try. An exception anywhere in the
            ' DataGridView10 block therefore skips DataGridView11 setup entirely, and errors from
            ' this inner block are swallowed without logging.
            Try
                With Me.DataGridView11
                    .Columns(0).HeaderText = m223
                    .Columns(1).HeaderText = m203
                    .Columns(2).HeaderText = m221
                    ' Column 3 is the only header that differs from DataGridView10, which uses
                    ' m158 in this position.
                    .Columns(3).HeaderText = m427
                    .Columns(4).HeaderText = m412
                    .Columns(5).HeaderText = m413
                    .Columns(6).HeaderText = m414
                    .Columns(7).HeaderText = m131
                    .Columns(8).HeaderText = m229
                    .Columns(9).HeaderText = m230
                    .Columns(10).HeaderText = m415
                    .Columns(11).HeaderText = m300
                    .Columns(12).HeaderText = m416
                    .Columns(13).HeaderText = m272
                    .Columns(14).HeaderText = m273
                    .Columns(15).HeaderText = m421
                    .Columns(16).HeaderText = m102
                    .Columns(6).Width = 110 '06
                    .Columns(7).Width = 60 '07
                    .Columns(8).Width = 60 '08
                    .Columns(9).Width = 60 '09
                    .Columns(12).Width = 120 '12
                    .Columns(13).Width = 70 '13
                    .Columns(14).Width = 70 '14
                    .Columns(16).Width = 120 '16
                End With
            Catch ex As Exception
            End Try

        Catch ex As Exception
            ErrorLog(ex)
        End Try
        ' Called outside any Try, so an exception here propagates out of the Load handler.
        MDIParentmain.DisConnectDB()
    End Sub
    ''' <summary>
    ''' Saves the chosen range first, so the next load restores this start date even if starting the
    ''' report fails.
    ''' </summary>
    Private Sub btsearh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btsearh.Click
        Try
            My.Settings.dstart = DateTimePicker1.Value
            My.Settings.dstop = DateTimePicker2.Value
            My.Settings.Save()
        Catch ex As Exception
        End Try
        Try
            ' Waits for the previous worker to finish before a new one is created. Each pass
            ' re-raises the stop flag, blocks for at most 50 ms, then pumps window messages so the
            ' form keeps repainting and responding while it waits. If no worker was ever started,
            ' or the last one has already ended, the loop is skipped.
            Do While newThread IsNot Nothing AndAlso newThread.IsAlive
                RsetThread = True
                newThread.Join(50)
                Application.DoEvents()
            Loop
            ' Tab index picks the worker: 0 SerchOnValueRealtime, 1 SerchOnValueRealtimeEasy, 2
            ' CalReportUpdateThredCrossDay, 3 SumWork, 4 xSeachVocation, 5 CountSumWork, 6
            ' CountSumWorkMonth. Any other index starts nothing.
            Select Case TabControl2.SelectedIndex
                Case 0
                    Try
                        ' Cleared before Start so the new worker does not see a stop request left
                        ' over from an earlier run and quit at once. The previous worker has
                        ' already ended by this point.
                        RsetThread = False
                        newThread = New Threading.Thread(AddressOf SerchOnValueRealtime)
                        ' As a background thread, the worker does not keep the process alive after
                        ' the last foreground thread exits.
                        newThread.IsBackground = True
                        newThread.Start()
                    Catch ex As Exception
                        ErrorLog(ex)
                    End Try
                Case 1
                    Try
                        RsetThread = False
                        newThread = New Threading.Thread(AddressOf SerchOnValueRealtimeEasy)
                        newThread.IsBackground = True
                        newThread.Start()
                    Catch ex As Exception
                        ErrorLog(ex)
                    End Try
                Case 2
                    Try
                        Try
                            ' Grid 8 is cleared and its default columns restored on the UI thread
                            ' before the worker starts. A failure here is ignored, so the worker
                            ' still starts with whatever the grid held.
                            DataGridView8.Rows.Clear()
                            Dgv8DefaultCol()
                        Catch ex As Exception
                        End Try
                        RsetThread = False
                        newThread = New Threading.Thread(AddressOf CalReportUpdateThredCrossDay)
                        newThread.IsBackground = True
                        newThread.Start()
                    Catch ex As Exception
                        ErrorLog(ex)
                    End Try

                Case 3
                    Try
                        ' Clearing is in its own Try, separate from the start. A clearing error
                        ' cannot prevent the worker from being created.
                        DataGridView9.Rows.Clear()
                        Dgv9DefaultCol()
                    Catch ex As Exception
                    End Try
                    Try
                        RsetThread = False
                        newThread = New Threading.Thread(AddressOf SumWork)
                        newThread.IsBackground = True
                        newThread.Start()
                    Catch ex As Exception
                        ErrorLog(ex)
                    End Try
                Case 4
                    Try
                        Try
                            ' Tabs 0 and 1 clear nothing here. Tabs 2 to 6 clear their grid first,
                            ' and only tab 2 also rebuilds columns.
                            DataGridView4.Rows.Clear()
                        Catch ex As Exception
                        End Try
                        RsetThread = False
                        newThread = New Threading.Thread(AddressOf xSeachVocation)
                        newThread.IsBackground = True
                        newThread.Start()
                    Catch ex As Exception
                        ErrorLog(ex)
                    End Try
                Case 5
                    Try
                        ' The grid is cleared here, and column setup is left as configured in
                        ' Load.
                        DataGridView10.Rows.Clear()
                    Catch ex As Exception
                    End Try
                    Try
                        RsetThread = False
                        newThread = New Threading.Thread(AddressOf CountSumWork)
                        newThread.IsBackground = True
                        newThread.Start()
                    Catch ex As Exception
                        ErrorLog(ex)
                    End Try
                Case 6
                    Try
                        ' Same clear-then-start order as tab 5, but using the month-based worker.
                        DataGridView11.Rows.Clear()
                    Catch ex As Exception
                    End Try
                    Try
                        RsetThread = False
                        newThread = New Threading.Thread(AddressOf CountSumWorkMonth)
                        newThread.IsBackground = True
                        newThread.Start()
                    Catch ex As Exception
                        ErrorLog(ex)
                    End Try
            End Select
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Checks every item by index. With an empty list the loop body never runs.
    ''' </summary>
    Private Sub btselectall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btselectall.Click
        Try
            For i As Integer = 0 To CheckedListBox1.Items.Count - 1
                CheckedListBox1.SetItemCheckState(i, CheckState.Checked)
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Unchecks every item by index, the mirror of btselectall_Click.
    ''' </summary>
    Private Sub btcancelall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btcancelall.Click
        Try
            For i As Integer = 0 To CheckedListBox1.Items.Count - 1
                CheckedListBox1.SetItemCheckState(i, CheckState.Unchecked)
            Next
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Try
            ' The selected node's Name is the key passed to LoadNodeEmployees. If no node is
            ' selected, SelectedNode is Nothing, the call throws, and the error is silently
            ' ignored, so DisConnectDB is skipped too.
            LoadNodeEmployees(TreeView1.SelectedNode.Name)
            MDIParentmain.DisConnectDB()
        Catch ex As Exception
        End Try
    End Sub
#Region "Treading"
    ''' <summary>
    ''' Each stop button only raises the flag and returns without waiting. The waiting happens in
    ''' btsearh_Click the next time a search starts.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            RsetThread = True
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            RsetThread = True
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            RsetThread = True
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            RsetThread = True
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Try
            RsetThread = True
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Try
            RsetThread = True
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Try
            RsetThread = True
        Catch ex As Exception
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' The progress bar is shown before the file dialog opens. It is hidden after the Try, so it is
    ''' hidden again whether the user cancels, the export succeeds or an error is caught.
    ''' </summary>
    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        MDIParentmain.ToolStripProgressBar1.Value = 0
        MDIParentmain.ToolStripProgressBar1.Visible = True
        Try
            Dim SaveFD As New SaveFileDialog()
            SaveFD.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            SaveFD.Title = "Output"
            ' The pattern "*.xls*" lists both .xls and .xlsx files in the dialog.
            SaveFD.Filter = "Microsoft Excel Files (*.xls)|*.xls*"
            If SaveFD.ShowDialog() = DialogResult.OK Then

                ' Fallback name used only when the dialog returns OK with an empty file name. It
                ' has no folder, so it is not placed in InitialDirectory.
                If SaveFD.FileName = "" Then
                    SaveFD.FileName = "OutputExcel"
                End If

                ' A fresh list and table are filled by GetColExport for the grid of the current
                ' tab. The Nothing check only skips the export if GetColExport replaced the list
                ' with Nothing, because the list starts as a new instance.
                Dim mListCol As New List(Of DataGridViewColumn)
                Dim mDt As New DataTable
                ' Same tab-to-grid mapping as btsearh_Click: 0 DataGridView2, 1 DataGridView5, 2
                ' DataGridView8, 3 DataGridView9, 4 DataGridView4, 5 DataGridView10, 6
                ' DataGridView11. Any other index exports nothing.
                Select Case TabControl2.SelectedIndex
                    Case 0
                        GetColExport(DataGridView2, mListCol, mDt)
                        If Not mListCol Is Nothing Then
                            ' The "xls" tag is passed to export along with the chosen path.
                            export(SaveFD.FileName, mDt, mListCol, "xls")
                        End If
                    Case 1
                        GetColExport(DataGridView5, mListCol, mDt)
                        If Not mListCol Is Nothing Then
                            export(SaveFD.FileName, mDt, mListCol, "xls")
                        End If
                    Case 2
                        GetColExport(DataGridView8, mListCol, mDt)
                        If Not mListCol Is Nothing Then
                            export(SaveFD.FileName, mDt, mListCol, "xls")
                        End If
                    Case 3
                        GetColExport(DataGridView9, mListCol, mDt)
                        If Not mListCol Is Nothing Then
                            export(SaveFD.FileName, mDt, mListCol, "xls")
                        End If
                    Case 4
                        GetColExport(DataGridView4, mListCol, mDt)
                        If Not mListCol Is Nothing Then
                            export(SaveFD.FileName, mDt, mListCol, "xls")
                        End If
                    Case 5
                        GetColExport(DataGridView10, mListCol, mDt)
                        If Not mListCol Is Nothing Then
                            export(SaveFD.FileName, mDt, mListCol, "xls")
                        End If
                    Case 6
                        GetColExport(DataGridView11, mListCol, mDt)
                        If Not mListCol Is Nothing Then
                            export(SaveFD.FileName, mDt, mListCol, "xls")
                        End If
                End Select
            End If
        Catch ex As Exception
            ' Any failure from the dialog, GetColExport or export is logged and reported to the
            ' user, then the progress bar is hidden below.
            ErrorLog(ex)
            MsgboxError()
        End Try
        MDIParentmain.ToolStripProgressBar1.Visible = False
    End Sub
    ''' <summary>
    ''' Same flow as the Excel handler, but it writes through ExportText with the "csv" tag.
    ''' </summary>
    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        MDIParentmain.ToolStripProgressBar1.Value = 0
        MDIParentmain.ToolStripProgressBar1.Visible = True
        Try
            Dim SaveFD As New SaveFileDialog()
            SaveFD.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            SaveFD.Title = "Output"
            ' "*.csv*" also lists files whose extension starts with csv.
            SaveFD.Filter = "CSV Files (*.csv)|*.csv*"
            If SaveFD.ShowDialog() = DialogResult.OK Then
                If SaveFD.FileName = "" Then
                    ' Fallback name for an empty file name, used the same way as in the Excel
                    ' handler.
                    SaveFD.FileName = "OutputCSV"
                End If
                ' The list and table are filled for the current tab's grid before ExportText
                ' receives them.
                Dim mListCol As New List(Of DataGridViewColumn)
                Dim mDt As New DataTable
                Select Case TabControl2.SelectedIndex
                    Case 0
                        GetColExport(DataGridView2, mListCol, mDt)
                        If Not mListCol Is Nothing Then
                            ExportText(SaveFD.FileName, mDt, mListCol, "csv")
                        End If
                    Case 1
                        GetColExport(DataGridView5, mListCol, mDt)
                        If Not mListCol Is Nothing Then
                            ExportText(SaveFD.FileName, mDt, mListCol, "csv")
                        End If
                    Case 2
                        GetColExport(DataGridView8, mListCol, mDt)
                        If Not mListCol Is Nothing Then
                            ExportText(SaveFD.FileName, mDt, mListCol, "csv")
                        End If
                    Case 3
                        GetColExport(DataGridView9, mListCol, mDt)
                        If Not mListCol Is Nothing Then
                            ExportText(SaveFD.FileName, mDt, mListCol, "csv")
                        End If
                    Case 4
                        GetColExport(DataGridView4, mListCol, mDt)
                        If Not mListCol Is Nothing Then
                            ExportText(SaveFD.FileName, mDt, mListCol, "csv")
                        End If
                    Case 5
                        GetColExport(DataGridView10, mListCol, mDt)
                        If Not mListCol Is Nothing Then
                            ExportText(SaveFD.FileName, mDt, mListCol, "csv")
                        End If
                    Case 6
                        GetColExport(DataGridView11, mListCol, mDt)
                        If Not mListCol Is Nothing Then
                            ExportText(SaveFD.FileName, mDt, mListCol, "csv")
                        End If
                End Select
            End If
        Catch ex As Exception
            ' Errors are logged and reported. The progress bar is still hidden afterwards because
            ' that line is outside the Try.
            ErrorLog(ex)
            MsgboxError()
        End Try
        MDIParentmain.ToolStripProgressBar1.Visible = False
    End Sub
    ''' <summary>
    ''' Same flow as the CSV handler, with the "txt" tag passed to ExportText. Only the tag and the
    ''' dialog filter differ between these two.
    ''' </summary>
    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        MDIParentmain.ToolStripProgressBar1.Value = 0
        MDIParentmain.ToolStripProgressBar1.Visible = True
        Try
            Dim SaveFD As New SaveFileDialog()
            SaveFD.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            SaveFD.Title = "Output"
            ' "*.txt*" lists any file whose extension starts with txt.
            SaveFD.Filter = "Text Files (*.txt)|*.txt*"
            If SaveFD.ShowDialog() = DialogResult.OK Then
                If SaveFD.FileName = "" Then
                    ' Fallback name for an empty file name.
                    SaveFD.FileName = "OutputTXT"
                End If
                Dim mListCol As New List(Of DataGridViewColumn)
                Dim mDt As New DataTable

                ' Tab index selects the grid using the same mapping as the other export handlers.
                Select Case TabControl2.SelectedIndex
                    Case 0
                        GetColExport(DataGridView2, mListCol, mDt)
                        If Not mListCol Is Nothing Then
                            ExportText(SaveFD.FileName, mDt, mListCol, "txt")
                        End If
                    Case 1
                        GetColExport(DataGridView5, mListCol, mDt)
                        If Not mListCol Is Nothing Then
                            ExportText(SaveFD.FileName, mDt, mListCol, "txt")
                        End If
                    Case 2
                        GetColExport(DataGridView8, mListCol, mDt)
                        If Not mListCol Is Nothing Then
                            ExportText(SaveFD.FileName, mDt, mListCol, "txt")
                        End If
                    Case 3
                        GetColExport(DataGridView9, mListCol, mDt)
                        If Not mListCol Is Nothing Then
                            ExportText(SaveFD.FileName, mDt, mListCol, "txt")
                        End If
                    Case 4
                        GetColExport(DataGridView4, mListCol, mDt)
                        If Not mListCol Is Nothing Then
                            ExportText(SaveFD.FileName, mDt, mListCol, "txt")
                        End If
                    Case 5
                        GetColExport(DataGridView10, mListCol, mDt)
                        If Not mListCol Is Nothing Then
                            ExportText(SaveFD.FileName, mDt, mListCol, "txt")
                        End If
                    Case 6
                        GetColExport(DataGridView11, mListCol, mDt)
                        If Not mListCol Is Nothing Then
                            ExportText(SaveFD.FileName, mDt, mListCol, "txt")
                        End If
                End Select
            End If
        Catch ex As Exception
            ' Errors are logged and reported, then the progress bar is hidden below.
            ErrorLog(ex)
            MsgboxError()
        End Try
        MDIParentmain.ToolStripProgressBar1.Visible = False
    End Sub
End Class
