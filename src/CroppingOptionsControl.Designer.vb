<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CroppingOptionsControl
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
        Me.uiCropAreaGroupbox = New System.Windows.Forms.GroupBox
        Me.uiAreaHeightTextbox = New System.Windows.Forms.TextBox
        Me.uiAreaHeightLabel = New System.Windows.Forms.Label
        Me.uiAreaWidthTextbox = New System.Windows.Forms.TextBox
        Me.uiAreaWidthLabel = New System.Windows.Forms.Label
        Me.uiAreaYCoordinateTextbox = New System.Windows.Forms.TextBox
        Me.uiAreaYCoordinateLabel = New System.Windows.Forms.Label
        Me.uiAreaXCoordinateTextbox = New System.Windows.Forms.TextBox
        Me.uiAreaXCoordinateLabel = New System.Windows.Forms.Label
        Me.uiVisuallySetCropAreaButton = New System.Windows.Forms.Button
        Me.uiErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.uiFlowLayoutPanel.SuspendLayout()
        Me.uiCropAreaGroupbox.SuspendLayout()
        CType(Me.uiErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiFlowLayoutPanel
        '
        Me.uiFlowLayoutPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiCropAreaGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiVisuallySetCropAreaButton)
        Me.uiFlowLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiFlowLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiFlowLayoutPanel.Name = "uiFlowLayoutPanel"
        Me.uiFlowLayoutPanel.Size = New System.Drawing.Size(637, 205)
        Me.uiFlowLayoutPanel.TabIndex = 0
        '
        'uiCropAreaGroupbox
        '
        Me.uiCropAreaGroupbox.AutoSize = True
        Me.uiCropAreaGroupbox.Controls.Add(Me.uiAreaHeightTextbox)
        Me.uiCropAreaGroupbox.Controls.Add(Me.uiAreaHeightLabel)
        Me.uiCropAreaGroupbox.Controls.Add(Me.uiAreaWidthTextbox)
        Me.uiCropAreaGroupbox.Controls.Add(Me.uiAreaWidthLabel)
        Me.uiCropAreaGroupbox.Controls.Add(Me.uiAreaYCoordinateTextbox)
        Me.uiCropAreaGroupbox.Controls.Add(Me.uiAreaYCoordinateLabel)
        Me.uiCropAreaGroupbox.Controls.Add(Me.uiAreaXCoordinateTextbox)
        Me.uiCropAreaGroupbox.Controls.Add(Me.uiAreaXCoordinateLabel)
        Me.uiCropAreaGroupbox.Location = New System.Drawing.Point(3, 3)
        Me.uiCropAreaGroupbox.MinimumSize = New System.Drawing.Size(200, 193)
        Me.uiCropAreaGroupbox.Name = "uiCropAreaGroupbox"
        Me.uiCropAreaGroupbox.Size = New System.Drawing.Size(200, 193)
        Me.uiCropAreaGroupbox.TabIndex = 0
        Me.uiCropAreaGroupbox.TabStop = False
        Me.uiCropAreaGroupbox.Text = "Enter Crop Area"
        '
        'uiAreaHeightTextbox
        '
        Me.uiAreaHeightTextbox.Location = New System.Drawing.Point(9, 154)
        Me.uiAreaHeightTextbox.MaxLength = 5
        Me.uiAreaHeightTextbox.Name = "uiAreaHeightTextbox"
        Me.uiAreaHeightTextbox.Size = New System.Drawing.Size(91, 20)
        Me.uiAreaHeightTextbox.TabIndex = 3
        Me.uiAreaHeightTextbox.Text = "100"
        Me.uiAreaHeightTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiAreaHeightLabel
        '
        Me.uiAreaHeightLabel.AutoSize = True
        Me.uiAreaHeightLabel.Location = New System.Drawing.Point(6, 138)
        Me.uiAreaHeightLabel.Name = "uiAreaHeightLabel"
        Me.uiAreaHeightLabel.Size = New System.Drawing.Size(74, 13)
        Me.uiAreaHeightLabel.TabIndex = 16
        Me.uiAreaHeightLabel.Text = "Height (Pixels)"
        '
        'uiAreaWidthTextbox
        '
        Me.uiAreaWidthTextbox.Location = New System.Drawing.Point(9, 113)
        Me.uiAreaWidthTextbox.MaxLength = 5
        Me.uiAreaWidthTextbox.Name = "uiAreaWidthTextbox"
        Me.uiAreaWidthTextbox.Size = New System.Drawing.Size(91, 20)
        Me.uiAreaWidthTextbox.TabIndex = 2
        Me.uiAreaWidthTextbox.Text = "100"
        Me.uiAreaWidthTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiAreaWidthLabel
        '
        Me.uiAreaWidthLabel.AutoSize = True
        Me.uiAreaWidthLabel.Location = New System.Drawing.Point(6, 97)
        Me.uiAreaWidthLabel.Name = "uiAreaWidthLabel"
        Me.uiAreaWidthLabel.Size = New System.Drawing.Size(71, 13)
        Me.uiAreaWidthLabel.TabIndex = 14
        Me.uiAreaWidthLabel.Text = "Width (Pixels)"
        '
        'uiAreaYCoordinateTextbox
        '
        Me.uiAreaYCoordinateTextbox.Location = New System.Drawing.Point(9, 74)
        Me.uiAreaYCoordinateTextbox.MaxLength = 5
        Me.uiAreaYCoordinateTextbox.Name = "uiAreaYCoordinateTextbox"
        Me.uiAreaYCoordinateTextbox.Size = New System.Drawing.Size(91, 20)
        Me.uiAreaYCoordinateTextbox.TabIndex = 1
        Me.uiAreaYCoordinateTextbox.Text = "0"
        Me.uiAreaYCoordinateTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiAreaYCoordinateLabel
        '
        Me.uiAreaYCoordinateLabel.AutoSize = True
        Me.uiAreaYCoordinateLabel.Location = New System.Drawing.Point(6, 58)
        Me.uiAreaYCoordinateLabel.Name = "uiAreaYCoordinateLabel"
        Me.uiAreaYCoordinateLabel.Size = New System.Drawing.Size(104, 13)
        Me.uiAreaYCoordinateLabel.TabIndex = 11
        Me.uiAreaYCoordinateLabel.Text = "Y Coordinate (Pixels)"
        '
        'uiAreaXCoordinateTextbox
        '
        Me.uiAreaXCoordinateTextbox.Location = New System.Drawing.Point(9, 35)
        Me.uiAreaXCoordinateTextbox.MaxLength = 5
        Me.uiAreaXCoordinateTextbox.Name = "uiAreaXCoordinateTextbox"
        Me.uiAreaXCoordinateTextbox.Size = New System.Drawing.Size(91, 20)
        Me.uiAreaXCoordinateTextbox.TabIndex = 0
        Me.uiAreaXCoordinateTextbox.Text = "0"
        Me.uiAreaXCoordinateTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiAreaXCoordinateLabel
        '
        Me.uiAreaXCoordinateLabel.AutoSize = True
        Me.uiAreaXCoordinateLabel.Location = New System.Drawing.Point(6, 19)
        Me.uiAreaXCoordinateLabel.Name = "uiAreaXCoordinateLabel"
        Me.uiAreaXCoordinateLabel.Size = New System.Drawing.Size(104, 13)
        Me.uiAreaXCoordinateLabel.TabIndex = 8
        Me.uiAreaXCoordinateLabel.Text = "X Coordinate (Pixels)"
        '
        'uiVisuallySetCropAreaButton
        '
        Me.uiVisuallySetCropAreaButton.AutoSize = True
        Me.uiVisuallySetCropAreaButton.Location = New System.Drawing.Point(209, 3)
        Me.uiVisuallySetCropAreaButton.Name = "uiVisuallySetCropAreaButton"
        Me.uiVisuallySetCropAreaButton.Size = New System.Drawing.Size(140, 29)
        Me.uiVisuallySetCropAreaButton.TabIndex = 1
        Me.uiVisuallySetCropAreaButton.Text = "Visually Set Crop Area"
        Me.uiVisuallySetCropAreaButton.UseVisualStyleBackColor = True
        '
        'uiErrorProvider
        '
        Me.uiErrorProvider.ContainerControl = Me
        '
        'CroppingOptionsControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uiFlowLayoutPanel)
        Me.Name = "CroppingOptionsControl"
        Me.Size = New System.Drawing.Size(637, 205)
        Me.uiFlowLayoutPanel.ResumeLayout(False)
        Me.uiFlowLayoutPanel.PerformLayout()
        Me.uiCropAreaGroupbox.ResumeLayout(False)
        Me.uiCropAreaGroupbox.PerformLayout()
        CType(Me.uiErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents uiCropAreaGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiAreaHeightTextbox As System.Windows.Forms.TextBox
    Friend WithEvents uiAreaHeightLabel As System.Windows.Forms.Label
    Friend WithEvents uiAreaWidthTextbox As System.Windows.Forms.TextBox
    Friend WithEvents uiAreaWidthLabel As System.Windows.Forms.Label
    Friend WithEvents uiAreaYCoordinateTextbox As System.Windows.Forms.TextBox
    Friend WithEvents uiAreaYCoordinateLabel As System.Windows.Forms.Label
    Friend WithEvents uiAreaXCoordinateTextbox As System.Windows.Forms.TextBox
    Friend WithEvents uiAreaXCoordinateLabel As System.Windows.Forms.Label
    Friend WithEvents uiVisuallySetCropAreaButton As System.Windows.Forms.Button
    Friend WithEvents uiErrorProvider As System.Windows.Forms.ErrorProvider

End Class
