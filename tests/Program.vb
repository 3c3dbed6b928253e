Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' Starts the program as its users do: a fresh working folder whose db\Pm2014.mdb the database
''' replacement makes from the shipped script, the settings at their defaults, and the main
''' window as My.Application shows it.
''' </summary>
Public Module Program
    Public ReadOnly Property Main As PremiumTime.MDIParentmain
        Get
            Return PremiumTime.My.MyProject.Forms.MDIParentmain
        End Get
    End Property

    ' A new working folder holding only the database script, made the current directory.
    Public Function NewWorkFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "pt-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(folder, "db"))
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "db", "Pm2014.sql"), Path.Combine(folder, "db", "Pm2014.sql"))
        Environment.CurrentDirectory = folder
        Return folder
    End Function

    ' Starts the main window in a new working folder and waits until its Load has run.
    Public Function Start() As PremiumTime.MDIParentmain
        NewWorkFolder()
        PremiumTime.My.Settings.Reset()
        ' The test host runs from another folder than the program's, so the language file is named
        ' by its full path.
        PremiumTime.My.Settings.sLanguage = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LEN2011.ini")
        ' The first tick's update check goes to this machine, where nothing answers.
        PremiumTime.My.Settings.UpdateSite = "http://127.0.0.1:9"
        PremiumTime.MDIParentmain.DBConnStatus = False
        Dim frm = Main
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ' Runs body on the UI thread and stops the program afterwards, whatever happened.
    Public Sub Run(body As Action)
        UI.Run(Sub()
                   Try
                       body()
                   Finally
                       [Stop]()
                   End Try
               End Sub)
    End Sub

    ' Double-clicks the node of the main window's tree that has the given key (C1, A2, B1 …).
    Public Sub OpenNode(key As String)
        Dim tree = Main.TreeView1
        tree.SelectedNode = tree.Nodes.Find(key, True)(0)
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(tree, {EventArgs.Empty})
    End Sub

    ' A mouse click on a grid row, as the forms read it in CellMouseClick.
    Public Sub ClickCell(grid As DataGridView, row As Integer)
        grid.ClearSelection()
        grid.Rows(row).Selected = True
        Dim args As New DataGridViewCellMouseEventArgs(0, row, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
        GetType(DataGridView).GetMethod("OnCellMouseClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, {args})
    End Sub

    ' The rows a query gives (Nothing for none), and the first value of the first row.
    Public Function Rows(sql As String) As DataTable
        Return PremiumTime.FunctionMain.GetData(sql)
    End Function

    Public Function Scalar(sql As String) As String
        Return Rows(sql).Rows(0)(0).ToString()
    End Function

    ' The open form of the given type, or Nothing.
    Public Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).FirstOrDefault()
    End Function

    ' Closes the main window without its close prompt, and every other window left open, so the
    ' next test starts anew.
    Public Sub [Stop]()
        If PremiumTime.My.MyProject.Forms.m_MDIParentmain IsNot Nothing Then
            PremiumTime.My.MyProject.Forms.MDIParentmain.Timer1.Stop()
        End If
        For Each frm In Application.OpenForms.Cast(Of Form).ToList()
            frm.Dispose()
        Next
        If PremiumTime.My.MyProject.Forms.m_MDIParentmain IsNot Nothing Then
            PremiumTime.My.MyProject.Forms.MDIParentmain.Dispose()
        End If
    End Sub
End Module
