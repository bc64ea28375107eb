<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BorderOptionsControl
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
        Me.components = New System.ComponentModel.Container()
        Me.uiFlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.uiBorderSizeGroupbox = New System.Windows.Forms.GroupBox()
        Me.uiSizeRightTextbox = New System.Windows.Forms.TextBox()
        Me.uiSizeRightLabel = New System.Windows.Forms.Label()
        Me.uiSizeLeftTextbox = New System.Windows.Forms.TextBox()
        Me.uiSizeLeftLabel = New System.Windows.Forms.Label()
        Me.uiSizeBottomTextbox = New System.Windows.Forms.TextBox()
        Me.uiSizeBottomLabel = New System.Windows.Forms.Label()
        Me.uiSizeTopTextbox = New System.Windows.Forms.TextBox()
        Me.uiSizeTopLabel = New System.Windows.Forms.Label()
        Me.uiBorderColorGroupbox = New System.Windows.Forms.GroupBox()
        Me.uiBorderColorFillPreviewControl = New DalvoRix.FillPreviewControl()
        Me.uiBorderColorChooseColorButton = New System.Windows.Forms.Button()
        Me.uiErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.uiFlowLayoutPanel.SuspendLayout()
        Me.uiBorderSizeGroupbox.SuspendLayout()
        Me.uiBorderColorGroupbox.SuspendLayout()
        CType(Me.uiErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiFlowLayoutPanel
        '
        Me.uiFlowLayoutPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiBorderSizeGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiBorderColorGroupbox)
        Me.uiFlowLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiFlowLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiFlowLayoutPanel.Name = "uiFlowLayoutPanel"
        Me.uiFlowLayoutPanel.Size = New System.Drawing.Size(514, 219)
        Me.uiFlowLayoutPanel.TabIndex = 0
        '
        'uiBorderSizeGroupbox
        '
        Me.uiBorderSizeGroupbox.AutoSize = True
        Me.uiBorderSizeGroupbox.Controls.Add(Me.uiSizeRightTextbox)
        Me.uiBorderSizeGroupbox.Controls.Add(Me.uiSizeRightLabel)
        Me.uiBorderSizeGroupbox.Controls.Add(Me.uiSizeLeftTextbox)
        Me.uiBorderSizeGroupbox.Controls.Add(Me.uiSizeLeftLabel)
        Me.uiBorderSizeGroupbox.Controls.Add(Me.uiSizeBottomTextbox)
        Me.uiBorderSizeGroupbox.Controls.Add(Me.uiSizeBottomLabel)
        Me.uiBorderSizeGroupbox.Controls.Add(Me.uiSizeTopTextbox)
        Me.uiBorderSizeGroupbox.Controls.Add(Me.uiSizeTopLabel)
        Me.uiBorderSizeGroupbox.Location = New System.Drawing.Point(3, 3)
        Me.uiBorderSizeGroupbox.MinimumSize = New System.Drawing.Size(210, 193)
        Me.uiBorderSizeGroupbox.Name = "uiBorderSizeGroupbox"
        Me.uiBorderSizeGroupbox.Size = New System.Drawing.Size(210, 193)
        Me.uiBorderSizeGroupbox.TabIndex = 0
        Me.uiBorderSizeGroupbox.TabStop = False
        Me.uiBorderSizeGroupbox.Text = "Enter Border Size"
        '
        'uiSizeRightTextbox
        '
        Me.uiSizeRightTextbox.Location = New System.Drawing.Point(9, 154)
        Me.uiSizeRightTextbox.MaxLength = 4
        Me.uiSizeRightTextbox.Name = "uiSizeRightTextbox"
        Me.uiSizeRightTextbox.Size = New System.Drawing.Size(91, 20)
        Me.uiSizeRightTextbox.TabIndex = 3
        Me.uiSizeRightTextbox.Text = "0"
        Me.uiSizeRightTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiSizeRightLabel
        '
        Me.uiSizeRightLabel.AutoSize = True
        Me.uiSizeRightLabel.Location = New System.Drawing.Point(6, 138)
        Me.uiSizeRightLabel.Name = "uiSizeRightLabel"
        Me.uiSizeRightLabel.Size = New System.Drawing.Size(68, 13)
        Me.uiSizeRightLabel.TabIndex = 16
        Me.uiSizeRightLabel.Text = "Right (Pixels)"
        '
        'uiSizeLeftTextbox
        '
        Me.uiSizeLeftTextbox.Location = New System.Drawing.Point(9, 113)
        Me.uiSizeLeftTextbox.MaxLength = 4
        Me.uiSizeLeftTextbox.Name = "uiSizeLeftTextbox"
        Me.uiSizeLeftTextbox.Size = New System.Drawing.Size(91, 20)
        Me.uiSizeLeftTextbox.TabIndex = 2
        Me.uiSizeLeftTextbox.Text = "0"
        Me.uiSizeLeftTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiSizeLeftLabel
        '
        Me.uiSizeLeftLabel.AutoSize = True
        Me.uiSizeLeftLabel.Location = New System.Drawing.Point(6, 97)
        Me.uiSizeLeftLabel.Name = "uiSizeLeftLabel"
        Me.uiSizeLeftLabel.Size = New System.Drawing.Size(61, 13)
        Me.uiSizeLeftLabel.TabIndex = 14
        Me.uiSizeLeftLabel.Text = "Left (Pixels)"
        '
        'uiSizeBottomTextbox
        '
        Me.uiSizeBottomTextbox.Location = New System.Drawing.Point(9, 74)
        Me.uiSizeBottomTextbox.MaxLength = 4
        Me.uiSizeBottomTextbox.Name = "uiSizeBottomTextbox"
        Me.uiSizeBottomTextbox.Size = New System.Drawing.Size(91, 20)
        Me.uiSizeBottomTextbox.TabIndex = 1
        Me.uiSizeBottomTextbox.Text = "0"
        Me.uiSizeBottomTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiSizeBottomLabel
        '
        Me.uiSizeBottomLabel.AutoSize = True
        Me.uiSizeBottomLabel.Location = New System.Drawing.Point(6, 58)
        Me.uiSizeBottomLabel.Name = "uiSizeBottomLabel"
        Me.uiSizeBottomLabel.Size = New System.Drawing.Size(76, 13)
        Me.uiSizeBottomLabel.TabIndex = 11
        Me.uiSizeBottomLabel.Text = "Bottom (Pixels)"
        '
        'uiSizeTopTextbox
        '
        Me.uiSizeTopTextbox.Location = New System.Drawing.Point(9, 35)
        Me.uiSizeTopTextbox.MaxLength = 4
        Me.uiSizeTopTextbox.Name = "uiSizeTopTextbox"
        Me.uiSizeTopTextbox.Size = New System.Drawing.Size(91, 20)
        Me.uiSizeTopTextbox.TabIndex = 0
        Me.uiSizeTopTextbox.Text = "0"
        Me.uiSizeTopTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiSizeTopLabel
        '
        Me.uiSizeTopLabel.AutoSize = True
        Me.uiSizeTopLabel.Location = New System.Drawing.Point(6, 19)
        Me.uiSizeTopLabel.Name = "uiSizeTopLabel"
        Me.uiSizeTopLabel.Size = New System.Drawing.Size(62, 13)
        Me.uiSizeTopLabel.TabIndex = 8
        Me.uiSizeTopLabel.Text = "Top (Pixels)"
        '
        'uiBorderColorGroupbox
        '
        Me.uiBorderColorGroupbox.AutoSize = True
        Me.uiBorderColorGroupbox.Controls.Add(Me.uiBorderColorFillPreviewControl)
        Me.uiBorderColorGroupbox.Controls.Add(Me.uiBorderColorChooseColorButton)
        Me.uiBorderColorGroupbox.Location = New System.Drawing.Point(219, 3)
        Me.uiBorderColorGroupbox.Name = "uiBorderColorGroupbox"
        Me.uiBorderColorGroupbox.Size = New System.Drawing.Size(145, 137)
        Me.uiBorderColorGroupbox.TabIndex = 1
        Me.uiBorderColorGroupbox.TabStop = False
        Me.uiBorderColorGroupbox.Text = "Border Colour"
        '
        'uiBorderColorFillPreviewControl
        '
        Me.uiBorderColorFillPreviewControl.Location = New System.Drawing.Point(6, 20)
        Me.uiBorderColorFillPreviewControl.Name = "uiBorderColorFillPreviewControl"
        Me.uiBorderColorFillPreviewControl.SelectedFill = Nothing
        Me.uiBorderColorFillPreviewControl.Size = New System.Drawing.Size(133, 63)
        Me.uiBorderColorFillPreviewControl.TabIndex = 1
        '
        'uiBorderColorChooseColorButton
        '
        Me.uiBorderColorChooseColorButton.AutoSize = True
        Me.uiBorderColorChooseColorButton.Location = New System.Drawing.Point(6, 89)
        Me.uiBorderColorChooseColorButton.Name = "uiBorderColorChooseColorButton"
        Me.uiBorderColorChooseColorButton.Size = New System.Drawing.Size(133, 29)
        Me.uiBorderColorChooseColorButton.TabIndex = 0
        Me.uiBorderColorChooseColorButton.Text = "Choose Border Colour"
        Me.uiBorderColorChooseColorButton.UseVisualStyleBackColor = True
        '
        'uiErrorProvider
        '
        Me.uiErrorProvider.ContainerControl = Me
        '
        'BorderOptionsControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uiFlowLayoutPanel)
        Me.Name = "BorderOptionsControl"
        Me.Size = New System.Drawing.Size(514, 219)
        Me.uiFlowLayoutPanel.ResumeLayout(False)
        Me.uiFlowLayoutPanel.PerformLayout()
        Me.uiBorderSizeGroupbox.ResumeLayout(False)
        Me.uiBorderSizeGroupbox.PerformLayout()
        Me.uiBorderColorGroupbox.ResumeLayout(False)
        Me.uiBorderColorGroupbox.PerformLayout()
        CType(Me.uiErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents uiBorderSizeGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiSizeRightTextbox As System.Windows.Forms.TextBox
    Friend WithEvents uiSizeRightLabel As System.Windows.Forms.Label
    Friend WithEvents uiSizeLeftTextbox As System.Windows.Forms.TextBox
    Friend WithEvents uiSizeLeftLabel As System.Windows.Forms.Label
    Friend WithEvents uiSizeBottomTextbox As System.Windows.Forms.TextBox
    Friend WithEvents uiSizeBottomLabel As System.Windows.Forms.Label
    Friend WithEvents uiSizeTopTextbox As System.Windows.Forms.TextBox
    Friend WithEvents uiSizeTopLabel As System.Windows.Forms.Label
    Friend WithEvents uiBorderColorGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiBorderColorChooseColorButton As System.Windows.Forms.Button
    Friend WithEvents uiErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents uiBorderColorFillPreviewControl As DalvoRix.FillPreviewControl

End Class
