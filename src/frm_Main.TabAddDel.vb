' Fills the upload checklist on the add/delete tab with one line per stored credential, and
' reloads the device-number combo box. Which radio button is checked picks the credential kind:
' fingerprint, card, password, face, or user name and card from USERINFO. When SearchMember is
' set, the member numbers from GetSearchMember restrict the query. When SearchUploadList is set,
' each built line must contain the text in TextBox3 to be listed. Each branch builds its SQL in a
' StringBuilder, picks an ORDER BY form for the configured database type, runs it through GetData
' and then disconnects through MDIParentmain. GetGroupCanUse separately maps a group code to a
' comma-separated list of group codes.
Imports System.Data.OleDb
Imports System.Text
Imports GlobalVariableMod.ActivateDevice
Imports System.Data.SqlTypes
Imports PremiumTime.ImportFinger
Imports System.Text.RegularExpressions

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

#Region "Tab Add_Del"
    ''' <summary>
    ''' Rebuilds CheckedListBox2 from scratch on every call, so items left from an earlier
    ''' credential kind never remain. Exceptions from the queries or the database are swallowed by
    ''' the outer Catch.
    ''' </summary>
    Private Sub GetUserUploadList()

        ' The same builder is appended to by the chosen branch and replaced before the USERINFO
        ' queries and the machine-number query, so no text from one query reaches the next.
        Dim query As StringBuilder = New StringBuilder
        Dim indexlist As List(Of Integer) = New List(Of Integer)
        ' Stays False while the queries run and is set back to True just before the disconnect
        ' call at the end.
        _fDisconnect = False
        Dim dt As DataTable
        Try
            ' A Nothing result from GetSearchMember clears the list and returns at once. That
            ' return skips the ComboBox3 reload, the disconnect and the reset of SearchUploadList
            ' at the end.
            If SearchMember = True Then
                indexlist = GetSearchMember()
                If indexlist Is Nothing Then
                    CheckedListBox2.Items.Clear()
                    Return
                End If
                ' Sorting makes the IN list ascending; for example, members [7, 3, 1] become "in
                ' (1,3,7)".
                indexlist.Sort()
            End If
            CheckedListBox2.Items.Clear()
            ' The S-VL series is filled by GetUserSerie_S_VL instead. The early return skips the
            ' ComboBox3 reload and the disconnect below.
            If Serie.Contains("Series S-VL") Then
                GetUserSerie_S_VL()
                Return
            End If

            'Pull user from database
            Dim dtuser As DataTable = New DataTable
            ' Fingerprint mode joins each user's template row to every device the user is linked
            ' to, so one user on two devices yields separate lines per device.
            If RadioButton5.Checked = True Then

                query.Append("SELECT UserMachineInformation.UserMachineNumber,UserMachineInformation.Privilege,Machine.MachineNumber,")
                query.Append("FingerTEMPLATE.Finger_TEMPLATE0,FingerTEMPLATE.Finger_TEMPLATE1,FingerTEMPLATE.Finger_TEMPLATE2,FingerTEMPLATE.Finger_TEMPLATE3,FingerTEMPLATE.Finger_TEMPLATE4,FingerTEMPLATE.Finger_TEMPLATE5,")
                query.Append("FingerTEMPLATE.Finger_TEMPLATE6,FingerTEMPLATE.Finger_TEMPLATE7,FingerTEMPLATE.Finger_TEMPLATE8,FingerTEMPLATE.Finger_TEMPLATE9 ")
                query.Append("FROM ((FingerTEMPLATE INNER JOIN UserMachineInformation ON FingerTEMPLATE.UMS_ID = UserMachineInformation.ID) INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")

                ' The first matching test wins, so a series text containing "6" takes the Gseries
                ' 6 filter even if it also contains another series name.
                If Serie.Contains("6") Then
                    query.Append("WHERE Machine.Series = 'Gseries 6' ")
                ElseIf Serie.Contains("FaceScan") Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                    query.Append("WHERE Machine.Series IN ('FaceScan','Series S','Easy express') ")
                ElseIf Serie.Contains("Series 2-VL") Then
                    query.Append("WHERE Machine.Series in ('Series 2-VL') AND  Machine.ProductType in ('CiF263')")
                ElseIf SerieFunction.SB100 Then
                    query.Append("WHERE Machine.Series in ('Gseries 8','Gseries 2') AND  Machine.ProductType in ('CMi800','CMi820','CMi825-C','CMi820-C')")
                Else
                    query.Append("WHERE Machine.Series in ('Gseries 8','Gseries 2') AND  Machine.ProductType NOT in ('CMi800','CMi820','CMi825-C','CMi820-C')")
                End If
                ' Appends "AND ... in (" plus the sorted numbers, with the closing ") " written
                ' after the last one; for example, [2, 5] gives "in (2,5) ".
                If SearchMember = True Then

                    query.Append("AND UserMachineInformation.UserMachineNumber in (")
                    For index As Integer = 0 To indexlist.Count - 1
                        If index = indexlist.Count - 1 Then
                            query.Append(indexlist(index).ToString & ") ")
                        Else
                            query.Append(indexlist(index).ToString & ",")
                        End If
                    Next
                End If
                ' Member numbers are ordered as numbers rather than text, so 9 sorts before 10.
                ' Access uses INT and SQL Server uses CAST. Any other connection type gets no
                ' ORDER BY.
                If My.Settings.ConnType = DB_ACCESS Then
                    query.Append("ORDER BY INT(UserMachineInformation.UserMachineNumber) ASC, Machine.MachineNumber ASC")
                End If
                If My.Settings.ConnType = DB_SQLSERVER Then
                    query.Append("ORDER BY CAST(UserMachineInformation.UserMachineNumber AS bigint) ASC, Machine.MachineNumber ASC")
                End If

                ' The raw rows pass through SubSeriesAndSort before display; the list shows the
                ' rows in the order that call returns.
                dt = GetData(query.ToString)
                If dt.Rows.Count > 0 Then
                    dtuser = SubSeriesAndSort(dt)
                    For Each row As DataRow In dtuser.Rows
                        Dim userid As String = "ID:" & row.Item("UserMachineNumber").ToString
                        Dim Devno As String = "DevNo:" & row.Item("MachineNumber").ToString
                        Dim Priv As String = "Privilege:" & row.Item("Privilege").ToString
                        ' Walks the ten template columns Finger_TEMPLATE0 to Finger_TEMPLATE9.
                        ' Each non-null template adds its own line, numbered i + 1. For example, a
                        ' value in Finger_TEMPLATE2 for user 5 on device 2 with privilege 0 gives
                        ' "ID:5 Privilege:0 FpNo:3 DevNo:2".
                        Dim i As Integer = 0
                        Do
                            ' The Try sits inside the loop, so a failing column read skips only
                            ' that finger and the loop moves on to the next index.
                            Try
                                If row.Item("Finger_TEMPLATE" & i) Is DBNull.Value Then
                                Else
                                    Dim newrow = userid & " " & Priv & " FpNo:" & i + 1 & " " & Devno
                                    If SearchUploadList = True Then
                                        Dim SearchData As String = TextBox3.Text
                                        ' Contains is a case-sensitive substring test, so the
                                        ' search text "ID:1" also keeps lines for IDs 12 and 100.
                                        If newrow.Contains(SearchData) Then
                                            CheckedListBox2.Items.Add(newrow)
                                        End If
                                    Else
                                        CheckedListBox2.Items.Add(newrow)
                                    End If
                                End If
                            Catch ex As Exception
                            End Try
                            i += 1
                        Loop Until i > 9
                    Next
                End If
            ElseIf RadioButton6.Checked = True Then
                ' The returned text is placed inside IN ( ... ) as it is, so it must already be a
                ' comma-separated SQL list of quoted product types.
                Dim CanUseCard As String = SerieFunction.CanTranferCard(StringConnection(2))
                query.Append("SELECT UserMachineInformation.UserMachineNumber,UserMachineInformation.Privilege,Machine.MachineNumber,UserMachineInformation.CardNumber ")
                query.Append("FROM (UserMachineInformation INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
                query.Append("WHERE Machine.ProductType in (" & CanUseCard & ") AND UserMachineInformation.CardNumber IS NOT NULL ")

                If SearchMember = True Then
                    query.Append("AND UserMachineInformation.UserMachineNumber in (")
                    For index As Integer = 0 To indexlist.Count - 1
                        If index = indexlist.Count - 1 Then
                            query.Append(indexlist(index).ToString & ") ")
                        Else
                            query.Append(indexlist(index).ToString & ",")
                        End If
                    Next
                End If
                If My.Settings.ConnType = DB_ACCESS Then
                    query.Append("ORDER BY INT(UserMachineInformation.UserMachineNumber) ASC, Machine.MachineNumber ASC")
                End If
                If My.Settings.ConnType = DB_SQLSERVER Then
                    query.Append("ORDER BY CAST(UserMachineInformation.UserMachineNumber AS bigint) ASC, Machine.MachineNumber ASC")
                End If
                dt = GetData(query.ToString)
                If dt.Rows.Count > 0 Then
                    dtuser = SubSeriesAndSort(dt)
                    For Each row As DataRow In dtuser.Rows
                        Try
                            ' Rows whose card number is an empty string are skipped as well,
                            ' beyond the IS NOT NULL filter in the query.
                            If row.Item("CardNumber").ToString <> "" Then
                                Dim userid As String = "ID:" & row.Item("UserMachineNumber").ToString
                                Dim Devno As String = "DevNo:" & row.Item("MachineNumber").ToString
                                Dim Priv As String = "Privilege:" & row.Item("Privilege").ToString
                                Dim newrow = userid & " " & Priv & " Card " & Devno
                                If SearchUploadList = True Then
                                    Dim SearchData As String = TextBox3.Text
                                    If newrow.Contains(SearchData) Then
                                        CheckedListBox2.Items.Add(newrow)
                                    End If
                                Else
                                    CheckedListBox2.Items.Add(newrow)
                                End If
                            End If
                        Catch ex As Exception

                        End Try
                    Next
                End If
            ElseIf RadioButton7.Checked = True Then
                Dim ConnType = StringConnection(0)
                Dim ProductType = StringConnection(2)
                query.Append("SELECT UserMachineInformation.UserMachineNumber,UserMachineInformation.Privilege,Machine.MachineNumber,UserMachineInformation.Password ")
                query.Append("FROM (UserMachineInformation INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
                ' A product type containing "670" restricts rows to that exact product type. The
                ' F63 and Series S/Easy express case comes next. The Else branch excludes both
                ' groups, so each device family sees only its own passwords.
                If StringConnection(2).Contains("670") Then
                    ' Single quotes are doubled so the product type stays a valid SQL string
                    ' literal.
                    query.Append("WHERE Machine.ProductType='" & ProductType.Replace("'", "''") & "' AND UserMachineInformation.Password IS NOT NULL ")
                ElseIf StringConnection(2).Contains("F63") Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                    query.Append("WHERE (Machine.ProductType='CMiF63' OR Machine.Series = 'Series S' OR Machine.Series = 'Easy express') AND UserMachineInformation.Password IS NOT NULL ")
                Else
                    query.Append("WHERE (Machine.ProductType NOT IN ('Ci670','CMiF63') AND Machine.Series <> 'Series S' AND Machine.Series <> 'Easy express') AND UserMachineInformation.Password IS NOT NULL ")
                End If
                If SearchMember = True Then
                    query.Append("AND UserMachineInformation.UserMachineNumber in (")
                    For index As Integer = 0 To indexlist.Count - 1
                        If index = indexlist.Count - 1 Then
                            query.Append(indexlist(index).ToString & ") ")
                        Else
                            query.Append(indexlist(index).ToString & ",")
                        End If
                    Next
                End If
                If My.Settings.ConnType = DB_ACCESS Then
                    query.Append("ORDER BY INT(UserMachineInformation.UserMachineNumber) ASC, Machine.MachineNumber ASC")
                End If
                If My.Settings.ConnType = DB_SQLSERVER Then
                    query.Append("ORDER BY CAST(UserMachineInformation.UserMachineNumber AS bigint) ASC, Machine.MachineNumber ASC")
                End If
                dt = GetData(query.ToString)
                If dt.Rows.Count > 0 Then
                    dtuser = SubSeriesAndSort(dt)
                    For Each row As DataRow In dtuser.Rows
                        Try
                            ' An empty password string is treated like a missing one and produces
                            ' no line.
                            If row.Item("Password").ToString <> "" Then
                                Dim userid As String = "ID:" & row.Item("UserMachineNumber").ToString
                                Dim Devno As String = "DevNo:" & row.Item("MachineNumber").ToString
                                Dim Priv As String = "Privilege:" & row.Item("Privilege").ToString
                                Dim newrow = userid & " " & Priv & " Password " & Devno
                                If SearchUploadList = True Then
                                    Dim SearchData As String = TextBox3.Text
                                    If newrow.Contains(SearchData) Then
                                        CheckedListBox2.Items.Add(newrow)
                                    End If
                                Else
                                    CheckedListBox2.Items.Add(newrow)
                                End If
                            End If
                        Catch ex As Exception
                        End Try
                    Next
                End If

            ElseIf RadioButton1.Checked = True Then
                ' Face mode reads one template per user and device; the line carries the word
                ' "Face" instead of a finger number.
                query.Append("SELECT UserMachineInformation.UserMachineNumber,UserMachineInformation.Privilege,Machine.MachineNumber,FaceTEMPLATE.Face_TEMPLATE ")
                query.Append("FROM ((FaceTEMPLATE INNER JOIN UserMachineInformation ON FaceTEMPLATE.UMS_ID = UserMachineInformation.ID) INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID ")
                ' F63-family, Series S and Easy express connections list face rows from any
                ' product except CMiF60. All other connections list face rows from any product
                ' except CMiF63.
                If SerieFunction.F63 Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Then
                    query.Append("WHERE Machine.ProductType NOT in ('CMiF60') ")
                Else
                    query.Append("WHERE Machine.ProductType NOT in ('CMiF63') ")
                End If
                If SearchMember = True Then
                    query.Append("AND UserMachineInformation.UserMachineNumber in (")
                    For index As Integer = 0 To indexlist.Count - 1
                        If index = indexlist.Count - 1 Then
                            query.Append(indexlist(index).ToString & ") ")
                        Else
                            query.Append(indexlist(index).ToString & ",")
                        End If
                    Next
                End If
                If My.Settings.ConnType = DB_ACCESS Then
                    query.Append("ORDER BY INT(UserMachineInformation.UserMachineNumber) ASC, Machine.MachineNumber ASC")
                End If
                If My.Settings.ConnType = DB_SQLSERVER Then
                    query.Append("ORDER BY CAST(UserMachineInformation.UserMachineNumber AS bigint) ASC, Machine.MachineNumber ASC")
                End If
                dt = GetData(query.ToString)
                If dt.Rows.Count > 0 Then
                    dtuser = SubSeriesAndSort(dt)
                    For Each row As DataRow In dtuser.Rows
                        Dim userid As String = "ID:" & row.Item("UserMachineNumber").ToString
                        Dim Devno As String = "DevNo:" & row.Item("MachineNumber").ToString
                        Dim Priv As String = "Privilege:" & row.Item("Privilege").ToString
                        ' This branch has no per-row Try, so a failure here ends the whole fill in
                        ' the outer Catch. The disconnect at the end still runs.
                        If row.Item("Face_TEMPLATE").ToString <> "" Then
                            Dim newrow = userid & " " & Priv & " Face " & Devno
                            If SearchUploadList = True Then
                                Dim SearchData As String = TextBox3.Text
                                If newrow.Contains(SearchData) Then
                                    CheckedListBox2.Items.Add(newrow)
                                End If
                            Else
                                CheckedListBox2.Items.Add(newrow)
                            End If
                        End If
                    Next
                End If

            ElseIf RadioButton2.Checked = True Then
                ' USERINFO modes read user records rather than device links, so their lines carry
                ' no device number.
                query = New StringBuilder
                query.Append("SELECT USERINFO.Badgenumber, USERINFO.Name FROM USERINFO ")
                If SearchMember = True Then
                    ' Badge numbers are compared as quoted strings here; for example, [1, 3] gives
                    ' "in ('1','3') ".
                    query.Append("WHERE USERINFO.Badgenumber in ('")
                    For index As Integer = 0 To indexlist.Count - 1
                        If index = indexlist.Count - 1 Then
                            query.Append(indexlist(index).ToString & "') ")
                        Else
                            query.Append(indexlist(index).ToString & "','")
                        End If
                    Next
                End If
                If My.Settings.ConnType = DB_ACCESS Then
                    query.Append(" ORDER BY INT(USERINFO.Badgenumber)")
                End If
                If My.Settings.ConnType = DB_SQLSERVER Then
                    query.Append(" ORDER BY CAST(USERINFO.Badgenumber AS bigint)")
                End If
                dt = GetData(query.ToString)
                If dt Is Nothing = False Then
                    If dt.Rows.Count > 0 Then
                        dtuser = dt
                        For Each row As DataRow In dtuser.Rows
                            Try
                                ' Users with an empty Name are left out. The name is trimmed
                                ' before display, so padded values do not add trailing spaces.
                                If row.Item("Name").ToString <> "" Then
                                    Dim userid As String = "ID:" & row.Item("Badgenumber").ToString
                                    Dim Devno As String = "Name:" & row.Item("Name").ToString.Trim
                                    Dim newrow As String = userid & " " & Devno
                                    If SearchUploadList = True Then
                                        Dim SearchData As String = TextBox3.Text
                                        If newrow.Contains(SearchData) Then
                                            CheckedListBox2.Items.Add(newrow)
                                        End If
                                    Else
                                        CheckedListBox2.Items.Add(newrow)
                                    End If
                                End If
                            Catch ex As Exception

                            End Try
                        Next
                    End If
                End If
            ElseIf RadioButton8.Checked = True Then
                query = New StringBuilder
                ' Only users with a non-empty CardNo are returned; the search filter, when set, is
                ' added after this condition with AND.
                query.Append("SELECT USERINFO.Badgenumber, USERINFO.Name,CardNo FROM USERINFO WHERE CardNo <> '' ")
                If SearchMember = True Then
                    query.Append("AND USERINFO.Badgenumber in ('")
                    For index As Integer = 0 To indexlist.Count - 1
                        If index = indexlist.Count - 1 Then
                            query.Append(indexlist(index).ToString & "') ")
                        Else
                            query.Append(indexlist(index).ToString & "','")
                        End If
                    Next
                End If
                If My.Settings.ConnType = DB_ACCESS Then
                    query.Append(" ORDER BY INT(USERINFO.Badgenumber)")
                End If
                If My.Settings.ConnType = DB_SQLSERVER Then
                    query.Append(" ORDER BY CAST(USERINFO.Badgenumber AS bigint)")
                End If
                dt = GetData(query.ToString)
                If dt Is Nothing = False Then
                    If dt.Rows.Count > 0 Then
                        dtuser = dt
                        For Each row As DataRow In dtuser.Rows
                            Try
                                ' A row with an empty badge number is skipped, so every listed
                                ' card line has an ID.
                                If row.Item("Badgenumber").ToString <> "" Then
                                    Dim userid As String = "ID:" & row.Item("Badgenumber").ToString
                                    Dim Devno As String = "Card:" & row.Item("CardNo").ToString.Trim
                                    Dim newrow As String = userid & " " & Devno
                                    If SearchUploadList = True Then
                                        Dim SearchData As String = TextBox3.Text
                                        If newrow.Contains(SearchData) Then
                                            CheckedListBox2.Items.Add(newrow)
                                        End If
                                    Else
                                        CheckedListBox2.Items.Add(newrow)
                                    End If
                                End If
                            Catch ex As Exception

                            End Try
                        Next
                    End If
                End If
            End If

            ' ComboBox3 is reloaded with every machine number in ascending order, whichever
            ' credential mode was used.
            ComboBox3.Items.Clear()
            query = New StringBuilder
            query.Append("SELECT MachineNumber FROM Machine ORDER BY Machine.MachineNumber ASC")
            dt = GetData(query.ToString)
            If dt.Rows.Count > 0 Then
                For Each row As DataRow In dt.Rows
                    ComboBox3.Items.Add(row(0).ToString)
                Next
            End If

        Catch ex As Exception
        End Try
        ' Runs after a normal finish and after any exception swallowed by the outer Catch, but not
        ' after the early returns above.
        _fDisconnect = True
        MDIParentmain.DisConnectDB()
        ' Resetting here makes the TextBox3 filter apply only to the one refresh for which
        ' SearchUploadList was set.
        SearchUploadList = False
    End Sub

    ''' <summary>
    ''' Maps a group code to the codes usable with it. With Parameter "C", "1", "3" and "4" each
    ''' return "1,3,4", "2" returns "2", and any other group, such as "5", returns itself. With "P"
    ''' or any other parameter the result is an empty string. No return type is declared, so the
    ''' String is returned as Object.
    ''' </summary>
    Private Function GetGroupCanUse(ByVal Group As String, ByVal Parameter As String)
        Dim Query As String = ""
        Select Case Parameter
            Case "C"
                Select Case Group
                    Case "1", "3", "4"
                        Query = "1,3,4"
                    Case "2"
                        Query = "2"
                    Case Else
                        Query = Group
                End Select
            Case "P"
        End Select
        Return Query
    End Function

#End Region

End Class
