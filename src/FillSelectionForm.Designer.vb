Imports System.ComponentModel
Partial Class FillSelectionForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FillSelectionForm))
        Me.uiFillStyleGroupbox = New System.Windows.Forms.GroupBox
        Me.uiFillStyleRadialGradientRadiobutton = New System.Windows.Forms.RadioButton
        Me.uiFillStyleLinearGradientRadiobutton = New System.Windows.Forms.RadioButton
        Me.uiFillStyleHatchedRadiobutton = New System.Windows.Forms.RadioButton
        Me.uiFillStyleSolidRadiobutton = New System.Windows.Forms.RadioButton
        Me.uiColourOneGroupbox = New System.Windows.Forms.GroupBox
        Me.uiColourOnePickColourButton = New System.Windows.Forms.Button
        Me.uiColourOnePreviewLabel = New System.Windows.Forms.Label
        Me.uiColourTwoGroupbox = New System.Windows.Forms.GroupBox
        Me.uiColourTwoPickColourButton = New System.Windows.Forms.Button
        Me.uiColourTwoPreviewLabel = New System.Windows.Forms.Label
        Me.uiFillPreviewGroupbox = New System.Windows.Forms.GroupBox
        Me.uiFillPreviewControl = New DalvoRix.FillPreviewControl
        Me.uiHatchStyleGroupbox = New System.Windows.Forms.GroupBox
        Me.uiHatchStyleListbox = New System.Windows.Forms.ListBox
        Me.uiLinearGradientStyleGroupbox = New System.Windows.Forms.GroupBox
        Me.uiLinearGradientStyleGradientAngleNumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.uiLinearGradientStyleGradientAngleLabel = New System.Windows.Forms.Label
        Me.uiCancelButton = New System.Windows.Forms.Button
        Me.uiOkButton = New System.Windows.Forms.Button
        Me.uiFillStyleGroupbox.SuspendLayout()
        Me.uiColourOneGroupbox.SuspendLayout()
        Me.uiColourTwoGroupbox.SuspendLayout()
        Me.uiFillPreviewGroupbox.SuspendLayout()
        Me.uiHatchStyleGroupbox.SuspendLayout()
        Me.uiLinearGradientStyleGroupbox.SuspendLayout()
        CType(Me.uiLinearGradientStyleGradientAngleNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiFillStyleGroupbox
        '
        Me.uiFillStyleGroupbox.Controls.Add(Me.uiFillStyleRadialGradientRadiobutton)
        Me.uiFillStyleGroupbox.Controls.Add(Me.uiFillStyleLinearGradientRadiobutton)
        Me.uiFillStyleGroupbox.Controls.Add(Me.uiFillStyleHatchedRadiobutton)
        Me.uiFillStyleGroupbox.Controls.Add(Me.uiFillStyleSolidRadiobutton)
        Me.uiFillStyleGroupbox.Location = New System.Drawing.Point(12, 12)
        Me.uiFillStyleGroupbox.Name = "uiFillStyleGroupbox"
        Me.uiFillStyleGroupbox.Size = New System.Drawing.Size(178, 117)
        Me.uiFillStyleGroupbox.TabIndex = 0
        Me.uiFillStyleGroupbox.TabStop = False
        Me.uiFillStyleGroupbox.Text = "Fill Style"
        '
        'uiFillStyleRadialGradientRadiobutton
        '
        Me.uiFillStyleRadialGradientRadiobutton.AutoSize = True
        Me.uiFillStyleRadialGradientRadiobutton.Location = New System.Drawing.Point(7, 89)
        Me.uiFillStyleRadialGradientRadiobutton.Name = "uiFillStyleRadialGradientRadiobutton"
        Me.uiFillStyleRadialGradientRadiobutton.Size = New System.Drawing.Size(98, 17)
        Me.uiFillStyleRadialGradientRadiobutton.TabIndex = 3
        Me.uiFillStyleRadialGradientRadiobutton.Text = "Radial Gradient"
        Me.uiFillStyleRadialGradientRadiobutton.UseVisualStyleBackColor = True
        '
        'uiFillStyleLinearGradientRadiobutton
        '
        Me.uiFillStyleLinearGradientRadiobutton.AutoSize = True
        Me.uiFillStyleLinearGradientRadiobutton.Location = New System.Drawing.Point(7, 66)
        Me.uiFillStyleLinearGradientRadiobutton.Name = "uiFillStyleLinearGradientRadiobutton"
        Me.uiFillStyleLinearGradientRadiobutton.Size = New System.Drawing.Size(97, 17)
        Me.uiFillStyleLinearGradientRadiobutton.TabIndex = 2
        Me.uiFillStyleLinearGradientRadiobutton.Text = "Linear Gradient"
        Me.uiFillStyleLinearGradientRadiobutton.UseVisualStyleBackColor = True
        '
        'uiFillStyleHatchedRadiobutton
        '
        Me.uiFillStyleHatchedRadiobutton.AutoSize = True
        Me.uiFillStyleHatchedRadiobutton.Location = New System.Drawing.Point(7, 43)
        Me.uiFillStyleHatchedRadiobutton.Name = "uiFillStyleHatchedRadiobutton"
        Me.uiFillStyleHatchedRadiobutton.Size = New System.Drawing.Size(66, 17)
        Me.uiFillStyleHatchedRadiobutton.TabIndex = 1
        Me.uiFillStyleHatchedRadiobutton.Text = "Hatched"
        Me.uiFillStyleHatchedRadiobutton.UseVisualStyleBackColor = True
        '
        'uiFillStyleSolidRadiobutton
        '
        Me.uiFillStyleSolidRadiobutton.AutoSize = True
        Me.uiFillStyleSolidRadiobutton.Checked = True
        Me.uiFillStyleSolidRadiobutton.Location = New System.Drawing.Point(7, 20)
        Me.uiFillStyleSolidRadiobutton.Name = "uiFillStyleSolidRadiobutton"
        Me.uiFillStyleSolidRadiobutton.Size = New System.Drawing.Size(48, 17)
        Me.uiFillStyleSolidRadiobutton.TabIndex = 0
        Me.uiFillStyleSolidRadiobutton.TabStop = True
        Me.uiFillStyleSolidRadiobutton.Text = "Solid"
        Me.uiFillStyleSolidRadiobutton.UseVisualStyleBackColor = True
        '
        'uiColourOneGroupbox
        '
        Me.uiColourOneGroupbox.Controls.Add(Me.uiColourOnePickColourButton)
        Me.uiColourOneGroupbox.Controls.Add(Me.uiColourOnePreviewLabel)
        Me.uiColourOneGroupbox.Location = New System.Drawing.Point(12, 135)
        Me.uiColourOneGroupbox.Name = "uiColourOneGroupbox"
        Me.uiColourOneGroupbox.Size = New System.Drawing.Size(178, 124)
        Me.uiColourOneGroupbox.TabIndex = 3
        Me.uiColourOneGroupbox.TabStop = False
        Me.uiColourOneGroupbox.Text = "Colour 1"
        '
        'uiColourOnePickColourButton
        '
        Me.uiColourOnePickColourButton.Location = New System.Drawing.Point(7, 87)
        Me.uiColourOnePickColourButton.Name = "uiColourOnePickColourButton"
        Me.uiColourOnePickColourButton.Size = New System.Drawing.Size(165, 26)
        Me.uiColourOnePickColourButton.TabIndex = 0
        Me.uiColourOnePickColourButton.Text = "Pick Colour"
        Me.uiColourOnePickColourButton.UseVisualStyleBackColor = True
        '
        'uiColourOnePreviewLabel
        '
        Me.uiColourOnePreviewLabel.BackColor = System.Drawing.Color.White
        Me.uiColourOnePreviewLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.uiColourOnePreviewLabel.Location = New System.Drawing.Point(7, 20)
        Me.uiColourOnePreviewLabel.Name = "uiColourOnePreviewLabel"
        Me.uiColourOnePreviewLabel.Size = New System.Drawing.Size(165, 53)
        Me.uiColourOnePreviewLabel.TabIndex = 0
        '
        'uiColourTwoGroupbox
        '
        Me.uiColourTwoGroupbox.Controls.Add(Me.uiColourTwoPickColourButton)
        Me.uiColourTwoGroupbox.Controls.Add(Me.uiColourTwoPreviewLabel)
        Me.uiColourTwoGroupbox.Enabled = False
        Me.uiColourTwoGroupbox.Location = New System.Drawing.Point(196, 135)
        Me.uiColourTwoGroupbox.Name = "uiColourTwoGroupbox"
        Me.uiColourTwoGroupbox.Size = New System.Drawing.Size(178, 124)
        Me.uiColourTwoGroupbox.TabIndex = 4
        Me.uiColourTwoGroupbox.TabStop = False
        Me.uiColourTwoGroupbox.Text = "Colour 2"
        '
        'uiColourTwoPickColourButton
        '
        Me.uiColourTwoPickColourButton.Location = New System.Drawing.Point(7, 87)
        Me.uiColourTwoPickColourButton.Name = "uiColourTwoPickColourButton"
        Me.uiColourTwoPickColourButton.Size = New System.Drawing.Size(165, 26)
        Me.uiColourTwoPickColourButton.TabIndex = 0
        Me.uiColourTwoPickColourButton.Text = "Pick Colour"
        Me.uiColourTwoPickColourButton.UseVisualStyleBackColor = True
        '
        'uiColourTwoPreviewLabel
        '
        Me.uiColourTwoPreviewLabel.BackColor = System.Drawing.Color.White
        Me.uiColourTwoPreviewLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.uiColourTwoPreviewLabel.Location = New System.Drawing.Point(7, 20)
        Me.uiColourTwoPreviewLabel.Name = "uiColourTwoPreviewLabel"
        Me.uiColourTwoPreviewLabel.Size = New System.Drawing.Size(165, 53)
        Me.uiColourTwoPreviewLabel.TabIndex = 0
        '
        'uiFillPreviewGroupbox
        '
        Me.uiFillPreviewGroupbox.Controls.Add(Me.uiFillPreviewControl)
        Me.uiFillPreviewGroupbox.Location = New System.Drawing.Point(380, 135)
        Me.uiFillPreviewGroupbox.Name = "uiFillPreviewGroupbox"
        Me.uiFillPreviewGroupbox.Size = New System.Drawing.Size(178, 124)
        Me.uiFillPreviewGroupbox.TabIndex = 5
        Me.uiFillPreviewGroupbox.TabStop = False
        Me.uiFillPreviewGroupbox.Text = "Preview"
        '
        'uiFillPreviewControl
        '
        Me.uiFillPreviewControl.Location = New System.Drawing.Point(7, 20)
        Me.uiFillPreviewControl.Name = "uiFillPreviewControl"
        Me.uiFillPreviewControl.SelectedFill = Nothing
        Me.uiFillPreviewControl.Size = New System.Drawing.Size(165, 93)
        Me.uiFillPreviewControl.TabIndex = 0
        '
        'uiHatchStyleGroupbox
        '
        Me.uiHatchStyleGroupbox.Controls.Add(Me.uiHatchStyleListbox)
        Me.uiHatchStyleGroupbox.Enabled = False
        Me.uiHatchStyleGroupbox.Location = New System.Drawing.Point(196, 12)
        Me.uiHatchStyleGroupbox.Name = "uiHatchStyleGroupbox"
        Me.uiHatchStyleGroupbox.Size = New System.Drawing.Size(200, 117)
        Me.uiHatchStyleGroupbox.TabIndex = 1
        Me.uiHatchStyleGroupbox.TabStop = False
        Me.uiHatchStyleGroupbox.Text = "Hatch Style"
        '
        'uiHatchStyleListbox
        '
        Me.uiHatchStyleListbox.FormattingEnabled = True
        Me.uiHatchStyleListbox.Location = New System.Drawing.Point(10, 20)
        Me.uiHatchStyleListbox.Name = "uiHatchStyleListbox"
        Me.uiHatchStyleListbox.Size = New System.Drawing.Size(184, 82)
        Me.uiHatchStyleListbox.TabIndex = 0
        '
        'uiLinearGradientStyleGroupbox
        '
        Me.uiLinearGradientStyleGroupbox.Controls.Add(Me.uiLinearGradientStyleGradientAngleNumericUpDown)
        Me.uiLinearGradientStyleGroupbox.Controls.Add(Me.uiLinearGradientStyleGradientAngleLabel)
        Me.uiLinearGradientStyleGroupbox.Enabled = False
        Me.uiLinearGradientStyleGroupbox.Location = New System.Drawing.Point(402, 12)
        Me.uiLinearGradientStyleGroupbox.Name = "uiLinearGradientStyleGroupbox"
        Me.uiLinearGradientStyleGroupbox.Size = New System.Drawing.Size(156, 117)
        Me.uiLinearGradientStyleGroupbox.TabIndex = 2
        Me.uiLinearGradientStyleGroupbox.TabStop = False
        Me.uiLinearGradientStyleGroupbox.Text = "Linear Gradient Style"
        '
        'uiLinearGradientStyleGradientAngleNumericUpDown
        '
        Me.uiLinearGradientStyleGradientAngleNumericUpDown.Location = New System.Drawing.Point(10, 37)
        Me.uiLinearGradientStyleGradientAngleNumericUpDown.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.uiLinearGradientStyleGradientAngleNumericUpDown.Name = "uiLinearGradientStyleGradientAngleNumericUpDown"
        Me.uiLinearGradientStyleGradientAngleNumericUpDown.Size = New System.Drawing.Size(74, 20)
        Me.uiLinearGradientStyleGradientAngleNumericUpDown.TabIndex = 0
        Me.uiLinearGradientStyleGradientAngleNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiLinearGradientStyleGradientAngleLabel
        '
        Me.uiLinearGradientStyleGradientAngleLabel.AutoSize = True
        Me.uiLinearGradientStyleGradientAngleLabel.Location = New System.Drawing.Point(7, 20)
        Me.uiLinearGradientStyleGradientAngleLabel.Name = "uiLinearGradientStyleGradientAngleLabel"
        Me.uiLinearGradientStyleGradientAngleLabel.Size = New System.Drawing.Size(77, 13)
        Me.uiLinearGradientStyleGradientAngleLabel.TabIndex = 0
        Me.uiLinearGradientStyleGradientAngleLabel.Text = "Gradient Angle"
        '
        'uiCancelButton
        '
        Me.uiCancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiCancelButton.Location = New System.Drawing.Point(575, 44)
        Me.uiCancelButton.Name = "uiCancelButton"
        Me.uiCancelButton.Size = New System.Drawing.Size(97, 26)
        Me.uiCancelButton.TabIndex = 7
        Me.uiCancelButton.Text = "Cancel"
        Me.uiCancelButton.UseVisualStyleBackColor = True
        '
        'uiOkButton
        '
        Me.uiOkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiOkButton.Location = New System.Drawing.Point(575, 12)
        Me.uiOkButton.Name = "uiOkButton"
        Me.uiOkButton.Size = New System.Drawing.Size(97, 26)
        Me.uiOkButton.TabIndex = 6
        Me.uiOkButton.Text = "OK"
        Me.uiOkButton.UseVisualStyleBackColor = True
        '
        'FillSelectionForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(684, 268)
        Me.Controls.Add(Me.uiCancelButton)
        Me.Controls.Add(Me.uiOkButton)
        Me.Controls.Add(Me.uiLinearGradientStyleGroupbox)
        Me.Controls.Add(Me.uiHatchStyleGroupbox)
        Me.Controls.Add(Me.uiFillPreviewGroupbox)
        Me.Controls.Add(Me.uiColourTwoGroupbox)
        Me.Controls.Add(Me.uiColourOneGroupbox)
        Me.Controls.Add(Me.uiFillStyleGroupbox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FillSelectionForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Fill"
        Me.uiFillStyleGroupbox.ResumeLayout(False)
        Me.uiFillStyleGroupbox.PerformLayout()
        Me.uiColourOneGroupbox.ResumeLayout(False)
        Me.uiColourTwoGroupbox.ResumeLayout(False)
        Me.uiFillPreviewGroupbox.ResumeLayout(False)
        Me.uiHatchStyleGroupbox.ResumeLayout(False)
        Me.uiLinearGradientStyleGroupbox.ResumeLayout(False)
        Me.uiLinearGradientStyleGroupbox.PerformLayout()
        CType(Me.uiLinearGradientStyleGradientAngleNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiFillStyleGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiFillStyleHatchedRadiobutton As System.Windows.Forms.RadioButton
    Friend WithEvents uiFillStyleSolidRadiobutton As System.Windows.Forms.RadioButton
    Friend WithEvents uiFillStyleRadialGradientRadiobutton As System.Windows.Forms.RadioButton
    Friend WithEvents uiFillStyleLinearGradientRadiobutton As System.Windows.Forms.RadioButton
    Friend WithEvents uiColourOneGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiColourOnePreviewLabel As System.Windows.Forms.Label
    Friend WithEvents uiColourOnePickColourButton As System.Windows.Forms.Button
    Friend WithEvents uiColourTwoGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiColourTwoPickColourButton As System.Windows.Forms.Button
    Friend WithEvents uiColourTwoPreviewLabel As System.Windows.Forms.Label
    Friend WithEvents uiFillPreviewGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiHatchStyleGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiHatchStyleListbox As System.Windows.Forms.ListBox
    Friend WithEvents uiLinearGradientStyleGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiLinearGradientStyleGradientAngleNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents uiLinearGradientStyleGradientAngleLabel As System.Windows.Forms.Label
    Friend WithEvents uiCancelButton As System.Windows.Forms.Button
    Friend WithEvents uiOkButton As System.Windows.Forms.Button
    Friend WithEvents uiFillPreviewControl As DalvoRix.FillPreviewControl
End Class
