Imports ionic.Zip
Imports System.IO
Imports System.Net, System.ComponentModel
Public Class Upgrade
    ''' <summary>
    ''' Runs the update flow in order: reachability check, version check, user prompt, optional
    ''' upgrader refresh, then launching the upgrader; any earlier exit skips the rest.
    ''' </summary>
    Public Sub Start()
        If CheckInternetConn() = False Then
            Exit Sub
        End If
        If CheckVer() Then
            Dim result As DialogResult = MsgBox("Found new update program, Do you want to update?", _
                                                MsgBoxStyle.Information Or MsgBoxStyle.YesNo, "Premium Time")
            If result = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            MsgBox("Application will be restart, when finish update", MsgBoxStyle.Information, "Premium Time")
            ' The upgrader is re-downloaded only when the remote one is newer or none exists
            ' locally; otherwise the existing PmUpgrader.exe is launched as-is.
            If CheckUpgraderVersion() Then
                DwUpgrader()

            End If

            ' Reached whenever the user accepts the update, whether or not the download above ran.
            Process.Start(Application.StartupPath & "\PmUpgrader.exe")
        End If
    End Sub
    Private Function CheckDigi(ByVal myBuild As String, ByVal UpdateBuild As String) As Boolean
        Dim myDigits() As String = myBuild.Split(".")
        Dim upDigits() As String = UpdateBuild.Split(".")

        Dim vmajor As Integer
        Dim vminor As Integer
        Dim vbuild As Integer
        Dim vrevision As Integer

        ' A three-part version gets a revision of "0" so both arrays always have index 3.
        If myDigits.Length = 3 Then
            ReDim Preserve myDigits(3)
            myDigits(3) = "0"
        End If
        If upDigits.Length = 3 Then
            ReDim Preserve upDigits(3)
            upDigits(3) = "0"
        End If

        ' CInt throws on a non-numeric part; callers catch that as a general exception.
        vmajor = CInt(upDigits(0)) - CInt(myDigits(0))
        If vmajor > 0 Then
            Return True
        ElseIf vmajor < 0 Then
            Return False
        End If

        vminor = CInt(upDigits(1)) - CInt(myDigits(1))
        If vminor > 0 Then
            Return True
        ElseIf vminor < 0 Then
            Return False
        End If

        vbuild = CInt(upDigits(2)) - CInt(myDigits(2))
        If vbuild > 0 Then
            Return True
        ElseIf vbuild < 0 Then
            Return False
        End If

        vrevision = CInt(upDigits(3)) - CInt(myDigits(3))
        If vrevision > 0 Then
            Return True
        ElseIf vrevision < 0 Then
            Return False
        End If
        Return False
    End Function
    ''' <summary>
    ''' Reads the remote update description and compares its version with this application's
    ''' ProductVersion; any download or parse failure is shown and leaves the result False.
    ''' </summary>
    Private Function CheckVer() As Boolean
        Dim data As String = Nothing
        Dim result As Boolean = False
        Try
            Using client = New Net.WebClient()
                Dim info As String = Application.ProductVersion
                Dim strUpdateBuild As String
                Using stream As New StreamReader(client.OpenRead(My.Settings.UpdateSite & "/newpro/download/auto_update/Pmupdate.txt"))
                    data = stream.ReadToEnd
                End Using
                If Not String.IsNullOrEmpty(data) Then
                    ' Takes the element at index 1 of the split text and strips the "Version = "
                    ' prefix to get the remote version.
                    strUpdateBuild = data.Split(vbCrLf)(1).Replace("Version = ", "")
                    result = CheckDigi(info, strUpdateBuild)
                End If
            End Using
        Catch EX As Exception
            MsgBox(EX.ToString)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Treats the update site as reachable if its root can be opened; any exception means False.
    ''' </summary>
    Private Function CheckInternetConn() As Boolean

        Try
            Using client = New Net.WebClient
                Using stream = client.OpenRead(My.Settings.UpdateSite)
                    Return True
                End Using
            End Using
        Catch
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns True when the upgrader should be downloaded: it is missing locally, or the version
    ''' listed remotely is newer than the local file version.
    ''' </summary>
    Private Function CheckUpgraderVersion()
        Dim result As Boolean = False
        Dim mClient As New WebClient
        Try
            Dim date1 As String = ""
            Using sr = New StreamReader(mClient.OpenRead(My.Settings.UpdateSite & "/newpro/download/auto_update/upgder.txt"))
                date1 = sr.ReadToEnd
            End Using
            Try
                ' With no local upgrader there is nothing to compare, so a download is requested
                ' directly.
                If Not File.Exists(Application.StartupPath & "\PmUpgrader.exe") Then Return True
                Dim versionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(Application.StartupPath & "\PmUpgrader.exe")
                Dim info As String = versionInfo.FileVersion
                Dim strUpdateBuild As String
                If Not String.IsNullOrEmpty(date1) Then
                    strUpdateBuild = date1.Split(vbCrLf)(1).Replace("Version = ", "")
                    result = CheckDigi(info, strUpdateBuild)
                End If
            Catch EX As Exception
                MsgBox(EX.ToString)
            End Try

        Finally
            ' The client is disposed even if opening the remote version file throws.
            If mClient IsNot Nothing Then mClient.Dispose()
        End Try
        Return result

    End Function


    Private Sub DwUpgrader()
        Dim filezip As String = "upg8.rar"
        Dim strSaveTo As String = System.IO.Path.GetTempPath() & "pmupdate8"

        Try

            Dim webAddress As String = My.Settings.UpdateSite & "/newpro/download/auto_update/upg8.zip"
            ' Arguments are: no UI, a 3000 ms connection timeout, and overwriting any earlier
            ' download in the temp folder.
            My.Computer.Network.DownloadFile(webAddress, _
                    strSaveTo & "\" & filezip, _
                    "", "", False, 3000, True)

            Using zip1 As ZipFile = ZipFile.Read(strSaveTo & "\" & filezip)
                Dim e As ZipEntry
                ' Every archive entry is extracted into the application folder, silently replacing
                ' existing files such as PmUpgrader.exe.
                For Each e In zip1
                    e.Extract(Application.StartupPath, ExtractExistingFileAction.OverwriteSilently)
                Next
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

End Class
