' Formats user records as one-line summaries for list controls. SortListForS8 turns device User
' objects into lines ordered by DIN, with a count of fingerprint-type enrollments and markers for
' card and PIN. GetUserSerie_S_VL queries the database for users assigned to S-VL series machines
' and writes one line per row into CheckedListBox2. It can narrow the rows by member search and by
' the text in TextBox3, then refills ComboBox3 with every machine number.
Imports Newtonsoft.Json
Imports Riss.Devices
Imports System.Collections.Generic
Imports Ionic.Zip

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form
    Public Function SortListForS8(allUserInfo As List(Of Riss.Devices.User)) As List(Of String)
        Dim lstAllData As New List(Of String)
        ' Users are keyed by DIN so the output can be ordered by it; Dictionary.Add throws if two
        ' users share a DIN.
        Dim dicAllUser As New Dictionary(Of UInt32, User)
        For Each user In allUserInfo
            dicAllUser.Add(user.DIN, user)
        Next
        Dim lstKey As List(Of UInt32) = dicAllUser.Keys.ToList
        lstKey.Sort()
        For Each key As Integer In lstKey
            Dim u As User = dicAllUser(key)
            Dim ID As Integer = u.DIN
            ' The name is never filled, so every line carries an empty Name: field.
            Dim name As String = ""
            Dim Privilege As String = u.Privilege.ToString
            ' Enable is turned into text and then back into a Boolean by implicit conversion.
            Dim Enabled As Boolean = u.Enable.ToString
            Dim Pass As String = ""
            Dim Card As String = ""
            Dim FP As String = "0"
            ' Card and PIN enrollments only set a marker, and every other enroll type counts as a
            ' fingerprint, with the count held as a string.
            For Each e In u.Enrolls
                Select Case e.EnrollType
                    Case Riss.Devices.BioEnrollType.Card
                        Card = "Card"
                    Case Riss.Devices.BioEnrollType.PIN
                        Pass = "Pass"
                    Case Riss.Devices.BioEnrollType.PIN2
                        Pass = "Pass"
                    Case Else
                        FP = Convert.ToInt32(FP) + 1
                End Select
            Next
            ' For example, two fingerprint enrolls and one card give "Fp:2" and "Card"; with no
            ' fingerprints the Fp field is blank, but the spaces around it remain.
            If FP = "0" Then
                FP = ""
            Else
                FP = "Fp:" & FP
            End If
            Dim result As String = "ID:" & ID.ToString & " Name:" & Trim(name) & " Privilege:" & SerieFunction.ConvertStringPrivilege(Privilege.ToString) & " " & FP & " " & Card & " " & Pass & " Enable:" & Enabled.ToString
            lstAllData.Add(result)
        Next
        Return lstAllData
    End Function
    Private Sub GetUserSerie_S_VL()
        Dim DtCheck As DataTable
        Dim DtReturn As New DataTable
        Dim ArrUserInfo As New List(Of Integer)
        ' Badge numbers from the member search feed the IN clause built below.
        If SearchMember Then ArrUserInfo = GetSearchMember()
        Dim SearchStr As New Text.StringBuilder
        SearchStr.Append("SELECT UserMachineInformation.UserMachineNumber,USERINFO.Name,UserMachineInformation.Privilege,Machine.MachineNumber ")
        SearchStr.Append("FROM ((UserMachineInformation INNER JOIN UserMachine ON UserMachineInformation.ID = UserMachine.UMI_ID) INNER JOIN Machine ON UserMachine.M_ID = Machine.ID) INNER JOIN USERINFO ON UserMachineInformation.UserMachineNumber = INT(USERINFO.Badgenumber) ")
        SearchStr.Append("WHERE Machine.Series ='Series S-VL' ")
        If SearchMember Then
            ' Each number is quoted, so 5 and 12 give in ('5','12').
            SearchStr.Append("AND USERINFO.Badgenumber in ('")
            For index As Integer = 0 To ArrUserInfo.Count - 1
                If index = ArrUserInfo.Count - 1 Then
                    SearchStr.Append(ArrUserInfo(index).ToString & "') ")
                Else
                    SearchStr.Append(ArrUserInfo(index).ToString & "','")
                End If
            Next
        End If
        ' Badgenumber is sorted as a number rather than as text, using INT for Access and a bigint
        ' cast for SQL Server.
        If My.Settings.ConnType = DB_ACCESS Then
            SearchStr.Append(" ORDER BY INT(USERINFO.Badgenumber)")
        End If
        If My.Settings.ConnType = DB_SQLSERVER Then
            SearchStr.Append(" ORDER BY CAST(USERINFO.Badgenumber AS bigint)")
        End If
        DtCheck = FunctionMain.GetData(SearchStr.ToString)
        If Not DtCheck Is Nothing Then
            If DtCheck.Rows.Count > 0 Then
                DtReturn = DtCheck
                For Each dr As DataRow In DtReturn.Rows
                    Dim idString As String
                    ' A row whose fields fail to read is skipped without notice.
                    Try
                        idString = "ID:" & dr.Item("UserMachineNumber").ToString
                        Dim textDevNo As String = "DevNo:" & dr.Item("MachineNumber").ToString
                        Dim textName As String = "Name:" & dr.Item("Name").ToString.Trim
                        Dim textPrivilege As String = "Privilege:" & dr.Item("Privilege").ToString
                        Dim Line1 As String = idString & " " & textName & " " & textPrivilege & " " & textDevNo
                        ' When SearchUploadList is set, only lines that contain the text of
                        ' TextBox3 are added, and the match is case-sensitive.
                        If SearchUploadList Then
                            Dim LineCheck As String = TextBox3.Text
                            If Line1.Contains(LineCheck) Then
                                CheckedListBox2.Items.Add(Line1)
                            End If
                        Else
                            CheckedListBox2.Items.Add(Line1)
                        End If
                    Catch ex As Exception
                    End Try
                Next
            End If
        End If
        ' The device-number combo box is rebuilt from all machines in ascending order, whatever
        ' the user query returned.
        ComboBox3.Items.Clear()
        SearchStr = New Text.StringBuilder
        SearchStr.Append("SELECT MachineNumber FROM Machine ORDER BY Machine.MachineNumber ASC")
        DtCheck = FunctionMain.GetData(SearchStr.ToString)
        If DtCheck.Rows.Count > 0 Then
            For Each dr As DataRow In DtCheck.Rows
                ComboBox3.Items.Add(dr(0).ToString)
            Next
        End If
    End Sub
End Class
