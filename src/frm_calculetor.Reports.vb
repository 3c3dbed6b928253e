' Builds this form's reports and exports, and fills its company/department tree, employee list and
' one grid's column layout. The two report menu handlers copy rows from DataGridView8 or
' DataGridView9 into a fresh DataSet1 table and pass it, with a header, table name and .rpt file
' name, to a modal frm_ReportCal. PDF export picks the grid on the selected tab of TabControl2,
' lets the user choose columns in Gardezo_colcalexport through GetColExport, and hands the result
' to ExportPDF. Tab 6 switches the date pickers to whole-month mode, and both pickers'
' ValueChanged handlers keep snapping them to month boundaries while that tab stays selected.
Imports System.Data.SqlClient
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Math
Imports excel = Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop
Partial Public Class frm_calculetor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid whose 22 columns (indexes 0–21) are created and sized in code by CareateGridview.
    ''' </summary>
    Friend WithEvents DataGridView6 As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Copies every DataGridView8 row into DataTable2 and opens the single-period report. Any error
    ''' ends the copy loop, but the report still opens with the rows added so far.
    ''' </summary>
    Private Sub ToolStripMenuItem10_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem10.Click
        Dim dar As DataRow
        Dim dst As New DataSet1
        Try
            For i As Integer = 0 To DataGridView8.Rows.Count - 1 Step 1
                dar = dst.Tables("DataTable2").NewRow()
                dar.Item(0) = DataGridView8.Rows(i).Cells(0).Value
                dar.Item(1) = DataGridView8.Rows(i).Cells(1).Value
                dar.Item(2) = DataGridView8.Rows(i).Cells(2).Value
                ' CDate throws on an empty or non-date cell, which ends the loop at that row.
                dar.Item(3) = CDate(DataGridView8.Rows(i).Cells(3).Value).ToShortDateString
                ' Grid cells 4–7 are skipped, so items 4–11 come from cells 8–15.
                dar.Item(4) = DataGridView8.Rows(i).Cells(8).Value
                dar.Item(5) = DataGridView8.Rows(i).Cells(9).Value
                dar.Item(6) = DataGridView8.Rows(i).Cells(10).Value
                dar.Item(7) = DataGridView8.Rows(i).Cells(11).Value
                dar.Item(8) = DataGridView8.Rows(i).Cells(12).Value
                dar.Item(9) = DataGridView8.Rows(i).Cells(13).Value
                dar.Item(10) = DataGridView8.Rows(i).Cells(14).Value
                dar.Item(11) = DataGridView8.Rows(i).Cells(15).Value
                ' Only grids wider than 18 columns fill items 12–17, from cells 19–24. Narrower
                ' grids leave those items unset.
                If DataGridView8.ColumnCount > 18 Then
                    dar.Item(12) = DataGridView8.Rows(i).Cells(19).Value
                    dar.Item(13) = DataGridView8.Rows(i).Cells(20).Value
                    dar.Item(14) = DataGridView8.Rows(i).Cells(21).Value
                    dar.Item(15) = DataGridView8.Rows(i).Cells(22).Value
                    dar.Item(16) = DataGridView8.Rows(i).Cells(23).Value
                    dar.Item(17) = DataGridView8.Rows(i).Cells(24).Value
                End If
                ' Item 18 holds the period label built from the two pickers, for example start 1
                ' Mar and end 31 Mar give "<1 Mar short date>-<31 Mar short date>" in the current
                ' culture's short format.
                dar.Item(18) = FormatDateTime(CDate(DateTimePicker1.Value.ToString), DateFormat.ShortDate).ToString + "-" + FormatDateTime(CDate(DateTimePicker2.Value.ToString), DateFormat.ShortDate).ToString
                dst.Tables("DataTable2").Rows.Add(dar)
            Next
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        Try
            Dim frm As New frm_ReportCal
            frm.sDset = dst
            frm.sHDText = "Employee Report"
            frm.sDtname = "DataTable2"
            Try
                ' A language setting equal to "LTH2011.ini" selects the Thai layout, and any other
                ' value selects the default one. If reading the setting throws, the inner Catch
                ' falls back to the default report.
                If My.Settings.sLanguage = "LTH2011.ini" Then
                    frm.sRptName = "A_CALL001Thai.rpt"
                Else
                    frm.sRptName = "A_CALL001.rpt"
                End If

            Catch ex As Exception
                frm.sRptName = "A_CALL001.rpt"
            End Try
            frm.ShowDialog()
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try

    End Sub

    ''' <summary>
    ''' Copies the first seven cells of each DataGridView9 row into the Sumtime table and opens the
    ''' summary report. A copy error is only logged, with no message, and the report still opens
    ''' with whatever rows were added.
    ''' </summary>
    Private Sub ToolStripMenuItem11_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem11.Click
        Dim dar As DataRow
        Dim dst As New DataSet1
        Try
            For i As Integer = 0 To DataGridView9.Rows.Count - 1 Step 1
                dar = dst.Tables("Sumtime").NewRow()

                dar.Item(0) = DataGridView9.Rows(i).Cells(0).Value
                dar.Item(1) = DataGridView9.Rows(i).Cells(1).Value
                dar.Item(2) = DataGridView9.Rows(i).Cells(2).Value
                dar.Item(3) = DataGridView9.Rows(i).Cells(3).Value
                dar.Item(4) = DataGridView9.Rows(i).Cells(4).Value
                dar.Item(5) = DataGridView9.Rows(i).Cells(5).Value
                dar.Item(6) = DataGridView9.Rows(i).Cells(6).Value

                dst.Tables("Sumtime").Rows.Add(dar)
            Next
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            Dim frm As New frm_ReportCal
            frm.sDset = dst
            frm.sHDText = "Sumary of Report"
            frm.sDtname = "Sumtime"
            frm.sRptName = "A_SUMTIME.rpt"


            frm.ShowDialog()
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
    End Sub

    ''' <summary>
    ''' Exports the grid on the selected tab to PDF. The progress bar is hidden again after the Try,
    ''' so it also disappears after an error or a cancelled dialog.
    ''' </summary>
    Private Sub ExportToPDFFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportToPDFFileToolStripMenuItem.Click
        MDIParentmain.ToolStripProgressBar1.Value = 0
        MDIParentmain.ToolStripProgressBar1.Visible = True
        Try
            Dim saveFileDialog1 As New SaveFileDialog()
            saveFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            saveFileDialog1.Title = "Output"

            ' The pattern "*.pdf*" also matches extensions that start with .pdf.
            saveFileDialog1.Filter = "Portable Document Format (*.pdf)|*.pdf*"
            If saveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Substitutes a default name if the dialog returned an empty file name.
                If saveFileDialog1.FileName = "" Then saveFileDialog1.FileName = "OutputPDF"

                Dim ColListSortmain As New System.Collections.Generic.List(Of System.Windows.Forms.DataGridViewColumn)()
                Dim DtSortmain As New DataTable

                ' Tab index maps to a grid: 0→DataGridView2, 1→5, 2→8, 3→9, 4→4, 5→10, 6→11. Only
                ' tabs 2 and 6 also pass their grid as the last ExportPDF argument, and the others
                ' pass Nothing.
                Select Case TabControl2.SelectedIndex
                    Case 0
                        GetColExport(DataGridView2, ColListSortmain, DtSortmain)
                        ' GetColExport sets the list to Nothing when the user picked no columns,
                        ' so nothing is exported in that case.
                        If Not ColListSortmain Is Nothing Then
                            ExportPDF(saveFileDialog1.FileName, DtSortmain, ColListSortmain, Nothing)
                        End If
                    Case 1
                        GetColExport(DataGridView5, ColListSortmain, DtSortmain)
                        If Not ColListSortmain Is Nothing Then
                            ExportPDF(saveFileDialog1.FileName, DtSortmain, ColListSortmain, Nothing)
                        End If

                    Case 2
                        GetColExport(DataGridView8, ColListSortmain, DtSortmain)
                        If Not ColListSortmain Is Nothing Then
                            ExportPDF(saveFileDialog1.FileName, DtSortmain, ColListSortmain, DataGridView8)
                        End If
                    Case 3
                        GetColExport(DataGridView9, ColListSortmain, DtSortmain)
                        If Not ColListSortmain Is Nothing Then
                            ExportPDF(saveFileDialog1.FileName, DtSortmain, ColListSortmain, Nothing)
                        End If
                    Case 4
                        GetColExport(DataGridView4, ColListSortmain, DtSortmain)
                        If Not ColListSortmain Is Nothing Then
                            ExportPDF(saveFileDialog1.FileName, DtSortmain, ColListSortmain, Nothing)
                        End If
                    Case 5
                        GetColExport(DataGridView10, ColListSortmain, DtSortmain)
                        If Not ColListSortmain Is Nothing Then
                            ExportPDF(saveFileDialog1.FileName, DtSortmain, ColListSortmain, Nothing)
                        End If
                    Case 6
                        GetColExport(DataGridView11, ColListSortmain, DtSortmain)
                        If Not ColListSortmain Is Nothing Then
                            ExportPDF(saveFileDialog1.FileName, DtSortmain, ColListSortmain, DataGridView11)
                        End If
                End Select
            End If
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        MDIParentmain.ToolStripProgressBar1.Visible = False
    End Sub

    ''' <summary>
    ''' Like ToolStripMenuItem10_Click, but it feeds the A_CALL002 layouts and maps different cells
    ''' for the wide case. The fallback in its inner Catch names the A_CALL001 report.
    ''' </summary>
    Private Sub SumReportAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SumReportAllToolStripMenuItem.Click
        Dim dar As DataRow
        Dim dst As New DataSet1
        Try
            For i As Integer = 0 To DataGridView8.Rows.Count - 1 Step 1
                dar = dst.Tables("DataTable2").NewRow()
                dar.Item(0) = DataGridView8.Rows(i).Cells(0).Value
                dar.Item(1) = DataGridView8.Rows(i).Cells(1).Value
                dar.Item(2) = DataGridView8.Rows(i).Cells(2).Value
                dar.Item(3) = CDate(DataGridView8.Rows(i).Cells(3).Value).ToShortDateString
                dar.Item(4) = DataGridView8.Rows(i).Cells(8).Value
                dar.Item(5) = DataGridView8.Rows(i).Cells(9).Value
                dar.Item(6) = DataGridView8.Rows(i).Cells(10).Value
                dar.Item(7) = DataGridView8.Rows(i).Cells(11).Value
                dar.Item(8) = DataGridView8.Rows(i).Cells(12).Value
                dar.Item(9) = DataGridView8.Rows(i).Cells(13).Value
                dar.Item(10) = DataGridView8.Rows(i).Cells(14).Value
                dar.Item(11) = DataGridView8.Rows(i).Cells(15).Value
                If DataGridView8.ColumnCount > 18 Then
                    ' In this handler the wide-grid items 12–17 come from cells 16–21, not 19–24.
                    dar.Item(12) = DataGridView8.Rows(i).Cells(16).Value
                    dar.Item(13) = DataGridView8.Rows(i).Cells(17).Value
                    dar.Item(14) = DataGridView8.Rows(i).Cells(18).Value
                    dar.Item(15) = DataGridView8.Rows(i).Cells(19).Value
                    dar.Item(16) = DataGridView8.Rows(i).Cells(20).Value
                    dar.Item(17) = DataGridView8.Rows(i).Cells(21).Value
                    ' Item 19 (cell 5) is filled only for grids wider than 18 columns.
                    dar.Item(19) = DataGridView8.Rows(i).Cells(5).Value

                End If
                ' This period label puts spaces around the dash and takes the pickers' short dates
                ' directly.
                dar.Item(18) = DateTimePicker1.Value.ToShortDateString + " - " + DateTimePicker2.Value.ToShortDateString
                dst.Tables("DataTable2").Rows.Add(dar)
            Next
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        Try
            Dim frm As New frm_ReportCal
            frm.sDset = dst
            frm.sHDText = "Employee Report"
            frm.sDtname = "DataTable2"
            Try
                If My.Settings.sLanguage = "LTH2011.ini" Then
                    frm.sRptName = "A_CALL002Thai.rpt"
                Else
                    frm.sRptName = "A_CALL002.rpt"
                End If
            Catch ex As Exception
                frm.sRptName = "A_CALL001.rpt"
            End Try
            frm.ShowDialog()
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
    End Sub

    ''' <summary>
    ''' Enables and shows controls by tab: CheckBox4 from tab 2 up, CheckBox1 from tab 5 up, and the
    ''' dropdown button only on tab 2. Tab 6 also snaps the pickers to a whole month and hides
    ''' pickers 3 and 4, and every other tab shows them again.
    ''' </summary>
    Private Sub TabControl2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles TabControl2.SelectedIndexChanged
        Try
            CheckBox4.Enabled = TabControl2.SelectedIndex > 1
            CheckBox1.Enabled = TabControl2.SelectedIndex > 4
            ToolStripDropDownButton1.Visible = TabControl2.SelectedIndex = 2
            If TabControl2.SelectedIndex = 6 Then
                ' t1 and t2 refer to the same controls as DateTimePicker1 and DateTimePicker2, so
                ' t1.Value read after the next assignments already holds the snapped date.
                Dim t1 As DateTimePicker = DateTimePicker1
                Dim t2 As DateTimePicker = DateTimePicker2
                ' Computes the last day of t1's month: 15 Mar gives 1 Mar, then 1 Apr, then minus
                ' 1 day gives 31 Mar.
                Dim dtPreMonth As DateTime = New DateTime(t1.Value.Year, t1.Value.Month, 1)
                dtPreMonth = dtPreMonth.AddMonths(1)
                dtPreMonth = dtPreMonth.AddDays(-dtPreMonth.Day)
                DateTimePicker1.Value = New DateTime(t1.Value.Year, t1.Value.Month, 1)
                ' Picker 2 is set to the first of the month, and when that changes its value,
                ' DateTimePicker2_ValueChanged moves it on to the month's last day because tab 6
                ' is selected.
                DateTimePicker2.Value = New DateTime(t1.Value.Year, t1.Value.Month, 1)
                DateTimePicker3.Visible = False
                DateTimePicker4.Visible = False
            Else

                DateTimePicker3.Visible = True
                DateTimePicker4.Visible = True
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try

    End Sub

    ''' <summary>
    ''' On tab 6, forces any date the user picks into the first day of its month, for example 17 May
    ''' becomes 1 May. The reassignment re-enters this handler, but the second pass computes the
    ''' same date.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        Dim dtPre_value As DateTimePicker = DateTimePicker1
        Dim dtPre_cur As DateTime = dtPre_value.Value
        If TabControl2.SelectedIndex = 6 Then
            dtPre_value.Value = New DateTime(dtPre_cur.Year, dtPre_cur.Month, 1)
        End If

    End Sub


    ''' <summary>
    ''' On tab 6, forces the end picker to its month's last day, for example 3 Feb 2024 becomes 29
    ''' Feb 2024 because DaysInMonth returns 29 for that month.
    ''' </summary>
    Private Sub DateTimePicker2_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DateTimePicker2.ValueChanged
        Dim dtPre_value As DateTimePicker = DateTimePicker2
        Dim dtPre_cur As DateTime = dtPre_value.Value
        If TabControl2.SelectedIndex = 6 Then
            Dim days As Integer = DateTime.DaysInMonth(dtPre_cur.Year, dtPre_cur.Month)

            dtPre_value.Value = New DateTime(dtPre_cur.Year, dtPre_cur.Month, days)
        End If
    End Sub


#Region "Exp PDF All"
    ''' <summary>
    ''' Opens the column-chooser dialog modally for the given grid and reads its DgvCol and DtResult
    ''' only after it closes. Both outputs are ByRef, so the caller's variables are replaced.
    ''' </summary>
    Private Sub GetColExport(ByVal Dgv As DataGridView, ByRef ColListSort As System.Collections.Generic.List(Of System.Windows.Forms.DataGridViewColumn), ByRef DtSort As DataTable)

        Dim GardezoColexput As New Gardezo_colcalexport
        GardezoColexput.Dgv = Dgv
        GardezoColexput.DgvName = Dgv.Name

        GardezoColexput.ShowDialog()
        Dim ColListSortm As System.Collections.Generic.List(Of System.Windows.Forms.DataGridViewColumn) = GardezoColexput.DgvCol

        ' A null or empty selection becomes Nothing, which is the signal the export handler checks
        ' before calling ExportPDF.
        If Not (ColListSortm Is Nothing) AndAlso ColListSortm.Count > 0 Then
            ColListSort = ColListSortm
        Else
            ColListSort = Nothing
        End If
        ' DtSort is assigned from the dialog even when no columns were chosen.
        DtSort = GardezoColexput.DtResult
    End Sub

#End Region

    ''' <summary>
    ''' Defines DataGridView6's 22 columns in display order: five fixed columns, five work-time
    ''' columns, then two six-column groups with the same headers. Later code reaches them by index,
    ''' so inserting a column shifts every width below.
    ''' </summary>
    Private Sub CareateGridview()


        DataGridView6.Columns.Add("c1", mdtext.m223)
        DataGridView6.Columns.Add("c2", mdtext.m203)
        DataGridView6.Columns.Add("c3", mdtext.m202)
        DataGridView6.Columns.Add("c4", mdtext.m221)

        DataGridView6.Columns.Add("c5", mdtext.m51)
        ' Names c28 and c10 are each used twice, so look columns up by index, not by name.
        DataGridView6.Columns.Add("c28", "เวลางาน")
        DataGridView6.Columns.Add("c28", "พัก(นาที)")
        DataGridView6.Columns.Add("c29", "เวลา")
        DataGridView6.Columns.Add("c30", "OT ก่อน")
        DataGridView6.Columns.Add("c31", "OT หลัง")

        DataGridView6.Columns.Add("c6", mdtext.m227 + "-" + mdtext.m228)
        DataGridView6.Columns.Add("c7", mdtext.m227)
        DataGridView6.Columns.Add("c8", mdtext.m228)
        DataGridView6.Columns.Add("c9", mdtext.m230)
        DataGridView6.Columns.Add("c10", "ออกก่อน")
        DataGridView6.Columns.Add("c11", "Exc.")


        DataGridView6.Columns.Add("c111", mdtext.m227 + "-" + mdtext.m228)
        DataGridView6.Columns.Add("c12", mdtext.m227)
        DataGridView6.Columns.Add("c13", mdtext.m228)
        DataGridView6.Columns.Add("c14", mdtext.m230)
        DataGridView6.Columns.Add("c15", "ออกก่อน")
        DataGridView6.Columns.Add("c10", "Exc.")

        DataGridView6.Columns(0).Width = 100
        DataGridView6.Columns(1).Width = 80
        DataGridView6.Columns(2).Width = 100
        DataGridView6.Columns(3).Width = 80
        DataGridView6.Columns(4).Width = 60
        DataGridView6.Columns(5).Width = 50
        DataGridView6.Columns(6).Width = 70
        DataGridView6.Columns(7).Width = 50
        DataGridView6.Columns(8).Width = 70
        DataGridView6.Columns(9).Width = 70
        DataGridView6.Columns(10).Width = 80
        DataGridView6.Columns(11).Width = 50
        DataGridView6.Columns(12).Width = 50
        DataGridView6.Columns(13).Width = 50
        DataGridView6.Columns(14).Width = 50
        DataGridView6.Columns(15).Width = 50

        DataGridView6.Columns(16).Width = 80
        DataGridView6.Columns(17).Width = 50
        DataGridView6.Columns(18).Width = 50
        DataGridView6.Columns(19).Width = 50
        DataGridView6.Columns(20).Width = 50
        DataGridView6.Columns(21).Width = 50

        ' Doubles the default header height and bottom-aligns header text, leaving room above the
        ' captions.
        DataGridView6.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        Dim imperialHeaderSize As Integer = DataGridView6.ColumnHeadersHeight
        DataGridView6.ColumnHeadersHeight = imperialHeaderSize * 2
        DataGridView6.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter


    End Sub

    ''' <summary>
    ''' Rebuilds TreeView1 with one root node per company, keyed by COMID, and that company's
    ''' departments as children keyed by DEPTID. Errors are logged and leave the tree as far as it
    ''' was built.
    ''' </summary>
    Private Sub DepartmenNode()

        Try
            Dim chk As Integer = 0
            Dim sSQL As String
            Dim ds As DataSet
            Dim drow As DataRow() 'Create an array row En to store the data relationship
            Dim drownew As DataRow
            Dim dNode As New TreeNode
            Try
                TreeView1.Nodes.Clear()
            Catch ex As Exception
            End Try
            Try
                TreeView1.ImageList = ImageList1
            Catch ex As Exception
            End Try

            sSQL = " SELECT  COMID, COMNAMETH"
            sSQL = sSQL & " FROM COMPANY"
            ds = GetDataDS(sSQL, "", Nothing)
            Dim tn As New TreeNode

            If ds.Tables(0).Rows.Count <> 0 Then
                ' Moves the COMID 'OUR' row to the top so that company becomes the first root
                ' node. If no such row exists, drow(0) throws and the outer Catch leaves the tree
                ' empty.
                drow = ds.Tables(0).Select("COMID = 'OUR'")
                drownew = ds.Tables(0).NewRow
                ' A new row gets a copy of the values, the original is removed, and the copy is
                ' inserted at position 0.
                drownew.ItemArray = drow(0).ItemArray
                ds.Tables(0).Rows.Remove(drow(0))
                ds.Tables(0).Rows.InsertAt(drownew, 0)
                For i As Integer = 0 To ds.Tables(0).Rows.Count - 1 Step 1
                    TreeView1.Nodes.Add(ds.Tables(0).Rows(i).Item("COMID").ToString, ds.Tables(0).Rows(i).Item("COMNAMETH").ToString, 0, 0)
                    Try
                        sSQL = " SELECT     COMPANY.COMID, COMPANY.COMNAMETH, DEPARTMENTS.DEPTID, DEPARTMENTS.DEPTNAME, DEPARTMENTS.SUPDEPTID"
                        sSQL = sSQL & " FROM COMPANY INNER JOIN"
                        sSQL = sSQL & "   DEPARTMENTS ON COMPANY.COMID = DEPARTMENTS.COMID"
                        ' Single quotes in COMID are doubled so the value stays inside the SQL
                        ' string literal.
                        sSQL = sSQL & "  WHERE  DEPARTMENTS.COMID ='" & Replace(ds.Tables(0).Rows(i).Item("COMID").ToString, "'", "''") & "'"
                        Dim ds2 As DataSet
                        ds2 = GetDataDS(sSQL, "", Nothing)
                        If ds2.Tables(0).Rows.Count <> 0 Then
                            For j As Integer = 0 To ds2.Tables(0).Rows.Count - 1 Step 1
                                ' Nodes(i) matches the company just added because root nodes are
                                ' added in the same order as the table rows. The department nodes
                                ' use image 1 normally and image 2 when selected.
                                TreeView1.Nodes(i).Nodes.Add(ds2.Tables(0).Rows(j).Item("DEPTID").ToString, ds2.Tables(0).Rows(j).Item("DEPTNAME").ToString, 1, 2)
                            Next
                        End If
                    Catch ex As Exception
                        ' A failed department query for one company is logged, and the loop
                        ' continues with the next company.
                        ErrorLog(ex)
                    End Try
                Next
                TreeView1.ExpandAll()
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Fills CheckedListBox1 with every employee whose default department matches sDp, each shown
    ''' as "Badgenumber:Name" and checked.
    ''' </summary>
    Private Function LoadNodeEmployees(ByVal sDp As String) As Object
        Try
            CheckedListBox1.Items.Clear()
        Catch ex As Exception

        End Try
        Dim ds As DataSet
        Dim sSQL As String
        Dim J As Integer
        Try
            sSQL = ""
            sSQL = "SELECT USERINFO.Badgenumber, USERINFO.SSN, USERINFO.Name, USERINFO.Gender, USERINFO.TITLE, USERINFO.FPHONE, USERINFO.BIRTHDAY, USERINFO.HIREDDAY, "
            sSQL = sSQL + "USERINFO.street, USERINFO.CITY, USERINFO.STATE, USERINFO.ZIP, USERINFO.OPHONE, DEPARTMENTS.DEPTNAME, USERINFO.MINZU, USERINFO.CardNo, "
            sSQL = sSQL + "USERINFO.privilege, COMPANY.COMID, COMPANY.COMNAMETH "
            sSQL = sSQL + "FROM (USERINFO INNER JOIN DEPARTMENTS ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID) INNER JOIN COMPANY ON DEPARTMENTS.COMID = COMPANY.COMID "
            ' A numeric sDp is treated as a department id and appended unquoted, for example "12"
            ' gives WHERE DEFAULTDEPTID= 12. Anything else is treated as a company id and matched
            ' through a subquery over that company's departments.
            If IsNumeric(sDp) Then
                sSQL = sSQL + "WHERE DEFAULTDEPTID= " & sDp
            Else
                sSQL = sSQL + "WHERE DEFAULTDEPTID IN ((SELECT DEPTID FROM DEPARTMENTS WHERE COMID='" & Replace(sDp, "'", "''") & "'))"
            End If

            ' Sorts badge numbers numerically, so 9 comes before 10, with the cast each database
            ' needs. Other connection types get no ORDER BY.
            If My.Settings.ConnType = DB_ACCESS Then
                sSQL = sSQL + " ORDER BY INT(USERINFO.Badgenumber)"
            ElseIf My.Settings.ConnType = DB_SQLSERVER Then
                sSQL = sSQL + " ORDER BY CAST(USERINFO.Badgenumber AS bigint)"
            End If

            ' Reconnects through the main form before the query runs.
            MDIParentmain.ConnectDB()
            ds = GetDataDS(sSQL, "", Nothing)
            If ds.Tables(0).Rows.Count <> 0 Then
                For J = 0 To ds.Tables(0).Rows.Count - 1 Step 1
                    CheckedListBox1.Items.Add(ds.Tables(0).Rows(J).Item("Badgenumber").ToString + ":" + ds.Tables(0).Rows(J).Item("Name").ToString, True)
                Next
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Function
End Class
