<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class clickForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.drawBtn = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'drawBtn
        '
        Me.drawBtn.Location = New System.Drawing.Point(0, 0)
        Me.drawBtn.Name = "drawBtn"
        Me.drawBtn.Size = New System.Drawing.Size(75, 23)
        Me.drawBtn.TabIndex = 0
        Me.drawBtn.Text = "Draw"
        Me.drawBtn.UseVisualStyleBackColor = True
        '
        'clickForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 261)
        Me.Controls.Add(Me.drawBtn)
        Me.Name = "clickForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "clickForm"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents drawBtn As System.Windows.Forms.Button
End Class
