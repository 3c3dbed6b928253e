' Handles the main MDI window's menu and toolbar clicks and keeps its labels and navigation tree
' in step with the chosen language and the database. Each language menu item saves a language file
' name and a numeric code, sets FlagChangLanguage and AppRestart, and re-runs MDIParentmain_Load.
' MenuText reads FlagChangLanguage and picks between two paths: a relabel that closes all child
' windows, or a relabel followed by the login flow. StartToTray reads AppRestart and resets it, so
' the flag lasts for one startup only. The tree is filled either from fixed captions by
' MENUTreeview or from the Menuview and Menusubview tables by CallMenu, and AssignDvInfo fills a
' lookup table of device models.
Imports System.Resources
Imports System.Threading
Imports PremiumTime.FunctionMain
Imports System.Runtime.InteropServices
Imports PremiumTime.clsConn
Imports PremiumTime.Machine_Class
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.FileIO
Imports System.Management
Imports System.Security.Cryptography
Imports System.Timers.Timer

Imports Newtonsoft.Json.Linq
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class MDIParentmain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Switches to the "LChs2011.ini" language and writes code 4 to Slanguage.dat. Errors are
    ''' swallowed. Deleting OutputSyn.bin sits in its own Try, so it still runs when the settings
    ''' block throws.
    ''' </summary>
    Private Sub ToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem12.Click
        Try
            My.Settings.sLanguage = "LChs2011.ini"
            My.Settings.Save()
            FlagChangLanguage = True
            Try
                ' The nested Try means a failed write of Slanguage.dat does not stop AppRestart
                ' from being set and the form from being reloaded.
                clsConn.SaveTextToFile("Language=" & "4", Application.StartupPath & "\Slanguage.dat", "")
            Catch ex As Exception
            End Try
            ' While AppRestart is True, StartToTray skips the tray and maximizes the window.
            ' StartToTray then resets the flag to False.
            My.Settings.AppRestart = True
            My.Settings.Save()
            MDIParentmain_Load(Nothing, Nothing)
        Catch ex As Exception
        End Try
        Try
            Varmoduls.DeleteFile(Application.StartupPath & "\OutputSyn.bin")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as ToolStripMenuItem12_Click, but with "LVN2011.ini" and language code 5.
    ''' </summary>
    Private Sub ToolStripMenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem13.Click
        Try
            My.Settings.sLanguage = "LVN2011.ini"
            My.Settings.Save()
            FlagChangLanguage = True
            Try
                clsConn.SaveTextToFile("Language=" & "5", Application.StartupPath & "\Slanguage.dat", "")
            Catch ex As Exception
            End Try
            My.Settings.AppRestart = True
            My.Settings.Save()
            MDIParentmain_Load(Nothing, Nothing)
        Catch ex As Exception
        End Try
        Try
            Varmoduls.DeleteFile(Application.StartupPath & "\OutputSyn.bin")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Starts autodownload.exe from the startup folder in a normal window. If the file is missing,
    ''' the exception is swallowed and nothing is shown.
    ''' </summary>
    Private Sub AutoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim myProcess As Process
            Dim myProcessStartInfo As ProcessStartInfo
            myProcessStartInfo = New ProcessStartInfo(Application.StartupPath & "\autodownload.exe")
            myProcessStartInfo.WindowStyle = ProcessWindowStyle.Normal
            myProcess = Process.Start(myProcessStartInfo)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Try
            Dim obj As New Gardezo_Table
            obj.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' When no child window is open, ActiveMdiChild is Nothing and the Close call throws. The first
    ''' Try swallows that, so the second Try still opens a fresh frm_Main inside this parent.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            ActiveMdiChild.Close()
        Catch ex As Exception
        End Try
        Try
            Dim frm As New frm_Main
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Keeps a single frm_Monitor. An open one is focused, made visible and restored to the state
    ''' in its _size field. Otherwise the OCX is registered and a new monitor is created.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            Dim frm = System.Windows.Forms.Application.OpenForms.OfType(Of frm_Monitor).Count
            If frm > 0 Then
                Dim MS As frm_Monitor = System.Windows.Forms.Application.OpenForms.OfType(Of frm_Monitor).First
                MS.Focus()
                MS.Visible = True
                MS.WindowState = MS._size
            Else
                Dim pth As String = Application.StartupPath & "\dll\FK623\RealSvrOcxTcp.ocx"
                ' Process.Start does not wait for regsvr32 to exit. The fixed 3000 ms sleep gives
                ' the silent registration time to finish before the form is created, and it blocks
                ' the UI thread meanwhile.
                Process.Start("regsvr32", String.Format("/s ""{0}""", pth))
                System.Threading.Thread.Sleep(3000)
                Dim frmmonitor As New frm_Monitor
                frmmonitor.Show()
                ' With RTstartup set, the monitor starts minimized instead of in its default
                ' state.
                If My.Settings.RTstartup = True Then
                    frmmonitor.WindowState = FormWindowState.Minimized
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub ActiveSQLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ActiveSQLToolStripMenuItem.Click
        ' Uses the default form instance and has no Try, so any exception from the dialog reaches
        ' the caller.
        Gardezo_AcSQL.ShowDialog()
    End Sub

    ''' <summary>
    ''' Builds a fixed tree with four root groups whose captions come from the m fields. Child keys
    ''' are "C1", "A1", "B1", "R1" and so on. The two numbers are the normal and selected image
    ''' indexes into ImageList2. The tree is cleared first, so repeated calls do not duplicate
    ''' nodes.
    ''' </summary>
    Private Sub MENUTreeview()
        TreeView1.Nodes.Clear()
        TreeView1.ImageList = ImageList2
        Dim tnParent As TreeNode
        tnParent = TreeView1.Nodes.Add(m22)
        tnParent.Nodes.Add("C1", m14, 15, 6)
        tnParent.Nodes.Add("C2", m15, 16, 6)
        tnParent.Nodes.Add("C6", m16, 17, 6)
        tnParent.Nodes.Add("C7", m17, 18, 6)
        tnParent.Nodes.Add("C8", m18, 19, 6)
        tnParent.Nodes.Add("C9", m239, 7, 8)
        tnParent.ExpandAll()
        ' Of the roots, only this one gets a key ("EMP"). The others are added by text alone and
        ' can only be reached by position or caption.
        tnParent = TreeView1.Nodes.Add("EMP", m350)
        tnParent.Nodes.Add("A1", m132, 1, 2)
        tnParent.Nodes.Add("A2", m9, 1, 2)
        tnParent.ExpandAll()
        tnParent = TreeView1.Nodes.Add(m351)
        tnParent.Nodes.Add("B1", m3, 12, 6)
        tnParent.Nodes.Add("B2", m4, 13, 6)
        tnParent.Nodes.Add("B3", m5, 14, 6)
        tnParent.ExpandAll()
        tnParent = TreeView1.Nodes.Add(m136)
        tnParent.Nodes.Add("R1", m136, 21, 6)
        tnParent.ExpandAll()
    End Sub


    ''' <summary>
    ''' Has two paths. After a language change it reloads the strings, closes every child window,
    ''' relabels and exits early without any login. Otherwise it relabels and then runs the login
    ''' flow when the database is connected.
    ''' </summary>
    Private Sub MenuText()
        Try

            If FlagChangLanguage = True Then
                ' The flag is cleared before anything else, so the next call takes the normal path
                ' even if a later step throws.
                FlagChangLanguage = False

                mdtext.sLanguage()
                Try
                    ' MdiChildren returns an array copy. Closing forms inside the loop therefore
                    ' does not disturb the enumeration.
                    Dim MdiChildFrm() As Form = Me.MdiChildren
                    Dim fM As Form
                    For Each fM In MdiChildFrm
                        fM.Close()
                    Next
                Catch ex As Exception
                End Try
                ToolStripButton1.Text = m43
                ToolStripMenuItem2.Text = m3
                ToolStripMenuItem3.Text = m4
                ToolStripMenuItem5.Text = m5
                Btshift.Text = m22
                ToolStripDropDownButton2.Text = m3
                ToolStripMenuItem6.Text = m3
                ToolStripMenuItem7.Text = m4
                ToolStripMenuItem8.Text = m5
                btatt.Text = m6
                btAttendancall.Text = m6
                ToolStripButton4.Text = m7
                btnonatt.Text = m132
                btvocation.Text = m9
                btTZone.Text = m10
                btopendoor.Text = m11
                btsetTimezone.Text = m12
                btlinkdatabase.Text = m239
                ToolStripButton5.Text = m136
                btcompa.Text = m14
                btDept.Text = m15
                btbeleav.Text = m16
                bttimeoff.Text = m17
                btemployee.Text = m18
                ToolStripButton6.Text = m23
                btdata.Text = m19
                btbackupdata.Text = m21
                OptionsToolStripMenuItem.Text = m23
                Settingsystem.Text = "Auto Download..."
                ToolStripButton7.Text = m39
                bthelp.Text = m30
                btabout.Text = m32
                btupdateprogram.Text = m33
                btLang.Text = m25
                Settingsystem.Text = m279
                ToolStripStatusLabel1.Text = m385
                ToolStripMenuItem4.Text = m25
                ToolStripMenuItem9.Text = m26
                ToolStripMenuItem10.Text = m27
                ToolStripMenuItem11.Text = m28
                ToolStripMenuItem12.Text = m29
                ToolStripMenuItem13.Text = m406
                ToolStripButton3.Text = m6
                Exit Sub
            End If

            ' Normal path: mdtext.sLanguage() runs before any of the labels below are assigned
            ' from the m fields.
            mdtext.sLanguage()

            ToolStripButton1.Text = m43
            ToolStripStatusLabel1.Text = m385
            ToolStripButton6.Text = m23
            ToolStripDropDownButton2.Text = m3
            ToolStripButton7.Text = m39
            ToolStripMenuItem2.Text = m3
            ToolStripMenuItem3.Text = m4
            ToolStripMenuItem5.Text = m5
            Btshift.Text = m22
            ToolStripMenuItem6.Text = m3
            ToolStripMenuItem7.Text = m4
            ToolStripMenuItem8.Text = m5
            btatt.Text = m6
            btAttendancall.Text = m6
            ToolStripButton4.Text = m7
            btnonatt.Text = m132
            btvocation.Text = m9
            btTZone.Text = m10
            btopendoor.Text = m11
            btsetTimezone.Text = m12

            ToolStripButton5.Text = m136
            btcompa.Text = m14
            btDept.Text = m15
            btbeleav.Text = m16
            bttimeoff.Text = m17
            btemployee.Text = m18
            btdata.Text = m19
            btbackupdata.Text = m21
            OptionsToolStripMenuItem.Text = m23
            Settingsystem.Text = "Auto Download..."
            btlinkdatabase.Text = m239
            bthelp.Text = m30
            btabout.Text = m32
            btupdateprogram.Text = m33
            ToolStripButton3.Text = m6

            Settingsystem.Text = m279
            ToolStripMenuItem4.Text = m25
            ToolStripMenuItem9.Text = m26
            ToolStripMenuItem10.Text = m27
            ToolStripMenuItem11.Text = m28
            ToolStripMenuItem12.Text = m29
            ToolStripMenuItem13.Text = m406
            ToolStripButton3.Text = m6

            Try
                ' Without a database connection the method returns here, so no login dialog
                ' appears.
                If DBConnStatus = False Then Exit Sub
                Dim frm As New frm_show
                frm.ShowDialog()
                ' Login only follows when frm_show sets _showfrom. If the ULogin count is above
                ' zero, frm_login decides: OK with Pass False gives the guest interface and the
                ' user name "Guest", and OK with Pass True just enables the menu strip. A
                ' cancelled login enables neither. A count of 0 or -1 sets "Supervisor" without
                ' showing any dialog.
                If frm._showfrom = True Then
                    ' CheckUserNum rethrows database errors. The enclosing Try swallows them,
                    ' which silently skips the login step.
                    If CheckUserNum() > 0 Then
                        Dim freg As New frm_login
                        If freg.ShowDialog = Windows.Forms.DialogResult.OK Then
                            If freg.Pass = False Then
                                InterfaceGuestUser()
                                My.Settings.USerNameLogin = "Guest"
                                MenuStrip.Enabled = True
                            Else
                                MenuStrip.Enabled = True
                            End If
                        End If
                    Else
                        My.Settings.USerNameLogin = "Supervisor"
                    End If
                End If

            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try
    End Sub
    ' Call all General from database in to menu.
    Private Sub CallMenu()
        ' Every Menuview row becomes a root keyed by MID, with caption MName and image 0. A
        ' second, parameterized query then fetches that MID's Menusubview rows as children keyed
        ' by IDSUB, with image 1. A child with MNameMachine "Gate" and MPicture "3" is shown as
        ' "Gate (3)".
        Try
            TreeView1.Nodes.Clear()
            TreeView1.ImageList = ImageList2
        Catch ex As Exception
        End Try
        Try
            ' m_byConnect is emptied together with the tree, so both are rebuilt from the same
            ' query.
            m_byConnect.Clear()
        Catch ex As Exception
        End Try
        Try
            Dim sSql As String = ""
            Dim da As OleDbDataAdapter
            Dim dsPro As DataSet
            sSql = ""
            sSql = "Select * from Menuview "
            da = New OleDb.OleDbDataAdapter(sSql, DBConn)
            dsPro = New DataSet
            da.Fill(dsPro, "Tdp")
            If dsPro.Tables(0).Rows.Count <> 0 Then
                For I As Integer = 0 To dsPro.Tables(0).Rows.Count - 1
                    'Get Parent
                    Try
                        TreeView1.Nodes.Add(dsPro.Tables(0).Rows(I).Item("MID").ToString, dsPro.Tables(0).Rows(I).Item("MName").ToString, 0, 0)
                    Catch ex As Exception
                    End Try
                    Try
                        'Get Child
                    Catch ex As Exception
                    End Try

                    Dim sSql1 As String = ""
                    sSql1 = ""
                    sSql1 = " SELECT Menuview.MName, Menusubview.* " & _
                        "FROM Menusubview INNER JOIN Menuview ON Menusubview.MID = Menuview.MID"
                    ' OleDb binds "?" placeholders by position and ignores the "@MID" name. Only
                    ' the order in which parameters are added matters.
                    sSql1 += " Where Menuview.MID=?"
                    Dim da1 As OleDbDataAdapter
                    Dim dsPro1 As DataSet
                    da1 = New OleDb.OleDbDataAdapter(sSql1, DBConn)
                    da1.SelectCommand.Parameters.AddWithValue("@MID", dsPro.Tables(0).Rows(I).Item("MID").ToString)
                    dsPro1 = New DataSet
                    da1.Fill(dsPro1, "Tdp1")
                    Dim cid As New TreeNode
                    If dsPro1.Tables(0).Rows.Count <> 0 Then
                        For ik As Integer = 0 To dsPro1.Tables(0).Rows.Count - 1
                            Try
                                ' A failure on one child is swallowed, and the remaining children
                                ' of the same root are still added.
                                TreeView1.Nodes(I).Nodes.Add(dsPro1.Tables(0).Rows(ik).Item("IDSUB").ToString, dsPro1.Tables(0).Rows(ik).Item("MNameMachine").ToString & " (" & dsPro1.Tables(0).Rows(ik).Item("MPicture").ToString & ")", 1, 1)
                            Catch ex As Exception
                            End Try
                        Next
                    End If
                Next
            End If
            TreeView1.ExpandAll()
            TreeView1.Refresh()
        Catch ex As Exception
            ' An error in either query stops the build. Rows added so far stay in the tree
            ' unexpanded, and the message uses HeaderMsg as its title.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, HeaderMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Restricts a guest session by disabling the navigation tree and hiding the employee, shift,
    ''' report, option and main-window buttons. Nothing in this method re-enables them.
    ''' </summary>
    Private Sub InterfaceGuestUser()
        TreeView1.Enabled = False
        btemployee.Visible = False
        ToolStripDropDownButton2.Visible = False
        ToolStripButton5.Visible = False
        ToolStripButton6.Visible = False
        ToolStripButton1.Visible = False
    End Sub

    ''' <summary>
    ''' Counts the non-null Badgenumber values in ULogin through GetDataDS. A COUNT query always
    ''' yields one row, so -1 comes back only if the returned table is empty. Errors are rethrown
    ''' for MenuText to handle.
    ''' </summary>
    Private Function CheckUserNum() As Integer
        Try
            Dim sSQL As String = ""
            Try
            Catch ex As Exception
            End Try
            sSQL = "Select COUNT(Badgenumber)as v from ULogin "
            Dim Mydataset As DataSet
            Mydataset = GetDataDS(sSQL, "", Nothing)
            If Mydataset.Tables(0).Rows.Count <> 0 Then
                CheckUserNum = CInt(Mydataset.Tables(0).Rows(0).Item("v"))
            Else
                CheckUserNum = -1
            End If
            Return CheckUserNum
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Minimizes to the tray only when StartSystemTray is set and AppRestart is False. For example,
    ''' right after a language switch AppRestart is True, so the window is maximized even when tray
    ''' startup is enabled.
    ''' </summary>
    Private Sub StartToTray()
        If My.Settings.StartSystemTray = True And My.Settings.AppRestart = False Then
            WindowState = FormWindowState.Minimized
            NotifyIcon2.Visible = True
            Me.Visible = False
        Else
            WindowState = FormWindowState.Maximized
        End If
        ' The reset is saved immediately, so a later normal start honors the tray setting again.
        My.Settings.AppRestart = False
        My.Settings.Save()
    End Sub
    ''' <summary>
    ''' Clears the first table of dsDv and refills it with pairs of model name and series name, in
    ''' the order shown. The table must have at least two columns that accept strings, because each
    ''' string array is added as one row's values.
    ''' </summary>
    Private Function AssignDvInfo()
        dsDv.Tables(0).Rows.Clear()
        dsDv.Tables(0).Rows.Add(New String() {"H22", "Gseries H"})
        dsDv.Tables(0).Rows.Add(New String() {"C806", "Gseries 8"})
        dsDv.Tables(0).Rows.Add(New String() {"Ci809", "Gseries 8"})
        dsDv.Tables(0).Rows.Add(New String() {"CM802", "Gseries 8"})
        dsDv.Tables(0).Rows.Add(New String() {"CMi800", "Gseries 8"})
        dsDv.Tables(0).Rows.Add(New String() {"CMi802", "Gseries 8"})
        dsDv.Tables(0).Rows.Add(New String() {"CMi812", "Gseries 8"})
        dsDv.Tables(0).Rows.Add(New String() {"CMi813", "Gseries 8"})
        dsDv.Tables(0).Rows.Add(New String() {"CMi816", "Gseries 8"})
        dsDv.Tables(0).Rows.Add(New String() {"CMi818", "Gseries 8"})
        dsDv.Tables(0).Rows.Add(New String() {"CMi819", "Gseries 8"})
        dsDv.Tables(0).Rows.Add(New String() {"CMi820", "Gseries 8"})
        dsDv.Tables(0).Rows.Add(New String() {"CMi820-C", "Gseries 8"})
        dsDv.Tables(0).Rows.Add(New String() {"CMi825-C", "Gseries 8"})
        dsDv.Tables(0).Rows.Add(New String() {"CMi880", "Gseries 8"})

        ' Models in the "Gseries 2" group. Several models share each series name, so the series
        ' column holds repeated values.
        dsDv.Tables(0).Rows.Add(New String() {"C28T", "Gseries 2"})
        dsDv.Tables(0).Rows.Add(New String() {"Ci26T", "Gseries 2"})
        dsDv.Tables(0).Rows.Add(New String() {"Ci210-C", "Gseries 2"})
        dsDv.Tables(0).Rows.Add(New String() {"Ci210-C(Green)", "Gseries 2"})
        dsDv.Tables(0).Rows.Add(New String() {"Ci220", "Gseries 2"})

        dsDv.Tables(0).Rows.Add(New String() {"C602", "Gseries 6"})
        dsDv.Tables(0).Rows.Add(New String() {"Ci670", "Gseries 6"})
        dsDv.Tables(0).Rows.Add(New String() {"CMi600", "Gseries 6"})
        dsDv.Tables(0).Rows.Add(New String() {"CMi661", "Gseries 6"})

        ' The FaceScan entries are followed by the larger "Series S" group, which is spread over
        ' three blocks of rows.
        dsDv.Tables(0).Rows.Add(New String() {"CMiF60", "FaceScan"})
        dsDv.Tables(0).Rows.Add(New String() {"CMiF63", "FaceScan"})

        dsDv.Tables(0).Rows.Add(New String() {"CMiF63S", "Series S"})
        dsDv.Tables(0).Rows.Add(New String() {"CMiF65S", "Series S"})
        dsDv.Tables(0).Rows.Add(New String() {"CMiF58S", "Series S"})
        dsDv.Tables(0).Rows.Add(New String() {"CMiF66S", "Series S"})
        dsDv.Tables(0).Rows.Add(New String() {"CMiF68S", "Series S"})

        dsDv.Tables(0).Rows.Add(New String() {"CMi681S", "Series S"})
        dsDv.Tables(0).Rows.Add(New String() {"CMi682S", "Series S"})
        dsDv.Tables(0).Rows.Add(New String() {"CMi683S", "Series S"})

        dsDv.Tables(0).Rows.Add(New String() {"CMiF75S", "Series S"})
        dsDv.Tables(0).Rows.Add(New String() {"CiF76S", "Series S"})
        dsDv.Tables(0).Rows.Add(New String() {"CiF77S", "Series S"})
        dsDv.Tables(0).Rows.Add(New String() {"Ci100S", "Series S"})
        dsDv.Tables(0).Rows.Add(New String() {"CMi671S", "Series S"})
        dsDv.Tables(0).Rows.Add(New String() {"CiF69S", "Series S"})
        dsDv.Tables(0).Rows.Add(New String() {"CiF69TS", "Series S"})
        dsDv.Tables(0).Rows.Add(New String() {"Ci680S", "Series S"})
        dsDv.Tables(0).Rows.Add(New String() {"Ci690S", "Series S"})
        dsDv.Tables(0).Rows.Add(New String() {"Ci691S", "Series S"})
        dsDv.Tables(0).Rows.Add(New String() {"Ci691TS", "Series S"})

        'EasyExpress 
        dsDv.Tables(0).Rows.Add(New String() {"CMi686", "Easy express"})
        dsDv.Tables(0).Rows.Add(New String() {"CMi688", "Easy express"})
        dsDv.Tables(0).Rows.Add(New String() {"CMi689", "Easy express"})
        dsDv.Tables(0).Rows.Add(New String() {"CMiF61", "Easy express"})

        ' The VL models map to two separate series names, "Series 2-VL" and "Series S-VL", and
        ' "C100" is the last row, mapped to "Other".
        dsDv.Tables(0).Rows.Add(New String() {"CiF263", "Series 2-VL"})
        dsDv.Tables(0).Rows.Add(New String() {"CiF91S-VL", "Series S-VL"})
        dsDv.Tables(0).Rows.Add(New String() {"CiF93S-VL", "Series S-VL"})
        dsDv.Tables(0).Rows.Add(New String() {"CMiF95S-VL", "Series S-VL"})
        dsDv.Tables(0).Rows.Add(New String() {"C100", "Other"})
    End Function

End Class
