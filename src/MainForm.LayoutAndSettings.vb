' Keeps the main form's docked panes, View menu checks, help topics, UI language and image-setting
' checks in step with each other. A window layout comes from an embedded default resource, from a
' file in user isolated storage, or from a .mirw file the user picks. It is loaded into the dock
' manager under the invariant culture, and then each View state button is re-checked from whether
' its pane is closed. Image settings flow from the option panels into a fresh Profile, which feeds
' the processed preview and profile saving, while a validation pass over the same panels builds a
' per-tab result and an error list. A language switch unchecks every language button, sets the UI
' culture, re-resources each panel and redraws the preview, with a flag blocking re-entry while it
' runs.
Imports System.Globalization
Imports System.IO
Imports System.IO.IsolatedStorage
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports DalvoRix.ProfileSettings
Imports Infragistics.Win.UltraWinDock

Partial Friend Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Methods"

    ''' <summary>
    ''' Save is enabled only once a current profile file name exists, because plain Save has no
    ''' target without one; Save As stays enabled in both branches.
    ''' </summary>
    Private Sub SynchronizeSaveMenuTools()
        If Helper.CurrentProfileFileName = "" Then
            Me.uiToolbarManager.Tools("uiSaveImageProcessingProfileTool").SharedProps.Enabled = False
            Me.uiToolbarManager.Tools("uiSaveAsImageProcessingProfileTool").SharedProps.Enabled = True
        Else
            Me.uiToolbarManager.Tools("uiSaveImageProcessingProfileTool").SharedProps.Enabled = True
            Me.uiToolbarManager.Tools("uiSaveAsImageProcessingProfileTool").SharedProps.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' loadDefault takes priority over loadSavedOnClose, and when both are False the user picks a
    ''' file. Whichever source is used, the View menu checks are re-synced afterwards because the
    ''' loaded layout decides which panes are open or closed. ResourceForm runs last, once the panes
    ''' are in place.
    ''' </summary>
    Private Sub OpenWindowLayout(ByVal loadDefault As Boolean, ByVal loadSavedOnClose As Boolean)
        If loadDefault Then
            ' The current culture is swapped for the invariant one around every layout load and
            ' save, so the binary layout is read and written the same way whatever the user's
            ' regional settings are. The original culture is put back right after.
            Dim theCultureInfo As CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
            System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.InvariantCulture
            Me.uiDockManager.LoadFromBinary(Me.GetType().Assembly.GetManifestResourceStream("DalvoRix.DefaultWindowLayout.dat"))
            System.Threading.Thread.CurrentThread.CurrentCulture = theCultureInfo
        ElseIf loadSavedOnClose Then
            ' The Boolean result is ignored. A missing or unreadable stored layout leaves the
            ' current layout in place, and the menu sync below still runs.
            LoadDockManagerFromIsolatedStorage(Helper.SavedWindowLayoutOnCloseFile)
        Else
            Dim theOpenFileDialog As New OpenFileDialog
            Dim fileToOpen As String = ""
            With theOpenFileDialog
                .CheckFileExists = True
                .CheckPathExists = True
                .Title = My.Resources.Resource.MainForm_OpenWindowLayoutDialogTitle
                .Filter = "Multiple Image Resizer Window Layout (*.mirw)|*.mirw"
                .Multiselect = False
                .InitialDirectory = Helper.LastFolderForOpenedSavedWindowLayout
                ' Cancel disposes the dialog and leaves before the menu sync and ResourceForm, so
                ' nothing on the form changes.
                If .ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
                    .Dispose()
                    Exit Sub
                End If
                ' This folder is shared with SaveWindowLayout, so both dialogs open wherever a
                ' layout was last opened or saved.
                Helper.LastFolderForOpenedSavedWindowLayout = Path.GetDirectoryName(.FileName)
                fileToOpen = .FileName
            End With
            theOpenFileDialog.Dispose()

            Dim theCultureInfo As CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
            System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.InvariantCulture
            ' Try/Finally puts the culture back even when the chosen file is not a valid layout
            ' and LoadFromBinary throws. The exception still reaches the caller, and the menu sync
            ' is skipped.
            Try
                Me.uiDockManager.LoadFromBinary(fileToOpen)
            Finally
                System.Threading.Thread.CurrentThread.CurrentCulture = theCultureInfo
            End Try
        End If

        ' Each View menu state button mirrors whether its pane is open. Every key here must match
        ' a state button tool on the toolbar, and every control must be hosted in a dock pane.
        SynchronizeMenuItemChecksForDockingControls(Me.uiToolbarManager.Tools("uiViewSelectImagesTool"), Me.uiSelectImagesControl)
        SynchronizeMenuItemChecksForDockingControls(Me.uiToolbarManager.Tools("uiViewProcessingOptionsTool"), Me.uiProcessingOptionsControl)
        SynchronizeMenuItemChecksForDockingControls(Me.uiToolbarManager.Tools("uiViewResizingOptionsTool"), Me.uiResizingOptionsControl)
        SynchronizeMenuItemChecksForDockingControls(Me.uiToolbarManager.Tools("uiViewRotateAndFlipOptionsTool"), Me.uiRotateAndFlipOptionsControl)
        SynchronizeMenuItemChecksForDockingControls(Me.uiToolbarManager.Tools("uiViewBorderOptionsTool"), Me.uiBorderOptionsControl)
        SynchronizeMenuItemChecksForDockingControls(Me.uiToolbarManager.Tools("uiViewCroppingOptionsTool"), Me.uiCroppingOptionsControl)
        SynchronizeMenuItemChecksForDockingControls(Me.uiToolbarManager.Tools("uiViewTextOptionsTool"), Me.uiTextOptionsControl)
        SynchronizeMenuItemChecksForDockingControls(Me.uiToolbarManager.Tools("uiViewSaveOptionsTool"), Me.uiSaveOptionsControl)
        SynchronizeMenuItemChecksForDockingControls(Me.uiToolbarManager.Tools("uiViewGoTool"), Me.uiGoControl)
        SynchronizeMenuItemChecksForDockingControls(Me.uiToolbarManager.Tools("uiViewImageOverlayOptionsTool"), Me.uiImageOverlayOptionsControl)
        SynchronizeMenuItemChecksForDockingControls(Me.uiToolbarManager.Tools("uiViewUnprocessedImageTool"), Me.uiUnProcessedViewImageControl)
        SynchronizeMenuItemChecksForDockingControls(Me.uiToolbarManager.Tools("uiViewProcessedImageTool"), Me.uiProcessedViewImageControl)
        ResourceForm()
    End Sub

    ''' <summary>
    ''' The tool must be a StateButtonTool, or the CType throws InvalidCastException. The check is
    ''' the inverse of the pane's Closed flag, so a pane that is hidden but not closed still counts
    ''' as checked.
    ''' </summary>
    Private Sub SynchronizeMenuItemChecksForDockingControls(ByVal tool As Infragistics.Win.UltraWinToolbars.ToolBase, ByVal dockingPanelControl As Control)
        Dim theStateButtonTool As Infragistics.Win.UltraWinToolbars.StateButtonTool = CType(tool, Infragistics.Win.UltraWinToolbars.StateButtonTool)
        If Me.uiDockManager.PaneFromControl(dockingPanelControl).Closed Then
            theStateButtonTool.Checked = False
        Else
            theStateButtonTool.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Works like the file branch of OpenWindowLayout in reverse. CheckFileExists False allows a
    ''' new file name, and AddExtension appends .mirw when the user types a name without it.
    ''' </summary>
    Private Sub SaveWindowLayout()
        Dim fileToSave As String = ""
        Dim theSaveFileDialog As New SaveFileDialog
        With theSaveFileDialog
            .CheckFileExists = False
            .CheckPathExists = True
            .Title = My.Resources.Resource.MainForm_SaveWindowLayoutDialogTitle
            .Filter = "Multiple Image Resizer Window Layout (*.mirw)|*.mirw"
            .AddExtension = True
            .InitialDirectory = Helper.LastFolderForOpenedSavedWindowLayout
            If .ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
                .Dispose()
                Exit Sub
            End If
            Helper.LastFolderForOpenedSavedWindowLayout = Path.GetDirectoryName(.FileName)
            fileToSave = .FileName
        End With
        theSaveFileDialog.Dispose()
        ' Saving uses the same invariant culture as loading, so a file written here reads back in
        ' OpenWindowLayout regardless of the user's regional settings.
        Dim theCultureInfo As CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.InvariantCulture
        Me.uiDockManager.SaveAsBinary(fileToSave)
        System.Threading.Thread.CurrentThread.CurrentCulture = theCultureInfo
    End Sub

    ''' <summary>
    ''' Starts from an all-valid result and clears one flag for each panel whose
    ''' ControlSettingsValid is False. It also appends that panel's dock caption plus a CRLF to
    ''' ErrorOnTabsString. For example, if the resizing and text panels both fail, the string ends
    ''' up as their two captions separated by one CRLF once the trailing CRLF is trimmed below.
    ''' </summary>
    Private Function ImageSettingControlsSettingsValid(ByVal showInvalidSettingsErrorMessage As Boolean, ByVal suppressSaveTabError As Boolean) As ImageSettingControlsValid
        Dim returnValue As New ImageSettingControlsValid(True) ' Assume everything is valid is beginning
        If Me.uiProcessingOptionsControl.ControlSettingsValid = False Then
            returnValue.ProcessingSettingsValid = False
            returnValue.ErrorOnTabsString &= My.Resources.Resource.MainForm_DockManagerText_uiProcessingOptionsControl & vbCrLf
        End If
        If Me.uiResizingOptionsControl.ControlSettingsValid = False Then
            returnValue.ResizingSettingsValid = False
            returnValue.ErrorOnTabsString &= My.Resources.Resource.MainForm_DockManagerText_uiResizingOptionsControl & vbCrLf
        End If
        If Me.uiRotateAndFlipOptionsControl.ControlSettingsValid = False Then
            returnValue.RotateFlipSettingsValid = False
            returnValue.ErrorOnTabsString &= My.Resources.Resource.MainForm_DockManagerText_uiRotateAndFlipOptionsControl & vbCrLf
        End If
        If Me.uiBorderOptionsControl.ControlSettingsValid = False Then
            returnValue.BorderSettingsValid = False
            returnValue.ErrorOnTabsString &= My.Resources.Resource.MainForm_DockManagerText_uiBorderOptionsControl & vbCrLf
        End If
        If Me.uiCroppingOptionsControl.ControlSettingsValid = False Then
            returnValue.CroppingSettingsValid = False
            returnValue.ErrorOnTabsString &= My.Resources.Resource.MainForm_DockManagerText_uiCroppingOptionsControl & vbCrLf
        End If
        If Me.uiTextOptionsControl.ControlSettingsValid = False Then
            returnValue.TextSettingsValid = False
            returnValue.ErrorOnTabsString &= My.Resources.Resource.MainForm_DockManagerText_uiTextOptionsControl & vbCrLf
        End If
        If Me.uiImageOverlayOptionsControl.ControlSettingsValid = False Then
            returnValue.ImageOverlaySettingsValid = False
            returnValue.ErrorOnTabsString &= My.Resources.Resource.MainForm_DockManagerText_uiImageOverlayOptionsControl & vbCrLf
        End If

        ' When suppressed, SaveSettingsValid is forced to True and the save panel is not consulted
        ' at all. RefreshImagePreview uses this so a preview can render while output settings are
        ' still incomplete.
        If suppressSaveTabError Then
            returnValue.SaveSettingsValid = True
        Else
            If Me.uiSaveOptionsControl.ControlSettingsValid = False Then
                returnValue.SaveSettingsValid = False
                If suppressSaveTabError = False Then
                    returnValue.ErrorOnTabsString &= My.Resources.Resource.MainForm_DockManagerText_uiSaveOptionsControl & vbCrLf
                End If
            End If
        End If

        ' Trims only the final CRLF, two characters, so the list shown in the message box has no
        ' empty line at its end.
        If returnValue.ErrorOnTabsString.EndsWith(vbCrLf) Then
            returnValue.ErrorOnTabsString = returnValue.ErrorOnTabsString.Remove(returnValue.ErrorOnTabsString.Length - 2, 2)
        End If

        ' The message appears only when the overall result is invalid and the caller asked for it;
        ' the result is returned either way, so callers can act on individual flags.
        If returnValue.SettingsValid = False And showInvalidSettingsErrorMessage = True Then
            MessageBox.Show(Me, My.Resources.Resource.MainForm_ImageControlSettingsAreNotValid_Message & vbCrLf & vbCrLf & returnValue.ErrorOnTabsString, My.Resources.Resource.MainForm_ImageControlSettingsAreNotValid_Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        Return returnValue
    End Function

    ''' <summary>
    ''' Each option panel writes its own fields into one new Profile. The profile reflects whatever
    ''' the panels hold right now, valid or not, which is why the preview also receives the
    ''' validation result next to it.
    ''' </summary>
    Private Function CreateProfileFromImageSettingControls() As Profile
        Dim returnValue As New Profile
        uiResizingOptionsControl.SaveSettingsToProfile(returnValue)
        uiRotateAndFlipOptionsControl.SaveSettingsToProfile(returnValue)
        uiBorderOptionsControl.SaveSettingsToProfile(returnValue)
        uiCroppingOptionsControl.SaveSettingsToProfile(returnValue)
        uiTextOptionsControl.SaveSettingsToProfile(returnValue)
        uiImageOverlayOptionsControl.SaveSettingsToProfile(returnValue)
        uiSaveOptionsControl.SaveSettingsToProfile(returnValue)
        uiProcessingOptionsControl.SaveSettingsToProfile(returnValue)
        Return returnValue
    End Function

    Private Sub RefreshImagePreview(ByVal theImageFile As AcumenImageProcessor.ImageFile, ByVal refreshUnProcessedImage As Boolean)
        ' Validation runs silently and ignores the save panel, so the preview depends only on the
        ' settings that change the image itself.
        Dim theImageSettingControlsValid As ImageSettingControlsValid = ImageSettingControlsSettingsValid(False, True)

        ' The unprocessed view is reloaded only on request, for example after a language change.
        ' The processed view is always rebuilt, because any setting change alters its output.
        If refreshUnProcessedImage Then
            Me.uiUnProcessedViewImageControl.TheImageFile = theImageFile
            Me.uiUnProcessedViewImageControl.UpdateControl()
        End If

        Me.uiProcessedViewImageControl.TheImageFile = theImageFile
        ' A fresh profile is built on every refresh rather than kept, so the preview always
        ' matches the panels' current values.
        Me.uiProcessedViewImageControl.TheProfile = CreateProfileFromImageSettingControls()
        Me.uiProcessedViewImageControl.SettingControlsValid = theImageSettingControlsValid
        Me.uiProcessedViewImageControl.UpdateControl()
    End Sub

    ''' <summary>
    ''' HelpNamespace is the help file path, and each control gets a page name as its topic keyword.
    ''' ProcessCmdKey reads these keywords back to decide what F1 opens.
    ''' </summary>
    Private Sub ConfigureHelp()
        Me.uiHelpProvider.HelpNamespace = Helper.GetHelpFilePath

        ' The form itself gets the index page, which also serves as the fallback when the focused
        ' control has no topic of its own.
        ConfigureHelpForControl(Me, "index.html")
        ConfigureHelpForControl(Me.uiSelectImagesControl, "pnlselect.html")
        ConfigureHelpForControl(Me.uiResizingOptionsControl, "pnlresize.html")
        ConfigureHelpForControl(Me.uiRotateAndFlipOptionsControl, "pnlrotate.html")
        ConfigureHelpForControl(Me.uiBorderOptionsControl, "pnlborder.html")
        ConfigureHelpForControl(Me.uiCroppingOptionsControl, "pnlcrop.html")
        ConfigureHelpForControl(Me.uiTextOptionsControl, "pnltext.html")
        ConfigureHelpForControl(Me.uiImageOverlayOptionsControl, "pnlimageoverlay.html")
        ConfigureHelpForControl(Me.uiSaveOptionsControl, "pnlsave.html")
        ConfigureHelpForControl(Me.uiGoControl, "pnlgo.html")
        ConfigureHelpForControl(Me.uiProcessingOptionsControl, "pnlprocess.html")
        ConfigureHelpForControl(Me.uiImageFilesControl, "lvwfiles.html")
        ConfigureHelpForControl(Me.uiProcessedViewImageControl, "pnlpreview.html")
        ConfigureHelpForControl(Me.uiUnProcessedViewImageControl, "pnlview.html")
    End Sub

    Private Sub ConfigureHelpForControl(ByVal ctl As Control, ByVal url As String)
        ' The Topic navigator makes the keyword the page to open inside the help namespace.
        Me.uiHelpProvider.SetHelpNavigator(ctl, HelpNavigator.Topic)
        Me.uiHelpProvider.SetHelpKeyword(ctl, url)
    End Sub

    ''' <summary>
    ''' Mono's HelpProvider does not open help files, so F1 opens the help topic of the focused
    ''' control, or of the nearest parent that has one.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' Every key other than F1 goes to the base handling unchanged.
        If keyData <> Keys.F1 Then
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If
        ' The form's ActiveControl may be a panel or user control, so the loop descends through
        ' nested containers to the innermost focused control.
        Dim ctl As Control = Me.ActiveControl
        Do While TypeOf ctl Is ContainerControl AndAlso DirectCast(ctl, ContainerControl).ActiveControl IsNot Nothing
            ctl = DirectCast(ctl, ContainerControl).ActiveControl
        Loop
        ' Walks up through the parents until a control with a non-empty keyword is found. Because
        ' the form has its own keyword, the walk stops at the form at the latest.
        Do Until ctl Is Nothing OrElse Me.uiHelpProvider.GetHelpKeyword(ctl) <> ""
            ctl = ctl.Parent
        Loop
        ' Reached when the form had no active control at all, so the index topic opens.
        If ctl Is Nothing Then
            ctl = Me
        End If
        Help.ShowHelp(Me, Me.uiHelpProvider.HelpNamespace, Me.uiHelpProvider.GetHelpKeyword(ctl))
        ' Returning True marks F1 as handled so it is not processed any further.
        Return True
    End Function

    ''' <summary>
    ''' Unchecks every language button, then checks only the one chosen, so the menu behaves like a
    ''' radio group. _ignoreLanguageChange stays True from just before the unchecking until the end,
    ''' so any call that arrives while this method is changing Checked values returns at once.
    ''' </summary>
    Private Sub ChangeLanguage(ByVal tool As Infragistics.Win.UltraWinToolbars.ToolBase)
        If _ignoreLanguageChange Then Exit Sub
        Dim theStateButtonTool As Infragistics.Win.UltraWinToolbars.StateButtonTool = CType(tool, Infragistics.Win.UltraWinToolbars.StateButtonTool)

        ' Uncheck all tools
        _ignoreLanguageChange = True
        CType(Me.uiToolbarManager.Tools("uiLanguageEnglishTool"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = False
        CType(Me.uiToolbarManager.Tools("uiLanguageSpanishTool"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = False
        CType(Me.uiToolbarManager.Tools("uiLanguageDutchTool"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = False
        CType(Me.uiToolbarManager.Tools("uiLanguageDanishTool"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = False
        CType(Me.uiToolbarManager.Tools("uiLanguageFrenchTool"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = False
        CType(Me.uiToolbarManager.Tools("uiLanguagePortugueseTool"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = False
        CType(Me.uiToolbarManager.Tools("uiLanguageCzechTool"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = False
        CType(Me.uiToolbarManager.Tools("uiLanguageGalicianTool"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = False
        CType(Me.uiToolbarManager.Tools("uiLanguageGermanTool"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = False
        CType(Me.uiToolbarManager.Tools("uiLanguageItalianTool"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = False
        CType(Me.uiToolbarManager.Tools("uiLanguageHungarianTool"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = False
        CType(Me.uiToolbarManager.Tools("uiLanguageSwedishTool"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = False
        CType(Me.uiToolbarManager.Tools("uiLanguageBulgarianTool"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = False
        CType(Me.uiToolbarManager.Tools("uiLanguageGreekTool"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = False
        CType(Me.uiToolbarManager.Tools("uiLanguageCatalanTool"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = False
        CType(Me.uiToolbarManager.Tools("uiLanguagePolishTool"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = False
        CType(Me.uiToolbarManager.Tools("uiLanguageTurkishTool"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = False

        Dim cultureToSelect As String = ""
        ' Maps the tool key to a two-letter neutral culture name. For example, the Dutch tool
        ' gives "nl", and new CultureInfo("nl") becomes the UI culture, so resource lookups from
        ' then on return the Dutch strings.
        Select Case theStateButtonTool.Key
            Case "uiLanguageEnglishTool"
                cultureToSelect = "en"
            Case "uiLanguageSpanishTool"
                cultureToSelect = "es"
            Case "uiLanguageDutchTool"
                cultureToSelect = "nl"
            Case "uiLanguageDanishTool"
                cultureToSelect = "da"
            Case "uiLanguageFrenchTool"
                cultureToSelect = "fr"
            Case "uiLanguagePortugueseTool"
                cultureToSelect = "pt"
            Case "uiLanguageCzechTool"
                cultureToSelect = "cs"
            Case "uiLanguageGalicianTool"
                cultureToSelect = "gl"
            Case "uiLanguageGermanTool"
                cultureToSelect = "de"
            Case "uiLanguageItalianTool"
                cultureToSelect = "it"
            Case "uiLanguageHungarianTool"
                cultureToSelect = "hu"
            Case "uiLanguageSwedishTool"
                cultureToSelect = "sv"
            Case "uiLanguageBulgarianTool"
                cultureToSelect = "bg"
            Case "uiLanguageGreekTool"
                cultureToSelect = "el"
            Case "uiLanguageCatalanTool"
                cultureToSelect = "ca"
            Case "uiLanguagePolishTool"
                cultureToSelect = "pl"
            Case "uiLanguageTurkishTool"
                cultureToSelect = "tr"
        End Select

        Dim theCultureInfo As CultureInfo = New CultureInfo(cultureToSelect)
        ' Only the UI culture changes, so number and date formatting still follow CurrentCulture
        ' as before.
        System.Threading.Thread.CurrentThread.CurrentUICulture = theCultureInfo

        ' The form is re-resourced first and then each panel. The image file list is
        ' re-initialized rather than re-resourced.
        ResourceForm()

        Me.uiSelectImagesControl.ResourceControl()
        Me.uiResizingOptionsControl.ResourceControl()
        Me.uiRotateAndFlipOptionsControl.ResourceControl()
        Me.uiBorderOptionsControl.ResourceControl()
        Me.uiCroppingOptionsControl.ResourceControl()
        Me.uiTextOptionsControl.ResourceControl()
        Me.uiImageOverlayOptionsControl.ResourceControl()
        Me.uiSaveOptionsControl.ResourceControl()
        Me.uiGoControl.ResourceControl()
        Me.uiProcessingOptionsControl.ResourceControl()
        Me.uiImageFilesControl.InitializeControl()
        Me.uiProcessedViewImageControl.ResourceControl()
        Me.uiUnProcessedViewImageControl.ResourceControl()
        ' The Go actions and the preview are refreshed after the text changes. The unprocessed
        ' view is reloaded too, so both views show text in the new language.
        UpdateGoControlActions()
        RefreshImagePreview(Me.uiImageFilesControl.GetSelectedImageFile, True)

        ' The chosen button is checked while the flag is still set, so this does not start another
        ' language change. Its key is stored in the configuration settings before the flag is
        ' cleared.
        theStateButtonTool.Checked = True
        Helper.ConfigurationSettings.SelectedLanguageToolKey = theStateButtonTool.Key
        _ignoreLanguageChange = False
    End Sub

#Region "Docking Persisting"
    ''' <summary>
    ''' Writes the layout to a file in the assembly's user isolated storage, replacing any existing
    ''' file of that name because of FileMode.Create. It returns False, with the culture restored,
    ''' only when opening the stream throws an IOException, and True once SaveAsBinary completes.
    ''' </summary>
    Private Function SaveDockManagerToIsolatedStorage(ByVal fileName As String) As Boolean
        'Create a file in Isolated Storage to hold the Docking Data.
        'For Application specific settings  which need to be maintained
        'across various versions of the application we use "User" Isolated Storage
        Dim theCultureInfo As CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.InvariantCulture
        Dim theStream As Stream
        Try
            Dim isf As IsolatedStorageFile = IsolatedStorageFile.GetUserStoreForAssembly()
            theStream = New IsolatedStorageFileStream(fileName, FileMode.Create, FileAccess.Write, isf)
        Catch ex As IOException
            ' Cannot save settings to Store
            System.Threading.Thread.CurrentThread.CurrentCulture = theCultureInfo
            Return False
        End Try
        Dim retVal As Boolean = False
        Try
            ' Save the Docking manager settings
            Me.uiDockManager.SaveAsBinary(theStream)
            retVal = True
        Finally
            ' The stream is flushed and closed even when SaveAsBinary throws, so the isolated
            ' storage file is not left open.
            If theStream IsNot Nothing Then
                theStream.Flush()
                theStream.Close()
            End If
        End Try
        System.Threading.Thread.CurrentThread.CurrentCulture = theCultureInfo
        Return retVal
    End Function

    ''' <summary>
    ''' Mirrors SaveDockManagerToIsolatedStorage. With FileMode.Open, a file that was never saved
    ''' raises an IOException subtype, so the method returns False with the culture restored and the
    ''' current layout unchanged.
    ''' </summary>
    Private Function LoadDockManagerFromIsolatedStorage(ByVal fileName As String) As Boolean
        'Open the file in Isolated Storage to read the Docking Data.
        'For Application specific settings  which need to be maintained
        'across various versions of the application we use "User" Isolated Storage
        Dim theCultureInfo As CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.InvariantCulture
        Dim theStream As Stream
        Try
            Dim isf As IsolatedStorageFile = IsolatedStorageFile.GetUserStoreForAssembly()
            theStream = New IsolatedStorageFileStream(fileName, FileMode.Open, FileAccess.Read, isf)
        Catch ex As IOException
            'Cannot Load Settings From Store
            System.Threading.Thread.CurrentThread.CurrentCulture = theCultureInfo
            Return False
        End Try
        Dim retVal As Boolean = False
        Try
            ' Restore the Docking manager settings
            Me.uiDockManager.LoadFromBinary(theStream)
            retVal = True
        Finally
            If theStream IsNot Nothing Then
                theStream.Flush()
                theStream.Close()
            End If
            ' Here the culture is restored inside Finally, so it is put back even when
            ' LoadFromBinary throws on a damaged file.
            System.Threading.Thread.CurrentThread.CurrentCulture = theCultureInfo
        End Try
        Return retVal
    End Function

    ' New 20061226
    Private Function SaveProfileToIsolatedStorage(ByVal fileName As String) As Boolean
        ' The profile is built from the panels as they stand, with no validation, and the result
        ' of Profile.SaveProfile is returned directly as this method's result.
        Dim theProfile As Profile = CreateProfileFromImageSettingControls()

        Return Profile.SaveProfile(fileName, True, theProfile)

    End Function
#End Region ' Docking Persisting


#End Region ' Methods

End Class
