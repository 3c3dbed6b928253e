' Turns the rows of the grid dgv into delimited text, using the column header names listed in
' ListBox2 to choose and order the fields. StartExpCSVFileNew formats every row into a
' comma-joined line, writes the non-empty lines to the path in My.Settings.strex and may open that
' file in Notepad. SampleText2 formats only the first grid row by the same column rules, passes
' each field to SpaceFront, SpaceBetween and SpaceBack, and shows the result in Label1 as a
' preview. Both methods read the same format controls, so a change to one column rule belongs in
' both. Option Strict Off lets Object cell values be assigned straight to Long and Date variables.
Option Strict Off
Partial Public Class Gardezo_exporttxt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one line per grid row before the file is opened, so a formatting error in any cell
    ''' leaves the file untouched. Such an error leaves this method, because only the array setup
    ''' and the writing sit inside Try blocks.
    ''' </summary>
    Private Sub StartExpCSVFileNew()
        Dim strOut(dgv.Rows.Count - 1) As String
        Dim sw As IO.StreamWriter

        Try

            For I As Integer = 0 To strOut.Count - 1
                strOut(I) = ""
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Sq holds the wanted header names in ListBox2 order. That order is the field order of
        ' every line, and a name listed twice yields its field twice.
        Dim Sq(ListBox2.Items.Count - 1) As String


        For e As Integer = 0 To ListBox2.Items.Count - 1
            Sq(e) = ListBox2.Items(e).ToString
        Next

        Dim line As String = ""
        Dim colm As Integer
        colm = Sq.Length - 1

        ' With ListBox2 empty, colm is -1, so nothing is built or written and an existing export
        ' file stays as it was.
        If (colm >= 0) Then

            For s As Integer = 0 To dgv.Rows.Count - 1
                For i As Integer = 0 To colm

                    ' Headers are compared by plain text equality, and Exit For keeps only the
                    ' first column with that header. A name that matches no column adds nothing,
                    ' not even its comma.
                    For Each column As DataGridViewColumn In dgv.Columns
                        If (column.HeaderText.ToString = Sq(i)) Then

                            ' Column 0 is converted to Long and formatted with "#" plus the
                            ' TextBox4 pattern. For example, a pattern of 000000 turns 42 into
                            ' 000042. A fractional value is rounded by the conversion, and a
                            ' non-numeric cell raises an error.
                            If (column.Index = 0) Then

                                Dim numberText = dgv.Item(column.Index, s).Value

                                Dim nNumber As Long = numberText
                                Dim strNumber As String = nNumber.ToString("#" & TextBox4.Text.Trim)

                                ' A comma follows every field except the one for the last selected
                                ' name, so a line ends in a comma only when that last name matched
                                ' no column.
                                If (i <> colm) Then line = line + strNumber + ","

                                If (i = colm) Then line = line + strNumber


                            ElseIf (column.Index = 4) Then

                                Dim Ckl As String = ""
                                ' Column 4 is read as a date. With CheckBox2 checked it is written
                                ' twice, in the TextBox2 format and the comboBox2 format, joined
                                ' by TextBox7 spaces. RadioButton15 puts the TextBox2 form first
                                ' and RadioButton16 the comboBox2 form; with neither checked Ckl
                                ' stays empty. Without CheckBox2, _td equal to 2 selects the
                                ' system short date and any other value the TextBox6 pattern.
                                Dim getD As Date = dgv.Item(column.Index, s).Value

                                If CheckBox2.CheckState = CheckState.Checked Then
                                    Dim dateDE As String = getD.ToString(TextBox2.Text)
                                    Dim dateEN As String = getD.ToString(comboBox2.Text)
                                    Dim v As Integer = CInt(TextBox7.Text)
                                    If RadioButton15.Checked Then Ckl = dateDE + Space(v) + dateEN
                                    If RadioButton16.Checked Then Ckl = dateEN + Space(v) + dateDE
                                Else
                                    If _td = 2 Then Ckl = FormatDateTime(getD, Microsoft.VisualBasic.DateFormat.ShortDate)
                                    If _td <> 2 Then Ckl = getD.ToString(TextBox6.Text)
                                End If

                                If (i <> colm) Then line = line + Ckl + ","

                                If (i = colm) Then line = line + Ckl
                            ElseIf ((column.Index = 5) And vDeviceEnable = True) Then

                                ' Column 5 gets the same Long formatting as column 0 but with the
                                ' txtFdevice pattern, and only while vDeviceEnable is True;
                                ' otherwise it goes to the plain ToString branch.
                                Dim numberText = dgv.Item(column.Index, s).Value

                                Dim nNumber As Long = numberText
                                Dim strNumber As String = nNumber.ToString("#" & txtFdevice.Text.Trim)

                                If (i <> colm) Then line = line + strNumber + ","

                                If (i = colm) Then line = line + strNumber
                            Else


                                ' Any other column is written with ToString as is, without
                                ' quoting, and a Nothing value here raises an error.
                                Dim strNumber As String = dgv.Item(column.Index, s).Value.ToString

                                If (i <> colm) Then line = line + strNumber + ","

                                If (i = colm) Then line = line + strNumber

                            End If
                            Exit For
                        End If
                    Next

                Next
                ' The finished line is stored for its row and then cleared, because line
                ' accumulates across all selected names of one row.
                strOut(s) = line
                line = ""

            Next

            Try

                ' False overwrites any existing file at the My.Settings.strex path, and the text
                ' is written as UTF-8.
                sw = New IO.StreamWriter(My.Settings.strex, False, System.Text.Encoding.UTF8)

                For r As Integer = 0 To dgv.Rows.Count - 1
                    Try
                        ' Rows that produced no text are skipped. A failing write shows the
                        ' message and stops further rows, but the writer is still closed
                        ' afterwards.
                        If strOut(r) <> "" Then

                            sw.WriteLine(strOut(r))
                        End If
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Exit For
                    End Try

                Next
                sw.Close()

            Catch ex As Exception
                ' If the file cannot be opened, the message is shown and the Notepad step below
                ' still runs.
                MsgBox(ex.Message)
            End Try

            ' With CheckBox1 checked, RadioButton1 or RadioButton4 opens the written file in
            ' Notepad, and a failure to start it is ignored.
            If CheckBox1.Checked Then

                If RadioButton1.Checked Then
                    Try
                        System.Diagnostics.Process.Start("notepad", My.Settings.strex)
                    Catch ex As Exception

                    End Try
                End If
                If RadioButton4.Checked Then
                    Try
                        System.Diagnostics.Process.Start("notepad", My.Settings.strex)
                    Catch ex As Exception

                    End Try
                End If

            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs StartExpNew on ListBox2 and reports any exception in a message box instead of passing
    ''' it to the caller.
    ''' </summary>
    Sub ExportList2()
        Try
            Call StartExpNew(ListBox2)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Checking CheckBox2 enables the dual date format controls and disables the single TextBox6
    ''' pattern; unchecking does the reverse. TextBox7 and Label4 are enabled only when neither
    ''' RadioButton2 nor RadioButton4 is checked. The preview is rebuilt afterwards, with errors
    ''' ignored so that a bad format entry does not interrupt the click.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Try
            If CheckBox2.Checked = True Then
                Label6.Enabled = True
                TextBox2.Enabled = True
                Label7.Enabled = True
                comboBox2.Enabled = True

                RadioButton15.Enabled = True
                RadioButton16.Enabled = True


                TextBox7.Enabled = ((RadioButton2.Checked = False) And (RadioButton4.Checked = False))
                Label4.Enabled = ((RadioButton2.Checked = False) And (RadioButton4.Checked = False))
                Label8.Enabled = False
                TextBox6.Enabled = False
            Else
                Label6.Enabled = False
                TextBox2.Enabled = False
                Label7.Enabled = False
                comboBox2.Enabled = False
                RadioButton15.Enabled = False
                RadioButton16.Enabled = False
                TextBox7.Enabled = False
                Label4.Enabled = False
                Label8.Enabled = True
                TextBox6.Enabled = True
            End If
        Catch ex As Exception

        End Try
        Try
            Call SampleText2()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the preview and ignores errors such as an empty grid, which leaves the previous
    ''' preview in Label1.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(sender As System.Object, e As System.EventArgs)
        Try
            SampleText2()

        Catch ex As Exception

        End Try
    End Sub
    Private Sub RadioButton6_CheckedChanged(sender As System.Object, e As System.EventArgs)
        Try

            SampleText2()

        Catch ex As Exception

        End Try

    End Sub
    Private Sub RadioButton7_CheckedChanged(sender As System.Object, e As System.EventArgs)
        Try

            SampleText2()

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Formats only grid row 0 with the same column rules as StartExpCSVFileNew, so dgv needs at
    ''' least one row. The result goes to Label1 rather than to a file.
    ''' </summary>
    Private Sub SampleText2()

        Dim Sq(ListBox2.Items.Count - 1) As String

        For e As Integer = 0 To ListBox2.Items.Count - 1
            Sq(e) = ListBox2.Items(e).ToString
        Next

        Dim line As String = ""
        Dim colm As Integer
        colm = Sq.Length - 1

        If (colm >= 0) Then
            For i As Integer = 0 To colm

                For Each column As DataGridViewColumn In dgv.Columns
                    If (column.HeaderText.ToString = Sq(i)) Then

                        If (column.Index = 0) Then
                            Dim numberText = dgv.Item(column.Index, 0).Value

                            Dim nNumber As Long = numberText
                            Dim strNumber As String = nNumber.ToString("#" & TextBox4.Text.Trim)

                            ' Which placement calls run depends on position. With three names, i=0
                            ' calls SpaceFront and SpaceBetween, i=1 calls SpaceBetween, and i=2
                            ' calls SpaceBack. With a single name only SpaceFront runs, because
                            ' that name is both first and last.
                            If (i = 0) Then
                                SpaceFront(i, strNumber, line)
                            End If
                            'si tien item posterior
                            If (i <> colm) Then
                                SpaceBetween(i, strNumber, line)
                            End If
                            If ((i = colm) And (i <> 0)) Then
                                SpaceBack(i, strNumber, line)
                            End If

                        ElseIf (column.Index = 4) Then

                            ' Column 4 uses the same date choices as the export, so the preview
                            ' shows the chosen date layout.
                            Dim getD As Date = dgv.Item(column.Index, 0).Value

                            Dim Ckl As String = ""
                            If CheckBox2.CheckState = CheckState.Checked Then
                                Dim dateDE As String = getD.ToString(TextBox2.Text)
                                Dim dateEN As String = getD.ToString(comboBox2.Text)
                                Dim v As Integer = CInt(TextBox7.Text)
                                If RadioButton15.Checked Then Ckl = dateDE + Space(v) + dateEN
                                If RadioButton16.Checked Then Ckl = dateEN + Space(v) + dateDE

                            Else
                                If _td = 2 Then Ckl = FormatDateTime(getD, Microsoft.VisualBasic.DateFormat.ShortDate)
                                If _td <> 2 Then Ckl = getD.ToString(TextBox6.Text)

                            End If

                            If (i = 0) Then
                                SpaceFront(i, Ckl, line)
                            End If
                            'si tien item posterior
                            If (i <> colm) Then
                                SpaceBetween(i, Ckl, line)
                            End If
                            If ((i = colm) And (i <> 0)) Then
                                SpaceBack(i, Ckl, line)
                            End If

                        ElseIf ((column.Index = 5) And vDeviceEnable = True) Then
                            Dim numberText = dgv.Item(column.Index, 0).Value

                            Dim nNumber As Long = numberText
                            Dim strNumber As String = nNumber.ToString("#" & txtFdevice.Text.Trim)

                            If (i = 0) Then
                                SpaceFront(i, strNumber, line)
                            End If
                            'si tien item posterior
                            If (i <> colm) Then
                                SpaceBetween(i, strNumber, line)
                            End If
                            If ((i = colm) And (i <> 0)) Then
                                SpaceBack(i, strNumber, line)
                            End If
                        Else
                            ' Any other column is previewed as its plain ToString text, as in the
                            ' export.
                            Dim strNumber As String = dgv.Item(column.Index, 0).Value.ToString

                            If (i = 0) Then
                                SpaceFront(i, strNumber, line)
                            End If
                            'si tien item posterior
                            If (i <> colm) Then
                                SpaceBetween(i, strNumber, line)
                            End If
                            If ((i = colm) And (i <> 0)) Then
                                SpaceBack(i, strNumber, line)
                            End If

                        End If
                        Exit For
                    End If
                Next

            Next
            ' Label1 is set only after every name is processed, so an error partway through leaves
            ' the previous preview in place.
            Label1.Text = line
        End If
    End Sub


End Class
