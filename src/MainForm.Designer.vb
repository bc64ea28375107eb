Imports Infragistics.Win.UltraWinDock
Imports Infragistics.Win.UltraWinToolbars

Partial Friend Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim uiFileMainMenuTool As New PopupMenuTool("uiFileMainMenuTool")
        Dim uiWindowMainMenuTool As New PopupMenuTool("uiWindowMainMenuTool")
        Dim uiLanguageMainMenuTool As New PopupMenuTool("uiLanguageMainMenuTool")
        Dim uiHelpMainMenuTool As New PopupMenuTool("uiHelpMainMenuTool")
        Dim DockAreaPane1 As New DockAreaPane(DockedLocation.DockedLeft)
        Dim DockAreaPane2 As New DockAreaPane(DockedLocation.DockedRight)
        Dim DockAreaPane3 As New DockAreaPane(DockedLocation.DockedBottom)
        Me.components = New System.ComponentModel.Container()
        Me.uiToolbarManager = New UltraToolbarsManager(Me.components)
        Me.uiDockManager = New UltraDockManager(Me.components)
        Me.uiMainFormFillPanel = New System.Windows.Forms.Panel()
        Me._MainForm_Toolbars_Dock_Area_Left = New UltraToolbarsDockArea()
        Me._MainForm_Toolbars_Dock_Area_Right = New UltraToolbarsDockArea()
        Me._MainForm_Toolbars_Dock_Area_Top = New UltraToolbarsDockArea()
        Me._MainForm_Toolbars_Dock_Area_Bottom = New UltraToolbarsDockArea()
        Me._MainFormAutoHideControl = New AutoHideControl()
        Me._MainFormUnpinnedTabAreaTop = New UnpinnedTabArea()
        Me._MainFormUnpinnedTabAreaBottom = New UnpinnedTabArea()
        Me._MainFormUnpinnedTabAreaLeft = New UnpinnedTabArea()
        Me._MainFormUnpinnedTabAreaRight = New UnpinnedTabArea()
        Me.WindowDockingArea1 = New WindowDockingArea()
        Me.WindowDockingArea2 = New WindowDockingArea()
        Me.WindowDockingArea3 = New WindowDockingArea()
        Me.DockableWindow13 = New DockableWindow()
        Me.DockableWindow14 = New DockableWindow()
        Me.DockableWindow15 = New DockableWindow()
        Me.DockableWindow16 = New DockableWindow()
        Me.DockableWindow17 = New DockableWindow()
        Me.DockableWindow18 = New DockableWindow()
        Me.DockableWindow19 = New DockableWindow()
        Me.DockableWindow20 = New DockableWindow()
        Me.DockableWindow21 = New DockableWindow()
        Me.DockableWindow22 = New DockableWindow()
        Me.DockableWindow23 = New DockableWindow()
        Me.DockableWindow24 = New DockableWindow()
        Me.uiDockManagerImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.uiToolbarManagerImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.uiHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.uiSelectImagesControl = New DalvoRix.SelectImagesControl()
        Me.uiProcessingOptionsControl = New DalvoRix.ProcessingOptionsControl()
        Me.uiResizingOptionsControl = New DalvoRix.ResizingOptionsControl()
        Me.uiRotateAndFlipOptionsControl = New DalvoRix.RotateAndFlipOptionsControl()
        Me.uiBorderOptionsControl = New DalvoRix.BorderOptionsControl()
        Me.uiCroppingOptionsControl = New DalvoRix.CroppingOptionsControl()
        Me.uiTextOptionsControl = New DalvoRix.TextOptionsControl()
        Me.uiSaveOptionsControl = New DalvoRix.SaveOptionsControl()
        Me.uiGoControl = New DalvoRix.GoControl()
        Me.uiImageFilesControl = New DalvoRix.ImageFilesControl()
        Me.uiImageOverlayOptionsControl = New DalvoRix.ImageOverlayOptionsControl()
        Me.uiUnProcessedViewImageControl = New DalvoRix.ViewImageControl()
        Me.uiProcessedViewImageControl = New DalvoRix.ViewImageControl()
        Me.uiMainFormFillPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'uiToolbarManager: the menu bar File, Window, Language, Help
        '
        uiFileMainMenuTool.Tools.AddRange(New ToolBase() {New ButtonTool("uiOpenImageProcessingProfileTool"), New ButtonTool("uiSaveImageProcessingProfileTool"), New ButtonTool("uiSaveAsImageProcessingProfileTool"), New ButtonTool("uiExitTool")})
        uiWindowMainMenuTool.Tools.AddRange(New ToolBase() {New StateButtonTool("uiViewSelectImagesTool"), New StateButtonTool("uiViewProcessingOptionsTool"), New StateButtonTool("uiViewResizingOptionsTool"), New StateButtonTool("uiViewRotateAndFlipOptionsTool"), New StateButtonTool("uiViewBorderOptionsTool"), New StateButtonTool("uiViewCroppingOptionsTool"), New StateButtonTool("uiViewTextOptionsTool"), New StateButtonTool("uiViewImageOverlayOptionsTool"), New StateButtonTool("uiViewSaveOptionsTool"), New StateButtonTool("uiViewGoTool"), New StateButtonTool("uiViewUnprocessedImageTool"), New StateButtonTool("uiViewProcessedImageTool"), _
            New ButtonTool("uiViewHideAllWindowsTool"), New ButtonTool("uiViewShowAllWindowsTool"), New ButtonTool("uiViewRestoreDefaultWindowLayoutTool"), New ButtonTool("uiViewSaveWindowLayoutTool"), New ButtonTool("uiViewOpenWindowLayoutTool")})
        uiLanguageMainMenuTool.Tools.AddRange(New ToolBase() {New StateButtonTool("uiLanguageEnglishTool"), New StateButtonTool("uiLanguageSpanishTool"), New StateButtonTool("uiLanguageDutchTool"), New StateButtonTool("uiLanguageDanishTool"), New StateButtonTool("uiLanguageFrenchTool"), New StateButtonTool("uiLanguagePortugueseTool"), New StateButtonTool("uiLanguageCzechTool"), New StateButtonTool("uiLanguageGalicianTool"), New StateButtonTool("uiLanguageGermanTool"), _
            New StateButtonTool("uiLanguageItalianTool"), New StateButtonTool("uiLanguageHungarianTool"), New StateButtonTool("uiLanguageSwedishTool"), New StateButtonTool("uiLanguageBulgarianTool"), New StateButtonTool("uiLanguageGreekTool"), New StateButtonTool("uiLanguageCatalanTool"), New StateButtonTool("uiLanguagePolishTool"), New StateButtonTool("uiLanguageTurkishTool")})
        uiHelpMainMenuTool.Tools.AddRange(New ToolBase() {New ButtonTool("uiHelpTool"), New ButtonTool("uiSupportTool"), New ButtonTool("uiCheckForUpdatesTool"), New ButtonTool("uiPurchaseCommercialLicenseTool"), New ButtonTool("uiAboutTool")})
        Me.uiToolbarManager.Tools.AddRange(New ToolBase() {uiFileMainMenuTool, uiWindowMainMenuTool, uiLanguageMainMenuTool, uiHelpMainMenuTool})
        '
        'uiDockManager: each pane's key is the name of its control
        '
        DockAreaPane1.Size = New System.Drawing.Size(322, 0)
        DockAreaPane1.Panes.AddRange(New DockableControlPane() { _
            New DockableControlPane("uiSelectImagesControl", "Select Images", Me.uiSelectImagesControl) With {.Size = New System.Drawing.Size(0, 190)}, _
            New DockableControlPane("uiProcessingOptionsControl", "Processing Options", Me.uiProcessingOptionsControl) With {.Size = New System.Drawing.Size(0, 240)}, _
            New DockableControlPane("uiGoControl", "Go", Me.uiGoControl) With {.Size = New System.Drawing.Size(0, 200)}})
        DockAreaPane2.Size = New System.Drawing.Size(260, 0)
        DockAreaPane2.Panes.AddRange(New DockableControlPane() { _
            New DockableControlPane("uiUnProcessedViewImageControl", "Original Image", Me.uiUnProcessedViewImageControl) With {.Size = New System.Drawing.Size(0, 320)}, _
            New DockableControlPane("uiProcessedViewImageControl", "Processed Image", Me.uiProcessedViewImageControl) With {.Size = New System.Drawing.Size(0, 320)}})
        DockAreaPane3.ChildPaneStyle = ChildPaneStyle.TabGroup
        DockAreaPane3.Size = New System.Drawing.Size(0, 320)
        DockAreaPane3.Panes.AddRange(New DockableControlPane() { _
            New DockableControlPane("uiCroppingOptionsControl", "Crop", Me.uiCroppingOptionsControl), _
            New DockableControlPane("uiResizingOptionsControl", "Resize", Me.uiResizingOptionsControl), _
            New DockableControlPane("uiRotateAndFlipOptionsControl", "Rotate and Flip", Me.uiRotateAndFlipOptionsControl), _
            New DockableControlPane("uiBorderOptionsControl", "Border", Me.uiBorderOptionsControl), _
            New DockableControlPane("uiTextOptionsControl", "Text", Me.uiTextOptionsControl), _
            New DockableControlPane("uiImageOverlayOptionsControl", "Image Overlay", Me.uiImageOverlayOptionsControl), _
            New DockableControlPane("uiSaveOptionsControl", "Save", Me.uiSaveOptionsControl)})
        Me.uiDockManager.DockAreas.AddRange(New DockAreaPane() {DockAreaPane1, DockAreaPane2, DockAreaPane3})
        '
        'uiMainFormFillPanel
        '
        Me.uiMainFormFillPanel.Controls.Add(Me.uiImageFilesControl)
        Me.uiMainFormFillPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiMainFormFillPanel.Name = "uiMainFormFillPanel"
        '
        'uiImageFilesControl
        '
        Me.uiImageFilesControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiImageFilesControl.Name = "uiImageFilesControl"
        '
        'MainForm: the fill panel first, then the dock areas, then the menu bar outermost
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.uiMainFormFillPanel)
        Me.uiDockManager.HostControl = Me
        Me.uiToolbarManager.DockWithinContainer = Me
        Me.Name = "MainForm"
        Me.Text = "DalvoRix"
        Me.uiMainFormFillPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
