' Stands for the report viewer control of Crystal Reports (assembly CrystalDecisions.Windows.Forms).
' It does not lay out a report design: it shows what the report was given, the rows of its data
' table in a grid and, beside them, its parameter values and the text of its text objects.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine

Namespace Global.CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer

        Private _reportSource As Object

        Public Property ActiveViewIndex As Integer = -1
        Public Property DisplayGroupTree As Boolean = True
        Public Property SelectionFormula As String = ""
        Public Property ViewTimeSelectionFormula As String = ""
        Public Property ShowGroupTreeButton As Boolean = True
        Public Property ShowRefreshButton As Boolean = True
        Public Property ShowCloseButton As Boolean = True

        ''' <summary>
        ''' The report to show (a ReportDocument); setting it shows it at once.
        ''' </summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
        Public Property ReportSource() As Object
            Get
                Return _reportSource
            End Get
            Set(ByVal value As Object)
                _reportSource = value
                ShowReport()
            End Set
        End Property

        Private Sub ShowReport()
            lblReport.Text = ""
            dgvRows.DataSource = Nothing
            dgvParameters.Rows.Clear()

            Dim report As ReportDocument = TryCast(_reportSource, ReportDocument)
            If report Is Nothing Then
                Exit Sub
            End If

            lblReport.Text = report.ReportName
            dgvRows.DataSource = report.DataSource
            For Each field As CrystalDecisions.Shared.ParameterField In report.DataDefinition.ParameterFields.Items
                If field.Name <> "" Then
                    dgvParameters.Rows.Add(field.Name, Convert.ToString(field.CurrentValue))
                End If
            Next
            For Each obj As ReportObject In report.ReportDefinition.ReportObjects.Items
                Dim txt As TextObject = TryCast(obj, TextObject)
                If txt IsNot Nothing Then
                    dgvParameters.Rows.Add(txt.Name, txt.Text)
                End If
            Next
        End Sub

        ''' <summary>
        ''' A cell whose value the grid cannot show (a picture column holding bytes that are no
        ''' picture) stays blank instead of raising the grid's error dialog.
        ''' </summary>
        Private Sub dgvRows_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvRows.DataError
            e.ThrowException = False
        End Sub

    End Class

End Namespace
