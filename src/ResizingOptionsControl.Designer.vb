<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ResizingOptionsControl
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
    Me.components = New System.ComponentModel.Container
    Me.uiFlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel
    Me.uiResizingMethodGroupbox = New System.Windows.Forms.GroupBox
    Me.uiResizingMethodScaleByLargestDimensionRadiobutton = New System.Windows.Forms.RadioButton
    Me.uiResizingMethodWithinDimensionsRadiobutton = New System.Windows.Forms.RadioButton
    Me.uiResizingMethodMaximumSizeRadiobutton = New System.Windows.Forms.RadioButton
    Me.uiResizingMethodScaleWidthRadiobutton = New System.Windows.Forms.RadioButton
    Me.uiResizingMethodScaleHeightRadiobutton = New System.Windows.Forms.RadioButton
    Me.uiResizingMethodPercentageRadiobutton = New System.Windows.Forms.RadioButton
    Me.uiResizingMethodHeightWidthRadiobutton = New System.Windows.Forms.RadioButton
    Me.uiResizingSizeGroupbox = New System.Windows.Forms.GroupBox
    Me.uiSizeDimensionTextbox = New System.Windows.Forms.TextBox
    Me.uiSizeDimensionLabel = New System.Windows.Forms.Label
    Me.uiSizePercentageTextbox = New System.Windows.Forms.TextBox
    Me.uiSizePercentageLabel = New System.Windows.Forms.Label
    Me.uiSizeHeightTextbox = New System.Windows.Forms.TextBox
    Me.uiSizeHeightLabel = New System.Windows.Forms.Label
    Me.uiSizeWidthTextbox = New System.Windows.Forms.TextBox
    Me.uiSizeWidthLabel = New System.Windows.Forms.Label
    Me.uiErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
    Me.uiFlowLayoutPanel.SuspendLayout()
    Me.uiResizingMethodGroupbox.SuspendLayout()
    Me.uiResizingSizeGroupbox.SuspendLayout()
    CType(Me.uiErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'uiFlowLayoutPanel
    '
    Me.uiFlowLayoutPanel.BackColor = System.Drawing.Color.WhiteSmoke
    Me.uiFlowLayoutPanel.Controls.Add(Me.uiResizingMethodGroupbox)
    Me.uiFlowLayoutPanel.Controls.Add(Me.uiResizingSizeGroupbox)
    Me.uiFlowLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
    Me.uiFlowLayoutPanel.Location = New System.Drawing.Point(0, 0)
    Me.uiFlowLayoutPanel.Name = "uiFlowLayoutPanel"
    Me.uiFlowLayoutPanel.Size = New System.Drawing.Size(540, 215)
    Me.uiFlowLayoutPanel.TabIndex = 0
    '
    'uiResizingMethodGroupbox
    '
    Me.uiResizingMethodGroupbox.AutoSize = True
    Me.uiResizingMethodGroupbox.Controls.Add(Me.uiResizingMethodScaleByLargestDimensionRadiobutton)
    Me.uiResizingMethodGroupbox.Controls.Add(Me.uiResizingMethodWithinDimensionsRadiobutton)
    Me.uiResizingMethodGroupbox.Controls.Add(Me.uiResizingMethodMaximumSizeRadiobutton)
    Me.uiResizingMethodGroupbox.Controls.Add(Me.uiResizingMethodScaleWidthRadiobutton)
    Me.uiResizingMethodGroupbox.Controls.Add(Me.uiResizingMethodScaleHeightRadiobutton)
    Me.uiResizingMethodGroupbox.Controls.Add(Me.uiResizingMethodPercentageRadiobutton)
    Me.uiResizingMethodGroupbox.Controls.Add(Me.uiResizingMethodHeightWidthRadiobutton)
    Me.uiResizingMethodGroupbox.Location = New System.Drawing.Point(3, 3)
    Me.uiResizingMethodGroupbox.MinimumSize = New System.Drawing.Size(190, 193)
    Me.uiResizingMethodGroupbox.Name = "uiResizingMethodGroupbox"
    Me.uiResizingMethodGroupbox.Size = New System.Drawing.Size(190, 193)
    Me.uiResizingMethodGroupbox.TabIndex = 0
    Me.uiResizingMethodGroupbox.TabStop = False
    Me.uiResizingMethodGroupbox.Text = "Resizing Method"
    '
    'uiResizingMethodScaleByLargestDimensionRadiobutton
    '
    Me.uiResizingMethodScaleByLargestDimensionRadiobutton.AutoSize = True
    Me.uiResizingMethodScaleByLargestDimensionRadiobutton.Location = New System.Drawing.Point(6, 157)
    Me.uiResizingMethodScaleByLargestDimensionRadiobutton.Name = "uiResizingMethodScaleByLargestDimensionRadiobutton"
    Me.uiResizingMethodScaleByLargestDimensionRadiobutton.Size = New System.Drawing.Size(156, 17)
    Me.uiResizingMethodScaleByLargestDimensionRadiobutton.TabIndex = 6
    Me.uiResizingMethodScaleByLargestDimensionRadiobutton.Text = "Scale by Largest Dimension"
    Me.uiResizingMethodScaleByLargestDimensionRadiobutton.UseVisualStyleBackColor = True
    '
    'uiResizingMethodWithinDimensionsRadiobutton
    '
    Me.uiResizingMethodWithinDimensionsRadiobutton.AutoSize = True
    Me.uiResizingMethodWithinDimensionsRadiobutton.Location = New System.Drawing.Point(6, 134)
    Me.uiResizingMethodWithinDimensionsRadiobutton.Name = "uiResizingMethodWithinDimensionsRadiobutton"
    Me.uiResizingMethodWithinDimensionsRadiobutton.Size = New System.Drawing.Size(112, 17)
    Me.uiResizingMethodWithinDimensionsRadiobutton.TabIndex = 5
    Me.uiResizingMethodWithinDimensionsRadiobutton.Text = "Within Dimensions"
    Me.uiResizingMethodWithinDimensionsRadiobutton.UseVisualStyleBackColor = True
    '
    'uiResizingMethodMaximumSizeRadiobutton
    '
    Me.uiResizingMethodMaximumSizeRadiobutton.AutoSize = True
    Me.uiResizingMethodMaximumSizeRadiobutton.Location = New System.Drawing.Point(6, 111)
    Me.uiResizingMethodMaximumSizeRadiobutton.Name = "uiResizingMethodMaximumSizeRadiobutton"
    Me.uiResizingMethodMaximumSizeRadiobutton.Size = New System.Drawing.Size(92, 17)
    Me.uiResizingMethodMaximumSizeRadiobutton.TabIndex = 4
    Me.uiResizingMethodMaximumSizeRadiobutton.Text = "Maximum Size"
    Me.uiResizingMethodMaximumSizeRadiobutton.UseVisualStyleBackColor = True
    '
    'uiResizingMethodScaleWidthRadiobutton
    '
    Me.uiResizingMethodScaleWidthRadiobutton.AutoSize = True
    Me.uiResizingMethodScaleWidthRadiobutton.Location = New System.Drawing.Point(6, 88)
    Me.uiResizingMethodScaleWidthRadiobutton.Name = "uiResizingMethodScaleWidthRadiobutton"
    Me.uiResizingMethodScaleWidthRadiobutton.Size = New System.Drawing.Size(95, 17)
    Me.uiResizingMethodScaleWidthRadiobutton.TabIndex = 3
    Me.uiResizingMethodScaleWidthRadiobutton.Text = "Scale to Width"
    Me.uiResizingMethodScaleWidthRadiobutton.UseVisualStyleBackColor = True
    '
    'uiResizingMethodScaleHeightRadiobutton
    '
    Me.uiResizingMethodScaleHeightRadiobutton.AutoSize = True
    Me.uiResizingMethodScaleHeightRadiobutton.Location = New System.Drawing.Point(6, 65)
    Me.uiResizingMethodScaleHeightRadiobutton.Name = "uiResizingMethodScaleHeightRadiobutton"
    Me.uiResizingMethodScaleHeightRadiobutton.Size = New System.Drawing.Size(98, 17)
    Me.uiResizingMethodScaleHeightRadiobutton.TabIndex = 2
    Me.uiResizingMethodScaleHeightRadiobutton.Text = "Scale to Height"
    Me.uiResizingMethodScaleHeightRadiobutton.UseVisualStyleBackColor = True
    '
    'uiResizingMethodPercentageRadiobutton
    '
    Me.uiResizingMethodPercentageRadiobutton.AutoSize = True
    Me.uiResizingMethodPercentageRadiobutton.Location = New System.Drawing.Point(6, 42)
    Me.uiResizingMethodPercentageRadiobutton.Name = "uiResizingMethodPercentageRadiobutton"
    Me.uiResizingMethodPercentageRadiobutton.Size = New System.Drawing.Size(80, 17)
    Me.uiResizingMethodPercentageRadiobutton.TabIndex = 1
    Me.uiResizingMethodPercentageRadiobutton.Text = "Percentage"
    Me.uiResizingMethodPercentageRadiobutton.UseVisualStyleBackColor = True
    '
    'uiResizingMethodHeightWidthRadiobutton
    '
    Me.uiResizingMethodHeightWidthRadiobutton.AutoSize = True
    Me.uiResizingMethodHeightWidthRadiobutton.Checked = True
    Me.uiResizingMethodHeightWidthRadiobutton.Location = New System.Drawing.Point(6, 19)
    Me.uiResizingMethodHeightWidthRadiobutton.Name = "uiResizingMethodHeightWidthRadiobutton"
    Me.uiResizingMethodHeightWidthRadiobutton.Size = New System.Drawing.Size(108, 17)
    Me.uiResizingMethodHeightWidthRadiobutton.TabIndex = 0
    Me.uiResizingMethodHeightWidthRadiobutton.TabStop = True
    Me.uiResizingMethodHeightWidthRadiobutton.Text = "Height and Width"
    Me.uiResizingMethodHeightWidthRadiobutton.UseVisualStyleBackColor = True
    '
    'uiResizingSizeGroupbox
    '
    Me.uiResizingSizeGroupbox.AutoSize = True
    Me.uiResizingSizeGroupbox.Controls.Add(Me.uiSizeDimensionTextbox)
    Me.uiResizingSizeGroupbox.Controls.Add(Me.uiSizeDimensionLabel)
    Me.uiResizingSizeGroupbox.Controls.Add(Me.uiSizePercentageTextbox)
    Me.uiResizingSizeGroupbox.Controls.Add(Me.uiSizePercentageLabel)
    Me.uiResizingSizeGroupbox.Controls.Add(Me.uiSizeHeightTextbox)
    Me.uiResizingSizeGroupbox.Controls.Add(Me.uiSizeHeightLabel)
    Me.uiResizingSizeGroupbox.Controls.Add(Me.uiSizeWidthTextbox)
    Me.uiResizingSizeGroupbox.Controls.Add(Me.uiSizeWidthLabel)
    Me.uiResizingSizeGroupbox.Location = New System.Drawing.Point(199, 3)
    Me.uiResizingSizeGroupbox.MinimumSize = New System.Drawing.Size(215, 193)
    Me.uiResizingSizeGroupbox.Name = "uiResizingSizeGroupbox"
    Me.uiResizingSizeGroupbox.Size = New System.Drawing.Size(215, 193)
    Me.uiResizingSizeGroupbox.TabIndex = 1
    Me.uiResizingSizeGroupbox.TabStop = False
    Me.uiResizingSizeGroupbox.Text = "Enter Image Size"
    '
    'uiSizeDimensionTextbox
    '
    Me.uiSizeDimensionTextbox.Enabled = False
    Me.uiSizeDimensionTextbox.Location = New System.Drawing.Point(9, 154)
    Me.uiSizeDimensionTextbox.MaxLength = 5
    Me.uiSizeDimensionTextbox.Name = "uiSizeDimensionTextbox"
    Me.uiSizeDimensionTextbox.Size = New System.Drawing.Size(80, 20)
    Me.uiSizeDimensionTextbox.TabIndex = 3
    Me.uiSizeDimensionTextbox.Text = "100"
    Me.uiSizeDimensionTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'uiSizeDimensionLabel
    '
    Me.uiSizeDimensionLabel.AutoSize = True
    Me.uiSizeDimensionLabel.Enabled = False
    Me.uiSizeDimensionLabel.Location = New System.Drawing.Point(6, 138)
    Me.uiSizeDimensionLabel.Name = "uiSizeDimensionLabel"
    Me.uiSizeDimensionLabel.Size = New System.Drawing.Size(92, 13)
    Me.uiSizeDimensionLabel.TabIndex = 16
    Me.uiSizeDimensionLabel.Text = "Dimension (Pixels)"
    '
    'uiSizePercentageTextbox
    '
    Me.uiSizePercentageTextbox.Enabled = False
    Me.uiSizePercentageTextbox.Location = New System.Drawing.Point(9, 113)
    Me.uiSizePercentageTextbox.MaxLength = 4
    Me.uiSizePercentageTextbox.Name = "uiSizePercentageTextbox"
    Me.uiSizePercentageTextbox.Size = New System.Drawing.Size(80, 20)
    Me.uiSizePercentageTextbox.TabIndex = 2
    Me.uiSizePercentageTextbox.Text = "50"
    Me.uiSizePercentageTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'uiSizePercentageLabel
    '
    Me.uiSizePercentageLabel.AutoSize = True
    Me.uiSizePercentageLabel.Enabled = False
    Me.uiSizePercentageLabel.Location = New System.Drawing.Point(6, 97)
    Me.uiSizePercentageLabel.Name = "uiSizePercentageLabel"
    Me.uiSizePercentageLabel.Size = New System.Drawing.Size(79, 13)
    Me.uiSizePercentageLabel.TabIndex = 14
    Me.uiSizePercentageLabel.Text = "Percentage (%)"
    '
    'uiSizeHeightTextbox
    '
    Me.uiSizeHeightTextbox.Location = New System.Drawing.Point(9, 74)
    Me.uiSizeHeightTextbox.MaxLength = 5
    Me.uiSizeHeightTextbox.Name = "uiSizeHeightTextbox"
    Me.uiSizeHeightTextbox.Size = New System.Drawing.Size(80, 20)
    Me.uiSizeHeightTextbox.TabIndex = 1
    Me.uiSizeHeightTextbox.Text = "100"
    Me.uiSizeHeightTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'uiSizeHeightLabel
    '
    Me.uiSizeHeightLabel.AutoSize = True
    Me.uiSizeHeightLabel.Location = New System.Drawing.Point(6, 58)
    Me.uiSizeHeightLabel.Name = "uiSizeHeightLabel"
    Me.uiSizeHeightLabel.Size = New System.Drawing.Size(74, 13)
    Me.uiSizeHeightLabel.TabIndex = 11
    Me.uiSizeHeightLabel.Text = "Height (Pixels)"
    '
    'uiSizeWidthTextbox
    '
    Me.uiSizeWidthTextbox.Location = New System.Drawing.Point(9, 35)
    Me.uiSizeWidthTextbox.MaxLength = 5
    Me.uiSizeWidthTextbox.Name = "uiSizeWidthTextbox"
    Me.uiSizeWidthTextbox.Size = New System.Drawing.Size(80, 20)
    Me.uiSizeWidthTextbox.TabIndex = 0
    Me.uiSizeWidthTextbox.Text = "100"
    Me.uiSizeWidthTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'uiSizeWidthLabel
    '
    Me.uiSizeWidthLabel.AutoSize = True
    Me.uiSizeWidthLabel.Location = New System.Drawing.Point(6, 19)
    Me.uiSizeWidthLabel.Name = "uiSizeWidthLabel"
    Me.uiSizeWidthLabel.Size = New System.Drawing.Size(71, 13)
    Me.uiSizeWidthLabel.TabIndex = 8
    Me.uiSizeWidthLabel.Text = "Width (Pixels)"
    '
    'uiErrorProvider
    '
    Me.uiErrorProvider.ContainerControl = Me
    '
    'ResizingOptionsControl
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.Controls.Add(Me.uiFlowLayoutPanel)
    Me.Name = "ResizingOptionsControl"
    Me.Size = New System.Drawing.Size(540, 215)
    Me.uiFlowLayoutPanel.ResumeLayout(False)
    Me.uiFlowLayoutPanel.PerformLayout()
    Me.uiResizingMethodGroupbox.ResumeLayout(False)
    Me.uiResizingMethodGroupbox.PerformLayout()
    Me.uiResizingSizeGroupbox.ResumeLayout(False)
    Me.uiResizingSizeGroupbox.PerformLayout()
    CType(Me.uiErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents uiFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
  Friend WithEvents uiResizingMethodGroupbox As System.Windows.Forms.GroupBox
  Friend WithEvents uiResizingMethodWithinDimensionsRadiobutton As System.Windows.Forms.RadioButton
  Friend WithEvents uiResizingMethodMaximumSizeRadiobutton As System.Windows.Forms.RadioButton
  Friend WithEvents uiResizingMethodScaleWidthRadiobutton As System.Windows.Forms.RadioButton
  Friend WithEvents uiResizingMethodScaleHeightRadiobutton As System.Windows.Forms.RadioButton
  Friend WithEvents uiResizingMethodPercentageRadiobutton As System.Windows.Forms.RadioButton
  Friend WithEvents uiResizingMethodHeightWidthRadiobutton As System.Windows.Forms.RadioButton
  Friend WithEvents uiResizingMethodScaleByLargestDimensionRadiobutton As System.Windows.Forms.RadioButton
  Friend WithEvents uiResizingSizeGroupbox As System.Windows.Forms.GroupBox
  Friend WithEvents uiSizeWidthTextbox As System.Windows.Forms.TextBox
  Friend WithEvents uiSizeWidthLabel As System.Windows.Forms.Label
  Friend WithEvents uiSizePercentageTextbox As System.Windows.Forms.TextBox
  Friend WithEvents uiSizePercentageLabel As System.Windows.Forms.Label
  Friend WithEvents uiSizeHeightTextbox As System.Windows.Forms.TextBox
  Friend WithEvents uiSizeHeightLabel As System.Windows.Forms.Label
  Friend WithEvents uiSizeDimensionTextbox As System.Windows.Forms.TextBox
  Friend WithEvents uiSizeDimensionLabel As System.Windows.Forms.Label
  Friend WithEvents uiErrorProvider As System.Windows.Forms.ErrorProvider

End Class
