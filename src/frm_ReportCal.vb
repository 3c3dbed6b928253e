' Shows a Crystal Reports document in a viewer for a dataset table that the caller passes in
' through write-only properties, which must be set before the form loads. On load, the two
' A_CALL002 reports also get a department filter and a check box, and the report is shown for
' "All". Button1 and CheckBox1 rebuild a fresh DataSet1 from the supplied grid, filtered by the
' selected department. They swap it into ds and show the report again through CallCystalReport.
' Employee IDs and department names come from database queries on the shared clsConn.DBConn
' connection.
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data
Imports System.Data.OleDb
Public Class frm_ReportCal
    Dim Gridview As DataGridView
    Dim Dataname, Rptname As String
    Dim ds As DataSet
    Dim Headname As String
    Dim DateDuring As String
    ''' <summary>
    ''' Shared, so the last grid passed to dgviewExportCall is held for every instance of this form.
    ''' </summary>
    Private Shared dgv As DataGridView
    Private Shared AvailableColumns As New List(Of String)

    Public WriteOnly Property dgviewExportCall() As DataGridView
        Set(ByVal dgviewExportCall_Value As DataGridView)
            dgv = dgviewExportCall_Value
        End Set
    End Property
    Public WriteOnly Property sDtname() As String
        Set(ByVal sDtname_Value As String)
            Dataname = sDtname_Value
        End Set
    End Property
    Public WriteOnly Property sRptName() As String
        Set(ByVal sRptName_Value As String)
            Rptname = sRptName_Value
        End Set
    End Property
    Public WriteOnly Property sDset() As Data.DataSet
        Set(ByVal sDset_Value As Data.DataSet)
            ds = sDset_Value
        End Set
    End Property
    Public WriteOnly Property sHDText() As String
        Set(ByVal sHDText_Value As String)
            Headname = sHDText_Value
        End Set
    End Property
    Public WriteOnly Property sDateDu() As String
        Set(ByVal sDateDu_Value As String)
            DateDuring = sDateDu_Value
        End Set
    End Property
    Public WriteOnly Property sGridview() As DataGridView
        Set(ByVal sGridview_Value As DataGridView)
            Gridview = sGridview_Value
        End Set
    End Property

    Private Sub frm_ReportCal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The caption is the header text and the period joined with no separator.
            Text = Headname & DateDuring
            Dim lst As List(Of String)
            Dim strName As String
            ' Only these two report names get the department filter and ID check box; other
            ' reports keep those controls hidden and show the passed dataset unfiltered.
            If Rptname = "A_CALL002Thai.rpt" Or Rptname = "A_CALL002.rpt" Then
                ComboBox1.Items.Add("All")
                lst = GetDepName()
                For Each strName In lst
                    ComboBox1.Items.Add(strName.ToString)
                Next
                ' Index 0 is the "All" entry, so ComboBox1.Text agrees with the "All" parameter
                ' used for the first display below.
                ComboBox1.SelectedIndex = 0
                Label1.Visible = True
                ComboBox1.Visible = True
                Button1.Visible = True
                CheckBox1.Visible = True
            End If
        Catch ex As Exception
        End Try


        ' This runs even when the department list failed to load, because the first Try swallows
        ' its exception.
        Try
            CallCystalReport(Rptname, "All")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns nothing; it replaces the viewer's report. A missing file raises the exception below,
    ''' which the outer Catch shows in a message box.
    ''' </summary>
    Private Function CallCystalReport(ByVal strReportName As String, ByVal DepSelect As String)

        Try
            Dim rptDoc As CrystalDecisions.CrystalReports.Engine.ReportDocument
            ' Reports are looked up in the report folder under the application's startup
            ' directory.
            Dim strRptPath As String = Application.StartupPath & "\report\" & strReportName

            If System.IO.File.Exists(strRptPath) = False Then
                Throw New Exception("Unable to locate report file:" + vbCrLf + strRptPath)
            End If
            rptDoc = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            rptDoc.Load(strRptPath)
            ' The table is picked by Dataname from whatever ds holds at the time of the call, so
            ' after SetViewFromDep it reads the rebuilt dataset.
            rptDoc.SetDataSource(ds.Tables(Dataname))

            ' Failures setting the header or the DepSelect parameter are swallowed, so a report
            ' lacking Text24 or that parameter still displays.
            Try
                If Rptname = "A_CALL002.rpt" Then
                    If CheckBox1.Checked = True Then
                        ' The header follows CheckBox1, matching the first column that
                        ' SetViewFromDep fills with either the employee ID or the device value.
                        CType(rptDoc.ReportDefinition.ReportObjects("Text24"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "Employee ID" ' ViewHead
                    Else
                        CType(rptDoc.ReportDefinition.ReportObjects("Text24"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "Device ID" ' ViewHead
                    End If
                ElseIf Rptname = "A_CALL002Thai.rpt" Then
                    If CheckBox1.Checked = True Then
                        CType(rptDoc.ReportDefinition.ReportObjects("Text24"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "รหัสพนักงาน" ' ViewHead
                    Else
                        CType(rptDoc.ReportDefinition.ReportObjects("Text24"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "รหัสที่เครื่อง" ' ViewHead
                    End If
                End If


                rptDoc.SetParameterValue("DepSelect", DepSelect)
            Catch ex As Exception
            End Try

            CrystalReportViewer1.ShowRefreshButton = False
            CrystalReportViewer1.ShowCloseButton = False
            CrystalReportViewer1.ShowGroupTreeButton = False
            ' The previous document is taken before the swap so it can be closed and disposed once
            ' the viewer no longer points to it; the identity check keeps the new one open.
            Dim oldDoc As ReportDocument = TryCast(CrystalReportViewer1.ReportSource, ReportDocument)
            CrystalReportViewer1.ReportSource = rptDoc
            If oldDoc IsNot Nothing AndAlso oldDoc IsNot rptDoc Then
                oldDoc.Close()
                oldDoc.Dispose()
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function


    ''' <summary>
    ''' Returns every DEPTNAME in the order the reader yields them, duplicates included. It opens
    ''' the shared connection and closes it again before returning.
    ''' </summary>
    Private Function GetDepName() As List(Of String)
        Dim deps As List(Of String)
        Dim comm As OleDbCommand
        Dim sqlquery As String
        sqlquery = " SELECT DEPTNAME"
        sqlquery = sqlquery & " FROM DEPARTMENTS"
        clsConn.ConnectDBsql(clsConn.DBConn)
        comm = New OleDbCommand(sqlquery, clsConn.DBConn)
        Dim rs As OleDbDataReader = comm.ExecuteReader

        deps = New List(Of String)
        Dim i As Integer = 0
        While rs.Read
            deps.Add(rs.Item("DEPTNAME"))
        End While
        rs.Close()
        clsConn.DBConn.Close()

        Return deps

    End Function
    ''' <summary>
    ''' Builds DataTable2 from Gridview rows. Column 2 takes cell 3 (the department) and column 3
    ''' takes cell 2. Columns 4 to 17 take cells 8 to 21, so cell 12 lands in column 8. Column 18
    ''' takes the period and column 19 takes cell 5. Each row sits in its own Try, so a row that
    ''' throws is skipped and the rest are kept.
    ''' </summary>
    Private Function SetViewFromDep(ByVal Depname As String)
        Dim ds As New DataSet1
        Dim newrow As DataRow
        ' "All" is the first ComboBox1 entry and keeps every grid row.
        If Depname = "All" Then
            For i As Integer = 0 To Gridview.Rows.Count - 1
                Try
                    newrow = ds.Tables("DataTable2").NewRow
                    If CheckBox1.Checked = True Then
                        ' Cell 0 is looked up as a Badgenumber to get the SSN. The shared
                        ' connection GetEmpID opens is closed right after each lookup.
                        newrow(0) = GetEmpID(Gridview.Rows(i).Cells(0).Value.ToString)
                        Try
                            clsConn.DBConn.Close()
                        Catch ex As Exception

                        End Try

                    Else
                        newrow(0) = Gridview.Rows(i).Cells(0).Value
                    End If
                    newrow(1) = Gridview.Rows(i).Cells(1).Value
                    newrow(2) = Gridview.Rows(i).Cells(3).Value
                    newrow(3) = Gridview.Rows(i).Cells(2).Value
                    newrow(4) = Gridview.Rows(i).Cells(8).Value
                    newrow(5) = Gridview.Rows(i).Cells(9).Value
                    newrow(6) = Gridview.Rows(i).Cells(10).Value
                    newrow(7) = Gridview.Rows(i).Cells(11).Value
                    newrow(8) = Gridview.Rows(i).Cells(12).Value
                    newrow(9) = Gridview.Rows(i).Cells(13).Value
                    newrow(10) = Gridview.Rows(i).Cells(14).Value
                    newrow(11) = Gridview.Rows(i).Cells(15).Value
                    newrow(12) = Gridview.Rows(i).Cells(16).Value
                    newrow(13) = Gridview.Rows(i).Cells(17).Value
                    newrow(14) = Gridview.Rows(i).Cells(18).Value
                    newrow(15) = Gridview.Rows(i).Cells(19).Value
                    newrow(16) = Gridview.Rows(i).Cells(20).Value
                    newrow(17) = Gridview.Rows(i).Cells(21).Value
                    ' sDateDu must be set before a rebuild, because Nothing here throws and leaves
                    ' the row out.
                    newrow(18) = DateDuring.ToString
                    newrow(19) = Gridview.Rows(i).Cells(5).Value
                    ds.Tables("DataTable2").Rows.Add(newrow)
                Catch ex As Exception
                End Try
            Next
        Else
            For i As Integer = 0 To Gridview.Rows.Count - 1
                Try
                    ' Rows are kept only when cell 3's text equals the selected name exactly. With
                    ' "Sales" selected, a row whose cell 3 reads "Sales" is kept and one reading
                    ' "sales" is not.
                    If Gridview.Rows(i).Cells(3).Value.ToString = Depname Then
                        newrow = ds.Tables("DataTable2").NewRow
                        If CheckBox1.Checked = True Then
                            newrow(0) = GetEmpID(Gridview.Rows(i).Cells(0).Value.ToString)
                            Try
                                clsConn.DBConn.Close()
                            Catch ex As Exception

                            End Try

                        Else
                            newrow(0) = Gridview.Rows(i).Cells(0).Value
                        End If
                        newrow(1) = Gridview.Rows(i).Cells(1).Value
                        newrow(2) = Gridview.Rows(i).Cells(3).Value
                        newrow(3) = Gridview.Rows(i).Cells(2).Value
                        newrow(4) = Gridview.Rows(i).Cells(8).Value
                        newrow(5) = Gridview.Rows(i).Cells(9).Value
                        newrow(6) = Gridview.Rows(i).Cells(10).Value
                        newrow(7) = Gridview.Rows(i).Cells(11).Value
                        newrow(8) = Gridview.Rows(i).Cells(12).Value
                        newrow(9) = Gridview.Rows(i).Cells(13).Value
                        newrow(10) = Gridview.Rows(i).Cells(14).Value
                        newrow(11) = Gridview.Rows(i).Cells(15).Value
                        newrow(12) = Gridview.Rows(i).Cells(16).Value
                        newrow(13) = Gridview.Rows(i).Cells(17).Value
                        newrow(14) = Gridview.Rows(i).Cells(18).Value
                        newrow(15) = Gridview.Rows(i).Cells(19).Value
                        newrow(16) = Gridview.Rows(i).Cells(20).Value
                        newrow(17) = Gridview.Rows(i).Cells(21).Value
                        newrow(18) = DateDuring.ToString
                        newrow(19) = Gridview.Rows(i).Cells(5).Value
                        ds.Tables("DataTable2").Rows.Add(newrow)
                    End If
                Catch ex As Exception
                End Try
            Next
        End If


        Try
            ' Replaces the form's dataset with the rebuilt one, so later calls read DataTable2
            ' from it under the name in Dataname.
            Me.ds = ds
            CallCystalReport(Rptname, Depname)

        Catch ex As Exception
        End Try


    End Function
    ''' <summary>
    ''' Returns the SSN of the first USERINFO row matching the badge number, as text. It opens the
    ''' shared connection and leaves it to the caller to close.
    ''' </summary>
    Function GetEmpID(ByVal MID As String) As String
        Dim comm As OleDbCommand
        Dim sqlquery As String

        sqlquery = " SELECT USERINFO.SSN"
        sqlquery = sqlquery & " FROM USERINFO"
        sqlquery = sqlquery & " Where USERINFO.Badgenumber=?"
        Try
            clsConn.ConnectDBsql(clsConn.DBConn)
        Catch ex As Exception

        End Try
        comm = New OleDbCommand(sqlquery, clsConn.DBConn)
        ' A Nothing badge is sent as an empty string so the positional parameter always has a
        ' value.
        comm.Parameters.AddWithValue("?", If(MID, String.Empty))
        Dim rs As OleDbDataReader = comm.ExecuteReader
        ' When no USERINFO row has this Badgenumber, Read returns False and an empty ID is
        ' returned.
        If Not rs.Read() Then
            Return String.Empty
        End If

        Return rs.Item("SSN").ToString

    End Function
    ''' <summary>
    ''' Rebuilds and redisplays the report for the department currently shown in ComboBox1.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            SetViewFromDep(ComboBox1.Text)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Toggling the box rebuilds the rows at once, switching column 0 and the Text24 header between
    ''' the two ID kinds.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Try
            SetViewFromDep(ComboBox1.Text)
        Catch ex As Exception
        End Try

    End Sub
End Class
