' Holds shared instances of the SerieFunction device classes and groups small UI helpers for the
' main form. SetHeadListBox passes a three-line banner, picked by a mode string, to
' SetTextListBoxs for recordListBox. The two checked-list helpers set every item's check state
' through late-bound calls. ClearTxT resets the device information fields, image and lists, and
' DisableButton leaves only machine management and the machine list usable.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These are Shared fields, so each object is created once for the class and is the same
    ''' instance for every frm_Main, and any state it keeps carries across forms and calls.
    ''' </summary>
    Public Shared Dll As New SerieFunction.RissDevice
    Public Shared OCXSBXPC As New SerieFunction.SBXPC
    Public Shared OCXFWATTEND As New SerieFunction.FWATTEND
    Public Shared FaceDll As New SerieFunction.LWATTEND
    Public Shared F63Dll As New SerieFunction.FK623F63
    Public Shared ZK As New SerieFunction.ZK
    Public Shared S_VL As New SerieFunction.S_VL


    ''' <summary>
    ''' Each case passes a separator, a column-title line and another separator to SetTextListBoxs
    ''' with recordListBox as the target. For example, "Log" gives the No./ID/Time columns. "Fp" and
    ''' "Up" produce identical lines, as do "Profile" and "ProfileFace". Any unmatched string falls
    ''' to Case Else, whose ID/Event/Status title differs from the "Fp" one only in spacing.
    ''' </summary>
    Private Sub SetHeadListBox(ByVal parameter As String)
        Select Case parameter
            Case "Log"
                SetTextListBoxs("============================================", recordListBox)
                SetTextListBoxs("  No.        ID                                   Time                          ", recordListBox)
                SetTextListBoxs("============================================", recordListBox)
            Case "Fp"
                SetTextListBoxs("=======================================", recordListBox)
                SetTextListBoxs("    ID                    Event                             Status                          ", recordListBox)
                SetTextListBoxs("=======================================", recordListBox)
            Case "Up"
                SetTextListBoxs("=======================================", recordListBox)
                SetTextListBoxs("    ID                    Event                             Status                          ", recordListBox)
                SetTextListBoxs("=======================================", recordListBox)
            Case "LogImage"
                SetTextListBoxs("=================================================", recordListBox)
                SetTextListBoxs("  No                               Log                                    Status                           ", recordListBox)
                SetTextListBoxs("=================================================", recordListBox)
            Case "UpName"
                SetTextListBoxs("=======================================", recordListBox)
                SetTextListBoxs("    ID                    Name                             Status                          ", recordListBox)
                SetTextListBoxs("=======================================", recordListBox)
            Case "Profile"
                SetTextListBoxs("=======================================", recordListBox)
                SetTextListBoxs("    ID             Name                      Fp           Card          Pass       Enable                          ", recordListBox)
                SetTextListBoxs("=======================================", recordListBox)
            Case "ProfileFace"
                SetTextListBoxs("=======================================", recordListBox)
                SetTextListBoxs("    ID             Name                      Fp           Card          Pass       Enable                          ", recordListBox)
                SetTextListBoxs("=======================================", recordListBox)
            Case "UploadCustom"
                SetTextListBoxs("=======================================", recordListBox)
                SetTextListBoxs("    DevNo          ID             Event                             Status                          ", recordListBox)
                SetTextListBoxs("=======================================", recordListBox)
            Case Else
                SetTextListBoxs("=======================================", recordListBox)
                SetTextListBoxs("    ID                   Event                             Status                          ", recordListBox)
                SetTextListBoxs("=======================================", recordListBox)
        End Select
    End Sub

    ''' <summary>
    ''' Checkbox is typed Object, so Items.Count and SetItemChecked are bound at run time. This
    ''' needs Option Strict Off, and a control lacking those members raises MissingMemberException.
    ''' With zero items the upper bound is -1 and the loop body never runs.
    ''' </summary>
    Private Sub CheckListBoxAllChecked(ByVal Checkbox As Object)
        Dim Check As Boolean = True
        Dim I As Integer
        For I = 0 To Checkbox.Items.Count - 1
            Checkbox.SetItemChecked(I, Check)
        Next I
    End Sub

    ''' <summary>
    ''' This is the same late-bound loop as CheckListBoxAllChecked but passes False, so every item
    ''' ends unchecked. An empty list is likewise left untouched.
    ''' </summary>
    Private Sub CheckListBoxAllUnChecked(ByVal Checkbox As Object)
        Dim Check As Boolean = False
        Dim I As Integer
        For I = 0 To Checkbox.Items.Count - 1
            Checkbox.SetItemChecked(I, Check)
        Next I
    End Sub


    ''' <summary>
    ''' Every text field gets the literal "n/a", the picture is set to Nothing, and CheckedListBox1,
    ''' listEnroll and recordListBox are emptied, so no values from the previously shown device
    ''' remain on screen.
    ''' </summary>
    Private Sub ClearTxT()
        txtNumUser.Text = "n/a"
        txtNumFinger.Text = "n/a"
        txtNumFace.Text = "n/a"
        txtNumGLog.Text = "n/a"
        txtfirmware.Text = "n/a"
        txtserialnumber.Text = "n/a"
        label7.Text = "n/a"
        txtText.Text = "n/a"
        txtconnect.Text = "n/a"
        txtIpaddress.Text = "n/a"
        txtmachinenum.Text = "n/a"
        txtport.Text = "n/a"
        PictureBox1.Image = Nothing
        CheckedListBox1.Items.Clear()
        listEnroll.Clear()
        recordListBox.Items.Clear()
    End Sub
    ''' <summary>
    ''' This method both enables and disables. Machine add and edit, Button23 and ListView1 are
    ''' switched on, so a machine can still be picked or managed. The device-action buttons,
    ''' download, delete, USB, monitor start and stop, three group boxes, four toolbar buttons and
    ''' the whole TabControl1 are switched off.
    ''' </summary>
    Private Sub DisableButton()
        btAddmachine.Enabled = True
        btEditmachine.Enabled = True
        Button23.Enabled = True
        ListView1.Enabled = True
        Button2.Enabled = False
        Button4.Enabled = False
        Button3.Enabled = False
        Button6.Enabled = False
        Button19.Enabled = False
        Button21.Enabled = False
        btdownload.Enabled = False
        btDeletemachine.Enabled = False
        btfUSB.Enabled = False
        startmonitor.Enabled = False
        stopmoniter.Enabled = False
        GroupBox7.Enabled = False
        GroupBox8.Enabled = False
        GroupBox11.Enabled = False
        ToolStripButton9.Enabled = False
        ToolStripButton1.Enabled = False
        ToolStripButton3.Enabled = False
        ToolStripButton4.Enabled = False
        TabControl1.Enabled = False
    End Sub


End Class
