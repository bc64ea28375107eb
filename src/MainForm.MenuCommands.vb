' Translates the main window's menu captions and docking-pane titles from the resource file, keeps
' each View menu state button in step with its docking pane, and opens or saves image-processing
' profiles. Showing or hiding panes works by first setting a state tool's Checked value and then
' letting SynchroniseViewStateOfDockingPanelControl open or close the matching pane. Opening a
' profile loads it into every options control and then rebuilds the Go control's action list from
' the processing options. Saving gathers the controls' settings into a profile. Both commands
' record the file in Helper.CurrentProfileFileName and its folder in
' Helper.LastFolderForOpenedSavedProfile, which later dialogs and the plain Save command reuse.
Imports System.Text
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinDock
Imports Infragistics.Win.UltraWinToolbars
Imports System.IO

Partial Class MainForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Localises the form's resources to the operating system culture
    ''' </summary>
    ''' <remarks>If there is no localised translation of a given string, the default locale is resourced and used</remarks>
    Private Sub ResourceForm()

        ' Tools are looked up by their string key, so each key here must match a tool defined on
        ' uiToolbarManager. Renaming a tool in the designer means changing its key in this list
        ' too.
        uiToolbarManager.Tools("uiFileMainMenuTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiFileMainMenuTool
        uiToolbarManager.Tools("uiWindowMainMenuTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiWindowMainMenuTool
        uiToolbarManager.Tools("uiHelpMainMenuTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiHelpMainMenuTool
        uiToolbarManager.Tools("uiLanguageMainMenuTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiLanguageMainMenuTool

        ' The three profile commands take their captions from separately named resource entries,
        ' so they can be translated independently of the menu headings above.
        uiToolbarManager.Tools("uiOpenImageProcessingProfileTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiOpenImageProcessingProfileTool
        uiToolbarManager.Tools("uiSaveImageProcessingProfileTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiSaveImageProcessingProfileTool
        uiToolbarManager.Tools("uiSaveAsImageProcessingProfileTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiSaveAsImageProcessingProfileTool

        uiToolbarManager.Tools("uiExitTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiExitTool

        ' Each View menu entry is a state button paired with one docking pane; the same keys are
        ' reused in ShowAllDockingPanelControls.
        uiToolbarManager.Tools("uiViewSelectImagesTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiViewSelectImagesTool
        uiToolbarManager.Tools("uiViewProcessingOptionsTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiViewProcessingOptionsTool
        uiToolbarManager.Tools("uiViewResizingOptionsTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiViewResizingOptionsTool
        uiToolbarManager.Tools("uiViewRotateAndFlipOptionsTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiViewRotateAndFlipOptionsTool
        uiToolbarManager.Tools("uiViewBorderOptionsTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiViewBorderOptionsTool
        uiToolbarManager.Tools("uiViewCroppingOptionsTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiViewCroppingOptionsTool
        uiToolbarManager.Tools("uiViewTextOptionsTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiViewTextOptionsTool
        uiToolbarManager.Tools("uiViewSaveOptionsTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiViewSaveOptionsTool
        uiToolbarManager.Tools("uiViewGoTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiViewGoTool
        uiToolbarManager.Tools("uiViewUnprocessedImageTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiViewUnprocessedImageTool
        uiToolbarManager.Tools("uiViewProcessedImageTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiViewProcessedImageTool
        uiToolbarManager.Tools("uiViewHideAllWindowsTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiViewHideAllWindowsTool
        uiToolbarManager.Tools("uiViewShowAllWindowsTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiViewShowAllWindowsTool

        ' These entries are commands rather than pane toggles, but their captions are resourced in
        ' the same way.
        uiToolbarManager.Tools("uiViewRestoreDefaultWindowLayoutTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiViewRestoreDefaultWindowLayoutTool
        uiToolbarManager.Tools("uiViewSaveWindowLayoutTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiViewSaveWindowLayoutTool
        uiToolbarManager.Tools("uiViewOpenWindowLayoutTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiViewOpenWindowLayoutTool
        uiToolbarManager.Tools("uiSupportTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiSupportTool
        uiToolbarManager.Tools("uiHelpTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiHelpTool
        uiToolbarManager.Tools("uiAboutTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiAboutTool
        uiToolbarManager.Tools("uiCheckForUpdatesTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiCheckForUpdatesTool

        uiToolbarManager.Tools("uiViewImageOverlayOptionsTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiViewImageOverlayOptionsTool
        uiToolbarManager.Tools("uiPurchaseCommercialLicenseTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiPurchaseCommercialLicenseTool

        ' Language entries are resourced like every other caption, so each language's name appears
        ' in the currently selected UI language.
        uiToolbarManager.Tools("uiLanguageEnglishTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiLanguageEnglishTool
        uiToolbarManager.Tools("uiLanguageSpanishTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiLanguageSpanishTool
        uiToolbarManager.Tools("uiLanguageDutchTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiLanguageDutchTool
        uiToolbarManager.Tools("uiLanguageDanishTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiLanguageDanishTool
        uiToolbarManager.Tools("uiLanguageFrenchTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiLanguageFrenchTool
        uiToolbarManager.Tools("uiLanguagePortugueseTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiLanguagePortugueseTool
        uiToolbarManager.Tools("uiLanguageCzechTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiLanguageCzechTool
        uiToolbarManager.Tools("uiLanguageGalicianTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiLanguageGalicianTool
        uiToolbarManager.Tools("uiLanguageGermanTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiLanguageGermanTool
        uiToolbarManager.Tools("uiLanguageItalianTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiLanguageItalianTool
        uiToolbarManager.Tools("uiLanguageHungarianTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiLanguageHungarianTool
        uiToolbarManager.Tools("uiLanguageSwedishTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiLanguageSwedishTool
        uiToolbarManager.Tools("uiLanguageBulgarianTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiLanguageBulgarianTool
        uiToolbarManager.Tools("uiLanguageGreekTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiLanguageGreekTool
        uiToolbarManager.Tools("uiLanguageCatalanTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiLanguageCatalanTool
        uiToolbarManager.Tools("uiLanguagePolishTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiLanguagePolishTool
        uiToolbarManager.Tools("uiLanguageTurkishTool").SharedProps.Caption = My.Resources.Resource.MainForm_uiLanguageTurkishTool

        ' For the option panes, both TextTab and Text are set to the same string, so the tab label
        ' and the pane caption stay identical after a language change.
        uiDockManager.PaneFromControl(uiSelectImagesControl).TextTab = My.Resources.Resource.MainForm_DockManagerText_uiSelectImagesControl
        uiDockManager.PaneFromControl(uiSelectImagesControl).Text = My.Resources.Resource.MainForm_DockManagerText_uiSelectImagesControl
        uiDockManager.PaneFromControl(uiProcessingOptionsControl).TextTab = My.Resources.Resource.MainForm_DockManagerText_uiProcessingOptionsControl
        uiDockManager.PaneFromControl(uiProcessingOptionsControl).Text = My.Resources.Resource.MainForm_DockManagerText_uiProcessingOptionsControl
        uiDockManager.PaneFromControl(uiResizingOptionsControl).TextTab = My.Resources.Resource.MainForm_DockManagerText_uiResizingOptionsControl
        uiDockManager.PaneFromControl(uiResizingOptionsControl).Text = My.Resources.Resource.MainForm_DockManagerText_uiResizingOptionsControl
        uiDockManager.PaneFromControl(uiRotateAndFlipOptionsControl).TextTab = My.Resources.Resource.MainForm_DockManagerText_uiRotateAndFlipOptionsControl
        uiDockManager.PaneFromControl(uiRotateAndFlipOptionsControl).Text = My.Resources.Resource.MainForm_DockManagerText_uiRotateAndFlipOptionsControl
        uiDockManager.PaneFromControl(uiBorderOptionsControl).TextTab = My.Resources.Resource.MainForm_DockManagerText_uiBorderOptionsControl
        uiDockManager.PaneFromControl(uiBorderOptionsControl).Text = My.Resources.Resource.MainForm_DockManagerText_uiBorderOptionsControl
        uiDockManager.PaneFromControl(uiCroppingOptionsControl).TextTab = My.Resources.Resource.MainForm_DockManagerText_uiCroppingOptionsControl
        uiDockManager.PaneFromControl(uiCroppingOptionsControl).Text = My.Resources.Resource.MainForm_DockManagerText_uiCroppingOptionsControl
        uiDockManager.PaneFromControl(uiTextOptionsControl).TextTab = My.Resources.Resource.MainForm_DockManagerText_uiTextOptionsControl
        uiDockManager.PaneFromControl(uiTextOptionsControl).Text = My.Resources.Resource.MainForm_DockManagerText_uiTextOptionsControl
        uiDockManager.PaneFromControl(uiSaveOptionsControl).TextTab = My.Resources.Resource.MainForm_DockManagerText_uiSaveOptionsControl
        uiDockManager.PaneFromControl(uiSaveOptionsControl).Text = My.Resources.Resource.MainForm_DockManagerText_uiSaveOptionsControl
        uiDockManager.PaneFromControl(uiGoControl).TextTab = My.Resources.Resource.MainForm_DockManagerText_uiGoControl
        uiDockManager.PaneFromControl(uiGoControl).Text = My.Resources.Resource.MainForm_DockManagerText_uiGoControl
        ' The two image-view panes get only Text assigned; their TextTab is left as it was.
        uiDockManager.PaneFromControl(uiUnProcessedViewImageControl).Text = My.Resources.Resource.MainForm_DockManagerText_uiUnProcessedViewImageControl
        uiDockManager.PaneFromControl(uiProcessedViewImageControl).Text = My.Resources.Resource.MainForm_DockManagerText_uiProcessedViewImageControl
        uiDockManager.PaneFromControl(uiImageOverlayOptionsControl).TextTab = My.Resources.Resource.MainForm_DockManagerText_uiImageOverlayOptionsControl
        uiDockManager.PaneFromControl(uiImageOverlayOptionsControl).Text = My.Resources.Resource.MainForm_DockManagerText_uiImageOverlayOptionsControl

        'resource the user controls
        uiSelectImagesControl.ResourceControl()
        uiProcessingOptionsControl.ResourceControl()
        uiResizingOptionsControl.ResourceControl()
        uiRotateAndFlipOptionsControl.ResourceControl()
        uiBorderOptionsControl.ResourceControl()
        uiCroppingOptionsControl.ResourceControl()
        uiTextOptionsControl.ResourceControl()
        uiSaveOptionsControl.ResourceControl()
        uiGoControl.ResourceControl()
        uiImageOverlayOptionsControl.ResourceControl()
    End Sub


    ''' <summary>
    ''' Sets the Actions of the Go control to match the selected Processing Options
    ''' </summary>
    Private Sub UpdateGoControlActions()
        '---------------------------
        'Update Go Control's Actions
        '---------------------------
        Dim GOControlActions As New StringBuilder
        ' Options are visited in the order held by uiProcessingOptionsControl.ProcessingOptions,
        ' so the Go control lists actions in that same order.
        For Each ProcessingOption As ProcessingOption In uiProcessingOptionsControl.ProcessingOptions
            ' Only ticked options are listed. With options A, B and C where A and C are ticked,
            ' the builder ends as "A" + newline + "C" + newline, including a trailing newline.
            If ProcessingOption.ProcessingOptionTicked = True Then
                GOControlActions.Append(ProcessingOption.ProcessingOptionDisplayName)
                GOControlActions.Append(ControlChars.NewLine)
            End If
        Next
        ' Actions is replaced outright rather than appended to. If no option is ticked, the Go
        ' control receives an empty string.
        uiGoControl.Actions = GOControlActions.ToString()
    End Sub


    ''' <summary>
    ''' Opens or closes a dockable panel corresponding to a menu tool's state
    ''' </summary>
    ''' <param name="tool">The toolbar</param>
    ''' <param name="dockingPanelControl">The dockingpanel control</param>
    Private Sub SynchroniseViewStateOfDockingPanelControl(ByVal tool As ToolBase, ByVal dockingPanelControl As Control)
        ' DirectCast throws if the tool is not a StateButtonTool, so only View menu state buttons
        ' may be passed in.
        Dim stateTool As StateButtonTool = DirectCast(tool, StateButtonTool)
        If stateTool.Checked = True Then
            ' Show is called only when the pane is currently closed, so a pane that is already
            ' visible is left where it is.
            If uiDockManager.PaneFromControl(dockingPanelControl).Closed = True Then
                uiDockManager.PaneFromControl(dockingPanelControl).Show()
            End If
        Else
            ' Likewise, Close is called only on a pane that is open, so a pane the user has
            ' already closed is not touched again.
            If uiDockManager.PaneFromControl(dockingPanelControl).Closed = False Then
                uiDockManager.PaneFromControl(dockingPanelControl).Close()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Shows or hides all dockable panel controls
    ''' </summary>
    ''' <param name="show">Boolean to determine whether to hide or show</param>
    Private Sub ShowAllDockingPanelControls(ByVal show As Boolean)
        ' Each of the twelve tool/pane pairs is processed one by one: its check state is forced to
        ' the requested value and its pane is opened or closed to match.
        CheckMenuToolAndSynchroniseViewStateOfDockingPanelControl(uiToolbarManager.Tools("uiViewSelectImagesTool"), uiSelectImagesControl, show)
        CheckMenuToolAndSynchroniseViewStateOfDockingPanelControl(uiToolbarManager.Tools("uiViewProcessingOptionsTool"), uiProcessingOptionsControl, show)
        CheckMenuToolAndSynchroniseViewStateOfDockingPanelControl(uiToolbarManager.Tools("uiViewResizingOptionsTool"), uiResizingOptionsControl, show)
        CheckMenuToolAndSynchroniseViewStateOfDockingPanelControl(uiToolbarManager.Tools("uiViewRotateAndFlipOptionsTool"), uiRotateAndFlipOptionsControl, show)
        CheckMenuToolAndSynchroniseViewStateOfDockingPanelControl(uiToolbarManager.Tools("uiViewBorderOptionsTool"), uiBorderOptionsControl, show)
        CheckMenuToolAndSynchroniseViewStateOfDockingPanelControl(uiToolbarManager.Tools("uiViewCroppingOptionsTool"), uiCroppingOptionsControl, show)
        CheckMenuToolAndSynchroniseViewStateOfDockingPanelControl(uiToolbarManager.Tools("uiViewTextOptionsTool"), uiTextOptionsControl, show)
        CheckMenuToolAndSynchroniseViewStateOfDockingPanelControl(uiToolbarManager.Tools("uiViewSaveOptionsTool"), uiSaveOptionsControl, show)
        CheckMenuToolAndSynchroniseViewStateOfDockingPanelControl(uiToolbarManager.Tools("uiViewGoTool"), uiGoControl, show)
        CheckMenuToolAndSynchroniseViewStateOfDockingPanelControl(uiToolbarManager.Tools("uiViewImageOverlayOptionsTool"), uiImageOverlayOptionsControl, show)
        ' The unprocessed and processed image panes are included, so hiding all windows also
        ' closes both image views.
        CheckMenuToolAndSynchroniseViewStateOfDockingPanelControl(uiToolbarManager.Tools("uiViewUnprocessedImageTool"), uiUnProcessedViewImageControl, show)
        CheckMenuToolAndSynchroniseViewStateOfDockingPanelControl(uiToolbarManager.Tools("uiViewProcessedImageTool"), uiProcessedViewImageControl, show)
    End Sub


    ''' <summary>
    ''' Sets the checked state of a tool, the opens or closes the appropriate docking panel
    ''' </summary>
    ''' <param name="tool">The StateTool to set the checked state of</param>
    ''' <param name="dockingPanelControl">The Docking Panel to open or close</param>
    ''' <param name="checked">The checked state to set the state tool to (NOTE: This is passed into this function as the opposite of the actual state of the tool as the Close user event is called after the checked property is toggled, generally by the Item Click toolbar event, therefore we have to pass in THIS checked value, before it is toggled)</param>
    Private Sub CheckMenuToolAndSynchroniseViewStateOfDockingPanelControl(ByVal tool As ToolBase, ByVal dockingPanelControl As Control, ByVal [checked] As Boolean)
        ' The same cast as in SynchroniseViewStateOfDockingPanelControl, so the tool must be a
        ' StateButtonTool here as well.
        Dim stateTool As StateButtonTool = DirectCast(tool, StateButtonTool)
        ' Checked must be written before synchronising, because
        ' SynchroniseViewStateOfDockingPanelControl decides between Show and Close by reading the
        ' tool's Checked value, not this parameter.
        stateTool.Checked = [checked]
        ' The original ToolBase is passed on; the synchronising method performs its own cast.
        SynchroniseViewStateOfDockingPanelControl(tool, dockingPanelControl)
    End Sub


    ''' <summary>
    ''' Open an IMGP profile
    ''' </summary>
    Private Sub OpenImageProcessingProfile()
        ' ProfileFileName is filled only after the user picks a file. Until then it stays empty.
        Dim OpenProfileDialog As New OpenFileDialog
        Dim ProfileFileName As String = ""
        With OpenProfileDialog
            ' The dialog itself refuses names of files that do not exist, so LoadProfile is handed
            ' only a path that existed when the dialog closed.
            .CheckFileExists = True
            .CheckPathExists = True
            .Title = My.Resources.Resource.MainForm_OpenProfileDialogTitle
            .Filter = "Multiple Image Resizer Profile (*.mirp)|*.mirp"
            .Multiselect = False
            ' The dialog opens in the folder last used to open or save a profile, shared with
            ' SaveImageProcessingProfile.
            .InitialDirectory = Helper.LastFolderForOpenedSavedProfile
            ' Cancel leaves before any state changes, so the last-used folder, the current profile
            ' name and all control settings stay as they were.
            If .ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
                Return
            End If

            ' Save the last folder path for open or saved profiles
            Helper.LastFolderForOpenedSavedProfile = Path.GetDirectoryName(.FileName)

            'hold on to the name of the profile so we can update the current profile loaded flag after the imgp
            'profile has been successfully loaded
            ProfileFileName = .FileName
        End With
        ' The dialog is disposed explicitly once the chosen name has been copied out, since the
        ' name is all that is needed from it.
        OpenProfileDialog.Dispose()
        OpenProfileDialog = Nothing

        ' load the profile file
        Dim ImageProcessingProfile As ProfileSettings.Profile = _
            ProfileSettings.Profile.LoadProfile(ProfileFileName, False)

        ' LoadProfile signals failure by returning Nothing. In that case only an error box is
        ' shown, and Helper.CurrentProfileFileName keeps pointing at the previous profile.
        If ImageProcessingProfile Is Nothing Then
            'profile loading failed
            MessageBox.Show(Me, _
                            My.Resources.Resource.MainForm_FailedOpenProfile_Message, _
                            My.Resources.Resource.MainForm_FailedOpenProfile_Title, _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        Else
            'profile loading succeeded; update ui accordingly
            uiResizingOptionsControl.LoadSettingsFromProfile(ImageProcessingProfile)
            ' Every options control reads its own settings from the same loaded profile object.
            uiRotateAndFlipOptionsControl.LoadSettingsFromProfile(ImageProcessingProfile)
            uiBorderOptionsControl.LoadSettingsFromProfile(ImageProcessingProfile)
            uiCroppingOptionsControl.LoadSettingsFromProfile(ImageProcessingProfile)
            uiTextOptionsControl.LoadSettingsFromProfile(ImageProcessingProfile)
            uiImageOverlayOptionsControl.LoadSettingsFromProfile(ImageProcessingProfile)
            uiSaveOptionsControl.LoadSettingsFromProfile(ImageProcessingProfile)
            ' The processing options control is loaded last, and UpdateGoControlActions runs after
            ' it, because the action list is built from the ticked options this call has just
            ' restored.
            uiProcessingOptionsControl.LoadSettingsFromProfile(ImageProcessingProfile)

            'Update Go Control's Actions
            UpdateGoControlActions()

            'set the current profile loaded filename
            Helper.CurrentProfileFileName = ProfileFileName

            'update the system wide state of the save and save as menu tools
            SynchronizeSaveMenuTools()
        End If
    End Sub


    ''' <summary>
    ''' Saves an IMGP profile
    ''' </summary>
    ''' <param name="saveAs">Show the save as dialog? If the boolean is False, the profile will be save to the file currently loaded</param>
    Private Sub SaveImageProcessingProfile(ByVal saveAs As Boolean)
        ' ProfileFileName ends up either as the dialog's choice or as the currently loaded
        ' profile's name, depending on saveAs.
        Dim ProfileFileName As String = ""
        If saveAs Then
            Dim SaveProfileDialog As New SaveFileDialog
            With SaveProfileDialog
                ' CheckFileExists is off so that a new file name can be typed. CheckPathExists
                ' still requires an existing folder.
                .CheckFileExists = False
                .CheckPathExists = True
                .Title = My.Resources.Resource.MainForm_SaveProfileDialogTitle
                .Filter = "Multiple Image Resizer Profile (*.mirp)|*.mirp"
                ' With AddExtension on, a name typed without an extension gets the filter's .mirp
                ' added, so "holiday" is saved as "holiday.mirp".
                .AddExtension = True
                .InitialDirectory = Helper.LastFolderForOpenedSavedProfile
                ' As with opening, Cancel returns before anything is saved or any remembered path
                ' changes.
                If .ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
                    Return
                End If

                ' Save the last folder path for open or saved profiles
                Helper.LastFolderForOpenedSavedProfile = Path.GetDirectoryName(.FileName)

                'hold on to the name of the profile so we can update the current profile loaded flag after the imgp
                'profile has been successfully saved
                ProfileFileName = .FileName
            End With
            ' The dialog is disposed once its file name has been captured.
            SaveProfileDialog.Dispose()
            SaveProfileDialog = Nothing
        Else
            ' A plain Save reuses whatever name the last successful open or save stored, and
            ' writes over that file.
            ProfileFileName = Helper.CurrentProfileFileName
        End If

        ' The profile is a fresh snapshot of the current control settings, built after the target
        ' name is known and before the write.
        Dim ImageProcessingProfile As ProfileSettings.Profile = CreateProfileFromImageSettingControls()
        ' SaveProfile reports failure with False. Then only an error box is shown and the current
        ' profile name is not changed.
        If ProfileSettings.Profile.SaveProfile(ProfileFileName, False, ImageProcessingProfile) = False Then
            'profile saving failed
            MessageBox.Show(Me, _
                            My.Resources.Resource.MainForm_FailedSaveProfile_Message, _
                            My.Resources.Resource.MainForm_FailedSaveProfile_Title, _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        Else
            ' After a successful save, the written file becomes the current profile, so a later
            ' plain Save (saveAs False) writes back to it, including after a Save As to a new
            ' name.
            Helper.CurrentProfileFileName = ProfileFileName

            'update the system wide state of the save and save as menu tools
            SynchronizeSaveMenuTools()
        End If

    End Sub

End Class
