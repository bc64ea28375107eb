' A WinForms user control that edits a border's four edge sizes and its fill, and moves them
' between text boxes and a profile's Border settings. LoadSettingsFromProfile fills the boxes and
' the fill preview, then checks each box again; SaveSettingsToProfile writes the values back. The
' four size boxes share key, validation, text and enabled handlers that all report through one
' error provider, and ControlSettingsValid reads that provider. _borderFill is the state shared by
' the colour button, the preview control and the profile. Edits to a size or to the fill raise
' SettingsChanged.
Option Strict On
Option Explicit On
Imports System.Globalization
Imports System.ComponentModel
Imports DalvoRix.AcumenImageProcessor
Imports System.Windows.Forms

Partial Friend Class BorderOptionsControl
    Inherits UserControl
    Implements IImageSettingControl

    ''' <summary>
    ''' Starts as a new Fill. It is replaced when a profile is loaded or when the fill dialog is
    ''' confirmed, and it is copied into the profile on save.
    ''' </summary>
    Private _borderFill As New Fill

    Public Event SettingsChanged As EventHandler(Of EventArgs) Implements IImageSettingControl.SettingsChanged

    Private Sub BorderOptionsControl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Pasted text does not pass through KeyPress, so the TextChanged and Validating handlers still
    ''' check what actually ends up in the box.
    ''' </summary>
    Private Sub NumberTextboxes_KeyPress( _
    ByVal sender As Object, _
    ByVal e As KeyPressEventArgs) _
    Handles _
        uiSizeBottomTextbox.KeyPress, _
        uiSizeLeftTextbox.KeyPress, _
        uiSizeRightTextbox.KeyPress, _
        uiSizeTopTextbox.KeyPress

        ' Setting Handled drops the character, so letters and the minus sign never reach the box,
        ' while Backspace and other control keys still work.
        If Not Char.IsNumber(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub NumberTextboxes_Validating( _
    ByVal sender As Object, _
    ByVal e As CancelEventArgs) _
    Handles _
        uiSizeBottomTextbox.Validating, _
        uiSizeLeftTextbox.Validating, _
        uiSizeRightTextbox.Validating, _
        uiSizeTopTextbox.Validating

        ' e.Cancel is never set, so focus can leave a box that shows an error.
        ' ControlSettingsValid later reports that error instead.
        Helper.ValidateNumericTextBox(CType(sender, TextBox), Me.uiErrorProvider, False)
    End Sub

    Private Sub NumberTextboxes_TextChanged( _
    ByVal sender As Object, _
    ByVal e As EventArgs) _
    Handles _
        uiSizeBottomTextbox.TextChanged, _
        uiSizeLeftTextbox.TextChanged, _
        uiSizeRightTextbox.TextChanged, _
        uiSizeTopTextbox.TextChanged

        ' Validation runs before the event is raised, so a listener that calls
        ' ControlSettingsValid sees the error state for the new text. Assigning Text during
        ' LoadSettingsFromProfile also reaches this handler.
        Helper.ValidateNumericTextBox(CType(sender, TextBox), Me.uiErrorProvider, False)
        RaiseEvent SettingsChanged(Me, New EventArgs)
    End Sub

    Private Sub NumberTextboxes_EnabledChanged( _
    ByVal sender As Object, _
    ByVal e As EventArgs) _
    Handles _
        uiSizeBottomTextbox.EnabledChanged, _
        uiSizeLeftTextbox.EnabledChanged, _
        uiSizeRightTextbox.EnabledChanged, _
        uiSizeTopTextbox.EnabledChanged

        ' Enabling or disabling a box reruns the same check, which keeps its error provider entry
        ' up to date.
        Helper.ValidateNumericTextBox(CType(sender, TextBox), Me.uiErrorProvider, False)
    End Sub

    Private Sub uiBorderColourChooseColourButton_Click( _
    ByVal sender As Object, _
    ByVal e As EventArgs) _
    Handles uiBorderColorChooseColorButton.Click
        ' The dialog opens on the current fill. The fill, the preview and the event change only
        ' when the dialog was not cancelled.
        Dim ColourSelectionForm As New FillSelectionForm
        With ColourSelectionForm
            .SelectedFill = _borderFill
            .ShowDialog(Me)
            If Not .HasCanceled Then
                _borderFill = .SelectedFill
                uiBorderColorFillPreviewControl.SelectedFill = _borderFill
                RaiseEvent SettingsChanged(Me, New EventArgs)
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' on both paths.
            .Dispose()
        End With
    End Sub

    Public Sub InitializeControl() Implements IImageSettingControl.InitializeControl
        ResourceControl()
        ' Until a profile is loaded, the preview shows the default new Fill.
        uiBorderColorFillPreviewControl.SelectedFill = _borderFill
    End Sub

    Public Sub ResourceControl() Implements IImageSettingControl.ResourceControl
        uiBorderSizeGroupbox.Text = My.Resources.Resource.BorderOptionsControl_uiBorderSizeGroupbox
        uiSizeTopLabel.Text = My.Resources.Resource.BorderOptionsControl_uiSizeTopLabel
        uiSizeBottomLabel.Text = My.Resources.Resource.BorderOptionsControl_uiSizeBottomLabel
        uiSizeLeftLabel.Text = My.Resources.Resource.BorderOptionsControl_uiSizeLeftLabel
        uiSizeRightLabel.Text = My.Resources.Resource.BorderOptionsControl_uiSizeRightLabel
        uiBorderColorGroupbox.Text = My.Resources.Resource.BorderOptionsControl_uiBorderColorGroupbox
        uiBorderColorChooseColorButton.Text = My.Resources.Resource.BorderOptionsControl_uiBorderColorChooseColorButton
    End Sub

    ''' <summary>
    ''' Each negative size becomes an empty box and each other size becomes its digits. For example,
    ''' BorderTop = 5 shows "5", and BorderTop = -1 shows "".
    ''' </summary>
    Public Sub LoadSettingsFromProfile(ByVal theProfile As ProfileSettings.Profile) Implements IImageSettingControl.LoadSettingsFromProfile
        If theProfile Is Nothing Then
            Throw New ArgumentNullException("theProfile")
        End If

        With theProfile.Border
            If .BorderBottom >= 0 Then
                Me.uiSizeBottomTextbox.Text = .BorderBottom.ToString(CultureInfo.CurrentCulture)
            Else
                Me.uiSizeBottomTextbox.Text = ""
            End If
            If .BorderLeft >= 0 Then
                Me.uiSizeLeftTextbox.Text = .BorderLeft.ToString(CultureInfo.CurrentCulture)
            Else
                Me.uiSizeLeftTextbox.Text = ""
            End If
            If .BorderRight >= 0 Then
                Me.uiSizeRightTextbox.Text = .BorderRight.ToString(CultureInfo.CurrentCulture)
            Else
                Me.uiSizeRightTextbox.Text = ""
            End If
            If .BorderTop >= 0 Then
                Me.uiSizeTopTextbox.Text = .BorderTop.ToString(CultureInfo.CurrentCulture)
            Else
                Me.uiSizeTopTextbox.Text = ""
            End If
            _borderFill = .BorderFill
            uiBorderColorFillPreviewControl.SelectedFill = _borderFill
        End With
        ' Setting Text raises TextChanged only when the text actually changes. This explicit pass
        ' makes sure every box is checked, even one whose text was already equal to the loaded
        ' value.
        Me.ValidateAllChildControls()
    End Sub

    Public Sub SaveSettingsToProfile(ByVal theProfile As ProfileSettings.Profile) Implements IImageSettingControl.SaveSettingsToProfile
        If theProfile Is Nothing Then
            Throw New ArgumentNullException("theProfile")
        End If

        With theProfile.Border
            ' TryParse is called with Nothing, so it only tests the text, and Convert.ToInt32 then
            ' does the real parse. For example, "12" stores 12, while "" or "99999999999", which
            ' is too large for Int32, fails the test and stores -1.
            If Integer.TryParse(Me.uiSizeBottomTextbox.Text, NumberStyles.Integer, CultureInfo.InvariantCulture, Nothing) Then
                .BorderBottom = Convert.ToInt32(Me.uiSizeBottomTextbox.Text, CultureInfo.InvariantCulture)
            Else
                ' An empty box, or one whose text is no number, is stored as -1, and
                ' LoadSettingsFromProfile turns any negative value back into an empty box, so -1
                ' means "no value" in both directions.
                .BorderBottom = -1
            End If
            If Integer.TryParse(Me.uiSizeLeftTextbox.Text, NumberStyles.Integer, CultureInfo.InvariantCulture, Nothing) Then
                .BorderLeft = Convert.ToInt32(Me.uiSizeLeftTextbox.Text, CultureInfo.InvariantCulture)
            Else
                .BorderLeft = -1
            End If
            If Integer.TryParse(Me.uiSizeRightTextbox.Text, NumberStyles.Integer, CultureInfo.InvariantCulture, Nothing) Then
                .BorderRight = Convert.ToInt32(Me.uiSizeRightTextbox.Text, CultureInfo.InvariantCulture)
            Else
                .BorderRight = -1
            End If
            If Integer.TryParse(Me.uiSizeTopTextbox.Text, NumberStyles.Integer, CultureInfo.InvariantCulture, Nothing) Then
                .BorderTop = Convert.ToInt32(Me.uiSizeTopTextbox.Text, CultureInfo.InvariantCulture)
            Else
                .BorderTop = -1
            End If
            .BorderFill = _borderFill
        End With
    End Sub

    ''' <summary>
    ''' A disabled control always counts as valid. This function does not validate again; it relies
    ''' on the error texts left by the earlier handlers and by ValidateAllChildControls.
    ''' </summary>
    Public Function ControlSettingsValid() As Boolean Implements IImageSettingControl.ControlSettingsValid
        If Not Me.Enabled Then
            Return True
        End If
        If uiErrorProvider.GetError(Me.uiSizeBottomTextbox) <> "" Then
            Return False
        End If
        If uiErrorProvider.GetError(Me.uiSizeLeftTextbox) <> "" Then
            Return False
        End If
        If uiErrorProvider.GetError(Me.uiSizeRightTextbox) <> "" Then
            Return False
        End If
        If uiErrorProvider.GetError(Me.uiSizeTopTextbox) <> "" Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Called after a profile is loaded, so the error provider matches the new values before
    ''' ControlSettingsValid is queried.
    ''' </summary>
    Private Sub ValidateAllChildControls()
        Helper.ValidateNumericTextBox(Me.uiSizeBottomTextbox, Me.uiErrorProvider, False)
        Helper.ValidateNumericTextBox(Me.uiSizeLeftTextbox, Me.uiErrorProvider, False)
        Helper.ValidateNumericTextBox(Me.uiSizeRightTextbox, Me.uiErrorProvider, False)
        Helper.ValidateNumericTextBox(Me.uiSizeTopTextbox, Me.uiErrorProvider, False)
    End Sub
End Class
