Option Strict On
Imports DalvoRix.AcumenImageProcessor.ImageProcessor
Imports DalvoRix.AcumenImageProcessor
Imports DalvoRix.ProfileSettings
Imports System.Globalization
Imports DalvoRix.My.Resources
Partial Friend Class TextOptionsControl
    Inherits System.Windows.Forms.UserControl
    Implements IImageSettingControl


    ''' <summary>
    ''' These fields hold the current fill and font between dialog uses and saves. Each starts as a
    ''' new default so that the preview and SaveSettingsToProfile have a value before any profile is
    ''' loaded.
    ''' </summary>
    Private _textFontFill As Fill = New Fill
    Private _textFontSetting As Font = New Font


    ''' <summary>
    ''' Fired when the image settings have been changed.
    ''' </summary>
    Public Event SettingsChanged As EventHandler(Of EventArgs) Implements IImageSettingControl.SettingsChanged

    ''' <summary>
    ''' Occurs when the control is loaded on a form.
    ''' </summary>
    ''' <param name="sender">The object which sent the event.</param>
    ''' <param name="e">The events arguments.</param>
    Private Sub TextOptionsControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Occurs when the choose font colour button is clicked and shows the fill selection form to choose the text fill.
    ''' </summary>
    Private Sub uiTextFontChooseFontColourButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiTextFontChooseFontColourButton.Click
        Dim f As New FillSelectionForm
        ' The dialog starts from the current fill. Its choice is copied back only when the dialog
        ' was not cancelled.
        f.SelectedFill = _textFontFill
        f.ShowDialog(Me)

        ' On cancel, the fill, the preview and listeners are all left untouched.
        If f.HasCanceled = False Then
            _textFontFill = f.SelectedFill
            uiTextFontFillPreviewControl.SelectedFill = _textFontFill
            RaiseEvent SettingsChanged(Me, New EventArgs)
        End If
        'Clean up
        f.Dispose()
        f = Nothing
    End Sub

    ''' <summary>
    ''' Occurs when the select font button is clicked and shows the font form to choose the text font setting.
    ''' </summary>
    Private Sub uiTextFontChooseFontButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiTextFontChooseFontButton.Click
        Dim f As New FontForm
        ' The dialog starts from the current font. Its choice is copied back only when the dialog
        ' was not cancelled.
        f.SelectedFont = _textFontSetting
        f.ShowDialog(Me)

        ' On cancel, the font, the preview and listeners are all left untouched.
        If f.HasCanceled = False Then
            _textFontSetting = f.SelectedFont
            uiTextFontFillPreviewControl.SelectedFont = _textFontSetting
            RaiseEvent SettingsChanged(Me, New EventArgs)
        End If
        'Clean up
        f.Dispose()
        f = Nothing
    End Sub


    ''' <summary>
    ''' Text position method enumerator, used when determining the method by which to add text to the image.
    ''' </summary>
    Public Enum TextPositioningMethod
        ''' <summary>
        ''' LoadSettingsFromProfile and SaveSettingsToProfile each map these members to a radio
        ''' button by hand, so a new member needs a case in both.
        ''' </summary>
        XAndYCoordinates
        PositionWithOffset
    End Enum

    ''' <summary>
    ''' Occurs when the text position method choose is changed, and changes the available options for text positioning according to which method is selected.
    ''' </summary>
    Private Sub uiTextPositionMethodRadiobuttons_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiTextPositionMethodFixedPostionWithOffsetRadiobutton.CheckedChanged, uiTextPositionMethodXAndYRadiobutton.CheckedChanged
        ' The Select Case matches on the control's Name string, so renaming either radio button in
        ' the designer silently stops this branch from running.
        Dim rb As RadioButton = DirectCast(sender, RadioButton)
        ' CheckedChanged fires for the button being unchecked as well as the one being checked;
        ' acting only on the checked one gives one update and one SettingsChanged per switch.
        If rb.Checked Then
            Select Case rb.Name
                Case "uiTextPositionMethodXAndYRadiobutton"
                    ' Each textbox's Enabled is set as well as its group box's, so that
                    ' EnabledChanged fires on the box itself and NumberTextboxes_EnabledChanged
                    ' revalidates it.
                    Me.uiTextPositionXAndYGroupbox.Enabled = True
                    Me.uiTextPositionXAndYXCoordinateTextbox.Enabled = True
                    Me.uiTextPositionXAndYYCoordinateTextbox.Enabled = True
                    Me.uiTextPositionFixedOffsetGroupbox.Enabled = False
                    Me.uiTextPositionFixedOffsetXOffsetTextbox.Enabled = False
                    Me.uiTextPositionFixedOffsetYOffsetTextbox.Enabled = False
                Case "uiTextPositionMethodFixedPostionWithOffsetRadiobutton"
                    Me.uiTextPositionXAndYGroupbox.Enabled = False
                    Me.uiTextPositionXAndYXCoordinateTextbox.Enabled = False
                    Me.uiTextPositionXAndYYCoordinateTextbox.Enabled = False
                    ' The anchor keeps its say on the offset boxes: the middle column disables X
                    ' and the middle row disables Y.
                    Me.uiTextPositionFixedOffsetGroupbox.Enabled = True
                    Me.uiTextPositionFixedOffsetXOffsetTextbox.Enabled = Not (Me.uiTextPositionFixedOffsetTopMiddleRadioButton.Checked OrElse Me.uiTextPositionFixedOffsetMiddleMiddleRadioButton.Checked OrElse Me.uiTextPositionFixedOffsetBottomMiddleRadioButton.Checked)
                    Me.uiTextPositionFixedOffsetYOffsetTextbox.Enabled = Not (Me.uiTextPositionFixedOffsetMiddleLeftRadioButton.Checked OrElse Me.uiTextPositionFixedOffsetMiddleMiddleRadioButton.Checked OrElse Me.uiTextPositionFixedOffsetMiddleRightRadioButton.Checked)
            End Select
            RaiseEvent SettingsChanged(Me, New EventArgs)
        End If

    End Sub


    ''' <summary>
    ''' Occurs on each key press in the textbox, and determines whether or not to allow the text to be added.
    ''' </summary>
    ''' <param name="sender">The object which sent the event.</param>
    ''' <param name="e">The events arguments.</param>
    Private Sub NumberTextboxes_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles uiTextPositionXAndYXCoordinateTextbox.KeyPress, uiTextPositionXAndYYCoordinateTextbox.KeyPress, uiTextPositionFixedOffsetXOffsetTextbox.KeyPress, uiTextPositionFixedOffsetYOffsetTextbox.KeyPress, uiTextOrientationRotateAngleTextBox.KeyPress
        'Only allow numbers and control characters to be entered into the textbox
        If Char.IsNumber(e.KeyChar) = False AndAlso Char.IsControl(e.KeyChar) = False Then
            ' Setting Handled drops the key. Control characters such as Backspace and the Ctrl+V
            ' character still pass, and pasting does not go through KeyPress, so the box can still
            ' receive non-digit text. TextChanged revalidates to catch that.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Validates the data entered a numeric textbox when the validating event is broadcast.
    ''' </summary>
    ''' <param name="sender">The object which sent the event.</param>
    ''' <param name="e">The events arguments.</param>
    Private Sub NumberTextboxes_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uiTextPositionXAndYXCoordinateTextbox.Validating, uiTextPositionXAndYYCoordinateTextbox.Validating, uiTextPositionFixedOffsetXOffsetTextbox.Validating, uiTextPositionFixedOffsetYOffsetTextbox.Validating, uiTextOrientationRotateAngleTextBox.Validating
        ' e.Cancel is never set, so focus can always leave the box. An invalid entry is reported
        ' only through the error provider.
        Helper.ValidateNumericTextBox(DirectCast(sender, TextBox), uiErrorProvider, False)
    End Sub

    ''' <summary>
    ''' Occurs when the text in any text inside a numeric textbox is changed and checks if the value is correct.
    ''' </summary>
    ''' <param name="sender">The object which sent the event.</param>
    ''' <param name="e">The events arguments.</param>
    Private Sub NumberTextboxes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiTextPositionXAndYXCoordinateTextbox.TextChanged, uiTextPositionXAndYYCoordinateTextbox.TextChanged, uiTextPositionFixedOffsetXOffsetTextbox.TextChanged, uiTextPositionFixedOffsetYOffsetTextbox.TextChanged, uiTextOrientationRotateAngleTextBox.TextChanged
        'Validate and raise an event
        Helper.ValidateNumericTextBox(DirectCast(sender, TextBox), uiErrorProvider, False)
        ' SettingsChanged is raised even when the new text fails validation. Listeners should use
        ' ControlSettingsValid before relying on the values.
        RaiseEvent SettingsChanged(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' Occurs when a numeric text box has been enabled/disabled, and validates the data entered.
    ''' </summary>
    ''' <param name="sender">The object which sent the event.</param>
    ''' <param name="e">The events arguments.</param>
    Private Sub NumberTextboxes_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiTextPositionXAndYXCoordinateTextbox.EnabledChanged, uiTextPositionXAndYYCoordinateTextbox.EnabledChanged, uiTextPositionFixedOffsetXOffsetTextbox.EnabledChanged, uiTextPositionFixedOffsetYOffsetTextbox.EnabledChanged, uiTextOrientationRotateAngleTextBox.EnabledChanged
        'Validate the new control
        Helper.ValidateNumericTextBox(DirectCast(sender, TextBox), uiErrorProvider, False)
    End Sub

    ''' <summary>
    ''' Occurs when the text to be added to the image is changed, updates the preview and raises the settings changed event.
    ''' </summary>
    ''' <param name="sender">The object which sent the event.</param>
    ''' <param name="e">The events arguments.</param>
    Private Sub uiTextToAddToImageTextbox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiTextToAddToImageTextbox.TextChanged
        ' The preview is kept in step with the typed text so that the font and fill are shown on
        ' the real words.
        uiTextFontFillPreviewControl.SelectedText = uiTextToAddToImageTextbox.Text
        RaiseEvent SettingsChanged(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' Occurs when a radiobutton in the fixed positioning group box changes, and changes the enabled radio buttons and textboxes according to the location in the image.
    ''' </summary>
    ''' <param name="sender">The object which sent the event.</param>
    ''' <param name="e">The events arguments.</param>
    Private Sub uiTextPositionFixedOffsetRadioButtons_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiTextPositionFixedOffsetTopLeftRadioButton.CheckedChanged, uiTextPositionFixedOffsetTopMiddleRadioButton.CheckedChanged, uiTextPositionFixedOffsetTopRightRadioButton.CheckedChanged, uiTextPositionFixedOffsetMiddleLeftRadioButton.CheckedChanged, uiTextPositionFixedOffsetMiddleMiddleRadioButton.CheckedChanged, uiTextPositionFixedOffsetMiddleRightRadioButton.CheckedChanged, uiTextPositionFixedOffsetBottomLeftRadioButton.CheckedChanged, uiTextPositionFixedOffsetBottomMiddleRadioButton.CheckedChanged, uiTextPositionFixedOffsetBottomRightRadioButton.CheckedChanged
        Dim rb As RadioButton = DirectCast(sender, RadioButton)
        If rb.Checked Then
            Select Case rb.Name
                ' An offset box is enabled only on an axis where the anchor sits at an edge: the
                ' middle column disables X, the middle row disables Y, and MiddleMiddle disables
                ' both.
                Case "uiTextPositionFixedOffsetTopLeftRadioButton"
                    Me.uiTextPositionFixedOffsetXOffsetTextbox.Enabled = True
                    Me.uiTextPositionFixedOffsetYOffsetTextbox.Enabled = True
                Case "uiTextPositionFixedOffsetTopMiddleRadioButton"
                    Me.uiTextPositionFixedOffsetXOffsetTextbox.Enabled = False
                    Me.uiTextPositionFixedOffsetYOffsetTextbox.Enabled = True
                Case "uiTextPositionFixedOffsetTopRightRadioButton"
                    Me.uiTextPositionFixedOffsetXOffsetTextbox.Enabled = True
                    Me.uiTextPositionFixedOffsetYOffsetTextbox.Enabled = True
                Case "uiTextPositionFixedOffsetMiddleLeftRadioButton"
                    Me.uiTextPositionFixedOffsetXOffsetTextbox.Enabled = True
                    Me.uiTextPositionFixedOffsetYOffsetTextbox.Enabled = False
                Case "uiTextPositionFixedOffsetMiddleMiddleRadioButton"
                    Me.uiTextPositionFixedOffsetXOffsetTextbox.Enabled = False
                    Me.uiTextPositionFixedOffsetYOffsetTextbox.Enabled = False
                Case "uiTextPositionFixedOffsetMiddleRightRadioButton"
                    Me.uiTextPositionFixedOffsetXOffsetTextbox.Enabled = True
                    Me.uiTextPositionFixedOffsetYOffsetTextbox.Enabled = False
                Case "uiTextPositionFixedOffsetBottomLeftRadioButton"
                    Me.uiTextPositionFixedOffsetXOffsetTextbox.Enabled = True
                    Me.uiTextPositionFixedOffsetYOffsetTextbox.Enabled = True
                Case "uiTextPositionFixedOffsetBottomMiddleRadioButton"
                    Me.uiTextPositionFixedOffsetXOffsetTextbox.Enabled = False
                    Me.uiTextPositionFixedOffsetYOffsetTextbox.Enabled = True
                Case "uiTextPositionFixedOffsetBottomRightRadioButton"
                    Me.uiTextPositionFixedOffsetXOffsetTextbox.Enabled = True
                    Me.uiTextPositionFixedOffsetYOffsetTextbox.Enabled = True
            End Select

            RaiseEvent SettingsChanged(Me, New EventArgs)
        End If

    End Sub

    ''' <summary>
    ''' Occurs when the radio button in the text orientation group box has been changed and enables/disables the textboxecs according to which radio button is checked.
    ''' </summary>
    ''' <param name="sender">The object which sent the event.</param>
    ''' <param name="e">The events arguments.</param>
    Private Sub uiTextOrientationRadiobuttons_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiTextOrientationHorizontalRadiobutton.CheckedChanged, uiTextOrientationVerticalRadiobutton.CheckedChanged, uiTextOrientationRotateRadiobutton.CheckedChanged
        Dim rb As RadioButton = DirectCast(sender, RadioButton)
        If rb.Checked Then
            Select Case rb.Name
                Case "uiTextOrientationHorizontalRadiobutton"
                    Me.uiTextOrientationRotateAngleTextBox.Enabled = False
                Case "uiTextOrientationVerticalRadiobutton"
                    Me.uiTextOrientationRotateAngleTextBox.Enabled = False
                Case "uiTextOrientationRotateRadiobutton"
                    Me.uiTextOrientationRotateAngleTextBox.Enabled = True
            End Select
            ' Only the angle box depends on the orientation choice. The orientation itself is read
            ' from the radio buttons when the settings are saved.
            RaiseEvent SettingsChanged(Me, New EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Occurs when the radio button in the text alignment group box has been changed and raises the settings changed event.
    ''' </summary>
    ''' <param name="sender">The object which sent the event.</param>
    ''' <param name="e">The events arguments.</param>
    Private Sub uiTextAlignmentRadiobuttons_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiTextAlignmentLeftRadiobutton.CheckedChanged, uiTextAlignmentCenterRadiobutton.CheckedChanged, uiTextAlignmentRightRadiobutton.CheckedChanged
        Dim rb As RadioButton = DirectCast(sender, RadioButton)
        If rb.Checked Then
            Select Case rb.Name
                Case "uiTextAlignmentLeftRadiobutton"
                Case "uiTextAlignmentCenterRadiobutton"
                Case "uiTextAlignmentRightRadiobutton"
            End Select
            ' The chosen alignment is read from the radio buttons in SaveSettingsToProfile. This
            ' handler only tells listeners that something changed.
            RaiseEvent SettingsChanged(Me, New EventArgs)
        End If
    End Sub

    Private Sub uiTextTransparencyTrackbar_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiTextTransparencyTrackbar.ValueChanged
        ' The trackbar runs from 0 to 100, so its value is shown directly as a percentage; for
        ' example, 35 shows "35%".
        Me.uiTextTransparencyPercentageLabel.Text = uiTextTransparencyTrackbar.Value.ToString(CultureInfo.CurrentCulture) + "%"
        RaiseEvent SettingsChanged(Me, New EventArgs)
    End Sub

#Region "Image Controls"
    ''' <summary>
    ''' Loads any default settings for the control.
    ''' </summary>
    Public Sub InitializeControl() Implements IImageSettingControl.InitializeControl
        ' The language texts replace the designer's English captions before the preview is filled
        ' in.
        ResourceControl()
        'Apply the font and fill to the preview control
        uiTextFontFillPreviewControl.SelectedFill = _textFontFill
        uiTextFontFillPreviewControl.SelectedFont = _textFontSetting
        uiTextFontFillPreviewControl.SelectedText = uiTextToAddToImageTextbox.Text
    End Sub

    ''' <summary>
    ''' Applies the selected language resources to the control.
    ''' </summary>
    Public Sub ResourceControl() Implements IImageSettingControl.ResourceControl
        uiTextToAddToImageGroupbox.Text = Resource.TextOptionsControl_uiTextToAddToImageGroupbox
        uiTextFontSelectionGroupbox.Text = Resource.TextOptionsControl_uiTextFontSelectionGroupbox
        uiTextFontChooseFontButton.Text = Resource.TextOptionsControl_uiTextFontChooseFontButton
        uiTextFontChooseFontColourButton.Text = Resource.TextOptionsControl_uiTextFontChooseFontColourButton
        uiTextPositionMethodGroupbox.Text = Resource.TextOptionsControl_uiTextPositionMethodGroupbox
        uiTextPositionMethodXAndYRadiobutton.Text = Resource.TextOptionsControl_uiTextPositionMethodXAndYRadiobutton
        uiTextPositionMethodFixedPostionWithOffsetRadiobutton.Text = Resource.TextOptionsControl_uiTextPositionMethodFixedPostionWithOffsetRadiobutton
        uiTextPositionXAndYGroupbox.Text = Resource.TextOptionsControl_uiTextPositionXAndYGroupbox
        uiTextPositionXAndYXCoordinateLabel.Text = Resource.TextOptionsControl_uiTextPositionXAndYXCoordinateLabel
        uiTextPositionXAndYYCoordinateLabel.Text = Resource.TextOptionsControl_uiTextPositionXAndYYCoordinateLabel
        uiTextPositionFixedOffsetGroupbox.Text = Resource.TextOptionsControl_uiTextPositionFixedOffsetGroupbox
        uiTextPositionFixedOffsetXOffsetLabel.Text = Resource.TextOptionsControl_uiTextPositionFixedOffsetXOffsetLabel
        uiTextPositionFixedOffsetYOffsetLabel.Text = Resource.TextOptionsControl_uiTextPositionFixedOffsetYOffsetLabel
        uiTextOrientationGroupbox.Text = Resource.TextOptionsControl_uiTextOrientationGroupbox
        uiTextOrientationHorizontalRadiobutton.Text = Resource.TextOptionsControl_uiTextOrientationHorizontalRadiobutton
        uiTextOrientationVerticalRadiobutton.Text = Resource.TextOptionsControl_uiTextOrientationVerticalRadiobutton
        uiTextOrientationRotateRadiobutton.Text = Resource.TextOptionsControl_uiTextOrientationRotateRadiobutton
        uiTextAlignmentGroupbox.Text = Resource.TextOptionsControl_uiTextAlignmentGroupbox
        uiTextAlignmentLeftRadiobutton.Text = Resource.TextOptionsControl_uiTextAlignmentLeftRadiobutton
        uiTextAlignmentCenterRadiobutton.Text = Resource.TextOptionsControl_uiTextAlignmentCenterRadiobutton
        uiTextAlignmentRightRadiobutton.Text = Resource.TextOptionsControl_uiTextAlignmentRightRadiobutton
        uiTextTransparencyGroupbox.Text = Resource.TextOptionsControl_uiTextTransparencyGroupbox
    End Sub

    ''' <summary>
    ''' Loads its settings from the specified profile.
    ''' </summary>
    ''' <param name="theProfile">The profile to load the settings from.</param>
    Public Sub LoadSettingsFromProfile(ByVal theProfile As Profile) Implements IImageSettingControl.LoadSettingsFromProfile
        ' The profile is required. Its Text section is read without a null check.
        If theProfile Is Nothing Then
            Throw New ArgumentNullException("theProfile")
        End If

        'Get the text profile and load the controls
        Dim textProfile As TextProfile = theProfile.Text
        ' Setting Text raises TextChanged, which also updates the preview text and raises
        ' SettingsChanged.
        Me.uiTextToAddToImageTextbox.Text = textProfile.TextText
        'Font settings
        _textFontFill = textProfile.TextFontFill
        _textFontSetting = textProfile.TextFontSetting
        Me.uiTextFontFillPreviewControl.SelectedFill = _textFontFill
        Me.uiTextFontFillPreviewControl.SelectedFont = _textFontSetting
        Me.uiTextFontFillPreviewControl.SelectedText = textProfile.TextText
        'Text Positioning
        Select Case textProfile.TextPositioning
            ' Assigning Checked runs the CheckedChanged handlers, which switch the enabled group
            ' boxes and raise SettingsChanged, so a load raises SettingsChanged several times. A
            ' value that matches no Case leaves the current radio buttons as they are.
            Case TextPositioningMethod.PositionWithOffset
                Me.uiTextPositionMethodFixedPostionWithOffsetRadiobutton.Checked = True
            Case TextPositioningMethod.XAndYCoordinates
                Me.uiTextPositionMethodXAndYRadiobutton.Checked = True
        End Select
        ' A negative value is the profile's marker for a blank box. It is shown as an empty box,
        ' and SaveSettingsToProfile writes -1 back for an empty box. The box accepts digits only,
        ' so only non-negative values are written to it.
        If textProfile.TextPositionX >= 0 Then
            Me.uiTextPositionXAndYXCoordinateTextbox.Text = textProfile.TextPositionX.ToString(CultureInfo.CurrentCulture)
        Else
            Me.uiTextPositionXAndYXCoordinateTextbox.Text = ""
        End If
        If textProfile.TextPositionY >= 0 Then
            Me.uiTextPositionXAndYYCoordinateTextbox.Text = textProfile.TextPositionY.ToString(CultureInfo.CurrentCulture)
        Else
            Me.uiTextPositionXAndYYCoordinateTextbox.Text = ""
        End If
        Select Case textProfile.TextPosition
            Case Position.BottomLeft
                Me.uiTextPositionFixedOffsetBottomLeftRadioButton.Checked = True
            Case Position.BottomMiddle
                Me.uiTextPositionFixedOffsetBottomMiddleRadioButton.Checked = True
            Case Position.BottomRight
                Me.uiTextPositionFixedOffsetBottomRightRadioButton.Checked = True
            Case Position.MiddleLeft
                Me.uiTextPositionFixedOffsetMiddleLeftRadioButton.Checked = True
            Case Position.MiddleMiddle
                Me.uiTextPositionFixedOffsetMiddleMiddleRadioButton.Checked = True
            Case Position.MiddleRight
                Me.uiTextPositionFixedOffsetMiddleRightRadioButton.Checked = True
            Case Position.TopLeft
                Me.uiTextPositionFixedOffsetTopLeftRadioButton.Checked = True
            Case Position.TopMiddle
                Me.uiTextPositionFixedOffsetTopMiddleRadioButton.Checked = True
            Case Position.TopRight
                Me.uiTextPositionFixedOffsetTopRightRadioButton.Checked = True
        End Select
        If textProfile.TextPositionOffsetX >= 0 Then
            Me.uiTextPositionFixedOffsetXOffsetTextbox.Text = textProfile.TextPositionOffsetX.ToString(CultureInfo.CurrentCulture)
        Else
            Me.uiTextPositionFixedOffsetXOffsetTextbox.Text = ""
        End If
        If textProfile.TextPositionOffsetY >= 0 Then
            Me.uiTextPositionFixedOffsetYOffsetTextbox.Text = textProfile.TextPositionOffsetY.ToString(CultureInfo.CurrentCulture)
        Else
            Me.uiTextPositionFixedOffsetYOffsetTextbox.Text = ""
        End If
        'Orientation
        Me.uiTextOrientationRotateAngleTextBox.Text = textProfile.TextOrientationFreeAngle.ToString(CultureInfo.CurrentCulture)
        ' The angle box's Enabled is set here as well as by the radio button, because assigning
        ' Checked to a button that is already checked raises no CheckedChanged, and the box would
        ' keep its old state.
        Select Case textProfile.TextOrientation
            Case Orientation.Horizontal
                Me.uiTextOrientationHorizontalRadiobutton.Checked = True
                Me.uiTextOrientationRotateAngleTextBox.Enabled = False
            Case Orientation.Vertical
                Me.uiTextOrientationVerticalRadiobutton.Checked = True
                Me.uiTextOrientationRotateAngleTextBox.Enabled = False
            Case Orientation.FreeAngle
                Me.uiTextOrientationRotateRadiobutton.Checked = True
                Me.uiTextOrientationRotateAngleTextBox.Enabled = True
        End Select
        'Alignment
        Select Case textProfile.TextAlignment
            Case ImageProcessor.Alignment.Left
                Me.uiTextAlignmentLeftRadiobutton.Checked = True
            Case ImageProcessor.Alignment.Center
                Me.uiTextAlignmentCenterRadiobutton.Checked = True
            Case ImageProcessor.Alignment.Right
                Me.uiTextAlignmentRightRadiobutton.Checked = True
        End Select
        'transparency
        Me.uiTextTransparencyTrackbar.Value = textProfile.TextFontTransparencyPercentage
        'Cleanup
        textProfile = Nothing
        'Validate all child controls
        ValidateAllChildControls()

    End Sub

    ''' <summary>
    ''' Saves its image settings to the specified profile.
    ''' </summary>
    ''' <param name="theProfile">The profile to save its settings to.</param>
    Public Sub SaveSettingsToProfile(ByVal theProfile As Profile) Implements IImageSettingControl.SaveSettingsToProfile
        ' The profile is required. Its Text section is written without a null check.
        If theProfile Is Nothing Then
            Throw New ArgumentNullException("theProfile")
        End If

        'Save the text settings to the profile
        Dim textProfile As TextProfile = theProfile.Text
        'Text to add
        textProfile.TextText = Me.uiTextToAddToImageTextbox.Text
        'Font settings
        textProfile.TextFontFill = _textFontFill
        textProfile.TextFontSetting = _textFontSetting
        'Text Positioning
        If Me.uiTextPositionMethodXAndYRadiobutton.Checked = True Then
            textProfile.TextPositioning = TextPositioningMethod.XAndYCoordinates
        End If
        If Me.uiTextPositionMethodFixedPostionWithOffsetRadiobutton.Checked = True Then
            textProfile.TextPositioning = TextPositioningMethod.PositionWithOffset
        End If
        ' An empty box, or one whose text is no whole number, is stored as -1, and
        ' LoadSettingsFromProfile turns any negative value back into an empty box.
        If Integer.TryParse(Me.uiTextPositionXAndYXCoordinateTextbox.Text, NumberStyles.Integer, CultureInfo.InvariantCulture, Nothing) Then
            ' Only text that parses as an integer gets here. MaxLength 5 keeps typed input at or
            ' below 99999, which fits in Int32.
            textProfile.TextPositionX = Convert.ToInt32(Me.uiTextPositionXAndYXCoordinateTextbox.Text, CultureInfo.InvariantCulture)
        Else
            textProfile.TextPositionX = -1
        End If
        If Integer.TryParse(Me.uiTextPositionXAndYYCoordinateTextbox.Text, NumberStyles.Integer, CultureInfo.InvariantCulture, Nothing) Then
            textProfile.TextPositionY = Convert.ToInt32(Me.uiTextPositionXAndYYCoordinateTextbox.Text, CultureInfo.InvariantCulture)
        Else
            textProfile.TextPositionY = -1
        End If
        ' Radio buttons that share one group box are mutually exclusive, so at most one of these
        ' nine Ifs assigns TextPosition. If none is checked, the previous value stays.
        If Me.uiTextPositionFixedOffsetBottomLeftRadioButton.Checked = True Then
            textProfile.TextPosition = Position.BottomLeft
        End If
        If Me.uiTextPositionFixedOffsetBottomMiddleRadioButton.Checked = True Then
            textProfile.TextPosition = Position.BottomMiddle
        End If
        If Me.uiTextPositionFixedOffsetBottomRightRadioButton.Checked = True Then
            textProfile.TextPosition = Position.BottomRight
        End If
        If Me.uiTextPositionFixedOffsetMiddleLeftRadioButton.Checked = True Then
            textProfile.TextPosition = Position.MiddleLeft
        End If
        If Me.uiTextPositionFixedOffsetMiddleMiddleRadioButton.Checked = True Then
            textProfile.TextPosition = Position.MiddleMiddle
        End If
        If Me.uiTextPositionFixedOffsetMiddleRightRadioButton.Checked = True Then
            textProfile.TextPosition = Position.MiddleRight
        End If
        If Me.uiTextPositionFixedOffsetTopLeftRadioButton.Checked = True Then
            textProfile.TextPosition = Position.TopLeft
        End If
        If Me.uiTextPositionFixedOffsetTopMiddleRadioButton.Checked = True Then
            textProfile.TextPosition = Position.TopMiddle
        End If
        If Me.uiTextPositionFixedOffsetTopRightRadioButton.Checked = True Then
            textProfile.TextPosition = Position.TopRight
        End If
        If Integer.TryParse(Me.uiTextPositionFixedOffsetXOffsetTextbox.Text, NumberStyles.Integer, CultureInfo.InvariantCulture, Nothing) Then
            textProfile.TextPositionOffsetX = Convert.ToInt32(Me.uiTextPositionFixedOffsetXOffsetTextbox.Text, CultureInfo.InvariantCulture)
        Else
            textProfile.TextPositionOffsetX = -1
        End If
        If Integer.TryParse(Me.uiTextPositionFixedOffsetYOffsetTextbox.Text, NumberStyles.Integer, CultureInfo.InvariantCulture, Nothing) Then
            textProfile.TextPositionOffsetY = Convert.ToInt32(Me.uiTextPositionFixedOffsetYOffsetTextbox.Text, CultureInfo.InvariantCulture)
        Else
            textProfile.TextPositionOffsetY = -1
        End If
        'Orientations
        If Me.uiTextOrientationHorizontalRadiobutton.Checked = True Then
            textProfile.TextOrientation = Orientation.Horizontal
        End If
        If Me.uiTextOrientationVerticalRadiobutton.Checked = True Then
            textProfile.TextOrientation = Orientation.Vertical
        End If
        If Me.uiTextOrientationRotateRadiobutton.Checked = True Then
            textProfile.TextOrientation = Orientation.FreeAngle
        End If
        ' A blank angle, or one that is no whole number, is saved as 0, not as the -1 marker used
        ' for the position boxes.
        ' LoadSettingsFromProfile writes the angle into the box without a negative check.
        If Integer.TryParse(Me.uiTextOrientationRotateAngleTextBox.Text, NumberStyles.Integer, CultureInfo.InvariantCulture, Nothing) Then
            ' MaxLength 4 and digit-only input limit a typed angle to 0 through 9999. No range
            ' check is made here.
            textProfile.TextOrientationFreeAngle = Convert.ToInt32(Me.uiTextOrientationRotateAngleTextBox.Text, CultureInfo.InvariantCulture)
        Else
            'Free angle should never be blank, but just incase...
            textProfile.TextOrientationFreeAngle = 0
        End If
        'Alignments
        If Me.uiTextAlignmentLeftRadiobutton.Checked = True Then
            textProfile.TextAlignment = ImageProcessor.Alignment.Left
        End If
        If Me.uiTextAlignmentCenterRadiobutton.Checked = True Then
            textProfile.TextAlignment = ImageProcessor.Alignment.Center
        End If
        If Me.uiTextAlignmentRightRadiobutton.Checked = True Then
            textProfile.TextAlignment = ImageProcessor.Alignment.Right
        End If
        'transparency
        textProfile.TextFontTransparencyPercentage = Me.uiTextTransparencyTrackbar.Value

        'Cleanup
        textProfile = Nothing
    End Sub

    ''' <summary>
    ''' Validates the values entered on the form.
    ''' </summary>
    ''' <returns>True if all the values entered into the control are valid, false otherwise.</returns>
    Public Function ControlSettingsValid() As Boolean Implements IImageSettingControl.ControlSettingsValid
        ' Only validate if the control is enabled
        If Me.Enabled = False Then Return True

        Dim s As String
        ' Validity is read from the error provider, not by parsing the boxes again. It therefore
        ' depends on ValidateNumericTextBox having run since the last change, which happens on
        ' TextChanged, EnabledChanged, Validating and at the end of a load.
        If Me.uiTextPositionMethodXAndYRadiobutton.Checked = True Then
            ' ErrorProvider.GetError returns an empty string when no error is set, so any other
            ' text means the box failed validation.
            s = uiErrorProvider.GetError(uiTextPositionXAndYXCoordinateTextbox)
            If s <> "" Then Return False
            s = uiErrorProvider.GetError(uiTextPositionXAndYYCoordinateTextbox)
            If s <> "" Then Return False
        ElseIf Me.uiTextPositionMethodFixedPostionWithOffsetRadiobutton.Checked = True Then
            ' Only the boxes for the selected positioning method are checked. An error left in the
            ' other method's boxes does not fail the control.
            s = uiErrorProvider.GetError(uiTextPositionFixedOffsetXOffsetTextbox)
            If s <> "" Then Return False
            s = uiErrorProvider.GetError(uiTextPositionFixedOffsetYOffsetTextbox)
            If s <> "" Then Return False
        End If

        ' The angle box is checked whatever orientation is selected, so an error left in it fails
        ' the control even when Horizontal or Vertical is chosen.
        s = uiErrorProvider.GetError(uiTextOrientationRotateAngleTextBox)
        If s <> "" Then Return False

        'Every test passed, return true
        Return True
    End Function

    ''' <summary>
    ''' Helper fucntion to validate all nmubers entered on the form.
    ''' </summary>
    Private Sub ValidateAllChildControls()
        'Validate all the numeric text boxes on the controls
        Helper.ValidateNumericTextBox(Me.uiTextPositionXAndYXCoordinateTextbox, Me.uiErrorProvider, False)
        ' Every numeric box is revalidated, including the disabled ones, so the error provider
        ' matches the loaded values before ControlSettingsValid reads it.
        Helper.ValidateNumericTextBox(Me.uiTextPositionXAndYYCoordinateTextbox, Me.uiErrorProvider, False)
        Helper.ValidateNumericTextBox(Me.uiTextPositionFixedOffsetXOffsetTextbox, Me.uiErrorProvider, False)
        Helper.ValidateNumericTextBox(Me.uiTextPositionFixedOffsetYOffsetTextbox, Me.uiErrorProvider, False)
        Helper.ValidateNumericTextBox(Me.uiTextOrientationRotateAngleTextBox, Me.uiErrorProvider, False)
    End Sub

#End Region


End Class
