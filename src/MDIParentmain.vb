' Partial half of the MDI parent window. The constructor runs InitializeComponent, and Dispose
' releases the component container before the base form. It also declares the menu, toolbar, tree,
' progress and timer controls; wraps the Win32 EnableWindow call so a Control can be passed; and
' holds shared time data plus thread fields and a wait event.
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.Management

Imports System.Threading.Thread
Imports System.Globalization.CultureInfo
Imports Newtonsoft.Json
Imports System.Collections.Generic
Imports System.ComponentModel
Imports PremiumTime.ClassReport

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MDIParentmain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The WithEvents control fields below stay Nothing until InitializeComponent assigns them, so
    ''' nothing should touch them before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if disposing the container throws.
        Try
            ' The container is disposed only on an explicit Dispose (disposing True), not from the
            ' finalizer, and only if one was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents ToolStripDropDownButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ActiveSQLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton

Dim Chkupdate As Boolean = False

    ''' <summary>
    ''' SetLastError lets Marshal.GetLastWin32Error report a failure; the native result is nonzero
    ''' when the window had been disabled before the call.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="EnableWindow", SetLastError:=True, CharSet:=CharSet.Auto)> _
Private Shared Function NativeEnableWindow( _
       ByVal hwnd As IntPtr, _
       ByVal fEnable As Boolean _
) As Integer
    End Function

    ''' <summary>
    ''' Reading Handle creates the control's window if it does not exist yet; the Integer result is
    ''' widened to Long.
    ''' </summary>
    Private Shared Function EnableWindow( _
       ByVal hwnd As System.Windows.Forms.Control, _
       ByVal fEnable As Boolean _
) As Long
        Return NativeEnableWindow(hwnd.Handle, fEnable)
    End Function

    ''' <summary>
    ''' Typed Object, so it holds a boxed Boolean True and comparisons on it are late-bound.
    ''' </summary>
    Dim StartTrick As Object = True


    ''' <summary>
    ''' Shared, so every instance sees the same values; SyncTime is DateTime.MinValue until
    ''' assigned.
    ''' </summary>
    Public Shared dtTimeLoad As DataTable
    Public Shared SyncTime As DateTime
    Public Shared SyncDay As String

    ''''autosycn
    Private AutoDownThread As Threading.Thread
    Private AutoDownTrick As Threading.Thread
    Private AutoSyncThread As Threading.Thread
    ''' <summary>
    ''' Starts unsignaled, so WaitOne blocks until Set; each Set releases one waiter and then resets
    ''' itself.
    ''' </summary>
    Private _WaitHandle_FirstThreadDone As New Threading.AutoResetEvent(False)

End Class
