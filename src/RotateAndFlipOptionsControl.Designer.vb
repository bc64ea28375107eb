<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RotateAndFlipOptionsControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.uiFlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel
        Me.uiRotationMethodGroupbox = New System.Windows.Forms.GroupBox
        Me.uiRotationTwoSeventyRadiobutton = New System.Windows.Forms.RadioButton
        Me.uiRotationOneEightyRadiobutton = New System.Windows.Forms.RadioButton
        Me.uiRotationNinetyRadiobutton = New System.Windows.Forms.RadioButton
        Me.uiRotationNoneRadiobutton = New System.Windows.Forms.RadioButton
        Me.uiFlipMethodGroupbox = New System.Windows.Forms.GroupBox
        Me.uiFlipHorizontalVerticalRadiobutton = New System.Windows.Forms.RadioButton
        Me.uiFlipVerticalRadiobutton = New System.Windows.Forms.RadioButton
        Me.uiFlipHorizontalRadiobutton = New System.Windows.Forms.RadioButton
        Me.uiFlipNoneRadiobutton = New System.Windows.Forms.RadioButton
        Me.uiFlowLayoutPanel.SuspendLayout()
        Me.uiRotationMethodGroupbox.SuspendLayout()
        Me.uiFlipMethodGroupbox.SuspendLayout()
        Me.SuspendLayout()
        '
        'uiFlowLayoutPanel
        '
        Me.uiFlowLayoutPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiRotationMethodGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiFlipMethodGroupbox)
        Me.uiFlowLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiFlowLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiFlowLayoutPanel.Name = "uiFlowLayoutPanel"
        Me.uiFlowLayoutPanel.Size = New System.Drawing.Size(423, 194)
        Me.uiFlowLayoutPanel.TabIndex = 0
        '
        'uiRotationMethodGroupbox
        '
        Me.uiRotationMethodGroupbox.AutoSize = True
        Me.uiRotationMethodGroupbox.Controls.Add(Me.uiRotationTwoSeventyRadiobutton)
        Me.uiRotationMethodGroupbox.Controls.Add(Me.uiRotationOneEightyRadiobutton)
        Me.uiRotationMethodGroupbox.Controls.Add(Me.uiRotationNinetyRadiobutton)
        Me.uiRotationMethodGroupbox.Controls.Add(Me.uiRotationNoneRadiobutton)
        Me.uiRotationMethodGroupbox.Location = New System.Drawing.Point(3, 3)
        Me.uiRotationMethodGroupbox.MinimumSize = New System.Drawing.Size(150, 124)
        Me.uiRotationMethodGroupbox.Name = "uiRotationMethodGroupbox"
        Me.uiRotationMethodGroupbox.Size = New System.Drawing.Size(150, 124)
        Me.uiRotationMethodGroupbox.TabIndex = 0
        Me.uiRotationMethodGroupbox.TabStop = False
        Me.uiRotationMethodGroupbox.Text = "Rotation Method"
        '
        'uiRotationTwoSeventyRadiobutton
        '
        Me.uiRotationTwoSeventyRadiobutton.AutoSize = True
        Me.uiRotationTwoSeventyRadiobutton.Location = New System.Drawing.Point(6, 88)
        Me.uiRotationTwoSeventyRadiobutton.Name = "uiRotationTwoSeventyRadiobutton"
        Me.uiRotationTwoSeventyRadiobutton.Size = New System.Drawing.Size(86, 17)
        Me.uiRotationTwoSeventyRadiobutton.TabIndex = 3
        Me.uiRotationTwoSeventyRadiobutton.Text = "270 Degrees"
        Me.uiRotationTwoSeventyRadiobutton.UseVisualStyleBackColor = True
        '
        'uiRotationOneEightyRadiobutton
        '
        Me.uiRotationOneEightyRadiobutton.AutoSize = True
        Me.uiRotationOneEightyRadiobutton.Location = New System.Drawing.Point(6, 65)
        Me.uiRotationOneEightyRadiobutton.Name = "uiRotationOneEightyRadiobutton"
        Me.uiRotationOneEightyRadiobutton.Size = New System.Drawing.Size(86, 17)
        Me.uiRotationOneEightyRadiobutton.TabIndex = 2
        Me.uiRotationOneEightyRadiobutton.Text = "180 Degrees"
        Me.uiRotationOneEightyRadiobutton.UseVisualStyleBackColor = True
        '
        'uiRotationNinetyRadiobutton
        '
        Me.uiRotationNinetyRadiobutton.AutoSize = True
        Me.uiRotationNinetyRadiobutton.Location = New System.Drawing.Point(6, 42)
        Me.uiRotationNinetyRadiobutton.Name = "uiRotationNinetyRadiobutton"
        Me.uiRotationNinetyRadiobutton.Size = New System.Drawing.Size(80, 17)
        Me.uiRotationNinetyRadiobutton.TabIndex = 1
        Me.uiRotationNinetyRadiobutton.Text = "90 Degrees"
        Me.uiRotationNinetyRadiobutton.UseVisualStyleBackColor = True
        '
        'uiRotationNoneRadiobutton
        '
        Me.uiRotationNoneRadiobutton.AutoSize = True
        Me.uiRotationNoneRadiobutton.Checked = True
        Me.uiRotationNoneRadiobutton.Location = New System.Drawing.Point(6, 19)
        Me.uiRotationNoneRadiobutton.Name = "uiRotationNoneRadiobutton"
        Me.uiRotationNoneRadiobutton.Size = New System.Drawing.Size(51, 17)
        Me.uiRotationNoneRadiobutton.TabIndex = 0
        Me.uiRotationNoneRadiobutton.TabStop = True
        Me.uiRotationNoneRadiobutton.Text = "None"
        Me.uiRotationNoneRadiobutton.UseVisualStyleBackColor = True
        '
        'uiFlipMethodGroupbox
        '
        Me.uiFlipMethodGroupbox.AutoSize = True
        Me.uiFlipMethodGroupbox.Controls.Add(Me.uiFlipHorizontalVerticalRadiobutton)
        Me.uiFlipMethodGroupbox.Controls.Add(Me.uiFlipVerticalRadiobutton)
        Me.uiFlipMethodGroupbox.Controls.Add(Me.uiFlipHorizontalRadiobutton)
        Me.uiFlipMethodGroupbox.Controls.Add(Me.uiFlipNoneRadiobutton)
        Me.uiFlipMethodGroupbox.Location = New System.Drawing.Point(159, 3)
        Me.uiFlipMethodGroupbox.MinimumSize = New System.Drawing.Size(150, 124)
        Me.uiFlipMethodGroupbox.Name = "uiFlipMethodGroupbox"
        Me.uiFlipMethodGroupbox.Size = New System.Drawing.Size(150, 124)
        Me.uiFlipMethodGroupbox.TabIndex = 1
        Me.uiFlipMethodGroupbox.TabStop = False
        Me.uiFlipMethodGroupbox.Text = "Flip Method"
        '
        'uiFlipHorizontalVerticalRadiobutton
        '
        Me.uiFlipHorizontalVerticalRadiobutton.AutoSize = True
        Me.uiFlipHorizontalVerticalRadiobutton.Location = New System.Drawing.Point(6, 88)
        Me.uiFlipHorizontalVerticalRadiobutton.Name = "uiFlipHorizontalVerticalRadiobutton"
        Me.uiFlipHorizontalVerticalRadiobutton.Size = New System.Drawing.Size(131, 17)
        Me.uiFlipHorizontalVerticalRadiobutton.TabIndex = 3
        Me.uiFlipHorizontalVerticalRadiobutton.Text = "Horizontal and Vertical"
        Me.uiFlipHorizontalVerticalRadiobutton.UseVisualStyleBackColor = True
        '
        'uiFlipVerticalRadiobutton
        '
        Me.uiFlipVerticalRadiobutton.AutoSize = True
        Me.uiFlipVerticalRadiobutton.Location = New System.Drawing.Point(6, 65)
        Me.uiFlipVerticalRadiobutton.Name = "uiFlipVerticalRadiobutton"
        Me.uiFlipVerticalRadiobutton.Size = New System.Drawing.Size(60, 17)
        Me.uiFlipVerticalRadiobutton.TabIndex = 2
        Me.uiFlipVerticalRadiobutton.Text = "Vertical"
        Me.uiFlipVerticalRadiobutton.UseVisualStyleBackColor = True
        '
        'uiFlipHorizontalRadiobutton
        '
        Me.uiFlipHorizontalRadiobutton.AutoSize = True
        Me.uiFlipHorizontalRadiobutton.Location = New System.Drawing.Point(6, 42)
        Me.uiFlipHorizontalRadiobutton.Name = "uiFlipHorizontalRadiobutton"
        Me.uiFlipHorizontalRadiobutton.Size = New System.Drawing.Size(72, 17)
        Me.uiFlipHorizontalRadiobutton.TabIndex = 1
        Me.uiFlipHorizontalRadiobutton.Text = "Horizontal"
        Me.uiFlipHorizontalRadiobutton.UseVisualStyleBackColor = True
        '
        'uiFlipNoneRadiobutton
        '
        Me.uiFlipNoneRadiobutton.AutoSize = True
        Me.uiFlipNoneRadiobutton.Checked = True
        Me.uiFlipNoneRadiobutton.Location = New System.Drawing.Point(6, 19)
        Me.uiFlipNoneRadiobutton.Name = "uiFlipNoneRadiobutton"
        Me.uiFlipNoneRadiobutton.Size = New System.Drawing.Size(51, 17)
        Me.uiFlipNoneRadiobutton.TabIndex = 0
        Me.uiFlipNoneRadiobutton.TabStop = True
        Me.uiFlipNoneRadiobutton.Text = "None"
        Me.uiFlipNoneRadiobutton.UseVisualStyleBackColor = True
        '
        'RotateAndFlipOptionsControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uiFlowLayoutPanel)
        Me.Name = "RotateAndFlipOptionsControl"
        Me.Size = New System.Drawing.Size(423, 194)
        Me.uiFlowLayoutPanel.ResumeLayout(False)
        Me.uiFlowLayoutPanel.PerformLayout()
        Me.uiRotationMethodGroupbox.ResumeLayout(False)
        Me.uiRotationMethodGroupbox.PerformLayout()
        Me.uiFlipMethodGroupbox.ResumeLayout(False)
        Me.uiFlipMethodGroupbox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents uiRotationMethodGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiRotationTwoSeventyRadiobutton As System.Windows.Forms.RadioButton
    Friend WithEvents uiRotationOneEightyRadiobutton As System.Windows.Forms.RadioButton
    Friend WithEvents uiRotationNinetyRadiobutton As System.Windows.Forms.RadioButton
    Friend WithEvents uiRotationNoneRadiobutton As System.Windows.Forms.RadioButton
    Friend WithEvents uiFlipMethodGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiFlipHorizontalVerticalRadiobutton As System.Windows.Forms.RadioButton
    Friend WithEvents uiFlipVerticalRadiobutton As System.Windows.Forms.RadioButton
    Friend WithEvents uiFlipHorizontalRadiobutton As System.Windows.Forms.RadioButton
    Friend WithEvents uiFlipNoneRadiobutton As System.Windows.Forms.RadioButton
End Class
