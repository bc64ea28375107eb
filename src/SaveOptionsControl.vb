' Provides a settings panel for how processed images are saved: file type, TIFF compression, JPEG
' quality, resolution, interpolation, renaming, output folder and overwrite options.
' InitializeControl translates captions and fills the file-type list, LoadSettingsFromProfile
' copies a profile's Save section into the controls, and SaveSettingsToProfile copies them back.
' Radio buttons and checkboxes enable or disable the inputs that depend on them. Enablement
' changes, text edits and Validating events re-run validation into one shared ErrorProvider, and
' ControlSettingsValid judges validity only by whether that provider holds a message for the DPI
' box or the subfolder box.
Imports System.ComponentModel
Imports DalvoRix.ProfileSettings
Imports System.Globalization

''' <summary>
''' Settings panel for the save options, implementing IImageSettingControl so a host can initialise
''' it, load and save a Profile, and ask whether its inputs are valid.
''' </summary>
Friend Class SaveOptionsControl
    Implements IImageSettingControl

    ''' <summary>
    ''' Ordinals must match the TIFF combobox rows set in ResourceControl (0 is LZW, 1 is none),
    ''' because the selected index is cast straight to this enum and back.
    ''' </summary>
    Enum TiffCompressionLevelMethod
        Lzw
        NoCompression
    End Enum

    Enum ResolutionMethod
        MaintainOriginal
        ManuallySet
    End Enum

    ''' <summary>
    ''' Ordinals 0 to 6 line up with the interpolation combobox rows written in ResourceControl, so
    ''' reordering either side changes what a saved profile means.
    ''' </summary>
    Enum InterpolationMethod
        Bicubic
        BicubicHighQuality
        Bilinear
        BilinearHighQuality
        HighQuality
        LowQuality
        NearestNeighbor
    End Enum

    ''' <summary>
    ''' Compared against the profile's stored output-folder method when loading, and written back
    ''' according to which output radio button is checked.
    ''' </summary>
    Enum OuputFolderMethod
        Folder
        SubFolder
    End Enum


    Private Sub SaveOptionsControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub uiRenamingAddPrefixCheckbox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiRenamingAddPrefixCheckbox.CheckedChanged
        ' A cleared checkbox disables the prefix box, but its text is kept and still saved to the
        ' profile.
        uiRenamingPrefixTextbox.Enabled = uiRenamingAddPrefixCheckbox.Checked
    End Sub

   
    ''' <summary>
    ''' Keeps the suffix textbox usable only while suffix renaming is ticked.
    ''' </summary>
    Private Sub uiRenamingAddSuffixCheckbox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiRenamingAddSuffixCheckbox.CheckedChanged
        uiRenamingSuffixTextbox.Enabled = uiRenamingAddSuffixCheckbox.Checked
    End Sub

    ''' <summary>
    ''' When the user selects one of the resolution radio buttons, either enable or disable the manual DPI textbox.
    ''' </summary>
    ''' <param name="sender">
    ''' Sender.
    ''' </param>
    ''' <param name="e">
    ''' E.
    ''' </param>
    Private Sub uiResolutionRadioButtons_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uiResolutionManuallySetResolutionRadioButton.CheckedChanged, uiResolutionMaintainOriginalRadioButton.CheckedChanged
        ' Both resolution radio buttons share this handler, so the sender decides which one fired.
        Dim theSenderRadioButton As RadioButton
        theSenderRadioButton = CType(sender, RadioButton)

        ' Unchecking also raises CheckedChanged; acting only on the newly checked button avoids
        ' reacting twice per switch.
        If theSenderRadioButton.Checked = True Then
            ' Which radio button was checked?
            Select Case theSenderRadioButton.Name
                ' Matches on the control's Name string, so renaming a radio button in the designer
                ' silently stops this branch from running.
                Case "uiResolutionMaintainOriginalRadioButton"
                    ' Disabling the DPI box raises its EnabledChanged event, which re-runs numeric
                    ' validation for it.
                    uiResolutionDpiTextbox.Enabled = False
                    uiResolutionDpiLabel.Enabled = False
                Case "uiResolutionManuallySetResolutionRadioButton"
                    uiResolutionDpiTextbox.Enabled = True
                    uiResolutionDpiLabel.Enabled = True
            End Select
        End If
    End Sub

   
    ''' <summary>
    ''' Swaps which output-location input is active. Disabling the subfolder textbox fires its
    ''' EnabledChanged handler, which clears its error so it no longer blocks ControlSettingsValid.
    ''' </summary>
    Private Sub uiProcessedImageOutputRadioButtons_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiProcessedImageOutputSubFolderRadioButton.CheckedChanged, uiProcessedImageOutputFolderRadioButton.CheckedChanged
        Dim theSenderRadioButton As RadioButton
        theSenderRadioButton = CType(sender, RadioButton)

        If theSenderRadioButton.Checked = True Then
            ' Which radio button was checked?
            Select Case theSenderRadioButton.Name
                Case "uiProcessedImageOutputSubFolderRadioButton"
                    ' The folder textbox is only greyed by colour, not disabled; it keeps its text
                    ' and is still saved.
                    uiProcessedImageOutputFolderTextbox.BackColor = SystemColors.Control
                    uiProcessedImageOutputFolderBrowseButton.Enabled = False
                    uiProcessedImageOutputSubFolderTextbox.Enabled = True
                Case "uiProcessedImageOutputFolderRadioButton"
                    uiProcessedImageOutputFolderTextbox.BackColor = Color.White
                    uiProcessedImageOutputFolderBrowseButton.Enabled = True
                    uiProcessedImageOutputSubFolderTextbox.Enabled = False
            End Select
        End If
    End Sub

    Private Sub uiJpegQualityTrackbar_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiJpegQualityTrackbar.ValueChanged
        ' For example a trackbar value of 85 shows as "85%".
        uiJpegQualityPercentageLabel.Text = uiJpegQualityTrackbar.Value.ToString(CultureInfo.CurrentCulture) & "%"
    End Sub

#Region "Number Textboxes"

    ''' <summary>
    ''' Rejects a keystroke unless it is a numeral or a control character, so Backspace and Ctrl+C
    ''' or Ctrl+V keystrokes still pass through.
    ''' </summary>
    Private Sub NumberTextboxes_KeyPress(ByVal sender As Object, ByVal e As Windows.Forms.KeyPressEventArgs) Handles uiResolutionDpiTextbox.KeyPress
        ' Ensure the only the following characters can be entered:
        ' number, control (BackSpace, Delete, Copy/Paste etc.)
        If Char.IsNumber(e.KeyChar) = False AndAlso Char.IsControl(e.KeyChar) = False Then
            ' Do not let the character through.
            e.Handled = True
        End If
    End Sub

    Private Sub NumberTextboxes_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles uiResolutionDpiTextbox.Validating
        ' Validating, TextChanged and EnabledChanged all pass the same shared error provider,
        ' which ControlSettingsValid later reads, so its state follows every edit and enable
        ' toggle.
        Helper.ValidateNumericTextBox(CType(sender, TextBox), uiErrorProvider, True)
    End Sub

    Private Sub NumberTextboxes_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uiResolutionDpiTextbox.TextChanged
        Helper.ValidateNumericTextBox(CType(sender, TextBox), uiErrorProvider, True)
    End Sub

    Private Sub NumberTextboxes_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uiResolutionDpiTextbox.EnabledChanged
        Helper.ValidateNumericTextBox(CType(sender, TextBox), uiErrorProvider, True)
    End Sub

#End Region

#Region "Validation Subs"

    ''' <summary>
    ''' Re-validating on enable changes clears the error when the box is disabled and restores it
    ''' when the box becomes active again with bad text.
    ''' </summary>
    Private Sub uiProcessedImageOutputSubFolderTextbox_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uiProcessedImageOutputSubFolderTextbox.EnabledChanged
        ValidateOutputSubFolderTextBox(CType(sender, TextBox), uiErrorProvider)
    End Sub

    ''' <summary>
    ''' Validates on every keystroke so the error icon and ControlSettingsValid reflect the current
    ''' text without waiting for focus to leave.
    ''' </summary>
    Private Sub uiProcessedImageOutputSubFolderTextbox_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uiProcessedImageOutputSubFolderTextbox.TextChanged
        ValidateOutputSubFolderTextBox(CType(sender, TextBox), uiErrorProvider)
    End Sub

    Private Sub uiProcessedImageOutputSubFolderTextbox_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles uiProcessedImageOutputSubFolderTextbox.Validating
        ValidateOutputSubFolderTextBox(CType(sender, TextBox), uiErrorProvider)
    End Sub

#End Region

    Private Sub uiProcessedImageOutputFolderBrowseButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiProcessedImageOutputFolderBrowseButton.Click
        ' The dialog is created per click and disposed after it closes, whatever the result.
        Dim theBrowseDialog As New FolderBrowserDialog
        With theBrowseDialog
            .ShowNewFolderButton = True
            .Description = My.Resources.Resource.SaveOptionsControl_BrowseProcessedImagesFolder

            ' Starts the dialog at the current folder only when one is typed; otherwise the
            ' dialog's default start is used.
            If uiProcessedImageOutputFolderTextbox.Text <> "" Then
                .SelectedPath = uiProcessedImageOutputFolderTextbox.Text
            End If

            If .ShowDialog(Me) = DialogResult.OK Then
                Dim theSelectedPath As String
                theSelectedPath = .SelectedPath
                ' Guarantees a trailing backslash, for example "C:\Images" becomes "C:\Images\",
                ' while a root such as "C:\" is left unchanged.
                If Not theSelectedPath.EndsWith("\") Then
                    theSelectedPath &= "\"
                End If

                uiProcessedImageOutputFolderTextbox.Text = theSelectedPath
            End If
            .Dispose()
        End With
    End Sub

#Region "IImageSettingControl Members"

    ''' <summary>
    ''' Must run before LoadSettingsFromProfile, because loading selects combobox indexes that only
    ''' exist once this has filled the lists.
    ''' </summary>
    Public Sub InitializeControl() Implements IImageSettingControl.InitializeControl
        ' Resource/Translate the control
        ResourceControl()

        ' Select the first item in each combobox.
        If uiProcessedImageFileTypeCombobox.Items.Count > 0 Then
            ' This runs before any file types are added below, so the selection is made again
            ' after the list is filled.
            uiProcessedImageFileTypeCombobox.SelectedIndex = 0
        End If

        If uiTiffCompressionLevelCombobox.Items.Count > 0 Then
            uiTiffCompressionLevelCombobox.SelectedIndex = 0
        End If

        If uiInterpolationMethodCombobox.Items.Count > 0 Then
            uiInterpolationMethodCombobox.SelectedIndex = 0
        End If

        ' Assign a default path to the output folder textbox.
        uiProcessedImageOutputFolderTextbox.Text = Helper.GetSpecialFolder(Helper.SpecialFolder.MyDocuments)

        ' Display all the valid image save file types.
        Dim theFormat As AcumenImageProcessor.ImageFormat
        Dim theExtension As String
        Dim theImageFileSaveTypeString As String

        ' Each saveable format adds one row per extension, so a saved
        ' SaveProcessedImageFileTypeSelectedIndex refers to a position in this order and shifts if
        ' the supported formats change.
        For Each theFormat In AcumenImageProcessor.ImageProcessor.SupportedImageFormats
            ' Only process a file type if the program can save in that file type.
            If theFormat.CanSave = True Then
                For Each theExtension In theFormat.ValidExtensions
                    ' For example a format described as "JPEG" with extension ".jpg" produces the
                    ' row "JPEG (*.jpg)".
                    theImageFileSaveTypeString = theFormat.Description & " (*" & theExtension & ")"
                    uiProcessedImageFileTypeCombobox.Items.Add(theImageFileSaveTypeString)
                Next
            End If
        Next

        ' Selects the first saveable type so the list never starts with no selection after
        ' filling.
        If uiProcessedImageFileTypeCombobox.Items.Count > 0 Then
            uiProcessedImageFileTypeCombobox.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Assigns translated text to every caption and overwrites combobox rows in place rather than
    ''' adding them.
    ''' </summary>
    Public Sub ResourceControl() Implements IImageSettingControl.ResourceControl
        uiSelectProcessedImageFileTypeGroupbox.Text = My.Resources.Resource.SaveOptionsControl_uiSelectProcessedImageFileTypeGroupbox
        uiSelectProcessedImageOutputFolderGroupbox.Text = My.Resources.Resource.SaveOptionsControl_uiSelectProcessedImageOutputFolderGroupbox
        uiProcessedImageOutputFolderBrowseButton.Text = My.Resources.Resource.SaveOptionsControl_uiProcessedImageOutputFolderBrowseButton
        uiSelectTiffCompressionLevelGroupbox.Text = My.Resources.Resource.SaveOptionsControl_uiSelectTiffCompressionLevelGroupbox
        uiSelectJpegQualityGroupbox.Text = My.Resources.Resource.SaveOptionsControl_uiSelectJpegQualityGroupbox
        uiMiscellaneousOptionsGroupbox.Text = My.Resources.Resource.SaveOptionsControl_uiMiscellaneousOptionsGroupbox
        uiRetainMetaInformationCheckbox.Text = My.Resources.Resource.SaveOptionsControl_uiRetainMetaInformationCheckbox
        uiSelectImageFileRenamingMethod.Text = My.Resources.Resource.SaveOptionsControl_uiSelectImageFileRenamingMethod
        uiRenamingAddPrefixCheckbox.Text = My.Resources.Resource.SaveOptionsControl_uiRenamingAddPrefixCheckbox
        uiRenamingAddSuffixCheckbox.Text = My.Resources.Resource.SaveOptionsControl_uiRenamingAddSuffixCheckbox
        uiSelectResolutionGroupbox.Text = My.Resources.Resource.SaveOptionsControl_uiSelectResolutionGroupbox
        uiResolutionMaintainOriginalRadioButton.Text = My.Resources.Resource.SaveOptionsControl_uiResolutionMaintainOriginalRadioButton
        uiResolutionManuallySetResolutionRadioButton.Text = My.Resources.Resource.SaveOptionsControl_uiResolutionManuallySetResolutionRadioButton
        uiResolutionDpiLabel.Text = My.Resources.Resource.SaveOptionsControl_uiResolutionDpiLabel
        uiResizingInterpolationMethodGroupbox.Text = My.Resources.Resource.SaveOptionsControl_uiResizingInterpolationMethodGroupbox
        uiProcessedImageOutputFolderRadioButton.Text = My.Resources.Resource.SaveOptionsControl_uiProcessedImageOutputFolderRadioButton
        uiProcessedImageOutputSubFolderRadioButton.Text = My.Resources.Resource.SaveOptionsControl_uiProcessedImageOutputSubFolderRadioButton
        uiSaveFileReplaceWarningCheckBox.Text = My.Resources.Resource.SaveOptionsControl_uiSaveFileReplaceWarningCheckBox
        uiSaveRecreateFolderStructureCheckBox.Text = My.Resources.Resource.SaveOptionsControl_uiRecreateOriginalFolderStructureCheckbox

        ' Writing Items(n) needs the row to exist already: the TIFF list must hold at least two
        ' rows and the interpolation list seven, otherwise an ArgumentOutOfRangeException is
        ' thrown.
        uiTiffCompressionLevelCombobox.Items(0) = My.Resources.Resource.SaveOptionsControl_TiffCompression_LZW
        uiTiffCompressionLevelCombobox.Items(1) = My.Resources.Resource.SaveOptionsControl_TiffCompression_None

        uiInterpolationMethodCombobox.Items(0) = My.Resources.Resource.SaveOptionsControl_InterpolationMethod_Bicubic
        uiInterpolationMethodCombobox.Items(1) = My.Resources.Resource.SaveOptionsControl_InterpolationMethod_BicubicHighQuality
        uiInterpolationMethodCombobox.Items(2) = My.Resources.Resource.SaveOptionsControl_InterpolationMethod_Bilinear
        uiInterpolationMethodCombobox.Items(3) = My.Resources.Resource.SaveOptionsControl_InterpolationMethod_BilinearHighQuality
        uiInterpolationMethodCombobox.Items(4) = My.Resources.Resource.SaveOptionsControl_InterpolationMethod_HighQuality
        uiInterpolationMethodCombobox.Items(5) = My.Resources.Resource.SaveOptionsControl_InterpolationMethod_LowQuality
        uiInterpolationMethodCombobox.Items(6) = My.Resources.Resource.SaveOptionsControl_InterpolationMethod_NearestNeighbor
    End Sub

    ''' <summary>
    ''' A null profile is rejected before any control is touched, so a failure leaves the panel
    ''' unchanged.
    ''' </summary>
    Public Sub LoadSettingsFromProfile(ByVal theProfile As Profile) Implements IImageSettingControl.LoadSettingsFromProfile
        If theProfile Is Nothing Then
            Throw New ArgumentNullException("theProfile")
        End If

        With theProfile.Save
            ' Assigning SelectedIndex or TrackBar.Value outside the list or trackbar range throws
            ' ArgumentOutOfRangeException, so stored indexes must match the current lists.
            uiProcessedImageFileTypeCombobox.SelectedIndex = .SaveProcessedImageFileTypeSelectedIndex
            uiTiffCompressionLevelCombobox.SelectedIndex = Convert.ToInt32(.SaveTiffCompressionLevel)
            uiJpegQualityTrackbar.Value = .SaveJpegQuality
            uiRetainMetaInformationCheckbox.Checked = .SaveRetainMetaInformation
            uiInterpolationMethodCombobox.SelectedIndex = Convert.ToInt32(.SaveInterpolationMethod)
            ' Setting these checkboxes fires their CheckedChanged handlers, which enable or
            ' disable the prefix and suffix boxes to match.
            uiRenamingAddPrefixCheckbox.Checked = .SaveImageFileRenamingAddPrefix
            uiRenamingAddSuffixCheckbox.Checked = .SaveImageFileRenamingAddSuffix
            uiRenamingPrefixTextbox.Text = .SaveImageFileRenamingPrefix
            uiRenamingSuffixTextbox.Text = .SaveImageFileRenamingSuffix

            ' An unmatched stored value selects neither case, so the radio buttons keep their
            ' earlier state.
            Select Case .SaveResolutionMethod
                Case ResolutionMethod.MaintainOriginal
                    uiResolutionMaintainOriginalRadioButton.Checked = True
                Case ResolutionMethod.ManuallySet
                    uiResolutionManuallySetResolutionRadioButton.Checked = True
            End Select

            ' A negative stored resolution, which SaveSettingsToProfile writes as -1 when the box
            ' held no whole number, reloads as an empty box; for example 300 reloads as "300".
            If .SaveResolution >= 0 Then
                uiResolutionDpiTextbox.Text = .SaveResolution.ToString(CultureInfo.CurrentCulture)
            Else
                uiResolutionDpiTextbox.Text = ""
            End If

            ' Checking a radio button runs its CheckedChanged handler, which sets up the folder
            ' and subfolder inputs before their text is filled in below.
            Select Case .SaveOutputFolderMethod
                Case OuputFolderMethod.Folder
                    uiProcessedImageOutputFolderRadioButton.Checked = True
                Case OuputFolderMethod.SubFolder
                    uiProcessedImageOutputSubFolderRadioButton.Checked = True
            End Select

            ' Assigning these texts fires TextChanged and so validates the subfolder name straight
            ' away.
            uiProcessedImageOutputFolderTextbox.Text = .SaveOutputFolder
            uiProcessedImageOutputSubFolderTextbox.Text = .SaveOutputSubFolder
            uiSaveFileReplaceWarningCheckBox.Checked = .SaveFileReplaceWarning
            uiSaveRecreateFolderStructureCheckBox.Checked = .SaveRecreateFolderStructure

        End With

        ' Validate our child controls.
        ValidateAllChildControls()
    End Sub

    ''' <summary>
    ''' Save the user's settings to the selected profile.
    ''' </summary>
    ''' <param name="theProfile"></param>
    ''' <remarks></remarks>
    Public Sub SaveSettingsToProfile(ByVal theProfile As Profile) Implements IImageSettingControl.SaveSettingsToProfile
        ' A null profile raises ArgumentNullException before any profile field is written.
        If theProfile Is Nothing Then
            Throw New ArgumentNullException("theProfile")
        End If

        With theProfile.Save
            ' Save options.
            .SaveProcessedImageFileTypeSelectedIndex = uiProcessedImageFileTypeCombobox.SelectedIndex
            ' The index is cast directly to the enum, relying on the combobox row order matching
            ' the enum order.
            .SaveTiffCompressionLevel = CType(uiTiffCompressionLevelCombobox.SelectedIndex, TiffCompressionLevelMethod)
            .SaveJpegQuality = uiJpegQualityTrackbar.Value
            .SaveRetainMetaInformation = uiRetainMetaInformationCheckbox.Checked
            .SaveInterpolationMethod = CType(uiInterpolationMethodCombobox.SelectedIndex, InterpolationMethod)
            .SaveImageFileRenamingAddPrefix = uiRenamingAddPrefixCheckbox.Checked
            .SaveImageFileRenamingAddSuffix = uiRenamingAddSuffixCheckbox.Checked
            .SaveImageFileRenamingPrefix = uiRenamingPrefixTextbox.Text
            .SaveImageFileRenamingSuffix = uiRenamingSuffixTextbox.Text
            ' Two separate checks rather than If/Else: if neither button is checked, the profile
            ' keeps its previous resolution method.
            If uiResolutionMaintainOriginalRadioButton.Checked = True Then
                .SaveResolutionMethod = ResolutionMethod.MaintainOriginal
            End If
            If uiResolutionManuallySetResolutionRadioButton.Checked = True Then
                .SaveResolutionMethod = ResolutionMethod.ManuallySet
            End If

            ' Only save the DPI if the box holds a whole number; otherwise -1 is stored.
            If Integer.TryParse(uiResolutionDpiTextbox.Text, NumberStyles.Integer, CultureInfo.InvariantCulture, Nothing) Then
                ' TryParse has checked that the text is a whole Int32. MaxLength 4 limits typed
                ' or pasted input to 9999.
                .SaveResolution = Convert.ToInt32(uiResolutionDpiTextbox.Text, CultureInfo.InvariantCulture)
            Else
                ' -1 marks that no usable DPI was entered; LoadSettingsFromProfile shows any
                ' negative value as an empty box.
                .SaveResolution = -1
            End If

            ' Which ouput folder method should be saved?
            If uiProcessedImageOutputFolderRadioButton.Checked = True Then
                ' As with resolution, the method is left as it was in the profile when neither
                ' output radio button is checked.
                .SaveOutputFolderMethod = OuputFolderMethod.Folder
            End If
            If uiProcessedImageOutputSubFolderRadioButton.Checked = True Then
                .SaveOutputFolderMethod = OuputFolderMethod.SubFolder
            End If

            ' Both folder texts are always saved, whichever method is active, so switching methods
            ' later restores the other path.
            .SaveOutputFolder = uiProcessedImageOutputFolderTextbox.Text
            .SaveOutputSubFolder = uiProcessedImageOutputSubFolderTextbox.Text
            .SaveFileReplaceWarning = uiSaveFileReplaceWarningCheckBox.Checked
            .SaveRecreateFolderStructure = uiSaveRecreateFolderStructureCheckBox.Checked

        End With
    End Sub

    ''' <summary>
    ''' Validate all the user selected option settings and return whether they are valid.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ControlSettingsValid() As Boolean Implements IImageSettingControl.ControlSettingsValid
        ' Check that the resolution DPI is correct.
        If uiErrorProvider.GetError(uiResolutionDpiTextbox) <> "" Then
            ' A non-empty message means the last validation of the DPI box failed; a disabled or
            ' valid box carries an empty message here.
            Return False
        End If

        If uiErrorProvider.GetError(uiProcessedImageOutputSubFolderTextbox) <> "" Then
            ' The subfolder check clears its message whenever that box is disabled, so a bad
            ' subfolder name only blocks saving while the subfolder option is chosen.
            Return False
        End If

        ' Only these two error messages are consulted; other inputs such as the prefix, suffix and
        ' output folder are never checked here.
        Return True
    End Function

    ''' <summary>
    ''' Event raised when the user has changed the save options.
    ''' </summary>
    ''' <remarks></remarks>
    Public Event SettingsChanged As EventHandler(Of EventArgs) Implements IImageSettingControl.SettingsChanged

    ''' <summary>
    ''' Validate the output sub folder textbox
    ''' </summary>
    ''' <param name="theTextBox"></param>
    ''' <param name="theErrorProvider"></param>
    ''' <remarks></remarks>
    Private Shared Sub ValidateOutputSubFolderTextBox(ByVal theTextBox As Windows.Forms.TextBox, ByVal theErrorProvider As ErrorProvider)
        ' A missing textbox or error provider makes the check a no-op instead of throwing.
        If theTextBox Is Nothing Then
            Exit Sub
        End If
        If theErrorProvider Is Nothing Then
            Exit Sub
        End If

        ' A disabled box is not in use, so any earlier error is cleared before returning.
        If theTextBox.Enabled = False Then
            theErrorProvider.SetError(theTextBox, "")
            Exit Sub
        End If

        ' check if the subfolder name is not empty
        If theTextBox.Text.Trim() = "" Then
            theErrorProvider.SetError(theTextBox, My.Resources.Resource.SaveOptionsControl_OutputSubFolder_ErrorProvider_Message_EnterSubFolderName)
            Exit Sub
        End If
        ' check the subfolder name does not contains invalid filename characters
        For Each c As Char In IO.Path.GetInvalidFileNameChars()
            If theTextBox.Text.IndexOf(c) >= 0 Then
                theErrorProvider.SetError(theTextBox, My.Resources.Resource.SaveOptionsControl_OutputSubFolder_ErrorProvider_Message_EnterValidSubFolderName)
                Exit Sub
            End If
        Next
        ' check the subfolder name does not contains invalid path characters
        For Each c As Char In IO.Path.GetInvalidPathChars()
            If theTextBox.Text.IndexOf(c) >= 0 Then
                theErrorProvider.SetError(theTextBox, My.Resources.Resource.SaveOptionsControl_OutputSubFolder_ErrorProvider_Message_EnterValidSubFolderName)
                Exit Sub
            End If
        Next

        ' No errors detected, clear message
        theErrorProvider.SetError(theTextBox, "")
    End Sub

#End Region

    ''' <summary>
    ''' Validate all the child controls.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ValidateAllChildControls()
        ' Run at the end of loading so both error messages match the loaded values, even when
        ' setting a text or enabled state raised no change event because the value was unchanged.
        Helper.ValidateNumericTextBox(uiResolutionDpiTextbox, uiErrorProvider, True)
        ValidateOutputSubFolderTextBox(uiProcessedImageOutputSubFolderTextbox, uiErrorProvider)
    End Sub

End Class
