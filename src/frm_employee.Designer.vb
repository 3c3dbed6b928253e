<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_employee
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
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.btadd = New System.Windows.Forms.ToolStripButton
        Me.btedit = New System.Windows.Forms.ToolStripButton
        Me.btdelete = New System.Windows.Forms.ToolStripButton
        Me.btaccept = New System.Windows.Forms.ToolStripButton
        Me.btcancel = New System.Windows.Forms.ToolStripButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblBadgenumber = New System.Windows.Forms.Label
        Me.txtBadgenumber = New System.Windows.Forms.TextBox
        Me.lblSSN = New System.Windows.Forms.Label
        Me.txtSSN = New System.Windows.Forms.TextBox
        Me.lblName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblGender = New System.Windows.Forms.Label
        Me.cbGender = New System.Windows.Forms.ComboBox
        Me.lblTITLE = New System.Windows.Forms.Label
        Me.txtTITLE = New System.Windows.Forms.TextBox
        Me.lblBIRTHDAY = New System.Windows.Forms.Label
        Me.dtpBIRTHDAY = New System.Windows.Forms.DateTimePicker
        Me.lblHIREDDAY = New System.Windows.Forms.Label
        Me.dtpHIREDDAY = New System.Windows.Forms.DateTimePicker
        Me.lblDEPT = New System.Windows.Forms.Label
        Me.cbDEPT = New System.Windows.Forms.ComboBox
        Me.lblCardNo = New System.Windows.Forms.Label
        Me.txtCardNo = New System.Windows.Forms.TextBox
        Me.lblOPHONE = New System.Windows.Forms.Label
        Me.txtOPHONE = New System.Windows.Forms.TextBox
        Me.lblFPHONE = New System.Windows.Forms.Label
        Me.txtFPHONE = New System.Windows.Forms.TextBox
        Me.lblPAGER = New System.Windows.Forms.Label
        Me.txtPAGER = New System.Windows.Forms.TextBox
        Me.lblstreet = New System.Windows.Forms.Label
        Me.txtstreet = New System.Windows.Forms.TextBox
        Me.lblCITY = New System.Windows.Forms.Label
        Me.txtCITY = New System.Windows.Forms.TextBox
        Me.lblSTATE = New System.Windows.Forms.Label
        Me.txtSTATE = New System.Windows.Forms.TextBox
        Me.lblZIP = New System.Windows.Forms.Label
        Me.txtZIP = New System.Windows.Forms.TextBox
        Me.lblMINZU = New System.Windows.Forms.Label
        Me.txtMINZU = New System.Windows.Forms.TextBox
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStrip2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TreeView1
        '
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Left
        Me.TreeView1.HideSelection = False
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(180, 500)
        Me.TreeView1.TabIndex = 0
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btadd, Me.btedit, Me.btdelete, Me.btaccept, Me.btcancel})
        Me.ToolStrip2.Location = New System.Drawing.Point(180, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip2.Size = New System.Drawing.Size(720, 25)
        Me.ToolStrip2.TabIndex = 1
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'btadd
        '
        Me.btadd.Name = "btadd"
        Me.btadd.Size = New System.Drawing.Size(26, 22)
        Me.btadd.Text = "Add"
        '
        'btedit
        '
        Me.btedit.Name = "btedit"
        Me.btedit.Size = New System.Drawing.Size(32, 22)
        Me.btedit.Text = "Edit"
        '
        'btdelete
        '
        Me.btdelete.Name = "btdelete"
        Me.btdelete.Size = New System.Drawing.Size(44, 22)
        Me.btdelete.Text = "Delete"
        '
        'btaccept
        '
        Me.btaccept.Name = "btaccept"
        Me.btaccept.Size = New System.Drawing.Size(32, 22)
        Me.btaccept.Text = "Save"
        '
        'btcancel
        '
        Me.btcancel.Name = "btcancel"
        Me.btcancel.Size = New System.Drawing.Size(44, 22)
        Me.btcancel.Text = "Cancel"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtBadgenumber)
        Me.Panel1.Controls.Add(Me.lblBadgenumber)
        Me.Panel1.Controls.Add(Me.txtSSN)
        Me.Panel1.Controls.Add(Me.lblSSN)
        Me.Panel1.Controls.Add(Me.txtName)
        Me.Panel1.Controls.Add(Me.lblName)
        Me.Panel1.Controls.Add(Me.cbGender)
        Me.Panel1.Controls.Add(Me.lblGender)
        Me.Panel1.Controls.Add(Me.txtTITLE)
        Me.Panel1.Controls.Add(Me.lblTITLE)
        Me.Panel1.Controls.Add(Me.dtpBIRTHDAY)
        Me.Panel1.Controls.Add(Me.lblBIRTHDAY)
        Me.Panel1.Controls.Add(Me.dtpHIREDDAY)
        Me.Panel1.Controls.Add(Me.lblHIREDDAY)
        Me.Panel1.Controls.Add(Me.cbDEPT)
        Me.Panel1.Controls.Add(Me.lblDEPT)
        Me.Panel1.Controls.Add(Me.txtCardNo)
        Me.Panel1.Controls.Add(Me.lblCardNo)
        Me.Panel1.Controls.Add(Me.txtOPHONE)
        Me.Panel1.Controls.Add(Me.lblOPHONE)
        Me.Panel1.Controls.Add(Me.txtFPHONE)
        Me.Panel1.Controls.Add(Me.lblFPHONE)
        Me.Panel1.Controls.Add(Me.txtPAGER)
        Me.Panel1.Controls.Add(Me.lblPAGER)
        Me.Panel1.Controls.Add(Me.txtstreet)
        Me.Panel1.Controls.Add(Me.lblstreet)
        Me.Panel1.Controls.Add(Me.txtCITY)
        Me.Panel1.Controls.Add(Me.lblCITY)
        Me.Panel1.Controls.Add(Me.txtSTATE)
        Me.Panel1.Controls.Add(Me.lblSTATE)
        Me.Panel1.Controls.Add(Me.txtZIP)
        Me.Panel1.Controls.Add(Me.lblZIP)
        Me.Panel1.Controls.Add(Me.txtMINZU)
        Me.Panel1.Controls.Add(Me.lblMINZU)
        Me.Panel1.AutoScroll = True
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(600, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(300, 475)
        Me.Panel1.TabIndex = 3
        '
        'lblBadgenumber
        '
        Me.lblBadgenumber.AutoSize = True
        Me.lblBadgenumber.ForeColor = System.Drawing.Color.Blue
        Me.lblBadgenumber.Location = New System.Drawing.Point(8, 11)
        Me.lblBadgenumber.Name = "lblBadgenumber"
        Me.lblBadgenumber.Size = New System.Drawing.Size(90, 13)
        Me.lblBadgenumber.TabIndex = 0
        Me.lblBadgenumber.Text = "ID"
        '
        'txtBadgenumber
        '
        Me.txtBadgenumber.Location = New System.Drawing.Point(104, 8)
        Me.txtBadgenumber.MaxLength = 50
        Me.txtBadgenumber.Name = "txtBadgenumber"
        Me.txtBadgenumber.Size = New System.Drawing.Size(190, 21)
        Me.txtBadgenumber.TabIndex = 1
        '
        'lblSSN
        '
        Me.lblSSN.AutoSize = True
        Me.lblSSN.ForeColor = System.Drawing.Color.Blue
        Me.lblSSN.Location = New System.Drawing.Point(8, 35)
        Me.lblSSN.Name = "lblSSN"
        Me.lblSSN.Size = New System.Drawing.Size(90, 13)
        Me.lblSSN.TabIndex = 2
        Me.lblSSN.Text = "Code"
        '
        'txtSSN
        '
        Me.txtSSN.Location = New System.Drawing.Point(104, 32)
        Me.txtSSN.MaxLength = 50
        Me.txtSSN.Name = "txtSSN"
        Me.txtSSN.Size = New System.Drawing.Size(190, 21)
        Me.txtSSN.TabIndex = 3
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.ForeColor = System.Drawing.Color.Blue
        Me.lblName.Location = New System.Drawing.Point(8, 59)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(90, 13)
        Me.lblName.TabIndex = 4
        Me.lblName.Text = "Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(104, 56)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(190, 21)
        Me.txtName.TabIndex = 5
        '
        'lblGender
        '
        Me.lblGender.AutoSize = True
        Me.lblGender.ForeColor = System.Drawing.Color.Blue
        Me.lblGender.Location = New System.Drawing.Point(8, 83)
        Me.lblGender.Name = "lblGender"
        Me.lblGender.Size = New System.Drawing.Size(90, 13)
        Me.lblGender.TabIndex = 6
        Me.lblGender.Text = "Gender"
        '
        'cbGender
        '
        Me.cbGender.Items.AddRange(New Object() {"M", "F"})
        Me.cbGender.Location = New System.Drawing.Point(104, 80)
        Me.cbGender.Name = "cbGender"
        Me.cbGender.Size = New System.Drawing.Size(190, 21)
        Me.cbGender.TabIndex = 7
        '
        'lblTITLE
        '
        Me.lblTITLE.AutoSize = True
        Me.lblTITLE.ForeColor = System.Drawing.Color.Blue
        Me.lblTITLE.Location = New System.Drawing.Point(8, 107)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(90, 13)
        Me.lblTITLE.TabIndex = 8
        Me.lblTITLE.Text = "Title"
        '
        'txtTITLE
        '
        Me.txtTITLE.Location = New System.Drawing.Point(104, 104)
        Me.txtTITLE.MaxLength = 50
        Me.txtTITLE.Name = "txtTITLE"
        Me.txtTITLE.Size = New System.Drawing.Size(190, 21)
        Me.txtTITLE.TabIndex = 9
        '
        'lblBIRTHDAY
        '
        Me.lblBIRTHDAY.AutoSize = True
        Me.lblBIRTHDAY.ForeColor = System.Drawing.Color.Blue
        Me.lblBIRTHDAY.Location = New System.Drawing.Point(8, 131)
        Me.lblBIRTHDAY.Name = "lblBIRTHDAY"
        Me.lblBIRTHDAY.Size = New System.Drawing.Size(90, 13)
        Me.lblBIRTHDAY.TabIndex = 10
        Me.lblBIRTHDAY.Text = "Birthday"
        '
        'dtpBIRTHDAY
        '
        Me.dtpBIRTHDAY.CustomFormat = "dd/MM/yyyy"
        Me.dtpBIRTHDAY.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBIRTHDAY.Location = New System.Drawing.Point(104, 128)
        Me.dtpBIRTHDAY.Name = "dtpBIRTHDAY"
        Me.dtpBIRTHDAY.ShowCheckBox = True
        Me.dtpBIRTHDAY.Size = New System.Drawing.Size(130, 21)
        Me.dtpBIRTHDAY.TabIndex = 11
        '
        'lblHIREDDAY
        '
        Me.lblHIREDDAY.AutoSize = True
        Me.lblHIREDDAY.ForeColor = System.Drawing.Color.Blue
        Me.lblHIREDDAY.Location = New System.Drawing.Point(8, 155)
        Me.lblHIREDDAY.Name = "lblHIREDDAY"
        Me.lblHIREDDAY.Size = New System.Drawing.Size(90, 13)
        Me.lblHIREDDAY.TabIndex = 12
        Me.lblHIREDDAY.Text = "Hired"
        '
        'dtpHIREDDAY
        '
        Me.dtpHIREDDAY.CustomFormat = "dd/MM/yyyy"
        Me.dtpHIREDDAY.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpHIREDDAY.Location = New System.Drawing.Point(104, 152)
        Me.dtpHIREDDAY.Name = "dtpHIREDDAY"
        Me.dtpHIREDDAY.ShowCheckBox = True
        Me.dtpHIREDDAY.Size = New System.Drawing.Size(130, 21)
        Me.dtpHIREDDAY.TabIndex = 13
        '
        'lblDEPT
        '
        Me.lblDEPT.AutoSize = True
        Me.lblDEPT.ForeColor = System.Drawing.Color.Blue
        Me.lblDEPT.Location = New System.Drawing.Point(8, 179)
        Me.lblDEPT.Name = "lblDEPT"
        Me.lblDEPT.Size = New System.Drawing.Size(90, 13)
        Me.lblDEPT.TabIndex = 14
        Me.lblDEPT.Text = "Department"
        '
        'cbDEPT
        '
        Me.cbDEPT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDEPT.Location = New System.Drawing.Point(104, 176)
        Me.cbDEPT.Name = "cbDEPT"
        Me.cbDEPT.Size = New System.Drawing.Size(190, 21)
        Me.cbDEPT.TabIndex = 15
        '
        'lblCardNo
        '
        Me.lblCardNo.AutoSize = True
        Me.lblCardNo.ForeColor = System.Drawing.Color.Blue
        Me.lblCardNo.Location = New System.Drawing.Point(8, 203)
        Me.lblCardNo.Name = "lblCardNo"
        Me.lblCardNo.Size = New System.Drawing.Size(90, 13)
        Me.lblCardNo.TabIndex = 16
        Me.lblCardNo.Text = "Card No."
        '
        'txtCardNo
        '
        Me.txtCardNo.Location = New System.Drawing.Point(104, 200)
        Me.txtCardNo.MaxLength = 50
        Me.txtCardNo.Name = "txtCardNo"
        Me.txtCardNo.Size = New System.Drawing.Size(190, 21)
        Me.txtCardNo.TabIndex = 17
        '
        'lblOPHONE
        '
        Me.lblOPHONE.AutoSize = True
        Me.lblOPHONE.ForeColor = System.Drawing.Color.Blue
        Me.lblOPHONE.Location = New System.Drawing.Point(8, 227)
        Me.lblOPHONE.Name = "lblOPHONE"
        Me.lblOPHONE.Size = New System.Drawing.Size(90, 13)
        Me.lblOPHONE.TabIndex = 18
        Me.lblOPHONE.Text = "Office phone"
        '
        'txtOPHONE
        '
        Me.txtOPHONE.Location = New System.Drawing.Point(104, 224)
        Me.txtOPHONE.MaxLength = 50
        Me.txtOPHONE.Name = "txtOPHONE"
        Me.txtOPHONE.Size = New System.Drawing.Size(190, 21)
        Me.txtOPHONE.TabIndex = 19
        '
        'lblFPHONE
        '
        Me.lblFPHONE.AutoSize = True
        Me.lblFPHONE.ForeColor = System.Drawing.Color.Blue
        Me.lblFPHONE.Location = New System.Drawing.Point(8, 251)
        Me.lblFPHONE.Name = "lblFPHONE"
        Me.lblFPHONE.Size = New System.Drawing.Size(90, 13)
        Me.lblFPHONE.TabIndex = 20
        Me.lblFPHONE.Text = "Home phone"
        '
        'txtFPHONE
        '
        Me.txtFPHONE.Location = New System.Drawing.Point(104, 248)
        Me.txtFPHONE.MaxLength = 50
        Me.txtFPHONE.Name = "txtFPHONE"
        Me.txtFPHONE.Size = New System.Drawing.Size(190, 21)
        Me.txtFPHONE.TabIndex = 21
        '
        'lblPAGER
        '
        Me.lblPAGER.AutoSize = True
        Me.lblPAGER.ForeColor = System.Drawing.Color.Blue
        Me.lblPAGER.Location = New System.Drawing.Point(8, 275)
        Me.lblPAGER.Name = "lblPAGER"
        Me.lblPAGER.Size = New System.Drawing.Size(90, 13)
        Me.lblPAGER.TabIndex = 22
        Me.lblPAGER.Text = "Mobile"
        '
        'txtPAGER
        '
        Me.txtPAGER.Location = New System.Drawing.Point(104, 272)
        Me.txtPAGER.MaxLength = 50
        Me.txtPAGER.Name = "txtPAGER"
        Me.txtPAGER.Size = New System.Drawing.Size(190, 21)
        Me.txtPAGER.TabIndex = 23
        '
        'lblstreet
        '
        Me.lblstreet.AutoSize = True
        Me.lblstreet.ForeColor = System.Drawing.Color.Blue
        Me.lblstreet.Location = New System.Drawing.Point(8, 299)
        Me.lblstreet.Name = "lblstreet"
        Me.lblstreet.Size = New System.Drawing.Size(90, 13)
        Me.lblstreet.TabIndex = 24
        Me.lblstreet.Text = "Address"
        '
        'txtstreet
        '
        Me.txtstreet.Location = New System.Drawing.Point(104, 296)
        Me.txtstreet.MaxLength = 50
        Me.txtstreet.Name = "txtstreet"
        Me.txtstreet.Size = New System.Drawing.Size(190, 21)
        Me.txtstreet.TabIndex = 25
        '
        'lblCITY
        '
        Me.lblCITY.AutoSize = True
        Me.lblCITY.ForeColor = System.Drawing.Color.Blue
        Me.lblCITY.Location = New System.Drawing.Point(8, 323)
        Me.lblCITY.Name = "lblCITY"
        Me.lblCITY.Size = New System.Drawing.Size(90, 13)
        Me.lblCITY.TabIndex = 26
        Me.lblCITY.Text = "City"
        '
        'txtCITY
        '
        Me.txtCITY.Location = New System.Drawing.Point(104, 320)
        Me.txtCITY.MaxLength = 50
        Me.txtCITY.Name = "txtCITY"
        Me.txtCITY.Size = New System.Drawing.Size(190, 21)
        Me.txtCITY.TabIndex = 27
        '
        'lblSTATE
        '
        Me.lblSTATE.AutoSize = True
        Me.lblSTATE.ForeColor = System.Drawing.Color.Blue
        Me.lblSTATE.Location = New System.Drawing.Point(8, 347)
        Me.lblSTATE.Name = "lblSTATE"
        Me.lblSTATE.Size = New System.Drawing.Size(90, 13)
        Me.lblSTATE.TabIndex = 28
        Me.lblSTATE.Text = "State"
        '
        'txtSTATE
        '
        Me.txtSTATE.Location = New System.Drawing.Point(104, 344)
        Me.txtSTATE.MaxLength = 50
        Me.txtSTATE.Name = "txtSTATE"
        Me.txtSTATE.Size = New System.Drawing.Size(190, 21)
        Me.txtSTATE.TabIndex = 29
        '
        'lblZIP
        '
        Me.lblZIP.AutoSize = True
        Me.lblZIP.ForeColor = System.Drawing.Color.Blue
        Me.lblZIP.Location = New System.Drawing.Point(8, 371)
        Me.lblZIP.Name = "lblZIP"
        Me.lblZIP.Size = New System.Drawing.Size(90, 13)
        Me.lblZIP.TabIndex = 30
        Me.lblZIP.Text = "ZIP code"
        '
        'txtZIP
        '
        Me.txtZIP.Location = New System.Drawing.Point(104, 368)
        Me.txtZIP.MaxLength = 50
        Me.txtZIP.Name = "txtZIP"
        Me.txtZIP.Size = New System.Drawing.Size(190, 21)
        Me.txtZIP.TabIndex = 31
        '
        'lblMINZU
        '
        Me.lblMINZU.AutoSize = True
        Me.lblMINZU.ForeColor = System.Drawing.Color.Blue
        Me.lblMINZU.Location = New System.Drawing.Point(8, 395)
        Me.lblMINZU.Name = "lblMINZU"
        Me.lblMINZU.Size = New System.Drawing.Size(90, 13)
        Me.lblMINZU.TabIndex = 32
        Me.lblMINZU.Text = "Nationality"
        '
        'txtMINZU
        '
        Me.txtMINZU.Location = New System.Drawing.Point(104, 392)
        Me.txtMINZU.MaxLength = 50
        Me.txtMINZU.Name = "txtMINZU"
        Me.txtMINZU.Size = New System.Drawing.Size(190, 21)
        Me.txtMINZU.TabIndex = 33
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AllowUserToResizeRows = False
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5})
        Me.DataGridView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView2.Location = New System.Drawing.Point(180, 25)
        Me.DataGridView2.MultiSelect = True
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView2.Size = New System.Drawing.Size(420, 475)
        Me.DataGridView2.TabIndex = 2
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "Badgenumber"
        Me.Column1.HeaderText = "ID"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 70
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "SSN"
        Me.Column2.HeaderText = "Code"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 80
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "Name"
        Me.Column3.HeaderText = "Name"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 150
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "DEPTNAME"
        Me.Column4.HeaderText = "Department"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 120
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "CardNo"
        Me.Column5.HeaderText = "Card No."
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 90
        '
        'frm_employee
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 500)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.TreeView1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Name = "frm_employee"
        Me.Text = "Employees"
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents btadd As System.Windows.Forms.ToolStripButton
    Friend WithEvents btedit As System.Windows.Forms.ToolStripButton
    Friend WithEvents btdelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents btaccept As System.Windows.Forms.ToolStripButton
    Friend WithEvents btcancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblBadgenumber As System.Windows.Forms.Label
    Friend WithEvents txtBadgenumber As System.Windows.Forms.TextBox
    Friend WithEvents lblSSN As System.Windows.Forms.Label
    Friend WithEvents txtSSN As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblGender As System.Windows.Forms.Label
    Friend WithEvents cbGender As System.Windows.Forms.ComboBox
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents txtTITLE As System.Windows.Forms.TextBox
    Friend WithEvents lblBIRTHDAY As System.Windows.Forms.Label
    Friend WithEvents dtpBIRTHDAY As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblHIREDDAY As System.Windows.Forms.Label
    Friend WithEvents dtpHIREDDAY As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDEPT As System.Windows.Forms.Label
    Friend WithEvents cbDEPT As System.Windows.Forms.ComboBox
    Friend WithEvents lblCardNo As System.Windows.Forms.Label
    Friend WithEvents txtCardNo As System.Windows.Forms.TextBox
    Friend WithEvents lblOPHONE As System.Windows.Forms.Label
    Friend WithEvents txtOPHONE As System.Windows.Forms.TextBox
    Friend WithEvents lblFPHONE As System.Windows.Forms.Label
    Friend WithEvents txtFPHONE As System.Windows.Forms.TextBox
    Friend WithEvents lblPAGER As System.Windows.Forms.Label
    Friend WithEvents txtPAGER As System.Windows.Forms.TextBox
    Friend WithEvents lblstreet As System.Windows.Forms.Label
    Friend WithEvents txtstreet As System.Windows.Forms.TextBox
    Friend WithEvents lblCITY As System.Windows.Forms.Label
    Friend WithEvents txtCITY As System.Windows.Forms.TextBox
    Friend WithEvents lblSTATE As System.Windows.Forms.Label
    Friend WithEvents txtSTATE As System.Windows.Forms.TextBox
    Friend WithEvents lblZIP As System.Windows.Forms.Label
    Friend WithEvents txtZIP As System.Windows.Forms.TextBox
    Friend WithEvents lblMINZU As System.Windows.Forms.Label
    Friend WithEvents txtMINZU As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
