' Lets the user pick export fields by moving items from ListBox1 to ListBox2, with ListBox3 kept
' as a mirror of ListBox2. On a txtsendtext click, the chosen format is sent to ExportList2,
' TestExportNew, ExportToWordNew, or exprotCsv on a background thread. The Word path walks the
' shared grid dgv row by row and matches ListBox2 names to column headers, so field order follows
' ListBox2. SpaceFront, SpaceBetween and SpaceBack build each row into a line, which is typed into
' a late-bound Word document. The save path lives in My.Settings.strex, which btopen_Click and the
' Word save dialog both set.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Threading
Imports PremiumTime.FunctionMain
Imports PremiumTime.SqlConnect
Imports System.IO
Imports System.Data
Imports PremiumTime.OptionKP
Imports Riss.Devices

Partial Public Class Gardezo_exporttxt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid whose rows are exported. It is Shared, so all instances of the form see the same grid.
    ''' ExportToWordNew reads it without a null check, so it must be assigned before any export.
    ''' </summary>
    Private Shared dgv As DataGridView


    Private Sub ExportToWordNew()
        ' An empty grid gives a zero-length array, and Word then opens with no row text.
        Dim S(dgv.Rows.Count - 1) As String
        Dim MaxC, i, j As Integer
        Dim Field(ListBox2.Items.Count - 1) As String
        Dim strSpace As String = ""
        Dim Txt As String
        Dim Sct As Integer = 0
        Try
            ' Each slot starts as Nothing and is cleared here. When at least one field is chosen,
            ' the row loop then overwrites every slot with its line.
            For j = 0 To S.Count - 1 Step 1
                S(j) = ""
            Next j
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        For j1 As Integer = 0 To ListBox2.Items.Count - 1
            Field(j1) = ListBox2.Items.Item(j1).ToString()
        Next
        Txt = ""
        ' MaxC is the last field index. With no fields chosen it is -1, and the whole export,
        ' including the Word step, is skipped.
        MaxC = Field.Length - 1
        If MaxC >= 0 Then
            For i = 0 To dgv.Rows.Count - 1
                For j = 0 To MaxC Step 1
                    ' Only the first column whose header equals the field name is used, and Exit
                    ' For stops the scan. A field with no matching header adds nothing to the row.
                    For Each dgvCol As DataGridViewColumn In dgv.Columns
                        If dgvCol.HeaderText.ToString = Field(j) Then
                            ' Formatting is chosen by column position, not header. Column 0 is
                            ' converted to Long and formatted with "#" plus TextBox4. For example,
                            ' "00000" gives "#00000", so 42 becomes "00042". A cell that cannot
                            ' convert throws out to the caller's Catch.
                            If dgvCol.Index = 0 Then
                                Dim Data_Value As Long
                                Data_Value = dgv.Item(dgvCol.Index, i).Value
                                Dim xName As String
                                Dim DnL As String = "#" & TextBox4.Text.Trim()
                                xName = Data_Value.ToString(DnL)
                                ' Position decides the padding call. With three fields, j=0 calls
                                ' SpaceFront and SpaceBetween, j=1 calls SpaceBetween, and j=2
                                ' calls SpaceBack. With a single field only SpaceFront runs,
                                ' because j is both first and last.
                                If j = 0 Then
                                    SpaceFront(j, xName, Txt)
                                End If
                                If j <> MaxC Then
                                    SpaceBetween(j, xName, Txt)
                                End If
                                If j = MaxC And j <> 0 Then
                                    SpaceBack(j, xName, Txt)
                                End If

                            ElseIf dgvCol.Index = 4 Then
                                ' Column 4 is read as a Date and formatted one of three ways,
                                ' depending on CheckBox2 and _td.
                                Dim Data_Value As Date
                                Data_Value = dgv.Item(dgvCol.Index, i).Value
                                Dim xName As String = ""
                                ' With CheckBox2 checked, two renderings of the same date
                                ' (TextBox2 format and comboBox2 format) are joined by TextBox7
                                ' spaces. RadioButton15 or RadioButton16 picks their order, and if
                                ' neither is checked xName stays empty.
                                If CheckBox2.CheckState = CheckState.Checked Then
                                    Dim DN1 As String
                                    DN1 = Data_Value.ToString(TextBox2.Text)
                                    Dim DN2 As String
                                    DN2 = Data_Value.ToString(comboBox2.Text)
                                    Dim l1 As Integer
                                    ' The text is converted implicitly to Integer, so a
                                    ' non-numeric entry throws.
                                    l1 = TextBox7.Text
                                    If RadioButton15.Checked Then ' ngày trước tháng sau
                                        xName = DN1 & Space(l1) & DN2
                                    End If
                                    If RadioButton16.Checked Then
                                        xName = DN2 & Space(l1) & DN1
                                    End If
                                ElseIf _td = 2 Then
                                    ' _td equal to 2 gives the short date pattern of the current
                                    ' culture. Any other _td uses the custom pattern in TextBox6.
                                    xName = FormatDateTime(Data_Value, Microsoft.VisualBasic.DateFormat.ShortDate)
                                ElseIf _td <> 2 Then
                                    xName = Data_Value.ToString(TextBox6.Text)
                                End If


                                If j = 0 Then
                                    SpaceFront(j, xName, Txt)
                                End If
                                If j <> MaxC Then
                                    SpaceBetween(j, xName, Txt)
                                End If
                                If j = MaxC And j <> 0 Then
                                    SpaceBack(j, xName, Txt)
                                End If

                            ElseIf dgvCol.Index = 5 And vDeviceEnable = True Then

                                ' Column 5 gets the numeric pattern from txtFdevice only while
                                ' vDeviceEnable is True. Otherwise it falls through to the plain
                                ' ToString branch below.
                                Dim Data_Value As Long
                                Data_Value = dgv.Item(dgvCol.Index, i).Value
                                Dim xNameDevice As String
                                Dim DviceFor As String = "#" & txtFdevice.Text.Trim()
                                xNameDevice = Data_Value.ToString(DviceFor)
                                If j = 0 Then
                                    SpaceFront(j, xNameDevice, Txt)
                                End If
                                If j <> MaxC Then
                                    SpaceBetween(j, xNameDevice, Txt)
                                End If
                                If j = MaxC And j <> 0 Then
                                    SpaceBack(j, xNameDevice, Txt)
                                End If
                            Else
                                Dim Data_Value As String
                                ' All other columns are taken as ToString of the cell value.
                                Data_Value = dgv.Item(dgvCol.Index, i).Value.ToString
                                If j = 0 Then
                                    SpaceFront(j, Data_Value, Txt)
                                End If
                                If j <> MaxC Then
                                    SpaceBetween(j, Data_Value, Txt)
                                End If
                                If j = MaxC And j <> 0 Then
                                    SpaceBack(j, Data_Value, Txt)
                                End If
                            End If
                            Exit For
                        End If
                    Next
                Next
                ' The line built up in Txt for this row is stored, and Txt is cleared so the next
                ' row starts fresh.
                S(i) = Txt
                Txt = ""
            Next
            Dim appWord As Object = Nothing
            Dim objDoc As Object = Nothing
            Try
                ' Word is driven late-bound through COM, so it must be installed; if it cannot be
                ' created the outer Catch logs and reports the error.
                appWord = CreateObject("Word.Application")
                ' Documents.Add creates a blank document, and all text below is typed at the Word
                ' selection.
                objDoc = appWord.Documents.Add

                For Each S1 As String In S
                    Try

                        ' A paragraph break is typed before each line, so the document opens with
                        ' an empty paragraph and each grid row becomes its own paragraph. A
                        ' failure on one row is ignored and the remaining rows are still typed.
                        appWord.selection.TypeParagraph()
                        appWord.selection.typetext(S1)

                    Catch ex As Exception
                    End Try

                Next

                ' Word is made visible before saving, so the user sees the document even if the
                ' save fails or is cancelled.
                appWord.visible = True
                objDoc.ActiveWindow.Activate()
                ' A stored path is reused silently, overwriting that file. btopen_Click and the
                ' dialog below both store the path.
                If My.Settings.strex <> "" Then
                    Try
                        objDoc.SaveAs(My.Settings.strex)
                    Catch ex As Exception
                        ErrorLog(ex)
                        MsgBox(ex.Message)
                    End Try

                Else
                    Dim op As New SaveFileDialog
                    op.Filter = "Documents|*.doc"
                    ' Cancelling leaves the Word document open and unsaved.
                    If op.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
                    Dim dName As String = op.FileName
                    ' The chosen path is persisted, so later Word exports skip the dialog.
                    My.Settings.strex = dName
                    My.Settings.Save()
                    Try
                        objDoc.SaveAs(dName)
                    Catch ex As Exception
                        ErrorLog(ex)
                        MsgBox(ex.Message)
                    End Try
                End If

            Catch ex As Exception
                ErrorLog(ex)
                MsgBox(ex.Message)
                Exit Sub
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Returns True only when every character is a digit 0–9, and False for an empty string. For
    ''' example, "123" gives True, while "12a", "-5" and "1.5" give False.
    ''' </summary>
    Function Check_For_Numeric_Format(ByVal C_S) As Object
        If C_S = "" Then
            Check_For_Numeric_Format = False
            Exit Function
        End If
        Dim Xn, i
        Xn = Len(C_S)
        C_S = LCase(C_S)
        For i = 1 To Xn
            If Mid(C_S, i, 1) < "0" Or Mid(C_S, i, 1) > "9" Then
                Check_For_Numeric_Format = False
                Exit Function
            End If
        Next i
        Check_For_Numeric_Format = True
    End Function

    ''' <summary>
    ''' Chooses the export target path. The default name is a 14-digit year-to-second timestamp for
    ''' the .dat option (RadioButton5) and "OutputData" otherwise. The filter follows whichever
    ''' format radio is checked.
    ''' </summary>
    Private Sub btopen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btopen.Click
        Try
            Dim fName As String
            If RadioButton5.Checked = True Then
                Dim ms As DateTime = DateTime.Now
                fName = ms.ToString("yyyyMMddHHmmss")
            Else
                fName = "OutputData"
            End If

            Dim dlg As New SaveFileDialog()
            dlg.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            dlg.FileName = fName
            If RadioButton1.Checked = True Then
                dlg.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
            End If
            If RadioButton2.Checked = True Then
                dlg.Filter = "Text Files (*.xls)|*.xls|All Files (*.*)|*.*"
            End If
            If RadioButton3.Checked = True Then
                dlg.Filter = "Text Files (*.doc)|*.doc|All Files (*.*)|*.*"
            End If
            If RadioButton4.Checked = True Then
                dlg.Filter = "Text Files (*.csv)|*.csv|All Files (*.*)|*.*"
            End If
            If RadioButton5.Checked = True Then
                dlg.Filter = "Text Files (*.dat)|*.dat|All Files (*.*)|*.*"
            End If
            ' Only a confirmed dialog updates Txtdir and the shared setting. Cancelling keeps the
            ' previous path.
            If (dlg.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
                Txtdir.Text = dlg.FileName
                My.Settings.strex = dlg.FileName
                My.Settings.Save()
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the selected field from ListBox1 to ListBox2 and appends it to ListBox3 too, keeping
    ''' the two lists aligned. SampleText2 then refreshes, with its errors logged separately.
    ''' </summary>
    Private Sub btadd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btadd1.Click
        Try
            If ListBox1.SelectedItem Is Nothing Then Exit Sub
            Dim strItem As String
            strItem = ListBox1.SelectedItem
            ListBox1.Items.Remove(strItem)
            ListBox2.Items.Add(strItem)
            ListBox3.Items.Add(strItem)
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            SampleText2()
        Catch ex As Exception
            ErrorLog(ex)
        End Try

    End Sub

    Private Sub btadd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btadd2.Click
        Try
            ' The loop runs backwards because RemoveAt shifts later indices. As a result, the
            ' fields land in ListBox2 in reverse of their ListBox1 order.
            For i As Integer = ListBox1.Items.Count - 1 To 0 Step -1
                ListBox2.Items.Add(ListBox1.Items(i))
                ListBox3.Items.Add(ListBox1.Items(i))
                ListBox1.Items.RemoveAt(i)
            Next
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        Try
            SampleText2()
        Catch ex As Exception
            ErrorLog(ex)
        End Try

    End Sub

    Private Sub btback1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btback1.Click
        Try
            If ListBox2.SelectedItem Is Nothing Then Exit Sub
            Dim strItem As String
            strItem = ListBox2.SelectedItem
            ' Remove by value deletes the first matching entry in each list, so ListBox2 and
            ' ListBox3 stay in step.
            ListBox2.Items.Remove(strItem)
            ListBox3.Items.Remove(strItem)
            ListBox1.Items.Add(strItem)
        Catch ex As Exception
        End Try
        Try
            SampleText2()
        Catch ex As Exception
            ErrorLog(ex)
        End Try

    End Sub

    Private Sub btback2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btback2.Click
        Try
            ' Removes the same index from ListBox2 and ListBox3, which works only while the two
            ' lists hold identical items in the same order. Errors here are swallowed without
            ' logging.
            For i As Integer = ListBox2.Items.Count - 1 To 0 Step -1
                ListBox1.Items.Add(ListBox2.Items(i))
                ListBox2.Items.RemoveAt(i)
                ListBox3.Items.RemoveAt(i)
            Next
        Catch ex As Exception
        End Try
        Try
            ' Label1 is cleared instead of calling SampleText2, since no fields remain.
            Label1.Text = String.Empty
        Catch ex As Exception
            ErrorLog(ex)
        End Try

    End Sub

    Private Sub Sampleshow()
        Try
            If ListBox2.Items.Count = 0 Then Exit Try

        Catch ex As Exception
        End Try

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Me.Close()
        Catch ex As Exception
            ErrorLog(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Saves configuration first and ignores any failure. Each format radio is tested in its own
    ''' If, and an empty ListBox2 means nothing is exported.
    ''' </summary>
    Private Sub txtsendtext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtsendtext.Click
        Cursor.Current = Cursors.WaitCursor
        Try
            _SaveConfig()
        Catch ex As Exception

        End Try


        If RadioButton1.Checked Or RadioButton5.Checked Then
            Try
                ' The button is disabled while the synchronous text or dat export runs, and errors
                ' from ExportList2 are ignored.
                txtsendtext.Enabled = False
                If ListBox2.Items.Count <> 0 Then
                    Try
                        ExportList2()
                    Catch ex As Exception

                    End Try

                Else

                End If
                txtsendtext.Enabled = True
            Catch ex As Exception
                ErrorLog(ex)
            End Try
        End If
        If RadioButton2.Checked Then
            Try
                If ListBox2.Items.Count <> 0 Then
                    TestExportNew(Txtdir.Text.Trim)
                Else

                End If

            Catch ex As Exception
                ErrorLog(ex)
            End Try
        End If
        If RadioButton3.Checked Then
            Try
                If ListBox2.Items.Count <> 0 Then
                    ExportToWordNew()
                End If

            Catch ex As Exception
                ErrorLog(ex)
            End Try

        End If
        If RadioButton4.Checked Then
            txtsendtext.Enabled = False
            Try
                If ListBox2.Items.Count <> 0 Then
                    ' RsetThread is cleared before the CSV worker starts. The thread is a
                    ' background thread, so it does not keep the process alive, and the button is
                    ' re-enabled right after Start rather than when the export ends.
                    RsetThread = False
                    newThread = New System.Threading.Thread(AddressOf exprotCsv)
                    newThread.IsBackground = True
                    newThread.Start()
                Else

                End If
            Catch ex As Exception
                ErrorLog(ex)
                MsgboxError()
            End Try
            txtsendtext.Enabled = True
        End If
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Entry point of the CSV thread. Exceptions are logged here because an unhandled exception on
    ''' a worker thread would end the process.
    ''' </summary>
    Public Sub exprotCsv()
        Try
            StartExpCSVFileNew()
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
    Private Sub ExportDatasetToCsv(ByVal MyDataSet As DataSet)
        Dim IsFirstTable As Boolean = True
        Dim objStreamWriter As New StreamWriter("C:\MyTestCSV.csv")
        Dim strCSV As String = ""
        Try
            For Each MyTable As DataTable In MyDataSet.Tables
                For Each MyRow As DataRow In MyTable.Rows
                    IsFirstTable = True
                    For Each myItem As Object In MyRow.ItemArray
                        If Not IsFirstTable Then
                        End If
                        IsFirstTable = False
                    Next
                Next
            Next
            objStreamWriter.Close()
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    ''Function format datetime
    Function ConvertoDate(ByVal dateString As String) As Date
        Try

            Dim dateStringit, dateStringit2 As String
            dateStringit = "1999-09-01 21:34 PM"
            Dim info As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture()
            dateStringit2 = "10 apr 2009"
            Dim convertedDate = System.Convert.ToDateTime(dateString, info)
            Dim value As New DateTime()
            value = Date.ParseExact(dateStringit, "yyyy-MM-dd HH:mm", Nothing)
            Dim display2 As String = Date.Parse(Today).ToString("dd/MM/yyyy")
        Catch ex As Exception

        End Try

    End Function

End Class
