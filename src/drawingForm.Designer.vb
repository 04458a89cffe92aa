<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class drawingForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(drawingForm))
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.saveImgBtn = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.openImgBtn = New System.Windows.Forms.Button()
        Me.drawPanel = New System.Windows.Forms.Panel()
        Me.KeyPanel = New System.Windows.Forms.Panel()
        Me.LeftClicksLbl = New System.Windows.Forms.Label()
        Me.MiddleClicksLbl = New System.Windows.Forms.Label()
        Me.RightClicksLbl = New System.Windows.Forms.Label()
        Me.ShowKeyCheck = New System.Windows.Forms.CheckBox()
        Me.drawPanel.SuspendLayout()
        Me.KeyPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'saveImgBtn
        '
        Me.saveImgBtn.Location = New System.Drawing.Point(73, 0)
        Me.saveImgBtn.Name = "saveImgBtn"
        Me.saveImgBtn.Size = New System.Drawing.Size(75, 23)
        Me.saveImgBtn.TabIndex = 0
        Me.saveImgBtn.Text = "Save Image"
        Me.saveImgBtn.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'openImgBtn
        '
        Me.openImgBtn.Location = New System.Drawing.Point(0, 0)
        Me.openImgBtn.Name = "openImgBtn"
        Me.openImgBtn.Size = New System.Drawing.Size(75, 23)
        Me.openImgBtn.TabIndex = 1
        Me.openImgBtn.Text = "Load BG"
        Me.openImgBtn.UseVisualStyleBackColor = True
        '
        'drawPanel
        '
        Me.drawPanel.Controls.Add(Me.ShowKeyCheck)
        Me.drawPanel.Controls.Add(Me.KeyPanel)
        Me.drawPanel.Controls.Add(Me.openImgBtn)
        Me.drawPanel.Controls.Add(Me.saveImgBtn)
        Me.drawPanel.Location = New System.Drawing.Point(0, 0)
        Me.drawPanel.Name = "drawPanel"
        Me.drawPanel.Size = New System.Drawing.Size(250, 250)
        Me.drawPanel.TabIndex = 2
        '
        'KeyPanel
        '
        Me.KeyPanel.BackColor = System.Drawing.SystemColors.Info
        Me.KeyPanel.Controls.Add(Me.RightClicksLbl)
        Me.KeyPanel.Controls.Add(Me.MiddleClicksLbl)
        Me.KeyPanel.Controls.Add(Me.LeftClicksLbl)
        Me.KeyPanel.Location = New System.Drawing.Point(25, 29)
        Me.KeyPanel.Name = "KeyPanel"
        Me.KeyPanel.Size = New System.Drawing.Size(96, 49)
        Me.KeyPanel.TabIndex = 2
        '
        'LeftClicksLbl
        '
        Me.LeftClicksLbl.AutoSize = True
        Me.LeftClicksLbl.Location = New System.Drawing.Point(4, 4)
        Me.LeftClicksLbl.Name = "LeftClicksLbl"
        Me.LeftClicksLbl.Size = New System.Drawing.Size(68, 13)
        Me.LeftClicksLbl.TabIndex = 0
        Me.LeftClicksLbl.Text = "Left Clicks: 0"
        '
        'MiddleClicksLbl
        '
        Me.MiddleClicksLbl.AutoSize = True
        Me.MiddleClicksLbl.Location = New System.Drawing.Point(4, 17)
        Me.MiddleClicksLbl.Name = "MiddleClicksLbl"
        Me.MiddleClicksLbl.Size = New System.Drawing.Size(81, 13)
        Me.MiddleClicksLbl.TabIndex = 1
        Me.MiddleClicksLbl.Text = "Middle Clicks: 0"
        '
        'RightClicksLbl
        '
        Me.RightClicksLbl.AutoSize = True
        Me.RightClicksLbl.Location = New System.Drawing.Point(4, 30)
        Me.RightClicksLbl.Name = "RightClicksLbl"
        Me.RightClicksLbl.Size = New System.Drawing.Size(75, 13)
        Me.RightClicksLbl.TabIndex = 2
        Me.RightClicksLbl.Text = "Right Clicks: 0"
        '
        'ShowKeyCheck
        '
        Me.ShowKeyCheck.AutoSize = True
        Me.ShowKeyCheck.Checked = True
        Me.ShowKeyCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowKeyCheck.Location = New System.Drawing.Point(155, 4)
        Me.ShowKeyCheck.Name = "ShowKeyCheck"
        Me.ShowKeyCheck.Size = New System.Drawing.Size(74, 17)
        Me.ShowKeyCheck.TabIndex = 3
        Me.ShowKeyCheck.Text = "Show Key"
        Me.ShowKeyCheck.UseVisualStyleBackColor = True
        '
        'drawingForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 261)
        Me.Controls.Add(Me.drawPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "drawingForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "drawingForm"
        Me.drawPanel.ResumeLayout(False)
        Me.drawPanel.PerformLayout()
        Me.KeyPanel.ResumeLayout(False)
        Me.KeyPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents saveImgBtn As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents openImgBtn As System.Windows.Forms.Button
    Friend WithEvents drawPanel As System.Windows.Forms.Panel
    Friend WithEvents KeyPanel As System.Windows.Forms.Panel
    Friend WithEvents LeftClicksLbl As System.Windows.Forms.Label
    Friend WithEvents MiddleClicksLbl As System.Windows.Forms.Label
    Friend WithEvents RightClicksLbl As System.Windows.Forms.Label
    Friend WithEvents ShowKeyCheck As System.Windows.Forms.CheckBox
End Class
