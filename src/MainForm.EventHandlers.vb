Imports Microsoft.Win32
Imports System.Runtime.InteropServices

Imports Infragistics.Win.UltraWinDock
Imports Infragistics.Win.UltraWinToolbars
Imports DalvoRix.ProfileSettings
Imports DalvoRix.AcumenImageProcessor

Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'handles the tool click events of all tools on the main toolbar
    Private Sub uiToolbarManager_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles uiToolbarManager.ToolClick

        ' The keys must match the tool keys set on uiToolbarManager. A key that matches no case
        ' falls through and the click does nothing.
        Select Case e.Tool.Key
            Case "uiOpenImageProcessingProfileTool" 'File menu tools
                OpenImageProcessingProfile()
            Case "uiSaveImageProcessingProfileTool"
                SaveImageProcessingProfile(False)
            Case "uiSaveAsImageProcessingProfileTool"
                SaveImageProcessingProfile(True)
            Case "uiExitTool"
                Close()

            Case "uiViewSelectImagesTool" 'View menu tools
                'we attempt to synchronise the view / docking panel 
                'get bizarre errors if just done straight up. Thanks, infragistics, friggin hacky workaround
                Me.SynchroniseViewStateOfDockingPanelControl(e.Tool, uiSelectImagesControl)
            Case "uiViewProcessingOptionsTool"
                Me.SynchroniseViewStateOfDockingPanelControl(e.Tool, uiProcessingOptionsControl)
            Case "uiViewResizingOptionsTool"
                Me.SynchroniseViewStateOfDockingPanelControl(e.Tool, uiResizingOptionsControl)
            Case "uiViewRotateAndFlipOptionsTool"
                Me.SynchroniseViewStateOfDockingPanelControl(e.Tool, uiRotateAndFlipOptionsControl)
            Case "uiViewBorderOptionsTool"
                Me.SynchroniseViewStateOfDockingPanelControl(e.Tool, uiBorderOptionsControl)
            Case "uiViewCroppingOptionsTool"
                Me.SynchroniseViewStateOfDockingPanelControl(e.Tool, uiCroppingOptionsControl)
            Case "uiViewTextOptionsTool"
                Me.SynchroniseViewStateOfDockingPanelControl(e.Tool, uiTextOptionsControl)
            Case "uiViewSaveOptionsTool"
                Me.SynchroniseViewStateOfDockingPanelControl(e.Tool, uiSaveOptionsControl)
            Case "uiViewGoTool"
                Me.SynchroniseViewStateOfDockingPanelControl(e.Tool, uiGoControl)
            Case "uiViewImageOverlayOptionsTool"
                SynchroniseViewStateOfDockingPanelControl(e.Tool, uiImageOverlayOptionsControl)
            Case "uiViewUnprocessedImageTool"
                SynchroniseViewStateOfDockingPanelControl(e.Tool, uiUnProcessedViewImageControl)
            Case "uiViewProcessedImageTool"
                SynchroniseViewStateOfDockingPanelControl(e.Tool, uiProcessedViewImageControl)

            Case "uiViewHideAllWindowsTool"
                ShowAllDockingPanelControls(False)
            Case "uiViewShowAllWindowsTool"
                ShowAllDockingPanelControls(True)

            Case "uiViewRestoreDefaultWindowLayoutTool" 'view menu - save/restore config
                'ask user for confirmation if we really want to restore default window settings
                If MessageBox.Show(Me, My.Resources.Resource.MainForm_RestoreDefaultWindowLayout_Message, My.Resources.Resource.MainForm_RestoreDefaultWindowLayout_Title, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    OpenWindowLayout(True, False)
                End If
            Case "uiViewSaveWindowLayoutTool"
                SaveWindowLayout()
            Case "uiViewOpenWindowLayoutTool"
                OpenWindowLayout(False, False)

            Case "uiSupportTool" 'Help menu tools - Support
                ' Forms shown with ShowDialog are not disposed when they close, so the dialog is
                ' disposed explicitly once it returns.
                Dim supportDialog As SupportForm = New SupportForm
                supportDialog.ShowDialog(Me)
                supportDialog.Dispose()
                supportDialog = Nothing

            Case "uiHelpTool" 'Help menu tools - Help
                Help.ShowHelp(Me, Helper.GetHelpFilePath)

            Case "uiAboutTool"
                Dim aboutDialog As AboutForm = New AboutForm
                aboutDialog.ShowDialog(Me)
                aboutDialog.Dispose()
                aboutDialog = Nothing
            Case "uiCheckForUpdatesTool"
                UpdateCheckerWrapper.CheckForUpdates("Multiple Image Resizer .NET")
            Case "uiPurchaseCommercialLicenseTool"
                Helper.OpenLink("http://www.productsite.example/commercial.aspx")
            ' Each language tool passes itself to ChangeLanguage. A new language needs its key
            ' here and a tool with that key on the toolbar, or its click is ignored.
            Case "uiLanguageEnglishTool", "uiLanguageSpanishTool", "uiLanguageDutchTool", "uiLanguageDanishTool", "uiLanguageFrenchTool", "uiLanguagePortugueseTool", "uiLanguageCzechTool", "uiLanguageGalicianTool", "uiLanguageGermanTool", "uiLanguageItalianTool", "uiLanguageHungarianTool", "uiLanguageSwedishTool", "uiLanguageBulgarianTool", "uiLanguageGreekTool", "uiLanguageCatalanTool", "uiLanguagePolishTool", "uiLanguageTurkishTool" 'language menu tool clicked
                ChangeLanguage(e.Tool)
        End Select

    End Sub

    'saves the state of the dock manger (window layout) when form closed
    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'save window settings incase user has customised window layout. 
        SaveDockManagerToIsolatedStorage(Helper.SavedWindowLayoutOnCloseFile)

        'store current state of main form. The state will be restored when form is re-opened - form states are:
        'minimised
        'normal
        'maximised
        Helper.ConfigurationSettings.ApplicationMainWindowState = Me.WindowState

        'store the last path images were added from. This is so we can initialise the file dialog to here next time it is opened
        Helper.ConfigurationSettings.LastPathAddedImagesFrom = Helper.LastFolderForAddImages

        'save the last profile loaded to isolated storage, so when the program loads again, the user can continue
        'from where they left off. 
        SaveProfileToIsolatedStorage(Helper.SavedProfileOnCloseFile)
    End Sub

    'initialises the controls
    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'set all forms properties 
        ResourceForm()

        'initialise the selected images control
        uiSelectImagesControl.InitializeControl()

        'initialise all the image setting controls
        uiResizingOptionsControl.InitializeControl()
        uiRotateAndFlipOptionsControl.InitializeControl()
        uiBorderOptionsControl.InitializeControl()
        uiCroppingOptionsControl.InitializeControl()
        uiTextOptionsControl.InitializeControl()
        uiImageOverlayOptionsControl.InitializeControl()
        uiSaveOptionsControl.InitializeControl()

        'initialise the go control
        uiGoControl.InitializeControl()

        'initialise the processing options control 
        uiProcessingOptionsControl.InitializeControl()

        'initialise the image files control
        uiImageFilesControl.InitializeControl()

        'initialises the view image control
        uiProcessedViewImageControl.InitializeControl(ViewImageControl.DisplayStyleType.ProcessedImage)
        uiUnProcessedViewImageControl.InitializeControl(ViewImageControl.DisplayStyleType.UnProcessedImage)

        Dim settingsLanguage As String

        'open the last profile used, so the user can continue where they left off. If there isn't one, use a new profile
        Dim lastProfile As Profile = Nothing
        ' A Nothing result is the case with no usable saved profile. It is handled by falling back
        ' to a new profile below.
        lastProfile = Profile.LoadProfile(Helper.SavedProfileOnCloseFile, True)
        Dim profileValid As Boolean = True
        If lastProfile Is Nothing Then
            ' The new profile is still loaded into every settings control, so each control starts
            ' from a profile's values either way.
            lastProfile = New Profile
            profileValid = False
        End If
        uiResizingOptionsControl.LoadSettingsFromProfile(lastProfile)
        uiRotateAndFlipOptionsControl.LoadSettingsFromProfile(lastProfile)
        uiBorderOptionsControl.LoadSettingsFromProfile(lastProfile)
        uiCroppingOptionsControl.LoadSettingsFromProfile(lastProfile)
        uiTextOptionsControl.LoadSettingsFromProfile(lastProfile)
        uiImageOverlayOptionsControl.LoadSettingsFromProfile(lastProfile)
        uiSaveOptionsControl.LoadSettingsFromProfile(lastProfile)
        uiProcessingOptionsControl.LoadSettingsFromProfile(lastProfile)

        'if no profile could be loaded, disable the settings controls
        If Not profileValid Then
            ' Only these five controls are disabled. The resizing, save and processing options
            ' controls stay enabled even when no saved profile was loaded.
            uiRotateAndFlipOptionsControl.Enabled = False
            uiBorderOptionsControl.Enabled = False
            uiCroppingOptionsControl.Enabled = False
            uiTextOptionsControl.Enabled = False
            uiImageOverlayOptionsControl.Enabled = False
        End If

        ' This must come after the profile is loaded into the controls, because the go control's
        ' actions are built from the loaded processing options.
        UpdateGoControlActions()

        'sync the 'Quick save profile options' with the state of the profile loaded in. 
        Me.SynchronizeSaveMenuTools()

        'configure the help to the appropriate language
        ConfigureHelp()

        'restore the window state from the last settings
        Me.WindowState = Helper.ConfigurationSettings.ApplicationMainWindowState

        'intialise the last path the user added pictures from. We'll use this to populate the initial filedialog
        'when the user chooses add images
        Helper.LastFolderForAddImages = Helper.ConfigurationSettings.LastPathAddedImagesFrom

        'load the last view settings 
        OpenWindowLayout(False, True)

        'change the language to the last language chosen
        settingsLanguage = Helper.ConfigurationSettings.SelectedLanguageToolKey
        ' The stored key is used directly as a tool key, so it must be one of the language tool
        ' keys listed in uiToolbarManager_ToolClick. The language is applied last, after the
        ' window layout has been opened.
        ChangeLanguage(uiToolbarManager.Tools(settingsLanguage))

    End Sub

    'If a processing option in the choose image option list is ticked or unticked, the appropriate group is made enabled or disabled - (i.e. for rotate and flip, if it is turned off, 
    'the rotate and flip group is disabled. 
    'Also, if there are no image options ticked in the processing options control, then the save options and go control are disabled (and vice versa, they are enabled once at least
    'one processing option is chosen)
    Private Sub uiProcessingOptionsControl_ProcessingOptionTickedChanged(ByVal sender As System.Object, ByVal e As ProcessingOptionControlTickedChangedEventArgs) Handles uiProcessingOptionsControl.ProcessingOptionTickedChanged
        'enable this particular image option 
        Select Case e.TheOption
            ' Only the per-step option controls are switched here. The save options and go
            ' controls depend on how many options are ticked, which is handled below.
            Case ProcessingOption.OptionType.Border
                uiBorderOptionsControl.Enabled = e.IsTicked
            Case ProcessingOption.OptionType.Crop
                uiCroppingOptionsControl.Enabled = e.IsTicked
            Case ProcessingOption.OptionType.OverlayImage
                uiImageOverlayOptionsControl.Enabled = e.IsTicked
            Case ProcessingOption.OptionType.Resize
                uiResizingOptionsControl.Enabled = e.IsTicked
            Case ProcessingOption.OptionType.RotateFlip
                uiRotateAndFlipOptionsControl.Enabled = e.IsTicked
            Case ProcessingOption.OptionType.Text
                uiTextOptionsControl.Enabled = e.IsTicked
        End Select

        'if there are no image options chosen, disable the save options control and go control
        If uiProcessingOptionsControl.ProcessingOptions.CountProcessingOptionTicked = 0 Then
            uiSaveOptionsControl.Enabled = False
            uiGoControl.Enabled = False
        Else
            'if there is at least one image options chosen, enable the save options and go control
            uiSaveOptionsControl.Enabled = True
            uiGoControl.Enabled = True
        End If

        'update the go control
        UpdateGoControlActions()

        'refresh the image preview
        RefreshImagePreview(uiImageFilesControl.GetSelectedImageFile, False)
    End Sub

    'update the go control if the order of the processing options changed
    Private Sub uiProcessingOptionsControl_ProcessingOptionOrderChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiProcessingOptionsControl.ProcessingOptionOrderChanged
        'update the go control if the order of the processing options changed
        UpdateGoControlActions()

        'refresh the image preview
        RefreshImagePreview(uiImageFilesControl.GetSelectedImageFile, False)
    End Sub

    'if a docking window is closed, we must also make unselect the relevant menu item.
    'the toolbar and dock manager are not synchronised, so one has to let the other know. 
    'I have used dock manager as the standard, so when its changed, update the toolbar accordingly
    'some clicks are also done when the splitter is moved too, so we need to double-check that this is a pane close
    Private Sub uiDockManager_AfterPaneButtonClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinDock.PaneButtonEventArgs) Handles uiDockManager.AfterPaneButtonClick
        'look for the close button
        If e.Button = PaneButton.Close Then
            ' Every docked pane key needs a case below. toolBarMenuItem is used after the Select
            ' without a Nothing check, so a pane with no matching case leaves it Nothing at that
            ' point.
            Dim toolBarMenuItem As StateButtonTool = Nothing

            ' Pane keys are the names of the control fields. The view tool keys must match the
            ' ones in uiToolbarManager_ToolClick so the menu and the panes stay in step.
            Select Case e.Pane.Key
                Case "uiSelectImagesControl"
                    toolBarMenuItem = uiToolbarManager.Tools("uiViewSelectImagesTool")
                Case "uiProcessingOptionsControl"
                    toolBarMenuItem = uiToolbarManager.Tools("uiViewProcessingOptionsTool")
                Case "uiResizingOptionsControl"
                    toolBarMenuItem = uiToolbarManager.Tools("uiViewResizingOptionsTool")
                Case "uiRotateAndFlipOptionsControl"
                    toolBarMenuItem = uiToolbarManager.Tools("uiViewRotateAndFlipOptionsTool")
                Case "uiBorderOptionsControl"
                    toolBarMenuItem = uiToolbarManager.Tools("uiViewBorderOptionsTool")
                Case "uiCroppingOptionsControl"
                    toolBarMenuItem = uiToolbarManager.Tools("uiViewCroppingOptionsTool")
                Case "uiTextOptionsControl"
                    toolBarMenuItem = uiToolbarManager.Tools("uiViewTextOptionsTool")
                Case "uiSaveOptionsControl"
                    toolBarMenuItem = uiToolbarManager.Tools("uiViewSaveOptionsTool")
                Case "uiGoControl"
                    toolBarMenuItem = uiToolbarManager.Tools("uiViewGoTool")
                Case "uiImageOverlayOptionsControl"
                    toolBarMenuItem = uiToolbarManager.Tools("uiViewImageOverlayOptionsTool")
                Case "uiUnProcessedViewImageControl"
                    toolBarMenuItem = uiToolbarManager.Tools("uiViewUnprocessedImageTool")
                Case "uiProcessedViewImageControl"
                    toolBarMenuItem = uiToolbarManager.Tools("uiViewProcessedImageTool")
            End Select
            toolBarMenuItem.Checked = False
        End If
    End Sub

    'handles the add folder request of uiSelectImagesControl. The actual work is done in uiImageFilesControl
    Private Sub uiSelectImagesControl_RequestAddFolderOfImages(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiSelectImagesControl.RequestAddFolderOfImages
        uiImageFilesControl.AddFolderOfImages()
    End Sub

    'handles the add individual images request of uiSelectImagesControl. The actual work is done in uiImageFilesControl
    Private Sub uiSelectImagesControl_RequestAddIndividualImages(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiSelectImagesControl.RequestAddIndividualImages
        uiImageFilesControl.AddIndividualImages()
    End Sub

    'handles the remove all images request of uiSelectImagesControl. The actual work is done in uiImageFilesControl
    Private Sub uiSelectImagesControl_RequestClearAllImages(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiSelectImagesControl.RequestClearAllImages
        uiImageFilesControl.ClearAllImages()
    End Sub

    'handles the remove selected images request of uiSelectImagesControl. The actual work is done in uiImageFilesControl
    Private Sub uiSelectImagesControl_RequestRemoveSelectedImage(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiSelectImagesControl.RequestRemoveSelectedImage
        uiImageFilesControl.RemoveSelectedImage()
    End Sub

    'handles the scan for images request of uiSelectImagesControl. The actual work is done in uiImageFilesControl
    Private Sub uiSelectImagesControl_RequestScanForImages(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiSelectImagesControl.RequestScanForImages
        uiImageFilesControl.ScanForImages()
    End Sub

    'Handles the display image properties request of uiImageFilesControl
    'it uses the shellExecute native function to display these properties
    Private Sub uiImageFilesControl_RequestToDisplayImageProperties(ByVal sender As System.Object, ByVal e As ImageFilesControlEventArgs) Handles uiImageFilesControl.RequestToDisplayImageProperties
        Dim info As NativeMethods.SHELLEXECUTEINFO = New NativeMethods.SHELLEXECUTEINFO

        ' cbSize must hold the marshalled size of the structure before the call, since
        ' ShellExecuteEx reads it to know which layout it was given. The mask set below is 0x40 +
        ' 0xC + 0x400 = 0x44C, written in decimal as 1100.
        info.cbSize = Marshal.SizeOf(info)
        'SEE_MASK_NOCLOSEPROCESS Or SEE_MASK_INVOKEIDLIST Or SEE_MASK_FLAG_NO_UI
        info.fMask = 1100
        info.hwnd = Me.Handle.ToInt32
        info.lpVerb = "properties"
        info.lpFile = e.TheImageFile.FullPath
        info.lpParameters = vbNullChar
        info.lpDirectory = vbNullChar
        info.nShow = 0
        info.hInstApp = 0
        info.lpIDList = 0
        ' With the "properties" verb and the invoke-ID-list flag this opens the shell properties
        ' sheet for the file. The no-UI flag means a failure shows no error dialog from the shell.
        NativeMethods.ShellExecuteEx(info)
    End Sub

    'processes the image with the current settings and displays it in the image viewer
    Private Sub uiImageFilesControl_RequestToViewProcessedImage(ByVal sender As System.Object, ByVal e As ImageFilesControlEventArgs) Handles uiImageFilesControl.RequestToViewProcessedImage
        ' When the settings do not validate, nothing is processed and no viewer opens.
        If ImageSettingControlsSettingsValid(True, True).SettingsValid Then
            Dim viewer As ImageViewerForm
            Dim processorHelper As ImageProcessorHelper
            ' The profile is built from the current state of the setting controls, not from the
            ' saved profile, so unsaved changes are included.
            Dim processingProfile As Profile = CreateProfileFromImageSettingControls()
            processorHelper = New ImageProcessorHelper
            Try
                ' Only ImageProcessorException is caught here. Any other exception from processing
                ' propagates out of the handler.
                processorHelper.ProcessImage(e.TheImageFile, processingProfile, False, Nothing)
            Catch ex As ImageProcessorException
                MessageBox.Show(Me, My.Resources.Resource.MainForm_ImageCouldNotBeProcessed_Message, My.Resources.Resource.MainForm_ImageCouldNotBeProcessed_Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                processorHelper.Dispose()
                Exit Sub
            End Try
            viewer = New ImageViewerForm
            ' The viewer shows the helper's processed image, so the helper is disposed only after
            ' the modal viewer has closed.
            viewer.ImageToView = processorHelper.ProcessedImage
            viewer.ShowDialog(Me)
            viewer.Dispose()
            viewer = Nothing
            ' This runs after viewer.ShowDialog returns, so the image is not disposed while it is
            ' still on screen.
            processorHelper.Dispose()
        End If
    End Sub

    'loads the original image and displays it in the image viewer
    Private Sub uiImageFilesControl_RequestToViewUnProcessedImage(ByVal sender As System.Object, ByVal e As ImageFilesControlEventArgs) Handles uiImageFilesControl.RequestToViewUnProcessedImage
        Dim viewer As ImageViewerForm
        Dim processor As ImageProcessor = New ImageProcessor
        Try
            processor.Load(e.TheImageFile)
        Catch ex As ImageProcessorException
            MessageBox.Show(Me, My.Resources.Resource.MainForm_ImageCouldNotBeLoaded_Message, My.Resources.Resource.MainForm_ImageCouldNotBeLoaded_Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            processor.Dispose()
            Exit Sub
        End Try
        viewer = New ImageViewerForm
        ' The viewer shows the processor's image, so the processor is disposed only after the
        ' modal viewer has closed.
        viewer.ImageToView = processor.ProcessImage
        viewer.ShowDialog(Me)
        viewer.Dispose()
        viewer = Nothing
        processor.Dispose()
    End Sub

    'when the selected image changes, let the cropping control know and refresh the image preview
    Private Sub uiImageFilesControl_SelectedImageFileChanged(ByVal sender As System.Object, ByVal e As ImageFilesControlEventArgs) Handles uiImageFilesControl.SelectedImageFileChanged
        'let our cropping options control know of the matching selected image for aspect ratio data
        uiCroppingOptionsControl.SelectedImageFile = e.TheImageFile

        'update the image preview
        RefreshImagePreview(e.TheImageFile, True)
    End Sub

    'when a setting in any of the image settings control changes, we update the image preview
    Private Sub ImageSettingsControls_SettingsChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiProcessingOptionsControl.SettingsChanged, uiResizingOptionsControl.SettingsChanged, uiRotateAndFlipOptionsControl.SettingsChanged, uiBorderOptionsControl.SettingsChanged, uiCroppingOptionsControl.SettingsChanged, uiTextOptionsControl.SettingsChanged, uiSaveOptionsControl.SettingsChanged, uiImageOverlayOptionsControl.SettingsChanged
        Dim settingsValidation As ImageSettingControlsValid = ImageSettingControlsSettingsValid(False, True)
        ' Settings that fail validation trigger a full preview refresh. Valid settings only tell
        ' the processed view that its options changed.
        If Not settingsValidation.SettingsValid Then
            RefreshImagePreview(uiImageFilesControl.GetSelectedImageFile, False)
        Else
            uiProcessedViewImageControl.OptionsChanged()
        End If
    End Sub

    'if the request update button is pressed, we need to get the latest version of the selected image to display
    Private Sub ViewImageControls_RequestUpdate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiProcessedViewImageControl.RequestUpdate, uiUnProcessedViewImageControl.RequestUpdate
        Me.RefreshImagePreview(uiImageFilesControl.GetSelectedImageFile, True)
    End Sub

    'process all images in the image controls with the settings of the image setting controls
    Private Sub uiGoControl_RequestToProcessAllImages(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiGoControl.RequestToProcessAllImages
        'if no image files are selected, we don't want to process any images. 
        If uiImageFilesControl.SelectedImageFiles.Count = 0 Then
            ' This check runs before validation, so an empty selection gives only this warning and
            ' no validation messages.
            MessageBox.Show(Me, My.Resources.Resource.MainForm_NoImageFilesSelected_Message, My.Resources.Resource.MainForm_NoImageFilesSelected_Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        'first check if all control values are correct
        Dim settingsValidation As ImageSettingControlsValid = Me.ImageSettingControlsSettingsValid(True, False)
        If settingsValidation.SettingsValid Then

            'build up the processing profile from the settings of all the image setting controls
            Dim processingProfile As Profile = CreateProfileFromImageSettingControls()

            'set the meter form and all its parameters 
            Dim meter As MeterForm = New MeterForm
            ' The meter form receives the selected files and the profile built above, and the
            ' processing runs inside its modal dialog. The main form is blocked until the meter
            ' closes.
            meter.ImageFilesToProcess = uiImageFilesControl.SelectedImageFiles
            meter.ProcessingProfile = processingProfile
            meter.ShowDialog(Me)
            ' The meter is disposed explicitly because a form closed after ShowDialog is not
            ' disposed automatically.
            meter.Dispose()
            meter = Nothing
        End If
    End Sub

End Class
