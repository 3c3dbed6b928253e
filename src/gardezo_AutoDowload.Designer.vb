<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gardezo_AutoDowload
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(gardezo_AutoDowload))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.SplitBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.txtPath = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.SaturdayCheck = New System.Windows.Forms.CheckBox()
        Me.FridayCheck = New System.Windows.Forms.CheckBox()
        Me.ThursdayCheck = New System.Windows.Forms.CheckBox()
        Me.WednesdayCheck = New System.Windows.Forms.CheckBox()
        Me.TuesdayCheck = New System.Windows.Forms.CheckBox()
        Me.MondayCheck = New System.Windows.Forms.CheckBox()
        Me.SundayCheck = New System.Windows.Forms.CheckBox()
        Me.SaveChkB = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DvSelectState = New System.Windows.Forms.Label()
        Me.DvSelectNo = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CheckTime7 = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.MaskedTextBox7 = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox10 = New System.Windows.Forms.MaskedTextBox()
        Me.CheckTime6 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.MaskedTextBox3 = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox4 = New System.Windows.Forms.MaskedTextBox()
        Me.CheckTime5 = New System.Windows.Forms.CheckBox()
        Me.CheckTime4 = New System.Windows.Forms.CheckBox()
        Me.CheckTime3 = New System.Windows.Forms.CheckBox()
        Me.CheckTime2 = New System.Windows.Forms.CheckBox()
        Me.CheckTime1 = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.MaskedTextBox11 = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox12 = New System.Windows.Forms.MaskedTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.MaskedTextBox14 = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox15 = New System.Windows.Forms.MaskedTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.MaskedTextBox8 = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox9 = New System.Windows.Forms.MaskedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.MaskedTextBox5 = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox6 = New System.Windows.Forms.MaskedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MaskedTextBox2 = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.SplitBox)
        Me.GroupBox1.Controls.Add(Me.GroupBox6)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.SaveChkB)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.ListView1)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(625, 600)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Auto Download"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(434, 25)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 40)
        Me.Button5.TabIndex = 82
        Me.Button5.Text = "Format Text"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'SplitBox
        '
        Me.SplitBox.AutoSize = True
        Me.SplitBox.Location = New System.Drawing.Point(299, 101)
        Me.SplitBox.Name = "SplitBox"
        Me.SplitBox.Size = New System.Drawing.Size(81, 17)
        Me.SplitBox.TabIndex = 81
        Me.SplitBox.Text = "Split Device"
        Me.SplitBox.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Controls.Add(Me.Button4)
        Me.GroupBox6.Controls.Add(Me.txtPath)
        Me.GroupBox6.Location = New System.Drawing.Point(35, 125)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(555, 53)
        Me.GroupBox6.TabIndex = 80
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Save Download Log"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(18, 25)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(66, 13)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "Save Path : "
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(474, 19)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 2
        Me.Button4.Text = "Browser"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'txtPath
        '
        Me.txtPath.Location = New System.Drawing.Point(98, 21)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.ReadOnly = True
        Me.txtPath.Size = New System.Drawing.Size(370, 21)
        Me.txtPath.TabIndex = 1
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.SaturdayCheck)
        Me.GroupBox4.Controls.Add(Me.FridayCheck)
        Me.GroupBox4.Controls.Add(Me.ThursdayCheck)
        Me.GroupBox4.Controls.Add(Me.WednesdayCheck)
        Me.GroupBox4.Controls.Add(Me.TuesdayCheck)
        Me.GroupBox4.Controls.Add(Me.MondayCheck)
        Me.GroupBox4.Controls.Add(Me.SundayCheck)
        Me.GroupBox4.Location = New System.Drawing.Point(35, 184)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(10)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(215, 195)
        Me.GroupBox4.TabIndex = 45
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Days"
        '
        'SaturdayCheck
        '
        Me.SaturdayCheck.AutoSize = True
        Me.SaturdayCheck.Location = New System.Drawing.Point(17, 170)
        Me.SaturdayCheck.Name = "SaturdayCheck"
        Me.SaturdayCheck.Size = New System.Drawing.Size(70, 17)
        Me.SaturdayCheck.TabIndex = 79
        Me.SaturdayCheck.Text = "Saturday"
        Me.SaturdayCheck.UseVisualStyleBackColor = True
        '
        'FridayCheck
        '
        Me.FridayCheck.AutoSize = True
        Me.FridayCheck.Location = New System.Drawing.Point(17, 145)
        Me.FridayCheck.Name = "FridayCheck"
        Me.FridayCheck.Size = New System.Drawing.Size(56, 17)
        Me.FridayCheck.TabIndex = 78
        Me.FridayCheck.Text = "Friday"
        Me.FridayCheck.UseVisualStyleBackColor = True
        '
        'ThursdayCheck
        '
        Me.ThursdayCheck.AutoSize = True
        Me.ThursdayCheck.Location = New System.Drawing.Point(17, 120)
        Me.ThursdayCheck.Name = "ThursdayCheck"
        Me.ThursdayCheck.Size = New System.Drawing.Size(71, 17)
        Me.ThursdayCheck.TabIndex = 77
        Me.ThursdayCheck.Text = "Thursday"
        Me.ThursdayCheck.UseVisualStyleBackColor = True
        '
        'WednesdayCheck
        '
        Me.WednesdayCheck.AutoSize = True
        Me.WednesdayCheck.Location = New System.Drawing.Point(17, 95)
        Me.WednesdayCheck.Name = "WednesdayCheck"
        Me.WednesdayCheck.Size = New System.Drawing.Size(83, 17)
        Me.WednesdayCheck.TabIndex = 76
        Me.WednesdayCheck.Text = "Wednesday"
        Me.WednesdayCheck.UseVisualStyleBackColor = True
        '
        'TuesdayCheck
        '
        Me.TuesdayCheck.AutoSize = True
        Me.TuesdayCheck.Location = New System.Drawing.Point(17, 70)
        Me.TuesdayCheck.Name = "TuesdayCheck"
        Me.TuesdayCheck.Size = New System.Drawing.Size(67, 17)
        Me.TuesdayCheck.TabIndex = 75
        Me.TuesdayCheck.Text = "Tuesday"
        Me.TuesdayCheck.UseVisualStyleBackColor = True
        '
        'MondayCheck
        '
        Me.MondayCheck.AutoSize = True
        Me.MondayCheck.Location = New System.Drawing.Point(17, 45)
        Me.MondayCheck.Name = "MondayCheck"
        Me.MondayCheck.Size = New System.Drawing.Size(64, 17)
        Me.MondayCheck.TabIndex = 74
        Me.MondayCheck.Text = "Monday"
        Me.MondayCheck.UseVisualStyleBackColor = True
        '
        'SundayCheck
        '
        Me.SundayCheck.AutoSize = True
        Me.SundayCheck.Location = New System.Drawing.Point(17, 20)
        Me.SundayCheck.Name = "SundayCheck"
        Me.SundayCheck.Size = New System.Drawing.Size(62, 17)
        Me.SundayCheck.TabIndex = 73
        Me.SundayCheck.Text = "Sunday"
        Me.SundayCheck.UseVisualStyleBackColor = True
        '
        'SaveChkB
        '
        Me.SaveChkB.AutoSize = True
        Me.SaveChkB.Location = New System.Drawing.Point(299, 78)
        Me.SaveChkB.Name = "SaveChkB"
        Me.SaveChkB.Size = New System.Drawing.Size(70, 17)
        Me.SaveChkB.TabIndex = 0
        Me.SaveChkB.Text = "Save Log"
        Me.SaveChkB.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DvSelectState)
        Me.GroupBox2.Controls.Add(Me.DvSelectNo)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Location = New System.Drawing.Point(35, 65)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(258, 53)
        Me.GroupBox2.TabIndex = 44
        Me.GroupBox2.TabStop = False
        '
        'DvSelectState
        '
        Me.DvSelectState.AutoSize = True
        Me.DvSelectState.Location = New System.Drawing.Point(197, 24)
        Me.DvSelectState.Name = "DvSelectState"
        Me.DvSelectState.Size = New System.Drawing.Size(0, 13)
        Me.DvSelectState.TabIndex = 46
        '
        'DvSelectNo
        '
        Me.DvSelectNo.AutoSize = True
        Me.DvSelectNo.Location = New System.Drawing.Point(95, 24)
        Me.DvSelectNo.Name = "DvSelectNo"
        Me.DvSelectNo.Size = New System.Drawing.Size(0, 13)
        Me.DvSelectNo.TabIndex = 45
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(130, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "State :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(18, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "DeviceNo :"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(515, 25)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 40)
        Me.Button3.TabIndex = 43
        Me.Button3.Text = "Save Profile"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CheckTime7)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.MaskedTextBox7)
        Me.GroupBox3.Controls.Add(Me.MaskedTextBox10)
        Me.GroupBox3.Controls.Add(Me.CheckTime6)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.MaskedTextBox3)
        Me.GroupBox3.Controls.Add(Me.MaskedTextBox4)
        Me.GroupBox3.Controls.Add(Me.CheckTime5)
        Me.GroupBox3.Controls.Add(Me.CheckTime4)
        Me.GroupBox3.Controls.Add(Me.CheckTime3)
        Me.GroupBox3.Controls.Add(Me.CheckTime2)
        Me.GroupBox3.Controls.Add(Me.CheckTime1)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.MaskedTextBox11)
        Me.GroupBox3.Controls.Add(Me.MaskedTextBox12)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.MaskedTextBox14)
        Me.GroupBox3.Controls.Add(Me.MaskedTextBox15)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.MaskedTextBox8)
        Me.GroupBox3.Controls.Add(Me.MaskedTextBox9)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.MaskedTextBox5)
        Me.GroupBox3.Controls.Add(Me.MaskedTextBox6)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.MaskedTextBox2)
        Me.GroupBox3.Controls.Add(Me.MaskedTextBox1)
        Me.GroupBox3.Location = New System.Drawing.Point(263, 184)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(327, 195)
        Me.GroupBox3.TabIndex = 42
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Time"
        '
        'CheckTime7
        '
        Me.CheckTime7.AutoSize = True
        Me.CheckTime7.Location = New System.Drawing.Point(35, 170)
        Me.CheckTime7.Name = "CheckTime7"
        Me.CheckTime7.Size = New System.Drawing.Size(57, 17)
        Me.CheckTime7.TabIndex = 75
        Me.CheckTime7.Text = "Time 7"
        Me.CheckTime7.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Enabled = False
        Me.Label13.Location = New System.Drawing.Point(214, 172)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(30, 13)
        Me.Label13.TabIndex = 74
        Me.Label13.Text = "Min :"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Enabled = False
        Me.Label18.Location = New System.Drawing.Point(112, 172)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(37, 13)
        Me.Label18.TabIndex = 73
        Me.Label18.Text = "Hour :"
        '
        'MaskedTextBox7
        '
        Me.MaskedTextBox7.Enabled = False
        Me.MaskedTextBox7.Location = New System.Drawing.Point(244, 168)
        Me.MaskedTextBox7.Mask = "00"
        Me.MaskedTextBox7.Name = "MaskedTextBox7"
        Me.MaskedTextBox7.Size = New System.Drawing.Size(47, 21)
        Me.MaskedTextBox7.TabIndex = 72
        '
        'MaskedTextBox10
        '
        Me.MaskedTextBox10.Enabled = False
        Me.MaskedTextBox10.Location = New System.Drawing.Point(154, 168)
        Me.MaskedTextBox10.Mask = "00"
        Me.MaskedTextBox10.Name = "MaskedTextBox10"
        Me.MaskedTextBox10.Size = New System.Drawing.Size(47, 21)
        Me.MaskedTextBox10.TabIndex = 71
        '
        'CheckTime6
        '
        Me.CheckTime6.AutoSize = True
        Me.CheckTime6.Location = New System.Drawing.Point(35, 145)
        Me.CheckTime6.Name = "CheckTime6"
        Me.CheckTime6.Size = New System.Drawing.Size(57, 17)
        Me.CheckTime6.TabIndex = 70
        Me.CheckTime6.Text = "Time 6"
        Me.CheckTime6.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Enabled = False
        Me.Label1.Location = New System.Drawing.Point(214, 147)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 69
        Me.Label1.Text = "Min :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Enabled = False
        Me.Label9.Location = New System.Drawing.Point(112, 147)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 13)
        Me.Label9.TabIndex = 68
        Me.Label9.Text = "Hour :"
        '
        'MaskedTextBox3
        '
        Me.MaskedTextBox3.Enabled = False
        Me.MaskedTextBox3.Location = New System.Drawing.Point(244, 143)
        Me.MaskedTextBox3.Mask = "00"
        Me.MaskedTextBox3.Name = "MaskedTextBox3"
        Me.MaskedTextBox3.Size = New System.Drawing.Size(47, 21)
        Me.MaskedTextBox3.TabIndex = 67
        '
        'MaskedTextBox4
        '
        Me.MaskedTextBox4.Enabled = False
        Me.MaskedTextBox4.Location = New System.Drawing.Point(154, 143)
        Me.MaskedTextBox4.Mask = "00"
        Me.MaskedTextBox4.Name = "MaskedTextBox4"
        Me.MaskedTextBox4.Size = New System.Drawing.Size(47, 21)
        Me.MaskedTextBox4.TabIndex = 66
        '
        'CheckTime5
        '
        Me.CheckTime5.AutoSize = True
        Me.CheckTime5.Location = New System.Drawing.Point(35, 120)
        Me.CheckTime5.Name = "CheckTime5"
        Me.CheckTime5.Size = New System.Drawing.Size(57, 17)
        Me.CheckTime5.TabIndex = 65
        Me.CheckTime5.Text = "Time 5"
        Me.CheckTime5.UseVisualStyleBackColor = True
        '
        'CheckTime4
        '
        Me.CheckTime4.AutoSize = True
        Me.CheckTime4.Location = New System.Drawing.Point(35, 95)
        Me.CheckTime4.Name = "CheckTime4"
        Me.CheckTime4.Size = New System.Drawing.Size(57, 17)
        Me.CheckTime4.TabIndex = 64
        Me.CheckTime4.Text = "Time 4"
        Me.CheckTime4.UseVisualStyleBackColor = True
        '
        'CheckTime3
        '
        Me.CheckTime3.AutoSize = True
        Me.CheckTime3.Location = New System.Drawing.Point(35, 70)
        Me.CheckTime3.Name = "CheckTime3"
        Me.CheckTime3.Size = New System.Drawing.Size(57, 17)
        Me.CheckTime3.TabIndex = 63
        Me.CheckTime3.Text = "Time 3"
        Me.CheckTime3.UseVisualStyleBackColor = True
        '
        'CheckTime2
        '
        Me.CheckTime2.AutoSize = True
        Me.CheckTime2.Location = New System.Drawing.Point(35, 45)
        Me.CheckTime2.Name = "CheckTime2"
        Me.CheckTime2.Size = New System.Drawing.Size(57, 17)
        Me.CheckTime2.TabIndex = 62
        Me.CheckTime2.Text = "Time 2"
        Me.CheckTime2.UseVisualStyleBackColor = True
        '
        'CheckTime1
        '
        Me.CheckTime1.AutoSize = True
        Me.CheckTime1.Location = New System.Drawing.Point(35, 20)
        Me.CheckTime1.Name = "CheckTime1"
        Me.CheckTime1.Size = New System.Drawing.Size(57, 17)
        Me.CheckTime1.TabIndex = 61
        Me.CheckTime1.Text = "Time 1"
        Me.CheckTime1.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Enabled = False
        Me.Label12.Location = New System.Drawing.Point(214, 122)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(30, 13)
        Me.Label12.TabIndex = 60
        Me.Label12.Text = "Min :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Enabled = False
        Me.Label14.Location = New System.Drawing.Point(112, 122)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(37, 13)
        Me.Label14.TabIndex = 59
        Me.Label14.Text = "Hour :"
        '
        'MaskedTextBox11
        '
        Me.MaskedTextBox11.Enabled = False
        Me.MaskedTextBox11.Location = New System.Drawing.Point(244, 118)
        Me.MaskedTextBox11.Mask = "00"
        Me.MaskedTextBox11.Name = "MaskedTextBox11"
        Me.MaskedTextBox11.Size = New System.Drawing.Size(47, 21)
        Me.MaskedTextBox11.TabIndex = 58
        '
        'MaskedTextBox12
        '
        Me.MaskedTextBox12.Enabled = False
        Me.MaskedTextBox12.Location = New System.Drawing.Point(154, 118)
        Me.MaskedTextBox12.Mask = "00"
        Me.MaskedTextBox12.Name = "MaskedTextBox12"
        Me.MaskedTextBox12.Size = New System.Drawing.Size(47, 21)
        Me.MaskedTextBox12.TabIndex = 57
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Enabled = False
        Me.Label15.Location = New System.Drawing.Point(214, 97)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(30, 13)
        Me.Label15.TabIndex = 56
        Me.Label15.Text = "Min :"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Enabled = False
        Me.Label17.Location = New System.Drawing.Point(112, 97)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(37, 13)
        Me.Label17.TabIndex = 55
        Me.Label17.Text = "Hour :"
        '
        'MaskedTextBox14
        '
        Me.MaskedTextBox14.Enabled = False
        Me.MaskedTextBox14.Location = New System.Drawing.Point(244, 93)
        Me.MaskedTextBox14.Mask = "00"
        Me.MaskedTextBox14.Name = "MaskedTextBox14"
        Me.MaskedTextBox14.Size = New System.Drawing.Size(47, 21)
        Me.MaskedTextBox14.TabIndex = 54
        '
        'MaskedTextBox15
        '
        Me.MaskedTextBox15.Enabled = False
        Me.MaskedTextBox15.Location = New System.Drawing.Point(154, 93)
        Me.MaskedTextBox15.Mask = "00"
        Me.MaskedTextBox15.Name = "MaskedTextBox15"
        Me.MaskedTextBox15.Size = New System.Drawing.Size(47, 21)
        Me.MaskedTextBox15.TabIndex = 53
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Enabled = False
        Me.Label8.Location = New System.Drawing.Point(214, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 13)
        Me.Label8.TabIndex = 52
        Me.Label8.Text = "Min :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Enabled = False
        Me.Label10.Location = New System.Drawing.Point(112, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 13)
        Me.Label10.TabIndex = 51
        Me.Label10.Text = "Hour :"
        '
        'MaskedTextBox8
        '
        Me.MaskedTextBox8.Enabled = False
        Me.MaskedTextBox8.Location = New System.Drawing.Point(244, 68)
        Me.MaskedTextBox8.Mask = "00"
        Me.MaskedTextBox8.Name = "MaskedTextBox8"
        Me.MaskedTextBox8.Size = New System.Drawing.Size(47, 21)
        Me.MaskedTextBox8.TabIndex = 50
        '
        'MaskedTextBox9
        '
        Me.MaskedTextBox9.Enabled = False
        Me.MaskedTextBox9.Location = New System.Drawing.Point(154, 68)
        Me.MaskedTextBox9.Mask = "00"
        Me.MaskedTextBox9.Name = "MaskedTextBox9"
        Me.MaskedTextBox9.Size = New System.Drawing.Size(47, 21)
        Me.MaskedTextBox9.TabIndex = 49
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Enabled = False
        Me.Label5.Location = New System.Drawing.Point(214, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.TabIndex = 48
        Me.Label5.Text = "Min :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Enabled = False
        Me.Label7.Location = New System.Drawing.Point(112, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 47
        Me.Label7.Text = "Hour :"
        '
        'MaskedTextBox5
        '
        Me.MaskedTextBox5.Enabled = False
        Me.MaskedTextBox5.Location = New System.Drawing.Point(244, 43)
        Me.MaskedTextBox5.Mask = "00"
        Me.MaskedTextBox5.Name = "MaskedTextBox5"
        Me.MaskedTextBox5.Size = New System.Drawing.Size(47, 21)
        Me.MaskedTextBox5.TabIndex = 46
        '
        'MaskedTextBox6
        '
        Me.MaskedTextBox6.Enabled = False
        Me.MaskedTextBox6.Location = New System.Drawing.Point(154, 43)
        Me.MaskedTextBox6.Mask = "00"
        Me.MaskedTextBox6.Name = "MaskedTextBox6"
        Me.MaskedTextBox6.Size = New System.Drawing.Size(47, 21)
        Me.MaskedTextBox6.TabIndex = 45
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Enabled = False
        Me.Label4.Location = New System.Drawing.Point(214, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 13)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "Min :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Enabled = False
        Me.Label2.Location = New System.Drawing.Point(112, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "Hour :"
        '
        'MaskedTextBox2
        '
        Me.MaskedTextBox2.Enabled = False
        Me.MaskedTextBox2.Location = New System.Drawing.Point(244, 18)
        Me.MaskedTextBox2.Mask = "00"
        Me.MaskedTextBox2.Name = "MaskedTextBox2"
        Me.MaskedTextBox2.Size = New System.Drawing.Size(47, 21)
        Me.MaskedTextBox2.TabIndex = 42
        '
        'MaskedTextBox1
        '
        Me.MaskedTextBox1.Enabled = False
        Me.MaskedTextBox1.Location = New System.Drawing.Point(154, 18)
        Me.MaskedTextBox1.Mask = "00"
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        Me.MaskedTextBox1.Size = New System.Drawing.Size(47, 21)
        Me.MaskedTextBox1.TabIndex = 41
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 25.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(49, 26)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(0, 39)
        Me.Label11.TabIndex = 23
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(35, 387)
        Me.ListView1.Margin = New System.Windows.Forms.Padding(10)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(555, 200)
        Me.ListView1.TabIndex = 22
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "DeviceNo"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "DeviceName"
        Me.ColumnHeader3.Width = 80
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Serie"
        Me.ColumnHeader6.Width = 65
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Model"
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "ConnectType"
        Me.ColumnHeader4.Width = 95
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "IPAddress"
        Me.ColumnHeader5.Width = 95
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(515, 85)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 33)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "Stop"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(434, 85)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 33)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Start"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        '
        'gardezo_AutoDowload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(644, 622)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "gardezo_AutoDowload"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Auto Dowload"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckTime5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckTime4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckTime3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckTime2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckTime1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBox11 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox12 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBox14 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox15 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBox8 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox9 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBox5 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox6 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBox2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DvSelectState As System.Windows.Forms.Label
    Friend WithEvents DvSelectNo As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents SaturdayCheck As System.Windows.Forms.CheckBox
    Friend WithEvents FridayCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ThursdayCheck As System.Windows.Forms.CheckBox
    Friend WithEvents WednesdayCheck As System.Windows.Forms.CheckBox
    Friend WithEvents TuesdayCheck As System.Windows.Forms.CheckBox
    Friend WithEvents MondayCheck As System.Windows.Forms.CheckBox
    Friend WithEvents SundayCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents SaveChkB As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents CheckTime7 As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBox7 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox10 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents CheckTime6 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBox3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents SplitBox As System.Windows.Forms.CheckBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
End Class
