' Copies the form's export settings into the shared TestLoan object and writes it, together with
' ColSpaceFormat, to two binary files in the application's startup folder. _SaveConfig reads
' checkboxes, radio buttons and text fields first, then copies the two list boxes into one of
' three list pairs chosen by _td, and only then serializes, so the saved file holds the values
' gathered in that same call. Export_advance fills ListBox1 from the grid's visible column
' headers. CheckITem maps captions from mdtext to database field names. exporttextfile writes a
' DataTable to a plain text file and reports success or failure in a message box.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO
Imports System.Data
Imports zkemkeeper
Imports System.Management

Partial Public Class Gardezo_exporttxt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each stage has its own Try block and passes errors to ErrorLog, so a failure while reading
    ''' controls or lists still lets both files be written.
    ''' </summary>
    Public Sub _SaveConfig()
        Try
            ' Each control read is wrapped separately, so one failing control only resets its own
            ' field to a default and the other fields are still set.
            Try
                ' CheckState converts through its enum value: Unchecked (0) gives False, while
                ' Checked (1) and Indeterminate (2) both give True.
                TestLoan._Opentext = CBool(CheckBox1.CheckState)
            Catch ex As Exception
                TestLoan._Opentext = False
            End Try
            Try
                TestLoan._Texport1 = RadioButton1.Checked
            Catch ex As Exception
                TestLoan._Texport1 = False
            End Try
            Try
                TestLoan._Texport2 = RadioButton2.Checked
            Catch ex As Exception
                TestLoan._Texport2 = False
            End Try
            Try
                TestLoan._Texport3 = RadioButton3.Checked
            Catch ex As Exception
                TestLoan._Texport3 = False
            End Try
            Try
                TestLoan._Texport4 = RadioButton4.Checked
            Catch ex As Exception
                TestLoan._Texport4 = False
            End Try
            Try
                TestLoan._Texport5 = RadioButton5.Checked
            Catch ex As Exception
                TestLoan._Texport5 = False
            End Try
            Try
                TestLoan._devformat = txtFdevice.Text
            Catch ex As Exception
                ' On failure the device format falls back to the string "0", not an empty string
                ' like the other text fields.
                TestLoan._devformat = "0"
            End Try
            Try
                TestLoan._numformat = TextBox4.Text
            Catch ex As Exception
                TestLoan._numformat = ""
            End Try
            Try
                TestLoan._dateformat = TextBox6.Text
            Catch ex As Exception
                TestLoan._dateformat = ""
            End Try
            Try
                TestLoan._extractdt = CheckBox2.Checked
            Catch ex As Exception
                TestLoan._extractdt = False
            End Try
            Try
                TestLoan._date = TextBox2.Text
            Catch ex As Exception
                TestLoan._date = ""
            End Try
            Try
                TestLoan._time = comboBox2.Text
            Catch ex As Exception
                TestLoan._time = ""
            End Try
        Catch ex As Exception
            Call ErrorLog(ex)
        End Try
        Try
            ' _td selects which pair receives the list box contents: 0 fills _listR1/_listR2, 1
            ' fills _listF1/_listF2, 2 fills _listL1/_listL2. Any other value leaves all six lists
            ' unchanged.
            Select Case _td
                Case 0
                    ' Fresh lists replace the old ones, so entries from an earlier save never
                    ' carry over.
                    TestLoan._listR1 = New List(Of String)
                    TestLoan._listR2 = New List(Of String)
                    Try
                        TestLoan._listR1.Clear()
                        TestLoan._listR2.Clear()
                    Catch ex As Exception
                    End Try
                    ' Items are copied in list box order as their ToString text; ListBox1 goes to
                    ' the first list of the pair and ListBox2 to the second.
                    For item As Integer = 0 To ListBox1.Items.Count - 1
                        TestLoan._listR1.Add(ListBox1.Items(item).ToString)
                    Next
                    For item As Integer = 0 To ListBox2.Items.Count - 1
                        TestLoan._listR2.Add(ListBox2.Items(item).ToString)
                    Next
                Case 1
                    TestLoan._listF1 = New List(Of String)
                    TestLoan._listF2 = New List(Of String)
                    Try
                        TestLoan._listF1.Clear()
                        TestLoan._listF2.Clear()
                    Catch ex As Exception
                    End Try
                    For item As Integer = 0 To ListBox1.Items.Count - 1
                        TestLoan._listF1.Add(ListBox1.Items(item).ToString)
                    Next
                    For item As Integer = 0 To ListBox2.Items.Count - 1
                        TestLoan._listF2.Add(ListBox2.Items(item).ToString)
                    Next
                Case 2
                    TestLoan._listL1 = New List(Of String)
                    TestLoan._listL2 = New List(Of String)
                    Try
                        TestLoan._listL1.Clear()
                        TestLoan._listL2.Clear()
                    Catch ex As Exception
                    End Try
                    For item As Integer = 0 To ListBox1.Items.Count - 1
                        TestLoan._listL1.Add(ListBox1.Items(item).ToString)
                    Next
                    For item As Integer = 0 To ListBox2.Items.Count - 1
                        TestLoan._listL2.Add(ListBox2.Items(item).ToString)
                    Next
            End Select
        Catch ex As Exception
            Call ErrorLog(ex)
        End Try

        Try
            ' File.Create truncates or creates the file, so each save fully replaces the previous
            ' TestLoan data.
            Dim fs As Stream = File.Create(Application.StartupPath & "\" & FileName)
            Dim bf As Runtime.Serialization.Formatters.Binary.BinaryFormatter = _
                   New Runtime.Serialization.Formatters.Binary.BinaryFormatter
            bf.Serialize(fs, TestLoan)
            fs.Close()
        Catch ex As Exception
            Call ErrorLog(ex)
        End Try

        Try
            Dim binaryFormatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            Using stream As New System.IO.FileStream(Application.StartupPath & "\" & FileNameCustom, System.IO.FileMode.OpenOrCreate)
                binaryFormatter.Serialize(stream, ColSpaceFormat)
                stream.Position = 0
            End Using
        Catch ex As Exception
            Call ErrorLog(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds ListBox1 from scratch, in the grid's column collection order, skipping hidden
    ''' columns.
    ''' </summary>
    Public Sub Export_advance()
        ListBox1.Items.Clear()
        For Each colHeader As DataGridViewColumn In dgv.Columns
            If colHeader.Visible = True Then
                ListBox1.Items.Add(colHeader.HeaderText)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns the field name for a known caption. For any caption not listed, the function falls
    ''' through and returns Nothing.
    ''' </summary>
    Private Function CheckITem(ByVal v As String) As String
        Try
            Select Case v
                Case mdtext.m224
                    Return "BADGENUMBER"
                Case mdtext.m222
                    Return "SSN"
                Case mdtext.m203
                    Return "Name"
                Case mdtext.m221
                    Return "DEFAULTDEPTID"
                Case mdtext.m202
                    Return "CHECKTIME"
                Case mdtext.m1
                    Return "SENSORID"
                Case mdtext.m167
                    Return "CardNo"
            End Select
        Catch ex As Exception
            Call ErrorLog(ex)
        End Try
    End Function
    Public Sub exporttextfile(ByVal dtexport As DataTable, ByVal savepath As String, Optional ByVal dgsetting As DataGridView = Nothing, Optional ByVal showheader As Boolean = True, Optional ByVal spacefiled As Integer = 0) ' export text file
        Dim sw As StreamWriter = Nothing
        Try
            sw = New StreamWriter(savepath, False)
            ' Column names and cell values are written with no separator between them. For
            ' example, columns "ID" and "Time" produce the header "IDTime".
            If showheader = True Then
                'write colum name
                For i As Integer = 0 To dtexport.Columns.Count - 2
                    sw.Write(dtexport.Columns(i).ColumnName)
                Next
                ' The last column is written outside the loop. A table with no columns makes
                ' Columns(-1) throw, which the Catch below reports.
                sw.Write(dtexport.Columns(dtexport.Columns.Count - 1).ColumnName)
                sw.WriteLine()
            End If
            ' Each row becomes one line. For cells "A1" and "09:00", the line is "A109:00". DBNull
            ' cells write as empty text.
            For Each row As DataRow In dtexport.Rows
                Dim array As Object()
                array = row.ItemArray
                For i As Integer = 0 To array.Length - 2
                    sw.Write(array(i).ToString())
                Next
                sw.Write(array(array.Length - 1).ToString())
                sw.WriteLine()
            Next
            sw.Close()
            ' The success message, including the saved path, is shown only after the writer is
            ' closed.
            MsgBox("ส่งออกข้อมูลเรียบร้อยแล้วที่ : '" & savepath & "'", MsgBoxStyle.Information)
        Catch ex As Exception
            ' Any exception, from opening the path through writing rows, is shown to the user in
            ' full and is not passed to ErrorLog.
            MessageBox.Show("Invalid Operation : " & vbLf & ex.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class
