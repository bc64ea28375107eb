Imports System.Globalization
Imports System.ComponentModel
Imports DalvoRix.ProfileSettings

''' <summary>
''' A user control that allows the user to set resizing options
''' </summary>
''' <remarks></remarks>
Friend Class ResizingOptionsControl
  Inherits UserControl
  Implements IImageSettingControl

#Region "Properites"
#Region "Public Enumerations"
  ''' <summary>
  ''' Defines the different methods of resizing images
  ''' </summary>
  ''' <remarks></remarks>
  Public Enum ResizingMethod As Integer
    ''' <summary>
    ''' Members take implicit values 0 to 6 in declaration order, so reordering or inserting a
    ''' member changes the number behind each existing one.
    ''' </summary>
    HeightAndWidth
    Percentage
    ScaleHeight
    ScaleWidth
    MaximumSize
    WithinDimensions
    ScaleByLargestDimension
  End Enum

#End Region
#End Region
#Region "Event Handlers"
  'This event is fired whenever there is a possible change to the settings
  Public Event SettingsChanged As EventHandler(Of EventArgs) Implements IImageSettingControl.SettingsChanged

  Private Sub ResizingOptionsControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

  End Sub

  ''' <summary>
  ''' This method handles any checked changed event from the method radio buttons.
  ''' This changes what options are enabled or disabled.
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub uiResizingMethodRadiobuttons_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
                   uiResizingMethodWithinDimensionsRadiobutton.CheckedChanged, _
                   uiResizingMethodScaleWidthRadiobutton.CheckedChanged, _
                   uiResizingMethodScaleHeightRadiobutton.CheckedChanged, _
                   uiResizingMethodPercentageRadiobutton.CheckedChanged, _
                   uiResizingMethodMaximumSizeRadiobutton.CheckedChanged, _
                   uiResizingMethodHeightWidthRadiobutton.CheckedChanged, _
                   uiResizingMethodScaleByLargestDimensionRadiobutton.CheckedChanged

    'disable all the textboxes and labels
    Me.uiSizeWidthLabel.Enabled = False
    ' Moving the selection raises CheckedChanged on both buttons, so this reset runs twice and
    ' only the newly checked button re-enables its boxes below. Each change of Enabled also fires
    ' NumberTextboxes_EnabledChanged, which validates that box again.
    Me.uiSizeWidthTextbox.Enabled = False
    Me.uiSizeHeightLabel.Enabled = False
    Me.uiSizeHeightTextbox.Enabled = False
    Me.uiSizePercentageLabel.Enabled = False
    Me.uiSizePercentageTextbox.Enabled = False
    Me.uiSizeDimensionLabel.Enabled = False
    Me.uiSizeDimensionTextbox.Enabled = False

    'cast the sender to the type needed
    Dim SenderRadioButton As RadioButton = CType(sender, RadioButton)

    'Only do something if it is checked...which will be twice
    If SenderRadioButton.Checked Then

      'Enable the ones needed for the certain radio.  I do this by name
      Select Case SenderRadioButton.Name
        ' Matching is on the Name strings, not Text, so resource texts do not affect it; renaming
        ' a radio button in the designer sends it silently to Case Else.
        Case "uiResizingMethodHeightWidthRadiobutton", "uiResizingMethodMaximumSizeRadiobutton", _
          "uiResizingMethodWithinDimensionsRadiobutton"
          Me.uiSizeWidthLabel.Enabled = True
          Me.uiSizeWidthTextbox.Enabled = True
          Me.uiSizeHeightLabel.Enabled = True
          Me.uiSizeHeightTextbox.Enabled = True
        Case "uiResizingMethodPercentageRadiobutton"
          Me.uiSizePercentageLabel.Enabled = True
          Me.uiSizePercentageTextbox.Enabled = True

        Case "uiResizingMethodScaleByLargestDimensionRadiobutton"
          Me.uiSizeDimensionLabel.Enabled = True
          Me.uiSizeDimensionTextbox.Enabled = True

        Case "uiResizingMethodScaleHeightRadiobutton"
          Me.uiSizeHeightLabel.Enabled = True
          Me.uiSizeHeightTextbox.Enabled = True
        Case "uiResizingMethodScaleWidthRadiobutton"
          Me.uiSizeWidthLabel.Enabled = True
          Me.uiSizeWidthTextbox.Enabled = True
        ' Any other name enables width and height, the same boxes as Height and Width.
        Case Else
          Me.uiSizeWidthLabel.Enabled = True
          Me.uiSizeWidthTextbox.Enabled = True
          Me.uiSizeHeightLabel.Enabled = True
          Me.uiSizeHeightTextbox.Enabled = True
      End Select

      'raise the event that the settings changed
      RaiseEvent SettingsChanged(Me, New EventArgs)

    End If

  End Sub

  ''' <summary>
  ''' This permits only numbers to be entered in the textboxes
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub NumberTextboxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles uiSizePercentageTextbox.KeyPress, _
                      uiSizeWidthTextbox.KeyPress, _
                      uiSizeHeightTextbox.KeyPress, _
                      uiSizeDimensionTextbox.KeyPress

    'if it is not a number and not a control key, then handle it
    If Not Char.IsNumber(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
      ' Marking the key handled drops the character. Control characters pass, so Backspace still
      ' works; text that arrives another way is still checked by the TextChanged validation.
      e.Handled = True

    End If

  End Sub

  ''' <summary>
  ''' This does some validation on the textboxes
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub NumberTextboxes_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uiSizePercentageTextbox.Validating, _
                        uiSizeWidthTextbox.Validating, _
                        uiSizeHeightTextbox.Validating, _
                        uiSizeDimensionTextbox.Validating

    'Validate the numeric textbox with a external helper function
    Helper.ValidateNumericTextBox(CType(sender, TextBox), Me.uiErrorProvider, True)

  End Sub

  ''' <summary>
  ''' This event runs whenever the text of the textboxes change
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub NumberTextboxes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiSizePercentageTextbox.TextChanged, _
                      uiSizeWidthTextbox.TextChanged, _
                      uiSizeHeightTextbox.TextChanged, _
                      uiSizeDimensionTextbox.TextChanged

    'Validate the numeric textbox with a external helper function
    Helper.ValidateNumericTextBox(CType(sender, TextBox), Me.uiErrorProvider, True)

    'raise the event that the settings changed
    RaiseEvent SettingsChanged(Me, New EventArgs)
  End Sub

  ''' <summary>
  ''' This validates the text in the numeric textbox that has only become enabled or disabled
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub NumberTextboxes_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiSizePercentageTextbox.EnabledChanged, _
                      uiSizeWidthTextbox.EnabledChanged, _
                      uiSizeHeightTextbox.EnabledChanged, _
                      uiSizeDimensionTextbox.EnabledChanged


    'Validate the numeric textbox with a external helper function
    Helper.ValidateNumericTextBox(CType(sender, TextBox), Me.uiErrorProvider, True)

  End Sub

#End Region
#Region "Public Methods"
  ''' <summary>
  ''' This is where we initialize the control
  ''' </summary>
  ''' <remarks></remarks>
  Public Sub InitializeControl() Implements IImageSettingControl.InitializeControl

    'resource the control
    ResourceControl()

  End Sub

  ''' <summary>
  ''' Implements the IImageSettingControl. Sets the text of the control from the resources
  ''' </summary>
  ''' <remarks></remarks>
  Public Sub ResourceControl() Implements IImageSettingControl.ResourceControl
    'Resource the text
    uiResizingMethodGroupbox.Text = My.Resources.Resource.ResizingOptionsControl_uiResizingMethodGroupbox
    ' These replace the English texts set in the designer. Names stay unchanged, so the name
    ' matching in the CheckedChanged handler still works in every language.
    uiResizingMethodHeightWidthRadiobutton.Text = My.Resources.Resource.ResizingOptionsControl_uiResizingMethodHeightWidthRadiobutton
    uiResizingMethodPercentageRadiobutton.Text = My.Resources.Resource.ResizingOptionsControl_uiResizingMethodPercentageRadiobutton
    uiResizingMethodScaleHeightRadiobutton.Text = My.Resources.Resource.ResizingOptionsControl_uiResizingMethodScaleHeightRadiobutton
    uiResizingMethodScaleWidthRadiobutton.Text = My.Resources.Resource.ResizingOptionsControl_uiResizingMethodScaleWidthRadiobutton
    uiResizingMethodMaximumSizeRadiobutton.Text = My.Resources.Resource.ResizingOptionsControl_uiResizingMethodMaximumSizeRadiobutton
    uiResizingMethodWithinDimensionsRadiobutton.Text = My.Resources.Resource.ResizingOptionsControl_uiResizingMethodWithinDimensionsRadiobutton
    uiResizingMethodScaleByLargestDimensionRadiobutton.Text = My.Resources.Resource.ResizingOptionsControl_uiResizingMethodScaleByLargestDimensionRadiobutton
    uiResizingSizeGroupbox.Text = My.Resources.Resource.ResizingOptionsControl_uiResizingSizeGroupbox
    uiSizeWidthLabel.Text = My.Resources.Resource.ResizingOptionsControl_uiSizeWidthLabel
    uiSizeHeightLabel.Text = My.Resources.Resource.ResizingOptionsControl_uiSizeHeightLabel
    uiSizePercentageLabel.Text = My.Resources.Resource.ResizingOptionsControl_uiSizePercentageLabel
    uiSizeDimensionLabel.Text = My.Resources.Resource.ResizingOptionsControl_uiSizeDimensionLabel
  End Sub

  ''' <summary>
  ''' Loads the settings from the settings object
  ''' </summary>
  ''' <remarks></remarks>
  Public Sub LoadSettingsFromProfile(ByVal theProfile As Profile) Implements IImageSettingControl.LoadSettingsFromProfile

    'Do some error checking incase someone forgot to call the Initialize
    If theProfile Is Nothing Then
      ' Checked before theProfile.Resizing is read, so a missing profile gives
      ' ArgumentNullException naming the parameter.
      Throw New ArgumentNullException("theProfile")
    End If

    'Get the resizing settings
    Dim Resizing As ResizingProfile = theProfile.Resizing

    'load the resize method radio buttons
    Select Case Resizing.ResizeMethod
      ' A stored value outside the seven members matches no case and leaves the current button
      ' checked, which is Height and Width from the designer unless changed.
      Case ResizingMethod.HeightAndWidth
        Me.uiResizingMethodHeightWidthRadiobutton.Checked = True
      Case ResizingMethod.MaximumSize
        Me.uiResizingMethodMaximumSizeRadiobutton.Checked = True
      Case ResizingMethod.Percentage
        Me.uiResizingMethodPercentageRadiobutton.Checked = True
      Case ResizingMethod.ScaleByLargestDimension
        Me.uiResizingMethodScaleByLargestDimensionRadiobutton.Checked = True
      Case ResizingMethod.ScaleHeight
        Me.uiResizingMethodScaleHeightRadiobutton.Checked = True
      Case ResizingMethod.ScaleWidth
        Me.uiResizingMethodScaleWidthRadiobutton.Checked = True
      Case ResizingMethod.WithinDimensions
        Me.uiResizingMethodWithinDimensionsRadiobutton.Checked = True
    End Select

    '-1 is null - know that is poor, but it came down to either allowing floating point number for a decimal data type
    'or using a value that is not possible to the property
    'load the settings from the various Resizing settings
    If Resizing.ResizeDimension >= 0 Then
      ' Setting Text raises TextChanged, which validates the box and raises SettingsChanged, so
      ' one load can raise that event several times.
      Me.uiSizeDimensionTextbox.Text = Resizing.ResizeDimension.ToString(CultureInfo.CurrentCulture())
    Else
      Me.uiSizeDimensionTextbox.Text = ""
    End If

    ' Negative values, including the -1 written by SaveSettingsToProfile, load as an empty box.
    If Resizing.ResizeHeight >= 0 Then
      Me.uiSizeHeightTextbox.Text = Resizing.ResizeHeight.ToString(CultureInfo.CurrentCulture())
    Else
      Me.uiSizeHeightTextbox.Text = ""
    End If

    If Resizing.ResizePercentage >= 0 Then
      Me.uiSizePercentageTextbox.Text = Resizing.ResizePercentage.ToString(CultureInfo.CurrentCulture())
    Else
      Me.uiSizePercentageTextbox.Text = ""
    End If

    If Resizing.ResizeWidth >= 0 Then
      Me.uiSizeWidthTextbox.Text = Resizing.ResizeWidth.ToString(CultureInfo.CurrentCulture())
    Else
      Me.uiSizeWidthTextbox.Text = ""
    End If

    'Validate ALL Children controls in a crude way, but still does the job
    ValidateAllChildControls()

  End Sub

  ''' <summary>
  ''' Saves the settings to the settings object
  ''' </summary>
  ''' <param name="theProfile"></param>
  ''' <remarks></remarks>
  Public Sub SaveSettingsToProfile(ByVal theProfile As ProfileSettings.Profile) Implements IImageSettingControl.SaveSettingsToProfile
    'Do some error checking incase someone forgot to call the Initialize
    If theProfile Is Nothing Then
      ' Same guard as in LoadSettingsFromProfile; nothing is written to the profile when it is
      ' missing.
      Throw New ArgumentNullException("theProfile")
    End If

    'Get the resizing settings
    Dim Resizing As ResizingProfile = theProfile.Resizing

    'Get the appropriate resize method
    If uiResizingMethodHeightWidthRadiobutton.Checked Then
      ' The seven buttons share one group box, so at most one of these assignments runs; if none
      ' is checked, ResizeMethod keeps the value it already had.
      Resizing.ResizeMethod = DalvoRix.ResizingOptionsControl.ResizingMethod.HeightAndWidth
    End If

    If uiResizingMethodPercentageRadiobutton.Checked Then
      Resizing.ResizeMethod = DalvoRix.ResizingOptionsControl.ResizingMethod.Percentage
    End If

    If uiResizingMethodScaleHeightRadiobutton.Checked Then
      Resizing.ResizeMethod = DalvoRix.ResizingOptionsControl.ResizingMethod.ScaleHeight
    End If

    If uiResizingMethodScaleWidthRadiobutton.Checked Then
      Resizing.ResizeMethod = DalvoRix.ResizingOptionsControl.ResizingMethod.ScaleWidth
    End If

    If uiResizingMethodMaximumSizeRadiobutton.Checked Then
      Resizing.ResizeMethod = DalvoRix.ResizingOptionsControl.ResizingMethod.MaximumSize
    End If

    If uiResizingMethodWithinDimensionsRadiobutton.Checked Then
      Resizing.ResizeMethod = DalvoRix.ResizingOptionsControl.ResizingMethod.WithinDimensions
    End If

    If uiResizingMethodScaleByLargestDimensionRadiobutton.Checked Then
      Resizing.ResizeMethod = DalvoRix.ResizingOptionsControl.ResizingMethod.ScaleByLargestDimension
    End If

    '-1 is null - know that is poor, but it came down to either allowing floating point number for a decimal data type
    'or using a value that is not possible to the property
    'save the settings from the various Resizing settings
    If Integer.TryParse(uiSizeDimensionTextbox.Text, NumberStyles.Integer, CultureInfo.InvariantCulture, Nothing) Then

      ' Typed text holds digits only, and MaxLength 5 caps it at 99999 (percentage is capped at
      ' 9999 by MaxLength 4), well inside Int32. An empty box, or pasted text that is no number,
      ' is stored as -1 instead of being parsed.
      Resizing.ResizeDimension = Convert.ToInt32(uiSizeDimensionTextbox.Text, CultureInfo.InvariantCulture)
    Else
      ' -1 stands for "no value", matching the >= 0 test in LoadSettingsFromProfile; a stored 0
      ' therefore loads back as "0", not as empty.
      Resizing.ResizeDimension = -1
    End If

    ' Each box is saved whether or not it is enabled, so values for sizes the chosen method does
    ' not use are kept in the profile.
    If Integer.TryParse(uiSizeHeightTextbox.Text, NumberStyles.Integer, CultureInfo.InvariantCulture, Nothing) Then
      Resizing.ResizeHeight = Convert.ToInt32(uiSizeHeightTextbox.Text, CultureInfo.InvariantCulture)
    Else
      Resizing.ResizeHeight = -1
    End If

    If Integer.TryParse(uiSizePercentageTextbox.Text, NumberStyles.Integer, CultureInfo.InvariantCulture, Nothing) Then
      Resizing.ResizePercentage = Convert.ToInt32(uiSizePercentageTextbox.Text, CultureInfo.InvariantCulture)
    Else
      Resizing.ResizePercentage = -1
    End If

    If Integer.TryParse(uiSizeWidthTextbox.Text, NumberStyles.Integer, CultureInfo.InvariantCulture, Nothing) Then
      Resizing.ResizeWidth = Convert.ToInt32(uiSizeWidthTextbox.Text, CultureInfo.InvariantCulture)
    Else
      Resizing.ResizeWidth = -1
    End If
  End Sub

  ''' <summary>
  ''' Runs a complete check of the data when the Next Form button is clicked
  ''' </summary>
  ''' <remarks></remarks>
  Public Function ControlSettingsValid() As Boolean Implements IImageSettingControl.ControlSettingsValid

    'Makes us not have to validate disabled UserControls
    If Me.Enabled = False Then
      ' A disabled control counts as valid without looking at any of its boxes.
      Return True
    End If

    'Check for a validation error tooltip from the textboxes, and if one is found return False
    If uiErrorProvider.GetError(Me.uiSizeDimensionTextbox) <> "" Then
      ' GetError returns an empty string when no error is set on the box; any other text fails the
      ' whole control.
      Return False
    End If

    ' All four boxes are checked whether or not the chosen method enables them.
    If uiErrorProvider.GetError(Me.uiSizeHeightTextbox) <> "" Then
      Return False
    End If

    If uiErrorProvider.GetError(Me.uiSizePercentageTextbox) <> "" Then
      Return False
    End If

    If uiErrorProvider.GetError(Me.uiSizeWidthTextbox) <> "" Then
      Return False
    End If

    'If we made it all the way here, then we are valid
    Return True

  End Function

#End Region
#Region "Private Methods"
  ''' <summary>
  ''' This validates all of the child controls. This is a hack, but it works
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub ValidateAllChildControls()

    'Validate the numeric textbox with a external helper function
    Helper.ValidateNumericTextBox(uiSizeDimensionTextbox, Me.uiErrorProvider, False)
    ' This runs only after every box has its loaded text, so each check sees the final values. It
    ' passes False where the event handlers pass True.
    Helper.ValidateNumericTextBox(uiSizeHeightTextbox, Me.uiErrorProvider, False)
    Helper.ValidateNumericTextBox(uiSizePercentageTextbox, Me.uiErrorProvider, False)
    Helper.ValidateNumericTextBox(uiSizeWidthTextbox, Me.uiErrorProvider, False)

  End Sub

#End Region
End Class
