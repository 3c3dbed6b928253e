' Shows the shift records of the NUM_RUN table in a ListView and lets the user add, edit, delete
' or clear their detail rows through the toolbar. The selected record's NUM_RUNID is saved in
' My.Settings.NUMRUNID by the list click handler. The other handlers and the dialog forms read it
' from there. tview reloads the list after each change. Most handlers call
' MDIParentmain.ConnectDB, directly or through tview, and close with MDIParentmain.DisConnectDB,
' so the connection is held only for the duration of one action.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Public Class frm_Table
#Region "Variable"
    Private colorArray As Color() = {Color.Red, Color.Green, Color.Blue, Color.Black}
#End Region  'Variable Color
    ''' <summary>
    ''' Sets the captions from the m-prefixed text values, fills the list, then closes the
    ''' connection that tview left open.
    ''' </summary>
    Private Sub frm_Table_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = m99
            Me.ToolStripButton1.Text = m214
            Me.ToolStripButton2.Text = m215
            Me.ToolStripButton3.Text = m216
            Me.ToolStripButton4.Text = m99
            Me.ToolStripButton5.Text = m100
            Me.TabControl1.TabPages(0).Text = m101
        Catch ex As Exception

        End Try
        Try

        Catch ex As Exception

        End Try
        Try
            tview()
            ' tview assigns the image lists only when rows exist, so this keeps the large icons
            ' assigned even for an empty table.
            Me.listAuthors.LargeImageList = Me.imagesLarge
        Catch ex As Exception

        End Try
        MDIParentmain.DisConnectDB()

    End Sub
    ''' <summary>
    ''' Rebuilds the list from NUM_RUN. Each row becomes an item with NAME as its text and IMGINDEX
    ''' as its icon. NUM_RUNID goes in sub-item 1, which listAuthors_Click later reads. The
    ''' connection is left open for the caller to close.
    ''' </summary>
    Private Sub tview()
        Dim myData As DataSet
        Dim sSql As String
        Try
            Me.listAuthors.Items.Clear()
        Catch ex As Exception

        End Try
        Try
            MDIParentmain.ConnectDB()
        Catch ex As Exception

        End Try
        sSql = ""
        sSql = " SELECT NAME,STARTDATE,NUM_RUNID,IMGINDEX"
        sSql = sSql + " FROM NUM_RUN"
        myData = GetDataDS(sSql, "", Nothing)
        ' With zero rows the list stays cleared and the column headers are left as they were.
        If myData.Tables(0).Rows.Count <> 0 Then
            Me.listAuthors.BeginUpdate()
            Me.listAuthors.SmallImageList = Me.imagesLarge
            Me.listAuthors.LargeImageList = Me.imagesLarge
            For i = 0 To myData.Tables(0).Rows.Count - 1
                Dim item As New ListViewItem(myData.Tables(0).Rows(i)("NAME").ToString())
                Try
                    ' A null or non-numeric IMGINDEX makes CInt throw, so the item falls back to
                    ' image 0. A DBNull value, for example, shows the first icon.
                    item.ImageIndex = CInt(myData.Tables(0).Rows(i)("IMGINDEX"))
                Catch ex As Exception
                    item.ImageIndex = 0
                End Try
                item.SubItems.Add(myData.Tables(0).Rows(i)("NUM_RUNID").ToString())
                Me.listAuthors.Items.Add(item)
            Next
            ' The columns are cleared before being added, so repeated reloads do not stack
            ' duplicate headers.
            Me.listAuthors.Columns.Clear()
            Me.listAuthors.Columns.Add("ชื่อกะ", 100, HorizontalAlignment.Center)
            Me.listAuthors.Columns.Add("รหัสกะ", 100, HorizontalAlignment.Center)
            Me.listAuthors.EndUpdate()
            Me.listAuthors.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Maps "Day" to 0, "Week" to 1 and "Month" to 2, matching case exactly. Any other text returns
    ''' s unchanged, so ("Year", 5) returns 5.
    ''' </summary>
    Public Function ChexCycle(ByVal ck As String, ByVal s As Integer) As Integer
        Try
            Select Case ck
                Case "Day"
                    s = 0
                Case "Week"
                    s = 1
                Case "Month"
                    s = 2
            End Select
            Return s
        Catch ex As Exception

        End Try
    End Function
    Private Sub GanttChart2_BarChanged(ByVal sender As Object, ByRef barValue As Object)
        Dim bar As BarInformation
        ' DirectCast throws if barValue holds anything other than a BarInformation.
        bar = DirectCast(barValue, BarInformation)
        Dim s As String = bar.RowText & " has changed"
    End Sub
#Region "Function NUM_RUN"
    ''' <summary>
    ''' Deletes the NUM_RUN_DEIL detail rows of the saved NUM_RUNID. Returns True when SetValue
    ''' completes and False on any exception. This includes CInt failing on non-numeric text. The
    ''' connection stays open.
    ''' </summary>
    Private Function DeleteDetailShif() As Boolean
        Try
            Dim sSqlD As String = ""
            MDIParentmain.ConnectDB()
            sSqlD = "Delete From NUM_RUN_DEIL Where NUM_RUNID=" & CInt(My.Settings.NUMRUNID)
            SetValue(sSqlD)
            DeleteDetailShif = True
        Catch ex As Exception
            DeleteDetailShif = False
        End Try
        Try

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Returns True when at least one USER_OF_RUN row refers to the given ID. If an exception is
    ''' thrown, the function ends with its default value, False.
    ''' </summary>
    Private Function CHECKUSEROF_RUN(ByVal sNumShiff As String) As Boolean
        Try
            Dim records As DataSet, strCheck As String
            MDIParentmain.ConnectDB()
            strCheck = ""
            strCheck = "SELECT * From USER_OF_RUN Where NUM_OF_RUN_ID=" & CInt(sNumShiff)
            records = GetDataDS(strCheck, "", Nothing)
            If records.Tables(0).Rows.Count <> 0 Then
                CHECKUSEROF_RUN = True
            Else
                CHECKUSEROF_RUN = False
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Adds a record named New Shift with CYLE and UNITS set to '1', then reloads the list so it
    ''' appears.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            MDIParentmain.ConnectDB()
            Dim sqlInsertShift As String = ""
            sqlInsertShift = "INSERT INTO NUM_RUN(NAME,CYLE,UNITS)Values("
            sqlInsertShift = sqlInsertShift + "'New Shift' ,"
            sqlInsertShift = sqlInsertShift + "'1',"
            sqlInsertShift = sqlInsertShift + "'1' )"
            SetValue(sqlInsertShift)
            tview()
            Try
                tview()
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try
        MDIParentmain.DisConnectDB()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            ' An empty NUMRUNID means nothing has been picked since start-up or since the last
            ' delete.
            If My.Settings.NUMRUNID = "" Then
                MsgBox("Please select any before.", , HeaderMsg)
                Exit Sub
            End If
            Dim frm As Gardezo_TableEdit = New Gardezo_TableEdit
            ' The edit dialog receives the ID through IDtxt. The list is reloaded after the modal
            ' dialog closes, so edits show at once.
            frm.IDtxt = My.Settings.NUMRUNID
            frm.ShowDialog()
            tview()
        Catch ex As Exception

        End Try
        MDIParentmain.DisConnectDB()
    End Sub
    ''' <summary>
    ''' After confirmation, deletion goes ahead only if no USER_OF_RUN row uses the record. Detail
    ''' rows go first, then the NUM_RUN row. The outcome of the detail delete does not stop the
    ''' header delete.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If MsgBox(txtDeletNow, MsgBoxStyle.OkCancel, HeaderMsg) = MsgBoxResult.Ok Then
            If Not CHECKUSEROF_RUN(My.Settings.NUMRUNID) Then
                Try
                    If DeleteDetailShif() Then
                    End If
                Catch ex As Exception

                End Try
                Try
                    MDIParentmain.ConnectDB()
                    Dim Daisql As String = ""
                    Daisql = "Delete From NUM_RUN Where NUM_RUNID=" & CInt(My.Settings.NUMRUNID)
                    SetValue(Daisql)
                    ' Clearing and saving the selection forces a new pick before any further edit
                    ' or delete.
                    My.Settings.NUMRUNID = ""
                    My.Settings.Save()
                Catch ex As Exception

                End Try
            Else
                MsgBox("This have Employee use.", MsgBoxStyle.OkOnly, HeaderMsg)
            End If
        End If
        ' The list is reloaded whether the user confirmed, cancelled or was refused.
        Try
            tview()
        Catch ex As Exception

        End Try
        MDIParentmain.DisConnectDB()
    End Sub
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Try
            If My.Settings.NUMRUNID = "" Then
                MsgBox("Please select any before.", , HeaderMsg)
                Exit Sub
            End If
            ' This dialog gets no ID here. The handler only checks that a selection exists first.
            Dim frm As Gardezo_Tableshift = New Gardezo_Tableshift
            frm.ShowDialog()
        Catch ex As Exception

        End Try
        Try
            MDIParentmain.DisConnectDB()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If My.Settings.NUMRUNID = "" Then
            MsgBox("Please select any before.", , HeaderMsg)
        Else
            ' Only the detail rows are removed; the NUM_RUN record itself stays.
            If Not DeleteDetailShif() Then
                MsgBox("The timetable could not be cleared.", MsgBoxStyle.OkOnly, HeaderMsg)
            End If
            MDIParentmain.DisConnectDB()
        End If
    End Sub

    ''' <summary>
    ''' Switches the list to icon view, which uses imagesLarge.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Try
            Me.listAuthors.View = View.LargeIcon
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Switches to the details view, which shows the two columns built in tview.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Try
            Me.listAuthors.View = View.Details
        Catch ex As Exception

        End Try
    End Sub
    Private Sub btedistcontip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btedistcontip.Click
        Try
            If My.Settings.NUMRUNID = "" Then
                MsgBox("Please select any before.", , HeaderMsg)
                Exit Sub
            End If
            ' Does the same as ToolStripButton2: opens the edit dialog for the saved ID and
            ' reloads the list afterwards.
            Dim frm As Gardezo_TableEdit = New Gardezo_TableEdit
            frm.IDtxt = My.Settings.NUMRUNID
            frm.ShowDialog()
            tview()
        Catch ex As Exception

        End Try
        MDIParentmain.DisConnectDB()
    End Sub
#End Region 'Function NUM_RUN Function
    Private Sub listAuthors_Click(sender As System.Object, e As System.EventArgs) Handles listAuthors.Click
        Try
            Dim tx As String
            Dim i As Integer
            ' Only the first selected item is used. Its sub-item 1 holds the NUM_RUNID from tview.
            Dim selItems As ListView.SelectedIndexCollection = listAuthors.SelectedIndices
            For Each i In selItems
                tx = listAuthors.Items(i).SubItems(1).Text
                Exit For
            Next
            My.Settings.NUMRUNID = tx
            ' Saving makes the selection persist across runs of the program, not just within this
            ' form.
            My.Settings.Save()
            Try

            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try
        MDIParentmain.DisConnectDB()
    End Sub
End Class
