' Lets the user pick employees and a date range and then opens a raw attendance report for them.
' On load the form restores the saved date range and fills a tree of companies and their
' departments. Selecting a node fills the checklist with that node's employees, each ticked. The
' OK button queries every check-in in the range and keeps the rows of ticked employees. It runs on
' the UI thread and pumps messages, so the stop button can interrupt it through the shared
' RsetThread flag.
Imports System.Data
Imports System.Data.OleDb
Imports Ionic.Zip
Imports System.Threading
Public Class Popupreport

    Public table As New DataTable
    Public calltable As New DataTable

    Dim stda As String
    Private newThread As Thread
    Dim CinTime As String = ""
    Dim COutTime As String = ""
    ''' <summary>
    ''' Cancel flag read inside SerchOnValueRealtime's row loop. btok_Click clears it before a run
    ''' and Button1_Click sets it.
    ''' </summary>
    Dim RsetThread As Boolean
    Dim BagnumberOld As String
    Dim TimeOld As Date
    Dim Svalue As String = ""
    Private Shared AvailableColumns As New List(Of String)()

    Private Sub Popupreport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If the saved settings cannot be applied, the exception is swallowed and the pickers keep
        ' their designer values.
        Try
            DateTimePicker1.Value = My.Settings.dstart
            DateTimePicker2.Value = My.Settings.dstop

        Catch ex As Exception

        End Try
        Try
            DepartmenNode()
        Catch ex As Exception
            FunctionMain.ErrorLog(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Fills CheckedListBox1 from the Name key of the selected tree node. Each item reads
    ''' "Badgenumber:Name", for example "105:Name", and is added already ticked.
    ''' </summary>
    Private Function LoadNodeEmployees(ByVal sDp As String)
        Try
            ' Clearing first means an empty or failed query leaves an empty list rather than the
            ' previous node's employees.
            CheckedListBox1.Items.Clear()
        Catch ex As Exception
        End Try

        Try
            Dim stda As String = ""
            Dim sComId As String = Nothing

            stda = "  SELECT USERINFO.Badgenumber, USERINFO.SSN, USERINFO.Name, USERINFO.Gender, USERINFO.TITLE, USERINFO.FPHONE, USERINFO.BIRTHDAY, " _
            & "USERINFO.HIREDDAY, USERINFO.street, USERINFO.CITY, USERINFO.STATE, USERINFO.ZIP, USERINFO.OPHONE, DEPARTMENTS.DEPTNAME, USERINFO.MINZU, " _
            & "USERINFO.CardNo, USERINFO.privilege, COMPANY.COMID, COMPANY.COMNAMETH"

            stda &= " FROM (USERINFO INNER JOIN DEPARTMENTS ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID) INNER JOIN COMPANY ON DEPARTMENTS.COMID = COMPANY.COMID"
            Try
                ' Department nodes are keyed by DEPTID, so a name that CInt can convert filters by
                ' department. A name CInt rejects throws, and the catch filters by company
                ' instead. int(Badgenumber) sorts numerically, so badge 9 comes before badge 10.
                stda &= " Where USERINFO.DEFAULTDEPTID= " & CInt(sDp) & " ORDER BY int(Badgenumber) "
            Catch ex As Exception
                ' The company key goes in as an OleDb positional parameter. The "@COMID" name
                ' given below is ignored, and only the position of the ? matters.
                stda &= " Where COMPANY.COMID= ? ORDER BY int(Badgenumber) "
                sComId = sDp & ""
            End Try

            Dim Dta As New OleDb.OleDbDataAdapter(stda, clsConn.DBConn)
            ' sComId is set only on the company path, so only that query carries a parameter.
            If sComId IsNot Nothing Then
                Dta.SelectCommand.Parameters.AddWithValue("@COMID", sComId)
            End If
            Dim Dts As New DataSet
            Dta.Fill(Dts, "Tdp")
            If Dts.Tables(0).Rows.Count = 0 Then
                Exit Function
            End If
            For i As Integer = 0 To Dts.Tables(0).Rows.Count - 1
                CheckedListBox1.Items.Add(Dts.Tables(0).Rows(i)("Badgenumber").ToString & ":" & Dts.Tables(0).Rows(i)("Name").ToString, True)
            Next
        Catch ex As Exception
            FunctionMain.ErrorLog(ex)
        End Try

    End Function

    ''' <summary>
    ''' Builds one root node per company keyed by COMID, with one child per department keyed by
    ''' DEPTID. LoadNodeEmployees later reads these keys back from the node's Name.
    ''' </summary>
    Public Sub DepartmenNode()
        Try

            Dim i As Integer = 0

            Dim Tn As New TreeNode

            Try
                ' Clearing first keeps node indexes in step with row indexes. Nodes.Item(a) below
                ' relies on root node a being the company of row a.
                TreeView1.Nodes.Clear()

            Catch ex As Exception

            End Try

            Dim stda As String

            stda = " SELECT  COMID, COMNAMETH"
            stda &= " FROM COMPANY"

            Dim Dta As New OleDb.OleDbDataAdapter(stda, clsConn.DBConn)
            Dim Dts As New DataSet
            Dta.Fill(Dts, "Tdp")

            Dim TN2 As New TreeNode
            If Not Dts.Tables(0).Rows.Count = 0 Then
                For a As Integer = 0 To Dts.Tables(0).Rows.Count - 1
                    ' The key is COMID, which LoadNodeEmployees later reads back as a company
                    ' filter.
                    TreeView1.Nodes.Add(Dts.Tables(0).Rows(a)("COMID").ToString, Dts.Tables(0).Rows(a)("COMNAMETH").ToString)
                    Try
                        stda = " SELECT     COMPANY.COMID, COMPANY.COMNAMETH, DEPARTMENTS.DEPTID, DEPARTMENTS.DEPTNAME, DEPARTMENTS.SUPDEPTID"
                        stda &= " FROM COMPANY INNER JOIN"
                        stda &= "   DEPARTMENTS ON COMPANY.COMID = DEPARTMENTS.COMID"
                        stda &= "  WHERE  DEPARTMENTS.COMID = ?"

                        Dim Dta2 As New OleDb.OleDbDataAdapter(stda, clsConn.DBConn)
                        ' Runs one department query per company row. A failure is caught just
                        ' below, so that company simply shows no children.
                        Dta2.SelectCommand.Parameters.AddWithValue("@COMID", Dts.Tables(0).Rows(a)("COMID").ToString)
                        Dim Dts2 As New DataSet
                        Dta2.Fill(Dts2, "Tdp")
                        If Not Dts2.Tables(0).Rows.Count = 0 Then
                            For b As Integer = 0 To Dts2.Tables(0).Rows.Count - 1
                                TreeView1.Nodes.Item(a).Nodes.Add(Dts2.Tables(0).Rows(b)("DEPTID").ToString, Dts2.Tables(0).Rows(b)("DEPTNAME").ToString)
                            Next
                        End If
                    Catch ex As Exception

                    End Try

                Next
                ' Only expands when at least one company was loaded.
                TreeView1.ExpandAll()
            End If

        Catch ex As Exception
            FunctionMain.ErrorLog(ex)
        End Try
    End Sub


    Delegate Sub Panelvisible(ByVal text As Boolean, ByVal obj As System.Windows.Forms.Panel)

    ''' <summary>
    ''' Marshals the change onto the form's thread with Invoke when called from another thread.
    ''' Otherwise it sets Visible directly. The helpers below follow the same pattern.
    ''' </summary>
    Private Sub SetPanelvisible(ByVal text As Boolean, ByVal obj As Panel)
        Try
            If obj.InvokeRequired Then
                Dim d As New Panelvisible(AddressOf SetPanelvisible)
                Me.Invoke(d, New Object() {text, obj})
            Else
                obj.Visible = text
            End If
        Catch ex As Exception
            FunctionMain.ErrorLog(ex)
        End Try
    End Sub

    Delegate Sub SetListCallback(ByVal [text] As String, ByVal obj As ListBox)
    Private Sub SetLisboxText(ByVal text As String, ByVal obj As ListBox)
        Try
            If obj.InvokeRequired Then
                Dim d As New SetListCallback(AddressOf SetLisboxText)
                Me.Invoke(d, New Object() {text, obj})
            Else
                ' Selecting the last item scrolls the list so the newest line is visible.
                obj.Items.Add(text)
                obj.SelectedIndex = obj.Items.Count - 1
            End If
        Catch ex As Exception
            FunctionMain.ErrorLog(ex)
        End Try
    End Sub

    Delegate Sub SetTextCallback(ByVal [text] As String, ByVal obj As TextBox)
    Private Sub SetTextbox(ByVal text As String, ByVal obj As TextBox)
        Try
            If obj.InvokeRequired Then
                Dim d As New SetTextCallback(AddressOf SetTextbox)
                Me.Invoke(d, New Object() {text, obj})
            Else
                obj.Text = text
            End If
        Catch ex As Exception
            FunctionMain.ErrorLog(ex)
        End Try
    End Sub

    Delegate Sub SetLabelCallback(ByVal [text] As String, ByVal obj As Label)
    Private Sub SetLabelbox(ByVal text As String, ByVal obj As Label)
        Try
            If obj.InvokeRequired Then
                Dim d As New SetLabelCallback(AddressOf SetLabelbox)
                Me.Invoke(d, New Object() {text, obj})
            Else
                obj.Text = text
            End If
        Catch ex As Exception
            FunctionMain.ErrorLog(ex)
        End Try
    End Sub

    Delegate Sub ProgressEnable(ByVal text As Boolean, ByVal obj As System.Windows.Forms.ProgressBar)
    Delegate Sub ButtonEnable(ByVal text As Boolean, ByVal obj As System.Windows.Forms.Button)
    Delegate Sub GroupboxEnable(ByVal text As Boolean, ByVal obj As System.Windows.Forms.GroupBox)

    Private Sub SetButtonEnable(ByVal text As Boolean, ByVal obj As Button)
        Try
            If obj.InvokeRequired Then
                Dim d As New ButtonEnable(AddressOf SetButtonEnable)
                Me.Invoke(d, New Object() {text, obj})
            Else
                obj.Enabled = text
            End If
        Catch ex As Exception
            FunctionMain.ErrorLog(ex)
        End Try

    End Sub

  
    Private Sub btok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btok.Click
        Try
            ' Clears any earlier stop request. Without this, one press of the stop button would
            ' cancel every later run.
            RsetThread = False
            SerchOnValueRealtime()
        Catch ex As Exception
            FunctionMain.ErrorLog(ex)
        End Try

    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Try
            ' A null SelectedNode throws here, and the exception is silently ignored.
            LoadNodeEmployees(TreeView1.SelectedNode.Name)
        Catch ex As Exception

        End Try
    End Sub

   

    Delegate Sub SetGridCallbackRealtime(ByVal text1 As System.Data.DataTable, ByVal obj1 As System.Windows.Forms.DataGridView)


    ''' <summary>
    ''' Fetches every check-in in the picked range, then copies the rows of ticked employees into
    ''' the _rowdata table of a new DataSetRPT, which the raw attendance report shows.
    ''' </summary>
    Sub SerchOnValueRealtime()
        Try

        Catch ex As Exception
            FunctionMain.ErrorLog(ex)
        End Try
        Try
            Dim stda2 As String = ""

            stda2 = " SELECT USERINFO.Badgenumber, USERINFO.Name, USERINFO.SSN, CHECKINOUT.SENSORID,USERINFO.CardNo, USERINFO.DEFAULTDEPTID,DEPARTMENTS.DEPTNAME, CHECKINOUT.CHECKTIME"
            stda2 &= " FROM CHECKINOUT INNER JOIN (USERINFO INNER JOIN DEPARTMENTS ON USERINFO.DEFAULTDEPTID = DEPARTMENTS.DEPTID) ON CHECKINOUT.USERID = USERINFO.USERID"
            ' Jet date literals between # marks are read month first whatever the locale, so day 5
            ' of month 3 must be written 03/05. The start keeps only its date part, and the end is
            ' pushed to 23:59:59 of the last day so that day's clock-ins fall inside the range.
            stda2 &= " Where (CHECKINOUT.CHECKTIME  between #" & DateTimePicker1.Value.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# And #" & DateTimePicker2.Value.Date.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & " 23:59:59#)"
            stda2 &= " ORDER by CHECKINOUT.CHECKTIME ASC "

            Dim Dta As New OleDb.OleDbDataAdapter(stda2, clsConn.DBConn)
            Dim Dts As New DataSet
            Dta.Fill(Dts, "Tdp")
            Dim dtSet As New DataSetRPT

            If Not Dts.Tables(0).Rows.Count = 0 Then
                ' Panel2 is shown only while matching is in progress and is hidden again before
                ' the report opens or on cancel.
                SetPanelvisible(True, Panel2)
                ' CheckedIndices also lists Indeterminate items, so the explicit Checked test
                ' narrows the set to fully ticked ones.
                For Each i In CheckedListBox1.CheckedIndices
                    If CheckedListBox1.GetItemCheckState(i) = CheckState.Checked Then
                        ' Scans every fetched row once per ticked employee. The output is
                        ' therefore grouped by the order of ticked employees, and each employee's
                        ' rows stay in ascending CHECKTIME order from the query.
                        For j As Integer = 0 To Dts.Tables(0).Rows.Count - 1
                            ' The row matches when its Badgenumber equals the string that
                            ' Varmoduls.cutstring returns for the list item text.
                            If Dts.Tables(0).Rows(j)("Badgenumber").ToString = Varmoduls.cutstring(CheckedListBox1.Items(i)).ToString Then

                                Dim sInTime As String = ""
                                Dim CInoutstatus As String = ""
                                Dim COutTime As String = ""
                                Dim COutoutstatus As String = ""

                                Dim logRow As DataRow
                                logRow = dtSet.Tables("_rowdata").NewRow
                                Try
                                    ' Each field is copied in its own Try, so one bad column
                                    ' blanks just that cell and does not drop the row.
                                    logRow("_r1") = Dts.Tables(0).Rows(j)("Badgenumber").ToString & ""
                                Catch ex As Exception
                                    logRow("_r1") = ""
                                End Try
                                Try
                                    logRow("_r2") = Dts.Tables(0).Rows(j)("Name").ToString & ""
                                Catch ex As Exception
                                    logRow("_r2") = ""
                                End Try
                                Try
                                    logRow("_r3") = Dts.Tables(0).Rows(j)("DEPTNAME").ToString & ""
                                Catch ex As Exception
                                    logRow("_r3") = ""
                                End Try
                                Try
                                    ' Day comes first here, unlike in the query. The fifth day of
                                    ' the third month at 14:07:09 becomes "05/03/yyyy 14:07:09".
                                    logRow("_r4") = Format(Dts.Tables(0).Rows(j)("CHECKTIME"), "dd/MM/yyyy HH:mm:ss")
                                Catch ex As Exception
                                    logRow("_r4") = ""
                                End Try
                                Try
                                    SetLabelbox(sInTime & "" & COutTime, Label3)
                                Catch ex As Exception
                                End Try

                                dtSet.Tables("_rowdata").Rows.Add(logRow)
                            End If
                            ' The loop runs on the UI thread, so DoEvents is what lets a
                            ' stop-button click run and set RsetThread during the scan.
                            Application.DoEvents()
                            If RsetThread = True Then
                                SetPanelvisible(False, Panel2)
                                ' Cancelling returns before the report section, so no report is
                                ' shown and the form stays open.
                                Exit Sub
                            End If
                        Next
                    End If
                Next

            End If
            Try
                SetPanelvisible(False, Panel2)
            Catch ex As Exception

            End Try
            ' The rows go to the raw attendance report, which opens whether or not any rows
            ' matched, and the dialog then closes.
            Dim myFrom As New frm_ReportCal
            myFrom.sDset = dtSet
            myFrom.sHDText = "Raw Attendance All"
            myFrom.sDtname = "_rowdata"
            myFrom.sRptName = "A_ATT001.rpt"
            myFrom.ShowDialog()
            Me.Close()

        Catch ex As Exception
            FunctionMain.ErrorLog(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Ticks every employee currently listed for the selected node.
    ''' </summary>
    Private Sub btselectall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btselectall.Click
        Try
            For i As Integer = 0 To CheckedListBox1.Items.Count - 1
                CheckedListBox1.SetItemCheckState(i, CheckState.Checked)
            Next
        Catch ex As Exception
            FunctionMain.ErrorLog(ex)
        End Try


    End Sub

    ''' <summary>
    ''' Unticks every listed employee. With none ticked, the OK button still opens an empty report.
    ''' </summary>
    Private Sub btcancelall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btcancelall.Click
        Try
            For i As Integer = 0 To CheckedListBox1.Items.Count - 1
                CheckedListBox1.SetItemCheckState(i, CheckState.Unchecked)
            Next
        Catch ex As Exception
            FunctionMain.ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only raises the flag. The scan notices it at its next row, after DoEvents has processed this
    ''' click.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            RsetThread = True
        Catch ex As Exception
            FunctionMain.ErrorLog(ex)
        End Try

    End Sub
End Class
