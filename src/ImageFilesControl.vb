' Manages the list of image files behind a grid in a user control, and reports the user's picks to
' the host through events. Files come in from three context-menu commands (one folder, a recursive
' folder scan, or chosen files) and from drag-and-drop. Each path keeps only names whose lowercase
' extension appears in the image processor's supported load extensions, adds them to the shared
' collection, then calls LoadImageFilesGrid to rebind the grid. Selection, viewing and properties
' requests map the selected grid row back to the collection through its ListIndex. The host should
' call InitializeControl once so menu texts are set and the grid is bound.
Imports System.IO
Imports System.Globalization
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports System.Collections.Specialized

Partial Friend Class ImageFilesControl

  ''' <summary>
  ''' Set by the right-click hit test and used only there, to decide whether the row-specific menu
  ''' items are enabled.
  ''' </summary>
  Private _currentImageFileGridCell As UltraGridCell

  Public Event RequestToViewProcessedImage As EventHandler(Of ImageFilesControlEventArgs)
  Public Event RequestToViewUnProcessedImage As EventHandler(Of ImageFilesControlEventArgs)
  Public Event RequestToDisplayImageProperties As EventHandler(Of ImageFilesControlEventArgs)
  Public Event SelectedImageFileChanged As EventHandler(Of ImageFilesControlEventArgs)

  ''' <summary>
  ''' The grid is bound directly to this collection, so a row's ListIndex is the item's position
  ''' here, and GetSelectedImageFile depends on that.
  ''' </summary>
  Private _imageFiles As New AcumenImageProcessor.ImageFileCollection

  ''' <summary>
  ''' The setter only swaps the reference; the grid keeps showing the old collection until
  ''' LoadImageFilesGrid runs, for example through InitializeControl.
  ''' </summary>
  Public Property SelectedImageFiles() As AcumenImageProcessor.ImageFileCollection
    Get
      Return _imageFiles
    End Get
    Set(ByVal value As AcumenImageProcessor.ImageFileCollection)
      _imageFiles = value
    End Set
  End Property

  Private Sub ImageFilesControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' Without this the DragEnter and DragDrop handlers below are never raised.
    uiImageFileGrid.AllowDrop = True
  End Sub

  Private Sub uiImageFileGrid_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles uiImageFileGrid.InitializeLayout
    ' Single-row selection means Selected.Rows(0) in GetSelectedImageFile is the only selected
    ' row. The grid is read-only, so rows change only through the methods of this control.
    e.Layout.Override.SelectTypeRow = SelectType.Single
    e.Layout.Override.CellClickAction = CellClickAction.RowSelect
    e.Layout.Override.HeaderClickAction = HeaderClickAction.SortSingle
    e.Layout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
    e.Layout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
    e.Layout.Override.AllowColMoving = AllowColMoving.NotAllowed
    e.Layout.Override.RowFilterMode = RowFilterMode.Default
    e.Layout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
    e.Layout.Override.RowAlternateAppearance.BackColor = Drawing.Color.WhiteSmoke
  End Sub

  Private Sub uiImageFileGrid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles uiImageFileGrid.MouseDown

    ' Only the right button is handled; left clicks are left to the grid's own row selection.
    If e.Button = Windows.Forms.MouseButtons.Right Then

      Dim obj As Infragistics.Win.UIElement = uiImageFileGrid.DisplayLayout.UIElement.ElementFromPoint(New Drawing.Point(e.X, e.Y))

      Try
        ' GetContext finds the cell under the pointer; over a header or empty space there is no
        ' cell and the row-specific items are disabled below.
        _currentImageFileGridCell = DirectCast(obj.GetContext(GetType(UltraGridCell)), UltraGridCell)
      Catch ex As InvalidCastException
      End Try

      If (_currentImageFileGridCell IsNot Nothing) Then
        ' Selecting the row under the pointer makes the menu act on the row that was
        ' right-clicked, not on the previously selected one.
        uiImageFileGrid.ActiveRow = _currentImageFileGridCell.Row
        _currentImageFileGridCell.Row.Selected = True

        uiAddFolderOfImagesToolStripMenuItem.Enabled = True
        uiScanForImagesToolStripMenuItem.Enabled = True
        uiAddIndividualImagesToolStripMenuItem.Enabled = True
        uiRemoveSelectedImageToolStripMenuItem.Enabled = True
        uiClearAllImagesToolStripMenuItem.Enabled = True
        uiViewUnprocessedImageFullSizeToolStripMenuItem.Enabled = True
        uiViewProcessedImageFullSizeToolStripMenuItem.Enabled = True
        uiPropertiesToolStripMenuItem.Enabled = True
      Else
        uiAddFolderOfImagesToolStripMenuItem.Enabled = True
        uiScanForImagesToolStripMenuItem.Enabled = True
        uiAddIndividualImagesToolStripMenuItem.Enabled = True
        uiRemoveSelectedImageToolStripMenuItem.Enabled = False
        uiClearAllImagesToolStripMenuItem.Enabled = True
        uiViewUnprocessedImageFullSizeToolStripMenuItem.Enabled = False
        uiViewProcessedImageFullSizeToolStripMenuItem.Enabled = False
        uiPropertiesToolStripMenuItem.Enabled = False
      End If

      ' Runs after both branches so that an empty collection disables Clear All whether or not a
      ' cell was hit.
      If (_imageFiles.Count = 0) Then
        uiClearAllImagesToolStripMenuItem.Enabled = False
      End If

      uiImageFileWindowContextMenuStrip.Show(uiImageFileGrid, New Drawing.Point(e.X, e.Y))

    End If
  End Sub

  Private Sub uiImageFileGrid_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles uiImageFileGrid.AfterSelectChange

    ' GetSelectedImageFile returns Nothing when no row is selected, such as right after a rebind.
    ' The event is still raised then, so handlers must accept a Nothing file.
    Dim file As AcumenImageProcessor.ImageFile = GetSelectedImageFile()
    Dim fileArgs As New ImageFilesControlEventArgs
    fileArgs.TheImageFile = file
    RaiseEvent SelectedImageFileChanged(Me, fileArgs)
  End Sub

  Private Sub uiAddFolderOfImagesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiAddFolderOfImagesToolStripMenuItem.Click
    AddFolderOfImages()
  End Sub

  Private Sub uiScanForImagesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiScanForImagesToolStripMenuItem.Click
    ScanForImages()
  End Sub

  Private Sub uiAddIndividualImagesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiAddIndividualImagesToolStripMenuItem.Click
    AddIndividualImages()
  End Sub

  Private Sub uiRemoveSelectedImageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiRemoveSelectedImageToolStripMenuItem.Click
    RemoveSelectedImage()
  End Sub

  Private Sub uiClearAllImagesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiClearAllImagesToolStripMenuItem.Click
    ClearAllImages()
  End Sub

  Private Sub uiViewUnprocessedImageFullSizeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiViewUnprocessedImageFullSizeToolStripMenuItem.Click

    Dim file As AcumenImageProcessor.ImageFile = GetSelectedImageFile()

    ' The menu item can be clicked with no row selected, so no request is raised in that case; the
    ' two handlers below follow the same rule.
    If (file IsNot Nothing) Then
      Dim fileArgs As New ImageFilesControlEventArgs
      fileArgs.TheImageFile = file
      RaiseEvent RequestToViewUnProcessedImage(Me, fileArgs)
    End If
  End Sub

  Private Sub uiViewProcessedImageFullSizeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiViewProcessedImageFullSizeToolStripMenuItem.Click

    Dim file As AcumenImageProcessor.ImageFile = GetSelectedImageFile()

    If (file IsNot Nothing) Then
      Dim fileArgs As New ImageFilesControlEventArgs
      fileArgs.TheImageFile = file
      RaiseEvent RequestToViewProcessedImage(Me, fileArgs)
    End If

  End Sub

  Private Sub uiPropertiesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiPropertiesToolStripMenuItem.Click

    Dim file As AcumenImageProcessor.ImageFile = GetSelectedImageFile()

    If (file IsNot Nothing) Then
      Dim fileArgs As New ImageFilesControlEventArgs
      fileArgs.TheImageFile = file
      RaiseEvent RequestToDisplayImageProperties(Me, fileArgs)
    End If

  End Sub

  Private Sub uiImageFileGrid_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles uiImageFileGrid.DragEnter
    Dim data As DataObject = CType(e.Data, DataObject)
    ' Copy is allowed only if the drop holds at least one supported file, either directly or in
    ' the top level of a dropped folder. Otherwise the effect is left unset and the drop is
    ' refused. Folders are listed on every drag entry.
    If (GetDropDataSupportedImageFiles(data).Count > 0) Then
      e.Effect = DragDropEffects.Copy
    End If
  End Sub

  Private Sub uiImageFileGrid_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles uiImageFileGrid.DragDrop

    Dim data As DataObject = CType(e.Data, DataObject)
    Dim files As List(Of String)

    files = GetDropDataSupportedImageFiles(data)

    ' The files are checked again on drop because the list is built from the drop data itself.
    If (files.Count > 0) Then
      For Each filename As String In files
        ' A file whose ImageFile constructor throws is skipped silently, so one bad file does not
        ' stop the rest of the drop.
        Try
          Dim file As New AcumenImageProcessor.ImageFile(filename)
          _imageFiles.Add(file)
        Catch ex As Exception

        End Try
      Next

      ' The grid is rebound once after the whole batch instead of once per file.
      LoadImageFilesGrid()
    End If

  End Sub

  Public Sub InitializeControl()
    ' Menu texts are set before the first bind; LoadImageFilesGrid then sets the localized column
    ' captions itself.
    ResourceControl()
    LoadImageFilesGrid()
  End Sub

#Region " Functions "

  Public Sub ResourceControl()
    uiAddFolderOfImagesToolStripMenuItem.Text = My.Resources.Resource.ImageFilesControl_uiAddFolderOfImagesToolStripMenuItem
    uiAddIndividualImagesToolStripMenuItem.Text = My.Resources.Resource.ImageFilesControl_uiAddIndividualImagesToolStripMenuItem
    uiClearAllImagesToolStripMenuItem.Text = My.Resources.Resource.ImageFilesControl_uiClearAllImagesToolStripMenuItem
    uiPropertiesToolStripMenuItem.Text = My.Resources.Resource.ImageFilesControl_uiPropertiesToolStripMenuItem
    uiRemoveSelectedImageToolStripMenuItem.Text = My.Resources.Resource.ImageFilesControl_uiRemoveSelectedImageToolStripMenuItem
    uiScanForImagesToolStripMenuItem.Text = My.Resources.Resource.ImageFilesControl_uiScanForImagesToolStripMenuItem
    uiViewProcessedImageFullSizeToolStripMenuItem.Text = My.Resources.Resource.ImageFilesControl_uiViewProcessedImageFullSizeToolStripMenuItem
    uiViewUnprocessedImageFullSizeToolStripMenuItem.Text = My.Resources.Resource.ImageFilesControl_uiViewUnprocessedImageFullSizeToolStripMenuItem
  End Sub

  Public Sub AddFolderOfImages()
    Try

      Dim browser As New FolderBrowserDialog
      Dim folder As String
      Dim files() As String
      browser.Description = My.Resources.Resource.ImageFilesControl_BrowseAddFolderOfImages
      browser.SelectedPath = Helper.LastFolderForAddImages
      If (browser.ShowDialog(Me) = Windows.Forms.DialogResult.OK) Then
        ' Path.GetExtension returns the extension with its dot, and it is lowercased with the
        ' invariant culture, so "Photo.JPG" is looked up as ".jpg". Only list entries in that form
        ' can match. The other add paths use the same test.
        Dim supportedImageExtensions As StringCollection = AcumenImageProcessor.ImageProcessor.SupportedImageFormats.GetSupportedLoadExtensions

        folder = browser.SelectedPath
        ' Only the top level of the folder is read; ScanForImages is the recursive variant.
        files = Directory.GetFiles(folder)

        For Each file As String In files
          If (supportedImageExtensions.IndexOf(Path.GetExtension(file).ToLower(CultureInfo.InvariantCulture)) >= 0) Then
            Dim imageFile As New AcumenImageProcessor.ImageFile(file)
            _imageFiles.Add(imageFile)
          End If
        Next
        ' The remembered folder is updated only when the dialog is confirmed, and it is the
        ' starting folder for all three add dialogs.
        Helper.LastFolderForAddImages = browser.SelectedPath
      End If
      browser.Dispose() : browser = Nothing
      ' Also runs when the dialog is cancelled, so the grid is rebound even if nothing was added.
      LoadImageFilesGrid()
    Catch ex As UnauthorizedAccessException
      ' Directory.GetFiles throws before the loop, so a denied folder adds no files at all.
      System.Windows.Forms.MessageBox.Show(Me, My.Resources.Resource.ImageFilesControl_AddFolderOfImagesError_Message, My.Resources.Resource.ImageFilesControl_AddFolderOfImagesError_Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try

  End Sub

  Public Sub ScanForImages()

    Dim browser As New FolderBrowserDialog
    browser.Description = My.Resources.Resource.ImageFilesControl_BrowseScanForImages
    browser.SelectedPath = Helper.LastFolderForAddImages
    ' An empty string marks a cancelled dialog, and the listing below is skipped.
    Dim scanFolder As String = ""
    If (browser.ShowDialog(Me) = Windows.Forms.DialogResult.OK) Then
      scanFolder = browser.SelectedPath
      Helper.LastFolderForAddImages = browser.SelectedPath
    End If
    browser.Dispose() : browser = Nothing

    If (scanFolder <> "") Then
      Dim supportedImageExtensions As StringCollection = AcumenImageProcessor.ImageProcessor.SupportedImageFormats.GetSupportedLoadExtensions
      Try
        Dim files() As String
        ' The search covers all subfolders. With AllDirectories, one denied subfolder makes
        ' GetFiles throw, so the scan adds nothing and only the error message appears.
        files = System.IO.Directory.GetFiles(scanFolder, "*.*", SearchOption.AllDirectories)
        For Each file As String In files
          If (supportedImageExtensions.IndexOf(Path.GetExtension(file).ToLower(CultureInfo.InvariantCulture)) >= 0) Then
            Dim imageFile As New AcumenImageProcessor.ImageFile(file)
            _imageFiles.Add(imageFile)
          End If
        Next
      Catch ex As UnauthorizedAccessException
        System.Windows.Forms.MessageBox.Show(Me, My.Resources.Resource.ImageFilesControl_ScanForImages_Message, My.Resources.Resource.ImageFilesControl_ScanForImages_Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
      End Try

    End If

    ' Runs on every path, including cancel and the access error.
    LoadImageFilesGrid()

  End Sub

  Public Sub AddIndividualImages()

    Dim dialog As New OpenFileDialog
    dialog.CheckFileExists = True
    dialog.CheckPathExists = True
    dialog.Multiselect = True
    dialog.Title = My.Resources.Resource.ImageFilesControl_OpenDialogAddIndividualImages
    ' The dialog filter limits what is offered, but each returned name still goes through the same
    ' extension test before it is added.
    dialog.Filter = AcumenImageProcessor.ImageProcessor.SupportedImageFormats.CreateSupportedImageFormatOpenFilter(True)
    dialog.InitialDirectory = Helper.LastFolderForAddImages
    If (dialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK) Then
      Dim supportedImageExtensions As StringCollection = AcumenImageProcessor.ImageProcessor.SupportedImageFormats.GetSupportedLoadExtensions
      Dim filenames() As String
      filenames = dialog.FileNames()
      For Each filename As String In filenames
        If (supportedImageExtensions.IndexOf(Path.GetExtension(filename).ToLower(CultureInfo.InvariantCulture)) >= 0) Then
          Dim imageFile As New AcumenImageProcessor.ImageFile(filename)
          _imageFiles.Add(imageFile)
        End If
      Next
      ' FileName is the first selected file, so its folder becomes the remembered folder for later
      ' add dialogs.
      Helper.LastFolderForAddImages = System.IO.Path.GetDirectoryName(dialog.FileName)
    End If
    dialog.Dispose() : dialog = Nothing

    LoadImageFilesGrid()

  End Sub

  Public Sub RemoveSelectedImage()
    Dim image As AcumenImageProcessor.ImageFile = GetSelectedImageFile()
    If (image IsNot Nothing) Then
      ' The item found through the selected row's ListIndex is removed, and the grid is then
      ' rebound so row indexes line up with the collection again.
      _imageFiles.Remove(image)
      LoadImageFilesGrid()
    End If
  End Sub

  Public Sub ClearAllImages()
    If (_imageFiles.Count > 0) Then
      ' Only Yes clears the list; No and Cancel both leave it as it is.
      Dim result As DialogResult = System.Windows.Forms.MessageBox.Show(Me, My.Resources.Resource.ImageFilesControl_ClearImageList_Message, My.Resources.Resource.ImageFilesControl_ClearImageList_Title, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
      If (result = Windows.Forms.DialogResult.Yes) Then
        _imageFiles.Clear()
        LoadImageFilesGrid()
      End If
    End If
  End Sub

  Public Function GetSelectedImageFile() As AcumenImageProcessor.ImageFile
    If (uiImageFileGrid.Selected.Rows.Count = 0) Then
      Return Nothing
    End If
    ' ListIndex is the row's index in the bound list, not its displayed position, so this still
    ' returns the right item after the user sorts by clicking a header.
    Return _imageFiles(uiImageFileGrid.Selected.Rows(0).ListIndex)
  End Function

  Private Sub LoadImageFilesGrid()
    ' Clearing the data source first makes the grid rebuild its rows even when the same collection
    ' instance is assigned again after an add or remove.
    uiImageFileGrid.DataSource = Nothing
    uiImageFileGrid.DataSource = _imageFiles

    ' The column keys must match the ImageFile property names exposed through binding. Captions
    ' and visibility are set again after each rebind because the band is rebuilt.
    uiImageFileGrid.DisplayLayout.Bands(0).Columns.Item("Name").Header.Caption = My.Resources.Resource.ImageFilesControl_GridHeader_FileName
    uiImageFileGrid.DisplayLayout.Bands(0).Columns.Item("Folder").Header.Caption = My.Resources.Resource.ImageFilesControl_GridHeader_FolderName
    uiImageFileGrid.DisplayLayout.Bands(0).Columns.Item("SizeInKiloBytes").Header.Caption = My.Resources.Resource.ImageFilesControl_GridHeader_FileSize
    uiImageFileGrid.DisplayLayout.Bands(0).Columns.Item("FormatDescription").Header.Caption = My.Resources.Resource.ImageFilesControl_GridHeader_ImageType
    uiImageFileGrid.DisplayLayout.Bands(0).Columns.Item("FullPath").Hidden = True
    uiImageFileGrid.DisplayLayout.Bands(0).Columns.Item("Extension").Hidden = True
    uiImageFileGrid.DisplayLayout.Bands(0).Columns.Item("Format").Hidden = True
    uiImageFileGrid.DisplayLayout.Bands(0).Columns.Item("Size").Hidden = True

    ' Shown order is Name, Folder, FormatDescription, SizeInKiloBytes; the four hidden columns
    ' keep their data but take no space.
    uiImageFileGrid.DisplayLayout.Bands(0).Columns.Item("Name").Header.VisiblePosition = 0
    uiImageFileGrid.DisplayLayout.Bands(0).Columns.Item("Folder").Header.VisiblePosition = 1
    uiImageFileGrid.DisplayLayout.Bands(0).Columns.Item("FormatDescription").Header.VisiblePosition = 2
    uiImageFileGrid.DisplayLayout.Bands(0).Columns.Item("SizeInKiloBytes").Header.VisiblePosition = 3
    ' ResizeAllColumns fits the visible columns to the grid width, so no horizontal scrollbar
    ' appears.
    uiImageFileGrid.DisplayLayout.Bands(0).Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
    uiImageFileGrid.Refresh()
  End Sub

  Private Function GetDropDataSupportedImageFiles(ByVal dropData As DataObject) As List(Of String)
    Dim filelist As New List(Of String)
    Dim supportedImageExtensions As StringCollection
    ' Drops with no file-drop format, such as dragged text, give an empty list, which the drag
    ' handlers take as nothing to add.
    If (dropData.GetDataPresent(DataFormats.FileDrop)) Then
      Dim files As Array = CType(dropData.GetData(DataFormats.FileDrop), Array)
      supportedImageExtensions = AcumenImageProcessor.ImageProcessor.SupportedImageFormats.GetSupportedLoadExtensions
      For Each droppedItem As String In files
        Dim fileExists As Boolean = False
        Try
          ' File.Exists is false for a folder, so a dropped folder goes to the else branch. An
          ' access error skips that dropped item only.
          If (File.Exists(droppedItem)) Then fileExists = True
        Catch ex As UnauthorizedAccessException
          Continue For
        End Try
        If (fileExists = True) Then
          'if this is an actual file then check if it has a supported extension
          If (supportedImageExtensions.IndexOf(Path.GetExtension(droppedItem).ToLower(CultureInfo.InvariantCulture)) >= 0) Then
            ' Example: if ".png" is supported, dropping "a.PNG" and "b.txt" returns only "a.PNG",
            ' with its original casing kept.
            filelist.Add(droppedItem)
          End If
        Else
          'if this is not an actual file it must be a directory so look for
          'supported image files in the root only
          Dim filesInFolder() As String
          Try
            ' Only the folder's top level is listed. A folder holding "x.png" and "sub\y.png"
            ' contributes only "x.png", and a denied folder is skipped.
            filesInFolder = Directory.GetFiles(droppedItem)
          Catch ex As UnauthorizedAccessException
            Continue For
          End Try
          For Each fileInFolder As String In filesInFolder
            If (supportedImageExtensions.IndexOf(Path.GetExtension(fileInFolder).ToLower(CultureInfo.InvariantCulture)) >= 0) Then
              filelist.Add(fileInFolder)
            End If
          Next
        End If
      Next
    End If
    ' The paths keep the order they were dropped in, then the order GetFiles returns them;
    ' duplicates are not removed.
    Return filelist
  End Function

#End Region

End Class
