Imports DalvoRix.AcumenImageProcessor
Imports DalvoRix.ProfileSettings
Imports OptionType = DalvoRix.ProcessingOption.OptionType

''' <summary>
''' Each processing job run as the Go button runs it: a Profile as the option controls write it,
''' handed to ImageProcessorHelper.ProcessImage for an image the test makes, and the file on disk
''' checked. The source is 40 x 20 with red, blue, lime and yellow quadrants (TL, TR, BL, BR).
''' </summary>
Public Class ImageProcessingTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own folder under the temp path. The Guid in "N" format has no dashes, so
    ''' the name is always valid.
    ''' </summary>
    Private ReadOnly _folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "DalvoRixTest" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        IO.Directory.CreateDirectory(_folder)
        ' The processor is told whether FreeImage is present here. The PPM, PGM and other
        ' FreeImage-only cases depend on it.
        ImageProcessor.UsingFreeImageLibrary = FreeImage.FreeImageWrapper.IsAvailable()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The folder is deleted recursively, together with the out folder and any subfolders made
        ' by the tests.
        IO.Directory.Delete(_folder, True)
    End Sub

#Region "Helpers"

    ''' <summary>
    ''' A profile with the steps ticked in the given order, saving into the out folder as the given
    ''' save type list entry (Nothing keeps the default entry).
    ''' </summary>
    Private Function NewProfile(ByVal saveAs As String, ParamArray steps() As OptionType) As Profile
        ' Each step gets its position as its order and is ticked, so the steps run in the order
        ' they are passed.
        Dim profile As New Profile
        For i As Integer = 0 To steps.Length - 1
            profile.Processing.ProcessingOptions.Add(New ProcessingOption(steps(i).ToString(), steps(i), i, True))
        Next
        ' This rebuilds the save-type list as "Description (*ext)" for every extension of every
        ' savable format, in SupportedImageFormats order. An entry's index is therefore the index
        ' the profile stores. For example, PngEntry's position becomes
        ' SaveProcessedImageFileTypeSelectedIndex, and an unknown name gives -1.
        Dim entries As New List(Of String)
        For Each format As ImageFormat In ImageProcessor.SupportedImageFormats
            If format.CanSave = True Then entries.AddRange(Array.ConvertAll(format.ValidExtensions, Function(extension) format.Description & " (*" & extension & ")"))
        Next
        If saveAs IsNot Nothing Then profile.Save.SaveProcessedImageFileTypeSelectedIndex = entries.IndexOf(saveAs)
        profile.Save.SaveOutputFolder = IO.Path.Combine(_folder, "out")
        ' Switching the replace warning off keeps a second run into the same out folder from
        ' stopping to ask.
        profile.Save.SaveFileReplaceWarning = False
        Return profile
    End Function

    ''' <summary>
    ''' Writes the quadrant image (or another size) in the type of the name's extension.
    ''' </summary>
    Private Function MakeImage(ByVal name As String, Optional ByVal width As Integer = 40, Optional ByVal height As Integer = 20) As String
        Dim path As String = IO.Path.Combine(_folder, name)
        ' For 40 x 20: red everywhere, then blue at x 20..39, y 0..9, lime at x 0..19, y 10..19,
        ' and yellow at x 20..39, y 10..19. Rectangles reaching past the image are clipped.
        Using image As New Bitmap(width, height), graphics As Graphics = Graphics.FromImage(image)
            graphics.Clear(Color.Red)
            graphics.FillRectangle(Brushes.Blue, width \ 2, 0, width, height \ 2)
            graphics.FillRectangle(Brushes.Lime, 0, height \ 2, width \ 2, height)
            graphics.FillRectangle(Brushes.Yellow, width \ 2, height \ 2, width, height)
            ' The name's extension picks the GDI+ encoder. Any other extension is written as PNG.
            Select Case IO.Path.GetExtension(name)
                Case ".jpg" : image.Save(path, Imaging.ImageFormat.Jpeg)
                Case ".tif" : image.Save(path, Imaging.ImageFormat.Tiff)
                Case ".bmp" : image.Save(path, Imaging.ImageFormat.Bmp)
                Case Else : image.Save(path, Imaging.ImageFormat.Png)
            End Select
        End Using
        Return path
    End Function

    ''' <summary>
    ''' Writes a 160 x 40 TIFF whose DateTime tag is 2021:05:06 07:08:09. (Mono reads no EXIF from
    ''' a JPEG stream, the way the processor loads, but it does read TIFF tags.)
    ''' </summary>
    Private Function MakeDatedTiff(ByVal name As String) As String
        Dim path As String = MakeImage(name, 160, 40)
        Using image As Bitmap = Read(path)
            ' An existing tag is reused as a template because PropertyItem cannot be constructed
            ' directly, so the saved TIFF must carry at least one tag. Type 2 is ASCII, and Len 20
            ' is the 19 characters plus the closing null.
            Dim item As Imaging.PropertyItem = image.PropertyItems(0)
            item.Id = &H132 : item.Type = 2 : item.Value = Text.Encoding.ASCII.GetBytes("2021:05:06 07:08:09" & vbNullChar) : item.Len = 20
            image.SetPropertyItem(item)
            image.Save(path, Imaging.ImageFormat.Tiff)
        End Using
        Return path
    End Function

    ''' <summary>
    ''' Runs the profile on the source files with one helper, as a batch does, and returns the paths
    ''' of the results.
    ''' </summary>
    Private Function Process(ByVal profile As Profile, ParamArray sources() As String) As String()
        ' All sources share one helper, so whatever it keeps from one image can reach the next,
        ' which the EXIF batch test depends on.
        Using helper As New ImageProcessorHelper
            For Each source As String In sources
                helper.ProcessImage(New ImageFile(source), profile, True)
            Next
        End Using
        ' Each result is found by the source's base name with any extension, since the extension
        ' depends on the save type. The first match is taken, so two sources with the same base
        ' name would find the same file.
        Return Array.ConvertAll(sources, Function(source) IO.Directory.GetFiles(profile.Save.SaveOutputFolder, IO.Path.GetFileNameWithoutExtension(source) & ".*")(0))
    End Function

    Private Shared Function Read(ByVal path As String) As Bitmap
        ' Loading through a memory stream leaves the file unlocked, so tests can move it or delete
        ' the folder while the bitmap is still open.
        Return New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(path)))
    End Function

    Private Shared Function IsNear(ByVal actual As Color, ByVal expected As Color) As Boolean
        ' Each channel may differ by less than 40, which allows for resampled or lossy pixels. And
        ' evaluates all three tests, with the same result AndAlso would give.
        Return Math.Abs(CInt(actual.R) - expected.R) < 40 And Math.Abs(CInt(actual.G) - expected.G) < 40 And Math.Abs(CInt(actual.B) - expected.B) < 40
    End Function

    Private Const PngEntry As String = "Portable Network Graphics (*.png)"

#End Region

    <Fact>
    Public Sub NativeFormatLoads()
        ' The BMP source is loaded natively and saved as PNG. (5,5) lies in the red quadrant and
        ' (35,15) in the yellow one.
        Using result As Bitmap = Read(Process(NewProfile(PngEntry), MakeImage("a.bmp"))(0))
            Assert.Equal(New Size(40, 20), result.Size)
            Assert.Equal(Color.Red.ToArgb(), result.GetPixel(5, 5).ToArgb())
            Assert.Equal(Color.Yellow.ToArgb(), result.GetPixel(35, 15).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub FreeImageOnlyFormatLoadsTheRightWayUp()
        ' A 2 x 2 binary PPM written by hand: red, blue / lime, yellow.
        Dim source As String = IO.Path.Combine(_folder, "hand.ppm")
        ' The header gives width 2, height 2 and maximum value 255, followed by RGB rows from the
        ' top: red, blue, then lime, yellow. If the image were loaded bottom-up, (1,0) would read
        ' yellow and (0,1) red.
        Dim bytes As New List(Of Byte)(Text.Encoding.ASCII.GetBytes("P6" & vbLf & "2 2" & vbLf & "255" & vbLf))
        bytes.AddRange(New Byte() {255, 0, 0, 0, 0, 255, 0, 255, 0, 255, 255, 0})
        IO.File.WriteAllBytes(source, bytes.ToArray())
        Using result As Bitmap = Read(Process(NewProfile(PngEntry), source)(0))
            Assert.Equal(New Size(2, 2), result.Size)
            Assert.Equal(Color.Blue.ToArgb(), result.GetPixel(1, 0).ToArgb())
            Assert.Equal(Color.Lime.ToArgb(), result.GetPixel(0, 1).ToArgb())
        End Using
    End Sub

    <Theory>
    <InlineData(CInt(ResizingOptionsControl.ResizingMethod.HeightAndWidth), 30, 30, 30, 30)>
    <InlineData(CInt(ResizingOptionsControl.ResizingMethod.MaximumSize), 20, 20, 20, 10)>
    <InlineData(CInt(ResizingOptionsControl.ResizingMethod.Percentage), 0, 0, 20, 10)>
    <InlineData(CInt(ResizingOptionsControl.ResizingMethod.ScaleByLargestDimension), 0, 0, 80, 40)>
    <InlineData(CInt(ResizingOptionsControl.ResizingMethod.ScaleHeight), 0, 10, 20, 10)>
    <InlineData(CInt(ResizingOptionsControl.ResizingMethod.ScaleWidth), 10, 0, 10, 5)>
    <InlineData(CInt(ResizingOptionsControl.ResizingMethod.WithinDimensions), 20, 5, 10, 5)>
    Public Sub ResizeModesGiveTheirSizes(ByVal method As Integer, ByVal width As Integer, ByVal height As Integer, ByVal expectedWidth As Integer, ByVal expectedHeight As Integer)
        ' Every resize field is set each time, and the expected sizes show what each method gives.
        ' Percentage 50 gives 20 x 10. A largest dimension of 80 gives 80 x 40. A maximum of 20 x
        ' 20 keeps the aspect ratio at 20 x 10. Within 20 x 5, the height limits it to 10 x 5. The
        ' pixel at a quarter of each side stays in the red quadrant.
        Dim profile As Profile = NewProfile(PngEntry, OptionType.Resize)
        profile.Resizing.ResizeMethod = CType(method, ResizingOptionsControl.ResizingMethod)
        profile.Resizing.ResizeWidth = width
        profile.Resizing.ResizeHeight = height
        profile.Resizing.ResizePercentage = 50
        profile.Resizing.ResizeDimension = 80
        Using result As Bitmap = Read(Process(profile, MakeImage("a.png"))(0))
            Assert.Equal(New Size(expectedWidth, expectedHeight), result.Size)
            Assert.True(IsNear(result.GetPixel(expectedWidth \ 4, expectedHeight \ 4), Color.Red))
        End Using
    End Sub

    <Theory>
    <InlineData(CInt(ImageProcessor.Rotation.NinetyDegrees), CInt(ImageProcessor.Flip.Horizontal), 20, 40, &HFF00FF00)>
    <InlineData(CInt(ImageProcessor.Rotation.None), CInt(ImageProcessor.Flip.Vertical), 40, 20, &HFFFFFF00)>
    <InlineData(CInt(ImageProcessor.Rotation.None), CInt(ImageProcessor.Flip.Horizontal), 40, 20, &HFFFF0000)>
    Public Sub RotateFlipTurnsTheImage(ByVal rotation As Integer, ByVal flip As Integer, ByVal width As Integer, ByVal height As Integer, ByVal topRight As Integer)
        ' Turning clockwise makes the top row lime then red, and the horizontal flip then puts
        ' lime at the top right of the 20 x 40 result. A vertical flip alone brings yellow to the
        ' top right, and a horizontal flip alone brings red.
        Dim profile As Profile = NewProfile(PngEntry, OptionType.RotateFlip)
        profile.RotateFlip.RotateMethod = CType(rotation, ImageProcessor.Rotation)
        profile.RotateFlip.FlipMethod = CType(flip, ImageProcessor.Flip)
        Using result As Bitmap = Read(Process(profile, MakeImage("a.png"))(0))
            Assert.Equal(New Size(width, height), result.Size)
            Assert.Equal(topRight, result.GetPixel(width - 1, 0).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub BorderIsPaintedWithItsGradientFill()
        Dim profile As Profile = NewProfile(PngEntry, OptionType.Border)
        With profile.Border
            ' The left and right borders of 10 make the width 60, and the top border of 5 makes
            ' the height 25, so the -1 bottom adds nothing. The source's top-left pixel moves to
            ' (10,5).
            .BorderLeft = 10 : .BorderRight = 10 : .BorderTop = 5 : .BorderBottom = -1
            .BorderFill.Style = Fill.FillStyle.LinearGradient
        End With
        Using result As Bitmap = Read(Process(profile, MakeImage("a.png"))(0))
            Assert.Equal(New Size(60, 25), result.Size)
            ' The gradient runs from dark at the left edge to light at the right, measured on the
            ' top border's row 2.
            Assert.True(result.GetPixel(0, 2).R < 30)
            Assert.True(result.GetPixel(59, 2).R > 225)
            Assert.Equal(Color.Red.ToArgb(), result.GetPixel(10, 5).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub BorderIsPaintedWithARadialFill()
        Dim profile As Profile = NewProfile(PngEntry, OptionType.Border)
        With profile.Border
            .BorderLeft = 10 : .BorderRight = 10 : .BorderTop = 5 : .BorderBottom = -1
            .BorderFill.Style = Fill.FillStyle.RadialGradient
        End With
        Using result As Bitmap = Read(Process(profile, MakeImage("a.png"))(0))
            ' Colour one (black) at the centre fades to colour two (white) at the corners, so the
            ' top border is darker at its middle than at either end.
            Assert.True(result.GetPixel(0, 0).R > 200)
            Assert.True(result.GetPixel(59, 0).R > 200)
            Assert.True(result.GetPixel(30, 0).R < result.GetPixel(0, 0).R - 20)
        End Using
    End Sub

    <Fact>
    Public Sub CropKeepsTheArea()
        Dim profile As Profile = NewProfile(PngEntry, OptionType.Crop)
        With profile.Crop
            ' The crop covers source x 10..29 and y 5..14. So result (19,0) is source (29,5), in
            ' the blue quadrant, and (0,9) is source (10,14), in the lime one.
            .CropXCoordinate = 10 : .CropYCoordinate = 5 : .CropWidth = 20 : .CropHeight = 10
        End With
        Using result As Bitmap = Read(Process(profile, MakeImage("a.png"))(0))
            Assert.Equal(New Size(20, 10), result.Size)
            Assert.Equal(Color.Blue.ToArgb(), result.GetPixel(19, 0).ToArgb())
            Assert.Equal(Color.Lime.ToArgb(), result.GetPixel(0, 9).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub TextPlaceholdersAreFilledFromTheFileNameAndExif()
        Dim source As String = MakeDatedTiff("snap.tif")
        Dim profile As Profile = NewProfile(PngEntry, OptionType.Text)
        profile.Text.TextFontFill.ColorOne = Color.White
        ' The file name and both date formats are filled in from the TIFF's DateTime tag. The
        ' second run uses the same text written out by hand, and the two results must match pixel
        ' for pixel.
        profile.Text.TextText = "$(OriginalFileNameNoExt) $(datetime, ""dd.MM.yyyy"") $(datetime, ""HH:mm"")"
        Dim withPlaceholders As String = IO.Path.Combine(_folder, "first.png")
        ' The first result is moved aside because the second run writes to the same output name.
        IO.File.Move(Process(profile, source)(0), withPlaceholders)
        profile.Text.TextText = "snap 06.05.2021 07:08"
        Using placed As Bitmap = Read(withPlaceholders), literal As Bitmap = Read(Process(profile, source)(0)), plain As Bitmap = Read(source)
            Dim inked As Integer = 0
            For x As Integer = 0 To 159
                For y As Integer = 0 To 39
                    Assert.Equal(literal.GetPixel(x, y), placed.GetPixel(x, y))
                    ' A pixel counts as inked when it is brighter than the source by more than
                    ' 0.3. At least 30 of them show that text was actually drawn, not just that
                    ' two blank images match.
                    If placed.GetPixel(x, y).GetBrightness() > plain.GetPixel(x, y).GetBrightness() + 0.3 Then inked += 1
                Next
            Next
            Assert.True(inked > 30)
        End Using
    End Sub

    <Theory>
    <InlineData(CInt(ImageProcessor.ImageOverlayTransparency.ExistingImageTransparency), CInt(ImageOverlayOptionsControl.ImageOverlayPositioningMethod.XAndYCoordinates))>
    <InlineData(CInt(ImageProcessor.ImageOverlayTransparency.AreasMatchingColor), CInt(ImageOverlayOptionsControl.ImageOverlayPositioningMethod.PositionWithOffset))>
    Public Sub OverlayShowsThroughItsTransparentAreas(ByVal transparency As Integer, ByVal positioning As Integer)
        ' The overlay's left half is transparent, or magenta as the matching colour.
        Dim overlay As String = IO.Path.Combine(_folder, "overlay.png")
        Using image As New Bitmap(10, 10), graphics As Graphics = Graphics.FromImage(image)
            ' With matching-colour transparency, the overlay's left half is magenta. Otherwise it
            ' is fully transparent. The right half, x 5..9, is black.
            graphics.Clear(If(transparency = ImageProcessor.ImageOverlayTransparency.AreasMatchingColor, Color.Magenta, Color.Transparent))
            graphics.FillRectangle(Brushes.Black, 5, 0, 5, 10)
            image.Save(overlay, Imaging.ImageFormat.Png)
        End Using
        Dim profile As Profile = NewProfile(PngEntry, OptionType.OverlayImage)
        With profile.ImageOverlay
            .ImageOverlayFileName = overlay
            .ImageOverlayTransparency = CType(transparency, ImageProcessor.ImageOverlayTransparency)
            .ImageOverlayTransparencyColor = Color.Magenta
            .ImageOverlayPositioning = CType(positioning, ImageOverlayOptionsControl.ImageOverlayPositioningMethod)
            .ImageOverlayPosition = ImageProcessor.Position.BottomRight
            .ImageOverlayPositionX = 30 : .ImageOverlayPositionY = 10
        End With
        ' Both cases expect the 10 x 10 overlay at x 30..39, y 10..19, flush with the bottom-right
        ' corner. (32,15) falls in its see-through half, over yellow, and (37,15) falls in its
        ' black half.
        Using result As Bitmap = Read(Process(profile, MakeImage("a.png"))(0))
            Assert.Equal(Color.Yellow.ToArgb(), result.GetPixel(32, 15).ToArgb())
            Assert.Equal(Color.Black.ToArgb(), result.GetPixel(37, 15).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub JpegIsSavedWithItsQuality()
        Dim sizes As New List(Of Long)
        For Each quality As Integer In New Integer() {5, 95}
            ' Nothing keeps the default save type, which the extension check expects to be JPEG.
            ' Each quality level gets its own out folder so that both results exist at once.
            Dim profile As Profile = NewProfile(Nothing)
            profile.Save.SaveJpegQuality = quality
            profile.Save.SaveOutputFolder = IO.Path.Combine(_folder, quality.ToString())
            Dim result As String = Process(profile, MakeImage("a.png", 160, 80))(0)
            Assert.Equal(".jpg", IO.Path.GetExtension(result))
            ' FF D8 is the JPEG start-of-image marker. Lower quality must give a smaller file for
            ' the same 160 x 80 image.
            Assert.Equal(New Byte() {&HFF, &HD8}, IO.File.ReadAllBytes(result).Take(2).ToArray())
            sizes.Add(New IO.FileInfo(result).Length)
        Next
        Assert.True(sizes(0) < sizes(1))
    End Sub

    <Fact>
    Public Sub JpegThatStoresNoResolutionIsSavedKeepingTheOriginalResolution()
        ' Mono's encoder writes a JPEG with no density units, which reads as 0 dpi.
        Dim profile As Profile = NewProfile(Nothing)
        profile.Save.SaveResolutionMethod = SaveOptionsControl.ResolutionMethod.MaintainOriginal
        ' The test only requires that a source reading 0 dpi still comes out, at its own size,
        ' under MaintainOriginal.
        Using result As Bitmap = Read(Process(profile, MakeImage("a.jpg"))(0))
            Assert.Equal(New Size(40, 20), result.Size)
        End Using
    End Sub

    <Theory>
    <InlineData(CInt(SaveOptionsControl.TiffCompressionLevelMethod.Lzw), 5)>
    <InlineData(CInt(SaveOptionsControl.TiffCompressionLevelMethod.NoCompression), 1)>
    Public Sub TiffIsWrittenWithTheChosenCompression(ByVal compression As Integer, ByVal tagValue As Integer)
        Dim profile As Profile = NewProfile("Tagged Image File Format (*.tif)")
        profile.Save.SaveTiffCompressionLevel = CType(compression, SaveOptionsControl.TiffCompressionLevelMethod)
        Using result As Bitmap = Read(Process(profile, MakeImage("a.tif"))(0))
            ' Tag 259 is the TIFF Compression tag, whose value is 5 for LZW and 1 for none. The
            ' pixel check shows the image itself survived the chosen compression.
            Assert.Equal(tagValue, CInt(BitConverter.ToUInt16(result.GetPropertyItem(259).Value, 0)))
            Assert.Equal(Color.Yellow.ToArgb(), result.GetPixel(35, 15).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesNoPngUnderAMetafileNameAndSavesAnImageThatWasNotLoaded()
        Dim profile As Profile = NewProfile("Enhanced Windows Metafile (*.emf)")
        ' With the metafile entry chosen, processing must fail, and the out folder must then exist
        ' but hold no file.
        Assert.Throws(Of ImageProcessorException)(Sub() Process(profile, MakeImage("a.png")))
        Assert.Empty(IO.Directory.GetFiles(profile.Save.SaveOutputFolder))
        ' An image handed to the processor without a file, as its public property allows.
        Dim tiff As String = IO.Path.Combine(_folder, "given.tif")
        Using processor As New ImageProcessor
            processor.ProcessImage = New Bitmap(4, 4)
            ' SaveTiff must also work for an image set directly on ProcessImage, with no source
            ' file loaded.
            processor.SaveTiff(tiff, True)
        End Using
        Assert.True(IO.File.Exists(tiff))
    End Sub

    <Fact>
    Public Sub RecreatedFolderStructureGoesInsideTheOutputFolder()
        Dim profile As Profile = NewProfile(PngEntry)
        profile.Save.SaveRecreateFolderStructure = True
        Using helper As New ImageProcessorHelper
            helper.ProcessImage(New ImageFile(MakeImage("a.png")), profile, True)
        End Using
        ' The source folder's path minus its root is rebuilt under the out folder. For example,
        ' /tmp/DalvoRixTestX/a.png is expected at out/tmp/DalvoRixTestX/a.png.
        Assert.True(IO.File.Exists(IO.Path.Combine(profile.Save.SaveOutputFolder, _folder.Substring(IO.Path.GetPathRoot(_folder).Length), "a.png")))
    End Sub

    <Fact>
    Public Sub NoSelectedFileTypeIsAProcessingError()
        Dim profile As Profile = NewProfile(PngEntry)
        ' An index of -1 means no save type is selected, which must raise ImageProcessorException
        ' rather than save anything.
        profile.Save.SaveProcessedImageFileTypeSelectedIndex = -1
        Assert.Throws(Of ImageProcessorException)(Sub() Process(profile, MakeImage("a.png")))
    End Sub

    <Fact>
    Public Sub SavesAFreeImageOnlyType()
        Dim bytes() As Byte = IO.File.ReadAllBytes(Process(NewProfile("Portable Pixelmap (Binary) (*.ppm)"), MakeImage("a.png"))(0))
        ' The binary PPM header is followed by raw RGB bytes from the top-left. The first three
        ' bytes are pixel (0,0), red, and the last three are (39,19), yellow.
        Dim header As String = "P6" & vbLf & "40 20" & vbLf & "255" & vbLf
        Assert.Equal(header, Text.Encoding.ASCII.GetString(bytes, 0, header.Length))
        ' First pixel red, last pixel yellow.
        Assert.Equal(New Byte() {255, 0, 0}, bytes.Skip(header.Length).Take(3).ToArray())
        Assert.Equal(New Byte() {255, 255, 0}, bytes.Skip(bytes.Length - 3).ToArray())
    End Sub

    <Theory>
    <InlineData("Truevision Targa (*.tga)")>
    <InlineData("X11 Pixmap Format (*.xpm)")>
    <InlineData("High Dynamic Range (*.hdr)")>
    <InlineData("Wireless Bitmap (*.wbmp)")>
    <InlineData("Portable Bitmap (ASCII) (*.pbm)")>
    <InlineData("Portable Graymap (Binary) (*.pgm)")>
    Public Sub FreeImageOnlyTypesRoundTrip(ByVal saveAs As String)
        ' The saved file is renamed to b with its own extension so that the second run's result,
        ' b.png, is found by its own name. Only the size is checked, since these types may not
        ' keep exact colours.
        Dim saved As String = Process(NewProfile(saveAs), MakeImage("a.png"))(0)
        Dim source As String = IO.Path.Combine(_folder, "b" & IO.Path.GetExtension(saved))
        IO.File.Move(saved, source)
        Using result As Bitmap = Read(Process(NewProfile(PngEntry), source)(0))
            Assert.Equal(New Size(40, 20), result.Size)
        End Using
    End Sub

    <Fact>
    Public Sub FreeImageLoadDropsThePreviousFilesExif()
        ' A batch: a dated TIFF, then a FreeImage-loaded file without tags, both with the date as text.
        Dim exifSource As String = MakeDatedTiff("snap.tif")
        Dim profile As Profile = NewProfile(PngEntry, OptionType.Text)
        profile.Text.TextFontFill.ColorOne = Color.White
        profile.Text.TextText = "$(DateTime)"
        Dim pgm As String = IO.Path.Combine(_folder, "plain.pgm")
        ' The ASCII PGM is 160 x 40 and all zeros, so the image is black and carries no tags.
        IO.File.WriteAllBytes(pgm, Text.Encoding.ASCII.GetBytes("P2" & vbLf & "160 40" & vbLf & "255" & vbLf & String.Join(" ", Enumerable.Repeat("0", 160 * 40)) & vbLf))
        ' Both files go through one helper as a batch, and the second result must stay all black.
        ' If $(DateTime) had drawn the TIFF's date in white, some pixels would be lighter.
        Using result As Bitmap = Read(Process(profile, exifSource, pgm)(1))
            For x As Integer = 0 To 159
                For y As Integer = 0 To 39
                    Assert.Equal(Color.Black.ToArgb(), result.GetPixel(x, y).ToArgb())
                Next
            Next
        End Using
    End Sub

End Class
