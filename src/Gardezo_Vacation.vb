''' <summary>
''' Keeps the LEAVECLASS list of leave types in grid T1 and two text boxes, with Add, Edit and
''' Delete buttons that put the form into a mode finished by Accept or Cancel. Loading sets
''' captions, resets the buttons, fills the grid through callValue and locks the inputs. FagAction
''' carries the chosen mode from the Add or Edit click to the Accept click, which picks an insert or
''' an update from it. Clicking a grid row copies its hidden LEAVEID, report symbol and name into
''' txtID, txtcode and txtname, which Edit, Delete and Accept then read.
''' </summary>
Public Class Gardezo_Vacation
    ''' <summary>
    ''' Holds "ADD", "EDIT" or an empty string. Add and Edit set it, Cancel clears it, and
    ''' btaccept_Click branches on it, doing nothing when it is empty.
    ''' </summary>
    Dim FagAction As String = ""
    Private Sub Gardezo_Vacation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' Captions have their own Try, so a failure here still lets the button reset and the
            ' grid load below run.
            Me.Text = m152
            btadd.Text = m214
            btedit.Text = m215
            btdelete.Text = m216
            btaccept.Text = m217
            btcancel.Text = m218
            Label2.Text = m153
            Label1.Text = m152
        Catch ex As Exception
            ErrorLog(ex)
        End Try


        Try
            ' The buttons return to idle, the grid is filled, and then the inputs are locked, so
            ' nothing can be typed until Add or Edit is pressed.
            EnableMenu()
            callValue()
            DataEnableFlase()

        Catch ex As Exception
            ErrorLog(ex)
        End Try

        Try

        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        ' Closes the connection that callValue opened while loading.
        DisConnectDB()
    End Sub

    ''' <summary>
    ''' Emable Menu in Form
    ''' </summary>
    ''' <remarks></remarks>
#Region "Emable Menu in Form"
    ''' <summary>
    ''' Idle state: Add, Edit and Delete are usable and Accept and Cancel are off, so a save cannot
    ''' start until a mode is chosen.
    ''' </summary>
    Private Sub EnableMenu()
        Try
            btadd.Enabled = True
            btedit.Enabled = True
            btdelete.Enabled = True
            btaccept.Enabled = False
            btcancel.Enabled = False
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
    End Sub


#End Region

    ''' <summary>
    ''' Emable Menu for Add and Edit Data
    ''' </summary>
    ''' <remarks></remarks>
#Region "Emable Menu for Add and Edit Data"
    ''' <summary>
    ''' "ADD" and "EDIT" give the same editing state, with only Accept and Cancel on. Any other
    ''' value, including "", "DELETE", "ACCEPT" and "CANCEL", returns to idle through EnableMenu.
    ''' </summary>
    Private Sub EDitEnable(ByVal Flag As String)
        Try
            Select Case Flag
                Case "ADD" ' Action Add New Data
                    btadd.Enabled = False
                    btedit.Enabled = False
                    btdelete.Enabled = False
                    btaccept.Enabled = True
                    btcancel.Enabled = True
                Case "EDIT" ' Action Edit Data
                    btadd.Enabled = False
                    btedit.Enabled = False
                    btdelete.Enabled = False
                    btaccept.Enabled = True
                    btcancel.Enabled = True
                Case "ACCEPT"
                    EnableMenu()
                Case "CANCEL"
                    EnableMenu()
                Case Else
                    EnableMenu()
            End Select
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Action in Form Function
    ''' </summary>
    ''' <remarks></remarks>
#Region "Action in Form Function"
    Private Sub btadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btadd.Click
        Try
            EDitEnable("ADD")
            FagAction = "ADD"
            DataEnableTrue()
            ' Clears the inputs so a new record starts blank. txtID keeps the last clicked row's
            ' ID, but the insert does not use it.
            txtClear()
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
    End Sub

    Private Sub btedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btedit.Click
        Try
            ' The text boxes keep what the last grid click put there, so the row to change must be
            ' clicked first. The update targets txtID.
            EDitEnable("EDIT")
            FagAction = "EDIT"
            DataEnableTrue()
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()

        End Try
    End Sub

    Private Sub btdelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btdelete.Click
        Try
            ' "DELETE" has no case of its own in EDitEnable, so the buttons simply stay idle.
            EDitEnable("DELETE")
            Try
                If MsgBox(txtDeletNow, MsgBoxStyle.OkCancel, HeaderMsg) = MsgBoxResult.Ok Then
                    Try
                        Dim strQuery As String = ""
                        ' For example, txtID "7" gives "Delete From LEAVECLASS Where LEAVEID=7".
                        ' If no row was clicked, CInt throws and the empty Catch below swallows
                        ' it.
                        strQuery = "Delete From LEAVECLASS Where LEAVEID=" & CInt(txtID.Text)
                        SetValue(strQuery)
                    Catch ex As Exception
                    End Try
                End If
                ' The grid is reloaded whether the user answered OK or Cancel.
                callValue()
            Catch ex As Exception
                ErrorLog(ex)
            End Try

        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
        DisConnectDB()
    End Sub
    Private Sub btcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btcancel.Click
        Try
            EDitEnable("CANCEL")
            ' Cancel writes nothing to the database and locks the inputs, but leaves their text in
            ' place.
            FagAction = ""

            DataEnableFlase()
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()
        End Try
    End Sub

    Private Sub btaccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btaccept.Click
        Try
            Dim ReportSymbol As String = ""
            ' Cells(0) is REPORTSYMBOL in callValue's column order. It is read before any update,
            ' as the old symbol to look for in USER_SPEDAY.
            If T1.SelectedRows.Count > 0 Then
                ReportSymbol = T1.SelectedRows(0).Cells(0).Value.ToString
            End If
            Select Case FagAction
                Case "ADD"
                    Try
                        ConnectDB()
                        Dim StrQuery As String
                        StrQuery = ""
                        StrQuery = "INSERT INTO LEAVECLASS(LEAVENAME,REPORTSYMBOL)Values("
                        ' Doubling single quotes keeps names inside the SQL literal, so O'Neil is
                        ' written as 'O''Neil'.
                        StrQuery += "'" & txtname.Text.Replace("'", "''") & "' ,"
                        StrQuery += "'" & txtcode.Text.Replace("'", "''") & "' )"
                        SetValue(StrQuery)
                        MsgBox(txtSaveok, , HeaderMsg)
                        ' An empty flag puts the buttons back to idle. FagAction itself stays set.
                        EDitEnable("")
                        txtClear()
                        callValue()
                    Catch ex As Exception
                        ErrorLog(ex)
                    End Try
                Case "EDIT"
                    Try
                        Dim strQuery As String = ""
                        strQuery = ""
                        strQuery = "Update  LEAVECLASS SET"
                        strQuery += " LEAVENAME='" & txtname.Text.Replace("'", "''") & "' ,"
                        strQuery += " REPORTSYMBOL='" & txtcode.Text.Replace("'", "''") & "' "
                        strQuery += " Where LEAVEID=" & CInt(txtID.Text.Trim())
                        If SetValue(strQuery) = True Then
                            ' Runs only when SetValue reports success for the LEAVECLASS update.
                            ' It carries the new symbol to USER_SPEDAY rows that used the old one:
                            ' with old "AL" and new "VL", every REPORTSYMBL 'AL' becomes 'VL'.
                            strQuery = "UPDATE USER_SPEDAY SET REPORTSYMBL='" & txtcode.Text.Replace("'", "''") & "' WHERE REPORTSYMBL = '" & ReportSymbol.Replace("'", "''") & "'"
                            SetValue(strQuery)
                            MsgBox(txtSuccess, , HeaderMsg)
                            EDitEnable("")
                            txtClear()
                            callValue()
                        Else
                            MsgboxError()
                        End If
                    Catch ex As Exception
                        ErrorLog(ex)
                    End Try
            End Select
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()

        End Try
        ' Closes the connection opened by ConnectDB or callValue on whichever branch ran.
        DisConnectDB()
    End Sub
#End Region

    Private Sub txtClear()
        Try
            txtcode.Text = ""
            txtname.Text = ""

        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataEnableTrue()
        Try
            txtcode.Enabled = True
            txtname.Enabled = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataEnableFlase()
        Try
            txtcode.Enabled = False
            txtname.Enabled = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' callValue and Fill to DataGrid
    ''' </summary>
    ''' <remarks></remarks>
#Region "callValue and Fill to DataGrid"
    Private Sub callValue()
        Try
            Dim StrQuery As String = ""
            Dim DsQuery As DataSet
            ConnectDB()
            ' The column order sets the indexes used elsewhere: 0 is shown as the symbol, 1 as the
            ' name, and 2 (LEAVEID) is hidden but read by the cell click as the record ID.
            StrQuery = "Select REPORTSYMBOL,LEAVENAME,LEAVEID" & " from LEAVECLASS "
            DsQuery = GetDataDS(StrQuery, "", Nothing)
            ' GetDataDS gives Nothing when no leave type is left, and the list is then emptied.
            If DsQuery IsNot Nothing Then
                T1.DataSource = DsQuery.Tables(0)
                T1.Columns(0).HeaderText = m153
                T1.Columns(1).HeaderText = m154
                T1.Columns(2).Visible = False
            Else
                T1.DataSource = Nothing
            End If
        Catch ex As Exception
            ErrorLog(ex)
            MsgboxError()

        End Try
    End Sub
#End Region
    ''' <summary>
    '''  show data in Textbox from DataGridView Selected 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
#Region "show data in Textbox from DataGridView Selected "
    Private Sub T1_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles T1.CellMouseClick
        Try
            ' Each cell is copied in its own Try, so a failure on one still lets the others fill.
            ' A header click gives e.RowIndex -1, which throws and is logged.
            txtID.Text = T1.Rows(e.RowIndex).Cells(2).Value
        Catch ex As Exception
            ErrorLog(ex)

        End Try
        Try
            txtcode.Text = T1.Rows(e.RowIndex).Cells(0).Value
        Catch ex As Exception
            ErrorLog(ex)

        End Try
        Try
            txtname.Text = T1.Rows(e.RowIndex).Cells(1).Value
        Catch ex As Exception
            ErrorLog(ex)

        End Try

    End Sub
#End Region
End Class
