' Moves values computed on worker threads into the form's grids and tables. Each grid method
' checks InvokeRequired and re-calls itself on the UI thread through a matching delegate.
' Per-shift filling happens in two steps: a profile call adds a new row, then dynamic calls write
' each shift's values into that last row. The DataTable helpers follow the same two steps but run
' directly on the caller's thread.
Imports System.Data.SqlClient
Imports System.Threading
Imports Microsoft.Office.Interop
Imports System.Data.OleDb

Partial Public Class frm_calculetor
    Inherits System.Windows.Forms.Form

#Region "Callback real time"

    ''' <summary>
    ''' The delegate's parameter list has to match the method it wraps exactly, because Invoke
    ''' passes the object array positionally.
    ''' </summary>
    Public Delegate Sub SetGridCallbackRealtime10(ByVal text1 As String, ByVal text2 As String, ByVal text3 As String, ByVal text4 As String, ByVal text5 As String, ByVal text6 As String, ByVal text7 As String, ByVal text8 As String, ByVal text9 As String, ByVal text10 As String, ByVal text11 As String, ByVal text12 As String, ByVal text13 As String, ByVal text14 As String, ByVal text15 As String, ByVal text16 As String, ByVal text17 As String, ByVal obj1 As DataGridView)
  
    Delegate Sub SetGridCallbackRealtimeCalSumDynamic(ByVal _t1 As String, ByVal _t2 As String, ByVal _t3 As String, ByVal NumShift As Integer, ByVal obj1 As DataGridView)
    Delegate Sub SetGridCallbackRealtimeCalSumProfile(ByVal _t1 As String, ByVal _t2 As String, ByVal _t3 As String, ByVal obj1 As DataGridView)

    Private Sub SetGridRealtimeAddCallValueSumProfile(ByVal _t1 As String, ByVal _t2 As String, ByVal _t3 As String, ByVal obj1 As DataGridView)
        If obj1.InvokeRequired Then
            Dim callback As New SetGridCallbackRealtimeCalSumProfile(AddressOf SetGridRealtimeAddCallValueSumProfile)
            ' Invoke is synchronous, so the worker waits until the row has been added. Later calls
            ' from the same worker therefore see that row as the last one.
            Me.Invoke(callback, New Object() {_t1, _t2, _t3, obj1})
        Else
            Try
                ' Adds a new row with values in its first three cells. The dynamic method below
                ' writes into whatever row is last, so this call must come first for each record.
                obj1.Rows.Add(New Object() {_t1, _t2, _t3})
            Catch ex As Exception
                FunctionMain.ErrorLog(ex)
            End Try
        End If
    End Sub

    Private Sub SetGridRealtimeAddCallValueSumDynamic(ByVal _t1 As String, ByVal _t2 As String, ByVal _t3 As String, ByVal Numshift As Integer, ByVal obj1 As DataGridView)
        If obj1.InvokeRequired Then
            Dim callback As New SetGridCallbackRealtimeCalSumDynamic(AddressOf SetGridRealtimeAddCallValueSumDynamic)
            Me.Invoke(callback, New Object() {_t1, _t2, _t3, Numshift, obj1})
        Else
            Try
                If Numshift <> 0 Then
                    ' Shift n fills cells 3n to 3n+2. For example, Numshift = 2 gives col 9 and
                    ' writes cells 6, 7 and 8, just after the three profile cells.
                    Dim col As Integer = Numshift * 3 + 3
                    Try
                        With obj1
                            ' If the grid has no rows, RowCount - 1 is -1 and the write throws.
                            ' The exception is then logged and no cell is set.
                            .Rows(.RowCount - 1).Cells(col - 3).Value = _t1
                            .Rows(.RowCount - 1).Cells(col - 2).Value = _t2
                            .Rows(.RowCount - 1).Cells(col - 1).Value = _t3
                        End With
                    Catch ex As Exception
                        FunctionMain.ErrorLog(ex)
                    End Try
                Else
                    Try
                        Dim offset As Integer = 2
                        ' Shift 0 means the summary block, whose cells are counted back from
                        ' ColumnCount. When CheckBox4 is checked or indeterminate, the block moves
                        ' one column further left and only then has a cell for the third value.
                        If CheckBox4.CheckState <> CheckState.Unchecked Then offset += 1
                        ' With ColumnCount 12 and the box checked, offset 3 writes cells 9, 10 and
                        ' 11. With the box unchecked, offset 2 writes cells 10 and 11, and _t3 is
                        ' dropped.
                        With obj1
                            .Rows(.RowCount - 1).Cells(.ColumnCount - offset).Value = _t1
                            .Rows(.RowCount - 1).Cells(.ColumnCount - (offset - 1)).Value = _t2
                            If offset = 3 Then .Rows(.RowCount - 1).Cells(.ColumnCount - 1).Value = _t3
                        End With
                    Catch ex As Exception
                        FunctionMain.ErrorLog(ex)
                    End Try
                End If
            Catch ex As Exception
                FunctionMain.ErrorLog(ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' No marshalling is done here, since a DataTable is not a control. _t17 and _t18 are declared
    ''' after obj1 but become the last two values in the 18-value row.
    ''' </summary>
    Private Sub SetDtTmp1Shift(ByVal _t1 As String, ByVal _t2 As String, ByVal _t3 As String, ByVal _t4 As Date, ByVal _t5 As String, ByVal _t6 As String, ByVal _t7 As String, ByVal _t8 As String, ByVal _t9 As String, ByVal _t10 As String, ByVal _t11 As String, ByVal _t12 As String, ByVal _t13 As String, ByVal _t14 As String, ByVal _t15 As String, ByVal _t16 As String, ByVal obj1 As DataTable, ByVal _t17 As String, ByVal _t18 As String)
        obj1.Rows.Add(New Object() {_t1, _t2, _t3, _t4, _t5, _t6, _t7, _t8, _t9, _t10, _t11, _t12, _t13, _t14, _t15, _t16, _t17, _t18})
    End Sub

    Private Sub SetDtTmpDynamic(ByVal _t1 As String, ByVal _t2 As String, ByVal _t3 As String, ByVal _t4 As String, ByVal _t5 As String, ByVal _t6 As String, ByVal _t7 As String, ByVal Numshift As Integer, ByVal obj1 As DataTable, ByVal _t8 As String, ByVal _t9 As String)
        ' Each shift takes a block of nine columns. Numshift = 1 gives col 18 and fills indexes 9
        ' to 17, and Numshift = 2 gives col 27 and fills indexes 18 to 26. _t8 and _t9, declared
        ' after obj1, go to the last two columns of the block.
        Dim col As Integer = (Numshift - 1) * 9 + 18
        ' Unlike the grid methods, this method neither logs nor rethrows a failure such as a
        ' missing row or a column index out of range. The row is simply left partly written.
        Try
            With obj1
                .Rows(.Rows.Count - 1)(col - 9) = _t1
                .Rows(.Rows.Count - 1)(col - 8) = _t2
                .Rows(.Rows.Count - 1)(col - 7) = _t3
                .Rows(.Rows.Count - 1)(col - 6) = _t4
                .Rows(.Rows.Count - 1)(col - 5) = _t5
                .Rows(.Rows.Count - 1)(col - 4) = _t6
                .Rows(.Rows.Count - 1)(col - 3) = _t7
                .Rows(.Rows.Count - 1)(col - 2) = _t8
                .Rows(.Rows.Count - 1)(col - 1) = _t9
            End With
        Catch ex As Exception
        End Try
    End Sub
#End Region

     
#Region "Callback for new thread read Dgv8"

    Delegate Sub SetGridCallbackVocation(ByVal text1 As String, ByVal text2 As String, ByVal text3 As String, ByVal text4 As Date, ByVal text5 As Date, ByVal text6 As String, ByVal text7 As String, ByVal text8 As String, ByVal obj1 As DataGridView)
   
#End Region


#Region "Callback Style <Color>"

    ''' <summary>
    ''' Carries a text, an on/off flag and the target grid for colour styling on the UI thread.
    ''' </summary>
    Public Delegate Sub SetGridCallbackCalColor(ByVal text1 As String, ByVal enable As Boolean, ByVal obj1 As DataGridView)

#End Region


#Region "Callback Danh sách đi muộn về sớm"

    Delegate Sub SetGridCallbackCalFromShiftAdd(ByVal text1 As String, ByVal text2 As String, ByVal width As Integer, ByVal enable As Boolean, ByVal NumShift As Integer, ByVal obj1 As DataGridView)
    Delegate Sub SetGridCallbackColSumShiftAdd(ByVal text1 As String, ByVal text2 As String, ByVal width As Integer, ByVal enable As Boolean, ByVal obj1 As DataGridView)
#End Region

#Region "Set Label"
    ''' <summary>
    ''' These delegates each take a value plus the control it applies to, so one delegate type
    ''' serves every label, button or panel.
    ''' </summary>
    Public Delegate Sub SetLabelCallback(ByVal [text] As String, ByVal obj As Label)
    Public Delegate Sub ButtonEnable(ByVal [text] As Boolean, ByVal obj As Button)
    Public Delegate Sub Panelvisible(ByVal [text] As Boolean, ByVal obj As Panel)
    Public Delegate Sub GridCalV2Thread()
    Public Delegate Sub IntialDGV8Thread()
#End Region

#Region "Set ColumnHeadersText"
    Public Delegate Sub SetGridCallbackRealtimeAdd(ByVal text1 As String, ByVal obj1 As DataGridView)

#End Region
    Public Delegate Sub SetDgvSourceThread(ByVal Dgv As DataGridView, ByVal Source As DataTable)

    ''' <summary>
    ''' Binding must happen on the grid's own thread. The worker blocks in Invoke until the new
    ''' DataSource is in place.
    ''' </summary>
    Private Sub SetDgvSource(ByVal Dgv As DataGridView, ByVal Source As DataTable)
        If Dgv.InvokeRequired Then
            Dim callback As New SetDgvSourceThread(AddressOf SetDgvSource)
            Me.Invoke(callback, New Object() {Dgv, Source})
        Else
            Dgv.DataSource = Source
        End If
    End Sub
End Class
