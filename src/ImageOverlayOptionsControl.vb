' Presents the settings for laying one image over another: the overlay file, how its transparency
' is decided, and whether it is placed at X and Y coordinates or at one of nine anchor points plus
' an offset. LoadSettingsFromProfile copies a profile's ImageOverlay values into the controls.
' User edits then pass through the event handlers, which enable or disable dependent inputs and
' re-run validation. SaveSettingsToProfile copies the controls back into the profile.
' uiErrorProvider is the shared state: validation writes an error text per box, and
' ControlSettingsValid reads only those texts.
Imports System.ComponentModel

''' <summary>
''' Implements IImageSettingControl, so a host drives it through InitializeControl,
''' LoadSettingsFromProfile, SaveSettingsToProfile and ControlSettingsValid, and listens to
''' SettingsChanged.
''' </summary>
Friend Class ImageOverlayOptionsControl
    Implements IImageSettingControl

    ''' <summary>
    ''' The profile's ImageOverlayPositioning is read and written as this enum. XAndYCoordinates is
    ''' 0 and PositionWithOffset is 1 by default numbering, so reordering the members changes the
    ''' numbers behind each choice.
    ''' </summary>
    Enum ImageOverlayPositioningMethod
        XAndYCoordinates
        PositionWithOffset
    End Enum

#Region "Events"

    ''' <summary>
    ''' Raised after a radio selection, a text edit in any of the five boxes, a browsed file or a
    ''' picked color. It carries no detail, so listeners learn what changed only by reading the
    ''' control again.
    ''' </summary>
    Public Event SettingsChanged As System.EventHandler(Of System.EventArgs) Implements IImageSettingControl.SettingsChanged

#End Region

#Region "Form Load"

    Private Sub ImageOverlayOptionsControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Do nothing as of yet...
    End Sub

#End Region

#Region "RadioButton Checked Changed"

    ''' <summary>
    ''' Both method buttons share this handler. A switch fires CheckedChanged on the button losing
    ''' its check and on the one gaining it. The Checked test lets only the gaining button act, so
    ''' SettingsChanged is raised once per switch.
    ''' </summary>
    Private Sub uiOverlayPositionMethodRadiobuttons_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton.CheckedChanged, uiOverlayPositionMethodXAndYRadiobutton.CheckedChanged
        Dim theRadioButton As RadioButton = DirectCast(sender, RadioButton)
        If theRadioButton.Checked Then
            Select Case theRadioButton.Name
                Case "uiOverlayPositionMethodXAndYRadiobutton"
                    ' Changing Enabled on the four number boxes fires their EnabledChanged
                    ' handler, which re-runs their numeric check as a side effect of switching
                    ' methods.
                    uiOverlayPositionXAndYGroupbox.Enabled = True
                    uiOverlayPositionXAndYXCoordinateTextbox.Enabled = True
                    uiOverlayPositionXAndYYCoordinateTextbox.Enabled = True

                    uiOverlayPositionFixedOffsetGroupbox.Enabled = False
                    uiOverlayPositionFixedOffsetXOffsetTextbox.Enabled = False
                    uiOverlayPositionFixedOffsetYOffsetTextbox.Enabled = False
                Case "uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton"
                    uiOverlayPositionXAndYGroupbox.Enabled = False
                    uiOverlayPositionXAndYXCoordinateTextbox.Enabled = False
                    uiOverlayPositionXAndYYCoordinateTextbox.Enabled = False

                    ' The anchor keeps its say on the offset boxes: the middle column disables X
                    ' and the middle row disables Y.
                    uiOverlayPositionFixedOffsetGroupbox.Enabled = True
                    ' Example: with TopMiddle checked, X is disabled and Y is enabled; with
                    ' MiddleMiddle checked, both are disabled. This mirrors the table in
                    ' uiOverlayPositionFixedOffsetRadioButtons_CheckedChanged. That handler runs
                    ' only when the anchor itself changes, so switching back to this method has to
                    ' apply the rule again here.
                    uiOverlayPositionFixedOffsetXOffsetTextbox.Enabled = Not (uiOverlayPositionFixedOffsetTopMiddleRadioButton.Checked OrElse uiOverlayPositionFixedOffsetMiddleMiddleRadioButton.Checked OrElse uiOverlayPositionFixedOffsetBottomMiddleRadioButton.Checked)
                    uiOverlayPositionFixedOffsetYOffsetTextbox.Enabled = Not (uiOverlayPositionFixedOffsetMiddleLeftRadioButton.Checked OrElse uiOverlayPositionFixedOffsetMiddleMiddleRadioButton.Checked OrElse uiOverlayPositionFixedOffsetMiddleRightRadioButton.Checked)
            End Select
            ' Raised after the enable states are set, so listeners see the final layout.
            RaiseEvent SettingsChanged(Me, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Shared by both transparency buttons. The first statement also runs for the button losing its
    ''' check, so that event always leaves the color button disabled. The Select below sets the
    ''' color button only for the button gaining the check.
    ''' </summary>
    Private Sub uiOverlayTransparencyRadiobuttons_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiOverlayTransparencyAreasMatchingColorRadiobutton.CheckedChanged, uiOverlayTransparencyAlphaChannelRadiobutton.CheckedChanged
        'We disable the color picker because we will enable it
        ' later when a valid radio button is checked.
        uiOverlayTransparencyAreasMatchingColorChooseColorButton.Enabled = False

        Dim theRadioButton As RadioButton = DirectCast(sender, RadioButton)
        If theRadioButton.Checked Then
            Select Case theRadioButton.Name
                Case "uiOverlayTransparencyAreasMatchingColorRadiobutton"
                    uiOverlayTransparencyAreasMatchingColorChooseColorButton.Enabled = True
                Case "uiOverlayTransparencyAlphaChannelRadiobutton"
                    ' Alpha channel transparency needs no color. The label's color is still kept,
                    ' and SaveSettingsToProfile still saves it.
                    uiOverlayTransparencyAreasMatchingColorChooseColorButton.Enabled = False
            End Select
            RaiseEvent SettingsChanged(Me, New System.EventArgs())
        End If
    End Sub

#End Region

#Region "Textboxes Key Press, Validating, Enabled Changed, Text Change"

    ''' <summary>
    ''' Char.IsNumber accepts any Unicode numeric character, such as superscript digits, not only 0
    ''' to 9. The minus sign is rejected, so negative values cannot be typed. Control characters
    ''' pass, which keeps Backspace and Ctrl+V working, so pasted text can still contain anything.
    ''' </summary>
    Private Sub NumberTextboxes_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles uiOverlayPositionXAndYYCoordinateTextbox.KeyPress, uiOverlayPositionFixedOffsetYOffsetTextbox.KeyPress, uiOverlayPositionXAndYXCoordinateTextbox.KeyPress, uiOverlayPositionFixedOffsetXOffsetTextbox.KeyPress
        ' If the inputted character is a number or the control is pressed then handle the key press normally,
        ' Otherwise ignore it. 
        If Not (Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar)) Then
            ' Setting Handled stops the TextBox from inserting the character.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs the shared numeric check when focus leaves a box. e.Cancel is never set, so focus is
    ''' never held in a box with an error.
    ''' </summary>
    Private Sub NumberTextboxes_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uiOverlayPositionXAndYYCoordinateTextbox.Validating, uiOverlayPositionFixedOffsetYOffsetTextbox.Validating, uiOverlayPositionXAndYXCoordinateTextbox.Validating, uiOverlayPositionFixedOffsetXOffsetTextbox.Validating
        Helper.ValidateNumericTextBox(DirectCast(sender, TextBox), uiErrorProvider, False)
    End Sub

    ''' <summary>
    ''' Re-checks on every keystroke or paste so the error text follows the text, then notifies
    ''' listeners. LoadSettingsFromProfile also reaches this handler when it fills the boxes.
    ''' </summary>
    Private Sub NumberTextboxes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiOverlayPositionXAndYYCoordinateTextbox.TextChanged, uiOverlayPositionFixedOffsetYOffsetTextbox.TextChanged, uiOverlayPositionXAndYXCoordinateTextbox.TextChanged, uiOverlayPositionFixedOffsetXOffsetTextbox.TextChanged
        Helper.ValidateNumericTextBox(DirectCast(sender, TextBox), uiErrorProvider, False)
        RaiseEvent SettingsChanged(Me, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' A box can be enabled or disabled without its text changing, for example when the method or
    ''' anchor changes. The check is therefore run again here, because ControlSettingsValid reads
    ''' only the stored error texts.
    ''' </summary>
    Private Sub NumberTextboxes_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiOverlayPositionXAndYYCoordinateTextbox.EnabledChanged, uiOverlayPositionFixedOffsetYOffsetTextbox.EnabledChanged, uiOverlayPositionXAndYXCoordinateTextbox.EnabledChanged, uiOverlayPositionFixedOffsetXOffsetTextbox.EnabledChanged
        Helper.ValidateNumericTextBox(DirectCast(sender, TextBox), uiErrorProvider, False)
    End Sub

#Region "Image Overlay Text Box Validation"

    ''' <summary>
    ''' The file box is checked on enable changes, text changes and focus loss, all through
    ''' ValidateImageOverlayFileTextBox. WinForms also raises EnabledChanged on a child when its
    ''' parent's enabled state changes, so disabling the whole control clears this box's error.
    ''' </summary>
    Private Sub uiSelectOverlayImageFileTextbox_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiSelectOverlayImageFileTextbox.EnabledChanged
        Me.ValidateImageOverlayFileTextBox(DirectCast(sender, TextBox), Me.uiErrorProvider)
    End Sub

    Private Sub uiSelectOverlayImageFileTextbox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiSelectOverlayImageFileTextbox.TextChanged
        Me.ValidateImageOverlayFileTextBox(DirectCast(sender, TextBox), Me.uiErrorProvider)
        RaiseEvent SettingsChanged(Me, New System.EventArgs())
    End Sub

    Private Sub uiSelectOverlayImageFileTextbox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uiSelectOverlayImageFileTextbox.Validating
        Me.ValidateImageOverlayFileTextBox(DirectCast(sender, TextBox), Me.uiErrorProvider)
    End Sub

#End Region

#End Region

#Region "Select Overlay Image Page Buttons"

    ''' <summary>
    ''' Lets the user pick the overlay file. With CheckFileExists and CheckPathExists set, the
    ''' dialog refuses a name that does not exist, so on OK the chosen path existed at that moment.
    ''' </summary>
    Private Sub uiSelectOverlayImageFileBrowseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiSelectOverlayImageFileBrowseButton.Click
        ' Windows Form Dialog Box
        Dim theOpenFileDialog As New OpenFileDialog()
        ' Either a valid file or cancel can be selected so disable this option 
        theOpenFileDialog.CheckFileExists = True
        theOpenFileDialog.CheckPathExists = True
        ' Only select one file at a time
        theOpenFileDialog.Multiselect = False
        ' Set the title of the dialog box
        theOpenFileDialog.Title = My.Resources.Resource.ImageOverlayOptionsControl_OpenDialogAddOverlayImage
        ' Set what kinds of files to look for
        theOpenFileDialog.Filter = AcumenImageProcessor.ImageProcessor.SupportedImageFormats.CreateSupportedImageFormatOpenFilter(True)
        ' Start in the directory of the last addition
        theOpenFileDialog.InitialDirectory = Helper.LastFolderForAddImages
        ' A new file was selected
        If theOpenFileDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            ' Set add image textbox with text
            Me.uiSelectOverlayImageFileTextbox.Text = theOpenFileDialog.FileName
            ' Save last folder used for adding images
            Helper.LastFolderForAddImages = IO.Path.GetDirectoryName(theOpenFileDialog.FileName)
            ' Setting Text above already raises SettingsChanged through the TextChanged handler
            ' when the name differs. This raise also covers picking the same file again, where
            ' TextChanged does not fire.
            RaiseEvent SettingsChanged(Me, New System.EventArgs())
        End If
        ' A new dialog is created on each click and disposed after both OK and Cancel.
        theOpenFileDialog.Dispose()
        theOpenFileDialog = Nothing
    End Sub

#End Region

#Region "Image Overlay Positioning Method Page Buttons"

    ''' <summary>
    ''' The label's BackColor is the only place the transparency color is held. Load writes it, Save
    ''' reads it, and this dialog opens on it and writes the pick back. Cancel changes nothing and
    ''' raises nothing.
    ''' </summary>
    Private Sub uiOverlayTransparencyAreasMatchingColorChooseColorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiOverlayTransparencyAreasMatchingColorChooseColorButton.Click
        Dim theColorDialog As New ColorDialog()
        theColorDialog.AllowFullOpen = True
        theColorDialog.AnyColor = True
        theColorDialog.FullOpen = True
        theColorDialog.Color = Me.uiOverlayTransparencyAreasMatchingColorLabel.BackColor
        If theColorDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Me.uiOverlayTransparencyAreasMatchingColorLabel.BackColor = theColorDialog.Color
            RaiseEvent SettingsChanged(Me, New System.EventArgs())
        End If
        theColorDialog.Dispose()
        theColorDialog = Nothing
    End Sub

#End Region

#Region "Image Overlay Fixed Offset Buttons"

    ''' <summary>
    ''' One handler serves all nine anchors. An anchor in the middle column disables the X offset
    ''' box, and one in the middle row disables the Y box. For example, MiddleRight enables X only,
    ''' MiddleMiddle enables neither, and each corner enables both. This table and the expression in
    ''' the method handler must be changed together.
    ''' </summary>
    Private Sub uiOverlayPositionFixedOffsetRadioButtons_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiOverlayPositionFixedOffsetTopLeftRadioButton.CheckedChanged, uiOverlayPositionFixedOffsetTopMiddleRadioButton.CheckedChanged, uiOverlayPositionFixedOffsetTopRightRadioButton.CheckedChanged, uiOverlayPositionFixedOffsetMiddleLeftRadioButton.CheckedChanged, uiOverlayPositionFixedOffsetMiddleMiddleRadioButton.CheckedChanged, uiOverlayPositionFixedOffsetMiddleRightRadioButton.CheckedChanged, uiOverlayPositionFixedOffsetBottomLeftRadioButton.CheckedChanged, uiOverlayPositionFixedOffsetBottomMiddleRadioButton.CheckedChanged, uiOverlayPositionFixedOffsetBottomRightRadioButton.CheckedChanged
        Dim theRadioButton As RadioButton = DirectCast(sender, RadioButton)
        If theRadioButton.Checked Then
            Select Case theRadioButton.Name
                Case "uiOverlayPositionFixedOffsetTopLeftRadioButton"
                    uiOverlayPositionFixedOffsetXOffsetTextbox.Enabled = True
                    uiOverlayPositionFixedOffsetYOffsetTextbox.Enabled = True
                Case "uiOverlayPositionFixedOffsetTopMiddleRadioButton"
                    uiOverlayPositionFixedOffsetXOffsetTextbox.Enabled = False
                    uiOverlayPositionFixedOffsetYOffsetTextbox.Enabled = True
                Case "uiOverlayPositionFixedOffsetTopRightRadioButton"
                    uiOverlayPositionFixedOffsetXOffsetTextbox.Enabled = True
                    uiOverlayPositionFixedOffsetYOffsetTextbox.Enabled = True
                Case "uiOverlayPositionFixedOffsetMiddleLeftRadioButton"
                    uiOverlayPositionFixedOffsetXOffsetTextbox.Enabled = True
                    uiOverlayPositionFixedOffsetYOffsetTextbox.Enabled = False
                Case "uiOverlayPositionFixedOffsetMiddleMiddleRadioButton"
                    uiOverlayPositionFixedOffsetXOffsetTextbox.Enabled = False
                    uiOverlayPositionFixedOffsetYOffsetTextbox.Enabled = False
                Case "uiOverlayPositionFixedOffsetMiddleRightRadioButton"
                    uiOverlayPositionFixedOffsetXOffsetTextbox.Enabled = True
                    uiOverlayPositionFixedOffsetYOffsetTextbox.Enabled = False
                Case "uiOverlayPositionFixedOffsetBottomLeftRadioButton"
                    uiOverlayPositionFixedOffsetXOffsetTextbox.Enabled = True
                    uiOverlayPositionFixedOffsetYOffsetTextbox.Enabled = True
                Case "uiOverlayPositionFixedOffsetBottomMiddleRadioButton"
                    uiOverlayPositionFixedOffsetXOffsetTextbox.Enabled = False
                    uiOverlayPositionFixedOffsetYOffsetTextbox.Enabled = True
                Case "uiOverlayPositionFixedOffsetBottomRightRadioButton"
                    uiOverlayPositionFixedOffsetXOffsetTextbox.Enabled = True
                    uiOverlayPositionFixedOffsetYOffsetTextbox.Enabled = True
            End Select
            ' Raised only for the newly checked anchor, so once per anchor change.
            RaiseEvent SettingsChanged(Me, New System.EventArgs())
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Applies the localized captions through ResourceControl and does nothing else.
    ''' </summary>
    Public Sub InitializeControl() Implements IImageSettingControl.InitializeControl
        ' Load Resources
        Me.ResourceControl()
    End Sub

    ''' <summary>
    ''' Copies resource strings onto the captions of group boxes, buttons, radio buttons and labels.
    ''' Text boxes and the color label are not touched, so calling it again leaves entered values as
    ''' they are.
    ''' </summary>
    Public Sub ResourceControl() Implements IImageSettingControl.ResourceControl
        ' Resource Image File Groupbox
        Me.uiSelectOverlayImageFileGroupbox.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiSelectOverlayImageFileGroupbox
        Me.uiSelectOverlayImageFileBrowseButton.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiSelectOverlayImageFileBrowseButton
        'Resource Overlay Transparency
        Me.uiOverlayTransparencyGroupbox.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiOverlayTransparencyGroupbox
        Me.uiOverlayTransparencyAlphaChannelRadiobutton.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiOverlayTransparencyAlphaChannelRadiobutton
        Me.uiOverlayTransparencyAreasMatchingColorRadiobutton.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiOverlayTransparencyAreasMatchingColorRadiobutton
        Me.uiOverlayTransparencyAreasMatchingColorChooseColorButton.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiOverlayTransparencyAreasMatchingColorChooseColorButton
        'Resource Overlay Position Method
        Me.uiOverlayPositionMethodGroupbox.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiOverlayPositionMethodGroupbox
        Me.uiOverlayPositionMethodXAndYRadiobutton.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiOverlayPositionMethodXAndYRadiobutton
        Me.uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton
        '>Overlay Position X and Y
        Me.uiOverlayPositionXAndYGroupbox.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiOverlayPositionXAndYGroupbox
        Me.uiOverlayPositionXAndYXCoordinateLabel.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiOverlayPositionXAndYXCoordinateLabel
        Me.uiOverlayPositionXAndYYCoordinateLabel.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiOverlayPositionXAndYYCoordinateLabel
        '>Overlay Position Fixed Offset
        Me.uiOverlayPositionFixedOffsetGroupbox.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiOverlayPositionFixedOffsetGroupbox
        Me.uiOverlayPositionFixedOffsetXOffsetLabel.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiOverlayPositionFixedOffsetXOffsetLabel
        Me.uiOverlayPositionFixedOffsetYOffsetLabel.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiOverlayPositionFixedOffsetYOffsetLabel
    End Sub

    ''' <summary>
    ''' Throws ArgumentNullException for a null profile. Each Checked or Text assignment below fires
    ''' the same handlers as a user edit, so a load can raise SettingsChanged many times and updates
    ''' enable states along the way. A stored enum value that matches no Case leaves that radio
    ''' group as it was.
    ''' </summary>
    Public Sub LoadSettingsFromProfile(ByVal theProfile As DalvoRix.ProfileSettings.Profile) Implements IImageSettingControl.LoadSettingsFromProfile
        If theProfile Is Nothing Then
            Throw New System.ArgumentNullException("theProfile")
        End If
        With theProfile.ImageOverlay
            ' Set Overlay Transparency Radio Buttons and Colour
            Select Case .ImageOverlayTransparency
                Case AcumenImageProcessor.ImageProcessor.ImageOverlayTransparency.ExistingImageTransparency
                    Me.uiOverlayTransparencyAlphaChannelRadiobutton.Checked = True
                Case AcumenImageProcessor.ImageProcessor.ImageOverlayTransparency.AreasMatchingColor
                    Me.uiOverlayTransparencyAreasMatchingColorRadiobutton.Checked = True
            End Select
            ' The color is loaded even when alpha channel transparency is chosen, so a color
            ' picked earlier survives switching back and forth.
            Me.uiOverlayTransparencyAreasMatchingColorLabel.BackColor = .ImageOverlayTransparencyColor
            ' Set Overlay Position Method RadioButtons
            Select Case .ImageOverlayPositioning
                Case ImageOverlayOptionsControl.ImageOverlayPositioningMethod.PositionWithOffset
                    Me.uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton.Checked = True
                Case ImageOverlayOptionsControl.ImageOverlayPositioningMethod.XAndYCoordinates
                    Me.uiOverlayPositionMethodXAndYRadiobutton.Checked = True
            End Select
            ' Set Overlay Position X and Y Textboxes
            If (.ImageOverlayPositionX >= 0) Then Me.uiOverlayPositionXAndYXCoordinateTextbox.Text = .ImageOverlayPositionX.ToString(System.Globalization.CultureInfo.CurrentCulture) Else Me.uiOverlayPositionXAndYXCoordinateTextbox.Text = ""
            ' A negative stored value, such as the -1 that Save writes for an empty or unreadable
            ' box, shows as an empty box. So -1 saves as empty, loads as empty and saves as -1
            ' again. Values of 0 and up appear as plain digits.
            If (.ImageOverlayPositionY >= 0) Then Me.uiOverlayPositionXAndYYCoordinateTextbox.Text = .ImageOverlayPositionY.ToString(System.Globalization.CultureInfo.CurrentCulture) Else Me.uiOverlayPositionXAndYYCoordinateTextbox.Text = ""
            ' Set Overlay Overlay Fixed Offset RadioButtons
            Select Case .ImageOverlayPosition
                Case AcumenImageProcessor.ImageProcessor.Position.BottomLeft
                    Me.uiOverlayPositionFixedOffsetBottomLeftRadioButton.Checked = True
                Case AcumenImageProcessor.ImageProcessor.Position.BottomMiddle
                    Me.uiOverlayPositionFixedOffsetBottomMiddleRadioButton.Checked = True
                Case AcumenImageProcessor.ImageProcessor.Position.BottomRight
                    Me.uiOverlayPositionFixedOffsetBottomRightRadioButton.Checked = True
                Case AcumenImageProcessor.ImageProcessor.Position.MiddleLeft
                    Me.uiOverlayPositionFixedOffsetMiddleLeftRadioButton.Checked = True
                Case AcumenImageProcessor.ImageProcessor.Position.MiddleMiddle
                    Me.uiOverlayPositionFixedOffsetMiddleMiddleRadioButton.Checked = True
                Case AcumenImageProcessor.ImageProcessor.Position.MiddleRight
                    Me.uiOverlayPositionFixedOffsetMiddleRightRadioButton.Checked = True
                Case AcumenImageProcessor.ImageProcessor.Position.TopLeft
                    Me.uiOverlayPositionFixedOffsetTopLeftRadioButton.Checked = True
                Case AcumenImageProcessor.ImageProcessor.Position.TopMiddle
                    Me.uiOverlayPositionFixedOffsetTopMiddleRadioButton.Checked = True
                Case AcumenImageProcessor.ImageProcessor.Position.TopRight
                    Me.uiOverlayPositionFixedOffsetTopRightRadioButton.Checked = True
            End Select
            ' Set Overlay Position Offset X and Y Textboxes
            If (.ImageOverlayPositionOffsetX >= 0) Then Me.uiOverlayPositionFixedOffsetXOffsetTextbox.Text = .ImageOverlayPositionOffsetX.ToString(System.Globalization.CultureInfo.CurrentCulture) Else Me.uiOverlayPositionFixedOffsetXOffsetTextbox.Text = ""
            ' Offsets follow the same rule as X and Y: any negative value loads as an empty box.
            If (.ImageOverlayPositionOffsetY >= 0) Then Me.uiOverlayPositionFixedOffsetYOffsetTextbox.Text = .ImageOverlayPositionOffsetY.ToString(System.Globalization.CultureInfo.CurrentCulture) Else Me.uiOverlayPositionFixedOffsetYOffsetTextbox.Text = ""
            ' Overlay Image File Name
            Me.uiSelectOverlayImageFileTextbox.Text = .ImageOverlayFileName
        End With
        ' Runs after every value is set, so each error text reflects the final loaded state. The
        ' handlers only saw intermediate states while the fields were filled one by one.
        Me.ValidateAllChildControls()
    End Sub

    ''' <summary>
    ''' Throws ArgumentNullException for a null profile. Each If writes only when its button is
    ''' checked, so a group with no button checked leaves the profile's previous value in place. All
    ''' five values are saved whichever method is chosen, including values in disabled boxes.
    ''' </summary>
    Public Sub SaveSettingsToProfile(ByVal theProfile As DalvoRix.ProfileSettings.Profile) Implements IImageSettingControl.SaveSettingsToProfile
        If theProfile Is Nothing Then
            Throw New System.ArgumentNullException("theProfile")
        End If
        With theProfile.ImageOverlay
            ' Overlay Transparency Option Buttons and Colour
            If Me.uiOverlayTransparencyAlphaChannelRadiobutton.Checked Then .ImageOverlayTransparency = AcumenImageProcessor.ImageProcessor.ImageOverlayTransparency.ExistingImageTransparency
            If Me.uiOverlayTransparencyAreasMatchingColorRadiobutton.Checked Then .ImageOverlayTransparency = AcumenImageProcessor.ImageProcessor.ImageOverlayTransparency.AreasMatchingColor
            .ImageOverlayTransparencyColor = Me.uiOverlayTransparencyAreasMatchingColorLabel.BackColor
            ' Overlay Position Method Option Buttons
            If Me.uiOverlayPositionMethodXAndYRadiobutton.Checked Then .ImageOverlayPositioning = ImageOverlayOptionsControl.ImageOverlayPositioningMethod.XAndYCoordinates
            If Me.uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton.Checked Then .ImageOverlayPositioning = ImageOverlayOptionsControl.ImageOverlayPositioningMethod.PositionWithOffset
            ' Overlay X and Y Position Textboxes. Text that is no whole number, such as letters pasted
            ' into a box of the method not in use, is stored as -1 like an empty box.
            If Integer.TryParse(Me.uiOverlayPositionXAndYXCoordinateTextbox.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, Nothing) Then .ImageOverlayPositionX = Convert.ToInt32(Me.uiOverlayPositionXAndYXCoordinateTextbox.Text, System.Globalization.CultureInfo.InvariantCulture) Else .ImageOverlayPositionX = -1
            ' TryParse and Convert.ToInt32 read the same text with the same culture, so the
            ' conversion runs only on text already known to parse. NumberStyles.Integer allows
            ' surrounding spaces and a leading sign. For example, " 42 " stores 42, "" stores -1,
            ' and "3000000000" overflows Int32, fails TryParse and stores -1.
            If Integer.TryParse(Me.uiOverlayPositionXAndYYCoordinateTextbox.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, Nothing) Then .ImageOverlayPositionY = Convert.ToInt32(Me.uiOverlayPositionXAndYYCoordinateTextbox.Text, System.Globalization.CultureInfo.InvariantCulture) Else .ImageOverlayPositionY = -1
            ' Overlay Position Method Fixed Offset Options
            If Me.uiOverlayPositionFixedOffsetBottomLeftRadioButton.Checked Then .ImageOverlayPosition = AcumenImageProcessor.ImageProcessor.Position.BottomLeft
            If Me.uiOverlayPositionFixedOffsetBottomMiddleRadioButton.Checked Then .ImageOverlayPosition = AcumenImageProcessor.ImageProcessor.Position.BottomMiddle
            If Me.uiOverlayPositionFixedOffsetBottomRightRadioButton.Checked Then .ImageOverlayPosition = AcumenImageProcessor.ImageProcessor.Position.BottomRight
            If Me.uiOverlayPositionFixedOffsetMiddleLeftRadioButton.Checked Then .ImageOverlayPosition = AcumenImageProcessor.ImageProcessor.Position.MiddleLeft
            If Me.uiOverlayPositionFixedOffsetMiddleMiddleRadioButton.Checked Then .ImageOverlayPosition = AcumenImageProcessor.ImageProcessor.Position.MiddleMiddle
            If Me.uiOverlayPositionFixedOffsetMiddleRightRadioButton.Checked Then .ImageOverlayPosition = AcumenImageProcessor.ImageProcessor.Position.MiddleRight
            If Me.uiOverlayPositionFixedOffsetTopLeftRadioButton.Checked Then .ImageOverlayPosition = AcumenImageProcessor.ImageProcessor.Position.TopLeft
            If Me.uiOverlayPositionFixedOffsetTopMiddleRadioButton.Checked Then .ImageOverlayPosition = AcumenImageProcessor.ImageProcessor.Position.TopMiddle
            If Me.uiOverlayPositionFixedOffsetTopRightRadioButton.Checked Then .ImageOverlayPosition = AcumenImageProcessor.ImageProcessor.Position.TopRight
            ' Overlay Position Offset Textboxes
            If Integer.TryParse(Me.uiOverlayPositionFixedOffsetXOffsetTextbox.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, Nothing) Then .ImageOverlayPositionOffsetX = Convert.ToInt32(Me.uiOverlayPositionFixedOffsetXOffsetTextbox.Text, System.Globalization.CultureInfo.InvariantCulture) Else .ImageOverlayPositionOffsetX = -1
            ' A pasted "-5" parses and is stored as -5, but LoadSettingsFromProfile would later
            ' show that box empty, because it only displays values of 0 and up.
            If Integer.TryParse(Me.uiOverlayPositionFixedOffsetYOffsetTextbox.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, Nothing) Then .ImageOverlayPositionOffsetY = Convert.ToInt32(Me.uiOverlayPositionFixedOffsetYOffsetTextbox.Text, System.Globalization.CultureInfo.InvariantCulture) Else .ImageOverlayPositionOffsetY = -1
            ' Overlay Image File
            .ImageOverlayFileName = Me.uiSelectOverlayImageFileTextbox.Text
        End With
    End Sub

    ''' <summary>
    ''' Answers from the error texts already on uiErrorProvider and runs no check itself, so it is
    ''' only as current as the last validation event or ValidateAllChildControls. A disabled control
    ''' counts as valid. Only the two boxes of the selected method are consulted, so an error on the
    ''' other method's boxes is ignored, while the file box always counts. GetError returns an empty
    ''' string when no error is set.
    ''' </summary>
    Public Function ControlSettingsValid() As Boolean Implements IImageSettingControl.ControlSettingsValid
        If Not Me.Enabled Then Return True

        ' Check Overlay Position Method X and Y
        If Me.uiOverlayPositionMethodXAndYRadiobutton.Checked Then
            If Me.uiErrorProvider.GetError(Me.uiOverlayPositionXAndYXCoordinateTextbox) <> "" Then Return False
            If Me.uiErrorProvider.GetError(Me.uiOverlayPositionXAndYYCoordinateTextbox) <> "" Then Return False
            ' Overlay Position Method Fixed Position With Offset
        ElseIf Me.uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton.Checked Then
            If Me.uiErrorProvider.GetError(Me.uiOverlayPositionFixedOffsetXOffsetTextbox) <> "" Then Return False
            If Me.uiErrorProvider.GetError(Me.uiOverlayPositionFixedOffsetYOffsetTextbox) <> "" Then Return False
        End If

        ' Check Image File Textbox
        If Me.uiErrorProvider.GetError(Me.uiSelectOverlayImageFileTextbox) <> "" Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Sets or clears the file box's error text. A null argument leaves everything unchanged. While
    ''' the whole control is disabled the error is cleared, so both the icon and
    ''' ControlSettingsValid treat a switched-off control as having no error.
    ''' </summary>
    Private Sub ValidateImageOverlayFileTextBox(ByVal theTextBox As TextBox, ByVal theErrorProvider As ErrorProvider)
        If theTextBox Is Nothing Then Exit Sub
        If theErrorProvider Is Nothing Then Exit Sub
        If Not Me.Enabled Then
            theErrorProvider.SetError(theTextBox, "")
            Exit Sub
        End If
        ' Whitespace-only text counts as empty and gets the select-a-file message. Other text goes
        ' to File.Exists, which returns False rather than throwing for a malformed path or one the
        ' process cannot check. Such text therefore gets the does-not-exist message.
        If theTextBox.Text.Trim() = "" Then
            ' Add Overlay Image File Error
            theErrorProvider.SetError(theTextBox, My.Resources.Resource.ImageOverlayOptionsControl_ImageOverlayFile_ErrorProvider_Message_SelectImageOverlayFile)
        ElseIf Not IO.File.Exists(theTextBox.Text) Then
            ' Add Overlay Image File Error
            theErrorProvider.SetError(theTextBox, My.Resources.Resource.ImageOverlayOptionsControl_ImageOverlayFile_ErrorProvider_Message_FileDoesNotExist)
        Else
            ' Setting an empty string removes the icon and makes GetError report no error.
            theErrorProvider.SetError(theTextBox, "")
        End If
    End Sub

    ''' <summary>
    ''' Runs every field check once. The four number boxes are checked whether or not their method
    ''' is selected, and ControlSettingsValid then decides which of their errors count.
    ''' </summary>
    Private Sub ValidateAllChildControls()
        Helper.ValidateNumericTextBox(Me.uiOverlayPositionXAndYXCoordinateTextbox, Me.uiErrorProvider, False)
        Helper.ValidateNumericTextBox(Me.uiOverlayPositionXAndYYCoordinateTextbox, Me.uiErrorProvider, False)
        Helper.ValidateNumericTextBox(Me.uiOverlayPositionFixedOffsetXOffsetTextbox, Me.uiErrorProvider, False)
        Helper.ValidateNumericTextBox(Me.uiOverlayPositionFixedOffsetYOffsetTextbox, Me.uiErrorProvider, False)
        ' Parameter 2 is needed because we are passing validating param from other control 
        Me.ValidateImageOverlayFileTextBox(Me.uiSelectOverlayImageFileTextbox, Me.uiErrorProvider)
    End Sub

End Class
