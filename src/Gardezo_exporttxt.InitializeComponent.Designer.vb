Partial Public Class Gardezo_exporttxt
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.btadd1 = New System.Windows.Forms.Button
        Me.btadd2 = New System.Windows.Forms.Button
        Me.btback1 = New System.Windows.Forms.Button
        Me.btback2 = New System.Windows.Forms.Button
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtFdevice = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.comboBox2 = New System.Windows.Forms.TextBox
        Me.RadioButton15 = New System.Windows.Forms.RadioButton
        Me.RadioButton16 = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.ListBox3 = New System.Windows.Forms.ListBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ChkFront = New System.Windows.Forms.CheckBox
        Me.rdFSym = New System.Windows.Forms.RadioButton
        Me.rdFSpace = New System.Windows.Forms.RadioButton
        Me.rdFTab = New System.Windows.Forms.RadioButton
        Me.tbFvalue = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ChkBetweenBack = New System.Windows.Forms.CheckBox
        Me.rdBSym = New System.Windows.Forms.RadioButton
        Me.rdBSpace = New System.Windows.Forms.RadioButton
        Me.rdBTab = New System.Windows.Forms.RadioButton
        Me.tbBvalue = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Txtdir = New System.Windows.Forms.TextBox
        Me.btopen = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.txtsendtext = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(520, 300)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.RadioButton5)
        Me.TabPage1.Controls.Add(Me.RadioButton4)
        Me.TabPage1.Controls.Add(Me.RadioButton3)
        Me.TabPage1.Controls.Add(Me.RadioButton2)
        Me.TabPage1.Controls.Add(Me.RadioButton1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(512, 274)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "File type"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(20, 20)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(200, 17)
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Text file (*.txt)"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(20, 48)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(200, 17)
        Me.RadioButton2.TabIndex = 2
        Me.RadioButton2.Text = "Excel (*.xls)"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(20, 76)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(200, 17)
        Me.RadioButton3.TabIndex = 3
        Me.RadioButton3.Text = "Word (*.doc)"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(20, 104)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(200, 17)
        Me.RadioButton4.TabIndex = 4
        Me.RadioButton4.Text = "CSV (*.csv)"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(20, 132)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(200, 17)
        Me.RadioButton5.TabIndex = 5
        Me.RadioButton5.Text = "Data file (*.dat)"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ListBox2)
        Me.TabPage2.Controls.Add(Me.btback2)
        Me.TabPage2.Controls.Add(Me.btback1)
        Me.TabPage2.Controls.Add(Me.btadd2)
        Me.TabPage2.Controls.Add(Me.btadd1)
        Me.TabPage2.Controls.Add(Me.ListBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(512, 274)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Columns"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(10, 10)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(200, 251)
        Me.ListBox1.TabIndex = 6
        '
        'btadd1
        '
        Me.btadd1.Location = New System.Drawing.Point(221, 60)
        Me.btadd1.Name = "btadd1"
        Me.btadd1.Size = New System.Drawing.Size(70, 27)
        Me.btadd1.TabIndex = 7
        Me.btadd1.Text = ">"
        Me.btadd1.UseVisualStyleBackColor = True
        '
        'btadd2
        '
        Me.btadd2.Location = New System.Drawing.Point(221, 95)
        Me.btadd2.Name = "btadd2"
        Me.btadd2.Size = New System.Drawing.Size(70, 27)
        Me.btadd2.TabIndex = 8
        Me.btadd2.Text = ">>"
        Me.btadd2.UseVisualStyleBackColor = True
        '
        'btback1
        '
        Me.btback1.Location = New System.Drawing.Point(221, 130)
        Me.btback1.Name = "btback1"
        Me.btback1.Size = New System.Drawing.Size(70, 27)
        Me.btback1.TabIndex = 9
        Me.btback1.Text = "<"
        Me.btback1.UseVisualStyleBackColor = True
        '
        'btback2
        '
        Me.btback2.Location = New System.Drawing.Point(221, 165)
        Me.btback2.Name = "btback2"
        Me.btback2.Size = New System.Drawing.Size(70, 27)
        Me.btback2.TabIndex = 10
        Me.btback2.Text = "<<"
        Me.btback2.UseVisualStyleBackColor = True
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(302, 10)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(200, 251)
        Me.ListBox2.TabIndex = 11
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TextBox7)
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Controls.Add(Me.RadioButton16)
        Me.TabPage4.Controls.Add(Me.RadioButton15)
        Me.TabPage4.Controls.Add(Me.comboBox2)
        Me.TabPage4.Controls.Add(Me.Label7)
        Me.TabPage4.Controls.Add(Me.TextBox2)
        Me.TabPage4.Controls.Add(Me.Label6)
        Me.TabPage4.Controls.Add(Me.CheckBox2)
        Me.TabPage4.Controls.Add(Me.TextBox6)
        Me.TabPage4.Controls.Add(Me.Label8)
        Me.TabPage4.Controls.Add(Me.txtFdevice)
        Me.TabPage4.Controls.Add(Me.Label3)
        Me.TabPage4.Controls.Add(Me.TextBox4)
        Me.TabPage4.Controls.Add(Me.Label2)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(512, 274)
        Me.TabPage4.TabIndex = 2
        Me.TabPage4.Text = "Format"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Number format"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(180, 12)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(150, 21)
        Me.TextBox4.TabIndex = 13
        Me.TextBox4.Text = "00000"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Device number format"
        '
        'txtFdevice
        '
        Me.txtFdevice.Location = New System.Drawing.Point(180, 39)
        Me.txtFdevice.Name = "txtFdevice"
        Me.txtFdevice.Size = New System.Drawing.Size(150, 21)
        Me.txtFdevice.TabIndex = 15
        Me.txtFdevice.Text = "0"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 69)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(130, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Date and time format"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(180, 66)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(150, 21)
        Me.TextBox6.TabIndex = 17
        Me.TextBox6.Text = "dd/MM/yyyy HH:mm"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(10, 98)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(250, 17)
        Me.CheckBox2.TabIndex = 18
        Me.CheckBox2.Text = "Date and time in separate formats"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Enabled = False
        Me.Label6.Location = New System.Drawing.Point(30, 125)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(130, 13)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Date format"
        '
        'TextBox2
        '
        Me.TextBox2.Enabled = False
        Me.TextBox2.Location = New System.Drawing.Point(180, 122)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(150, 21)
        Me.TextBox2.TabIndex = 20
        Me.TextBox2.Text = "dd/MM/yyyy"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Enabled = False
        Me.Label7.Location = New System.Drawing.Point(30, 152)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(130, 13)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "Time format"
        '
        'comboBox2
        '
        Me.comboBox2.Enabled = False
        Me.comboBox2.Location = New System.Drawing.Point(180, 149)
        Me.comboBox2.Name = "comboBox2"
        Me.comboBox2.Size = New System.Drawing.Size(150, 21)
        Me.comboBox2.TabIndex = 22
        Me.comboBox2.Text = "HH:mm:ss"
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Checked = True
        Me.RadioButton15.Enabled = False
        Me.RadioButton15.Location = New System.Drawing.Point(30, 178)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(130, 17)
        Me.RadioButton15.TabIndex = 23
        Me.RadioButton15.TabStop = True
        Me.RadioButton15.Text = "Date, then time"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.Enabled = False
        Me.RadioButton16.Location = New System.Drawing.Point(180, 178)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(130, 17)
        Me.RadioButton16.TabIndex = 24
        Me.RadioButton16.Text = "Time, then date"
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Enabled = False
        Me.Label4.Location = New System.Drawing.Point(30, 207)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(130, 13)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Spaces between"
        '
        'TextBox7
        '
        Me.TextBox7.Enabled = False
        Me.TextBox7.Location = New System.Drawing.Point(180, 204)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(50, 21)
        Me.TextBox7.TabIndex = 26
        Me.TextBox7.Text = "1"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox1)
        Me.TabPage5.Controls.Add(Me.GroupBox2)
        Me.TabPage5.Controls.Add(Me.ListBox3)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(512, 274)
        Me.TabPage5.TabIndex = 3
        Me.TabPage5.Text = "Spacing"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'ListBox3
        '
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.Location = New System.Drawing.Point(10, 10)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(180, 251)
        Me.ListBox3.TabIndex = 27
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.tbFvalue)
        Me.GroupBox2.Controls.Add(Me.rdFTab)
        Me.GroupBox2.Controls.Add(Me.rdFSpace)
        Me.GroupBox2.Controls.Add(Me.rdFSym)
        Me.GroupBox2.Controls.Add(Me.ChkFront)
        Me.GroupBox2.Location = New System.Drawing.Point(200, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(302, 105)
        Me.GroupBox2.TabIndex = 28
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Before the first column"
        '
        'ChkFront
        '
        Me.ChkFront.AutoSize = True
        Me.ChkFront.Location = New System.Drawing.Point(10, 20)
        Me.ChkFront.Name = "ChkFront"
        Me.ChkFront.Size = New System.Drawing.Size(100, 17)
        Me.ChkFront.TabIndex = 29
        Me.ChkFront.Text = "Add"
        Me.ChkFront.UseVisualStyleBackColor = True
        '
        'rdFSym
        '
        Me.rdFSym.AutoSize = True
        Me.rdFSym.Enabled = False
        Me.rdFSym.Location = New System.Drawing.Point(10, 45)
        Me.rdFSym.Name = "rdFSym"
        Me.rdFSym.Size = New System.Drawing.Size(80, 17)
        Me.rdFSym.TabIndex = 30
        Me.rdFSym.Text = "Symbol"
        Me.rdFSym.UseVisualStyleBackColor = True
        '
        'rdFSpace
        '
        Me.rdFSpace.AutoSize = True
        Me.rdFSpace.Enabled = False
        Me.rdFSpace.Location = New System.Drawing.Point(100, 45)
        Me.rdFSpace.Name = "rdFSpace"
        Me.rdFSpace.Size = New System.Drawing.Size(80, 17)
        Me.rdFSpace.TabIndex = 31
        Me.rdFSpace.Text = "Spaces"
        Me.rdFSpace.UseVisualStyleBackColor = True
        '
        'rdFTab
        '
        Me.rdFTab.AutoSize = True
        Me.rdFTab.Enabled = False
        Me.rdFTab.Location = New System.Drawing.Point(190, 45)
        Me.rdFTab.Name = "rdFTab"
        Me.rdFTab.Size = New System.Drawing.Size(80, 17)
        Me.rdFTab.TabIndex = 32
        Me.rdFTab.Text = "Tab"
        Me.rdFTab.UseVisualStyleBackColor = True
        '
        'tbFvalue
        '
        Me.tbFvalue.Location = New System.Drawing.Point(10, 72)
        Me.tbFvalue.Name = "tbFvalue"
        Me.tbFvalue.Size = New System.Drawing.Size(100, 21)
        Me.tbFvalue.TabIndex = 33
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tbBvalue)
        Me.GroupBox1.Controls.Add(Me.rdBTab)
        Me.GroupBox1.Controls.Add(Me.rdBSpace)
        Me.GroupBox1.Controls.Add(Me.rdBSym)
        Me.GroupBox1.Controls.Add(Me.ChkBetweenBack)
        Me.GroupBox1.Location = New System.Drawing.Point(200, 125)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(302, 105)
        Me.GroupBox1.TabIndex = 34
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "After the column"
        '
        'ChkBetweenBack
        '
        Me.ChkBetweenBack.AutoSize = True
        Me.ChkBetweenBack.Location = New System.Drawing.Point(10, 20)
        Me.ChkBetweenBack.Name = "ChkBetweenBack"
        Me.ChkBetweenBack.Size = New System.Drawing.Size(100, 17)
        Me.ChkBetweenBack.TabIndex = 35
        Me.ChkBetweenBack.Text = "Add"
        Me.ChkBetweenBack.UseVisualStyleBackColor = True
        '
        'rdBSym
        '
        Me.rdBSym.AutoSize = True
        Me.rdBSym.Enabled = False
        Me.rdBSym.Location = New System.Drawing.Point(10, 45)
        Me.rdBSym.Name = "rdBSym"
        Me.rdBSym.Size = New System.Drawing.Size(80, 17)
        Me.rdBSym.TabIndex = 36
        Me.rdBSym.Text = "Symbol"
        Me.rdBSym.UseVisualStyleBackColor = True
        '
        'rdBSpace
        '
        Me.rdBSpace.AutoSize = True
        Me.rdBSpace.Enabled = False
        Me.rdBSpace.Location = New System.Drawing.Point(100, 45)
        Me.rdBSpace.Name = "rdBSpace"
        Me.rdBSpace.Size = New System.Drawing.Size(80, 17)
        Me.rdBSpace.TabIndex = 37
        Me.rdBSpace.Text = "Spaces"
        Me.rdBSpace.UseVisualStyleBackColor = True
        '
        'rdBTab
        '
        Me.rdBTab.AutoSize = True
        Me.rdBTab.Enabled = False
        Me.rdBTab.Location = New System.Drawing.Point(190, 45)
        Me.rdBTab.Name = "rdBTab"
        Me.rdBTab.Size = New System.Drawing.Size(80, 17)
        Me.rdBTab.TabIndex = 38
        Me.rdBTab.Text = "Tab"
        Me.rdBTab.UseVisualStyleBackColor = True
        '
        'tbBvalue
        '
        Me.tbBvalue.Location = New System.Drawing.Point(10, 72)
        Me.tbBvalue.Name = "tbBvalue"
        Me.tbBvalue.Size = New System.Drawing.Size(100, 21)
        Me.tbBvalue.TabIndex = 39
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ProgressBar1)
        Me.Panel1.Controls.Add(Me.txtsendtext)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.btopen)
        Me.Panel1.Controls.Add(Me.Txtdir)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 300)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(520, 120)
        Me.Panel1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(504, 22)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txtdir
        '
        Me.Txtdir.Location = New System.Drawing.Point(8, 38)
        Me.Txtdir.Name = "Txtdir"
        Me.Txtdir.Size = New System.Drawing.Size(420, 21)
        Me.Txtdir.TabIndex = 41
        '
        'btopen
        '
        Me.btopen.Location = New System.Drawing.Point(434, 37)
        Me.btopen.Name = "btopen"
        Me.btopen.Size = New System.Drawing.Size(78, 23)
        Me.btopen.TabIndex = 42
        Me.btopen.Text = "Browse..."
        Me.btopen.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(8, 68)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(200, 17)
        Me.CheckBox1.TabIndex = 43
        Me.CheckBox1.Text = "Open the file after export"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(256, 64)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 27)
        Me.Button1.TabIndex = 44
        Me.Button1.Text = "Default"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtsendtext
        '
        Me.txtsendtext.Location = New System.Drawing.Point(352, 64)
        Me.txtsendtext.Name = "txtsendtext"
        Me.txtsendtext.Size = New System.Drawing.Size(160, 27)
        Me.txtsendtext.TabIndex = 45
        Me.txtsendtext.Text = "Export"
        Me.txtsendtext.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Visible = False
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 98)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(504, 14)
        Me.ProgressBar1.TabIndex = 46
        '
        'Gardezo_exporttxt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 420)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Gardezo_exporttxt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Export"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
