Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The Collection attribute puts these tests in the xUnit collection named Program, so xUnit runs
''' them one at a time with the other classes in that collection. They share the one MDIParentmain
''' default instance, the current directory and My.Settings, and two tests running at once would
''' change them under each other.
''' </summary>
<Collection("Program")>
Public Class LoginTests
    ' Adds employee 101 and makes it an administrator through Administrator (Gardezo_authen), as a
    ' user does: pick the department, pick the employee, Add Administrator. Its user name and
    ' password are then both "101".
    Private Shared Sub AddAdministrator()
        ' The employee row goes straight into USERINFO with department 1, so the dialog has an
        ' employee to offer. Only the ULogin row is written through the dialog itself.
        PremiumTime.FunctionMain.SetValue("INSERT INTO USERINFO (Badgenumber, Name, DEFAULTDEPTID) VALUES ('101', 'Anna Admin', 1)")
        UI.Answer(New Action(Of Form)(Sub(f)
                                          Dim authen = CType(f, PremiumTime.Gardezo_authen)
                                          authen.TreeView1.SelectedNode = authen.TreeView1.Nodes(0).Nodes(0)
                                          authen.ButonAdd.PerformClick()
                                          authen.btcancel.PerformClick()
                                          f.DialogResult = DialogResult.Cancel
                                      End Sub))
        ' The answer must be registered before this click, because the click is what opens
        ' Gardezo_authen from the main window.
        Program.Main.ToolStripButton6.PerformClick()
        ' COUNT(*) for badge 101 must be exactly one row, which shows the Add went through once.
        ' The count is converted with ToString before it is compared with "1".
        Assert.Equal("1", PremiumTime.FunctionMain.GetData("SELECT COUNT(*) FROM ULogin WHERE Badgenumber = '101'").Rows(0)(0).ToString())
    End Sub

    ' Starts the main window again in the same working folder and settings, as a user restarting
    ' the program; the splash is waited out, then the given answers go to the dialogs that follow.
    Private Shared Function Restart(ParamArray answers() As Object) As PremiumTime.MDIParentmain
        ' Stop disposes every open form, including the main window, so Program.Main below returns
        ' a new default instance. It leaves the current directory and its database alone, which is
        ' why the administrator added earlier is still there after the restart.
        Program.Stop()
        ' This first handler pumps messages in 20 ms steps while its form is visible. The form's
        ' own timers and events keep running, so it hides by itself before the remaining answers
        ' are used.
        UI.Answer(New Action(Of Form)(Sub(f)
                                          While f.Visible
                                              Application.DoEvents()
                                              Threading.Thread.Sleep(20)
                                          End While
                                      End Sub))
        UI.Answer(answers)
        ' This is the same reset Program.Start makes before Show, so the restarted window loads as
        ' the first one did.
        PremiumTime.MDIParentmain.DBConnStatus = False
        Dim frm = Program.Main
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ' Types into the login and presses Log in; the click runs after the answer returns, so a
    ' message box it shows is answered in turn.
    Private Shared Function LogIn(user As String, password As String) As Action(Of Form)
        Return Sub(f)
                   Dim dialog = CType(f, PremiumTime.frm_login)
                   dialog.txtus.Text = user
                   dialog.txtpw.Text = password
                   dialog.BeginInvoke(New Action(AddressOf dialog.btok.PerformClick))
               End Sub
    End Function

    <Fact>
    Public Sub AdministratorLogsInAfterAWrongPasswordIsRefused()
        Program.Run(Sub()
                        Program.Start()
                        AddAdministrator()
                        ' The three answers are used in order. The wrong password's login runs
                        ' first, DialogResult.OK closes the message box it raises, and the second
                        ' login with password 101 succeeds.
                        Dim frm = Restart(LogIn("101", "wrong"), DialogResult.OK, LogIn("101", "101"))
                        ' Exactly one message appears across both attempts, so the successful
                        ' login shows none.
                        Assert.Equal({"Invalid user name or password."}, UI.Messages)
                        ' The title's suffix is the name inserted for badge 101 in
                        ' AddAdministrator, so the login resolved the right employee.
                        Assert.EndsWith("Logged in by : Anna Admin", frm.Text)
                        Assert.True(frm.ToolStripButton6.Visible)
                        Assert.True(frm.TreeView1.Enabled)
                    End Sub)
    End Sub

    <Fact>
    Public Sub GuestGetsTheReducedInterface()
        Program.Run(Sub()
                        Program.Start()
                        AddAdministrator()
                        ' The guest login needs no user name or password, so a single answer that
                        ' clicks btguest is all the restart needs.
                        Dim frm = Restart(New Action(Of Form)(Sub(f) CType(f, PremiumTime.frm_login).btguest.PerformClick()))
                        Assert.EndsWith("Logged in by : Guest", frm.Text)
                        ' Every administrative button checked here is hidden and the tree is
                        ' disabled. ToolStripButton3 is the one control checked that stays
                        ' visible.
                        Assert.False(frm.ToolStripButton1.Visible)
                        Assert.False(frm.btemployee.Visible)
                        Assert.False(frm.ToolStripDropDownButton2.Visible)
                        Assert.False(frm.ToolStripButton5.Visible)
                        Assert.False(frm.ToolStripButton6.Visible)
                        Assert.False(frm.TreeView1.Enabled)
                        Assert.True(frm.ToolStripButton3.Visible)
                    End Sub)
    End Sub

    ' The language menu stores the bare file name, which the texts are read from in the program's
    ' folder (Application.StartupPath, the test host's here), where Slanguage.dat is written too.
    <Fact>
    Public Sub LanguageSwitchRelabelsRebuildsTheTreeAndClosesChildren()
        Dim folder = Application.StartupPath
        ' The list records only files this test creates, so the Finally block deletes those and
        ' leaves files that were already in the folder.
        Dim made As New List(Of String)
        For Each name In {"LEN2011.ini", "LTH2011.ini", "LLao2011.ini", "Slanguage.dat"}
            Dim target = Path.Combine(folder, name)
            If Not File.Exists(target) Then
                made.Add(target)
                ' Slanguage.dat is only recorded, never copied, because the program writes it on
                ' the first switch. The .ini files are copied from the test output folder.
                If name.EndsWith(".ini") Then File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name), target)
            End If
        Next
        ' The texts function maps m43 and m22 to their texts. The key is taken from Split, and
        ' Substring(4) drops the four characters "m43=" or "m22=". For example, the line "m43=abc"
        ' gives key m43 and value abc, and an "=" inside a value stays in it.
        Dim texts = Function(file As String) IO.File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, file)).
            Where(Function(l) l.StartsWith("m43=") OrElse l.StartsWith("m22=")).ToDictionary(Function(l) l.Split("="c)(0), Function(l) l.Substring(4))
        Dim thai = texts("LTH2011.ini")
        Dim lao = texts("LLao2011.ini")
        ' UI.Run is used directly instead of Program.Run so that the Finally block can both stop
        ' the program and delete the copied files.
        UI.Run(Sub()
                   Try
                       Dim frm = Program.Start()
                       ' ToolStripButton3 leaves exactly one MDI child open, so the Empty check
                       ' after the switch shows that the switch closed it.
                       frm.ToolStripButton3.PerformClick()
                       Assert.Single(frm.MdiChildren)

                       ' ToolStripMenuItem9 selects Thai. The asserts check that the child windows
                       ' closed, that the button and first node were relabelled from LTH2011.ini,
                       ' that the tree was rebuilt with its four nodes, and that Slanguage.dat
                       ' holds Language=1.
                       frm.ToolStripMenuItem9.PerformClick()
                       Assert.Empty(frm.MdiChildren)
                       Assert.Equal(thai("m43"), frm.ToolStripButton1.Text)
                       Assert.Equal(thai("m22"), frm.TreeView1.Nodes(0).Text)
                       Assert.Equal(4, frm.TreeView1.Nodes.Count)
                       Assert.Equal("Language=1", File.ReadAllText(Path.Combine(folder, "Slanguage.dat")).Trim())

                       ' ToolStripMenuItem11 selects Lao, which is stored as Language=3.
                       frm.ToolStripMenuItem11.PerformClick()
                       Assert.Equal(lao("m43"), frm.ToolStripButton1.Text)
                       Assert.Equal(lao("m22"), frm.TreeView1.Nodes(0).Text)
                       Assert.Equal("Language=3", File.ReadAllText(Path.Combine(folder, "Slanguage.dat")).Trim())

                       ' ToolStripMenuItem10 returns to English, compared as literal strings and
                       ' stored as Language=2.
                       frm.ToolStripMenuItem10.PerformClick()
                       Assert.Equal("Time Clocks", frm.ToolStripButton1.Text)
                       Assert.Equal("Data / Settings", frm.TreeView1.Nodes(0).Text)
                       Assert.Equal(4, frm.TreeView1.Nodes.Count)
                       Assert.Equal("Language=2", File.ReadAllText(Path.Combine(folder, "Slanguage.dat")).Trim())
                   Finally
                       ' The Finally block runs even when an assert fails, so the copied files are
                       ' removed and the next test starts without them.
                       Program.Stop()
                       For Each f In made
                           File.Delete(f)
                       Next
                   End Try
               End Sub)
    End Sub
End Class
