Imports Xunit

<Collection("Program")>
Public Class StartTests
    <Fact>
    Public Sub StartOpensMainWindowOnTheNewDatabase()
        Program.Run(Sub()
                        Dim frm = Program.Start()
                        ' Start leaves Pm2014.mdb in a db folder of the working directory; the
                        ' checks that follow read the connection flag, the main window's running
                        ' timer, its title and its first toolbar button.
                        Assert.True(IO.File.Exists(IO.Path.Combine(Environment.CurrentDirectory, "db", "Pm2014.mdb")))
                        Assert.True(PremiumTime.MDIParentmain.DBConnStatus)
                        Assert.True(frm.Timer1.Enabled)
                        Assert.EndsWith("Supervisor", frm.Text)
                        Assert.Equal("Time Clocks", frm.ToolStripButton1.Text)
                    End Sub)
    End Sub
End Class
