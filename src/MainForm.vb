' Holds the designer-managed half of the main window. It declares fields for an Infragistics
' toolbar manager and dock manager with their dock, auto-hide and unpinned-tab areas, two image
' viewers, a set of option panels, the dockable windows, image lists and a help provider. The
' constructor's only step is InitializeComponent, and these fields stay Nothing until something
' assigns them. Dispose releases the components container before handing off to the base Form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class MainForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with a Handles clause on this field receive its events, and
    ''' assigning a new object to the field moves those handlers to that object.
    ''' </summary>
    Friend WithEvents uiToolbarManager As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents uiMainFormFillPanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' The four toolbar dock areas are separate fields, one per form edge: left, right, top and
    ''' bottom.
    ''' </summary>
    Friend WithEvents _MainForm_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _MainForm_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _MainForm_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _MainForm_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _MainFormAutoHideControl As Infragistics.Win.UltraWinDock.AutoHideControl
    Friend WithEvents uiDockManager As Infragistics.Win.UltraWinDock.UltraDockManager
    ''' <summary>
    ''' Both viewers share the ViewImageControl type, so only the field name tells the processed
    ''' instance from the unprocessed one, and handlers must bind to the right field.
    ''' </summary>
    Friend WithEvents uiProcessedViewImageControl As ViewImageControl
    Friend WithEvents uiUnProcessedViewImageControl As ViewImageControl
    Friend WithEvents WindowDockingArea1 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents _MainFormUnpinnedTabAreaTop As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _MainFormUnpinnedTabAreaBottom As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _MainFormUnpinnedTabAreaLeft As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _MainFormUnpinnedTabAreaRight As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents uiSelectImagesControl As DalvoRix.SelectImagesControl
    Friend WithEvents uiProcessingOptionsControl As DalvoRix.ProcessingOptionsControl
    Friend WithEvents uiResizingOptionsControl As DalvoRix.ResizingOptionsControl
    Friend WithEvents uiRotateAndFlipOptionsControl As DalvoRix.RotateAndFlipOptionsControl
    Friend WithEvents uiBorderOptionsControl As DalvoRix.BorderOptionsControl
    Friend WithEvents uiCroppingOptionsControl As DalvoRix.CroppingOptionsControl
    Friend WithEvents uiTextOptionsControl As DalvoRix.TextOptionsControl
    Friend WithEvents uiSaveOptionsControl As DalvoRix.SaveOptionsControl
    Friend WithEvents uiGoControl As DalvoRix.GoControl
    Friend WithEvents uiImageFilesControl As DalvoRix.ImageFilesControl
    Friend WithEvents uiImageOverlayOptionsControl As DalvoRix.ImageOverlayOptionsControl
    Friend WithEvents WindowDockingArea2 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents WindowDockingArea3 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents uiDockManagerImageList As System.Windows.Forms.ImageList
    Friend WithEvents uiToolbarManagerImageList As System.Windows.Forms.ImageList
    ''' <summary>
    ''' The DockableWindow fields are numbered 13 to 24, twelve in all, and the numbers carry no
    ''' meaning in the shown code.
    ''' </summary>
    Friend WithEvents DockableWindow13 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents DockableWindow14 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents DockableWindow15 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents DockableWindow16 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents DockableWindow17 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents DockableWindow18 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents DockableWindow19 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents DockableWindow20 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents DockableWindow21 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents DockableWindow22 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents DockableWindow23 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents DockableWindow24 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents uiHelpProvider As System.Windows.Forms.HelpProvider

    ''' <summary>
    ''' Being Shared, this single flag is seen by every MainForm instance rather than one per form,
    ''' and it starts False.
    ''' </summary>
    Private Shared _ignoreLanguageChange As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container may be Nothing, so the check avoids a NullReferenceException. When
        ' disposing is False (the finalizer path), managed objects are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs on both paths so the base Form always releases its own resources, including
        ' the window handle.
        MyBase.Dispose(disposing)
    End Sub

End Class
