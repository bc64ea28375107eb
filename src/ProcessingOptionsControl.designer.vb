<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProcessingOptionsControl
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Appearance11 = New Infragistics.Win.Appearance
        Appearance13 = New Infragistics.Win.Appearance
        Appearance9 = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProcessingOptionsControl))
        Me.uiFlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel
        Me.uiSelectProcessingOptionGroupbox = New System.Windows.Forms.GroupBox
        Me.uiProcessingOptionsGrid = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.uiResetProcessingOptionOrderButton = New System.Windows.Forms.Button
        Me.uiMoveProcessingOptionDownButton = New System.Windows.Forms.Button
        Me.uiMoveProcessingOptionUpButton = New System.Windows.Forms.Button
        Me.uiErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.uiButtonImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.uiFlowLayoutPanel.SuspendLayout()
        Me.uiSelectProcessingOptionGroupbox.SuspendLayout()
        CType(Me.uiProcessingOptionsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiFlowLayoutPanel
        '
        Me.uiFlowLayoutPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiSelectProcessingOptionGroupbox)
        Me.uiFlowLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiFlowLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiFlowLayoutPanel.Name = "uiFlowLayoutPanel"
        Me.uiFlowLayoutPanel.Size = New System.Drawing.Size(517, 221)
        Me.uiFlowLayoutPanel.TabIndex = 0
        '
        'uiSelectProcessingOptionGroupbox
        '
        Me.uiSelectProcessingOptionGroupbox.Controls.Add(Me.uiProcessingOptionsGrid)
        Me.uiSelectProcessingOptionGroupbox.Controls.Add(Me.uiResetProcessingOptionOrderButton)
        Me.uiSelectProcessingOptionGroupbox.Controls.Add(Me.uiMoveProcessingOptionDownButton)
        Me.uiSelectProcessingOptionGroupbox.Controls.Add(Me.uiMoveProcessingOptionUpButton)
        Me.uiSelectProcessingOptionGroupbox.Location = New System.Drawing.Point(3, 3)
        Me.uiSelectProcessingOptionGroupbox.Name = "uiSelectProcessingOptionGroupbox"
        Me.uiSelectProcessingOptionGroupbox.Size = New System.Drawing.Size(308, 166)
        Me.uiSelectProcessingOptionGroupbox.TabIndex = 0
        Me.uiSelectProcessingOptionGroupbox.TabStop = False
        Me.uiSelectProcessingOptionGroupbox.Text = "Processing Options"
        '
        'uiProcessingOptionsGrid
        '
        Appearance1.BackColor = System.Drawing.SystemColors.Window
        Appearance1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.uiProcessingOptionsGrid.DisplayLayout.Appearance = Appearance1
        Me.uiProcessingOptionsGrid.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.uiProcessingOptionsGrid.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance2.BorderColor = System.Drawing.SystemColors.Window
        Me.uiProcessingOptionsGrid.DisplayLayout.GroupByBox.Appearance = Appearance2
        Appearance6.ForeColor = System.Drawing.SystemColors.GrayText
        Me.uiProcessingOptionsGrid.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance6
        Me.uiProcessingOptionsGrid.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.uiProcessingOptionsGrid.DisplayLayout.GroupByBox.Hidden = True
        Appearance7.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance7.BackColor2 = System.Drawing.SystemColors.Control
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.ForeColor = System.Drawing.SystemColors.GrayText
        Me.uiProcessingOptionsGrid.DisplayLayout.GroupByBox.PromptAppearance = Appearance7
        Me.uiProcessingOptionsGrid.DisplayLayout.MaxColScrollRegions = 1
        Me.uiProcessingOptionsGrid.DisplayLayout.MaxRowScrollRegions = 1
        Appearance3.BackColor = System.Drawing.SystemColors.Window
        Appearance3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uiProcessingOptionsGrid.DisplayLayout.Override.ActiveCellAppearance = Appearance3
        Appearance8.BackColor = System.Drawing.SystemColors.Highlight
        Appearance8.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.uiProcessingOptionsGrid.DisplayLayout.Override.ActiveRowAppearance = Appearance8
        Me.uiProcessingOptionsGrid.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.uiProcessingOptionsGrid.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance4.BackColor = System.Drawing.SystemColors.Window
        Me.uiProcessingOptionsGrid.DisplayLayout.Override.CardAreaAppearance = Appearance4
        Appearance5.BorderColor = System.Drawing.Color.Silver
        Appearance5.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.uiProcessingOptionsGrid.DisplayLayout.Override.CellAppearance = Appearance5
        Me.uiProcessingOptionsGrid.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.uiProcessingOptionsGrid.DisplayLayout.Override.CellPadding = 0
        Appearance12.BackColor = System.Drawing.SystemColors.Control
        Appearance12.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance12.BorderColor = System.Drawing.SystemColors.Window
        Me.uiProcessingOptionsGrid.DisplayLayout.Override.GroupByRowAppearance = Appearance12
        Appearance11.TextHAlignAsString = "Left"
        Me.uiProcessingOptionsGrid.DisplayLayout.Override.HeaderAppearance = Appearance11
        Me.uiProcessingOptionsGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.uiProcessingOptionsGrid.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance13.BackColor = System.Drawing.SystemColors.Window
        Appearance13.BorderColor = System.Drawing.Color.Silver
        Me.uiProcessingOptionsGrid.DisplayLayout.Override.RowAppearance = Appearance13
        Me.uiProcessingOptionsGrid.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance9.BackColor = System.Drawing.SystemColors.ControlLight
        Me.uiProcessingOptionsGrid.DisplayLayout.Override.TemplateAddRowAppearance = Appearance9
        Me.uiProcessingOptionsGrid.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.uiProcessingOptionsGrid.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.uiProcessingOptionsGrid.Location = New System.Drawing.Point(7, 19)
        Me.uiProcessingOptionsGrid.Name = "uiProcessingOptionsGrid"
        Me.uiProcessingOptionsGrid.Size = New System.Drawing.Size(259, 139)
        Me.uiProcessingOptionsGrid.TabIndex = 0
        Me.uiProcessingOptionsGrid.Text = "UltraGrid1"
        '
        'uiResetProcessingOptionOrderButton
        '
        Me.uiResetProcessingOptionOrderButton.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.uiResetProcessingOptionOrderButton.ImageKey = "defaults.ico"
        Me.uiResetProcessingOptionOrderButton.ImageList = Me.uiButtonImageList
        Me.uiResetProcessingOptionOrderButton.Location = New System.Drawing.Point(272, 128)
        Me.uiResetProcessingOptionOrderButton.Name = "uiResetProcessingOptionOrderButton"
        Me.uiResetProcessingOptionOrderButton.Size = New System.Drawing.Size(30, 30)
        Me.uiResetProcessingOptionOrderButton.TabIndex = 3
        Me.uiResetProcessingOptionOrderButton.UseVisualStyleBackColor = True
        '
        'uiMoveProcessingOptionDownButton
        '
        Me.uiMoveProcessingOptionDownButton.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.uiMoveProcessingOptionDownButton.ImageKey = "downarrow16x16.ico"
        Me.uiMoveProcessingOptionDownButton.ImageList = Me.uiButtonImageList
        Me.uiMoveProcessingOptionDownButton.Location = New System.Drawing.Point(272, 55)
        Me.uiMoveProcessingOptionDownButton.Name = "uiMoveProcessingOptionDownButton"
        Me.uiMoveProcessingOptionDownButton.Size = New System.Drawing.Size(30, 30)
        Me.uiMoveProcessingOptionDownButton.TabIndex = 2
        Me.uiMoveProcessingOptionDownButton.UseVisualStyleBackColor = True
        '
        'uiMoveProcessingOptionUpButton
        '
        Me.uiMoveProcessingOptionUpButton.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.uiMoveProcessingOptionUpButton.ImageKey = "uparrow16x16.ico"
        Me.uiMoveProcessingOptionUpButton.ImageList = Me.uiButtonImageList
        Me.uiMoveProcessingOptionUpButton.Location = New System.Drawing.Point(272, 19)
        Me.uiMoveProcessingOptionUpButton.Name = "uiMoveProcessingOptionUpButton"
        Me.uiMoveProcessingOptionUpButton.Size = New System.Drawing.Size(30, 30)
        Me.uiMoveProcessingOptionUpButton.TabIndex = 1
        Me.uiMoveProcessingOptionUpButton.UseVisualStyleBackColor = True
        '
        'uiErrorProvider
        '
        Me.uiErrorProvider.ContainerControl = Me
        '
        'uiButtonImageList
        '
        Me.uiButtonImageList.ImageStream = CType(resources.GetObject("uiButtonImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.uiButtonImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.uiButtonImageList.Images.SetKeyName(0, "uparrow16x16.ico")
        Me.uiButtonImageList.Images.SetKeyName(1, "downarrow16x16.ico")
        Me.uiButtonImageList.Images.SetKeyName(2, "defaults.ico")
        '
        'ProcessingOptionsControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.uiFlowLayoutPanel)
        Me.Name = "ProcessingOptionsControl"
        Me.Size = New System.Drawing.Size(517, 221)
        Me.uiFlowLayoutPanel.ResumeLayout(False)
        Me.uiSelectProcessingOptionGroupbox.ResumeLayout(False)
        CType(Me.uiProcessingOptionsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents uiSelectProcessingOptionGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiMoveProcessingOptionDownButton As System.Windows.Forms.Button
    Friend WithEvents uiMoveProcessingOptionUpButton As System.Windows.Forms.Button
    Friend WithEvents uiResetProcessingOptionOrderButton As System.Windows.Forms.Button
    Friend WithEvents uiProcessingOptionsGrid As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents uiErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents uiButtonImageList As System.Windows.Forms.ImageList

End Class
