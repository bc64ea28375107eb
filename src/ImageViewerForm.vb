' Shows an image in a scrolling panel at a whole-number zoom percentage. On each axis the image is
' centred when it fits and placed at the top-left edge when it overflows. The caller sets the
' image and starting zoom through the properties before the form loads, and Load copies both into
' the picture box and the numeric editor. The fit button writes its result only to the editor,
' whose ValueChanged handler updates the shared zoom field and redraws. Resizing the form lays the
' image out again at the current zoom.
Imports System.Globalization

Partial Friend Class ImageViewerForm

    ' Private

    Private _imageToView As Image
    ''' <summary>
    ''' A value of 100 shows the image at its natural pixel size.
    ''' </summary>
    Private _zoomPercentage As Integer = 100

    ' Constructor

    Public Sub New()
        InitializeComponent()
    End Sub

    ' Properties

    Public Property ImageToView() As Image
        Get
            Return _imageToView
        End Get
        Set(ByVal value As Image)
            _imageToView = value
        End Set
    End Property

    Public Property ZoomPercentage() As Integer
        Get
            Return _zoomPercentage
        End Get
        Set(ByVal value As Integer)
            _zoomPercentage = value
        End Set
    End Property

    ' Event Handlers

    Private Sub ImageViewerForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load

        ResourceForm()
        uiImagePictureBox.Image = _imageToView
        uiZoomFactorNumericEditor.Value = _zoomPercentage
        DisplayImageAtZoom()
    End Sub

    Private Sub uiZoomToFitScreenButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles uiZoomToFitScreenButton.Click

        ' Example: a visible area of 800x600 and an image of 1600x1000 give ratios of 50 and 60.
        ' The smaller one, 50, minus one gives 49, so the image fits in both directions.
        Dim visibleImagePanelSize As Size = CalculateVisibleImagePanelSize()
        Dim widthZoomRatio As Integer = Convert.ToInt32( _
            (visibleImagePanelSize.Width / _imageToView.Width) * 100, _
            CultureInfo.InvariantCulture)
        Dim heightZoomRatio As Integer = Convert.ToInt32( _
            (visibleImagePanelSize.Height / _imageToView.Height) * 100, _
            CultureInfo.InvariantCulture)

        'A One is subtracted to ensure some of the image is always visible.
        _zoomPercentage = Math.Min(widthZoomRatio, heightZoomRatio) - 1

        ' Ensure that the calculated Zoom Percentage is not greater than the max that
        ' NumericEditor will accept.
        If _zoomPercentage > CInt(uiZoomFactorNumericEditor.MaxValue) Then
            _zoomPercentage = CInt(uiZoomFactorNumericEditor.MaxValue)
        End If

        ' Nor smaller than the min that it will accept.
        If _zoomPercentage < CInt(uiZoomFactorNumericEditor.MinValue) Then
            _zoomPercentage = CInt(uiZoomFactorNumericEditor.MinValue)
        End If

        uiZoomFactorNumericEditor.Value = _zoomPercentage
    End Sub

    Private Sub ImageViewerForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles MyBase.Resize

        DisplayImageAtZoom()
    End Sub

    Private Sub uiZoomFactorNumericEditor_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles uiZoomFactorNumericEditor.ValueChanged

        ' Reads the value back from the editor so the field matches whatever was typed or set by
        ' the fit button.
        _zoomPercentage = Convert.ToInt32(uiZoomFactorNumericEditor.Value, CultureInfo.InvariantCulture)
        DisplayImageAtZoom()
    End Sub

    ' Methods

    Private Sub ResourceForm()
        Me.Text = My.Resources.Resource.ImageViewerForm_Text
        uiZoomFactorDescriptionLabel.Text = My.Resources.Resource.ImageViewerForm_uiZoomFactorDescriptionLabel
        uiZoomToFitScreenButton.Text = My.Resources.Resource.ImageViewerForm_uiZoomToFitScreenButton
    End Sub

    Private Sub DisplayImageAtZoom()
        If _imageToView Is Nothing Then Exit Sub

        ' Scrolling is off while the picture box is moved and resized, then turned back on once
        ' the final size is in place.
        uiImageAreaPanel.AutoScroll = False

        ' In Visual Basic, / divides in floating point. For example, a 640-pixel width at 49%
        ' gives 640 / 100 * 49 = 313.6, which rounds to 314.
        Dim newImageSize As New Size(Convert.ToInt32(_imageToView.Width / 100 * _zoomPercentage, _
                                        CultureInfo.InvariantCulture), _
                                     Convert.ToInt32(_imageToView.Height / 100 * _zoomPercentage, _
                                        CultureInfo.InvariantCulture))
        Dim visibleImagePanelSize As Size = CalculateVisibleImagePanelSize()
        Dim newImageLocation As New Point()

        ' Example: a visible width of 800 and an image width of 314 give X = 400 - 157 = 243. A
        ' wider image starts at 0, so its left edge can be reached by scrolling.
        If newImageSize.Width > visibleImagePanelSize.Width Then
            newImageLocation.X = 0
        Else
            newImageLocation.X = Convert.ToInt32( _
                (visibleImagePanelSize.Width / 2) - (newImageSize.Width / 2), _
                CultureInfo.InvariantCulture)
        End If

        If newImageSize.Height > visibleImagePanelSize.Height Then
            newImageLocation.Y = 0
        Else
            newImageLocation.Y = Convert.ToInt32( _
                (visibleImagePanelSize.Height / 2) - (newImageSize.Height / 2), _
                CultureInfo.InvariantCulture)
        End If

        ' The box is hidden while both its location and size change, then shown again with the
        ' final layout.
        uiImagePictureBox.Visible = False
        uiImagePictureBox.Location = newImageLocation
        uiImagePictureBox.Size = newImageSize
        uiImagePictureBox.Visible = True
        uiImageAreaPanel.AutoScroll = True
    End Sub

    Private Function CalculateVisibleImagePanelSize() As Size
        ' The usable area is the full client width, and the client height less the height of the
        ' zoom panel.
        Return New Size With {.Width = Me.ClientRectangle.Width, _
        .Height = Me.ClientRectangle.Height - uiZoomPanel.Height}
    End Function
End Class
