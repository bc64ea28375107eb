Option Strict On
Option Explicit On
Option Infer Off

#Region "Namespaces"

Imports System.Globalization
Imports System.Windows.Forms

#End Region

Friend Class CroppingOptionsControl
    Implements IImageSettingControl

#Region "Methods"

#Region "Event Methods"

    Private Sub CroppingOptionsControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Return

    End Sub

    ''' <summary>
    ''' Only digits and control keys such as Backspace reach the box. This handler does not see
    ''' pasted text, so the Validating and TextChanged handlers still check the contents.
    ''' </summary>
    Private Sub NumberTextboxes_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles uiAreaYCoordinateTextbox.KeyPress, uiAreaXCoordinateTextbox.KeyPress, uiAreaWidthTextbox.KeyPress, uiAreaHeightTextbox.KeyPress
        ' For the validating of the text box's contents we:
        ' 1. Only validated number characters.

        If Char.IsNumber(e.KeyChar) = False AndAlso Char.IsControl(e.KeyChar) = False Then
            ' Marking the key handled drops the character before it reaches the box.
            e.Handled = True
        End If

        Return

    End Sub
    Private Sub NumberTextboxes_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uiAreaYCoordinateTextbox.Validating, uiAreaXCoordinateTextbox.Validating, uiAreaWidthTextbox.Validating, uiAreaHeightTextbox.Validating
        ' For the validating of the text box's contents we:
        ' 1. Only validated number characters.

        Dim theTextbox As TextBox
        theTextbox = DirectCast(sender, TextBox)

        ' The boxes are told apart by their Name string. Renaming a box in the designer makes it
        ' match no case, and it is then silently left unchecked.
        Select Case theTextbox.Name

            Case "uiAreaXCoordinateTextbox", "uiAreaYCoordinateTextbox"
                ' Coordinates pass False and width and height pass True. Keep these groupings the
                ' same in all three handlers and in ValidateAllChildControls.
                Helper.ValidateNumericTextBox(theTextbox, uiErrorProvider, False)
            Case "uiAreaWidthTextbox", "uiAreaHeightTextbox"
                Helper.ValidateNumericTextBox(theTextbox, uiErrorProvider, True)

        End Select

        Return

    End Sub
    Private Sub NumberTextboxes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiAreaYCoordinateTextbox.TextChanged, uiAreaXCoordinateTextbox.TextChanged, uiAreaWidthTextbox.TextChanged, uiAreaHeightTextbox.TextChanged
        ' For the text changing of the text box's contents we:
        ' 1. Ensure that the settings are valid.
        ' 2. Send the settings changed event.

        Dim theTextbox As TextBox
        theTextbox = DirectCast(sender, TextBox)

        Select Case theTextbox.Name

            Case "uiAreaXCoordinateTextbox", "uiAreaYCoordinateTextbox"
                Helper.ValidateNumericTextBox(theTextbox, uiErrorProvider, False)
            Case "uiAreaWidthTextbox", "uiAreaHeightTextbox"
                Helper.ValidateNumericTextBox(theTextbox, uiErrorProvider, True)

        End Select

        ' This is raised on every text change, including assignments made by code. Loading a
        ' profile therefore raises it once per box whose text actually changes.
        RaiseEvent SettingsChanged(Me, New EventArgs)

        Return

    End Sub
    ''' <summary>
    ''' The same check is re-run when a box's Enabled state changes, so its error mark is recomputed
    ''' then too.
    ''' </summary>
    Private Sub NumberTextboxes_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiAreaYCoordinateTextbox.EnabledChanged, uiAreaXCoordinateTextbox.EnabledChanged, uiAreaWidthTextbox.EnabledChanged, uiAreaHeightTextbox.EnabledChanged
        ' For the enabling or disabling of the text boxes contents we:
        ' 1. Ensure that the settings are valid.

        Dim theTextbox As TextBox
        theTextbox = DirectCast(sender, TextBox)

        Select Case theTextbox.Name

            Case "uiAreaXCoordinateTextbox", "uiAreaYCoordinateTextbox"
                Helper.ValidateNumericTextBox(theTextbox, uiErrorProvider, False)
            Case "uiAreaWidthTextbox", "uiAreaHeightTextbox"
                Helper.ValidateNumericTextBox(theTextbox, uiErrorProvider, True)

        End Select

        Return

    End Sub

    Private Sub uiVisuallySetCropAreaButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiVisuallySetCropAreaButton.Click
        ' For the visual setting of the cropping area we:
        ' 1. Load in the selected image rectangle.
        ' 2. Set all the area setters to point to that area.

        If _selectedImageFile Is Nothing Then
            MessageBox.Show(Me, My.Resources.Resource.BorderOptionsControl_VisualCroppingSelectImageFile_Message, My.Resources.Resource.BorderOptionsControl_VisualCroppingSelectImageFile_Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        ' Define the required variables.
        Dim theCropAreaRectangle As Rectangle
        ' If any box carries an error, the selector starts from an empty 0,0,0,0 rectangle.
        ' Convert.ToInt32 only runs when no error is set.
        If ControlSettingsValid() = True Then
            theCropAreaRectangle = New Rectangle(Convert.ToInt32(uiAreaXCoordinateTextbox.Text, CultureInfo.InvariantCulture), Convert.ToInt32(uiAreaYCoordinateTextbox.Text, CultureInfo.InvariantCulture), Convert.ToInt32(uiAreaWidthTextbox.Text, CultureInfo.InvariantCulture), Convert.ToInt32(uiAreaHeightTextbox.Text, CultureInfo.InvariantCulture))
        Else
            theCropAreaRectangle = New Rectangle(0, 0, 0, 0)
        End If

        ' Set up and show the crop area selector.
        Dim theImageProcessor As New AcumenImageProcessor.ImageProcessor
        theImageProcessor.Load(_selectedImageFile)

        Dim theCroppingChoiceForm As New CropAreaSelectionForm
        theCroppingChoiceForm.CropRectangle = theCropAreaRectangle
        theCroppingChoiceForm.ImageToCrop = theImageProcessor.ProcessImage

        ' Each Text assignment below raises TextChanged, which validates and raises
        ' SettingsChanged. With the explicit raise, one confirmed selection can raise it up to
        ' five times.
        If theCroppingChoiceForm.ShowDialog(Me) = DialogResult.OK Then
            ' Assign the values back to this form.
            uiAreaHeightTextbox.Text = theCroppingChoiceForm.CropRectangle.Height.ToString(CultureInfo.CurrentCulture)
            uiAreaWidthTextbox.Text = theCroppingChoiceForm.CropRectangle.Width.ToString(CultureInfo.CurrentCulture)
            uiAreaXCoordinateTextbox.Text = theCroppingChoiceForm.CropRectangle.X.ToString(CultureInfo.CurrentCulture)
            uiAreaYCoordinateTextbox.Text = theCroppingChoiceForm.CropRectangle.Y.ToString(CultureInfo.CurrentCulture)

            ' Send the settings changed event.
            RaiseEvent SettingsChanged(Me, New EventArgs)
        End If

        ' Both objects are created on each click and released here, the form first.
        theCroppingChoiceForm.Dispose()
        theCroppingChoiceForm = Nothing
        theImageProcessor.Dispose()

    End Sub

#End Region

    Public Sub InitializeControl() Implements IImageSettingControl.InitializeControl
        ' For the form initialisation we:
        ' 1. Call the resource control subroutine.

        ' Call the resource control method to resource everything.
        ResourceControl()

        Return

    End Sub
    Public Sub ResourceControl() Implements IImageSettingControl.ResourceControl
        ' For the form resouring we:
        ' 1. Resoure the group boxes.
        ' 2. Resoure the labels.
        ' 3. Resoure the buttons.

        Me.uiCropAreaGroupbox.Text = My.Resources.Resource.BorderOptionsControl_uiCropAreaGroupbox
        Me.uiAreaXCoordinateLabel.Text = My.Resources.Resource.BorderOptionsControl_uiAreaXCoordinateLabel
        Me.uiAreaYCoordinateLabel.Text = My.Resources.Resource.BorderOptionsControl_uiAreaYCoordinateLabel
        Me.uiAreaWidthLabel.Text = My.Resources.Resource.BorderOptionsControl_uiAreaWidthLabel
        Me.uiAreaHeightLabel.Text = My.Resources.Resource.BorderOptionsControl_uiAreaHeightLabel
        Me.uiVisuallySetCropAreaButton.Text = My.Resources.Resource.BorderOptionsControl_uiVisuallySetCropAreaButton

        Return

    End Sub
    Public Sub LoadSettingsFromProfile(ByVal theProfile As ProfileSettings.Profile) Implements DalvoRix.IImageSettingControl.LoadSettingsFromProfile
        ' For the loading of settings we:
        ' 1. Get the cropping profile info.
        ' 2. Set the control settings to those of the profile.
        ' 3. Ensure the control is valid.

        If theProfile Is Nothing Then Throw New ArgumentNullException("theProfile")

        ' Get the crop area information and enter the values.
        With theProfile.Crop
            ' A negative stored value means unset and shows as an empty box. This mirrors
            ' SaveSettingsToProfile, where an empty box is stored as -1 and shows as empty again
            ' on load.
            If .CropHeight >= 0 Then
                Me.uiAreaHeightTextbox.Text = .CropHeight.ToString(CultureInfo.CurrentCulture)
            Else
                Me.uiAreaHeightTextbox.Text = ""
            End If
            If .CropWidth >= 0 Then
                Me.uiAreaWidthTextbox.Text = .CropWidth.ToString(CultureInfo.CurrentCulture)
            Else
                Me.uiAreaWidthTextbox.Text = ""
            End If
            If .CropXCoordinate >= 0 Then
                Me.uiAreaXCoordinateTextbox.Text = .CropXCoordinate.ToString(CultureInfo.CurrentCulture)
            Else
                Me.uiAreaXCoordinateTextbox.Text = ""
            End If
            If .CropYCoordinate >= 0 Then
                Me.uiAreaYCoordinateTextbox.Text = .CropYCoordinate.ToString(CultureInfo.CurrentCulture)
            Else
                Me.uiAreaYCoordinateTextbox.Text = ""
            End If
        End With

        ' Ensure all boxes are validated.
        ValidateAllChildControls()

        Return

    End Sub
    Public Sub SaveSettingsToProfile(ByVal theProfile As ProfileSettings.Profile) Implements DalvoRix.IImageSettingControl.SaveSettingsToProfile
        ' For the saving of settings we:
        ' 1. Get the cropping profile info.
        ' 2. Save all the control settings to the profile.

        If theProfile Is Nothing Then Throw New ArgumentNullException("theProfile")

        ' The text is parsed without consulting ControlSettingsValid, so callers check validity
        ' first. Text that is no whole number is stored like an empty box. MaxLength 5 keeps
        ' typed values at 99999 or below, well inside Int32.
        With theProfile.Crop
            If Integer.TryParse(Me.uiAreaHeightTextbox.Text, NumberStyles.Integer, CultureInfo.InvariantCulture, Nothing) Then
                .CropHeight = Convert.ToInt32(Me.uiAreaHeightTextbox.Text, CultureInfo.InvariantCulture)
            Else
                ' -1 records an empty box, or text that is no number. Any negative value reads
                ' back as empty.
                .CropHeight = -1
            End If
            If Integer.TryParse(Me.uiAreaWidthTextbox.Text, NumberStyles.Integer, CultureInfo.InvariantCulture, Nothing) Then
                .CropWidth = Convert.ToInt32(Me.uiAreaWidthTextbox.Text, CultureInfo.InvariantCulture)
            Else
                .CropWidth = -1
            End If
            If Integer.TryParse(Me.uiAreaXCoordinateTextbox.Text, NumberStyles.Integer, CultureInfo.InvariantCulture, Nothing) Then
                .CropXCoordinate = Convert.ToInt32(Me.uiAreaXCoordinateTextbox.Text, CultureInfo.InvariantCulture)
            Else
                .CropXCoordinate = -1
            End If
            If Integer.TryParse(Me.uiAreaYCoordinateTextbox.Text, NumberStyles.Integer, CultureInfo.InvariantCulture, Nothing) Then
                .CropYCoordinate = Convert.ToInt32(Me.uiAreaYCoordinateTextbox.Text, CultureInfo.InvariantCulture)
            Else
                .CropYCoordinate = -1
            End If
        End With

        Return

    End Sub
    ''' <summary>
    ''' Validity is read from the error provider, so it reflects only the last
    ''' ValidateNumericTextBox run on each box. An empty error string means no error.
    ''' </summary>
    Public Function ControlSettingsValid() As Boolean Implements DalvoRix.IImageSettingControl.ControlSettingsValid
        ' For the valid checking of the control we:
        ' 1. See if any error providers have error message set on this control.
        ' 2. If there are no error messages; then return true.

        If Me.Enabled = False Then Return True

        ' A disabled control is treated as valid whatever errors its boxes carry.
        If uiErrorProvider.GetError(uiAreaHeightTextbox) <> "" Then Return False
        If uiErrorProvider.GetError(uiAreaWidthTextbox) <> "" Then Return False
        If uiErrorProvider.GetError(uiAreaXCoordinateTextbox) <> "" Then Return False
        If uiErrorProvider.GetError(uiAreaYCoordinateTextbox) <> "" Then Return False

        Return True

    End Function
    ''' <summary>
    ''' The True and False flags here must match the per-name cases in the event handlers.
    ''' </summary>
    Private Sub ValidateAllChildControls()
        ' This method will perform a simple task:
        ' 1. Validate all the child controls of this control.

        Helper.ValidateNumericTextBox(uiAreaHeightTextbox, uiErrorProvider, True)
        Helper.ValidateNumericTextBox(uiAreaWidthTextbox, uiErrorProvider, True)
        Helper.ValidateNumericTextBox(uiAreaXCoordinateTextbox, uiErrorProvider, False)
        Helper.ValidateNumericTextBox(uiAreaYCoordinateTextbox, uiErrorProvider, False)

    End Sub

#End Region

#Region "Events"

    Public Event SettingsChanged As EventHandler(Of EventArgs) Implements IImageSettingControl.SettingsChanged

#End Region

#Region "Properties"

    Public Property SelectedImageFile() As AcumenImageProcessor.ImageFile
        Get
            Return _selectedImageFile
        End Get
        Set(ByVal value As AcumenImageProcessor.ImageFile)
            _selectedImageFile = value
        End Set
    End Property
    ''' <summary>
    ''' This stays Nothing until a caller sets it. The visual crop button refuses to open the
    ''' selector while it is Nothing.
    ''' </summary>
    Dim _selectedImageFile As AcumenImageProcessor.ImageFile

#End Region

End Class
