<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Newsystem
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Newsystem))
        Me.btdeleteAtt = New System.Windows.Forms.Button()
        Me.btdeleteshiff = New System.Windows.Forms.Button()
        Me.btTimetable = New System.Windows.Forms.Button()
        Me.btdeleteFinger = New System.Windows.Forms.Button()
        Me.btdeleteDept = New System.Windows.Forms.Button()
        Me.btdeleteUser = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btdeleteAtt
        '
        Me.btdeleteAtt.Location = New System.Drawing.Point(417, 334)
        Me.btdeleteAtt.Name = "btdeleteAtt"
        Me.btdeleteAtt.Size = New System.Drawing.Size(201, 34)
        Me.btdeleteAtt.TabIndex = 1
        Me.btdeleteAtt.Text = "ลบข้อมูลการบันทึกเวลาทั้งหมด"
        Me.btdeleteAtt.UseVisualStyleBackColor = True
        '
        'btdeleteshiff
        '
        Me.btdeleteshiff.Location = New System.Drawing.Point(417, 410)
        Me.btdeleteshiff.Name = "btdeleteshiff"
        Me.btdeleteshiff.Size = New System.Drawing.Size(201, 34)
        Me.btdeleteshiff.TabIndex = 2
        Me.btdeleteshiff.Text = "ลบกะการทำงานทั้งหมด"
        Me.btdeleteshiff.UseVisualStyleBackColor = True
        '
        'btTimetable
        '
        Me.btTimetable.Location = New System.Drawing.Point(417, 374)
        Me.btTimetable.Name = "btTimetable"
        Me.btTimetable.Size = New System.Drawing.Size(201, 34)
        Me.btTimetable.TabIndex = 3
        Me.btTimetable.Text = "ลบตารางเวลาทั้งหมด"
        Me.btTimetable.UseVisualStyleBackColor = True
        '
        'btdeleteFinger
        '
        Me.btdeleteFinger.Location = New System.Drawing.Point(417, 294)
        Me.btdeleteFinger.Name = "btdeleteFinger"
        Me.btdeleteFinger.Size = New System.Drawing.Size(201, 34)
        Me.btdeleteFinger.TabIndex = 4
        Me.btdeleteFinger.Text = "ลบลายนิ้วมือทั้งหมด"
        Me.btdeleteFinger.UseVisualStyleBackColor = True
        '
        'btdeleteDept
        '
        Me.btdeleteDept.Location = New System.Drawing.Point(417, 214)
        Me.btdeleteDept.Name = "btdeleteDept"
        Me.btdeleteDept.Size = New System.Drawing.Size(201, 34)
        Me.btdeleteDept.TabIndex = 5
        Me.btdeleteDept.Text = "ลบแผนกทั้งหมด"
        Me.btdeleteDept.UseVisualStyleBackColor = True
        '
        'btdeleteUser
        '
        Me.btdeleteUser.Location = New System.Drawing.Point(417, 254)
        Me.btdeleteUser.Name = "btdeleteUser"
        Me.btdeleteUser.Size = New System.Drawing.Size(201, 34)
        Me.btdeleteUser.TabIndex = 6
        Me.btdeleteUser.Text = "ลบพนักงานทั้งหมด"
        Me.btdeleteUser.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(3, 34)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(391, 15)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ProgressBar1.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(113, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Clear System...."
        '
        'frm_Newsystem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(395, 52)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.btdeleteUser)
        Me.Controls.Add(Me.btdeleteDept)
        Me.Controls.Add(Me.btdeleteFinger)
        Me.Controls.Add(Me.btTimetable)
        Me.Controls.Add(Me.btdeleteshiff)
        Me.Controls.Add(Me.btdeleteAtt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Newsystem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New System"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btdeleteAtt As System.Windows.Forms.Button
    Friend WithEvents btdeleteshiff As System.Windows.Forms.Button
    Friend WithEvents btTimetable As System.Windows.Forms.Button
    Friend WithEvents btdeleteFinger As System.Windows.Forms.Button
    Friend WithEvents btdeleteDept As System.Windows.Forms.Button
    Friend WithEvents btdeleteUser As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
