<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Gardezo_Company
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.lblCOMNAMETH = New System.Windows.Forms.Label
        Me.txtCOMNAMETH = New System.Windows.Forms.TextBox
        Me.lblCOMNAMEEN = New System.Windows.Forms.Label
        Me.txtCOMNAMEEN = New System.Windows.Forms.TextBox
        Me.lblADDRESSTH1 = New System.Windows.Forms.Label
        Me.txtADDRESSTH1 = New System.Windows.Forms.TextBox
        Me.lblADDRESSTH2 = New System.Windows.Forms.Label
        Me.txtADDRESSTH2 = New System.Windows.Forms.TextBox
        Me.lblPROVICETH = New System.Windows.Forms.Label
        Me.txtPROVICETH = New System.Windows.Forms.TextBox
        Me.lblZIPCODETH = New System.Windows.Forms.Label
        Me.txtZIPCODETH = New System.Windows.Forms.TextBox
        Me.lblPHONE = New System.Windows.Forms.Label
        Me.txtPHONE = New System.Windows.Forms.TextBox
        Me.lblFAX = New System.Windows.Forms.Label
        Me.txtFAX = New System.Windows.Forms.TextBox
        Me.lblCODENUMBER = New System.Windows.Forms.Label
        Me.txtCODENUMBER = New System.Windows.Forms.TextBox
        Me.lblCODETAX = New System.Windows.Forms.Label
        Me.txtCODETAX = New System.Windows.Forms.TextBox
        Me.lblCODESOCIAL = New System.Windows.Forms.Label
        Me.txtCODESOCIAL = New System.Windows.Forms.TextBox
        Me.lblCODEBANK = New System.Windows.Forms.Label
        Me.txtCODEBANK = New System.Windows.Forms.TextBox
        Me.T1 = New System.Windows.Forms.DataGridView
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.btadd = New System.Windows.Forms.ToolStripButton
        Me.btedit = New System.Windows.Forms.ToolStripButton
        Me.btdelete = New System.Windows.Forms.ToolStripButton
        Me.btaccept = New System.Windows.Forms.ToolStripButton
        Me.btcancel = New System.Windows.Forms.ToolStripButton
        CType(Me.T1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'T1
        '
        Me.T1.AllowUserToAddRows = False
        Me.T1.AllowUserToDeleteRows = False
        Me.T1.AllowUserToResizeRows = False
        Me.T1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.T1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.T1.BackgroundColor = System.Drawing.Color.White
        Me.T1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.T1.Location = New System.Drawing.Point(0, 185)
        Me.T1.MultiSelect = False
        Me.T1.Name = "T1"
        Me.T1.ReadOnly = True
        Me.T1.RowHeadersVisible = False
        Me.T1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.T1.Size = New System.Drawing.Size(608, 235)
        Me.T1.TabIndex = 30
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btadd, Me.btedit, Me.btdelete, Me.btaccept, Me.btcancel})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip2.Size = New System.Drawing.Size(608, 25)
        Me.ToolStrip2.TabIndex = 0
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'btadd
        '
        Me.btadd.Name = "btadd"
        Me.btadd.Size = New System.Drawing.Size(33, 22)
        Me.btadd.Text = "Add"
        '
        'btedit
        '
        Me.btedit.Name = "btedit"
        Me.btedit.Size = New System.Drawing.Size(31, 22)
        Me.btedit.Text = "Edit"
        '
        'btdelete
        '
        Me.btdelete.Name = "btdelete"
        Me.btdelete.Size = New System.Drawing.Size(42, 22)
        Me.btdelete.Text = "Delete"
        '
        'btaccept
        '
        Me.btaccept.Name = "btaccept"
        Me.btaccept.Size = New System.Drawing.Size(35, 22)
        Me.btaccept.Text = "Save"
        '
        'btcancel
        '
        Me.btcancel.Name = "btcancel"
        Me.btcancel.Size = New System.Drawing.Size(43, 22)
        Me.btcancel.Text = "Cancel"
        '
        'lblCOMNAMETH
        '
        Me.lblCOMNAMETH.AutoSize = True
        Me.lblCOMNAMETH.ForeColor = System.Drawing.Color.Blue
        Me.lblCOMNAMETH.Location = New System.Drawing.Point(12, 38)
        Me.lblCOMNAMETH.Name = "lblCOMNAMETH"
        Me.lblCOMNAMETH.Size = New System.Drawing.Size(100, 13)
        Me.lblCOMNAMETH.TabIndex = 1
        Me.lblCOMNAMETH.Text = "Company name"
        '
        'txtCOMNAMETH
        '
        Me.txtCOMNAMETH.Location = New System.Drawing.Point(118, 35)
        Me.txtCOMNAMETH.MaxLength = 50
        Me.txtCOMNAMETH.Name = "txtCOMNAMETH"
        Me.txtCOMNAMETH.Size = New System.Drawing.Size(180, 21)
        Me.txtCOMNAMETH.TabIndex = 2
        '
        'lblCOMNAMEEN
        '
        Me.lblCOMNAMEEN.AutoSize = True
        Me.lblCOMNAMEEN.ForeColor = System.Drawing.Color.Blue
        Me.lblCOMNAMEEN.Location = New System.Drawing.Point(12, 62)
        Me.lblCOMNAMEEN.Name = "lblCOMNAMEEN"
        Me.lblCOMNAMEEN.Size = New System.Drawing.Size(100, 13)
        Me.lblCOMNAMEEN.TabIndex = 3
        Me.lblCOMNAMEEN.Text = "Name (English)"
        '
        'txtCOMNAMEEN
        '
        Me.txtCOMNAMEEN.Location = New System.Drawing.Point(118, 59)
        Me.txtCOMNAMEEN.MaxLength = 50
        Me.txtCOMNAMEEN.Name = "txtCOMNAMEEN"
        Me.txtCOMNAMEEN.Size = New System.Drawing.Size(180, 21)
        Me.txtCOMNAMEEN.TabIndex = 4
        '
        'lblADDRESSTH1
        '
        Me.lblADDRESSTH1.AutoSize = True
        Me.lblADDRESSTH1.ForeColor = System.Drawing.Color.Blue
        Me.lblADDRESSTH1.Location = New System.Drawing.Point(12, 86)
        Me.lblADDRESSTH1.Name = "lblADDRESSTH1"
        Me.lblADDRESSTH1.Size = New System.Drawing.Size(100, 13)
        Me.lblADDRESSTH1.TabIndex = 5
        Me.lblADDRESSTH1.Text = "Address 1"
        '
        'txtADDRESSTH1
        '
        Me.txtADDRESSTH1.Location = New System.Drawing.Point(118, 83)
        Me.txtADDRESSTH1.MaxLength = 50
        Me.txtADDRESSTH1.Name = "txtADDRESSTH1"
        Me.txtADDRESSTH1.Size = New System.Drawing.Size(180, 21)
        Me.txtADDRESSTH1.TabIndex = 6
        '
        'lblADDRESSTH2
        '
        Me.lblADDRESSTH2.AutoSize = True
        Me.lblADDRESSTH2.ForeColor = System.Drawing.Color.Blue
        Me.lblADDRESSTH2.Location = New System.Drawing.Point(12, 110)
        Me.lblADDRESSTH2.Name = "lblADDRESSTH2"
        Me.lblADDRESSTH2.Size = New System.Drawing.Size(100, 13)
        Me.lblADDRESSTH2.TabIndex = 7
        Me.lblADDRESSTH2.Text = "Address 2"
        '
        'txtADDRESSTH2
        '
        Me.txtADDRESSTH2.Location = New System.Drawing.Point(118, 107)
        Me.txtADDRESSTH2.MaxLength = 50
        Me.txtADDRESSTH2.Name = "txtADDRESSTH2"
        Me.txtADDRESSTH2.Size = New System.Drawing.Size(180, 21)
        Me.txtADDRESSTH2.TabIndex = 8
        '
        'lblPROVICETH
        '
        Me.lblPROVICETH.AutoSize = True
        Me.lblPROVICETH.ForeColor = System.Drawing.Color.Blue
        Me.lblPROVICETH.Location = New System.Drawing.Point(12, 134)
        Me.lblPROVICETH.Name = "lblPROVICETH"
        Me.lblPROVICETH.Size = New System.Drawing.Size(100, 13)
        Me.lblPROVICETH.TabIndex = 9
        Me.lblPROVICETH.Text = "Province"
        '
        'txtPROVICETH
        '
        Me.txtPROVICETH.Location = New System.Drawing.Point(118, 131)
        Me.txtPROVICETH.MaxLength = 50
        Me.txtPROVICETH.Name = "txtPROVICETH"
        Me.txtPROVICETH.Size = New System.Drawing.Size(180, 21)
        Me.txtPROVICETH.TabIndex = 10
        '
        'lblZIPCODETH
        '
        Me.lblZIPCODETH.AutoSize = True
        Me.lblZIPCODETH.ForeColor = System.Drawing.Color.Blue
        Me.lblZIPCODETH.Location = New System.Drawing.Point(12, 158)
        Me.lblZIPCODETH.Name = "lblZIPCODETH"
        Me.lblZIPCODETH.Size = New System.Drawing.Size(100, 13)
        Me.lblZIPCODETH.TabIndex = 11
        Me.lblZIPCODETH.Text = "ZIP code"
        '
        'txtZIPCODETH
        '
        Me.txtZIPCODETH.Location = New System.Drawing.Point(118, 155)
        Me.txtZIPCODETH.MaxLength = 50
        Me.txtZIPCODETH.Name = "txtZIPCODETH"
        Me.txtZIPCODETH.Size = New System.Drawing.Size(180, 21)
        Me.txtZIPCODETH.TabIndex = 12
        '
        'lblPHONE
        '
        Me.lblPHONE.AutoSize = True
        Me.lblPHONE.ForeColor = System.Drawing.Color.Blue
        Me.lblPHONE.Location = New System.Drawing.Point(310, 38)
        Me.lblPHONE.Name = "lblPHONE"
        Me.lblPHONE.Size = New System.Drawing.Size(100, 13)
        Me.lblPHONE.TabIndex = 13
        Me.lblPHONE.Text = "Phone"
        '
        'txtPHONE
        '
        Me.txtPHONE.Location = New System.Drawing.Point(416, 35)
        Me.txtPHONE.MaxLength = 50
        Me.txtPHONE.Name = "txtPHONE"
        Me.txtPHONE.Size = New System.Drawing.Size(180, 21)
        Me.txtPHONE.TabIndex = 14
        '
        'lblFAX
        '
        Me.lblFAX.AutoSize = True
        Me.lblFAX.ForeColor = System.Drawing.Color.Blue
        Me.lblFAX.Location = New System.Drawing.Point(310, 62)
        Me.lblFAX.Name = "lblFAX"
        Me.lblFAX.Size = New System.Drawing.Size(100, 13)
        Me.lblFAX.TabIndex = 15
        Me.lblFAX.Text = "Fax"
        '
        'txtFAX
        '
        Me.txtFAX.Location = New System.Drawing.Point(416, 59)
        Me.txtFAX.MaxLength = 50
        Me.txtFAX.Name = "txtFAX"
        Me.txtFAX.Size = New System.Drawing.Size(180, 21)
        Me.txtFAX.TabIndex = 16
        '
        'lblCODENUMBER
        '
        Me.lblCODENUMBER.AutoSize = True
        Me.lblCODENUMBER.ForeColor = System.Drawing.Color.Blue
        Me.lblCODENUMBER.Location = New System.Drawing.Point(310, 86)
        Me.lblCODENUMBER.Name = "lblCODENUMBER"
        Me.lblCODENUMBER.Size = New System.Drawing.Size(100, 13)
        Me.lblCODENUMBER.TabIndex = 17
        Me.lblCODENUMBER.Text = "Company number"
        '
        'txtCODENUMBER
        '
        Me.txtCODENUMBER.Location = New System.Drawing.Point(416, 83)
        Me.txtCODENUMBER.MaxLength = 50
        Me.txtCODENUMBER.Name = "txtCODENUMBER"
        Me.txtCODENUMBER.Size = New System.Drawing.Size(180, 21)
        Me.txtCODENUMBER.TabIndex = 18
        '
        'lblCODETAX
        '
        Me.lblCODETAX.AutoSize = True
        Me.lblCODETAX.ForeColor = System.Drawing.Color.Blue
        Me.lblCODETAX.Location = New System.Drawing.Point(310, 110)
        Me.lblCODETAX.Name = "lblCODETAX"
        Me.lblCODETAX.Size = New System.Drawing.Size(100, 13)
        Me.lblCODETAX.TabIndex = 19
        Me.lblCODETAX.Text = "Tax ID"
        '
        'txtCODETAX
        '
        Me.txtCODETAX.Location = New System.Drawing.Point(416, 107)
        Me.txtCODETAX.MaxLength = 50
        Me.txtCODETAX.Name = "txtCODETAX"
        Me.txtCODETAX.Size = New System.Drawing.Size(180, 21)
        Me.txtCODETAX.TabIndex = 20
        '
        'lblCODESOCIAL
        '
        Me.lblCODESOCIAL.AutoSize = True
        Me.lblCODESOCIAL.ForeColor = System.Drawing.Color.Blue
        Me.lblCODESOCIAL.Location = New System.Drawing.Point(310, 134)
        Me.lblCODESOCIAL.Name = "lblCODESOCIAL"
        Me.lblCODESOCIAL.Size = New System.Drawing.Size(100, 13)
        Me.lblCODESOCIAL.TabIndex = 21
        Me.lblCODESOCIAL.Text = "Social security ID"
        '
        'txtCODESOCIAL
        '
        Me.txtCODESOCIAL.Location = New System.Drawing.Point(416, 131)
        Me.txtCODESOCIAL.MaxLength = 50
        Me.txtCODESOCIAL.Name = "txtCODESOCIAL"
        Me.txtCODESOCIAL.Size = New System.Drawing.Size(180, 21)
        Me.txtCODESOCIAL.TabIndex = 22
        '
        'lblCODEBANK
        '
        Me.lblCODEBANK.AutoSize = True
        Me.lblCODEBANK.ForeColor = System.Drawing.Color.Blue
        Me.lblCODEBANK.Location = New System.Drawing.Point(310, 158)
        Me.lblCODEBANK.Name = "lblCODEBANK"
        Me.lblCODEBANK.Size = New System.Drawing.Size(100, 13)
        Me.lblCODEBANK.TabIndex = 23
        Me.lblCODEBANK.Text = "Bank account"
        '
        'txtCODEBANK
        '
        Me.txtCODEBANK.Location = New System.Drawing.Point(416, 155)
        Me.txtCODEBANK.MaxLength = 50
        Me.txtCODEBANK.Name = "txtCODEBANK"
        Me.txtCODEBANK.Size = New System.Drawing.Size(180, 21)
        Me.txtCODEBANK.TabIndex = 24
        '
        'Gardezo_Company
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(608, 420)
        Me.Controls.Add(Me.txtCOMNAMETH)
        Me.Controls.Add(Me.lblCOMNAMETH)
        Me.Controls.Add(Me.txtCOMNAMEEN)
        Me.Controls.Add(Me.lblCOMNAMEEN)
        Me.Controls.Add(Me.txtADDRESSTH1)
        Me.Controls.Add(Me.lblADDRESSTH1)
        Me.Controls.Add(Me.txtADDRESSTH2)
        Me.Controls.Add(Me.lblADDRESSTH2)
        Me.Controls.Add(Me.txtPROVICETH)
        Me.Controls.Add(Me.lblPROVICETH)
        Me.Controls.Add(Me.txtZIPCODETH)
        Me.Controls.Add(Me.lblZIPCODETH)
        Me.Controls.Add(Me.txtPHONE)
        Me.Controls.Add(Me.lblPHONE)
        Me.Controls.Add(Me.txtFAX)
        Me.Controls.Add(Me.lblFAX)
        Me.Controls.Add(Me.txtCODENUMBER)
        Me.Controls.Add(Me.lblCODENUMBER)
        Me.Controls.Add(Me.txtCODETAX)
        Me.Controls.Add(Me.lblCODETAX)
        Me.Controls.Add(Me.txtCODESOCIAL)
        Me.Controls.Add(Me.lblCODESOCIAL)
        Me.Controls.Add(Me.txtCODEBANK)
        Me.Controls.Add(Me.lblCODEBANK)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.T1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Gardezo_Company"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Company"
        CType(Me.T1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents T1 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents btadd As System.Windows.Forms.ToolStripButton
    Friend WithEvents btedit As System.Windows.Forms.ToolStripButton
    Friend WithEvents btdelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents btaccept As System.Windows.Forms.ToolStripButton
    Friend WithEvents btcancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblCOMNAMETH As System.Windows.Forms.Label
    Friend WithEvents txtCOMNAMETH As System.Windows.Forms.TextBox
    Friend WithEvents lblCOMNAMEEN As System.Windows.Forms.Label
    Friend WithEvents txtCOMNAMEEN As System.Windows.Forms.TextBox
    Friend WithEvents lblADDRESSTH1 As System.Windows.Forms.Label
    Friend WithEvents txtADDRESSTH1 As System.Windows.Forms.TextBox
    Friend WithEvents lblADDRESSTH2 As System.Windows.Forms.Label
    Friend WithEvents txtADDRESSTH2 As System.Windows.Forms.TextBox
    Friend WithEvents lblPROVICETH As System.Windows.Forms.Label
    Friend WithEvents txtPROVICETH As System.Windows.Forms.TextBox
    Friend WithEvents lblZIPCODETH As System.Windows.Forms.Label
    Friend WithEvents txtZIPCODETH As System.Windows.Forms.TextBox
    Friend WithEvents lblPHONE As System.Windows.Forms.Label
    Friend WithEvents txtPHONE As System.Windows.Forms.TextBox
    Friend WithEvents lblFAX As System.Windows.Forms.Label
    Friend WithEvents txtFAX As System.Windows.Forms.TextBox
    Friend WithEvents lblCODENUMBER As System.Windows.Forms.Label
    Friend WithEvents txtCODENUMBER As System.Windows.Forms.TextBox
    Friend WithEvents lblCODETAX As System.Windows.Forms.Label
    Friend WithEvents txtCODETAX As System.Windows.Forms.TextBox
    Friend WithEvents lblCODESOCIAL As System.Windows.Forms.Label
    Friend WithEvents txtCODESOCIAL As System.Windows.Forms.TextBox
    Friend WithEvents lblCODEBANK As System.Windows.Forms.Label
    Friend WithEvents txtCODEBANK As System.Windows.Forms.TextBox
End Class
