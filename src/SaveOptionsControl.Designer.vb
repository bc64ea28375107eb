<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SaveOptionsControl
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
        Me.uiSelectProcessedImageOutputFolderGroupbox = New System.Windows.Forms.GroupBox
        Me.uiProcessedImageOutputSubFolderTextbox = New System.Windows.Forms.TextBox
        Me.uiProcessedImageOutputSubFolderRadioButton = New System.Windows.Forms.RadioButton
        Me.uiProcessedImageOutputFolderRadioButton = New System.Windows.Forms.RadioButton
        Me.uiProcessedImageOutputFolderBrowseButton = New System.Windows.Forms.Button
        Me.uiProcessedImageOutputFolderTextbox = New System.Windows.Forms.TextBox
        Me.uiSelectResolutionGroupbox = New System.Windows.Forms.GroupBox
        Me.uiResolutionDpiLabel = New System.Windows.Forms.Label
        Me.uiResolutionDpiTextbox = New System.Windows.Forms.TextBox
        Me.uiResolutionManuallySetResolutionRadioButton = New System.Windows.Forms.RadioButton
        Me.uiResolutionMaintainOriginalRadioButton = New System.Windows.Forms.RadioButton
        Me.uiSelectProcessedImageFileTypeGroupbox = New System.Windows.Forms.GroupBox
        Me.uiProcessedImageFileTypeCombobox = New System.Windows.Forms.ComboBox
        Me.uiResizingInterpolationMethodGroupbox = New System.Windows.Forms.GroupBox
        Me.uiInterpolationMethodCombobox = New System.Windows.Forms.ComboBox
        Me.uiSelectTiffCompressionLevelGroupbox = New System.Windows.Forms.GroupBox
        Me.uiTiffCompressionLevelCombobox = New System.Windows.Forms.ComboBox
        Me.uiSelectJpegQualityGroupbox = New System.Windows.Forms.GroupBox
        Me.uiJpegQualityPercentageLabel = New System.Windows.Forms.Label
        Me.uiJpegQualityTrackbar = New System.Windows.Forms.TrackBar
        Me.uiSelectImageFileRenamingMethod = New System.Windows.Forms.GroupBox
        Me.uiRenamingSuffixTextbox = New System.Windows.Forms.TextBox
        Me.uiRenamingAddSuffixCheckbox = New System.Windows.Forms.CheckBox
        Me.uiRenamingPrefixTextbox = New System.Windows.Forms.TextBox
        Me.uiRenamingAddPrefixCheckbox = New System.Windows.Forms.CheckBox
        Me.uiMiscellaneousOptionsGroupbox = New System.Windows.Forms.GroupBox
        Me.uiSaveRecreateFolderStructureCheckBox = New System.Windows.Forms.CheckBox
        Me.uiSaveFileReplaceWarningCheckBox = New System.Windows.Forms.CheckBox
        Me.uiRetainMetaInformationCheckbox = New System.Windows.Forms.CheckBox
        Me.uiErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.uiFlowLayoutPanel.SuspendLayout()
        Me.uiSelectProcessedImageOutputFolderGroupbox.SuspendLayout()
        Me.uiSelectResolutionGroupbox.SuspendLayout()
        Me.uiSelectProcessedImageFileTypeGroupbox.SuspendLayout()
        Me.uiResizingInterpolationMethodGroupbox.SuspendLayout()
        Me.uiSelectTiffCompressionLevelGroupbox.SuspendLayout()
        Me.uiSelectJpegQualityGroupbox.SuspendLayout()
        CType(Me.uiJpegQualityTrackbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiSelectImageFileRenamingMethod.SuspendLayout()
        Me.uiMiscellaneousOptionsGroupbox.SuspendLayout()
        CType(Me.uiErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiFlowLayoutPanel
        '
        Me.uiFlowLayoutPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiSelectProcessedImageOutputFolderGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiSelectResolutionGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiSelectProcessedImageFileTypeGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiResizingInterpolationMethodGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiSelectTiffCompressionLevelGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiSelectJpegQualityGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiSelectImageFileRenamingMethod)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiMiscellaneousOptionsGroupbox)
        Me.uiFlowLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiFlowLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiFlowLayoutPanel.Name = "uiFlowLayoutPanel"
        Me.uiFlowLayoutPanel.Size = New System.Drawing.Size(727, 313)
        Me.uiFlowLayoutPanel.TabIndex = 0
        '
        'uiSelectProcessedImageOutputFolderGroupbox
        '
        Me.uiSelectProcessedImageOutputFolderGroupbox.AutoSize = True
        Me.uiSelectProcessedImageOutputFolderGroupbox.Controls.Add(Me.uiProcessedImageOutputSubFolderTextbox)
        Me.uiSelectProcessedImageOutputFolderGroupbox.Controls.Add(Me.uiProcessedImageOutputSubFolderRadioButton)
        Me.uiSelectProcessedImageOutputFolderGroupbox.Controls.Add(Me.uiProcessedImageOutputFolderRadioButton)
        Me.uiSelectProcessedImageOutputFolderGroupbox.Controls.Add(Me.uiProcessedImageOutputFolderBrowseButton)
        Me.uiSelectProcessedImageOutputFolderGroupbox.Controls.Add(Me.uiProcessedImageOutputFolderTextbox)
        Me.uiSelectProcessedImageOutputFolderGroupbox.Location = New System.Drawing.Point(3, 3)
        Me.uiSelectProcessedImageOutputFolderGroupbox.Name = "uiSelectProcessedImageOutputFolderGroupbox"
        Me.uiSelectProcessedImageOutputFolderGroupbox.Size = New System.Drawing.Size(388, 131)
        Me.uiSelectProcessedImageOutputFolderGroupbox.TabIndex = 1
        Me.uiSelectProcessedImageOutputFolderGroupbox.TabStop = False
        Me.uiSelectProcessedImageOutputFolderGroupbox.Text = "Processed Image Output Folder"
        '
        'uiProcessedImageOutputSubFolderTextbox
        '
        Me.uiProcessedImageOutputSubFolderTextbox.Enabled = False
        Me.uiProcessedImageOutputSubFolderTextbox.Location = New System.Drawing.Point(6, 92)
        Me.uiProcessedImageOutputSubFolderTextbox.Name = "uiProcessedImageOutputSubFolderTextbox"
        Me.uiProcessedImageOutputSubFolderTextbox.Size = New System.Drawing.Size(294, 20)
        Me.uiProcessedImageOutputSubFolderTextbox.TabIndex = 4
        Me.uiProcessedImageOutputSubFolderTextbox.Text = "Processed"
        '
        'uiProcessedImageOutputSubFolderRadioButton
        '
        Me.uiProcessedImageOutputSubFolderRadioButton.AutoSize = True
        Me.uiProcessedImageOutputSubFolderRadioButton.Location = New System.Drawing.Point(7, 68)
        Me.uiProcessedImageOutputSubFolderRadioButton.Name = "uiProcessedImageOutputSubFolderRadioButton"
        Me.uiProcessedImageOutputSubFolderRadioButton.Size = New System.Drawing.Size(210, 17)
        Me.uiProcessedImageOutputSubFolderRadioButton.TabIndex = 3
        Me.uiProcessedImageOutputSubFolderRadioButton.TabStop = True
        Me.uiProcessedImageOutputSubFolderRadioButton.Text = "Save Processed Images To Sub Folder"
        Me.uiProcessedImageOutputSubFolderRadioButton.UseVisualStyleBackColor = True
        '
        'uiProcessedImageOutputFolderRadioButton
        '
        Me.uiProcessedImageOutputFolderRadioButton.AutoSize = True
        Me.uiProcessedImageOutputFolderRadioButton.Checked = True
        Me.uiProcessedImageOutputFolderRadioButton.Location = New System.Drawing.Point(7, 19)
        Me.uiProcessedImageOutputFolderRadioButton.Name = "uiProcessedImageOutputFolderRadioButton"
        Me.uiProcessedImageOutputFolderRadioButton.Size = New System.Drawing.Size(188, 17)
        Me.uiProcessedImageOutputFolderRadioButton.TabIndex = 2
        Me.uiProcessedImageOutputFolderRadioButton.TabStop = True
        Me.uiProcessedImageOutputFolderRadioButton.Text = "Save Processed Images To Folder"
        Me.uiProcessedImageOutputFolderRadioButton.UseVisualStyleBackColor = True
        '
        'uiProcessedImageOutputFolderBrowseButton
        '
        Me.uiProcessedImageOutputFolderBrowseButton.AutoSize = True
        Me.uiProcessedImageOutputFolderBrowseButton.Location = New System.Drawing.Point(307, 38)
        Me.uiProcessedImageOutputFolderBrowseButton.Name = "uiProcessedImageOutputFolderBrowseButton"
        Me.uiProcessedImageOutputFolderBrowseButton.Size = New System.Drawing.Size(75, 23)
        Me.uiProcessedImageOutputFolderBrowseButton.TabIndex = 1
        Me.uiProcessedImageOutputFolderBrowseButton.Text = "Browse"
        Me.uiProcessedImageOutputFolderBrowseButton.UseVisualStyleBackColor = True
        '
        'uiProcessedImageOutputFolderTextbox
        '
        Me.uiProcessedImageOutputFolderTextbox.BackColor = System.Drawing.Color.White
        Me.uiProcessedImageOutputFolderTextbox.Location = New System.Drawing.Point(6, 42)
        Me.uiProcessedImageOutputFolderTextbox.Name = "uiProcessedImageOutputFolderTextbox"
        Me.uiProcessedImageOutputFolderTextbox.ReadOnly = True
        Me.uiProcessedImageOutputFolderTextbox.Size = New System.Drawing.Size(294, 20)
        Me.uiProcessedImageOutputFolderTextbox.TabIndex = 0
        '
        'uiSelectResolutionGroupbox
        '
        Me.uiSelectResolutionGroupbox.AutoSize = True
        Me.uiSelectResolutionGroupbox.Controls.Add(Me.uiResolutionDpiLabel)
        Me.uiSelectResolutionGroupbox.Controls.Add(Me.uiResolutionDpiTextbox)
        Me.uiSelectResolutionGroupbox.Controls.Add(Me.uiResolutionManuallySetResolutionRadioButton)
        Me.uiSelectResolutionGroupbox.Controls.Add(Me.uiResolutionMaintainOriginalRadioButton)
        Me.uiSelectResolutionGroupbox.Location = New System.Drawing.Point(397, 3)
        Me.uiSelectResolutionGroupbox.MinimumSize = New System.Drawing.Size(243, 129)
        Me.uiSelectResolutionGroupbox.Name = "uiSelectResolutionGroupbox"
        Me.uiSelectResolutionGroupbox.Size = New System.Drawing.Size(243, 129)
        Me.uiSelectResolutionGroupbox.TabIndex = 7
        Me.uiSelectResolutionGroupbox.TabStop = False
        Me.uiSelectResolutionGroupbox.Text = "Image Resolution"
        '
        'uiResolutionDpiLabel
        '
        Me.uiResolutionDpiLabel.AutoSize = True
        Me.uiResolutionDpiLabel.Enabled = False
        Me.uiResolutionDpiLabel.Location = New System.Drawing.Point(6, 74)
        Me.uiResolutionDpiLabel.Name = "uiResolutionDpiLabel"
        Me.uiResolutionDpiLabel.Size = New System.Drawing.Size(25, 13)
        Me.uiResolutionDpiLabel.TabIndex = 6
        Me.uiResolutionDpiLabel.Text = "DPI"
        '
        'uiResolutionDpiTextbox
        '
        Me.uiResolutionDpiTextbox.Enabled = False
        Me.uiResolutionDpiTextbox.Location = New System.Drawing.Point(6, 90)
        Me.uiResolutionDpiTextbox.MaxLength = 4
        Me.uiResolutionDpiTextbox.Name = "uiResolutionDpiTextbox"
        Me.uiResolutionDpiTextbox.Size = New System.Drawing.Size(80, 20)
        Me.uiResolutionDpiTextbox.TabIndex = 2
        Me.uiResolutionDpiTextbox.Text = "96"
        Me.uiResolutionDpiTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiResolutionManuallySetResolutionRadioButton
        '
        Me.uiResolutionManuallySetResolutionRadioButton.AutoSize = True
        Me.uiResolutionManuallySetResolutionRadioButton.Location = New System.Drawing.Point(6, 43)
        Me.uiResolutionManuallySetResolutionRadioButton.Name = "uiResolutionManuallySetResolutionRadioButton"
        Me.uiResolutionManuallySetResolutionRadioButton.Size = New System.Drawing.Size(139, 17)
        Me.uiResolutionManuallySetResolutionRadioButton.TabIndex = 1
        Me.uiResolutionManuallySetResolutionRadioButton.Text = "Manually Set Resolution"
        Me.uiResolutionManuallySetResolutionRadioButton.UseVisualStyleBackColor = True
        '
        'uiResolutionMaintainOriginalRadioButton
        '
        Me.uiResolutionMaintainOriginalRadioButton.AutoSize = True
        Me.uiResolutionMaintainOriginalRadioButton.Checked = True
        Me.uiResolutionMaintainOriginalRadioButton.Location = New System.Drawing.Point(6, 20)
        Me.uiResolutionMaintainOriginalRadioButton.Name = "uiResolutionMaintainOriginalRadioButton"
        Me.uiResolutionMaintainOriginalRadioButton.Size = New System.Drawing.Size(156, 17)
        Me.uiResolutionMaintainOriginalRadioButton.TabIndex = 0
        Me.uiResolutionMaintainOriginalRadioButton.TabStop = True
        Me.uiResolutionMaintainOriginalRadioButton.Text = "Maintain Original Resolution"
        Me.uiResolutionMaintainOriginalRadioButton.UseVisualStyleBackColor = True
        '
        'uiSelectProcessedImageFileTypeGroupbox
        '
        Me.uiSelectProcessedImageFileTypeGroupbox.AutoSize = True
        Me.uiSelectProcessedImageFileTypeGroupbox.Controls.Add(Me.uiProcessedImageFileTypeCombobox)
        Me.uiSelectProcessedImageFileTypeGroupbox.Location = New System.Drawing.Point(3, 140)
        Me.uiSelectProcessedImageFileTypeGroupbox.Name = "uiSelectProcessedImageFileTypeGroupbox"
        Me.uiSelectProcessedImageFileTypeGroupbox.Size = New System.Drawing.Size(243, 60)
        Me.uiSelectProcessedImageFileTypeGroupbox.TabIndex = 0
        Me.uiSelectProcessedImageFileTypeGroupbox.TabStop = False
        Me.uiSelectProcessedImageFileTypeGroupbox.Text = "Processed Image File Type"
        '
        'uiProcessedImageFileTypeCombobox
        '
        Me.uiProcessedImageFileTypeCombobox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.uiProcessedImageFileTypeCombobox.FormattingEnabled = True
        Me.uiProcessedImageFileTypeCombobox.Location = New System.Drawing.Point(7, 20)
        Me.uiProcessedImageFileTypeCombobox.Name = "uiProcessedImageFileTypeCombobox"
        Me.uiProcessedImageFileTypeCombobox.Size = New System.Drawing.Size(230, 21)
        Me.uiProcessedImageFileTypeCombobox.TabIndex = 0
        '
        'uiResizingInterpolationMethodGroupbox
        '
        Me.uiResizingInterpolationMethodGroupbox.AutoSize = True
        Me.uiResizingInterpolationMethodGroupbox.Controls.Add(Me.uiInterpolationMethodCombobox)
        Me.uiResizingInterpolationMethodGroupbox.Location = New System.Drawing.Point(252, 140)
        Me.uiResizingInterpolationMethodGroupbox.MinimumSize = New System.Drawing.Size(205, 59)
        Me.uiResizingInterpolationMethodGroupbox.Name = "uiResizingInterpolationMethodGroupbox"
        Me.uiResizingInterpolationMethodGroupbox.Size = New System.Drawing.Size(205, 59)
        Me.uiResizingInterpolationMethodGroupbox.TabIndex = 5
        Me.uiResizingInterpolationMethodGroupbox.TabStop = False
        Me.uiResizingInterpolationMethodGroupbox.Text = "Interpolation Method"
        '
        'uiInterpolationMethodCombobox
        '
        Me.uiInterpolationMethodCombobox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.uiInterpolationMethodCombobox.FormattingEnabled = True
        Me.uiInterpolationMethodCombobox.Items.AddRange(New Object() {"Bicubic", "Bicubic (High Quality)", "Bilinear", "Bilinear (High Quality)", "High Quality", "Low Quality", "Nearest-Neighbor"})
        Me.uiInterpolationMethodCombobox.Location = New System.Drawing.Point(6, 19)
        Me.uiInterpolationMethodCombobox.Name = "uiInterpolationMethodCombobox"
        Me.uiInterpolationMethodCombobox.Size = New System.Drawing.Size(182, 21)
        Me.uiInterpolationMethodCombobox.TabIndex = 0
        '
        'uiSelectTiffCompressionLevelGroupbox
        '
        Me.uiSelectTiffCompressionLevelGroupbox.AutoSize = True
        Me.uiSelectTiffCompressionLevelGroupbox.Controls.Add(Me.uiTiffCompressionLevelCombobox)
        Me.uiSelectTiffCompressionLevelGroupbox.Location = New System.Drawing.Point(463, 140)
        Me.uiSelectTiffCompressionLevelGroupbox.Name = "uiSelectTiffCompressionLevelGroupbox"
        Me.uiSelectTiffCompressionLevelGroupbox.Size = New System.Drawing.Size(243, 60)
        Me.uiSelectTiffCompressionLevelGroupbox.TabIndex = 2
        Me.uiSelectTiffCompressionLevelGroupbox.TabStop = False
        Me.uiSelectTiffCompressionLevelGroupbox.Text = "TIFF Compression Level"
        '
        'uiTiffCompressionLevelCombobox
        '
        Me.uiTiffCompressionLevelCombobox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.uiTiffCompressionLevelCombobox.FormattingEnabled = True
        Me.uiTiffCompressionLevelCombobox.Items.AddRange(New Object() {"LZW Compression", "No Compression"})
        Me.uiTiffCompressionLevelCombobox.Location = New System.Drawing.Point(7, 20)
        Me.uiTiffCompressionLevelCombobox.Name = "uiTiffCompressionLevelCombobox"
        Me.uiTiffCompressionLevelCombobox.Size = New System.Drawing.Size(230, 21)
        Me.uiTiffCompressionLevelCombobox.TabIndex = 0
        '
        'uiSelectJpegQualityGroupbox
        '
        Me.uiSelectJpegQualityGroupbox.AutoSize = True
        Me.uiSelectJpegQualityGroupbox.Controls.Add(Me.uiJpegQualityPercentageLabel)
        Me.uiSelectJpegQualityGroupbox.Controls.Add(Me.uiJpegQualityTrackbar)
        Me.uiSelectJpegQualityGroupbox.Location = New System.Drawing.Point(3, 206)
        Me.uiSelectJpegQualityGroupbox.Name = "uiSelectJpegQualityGroupbox"
        Me.uiSelectJpegQualityGroupbox.Size = New System.Drawing.Size(243, 84)
        Me.uiSelectJpegQualityGroupbox.TabIndex = 3
        Me.uiSelectJpegQualityGroupbox.TabStop = False
        Me.uiSelectJpegQualityGroupbox.Text = "JPEG Quality"
        '
        'uiJpegQualityPercentageLabel
        '
        Me.uiJpegQualityPercentageLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.uiJpegQualityPercentageLabel.Location = New System.Drawing.Point(102, 51)
        Me.uiJpegQualityPercentageLabel.Name = "uiJpegQualityPercentageLabel"
        Me.uiJpegQualityPercentageLabel.Size = New System.Drawing.Size(43, 17)
        Me.uiJpegQualityPercentageLabel.TabIndex = 1
        Me.uiJpegQualityPercentageLabel.Text = "100%"
        Me.uiJpegQualityPercentageLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uiJpegQualityTrackbar
        '
        Me.uiJpegQualityTrackbar.Location = New System.Drawing.Point(7, 20)
        Me.uiJpegQualityTrackbar.Maximum = 100
        Me.uiJpegQualityTrackbar.Minimum = 1
        Me.uiJpegQualityTrackbar.Name = "uiJpegQualityTrackbar"
        Me.uiJpegQualityTrackbar.Size = New System.Drawing.Size(230, 45)
        Me.uiJpegQualityTrackbar.TabIndex = 0
        Me.uiJpegQualityTrackbar.TickFrequency = 5
        Me.uiJpegQualityTrackbar.Value = 100
        '
        'uiSelectImageFileRenamingMethod
        '
        Me.uiSelectImageFileRenamingMethod.AutoSize = True
        Me.uiSelectImageFileRenamingMethod.Controls.Add(Me.uiRenamingSuffixTextbox)
        Me.uiSelectImageFileRenamingMethod.Controls.Add(Me.uiRenamingAddSuffixCheckbox)
        Me.uiSelectImageFileRenamingMethod.Controls.Add(Me.uiRenamingPrefixTextbox)
        Me.uiSelectImageFileRenamingMethod.Controls.Add(Me.uiRenamingAddPrefixCheckbox)
        Me.uiSelectImageFileRenamingMethod.Location = New System.Drawing.Point(252, 206)
        Me.uiSelectImageFileRenamingMethod.MinimumSize = New System.Drawing.Size(260, 84)
        Me.uiSelectImageFileRenamingMethod.Name = "uiSelectImageFileRenamingMethod"
        Me.uiSelectImageFileRenamingMethod.Size = New System.Drawing.Size(261, 84)
        Me.uiSelectImageFileRenamingMethod.TabIndex = 6
        Me.uiSelectImageFileRenamingMethod.TabStop = False
        Me.uiSelectImageFileRenamingMethod.Text = "Image File Renaming"
        '
        'uiRenamingSuffixTextbox
        '
        Me.uiRenamingSuffixTextbox.Enabled = False
        Me.uiRenamingSuffixTextbox.Location = New System.Drawing.Point(145, 39)
        Me.uiRenamingSuffixTextbox.Name = "uiRenamingSuffixTextbox"
        Me.uiRenamingSuffixTextbox.Size = New System.Drawing.Size(110, 20)
        Me.uiRenamingSuffixTextbox.TabIndex = 5
        '
        'uiRenamingAddSuffixCheckbox
        '
        Me.uiRenamingAddSuffixCheckbox.AutoSize = True
        Me.uiRenamingAddSuffixCheckbox.Location = New System.Drawing.Point(145, 19)
        Me.uiRenamingAddSuffixCheckbox.Name = "uiRenamingAddSuffixCheckbox"
        Me.uiRenamingAddSuffixCheckbox.Size = New System.Drawing.Size(74, 17)
        Me.uiRenamingAddSuffixCheckbox.TabIndex = 4
        Me.uiRenamingAddSuffixCheckbox.Text = "Add Suffix"
        Me.uiRenamingAddSuffixCheckbox.UseVisualStyleBackColor = True
        '
        'uiRenamingPrefixTextbox
        '
        Me.uiRenamingPrefixTextbox.Enabled = False
        Me.uiRenamingPrefixTextbox.Location = New System.Drawing.Point(6, 39)
        Me.uiRenamingPrefixTextbox.Name = "uiRenamingPrefixTextbox"
        Me.uiRenamingPrefixTextbox.Size = New System.Drawing.Size(110, 20)
        Me.uiRenamingPrefixTextbox.TabIndex = 3
        '
        'uiRenamingAddPrefixCheckbox
        '
        Me.uiRenamingAddPrefixCheckbox.AutoSize = True
        Me.uiRenamingAddPrefixCheckbox.Location = New System.Drawing.Point(6, 19)
        Me.uiRenamingAddPrefixCheckbox.Name = "uiRenamingAddPrefixCheckbox"
        Me.uiRenamingAddPrefixCheckbox.Size = New System.Drawing.Size(74, 17)
        Me.uiRenamingAddPrefixCheckbox.TabIndex = 2
        Me.uiRenamingAddPrefixCheckbox.Text = "Add Prefix"
        Me.uiRenamingAddPrefixCheckbox.UseVisualStyleBackColor = True
        '
        'uiMiscellaneousOptionsGroupbox
        '
        Me.uiMiscellaneousOptionsGroupbox.AutoSize = True
        Me.uiMiscellaneousOptionsGroupbox.Controls.Add(Me.uiSaveRecreateFolderStructureCheckBox)
        Me.uiMiscellaneousOptionsGroupbox.Controls.Add(Me.uiSaveFileReplaceWarningCheckBox)
        Me.uiMiscellaneousOptionsGroupbox.Controls.Add(Me.uiRetainMetaInformationCheckbox)
        Me.uiMiscellaneousOptionsGroupbox.Location = New System.Drawing.Point(519, 206)
        Me.uiMiscellaneousOptionsGroupbox.MinimumSize = New System.Drawing.Size(199, 95)
        Me.uiMiscellaneousOptionsGroupbox.Name = "uiMiscellaneousOptionsGroupbox"
        Me.uiMiscellaneousOptionsGroupbox.Size = New System.Drawing.Size(199, 95)
        Me.uiMiscellaneousOptionsGroupbox.TabIndex = 4
        Me.uiMiscellaneousOptionsGroupbox.TabStop = False
        Me.uiMiscellaneousOptionsGroupbox.Text = "Miscellaneous Settings"
        '
        'uiSaveRecreateFolderStructureCheckBox
        '
        Me.uiSaveRecreateFolderStructureCheckBox.AutoSize = True
        Me.uiSaveRecreateFolderStructureCheckBox.Location = New System.Drawing.Point(7, 59)
        Me.uiSaveRecreateFolderStructureCheckBox.Name = "uiSaveRecreateFolderStructureCheckBox"
        Me.uiSaveRecreateFolderStructureCheckBox.Size = New System.Drawing.Size(186, 17)
        Me.uiSaveRecreateFolderStructureCheckBox.TabIndex = 2
        Me.uiSaveRecreateFolderStructureCheckBox.Text = "Recreate Original Folder Structure"
        Me.uiSaveRecreateFolderStructureCheckBox.UseVisualStyleBackColor = True
        '
        'uiSaveFileReplaceWarningCheckBox
        '
        Me.uiSaveFileReplaceWarningCheckBox.AutoSize = True
        Me.uiSaveFileReplaceWarningCheckBox.Checked = True
        Me.uiSaveFileReplaceWarningCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uiSaveFileReplaceWarningCheckBox.Location = New System.Drawing.Point(7, 39)
        Me.uiSaveFileReplaceWarningCheckBox.Name = "uiSaveFileReplaceWarningCheckBox"
        Me.uiSaveFileReplaceWarningCheckBox.Size = New System.Drawing.Size(128, 17)
        Me.uiSaveFileReplaceWarningCheckBox.TabIndex = 1
        Me.uiSaveFileReplaceWarningCheckBox.Text = "File Replace Warning"
        Me.uiSaveFileReplaceWarningCheckBox.UseVisualStyleBackColor = True
        '
        'uiRetainMetaInformationCheckbox
        '
        Me.uiRetainMetaInformationCheckbox.AutoSize = True
        Me.uiRetainMetaInformationCheckbox.Location = New System.Drawing.Point(7, 20)
        Me.uiRetainMetaInformationCheckbox.Name = "uiRetainMetaInformationCheckbox"
        Me.uiRetainMetaInformationCheckbox.Size = New System.Drawing.Size(165, 17)
        Me.uiRetainMetaInformationCheckbox.TabIndex = 0
        Me.uiRetainMetaInformationCheckbox.Text = "Retain EXIF Meta Information"
        Me.uiRetainMetaInformationCheckbox.UseVisualStyleBackColor = True
        '
        'uiErrorProvider
        '
        Me.uiErrorProvider.ContainerControl = Me
        '
        'SaveOptionsControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uiFlowLayoutPanel)
        Me.Name = "SaveOptionsControl"
        Me.Size = New System.Drawing.Size(727, 313)
        Me.uiFlowLayoutPanel.ResumeLayout(False)
        Me.uiFlowLayoutPanel.PerformLayout()
        Me.uiSelectProcessedImageOutputFolderGroupbox.ResumeLayout(False)
        Me.uiSelectProcessedImageOutputFolderGroupbox.PerformLayout()
        Me.uiSelectResolutionGroupbox.ResumeLayout(False)
        Me.uiSelectResolutionGroupbox.PerformLayout()
        Me.uiSelectProcessedImageFileTypeGroupbox.ResumeLayout(False)
        Me.uiResizingInterpolationMethodGroupbox.ResumeLayout(False)
        Me.uiSelectTiffCompressionLevelGroupbox.ResumeLayout(False)
        Me.uiSelectJpegQualityGroupbox.ResumeLayout(False)
        Me.uiSelectJpegQualityGroupbox.PerformLayout()
        CType(Me.uiJpegQualityTrackbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiSelectImageFileRenamingMethod.ResumeLayout(False)
        Me.uiSelectImageFileRenamingMethod.PerformLayout()
        Me.uiMiscellaneousOptionsGroupbox.ResumeLayout(False)
        Me.uiMiscellaneousOptionsGroupbox.PerformLayout()
        CType(Me.uiErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents uiSelectProcessedImageFileTypeGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiProcessedImageFileTypeCombobox As System.Windows.Forms.ComboBox
    Friend WithEvents uiSelectTiffCompressionLevelGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiTiffCompressionLevelCombobox As System.Windows.Forms.ComboBox
    Friend WithEvents uiSelectProcessedImageOutputFolderGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiProcessedImageOutputFolderBrowseButton As System.Windows.Forms.Button
    Friend WithEvents uiProcessedImageOutputFolderTextbox As System.Windows.Forms.TextBox
    Friend WithEvents uiSelectJpegQualityGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiJpegQualityTrackbar As System.Windows.Forms.TrackBar
    Friend WithEvents uiMiscellaneousOptionsGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiRetainMetaInformationCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents uiSelectImageFileRenamingMethod As System.Windows.Forms.GroupBox
    Friend WithEvents uiRenamingSuffixTextbox As System.Windows.Forms.TextBox
    Friend WithEvents uiRenamingAddPrefixCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents uiRenamingPrefixTextbox As System.Windows.Forms.TextBox
    Friend WithEvents uiRenamingAddSuffixCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents uiSelectResolutionGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiResolutionManuallySetResolutionRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents uiResolutionMaintainOriginalRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents uiResolutionDpiLabel As System.Windows.Forms.Label
    Friend WithEvents uiResolutionDpiTextbox As System.Windows.Forms.TextBox
    Friend WithEvents uiResizingInterpolationMethodGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiInterpolationMethodCombobox As System.Windows.Forms.ComboBox
    Friend WithEvents uiJpegQualityPercentageLabel As System.Windows.Forms.Label
    Friend WithEvents uiErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents uiProcessedImageOutputSubFolderRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents uiProcessedImageOutputFolderRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents uiProcessedImageOutputSubFolderTextbox As System.Windows.Forms.TextBox
    Friend WithEvents uiSaveFileReplaceWarningCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents uiSaveRecreateFolderStructureCheckBox As System.Windows.Forms.CheckBox

End Class
