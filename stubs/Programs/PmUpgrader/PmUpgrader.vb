' Stands in for PmUpgrader.exe, the separate updater program that Upgrade.vb starts from the
' program folder after an online update check (Upgrade.Start). The real updater is not part of this
' source. Upgrade.CheckUpgraderVersion reads this file's FileVersion (set in PmUpgrader.vbproj) and
' compares it with the update site's upgder.txt; Upgrade.DwUpgrader may replace this file with the
' one in upg8.zip before it is started. Starting it ends the update job: it reports which updater
' version was started and exits.
Module PmUpgrader

    Sub Main()
        Dim info As FileVersionInfo = FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly().Location)
        Console.WriteLine("PmUpgrader " & info.FileVersion & " started")
    End Sub

End Module
