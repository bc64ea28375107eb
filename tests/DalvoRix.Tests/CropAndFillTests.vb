Imports System.IO
Imports System.Reflection
Imports DalvoRix.AcumenImageProcessor

''' <summary>
''' The crop-area selector opened from the cropping panel, and the fill dialog's style choices.
''' </summary>
Public Class CropAndFillTests

    ''' <summary>
    ''' Calls the protected Control.OnMouseDown, OnMouseMove or OnMouseUp by reflection, so the
    ''' target's overrides and its mouse handlers run as they would for one left-button click, with
    ''' no real pointer needed. The location is in the target's client coordinates and may lie
    ''' outside the control.
    ''' </summary>
    Private Shared Sub RaiseMouse(ByVal target As Control, ByVal methodName As String, ByVal location As Point)
        GetType(Control).GetMethod(methodName, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {New MouseEventArgs(MouseButtons.Left, 1, location.X, location.Y, 0)})
    End Sub

    ''' <summary>
    ''' The panel's Set Area button is expected not to return until the selector closes. So
    ''' everything done inside the selector runs from a timer tick that fires while it is open. The
    ''' results are copied into locals and checked only after the click returns.
    ''' </summary>
    <Fact>
    Public Sub CropSelectorOpensOnTypedAreaFramesTheDragAndReturnsTheDraggedArea()
        ' The blank image is 400 pixels wide, and that width is the numerator of scale below. The
        ' same temp file is overwritten on every run.
        Dim imagePath As String = Path.Combine(Path.GetTempPath(), "dalvorix-crop-test.png")
        Using theBitmap As New Bitmap(400, 300)
            theBitmap.Save(imagePath, System.Drawing.Imaging.ImageFormat.Png)
        End Using

        ' The control sits in a shown form so that it has a handle before InitializeControl and
        ' the button click. The Using disposes both the form and the control at the end.
        Using host As New Form, theControl As New CroppingOptionsControl
            host.Controls.Add(theControl)
            host.Show()
            theControl.InitializeControl()
            theControl.SelectedImageFile = New ImageFile(imagePath)
            ' The typed area spans x 100 to 300 and y 60 to 180. The bottom edge, 180, is what the
            ' third range check compares against.
            theControl.uiAreaXCoordinateTextbox.Text = "100"
            theControl.uiAreaYCoordinateTextbox.Text = "60"
            theControl.uiAreaWidthTextbox.Text = "200"
            theControl.uiAreaHeightTextbox.Text = "120"

            Dim openedOn As Rectangle
            Dim dragged As Rectangle
            Dim pastLeftEdge As Rectangle
            Dim scale As Double
            Dim frame As Color() = Nothing
            ' Tick is an event of the Windows Forms timer, so the handler runs on the UI thread,
            ' where the selector's controls may be touched. The 200 ms interval simply polls until
            ' a selector is showing.
            Dim theTimer As New Timer With {.Interval = 200}
            AddHandler theTimer.Tick, Sub()
                                          ' ToList copies OpenForms before the loop because
                                          ' clicking OK closes the selector, which changes the
                                          ' live collection. The Visible test skips a selector
                                          ' that exists but is not yet on screen.
                                          For Each selector As CropAreaSelectionForm In Application.OpenForms.OfType(Of CropAreaSelectionForm)().ToList()
                                              If selector.Visible Then
                                                  ' Stopping first keeps a later tick from running the
                                                  ' whole sequence again while this one is still
                                                  ' pumping messages.
                                                  theTimer.Stop()
                                                  ' These boxes are read before any drag, so they hold
                                                  ' the area the selector opened with, converted back
                                                  ' to image pixels.
                                                  openedOn = New Rectangle(CInt(selector.uiAreaXCoordinateTextbox.Text), CInt(selector.uiAreaYCoordinateTextbox.Text), CInt(selector.uiAreaWidthTextbox.Text), CInt(selector.uiAreaHeightTextbox.Text))
                                                  ' scale is image pixels per picture-box pixel. For
                                                  ' example, a 200-wide box gives 2, so a 50-pixel
                                                  ' drag stands for about 100 image pixels.
                                                  scale = 400 / selector.uiImagePictureBox.Width
                                                  ' The press at x 20 and the move to x -30 go past
                                                  ' the box's left edge. The selection is expected to
                                                  ' clamp at 0, so about 20 box pixels remain, which
                                                  ' is 20 * scale in image pixels.
                                                  RaiseMouse(selector.uiImagePictureBox, "OnMouseDown", New Point(20, 10))
                                                  RaiseMouse(selector.uiImagePictureBox, "OnMouseMove", New Point(-30, 40))
                                                  pastLeftEdge = selector.CropRectangle
                                                  ' A fresh press starts a new selection, from (10,10)
                                                  ' to (60,40): 50 x 30 box pixels. The release makes
                                                  ' it the final selection.
                                                  RaiseMouse(selector.uiImagePictureBox, "OnMouseDown", New Point(10, 10))
                                                  RaiseMouse(selector.uiImagePictureBox, "OnMouseMove", New Point(60, 40))
                                                  RaiseMouse(selector.uiImagePictureBox, "OnMouseUp", New Point(60, 40))
                                                  ' Calling OnPaint into an off-screen bitmap yields
                                                  ' the box's pixels without capturing the screen. The
                                                  ' sample at (10,25) lies on the drag's left edge,
                                                  ' (35,40) lies on its bottom edge, and (35,25) lies
                                                  ' inside it.
                                                  Using painted As New Bitmap(selector.uiImagePictureBox.Width, selector.uiImagePictureBox.Height), canvas As Graphics = Graphics.FromImage(painted)
                                                      GetType(Control).GetMethod("OnPaint", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(selector.uiImagePictureBox, New Object() {New PaintEventArgs(canvas, New Rectangle(Point.Empty, painted.Size))})
                                                      frame = New Color() {painted.GetPixel(10, 25), painted.GetPixel(35, 40), painted.GetPixel(35, 25)}
                                                  End Using
                                                  ' The selection is read after the release, in image
                                                  ' pixels. It is the value that OK should write back
                                                  ' into the panel's boxes.
                                                  dragged = selector.CropRectangle
                                                  selector.uiOkButton.PerformClick()
                                              End If
                                          Next
                                      End Sub
            ' The timer must be started before the click, because the click blocks until the tick
            ' handler presses OK.
            theTimer.Start()
            theControl.uiVisuallySetCropAreaButton.PerformClick()
            theTimer.Dispose()

            ' The selector shows the typed area, give or take the rounding of its scaled display.
            Dim tolerance As Integer = CInt(Math.Ceiling(scale)) + 1
            ' For example, with scale 2 the tolerance is 3, so X must lie in 97..103. Bottom is Y
            ' plus Height, and each of those carries its own rounding, so it gets twice the
            ' tolerance: 174..186.
            Assert.InRange(openedOn.X, 100 - tolerance, 100 + tolerance)
            Assert.InRange(openedOn.Width, 200 - tolerance, 200 + tolerance)
            Assert.InRange(openedOn.Bottom, 180 - 2 * tolerance, 180 + 2 * tolerance)

            ' The dragged area is framed; inside the frame the image shows.
            Assert.Equal(Color.Red.ToArgb(), frame(0).ToArgb())
            Assert.Equal(Color.Red.ToArgb(), frame(1).ToArgb())
            ' A pixel inside the frame shows the image rather than frame colour.
            Assert.NotEqual(Color.Red.ToArgb(), frame(2).ToArgb())

            ' A drag past the left edge keeps only the part inside the picture.
            Assert.Equal(0, pastLeftEdge.X)
            ' The press sat 20 box pixels right of the edge, so only that clipped part is kept,
            ' starting at image x 0.
            Assert.InRange(pastLeftEdge.Width, CInt(20 * scale) - tolerance, CInt(20 * scale) + tolerance)

            ' The dragged area comes back into the panel's boxes, in image pixels.
            Assert.InRange(dragged.Width, CInt(50 * scale) - tolerance, CInt(50 * scale) + tolerance)
            ' The panel's boxes must hold exactly the integer text of the selector's rectangle,
            ' which proves that OK copied it across.
            Assert.Equal(dragged.X.ToString(), theControl.uiAreaXCoordinateTextbox.Text)
            Assert.Equal(dragged.Y.ToString(), theControl.uiAreaYCoordinateTextbox.Text)
            Assert.Equal(dragged.Width.ToString(), theControl.uiAreaWidthTextbox.Text)
            Assert.Equal(dragged.Height.ToString(), theControl.uiAreaHeightTextbox.Text)
        End Using
    End Sub

    ''' <summary>
    ''' With Solid checked, the second colour's group is disabled. Switching to the radial gradient
    ''' must enable that group again while keeping the hatch and linear-gradient groups disabled.
    ''' </summary>
    <Fact>
    Public Sub RadialGradientAfterSolidLetsTheSecondColourBePicked()
        Using theForm As New FillSelectionForm
            theForm.Show()
            theForm.uiFillStyleSolidRadiobutton.Checked = True
            Assert.False(theForm.uiColourTwoGroupbox.Enabled)

            ' This is checked after Show, because a control's Visible reads False while its form
            ' is hidden.
            Assert.True(theForm.uiFillStyleRadialGradientRadiobutton.Visible)
            theForm.uiFillStyleRadialGradientRadiobutton.Checked = True

            Assert.Equal(Fill.FillStyle.RadialGradient, theForm.SelectedFill.Style)
            Assert.True(theForm.uiColourTwoGroupbox.Enabled)
            Assert.False(theForm.uiHatchStyleGroupbox.Enabled)
            Assert.False(theForm.uiLinearGradientStyleGroupbox.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' The hatch style is set before Show, so the form's own loading must keep the stored
    ''' LightVertical rather than put a default in its place. Widening the preview by 10 must raise
    ''' its Resize event.
    ''' </summary>
    <Fact>
    Public Sub StoredLightVerticalHatchIsKeptAndThePreviewPassesOnItsResize()
        Dim stored As New Fill
        stored.Style = Fill.FillStyle.Hatched
        stored.HatchedStyle = Drawing2D.HatchStyle.LightVertical
        Using theForm As New FillSelectionForm
            theForm.SelectedFill = stored
            theForm.Show()
            Assert.Equal(Drawing2D.HatchStyle.LightVertical, theForm.SelectedFill.HatchedStyle)

            Dim resized As Boolean = False
            AddHandler theForm.uiFillPreviewControl.Resize, Sub() resized = True
            theForm.uiFillPreviewControl.Width += 10
            Assert.True(resized)
        End Using
    End Sub

End Class
