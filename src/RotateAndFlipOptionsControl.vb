' Lets the user pick one rotation and one flip with radio buttons, and moves those choices between
' the buttons and a profile's RotateFlip settings. InitializeControl sets the captions through
' ResourceControl. LoadSettingsFromProfile checks the buttons that match the profile, and
' SaveSettingsToProfile writes back whichever buttons are checked. Any button becoming checked,
' whether by a click or by loading a profile, raises SettingsChanged so the host can react.
Option Strict On
Option Explicit On
Option Infer Off

Imports System.Drawing
Imports System.Windows.Forms
Imports DalvoRix.AcumenImageProcessor

Friend Class RotateAndFlipOptionsControl
    Implements IImageSettingControl

    ''' <summary>
    ''' Raised with this control as sender and empty arguments, so it carries no detail: a listener
    ''' learns the new choice only by saving to a profile.
    ''' </summary>
    Public Event SettingsChanged As EventHandler(Of EventArgs) Implements IImageSettingControl.SettingsChanged


#Region "Event Handlers"

    Private Sub RotateAndFlipOptionsControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Every rotation and flip button is wired here. A switch runs this handler for the button
    ''' losing its check and for the one gaining it, and only the checked one raises
    ''' SettingsChanged. Setting Checked in code also runs this handler, so loading a profile can
    ''' raise SettingsChanged.
    ''' </summary>
    Private Sub RotateAndFlipRadiobutton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiRotationNoneRadiobutton.CheckedChanged, _
                                                                                                                    uiRotationNinetyRadiobutton.CheckedChanged, _
                                                                                                                    uiRotationOneEightyRadiobutton.CheckedChanged, _
                                                                                                                    uiRotationTwoSeventyRadiobutton.CheckedChanged, _
                                                                                                                    uiFlipNoneRadiobutton.CheckedChanged, _
                                                                                                                    uiFlipHorizontalRadiobutton.CheckedChanged, _
                                                                                                                    uiFlipVerticalRadiobutton.CheckedChanged, _
                                                                                                                    uiFlipHorizontalVerticalRadiobutton.CheckedChanged

        ' DirectCast holds because the Handles clause lists only radio buttons. For example,
        ' moving from Ninety to OneEighty runs this twice: Ninety arrives with Checked False and
        ' is skipped, then OneEighty raises the event once.
        If DirectCast(sender, RadioButton).Checked = True Then RaiseEvent SettingsChanged(Me, New EventArgs)

    End Sub

#End Region
#Region "Methods"
    ''' <summary>
    ''' Only captions are set here and no button is checked, so the choice stays as the buttons
    ''' already had it until a profile is loaded.
    ''' </summary>
    Public Sub InitializeControl() Implements IImageSettingControl.InitializeControl


        Call ResourceControl()

    End Sub
    ''' <summary>
    ''' Only Text changes, so calling this again leaves the checked buttons alone and raises no
    ''' SettingsChanged.
    ''' </summary>
    Public Sub ResourceControl() Implements IImageSettingControl.ResourceControl

        Me.uiRotationMethodGroupbox.Text = My.Resources.Resource.RotateAndFlipOptionsControl_uiRotationMethodGroupbox
        Me.uiRotationNoneRadiobutton.Text = My.Resources.Resource.RotateAndFlipOptionsControl_uiRotationNoneRadiobutton
        Me.uiRotationNinetyRadiobutton.Text = My.Resources.Resource.RotateAndFlipOptionsControl_uiRotationNinetyRadiobutton
        Me.uiRotationOneEightyRadiobutton.Text = My.Resources.Resource.RotateAndFlipOptionsControl_uiRotationOneEightyRadiobutton
        Me.uiRotationTwoSeventyRadiobutton.Text = My.Resources.Resource.RotateAndFlipOptionsControl_uiRotationTwoSeventyRadiobutton
        Me.uiFlipMethodGroupbox.Text = My.Resources.Resource.RotateAndFlipOptionsControl_uiFlipMethodGroupbox
        Me.uiFlipNoneRadiobutton.Text = My.Resources.Resource.RotateAndFlipOptionsControl_uiFlipNoneRadiobutton
        Me.uiFlipHorizontalRadiobutton.Text = My.Resources.Resource.RotateAndFlipOptionsControl_uiFlipHorizontalRadiobutton
        Me.uiFlipVerticalRadiobutton.Text = My.Resources.Resource.RotateAndFlipOptionsControl_uiFlipVerticalRadiobutton
        Me.uiFlipHorizontalVerticalRadiobutton.Text = My.Resources.Resource.RotateAndFlipOptionsControl_uiFlipHorizontalVerticalRadiobutton

    End Sub

    ''' <summary>
    ''' Loads the settings from the specified <paramref name="theProfile" />
    ''' </summary>
    ''' <param name="theProfile">The profile containing the settings to load.</param>
    Public Sub LoadSettingsFromProfile(ByVal theProfile As ProfileSettings.Profile) Implements IImageSettingControl.LoadSettingsFromProfile

        ' The With block below reads theProfile.RotateFlip, so a null profile is rejected before
        ' that access.
        If theProfile Is Nothing Then Throw New ArgumentNullException("theProfile")

        ' Load rotate and flip settings
        With theProfile.RotateFlip

            ' Set flip settings
            Select Case .FlipMethod

                ' A FlipMethod value matching no Case leaves the flip buttons as they were.
                ' Assigning True to a button that is already checked does not fire CheckedChanged,
                ' so SettingsChanged is raised only when the choice actually changes.
                Case ImageProcessor.Flip.Horizontal

                    uiFlipHorizontalRadiobutton.Checked = True

                Case ImageProcessor.Flip.HorizontalAndVertical

                    uiFlipHorizontalVerticalRadiobutton.Checked = True

                Case ImageProcessor.Flip.None

                    uiFlipNoneRadiobutton.Checked = True

                Case ImageProcessor.Flip.Vertical

                    uiFlipVerticalRadiobutton.Checked = True

            End Select

            ' Set rotation settings
            Select Case .RotateMethod

                ' Rotation is applied after flip. When both differ from the current buttons,
                ' SettingsChanged fires twice, and the first listener call sees the new flip with
                ' the old rotation still checked.
                Case ImageProcessor.Rotation.NinetyDegrees

                    uiRotationNinetyRadiobutton.Checked = True

                Case ImageProcessor.Rotation.None

                    uiRotationNoneRadiobutton.Checked = True

                Case ImageProcessor.Rotation.OneEightyDegrees

                    uiRotationOneEightyRadiobutton.Checked = True

                Case ImageProcessor.Rotation.TwoSeventyDegrees

                    uiRotationTwoSeventyRadiobutton.Checked = True

            End Select

        End With

    End Sub

    ''' <summary>
    ''' Saves the settings to the specified <paramref name="theProfile" />
    ''' </summary>
    ''' <param name="theProfile">The profile in which to save the settings.</param>
    Public Sub SaveSettingsToProfile(ByVal theProfile As ProfileSettings.Profile) Implements IImageSettingControl.SaveSettingsToProfile

        ' The With block below reads theProfile.RotateFlip, so a null profile is rejected before
        ' that access.
        If theProfile Is Nothing Then Throw New ArgumentNullException("theProfile")

        ' Grab the settings profile
        With theProfile.RotateFlip

            ' Save flip settings
            If uiFlipHorizontalRadiobutton.Checked Then

                ' These four checks run independently. If no flip button is checked, FlipMethod
                ' keeps whatever value the profile already held. If more than one were checked,
                ' the last match wins, in the order Horizontal, HorizontalAndVertical, None,
                ' Vertical.
                .FlipMethod = ImageProcessor.Flip.Horizontal

            End If

            If uiFlipHorizontalVerticalRadiobutton.Checked Then

                .FlipMethod = ImageProcessor.Flip.HorizontalAndVertical

            End If
            If uiFlipNoneRadiobutton.Checked Then

                .FlipMethod = ImageProcessor.Flip.None

            End If

            If uiFlipVerticalRadiobutton.Checked Then

                .FlipMethod = ImageProcessor.Flip.Vertical

            End If


            ' Save rotation settings
            If uiRotationNinetyRadiobutton.Checked Then

                ' The rotation checks follow the same rules as flip: an unchecked group leaves
                ' RotateMethod unchanged, and a later match overrides an earlier one, in the order
                ' Ninety, None, OneEighty, TwoSeventy.
                .RotateMethod = ImageProcessor.Rotation.NinetyDegrees

            End If

            If uiRotationNoneRadiobutton.Checked Then

                .RotateMethod = ImageProcessor.Rotation.None

            End If

            If uiRotationOneEightyRadiobutton.Checked Then

                .RotateMethod = ImageProcessor.Rotation.OneEightyDegrees

            End If

            If uiRotationTwoSeventyRadiobutton.Checked Then

                .RotateMethod = ImageProcessor.Rotation.TwoSeventyDegrees

            End If

        End With

    End Sub

    ''' <summary>
    ''' Checks to make sure all the settings are valid in the user control
    ''' </summary>
    Public Function ControlSettingsValid() As Boolean Implements IImageSettingControl.ControlSettingsValid

        'nothing to fail
        If Me.Enabled Then Return True Else Return True
    End Function

#End Region

End Class
