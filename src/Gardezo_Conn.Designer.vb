<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Gardezo_Conn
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
        Me.txtShow = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtShow
        '
        Me.txtShow.Location = New System.Drawing.Point(12, 23)
        Me.txtShow.Name = "txtShow"
        Me.txtShow.Size = New System.Drawing.Size(165, 16)
        Me.txtShow.TabIndex = 0
        Me.txtShow.Text = "Text value"
        Me.txtShow.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Gardezo_Conn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(189, 62)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtShow)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Gardezo_Conn"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "HIP Premium Time"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtShow As System.Windows.Forms.Label
End Class
