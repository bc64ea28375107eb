<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImageOverlayOptionsControl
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
        Me.uiSelectOverlayImageFileGroupbox = New System.Windows.Forms.GroupBox()
        Me.uiSelectOverlayImageFileBrowseButton = New System.Windows.Forms.Button()
        Me.uiSelectOverlayImageFileTextbox = New System.Windows.Forms.TextBox()
        Me.uiOverlayPositionMethodGroupbox = New System.Windows.Forms.GroupBox()
        Me.uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton = New System.Windows.Forms.RadioButton()
        Me.uiOverlayPositionMethodXAndYRadiobutton = New System.Windows.Forms.RadioButton()
        Me.uiOverlayPositionXAndYGroupbox = New System.Windows.Forms.GroupBox()
        Me.uiOverlayPositionXAndYYCoordinateTextbox = New System.Windows.Forms.TextBox()
        Me.uiOverlayPositionXAndYYCoordinateLabel = New System.Windows.Forms.Label()
        Me.uiOverlayPositionXAndYXCoordinateTextbox = New System.Windows.Forms.TextBox()
        Me.uiOverlayPositionXAndYXCoordinateLabel = New System.Windows.Forms.Label()
        Me.uiOverlayPositionFixedOffsetGroupbox = New System.Windows.Forms.GroupBox()
        Me.uiOverlayPositionFixedOffsetTopRightRadioButton = New System.Windows.Forms.RadioButton()
        Me.uiOverlayPositionFixedOffsetTopMiddleRadioButton = New System.Windows.Forms.RadioButton()
        Me.uiOverlayPositionFixedOffsetTopLeftRadioButton = New System.Windows.Forms.RadioButton()
        Me.uiOverlayPositionFixedOffsetBottomRightRadioButton = New System.Windows.Forms.RadioButton()
        Me.uiOverlayPositionFixedOffsetBottomMiddleRadioButton = New System.Windows.Forms.RadioButton()
        Me.uiOverlayPositionFixedOffsetBottomLeftRadioButton = New System.Windows.Forms.RadioButton()
        Me.uiOverlayPositionFixedOffsetMiddleRightRadioButton = New System.Windows.Forms.RadioButton()
        Me.uiOverlayPositionFixedOffsetMiddleMiddleRadioButton = New System.Windows.Forms.RadioButton()
        Me.uiOverlayPositionFixedOffsetMiddleLeftRadioButton = New System.Windows.Forms.RadioButton()
        Me.uiOverlayPositionFixedOffsetYOffsetTextbox = New System.Windows.Forms.TextBox()
        Me.uiOverlayPositionFixedOffsetYOffsetLabel = New System.Windows.Forms.Label()
        Me.uiOverlayPositionFixedOffsetXOffsetTextbox = New System.Windows.Forms.TextBox()
        Me.uiOverlayPositionFixedOffsetXOffsetLabel = New System.Windows.Forms.Label()
        Me.uiOverlayTransparencyGroupbox = New System.Windows.Forms.GroupBox()
        Me.uiOverlayTransparencyAreasMatchingColorChooseColorButton = New System.Windows.Forms.Button()
        Me.uiOverlayTransparencyAreasMatchingColorLabel = New System.Windows.Forms.Label()
        Me.uiOverlayTransparencyAreasMatchingColorRadiobutton = New System.Windows.Forms.RadioButton()
        Me.uiOverlayTransparencyAlphaChannelRadiobutton = New System.Windows.Forms.RadioButton()
        Me.uiErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.uiFlowLayoutPanel.SuspendLayout()
        Me.uiSelectOverlayImageFileGroupbox.SuspendLayout()
        Me.uiOverlayPositionMethodGroupbox.SuspendLayout()
        Me.uiOverlayPositionXAndYGroupbox.SuspendLayout()
        Me.uiOverlayPositionFixedOffsetGroupbox.SuspendLayout()
        Me.uiOverlayTransparencyGroupbox.SuspendLayout()
        CType(Me.uiErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiFlowLayoutPanel
        '
        Me.uiFlowLayoutPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiSelectOverlayImageFileGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiOverlayPositionMethodGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiOverlayPositionXAndYGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiOverlayPositionFixedOffsetGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiOverlayTransparencyGroupbox)
        Me.uiFlowLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiFlowLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiFlowLayoutPanel.Name = "uiFlowLayoutPanel"
        Me.uiFlowLayoutPanel.Size = New System.Drawing.Size(616, 305)
        Me.uiFlowLayoutPanel.TabIndex = 0
        '
        'uiSelectOverlayImageFileGroupbox
        '
        Me.uiSelectOverlayImageFileGroupbox.AutoSize = True
        Me.uiSelectOverlayImageFileGroupbox.Controls.Add(Me.uiSelectOverlayImageFileBrowseButton)
        Me.uiSelectOverlayImageFileGroupbox.Controls.Add(Me.uiSelectOverlayImageFileTextbox)
        Me.uiSelectOverlayImageFileGroupbox.Location = New System.Drawing.Point(3, 3)
        Me.uiSelectOverlayImageFileGroupbox.Name = "uiSelectOverlayImageFileGroupbox"
        Me.uiSelectOverlayImageFileGroupbox.Size = New System.Drawing.Size(389, 59)
        Me.uiSelectOverlayImageFileGroupbox.TabIndex = 0
        Me.uiSelectOverlayImageFileGroupbox.TabStop = False
        Me.uiSelectOverlayImageFileGroupbox.Text = "Image Overlay File"
        '
        'uiSelectOverlayImageFileBrowseButton
        '
        Me.uiSelectOverlayImageFileBrowseButton.AutoSize = True
        Me.uiSelectOverlayImageFileBrowseButton.Location = New System.Drawing.Point(308, 16)
        Me.uiSelectOverlayImageFileBrowseButton.Name = "uiSelectOverlayImageFileBrowseButton"
        Me.uiSelectOverlayImageFileBrowseButton.Size = New System.Drawing.Size(75, 23)
        Me.uiSelectOverlayImageFileBrowseButton.TabIndex = 1
        Me.uiSelectOverlayImageFileBrowseButton.Text = "Browse"
        Me.uiSelectOverlayImageFileBrowseButton.UseVisualStyleBackColor = True
        '
        'uiSelectOverlayImageFileTextbox
        '
        Me.uiSelectOverlayImageFileTextbox.BackColor = System.Drawing.Color.White
        Me.uiSelectOverlayImageFileTextbox.Location = New System.Drawing.Point(7, 20)
        Me.uiSelectOverlayImageFileTextbox.Name = "uiSelectOverlayImageFileTextbox"
        Me.uiSelectOverlayImageFileTextbox.ReadOnly = True
        Me.uiSelectOverlayImageFileTextbox.Size = New System.Drawing.Size(281, 20)
        Me.uiSelectOverlayImageFileTextbox.TabIndex = 0
        '
        'uiOverlayPositionMethodGroupbox
        '
        Me.uiOverlayPositionMethodGroupbox.AutoSize = True
        Me.uiOverlayPositionMethodGroupbox.Controls.Add(Me.uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton)
        Me.uiOverlayPositionMethodGroupbox.Controls.Add(Me.uiOverlayPositionMethodXAndYRadiobutton)
        Me.uiOverlayPositionMethodGroupbox.Location = New System.Drawing.Point(3, 68)
        Me.uiOverlayPositionMethodGroupbox.MinimumSize = New System.Drawing.Size(240, 70)
        Me.uiOverlayPositionMethodGroupbox.Name = "uiOverlayPositionMethodGroupbox"
        Me.uiOverlayPositionMethodGroupbox.Size = New System.Drawing.Size(240, 78)
        Me.uiOverlayPositionMethodGroupbox.TabIndex = 1
        Me.uiOverlayPositionMethodGroupbox.TabStop = False
        Me.uiOverlayPositionMethodGroupbox.Text = "Overlay Position Method"
        '
        'uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton
        '
        Me.uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton.AutoSize = True
        Me.uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton.Location = New System.Drawing.Point(6, 42)
        Me.uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton.Name = "uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton"
        Me.uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton.Size = New System.Drawing.Size(115, 17)
        Me.uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton.TabIndex = 1
        Me.uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton.Text = "Position with Offset"
        Me.uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton.UseVisualStyleBackColor = True
        '
        'uiOverlayPositionMethodXAndYRadiobutton
        '
        Me.uiOverlayPositionMethodXAndYRadiobutton.AutoSize = True
        Me.uiOverlayPositionMethodXAndYRadiobutton.Checked = True
        Me.uiOverlayPositionMethodXAndYRadiobutton.Location = New System.Drawing.Point(6, 19)
        Me.uiOverlayPositionMethodXAndYRadiobutton.Name = "uiOverlayPositionMethodXAndYRadiobutton"
        Me.uiOverlayPositionMethodXAndYRadiobutton.Size = New System.Drawing.Size(122, 17)
        Me.uiOverlayPositionMethodXAndYRadiobutton.TabIndex = 0
        Me.uiOverlayPositionMethodXAndYRadiobutton.TabStop = True
        Me.uiOverlayPositionMethodXAndYRadiobutton.Text = "X and Y Coordinates"
        Me.uiOverlayPositionMethodXAndYRadiobutton.UseVisualStyleBackColor = True
        '
        'uiOverlayPositionXAndYGroupbox
        '
        Me.uiOverlayPositionXAndYGroupbox.AutoSize = True
        Me.uiOverlayPositionXAndYGroupbox.Controls.Add(Me.uiOverlayPositionXAndYYCoordinateTextbox)
        Me.uiOverlayPositionXAndYGroupbox.Controls.Add(Me.uiOverlayPositionXAndYYCoordinateLabel)
        Me.uiOverlayPositionXAndYGroupbox.Controls.Add(Me.uiOverlayPositionXAndYXCoordinateTextbox)
        Me.uiOverlayPositionXAndYGroupbox.Controls.Add(Me.uiOverlayPositionXAndYXCoordinateLabel)
        Me.uiOverlayPositionXAndYGroupbox.Location = New System.Drawing.Point(249, 68)
        Me.uiOverlayPositionXAndYGroupbox.MinimumSize = New System.Drawing.Size(170, 113)
        Me.uiOverlayPositionXAndYGroupbox.Name = "uiOverlayPositionXAndYGroupbox"
        Me.uiOverlayPositionXAndYGroupbox.Size = New System.Drawing.Size(170, 113)
        Me.uiOverlayPositionXAndYGroupbox.TabIndex = 2
        Me.uiOverlayPositionXAndYGroupbox.TabStop = False
        Me.uiOverlayPositionXAndYGroupbox.Text = "Overlay Position"
        '
        'uiOverlayPositionXAndYYCoordinateTextbox
        '
        Me.uiOverlayPositionXAndYYCoordinateTextbox.Location = New System.Drawing.Point(9, 74)
        Me.uiOverlayPositionXAndYYCoordinateTextbox.MaxLength = 5
        Me.uiOverlayPositionXAndYYCoordinateTextbox.Name = "uiOverlayPositionXAndYYCoordinateTextbox"
        Me.uiOverlayPositionXAndYYCoordinateTextbox.Size = New System.Drawing.Size(80, 20)
        Me.uiOverlayPositionXAndYYCoordinateTextbox.TabIndex = 1
        Me.uiOverlayPositionXAndYYCoordinateTextbox.Text = "0"
        Me.uiOverlayPositionXAndYYCoordinateTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiOverlayPositionXAndYYCoordinateLabel
        '
        Me.uiOverlayPositionXAndYYCoordinateLabel.AutoSize = True
        Me.uiOverlayPositionXAndYYCoordinateLabel.Location = New System.Drawing.Point(6, 58)
        Me.uiOverlayPositionXAndYYCoordinateLabel.Name = "uiOverlayPositionXAndYYCoordinateLabel"
        Me.uiOverlayPositionXAndYYCoordinateLabel.Size = New System.Drawing.Size(104, 13)
        Me.uiOverlayPositionXAndYYCoordinateLabel.TabIndex = 11
        Me.uiOverlayPositionXAndYYCoordinateLabel.Text = "Y Coordinate (Pixels)"
        '
        'uiOverlayPositionXAndYXCoordinateTextbox
        '
        Me.uiOverlayPositionXAndYXCoordinateTextbox.Location = New System.Drawing.Point(9, 35)
        Me.uiOverlayPositionXAndYXCoordinateTextbox.MaxLength = 5
        Me.uiOverlayPositionXAndYXCoordinateTextbox.Name = "uiOverlayPositionXAndYXCoordinateTextbox"
        Me.uiOverlayPositionXAndYXCoordinateTextbox.Size = New System.Drawing.Size(80, 20)
        Me.uiOverlayPositionXAndYXCoordinateTextbox.TabIndex = 0
        Me.uiOverlayPositionXAndYXCoordinateTextbox.Text = "0"
        Me.uiOverlayPositionXAndYXCoordinateTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiOverlayPositionXAndYXCoordinateLabel
        '
        Me.uiOverlayPositionXAndYXCoordinateLabel.AutoSize = True
        Me.uiOverlayPositionXAndYXCoordinateLabel.Location = New System.Drawing.Point(6, 19)
        Me.uiOverlayPositionXAndYXCoordinateLabel.Name = "uiOverlayPositionXAndYXCoordinateLabel"
        Me.uiOverlayPositionXAndYXCoordinateLabel.Size = New System.Drawing.Size(104, 13)
        Me.uiOverlayPositionXAndYXCoordinateLabel.TabIndex = 8
        Me.uiOverlayPositionXAndYXCoordinateLabel.Text = "X Coordinate (Pixels)"
        '
        'uiOverlayPositionFixedOffsetGroupbox
        '
        Me.uiOverlayPositionFixedOffsetGroupbox.AutoSize = True
        Me.uiOverlayPositionFixedOffsetGroupbox.Controls.Add(Me.uiOverlayPositionFixedOffsetTopRightRadioButton)
        Me.uiOverlayPositionFixedOffsetGroupbox.Controls.Add(Me.uiOverlayPositionFixedOffsetTopMiddleRadioButton)
        Me.uiOverlayPositionFixedOffsetGroupbox.Controls.Add(Me.uiOverlayPositionFixedOffsetTopLeftRadioButton)
        Me.uiOverlayPositionFixedOffsetGroupbox.Controls.Add(Me.uiOverlayPositionFixedOffsetBottomRightRadioButton)
        Me.uiOverlayPositionFixedOffsetGroupbox.Controls.Add(Me.uiOverlayPositionFixedOffsetBottomMiddleRadioButton)
        Me.uiOverlayPositionFixedOffsetGroupbox.Controls.Add(Me.uiOverlayPositionFixedOffsetBottomLeftRadioButton)
        Me.uiOverlayPositionFixedOffsetGroupbox.Controls.Add(Me.uiOverlayPositionFixedOffsetMiddleRightRadioButton)
        Me.uiOverlayPositionFixedOffsetGroupbox.Controls.Add(Me.uiOverlayPositionFixedOffsetMiddleMiddleRadioButton)
        Me.uiOverlayPositionFixedOffsetGroupbox.Controls.Add(Me.uiOverlayPositionFixedOffsetMiddleLeftRadioButton)
        Me.uiOverlayPositionFixedOffsetGroupbox.Controls.Add(Me.uiOverlayPositionFixedOffsetYOffsetTextbox)
        Me.uiOverlayPositionFixedOffsetGroupbox.Controls.Add(Me.uiOverlayPositionFixedOffsetYOffsetLabel)
        Me.uiOverlayPositionFixedOffsetGroupbox.Controls.Add(Me.uiOverlayPositionFixedOffsetXOffsetTextbox)
        Me.uiOverlayPositionFixedOffsetGroupbox.Controls.Add(Me.uiOverlayPositionFixedOffsetXOffsetLabel)
        Me.uiOverlayPositionFixedOffsetGroupbox.Enabled = False
        Me.uiOverlayPositionFixedOffsetGroupbox.Location = New System.Drawing.Point(3, 187)
        Me.uiOverlayPositionFixedOffsetGroupbox.MinimumSize = New System.Drawing.Size(190, 113)
        Me.uiOverlayPositionFixedOffsetGroupbox.Name = "uiOverlayPositionFixedOffsetGroupbox"
        Me.uiOverlayPositionFixedOffsetGroupbox.Size = New System.Drawing.Size(190, 113)
        Me.uiOverlayPositionFixedOffsetGroupbox.TabIndex = 3
        Me.uiOverlayPositionFixedOffsetGroupbox.TabStop = False
        Me.uiOverlayPositionFixedOffsetGroupbox.Text = "Overlay Position"
        '
        'uiOverlayPositionFixedOffsetTopRightRadioButton
        '
        Me.uiOverlayPositionFixedOffsetTopRightRadioButton.AutoSize = True
        Me.uiOverlayPositionFixedOffsetTopRightRadioButton.Location = New System.Drawing.Point(56, 25)
        Me.uiOverlayPositionFixedOffsetTopRightRadioButton.Name = "uiOverlayPositionFixedOffsetTopRightRadioButton"
        Me.uiOverlayPositionFixedOffsetTopRightRadioButton.Size = New System.Drawing.Size(14, 13)
        Me.uiOverlayPositionFixedOffsetTopRightRadioButton.TabIndex = 2
        Me.uiOverlayPositionFixedOffsetTopRightRadioButton.UseVisualStyleBackColor = True
        '
        'uiOverlayPositionFixedOffsetTopMiddleRadioButton
        '
        Me.uiOverlayPositionFixedOffsetTopMiddleRadioButton.AutoSize = True
        Me.uiOverlayPositionFixedOffsetTopMiddleRadioButton.Location = New System.Drawing.Point(36, 25)
        Me.uiOverlayPositionFixedOffsetTopMiddleRadioButton.Name = "uiOverlayPositionFixedOffsetTopMiddleRadioButton"
        Me.uiOverlayPositionFixedOffsetTopMiddleRadioButton.Size = New System.Drawing.Size(14, 13)
        Me.uiOverlayPositionFixedOffsetTopMiddleRadioButton.TabIndex = 1
        Me.uiOverlayPositionFixedOffsetTopMiddleRadioButton.UseVisualStyleBackColor = True
        '
        'uiOverlayPositionFixedOffsetTopLeftRadioButton
        '
        Me.uiOverlayPositionFixedOffsetTopLeftRadioButton.AutoSize = True
        Me.uiOverlayPositionFixedOffsetTopLeftRadioButton.Checked = True
        Me.uiOverlayPositionFixedOffsetTopLeftRadioButton.Location = New System.Drawing.Point(16, 25)
        Me.uiOverlayPositionFixedOffsetTopLeftRadioButton.Name = "uiOverlayPositionFixedOffsetTopLeftRadioButton"
        Me.uiOverlayPositionFixedOffsetTopLeftRadioButton.Size = New System.Drawing.Size(14, 13)
        Me.uiOverlayPositionFixedOffsetTopLeftRadioButton.TabIndex = 0
        Me.uiOverlayPositionFixedOffsetTopLeftRadioButton.TabStop = True
        Me.uiOverlayPositionFixedOffsetTopLeftRadioButton.UseVisualStyleBackColor = True
        '
        'uiOverlayPositionFixedOffsetBottomRightRadioButton
        '
        Me.uiOverlayPositionFixedOffsetBottomRightRadioButton.AutoSize = True
        Me.uiOverlayPositionFixedOffsetBottomRightRadioButton.Location = New System.Drawing.Point(56, 63)
        Me.uiOverlayPositionFixedOffsetBottomRightRadioButton.Name = "uiOverlayPositionFixedOffsetBottomRightRadioButton"
        Me.uiOverlayPositionFixedOffsetBottomRightRadioButton.Size = New System.Drawing.Size(14, 13)
        Me.uiOverlayPositionFixedOffsetBottomRightRadioButton.TabIndex = 8
        Me.uiOverlayPositionFixedOffsetBottomRightRadioButton.UseVisualStyleBackColor = True
        '
        'uiOverlayPositionFixedOffsetBottomMiddleRadioButton
        '
        Me.uiOverlayPositionFixedOffsetBottomMiddleRadioButton.AutoSize = True
        Me.uiOverlayPositionFixedOffsetBottomMiddleRadioButton.Location = New System.Drawing.Point(36, 63)
        Me.uiOverlayPositionFixedOffsetBottomMiddleRadioButton.Name = "uiOverlayPositionFixedOffsetBottomMiddleRadioButton"
        Me.uiOverlayPositionFixedOffsetBottomMiddleRadioButton.Size = New System.Drawing.Size(14, 13)
        Me.uiOverlayPositionFixedOffsetBottomMiddleRadioButton.TabIndex = 7
        Me.uiOverlayPositionFixedOffsetBottomMiddleRadioButton.UseVisualStyleBackColor = True
        '
        'uiOverlayPositionFixedOffsetBottomLeftRadioButton
        '
        Me.uiOverlayPositionFixedOffsetBottomLeftRadioButton.AutoSize = True
        Me.uiOverlayPositionFixedOffsetBottomLeftRadioButton.Location = New System.Drawing.Point(16, 63)
        Me.uiOverlayPositionFixedOffsetBottomLeftRadioButton.Name = "uiOverlayPositionFixedOffsetBottomLeftRadioButton"
        Me.uiOverlayPositionFixedOffsetBottomLeftRadioButton.Size = New System.Drawing.Size(14, 13)
        Me.uiOverlayPositionFixedOffsetBottomLeftRadioButton.TabIndex = 6
        Me.uiOverlayPositionFixedOffsetBottomLeftRadioButton.UseVisualStyleBackColor = True
        '
        'uiOverlayPositionFixedOffsetMiddleRightRadioButton
        '
        Me.uiOverlayPositionFixedOffsetMiddleRightRadioButton.AutoSize = True
        Me.uiOverlayPositionFixedOffsetMiddleRightRadioButton.Location = New System.Drawing.Point(56, 44)
        Me.uiOverlayPositionFixedOffsetMiddleRightRadioButton.Name = "uiOverlayPositionFixedOffsetMiddleRightRadioButton"
        Me.uiOverlayPositionFixedOffsetMiddleRightRadioButton.Size = New System.Drawing.Size(14, 13)
        Me.uiOverlayPositionFixedOffsetMiddleRightRadioButton.TabIndex = 5
        Me.uiOverlayPositionFixedOffsetMiddleRightRadioButton.UseVisualStyleBackColor = True
        '
        'uiOverlayPositionFixedOffsetMiddleMiddleRadioButton
        '
        Me.uiOverlayPositionFixedOffsetMiddleMiddleRadioButton.AutoSize = True
        Me.uiOverlayPositionFixedOffsetMiddleMiddleRadioButton.Location = New System.Drawing.Point(36, 44)
        Me.uiOverlayPositionFixedOffsetMiddleMiddleRadioButton.Name = "uiOverlayPositionFixedOffsetMiddleMiddleRadioButton"
        Me.uiOverlayPositionFixedOffsetMiddleMiddleRadioButton.Size = New System.Drawing.Size(14, 13)
        Me.uiOverlayPositionFixedOffsetMiddleMiddleRadioButton.TabIndex = 4
        Me.uiOverlayPositionFixedOffsetMiddleMiddleRadioButton.UseVisualStyleBackColor = True
        '
        'uiOverlayPositionFixedOffsetMiddleLeftRadioButton
        '
        Me.uiOverlayPositionFixedOffsetMiddleLeftRadioButton.AutoSize = True
        Me.uiOverlayPositionFixedOffsetMiddleLeftRadioButton.Location = New System.Drawing.Point(16, 44)
        Me.uiOverlayPositionFixedOffsetMiddleLeftRadioButton.Name = "uiOverlayPositionFixedOffsetMiddleLeftRadioButton"
        Me.uiOverlayPositionFixedOffsetMiddleLeftRadioButton.Size = New System.Drawing.Size(14, 13)
        Me.uiOverlayPositionFixedOffsetMiddleLeftRadioButton.TabIndex = 3
        Me.uiOverlayPositionFixedOffsetMiddleLeftRadioButton.UseVisualStyleBackColor = True
        '
        'uiOverlayPositionFixedOffsetYOffsetTextbox
        '
        Me.uiOverlayPositionFixedOffsetYOffsetTextbox.Location = New System.Drawing.Point(88, 71)
        Me.uiOverlayPositionFixedOffsetYOffsetTextbox.MaxLength = 5
        Me.uiOverlayPositionFixedOffsetYOffsetTextbox.Name = "uiOverlayPositionFixedOffsetYOffsetTextbox"
        Me.uiOverlayPositionFixedOffsetYOffsetTextbox.Size = New System.Drawing.Size(80, 20)
        Me.uiOverlayPositionFixedOffsetYOffsetTextbox.TabIndex = 10
        Me.uiOverlayPositionFixedOffsetYOffsetTextbox.Text = "0"
        Me.uiOverlayPositionFixedOffsetYOffsetTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiOverlayPositionFixedOffsetYOffsetLabel
        '
        Me.uiOverlayPositionFixedOffsetYOffsetLabel.AutoSize = True
        Me.uiOverlayPositionFixedOffsetYOffsetLabel.Location = New System.Drawing.Point(85, 55)
        Me.uiOverlayPositionFixedOffsetYOffsetLabel.Name = "uiOverlayPositionFixedOffsetYOffsetLabel"
        Me.uiOverlayPositionFixedOffsetYOffsetLabel.Size = New System.Drawing.Size(81, 13)
        Me.uiOverlayPositionFixedOffsetYOffsetLabel.TabIndex = 15
        Me.uiOverlayPositionFixedOffsetYOffsetLabel.Text = "Y Offset (Pixels)"
        '
        'uiOverlayPositionFixedOffsetXOffsetTextbox
        '
        Me.uiOverlayPositionFixedOffsetXOffsetTextbox.Location = New System.Drawing.Point(88, 32)
        Me.uiOverlayPositionFixedOffsetXOffsetTextbox.MaxLength = 5
        Me.uiOverlayPositionFixedOffsetXOffsetTextbox.Name = "uiOverlayPositionFixedOffsetXOffsetTextbox"
        Me.uiOverlayPositionFixedOffsetXOffsetTextbox.Size = New System.Drawing.Size(80, 20)
        Me.uiOverlayPositionFixedOffsetXOffsetTextbox.TabIndex = 9
        Me.uiOverlayPositionFixedOffsetXOffsetTextbox.Text = "0"
        Me.uiOverlayPositionFixedOffsetXOffsetTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiOverlayPositionFixedOffsetXOffsetLabel
        '
        Me.uiOverlayPositionFixedOffsetXOffsetLabel.AutoSize = True
        Me.uiOverlayPositionFixedOffsetXOffsetLabel.Location = New System.Drawing.Point(85, 16)
        Me.uiOverlayPositionFixedOffsetXOffsetLabel.Name = "uiOverlayPositionFixedOffsetXOffsetLabel"
        Me.uiOverlayPositionFixedOffsetXOffsetLabel.Size = New System.Drawing.Size(81, 13)
        Me.uiOverlayPositionFixedOffsetXOffsetLabel.TabIndex = 13
        Me.uiOverlayPositionFixedOffsetXOffsetLabel.Text = "X Offset (Pixels)"
        '
        'uiOverlayTransparencyGroupbox
        '
        Me.uiOverlayTransparencyGroupbox.AutoSize = True
        Me.uiOverlayTransparencyGroupbox.Controls.Add(Me.uiOverlayTransparencyAreasMatchingColorChooseColorButton)
        Me.uiOverlayTransparencyGroupbox.Controls.Add(Me.uiOverlayTransparencyAreasMatchingColorLabel)
        Me.uiOverlayTransparencyGroupbox.Controls.Add(Me.uiOverlayTransparencyAreasMatchingColorRadiobutton)
        Me.uiOverlayTransparencyGroupbox.Controls.Add(Me.uiOverlayTransparencyAlphaChannelRadiobutton)
        Me.uiOverlayTransparencyGroupbox.Location = New System.Drawing.Point(199, 187)
        Me.uiOverlayTransparencyGroupbox.Name = "uiOverlayTransparencyGroupbox"
        Me.uiOverlayTransparencyGroupbox.Size = New System.Drawing.Size(174, 152)
        Me.uiOverlayTransparencyGroupbox.TabIndex = 4
        Me.uiOverlayTransparencyGroupbox.TabStop = False
        Me.uiOverlayTransparencyGroupbox.Text = "Overlay Transparency"
        '
        'uiOverlayTransparencyAreasMatchingColorChooseColorButton
        '
        Me.uiOverlayTransparencyAreasMatchingColorChooseColorButton.AutoSize = True
        Me.uiOverlayTransparencyAreasMatchingColorChooseColorButton.Enabled = False
        Me.uiOverlayTransparencyAreasMatchingColorChooseColorButton.Location = New System.Drawing.Point(6, 104)
        Me.uiOverlayTransparencyAreasMatchingColorChooseColorButton.Name = "uiOverlayTransparencyAreasMatchingColorChooseColorButton"
        Me.uiOverlayTransparencyAreasMatchingColorChooseColorButton.Size = New System.Drawing.Size(162, 29)
        Me.uiOverlayTransparencyAreasMatchingColorChooseColorButton.TabIndex = 3
        Me.uiOverlayTransparencyAreasMatchingColorChooseColorButton.Text = "Choose Colour"
        Me.uiOverlayTransparencyAreasMatchingColorChooseColorButton.UseVisualStyleBackColor = True
        '
        'uiOverlayTransparencyAreasMatchingColorLabel
        '
        Me.uiOverlayTransparencyAreasMatchingColorLabel.BackColor = System.Drawing.Color.White
        Me.uiOverlayTransparencyAreasMatchingColorLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.uiOverlayTransparencyAreasMatchingColorLabel.Location = New System.Drawing.Point(7, 63)
        Me.uiOverlayTransparencyAreasMatchingColorLabel.Name = "uiOverlayTransparencyAreasMatchingColorLabel"
        Me.uiOverlayTransparencyAreasMatchingColorLabel.Size = New System.Drawing.Size(161, 38)
        Me.uiOverlayTransparencyAreasMatchingColorLabel.TabIndex = 3
        '
        'uiOverlayTransparencyAreasMatchingColorRadiobutton
        '
        Me.uiOverlayTransparencyAreasMatchingColorRadiobutton.AutoSize = True
        Me.uiOverlayTransparencyAreasMatchingColorRadiobutton.Location = New System.Drawing.Point(7, 42)
        Me.uiOverlayTransparencyAreasMatchingColorRadiobutton.Name = "uiOverlayTransparencyAreasMatchingColorRadiobutton"
        Me.uiOverlayTransparencyAreasMatchingColorRadiobutton.Size = New System.Drawing.Size(132, 17)
        Me.uiOverlayTransparencyAreasMatchingColorRadiobutton.TabIndex = 2
        Me.uiOverlayTransparencyAreasMatchingColorRadiobutton.Text = "Areas Matching Colour"
        Me.uiOverlayTransparencyAreasMatchingColorRadiobutton.UseVisualStyleBackColor = True
        '
        'uiOverlayTransparencyAlphaChannelRadiobutton
        '
        Me.uiOverlayTransparencyAlphaChannelRadiobutton.AutoSize = True
        Me.uiOverlayTransparencyAlphaChannelRadiobutton.Location = New System.Drawing.Point(7, 19)
        Me.uiOverlayTransparencyAlphaChannelRadiobutton.Name = "uiOverlayTransparencyAlphaChannelRadiobutton"
        Me.uiOverlayTransparencyAlphaChannelRadiobutton.Size = New System.Drawing.Size(161, 17)
        Me.uiOverlayTransparencyAlphaChannelRadiobutton.TabIndex = 1
        Me.uiOverlayTransparencyAlphaChannelRadiobutton.Text = "Existing Image Transparency"
        Me.uiOverlayTransparencyAlphaChannelRadiobutton.UseVisualStyleBackColor = True
        '
        'uiErrorProvider
        '
        Me.uiErrorProvider.ContainerControl = Me
        '
        'ImageOverlayOptionsControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uiFlowLayoutPanel)
        Me.Name = "ImageOverlayOptionsControl"
        Me.Size = New System.Drawing.Size(616, 305)
        Me.uiFlowLayoutPanel.ResumeLayout(False)
        Me.uiFlowLayoutPanel.PerformLayout()
        Me.uiSelectOverlayImageFileGroupbox.ResumeLayout(False)
        Me.uiSelectOverlayImageFileGroupbox.PerformLayout()
        Me.uiOverlayPositionMethodGroupbox.ResumeLayout(False)
        Me.uiOverlayPositionMethodGroupbox.PerformLayout()
        Me.uiOverlayPositionXAndYGroupbox.ResumeLayout(False)
        Me.uiOverlayPositionXAndYGroupbox.PerformLayout()
        Me.uiOverlayPositionFixedOffsetGroupbox.ResumeLayout(False)
        Me.uiOverlayPositionFixedOffsetGroupbox.PerformLayout()
        Me.uiOverlayTransparencyGroupbox.ResumeLayout(False)
        Me.uiOverlayTransparencyGroupbox.PerformLayout()
        CType(Me.uiErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents uiSelectOverlayImageFileGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiSelectOverlayImageFileBrowseButton As System.Windows.Forms.Button
    Friend WithEvents uiSelectOverlayImageFileTextbox As System.Windows.Forms.TextBox
    Friend WithEvents uiOverlayTransparencyGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiOverlayTransparencyAreasMatchingColorRadiobutton As System.Windows.Forms.RadioButton
    Friend WithEvents uiOverlayTransparencyAlphaChannelRadiobutton As System.Windows.Forms.RadioButton
    Friend WithEvents uiOverlayTransparencyAreasMatchingColorLabel As System.Windows.Forms.Label
    Friend WithEvents uiOverlayTransparencyAreasMatchingColorChooseColorButton As System.Windows.Forms.Button
    Friend WithEvents uiOverlayPositionMethodGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton As System.Windows.Forms.RadioButton
    Friend WithEvents uiOverlayPositionMethodXAndYRadiobutton As System.Windows.Forms.RadioButton
    Friend WithEvents uiOverlayPositionXAndYGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiOverlayPositionXAndYYCoordinateTextbox As System.Windows.Forms.TextBox
    Friend WithEvents uiOverlayPositionXAndYYCoordinateLabel As System.Windows.Forms.Label
    Friend WithEvents uiOverlayPositionXAndYXCoordinateTextbox As System.Windows.Forms.TextBox
    Friend WithEvents uiOverlayPositionXAndYXCoordinateLabel As System.Windows.Forms.Label
    Friend WithEvents uiOverlayPositionFixedOffsetGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiOverlayPositionFixedOffsetTopRightRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents uiOverlayPositionFixedOffsetTopMiddleRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents uiOverlayPositionFixedOffsetTopLeftRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents uiOverlayPositionFixedOffsetBottomRightRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents uiOverlayPositionFixedOffsetBottomMiddleRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents uiOverlayPositionFixedOffsetBottomLeftRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents uiOverlayPositionFixedOffsetMiddleRightRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents uiOverlayPositionFixedOffsetMiddleMiddleRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents uiOverlayPositionFixedOffsetMiddleLeftRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents uiOverlayPositionFixedOffsetYOffsetTextbox As System.Windows.Forms.TextBox
    Friend WithEvents uiOverlayPositionFixedOffsetYOffsetLabel As System.Windows.Forms.Label
    Friend WithEvents uiOverlayPositionFixedOffsetXOffsetTextbox As System.Windows.Forms.TextBox
    Friend WithEvents uiOverlayPositionFixedOffsetXOffsetLabel As System.Windows.Forms.Label
    Friend WithEvents uiErrorProvider As System.Windows.Forms.ErrorProvider

End Class
