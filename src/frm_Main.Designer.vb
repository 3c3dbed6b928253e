Partial Class frm_Main
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {""}, -1, System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte)))
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {""}, -1, System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte)))
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {""}, -1, System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte)))
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Main))
        Me.Button19 = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.Button4 = New System.Windows.Forms.Button
        Me.nameTextBox = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Button26 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.dinTextBox = New System.Windows.Forms.NumericUpDown
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.btcancel = New System.Windows.Forms.ToolStripButton
        Me.btDeletemachine = New System.Windows.Forms.ToolStripButton
        Me.stopmoniter = New System.Windows.Forms.ToolStripButton
        Me.btdownloadReccord = New System.Windows.Forms.ToolStripMenuItem
        Me.CurrentMachineToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AllMachinesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.CurrentMachineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AllMachineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btselects = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox
        Me.Button30 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Button29 = New System.Windows.Forms.Button
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.SplitContainer5 = New System.Windows.Forms.SplitContainer
        Me.Button32 = New System.Windows.Forms.Button
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.CheckedListBox2 = New System.Windows.Forms.CheckedListBox
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripTextBox3 = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.RadioButton8 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.Button31 = New System.Windows.Forms.Button
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton7 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Button21 = New System.Windows.Forms.Button
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Button28 = New System.Windows.Forms.Button
        Me.Button27 = New System.Windows.Forms.Button
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtname = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtid = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.SplitContainer6 = New System.Windows.Forms.SplitContainer
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.Button25 = New System.Windows.Forms.Button
        Me.Button24 = New System.Windows.Forms.Button
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Button23 = New System.Windows.Forms.Button
        Me.Button22 = New System.Windows.Forms.Button
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Button12 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Button13 = New System.Windows.Forms.Button
        Me.operateTextBox = New System.Windows.Forms.TextBox
        Me.ListView2 = New System.Windows.Forms.ListView
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.btdownload = New System.Windows.Forms.ToolStripDropDownButton
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.btEditmachine = New System.Windows.Forms.ToolStripButton
        Me.btAddmachine = New System.Windows.Forms.ToolStripButton
        Me.columnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.btfUSB = New System.Windows.Forms.ToolStripButton
        Me.button20 = New System.Windows.Forms.Button
        Me.textBox2 = New System.Windows.Forms.TextBox
        Me.columnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.columnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.columnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.columnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.columnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.columnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.startmonitor = New System.Windows.Forms.ToolStripButton
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.ComboBox7 = New System.Windows.Forms.ComboBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Button34 = New System.Windows.Forms.Button
        Me.ComboBox6 = New System.Windows.Forms.ComboBox
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.groupBox5 = New System.Windows.Forms.GroupBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtNumFace = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtconnect = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.label7 = New System.Windows.Forms.Label
        Me.txtdetail = New System.Windows.Forms.Label
        Me.label8 = New System.Windows.Forms.Label
        Me.label10 = New System.Windows.Forms.Label
        Me.label11 = New System.Windows.Forms.Label
        Me.label12 = New System.Windows.Forms.Label
        Me.txtmachinenum = New System.Windows.Forms.Label
        Me.label13 = New System.Windows.Forms.Label
        Me.label14 = New System.Windows.Forms.Label
        Me.label16 = New System.Windows.Forms.Label
        Me.txtNumGLog = New System.Windows.Forms.Label
        Me.label17 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtParentName = New System.Windows.Forms.Label
        Me.txtNumFinger = New System.Windows.Forms.Label
        Me.txtText = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtIpaddress = New System.Windows.Forms.Label
        Me.txtNumUser = New System.Windows.Forms.Label
        Me.txtport = New System.Windows.Forms.Label
        Me.label18 = New System.Windows.Forms.Label
        Me.txtfirmware = New System.Windows.Forms.Label
        Me.label21 = New System.Windows.Forms.Label
        Me.label23 = New System.Windows.Forms.Label
        Me.label24 = New System.Windows.Forms.Label
        Me.label25 = New System.Windows.Forms.Label
        Me.label26 = New System.Windows.Forms.Label
        Me.txtserialnumber = New System.Windows.Forms.Label
        Me.txtmacaddress = New System.Windows.Forms.Label
        Me.txtState = New System.Windows.Forms.Label
        Me.txtsensorSN = New System.Windows.Forms.Label
        Me.SplitContainer7 = New System.Windows.Forms.SplitContainer
        Me.recordListBox = New System.Windows.Forms.ListView
        Me.col1 = New System.Windows.Forms.ColumnHeader
        Me.Button33 = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ConfigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtNumPalm = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.GroupBox2.SuspendLayout()
        CType(Me.dinTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.SplitContainer5.Panel1.SuspendLayout()
        Me.SplitContainer5.Panel2.SuspendLayout()
        Me.SplitContainer5.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.txtid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.SplitContainer6.Panel1.SuspendLayout()
        Me.SplitContainer6.Panel2.SuspendLayout()
        Me.SplitContainer6.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.groupBox5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer7.Panel1.SuspendLayout()
        Me.SplitContainer7.Panel2.SuspendLayout()
        Me.SplitContainer7.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(164, 17)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(122, 37)
        Me.Button19.TabIndex = 13
        Me.Button19.Text = "Browser Photo Log"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(14, 15)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(120, 17)
        Me.CheckBox1.TabIndex = 11
        Me.CheckBox1.Text = "Dowload with Name"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(12, 18)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(124, 35)
        Me.Button8.TabIndex = 10
        Me.Button8.Text = "Enable User"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(12, 58)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(124, 35)
        Me.Button7.TabIndex = 9
        Me.Button7.Text = "Disable User"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(46, 22)
        Me.ToolStripButton2.Text = "Search"
        Me.ToolStripButton2.Visible = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(11, 98)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(124, 43)
        Me.Button4.TabIndex = 6
        Me.Button4.Text = " Download Photo Log"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'nameTextBox
        '
        Me.nameTextBox.Enabled = False
        Me.nameTextBox.Location = New System.Drawing.Point(87, 52)
        Me.nameTextBox.Name = "nameTextBox"
        Me.nameTextBox.Size = New System.Drawing.Size(83, 21)
        Me.nameTextBox.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Name :"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(100, 25)
        Me.ToolStripTextBox1.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(10, 51)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(124, 43)
        Me.Button2.TabIndex = 2
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(22, 17)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(122, 37)
        Me.Button1.TabIndex = 1
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button26)
        Me.GroupBox2.Controls.Add(Me.nameTextBox)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.dinTextBox)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 251)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(311, 87)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "View User Info"
        Me.GroupBox2.Visible = False
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(176, 25)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(95, 47)
        Me.Button26.TabIndex = 4
        Me.Button26.Text = "Search"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "UserID :"
        '
        'dinTextBox
        '
        Me.dinTextBox.Location = New System.Drawing.Point(87, 27)
        Me.dinTextBox.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.dinTextBox.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.dinTextBox.Name = "dinTextBox"
        Me.dinTextBox.Size = New System.Drawing.Size(83, 21)
        Me.dinTextBox.TabIndex = 0
        Me.dinTextBox.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 51)
        '
        'btcancel
        '
        Me.btcancel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btcancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btcancel.Name = "btcancel"
        Me.btcancel.Size = New System.Drawing.Size(73, 22)
        Me.btcancel.Text = "ยกเลิกทั้งหมด"
        '
        'btDeletemachine
        '
        Me.btDeletemachine.Image = CType(resources.GetObject("btDeletemachine.Image"), System.Drawing.Image)
        Me.btDeletemachine.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btDeletemachine.Name = "btDeletemachine"
        Me.btDeletemachine.Size = New System.Drawing.Size(63, 48)
        Me.btDeletemachine.Text = "Disconnect"
        Me.btDeletemachine.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btDeletemachine.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'stopmoniter
        '
        Me.stopmoniter.Enabled = False
        Me.stopmoniter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.stopmoniter.Name = "stopmoniter"
        Me.stopmoniter.Size = New System.Drawing.Size(45, 48)
        Me.stopmoniter.Text = "Stop..."
        Me.stopmoniter.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.stopmoniter.Visible = False
        '
        'btdownloadReccord
        '
        Me.btdownloadReccord.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CurrentMachineToolStripMenuItem1, Me.AllMachinesToolStripMenuItem})
        Me.btdownloadReccord.Name = "btdownloadReccord"
        Me.btdownloadReccord.Size = New System.Drawing.Size(212, 22)
        Me.btdownloadReccord.Text = "Attendance Reccord (All)"
        '
        'CurrentMachineToolStripMenuItem1
        '
        Me.CurrentMachineToolStripMenuItem1.Name = "CurrentMachineToolStripMenuItem1"
        Me.CurrentMachineToolStripMenuItem1.Size = New System.Drawing.Size(154, 22)
        Me.CurrentMachineToolStripMenuItem1.Text = "Current device"
        Me.CurrentMachineToolStripMenuItem1.Visible = False
        '
        'AllMachinesToolStripMenuItem
        '
        Me.AllMachinesToolStripMenuItem.Name = "AllMachinesToolStripMenuItem"
        Me.AllMachinesToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.AllMachinesToolStripMenuItem.Text = "Selected devices"
        Me.AllMachinesToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CurrentMachineToolStripMenuItem, Me.AllMachineToolStripMenuItem})
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(212, 22)
        Me.ToolStripMenuItem4.Text = "Attendance Reccord (Newly)"
        '
        'CurrentMachineToolStripMenuItem
        '
        Me.CurrentMachineToolStripMenuItem.Name = "CurrentMachineToolStripMenuItem"
        Me.CurrentMachineToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.CurrentMachineToolStripMenuItem.Text = "Current device"
        Me.CurrentMachineToolStripMenuItem.Visible = False
        '
        'AllMachineToolStripMenuItem
        '
        Me.AllMachineToolStripMenuItem.Name = "AllMachineToolStripMenuItem"
        Me.AllMachineToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.AllMachineToolStripMenuItem.Text = "Selected devices"
        Me.AllMachineToolStripMenuItem.Visible = False
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(98, 48)
        Me.ToolStripButton9.Text = "User Management"
        Me.ToolStripButton9.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton9.ToolTipText = "อัพโหลดลายนิ้วมือ"
        Me.ToolStripButton9.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btselects, Me.btcancel, Me.ToolStripTextBox1, Me.ToolStripButton2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 226)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(340, 25)
        Me.ToolStrip1.TabIndex = 60
        Me.ToolStrip1.Text = "ToolStrip1"
        Me.ToolStrip1.Visible = False
        '
        'btselects
        '
        Me.btselects.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btselects.Name = "btselects"
        Me.btselects.Size = New System.Drawing.Size(66, 22)
        Me.btselects.Text = "เลือกทั้งหมด"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(66, 48)
        Me.ToolStripButton1.Text = "View Image"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton1.Visible = False
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer4.Location = New System.Drawing.Point(3, 17)
        Me.SplitContainer4.Name = "SplitContainer4"
        Me.SplitContainer4.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.CheckedListBox1)
        Me.SplitContainer4.Panel1.Controls.Add(Me.Button30)
        Me.SplitContainer4.Panel1.Controls.Add(Me.TextBox1)
        Me.SplitContainer4.Panel1.Controls.Add(Me.ToolStrip1)
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.AutoScroll = True
        Me.SplitContainer4.Panel2.Controls.Add(Me.Button6)
        Me.SplitContainer4.Panel2.Controls.Add(Me.Button3)
        Me.SplitContainer4.Panel2.Controls.Add(Me.GroupBox8)
        Me.SplitContainer4.Panel2.Controls.Add(Me.GroupBox7)
        Me.SplitContainer4.Panel2.Controls.Add(Me.GroupBox6)
        Me.SplitContainer4.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitContainer4.Size = New System.Drawing.Size(340, 604)
        Me.SplitContainer4.SplitterDistance = 251
        Me.SplitContainer4.TabIndex = 0
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.CheckOnClick = True
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.HorizontalScrollbar = True
        Me.CheckedListBox1.Location = New System.Drawing.Point(3, 31)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(331, 212)
        Me.CheckedListBox1.TabIndex = 64
        '
        'Button30
        '
        Me.Button30.Location = New System.Drawing.Point(3, 3)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(56, 23)
        Me.Button30.TabIndex = 63
        Me.Button30.Text = "Search"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(65, 5)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(266, 21)
        Me.TextBox1.TabIndex = 62
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(177, 5)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(80, 23)
        Me.Button6.TabIndex = 74
        Me.Button6.Text = "Cancel All"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(82, 5)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 73
        Me.Button3.Text = "Select All"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Button29)
        Me.GroupBox8.Controls.Add(Me.Button8)
        Me.GroupBox8.Controls.Add(Me.Button7)
        Me.GroupBox8.Location = New System.Drawing.Point(177, 100)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(147, 146)
        Me.GroupBox8.TabIndex = 72
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Enable"
        '
        'Button29
        '
        Me.Button29.Location = New System.Drawing.Point(12, 100)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(124, 35)
        Me.Button29.TabIndex = 11
        Me.Button29.Text = "Delete User"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.CheckBox2)
        Me.GroupBox7.Controls.Add(Me.CheckBox1)
        Me.GroupBox7.Controls.Add(Me.Button2)
        Me.GroupBox7.Controls.Add(Me.Button4)
        Me.GroupBox7.Location = New System.Drawing.Point(13, 99)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(144, 146)
        Me.GroupBox7.TabIndex = 71
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Download"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(14, 33)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(97, 17)
        Me.CheckBox2.TabIndex = 12
        Me.CheckBox2.Text = "With Profile Pic"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Button1)
        Me.GroupBox6.Controls.Add(Me.Button19)
        Me.GroupBox6.Location = New System.Drawing.Point(13, 32)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(311, 62)
        Me.GroupBox6.TabIndex = 70
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Browser"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(360, 656)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(352, 630)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Download to Device"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.SplitContainer4)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(346, 624)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Information"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox13)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(352, 630)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Upload to Device"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.SplitContainer5)
        Me.GroupBox13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox13.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(346, 624)
        Me.GroupBox13.TabIndex = 0
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Information"
        '
        'SplitContainer5
        '
        Me.SplitContainer5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer5.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer5.Location = New System.Drawing.Point(3, 17)
        Me.SplitContainer5.Name = "SplitContainer5"
        Me.SplitContainer5.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer5.Panel1
        '
        Me.SplitContainer5.Panel1.Controls.Add(Me.Button32)
        Me.SplitContainer5.Panel1.Controls.Add(Me.TextBox3)
        Me.SplitContainer5.Panel1.Controls.Add(Me.ComboBox2)
        Me.SplitContainer5.Panel1.Controls.Add(Me.Label6)
        Me.SplitContainer5.Panel1.Controls.Add(Me.ComboBox1)
        Me.SplitContainer5.Panel1.Controls.Add(Me.CheckedListBox2)
        Me.SplitContainer5.Panel1.Controls.Add(Me.ToolStrip3)
        '
        'SplitContainer5.Panel2
        '
        Me.SplitContainer5.Panel2.AutoScroll = True
        Me.SplitContainer5.Panel2.Controls.Add(Me.Button17)
        Me.SplitContainer5.Panel2.Controls.Add(Me.Button11)
        Me.SplitContainer5.Panel2.Controls.Add(Me.GroupBox4)
        Me.SplitContainer5.Panel2.Controls.Add(Me.GroupBox3)
        Me.SplitContainer5.Panel2.Controls.Add(Me.RadioButton4)
        Me.SplitContainer5.Panel2.Controls.Add(Me.RadioButton3)
        Me.SplitContainer5.Size = New System.Drawing.Size(340, 604)
        Me.SplitContainer5.SplitterDistance = 236
        Me.SplitContainer5.TabIndex = 0
        '
        'Button32
        '
        Me.Button32.Location = New System.Drawing.Point(8, 29)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(51, 23)
        Me.Button32.TabIndex = 74
        Me.Button32.Text = "Search"
        Me.Button32.UseVisualStyleBackColor = True
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(67, 31)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(252, 21)
        Me.TextBox3.TabIndex = 73
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(189, 6)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(130, 21)
        Me.ComboBox2.TabIndex = 71
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 70
        Me.Label6.Text = "Order by"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"--Show All--", "--Department--", "--Company--"})
        Me.ComboBox1.Location = New System.Drawing.Point(67, 6)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(115, 21)
        Me.ComboBox1.TabIndex = 69
        '
        'CheckedListBox2
        '
        Me.CheckedListBox2.CheckOnClick = True
        Me.CheckedListBox2.FormattingEnabled = True
        Me.CheckedListBox2.HorizontalScrollbar = True
        Me.CheckedListBox2.Location = New System.Drawing.Point(3, 60)
        Me.CheckedListBox2.Name = "CheckedListBox2"
        Me.CheckedListBox2.Size = New System.Drawing.Size(328, 164)
        Me.CheckedListBox2.TabIndex = 68
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripTextBox3, Me.ToolStripButton8})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 244)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip3.Size = New System.Drawing.Size(340, 25)
        Me.ToolStrip3.TabIndex = 61
        Me.ToolStrip3.Text = "ToolStrip3"
        Me.ToolStrip3.Visible = False
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(66, 22)
        Me.ToolStripButton6.Text = "เลือกทั้งหมด"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(73, 22)
        Me.ToolStripButton7.Text = "ยกเลิกทั้งหมด"
        '
        'ToolStripTextBox3
        '
        Me.ToolStripTextBox3.Name = "ToolStripTextBox3"
        Me.ToolStripTextBox3.Size = New System.Drawing.Size(100, 25)
        Me.ToolStripTextBox3.Visible = False
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(46, 22)
        Me.ToolStripButton8.Text = "Search"
        Me.ToolStripButton8.Visible = False
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(179, 7)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(83, 23)
        Me.Button17.TabIndex = 8
        Me.Button17.Text = "Cancel All"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(83, 7)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(75, 23)
        Me.Button11.TabIndex = 7
        Me.Button11.Text = "Select All"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RadioButton8)
        Me.GroupBox4.Controls.Add(Me.RadioButton2)
        Me.GroupBox4.Controls.Add(Me.Button31)
        Me.GroupBox4.Controls.Add(Me.RadioButton1)
        Me.GroupBox4.Controls.Add(Me.RadioButton7)
        Me.GroupBox4.Controls.Add(Me.RadioButton6)
        Me.GroupBox4.Controls.Add(Me.RadioButton5)
        Me.GroupBox4.Controls.Add(Me.Button9)
        Me.GroupBox4.Controls.Add(Me.Button10)
        Me.GroupBox4.Location = New System.Drawing.Point(17, 37)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(294, 153)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Verify Value"
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(50, 128)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(78, 17)
        Me.RadioButton8.TabIndex = 11
        Me.RadioButton8.Text = "ID + CARD"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(50, 105)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(52, 17)
        Me.RadioButton2.TabIndex = 10
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Name"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.Location = New System.Drawing.Point(172, 107)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(111, 33)
        Me.Button31.TabIndex = 9
        Me.Button31.Text = "Delete From DB"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(50, 38)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(74, 17)
        Me.RadioButton1.TabIndex = 8
        Me.RadioButton1.Text = "Face Scan"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(50, 60)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(76, 17)
        Me.RadioButton7.TabIndex = 7
        Me.RadioButton7.Text = "Pass Word"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(50, 83)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(62, 17)
        Me.RadioButton6.TabIndex = 6
        Me.RadioButton6.Text = "Card ID"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(50, 16)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(81, 17)
        Me.RadioButton5.TabIndex = 5
        Me.RadioButton5.Text = "Finger Scan"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(172, 19)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(111, 33)
        Me.Button9.TabIndex = 0
        Me.Button9.Text = "Upload"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Enabled = False
        Me.Button10.Location = New System.Drawing.Point(172, 63)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(111, 33)
        Me.Button10.TabIndex = 1
        Me.Button10.Text = "Upload Name"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button21)
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.TextBox5)
        Me.GroupBox3.Controls.Add(Me.TextBox4)
        Me.GroupBox3.Controls.Add(Me.Button28)
        Me.GroupBox3.Controls.Add(Me.Button27)
        Me.GroupBox3.Controls.Add(Me.ComboBox5)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.ComboBox3)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.txtname)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.txtid)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Location = New System.Drawing.Point(17, 191)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(294, 165)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "User Customize"
        '
        'Button21
        '
        Me.Button21.Enabled = False
        Me.Button21.Location = New System.Drawing.Point(172, 113)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(111, 47)
        Me.Button21.TabIndex = 14
        Me.Button21.Text = "Remote " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Add Finger"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(0, 142)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(74, 11)
        Me.Label34.TabIndex = 13
        Me.Label34.Text = "CardNo :"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(0, 117)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(74, 11)
        Me.Label33.TabIndex = 12
        Me.Label33.Text = "Password :"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(75, 139)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(80, 21)
        Me.TextBox5.TabIndex = 11
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(75, 113)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(80, 21)
        Me.TextBox4.TabIndex = 10
        '
        'Button28
        '
        Me.Button28.Location = New System.Drawing.Point(172, 63)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(111, 47)
        Me.Button28.TabIndex = 9
        Me.Button28.Text = "Upload"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(172, 15)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(111, 44)
        Me.Button27.TabIndex = 8
        Me.Button27.Text = "Search From DB"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(75, 63)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(79, 21)
        Me.ComboBox5.TabIndex = 7
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(0, 68)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(74, 11)
        Me.Label31.TabIndex = 6
        Me.Label31.Text = "Privilege :"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox3
        '
        Me.ComboBox3.Enabled = False
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(75, 16)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(79, 21)
        Me.ComboBox3.TabIndex = 5
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(0, 22)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(74, 11)
        Me.Label27.TabIndex = 4
        Me.Label27.Text = "Device No :"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtname
        '
        Me.txtname.Location = New System.Drawing.Point(75, 88)
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(79, 21)
        Me.txtname.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(0, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 11)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Name :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtid
        '
        Me.txtid.Location = New System.Drawing.Point(75, 40)
        Me.txtid.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.txtid.Name = "txtid"
        Me.txtid.Size = New System.Drawing.Size(79, 21)
        Me.txtid.TabIndex = 1
        Me.txtid.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(0, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 11)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "User ID :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(112, 37)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(61, 17)
        Me.RadioButton4.TabIndex = 4
        Me.RadioButton4.Text = "Custom"
        Me.RadioButton4.UseVisualStyleBackColor = True
        Me.RadioButton4.Visible = False
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(49, 37)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton3.TabIndex = 3
        Me.RadioButton3.Text = "by List"
        Me.RadioButton3.UseVisualStyleBackColor = True
        Me.RadioButton3.Visible = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.SplitContainer6)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(352, 630)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Device Information"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'SplitContainer6
        '
        Me.SplitContainer6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer6.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer6.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer6.Name = "SplitContainer6"
        Me.SplitContainer6.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer6.Panel1
        '
        Me.SplitContainer6.Panel1.AutoScroll = True
        Me.SplitContainer6.Panel1.Controls.Add(Me.GroupBox12)
        Me.SplitContainer6.Panel1.Controls.Add(Me.GroupBox11)
        Me.SplitContainer6.Panel1.Controls.Add(Me.GroupBox10)
        Me.SplitContainer6.Panel1.Controls.Add(Me.GroupBox9)
        '
        'SplitContainer6.Panel2
        '
        Me.SplitContainer6.Panel2.AutoScroll = True
        Me.SplitContainer6.Panel2.Controls.Add(Me.ListView2)
        Me.SplitContainer6.Size = New System.Drawing.Size(346, 624)
        Me.SplitContainer6.SplitterDistance = 410
        Me.SplitContainer6.TabIndex = 0
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Button25)
        Me.GroupBox12.Controls.Add(Me.Button24)
        Me.GroupBox12.Controls.Add(Me.Label30)
        Me.GroupBox12.Controls.Add(Me.Label29)
        Me.GroupBox12.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox12.Location = New System.Drawing.Point(21, 160)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(297, 71)
        Me.GroupBox12.TabIndex = 13
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Re-Verification Inteval"
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(158, 42)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(75, 23)
        Me.Button25.TabIndex = 4
        Me.Button25.Text = "Get"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(77, 42)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(75, 23)
        Me.Button24.TabIndex = 4
        Me.Button24.Text = "Set"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(236, 23)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(47, 13)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "(minute)"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(35, 21)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(36, 13)
        Me.Label29.TabIndex = 1
        Me.Label29.Text = "Time :"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(77, 19)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(156, 21)
        Me.NumericUpDown1.TabIndex = 0
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label28)
        Me.GroupBox11.Controls.Add(Me.Button23)
        Me.GroupBox11.Controls.Add(Me.Button22)
        Me.GroupBox11.Controls.Add(Me.ComboBox4)
        Me.GroupBox11.Enabled = False
        Me.GroupBox11.Location = New System.Drawing.Point(21, 79)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(297, 77)
        Me.GroupBox11.TabIndex = 12
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Verify Mode"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(31, 27)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(40, 13)
        Me.Label28.TabIndex = 3
        Me.Label28.Text = "Mode :"
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(158, 46)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(75, 23)
        Me.Button23.TabIndex = 2
        Me.Button23.Text = "Get"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(77, 46)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(75, 23)
        Me.Button22.TabIndex = 1
        Me.Button22.Text = "Set"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"FP or Card or PWD", "FP", "Card+FP", "Card", "ID+FP", "ID+PWD", "Card+PWD", "FP+PWD", "FP+Card+PWD"})
        Me.ComboBox4.Location = New System.Drawing.Point(77, 19)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(156, 21)
        Me.ComboBox4.TabIndex = 0
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Button14)
        Me.GroupBox10.Controls.Add(Me.Button15)
        Me.GroupBox10.Controls.Add(Me.Button5)
        Me.GroupBox10.Controls.Add(Me.Button18)
        Me.GroupBox10.Controls.Add(Me.Button16)
        Me.GroupBox10.Location = New System.Drawing.Point(21, 234)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(297, 172)
        Me.GroupBox10.TabIndex = 11
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Function"
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(20, 112)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(259, 23)
        Me.Button14.TabIndex = 3
        Me.Button14.Text = "Clear All Pivilege"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(20, 54)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(259, 23)
        Me.Button15.TabIndex = 4
        Me.Button15.Text = "Delete All GLog"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(20, 25)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(259, 23)
        Me.Button5.TabIndex = 9
        Me.Button5.Text = "Delete All SLog"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(20, 141)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(259, 23)
        Me.Button18.TabIndex = 7
        Me.Button18.Text = "Get Device Info"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button16.ForeColor = System.Drawing.Color.Red
        Me.Button16.Location = New System.Drawing.Point(20, 83)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(259, 23)
        Me.Button16.TabIndex = 5
        Me.Button16.Text = "Delete All User"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Button12)
        Me.GroupBox9.Controls.Add(Me.Label5)
        Me.GroupBox9.Controls.Add(Me.Button13)
        Me.GroupBox9.Controls.Add(Me.operateTextBox)
        Me.GroupBox9.Location = New System.Drawing.Point(21, 3)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(297, 75)
        Me.GroupBox9.TabIndex = 10
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Device Time"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(158, 44)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(75, 23)
        Me.Button12.TabIndex = 1
        Me.Button12.Text = "Get Time"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(38, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Time:"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(77, 44)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(75, 23)
        Me.Button13.TabIndex = 2
        Me.Button13.Text = "Set Time"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'operateTextBox
        '
        Me.operateTextBox.Location = New System.Drawing.Point(77, 18)
        Me.operateTextBox.Name = "operateTextBox"
        Me.operateTextBox.Size = New System.Drawing.Size(156, 21)
        Me.operateTextBox.TabIndex = 0
        '
        'ListView2
        '
        Me.ListView2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader12})
        Me.ListView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView2.GridLines = True
        Me.ListView2.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView2.Location = New System.Drawing.Point(0, 0)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(346, 210)
        Me.ListView2.TabIndex = 0
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Title"
        Me.ColumnHeader11.Width = 150
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Detail"
        Me.ColumnHeader12.Width = 190
        '
        'btdownload
        '
        Me.btdownload.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem4, Me.btdownloadReccord, Me.ToolStripMenuItem2})
        Me.btdownload.Image = CType(resources.GetObject("btdownload.Image"), System.Drawing.Image)
        Me.btdownload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btdownload.Name = "btdownload"
        Me.btdownload.Size = New System.Drawing.Size(127, 48)
        Me.btdownload.Text = "Download In-Out Time"
        Me.btdownload.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(212, 22)
        Me.ToolStripMenuItem2.Text = "Log Photo List"
        Me.ToolStripMenuItem2.Visible = False
        '
        'btEditmachine
        '
        Me.btEditmachine.Image = CType(resources.GetObject("btEditmachine.Image"), System.Drawing.Image)
        Me.btEditmachine.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btEditmachine.Name = "btEditmachine"
        Me.btEditmachine.Size = New System.Drawing.Size(51, 48)
        Me.btEditmachine.Text = "Connect"
        Me.btEditmachine.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btEditmachine.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btAddmachine
        '
        Me.btAddmachine.Image = CType(resources.GetObject("btAddmachine.Image"), System.Drawing.Image)
        Me.btAddmachine.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btAddmachine.Name = "btAddmachine"
        Me.btAddmachine.Size = New System.Drawing.Size(43, 48)
        Me.btAddmachine.Text = "Device"
        Me.btAddmachine.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAddmachine.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'columnHeader9
        '
        Me.columnHeader9.Text = "State"
        Me.columnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.columnHeader9.Width = 100
        '
        'btfUSB
        '
        Me.btfUSB.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btfUSB.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btfUSB.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btfUSB.Name = "btfUSB"
        Me.btfUSB.Size = New System.Drawing.Size(65, 48)
        Me.btfUSB.Text = "Import USB"
        Me.btfUSB.Visible = False
        '
        'button20
        '
        Me.button20.Location = New System.Drawing.Point(505, 194)
        Me.button20.Name = "button20"
        Me.button20.Size = New System.Drawing.Size(75, 23)
        Me.button20.TabIndex = 66
        Me.button20.Text = "IP address"
        Me.button20.UseVisualStyleBackColor = True
        Me.button20.Visible = False
        '
        'textBox2
        '
        Me.textBox2.Location = New System.Drawing.Point(505, 168)
        Me.textBox2.Name = "textBox2"
        Me.textBox2.Size = New System.Drawing.Size(159, 21)
        Me.textBox2.TabIndex = 65
        Me.textBox2.Visible = False
        '
        'columnHeader5
        '
        Me.columnHeader5.Text = "Port"
        Me.columnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.columnHeader5.Width = 50
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.White
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.columnHeader1, Me.columnHeader2, Me.columnHeader10, Me.columnHeader3, Me.columnHeader4, Me.columnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.columnHeader9})
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        ListViewItem1.StateImageIndex = 0
        ListViewItem2.StateImageIndex = 0
        ListViewItem3.StateImageIndex = 0
        Me.ListView1.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3})
        Me.ListView1.Location = New System.Drawing.Point(0, 51)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(834, 239)
        Me.ListView1.TabIndex = 25
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'columnHeader1
        '
        Me.columnHeader1.Text = "Device No."
        Me.columnHeader1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.columnHeader1.Width = 68
        '
        'columnHeader2
        '
        Me.columnHeader2.Text = "MachineAlias"
        Me.columnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.columnHeader2.Width = 100
        '
        'columnHeader10
        '
        Me.columnHeader10.Text = "Model"
        Me.columnHeader10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.columnHeader10.Width = 75
        '
        'columnHeader3
        '
        Me.columnHeader3.Text = "ConnectType"
        Me.columnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.columnHeader3.Width = 92
        '
        'columnHeader4
        '
        Me.columnHeader4.Text = "IP Address"
        Me.columnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.columnHeader4.Width = 90
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "SerialPort"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader6.Width = 57
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Baudrate"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader7.Width = 55
        '
        'startmonitor
        '
        Me.startmonitor.Enabled = False
        Me.startmonitor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.startmonitor.Name = "startmonitor"
        Me.startmonitor.Size = New System.Drawing.Size(78, 48)
        Me.startmonitor.Text = "Start Mornitor"
        Me.startmonitor.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.startmonitor.Visible = False
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.SplitContainer1)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer3.Size = New System.Drawing.Size(1198, 656)
        Me.SplitContainer3.SplitterDistance = 834
        Me.SplitContainer3.TabIndex = 4
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ListView1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(834, 656)
        Me.SplitContainer1.SplitterDistance = 290
        Me.SplitContainer1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CheckBox4)
        Me.Panel1.Controls.Add(Me.ComboBox7)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.Button34)
        Me.Panel1.Controls.Add(Me.ComboBox6)
        Me.Panel1.Controls.Add(Me.MaskedTextBox1)
        Me.Panel1.Controls.Add(Me.CheckBox3)
        Me.Panel1.Controls.Add(Me.ToolStrip2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(834, 51)
        Me.Panel1.TabIndex = 0
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.ForeColor = System.Drawing.Color.Red
        Me.CheckBox4.Location = New System.Drawing.Point(679, 28)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(237, 17)
        Me.CheckBox4.TabIndex = 16
        Me.CheckBox4.Text = "delete all logs when download logs complete"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'ComboBox7
        '
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Items.AddRange(New Object() {"20%", "40%", "60%", "80%"})
        Me.ComboBox7.Location = New System.Drawing.Point(730, 2)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(61, 21)
        Me.ComboBox7.TabIndex = 15
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(676, 7)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(59, 13)
        Me.Label35.TabIndex = 14
        Me.Label35.Text = "Log alert : "
        '
        'Button34
        '
        Me.Button34.Enabled = False
        Me.Button34.Location = New System.Drawing.Point(620, 2)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(50, 23)
        Me.Button34.TabIndex = 13
        Me.Button34.Text = "Set"
        Me.Button34.UseVisualStyleBackColor = True
        '
        'ComboBox6
        '
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.Enabled = False
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Location = New System.Drawing.Point(584, 26)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(86, 21)
        Me.ComboBox6.TabIndex = 12
        '
        'MaskedTextBox1
        '
        Me.MaskedTextBox1.Enabled = False
        Me.MaskedTextBox1.Location = New System.Drawing.Point(527, 26)
        Me.MaskedTextBox1.Mask = "00:00"
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        Me.MaskedTextBox1.Size = New System.Drawing.Size(51, 21)
        Me.MaskedTextBox1.TabIndex = 11
        Me.MaskedTextBox1.Text = "0000"
        Me.MaskedTextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBox1.ValidatingType = GetType(Date)
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox3.Location = New System.Drawing.Point(528, 6)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(74, 17)
        Me.CheckBox3.TabIndex = 10
        Me.CheckBox3.Text = "Sync Time"
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'ToolStrip2
        '
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStrip2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(30, 30)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btAddmachine, Me.btEditmachine, Me.btdownload, Me.btDeletemachine, Me.ToolStripSeparator8, Me.btfUSB, Me.startmonitor, Me.stopmoniter, Me.ToolStripButton9, Me.ToolStripButton1, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripButton10, Me.ToolStripSeparator2})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip2.Size = New System.Drawing.Size(834, 51)
        Me.ToolStrip2.TabIndex = 9
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Enabled = False
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(60, 48)
        Me.ToolStripButton3.Text = "Time Zone"
        Me.ToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton3.ToolTipText = "Access Control"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Enabled = False
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(64, 48)
        Me.ToolStripButton4.Text = "Bell Setting"
        Me.ToolStripButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(45, 48)
        Me.ToolStripButton5.Text = "Setting"
        Me.ToolStripButton5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton5.Visible = False
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"), System.Drawing.Image)
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(84, 48)
        Me.ToolStripButton10.Text = "Auto Download"
        Me.ToolStripButton10.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 51)
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.AutoScroll = True
        Me.SplitContainer2.Panel1.BackColor = System.Drawing.Color.White
        Me.SplitContainer2.Panel1.Controls.Add(Me.groupBox5)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.SplitContainer7)
        Me.SplitContainer2.Size = New System.Drawing.Size(834, 362)
        Me.SplitContainer2.SplitterDistance = 330
        Me.SplitContainer2.TabIndex = 0
        '
        'groupBox5
        '
        Me.groupBox5.AutoSize = True
        Me.groupBox5.Controls.Add(Me.Panel3)
        Me.groupBox5.Controls.Add(Me.button20)
        Me.groupBox5.Controls.Add(Me.textBox2)
        Me.groupBox5.Controls.Add(Me.txtmacaddress)
        Me.groupBox5.Controls.Add(Me.txtState)
        Me.groupBox5.Controls.Add(Me.txtsensorSN)
        Me.groupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupBox5.Location = New System.Drawing.Point(0, 0)
        Me.groupBox5.Name = "groupBox5"
        Me.groupBox5.Size = New System.Drawing.Size(330, 362)
        Me.groupBox5.TabIndex = 16
        Me.groupBox5.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.AutoScroll = True
        Me.Panel3.Controls.Add(Me.Label36)
        Me.Panel3.Controls.Add(Me.txtNumPalm)
        Me.Panel3.Controls.Add(Me.Label39)
        Me.Panel3.Controls.Add(Me.Label43)
        Me.Panel3.Controls.Add(Me.txtNumFace)
        Me.Panel3.Controls.Add(Me.Label37)
        Me.Panel3.Controls.Add(Me.txtconnect)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.Label32)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.PictureBox1)
        Me.Panel3.Controls.Add(Me.label7)
        Me.Panel3.Controls.Add(Me.txtdetail)
        Me.Panel3.Controls.Add(Me.label8)
        Me.Panel3.Controls.Add(Me.label10)
        Me.Panel3.Controls.Add(Me.label11)
        Me.Panel3.Controls.Add(Me.label12)
        Me.Panel3.Controls.Add(Me.txtmachinenum)
        Me.Panel3.Controls.Add(Me.label13)
        Me.Panel3.Controls.Add(Me.label14)
        Me.Panel3.Controls.Add(Me.label16)
        Me.Panel3.Controls.Add(Me.txtNumGLog)
        Me.Panel3.Controls.Add(Me.label17)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.txtParentName)
        Me.Panel3.Controls.Add(Me.txtNumFinger)
        Me.Panel3.Controls.Add(Me.txtText)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.txtIpaddress)
        Me.Panel3.Controls.Add(Me.txtNumUser)
        Me.Panel3.Controls.Add(Me.txtport)
        Me.Panel3.Controls.Add(Me.label18)
        Me.Panel3.Controls.Add(Me.txtfirmware)
        Me.Panel3.Controls.Add(Me.label21)
        Me.Panel3.Controls.Add(Me.label23)
        Me.Panel3.Controls.Add(Me.label24)
        Me.Panel3.Controls.Add(Me.label25)
        Me.Panel3.Controls.Add(Me.label26)
        Me.Panel3.Controls.Add(Me.txtserialnumber)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 17)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(324, 342)
        Me.Panel3.TabIndex = 67
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(205, 257)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(30, 13)
        Me.Label43.TabIndex = 111
        Me.Label43.Text = "Face"
        '
        'txtNumFace
        '
        Me.txtNumFace.AutoSize = True
        Me.txtNumFace.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.txtNumFace.ForeColor = System.Drawing.Color.Red
        Me.txtNumFace.Location = New System.Drawing.Point(141, 257)
        Me.txtNumFace.Name = "txtNumFace"
        Me.txtNumFace.Size = New System.Drawing.Size(23, 13)
        Me.txtNumFace.TabIndex = 108
        Me.txtNumFace.Text = "n/a"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(33, 257)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(69, 13)
        Me.Label37.TabIndex = 105
        Me.Label37.Text = "Face Count"
        '
        'txtconnect
        '
        Me.txtconnect.AutoSize = True
        Me.txtconnect.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtconnect.ForeColor = System.Drawing.Color.Blue
        Me.txtconnect.Location = New System.Drawing.Point(18, 171)
        Me.txtconnect.Name = "txtconnect"
        Me.txtconnect.Size = New System.Drawing.Size(69, 19)
        Me.txtconnect.TabIndex = 102
        Me.txtconnect.Text = "TCP/IP"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(18, 153)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 13)
        Me.Label9.TabIndex = 101
        Me.Label9.Text = "Connection"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(205, 221)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(41, 13)
        Me.Label32.TabIndex = 100
        Me.Label32.Text = "Record"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(205, 239)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(37, 13)
        Me.Label20.TabIndex = 99
        Me.Label20.Text = "Finger"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(205, 204)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(29, 13)
        Me.Label15.TabIndex = 98
        Me.Label15.Text = "User"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(13, 21)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(110, 110)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 97
        Me.PictureBox1.TabStop = False
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.Location = New System.Drawing.Point(224, 26)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(23, 13)
        Me.label7.TabIndex = 75
        Me.label7.Text = "n/a"
        '
        'txtdetail
        '
        Me.txtdetail.AutoSize = True
        Me.txtdetail.Location = New System.Drawing.Point(240, 7)
        Me.txtdetail.Name = "txtdetail"
        Me.txtdetail.Size = New System.Drawing.Size(78, 13)
        Me.txtdetail.TabIndex = 96
        Me.txtdetail.Text = "<ไม่พบข้อมูล>"
        Me.txtdetail.Visible = False
        '
        'label8
        '
        Me.label8.AutoSize = True
        Me.label8.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label8.Location = New System.Drawing.Point(9, -4)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(73, 23)
        Me.label8.TabIndex = 69
        Me.label8.Text = "Device"
        '
        'label10
        '
        Me.label10.AutoSize = True
        Me.label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label10.Location = New System.Drawing.Point(176, 50)
        Me.label10.Name = "label10"
        Me.label10.Size = New System.Drawing.Size(103, 13)
        Me.label10.TabIndex = 95
        Me.label10.Text = "รายละเอียดเพิ่มเติม"
        Me.label10.Visible = False
        '
        'label11
        '
        Me.label11.AutoSize = True
        Me.label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label11.Location = New System.Drawing.Point(140, 26)
        Me.label11.Name = "label11"
        Me.label11.Size = New System.Drawing.Size(39, 13)
        Me.label11.TabIndex = 70
        Me.label11.Text = "Name"
        '
        'label12
        '
        Me.label12.AutoSize = True
        Me.label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label12.Location = New System.Drawing.Point(140, 43)
        Me.label12.Name = "label12"
        Me.label12.Size = New System.Drawing.Size(35, 13)
        Me.label12.TabIndex = 71
        Me.label12.Text = "Type"
        '
        'txtmachinenum
        '
        Me.txtmachinenum.AutoSize = True
        Me.txtmachinenum.Location = New System.Drawing.Point(224, 134)
        Me.txtmachinenum.Name = "txtmachinenum"
        Me.txtmachinenum.Size = New System.Drawing.Size(23, 13)
        Me.txtmachinenum.TabIndex = 94
        Me.txtmachinenum.Text = "n/a"
        '
        'label13
        '
        Me.label13.AutoSize = True
        Me.label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label13.Location = New System.Drawing.Point(140, 60)
        Me.label13.Name = "label13"
        Me.label13.Size = New System.Drawing.Size(41, 13)
        Me.label13.TabIndex = 72
        Me.label13.Text = "Model"
        '
        'label14
        '
        Me.label14.AutoSize = True
        Me.label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label14.Location = New System.Drawing.Point(140, 134)
        Me.label14.Name = "label14"
        Me.label14.Size = New System.Drawing.Size(62, 13)
        Me.label14.TabIndex = 93
        Me.label14.Text = "Device No"
        '
        'label16
        '
        Me.label16.AutoSize = True
        Me.label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label16.Location = New System.Drawing.Point(140, 116)
        Me.label16.Name = "label16"
        Me.label16.Size = New System.Drawing.Size(68, 13)
        Me.label16.TabIndex = 73
        Me.label16.Text = "IP Address"
        '
        'txtNumGLog
        '
        Me.txtNumGLog.AutoSize = True
        Me.txtNumGLog.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.txtNumGLog.ForeColor = System.Drawing.Color.Red
        Me.txtNumGLog.Location = New System.Drawing.Point(141, 221)
        Me.txtNumGLog.Name = "txtNumGLog"
        Me.txtNumGLog.Size = New System.Drawing.Size(23, 13)
        Me.txtNumGLog.TabIndex = 92
        Me.txtNumGLog.Text = "n/a"
        '
        'label17
        '
        Me.label17.AutoSize = True
        Me.label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label17.Location = New System.Drawing.Point(140, 152)
        Me.label17.Name = "label17"
        Me.label17.Size = New System.Drawing.Size(78, 13)
        Me.label17.TabIndex = 74
        Me.label17.Text = "Port Number"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(33, 221)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(78, 13)
        Me.Label22.TabIndex = 91
        Me.Label22.Text = "Time Record"
        '
        'txtParentName
        '
        Me.txtParentName.AutoSize = True
        Me.txtParentName.Location = New System.Drawing.Point(224, 43)
        Me.txtParentName.Name = "txtParentName"
        Me.txtParentName.Size = New System.Drawing.Size(23, 13)
        Me.txtParentName.TabIndex = 76
        Me.txtParentName.Text = "n/a"
        '
        'txtNumFinger
        '
        Me.txtNumFinger.AutoSize = True
        Me.txtNumFinger.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.txtNumFinger.ForeColor = System.Drawing.Color.Red
        Me.txtNumFinger.Location = New System.Drawing.Point(141, 240)
        Me.txtNumFinger.Name = "txtNumFinger"
        Me.txtNumFinger.Size = New System.Drawing.Size(23, 13)
        Me.txtNumFinger.TabIndex = 90
        Me.txtNumFinger.Text = "n/a"
        '
        'txtText
        '
        Me.txtText.AutoSize = True
        Me.txtText.Location = New System.Drawing.Point(224, 60)
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(23, 13)
        Me.txtText.TabIndex = 77
        Me.txtText.Text = "n/a"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(33, 239)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(78, 13)
        Me.Label19.TabIndex = 89
        Me.Label19.Text = "Finger Count"
        '
        'txtIpaddress
        '
        Me.txtIpaddress.AutoSize = True
        Me.txtIpaddress.Location = New System.Drawing.Point(224, 116)
        Me.txtIpaddress.Name = "txtIpaddress"
        Me.txtIpaddress.Size = New System.Drawing.Size(23, 13)
        Me.txtIpaddress.TabIndex = 78
        Me.txtIpaddress.Text = "n/a"
        '
        'txtNumUser
        '
        Me.txtNumUser.AutoSize = True
        Me.txtNumUser.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.txtNumUser.ForeColor = System.Drawing.Color.Red
        Me.txtNumUser.Location = New System.Drawing.Point(141, 203)
        Me.txtNumUser.Name = "txtNumUser"
        Me.txtNumUser.Size = New System.Drawing.Size(23, 13)
        Me.txtNumUser.TabIndex = 88
        Me.txtNumUser.Text = "n/a"
        '
        'txtport
        '
        Me.txtport.AutoSize = True
        Me.txtport.Location = New System.Drawing.Point(224, 152)
        Me.txtport.Name = "txtport"
        Me.txtport.Size = New System.Drawing.Size(23, 13)
        Me.txtport.TabIndex = 79
        Me.txtport.Text = "n/a"
        '
        'label18
        '
        Me.label18.AutoSize = True
        Me.label18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.label18.Location = New System.Drawing.Point(240, 20)
        Me.label18.Name = "label18"
        Me.label18.Size = New System.Drawing.Size(39, 13)
        Me.label18.TabIndex = 80
        Me.label18.Text = "สถานะ"
        Me.label18.Visible = False
        '
        'txtfirmware
        '
        Me.txtfirmware.AutoSize = True
        Me.txtfirmware.ForeColor = System.Drawing.Color.Blue
        Me.txtfirmware.Location = New System.Drawing.Point(224, 98)
        Me.txtfirmware.Name = "txtfirmware"
        Me.txtfirmware.Size = New System.Drawing.Size(23, 13)
        Me.txtfirmware.TabIndex = 87
        Me.txtfirmware.Text = "n/a"
        '
        'label21
        '
        Me.label21.AutoSize = True
        Me.label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label21.Location = New System.Drawing.Point(140, 80)
        Me.label21.Name = "label21"
        Me.label21.Size = New System.Drawing.Size(80, 13)
        Me.label21.TabIndex = 81
        Me.label21.Text = "Device Serial"
        '
        'label23
        '
        Me.label23.AutoSize = True
        Me.label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label23.Location = New System.Drawing.Point(33, 204)
        Me.label23.Name = "label23"
        Me.label23.Size = New System.Drawing.Size(69, 13)
        Me.label23.TabIndex = 86
        Me.label23.Text = "User Count"
        '
        'label24
        '
        Me.label24.AutoSize = True
        Me.label24.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.label24.Location = New System.Drawing.Point(240, 37)
        Me.label24.Name = "label24"
        Me.label24.Size = New System.Drawing.Size(73, 13)
        Me.label24.TabIndex = 82
        Me.label24.Text = "Sensor Serial"
        Me.label24.Visible = False
        '
        'label25
        '
        Me.label25.AutoSize = True
        Me.label25.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.label25.Location = New System.Drawing.Point(241, 57)
        Me.label25.Name = "label25"
        Me.label25.Size = New System.Drawing.Size(72, 13)
        Me.label25.TabIndex = 85
        Me.label25.Text = "Mac address"
        Me.label25.Visible = False
        '
        'label26
        '
        Me.label26.AutoSize = True
        Me.label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label26.Location = New System.Drawing.Point(140, 98)
        Me.label26.Name = "label26"
        Me.label26.Size = New System.Drawing.Size(60, 13)
        Me.label26.TabIndex = 84
        Me.label26.Text = "Firmware"
        '
        'txtserialnumber
        '
        Me.txtserialnumber.AutoSize = True
        Me.txtserialnumber.ForeColor = System.Drawing.Color.Blue
        Me.txtserialnumber.Location = New System.Drawing.Point(224, 80)
        Me.txtserialnumber.Name = "txtserialnumber"
        Me.txtserialnumber.Size = New System.Drawing.Size(23, 13)
        Me.txtserialnumber.TabIndex = 83
        Me.txtserialnumber.Text = "n/a"
        '
        'txtmacaddress
        '
        Me.txtmacaddress.AutoSize = True
        Me.txtmacaddress.ForeColor = System.Drawing.Color.Blue
        Me.txtmacaddress.Location = New System.Drawing.Point(342, 240)
        Me.txtmacaddress.Name = "txtmacaddress"
        Me.txtmacaddress.Size = New System.Drawing.Size(23, 13)
        Me.txtmacaddress.TabIndex = 47
        Me.txtmacaddress.Text = "n/a"
        Me.txtmacaddress.Visible = False
        '
        'txtState
        '
        Me.txtState.AutoSize = True
        Me.txtState.ForeColor = System.Drawing.Color.Blue
        Me.txtState.Location = New System.Drawing.Point(342, 186)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(23, 13)
        Me.txtState.TabIndex = 40
        Me.txtState.Text = "n/a"
        Me.txtState.Visible = False
        '
        'txtsensorSN
        '
        Me.txtsensorSN.AutoSize = True
        Me.txtsensorSN.ForeColor = System.Drawing.Color.Blue
        Me.txtsensorSN.Location = New System.Drawing.Point(342, 213)
        Me.txtsensorSN.Name = "txtsensorSN"
        Me.txtsensorSN.Size = New System.Drawing.Size(23, 13)
        Me.txtsensorSN.TabIndex = 42
        Me.txtsensorSN.Text = "n/a"
        Me.txtsensorSN.Visible = False
        '
        'SplitContainer7
        '
        Me.SplitContainer7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer7.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer7.Name = "SplitContainer7"
        Me.SplitContainer7.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer7.Panel1
        '
        Me.SplitContainer7.Panel1.Controls.Add(Me.recordListBox)
        '
        'SplitContainer7.Panel2
        '
        Me.SplitContainer7.Panel2.Controls.Add(Me.Button33)
        Me.SplitContainer7.Size = New System.Drawing.Size(500, 362)
        Me.SplitContainer7.SplitterDistance = 333
        Me.SplitContainer7.SplitterWidth = 1
        Me.SplitContainer7.TabIndex = 4
        '
        'recordListBox
        '
        Me.recordListBox.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col1})
        Me.recordListBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.recordListBox.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.recordListBox.Location = New System.Drawing.Point(0, 0)
        Me.recordListBox.Name = "recordListBox"
        Me.recordListBox.Size = New System.Drawing.Size(500, 333)
        Me.recordListBox.TabIndex = 26
        Me.recordListBox.UseCompatibleStateImageBehavior = False
        Me.recordListBox.View = System.Windows.Forms.View.Details
        '
        'col1
        '
        Me.col1.Width = 400
        '
        'Button33
        '
        Me.Button33.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Button33.Location = New System.Drawing.Point(0, 3)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(500, 25)
        Me.Button33.TabIndex = 3
        Me.Button33.Text = "Export Log"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.FileName = "*.txt"
        Me.SaveFileDialog1.Filter = "Text Document|*.txt"
        '
        'ConfigToolStripMenuItem
        '
        Me.ConfigToolStripMenuItem.Name = "ConfigToolStripMenuItem"
        Me.ConfigToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.ConfigToolStripMenuItem.Text = "Config"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(107, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(205, 276)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(29, 13)
        Me.Label36.TabIndex = 114
        Me.Label36.Text = "Palm"
        Me.Label36.Visible = False
        '
        'txtNumPalm
        '
        Me.txtNumPalm.AutoSize = True
        Me.txtNumPalm.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.txtNumPalm.ForeColor = System.Drawing.Color.Red
        Me.txtNumPalm.Location = New System.Drawing.Point(141, 276)
        Me.txtNumPalm.Name = "txtNumPalm"
        Me.txtNumPalm.Size = New System.Drawing.Size(23, 13)
        Me.txtNumPalm.TabIndex = 113
        Me.txtNumPalm.Text = "n/a"
        Me.txtNumPalm.Visible = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(33, 276)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(71, 13)
        Me.Label39.TabIndex = 112
        Me.Label39.Text = "Palm Count"
        Me.Label39.Visible = False
        '
        'frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1198, 656)
        Me.Controls.Add(Me.SplitContainer3)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TALVOVEX Devices G-Series"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dinTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel1.PerformLayout()
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        Me.SplitContainer4.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.SplitContainer5.Panel1.ResumeLayout(False)
        Me.SplitContainer5.Panel1.PerformLayout()
        Me.SplitContainer5.Panel2.ResumeLayout(False)
        Me.SplitContainer5.Panel2.PerformLayout()
        Me.SplitContainer5.ResumeLayout(False)
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.txtid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.SplitContainer6.Panel1.ResumeLayout(False)
        Me.SplitContainer6.Panel2.ResumeLayout(False)
        Me.SplitContainer6.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.groupBox5.ResumeLayout(False)
        Me.groupBox5.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer7.Panel1.ResumeLayout(False)
        Me.SplitContainer7.Panel2.ResumeLayout(False)
        Me.SplitContainer7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
