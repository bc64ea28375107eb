Imports System.Drawing.Drawing2D
Imports DalvoRix.AcumenImageProcessor

''' <summary>
''' Represents a form for selecting fills.
''' </summary>
''' <remarks></remarks>
Partial Friend Class FillSelectionForm

#Region " Inner Classes "

    ''' <summary>
    ''' Represents information regarding hatch.
    ''' </summary>
    ''' <remarks></remarks>
    Private Class Hatch

        ''' <summary>
        ''' Pairs a HatchStyle with its display text. Both are set only in the constructor.
        ''' </summary>
        Private _description As String
        ''' <summary>
        ''' Gets the style of hatch.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property Style() As HatchStyle
            Get
                Return _style
            End Get
        End Property
        Private _style As HatchStyle

        ''' <summary>
        ''' Gets a description of hatch style.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property Description() As String
            Get
                Return _description
            End Get
        End Property

        ''' <summary>
        ''' Initializes a new instance of the <see cref="Hatch" /> class based on the specified style and description.
        ''' </summary>
        ''' <param name="style">The hatch style.</param>
        ''' <param name="description">The decription of hatch style.</param>
        ''' <remarks></remarks>
        Public Sub New(ByVal style As HatchStyle, ByVal description As String)
            _style = style
            _description = description
        End Sub

    End Class

#End Region

#Region "Fields"

    ''' <summary>
    ''' Starts as a default fill, so the dialog works even if no fill is passed in. The getter
    ''' returns this live instance, which every handler below edits in place.
    ''' </summary>
    Private _fill As New Fill
    ''' <summary>
    ''' Defaults to True, so closing the form any way other than OK, including the title-bar close
    ''' box, counts as a cancel.
    ''' </summary>
    Private _hasCanceled As Boolean = True

#End Region

#Region "Properties"

    ''' <summary>
    ''' Gets or sets the selected fill.
    ''' </summary>
    ''' <value></value>
    ''' <returns>The fill selected via tool.</returns>
    ''' <remarks></remarks>
    Public Property SelectedFill() As Fill
        Get
            Return _fill
        End Get
        Set(ByVal value As Fill)
            ' Nothing is ignored, and the current fill is kept.
            If value IsNot Nothing Then
                ' Works on a copy, so changes made in the dialog never touch the caller's fill.
                ' After OK, the caller reads the result back through SelectedFill.
                _fill = value.CreateCopy
            End If
        End Set
    End Property

    ''' <summary>
    ''' Indicates whether the user closed the form via the cancel button.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property HasCanceled() As Boolean
        Get
            Return _hasCanceled
        End Get
    End Property

#End Region

#Region "Initialisation"

    ''' <summary>
    ''' Initializes a new instance of the <see cref="FillSelectionForm" /> class.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Setups the form.
    ''' </summary>
    ''' <param name="sender">The object raising the event.</param>
    ''' <param name="e">The event argument.</param>
    ''' <remarks></remarks>
    Private Sub FillSelectionForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' Replaces the designer's fixed captions with resource strings. A control missing from
        ' ResourceForm keeps its designer text.
        ResourceForm()

        With _fill
            ' Setting Checked raises CheckedChanged, and that handler enables the matching groups
            ' and writes Style back into _fill. The designer already checks Solid and leaves the
            ' hatch, gradient and second-colour groups disabled, so a Solid fill raises no event
            ' and keeps that layout.
            Select Case .Style
                Case Fill.FillStyle.Hatched
                    uiFillStyleHatchedRadiobutton.Checked = True
                Case Fill.FillStyle.LinearGradient
                    uiFillStyleLinearGradientRadiobutton.Checked = True
                Case Fill.FillStyle.RadialGradient
                    uiFillStyleRadialGradientRadiobutton.Checked = True
                Case Fill.FillStyle.Solid
                    uiFillStyleSolidRadiobutton.Checked = True
            End Select
        End With

        ' Selecting an item raises SelectedIndexChanged, which writes HatchedStyle back into
        ' _fill. If the stored style is not in the list, index 0 is selected, so _fill ends up
        ' with BackwardDiagonal.
        LoadHatchStyles(_fill.HatchedStyle)

        ' The control's range is 0 to 360 with whole steps. A stored angle outside that range
        ' makes setting Value throw. Setting a value that differs from the current one raises
        ' ValueChanged, which writes the angle back into _fill.
        uiLinearGradientStyleGradientAngleNumericUpDown.Value = Convert.ToDecimal(_fill.LinearGradientAngle)

        uiColourOnePreviewLabel.BackColor = _fill.ColorOne
        uiColourTwoPreviewLabel.BackColor = _fill.ColorTwo

        ' Assigned last so the preview shows the fully loaded fill.
        uiFillPreviewControl.SelectedFill = _fill

    End Sub

#End Region

#Region "Control Event Handlers"

    ''' <summary>
    ''' Wraps processing the form.
    ''' </summary>
    ''' <param name="sender">The object raising the event.</param>
    ''' <param name="e">The event argument.</param>
    ''' <remarks></remarks>
    Private Sub uiOkButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiOkButton.Click

        ' Set before Close so the flag is ready when the caller's ShowDialog returns.
        _hasCanceled = False
        Me.Close()

    End Sub

    ''' <summary>
    ''' Wraps canceling processing the form.
    ''' </summary>
    ''' <param name="sender">The object raising the event.</param>
    ''' <param name="e">The event argument.</param>
    ''' <remarks></remarks>
    Private Sub uiCancelButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiCancelButton.Click

        _hasCanceled = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' Handles the check changed event for the hatched radio button.
    ''' </summary>
    ''' <param name="sender">The object raising the event.</param>
    ''' <param name="e">The event argument.</param>
    ''' <remarks></remarks>
    Private Sub uiFillStyleHatchedRadiobutton_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uiFillStyleHatchedRadiobutton.CheckedChanged

        ' CheckedChanged fires on the button losing its check as well as on the one gaining it, so
        ' only the newly checked button acts.
        If DirectCast(sender, RadioButton).Checked Then

            ' Hatched uses the hatch list and both colours, but not the gradient angle.
            _fill.Style = Fill.FillStyle.Hatched
            uiFillPreviewControl.SelectedFill = _fill
            uiLinearGradientStyleGroupbox.Enabled = False
            uiHatchStyleGroupbox.Enabled = True
            uiColourTwoGroupbox.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Handles the check changed event for the linear gradient radio button.
    ''' </summary>
    ''' <param name="sender">The object raising the event.</param>
    ''' <param name="e">The event argument.</param>
    ''' <remarks></remarks>
    Private Sub uiFillStyleLinearGradientRadiobutton_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uiFillStyleLinearGradientRadiobutton.CheckedChanged

        If DirectCast(sender, RadioButton).Checked Then

            ' Linear gradient uses the angle and both colours, but not the hatch list.
            _fill.Style = Fill.FillStyle.LinearGradient
            uiFillPreviewControl.SelectedFill = _fill
            uiLinearGradientStyleGroupbox.Enabled = True
            uiHatchStyleGroupbox.Enabled = False
            uiColourTwoGroupbox.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Handles the check changed event for the radial gradient radio button.
    ''' </summary>
    ''' <param name="sender">The object raising the event.</param>
    ''' <param name="e">The event argument.</param>
    ''' <remarks></remarks>
    Private Sub uiFillStyleRadialGradientRadiobutton_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uiFillStyleRadialGradientRadiobutton.CheckedChanged

        If DirectCast(sender, RadioButton).Checked Then

            _fill.Style = Fill.FillStyle.RadialGradient
            uiFillPreviewControl.SelectedFill = _fill
            uiLinearGradientStyleGroupbox.Enabled = False
            uiHatchStyleGroupbox.Enabled = False
            uiColourTwoGroupbox.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Handles the check changed event for the solid radio button.
    ''' </summary>
    ''' <param name="sender">The object raising the event.</param>
    ''' <param name="e">The event argument.</param>
    ''' <remarks></remarks>
    Private Sub uiFillStyleSolidRadiobutton_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uiFillStyleSolidRadiobutton.CheckedChanged

        If DirectCast(sender, RadioButton).Checked Then

            ' Solid needs only colour one, so every other group is disabled.
            _fill.Style = Fill.FillStyle.Solid
            uiFillPreviewControl.SelectedFill = _fill
            uiLinearGradientStyleGroupbox.Enabled = False
            uiHatchStyleGroupbox.Enabled = False
            uiColourTwoGroupbox.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Handles the selected index changed event of the hatch style list box.
    ''' </summary>
    ''' <param name="sender">The object raising the event.</param>
    ''' <param name="e">The event argument.</param>
    ''' <remarks></remarks>
    Private Sub uiHatchStyleListbox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uiHatchStyleListbox.SelectedIndexChanged

        ' The list only ever holds Hatch objects, so the cast holds for any selected item.
        _fill.HatchedStyle = DirectCast(uiHatchStyleListbox.Items(uiHatchStyleListbox.SelectedIndex), Hatch).Style
        uiFillPreviewControl.SelectedFill = _fill
    End Sub

    ''' <summary>
    ''' One handler serves both buttons and tells them apart by control Name. If a button is renamed
    ''' in the designer, no Case matches and its click does nothing.
    ''' </summary>
    Private Sub uiColourPickColourButtons_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiColourOnePickColourButton.Click, uiColourTwoPickColourButton.Click

        Dim clrDialog As New ColorDialog
        clrDialog.AllowFullOpen = True
        clrDialog.AnyColor = True
        ' Opens with the custom-colour section already expanded.
        clrDialog.FullOpen = True

        Select Case DirectCast(sender, Button).Name
            Case "uiColourOnePickColourButton"

                ' Preselects the current colour. If the colour dialog is cancelled, the fill is
                ' left unchanged.
                clrDialog.Color = _fill.ColorOne
                If clrDialog.ShowDialog(Me) = DialogResult.OK Then

                    _fill.ColorOne = clrDialog.Color
                    uiFillPreviewControl.SelectedFill = _fill
                    ' The swatch is read back from _fill so it always matches what the preview
                    ' shows.
                    uiColourOnePreviewLabel.BackColor = _fill.ColorOne

                End If

            Case "uiColourTwoPickColourButton"

                clrDialog.Color = _fill.ColorTwo
                If clrDialog.ShowDialog(Me) = DialogResult.OK Then

                    _fill.ColorTwo = clrDialog.Color
                    uiFillPreviewControl.SelectedFill = _fill
                    uiColourTwoPreviewLabel.BackColor = _fill.ColorTwo

                End If

        End Select

    End Sub

    Private Sub uiLinearGradientStyleGradientAngleNumericUpDown_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uiLinearGradientStyleGradientAngleNumericUpDown.ValueChanged

        ' Whole degrees from 0 to 360, for example 45D becomes 45.0F.
        _fill.LinearGradientAngle = Convert.ToSingle(uiLinearGradientStyleGradientAngleNumericUpDown.Value)
        uiFillPreviewControl.SelectedFill = _fill

    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Method for handling static text.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ResourceForm()
        Me.Text = My.Resources.Resource.FillSelectionForm_Text

        uiFillStyleGroupbox.Text = My.Resources.Resource.FillSelectionForm_uiFillStyleGroupbox
        uiFillStyleSolidRadiobutton.Text = My.Resources.Resource.FillSelectionForm_uiFillStyleSolidRadiobutton
        uiFillStyleHatchedRadiobutton.Text = My.Resources.Resource.FillSelectionForm_uiFillStyleHatchedRadiobutton
        uiFillStyleLinearGradientRadiobutton.Text = My.Resources.Resource.FillSelectionForm_uiFillStyleLinearGradientRadiobutton
        uiFillStyleRadialGradientRadiobutton.Text = My.Resources.Resource.FillSelectionForm_uiFillStyleRadialGradientRadiobutton
        uiHatchStyleGroupbox.Text = My.Resources.Resource.FillSelectionForm_uiHatchStyleGroupbox
        uiLinearGradientStyleGroupbox.Text = My.Resources.Resource.FillSelectionForm_uiLinearGradientStyleGroupbox
        uiLinearGradientStyleGradientAngleLabel.Text = My.Resources.Resource.FillSelectionForm_uiLinearGradientStyleGradientAngleLabel
        uiColourOneGroupbox.Text = My.Resources.Resource.FillSelectionForm_uiColourOneGroupbox
        ' Both pick buttons share one resource string.
        uiColourOnePickColourButton.Text = My.Resources.Resource.FillSelectionForm_uiColourPickColourButton
        uiColourTwoGroupbox.Text = My.Resources.Resource.FillSelectionForm_uiColourTwoGroupbox
        uiColourTwoPickColourButton.Text = My.Resources.Resource.FillSelectionForm_uiColourPickColourButton
        uiFillPreviewGroupbox.Text = My.Resources.Resource.FillSelectionForm_uiFillPreviewGroupbox

        uiOkButton.Text = My.Resources.Resource.StandardButtonText_OK
        uiCancelButton.Text = My.Resources.Resource.StandardButtonText_Cancel
    End Sub

    ''' <summary>
    ''' Loads hatch styles into list box.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadHatchStyles(ByVal selectedStyle As HatchStyle)

        ' The items appear in this order and the selection is matched by position. LargeGrid is
        ' the same style as Cross, and Min the same as Horizontal, so two styles appear twice: at
        ' positions 1 and 20, and at 16 and 25.
        Dim hatches As New List(Of Hatch)
        ' Fill the list with our custom built HatchStyle objects
        hatches.Add(New Hatch(HatchStyle.BackwardDiagonal, SpaceTitleCase(HatchStyle.BackwardDiagonal.ToString)))
        hatches.Add(New Hatch(HatchStyle.Cross, SpaceTitleCase(HatchStyle.Cross.ToString)))
        hatches.Add(New Hatch(HatchStyle.DarkDownwardDiagonal, SpaceTitleCase(HatchStyle.DarkDownwardDiagonal.ToString)))
        hatches.Add(New Hatch(HatchStyle.DarkHorizontal, SpaceTitleCase(HatchStyle.DarkHorizontal.ToString)))
        hatches.Add(New Hatch(HatchStyle.DarkUpwardDiagonal, SpaceTitleCase(HatchStyle.DarkUpwardDiagonal.ToString)))
        hatches.Add(New Hatch(HatchStyle.DarkVertical, SpaceTitleCase(HatchStyle.DarkVertical.ToString)))
        hatches.Add(New Hatch(HatchStyle.DashedDownwardDiagonal, SpaceTitleCase(HatchStyle.DashedDownwardDiagonal.ToString)))
        hatches.Add(New Hatch(HatchStyle.DashedHorizontal, SpaceTitleCase(HatchStyle.DashedHorizontal.ToString)))
        hatches.Add(New Hatch(HatchStyle.DashedUpwardDiagonal, SpaceTitleCase(HatchStyle.DashedUpwardDiagonal.ToString)))
        hatches.Add(New Hatch(HatchStyle.DashedVertical, SpaceTitleCase(HatchStyle.DashedVertical.ToString)))
        hatches.Add(New Hatch(HatchStyle.DiagonalBrick, SpaceTitleCase(HatchStyle.DiagonalBrick.ToString)))
        hatches.Add(New Hatch(HatchStyle.DiagonalCross, SpaceTitleCase(HatchStyle.DiagonalCross.ToString)))
        hatches.Add(New Hatch(HatchStyle.Divot, SpaceTitleCase(HatchStyle.Divot.ToString)))
        hatches.Add(New Hatch(HatchStyle.DottedDiamond, SpaceTitleCase(HatchStyle.DottedDiamond.ToString)))
        hatches.Add(New Hatch(HatchStyle.DottedGrid, SpaceTitleCase(HatchStyle.DottedGrid.ToString)))
        hatches.Add(New Hatch(HatchStyle.ForwardDiagonal, SpaceTitleCase(HatchStyle.ForwardDiagonal.ToString)))
        hatches.Add(New Hatch(HatchStyle.Horizontal, SpaceTitleCase(HatchStyle.Horizontal.ToString)))
        hatches.Add(New Hatch(HatchStyle.HorizontalBrick, SpaceTitleCase(HatchStyle.HorizontalBrick.ToString)))
        hatches.Add(New Hatch(HatchStyle.LargeCheckerBoard, SpaceTitleCase(HatchStyle.LargeCheckerBoard.ToString)))
        hatches.Add(New Hatch(HatchStyle.LargeConfetti, SpaceTitleCase(HatchStyle.LargeConfetti.ToString)))
        hatches.Add(New Hatch(HatchStyle.LargeGrid, SpaceTitleCase(HatchStyle.LargeGrid.ToString)))
        hatches.Add(New Hatch(HatchStyle.LightDownwardDiagonal, SpaceTitleCase(HatchStyle.LightDownwardDiagonal.ToString)))
        hatches.Add(New Hatch(HatchStyle.LightHorizontal, SpaceTitleCase(HatchStyle.LightHorizontal.ToString)))
        hatches.Add(New Hatch(HatchStyle.LightUpwardDiagonal, SpaceTitleCase(HatchStyle.LightUpwardDiagonal.ToString)))
        hatches.Add(New Hatch(HatchStyle.LightVertical, SpaceTitleCase(HatchStyle.LightVertical.ToString)))
        hatches.Add(New Hatch(HatchStyle.Min, SpaceTitleCase(HatchStyle.Min.ToString)))
        hatches.Add(New Hatch(HatchStyle.NarrowHorizontal, SpaceTitleCase(HatchStyle.NarrowHorizontal.ToString)))
        hatches.Add(New Hatch(HatchStyle.NarrowVertical, SpaceTitleCase(HatchStyle.NarrowVertical.ToString)))
        hatches.Add(New Hatch(HatchStyle.OutlinedDiamond, SpaceTitleCase(HatchStyle.OutlinedDiamond.ToString)))
        hatches.Add(New Hatch(HatchStyle.Percent05, SpaceTitleCase(HatchStyle.Percent05.ToString)))
        hatches.Add(New Hatch(HatchStyle.Percent10, SpaceTitleCase(HatchStyle.Percent10.ToString)))
        hatches.Add(New Hatch(HatchStyle.Percent20, SpaceTitleCase(HatchStyle.Percent20.ToString)))
        hatches.Add(New Hatch(HatchStyle.Percent25, SpaceTitleCase(HatchStyle.Percent25.ToString)))
        hatches.Add(New Hatch(HatchStyle.Percent30, SpaceTitleCase(HatchStyle.Percent30.ToString)))
        hatches.Add(New Hatch(HatchStyle.Percent40, SpaceTitleCase(HatchStyle.Percent40.ToString)))
        hatches.Add(New Hatch(HatchStyle.Percent50, SpaceTitleCase(HatchStyle.Percent50.ToString)))
        hatches.Add(New Hatch(HatchStyle.Percent60, SpaceTitleCase(HatchStyle.Percent60.ToString)))
        hatches.Add(New Hatch(HatchStyle.Percent70, SpaceTitleCase(HatchStyle.Percent70.ToString)))
        hatches.Add(New Hatch(HatchStyle.Percent75, SpaceTitleCase(HatchStyle.Percent75.ToString)))
        hatches.Add(New Hatch(HatchStyle.Percent80, SpaceTitleCase(HatchStyle.Percent80.ToString)))
        hatches.Add(New Hatch(HatchStyle.Percent90, SpaceTitleCase(HatchStyle.Percent90.ToString)))
        hatches.Add(New Hatch(HatchStyle.Plaid, SpaceTitleCase(HatchStyle.Plaid.ToString)))
        hatches.Add(New Hatch(HatchStyle.Shingle, SpaceTitleCase(HatchStyle.Shingle.ToString)))
        hatches.Add(New Hatch(HatchStyle.SmallCheckerBoard, SpaceTitleCase(HatchStyle.SmallCheckerBoard.ToString)))
        hatches.Add(New Hatch(HatchStyle.SmallConfetti, SpaceTitleCase(HatchStyle.SmallConfetti.ToString)))
        hatches.Add(New Hatch(HatchStyle.SmallGrid, SpaceTitleCase(HatchStyle.SmallGrid.ToString)))
        hatches.Add(New Hatch(HatchStyle.SolidDiamond, SpaceTitleCase(HatchStyle.SolidDiamond.ToString)))
        hatches.Add(New Hatch(HatchStyle.Sphere, SpaceTitleCase(HatchStyle.Sphere.ToString)))
        hatches.Add(New Hatch(HatchStyle.Trellis, SpaceTitleCase(HatchStyle.Trellis.ToString)))
        hatches.Add(New Hatch(HatchStyle.Vertical, SpaceTitleCase(HatchStyle.Vertical.ToString)))
        hatches.Add(New Hatch(HatchStyle.Wave, SpaceTitleCase(HatchStyle.Wave.ToString)))
        hatches.Add(New Hatch(HatchStyle.Weave, SpaceTitleCase(HatchStyle.Weave.ToString)))
        hatches.Add(New Hatch(HatchStyle.WideDownwardDiagonal, SpaceTitleCase(HatchStyle.WideDownwardDiagonal.ToString)))
        hatches.Add(New Hatch(HatchStyle.WideUpwardDiagonal, SpaceTitleCase(HatchStyle.WideUpwardDiagonal.ToString)))
        hatches.Add(New Hatch(HatchStyle.ZigZag, SpaceTitleCase(HatchStyle.ZigZag.ToString)))

        ' Cleared first so a repeat call does not append a second copy of every entry.
        uiHatchStyleListbox.Items.Clear()

        ' The list box shows each Hatch through its Description property.
        uiHatchStyleListbox.DisplayMember = "Description"
        uiHatchStyleListbox.ValueMember = "HatchType"

        Dim i As Integer
        ' Stays 0, the first entry, when no entry matches selectedStyle.
        Dim currentIndex As Integer = 0
        For i = 0 To hatches.Count - 1
            ' Entries whose description is empty are not added to the list box.
            If hatches.Item(i).Description = "" Then
                Continue For
            End If

            ' The loop keeps overwriting currentIndex, so when a style appears more than once the
            ' last match wins. For a stored Cross, that is position 20.
            If hatches(i).Style = selectedStyle Then
                currentIndex = i
            End If

            uiHatchStyleListbox.Items.Add(hatches(i))

        Next i

        ' Raises SelectedIndexChanged, which copies this entry's style into _fill and refreshes
        ' the preview.
        uiHatchStyleListbox.SelectedIndex = currentIndex
    End Sub

    ''' <summary>
    ''' Inserts a space before each uppercase letter in the given text.
    ''' </summary>
    ''' <param name="text">The input text.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function SpaceTitleCase(ByVal text As String) As String
        ' Puts a space before every uppercase character, including the first. For example,
        ' "DarkDownwardDiagonal" becomes " Dark Downward Diagonal". Digits are not uppercase, so
        ' "Percent05" becomes " Percent05".
        Dim textBuilder As New System.Text.StringBuilder
        Dim i As Integer

        For i = 0 To text.Length - 1
            If Char.IsUpper(text(i)) Then
                textBuilder.Append(" ")
                textBuilder.Append(text(i))
            Else
                textBuilder.Append(text(i))
            End If
        Next

        Return textBuilder.ToString
    End Function

#End Region

End Class
