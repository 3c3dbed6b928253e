Partial Public Class Gardezo_exporttxt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the list of columns to choose from with the headers of the grid the caller handed in,
    ''' then puts back the layout that _SaveConfig kept.
    ''' </summary>
    Private Sub Gardezo_exporttxt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Export_advance()
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        _LoadConfig()
    End Sub

    ''' <summary>
    ''' The counterpart of _SaveConfig: each saved member goes back to the control it came from,
    ''' the separators and column lists first so that the sample is drawn from them. No file, or one
    ''' that does not read, leaves the defaults.
    ''' </summary>
    Private Sub _LoadConfig()
        Try
            If IO.File.Exists(Application.StartupPath & "\" & FileNameCustom) Then
                Using stream As New IO.FileStream(Application.StartupPath & "\" & FileNameCustom, IO.FileMode.Open)
                    ColSpaceFormat = CType(New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Deserialize(stream), LoanCustom.ColSpaceProfile())
                End Using
            End If
        Catch ex As Exception
            Call ErrorLog(ex)
        End Try
        Try
            If IO.File.Exists(Application.StartupPath & "\" & FileName) Then
                Using fs As IO.Stream = IO.File.OpenRead(Application.StartupPath & "\" & FileName)
                    TestLoan = CType(New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Deserialize(fs), Loan)
                End Using
                Dim list1 As List(Of String) = Nothing
                Dim list2 As List(Of String) = Nothing
                Select Case _td
                    Case 0
                        list1 = TestLoan._listR1
                        list2 = TestLoan._listR2
                    Case 1
                        list1 = TestLoan._listF1
                        list2 = TestLoan._listF2
                    Case 2
                        list1 = TestLoan._listL1
                        list2 = TestLoan._listL2
                End Select
                If list1 IsNot Nothing And list2 IsNot Nothing Then
                    ' ListBox3 holds the same items as ListBox2, in the same order.
                    ListBox1.Items.Clear()
                    ListBox2.Items.Clear()
                    ListBox3.Items.Clear()
                    ListBox1.Items.AddRange(list1.ToArray)
                    ListBox2.Items.AddRange(list2.ToArray)
                    ListBox3.Items.AddRange(list2.ToArray)
                End If
                CheckBox1.Checked = TestLoan._Opentext
                RadioButton1.Checked = TestLoan._Texport1
                RadioButton2.Checked = TestLoan._Texport2
                RadioButton3.Checked = TestLoan._Texport3
                RadioButton4.Checked = TestLoan._Texport4
                RadioButton5.Checked = TestLoan._Texport5
                txtFdevice.Text = TestLoan._devformat
                TextBox4.Text = TestLoan._numformat
                TextBox6.Text = TestLoan._dateformat
                CheckBox2.Checked = TestLoan._extractdt
                TextBox2.Text = TestLoan._date
                comboBox2.Text = TestLoan._time
            End If
        Catch ex As Exception
            Call ErrorLog(ex)
        End Try
    End Sub

End Class
