' Lists and deletes the shift assignments of employees identified by badge numbers. The caller
' passes a comma-separated badge list through sTvalue before the form loads. On load, and again
' when btaddshift is clicked, VUserOfRun splits that list and fills Timeview with the first
' badge's shifts, joining USER_OF_RUN to NUM_RUN for the shift name. Deleting takes the current
' grid row's shift id and dates and deletes that assignment for every non-empty badge in the list.
' Each handler that uses the database calls MDIParentmain.DisConnectDB afterwards, even after an
' error.
Imports System.Data.OleDb

Public Class Gardezo_Acceptionshift
    Dim Tb_dt As DataTable
    Dim RowSelect As Integer
    Dim newRow As DataRow
    Dim vSallval As String
    ''' <summary>
    ''' Shift id shared by VUserOfRun, the cell click handler and the delete handler; the delete
    ''' handler reloads it from the current row before building its statement.
    ''' </summary>
    Dim IDNumRun As Integer
    ''' <summary>
    ''' Badge numbers from splitting sValue on commas; a trailing comma leaves an empty last item,
    ''' which the delete loop skips.
    ''' </summary>
    Dim astrSplitItems As String()
    Dim sValue As String
    Dim zdk As New Zkmodule
    Dim IDvalueUSER As Integer
    ''' <summary>
    ''' Comma-separated badge list; it must be set before Load, because VUserOfRun splits it and
    ''' queries item 0.
    ''' </summary>
    Public WriteOnly Property sTvalue() As String
        Set(ByVal value As String)
            sValue = value
        End Set
    End Property


    Public WriteOnly Property vSallID() As String
        Set(ByVal value As String)
            vSallval = value
        End Set
    End Property

    Private Sub Gardezo_Acceptionshift_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' This caption is overwritten by m117 in the next block, so it only remains if that
            ' block fails first.
            Me.Text = "Employee Shift Option (" & sValue & ")"
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try

            Me.Text = m117
            Me.Label1.Text = m57
            Me.Button4.Text = m251
            Me.Button3.Text = m252
            With Me.Timeview
                ' Column 0 keeps its designer header; VUserOfRun fills columns 1 to 3 with start
                ' date, end date and shift name.
                .Columns(1).HeaderText = m156
                .Columns(2).HeaderText = m112
                .Columns(3).HeaderText = m102
            End With
        Catch ex As Exception
            ErrorLog(ex)
        End Try

        Try
            VUserOfRun()
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        ' Reached even when loading failed, because the catch above logs and falls through.
        MDIParentmain.DisConnectDB()
    End Sub

    Private Sub btaddshift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btaddshift.Click


        Try

        Catch ex As Exception
            ErrorLog(ex)
        End Try

        Try
            ' Refreshes the grid from the database for the first badge in sValue.
            VUserOfRun()
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        MDIParentmain.DisConnectDB()
    End Sub
    Private Sub VUserOfRun()
        ' Declared outside the loop, so if a row's date cannot be read, the grid repeats the
        ' previous row's date, or the default Date on the first row.
        Dim DateS, DateE As Date

        Try
            Timeview.Rows.Clear()
        Catch ex As Exception
            ErrorLog(ex)
        End Try

        Try
            Dim strSql As String
            Dim Tn As TreeNode
            Dim Ds As DataSet
            Dim tmp As String

            tmp = ""
            Try

            Catch ex As Exception

            End Try

            Try
                ' With sValue "220,221," the items are "220", "221" and "", and only item 0
                ' reaches the query below.
                astrSplitItems = Split(sValue, ",") '220,"",221,"",222,"",231,"",440,""
            Catch ex As Exception

            End Try



            strSql = " SELECT USER_OF_RUN.NUM_OF_RUN_ID, USER_OF_RUN.STARTDATE, USER_OF_RUN.ENDDATE, NUM_RUN.NAME, USER_OF_RUN.Badgenumber"
            strSql &= " FROM NUM_RUN INNER JOIN USER_OF_RUN ON NUM_RUN.NUM_RUNID = USER_OF_RUN.NUM_OF_RUN_ID"
            ' Single quotes in the badge are doubled so the value stays inside the SQL string
            ' literal.
            strSql &= " WHERE USER_OF_RUN.Badgenumber='" & Replace(astrSplitItems(0).Trim(), "'", "''") & "'"

            Ds = GetDataDS(strSql)

            Tn = New TreeNode()

            ' With no matching rows, the grid stays empty after the clear above.
            If Ds.Tables(0).Rows.Count = 0 Then
                Exit Try
            End If


            For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
                Try
                    Try
                        ' This reads row 0 on every pass, so IDNumRun always ends up holding the
                        ' first listed shift's id.
                        IDNumRun = Ds.Tables(0).Rows(0)("NUM_OF_RUN_ID").ToString
                    Catch ex As Exception

                    End Try
                Catch ex As Exception

                End Try

                Dim Name, IDnum As String
                Try
                    IDnum = Ds.Tables(0).Rows(i)("NUM_OF_RUN_ID").ToString
                Catch ex As Exception
                    IDnum = ""
                End Try
                Try
                    DateS = Ds.Tables(0).Rows(i)("STARTDATE")
                Catch ex As Exception

                End Try
                Try
                    DateE = Ds.Tables(0).Rows(i)("ENDDATE")
                Catch ex As Exception

                End Try

                Try
                    Name = Ds.Tables(0).Rows(i)("NAME").ToString
                Catch ex As Exception
                    Name = ""
                End Try

                Try
                    ' Failures here are swallowed, so one bad row does not stop the remaining rows
                    ' from being added.
                    Timeview.Rows.Add()
                    Timeview.Item(0, Timeview.Rows.Count - 1).Value = IDnum
                    Timeview.Item(1, Timeview.Rows.Count - 1).Value = DateS
                    Timeview.Item(2, Timeview.Rows.Count - 1).Value = DateE
                    Timeview.Item(3, Timeview.Rows.Count - 1).Value = Name
                Catch ex As Exception

                End Try

            Next
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reads every user's shift assignments without a filter through an OleDbDataAdapter on
    ''' clsConn.DBConn, but puts only the first returned row into the grid, with its dates formatted
    ''' as yyyy/MM/dd.
    ''' </summary>
    Private Sub VUserOfRunAll()
        Try
            Timeview.Rows.Clear()
        Catch ex As Exception

        End Try
        Try

            Dim strSql As String
            Dim bSql As OleDbDataAdapter
            Dim Tn As TreeNode
            Dim Ds As DataSet
            Dim tmp As String

            tmp = ""
            strSql = " SELECT USER_OF_RUN.NUM_OF_RUN_ID, USER_OF_RUN.STARTDATE, USER_OF_RUN.ENDDATE, NUM_RUN.NAME, USER_OF_RUN.USERID"
            strSql &= " FROM NUM_RUN INNER JOIN USER_OF_RUN ON NUM_RUN.NUM_RUNID = USER_OF_RUN.NUM_OF_RUN_ID"
            bSql = New OleDbDataAdapter(strSql, clsConn.DBConn)
            Ds = New DataSet
            bSql.Fill(Ds, "Tdp")

            Tn = New TreeNode()

            If Ds.Tables(0).Rows.Count = 0 Then
                Exit Try
            End If

            Timeview.Rows.Add()
            Timeview.Item(0, Timeview.Rows.Count - 1).Value = Ds.Tables(0).Rows(0)("NUM_OF_RUN_ID").ToString
            Timeview.Item(1, Timeview.Rows.Count - 1).Value = Format(Convert.ToDateTime(Ds.Tables(0).Rows(0)("STARTDATE")), "yyyy/MM/dd")
            Timeview.Item(2, Timeview.Rows.Count - 1).Value = Format(Convert.ToDateTime(Ds.Tables(0).Rows(0)("ENDDATE")), "yyyy/MM/dd")
            Timeview.Item(3, Timeview.Rows.Count - 1).Value = Ds.Tables(0).Rows(0)("NAME").ToString


        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
    Private Sub btdeleteshift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btdeleteshift.Click
        Try
            Try

                Dim strSql As String

                Dim DateS, DateE As Date

                Dim Ck As Boolean


                ' The shift comes from the grid's current row, not from the last clicked cell;
                ' with no current row, this throws and the outer catch logs it.
                IDNumRun = Timeview.CurrentRow.Cells(0).Value
                astrSplitItems = Split(sValue, ",") '220,"",221,"",222,"",231,"",440,""

                For n As Integer = 0 To UBound(astrSplitItems)
                    ' Empty items are skipped, such as the one left by a trailing comma.
                    If astrSplitItems(n) <> "" Then
                        Try
                            strSql = ""
                            DateS = Timeview.CurrentRow.Cells(1).Value
                            DateE = Timeview.CurrentRow.Cells(2).Value
                            ' The run id is concatenated as a number and the badge is
                            ' quote-escaped, while both dates travel as named parameters in args
                            ' to SetValueWithDate.
                            strSql = "Delete From USER_OF_RUN Where NUM_OF_RUN_ID=" & IDNumRun & " and Badgenumber='" & Replace(astrSplitItems(n).Trim(), "'", "''") & "' "
                            strSql &= "and STARTDATE=@param1 AND ENDDATE=@param2"
                            Dim args As New Dictionary(Of String, Object)
                            args.Add("@param1", DateS)
                            args.Add("@param2", DateE)
                            Ck = SetValueWithDate(strSql, args)
                            If Ck = True Then
                                ' The grid row is removed only after a successful delete at index
                                ' UBound - 1. For "220,221," (UBound 2) that is badge 221, the
                                ' last real one; for "220,221" (UBound 1) it is right after badge
                                ' 220.
                                If n = UBound(astrSplitItems) - 1 Then

                                    Try
                                        Timeview.Rows.Remove(Timeview.CurrentRow)
                                    Catch ex As Exception

                                    End Try

                                End If
                            End If
                        Catch ex As Exception
                            ErrorLog(ex)
                            ' Exit Try leaves only the inner Try, so after logging, the loop goes
                            ' on to the next badge.
                            Exit Try
                        End Try

                    End If
                Next
            Catch ex As Exception
                ErrorLog(ex)
            End Try
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        MDIParentmain.DisConnectDB()
    End Sub

    Private Sub Timeview_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Timeview.CellMouseClick
        Try
            ' A header click gives RowIndex -1, which throws here and is logged.
            IDNumRun = Timeview.Rows(e.RowIndex).Cells(0).Value

        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Button4 and Button3 both only close the form; their captions come from m251 and m252 at
    ''' load.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            Me.Close()
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Try
            Me.Close()
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
End Class
