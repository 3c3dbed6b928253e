' Manages export options on the form. Choosing an output type rewrites and saves the output path
' and enables or disables some option controls. A column-padding editor stores front, between and
' trailing padding for each column in ColSpaceFormat and keeps the preview current through
' SampleText2. The column being edited is SelectCol, taken from ListBox3: the last entry edits
' trailing padding, every other entry edits between-column padding, and entry 0 also edits front
' padding. ReadFormatCustom raises OPReadFormat while it loads a column into the controls, so the
' change handlers skip writing back during the load. Two helpers query special-day ranges and
' check-in times for a badge number through DBConn.
Imports System.Data
Imports System.Data.OleDb
Imports System.IO
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word

Partial Public Class Gardezo_exporttxt
    Inherits System.Windows.Forms.Form


#Region "Selected change text"


    ''' <summary>
    ''' This handler and the four below it have one job: any change to a format text box or the
    ''' combo box rebuilds the preview through SampleText2. Any exception is swallowed so typing
    ''' never raises an error.
    ''' </summary>
    Private Sub TextBox4_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        Try
            SampleText2()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtFdevice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFdevice.TextChanged
        Try
            SampleText2()
        Catch ex As Exception

        End Try
    End Sub


    Private Sub TextBox6_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox6.TextChanged
        Try
            SampleText2()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextBox2_TextChanged_1(sender As System.Object, e As System.EventArgs) Handles TextBox2.TextChanged
        Try
            SampleText2()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub comboBox2_TextChanged_1(sender As Object, e As System.EventArgs) Handles comboBox2.TextChanged
        Try
            SampleText2()
        Catch ex As Exception

        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Resets the export settings to their defaults: text output, a five-zero counter pattern, and
    ''' date/time format strings. Each Text assignment fires that box's TextChanged handler, so the
    ''' preview is rebuilt once per assignment. Each catch repeats the same assignment once, and a
    ''' second failure is left to the outer catch.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Try
                CheckBox1.Checked = True
            Catch ex As Exception
                CheckBox1.Checked = True
            End Try
            Try
                RadioButton1.Checked = True
            Catch ex As Exception
                RadioButton1.Checked = True
            End Try
            Try
                RadioButton2.Checked = False
            Catch ex As Exception
                RadioButton2.Checked = False
            End Try
            Try
                TextBox4.Text = "00000"

            Catch ex As Exception
                TextBox4.Text = "00000"
            End Try
            Try
                TextBox6.Text = "dd/MM/yyyy HH:mm"
            Catch ex As Exception
                TextBox6.Text = "dd/MM/yyyy HH:mm"
            End Try
            Try
                CheckBox2.Checked = False
            Catch ex As Exception
                CheckBox2.Checked = False
            End Try
            Try
                TextBox2.Text = "dd/MM/yyyy"
            Catch ex As Exception
                TextBox2.Text = "dd/MM/yyyy"
            End Try
            Try
                comboBox2.Text = "HH:mm:ss"
            Catch ex As Exception
                comboBox2.Text = "HH:mm:ss"
            End Try
        Catch ex As Exception


        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the output path for the checked export type and persists it in My.Settings.strex.
    ''' SplitName first replaces the file name. SplitText then cuts at the first dot and puts the
    ''' type's extension back on. An empty box leaves both the text and the setting untouched.
    ''' </summary>
    Private Sub ChkPath()
        Try
            If Txtdir.Text.Trim = String.Empty Then
                Exit Sub
            End If
            ' Example with text output checked: "C:\exp\old.csv" becomes "C:\exp\OutputData.txt"
            ' here. SplitText then keeps "C:\exp\OutputData" and appends ".txt" again.
            Txtdir.Text = SplitName(Txtdir.Text.Trim)
            My.Settings.strex = SplitText(Txtdir.Text.Trim)
            My.Settings.Save()
            Txtdir.Text = My.Settings.strex
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each type handler follows this pattern, passing its own code: RadioButton1 passes 1,
    ''' RadioButton4 passes 2, RadioButton2 passes 3, RadioButton3 passes 4 and RadioButton5 passes
    ''' 5. CheckedChanged also fires on the button that is being unchecked.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Try
            ChkPath()
            ChkTypeExport(1)
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Try
            ChkPath()
            ChkTypeExport(2)
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Codes 2 and 3 (RadioButton4 and RadioButton2) disable the fourth tab page, and every other
    ''' code enables it. TextBox7 and Label4 follow the tab's state only while CheckBox2 is checked;
    ''' otherwise they keep their current state.
    ''' </summary>
    Private Sub ChkTypeExport(ByVal value As Integer)
        Try
            Select Case value
                Case 2 To 3
                    TabControl1.TabPages(3).Enabled = False
                    If CheckBox2.Checked Then
                        TextBox7.Enabled = False
                        Label4.Enabled = False
                    End If
                Case Else
                    TabControl1.TabPages(3).Enabled = True
                    If CheckBox2.Checked Then
                        TextBox7.Enabled = True
                        Label4.Enabled = True
                    End If

            End Select

        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Try
            ChkPath()
            ChkTypeExport(3)
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Try
            ChkPath()
            ChkTypeExport(4)
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    Private Sub RadioButton5_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        Try
            ChkPath()
            ChkTypeExport(5)
        Catch ex As Exception
            ErrorLog(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Keeps everything before the first dot of t and appends the extension of the checked type.
    ''' For example, "C:\exp\OutputData.xls" with CSV checked gives "C:\exp\OutputData.csv". A dot
    ''' in a folder name would cut the path there. For the .dat type the whole path goes through
    ''' SplitName instead. An empty t returns Nothing.
    ''' </summary>
    Private Function SplitText(ByVal t As String)
        Try
            Dim str(1) As String
            If t = String.Empty Then Exit Function
            str = Split(t, ".")
            If RadioButton1.Checked = True Then
                SplitText = str(0) + ".txt".Trim
            End If
            If RadioButton2.Checked = True Then
                SplitText = str(0) + ".xls".Trim
            End If

            If RadioButton3.Checked = True Then
                SplitText = str(0) + ".doc".Trim
            End If

            If RadioButton4.Checked = True Then
                SplitText = str(0) + ".csv".Trim
            End If
            If RadioButton5.Checked = True Then
                SplitText = SplitName(t)
            End If
            Return SplitText
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Keeps every segment of t before the last backslash, each followed by a backslash, and then
    ''' adds a new file name. Types 1 to 4 name the file "OutputData" with their extension. Type 5
    ''' uses the current time as a 14-digit yyyyMMddHHmmss name with ".dat". A path with no
    ''' backslash yields just the new name. If no type button is checked, the result has no
    ''' extension.
    ''' </summary>
    Function SplitName(ByVal t As String) As String
        Dim a(1) As String
        a = Split(t, "\")
        Dim DateF As String = DateTime.Now.ToString("yyyyMMddHHmmss")
        Dim strfile As String = ""
        For i = 0 To a.Length - 2
            strfile = strfile + a(i).ToString + "\"
        Next
        Dim ChkTypeExport As String
        If RadioButton1.Checked = True Then
            ChkTypeExport = ".txt"
            DateF = "OutputData"
        End If
        If RadioButton2.Checked = True Then
            ChkTypeExport = ".xls"
            DateF = "OutputData"
        End If

        If RadioButton3.Checked = True Then
            ChkTypeExport = ".doc"
            DateF = "OutputData"
        End If

        If RadioButton4.Checked = True Then
            ChkTypeExport = ".csv"
            DateF = "OutputData"
        End If
        If RadioButton5.Checked = True Then
            ChkTypeExport = ".dat"
        End If
        Dim Newdir As String = (strfile + DateF + ChkTypeExport).Trim
        Return Newdir
    End Function

    ''' <summary>
    ''' Counts the lines of the file named in Txtdir by reading until ReadLine returns Nothing, then
    ''' shows one less than that count. A four-line file shows 3, and an empty file shows -1.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Count As Integer = 0
        Dim Reader As New System.IO.StreamReader(Txtdir.Text)
        While Not Reader.ReadLine Is Nothing
            Count += 1
        End While
        Reader.Close()
        MessageBox.Show(Count - 1)
    End Sub
    ''' <summary>
    ''' Looks up the special-day ranges stored for a badge number and decides from the first row
    ''' returned. The result is False when Time falls inside that row's start and end (both
    ''' inclusive) and True otherwise. When no rows come back or an error is logged, the function
    ''' ends without a Return, so it yields the Boolean default, False.
    ''' </summary>
    Public Function CalSPEDAY(ByVal UserID As String, ByVal Time As Date) As Boolean
        Dim SqlSelect As String
        SqlSelect = " SELECT USER_SPEDAY.Badgenumber,USER_SPEDAY.STARTSPECDAY,USER_SPEDAY.ENDSPECDAY"
        SqlSelect = SqlSelect + " FROM USER_SPEDAY INNER JOIN USERINFO ON USER_SPEDAY.Badgenumber = USERINFO.Badgenumber"
        SqlSelect = SqlSelect + " Where USERINFO.Badgenumber=?"
        Try
            ConnectDBsql(DBConn)
        Catch ex As Exception
            ErrorLog(ex)
        End Try

        Try
            Dim objcmd As New OleDbDataAdapter(SqlSelect, DBConn)
            ' OleDb binds parameters by position, so this value fills the single "?" in the WHERE
            ' clause. The name given here does not affect the binding.
            objcmd.SelectCommand.Parameters.AddWithValue("@Badgenumber", UserID.ToString)
            Dim objds As New DataSet
            objcmd.Fill(objds, "Tdp")
            If objds.Tables(0).Rows.Count <> 0 Then
                Dim StartTSpecDay As Date
                Dim EndTSpecDay As Date
                Dim i As Integer = 0
                For i = 0 To objds.Tables(0).Rows.Count - 1
                    StartTSpecDay = objds.Tables(0).Rows(i).Item("STARTSPECDAY")
                    EndTSpecDay = objds.Tables(0).Rows(i).Item("ENDSPECDAY")
                    If Time >= CDate(objds.Tables(0).Rows(i).Item("STARTSPECDAY")) And Time <= CDate(objds.Tables(0).Rows(i).Item("ENDSPECDAY")) Then
                        Return False
                    Else
                        Return True
                    End If
                Next
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns one check time for the badge on sDate, between the times st and sp, formatted as a
    ''' short time. With f = 0 it returns the earliest time, with f = 1 the latest, and with no rows
    ''' it returns "-----". With rows present and any other f, the return value stays Nothing.
    ''' </summary>
    Private Function CheckTimeEasy1(ByVal sBnum As String, ByVal sDate As Date, ByVal st As String, ByVal sp As String, ByVal f As Integer) As String
        Try

            Try
                ConnectDBsql(DBConn)
            Catch ex As Exception
            End Try
            Dim cmd As OleDbDataAdapter
            Dim ds As DataSet
            Dim Sql As String = ""
            Sql = " SELECT  CHECKINOUT.CHECKTIME"
            Sql = Sql + " FROM CHECKINOUT INNER JOIN USERINFO ON CHECKINOUT.Badgenumber = USERINFO.Badgenumber"
            Sql = Sql + " WHERE (USERINFO.Badgenumber=?)"
            ' The date is written with the invariant culture as MM/dd/yyyy and joined to st and sp
            ' inside # literals. For example, st "06:00" and sp "10:00" give a range from the date
            ' at 06:00 to the same date at 10:00, with both ends included by BETWEEN.
            Sql = Sql & " And (CHECKINOUT.CHECKTIME  between #" & sDate.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & " " & st & "# And #" & sDate.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & " " & sp & "#) ORDER BY CHECKTIME ASC"
            cmd = New OleDbDataAdapter(Sql, DBConn)
            cmd.SelectCommand.Parameters.AddWithValue("@Badgenumber", If(sBnum, ""))
            ds = New DataSet
            cmd.Fill(ds, "Tdp")

            Try
                ' The connection is closed right after Fill, because the rows are already held in
                ' ds and the code below reads only the DataSet.
                If DBConn.State = ConnectionState.Open Then
                    DBConn.Close()
                End If
            Catch ex As Exception
            End Try
            If ds.Tables(0).Rows.Count <> 0 Then


                Select Case f
                    Case 0
                        Try
                            CheckTimeEasy1 = FormatDateTime(Convert.ToDateTime(ds.Tables(0).Rows(0).Item("CHECKTIME")), Microsoft.VisualBasic.DateFormat.ShortTime).ToString
                        Catch ex As Exception
                            CheckTimeEasy1 = "-----"
                        End Try
                    Case 1
                        Try
                            ' The rows are sorted ascending, so the last row holds the latest
                            ' check time in the range.
                            CheckTimeEasy1 = FormatDateTime(Convert.ToDateTime(ds.Tables(0).Rows(ds.Tables(0).Rows.Count - 1).Item("CHECKTIME")), Microsoft.VisualBasic.DateFormat.ShortTime).ToString
                        Catch ex As Exception
                            CheckTimeEasy1 = "-----"
                        End Try
                End Select
            Else
                CheckTimeEasy1 = "-----"
            End If
            Return CheckTimeEasy1
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Function
#Region "Format Text"
    ''' <summary>
    ''' Enables or disables the three between/back padding type buttons together.
    ''' </summary>
    Private Sub EnableBTGP1(ByVal Bool As Boolean)
        rdBSym.Enabled = Bool
        rdBSpace.Enabled = Bool
        rdBTab.Enabled = Bool
    End Sub

    ''' <summary>
    ''' Enables or disables the three front padding type buttons together.
    ''' </summary>
    Private Sub EnableBTGP2(ByVal Bool As Boolean)
        rdFSym.Enabled = Bool
        rdFSpace.Enabled = Bool
        rdFTab.Enabled = Bool
    End Sub

    ''' <summary>
    ''' Loads SelectCol's stored padding into the controls. The last ListBox3 entry reads the Back
    ''' fields and every other entry reads the Between fields. Front settings are shown only for
    ''' column 0. Setting Checked and Text here fires the handlers below, and OPReadFormat makes
    ''' them return early so the stored values are not overwritten with half-loaded control states.
    ''' </summary>
    Private Sub ReadFormatCustom()
        OPReadFormat = True
        ChangeText()
        GroupBox2.Visible = (SelectCol = 0)
        If SelectCol <> ListBox3.Items.Count - 1 Then
            ChkBetweenBack.Checked = ColSpaceFormat(SelectCol).SpaceBetween
            EnableBTGP1(ChkBetweenBack.Checked)
            rdBSym.Checked = (ColSpaceFormat(SelectCol).SpaceBetweenPara1 = "Sym")
            rdBSpace.Checked = (ColSpaceFormat(SelectCol).SpaceBetweenPara1 = "Space")
            rdBTab.Checked = (ColSpaceFormat(SelectCol).SpaceBetweenPara1 = "Tab")
            ' Tab padding has no value to type, so the value box is cleared and disabled. Symbol
            ' and space padding show their stored text, which is a symbol or a space count.
            If rdBTab.Checked = False Then
                tbBvalue.Text = ColSpaceFormat(SelectCol).SpaceBetweenPara2
                tbBvalue.Enabled = True
            Else
                tbBvalue.Enabled = False
                tbBvalue.Text = ""
            End If
        Else
            ChkBetweenBack.Checked = ColSpaceFormat(SelectCol).SpaceBack
            EnableBTGP1(ChkBetweenBack.Checked)
            rdBSym.Checked = (ColSpaceFormat(SelectCol).SpaceBackPara1 = "Sym")
            rdBSpace.Checked = (ColSpaceFormat(SelectCol).SpaceBackPara1 = "Space")
            rdBTab.Checked = (ColSpaceFormat(SelectCol).SpaceBackPara1 = "Tab")
            If Not rdBTab.Checked Then
                tbBvalue.Text = ColSpaceFormat(SelectCol).SpaceBackPara2
                tbBvalue.Enabled = True
            Else
                tbBvalue.Enabled = False
                tbBvalue.Text = ""
            End If
        End If
        If GroupBox2.Visible Then
            ChkFront.Checked = ColSpaceFormat(SelectCol).SpaceFront
            EnableBTGP2(ChkFront.Checked)
            rdFSym.Checked = (ColSpaceFormat(SelectCol).SpaceFrontPara1 = "Sym")
            rdFSpace.Checked = (ColSpaceFormat(SelectCol).SpaceFrontPara1 = "Space")
            rdFTab.Checked = (ColSpaceFormat(SelectCol).SpaceFrontPara1 = "Tab")
            If Not rdFTab.Checked Then
                tbFvalue.Text = ColSpaceFormat(SelectCol).SpaceFrontPara2
                tbFvalue.Enabled = True
            Else
                tbFvalue.Enabled = False
                tbFvalue.Text = ""
            End If
        End If
        OPReadFormat = False

    End Sub

    Private Sub SaveFormatCustom()

    End Sub

    Private Sub SetFormat()
        SampleText(ListBox2)
    End Sub

    ''' <summary>
    ''' Builds a string of Space blanks; for example, 3 gives three spaces. Zero or a negative count
    ''' gives "".
    ''' </summary>
    Private Function SetSpace(ByVal Space As Integer) As String
        Dim Result As String = ""
        If Space <> 0 Then
            For i = 1 To Space
                Result = Result & " "
            Next

        End If
        Return Result
    End Function

    ''' <summary>
    ''' Labels the padding group and its checkbox by role. The last column uses the m384 text, and
    ''' all other columns use the m383 text.
    ''' </summary>
    Private Sub ChangeText()
        If SelectCol <> ListBox3.Items.Count - 1 Then
            GroupBox1.Text = m383
            ChkBetweenBack.Text = m383
        Else
            GroupBox1.Text = m384
            ChkBetweenBack.Text = m384
        End If
    End Sub

    ''' <summary>
    ''' Overwrites Result. With front padding off or an unknown type it becomes just value. "Tab"
    ''' puts a tab in front of value, "Sym" puts SpaceFrontPara2 in front, and "Space" puts that
    ''' many spaces in front, e.g. "2" gives two spaces.
    ''' </summary>
    Private Sub SpaceFront(ByVal ColIndex As Integer, ByVal value As String, ByRef Result As String)
        If ColSpaceFormat(ColIndex).SpaceFront Then
            Select Case ColSpaceFormat(ColIndex).SpaceFrontPara1
                Case "Tab"
                    ' In the Tab, Sym and numeric Space cases, the prefix and value are placed
                    ' before whatever Result already holds. Only the unchecked path and Case Else
                    ' replace Result with value alone.
                    Result = vbTab & value & Result
                Case "Sym"
                    Dim a As String = ""
                    If ColSpaceFormat(ColIndex).SpaceFrontPara2 IsNot Nothing Then
                        a = ColSpaceFormat(ColIndex).SpaceFrontPara2
                    End If
                    Result = a & value & Result
                Case "Space"
                    Dim b As String = ""
                    If ColSpaceFormat(ColIndex).SpaceFrontPara2 IsNot Nothing And IsNumeric(ColSpaceFormat(ColIndex).SpaceFrontPara2) Then
                        b = ColSpaceFormat(ColIndex).SpaceFrontPara2
                        Result = Space(b) & value & Result
                    Else
                        Result = value & Result
                    End If
                Case Else
                    Result = value
            End Select
        Else
            Result = value
        End If
    End Sub

    ''' <summary>
    ''' Appends column ColIndex and its separator to Result, and returns nothing useful because
    ''' Result is ByRef. Column 0 appends only the separator and never its value. For other columns,
    ''' value "AB" with Sym "," adds "AB,". With padding off, an unknown type, or a non-numeric
    ''' space count, only the value is added (nothing for column 0).
    ''' </summary>
    Private Function SpaceBetween(ByVal ColIndex As Integer, ByVal value As String, ByRef Result As String)
        If ColSpaceFormat(ColIndex).SpaceBetween Then
            Select Case ColSpaceFormat(ColIndex).SpaceBetweenPara1
                Case "Tab"
                    If ColIndex <> 0 Then
                        Result = Result & value & vbTab
                    Else
                        Result = Result & vbTab
                    End If
                Case "Sym"
                    Dim a As String = ""
                    If ColSpaceFormat(ColIndex).SpaceBetweenPara2 IsNot Nothing Then
                        a = ColSpaceFormat(ColIndex).SpaceBetweenPara2
                    End If
                    If ColIndex <> 0 Then
                        Result = Result & value & a
                    Else
                        Result = Result & a
                    End If
                Case "Space"
                    Dim b As String = ""
                    ' "And" evaluates both sides, but IsNumeric returns False for Nothing, so
                    ' Space only ever receives a numeric string, which VB converts to a count. For
                    ' example, "2" gives two blanks.
                    If ColSpaceFormat(ColIndex).SpaceBetweenPara2 IsNot Nothing And IsNumeric(ColSpaceFormat(ColIndex).SpaceBetweenPara2) Then
                        b = ColSpaceFormat(ColIndex).SpaceBetweenPara2
                        If ColIndex <> 0 Then
                            Result = Result & value & Space(b)
                        Else
                            Result = Result & Space(b)
                        End If
                    Else
                        If ColIndex <> 0 Then Result = Result & value
                    End If
                Case Else
                    If ColIndex <> 0 Then Result = Result & value
            End Select
        Else
            If ColIndex <> 0 Then Result = Result & value
        End If
    End Function


    ''' <summary>
    ''' Appends the value to Result, followed by the trailing padding when it is enabled. For
    ''' example, value "AB" with Space "3" adds "AB" and three blanks, and Tab adds "AB" and a tab
    ''' character. A non-numeric space count or an unknown type appends only the value.
    ''' </summary>
    Private Function SpaceBack(ByVal ColIndex As Integer, ByVal value As String, ByRef Result As String)
        If ColSpaceFormat(ColIndex).SpaceBack Then
            Select Case ColSpaceFormat(ColIndex).SpaceBackPara1
                Case "Tab"
                    Result = Result & value & vbTab
                Case "Sym"
                    Dim a As String = ""
                    a = ColSpaceFormat(ColIndex).SpaceBackPara2
                    If ColSpaceFormat(ColIndex).SpaceBackPara2 IsNot Nothing Then
                        a = ColSpaceFormat(ColIndex).SpaceBackPara2
                    End If
                    Result = Result & value & a
                Case "Space"
                    Dim b As String = ""
                    If ColSpaceFormat(ColIndex).SpaceBackPara2 IsNot Nothing And IsNumeric(ColSpaceFormat(ColIndex).SpaceBackPara2) Then
                        b = ColSpaceFormat(ColIndex).SpaceBackPara2
                        Result = Result & value & Space(b)
                    Else
                        Result = Result & value
                    End If
                Case Else
                    Result = Result & value
            End Select
        Else
            Result = Result & value
        End If
    End Function

#End Region

    ''' <summary>
    ''' Turns between padding on or off, or back padding for the last column, for SelectCol. When
    ''' enabling, it copies the currently checked type button into Para1. When disabling, it keeps
    ''' the stored type and value, so re-checking restores them.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBetweenBack.CheckedChanged
        If OPReadFormat Then Exit Sub
        If ChkBetweenBack.Checked Then
            If SelectCol <> ListBox3.Items.Count - 1 Then
                ColSpaceFormat(SelectCol).SpaceBetween = True
                EnableBTGP1(True)
                If rdBSym.Checked Then ColSpaceFormat(SelectCol).SpaceBetweenPara1 = "Sym"
                If rdBSpace.Checked Then ColSpaceFormat(SelectCol).SpaceBetweenPara1 = "Space"
                If rdBTab.Checked Then ColSpaceFormat(SelectCol).SpaceBetweenPara1 = "Tab"
            Else
                ColSpaceFormat(SelectCol).SpaceBack = True
                EnableBTGP1(True)
                If rdBSym.Checked Then ColSpaceFormat(SelectCol).SpaceBackPara1 = "Sym"
                If rdBSpace.Checked Then ColSpaceFormat(SelectCol).SpaceBackPara1 = "Space"
                If rdBTab.Checked Then ColSpaceFormat(SelectCol).SpaceBackPara1 = "Tab"
            End If
        Else
            EnableBTGP1(False)
            If SelectCol <> ListBox3.Items.Count - 1 Then
                ColSpaceFormat(SelectCol).SpaceBetween = False
            Else
                ColSpaceFormat(SelectCol).SpaceBack = False
            End If
        End If
        SampleText2()
    End Sub

    ''' <summary>
    ''' Every selection change reloads the editor from ColSpaceFormat. SelectCol must be set first
    ''' because ReadFormatCustom and all the handlers index by it.
    ''' </summary>
    Private Sub ListBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox3.SelectedIndexChanged
        SelectCol = ListBox3.SelectedIndex
        ReadFormatCustom()
    End Sub

    ''' <summary>
    ''' Turns front padding on or off for SelectCol and records the checked type button. Like the
    ''' between/back handler, it keeps the stored type and value when disabled.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkFront.CheckedChanged
        If OPReadFormat Then Exit Sub
        If ChkFront.Checked Then
            ColSpaceFormat(SelectCol).SpaceFront = True
            EnableBTGP2(True)
            If rdFSym.Checked Then ColSpaceFormat(SelectCol).SpaceFrontPara1 = "Sym"
            If rdFSpace.Checked Then ColSpaceFormat(SelectCol).SpaceFrontPara1 = "Space"
            If rdFTab.Checked Then ColSpaceFormat(SelectCol).SpaceFrontPara1 = "Tab"
        Else
            ColSpaceFormat(SelectCol).SpaceFront = False
            EnableBTGP2(False)
        End If
        SampleText2()
    End Sub


    ''' <summary>
    ''' Saves the typed symbol or space count into the Between value, or into the Back value for the
    ''' last column. When ListBox3 is empty, the Else branch runs, so the value goes to
    ''' SpaceBackPara2 at SelectCol.
    ''' </summary>
    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBvalue.TextChanged
        If OPReadFormat Then Exit Sub
        If ListBox3.Items.Count <> 0 And SelectCol <> ListBox3.Items.Count - 1 Then
            ColSpaceFormat(SelectCol).SpaceBetweenPara2 = tbBvalue.Text
        Else
            ColSpaceFormat(SelectCol).SpaceBackPara2 = tbBvalue.Text
        End If
        SampleText2()
    End Sub

    ''' <summary>
    ''' Saves the typed front symbol or space count for SelectCol without checking it. SpaceFront
    ''' treats a non-numeric count as no spaces.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFvalue.TextChanged
        If OPReadFormat Then Exit Sub
        ColSpaceFormat(SelectCol).SpaceFrontPara2 = tbFvalue.Text
        SampleText2()
    End Sub

    ''' <summary>
    ''' Records the symbol type for front padding, except on the last column, and refills the value
    ''' box from the stored symbol. Setting tbFvalue.Text fires its TextChanged handler, which
    ''' writes that same value back and refreshes the preview before the explicit SampleText2 call
    ''' below.
    ''' </summary>
    Private Sub RadioButton9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdFSym.CheckedChanged
        If OPReadFormat Then Exit Sub
        If rdFSym.Checked Then
            If SelectCol <> ListBox3.Items.Count - 1 Then
                If rdFSym.Checked Then
                    ColSpaceFormat(SelectCol).SpaceFrontPara1 = "Sym"
                    tbFvalue.Text = ColSpaceFormat(SelectCol).SpaceFrontPara2
                    tbFvalue.Enabled = True
                End If
            End If
            SampleText2()
        End If
    End Sub

End Class
