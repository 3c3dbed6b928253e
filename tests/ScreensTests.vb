Imports System.Windows.Forms
Imports Xunit

<Collection("Program")>
Public Class ScreensTests
    ' Every screen of the main window's toolbar, menu and tree opens and shows its controls.
    <Fact>
    Public Sub EveryScreenOpensFromTheMainWindow()
        Program.Run(Sub()
                        Dim main = Program.Start()
                        Dim opened As New List(Of String)
                        ' Records a dialog's type name only when it has controls, then sets
                        ' DialogResult to Cancel, which ends its modal loop; one copy is queued
                        ' before each click, so each dialog that opens takes the next one.
                        Dim modal = New Action(Of Form)(Sub(f)
                                                            If f.Controls.Count > 0 Then opened.Add(f.GetType().Name)
                                                            f.DialogResult = DialogResult.Cancel
                                                        End Sub)
                        ' MDI children open without a modal loop, so the newest one, the last of
                        ' MdiChildren, is checked right after its click; Last throws if the click
                        ' opened none.
                        Dim child = Sub()
                                        Dim f = main.MdiChildren.Last()
                                        If f.Visible AndAlso f.Controls.Count > 0 Then opened.Add(f.GetType().Name)
                                    End Sub
                        For Each item As ToolStripItem In {main.ToolStripButton5, main.ToolStripButton6, main.ToolStripMenuItem2, main.ToolStripMenuItem3, main.btabout}
                            UI.Answer(modal)
                            item.PerformClick()
                        Next
                        For Each key In {"C1", "C6", "C9", "A1"}
                            UI.Answer(modal)
                            Program.OpenNode(key)
                        Next
                        ' These open MDI children, so no answer is queued for them.
                        For Each item As ToolStripItem In {main.ToolStripButton1, main.ToolStripButton3, main.ToolStripButton4, main.btemployee, main.ToolStripButton7, main.ToolStripMenuItem5}
                            item.PerformClick()
                            child()
                        Next
                        For Each key In {"C2", "C7", "A2"}
                            Program.OpenNode(key)
                            child()
                        Next
                        ' A screen opened from a child window; the others need data and open in their jobs' tests.
                        main.ToolStripButton1.PerformClick()
                        UI.Answer(modal)
                        ' frm_Main is the child the click above opened; its ToolStripButton10
                        ' opens a modal dialog, which takes the queued action.
                        Program.OpenForm(Of PremiumTime.frm_Main)().ToolStripButton10.PerformClick()
                        ' The order follows the loops: five toolbar and menu dialogs, four tree
                        ' dialogs, six child windows, three tree children, then the dialog opened
                        ' from frm_Main.
                        Assert.Equal({"pupup_reportofDay", "Gardezo_authen", "Gardezo_Table", "frm_Table", "Gardezo_about",
                                      "Gardezo_Company", "Gardezo_Vacation", "gardezo_DB", "Gardezo_nonatt",
                                      "frm_Main", "frm_ExportText", "frm_calculetor", "frm_employee", "Gardezo_USB", "frm_employeeTable",
                                      "Gardezo_EmployeetoDept", "Gardezo_holidays", "frm_Vocation", "gardezo_AutoDowload"}, opened)
                    End Sub)
    End Sub
End Class
