' Declares the main window's controls and its working state. The buttons, tool strip items, tabs,
' lists and input boxes are WithEvents fields, so a method with a Handles clause naming one of
' them receives that control's events. The fields after them hold a handle index, photo bytes,
' three thread references, two dates, a shared table, size constants and device settings. The
' Excel and Word aliases let code name those Office interop types with a short prefix. Nothing
' here assigns these fields, so each starts at its type's default value.
Imports System.Threading
Imports Excel = Microsoft.Office.Interop.Excel
Imports Word = Microsoft.Office.Interop.Word


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a different control to a WithEvents field moves every Handles-based handler to the
    ''' new instance and detaches it from the old one.
    ''' </summary>
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents nameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' A NumericUpDown, so its number comes from Value, a Decimal kept between Minimum and Maximum,
    ''' and needs converting where an Integer is expected.
    ''' </summary>
    Friend WithEvents dinTextBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btcancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents btDeletemachine As System.Windows.Forms.ToolStripButton
    Friend WithEvents stopmoniter As System.Windows.Forms.ToolStripButton
    Friend WithEvents btdownloadReccord As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CurrentMachineToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllMachinesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CurrentMachineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllMachineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btselects As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitContainer4 As System.Windows.Forms.SplitContainer
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer5 As System.Windows.Forms.SplitContainer
    Friend WithEvents CheckedListBox2 As System.Windows.Forms.CheckedListBox
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripTextBox3 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' Also a NumericUpDown, so its Value is a Decimal limited by Minimum and Maximum, the same as
    ''' dinTextBox.
    ''' </summary>
    Friend WithEvents txtid As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer6 As System.Windows.Forms.SplitContainer
    Friend WithEvents imagesLarge As System.Windows.Forms.ImageList
    Friend WithEvents btdownload As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btEditmachine As System.Windows.Forms.ToolStripButton
    Friend WithEvents btAddmachine As System.Windows.Forms.ToolStripButton
    Friend WithEvents columnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btfUSB As System.Windows.Forms.ToolStripButton
    Friend WithEvents button20 As System.Windows.Forms.Button
    Friend WithEvents textBox2 As System.Windows.Forms.TextBox
    Friend WithEvents columnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents Label36 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Label, so it only shows a value and cannot take typed input.
    ''' </summary>
    Friend WithEvents txtNumPalm As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label

    ''' <summary>
    ''' Public and constant, so other code can read it as frm_Main.RUN_SUCCESS without an instance
    ''' of the form.
    ''' </summary>
    Public Const RUN_SUCCESS As Integer = 1
    ''' <summary>
    ''' A Dim field at class level is Private, and an Integer field starts at 0.
    ''' </summary>
    Dim mnCommHandleIndex As Integer
    ''' <summary>
    ''' Nothing until an array is assigned, so reading its Length before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Dim mbytPhotoImage() As Byte
    ''' <summary>
    ''' Each of the three thread fields is Nothing until a Thread is assigned, so calling IsAlive or
    ''' Join on one before that throws.
    ''' </summary>
    Private T As Threading.Thread
    Private AutoDownThread As Threading.Thread
    Private AutoDownTrick As Threading.Thread
    Dim StringConnection() As String
    Dim Serie As String
    ''' <summary>
    ''' Both Date fields start at Date.MinValue until assigned.
    ''' </summary>
    Dim FStart As Date
    Dim FStop As Date
    ''' <summary>
    ''' Shared, so every frm_Main instance sees one DataTable, and code can reach it without an
    ''' instance. It is Nothing until assigned.
    ''' </summary>
    Public Shared dtTimeLoad As DataTable
    ''' <summary>
    ''' These three size values are Short constants fixed at compile time, so they can serve as
    ''' array bounds.
    ''' </summary>
    Private Const DATASIZE As Short = 354
    Private Const DATASIZE_FACE As Short = 6917
    Private Const NAMESIZE As Short = 54
    ''' <summary>
    ''' Public but not Shared, so each form instance has its own flag, which starts as False.
    ''' </summary>
    Public gGetState As Boolean
    Private glngEnrollPData As Integer
    ''' <summary>
    ''' Each of these four Integer fields starts at 0 until assigned.
    ''' </summary>
    Private mMachineNumber As Integer
    Private mDeviceKind As Integer
    Private mDeviceVer As Integer
    Private mConvKind As Integer

#Region "Initial data"
#End Region

End Class
