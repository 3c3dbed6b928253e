' Holds the main form's shared state and its construction and disposal. The constructor builds the
' designer controls, and Dispose releases them before the base form cleans up.
Imports SBXPCLib.AxSBXPCLib
Imports System.Threading
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports System.Net.Sockets
Imports System.Collections.Generic
Imports Microsoft.Win32
Imports System.Management

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    Private Wait As New FunctionMain.ListItemWait
    ''' <summary>
    ''' Starts unsignaled, so a WaitOne call blocks until Set is called, and it resets itself after
    ''' releasing one waiter.
    ''' </summary>
    Private _WaitHandle_FirstThreadDone As New AutoResetEvent(False)
#Region "Declarations"
    Dim recordLog As List(Of String) = New List(Of String)
    Dim listEnroll As Dictionary(Of Long, SerieFunction.USERINFO) = New Dictionary(Of Long, SerieFunction.USERINFO)
    Dim ListSelectDV As List(Of String()) = New List(Of String())
    Dim statusConn = False, StartTrick = True, StartBrowser = False, SearchStatus As Boolean = False, SearchMember As Boolean = False, SearchUploadList As Boolean = False
#End Region

#Region "Khai báo biến"
    ''' <summary>
    ''' An upper bound of 6*1153-1 gives exactly 6918 elements, indexed 0 to 6917.
    ''' </summary>
    Dim gTemplngEnrollData(6 * 1153 - 1) As Integer
    ''' <summary>
    ''' VB bounds are inclusive, so this holds 34586 bytes.
    ''' </summary>
    Dim gbytEnrollData(34585) As Byte
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so base disposal still runs if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
