' Column spacing settings for a text export form: radio buttons choose space, tab or symbol before
' a column, between columns, or after the last one. Each handler writes the choice into
' ColSpaceFormat at index SelectCol, loads that column's stored value into its text box, then
' redraws the preview through SampleText2. The last item of ListBox3 counts as the final column,
' so the "between" buttons write that column's back fields instead. While OPReadFormat is True,
' the handlers that check it do nothing.
Imports Microsoft.Win32
Imports System.Management

Partial Public Class Gardezo_exporttxt
    Inherits System.Windows.Forms.Form

    ' ---------------------------------------
    ' Declare variables, structures, arrays
    ' ---------------------------------------
#Region "COLUMN SPACE FORMAT"

#End Region


#Region "SAVE LOAD Registry (OLD)"

    ''' <summary>
    ''' Serializable bag of export options. All its public fields are persisted by the runtime's
    ''' serializers, so renaming or retyping one may stop data saved earlier from mapping back.
    ''' </summary>
    <Serializable()>
    Public Class Loan

        Public _Opentext As Boolean
        Public _Texport1 As Boolean
        Public _Texport2 As Boolean
        Public _Texport3 As Boolean
        Public _Texport4 As Boolean
        Public _Texport5 As Boolean
        Public _numformat As String
        Public _devformat As String
        Public _dateformat As String
        Public _extractdt As Boolean
        Public _date As String
        Public _time As String
        Public _Toption1 As Boolean
        Public _Toption2 As Boolean
        Public _Toption3 As Boolean
        Public _Toption4 As Boolean
        Public _frontsymbol As Boolean
        Public _frontsymbolvalue As String
        Public _midlesymbol As Boolean
        Public _midlesymbolvalue As String
        Public _symbol As Boolean
        Public _space As Boolean
        Public _backsymbol As Boolean
        Public _backsymbolvalue As String
        Public _listR1 As List(Of String)
        Public _listR2 As List(Of String)
        Public _listF1 As List(Of String)
        Public _listF2 As List(Of String)
        Public _listL1 As List(Of String)
        Public _listL2 As List(Of String)

    End Class

    <Serializable()>
    Public Class LoanCustom

        ''' <summary>
        ''' Each position (front, between, back) has a flag and two strings. The handlers below
        ''' store the kind ("Space", "Tab" or "Sym") in Para1 and the text box value in Para2.
        ''' </summary>
        <Serializable()>
        Public Structure ColSpaceProfile

            Public SpaceFront As Boolean
            Public SpaceFrontPara1 As String
            Public SpaceFrontPara2 As String

            Public SpaceBetween As Boolean
            Public SpaceBetweenPara1 As String
            Public SpaceBetweenPara2 As String

            Public SpaceBack As Boolean
            Public SpaceBackPara1 As String
            Public SpaceBackPara2 As String

        End Structure

    End Class

#End Region


    '------------
    'Custom Space
    '------------

#Region "CUSTOM FORMAT COLUMN SPACES"


    Private Sub RadioButton10_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdFSpace.CheckedChanged

        ' The empty Then branch means that setting these buttons while OPReadFormat is True leaves
        ' ColSpaceFormat and the preview untouched.
        If OPReadFormat Then
        Else
            If rdFSpace.Checked = True Then
                ' The stored value is written only when the selected column is not the last one.
                ' With three items, SelectCol 0 or 1 is updated and SelectCol 2 is skipped, but
                ' the preview still refreshes.
                If SelectCol <> ListBox3.Items.Count - 1 Then
                    If rdFSpace.Checked = True Then
                        ColSpaceFormat(SelectCol).SpaceFrontPara1 = "Space"
                        tbFvalue.Text = ColSpaceFormat(SelectCol).SpaceFrontPara2
                        tbFvalue.Enabled = True
                    End If
                End If

                SampleText2()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Tab takes no value, so the box is cleared and disabled. SpaceFrontPara2 is left as it was,
    ''' so choosing Space again shows the old value.
    ''' </summary>
    Private Sub RadioButton14_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdFTab.CheckedChanged

        If OPReadFormat Then
        Else
            If rdFTab.Checked = True Then
                If SelectCol <> ListBox3.Items.Count - 1 Then
                    If rdFTab.Checked = True Then
                        ColSpaceFormat(SelectCol).SpaceFrontPara1 = "Tab"
                        tbFvalue.Text = ""
                        tbFvalue.Enabled = False
                    End If
                End If
                SampleText2()
            End If

        End If
    End Sub

    Private Sub RadioButton11_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdBSym.CheckedChanged

        If OPReadFormat Then
        Else
            If rdBSym.Checked = True Then

                ' Nothing follows the last column, so for it the symbol choice goes to SpaceBack
                ' rather than SpaceBetween.
                If SelectCol <> ListBox3.Items.Count - 1 Then
                    If rdBSym.Checked = True Then
                        ColSpaceFormat(SelectCol).SpaceBetweenPara1 = "Sym"
                        tbBvalue.Enabled = True
                        tbBvalue.Text = ColSpaceFormat(SelectCol).SpaceBetweenPara2
                    End If

                Else
                    If rdBSym.Checked = True Then
                        ColSpaceFormat(SelectCol).SpaceBackPara1 = "Sym"
                        tbBvalue.Enabled = True
                        tbBvalue.Text = ColSpaceFormat(SelectCol).SpaceBackPara2
                    End If
                End If
                SampleText2()
            End If

        End If

    End Sub

    Private Sub RadioButton13_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdBTab.CheckedChanged

        If OPReadFormat Then
        Else
            If rdBTab.Checked = True Then
                ' Unlike its sibling handlers, this one also requires a non-empty list before
                ' taking the "between" branch. VB's And evaluates both operands either way.
                If ListBox3.Items.Count <> 0 And SelectCol <> ListBox3.Items.Count - 1 Then
                    If rdBTab.Checked = True Then
                        ColSpaceFormat(SelectCol).SpaceBetweenPara1 = "Tab"
                        tbBvalue.Text = ""
                        tbBvalue.Enabled = False
                    End If
                Else
                    If rdBTab.Checked = True Then
                        ColSpaceFormat(SelectCol).SpaceBackPara1 = "Tab"
                        tbBvalue.Text = ""
                        tbBvalue.Enabled = False
                    End If
                End If
                SampleText2()
            End If

        End If
    End Sub

    Private Sub RadioButton12_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdBSpace.CheckedChanged

        If OPReadFormat Then
        Else
            If rdBSpace.Checked = True Then

                If SelectCol <> ListBox3.Items.Count - 1 Then
                    If rdBSpace.Checked = True Then
                        ColSpaceFormat(SelectCol).SpaceBetweenPara1 = "Space"
                        tbBvalue.Text = ColSpaceFormat(SelectCol).SpaceBetweenPara2
                        tbBvalue.Enabled = True
                    End If
                Else
                    If rdBSpace.Checked = True Then ColSpaceFormat(SelectCol).SpaceBackPara1 = "Space"
                    tbBvalue.Text = ColSpaceFormat(SelectCol).SpaceBackPara2
                    tbBvalue.Enabled = True
                End If
                SampleText2()
            End If
        End If

    End Sub

    ''' <summary>
    ''' A refresh happens only when a button becomes checked. When a grouped button unchecks the
    ''' other one, the preview is redrawn once, not twice.
    ''' </summary>
    Private Sub RadioButton15_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton15.CheckedChanged
        If RadioButton15.Checked Then SampleText2()
    End Sub

    Private Sub RadioButton16_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton16.CheckedChanged
        If RadioButton16.Checked Then SampleText2()
    End Sub

    Private Sub TextBox7_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox7.TextChanged
        ' Any exception from SampleText2 is discarded, so text that makes the preview fail gives
        ' no message and the form keeps running.
        Try
            SampleText2()
        Catch ex As Exception
        End Try
    End Sub

#End Region


End Class
