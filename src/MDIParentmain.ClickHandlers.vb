' Runs startup and the menu and toolbar actions of the main MDI window. The load routine picks the
' database type, builds the device connection string, stops a second running copy, tests the
' database, builds the menus and title, and then starts a download timer and the tray icon. Most
' other handlers either show a form modally or close the active MDI child and open a new child
' form inside this window. The language handlers save a language file name to settings and to a
' small data file, run the load routine again so the text is rebuilt, and delete an output file.
' Backup copies the database file to a path the user chooses, and update runs Upgrade.Start on a
' background thread.
Imports System.Net.Mail
Imports System.Management
Imports System.Threading
Imports System.IO

Imports System.Data.OleDb
Imports System.Security.Cryptography

Partial Public Class MDIParentmain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each step has its own Try so that one failure does not stop later steps. The language
    ''' handlers also call this routine with Nothing arguments, so every step here must be safe to
    ''' run more than once.
    ''' </summary>
    Private Sub MDIParentmain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' When ActiveSQL reports false, the connection type is forced to Access and saved, so
            ' the ConnType checks below take the Access branch.
            SS.Active = ActiveSQL()
            If SS.Active = False Then
                My.Settings.ConnType = DB_ACCESS
                My.Settings.Save()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Try
            AssignDvInfo()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Dim constr As String
        ' The two checks are exact opposites, so exactly one assigns constr. With no device path
        ' set, the "path_name" placeholder in DBConnStr is replaced by the db\Pm2014.mdb file
        ' under the current directory.
        Try
            If Not String.IsNullOrEmpty(My.Settings.PathDBDevice) Then
                constr = My.Settings.DBConnStr.Replace("path_name", My.Settings.PathDBDevice)
            End If
            If String.IsNullOrEmpty(My.Settings.PathDBDevice) Then
                constr = My.Settings.DBConnStr.Replace("path_name", Environment.CurrentDirectory & "\db\Pm2014.mdb")
            End If
            ' The finished string is stored in DBDeviceConnect, a setting shared with the rest of
            ' the program, and is rebuilt on each run.
            My.Settings.DBDeviceConnect = constr
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Try
            ' Counts the running processes that share this process's name. Since the count
            ' includes this process, a value above 1 means another copy is already open.
            Dim ProcessName As String = System.Diagnostics.Process.GetCurrentProcess.ProcessName
            Dim intProcessName As Integer
            intProcessName = System.Diagnostics.Process.GetProcessesByName(ProcessName).Length
            If (intProcessName > 1) Then
                MessageBox.Show("Progarm is running.Can not open again !!!", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' OpenApplication is set before Application.Exit, and Exit Sub skips all later
                ' startup steps for this copy.
                OpenApplication = 9999999
                Application.Exit()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Try
            ' For Access, ConnectDB only tests that the database opens, and the connection is
            ' closed straight away. The result is kept in DBConnStatus.
            If My.Settings.ConnType = DB_ACCESS Then
                DBConnStatus = ConnectDB()
                DisConnectDB()
            End If
            If My.Settings.ConnType = DB_SQLSERVER Then
                ' For SQL Server, the connection details are read from XML before the same
                ' open-and-close test.
                ReadConnSQLXML()
                DBConnStatus = ConnectDB()
                DisConnectDB()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        ' Menu text and the tree menu are built here, so rerunning Load after a language change
        ' rebuilds them. Errors in these two steps are ignored without a message.
        Try
            MenuText()
        Catch ex As Exception
        End Try

        Try
            MENUTreeview()
        Catch ex As Exception
        End Try

        Try
            ' The title joins a fixed program label with txtUserLog and the logged-in user name
            ' from settings.
            Me.Text = "Nexora Premium Time (Build 21/10/2024) V 2.0.6" & "    " & txtUserLog & " " & My.Settings.USerNameLogin
        Catch ex As Exception
        End Try

        ' DBConnStatus is a field and is not reset here. If neither ConnType branch ran, it keeps
        ' its earlier value.
        If DBConnStatus Then
            Try
                ' SyncEnable, SyncTime and SyncDay are filled here before the timer starts, so
                ' TimerDownload has sync settings from the first tick.
                GetSyncTime(SyncEnable, SyncTime, SyncDay)
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            Try
                ChkTimeDownload()
                ' Removing the handler before adding it means TimerDownload is attached only once,
                ' even when a language change runs Load again. Without this, each rerun would add
                ' one more call per tick.
                RemoveHandler Timer1.Tick, AddressOf TimerDownload
                AddHandler Timer1.Tick, AddressOf TimerDownload
                Timer1.Start()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If

        Try
            ' Runs last, after the timer has started. Any failure is shown in a message box.
            StartToTray()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        Try
            Dim frm As New Gardezo_authen
            frm.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only a left click restores the window. It makes the form visible and brings it back from
    ''' Minimized to Normal, which undoes the hiding done in the Resize handler.
    ''' </summary>
    Private Sub NotifyIcon2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Visible = True
            If Me.WindowState = FormWindowState.Minimized Then
                Me.WindowState = FormWindowState.Normal
            End If
        End If
    End Sub

    ''' <summary>
    ''' Minimizing hides the window from the taskbar. After that, the tray icon is the way back.
    ''' </summary>
    Private Sub MDIParent_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Minimized Then
            Me.Visible = False
        End If
        Me.Refresh()
    End Sub

    Private Sub btemployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btemployee.Click
        Try
            ' When no MDI child is open, ActiveMdiChild is Nothing and this call throws. The error
            ' is logged, and the new form still opens in the next Try.
            Me.ActiveMdiChild.Close()
        Catch ex As Exception
            ErrorLog(ex)
        End Try

        Try
            Dim frm As New frm_employee
            ' Setting MdiParent to this form makes the child open inside this window and become
            ' the next ActiveMdiChild.
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception
            ErrorLog(ex)
        End Try


    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        Try
            Dim frm As New Gardezo_Table
            frm.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        Try
            Dim frm As New frm_Table
            frm.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same close-then-open pattern as btemployee, but errors are not logged.
    ''' ToolStripMenuItem5 opens the same frm_employeeTable.
    ''' </summary>
    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        Try
            Me.ActiveMdiChild.Close()
        Catch ex As Exception
        End Try
        Try
            Dim frm As New frm_employeeTable
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btabout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btabout.Click
        Try
            Dim frm As New Gardezo_about
            frm.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnonatt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnonatt.Click
        Try
            Dim frm As New Gardezo_nonatt
            frm.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btbeleav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btbeleav.Click
        Try
            Dim frm As New Gardezo_Vacation
            frm.ShowDialog()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub btvocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btvocation.Click
        Try
            Dim frm As New frm_Vocation
            frm.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Saves the language file name to settings and writes a Language value to Slanguage.dat, then
    ''' reruns Load so menus and title use the new language. The inner Try means a failed write to
    ''' Slanguage.dat does not stop the reload.
    ''' </summary>
    Private Sub btLangTh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLangTh.Click
        Try
            My.Settings.sLanguage = "LTH2011.ini"
            My.Settings.Save()
            FlagChangLanguage = True
            Try
                clsConn.SaveTextToFile("Language=1", Application.StartupPath & "\Slanguage.dat", "")
            Catch ex As Exception
            End Try

            ' Load also runs the single-instance check again. The process count is taken afresh,
            ' so this copy still counts itself.
            MDIParentmain_Load(Nothing, Nothing)
        Catch ex As Exception
        End Try
        Try
            ' This runs in its own Try after the reload, so Output.bin is removed even if Load or
            ' the settings save threw.
            DeleteFile(Application.StartupPath & "\Output.bin")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as the Thai handler, with the English file name and Language=2.
    ''' </summary>
    Private Sub btLangEn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLangEn.Click
        Try
            My.Settings.sLanguage = "LEN2011.ini"
            My.Settings.Save()
            FlagChangLanguage = True
            Try
                clsConn.SaveTextToFile("Language=2", Application.StartupPath & "\Slanguage.dat", "")
            Catch ex As Exception
            End Try
            MDIParentmain_Load(Nothing, Nothing)
        Catch ex As Exception
        End Try
        Try
            DeleteFile(Application.StartupPath & "\Output.bin")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as the other language handlers, with LCht2011.ini and Language=4.
    ''' </summary>
    Private Sub btLangCh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLangCh.Click
        Try
            My.Settings.sLanguage = "LCht2011.ini"
            My.Settings.Save()
            FlagChangLanguage = True
            Try
                clsConn.SaveTextToFile("Language=4", Application.StartupPath & "\Slanguage.dat", "")

            Catch ex As Exception
            End Try
            MDIParentmain_Load(Nothing, Nothing)
        Catch ex As Exception
        End Try
        Try
            DeleteFile(Application.StartupPath & "\Output.bin")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same steps, with LChs2011.ini and Language=3.
    ''' </summary>
    Private Sub btLangCh1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLangCh1.Click
        Try
            My.Settings.sLanguage = "LChs2011.ini"
            My.Settings.Save()
            FlagChangLanguage = True
            Try
                clsConn.SaveTextToFile("Language=3", Application.StartupPath & "\Slanguage.dat", "")
            Catch ex As Exception
            End Try
            MDIParentmain_Load(Nothing, Nothing)
        Catch ex As Exception
        End Try
        Try
            DeleteFile(Application.StartupPath & "\Output.bin")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btcompa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btcompa.Click
        ' There is no Try here, so an exception from Gardezo_Company reaches the caller, unlike the
        ' other menu handlers.
        Dim frm As New Gardezo_Company
        frm.ShowDialog()
    End Sub

    Private Sub btDept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDept.Click
        Try
            Dim frm As New Gardezo_EmployeetoDept
            frm.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens frm_ExportText as an MDI child after closing any active child. btAttendancall does
    ''' exactly the same.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            Me.ActiveMdiChild.Close()
        Catch ex As Exception
        End Try
        Try
            Dim frm As New frm_ExportText
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Try
            Me.ActiveMdiChild.Close()
        Catch ex As Exception
        End Try

        Try
            Dim frm As New frm_calculetor
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Try
            Dim frm As New pupup_reportofDay
            frm.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btAttendancall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAttendancall.Click
        Try
            Me.ActiveMdiChild.Close()
        Catch ex As Exception
        End Try


        Try
            Dim frm As New frm_ExportText
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The source is the db\Pm2014.mdb file under the current directory, or the PathDBDevice
    ''' setting when that is not empty. This matches the path used for the connection string in
    ''' Load.
    ''' </summary>
    Private Sub btbackupdata_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btbackupdata.Click
        Dim path As String
        Dim outpath As String
        path = System.Environment.CurrentDirectory
        outpath = ""
        If My.Settings.PathDBDevice = String.Empty Then
            path += "\db\Pm2014.mdb"
        Else
            path = My.Settings.PathDBDevice
        End If
        Try
            Dim saveDlg As New SaveFileDialog
            saveDlg.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            saveDlg.FileName = "bkPm2014"
            saveDlg.Filter = "Database Files (*.mdb)|*.mdb*"
            ' Cancelling leaves outpath empty, which ends the routine at the check below.
            If saveDlg.ShowDialog = DialogResult.OK Then
                ' If the chosen name does not end in ".mdb", the extension is added, so "bkPm2014"
                ' becomes "bkPm2014.mdb". The check is case-sensitive, so "bk.MDB" becomes
                ' "bk.MDB.mdb".
                If Strings.Right(saveDlg.FileName, 4) <> ".mdb" Then
                    outpath = saveDlg.FileName & ".mdb"
                Else
                    outpath = saveDlg.FileName
                End If
            End If
        Catch ex As Exception
            ErrorLog(ex)
        End Try
        If outpath = String.Empty Then Exit Sub
        Try
            Try
                ' File.Copy without the overwrite flag throws if the target exists, so any
                ' existing file is deleted first. File.Delete does not throw when the file is
                ' missing.
                System.IO.File.Delete(outpath)
                System.IO.File.Copy(path, outpath)
                MsgBox("Backup Database completed.", MsgBoxStyle.OkOnly, "Nexora Device")
            Catch ex As Exception
                ErrorLog(ex)
            End Try
        Catch ex As Exception
            ErrorLog(ex)
        End Try
    End Sub

    Private Sub btupdateprogram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btupdateprogram.Click
        Try
            Dim oProgram As New Upgrade
            ' Upgrade.Start runs on a separate thread so the window stays responsive. IsBackground
            ' lets the process end without waiting for this thread.
            Dim threadobj As New Thread(AddressOf oProgram.Start)
            threadobj.IsBackground = True
            threadobj.Start()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Has no Handles clause. It shows Gardezo_USB the same way ToolStripButton7 does.
    ''' </summary>
    Private Sub USBDiskToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Me.ActiveMdiChild.Close()
        Catch ex As Exception
        End Try
        Try
            Dim frm As New Gardezo_USB
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the same Gardezo_authen dialog as OptionsToolStripMenuItem.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Try
            Dim frm As New Gardezo_authen
            frm.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Try
            Me.ActiveMdiChild.Close()
        Catch ex As Exception
        End Try
        Try
            Dim frm As New Gardezo_USB
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bttimeoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttimeoff.Click
        Try
            Dim frm As New Gardezo_holidays
            frm.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows frm_Table modally, the same as ToolStripMenuItem7.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Try
            Dim frm As New frm_Table
            frm.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        Try
            Me.ActiveMdiChild.Close()
        Catch ex As Exception
        End Try
        Try
            Dim frm As New frm_employeeTable
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Like btLangTh, but it also saves AppRestart as True before reloading. It deletes
    ''' OutputSyn.bin instead of Output.bin.
    ''' </summary>
    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        Try
            My.Settings.sLanguage = "LTH2011.ini"
            My.Settings.Save()
            FlagChangLanguage = True
            Try
                clsConn.SaveTextToFile("Language=1", Application.StartupPath & "\Slanguage.dat", "")
            Catch ex As Exception
            End Try
            ' AppRestart is saved before Load runs, so the flag is stored even if the reload
            ' fails.
            My.Settings.AppRestart = True
            My.Settings.Save()
            MDIParentmain_Load(Nothing, Nothing)
        Catch ex As Exception
        End Try
        Try
            DeleteFile(Application.StartupPath & "\OutputSyn.bin")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The English version of ToolStripMenuItem9, with LEN2011.ini and Language=2.
    ''' </summary>
    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        Try
            My.Settings.sLanguage = "LEN2011.ini"
            My.Settings.Save()
            FlagChangLanguage = True
            Try
                clsConn.SaveTextToFile("Language=2", Application.StartupPath & "\Slanguage.dat", "")
            Catch ex As Exception
            End Try
            My.Settings.AppRestart = True
            My.Settings.Save()
            MDIParentmain_Load(Nothing, Nothing)
        Catch ex As Exception
        End Try
        Try
            DeleteFile(Application.StartupPath & "\OutputSyn.bin")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as ToolStripMenuItem9, with LLao2011.ini and Language=3. It writes the same
    ''' Language=3 value as btLangCh1, which uses LChs2011.ini.
    ''' </summary>
    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        Try
            My.Settings.sLanguage = "LLao2011.ini"
            My.Settings.Save()
            FlagChangLanguage = True
            Try
                clsConn.SaveTextToFile("Language=3", Application.StartupPath & "\Slanguage.dat", "")
            Catch ex As Exception
            End Try
            My.Settings.AppRestart = True
            My.Settings.Save()
            MDIParentmain_Load(Nothing, Nothing)
        Catch ex As Exception
        End Try
        Try
            DeleteFile(Application.StartupPath & "\OutputSyn.bin")
        Catch ex As Exception
        End Try
    End Sub

End Class
