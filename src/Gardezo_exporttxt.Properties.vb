' Lets a caller hand this form a grid, the text for Txtdir and an index through write-only
' properties, and calls _SaveConfig whenever the form closes.
Imports System.Management
Imports System.Data.SqlClient
Partial Public Class Gardezo_exporttxt
    Inherits System.Windows.Forms.Form

    Private Shared AvailableColumns As New List(Of String)

    Public WriteOnly Property dgviewExport As DataGridView
        Set(ByVal value As DataGridView)
            dgv = value
        End Set
    End Property
    ''' <summary>
    ''' The value is written straight into the Txtdir text box.
    ''' </summary>
    Public WriteOnly Property Valuesql As String
        Set(ByVal value As String)
            Txtdir.Text = value
        End Set
    End Property
    Public WriteOnly Property _index As Integer
        Set(ByVal value As Integer)
            _td = value
        End Set
    End Property
    Private Sub Gardezo_exporttxt_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' The empty Catch drops any error from saving, so a failed save never stops the form
            ' from closing.
            _SaveConfig()
        Catch ex As Exception
        End Try
    End Sub
End Class
