''' <summary>
''' Turns clicks on five buttons into five matching Request events, each raised with this control as
''' sender and an empty EventArgs, so whatever code handles them does the actual adding, scanning,
''' removing and clearing of images. The control holds no image list or other state of its own. The
''' caller should run InitializeControl once after creating it, which fills the button captions from
''' the resource strings.
''' </summary>
Friend Class SelectImagesControl

    Public Event RequestAddIndividualImages As EventHandler(Of EventArgs)
    Public Event RequestAddFolderOfImages As EventHandler(Of EventArgs)
    Public Event RequestScanForImages As EventHandler(Of EventArgs)
    Public Event RequestRemoveSelectedImage As EventHandler(Of EventArgs)
    Public Event RequestClearAllImages As EventHandler(Of EventArgs)


    ''' <summary>
    ''' The Load handler is empty, so loading sets no captions; that happens only through
    ''' InitializeControl or ResourceControl.
    ''' </summary>
    Private Sub SelectImagesControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub


    Private Sub uiAddIndividualImagesButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiAddIndividualImagesButton.Click
        ' If no handler is attached, RaiseEvent does nothing and the click has no effect.
        RaiseEvent RequestAddIndividualImages(Me, New EventArgs)
    End Sub

    Private Sub uiAddFolderOfImagesButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiAddFolderOfImagesButton.Click
        RaiseEvent RequestAddFolderOfImages(Me, New EventArgs)
    End Sub

    Private Sub uiScanForImagesButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiScanForImagesButton.Click
        RaiseEvent RequestScanForImages(Me, New EventArgs)
    End Sub

    Private Sub uiRemoveSelectedImageButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiRemoveSelectedImageButton.Click
        RaiseEvent RequestRemoveSelectedImage(Me, New EventArgs)
    End Sub

    Private Sub uiClearAllImagesButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiClearAllImagesButton.Click
        RaiseEvent RequestClearAllImages(Me, New EventArgs)
    End Sub

    Public Sub InitializeControl()
        'sets up control default
        ResourceControl()
    End Sub

    ''' <summary>
    ''' Public so the captions can be reloaded from the resources again after creation, not only
    ''' through InitializeControl.
    ''' </summary>
    Public Sub ResourceControl()

        uiAddIndividualImagesButton.Text = My.Resources.Resource.SelectImagesControl_uiAddIndividualImagesButton
        uiAddFolderOfImagesButton.Text = My.Resources.Resource.SelectImagesControl_uiAddFolderOfImagesButton
        uiScanForImagesButton.Text = My.Resources.Resource.SelectImagesControl_uiScanForImagesButton
        uiRemoveSelectedImageButton.Text = My.Resources.Resource.SelectImagesControl_uiRemoveSelectedImageButton
        uiClearAllImagesButton.Text = My.Resources.Resource.SelectImagesControl_uiClearAllImagesButton
    End Sub
End Class
