' Routes device connection and disconnection to one of several device wrappers based on substrings
' of Serie, and also exports the record list to a text file and keeps the scheduled-sync settings.
' For FaceScan devices, Connecting sets SerieFunction.F63 and Disconnecting reads it later, so the
' connect call must come first for the matching wrapper to be closed. ChkSyncTime loads the sync
' settings into the controls, Button34 writes them back, and both paths end in GetSyncTime.
Imports System.IO.Ports
Imports System.Data.SqlClient
Imports System.Math
Imports System.IO
Imports Microsoft.Office.Interop
Imports Ionic.Zip
Imports SerieFunction
Imports Newtonsoft.Json


Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the first sub-item text of each row, then a separator line and the export time as
    ''' dd/MM/yyyy HH:mm:ss; the Using block closes the file even if a write throws.
    ''' </summary>
    Private Sub Button33_Click(sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Using sw As New IO.StreamWriter(SaveFileDialog1.FileName)
                For Each item As ListViewItem In recordListBox.Items
                    sw.WriteLine(item.SubItems.Item(0).Text)
                Next
                sw.WriteLine("-------------------------------------------------------------")
                sw.WriteLine("Date Export : " & Date.Now.ToString("dd/MM/yyyy HH:mm:ss"))
            End Using
        End If
    End Sub

    Private Function Connecting(ByVal strConn() As String) As Boolean
        ' The checks run in order, so a Serie containing "8", "2" or "1" takes this branch even if
        ' it also names a later series. Anything matching no test falls through to OCXFWATTEND
        ' with machine "1".
        If (Serie.Contains("8") Or Serie.Contains("2") Or Serie.Contains("1")) Then
            If SerieFunction.SB100 Then
                Return Dll.Connection()
            Else
                Return OCXSBXPC.Connection
            End If
        ElseIf (Serie.Contains("FaceScan")) Then
            ' Requires strConn to have at least three elements for FaceScan. The flag set here
            ' persists and later decides which wrapper Disconnecting closes.
            SerieFunction.F63 = (strConn(2).Contains("F63"))
            If SerieFunction.F63 Then
                Return F63Dll.Connection()
            Else
                Return FaceDll.Connection
            End If
        ElseIf (Serie.Contains("Series S") Or Serie.Contains("Easy express")) Then
            If Serie.Contains("Series S-VL") Then
                Return S_VL.Connection()
            Else
                Return F63Dll.Connection()
            End If
        ElseIf Serie.Contains("Other") Then
            Return ZK.Connection()
        Else
            Return OCXFWATTEND.Connection("1")
        End If

    End Function
    ''' <summary>
    ''' Mirrors the branches of Connecting. Each device is set idle before disconnecting, except
    ''' Series S-VL, which only disconnects.
    ''' </summary>
    Private Sub Disconnecting()
        If (Serie.Contains("8") Or Serie.Contains("2") Or Serie.Contains("1")) Then
            If SerieFunction.SB100 Then
                Dll.IdleDevice()
                Dll.Disconnection()
            Else
                OCXSBXPC.IdleDevice()
                OCXSBXPC.Disconnection()
            End If
        ElseIf Not (Serie.Contains("FaceScan") Or Serie.Contains("Series S") Or Serie.Contains("Easy express") Or Serie.Contains("Other")) Then
            OCXFWATTEND.IdleDevice()
            OCXFWATTEND.Disconnection("1")
        ElseIf (Serie.Contains("FaceScan") Or Serie.Contains("Series S") Or Serie.Contains("Easy express")) Then

            ' Series S (other than S-VL) and Easy express always close through F63Dll, whatever the F63 flag holds.
            If Serie.Contains("Series S-VL") And Not Serie.Contains("FaceScan") Then
                S_VL.Disconnection()
            ElseIf (SerieFunction.F63 Or Serie.Contains("Series S") Or Serie.Contains("Easy express")) Then
                F63Dll.IdleDevice()
                F63Dll.Disconnection()
            Else
                FaceDll.IdleDevice()
                FaceDll.Disconnection()
            End If

        ElseIf Serie.Contains("Other") Then
            ZK.IdleDevice()
            ZK.Disconnection()
        End If
    End Sub
    Private Sub ChkSyncTime()
        If Not String.IsNullOrEmpty(My.Settings.SyncTime) Then
            Dim strhr, strmin As String
            ' Pads each part of the stored setting to two digits, e.g. "7:5" becomes "07:05". A
            ' value without a colon or with non-numeric parts throws in CInt.
            strhr = String.Format("{0:00}", CInt(My.Settings.SyncTime.Split(CChar(":"))(0)))
            strmin = String.Format("{0:00}", CInt(My.Settings.SyncTime.Split(CChar(":"))(1)))
            MaskedTextBox1.Text = strhr & ":" & strmin
        End If
        ' SyncDay is stored as a string of the combo index and must be a valid index for
        ' ComboBox6.
        ComboBox6.SelectedIndex = CInt(My.Settings.SyncDay)
        CheckBox3.Checked = My.Settings.SyncEnable
    End Sub

    Private Sub Button34_Click(sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        If CheckBox3.Checked Then
            ' Length 5 means the mask holds a full HH:mm. Out-of-range parts reset to "00", e.g.
            ' "25:30" is saved as "00:30".
            If MaskedTextBox1.Text.Length = 5 Then
                Dim strhr, strmin As String
                Dim MaskedTime() As String = MaskedTextBox1.Text.Split(CChar(":"))
                strhr = If(CInt(MaskedTime(0)) <= 23, MaskedTime(0), "00")
                strmin = If(CInt(MaskedTime(1)) <= 59, MaskedTime(1), "00")
                My.Settings.SyncTime = strhr & ":" & strmin
            End If
            My.Settings.SyncDay = CStr(ComboBox6.SelectedIndex)
            My.Settings.SyncEnable = CheckBox3.Checked
            My.Settings.Save()
        End If
        ' Runs whether or not the checkbox is on. When it is off, nothing is saved first.
        GetSyncTime(MDIParentmain.SyncEnable, MDIParentmain.SyncTime, MDIParentmain.SyncDay)

    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        ' Keeps the editing controls usable only while sync is enabled, and persists the flag
        ' immediately.
        Button34.Enabled = CheckBox3.Checked
        MaskedTextBox1.Enabled = CheckBox3.Checked
        ComboBox6.Enabled = CheckBox3.Checked
        My.Settings.SyncEnable = CheckBox3.Checked
        My.Settings.Save()
    End Sub

    Private Sub ComboBox7_SelectedIndexChanged(sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox7.SelectedIndexChanged
        ' Strips the percent sign, e.g. "80%" becomes 80. Text that is still non-numeric makes
        ' CInt throw.
        Dim sel As String = ComboBox7.Text.ToString().Replace("%", "")
        My.Settings.LogAlert = CInt(sel)
    End Sub

    Private Sub CheckBox4_CheckedChanged(sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        ' This setting is only held in memory until a later My.Settings.Save call.
        My.Settings.DelWhenDone = CheckBox4.Checked
    End Sub

    Private Sub GroupBox1_Enter(sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub txtmachinenum_Click(sender As System.Object, ByVal e As System.EventArgs) Handles txtmachinenum.Click

    End Sub

    Private Sub GroupBox7_Enter(sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox7.Enter

    End Sub

    Private Sub btdownload_Click(sender As System.Object, ByVal e As System.EventArgs) Handles btdownload.Click

    End Sub

    Private Sub CheckedListBox1_SelectedIndexChanged(sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged

    End Sub

    Private Sub frm_Main_MouseLeave(sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseLeave

    End Sub

    ''' <summary>
    ''' Switches the button states for upload mode, reloads the user upload list, and checks every
    ''' entry in CheckedListBox2.
    ''' </summary>
    Private Sub RadioButton8_Click(sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.Click
        Button31.Enabled = False
        Button10.Enabled = False
        Button9.Enabled = True
        GetUserUploadList()
        CheckListBoxAllChecked(CheckedListBox2)
    End Sub

    ''' <summary>
    ''' Signature for passing one text line together with the target ListView.
    ''' </summary>
    Public Delegate Sub SetTextListBox(ByVal text As String, obj As System.Windows.Forms.ListView)

    ''' <summary>
    ''' The two delegates below carry a batch of items for a ListView, or an enabled flag for a
    ''' control.
    ''' </summary>
    Public Delegate Sub SetAllTextListBox(ByVal listlog As System.Windows.Forms.ListViewItem(), obj As System.Windows.Forms.ListView)
    Public Delegate Sub SetEnableObj(ByVal Status As Boolean, obj As System.Windows.Forms.Control)

    ''' <summary>
    ''' Carries one user's ID, machine number and privilege. Privi is typed Object, so any value
    ''' type can be stored there.
    ''' </summary>
    Public Class UploadTemplate
        Public UserID As String
        Public MachineNumber As String
        Public Privi As Object

    End Class
End Class
