' Lets the user pick a NUM_RUN entry and a date range, and records it in USER_OF_RUN for every
' badge number in the comma-separated list passed through SidEm. On load, CallShiff opens the
' connection and fills ComboBox1 from NUM_RUN. VUserOfRun then caches the existing USER_OF_RUN
' rows for those badge numbers in ShipTemp. Button1 runs ChkTimeDuplicate against that cache, and
' only when no badge number overlaps does SingleShifUpdate insert one row per badge number. SidEm
' must be set before the form loads, because VUserOfRun reads sValID there.
Imports System.Data.SqlClient
Imports System.Data.DataSet
Public Class Gardezo_Optionshift
    ''' <summary>
    ''' Filled once at load and read by ChkTimeDuplicate; rows inserted later by SingleShifUpdate
    ''' are not added to it.
    ''' </summary>
    Dim ShipTemp As DataTable
    ''' <summary>
    ''' Comma-separated badge numbers; wherever the list is split, quotes are stripped and each
    ''' entry is trimmed, so "'7', 12" yields 7 and 12.
    ''' </summary>
    Private sValID As String
    '//----------------------------------------------------------------------------------------------
    Public WriteOnly Property SidEm As String

        Set(ByVal value As String)
            sValID = value
        End Set
    End Property
    '//----------------------------------------------------------------------------------------------
    Private Sub Gardezo_Optionshift_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Failures while setting the captions are swallowed so that the data loading below still
        ' runs.
        Try
            Me.Text = m117
            Label1.Text = m156
            Label2.Text = m112
            GroupBox4.Text = m281
            Button1.Text = m251
            Button2.Text = m252
            Label3.Text = m102
        Catch ex As Exception
        End Try

        Try
            Call CallShiff()
            VUserOfRun()
        Catch ex As Exception
            ErrorLog(ex)
        End Try

        ' Closes the connection opened in CallShiff once both queries have run.
        Call MDIParentmain.DisConnectDB()
    End Sub
    '//----------------------------------------------------------------------------------------------
    Private Sub VUserOfRun()
        Try
            Dim sSql As String = ""
            ' Rebuilds the list as quoted SQL literals for the IN clause, e.g. "7, 12" becomes
            ' '7','12'.
            Dim sIds As String = "'" & String.Join("','", sValID.Replace("'", "").Split(","c).Select(Function(sId) sId.Trim())) & "'"

            sSql = " SELECT USER_OF_RUN.NUM_OF_RUN_ID, USER_OF_RUN.STARTDATE, USER_OF_RUN.ENDDATE, NUM_RUN.NAME, USER_OF_RUN.Badgenumber"
            sSql += " FROM NUM_RUN INNER JOIN USER_OF_RUN ON NUM_RUN.NUM_RUNID = USER_OF_RUN.NUM_OF_RUN_ID"
            sSql += " WHERE USER_OF_RUN.Badgenumber IN (" & sIds & ")"
            ShipTemp = GetData(sSql)
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
    '//----------------------------------------------------------------------------------------------
    Private Sub CallShiff()
        Try
            Call MDIParentmain.ConnectDB()
        Catch ex As Exception
        End Try

        Dim dsShifts As DataSet
        Dim sSql As String = ""

        sSql = " SELECT NUM_RUNID,NAME"
        sSql += " FROM NUM_RUN"

        dsShifts = GetDataDS(sSql, "", Nothing)

        ' When NUM_RUN has no rows, ComboBox1 is left unbound and only sqlval is set.
        If dsShifts.Tables(0).Rows.Count <> 0 Then
            Try
                ' Stores the first NUM_RUN id as the saved setting before the combo is bound.
                My.Settings.NUMRUNIDEMPLO = dsShifts.Tables(0).Rows(0)!NUM_RUNID.ToString
                My.Settings.Save()
            Catch ex As Exception
            End Try

            ComboBox1.ValueMember = dsShifts.Tables(0).Columns(0).ColumnName
            ComboBox1.DisplayMember = dsShifts.Tables(0).Columns(1).ColumnName
            ComboBox1.DataSource = dsShifts.Tables(0)

        Else
            ' The label is the very next statement, so both branches end by recording the query
            ' text in sqlval.
            GoTo Line1
        End If

Line1:
        Try
            sqlval = sSql
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
    '//----------------------------------------------------------------------------------------------
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' ChkTimeDuplicate has already shown a message for each clashing badge number, so the
            ' form simply stays open.
            If ChkTimeDuplicate() = False Then Exit Sub
            SingleShifUpdate()
            MDIParentmain.DisConnectDB()
            Me.Close()

        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
    End Sub
    '//----------------------------------------------------------------------------------------------
    Private Sub SingleShifUpdate()
        Try
            ' Only the date parts are used. The stop date is widened to 23:59:59 so that the whole
            ' last day is included, e.g. picking 5 March gives an ENDDATE of 5 March 23:59:59.
            Dim sTimestart As Date = DateTimePicker1.Value.Date
            Dim sTimeStop As Date = DateTimePicker2.Value.Date

            Dim strSql As String = ""
            Dim dtValues As New Dictionary(Of String, [Object])()

            dtValues.Add("@TIMESTART", sTimestart.Date)
            dtValues.Add("@TIMESTOP", New Date(sTimeStop.Year, sTimeStop.Month, sTimeStop.Day, 23, 59, 59))
            ' Issues one INSERT per badge number, all sharing the same two date parameters; the
            ' badge number and the selected NUM_RUN id are formatted into the statement text.
            For Each EMTemp As String In sValID.Replace("'", "").Split(","c).Select(Function(sId) sId.Trim())
                strSql = "INSERT INTO USER_OF_RUN (Badgenumber,NUM_OF_RUN_ID,STARTDATE,ENDDATE,ISNOTOF_RUN,ORDER_RUN)"
                strSql += "VALUES('{0}','{1}',@TIMESTART,@TIMESTOP,'0','0');"
                strSql = String.Format(strSql, EMTemp, ComboBox1.SelectedValue.ToString)
                SetValueWithDate(strSql, dtValues)
            Next
        Catch ex As Exception
            ' Closes the connection before rethrowing, so that Button1_Click can log the error and
            ' show its message.
            MDIParentmain.DisConnectDB()
            Throw
        End Try
        MDIParentmain.DisConnectDB()
    End Sub
    '//----------------------------------------------------------------------------------------------
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub
    '//----------------------------------------------------------------------------------------------
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged

        Try
            ' Keeps the saved setting in step with the current combo choice.
            My.Settings.NUMRUNIDEMPLO = ComboBox1.SelectedValue.ToString
            My.Settings.Save()

        Catch ex As Exception
            ErrorLog(ex)
        End Try

    End Sub
    '//----------------------------------------------------------------------------------------------
    Public Function ChkTimeDuplicate() As Boolean
        Dim bRes As Boolean = True
        Dim ST1 As Date = DateTimePicker1.Value.Date
        Dim SE2 As Date = DateTimePicker2.Value.Date
        ' If VUserOfRun threw before assigning the cache, no check is made and True is returned.
        If ShipTemp IsNot Nothing Then
            Dim noClash As Boolean = True
            For Each EMTemp As String In sValID.Replace("'", "").Split(","c).Select(Function(sId) sId.Trim())
                noClash = True
                ' Together, the four tests flag any existing range that shares at least one day
                ' with the chosen one, comparing dates only; e.g. an existing 1–10 March and a
                ' chosen 10–15 March clash on 10 March.
                For Each shiftRow As DataRow In ShipTemp.Select("Badgenumber = '" & EMTemp & "'")
                    If ST1 >= CDate(shiftRow("STARTDATE")).Date And ST1 <= CDate(shiftRow("ENDDATE")).Date Then
                        noClash = False
                        Exit For
                    ElseIf SE2 >= CDate(shiftRow("STARTDATE")).Date And SE2 <= CDate(shiftRow("ENDDATE")).Date Then
                        noClash = False
                        Exit For
                    ElseIf CDate(shiftRow("STARTDATE")).Date >= ST1 And CDate(shiftRow("STARTDATE")).Date <= SE2 Then
                        noClash = False
                        Exit For
                    ElseIf CDate(shiftRow("ENDDATE")).Date >= ST1 And CDate(shiftRow("ENDDATE")).Date <= SE2 Then
                        noClash = False
                        Exit For
                    End If
                Next
                ' Every badge number is checked, and each clashing one gets its own message
                ' instead of the loop stopping at the first.
                If noClash = False Then
                    MsgBox("ID '" & EMTemp & "' is time dupicate", MsgBoxStyle.Critical)
                    bRes = False
                End If
            Next
        End If
        Return bRes
    End Function

End Class
