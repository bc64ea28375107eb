Imports System.IO
Imports System.Reflection
Imports DalvoRix.AcumenImageProcessor

''' <summary>
''' The image list, the processing step list, the option panels' boxes and buttons, the full-size
''' viewer's zoom and the font dialog, as a user works them through their grid and editors.
''' </summary>
Public Class UiControlsTests

    ''' <summary>
    ''' Presses and releases a mouse button at a point of a control, as the user does.
    ''' </summary>
    Private Shared Sub Click(ByVal target As Control, ByVal location As Point, ByVal button As MouseButtons)
        ' One event object serves all three calls: the given button, a single click, at the given
        ' point, with no wheel delta.
        Dim args As New MouseEventArgs(button, 1, location.X, location.Y, 0)
        For Each methodName As String In New String() {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            ' The protected handlers are taken from DataGridView and called by reflection. The
            ' target must therefore be a DataGridView or a subclass, or Invoke throws.
            GetType(DataGridView).GetMethod(methodName, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {args})
        Next
    End Sub

    ''' <summary>
    ''' The centre of a cell, or of a column header when row is -1, in the grid's coordinates.
    ''' </summary>
    Private Shared Function CellCentre(ByVal view As DataGridView, ByVal column As String, ByVal row As Integer) As Point
        ' With row -1 this gives the column header's rectangle. False returns the whole rectangle
        ' even where part of it is scrolled out.
        Dim bounds As Rectangle = view.GetCellDisplayRectangle(view.Columns(column).Index, row, False)
        ' Uses integer halves: a cell at X 40 with width 101 gives a centre X of 40 + 50 = 90.
        Return New Point(bounds.X + bounds.Width \ 2, bounds.Y + bounds.Height \ 2)
    End Function

    ''' <summary>
    ''' Drops b.png and a.png on the grid, in that order, and checks the row order and the hidden
    ''' path column. It then sorts by name and clicks the top row, which must report and select
    ''' a.png.
    ''' </summary>
    <Fact>
    Public Sub DroppedImagesAreListedAndTheClickedOneIsSelectedAfterSorting()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "dalvorix-list-test")
        Directory.CreateDirectory(folder)
        ' b.png comes first so that sorting by name has to reorder the rows.
        Dim files As String() = {Path.Combine(folder, "b.png"), Path.Combine(folder, "a.png")}
        For Each fileName As String In files
            Using theBitmap As New Bitmap(4, 4)
                theBitmap.Save(fileName, System.Drawing.Imaging.ImageFormat.Png)
            End Using
        Next

        Using host As New Form, theControl As New ImageFilesControl
            theControl.Dock = DockStyle.Fill
            host.Controls.Add(theControl)
            host.Show()
            theControl.InitializeControl()
            Dim reported As ImageFile = Nothing
            ' The handler keeps the last reported file, so after the clicks it holds what the
            ' final click chose.
            AddHandler theControl.SelectedImageFileChanged, Sub(sender As Object, e As ImageFilesControlEventArgs) reported = e.TheImageFile
            ' The list's grid hosts a DataGridView as its first child control, and the mouse and
            ' drag calls go to that inner view.
            Dim view As DataGridView = DirectCast(theControl.uiImageFileGrid.Controls(0), DataGridView)

            ' Copy is the only allowed effect and the effect starts as None. The assertion below
            ' therefore shows that OnDragEnter chose Copy.
            Dim drop As New DragEventArgs(New DataObject(DataFormats.FileDrop, files), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
            GetType(Control).GetMethod("OnDragEnter", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(view, New Object() {drop})
            Assert.Equal(DragDropEffects.Copy, drop.Effect)
            ' The same arguments go on to OnDragDrop, as they do in a real drag.
            GetType(Control).GetMethod("OnDragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(view, New Object() {drop})
            ' Lets messages queued by the drop be handled before the list is checked.
            Application.DoEvents()

            Assert.Equal(2, theControl.SelectedImageFiles.Count)
            ' Before sorting, the rows keep the drop order.
            Assert.Equal("b.png", theControl.uiImageFileGrid.Rows(0).Cells("Name").Value)
            ' The full-path column exists but is hidden.
            Assert.False(view.Columns("FullPath").Visible)

            ' Sorting by name puts a.png first, though it is second in the list.
            Click(view, CellCentre(view, "Name", -1), MouseButtons.Left)
            ' After the header click, row 0 shows a.png, which is at index 1 of
            ' SelectedImageFiles.
            Click(view, CellCentre(view, "Name", 0), MouseButtons.Left)

            Assert.Equal("a.png", reported.Name)
            ' Assert.Same requires the very object held at list index 1, which links the clicked
            ' row back to its list entry.
            Assert.Same(theControl.SelectedImageFiles(1), theControl.GetSelectedImageFile())
        End Using
    End Sub

    ''' <summary>
    ''' A right click on a row must select that row and enable Remove. A right click below the only
    ''' row must disable Remove.
    ''' </summary>
    <Fact>
    Public Sub RightClickSelectsTheRowUnderItAndBesideTheRowsOffersNoRemove()
        Dim fileName As String = Path.Combine(Path.GetTempPath(), "dalvorix-menu-test.png")
        Using theBitmap As New Bitmap(4, 4)
            theBitmap.Save(fileName, System.Drawing.Imaging.ImageFormat.Png)
        End Using

        Using host As New Form, theControl As New ImageFilesControl
            theControl.Dock = DockStyle.Fill
            host.Controls.Add(theControl)
            host.Show()
            theControl.SelectedImageFiles.Add(New ImageFile(fileName))
            theControl.InitializeControl()
            Dim view As DataGridView = DirectCast(theControl.uiImageFileGrid.Controls(0), DataGridView)

            ' The right click opens the context menu, and it is closed again before the checks.
            Click(view, CellCentre(view, "Folder", 0), MouseButtons.Right)
            theControl.uiImageFileWindowContextMenuStrip.Close()
            Assert.Same(theControl.SelectedImageFiles(0), theControl.GetSelectedImageFile())
            Assert.True(theControl.uiRemoveSelectedImageToolStripMenuItem.Enabled)

            ' A point 5 pixels in from the bottom-left corner lies below the single row, on empty
            ' grid area.
            Click(view, New Point(5, view.Height - 5), MouseButtons.Right)
            theControl.uiImageFileWindowContextMenuStrip.Close()
            Assert.False(theControl.uiRemoveSelectedImageToolStripMenuItem.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' A single click on a step's tick cell must toggle the step and raise one tick event and one
    ''' change. Up must then move the selected step one place, with the selection and the grid
    ''' following it.
    ''' </summary>
    <Fact>
    Public Sub ClickingATickTogglesTheStepAndUpMovesTheSelectedStep()
        Using host As New Form, theControl As New ProcessingOptionsControl
            host.Controls.Add(theControl)
            host.Show()
            theControl.InitializeControl()
            ' Keeps the last tick event's arguments for the checks below.
            Dim ticked As ProcessingOptionControlTickedChangedEventArgs = Nothing
            AddHandler theControl.ProcessingOptionTickedChanged, Sub(sender As Object, e As ProcessingOptionControlTickedChangedEventArgs) ticked = e
            Dim changes As Integer = 0
            AddHandler theControl.SettingsChanged, Sub() changes += 1
            Dim view As DataGridView = DirectCast(theControl.uiProcessingOptionsGrid.Controls(0), DataGridView)

            ' Row 0 is the Crop step. One click on its tick cell ticks it.
            Click(view, CellCentre(view, "ProcessingOptionTicked", 0), MouseButtons.Left)
            Assert.Equal(ProcessingOption.OptionType.Crop, ticked.TheOption)
            Assert.True(ticked.IsTicked)
            ' The cell's value must show the new tick state, not just the event.
            Assert.Equal(True, view(view.Columns("ProcessingOptionTicked").Index, 0).Value)
            Assert.Equal(1, changes)

            ' Clicking row 2's name selects it, so Up moves that step from index 2 to index 1.
            Click(view, CellCentre(view, "ProcessingOptionDisplayName", 2), MouseButtons.Left)
            theControl.uiMoveProcessingOptionUpButton.PerformClick()

            ' Index 1 now holds RotateFlip, the step that was at row 2.
            Assert.Equal(ProcessingOption.OptionType.RotateFlip, theControl.ProcessingOptions(1).ProcessingOptionType)
            Assert.Equal(2, changes)
            ' The selection follows the moved step to row 1.
            Assert.Equal(1, theControl.uiProcessingOptionsGrid.Selected.Rows(0).Index)
            ' Row 1 of the grid shows the moved step's name, so the view was refreshed from the
            ' list.
            Assert.Equal(theControl.ProcessingOptions(1).ProcessingOptionDisplayName, view(view.Columns("ProcessingOptionDisplayName").Index, 1).Value)
        End Using
    End Sub

    ''' <summary>
    ''' Going straight from ninety to one eighty, and from horizontal to vertical flip, must raise
    ''' SettingsChanged once for each switch.
    ''' </summary>
    <Fact>
    Public Sub SwitchingStraightToAnotherRotationOrFlipReportsAChange()
        Using host As New Form, theControl As New RotateAndFlipOptionsControl
            host.Controls.Add(theControl)
            host.Show()
            ' The starting choices are made before the handler is attached, so they are not
            ' counted.
            theControl.uiRotationNinetyRadiobutton.Checked = True
            theControl.uiFlipHorizontalRadiobutton.Checked = True
            Dim changes As Integer = 0
            AddHandler theControl.SettingsChanged, Sub() changes += 1

            theControl.uiRotationOneEightyRadiobutton.Checked = True
            theControl.uiFlipVerticalRadiobutton.Checked = True
            Assert.Equal(2, changes)
        End Using
    End Sub

    ''' <summary>
    ''' Text that is not a number, in boxes that are used and in boxes that are not, must be saved
    ''' to the profile as -1.
    ''' </summary>
    <Fact>
    Public Sub TextThatIsNoNumberInAnOptionBoxIsSavedAsNoValue()
        Using theForm As MainForm = ShowMainForm()
            For Each theStep As ProcessingOption.OptionType In New ProcessingOption.OptionType() {ProcessingOption.OptionType.Text, ProcessingOption.OptionType.OverlayImage}
                ' Both steps are ticked so that their panels take part.
                theForm.uiProcessingOptionsControl.ProcessingOptions.GetByProcessingOptionType(theStep).ProcessingOptionTicked = True
            Next
            ' Pasted into a box, which the positioning method or the anchor chosen next leaves unused.
            With theForm.uiTextOptionsControl
                .uiTextPositionMethodFixedPostionWithOffsetRadiobutton.Checked = True
                .uiTextPositionFixedOffsetXOffsetTextbox.Text = "x1"
                .uiTextPositionMethodXAndYRadiobutton.Checked = True
                ' The bad offset must not make the panel invalid while the chosen method does not
                ' read that box.
                Assert.True(.ControlSettingsValid())
            End With
            With theForm.uiImageOverlayOptionsControl
                .uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton.Checked = True
                .uiOverlayPositionFixedOffsetYOffsetTextbox.Text = "x1"
                .uiOverlayPositionFixedOffsetMiddleLeftRadioButton.Checked = True
                .uiOverlayPositionMethodXAndYRadiobutton.Checked = True
                .uiOverlayPositionXAndYXCoordinateTextbox.Text = "x1"
                .uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton.Checked = True
            End With
            ' Pasted into boxes in use: the preview's profile reads them at once.
            theForm.uiResizingOptionsControl.uiResizingMethodHeightWidthRadiobutton.Checked = True
            For Each box As TextBox In New TextBox() {theForm.uiBorderOptionsControl.uiSizeTopTextbox, theForm.uiCroppingOptionsControl.uiAreaXCoordinateTextbox,
                                                      theForm.uiSaveOptionsControl.uiResolutionDpiTextbox, theForm.uiResizingOptionsControl.uiSizeWidthTextbox}
                box.Text = "x1"
            Next
            WaitForPreviews(theForm)

            ' A new profile holds only what the six panels write into it.
            Dim saved As New ProfileSettings.Profile
            For Each panel As IImageSettingControl In New IImageSettingControl() {theForm.uiTextOptionsControl, theForm.uiImageOverlayOptionsControl, theForm.uiBorderOptionsControl,
                                                                                theForm.uiCroppingOptionsControl, theForm.uiSaveOptionsControl, theForm.uiResizingOptionsControl}
                panel.SaveSettingsToProfile(saved)
            Next
            ' Every field whose box was given "x1" must come back as -1, in the order in which the
            ' fields are listed.
            Assert.Equal(New Integer() {-1, -1, -1, -1, -1, -1, -1},
                         New Integer() {saved.Text.TextPositionOffsetX, saved.ImageOverlay.ImageOverlayPositionX, saved.ImageOverlay.ImageOverlayPositionOffsetY,
                                        saved.Border.BorderTop, saved.Crop.CropXCoordinate, saved.Save.SaveResolution, saved.Resizing.ResizeWidth})
        End Using
    End Sub

    ''' <summary>
    ''' A typed zoom must resize the picture box in proportion. Zoom to fit must stay within the
    ''' editor's range.
    ''' </summary>
    <Fact>
    Public Sub TypedZoomResizesTheImageAndZoomToFitKeepsWithinTheEditorRange()
        Using theForm As New ImageViewerForm
            ' At 50 % the picture box should be 20000 × 50 / 100 = 10000 wide and 20 × 50 / 100 =
            ' 10 high.
            theForm.ImageToView = New Bitmap(20000, 20)
            theForm.Show()

            theForm.uiZoomFactorNumericEditor.Value = 50
            Assert.Equal(50, theForm.ZoomPercentage)
            Assert.Equal(New Size(10000, 10), theForm.uiImagePictureBox.Size)

            ' The fitting zoom for so wide an image is below 10 %, the editor's minimum.
            theForm.uiZoomToFitScreenButton.PerformClick()
            ' The fitting value is raised to the editor minimum of 10, so the width becomes 20000
            ' × 10 / 100 = 2000.
            Assert.Equal(10, theForm.ZoomPercentage)
            Assert.Equal(2000, theForm.uiImagePictureBox.Width)
        End Using
    End Sub

    ''' <summary>
    ''' An unknown family must fall back to the first entry. OK must then return the family the user
    ''' picked, in the regular style.
    ''' </summary>
    <Fact>
    Public Sub FontDialogFallsBackToTheFirstFamilyAndReturnsThePickedOne()
        Using theForm As New FontForm
            Dim start As New AcumenImageProcessor.Font
            ' A name that matches no listed family, so the dialog has to fall back.
            start.FontName = "No Such Font Family"
            theForm.SelectedFont = start
            theForm.Show()
            ' Index 0 is the first family in the editor's list.
            Assert.Equal(0, theForm.uiFontNameEditor.SelectedIndex)

            ' A typed name that matches no typeface leaves nothing selected.
            theForm.uiFontNameEditor.SelectedIndex = -1

            ' The loop keeps the last item, so the pick differs from the index-0 fallback whenever
            ' more than one family is listed.
            Dim picked As Infragistics.Win.ValueListItem = Nothing
            For Each item As Infragistics.Win.ValueListItem In theForm.uiFontNameEditor.Items
                picked = item
            Next
            theForm.uiFontNameEditor.SelectedItem = picked
            ' OK accepts the pick, so the dialog must not report a cancel.
            theForm.uiOkButton.PerformClick()

            Assert.False(theForm.HasCanceled)
            ' The returned font name is the picked item's DataValue.
            Assert.Equal(CStr(picked.DataValue), theForm.SelectedFont.FontName)
            ' With no style chosen, the returned font is regular.
            Assert.True(theForm.SelectedFont.FontStyleRegular)
        End Using
    End Sub

End Class
