<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_login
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtus = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtpw = New System.Windows.Forms.TextBox()
        Me.btok = New System.Windows.Forms.Button()
        Me.btguest = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Username:"
        '
        'txtus
        '
        Me.txtus.Location = New System.Drawing.Point(100, 15)
        Me.txtus.Name = "txtus"
        Me.txtus.Size = New System.Drawing.Size(172, 23)
        Me.txtus.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Password"
        '
        'txtpw
        '
        Me.txtpw.Location = New System.Drawing.Point(100, 46)
        Me.txtpw.Name = "txtpw"
        Me.txtpw.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtpw.Size = New System.Drawing.Size(172, 23)
        Me.txtpw.TabIndex = 3
        '
        'btok
        '
        Me.btok.Location = New System.Drawing.Point(100, 80)
        Me.btok.Name = "btok"
        Me.btok.Size = New System.Drawing.Size(84, 30)
        Me.btok.TabIndex = 4
        Me.btok.Text = "Log in"
        Me.btok.UseVisualStyleBackColor = True
        '
        'btguest
        '
        Me.btguest.Location = New System.Drawing.Point(188, 80)
        Me.btguest.Name = "btguest"
        Me.btguest.Size = New System.Drawing.Size(84, 30)
        Me.btguest.TabIndex = 5
        Me.btguest.Text = "Guest"
        Me.btguest.UseVisualStyleBackColor = True
        '
        'frm_login
        '
        Me.AcceptButton = Me.btok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 134)
        Me.ControlBox = False
        Me.Controls.Add(Me.btguest)
        Me.Controls.Add(Me.btok)
        Me.Controls.Add(Me.txtpw)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtus)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_login"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Log in"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtus As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtpw As System.Windows.Forms.TextBox
    Friend WithEvents btok As System.Windows.Forms.Button
    Friend WithEvents btguest As System.Windows.Forms.Button
End Class
