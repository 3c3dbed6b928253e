' Runs the MDI main window's shutdown and its tree-menu navigation. On closing, it asks for
' confirmation unless OpenApplication equals 9999999. Once confirmed, it closes the MDI children,
' disposes the tray icon, kills processes named PremiumTime and clears StartTrick. Double-clicking
' a tree node picks a screen by the node's Name. Some screens replace the active MDI child, and
' others open as modal dialogs that are disposed on return.
Imports System.Threading
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports System.Runtime.Serialization.Formatters.Binary



Imports Ionic.Zip
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Imports CrystalDecisions.Shared.ParameterField
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports Microsoft.Office.Interop

Partial Public Class MDIParentmain
    Inherits System.Windows.Forms.Form

    Public Shared DBConnStatus As Boolean = False
    ''' <summary>
    ''' Created once for the class and shared by every instance, so whatever data it holds outlives
    ''' any single form.
    ''' </summary>
    Public Shared dsDv As New dsDevice
    Public Shared SyncEnable As Boolean = False

    Private Sub MDIParentmain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' When OpenApplication is 9999999 the whole block is skipped and e.Cancel is left as
            ' it came, so the window closes without a prompt or any of the cleanup below.
            If OpenApplication <> 9999999 Then
                If MessageBox.Show("Close software?", HeaderMsg, MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    ' Each child raises its own closing events here; a child that cancels stays
                    ' open, but the loop goes on to the rest.
                    For Each ChildForm As Form In Me.MdiChildren
                        ChildForm.Close()

                    Next
                    NotifyIcon2.Dispose()
                    ' Every visible process with this name is killed. If Kill throws, for example
                    ' on denied access, the outer catch swallows it, so StartTrick is not cleared
                    ' and the remaining processes are not killed.
                    Dim processes As Process() = Process.GetProcessesByName("PremiumTime")
                    For Each p As Process In processes
                        p.Kill()
                    Next
                    StartTrick = False
                    e.Cancel = False

                Else
                    ' Answering No keeps the application open.
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub


    Private Sub TreeView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeView1.DoubleClick
        Try
            ' With no node selected, SelectedNode is Nothing and reading Name throws; the outer
            ' catch swallows that. Names not listed below do nothing.
            Select Case TreeView1.SelectedNode.Name
                Case "M3"
                    Try
                        ' ActiveMdiChild is Nothing when no child is open; the resulting exception
                        ' is swallowed so the new form still opens. This replaces the current
                        ' child rather than stacking another.
                        ActiveMdiChild.Close()
                    Catch ex As Exception

                    End Try
                    Try
                        Dim frm As New frm_employee()
                        frm.MdiParent = Me
                        frm.Show()
                    Catch ex As Exception
                        ' M3 is the only branch that reports a failure to the user; C8 opens the
                        ' same form silently.
                        MessageBox.Show(ex.Message, HeaderMsg)
                    End Try

                Case "A1"
                    Try
                        ' ShowDialog does not dispose the form when it closes, so Using releases
                        ' it once the dialog returns.
                        Using frns As New Gardezo_nonatt
                            frns.ShowDialog()
                        End Using

                    Catch ex As Exception

                    End Try
                Case "A2"
                    Try
                        ActiveMdiChild.Close()
                    Catch ex As Exception

                    End Try
                    Try
                        ' A2 hosts frm_Vocation as an MDI child, while C4 below shows the same
                        ' class as a modal dialog.
                        Dim frm As New frm_Vocation()
                        frm.MdiParent = Me
                        frm.Show()
                    Catch ex As Exception

                    End Try
                Case "B1"
                    Try
                        Using frm1 As New Gardezo_Table
                            frm1.ShowDialog()
                        End Using
                    Catch ex As Exception

                    End Try
                Case "B2"
                    Try
                        Using frm2 As New frm_Table
                            frm2.ShowDialog()
                        End Using
                    Catch ex As Exception

                    End Try
                Case "B3"

                    Try
                        ActiveMdiChild.Close()
                    Catch ex As Exception

                    End Try
                    Try
                        Dim frm As New frm_employeeTable()
                        frm.MdiParent = Me
                        frm.Show()
                    Catch ex As Exception

                    End Try

                Case "C1"
                    Try
                        Using frmc As New Gardezo_Company
                            frmc.ShowDialog()
                        End Using
                    Catch ex As Exception

                    End Try
                Case "C2"
                    Try
                        ActiveMdiChild.Close()
                    Catch ex As Exception

                    End Try
                    Try
                        Dim frm As New Gardezo_EmployeetoDept()
                        frm.MdiParent = Me
                        frm.Show()
                    Catch ex As Exception

                    End Try

                Case "C6"
                    Try
                        Using frm As New Gardezo_Vacation()
                            frm.ShowDialog()
                        End Using
                    Catch ex As Exception

                    End Try
                Case "C3"


                    Try
                        Using frm As New Gardezo_authen
                            frm.ShowDialog()
                        End Using
                    Catch ex As Exception

                    End Try
                Case "C4"
                    Try
                        Using frm As New frm_Vocation
                            frm.ShowDialog()
                        End Using
                    Catch ex As Exception

                    End Try

                Case "C7"
                    Try
                        ActiveMdiChild.Close()
                    Catch ex As Exception

                    End Try
                    Try
                        Dim frmlayday As New Gardezo_holidays()
                        frmlayday.MdiParent = Me
                        frmlayday.Show()
                    Catch ex As Exception

                    End Try
                Case "C8"


                    Try
                        ActiveMdiChild.Close()
                    Catch ex As Exception

                    End Try
                    Try
                        Dim frm As New frm_employee()
                        frm.MdiParent = Me
                        frm.Show()
                    Catch ex As Exception

                    End Try

                Case "C9"
                    Dim fromd As New gardezo_DB
                    ' This uses the default instance of gardezo_DB. This branch has no inner Try, so
                    ' an error here falls through to the outer catch.
                    If gardezo_DB.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        ' Both shared flags are set before the children close and Load runs again,
                        ' so that code sees the new values.
                        StartTrick = False
                        FlagChangLanguage = True
                        For Each ChildForm As Form In Me.MdiChildren
                            ChildForm.Close()
                        Next
                        ' Load is called directly with Nothing for sender and e, so it must not
                        ' depend on either argument.
                        Call MDIParentmain_Load(Nothing, Nothing)

                    End If

                Case "C10"

                    Using fromd As New Gardezo_method
                        ' Here the Try sits inside Using, so the dialog is disposed even when
                        ' ShowDialog throws. An exception from the constructor still escapes to
                        ' the outer catch.
                        Try
                            fromd.ShowDialog()
                        Catch ex As Exception

                        End Try
                    End Using
                Case "R1"
                    Using fromd As New pupup_reportofDay()
                        Try
                            fromd.ShowDialog()
                        Catch ex As Exception

                        End Try
                    End Using

            End Select
        Catch ex As Exception

        End Try


    End Sub




End Class
