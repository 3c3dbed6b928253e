<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Gardezo_about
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
        Me.lblname = New System.Windows.Forms.Label
        Me.lblversion = New System.Windows.Forms.Label
        Me.lblcopyright = New System.Windows.Forms.Label
        Me.lbldescription = New System.Windows.Forms.Label
        Me.btok = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblname
        '
        Me.lblname.AutoSize = True
        Me.lblname.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblname.ForeColor = System.Drawing.Color.Blue
        Me.lblname.Location = New System.Drawing.Point(20, 20)
        Me.lblname.Name = "lblname"
        Me.lblname.Size = New System.Drawing.Size(60, 19)
        Me.lblname.TabIndex = 0
        Me.lblname.Text = "-"
        '
        'lblversion
        '
        Me.lblversion.AutoSize = True
        Me.lblversion.Location = New System.Drawing.Point(22, 52)
        Me.lblversion.Name = "lblversion"
        Me.lblversion.Size = New System.Drawing.Size(10, 13)
        Me.lblversion.TabIndex = 1
        Me.lblversion.Text = "-"
        '
        'lblcopyright
        '
        Me.lblcopyright.AutoSize = True
        Me.lblcopyright.Location = New System.Drawing.Point(22, 74)
        Me.lblcopyright.Name = "lblcopyright"
        Me.lblcopyright.Size = New System.Drawing.Size(10, 13)
        Me.lblcopyright.TabIndex = 2
        '
        'lbldescription
        '
        Me.lbldescription.Location = New System.Drawing.Point(22, 96)
        Me.lbldescription.Name = "lbldescription"
        Me.lbldescription.Size = New System.Drawing.Size(330, 40)
        Me.lbldescription.TabIndex = 3
        '
        'btok
        '
        Me.btok.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btok.Location = New System.Drawing.Point(277, 145)
        Me.btok.Name = "btok"
        Me.btok.Size = New System.Drawing.Size(75, 23)
        Me.btok.TabIndex = 4
        Me.btok.Text = "OK"
        Me.btok.UseVisualStyleBackColor = True
        '
        'Gardezo_about
        '
        Me.AcceptButton = Me.btok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btok
        Me.ClientSize = New System.Drawing.Size(372, 182)
        Me.Controls.Add(Me.btok)
        Me.Controls.Add(Me.lbldescription)
        Me.Controls.Add(Me.lblcopyright)
        Me.Controls.Add(Me.lblversion)
        Me.Controls.Add(Me.lblname)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Gardezo_about"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblname As System.Windows.Forms.Label
    Friend WithEvents lblversion As System.Windows.Forms.Label
    Friend WithEvents lblcopyright As System.Windows.Forms.Label
    Friend WithEvents lbldescription As System.Windows.Forms.Label
    Friend WithEvents btok As System.Windows.Forms.Button
End Class
