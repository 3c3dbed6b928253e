' Declares the controls and working state of a Windows Forms window for exporting data as text.
' Its tab pages hold radio buttons, list boxes, text boxes and front and between/back separator
' options. Its fields keep output file names, export date and time strings, a worker thread with a
' flag, and ten column-space profiles. The constructor builds the controls, and Dispose releases
' the components container before the base form cleans up.
#Region " Imports "

Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Threading
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

#End Region
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Gardezo_exporttxt
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers attach to these controls through Handles clauses. Each one
    ''' stays Nothing until InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Txtdir As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtsendtext As System.Windows.Forms.Button
    Friend WithEvents btopen As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rdFTab As System.Windows.Forms.RadioButton
    Friend WithEvents ChkFront As System.Windows.Forms.CheckBox
    Friend WithEvents rdFSym As System.Windows.Forms.RadioButton
    Friend WithEvents rdFSpace As System.Windows.Forms.RadioButton
    Friend WithEvents tbFvalue As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdBTab As System.Windows.Forms.RadioButton
    Friend WithEvents ChkBetweenBack As System.Windows.Forms.CheckBox
    Friend WithEvents rdBSym As System.Windows.Forms.RadioButton
    Friend WithEvents rdBSpace As System.Windows.Forms.RadioButton
    Friend WithEvents tbBvalue As System.Windows.Forms.TextBox
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents RadioButton16 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents txtFdevice As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Despite its name, comboBox2 is a TextBox, so only TextBox members apply to it.
    ''' </summary>
    Friend WithEvents comboBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents btback2 As System.Windows.Forms.Button
    Friend WithEvents btback1 As System.Windows.Forms.Button
    Friend WithEvents btadd2 As System.Windows.Forms.Button
    Friend WithEvents btadd1 As System.Windows.Forms.Button
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl

    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' The table is created along with the form, so it starts out empty rather than Nothing.
    ''' </summary>
    Public table As New DataTable
    Public vDeviceEnable As Boolean
    Dim stda As String

    ''' <summary>
    ''' These file names carry no folder. If they are passed to file APIs as they are, they resolve
    ''' against the process's current directory.
    ''' </summary>
    Private FileName As String = "OutputSyn.bin"
    Private FileNameCustom As String = "OutputCol.bin"
    ''' <summary>
    ''' Because this is a Const, every instance shares the same name, while the two fields above can
    ''' change per instance.
    ''' </summary>
    Private Const filenameset As String = "Formatexport1.bin"

    Private basicFormat As New basicFormat
    Private newThread As Thread
    Private RsetThread As Boolean
    Private TestLoan As New Loan
    Private _td As Integer

    ''' <summary>
    ''' This is set once, when the form is created, and Date drops the time part. A form opened at
    ''' 23:59 keeps that day's date after midnight unless it is reassigned.
    ''' </summary>
    Private dateExport As Date = Now.Date

    ''' <summary>
    ''' The array is declared without a size, so it is Nothing until something assigns it.
    ''' </summary>
    Private FormatCustom() As String
    Private strTimeExport As String
    Private strDateExport As String

    Private dateFormat As String

    ''' <summary>
    ''' A VB array bound is an upper index, so this holds ten profiles, at indexes 0 through 9.
    ''' </summary>
    Private ColSpaceFormat(9) As LoanCustom.ColSpaceProfile

    Private SelectCol As Integer

    Private GPath As String

    Private OPReadFormat As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run before any control field is read, because until then those
    ''' fields are Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes MyBase.Dispose run even if components.Dispose throws.
        Try
            ' When disposing is False, the managed components are left alone and only the base
            ' cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
