' Stands for the report viewer control of Crystal Reports (assembly CrystalDecisions.Windows.Forms):
' designer part of the stand-in control.
Namespace Global.CrystalDecisions.Windows.Forms

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class CrystalReportViewer
        Inherits System.Windows.Forms.UserControl

        'UserControl overrides dispose to clean up the component list.
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            Try
                If disposing AndAlso components IsNot Nothing Then
                    components.Dispose()
                End If
            Finally
                MyBase.Dispose(disposing)
            End Try
        End Sub

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.lblReport = New System.Windows.Forms.Label()
            Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
            Me.dgvRows = New System.Windows.Forms.DataGridView()
            Me.dgvParameters = New System.Windows.Forms.DataGridView()
            Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
            Me.colValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
            Me.SplitContainer1.Panel1.SuspendLayout()
            Me.SplitContainer1.Panel2.SuspendLayout()
            Me.SplitContainer1.SuspendLayout()
            CType(Me.dgvRows, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.dgvParameters, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'lblReport
            '
            Me.lblReport.Dock = System.Windows.Forms.DockStyle.Top
            Me.lblReport.Location = New System.Drawing.Point(0, 0)
            Me.lblReport.Name = "lblReport"
            Me.lblReport.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
            Me.lblReport.Size = New System.Drawing.Size(600, 28)
            Me.lblReport.TabIndex = 0
            Me.lblReport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            '
            'SplitContainer1
            '
            Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
            Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
            Me.SplitContainer1.Location = New System.Drawing.Point(0, 28)
            Me.SplitContainer1.Name = "SplitContainer1"
            '
            'SplitContainer1.Panel1
            '
            Me.SplitContainer1.Panel1.Controls.Add(Me.dgvRows)
            '
            'SplitContainer1.Panel2
            '
            Me.SplitContainer1.Panel2.Controls.Add(Me.dgvParameters)
            Me.SplitContainer1.Size = New System.Drawing.Size(600, 372)
            Me.SplitContainer1.SplitterDistance = 370
            Me.SplitContainer1.TabIndex = 1
            '
            'dgvRows
            '
            Me.dgvRows.AllowUserToAddRows = False
            Me.dgvRows.AllowUserToDeleteRows = False
            Me.dgvRows.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
            Me.dgvRows.Dock = System.Windows.Forms.DockStyle.Fill
            Me.dgvRows.Location = New System.Drawing.Point(0, 0)
            Me.dgvRows.Name = "dgvRows"
            Me.dgvRows.ReadOnly = True
            Me.dgvRows.Size = New System.Drawing.Size(370, 372)
            Me.dgvRows.TabIndex = 0
            '
            'dgvParameters
            '
            Me.dgvParameters.AllowUserToAddRows = False
            Me.dgvParameters.AllowUserToDeleteRows = False
            Me.dgvParameters.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
            Me.dgvParameters.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colName, Me.colValue})
            Me.dgvParameters.Dock = System.Windows.Forms.DockStyle.Fill
            Me.dgvParameters.Location = New System.Drawing.Point(0, 0)
            Me.dgvParameters.Name = "dgvParameters"
            Me.dgvParameters.ReadOnly = True
            Me.dgvParameters.RowHeadersVisible = False
            Me.dgvParameters.Size = New System.Drawing.Size(226, 372)
            Me.dgvParameters.TabIndex = 0
            '
            'colName
            '
            Me.colName.HeaderText = "Parameter"
            Me.colName.Name = "colName"
            Me.colName.ReadOnly = True
            '
            'colValue
            '
            Me.colValue.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
            Me.colValue.HeaderText = "Value"
            Me.colValue.Name = "colValue"
            Me.colValue.ReadOnly = True
            '
            'CrystalReportViewer
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.Controls.Add(Me.SplitContainer1)
            Me.Controls.Add(Me.lblReport)
            Me.Name = "CrystalReportViewer"
            Me.Size = New System.Drawing.Size(600, 400)
            Me.SplitContainer1.Panel1.ResumeLayout(False)
            Me.SplitContainer1.Panel2.ResumeLayout(False)
            Me.SplitContainer1.ResumeLayout(False)
            CType(Me.dgvRows, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.dgvParameters, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub
        Friend WithEvents lblReport As System.Windows.Forms.Label
        Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
        Friend WithEvents dgvRows As System.Windows.Forms.DataGridView
        Friend WithEvents dgvParameters As System.Windows.Forms.DataGridView
        Friend WithEvents colName As System.Windows.Forms.DataGridViewTextBoxColumn
        Friend WithEvents colValue As System.Windows.Forms.DataGridViewTextBoxColumn

    End Class

End Namespace
