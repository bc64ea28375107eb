Imports System.IO
Imports DalvoRix.AcumenImageProcessor
Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' The main window as the program starts it: what it keeps across a restart, and Go on the whole
''' image list.
''' </summary>
Public Class StartAndGoTests

    ''' <summary>
    ''' Finds a toolbar tool by key and casts it so the test can set and read its Checked state.
    ''' DirectCast throws if the tool under that key is not a StateButtonTool.
    ''' </summary>
    Private Shared Function LanguageTool(ByVal theForm As MainForm, ByVal key As String) As StateButtonTool
        Return DirectCast(theForm.uiToolbarManager.Tools(key), StateButtonTool)
    End Function

    ''' <summary>
    ''' Starts the main form twice, with the configuration save and load of a shutdown and restart
    ''' in between. The second start must bring back the language, the last add-images folder and
    ''' the resize percentage.
    ''' </summary>
    <Fact>
    Public Sub FolderLanguageAndProfileComeBackAfterARestart()
        ' A first start, as after /clearconfig.
        Helper.ClearIsolatedStorage()
        ' Loading after the clear gives the first start a configuration with no earlier choices in
        ' it.
        Helper.LoadMirConfiguration()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "dalvorix-restart-test")
        Using theForm As MainForm = ShowMainForm()
            ' Checking the German tool must switch the thread's UI culture at once and uncheck the
            ' English tool, as the next two assertions require.
            LanguageTool(theForm, "uiLanguageGermanTool").Checked = True
            Assert.Equal("de", Threading.Thread.CurrentThread.CurrentUICulture.Name)
            Assert.False(LanguageTool(theForm, "uiLanguageEnglishTool").Checked)
            ' Set directly on the helper because no folder dialog is opened; it must come back
            ' through the save and load below.
            Helper.LastFolderForAddImages = folder
            theForm.uiResizingOptionsControl.uiSizePercentageTextbox.Text = "37"
            WaitForPreviews(theForm)
            theForm.Close()
        End Using
        ' What the program's shutdown and its next start do.
        Helper.SaveMirConfiguration()
        ' Blanked before loading, so the folder assertion after the next start passes only if the
        ' value was read from the saved configuration.
        Helper.LastFolderForAddImages = ""
        Helper.LoadMirConfiguration()

        ' The second start must show the saved state without any further input from the test.
        Using theForm As MainForm = ShowMainForm()
            Assert.True(LanguageTool(theForm, "uiLanguageGermanTool").Checked)
            Assert.False(LanguageTool(theForm, "uiLanguageEnglishTool").Checked)
            Assert.Equal(folder, Helper.LastFolderForAddImages)
            Assert.Equal("37", theForm.uiResizingOptionsControl.uiSizePercentageTextbox.Text)

            ' Switching back to English restores the English UI culture for the tests that run
            ' after this one.
            LanguageTool(theForm, "uiLanguageEnglishTool").Checked = True
            WaitForPreviews(theForm)
            theForm.Close()
        End Using
        ' Clearing storage and reloading removes what this test saved, so a later test again
        ' starts from a first-start configuration.
        Helper.ClearIsolatedStorage()
        Helper.LoadMirConfiguration()
    End Sub

    ''' <summary>
    ''' Another program's object: reading it back is refused before it is made.
    ''' </summary>
    <Serializable()>
    Public Class NotAProfile
        ''' <summary>
        ''' Set only by the deserialization callback. It stays False as long as no NotAProfile
        ''' instance has been rebuilt from a stream.
        ''' </summary>
        Public Shared Made As Boolean
        ''' <summary>
        ''' Runs after an instance of this type has been deserialized, so it records that an
        ''' instance was made.
        ''' </summary>
        <Runtime.Serialization.OnDeserialized()>
        Private Sub Deserialized(ByVal context As Runtime.Serialization.StreamingContext)
            Made = True
        End Sub
    End Class

    ''' <summary>
    ''' Profile loading and saving must return Nothing or False on unreadable input rather than
    ''' throw. They must also leave the thread's culture as it was.
    ''' </summary>
    <Fact>
    Public Sub ProfileFilesThatCannotBeReadOrWrittenFailAndKeepTheCulture()
        ' The caller's culture is kept so the Finally block can restore it whatever the assertions
        ' do.
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' German is set so the final assertion can see whether loading or saving left a different
        ' culture in place.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Dim file As String = Path.Combine(Path.GetTempPath(), "dalvorix-profile-test.mirp")
        Try
            ' Files that hold another kind of object, then a folder, which can't be opened as a file.
            For Each other As Object In New Object() {New NotAProfile, New ProfileSettings.CropProfile}
                ' Each pass overwrites the same file, so the second object replaces the first.
                Using stream As FileStream = IO.File.Create(file)
                    ' The binary formatter writes a well-formed stream that holds a type other
                    ' than Profile. A CropProfile, though it is in the same settings namespace, is
                    ' not a Profile.
                    Call New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Serialize(stream, other)
                End Using
                ' Loading must give Nothing for both kinds of file.
                Assert.Null(ProfileSettings.Profile.LoadProfile(file, False))
            Next
            ' Still False only if the loader refused NotAProfile before its OnDeserialized
            ' callback could run.
            Assert.False(NotAProfile.Made)
            ' The temp path names a directory, so opening it as a file fails for both loading and
            ' saving.
            Assert.Null(ProfileSettings.Profile.LoadProfile(Path.GetTempPath(), False))
            Assert.False(ProfileSettings.Profile.SaveProfile(Path.GetTempPath(), False, New ProfileSettings.Profile))
            ' Both failures must leave the German culture that was set above.
            Assert.Equal("de-DE", Threading.Thread.CurrentThread.CurrentCulture.Name)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
            ' File.Delete does not throw when the file does not exist.
            IO.File.Delete(file)
        End Try
    End Sub

    ''' <summary>
    ''' Lists two square images of different sizes and selects each row in turn. The before panel
    ''' must show that row's image, and the after panel must show a new processed image each time.
    ''' </summary>
    <Fact>
    Public Sub SelectingListedImagesPreviewsEachBeforeAndAfterProcessing()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "dalvorix-preview-test")
        Directory.CreateDirectory(folder)
        ' The configuration is loaded only if no earlier test loaded it, so any settings already
        ' present are kept.
        If Helper.ConfigurationSettings Is Nothing Then Helper.LoadMirConfiguration()
        Using theForm As MainForm = ShowMainForm()
            For Each size As Integer In New Integer() {30, 60}
                ' The size is also the file name, so 30.png is the 30-pixel square and the width
                ' check below can tell which file is shown.
                Dim fileName As String = Path.Combine(folder, size & ".png")
                Using theBitmap As New Bitmap(size, size)
                    theBitmap.Save(fileName, System.Drawing.Imaging.ImageFormat.Png)
                End Using
                ' Files are added before InitializeControl so the grid is built with both rows.
                theForm.uiImageFilesControl.SelectedImageFiles.Add(New ImageFile(fileName))
            Next
            theForm.uiImageFilesControl.InitializeControl()
            Dim grid As Infragistics.Win.UltraWinGrid.UltraGrid = theForm.uiImageFilesControl.uiImageFileGrid

            Dim before As ViewImageControl = theForm.uiUnProcessedViewImageControl
            Dim after As ViewImageControl = theForm.uiProcessedViewImageControl
            ' Holds the processed image from the previous pass. It is Nothing on the first pass,
            ' so any image meets that wait.
            Dim previous As Image = Nothing
            ' The second selection reuses the panels that the first one showed. Cross-thread use of
            ' a control throws here, as under a debugger.
            Control.CheckForIllegalCrossThreadCalls = True
            ' Cross-thread checking is switched on only for the selections. The Finally block
            ' switches it off again for later tests.
            Try
                For Each row As Integer In New Integer() {0, 1}
                    ' Clearing first leaves a single selected row, so the panels follow only the
                    ' row chosen in this pass.
                    grid.Selected.Rows.Clear()
                    grid.Selected.Rows.Add(grid.Rows(row))
                    ' Rows keep the order in which the files were added: row 0 is 30.png and row 1
                    ' is 60.png.
                    Dim expected As Integer = If(row = 0, 30, 60)
                    ' WaitFor returns whether its condition came true. Here the shown image's
                    ' width must match the square added for that row.
                    Assert.True(WaitFor(Function() before.uiImagePanel.Visible AndAlso before.uiImagePictureBox.Image IsNot Nothing AndAlso before.uiImagePictureBox.Image.Width = expected))
                    ' IsNot compares references, so the after panel must hold a different image
                    ' object than it showed for the previous row.
                    Assert.True(WaitFor(Function() after.uiImagePanel.Visible AndAlso after.uiImagePictureBox.Image IsNot Nothing AndAlso after.uiImagePictureBox.Image IsNot previous))
                    previous = after.uiImagePictureBox.Image
                Next
                WaitForPreviews(theForm)
            Finally
                Control.CheckForIllegalCrossThreadCalls = False
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Processes two 40 by 20 PNGs at 50 % into an output folder and checks for one success box and
    ''' halved sizes. It then runs again with one file deleted and expects a failure box followed by
    ''' a partial-success summary.
    ''' </summary>
    <Fact>
    Public Sub GoProcessesEveryListedImageIntoTheOutputFolder()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "dalvorix-go-test")
        Dim outputFolder As String = Path.Combine(folder, "out")
        ' Removing an earlier run's folder keeps old outputs from passing the size checks.
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
        For Each name As String In New String() {"one.png", "two.png"}
            Using theBitmap As New Bitmap(40, 20)
                theBitmap.Save(Path.Combine(folder, name), System.Drawing.Imaging.ImageFormat.Png)
            End Using
        Next
        If Helper.ConfigurationSettings Is Nothing Then Helper.LoadMirConfiguration()

        Using theForm As MainForm = ShowMainForm()
            For Each name As String In New String() {"one.png", "two.png"}
                theForm.uiImageFilesControl.SelectedImageFiles.Add(New ImageFile(Path.Combine(folder, name)))
            Next
            theForm.uiImageFilesControl.InitializeControl()
            ' Percentage resizing at 50 halves each side: 40 by 20 becomes 20 by 10, as asserted
            ' below.
            theForm.uiResizingOptionsControl.uiResizingMethodPercentageRadiobutton.Checked = True
            theForm.uiResizingOptionsControl.uiSizePercentageTextbox.Text = "50"
            Dim typeBox As ComboBox = theForm.uiSaveOptionsControl.uiProcessedImageFileTypeCombobox
            ' The PNG entry is found by the "(*.png)" ending of its text rather than by a fixed
            ' index.
            typeBox.SelectedIndex = typeBox.Items.Cast(Of String)().ToList().FindIndex(Function(item) item.EndsWith("(*.png)"))
            theForm.uiSaveOptionsControl.uiProcessedImageOutputFolderRadioButton.Checked = True
            theForm.uiSaveOptionsControl.uiProcessedImageOutputFolderTextbox.Text = outputFolder
            WaitForPreviews(theForm)

            ' The summary message box is answered as it appears.
            Dim summaries As New List(Of String)
            ' A Windows Forms timer ticks on the UI thread and still ticks while a modal message
            ' box pumps messages. That lets it close each box that would otherwise wait for a
            ' user.
            Dim theTimer As New Timer With {.Interval = 200}
            AddHandler theTimer.Tick, Sub()
                                          ' Boxes are matched by type name and copied to a list
                                          ' first, because closing a form changes
                                          ' Application.OpenForms during the loop.
                                          For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(openForm) openForm.GetType().Name = "MessageBoxForm").ToList()
                                              ' A box's Text is its caption, so the list records
                                              ' titles, which are compared with resource strings
                                              ' below.
                                              summaries.Add(box.Text)
                                              box.Close()
                                          Next
                                      End Sub
            theTimer.Start()
            theForm.uiGoControl.uiGoButton.PerformClick()
            WaitForPreviews(theForm)

            ' The first run must show exactly one box, with the success title.
            Assert.Equal(New String() {DalvoRix.My.Resources.Resource.MeterForm_ImageProcessingSuccess_Title}, summaries.ToArray())
            For Each name As String In New String() {"one.png", "two.png"}
                ' Each output keeps its input's file name. The Using block releases the file lock
                ' that Image.FromFile holds.
                Using result As Image = Image.FromFile(Path.Combine(outputFolder, name))
                    Assert.Equal(New Size(20, 10), result.Size)
                End Using
            Next

            ' A listed file that is gone is reported when it fails, and the batch goes on to its summary.
            ' Cross-thread use of a control throws here, as under a debugger.
            File.Delete(Path.Combine(folder, "one.png"))
            ' A new output folder keeps the second run's files apart from the first run's.
            theForm.uiSaveOptionsControl.uiProcessedImageOutputFolderTextbox.Text = Path.Combine(folder, "again")
            ' Cleared so only boxes from the second run are compared.
            summaries.Clear()
            Control.CheckForIllegalCrossThreadCalls = True
            Try
                theForm.uiGoControl.uiGoButton.PerformClick()
            Finally
                Control.CheckForIllegalCrossThreadCalls = False
            End Try
            ' Disposing stops the ticks, so no box shown after this point is closed or recorded.
            theTimer.Dispose()
            WaitForPreviews(theForm)
            ' The failure box for the missing file must come first, then the partial-success
            ' summary, and nothing else.
            Assert.Equal(New String() {DalvoRix.My.Resources.Resource.MeterForm_FailedToProcessImage_Title, DalvoRix.My.Resources.Resource.MeterForm_ImageProcessingPartialSuccess_Title}, summaries.ToArray())
        End Using
    End Sub

End Class
