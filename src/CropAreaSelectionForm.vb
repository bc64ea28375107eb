' A modal dialog lets the user drag a rectangle over an image and returns that area in the image's
' own pixel coordinates. Load assigns the image, sizes and centers the picture box to a percentage
' of the image, then places the drag points from the preset CropRectangle. Mouse down and mouse
' move update two points in picture-box pixels, Paint draws the frame between them, and each
' change refreshes the four text boxes. The scale in _percentage is shared state: loading and
' every read of CropRectangle multiply or divide by it, so DisplayScaledCenteredImage must run
' before the points are used.
Imports System.ComponentModel
Imports System.Globalization
Imports System.Resources

Friend Class CropAreaSelectionForm

#Region "Private Variables"

    ''' <summary>
    ''' True only after a left-button press, until the next mouse up; mouse move ignores every event
    ''' while it is False.
    ''' </summary>
    Private _isDrag As Boolean
    ''' <summary>
    ''' Kept in screen coordinates, so mouse move measures its deltas against the same frame of
    ''' reference.
    ''' </summary>
    Private _screenStartPoint As Point
    ''' <summary>
    ''' This point and the end point are in picture-box pixels, not image pixels. They may lie in
    ''' either order and can fall outside the box when dragged past an edge.
    ''' </summary>
    Private _controlStartPoint As Point
    Private _controlEndPoint As Point
    Private _screenCropRectangle As Rectangle
    Private _imageToCrop As Image
    ''' <summary>
    ''' Picture-box pixels per image pixel, in percent: 49 means 49 box pixels for every 100 image
    ''' pixels. It is 0 until DisplayScaledCenteredImage runs with an image.
    ''' </summary>
    Private _percentage As Double
    ''' <summary>
    ''' In image pixels, and only read on load to place the drag points.
    ''' </summary>
    Private _cropRectangle As Rectangle

#End Region

#Region "Public Properites"

    ''' <summary>
    ''' Recomputed on every read from the current drag points and the current scale. A value set
    ''' before the form loads places the drag points on that area.
    ''' </summary>
    Public Property CropRectangle() As Rectangle
        Get
            ' Depends on _percentage having been set; at 0 the division yields infinity or NaN,
            ' which Convert.ToInt32 rejects.
            Return Me.ConvertControlStartAndEndPointsToRealCoordinatesRectangle()
        End Get
        Set(ByVal value As Rectangle)
            _cropRectangle = value
        End Set
    End Property

    Public Property ImageToCrop() As Image
        Get
            Return _imageToCrop
        End Get
        Set(ByVal value As Image)
            _imageToCrop = value
        End Set
    End Property

#End Region

#Region "Constructors"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#End Region

#Region "Event Handlers"

#Region "Form Events"

    Private Sub CropAreaSelectionForm_Load(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) _
                                           Handles MyBase.Load

        Me.ResourceForm()

        Me.uiImagePictureBox.Image = _imageToCrop

        ' Must run before the drag points are scaled below. With no image it returns early,
        ' _percentage stays 0 and both points land on the origin.
        Me.DisplayScaledCenteredImage()

        ' The drag points start on the area set in CropRectangle, scaled like the image, and the
        ' four boxes show that area, replacing the designer's defaults.
        _controlStartPoint = New Point(Convert.ToInt32(_cropRectangle.X * _percentage / 100), Convert.ToInt32(_cropRectangle.Y * _percentage / 100))
        _controlEndPoint = New Point(Convert.ToInt32(_cropRectangle.Right * _percentage / 100), Convert.ToInt32(_cropRectangle.Bottom * _percentage / 100))
        Me.DisplayCropCoordinates()

    End Sub

    Private Sub CropAreaSelectionForm_Resize(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) _
                                             Handles Me.Resize

        ' Only the picture box is rescaled. The drag points keep their box pixels, so a resize
        ' that changes _percentage makes them map to a different image area.
        Me.DisplayScaledCenteredImage()

    End Sub

#End Region

#Region "Control Events"

    Private Sub uiCancelButton_Click(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs) _
                                     Handles uiCancelButton.Click

        ' The caller of ShowDialog reads this value to tell OK from Cancel.
        Me.DialogResult = DialogResult.Cancel

        Me.Close()

    End Sub

    Private Sub uiOkButton_Click(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) _
                                 Handles uiOkButton.Click

        Me.DialogResult = DialogResult.OK

        Me.Close()

    End Sub

    Private Sub uiImagePictureBox_MouseDown(ByVal sender As System.Object, _
                                            ByVal e As System.Windows.Forms.MouseEventArgs) _
                                            Handles uiImagePictureBox.MouseDown

        ' Only the left button starts a drag, but any button still resets both points below.
        If e.Button = MouseButtons.Left Then
            _isDrag = True
        End If

        Dim senderAsControl As Control = DirectCast(sender, Control)

        _screenStartPoint = senderAsControl.PointToScreen(New Point(e.X, e.Y))

        ' Both points start on the press, so the selection is empty until the mouse moves.
        _controlStartPoint = e.Location
        _controlEndPoint = e.Location

        Me.DisplayCropCoordinates()

    End Sub

    Private Sub uiImagePictureBox_MouseMove(ByVal sender As System.Object, _
                                            ByVal e As System.Windows.Forms.MouseEventArgs) _
                                            Handles uiImagePictureBox.MouseMove

        ' If we are not moving, then simply return.
        If Not _isDrag Then
            Return
        End If

        Dim senderAsControl As Control = DirectCast(sender, Control)

        Dim screenEndPoint As Point = senderAsControl.PointToScreen(New Point(e.X, e.Y))

        ' Compute deltas
        Dim deltaX As Integer = screenEndPoint.X - _screenStartPoint.X
        ' For example, a press at box point (10, 20) followed by a screen move of (30, -5) gives
        ' an end point of (40, 15).
        Dim deltaY As Integer = screenEndPoint.Y - _screenStartPoint.Y

        ' No limit is applied here, so the end point may go negative or past the box size;
        ' conversion clamps only at the left and top.
        _controlEndPoint.X = _controlStartPoint.X + deltaX
        _controlEndPoint.Y = _controlStartPoint.Y + deltaY

        ' Refresh repaints at once, so the red frame follows the mouse.
        Me.uiImagePictureBox.Refresh()

        Me.DisplayCropCoordinates()

    End Sub

    Private Sub uiImagePictureBox_Paint(ByVal sender As System.Object, _
                                        ByVal e As System.Windows.Forms.PaintEventArgs) _
                                        Handles uiImagePictureBox.Paint

        ' A frame shows the selection between the two drag points, whichever way it was dragged.
        e.Graphics.DrawRectangle(Pens.Red, Rectangle.FromLTRB(Math.Min(_controlStartPoint.X, _controlEndPoint.X), Math.Min(_controlStartPoint.Y, _controlEndPoint.Y), _
                                                               Math.Max(_controlStartPoint.X, _controlEndPoint.X), Math.Max(_controlStartPoint.Y, _controlEndPoint.Y)))

    End Sub

    Private Sub uiImagePictureBox_MouseUp(ByVal sender As System.Object, _
                                          ByVal e As System.Windows.Forms.MouseEventArgs) _
                                          Handles uiImagePictureBox.MouseUp

        ' Releasing any button ends the drag; the points stay where they are.
        _isDrag = False

    End Sub

#End Region

#End Region

#Region "Private Methods"

    Private Sub ResourceForm()

        Me.Text = My.Resources.Resource.CropAreaSelectionForm_Text

        Me.uiAreaXCoordinateLabel.Text = My.Resources.Resource.BorderOptionsControl_uiAreaXCoordinateLabel
        Me.uiAreaYCoordinateLabel.Text = My.Resources.Resource.BorderOptionsControl_uiAreaYCoordinateLabel
        Me.uiAreaWidthLabel.Text = My.Resources.Resource.BorderOptionsControl_uiAreaWidthLabel
        Me.uiAreaHeightLabel.Text = My.Resources.Resource.BorderOptionsControl_uiAreaHeightLabel

        Me.uiOkButton.Text = My.Resources.Resource.StandardButtonText_OK
        Me.uiCancelButton.Text = My.Resources.Resource.StandardButtonText_Cancel

    End Sub


    ''' <summary>
    ''' Sizes the picture box to the largest whole-percent scale that fits the free area, never
    ''' above 100, and centers it there.
    ''' </summary>
    Private Sub DisplayScaledCenteredImage()

        If _imageToCrop Is Nothing Then
            Return
        End If

        Dim visiblePictureBoxPanelSize As Size = Me.CalculateVisibleImagePanelSize()

        ' For example, a free area of 800x560 and an image of 1600x800 give 50 and 70; the smaller
        ' value, 50, is kept.
        Dim WidthPercentage = visiblePictureBoxPanelSize.Width / _imageToCrop.Width * 100
        Dim HeightPercentage = visiblePictureBoxPanelSize.Height / _imageToCrop.Height * 100

        _percentage = Math.Min(WidthPercentage, HeightPercentage)

        If _percentage > 100 Then
            _percentage = 100
        Else
            ' Any fit at or below 100 loses one percent, so 50 becomes 49. An exact fit of 100
            ' also takes this branch and becomes 99.
            _percentage = _percentage - 1
        End If

        Me.uiImageAreaPanel.AutoScroll = False

        ' With 49 percent the 1600x800 image gives a 784x392 box.
        Dim newCopiedImageDimensions As New Size(Convert.ToInt32(_imageToCrop.Width / 100 * _percentage, CultureInfo.InvariantCulture), _
                                                 Convert.ToInt32(_imageToCrop.Height / 100 * _percentage, CultureInfo.InvariantCulture))

        Dim newControlCoordinates As New Point()

        ' Half of the spare space goes on each side: (800 - 784) / 2 = 8 and (560 - 392) / 2 = 84.
        ' Convert.ToInt32 rounds halves to even.
        newControlCoordinates.X = Convert.ToInt32(visiblePictureBoxPanelSize.Width / 2 - newCopiedImageDimensions.Width / 2, _
                                                  CultureInfo.InvariantCulture)
        newControlCoordinates.Y = Convert.ToInt32(visiblePictureBoxPanelSize.Height / 2 - newCopiedImageDimensions.Height / 2, _
                                                  CultureInfo.InvariantCulture)

        ' The box is hidden while it is moved and resized, so both changes appear as one.
        Me.uiImagePictureBox.Visible = False
        Me.uiImagePictureBox.Location = newControlCoordinates
        Me.uiImagePictureBox.Size = newCopiedImageDimensions
        Me.uiImagePictureBox.Visible = True

    End Sub

    ''' <summary>
    ''' The free area is the full client width and the client height minus the crop information
    ''' panel.
    ''' </summary>
    Private Function CalculateVisibleImagePanelSize() As Size

        Dim myCalculatedSize As New Size()

        myCalculatedSize.Width = Me.ClientRectangle.Width

        myCalculatedSize.Height = Me.ClientRectangle.Height - Me.uiCropInformationPanel.Height

        Return myCalculatedSize

    End Function

    ''' <summary>
    ''' The boxes show image pixels, so they differ from the red frame's box pixels by the scale.
    ''' </summary>
    Private Sub DisplayCropCoordinates()

        Dim myRealCoordinatesRectangle As Rectangle = Me.ConvertControlStartAndEndPointsToRealCoordinatesRectangle()

        Me.uiAreaHeightTextbox.Text = myRealCoordinatesRectangle.Height.ToString(CultureInfo.CurrentCulture)
        Me.uiAreaWidthTextbox.Text = myRealCoordinatesRectangle.Width.ToString(CultureInfo.CurrentCulture)
        Me.uiAreaXCoordinateTextbox.Text = myRealCoordinatesRectangle.X.ToString(CultureInfo.CurrentCulture)
        Me.uiAreaYCoordinateTextbox.Text = myRealCoordinatesRectangle.Y.ToString(CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Orders the two points into a rectangle, trims it at the left and top edges, then divides by
    ''' the scale. For example, at 49 percent the points (49, 98) and (147, 196) give 49, 98, 98, 98
    ''' in box pixels and 100, 200, 200, 200 in image pixels.
    ''' </summary>
    Private Function ConvertControlStartAndEndPointsToRealCoordinatesRectangle() As Rectangle

        Dim myNonZoomedRealPoints As New Rectangle()

        If _controlStartPoint.X <= _controlEndPoint.X Then

            myNonZoomedRealPoints.X = _controlStartPoint.X
            myNonZoomedRealPoints.Width = _controlEndPoint.X - _controlStartPoint.X

        Else

            myNonZoomedRealPoints.X = _controlEndPoint.X
            myNonZoomedRealPoints.Width = _controlStartPoint.X - _controlEndPoint.X

        End If

        If _controlStartPoint.Y <= _controlEndPoint.Y Then

            myNonZoomedRealPoints.Y = _controlStartPoint.Y
            myNonZoomedRealPoints.Height = _controlEndPoint.Y - _controlStartPoint.Y

        Else

            myNonZoomedRealPoints.Y = _controlEndPoint.Y
            myNonZoomedRealPoints.Height = _controlStartPoint.Y - _controlEndPoint.Y

        End If

        ' X and Y are clamped at 0, and width and height lose the part past the left or top edge,
        ' so a box dragged past an edge keeps only the area inside the picture.
        If myNonZoomedRealPoints.X < 0 Then
            ' For example, X = -10 with width 30 has Right 20, which leaves width 20 at X 0. A box
            ' lying wholly left of the edge gets width 0.
            myNonZoomedRealPoints.Width = Math.Max(myNonZoomedRealPoints.Right, 0)
            myNonZoomedRealPoints.X = 0
        End If

        If myNonZoomedRealPoints.Y < 0 Then
            myNonZoomedRealPoints.Height = Math.Max(myNonZoomedRealPoints.Bottom, 0)
            myNonZoomedRealPoints.Y = 0
        End If

        Dim myRealCoordinatesRectangle As New Rectangle()

        ' Each value is scaled and rounded on its own, so X plus Width can differ by one from the
        ' scaled right edge.
        myRealCoordinatesRectangle.X = Convert.ToInt32(myNonZoomedRealPoints.X / _percentage * 100, CultureInfo.InvariantCulture)
        myRealCoordinatesRectangle.Y = Convert.ToInt32(myNonZoomedRealPoints.Y / _percentage * 100, CultureInfo.InvariantCulture)
        myRealCoordinatesRectangle.Width = Convert.ToInt32(myNonZoomedRealPoints.Width / _percentage * 100, CultureInfo.InvariantCulture)
        myRealCoordinatesRectangle.Height = Convert.ToInt32(myNonZoomedRealPoints.Height / _percentage * 100, CultureInfo.InvariantCulture)

        Return myRealCoordinatesRectangle

    End Function

#End Region

End Class
