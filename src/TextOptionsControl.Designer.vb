<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TextOptionsControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub


#Region "My code"

    Friend WithEvents uiFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents uiTextToAddToImageGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiTextToAddToImageTextbox As System.Windows.Forms.TextBox
    Friend WithEvents uiTextPositionMethodGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiTextPositionMethodFixedPostionWithOffsetRadiobutton As System.Windows.Forms.RadioButton
    Friend WithEvents uiTextPositionMethodXAndYRadiobutton As System.Windows.Forms.RadioButton
    Friend WithEvents uiTextOrientationGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiTextOrientationVerticalRadiobutton As System.Windows.Forms.RadioButton
    Friend WithEvents uiTextOrientationHorizontalRadiobutton As System.Windows.Forms.RadioButton
    Friend WithEvents uiTextPositionXAndYGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiTextPositionXAndYYCoordinateTextbox As System.Windows.Forms.TextBox
    Friend WithEvents uiTextPositionXAndYYCoordinateLabel As System.Windows.Forms.Label
    Friend WithEvents uiTextPositionXAndYXCoordinateTextbox As System.Windows.Forms.TextBox
    Friend WithEvents uiTextPositionXAndYXCoordinateLabel As System.Windows.Forms.Label
    Friend WithEvents uiTextPositionFixedOffsetGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiTextPositionFixedOffsetYOffsetTextbox As System.Windows.Forms.TextBox
    Friend WithEvents uiTextPositionFixedOffsetYOffsetLabel As System.Windows.Forms.Label
    Friend WithEvents uiTextPositionFixedOffsetXOffsetTextbox As System.Windows.Forms.TextBox
    Friend WithEvents uiTextPositionFixedOffsetXOffsetLabel As System.Windows.Forms.Label
    Friend WithEvents uiTextPositionFixedOffsetTopRightRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents uiTextPositionFixedOffsetTopMiddleRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents uiTextPositionFixedOffsetTopLeftRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents uiTextPositionFixedOffsetBottomRightRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents uiTextPositionFixedOffsetBottomMiddleRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents uiTextPositionFixedOffsetBottomLeftRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents uiTextPositionFixedOffsetMiddleRightRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents uiTextPositionFixedOffsetMiddleMiddleRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents uiTextPositionFixedOffsetMiddleLeftRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents uiTextFontSelectionGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiTextFontChooseFontButton As System.Windows.Forms.Button
    Friend WithEvents uiTextFontChooseFontColourButton As System.Windows.Forms.Button
    Friend WithEvents uiErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents uiTextFontFillPreviewControl As FontFillPreviewControl
    Friend WithEvents uiTextOrientationRotateRadiobutton As System.Windows.Forms.RadioButton
    Friend WithEvents uiTextOrientationRotateAngleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents uiTextAlignmentGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiTextAlignmentRightRadiobutton As System.Windows.Forms.RadioButton
    Friend WithEvents uiTextAlignmentCenterRadiobutton As System.Windows.Forms.RadioButton
    Friend WithEvents uiTextAlignmentLeftRadiobutton As System.Windows.Forms.RadioButton
    Friend WithEvents uiTextTransparencyGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiTextTransparencyPercentageLabel As System.Windows.Forms.Label
    Friend WithEvents uiTextTransparencyTrackbar As System.Windows.Forms.TrackBar


#End Region

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.uiFlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel
        Me.uiTextToAddToImageGroupbox = New System.Windows.Forms.GroupBox
        Me.uiTextToAddToImageTextbox = New System.Windows.Forms.TextBox
        Me.uiTextFontSelectionGroupbox = New System.Windows.Forms.GroupBox
        Me.uiTextFontFillPreviewControl = New DalvoRix.FontFillPreviewControl
        Me.uiTextFontChooseFontButton = New System.Windows.Forms.Button
        Me.uiTextFontChooseFontColourButton = New System.Windows.Forms.Button
        Me.uiTextPositionMethodGroupbox = New System.Windows.Forms.GroupBox
        Me.uiTextPositionMethodFixedPostionWithOffsetRadiobutton = New System.Windows.Forms.RadioButton
        Me.uiTextPositionMethodXAndYRadiobutton = New System.Windows.Forms.RadioButton
        Me.uiTextPositionXAndYGroupbox = New System.Windows.Forms.GroupBox
        Me.uiTextPositionXAndYYCoordinateTextbox = New System.Windows.Forms.TextBox
        Me.uiTextPositionXAndYYCoordinateLabel = New System.Windows.Forms.Label
        Me.uiTextPositionXAndYXCoordinateTextbox = New System.Windows.Forms.TextBox
        Me.uiTextPositionXAndYXCoordinateLabel = New System.Windows.Forms.Label
        Me.uiTextPositionFixedOffsetGroupbox = New System.Windows.Forms.GroupBox
        Me.uiTextPositionFixedOffsetTopRightRadioButton = New System.Windows.Forms.RadioButton
        Me.uiTextPositionFixedOffsetTopMiddleRadioButton = New System.Windows.Forms.RadioButton
        Me.uiTextPositionFixedOffsetTopLeftRadioButton = New System.Windows.Forms.RadioButton
        Me.uiTextPositionFixedOffsetBottomRightRadioButton = New System.Windows.Forms.RadioButton
        Me.uiTextPositionFixedOffsetBottomMiddleRadioButton = New System.Windows.Forms.RadioButton
        Me.uiTextPositionFixedOffsetBottomLeftRadioButton = New System.Windows.Forms.RadioButton
        Me.uiTextPositionFixedOffsetMiddleRightRadioButton = New System.Windows.Forms.RadioButton
        Me.uiTextPositionFixedOffsetMiddleMiddleRadioButton = New System.Windows.Forms.RadioButton
        Me.uiTextPositionFixedOffsetMiddleLeftRadioButton = New System.Windows.Forms.RadioButton
        Me.uiTextPositionFixedOffsetYOffsetTextbox = New System.Windows.Forms.TextBox
        Me.uiTextPositionFixedOffsetYOffsetLabel = New System.Windows.Forms.Label
        Me.uiTextPositionFixedOffsetXOffsetTextbox = New System.Windows.Forms.TextBox
        Me.uiTextPositionFixedOffsetXOffsetLabel = New System.Windows.Forms.Label
        Me.uiTextOrientationGroupbox = New System.Windows.Forms.GroupBox
        Me.uiTextOrientationRotateAngleTextBox = New System.Windows.Forms.TextBox
        Me.uiTextOrientationRotateRadiobutton = New System.Windows.Forms.RadioButton
        Me.uiTextOrientationVerticalRadiobutton = New System.Windows.Forms.RadioButton
        Me.uiTextOrientationHorizontalRadiobutton = New System.Windows.Forms.RadioButton
        Me.uiTextAlignmentGroupbox = New System.Windows.Forms.GroupBox
        Me.uiTextAlignmentRightRadiobutton = New System.Windows.Forms.RadioButton
        Me.uiTextAlignmentCenterRadiobutton = New System.Windows.Forms.RadioButton
        Me.uiTextAlignmentLeftRadiobutton = New System.Windows.Forms.RadioButton
        Me.uiTextTransparencyGroupbox = New System.Windows.Forms.GroupBox
        Me.uiTextTransparencyPercentageLabel = New System.Windows.Forms.Label
        Me.uiTextTransparencyTrackbar = New System.Windows.Forms.TrackBar
        Me.uiErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.uiFlowLayoutPanel.SuspendLayout()
        Me.uiTextToAddToImageGroupbox.SuspendLayout()
        Me.uiTextFontSelectionGroupbox.SuspendLayout()
        Me.uiTextPositionMethodGroupbox.SuspendLayout()
        Me.uiTextPositionXAndYGroupbox.SuspendLayout()
        Me.uiTextPositionFixedOffsetGroupbox.SuspendLayout()
        Me.uiTextOrientationGroupbox.SuspendLayout()
        Me.uiTextAlignmentGroupbox.SuspendLayout()
        Me.uiTextTransparencyGroupbox.SuspendLayout()
        CType(Me.uiTextTransparencyTrackbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiFlowLayoutPanel
        '
        Me.uiFlowLayoutPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiTextToAddToImageGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiTextFontSelectionGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiTextPositionMethodGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiTextPositionXAndYGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiTextPositionFixedOffsetGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiTextOrientationGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiTextAlignmentGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiTextTransparencyGroupbox)
        Me.uiFlowLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiFlowLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiFlowLayoutPanel.Name = "uiFlowLayoutPanel"
        Me.uiFlowLayoutPanel.Size = New System.Drawing.Size(662, 390)
        Me.uiFlowLayoutPanel.TabIndex = 0
        '
        'uiTextToAddToImageGroupbox
        '
        Me.uiTextToAddToImageGroupbox.AutoSize = True
        Me.uiTextToAddToImageGroupbox.Controls.Add(Me.uiTextToAddToImageTextbox)
        Me.uiTextToAddToImageGroupbox.Location = New System.Drawing.Point(3, 3)
        Me.uiTextToAddToImageGroupbox.MinimumSize = New System.Drawing.Size(338, 113)
        Me.uiTextToAddToImageGroupbox.Name = "uiTextToAddToImageGroupbox"
        Me.uiTextToAddToImageGroupbox.Size = New System.Drawing.Size(338, 113)
        Me.uiTextToAddToImageGroupbox.TabIndex = 0
        Me.uiTextToAddToImageGroupbox.TabStop = False
        Me.uiTextToAddToImageGroupbox.Text = "Enter Text"
        '
        'uiTextToAddToImageTextbox
        '
        Me.uiTextToAddToImageTextbox.AcceptsReturn = True
        Me.uiTextToAddToImageTextbox.AcceptsTab = True
        Me.uiTextToAddToImageTextbox.Location = New System.Drawing.Point(6, 19)
        Me.uiTextToAddToImageTextbox.Multiline = True
        Me.uiTextToAddToImageTextbox.Name = "uiTextToAddToImageTextbox"
        Me.uiTextToAddToImageTextbox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uiTextToAddToImageTextbox.Size = New System.Drawing.Size(326, 70)
        Me.uiTextToAddToImageTextbox.TabIndex = 0
        '
        'uiTextFontSelectionGroupbox
        '
        Me.uiTextFontSelectionGroupbox.AutoSize = True
        Me.uiTextFontSelectionGroupbox.Controls.Add(Me.uiTextFontFillPreviewControl)
        Me.uiTextFontSelectionGroupbox.Controls.Add(Me.uiTextFontChooseFontButton)
        Me.uiTextFontSelectionGroupbox.Controls.Add(Me.uiTextFontChooseFontColourButton)
        Me.uiTextFontSelectionGroupbox.Location = New System.Drawing.Point(347, 3)
        Me.uiTextFontSelectionGroupbox.MinimumSize = New System.Drawing.Size(302, 113)
        Me.uiTextFontSelectionGroupbox.Name = "uiTextFontSelectionGroupbox"
        Me.uiTextFontSelectionGroupbox.Size = New System.Drawing.Size(302, 113)
        Me.uiTextFontSelectionGroupbox.TabIndex = 1
        Me.uiTextFontSelectionGroupbox.TabStop = False
        Me.uiTextFontSelectionGroupbox.Text = "Font"
        '
        'uiTextFontFillPreviewControl
        '
        Me.uiTextFontFillPreviewControl.BackColor = System.Drawing.Color.White
        Me.uiTextFontFillPreviewControl.Location = New System.Drawing.Point(7, 19)
        Me.uiTextFontFillPreviewControl.Name = "uiTextFontFillPreviewControl"
        Me.uiTextFontFillPreviewControl.SelectedFill = Nothing
        Me.uiTextFontFillPreviewControl.SelectedFont = Nothing
        Me.uiTextFontFillPreviewControl.SelectedText = Nothing
        Me.uiTextFontFillPreviewControl.Size = New System.Drawing.Size(289, 35)
        Me.uiTextFontFillPreviewControl.TabIndex = 3
        '
        'uiTextFontChooseFontButton
        '
        Me.uiTextFontChooseFontButton.AutoSize = True
        Me.uiTextFontChooseFontButton.Location = New System.Drawing.Point(7, 60)
        Me.uiTextFontChooseFontButton.Name = "uiTextFontChooseFontButton"
        Me.uiTextFontChooseFontButton.Size = New System.Drawing.Size(140, 29)
        Me.uiTextFontChooseFontButton.TabIndex = 1
        Me.uiTextFontChooseFontButton.Text = "Choose Font"
        Me.uiTextFontChooseFontButton.UseVisualStyleBackColor = True
        '
        'uiTextFontChooseFontColourButton
        '
        Me.uiTextFontChooseFontColourButton.AutoSize = True
        Me.uiTextFontChooseFontColourButton.Location = New System.Drawing.Point(156, 60)
        Me.uiTextFontChooseFontColourButton.Name = "uiTextFontChooseFontColourButton"
        Me.uiTextFontChooseFontColourButton.Size = New System.Drawing.Size(140, 29)
        Me.uiTextFontChooseFontColourButton.TabIndex = 2
        Me.uiTextFontChooseFontColourButton.Text = "Choose Font Colour"
        Me.uiTextFontChooseFontColourButton.UseVisualStyleBackColor = True
        '
        'uiTextPositionMethodGroupbox
        '
        Me.uiTextPositionMethodGroupbox.AutoSize = True
        Me.uiTextPositionMethodGroupbox.Controls.Add(Me.uiTextPositionMethodFixedPostionWithOffsetRadiobutton)
        Me.uiTextPositionMethodGroupbox.Controls.Add(Me.uiTextPositionMethodXAndYRadiobutton)
        Me.uiTextPositionMethodGroupbox.Location = New System.Drawing.Point(3, 122)
        Me.uiTextPositionMethodGroupbox.MinimumSize = New System.Drawing.Size(175, 126)
        Me.uiTextPositionMethodGroupbox.Name = "uiTextPositionMethodGroupbox"
        Me.uiTextPositionMethodGroupbox.Size = New System.Drawing.Size(175, 126)
        Me.uiTextPositionMethodGroupbox.TabIndex = 2
        Me.uiTextPositionMethodGroupbox.TabStop = False
        Me.uiTextPositionMethodGroupbox.Text = "Text Position Method"
        '
        'uiTextPositionMethodFixedPostionWithOffsetRadiobutton
        '
        Me.uiTextPositionMethodFixedPostionWithOffsetRadiobutton.AutoSize = True
        Me.uiTextPositionMethodFixedPostionWithOffsetRadiobutton.Location = New System.Drawing.Point(6, 42)
        Me.uiTextPositionMethodFixedPostionWithOffsetRadiobutton.Name = "uiTextPositionMethodFixedPostionWithOffsetRadiobutton"
        Me.uiTextPositionMethodFixedPostionWithOffsetRadiobutton.Size = New System.Drawing.Size(115, 17)
        Me.uiTextPositionMethodFixedPostionWithOffsetRadiobutton.TabIndex = 1
        Me.uiTextPositionMethodFixedPostionWithOffsetRadiobutton.Text = "Position with Offset"
        Me.uiTextPositionMethodFixedPostionWithOffsetRadiobutton.UseVisualStyleBackColor = True
        '
        'uiTextPositionMethodXAndYRadiobutton
        '
        Me.uiTextPositionMethodXAndYRadiobutton.AutoSize = True
        Me.uiTextPositionMethodXAndYRadiobutton.Checked = True
        Me.uiTextPositionMethodXAndYRadiobutton.Location = New System.Drawing.Point(6, 19)
        Me.uiTextPositionMethodXAndYRadiobutton.Name = "uiTextPositionMethodXAndYRadiobutton"
        Me.uiTextPositionMethodXAndYRadiobutton.Size = New System.Drawing.Size(122, 17)
        Me.uiTextPositionMethodXAndYRadiobutton.TabIndex = 0
        Me.uiTextPositionMethodXAndYRadiobutton.TabStop = True
        Me.uiTextPositionMethodXAndYRadiobutton.Text = "X and Y Coordinates"
        Me.uiTextPositionMethodXAndYRadiobutton.UseVisualStyleBackColor = True
        '
        'uiTextPositionXAndYGroupbox
        '
        Me.uiTextPositionXAndYGroupbox.AutoSize = True
        Me.uiTextPositionXAndYGroupbox.Controls.Add(Me.uiTextPositionXAndYYCoordinateTextbox)
        Me.uiTextPositionXAndYGroupbox.Controls.Add(Me.uiTextPositionXAndYYCoordinateLabel)
        Me.uiTextPositionXAndYGroupbox.Controls.Add(Me.uiTextPositionXAndYXCoordinateTextbox)
        Me.uiTextPositionXAndYGroupbox.Controls.Add(Me.uiTextPositionXAndYXCoordinateLabel)
        Me.uiTextPositionXAndYGroupbox.Location = New System.Drawing.Point(184, 122)
        Me.uiTextPositionXAndYGroupbox.MinimumSize = New System.Drawing.Size(116, 126)
        Me.uiTextPositionXAndYGroupbox.Name = "uiTextPositionXAndYGroupbox"
        Me.uiTextPositionXAndYGroupbox.Size = New System.Drawing.Size(116, 126)
        Me.uiTextPositionXAndYGroupbox.TabIndex = 3
        Me.uiTextPositionXAndYGroupbox.TabStop = False
        Me.uiTextPositionXAndYGroupbox.Text = "Text Position"
        '
        'uiTextPositionXAndYYCoordinateTextbox
        '
        Me.uiTextPositionXAndYYCoordinateTextbox.Location = New System.Drawing.Point(9, 74)
        Me.uiTextPositionXAndYYCoordinateTextbox.MaxLength = 5
        Me.uiTextPositionXAndYYCoordinateTextbox.Name = "uiTextPositionXAndYYCoordinateTextbox"
        Me.uiTextPositionXAndYYCoordinateTextbox.Size = New System.Drawing.Size(80, 20)
        Me.uiTextPositionXAndYYCoordinateTextbox.TabIndex = 1
        Me.uiTextPositionXAndYYCoordinateTextbox.Text = "0"
        Me.uiTextPositionXAndYYCoordinateTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiTextPositionXAndYYCoordinateLabel
        '
        Me.uiTextPositionXAndYYCoordinateLabel.AutoSize = True
        Me.uiTextPositionXAndYYCoordinateLabel.Location = New System.Drawing.Point(6, 58)
        Me.uiTextPositionXAndYYCoordinateLabel.Name = "uiTextPositionXAndYYCoordinateLabel"
        Me.uiTextPositionXAndYYCoordinateLabel.Size = New System.Drawing.Size(104, 13)
        Me.uiTextPositionXAndYYCoordinateLabel.TabIndex = 11
        Me.uiTextPositionXAndYYCoordinateLabel.Text = "Y Coordinate (Pixels)"
        '
        'uiTextPositionXAndYXCoordinateTextbox
        '
        Me.uiTextPositionXAndYXCoordinateTextbox.Location = New System.Drawing.Point(9, 35)
        Me.uiTextPositionXAndYXCoordinateTextbox.MaxLength = 5
        Me.uiTextPositionXAndYXCoordinateTextbox.Name = "uiTextPositionXAndYXCoordinateTextbox"
        Me.uiTextPositionXAndYXCoordinateTextbox.Size = New System.Drawing.Size(80, 20)
        Me.uiTextPositionXAndYXCoordinateTextbox.TabIndex = 0
        Me.uiTextPositionXAndYXCoordinateTextbox.Text = "0"
        Me.uiTextPositionXAndYXCoordinateTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiTextPositionXAndYXCoordinateLabel
        '
        Me.uiTextPositionXAndYXCoordinateLabel.AutoSize = True
        Me.uiTextPositionXAndYXCoordinateLabel.Location = New System.Drawing.Point(6, 19)
        Me.uiTextPositionXAndYXCoordinateLabel.Name = "uiTextPositionXAndYXCoordinateLabel"
        Me.uiTextPositionXAndYXCoordinateLabel.Size = New System.Drawing.Size(104, 13)
        Me.uiTextPositionXAndYXCoordinateLabel.TabIndex = 8
        Me.uiTextPositionXAndYXCoordinateLabel.Text = "X Coordinate (Pixels)"
        '
        'uiTextPositionFixedOffsetGroupbox
        '
        Me.uiTextPositionFixedOffsetGroupbox.AutoSize = True
        Me.uiTextPositionFixedOffsetGroupbox.Controls.Add(Me.uiTextPositionFixedOffsetTopRightRadioButton)
        Me.uiTextPositionFixedOffsetGroupbox.Controls.Add(Me.uiTextPositionFixedOffsetTopMiddleRadioButton)
        Me.uiTextPositionFixedOffsetGroupbox.Controls.Add(Me.uiTextPositionFixedOffsetTopLeftRadioButton)
        Me.uiTextPositionFixedOffsetGroupbox.Controls.Add(Me.uiTextPositionFixedOffsetBottomRightRadioButton)
        Me.uiTextPositionFixedOffsetGroupbox.Controls.Add(Me.uiTextPositionFixedOffsetBottomMiddleRadioButton)
        Me.uiTextPositionFixedOffsetGroupbox.Controls.Add(Me.uiTextPositionFixedOffsetBottomLeftRadioButton)
        Me.uiTextPositionFixedOffsetGroupbox.Controls.Add(Me.uiTextPositionFixedOffsetMiddleRightRadioButton)
        Me.uiTextPositionFixedOffsetGroupbox.Controls.Add(Me.uiTextPositionFixedOffsetMiddleMiddleRadioButton)
        Me.uiTextPositionFixedOffsetGroupbox.Controls.Add(Me.uiTextPositionFixedOffsetMiddleLeftRadioButton)
        Me.uiTextPositionFixedOffsetGroupbox.Controls.Add(Me.uiTextPositionFixedOffsetYOffsetTextbox)
        Me.uiTextPositionFixedOffsetGroupbox.Controls.Add(Me.uiTextPositionFixedOffsetYOffsetLabel)
        Me.uiTextPositionFixedOffsetGroupbox.Controls.Add(Me.uiTextPositionFixedOffsetXOffsetTextbox)
        Me.uiTextPositionFixedOffsetGroupbox.Controls.Add(Me.uiTextPositionFixedOffsetXOffsetLabel)
        Me.uiTextPositionFixedOffsetGroupbox.Enabled = False
        Me.uiTextPositionFixedOffsetGroupbox.Location = New System.Drawing.Point(306, 122)
        Me.uiTextPositionFixedOffsetGroupbox.MinimumSize = New System.Drawing.Size(190, 126)
        Me.uiTextPositionFixedOffsetGroupbox.Name = "uiTextPositionFixedOffsetGroupbox"
        Me.uiTextPositionFixedOffsetGroupbox.Size = New System.Drawing.Size(190, 126)
        Me.uiTextPositionFixedOffsetGroupbox.TabIndex = 4
        Me.uiTextPositionFixedOffsetGroupbox.TabStop = False
        Me.uiTextPositionFixedOffsetGroupbox.Text = "Text Position"
        '
        'uiTextPositionFixedOffsetTopRightRadioButton
        '
        Me.uiTextPositionFixedOffsetTopRightRadioButton.AutoSize = True
        Me.uiTextPositionFixedOffsetTopRightRadioButton.Location = New System.Drawing.Point(56, 25)
        Me.uiTextPositionFixedOffsetTopRightRadioButton.Name = "uiTextPositionFixedOffsetTopRightRadioButton"
        Me.uiTextPositionFixedOffsetTopRightRadioButton.Size = New System.Drawing.Size(14, 13)
        Me.uiTextPositionFixedOffsetTopRightRadioButton.TabIndex = 2
        Me.uiTextPositionFixedOffsetTopRightRadioButton.TabStop = True
        Me.uiTextPositionFixedOffsetTopRightRadioButton.UseVisualStyleBackColor = True
        '
        'uiTextPositionFixedOffsetTopMiddleRadioButton
        '
        Me.uiTextPositionFixedOffsetTopMiddleRadioButton.AutoSize = True
        Me.uiTextPositionFixedOffsetTopMiddleRadioButton.Location = New System.Drawing.Point(36, 25)
        Me.uiTextPositionFixedOffsetTopMiddleRadioButton.Name = "uiTextPositionFixedOffsetTopMiddleRadioButton"
        Me.uiTextPositionFixedOffsetTopMiddleRadioButton.Size = New System.Drawing.Size(14, 13)
        Me.uiTextPositionFixedOffsetTopMiddleRadioButton.TabIndex = 1
        Me.uiTextPositionFixedOffsetTopMiddleRadioButton.TabStop = True
        Me.uiTextPositionFixedOffsetTopMiddleRadioButton.UseVisualStyleBackColor = True
        '
        'uiTextPositionFixedOffsetTopLeftRadioButton
        '
        Me.uiTextPositionFixedOffsetTopLeftRadioButton.AutoSize = True
        Me.uiTextPositionFixedOffsetTopLeftRadioButton.Checked = True
        Me.uiTextPositionFixedOffsetTopLeftRadioButton.Location = New System.Drawing.Point(16, 25)
        Me.uiTextPositionFixedOffsetTopLeftRadioButton.Name = "uiTextPositionFixedOffsetTopLeftRadioButton"
        Me.uiTextPositionFixedOffsetTopLeftRadioButton.Size = New System.Drawing.Size(14, 13)
        Me.uiTextPositionFixedOffsetTopLeftRadioButton.TabIndex = 0
        Me.uiTextPositionFixedOffsetTopLeftRadioButton.TabStop = True
        Me.uiTextPositionFixedOffsetTopLeftRadioButton.UseVisualStyleBackColor = True
        '
        'uiTextPositionFixedOffsetBottomRightRadioButton
        '
        Me.uiTextPositionFixedOffsetBottomRightRadioButton.AutoSize = True
        Me.uiTextPositionFixedOffsetBottomRightRadioButton.Location = New System.Drawing.Point(56, 63)
        Me.uiTextPositionFixedOffsetBottomRightRadioButton.Name = "uiTextPositionFixedOffsetBottomRightRadioButton"
        Me.uiTextPositionFixedOffsetBottomRightRadioButton.Size = New System.Drawing.Size(14, 13)
        Me.uiTextPositionFixedOffsetBottomRightRadioButton.TabIndex = 8
        Me.uiTextPositionFixedOffsetBottomRightRadioButton.TabStop = True
        Me.uiTextPositionFixedOffsetBottomRightRadioButton.UseVisualStyleBackColor = True
        '
        'uiTextPositionFixedOffsetBottomMiddleRadioButton
        '
        Me.uiTextPositionFixedOffsetBottomMiddleRadioButton.AutoSize = True
        Me.uiTextPositionFixedOffsetBottomMiddleRadioButton.Location = New System.Drawing.Point(36, 63)
        Me.uiTextPositionFixedOffsetBottomMiddleRadioButton.Name = "uiTextPositionFixedOffsetBottomMiddleRadioButton"
        Me.uiTextPositionFixedOffsetBottomMiddleRadioButton.Size = New System.Drawing.Size(14, 13)
        Me.uiTextPositionFixedOffsetBottomMiddleRadioButton.TabIndex = 7
        Me.uiTextPositionFixedOffsetBottomMiddleRadioButton.TabStop = True
        Me.uiTextPositionFixedOffsetBottomMiddleRadioButton.UseVisualStyleBackColor = True
        '
        'uiTextPositionFixedOffsetBottomLeftRadioButton
        '
        Me.uiTextPositionFixedOffsetBottomLeftRadioButton.AutoSize = True
        Me.uiTextPositionFixedOffsetBottomLeftRadioButton.Location = New System.Drawing.Point(16, 63)
        Me.uiTextPositionFixedOffsetBottomLeftRadioButton.Name = "uiTextPositionFixedOffsetBottomLeftRadioButton"
        Me.uiTextPositionFixedOffsetBottomLeftRadioButton.Size = New System.Drawing.Size(14, 13)
        Me.uiTextPositionFixedOffsetBottomLeftRadioButton.TabIndex = 6
        Me.uiTextPositionFixedOffsetBottomLeftRadioButton.TabStop = True
        Me.uiTextPositionFixedOffsetBottomLeftRadioButton.UseVisualStyleBackColor = True
        '
        'uiTextPositionFixedOffsetMiddleRightRadioButton
        '
        Me.uiTextPositionFixedOffsetMiddleRightRadioButton.AutoSize = True
        Me.uiTextPositionFixedOffsetMiddleRightRadioButton.Location = New System.Drawing.Point(56, 44)
        Me.uiTextPositionFixedOffsetMiddleRightRadioButton.Name = "uiTextPositionFixedOffsetMiddleRightRadioButton"
        Me.uiTextPositionFixedOffsetMiddleRightRadioButton.Size = New System.Drawing.Size(14, 13)
        Me.uiTextPositionFixedOffsetMiddleRightRadioButton.TabIndex = 5
        Me.uiTextPositionFixedOffsetMiddleRightRadioButton.TabStop = True
        Me.uiTextPositionFixedOffsetMiddleRightRadioButton.UseVisualStyleBackColor = True
        '
        'uiTextPositionFixedOffsetMiddleMiddleRadioButton
        '
        Me.uiTextPositionFixedOffsetMiddleMiddleRadioButton.AutoSize = True
        Me.uiTextPositionFixedOffsetMiddleMiddleRadioButton.Location = New System.Drawing.Point(36, 44)
        Me.uiTextPositionFixedOffsetMiddleMiddleRadioButton.Name = "uiTextPositionFixedOffsetMiddleMiddleRadioButton"
        Me.uiTextPositionFixedOffsetMiddleMiddleRadioButton.Size = New System.Drawing.Size(14, 13)
        Me.uiTextPositionFixedOffsetMiddleMiddleRadioButton.TabIndex = 4
        Me.uiTextPositionFixedOffsetMiddleMiddleRadioButton.TabStop = True
        Me.uiTextPositionFixedOffsetMiddleMiddleRadioButton.UseVisualStyleBackColor = True
        '
        'uiTextPositionFixedOffsetMiddleLeftRadioButton
        '
        Me.uiTextPositionFixedOffsetMiddleLeftRadioButton.AutoSize = True
        Me.uiTextPositionFixedOffsetMiddleLeftRadioButton.Location = New System.Drawing.Point(16, 44)
        Me.uiTextPositionFixedOffsetMiddleLeftRadioButton.Name = "uiTextPositionFixedOffsetMiddleLeftRadioButton"
        Me.uiTextPositionFixedOffsetMiddleLeftRadioButton.Size = New System.Drawing.Size(14, 13)
        Me.uiTextPositionFixedOffsetMiddleLeftRadioButton.TabIndex = 3
        Me.uiTextPositionFixedOffsetMiddleLeftRadioButton.TabStop = True
        Me.uiTextPositionFixedOffsetMiddleLeftRadioButton.UseVisualStyleBackColor = True
        '
        'uiTextPositionFixedOffsetYOffsetTextbox
        '
        Me.uiTextPositionFixedOffsetYOffsetTextbox.Location = New System.Drawing.Point(88, 71)
        Me.uiTextPositionFixedOffsetYOffsetTextbox.MaxLength = 5
        Me.uiTextPositionFixedOffsetYOffsetTextbox.Name = "uiTextPositionFixedOffsetYOffsetTextbox"
        Me.uiTextPositionFixedOffsetYOffsetTextbox.Size = New System.Drawing.Size(80, 20)
        Me.uiTextPositionFixedOffsetYOffsetTextbox.TabIndex = 10
        Me.uiTextPositionFixedOffsetYOffsetTextbox.Text = "0"
        Me.uiTextPositionFixedOffsetYOffsetTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiTextPositionFixedOffsetYOffsetLabel
        '
        Me.uiTextPositionFixedOffsetYOffsetLabel.AutoSize = True
        Me.uiTextPositionFixedOffsetYOffsetLabel.Location = New System.Drawing.Point(85, 55)
        Me.uiTextPositionFixedOffsetYOffsetLabel.Name = "uiTextPositionFixedOffsetYOffsetLabel"
        Me.uiTextPositionFixedOffsetYOffsetLabel.Size = New System.Drawing.Size(81, 13)
        Me.uiTextPositionFixedOffsetYOffsetLabel.TabIndex = 15
        Me.uiTextPositionFixedOffsetYOffsetLabel.Text = "Y Offset (Pixels)"
        '
        'uiTextPositionFixedOffsetXOffsetTextbox
        '
        Me.uiTextPositionFixedOffsetXOffsetTextbox.Location = New System.Drawing.Point(88, 32)
        Me.uiTextPositionFixedOffsetXOffsetTextbox.MaxLength = 5
        Me.uiTextPositionFixedOffsetXOffsetTextbox.Name = "uiTextPositionFixedOffsetXOffsetTextbox"
        Me.uiTextPositionFixedOffsetXOffsetTextbox.Size = New System.Drawing.Size(80, 20)
        Me.uiTextPositionFixedOffsetXOffsetTextbox.TabIndex = 9
        Me.uiTextPositionFixedOffsetXOffsetTextbox.Text = "0"
        Me.uiTextPositionFixedOffsetXOffsetTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiTextPositionFixedOffsetXOffsetLabel
        '
        Me.uiTextPositionFixedOffsetXOffsetLabel.AutoSize = True
        Me.uiTextPositionFixedOffsetXOffsetLabel.Location = New System.Drawing.Point(85, 16)
        Me.uiTextPositionFixedOffsetXOffsetLabel.Name = "uiTextPositionFixedOffsetXOffsetLabel"
        Me.uiTextPositionFixedOffsetXOffsetLabel.Size = New System.Drawing.Size(81, 13)
        Me.uiTextPositionFixedOffsetXOffsetLabel.TabIndex = 13
        Me.uiTextPositionFixedOffsetXOffsetLabel.Text = "X Offset (Pixels)"
        '
        'uiTextOrientationGroupbox
        '
        Me.uiTextOrientationGroupbox.AutoSize = True
        Me.uiTextOrientationGroupbox.Controls.Add(Me.uiTextOrientationRotateAngleTextBox)
        Me.uiTextOrientationGroupbox.Controls.Add(Me.uiTextOrientationRotateRadiobutton)
        Me.uiTextOrientationGroupbox.Controls.Add(Me.uiTextOrientationVerticalRadiobutton)
        Me.uiTextOrientationGroupbox.Controls.Add(Me.uiTextOrientationHorizontalRadiobutton)
        Me.uiTextOrientationGroupbox.Location = New System.Drawing.Point(3, 254)
        Me.uiTextOrientationGroupbox.MinimumSize = New System.Drawing.Size(165, 126)
        Me.uiTextOrientationGroupbox.Name = "uiTextOrientationGroupbox"
        Me.uiTextOrientationGroupbox.Size = New System.Drawing.Size(165, 126)
        Me.uiTextOrientationGroupbox.TabIndex = 5
        Me.uiTextOrientationGroupbox.TabStop = False
        Me.uiTextOrientationGroupbox.Text = "Text Orientation"
        '
        'uiTextOrientationRotateAngleTextBox
        '
        Me.uiTextOrientationRotateAngleTextBox.Location = New System.Drawing.Point(37, 87)
        Me.uiTextOrientationRotateAngleTextBox.MaxLength = 4
        Me.uiTextOrientationRotateAngleTextBox.Name = "uiTextOrientationRotateAngleTextBox"
        Me.uiTextOrientationRotateAngleTextBox.Size = New System.Drawing.Size(51, 20)
        Me.uiTextOrientationRotateAngleTextBox.TabIndex = 3
        Me.uiTextOrientationRotateAngleTextBox.Text = "0"
        Me.uiTextOrientationRotateAngleTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiTextOrientationRotateRadiobutton
        '
        Me.uiTextOrientationRotateRadiobutton.AutoSize = True
        Me.uiTextOrientationRotateRadiobutton.Location = New System.Drawing.Point(6, 65)
        Me.uiTextOrientationRotateRadiobutton.Name = "uiTextOrientationRotateRadiobutton"
        Me.uiTextOrientationRotateRadiobutton.Size = New System.Drawing.Size(106, 17)
        Me.uiTextOrientationRotateRadiobutton.TabIndex = 2
        Me.uiTextOrientationRotateRadiobutton.TabStop = True
        Me.uiTextOrientationRotateRadiobutton.Text = "Rotate (Degrees)"
        Me.uiTextOrientationRotateRadiobutton.UseVisualStyleBackColor = True
        '
        'uiTextOrientationVerticalRadiobutton
        '
        Me.uiTextOrientationVerticalRadiobutton.AutoSize = True
        Me.uiTextOrientationVerticalRadiobutton.Location = New System.Drawing.Point(6, 42)
        Me.uiTextOrientationVerticalRadiobutton.Name = "uiTextOrientationVerticalRadiobutton"
        Me.uiTextOrientationVerticalRadiobutton.Size = New System.Drawing.Size(60, 17)
        Me.uiTextOrientationVerticalRadiobutton.TabIndex = 1
        Me.uiTextOrientationVerticalRadiobutton.TabStop = True
        Me.uiTextOrientationVerticalRadiobutton.Text = "Vertical"
        Me.uiTextOrientationVerticalRadiobutton.UseVisualStyleBackColor = True
        '
        'uiTextOrientationHorizontalRadiobutton
        '
        Me.uiTextOrientationHorizontalRadiobutton.AutoSize = True
        Me.uiTextOrientationHorizontalRadiobutton.Checked = True
        Me.uiTextOrientationHorizontalRadiobutton.Location = New System.Drawing.Point(6, 19)
        Me.uiTextOrientationHorizontalRadiobutton.Name = "uiTextOrientationHorizontalRadiobutton"
        Me.uiTextOrientationHorizontalRadiobutton.Size = New System.Drawing.Size(72, 17)
        Me.uiTextOrientationHorizontalRadiobutton.TabIndex = 0
        Me.uiTextOrientationHorizontalRadiobutton.TabStop = True
        Me.uiTextOrientationHorizontalRadiobutton.Text = "Horizontal"
        Me.uiTextOrientationHorizontalRadiobutton.UseVisualStyleBackColor = True
        '
        'uiTextAlignmentGroupbox
        '
        Me.uiTextAlignmentGroupbox.AutoSize = True
        Me.uiTextAlignmentGroupbox.Controls.Add(Me.uiTextAlignmentRightRadiobutton)
        Me.uiTextAlignmentGroupbox.Controls.Add(Me.uiTextAlignmentCenterRadiobutton)
        Me.uiTextAlignmentGroupbox.Controls.Add(Me.uiTextAlignmentLeftRadiobutton)
        Me.uiTextAlignmentGroupbox.Location = New System.Drawing.Point(174, 254)
        Me.uiTextAlignmentGroupbox.MinimumSize = New System.Drawing.Size(150, 126)
        Me.uiTextAlignmentGroupbox.Name = "uiTextAlignmentGroupbox"
        Me.uiTextAlignmentGroupbox.Size = New System.Drawing.Size(150, 126)
        Me.uiTextAlignmentGroupbox.TabIndex = 6
        Me.uiTextAlignmentGroupbox.TabStop = False
        Me.uiTextAlignmentGroupbox.Text = "Text Alignment"
        '
        'uiTextAlignmentRightRadiobutton
        '
        Me.uiTextAlignmentRightRadiobutton.AutoSize = True
        Me.uiTextAlignmentRightRadiobutton.Location = New System.Drawing.Point(6, 65)
        Me.uiTextAlignmentRightRadiobutton.Name = "uiTextAlignmentRightRadiobutton"
        Me.uiTextAlignmentRightRadiobutton.Size = New System.Drawing.Size(50, 17)
        Me.uiTextAlignmentRightRadiobutton.TabIndex = 2
        Me.uiTextAlignmentRightRadiobutton.TabStop = True
        Me.uiTextAlignmentRightRadiobutton.Text = "Right"
        Me.uiTextAlignmentRightRadiobutton.UseVisualStyleBackColor = True
        '
        'uiTextAlignmentCenterRadiobutton
        '
        Me.uiTextAlignmentCenterRadiobutton.AutoSize = True
        Me.uiTextAlignmentCenterRadiobutton.Location = New System.Drawing.Point(6, 42)
        Me.uiTextAlignmentCenterRadiobutton.Name = "uiTextAlignmentCenterRadiobutton"
        Me.uiTextAlignmentCenterRadiobutton.Size = New System.Drawing.Size(56, 17)
        Me.uiTextAlignmentCenterRadiobutton.TabIndex = 1
        Me.uiTextAlignmentCenterRadiobutton.TabStop = True
        Me.uiTextAlignmentCenterRadiobutton.Text = "Center"
        Me.uiTextAlignmentCenterRadiobutton.UseVisualStyleBackColor = True
        '
        'uiTextAlignmentLeftRadiobutton
        '
        Me.uiTextAlignmentLeftRadiobutton.AutoSize = True
        Me.uiTextAlignmentLeftRadiobutton.Checked = True
        Me.uiTextAlignmentLeftRadiobutton.Location = New System.Drawing.Point(6, 19)
        Me.uiTextAlignmentLeftRadiobutton.Name = "uiTextAlignmentLeftRadiobutton"
        Me.uiTextAlignmentLeftRadiobutton.Size = New System.Drawing.Size(43, 17)
        Me.uiTextAlignmentLeftRadiobutton.TabIndex = 0
        Me.uiTextAlignmentLeftRadiobutton.TabStop = True
        Me.uiTextAlignmentLeftRadiobutton.Text = "Left"
        Me.uiTextAlignmentLeftRadiobutton.UseVisualStyleBackColor = True
        '
        'uiTextTransparencyGroupbox
        '
        Me.uiTextTransparencyGroupbox.AutoSize = True
        Me.uiTextTransparencyGroupbox.Controls.Add(Me.uiTextTransparencyPercentageLabel)
        Me.uiTextTransparencyGroupbox.Controls.Add(Me.uiTextTransparencyTrackbar)
        Me.uiTextTransparencyGroupbox.Location = New System.Drawing.Point(330, 254)
        Me.uiTextTransparencyGroupbox.MinimumSize = New System.Drawing.Size(243, 84)
        Me.uiTextTransparencyGroupbox.Name = "uiTextTransparencyGroupbox"
        Me.uiTextTransparencyGroupbox.Size = New System.Drawing.Size(243, 84)
        Me.uiTextTransparencyGroupbox.TabIndex = 7
        Me.uiTextTransparencyGroupbox.TabStop = False
        Me.uiTextTransparencyGroupbox.Text = "Text Transparency"
        '
        'uiTextTransparencyPercentageLabel
        '
        Me.uiTextTransparencyPercentageLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.uiTextTransparencyPercentageLabel.Location = New System.Drawing.Point(102, 51)
        Me.uiTextTransparencyPercentageLabel.Name = "uiTextTransparencyPercentageLabel"
        Me.uiTextTransparencyPercentageLabel.Size = New System.Drawing.Size(43, 17)
        Me.uiTextTransparencyPercentageLabel.TabIndex = 1
        Me.uiTextTransparencyPercentageLabel.Text = "0%"
        Me.uiTextTransparencyPercentageLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uiTextTransparencyTrackbar
        '
        Me.uiTextTransparencyTrackbar.Location = New System.Drawing.Point(7, 20)
        Me.uiTextTransparencyTrackbar.Maximum = 100
        Me.uiTextTransparencyTrackbar.Name = "uiTextTransparencyTrackbar"
        Me.uiTextTransparencyTrackbar.Size = New System.Drawing.Size(230, 45)
        Me.uiTextTransparencyTrackbar.TabIndex = 0
        Me.uiTextTransparencyTrackbar.TickFrequency = 5
        '
        'uiErrorProvider
        '
        Me.uiErrorProvider.ContainerControl = Me
        '
        'TextOptionsControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uiFlowLayoutPanel)
        Me.Name = "TextOptionsControl"
        Me.Size = New System.Drawing.Size(662, 390)
        Me.uiFlowLayoutPanel.ResumeLayout(False)
        Me.uiFlowLayoutPanel.PerformLayout()
        Me.uiTextToAddToImageGroupbox.ResumeLayout(False)
        Me.uiTextToAddToImageGroupbox.PerformLayout()
        Me.uiTextFontSelectionGroupbox.ResumeLayout(False)
        Me.uiTextFontSelectionGroupbox.PerformLayout()
        Me.uiTextPositionMethodGroupbox.ResumeLayout(False)
        Me.uiTextPositionMethodGroupbox.PerformLayout()
        Me.uiTextPositionXAndYGroupbox.ResumeLayout(False)
        Me.uiTextPositionXAndYGroupbox.PerformLayout()
        Me.uiTextPositionFixedOffsetGroupbox.ResumeLayout(False)
        Me.uiTextPositionFixedOffsetGroupbox.PerformLayout()
        Me.uiTextOrientationGroupbox.ResumeLayout(False)
        Me.uiTextOrientationGroupbox.PerformLayout()
        Me.uiTextAlignmentGroupbox.ResumeLayout(False)
        Me.uiTextAlignmentGroupbox.PerformLayout()
        Me.uiTextTransparencyGroupbox.ResumeLayout(False)
        Me.uiTextTransparencyGroupbox.PerformLayout()
        CType(Me.uiTextTransparencyTrackbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
