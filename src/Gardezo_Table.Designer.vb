<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Gardezo_Table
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
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.btadd = New System.Windows.Forms.ToolStripButton()
        Me.btedit = New System.Windows.Forms.ToolStripButton()
        Me.btdelete = New System.Windows.Forms.ToolStripButton()
        Me.btaccept = New System.Windows.Forms.ToolStripButton()
        Me.btcancel = New System.Windows.Forms.ToolStripButton()
        Me.T1 = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtname = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtStart = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtEnd = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.numLate = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.numEarly = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.numWork = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtIn1 = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dtIn2 = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dtOut1 = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dtOut2 = New System.Windows.Forms.DateTimePicker()
        Me.chkBOT = New System.Windows.Forms.CheckBox()
        Me.dtBOT1 = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dtBOT2 = New System.Windows.Forms.DateTimePicker()
        Me.chkBScan = New System.Windows.Forms.CheckBox()
        Me.chkAOT = New System.Windows.Forms.CheckBox()
        Me.dtAOT1 = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dtAOT2 = New System.Windows.Forms.DateTimePicker()
        Me.chkAScan = New System.Windows.Forms.CheckBox()
        CType(Me.T1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numEarly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numWork, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btadd, Me.btedit, Me.btdelete, Me.btaccept, Me.btcancel})
        Me.ToolStrip2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip2.Size = New System.Drawing.Size(640, 25)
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
        'T1
        '
        Me.T1.AllowUserToAddRows = False
        Me.T1.AllowUserToDeleteRows = False
        Me.T1.AllowUserToResizeRows = False
        Me.T1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.T1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.T1.BackgroundColor = System.Drawing.Color.White
        Me.T1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.T1.Location = New System.Drawing.Point(0, 25)
        Me.T1.MultiSelect = False
        Me.T1.Name = "T1"
        Me.T1.ReadOnly = True
        Me.T1.RowHeadersVisible = False
        Me.T1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.T1.Size = New System.Drawing.Size(262, 275)
        Me.T1.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtname)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.dtStart)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.dtEnd)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.numLate)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.numEarly)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.numWork)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.chkBOT)
        Me.Panel1.Controls.Add(Me.dtBOT1)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.dtBOT2)
        Me.Panel1.Controls.Add(Me.chkBScan)
        Me.Panel1.Controls.Add(Me.chkAOT)
        Me.Panel1.Controls.Add(Me.dtAOT1)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.dtAOT2)
        Me.Panel1.Controls.Add(Me.chkAScan)
        Me.Panel1.Location = New System.Drawing.Point(262, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(378, 275)
        Me.Panel1.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Name"
        '
        'txtname
        '
        Me.txtname.Location = New System.Drawing.Point(120, 9)
        Me.txtname.MaxLength = 50
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(250, 21)
        Me.txtname.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(10, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Start time"
        '
        'dtStart
        '
        Me.dtStart.CustomFormat = "HH:mm"
        Me.dtStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtStart.Location = New System.Drawing.Point(120, 36)
        Me.dtStart.Name = "dtStart"
        Me.dtStart.ShowUpDown = True
        Me.dtStart.Size = New System.Drawing.Size(70, 21)
        Me.dtStart.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(200, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "End time"
        '
        'dtEnd
        '
        Me.dtEnd.CustomFormat = "HH:mm"
        Me.dtEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtEnd.Location = New System.Drawing.Point(300, 36)
        Me.dtEnd.Name = "dtEnd"
        Me.dtEnd.ShowUpDown = True
        Me.dtEnd.Size = New System.Drawing.Size(70, 21)
        Me.dtEnd.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(10, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Late (minutes)"
        '
        'numLate
        '
        Me.numLate.Location = New System.Drawing.Point(120, 63)
        Me.numLate.Maximum = New Decimal(New Integer() {1440, 0, 0, 0})
        Me.numLate.Name = "numLate"
        Me.numLate.Size = New System.Drawing.Size(70, 21)
        Me.numLate.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(200, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Early (minutes)"
        '
        'numEarly
        '
        Me.numEarly.Location = New System.Drawing.Point(300, 63)
        Me.numEarly.Maximum = New Decimal(New Integer() {1440, 0, 0, 0})
        Me.numEarly.Name = "numEarly"
        Me.numEarly.Size = New System.Drawing.Size(70, 21)
        Me.numEarly.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(10, 93)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Break (minutes)"
        '
        'numWork
        '
        Me.numWork.Location = New System.Drawing.Point(120, 90)
        Me.numWork.Maximum = New Decimal(New Integer() {1440, 0, 0, 0})
        Me.numWork.Name = "numWork"
        Me.numWork.Size = New System.Drawing.Size(70, 21)
        Me.numWork.TabIndex = 14
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.dtIn1)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.dtIn2)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 120)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(175, 75)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Check-in window"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(12, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "From"
        '
        'dtIn1
        '
        Me.dtIn1.CustomFormat = "HH:mm"
        Me.dtIn1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtIn1.Location = New System.Drawing.Point(80, 19)
        Me.dtIn1.Name = "dtIn1"
        Me.dtIn1.ShowUpDown = True
        Me.dtIn1.Size = New System.Drawing.Size(70, 21)
        Me.dtIn1.TabIndex = 17
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(12, 49)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(12, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "To"
        '
        'dtIn2
        '
        Me.dtIn2.CustomFormat = "HH:mm"
        Me.dtIn2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtIn2.Location = New System.Drawing.Point(80, 45)
        Me.dtIn2.Name = "dtIn2"
        Me.dtIn2.ShowUpDown = True
        Me.dtIn2.Size = New System.Drawing.Size(70, 21)
        Me.dtIn2.TabIndex = 19
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.dtOut1)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.dtOut2)
        Me.GroupBox2.Location = New System.Drawing.Point(195, 120)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(175, 75)
        Me.GroupBox2.TabIndex = 20
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Check-out window"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(12, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 13)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "From"
        '
        'dtOut1
        '
        Me.dtOut1.CustomFormat = "HH:mm"
        Me.dtOut1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtOut1.Location = New System.Drawing.Point(80, 19)
        Me.dtOut1.Name = "dtOut1"
        Me.dtOut1.ShowUpDown = True
        Me.dtOut1.Size = New System.Drawing.Size(70, 21)
        Me.dtOut1.TabIndex = 22
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(12, 49)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(12, 13)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "To"
        '
        'dtOut2
        '
        Me.dtOut2.CustomFormat = "HH:mm"
        Me.dtOut2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtOut2.Location = New System.Drawing.Point(80, 45)
        Me.dtOut2.Name = "dtOut2"
        Me.dtOut2.ShowUpDown = True
        Me.dtOut2.Size = New System.Drawing.Size(70, 21)
        Me.dtOut2.TabIndex = 24
        '
        'chkBOT
        '
        Me.chkBOT.AutoSize = True
        Me.chkBOT.Location = New System.Drawing.Point(10, 212)
        Me.chkBOT.Name = "chkBOT"
        Me.chkBOT.Size = New System.Drawing.Size(75, 17)
        Me.chkBOT.TabIndex = 25
        Me.chkBOT.Text = "OT before"
        Me.chkBOT.UseVisualStyleBackColor = True
        '
        'dtBOT1
        '
        Me.dtBOT1.CustomFormat = "HH:mm"
        Me.dtBOT1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtBOT1.Location = New System.Drawing.Point(120, 210)
        Me.dtBOT1.Name = "dtBOT1"
        Me.dtBOT1.ShowUpDown = True
        Me.dtBOT1.Size = New System.Drawing.Size(70, 21)
        Me.dtBOT1.TabIndex = 26
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(194, 213)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(6, 13)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "-"
        '
        'dtBOT2
        '
        Me.dtBOT2.CustomFormat = "HH:mm"
        Me.dtBOT2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtBOT2.Location = New System.Drawing.Point(205, 210)
        Me.dtBOT2.Name = "dtBOT2"
        Me.dtBOT2.ShowUpDown = True
        Me.dtBOT2.Size = New System.Drawing.Size(70, 21)
        Me.dtBOT2.TabIndex = 28
        '
        'chkBScan
        '
        Me.chkBScan.AutoSize = True
        Me.chkBScan.Location = New System.Drawing.Point(285, 212)
        Me.chkBScan.Name = "chkBScan"
        Me.chkBScan.Size = New System.Drawing.Size(70, 17)
        Me.chkBScan.TabIndex = 29
        Me.chkBScan.Text = "By scans"
        Me.chkBScan.UseVisualStyleBackColor = True
        '
        'chkAOT
        '
        Me.chkAOT.AutoSize = True
        Me.chkAOT.Location = New System.Drawing.Point(10, 242)
        Me.chkAOT.Name = "chkAOT"
        Me.chkAOT.Size = New System.Drawing.Size(70, 17)
        Me.chkAOT.TabIndex = 30
        Me.chkAOT.Text = "OT after"
        Me.chkAOT.UseVisualStyleBackColor = True
        '
        'dtAOT1
        '
        Me.dtAOT1.CustomFormat = "HH:mm"
        Me.dtAOT1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtAOT1.Location = New System.Drawing.Point(120, 240)
        Me.dtAOT1.Name = "dtAOT1"
        Me.dtAOT1.ShowUpDown = True
        Me.dtAOT1.Size = New System.Drawing.Size(70, 21)
        Me.dtAOT1.TabIndex = 31
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(194, 243)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(6, 13)
        Me.Label12.TabIndex = 32
        Me.Label12.Text = "-"
        '
        'dtAOT2
        '
        Me.dtAOT2.CustomFormat = "HH:mm"
        Me.dtAOT2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtAOT2.Location = New System.Drawing.Point(205, 240)
        Me.dtAOT2.Name = "dtAOT2"
        Me.dtAOT2.ShowUpDown = True
        Me.dtAOT2.Size = New System.Drawing.Size(70, 21)
        Me.dtAOT2.TabIndex = 33
        '
        'chkAScan
        '
        Me.chkAScan.AutoSize = True
        Me.chkAScan.Location = New System.Drawing.Point(285, 242)
        Me.chkAScan.Name = "chkAScan"
        Me.chkAScan.Size = New System.Drawing.Size(70, 17)
        Me.chkAScan.TabIndex = 34
        Me.chkAScan.Text = "By scans"
        Me.chkAScan.UseVisualStyleBackColor = True
        '
        'Gardezo_Table
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 300)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.T1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Gardezo_Table"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Time Table"
        CType(Me.T1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numEarly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numWork, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents btadd As System.Windows.Forms.ToolStripButton
    Friend WithEvents btedit As System.Windows.Forms.ToolStripButton
    Friend WithEvents btdelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents btaccept As System.Windows.Forms.ToolStripButton
    Friend WithEvents btcancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents T1 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents numLate As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents numEarly As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents numWork As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtIn1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dtIn2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtOut1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents dtOut2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkBOT As System.Windows.Forms.CheckBox
    Friend WithEvents dtBOT1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents dtBOT2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkBScan As System.Windows.Forms.CheckBox
    Friend WithEvents chkAOT As System.Windows.Forms.CheckBox
    Friend WithEvents dtAOT1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dtAOT2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkAScan As System.Windows.Forms.CheckBox
End Class
