<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImageFilesControl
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImageFilesControl))
    Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Me.uiImageFileWindowContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.uiAddFolderOfImagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
    Me.uiScanForImagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
    Me.uiAddIndividualImagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
    Me.uiSep1ToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator
    Me.uiRemoveSelectedImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
    Me.uiClearAllImagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
    Me.uiSep2ToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator
    Me.uiViewUnprocessedImageFullSizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
    Me.uiViewProcessedImageFullSizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
    Me.uiSep4ToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator
    Me.uiPropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
    Me.uiImageFileGrid = New Infragistics.Win.UltraWinGrid.UltraGrid
    Me.uiImageFileWindowContextMenuStrip.SuspendLayout()
    CType(Me.uiImageFileGrid, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'uiImageFileWindowContextMenuStrip
    '
    Me.uiImageFileWindowContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.uiAddFolderOfImagesToolStripMenuItem, Me.uiScanForImagesToolStripMenuItem, Me.uiAddIndividualImagesToolStripMenuItem, Me.uiSep1ToolStripMenuItem, Me.uiRemoveSelectedImageToolStripMenuItem, Me.uiClearAllImagesToolStripMenuItem, Me.uiSep2ToolStripMenuItem, Me.uiViewUnprocessedImageFullSizeToolStripMenuItem, Me.uiViewProcessedImageFullSizeToolStripMenuItem, Me.uiSep4ToolStripMenuItem, Me.uiPropertiesToolStripMenuItem})
    Me.uiImageFileWindowContextMenuStrip.Name = "uiImageFileWindowContextMenuStrip"
    Me.uiImageFileWindowContextMenuStrip.Size = New System.Drawing.Size(244, 220)
    '
    'uiAddFolderOfImagesToolStripMenuItem
    '
    Me.uiAddFolderOfImagesToolStripMenuItem.Image = CType(resources.GetObject("uiAddFolderOfImagesToolStripMenuItem.Image"), System.Drawing.Image)
    Me.uiAddFolderOfImagesToolStripMenuItem.Name = "uiAddFolderOfImagesToolStripMenuItem"
    Me.uiAddFolderOfImagesToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
    Me.uiAddFolderOfImagesToolStripMenuItem.Text = "Add Folder of Images"
    '
    'uiScanForImagesToolStripMenuItem
    '
    Me.uiScanForImagesToolStripMenuItem.Image = CType(resources.GetObject("uiScanForImagesToolStripMenuItem.Image"), System.Drawing.Image)
    Me.uiScanForImagesToolStripMenuItem.Name = "uiScanForImagesToolStripMenuItem"
    Me.uiScanForImagesToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
    Me.uiScanForImagesToolStripMenuItem.Text = "Scan for Images"
    '
    'uiAddIndividualImagesToolStripMenuItem
    '
    Me.uiAddIndividualImagesToolStripMenuItem.Image = CType(resources.GetObject("uiAddIndividualImagesToolStripMenuItem.Image"), System.Drawing.Image)
    Me.uiAddIndividualImagesToolStripMenuItem.Name = "uiAddIndividualImagesToolStripMenuItem"
    Me.uiAddIndividualImagesToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
    Me.uiAddIndividualImagesToolStripMenuItem.Text = "Add Individual Images"
    '
    'uiSep1ToolStripMenuItem
    '
    Me.uiSep1ToolStripMenuItem.Name = "uiSep1ToolStripMenuItem"
    Me.uiSep1ToolStripMenuItem.Size = New System.Drawing.Size(240, 6)
    '
    'uiRemoveSelectedImageToolStripMenuItem
    '
    Me.uiRemoveSelectedImageToolStripMenuItem.Image = CType(resources.GetObject("uiRemoveSelectedImageToolStripMenuItem.Image"), System.Drawing.Image)
    Me.uiRemoveSelectedImageToolStripMenuItem.Name = "uiRemoveSelectedImageToolStripMenuItem"
    Me.uiRemoveSelectedImageToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
    Me.uiRemoveSelectedImageToolStripMenuItem.Text = "Remove Selected Image"
    '
    'uiClearAllImagesToolStripMenuItem
    '
    Me.uiClearAllImagesToolStripMenuItem.Image = CType(resources.GetObject("uiClearAllImagesToolStripMenuItem.Image"), System.Drawing.Image)
    Me.uiClearAllImagesToolStripMenuItem.Name = "uiClearAllImagesToolStripMenuItem"
    Me.uiClearAllImagesToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
    Me.uiClearAllImagesToolStripMenuItem.Text = "Clear All Images"
    '
    'uiSep2ToolStripMenuItem
    '
    Me.uiSep2ToolStripMenuItem.Name = "uiSep2ToolStripMenuItem"
    Me.uiSep2ToolStripMenuItem.Size = New System.Drawing.Size(240, 6)
    '
    'uiViewUnprocessedImageFullSizeToolStripMenuItem
    '
    Me.uiViewUnprocessedImageFullSizeToolStripMenuItem.Image = CType(resources.GetObject("uiViewUnprocessedImageFullSizeToolStripMenuItem.Image"), System.Drawing.Image)
    Me.uiViewUnprocessedImageFullSizeToolStripMenuItem.Name = "uiViewUnprocessedImageFullSizeToolStripMenuItem"
    Me.uiViewUnprocessedImageFullSizeToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
    Me.uiViewUnprocessedImageFullSizeToolStripMenuItem.Text = "View Unprocessed Image (Full Size)"
    '
    'uiViewProcessedImageFullSizeToolStripMenuItem
    '
    Me.uiViewProcessedImageFullSizeToolStripMenuItem.Image = CType(resources.GetObject("uiViewProcessedImageFullSizeToolStripMenuItem.Image"), System.Drawing.Image)
    Me.uiViewProcessedImageFullSizeToolStripMenuItem.Name = "uiViewProcessedImageFullSizeToolStripMenuItem"
    Me.uiViewProcessedImageFullSizeToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
    Me.uiViewProcessedImageFullSizeToolStripMenuItem.Text = "View Processed Image (Full Size)"
    '
    'uiSep4ToolStripMenuItem
    '
    Me.uiSep4ToolStripMenuItem.Name = "uiSep4ToolStripMenuItem"
    Me.uiSep4ToolStripMenuItem.Size = New System.Drawing.Size(240, 6)
    '
    'uiPropertiesToolStripMenuItem
    '
    Me.uiPropertiesToolStripMenuItem.Image = CType(resources.GetObject("uiPropertiesToolStripMenuItem.Image"), System.Drawing.Image)
    Me.uiPropertiesToolStripMenuItem.Name = "uiPropertiesToolStripMenuItem"
    Me.uiPropertiesToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
    Me.uiPropertiesToolStripMenuItem.Text = "Properties"
    '
    'uiImageFileGrid
    '
    Appearance1.BackColor = System.Drawing.SystemColors.Window
    Appearance1.BorderColor = System.Drawing.SystemColors.InactiveCaption
    Me.uiImageFileGrid.DisplayLayout.Appearance = Appearance1
    Me.uiImageFileGrid.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
    Me.uiImageFileGrid.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
    Appearance2.BackColor = System.Drawing.SystemColors.ActiveBorder
    Appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
    Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
    Appearance2.BorderColor = System.Drawing.SystemColors.Window
    Me.uiImageFileGrid.DisplayLayout.GroupByBox.Appearance = Appearance2
    Appearance3.ForeColor = System.Drawing.SystemColors.GrayText
    Me.uiImageFileGrid.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance3
    Me.uiImageFileGrid.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
    Me.uiImageFileGrid.DisplayLayout.GroupByBox.Hidden = True
    Appearance4.BackColor = System.Drawing.SystemColors.ControlLightLight
    Appearance4.BackColor2 = System.Drawing.SystemColors.Control
    Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
    Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
    Me.uiImageFileGrid.DisplayLayout.GroupByBox.PromptAppearance = Appearance4
    Me.uiImageFileGrid.DisplayLayout.MaxColScrollRegions = 1
    Me.uiImageFileGrid.DisplayLayout.MaxRowScrollRegions = 1
    Appearance5.BackColor = System.Drawing.SystemColors.Window
    Appearance5.ForeColor = System.Drawing.SystemColors.ControlText
    Me.uiImageFileGrid.DisplayLayout.Override.ActiveCellAppearance = Appearance5
    Appearance6.BackColor = System.Drawing.SystemColors.Highlight
    Appearance6.ForeColor = System.Drawing.SystemColors.HighlightText
    Me.uiImageFileGrid.DisplayLayout.Override.ActiveRowAppearance = Appearance6
    Me.uiImageFileGrid.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
    Me.uiImageFileGrid.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
    Appearance7.BackColor = System.Drawing.SystemColors.Window
    Me.uiImageFileGrid.DisplayLayout.Override.CardAreaAppearance = Appearance7
    Appearance8.BorderColor = System.Drawing.Color.Silver
    Appearance8.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
    Me.uiImageFileGrid.DisplayLayout.Override.CellAppearance = Appearance8
    Me.uiImageFileGrid.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
    Me.uiImageFileGrid.DisplayLayout.Override.CellPadding = 0
    Appearance9.BackColor = System.Drawing.SystemColors.Control
    Appearance9.BackColor2 = System.Drawing.SystemColors.ControlDark
    Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
    Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
    Appearance9.BorderColor = System.Drawing.SystemColors.Window
    Me.uiImageFileGrid.DisplayLayout.Override.GroupByRowAppearance = Appearance9
    Appearance10.TextHAlignAsString = "Left"
    Me.uiImageFileGrid.DisplayLayout.Override.HeaderAppearance = Appearance10
    Me.uiImageFileGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
    Me.uiImageFileGrid.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
    Appearance11.BackColor = System.Drawing.SystemColors.Window
    Appearance11.BorderColor = System.Drawing.Color.Silver
    Me.uiImageFileGrid.DisplayLayout.Override.RowAppearance = Appearance11
    Me.uiImageFileGrid.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
    Appearance12.BackColor = System.Drawing.SystemColors.ControlLight
    Me.uiImageFileGrid.DisplayLayout.Override.TemplateAddRowAppearance = Appearance12
    Me.uiImageFileGrid.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
    Me.uiImageFileGrid.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
    Me.uiImageFileGrid.Dock = System.Windows.Forms.DockStyle.Fill
    Me.uiImageFileGrid.Location = New System.Drawing.Point(0, 0)
    Me.uiImageFileGrid.Name = "uiImageFileGrid"
    Me.uiImageFileGrid.Size = New System.Drawing.Size(589, 262)
    Me.uiImageFileGrid.TabIndex = 1
    '
    'ImageFilesControl
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.Controls.Add(Me.uiImageFileGrid)
    Me.Name = "ImageFilesControl"
    Me.Size = New System.Drawing.Size(589, 262)
    Me.uiImageFileWindowContextMenuStrip.ResumeLayout(False)
    CType(Me.uiImageFileGrid, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents uiImageFileWindowContextMenuStrip As System.Windows.Forms.ContextMenuStrip
  Friend WithEvents uiAddFolderOfImagesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents uiScanForImagesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents uiAddIndividualImagesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents uiSep1ToolStripMenuItem As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents uiRemoveSelectedImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents uiClearAllImagesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents uiSep2ToolStripMenuItem As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents uiViewUnprocessedImageFullSizeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents uiViewProcessedImageFullSizeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents uiPropertiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents uiSep4ToolStripMenuItem As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents uiImageFileGrid As Infragistics.Win.UltraWinGrid.UltraGrid

End Class
