' Sums worked time for each selected person from the detail grid DataGridView8 into the summary
' grid DataGridView9. SumWork sizes the summary shift columns from the detail grid's column count,
' then calls SumWorkSum once for each checked person in CheckedListBox1. SumWorkSum scans every
' detail row whose first cell matches that person and adds time strings through GetTimeSum, both
' per shift slot and into three overall totals. It writes the running totals to the summary grid
' after each row. Both methods check RsetThread; when it is set, they hide Panel5, re-enable
' btsearh and abort newThread.
Imports System.Threading

Partial Public Class frm_calculetor
    Inherits System.Windows.Forms.Form

#Region "sumdata"
    ''' <summary>
    ''' Shows Panel5 and disables btsearh for the whole run, then restores both at the end.
    ''' </summary>
    Private Sub SumWork()
        SetPanelvisible(True, Panel5)
        SetButtonEnable(False, btsearh)
        If RadioButton3.Checked Then
            DataGridView9.Columns(0).HeaderText = mdtext.m224 '"ไอดี"
        End If
        If RadioButton4.Checked Then
            DataGridView9.Columns(0).HeaderText = mdtext.m223 '"รหัส"
        End If
        Dim ColumCount As Integer = DataGridView8.ColumnCount
        ' Gives one summary column per shift, for example 36 columns gives 18 / 9 + 1 = 3. CInt
        ' rounds a fraction rather than truncating it, so 23 columns gives 1.56, which becomes 2.
        Dim sumShift As Double = (ColumCount - 18) / 9 + 1
        For iii As Integer = 1 To CInt(sumShift)
            AddColSumShift(iii)
        Next
        AddColSumShiftOT()
        ' CheckedIndices also lists indeterminate items, so the state test keeps only fully
        ' checked ones.
        For Each xxx As Object In CheckedListBox1.CheckedIndices
            If CheckedListBox1.GetItemCheckState(CInt(xxx)) = CheckState.Checked Then
                ' A failure for one person is swallowed, so the remaining people are still summed.
                Try
                    SumWorkSum(cutstring(CStr(CheckedListBox1.Items(CInt(xxx)))).ToString)
                Catch ex As Exception

                End Try
                ' Checked after each person, so a cancel takes effect between people.
                If RsetThread = True Then
                    SetPanelvisible(False, Panel5)
                    SetButtonEnable(True, btsearh)
                    Me.newThread.Abort()
                    Exit For
                End If
            End If
        Next
        ' Runs after the loop whether or not a person failed, so the panel and button are
        ' restored.
        Try
            SetPanelvisible(False, Panel5)
            SetButtonEnable(True, btsearh)
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sums one person's detail rows, where bagen is the cut text of one checked list item.
    ''' </summary>
    Private Sub SumWorkSum(ByVal bagen As String)

        Dim Namedep As String = ""
        Dim Dateintime As String = ""
        Dim Shif As Integer = 0
        Dim TimeCount As String = ""
        Dim L1String(), L2String() As String
        Dim timeCountSumAllL As String = ""
        Dim SumTime0 As String = ""
        Dim SumTime1 As String = ""
        Dim SumTime2 As String = ""
        Dim ColumCount As Integer = DataGridView8.ColumnCount
        ' This gives the highest shift index, clamped at 0, so the arrays hold sumShift + 1 slots.
        ' For example, 36 columns gives (36 - 18) / 9 = 2, which is slots 0 to 2.
        Dim sumShift As Double = (ColumCount - 18) / 9
        If sumShift < 0 Then sumShift = 0

        Dim timeCountSumL() As String

        ReDim timeCountSumL(CInt(sumShift))
        ReDim L1String(CInt(sumShift))
        ReDim L2String(CInt(sumShift))
        Dim [Long] As Integer = 0

        Try
            ' Builds a quoted, comma-separated list of every checked item with single quotes
            ' doubled. For example, A and O'B become 'A','O''B'. The list feeds the IN clause on
            ' UFRUN.
            For i As Integer = 0 To CheckedListBox1.Items.Count - 1
                If CheckedListBox1.GetItemCheckState(i) = CheckState.Checked Then
                    If Not timeCountSumAllL = "" Then
                        timeCountSumAllL = timeCountSumAllL + ","
                    End If
                    timeCountSumAllL = timeCountSumAllL + "'" + Replace(cutstring(CStr(CheckedListBox1.Items(i))).ToString, "'", "''") + "'"
                End If
            Next
            ' Keeps the value as passed, because the UFRUN filter below uses it even after bagen
            ' is replaced.
            Dim badgeNo As String = bagen
            ' When the detail grid's first header is m223, the value matched against column 0
            ' becomes the SSN read from USERINFO.
            If DataGridView8.Columns(0).HeaderText = mdtext.m223 Then
                Dim strbadgen As String = GetValue("SELECT SSN FROM USERINFO WHERE Badgenumber='" & Replace(bagen, "'", "''") & "'")
                If Not String.IsNullOrEmpty(bagen) Then bagen = strbadgen
            End If

            Dim Dtt As DataTable = GetData("SELECT * FROM  UFRUN  WHERE Badgenumber IN (" + timeCountSumAllL + ")  ")

            Dim SumGroup As Boolean = False
            For i As Integer = 0 To DataGridView8.Rows.Count - 1

                If bagen = DataGridView8.Rows(i).Cells(0).Value.ToString() Then

                    Try
                        Namedep = CStr(DataGridView8.Rows(i).Cells(1).Value)
                    Catch ex As Exception

                    End Try
                    Try
                        Dateintime = CStr(DataGridView8.Rows(i).Cells(3).Value)
                    Catch ex As Exception

                    End Try

                    ' Writes the profile row only once, from the first matching detail row.
                    If Not SumGroup Then
                        SetGridRealtimeAddCallValueSumProfile(bagen, Namedep, Dateintime, DataGridView9)
                        SumGroup = True
                    End If

                    ' Each slot n keeps its own running totals in the three arrays, so the totals
                    ' grow across matching rows.
                    For n As Integer = 0 To CInt(sumShift)
                        ' A null cell throws on ToString, and the empty catch simply skips that
                        ' addition.
                        Try
                            ' A row whose column 4 equals m243 leaves the slot loop, so that row
                            ' adds to no slot and writes no slot totals.
                            If Not DataGridView8.Rows(i).Cells(4).Value.ToString() = mdtext.m243 Then
                                ' Slot 0 reads column 5, and later slots read column (n - 1) * 9 +
                                ' 18, for example column 18 for n = 1 and column 27 for n = 2.
                                If Not DataGridView8.Rows(i).Cells(5).Value.ToString() = "" And n = 0 Then
                                    timeCountSumL(n) = GetTimeSum(timeCountSumL(n), DataGridView8.Rows(i).Cells(5).Value.ToString())
                                Else
                                    If Not DataGridView8.Rows(i).Cells(((n - 1) * 9 + 18)).Value.ToString() = "" And Not n = 0 Then
                                        timeCountSumL(n) = GetTimeSum(timeCountSumL(n), DataGridView8.Rows(i).Cells(((n - 1) * 9 + 18)).Value.ToString())
                                    End If
                                End If
                            Else
                                Exit For
                            End If
                        Catch ex As Exception

                        End Try

                        Try
                            ' Slot n reads column n * 9 + 13, which is 13, 22 and 31 for n = 0, 1
                            ' and 2.
                            If Not DataGridView8.Rows(i).Cells(13).Value.ToString() = "" And n = 0 Then
                                L1String(n) = GetTimeSum(L1String(n), DataGridView8.Rows(i).Cells(13).Value.ToString())
                            Else
                                If Not DataGridView8.Rows(i).Cells(((n * 9) + 13)).Value.ToString() = "" And Not n = 0 Then
                                    L1String(n) = GetTimeSum(L1String(n), DataGridView8.Rows(i).Cells(((n * 9) + 13)).Value.ToString())
                                End If
                            End If
                        Catch ex As Exception

                        End Try
                        Try
                            ' Same layout one column further on, which is 14, 23 and 32.
                            If Not DataGridView8.Rows(i).Cells(14).Value.ToString() = "" And n = 0 Then
                                L2String(n) = GetTimeSum(L2String(n), DataGridView8.Rows(i).Cells(14).Value.ToString())
                            Else
                                If Not DataGridView8.Rows(i).Cells(((n * 9) + 14)).Value.ToString() = "" And Not n = 0 Then
                                    L2String(n) = GetTimeSum(L2String(n), DataGridView8.Rows(i).Cells(((n * 9) + 14)).Value.ToString())
                                End If
                            End If
                        Catch ex As Exception

                        End Try
                        ' Slot n is written at summary index n + 1, because index 0 holds the
                        ' overall totals written below.
                        SetGridRealtimeAddCallValueSumDynamic(timeCountSumL(n), L1String(n), L2String(n), (n + 1), DataGridView9)
                    Next

                    Try
                        ' Columns 8 and 9 add to overall totals without regard to slot or the m243
                        ' status.
                        If Not DataGridView8.Rows(i).Cells(8).Value.ToString() = "" Then
                            SumTime0 = GetTimeSum(SumTime0, DataGridView8.Rows(i).Cells(8).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try
                    Try
                        If Not DataGridView8.Rows(i).Cells(9).Value.ToString() = "" Then
                            SumTime1 = GetTimeSum(SumTime1, DataGridView8.Rows(i).Cells(9).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try
                    Try
                        If CheckBox4.Checked Then
                            ' The & operator turns DayOfWeek into its number, 0 for Sunday through
                            ' 6 for Saturday. If this person has no UFRUN row for that day, column
                            ' 5 is added. Otherwise it is added only when the status is m243.
                            If Dtt.Select("Badgenumber = '" & Replace(badgeNo, "'", "''") & "' AND SDAYS = '" & CDate(DataGridView8.Rows(i).Cells(3).Value).DayOfWeek & "'").Length = 0 Then
                                If Not DataGridView8.Rows(i).Cells(5).Value.ToString() = "" Then
                                    SumTime2 = GetTimeSum(SumTime2, DataGridView8.Rows(i).Cells(5).Value.ToString())
                                End If
                            ElseIf DataGridView8.Rows(i).Cells(4).Value.ToString() = mdtext.m243 And Not DataGridView8.Rows(i).Cells(5).Value.ToString() = "" Then
                                SumTime2 = GetTimeSum(SumTime2, DataGridView8.Rows(i).Cells(5).Value.ToString())
                            End If
                        End If
                    Catch ex As Exception

                    End Try

                    ' Rewritten after every matching row, so the last write holds the full totals.
                    SetGridRealtimeAddCallValueSumDynamic(SumTime0, SumTime1, SumTime2, 0, DataGridView9)

                End If
                ' Checked after every detail row, so a cancel can stop partway through one person.
                If RsetThread = True Then
                    SetPanelvisible(False, Panel5)
                    SetButtonEnable(True, btsearh)
                    Me.newThread.Abort()
                    Exit For
                End If
            Next
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub
#End Region

End Class
