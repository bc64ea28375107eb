' Holds one image in memory and applies a chain of edits to it: load from a file, then resize,
' crop, rotate or flip, add borders, text or overlays, set the resolution, and save in a chosen
' format. Load reads the file through GDI+ or, when the shared UsingFreeImageLibrary switch is on,
' through FreeImageWrapper. It records the file's property items, resolution and pixel format,
' then redraws the pixels into a fresh Bitmap, and the edit methods work on that Bitmap. The save
' methods read the state Load recorded: SaveJpeg writes the stored property items back, SaveTiff
' restores the original bit depth through FreeImage, and SetResolutionToOriginal reuses the stored
' resolution. Most failures inside the methods are rethrown as ImageProcessorException with a
' message that names the method.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Text.RegularExpressions
Imports DalvoRix.AcumenImageProcessor.Exif
Imports DalvoRix.AcumenImageProcessor.FreeImage
Imports AcumenImageProcessorHelper

Namespace AcumenImageProcessor
''' <summary>
''' One instance owns one working image in _processImage, and Dispose releases it. Only
''' UsingFreeImageLibrary and the format list are shared between instances.
''' </summary>
Friend Class ImageProcessor
    Implements IDisposable

#Region "Variables And Properties"

    ''' <summary>
    ''' Built on the first read of SupportedImageFormats and reused by every instance after that.
    ''' Save looks up its output format here.
    ''' </summary>
    Private Shared _supportedImageFormats As ImageFormatCollection    'List of Supported Image Formats
    Public Shared ReadOnly Property SupportedImageFormats() As ImageFormatCollection
        Get
            ' Lazy build: the first caller fills the list, and later callers get the same
            ' collection object.
            If _supportedImageFormats Is Nothing Then LoadSupportImageFormats()
            Return _supportedImageFormats
        End Get
    End Property

    ''' <summary>
    ''' Shared, so switching it affects every ImageProcessor in the process. Load, SaveTiff and Save
    ''' take a FreeImage path only while it is True.
    ''' </summary>
    Private Shared _usingFreeImageLibrary As Boolean
    Public Shared Property UsingFreeImageLibrary() As Boolean
        Get
            Return _usingFreeImageLibrary
        End Get
        Set(ByVal value As Boolean)
            _usingFreeImageLibrary = value
        End Set
    End Property

    ''' <summary>
    ''' Copy of the source file's property items, taken by a native Load. SaveJpeg writes them back
    ''' and the text flags read Exif values from them. Both check _processImageHasPropertyItems
    ''' first, because a FreeImage load or a file without items leaves these arrays as they were.
    ''' </summary>
    Private _processImagePropertyItems() As PropertyItem
    ''' <summary>
    ''' Id list copied next to the items and passed with them to the Exif value lookup.
    ''' </summary>
    Private _processImagePropertyItemIdList() As Integer
    Private _processImageHasPropertyItems As Boolean
    ''' <summary>
    ''' Horizontal resolution of the file as loaded. It is kept because the redraw in Load drops it,
    ''' and SetResolutionToOriginal applies it again.
    ''' </summary>
    Private _processImageOriginalResolution As Single
    ''' <summary>
    ''' Pixel format of the file before the redraw turns it into a default Bitmap. SaveTiff maps it
    ''' back to a FreeImage bit depth.
    ''' </summary>
    Private _processImageOriginalPixelFormat As PixelFormat
    ''' <summary>
    ''' Set by Load. Its FullPath feeds the OriginalFileName text flags, and its Format decides
    ''' which loader runs and whether SaveTiff uses FreeImage.
    ''' </summary>
    Private _processImageFile As ImageFile
    Public Property ProcessImageFile() As ImageFile
        Get
            Return _processImageFile
        End Get
        Set(ByVal value As ImageFile)
            _processImageFile = value
        End Set
    End Property

    Private _processImage As Image
    ''' <summary>
    ''' Setting this replaces the working image without disposing the old one. It also leaves the
    ''' property items, resolution and pixel format recorded by Load unchanged. Methods that cast
    ''' the image to Bitmap need a Bitmap here.
    ''' </summary>
    Public Property ProcessImage() As Image
        Get
            Return _processImage
        End Get
        Set(ByVal value As Image)
            _processImage = value
        End Set
    End Property

    ''' <summary>
    ''' This rendering setting and the two below are applied to each Graphics the class creates: in
    ''' Load, resizing, borders, crops, text and overlays.
    ''' </summary>
    Private _processingInterpolationMode As InterpolationMode = InterpolationMode.HighQualityBicubic
    Public Property ProcessingInterpolationMode() As InterpolationMode
        Get
            Return _processingInterpolationMode
        End Get
        Set(ByVal value As InterpolationMode)
            _processingInterpolationMode = value
        End Set
    End Property

    Private _processingSmoothingMode As SmoothingMode = SmoothingMode.HighQuality
    Public Property ProcessingSmoothingMode() As SmoothingMode
        Get
            Return _processingSmoothingMode
        End Get
        Set(ByVal value As SmoothingMode)
            _processingSmoothingMode = value
        End Set
    End Property

    Private _processingTextRenderHint As System.Drawing.Text.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
    Public Property ProcessingTextRenderHint() As System.Drawing.Text.TextRenderingHint
        Get
            Return _processingTextRenderHint
        End Get
        Set(ByVal value As System.Drawing.Text.TextRenderingHint)
            _processingTextRenderHint = value
        End Set
    End Property

    ''' <summary>
    ''' Fixed number for each format. NotSupported is 0, the default of an unset variable, and Save
    ''' rejects it.
    ''' </summary>
    Public Enum SupportedImageFileFormat
        NotSupported = 0
        Bmp = 1
        Cut = 2
        Dds = 3
        Emf = 4
        Exif = 5
        Gif = 6
        Hdr = 7
        Ico = 8
        Iff = 9
        Jng = 10
        Jpeg = 11
        Koa = 12
        Lbm = 13
        Mng = 14
        Pbm = 15
        PbmRaw = 16
        Pcd = 17
        Pcx = 18
        Pgm = 19
        PgmRaw = 20
        Png = 21
        Ppm = 22
        PpmRaw = 23
        Psd = 24
        Ras = 25
        Targa = 26
        Tiff = 27
        Wbmp = 28
        Wmf = 29
        Xbm = 30
        Xpm = 31
    End Enum

    ''' <summary>
    ''' Only DotsPerCentimeter triggers a conversion in SetResolution; DotsPerInch values pass
    ''' straight through.
    ''' </summary>
    Public Enum ResolutionMeasurement
        DotsPerInch
        DotsPerCentimeter
    End Enum

    ''' <summary>
    ''' Rotation and the Flip enum below are combined into one RotateFlipType by FlipRotate.
    ''' </summary>
    Public Enum Rotation
        None
        NinetyDegrees
        OneEightyDegrees
        TwoSeventyDegrees
    End Enum

    Public Enum Flip
        None
        Horizontal
        Vertical
        HorizontalAndVertical
    End Enum

    ''' <summary>
    ''' AddText and AddTextByPosition turn Horizontal into angle 0 and Vertical into angle 90. Only
    ''' FreeAngle uses the angle the caller passes.
    ''' </summary>
    Public Enum Orientation
        Horizontal ' Horizontal Text
        Vertical 'Vertical Text
        FreeAngle 'Rotational Angle of the text
    End Enum

    Public Enum Alignment
        Left
        Center
        Right
    End Enum

    ''' <summary>
    ''' Nine-cell grid read by CalculateXAndYByPositionWithOffset: the first word picks the row and
    ''' the second picks the column.
    ''' </summary>
    Public Enum Position
        TopLeft
        TopMiddle
        TopRight
        MiddleLeft
        MiddleMiddle
        MiddleRight
        BottomLeft
        BottomMiddle
        BottomRight
    End Enum

    ''' <summary>
    ''' ExistingImageTransparency draws the overlay with its own alpha. AreasMatchingColor first
    ''' makes one color of the overlay transparent.
    ''' </summary>
    Public Enum ImageOverlayTransparency
        ExistingImageTransparency
        AreasMatchingColor
    End Enum

#End Region

#Region "Image Formats - Supported Methods"

    ''' <summary>
    ''' Fills the shared list with one entry for each SupportedImageFileFormat value except
    ''' NotSupported. Each entry has a display name, its file extensions and four Boolean flags;
    ''' Load and Save read its load and save abilities.
    ''' </summary>
    Private Shared Sub LoadSupportImageFormats()
        _supportedImageFormats = New ImageFormatCollection
        ' ImageFormat here is the collection's own entry type with a seven-argument constructor.
        ' Wherever the GDI+ type is meant, the code writes out System.Drawing.Imaging.ImageFormat
        ' in full.
        _supportedImageFormats.Add(New ImageFormat("Windows Bitmap", New String() {"bmp"}, True, True, True, True, SupportedImageFileFormat.Bmp))
        _supportedImageFormats.Add(New ImageFormat("Dr. Halo", New String() {"cut"}, False, False, True, False, SupportedImageFileFormat.Cut))
        _supportedImageFormats.Add(New ImageFormat("DirectDraw Surface", New String() {"dds"}, False, False, True, False, SupportedImageFileFormat.Dds))
        _supportedImageFormats.Add(New ImageFormat("Enhanced Windows Metafile", New String() {"emf"}, True, True, False, False, SupportedImageFileFormat.Emf))
        _supportedImageFormats.Add(New ImageFormat("Exchangeable Image File", New String() {"exif"}, True, True, False, False, SupportedImageFileFormat.Exif))
        _supportedImageFormats.Add(New ImageFormat("Graphics Interchange Format", New String() {"gif"}, True, True, True, True, SupportedImageFileFormat.Gif))
        _supportedImageFormats.Add(New ImageFormat("High Dynamic Range", New String() {"hdr"}, False, False, True, True, SupportedImageFileFormat.Hdr))
        _supportedImageFormats.Add(New ImageFormat("Windows Icon", New String() {"ico"}, True, True, True, True, SupportedImageFileFormat.Ico))
        _supportedImageFormats.Add(New ImageFormat("Amiga", New String() {"iff"}, False, False, True, False, SupportedImageFileFormat.Iff))
        _supportedImageFormats.Add(New ImageFormat("Deluxe Paint", New String() {"lbm"}, False, False, True, False, SupportedImageFileFormat.Lbm))
        _supportedImageFormats.Add(New ImageFormat("JPEG Network Graphics", New String() {"jng"}, False, False, True, False, SupportedImageFileFormat.Jng))
        _supportedImageFormats.Add(New ImageFormat("JPEG Format", New String() {"jpg", "jpeg", "jif", "jpe"}, True, True, True, True, SupportedImageFileFormat.Jpeg))
        _supportedImageFormats.Add(New ImageFormat("Commodore 64 Koala", New String() {"koa"}, False, False, True, False, SupportedImageFileFormat.Koa))
        _supportedImageFormats.Add(New ImageFormat("Multiple Network Graphics", New String() {"mng"}, False, False, True, False, SupportedImageFileFormat.Mng))
        _supportedImageFormats.Add(New ImageFormat("Portable Bitmap (ASCII)", New String() {"pbm"}, False, False, True, True, SupportedImageFileFormat.Pbm))
        ' The ASCII and binary Portable Bitmap entries share the extension pbm and differ only in
        ' the enum value, so the extension alone cannot tell them apart. The pgm and ppm pairs
        ' below are the same.
        _supportedImageFormats.Add(New ImageFormat("Portable Bitmap (Binary)", New String() {"pbm"}, False, False, True, True, SupportedImageFileFormat.PbmRaw))
        _supportedImageFormats.Add(New ImageFormat("Kodak PhotoCD", New String() {"pcd"}, False, False, True, False, SupportedImageFileFormat.Pcd))
        _supportedImageFormats.Add(New ImageFormat("Zsoft Paintbrush PCX Bitmap", New String() {"pcx"}, False, False, True, False, SupportedImageFileFormat.Pcx))
        _supportedImageFormats.Add(New ImageFormat("Portable Graymap (ASCII)", New String() {"pgm"}, False, False, True, True, SupportedImageFileFormat.Pgm))
        _supportedImageFormats.Add(New ImageFormat("Portable Graymap (Binary)", New String() {"pgm"}, False, False, True, True, SupportedImageFileFormat.PgmRaw))
        _supportedImageFormats.Add(New ImageFormat("Portable Network Graphics", New String() {"png"}, True, True, True, True, SupportedImageFileFormat.Png))
        _supportedImageFormats.Add(New ImageFormat("Portable Pixelmap (ASCII)", New String() {"ppm"}, False, False, True, True, SupportedImageFileFormat.Ppm))
        _supportedImageFormats.Add(New ImageFormat("Portable Pixelmap (Binary)", New String() {"ppm"}, False, False, True, True, SupportedImageFileFormat.PpmRaw))
        _supportedImageFormats.Add(New ImageFormat("Adobe Photoshop", New String() {"psd"}, False, False, True, False, SupportedImageFileFormat.Psd))
        _supportedImageFormats.Add(New ImageFormat("Sun Rasterfile", New String() {"ras"}, False, False, True, False, SupportedImageFileFormat.Ras))
        _supportedImageFormats.Add(New ImageFormat("Truevision Targa", New String() {"tga", "targa"}, False, False, True, True, SupportedImageFileFormat.Targa))
        _supportedImageFormats.Add(New ImageFormat("Tagged Image File Format", New String() {"tif", "tiff"}, True, True, True, True, SupportedImageFileFormat.Tiff))
        _supportedImageFormats.Add(New ImageFormat("Wireless Bitmap", New String() {"wbmp"}, False, False, True, True, SupportedImageFileFormat.Wbmp))
        _supportedImageFormats.Add(New ImageFormat("Windows Metafile", New String() {"wmf"}, True, True, False, False, SupportedImageFileFormat.Wmf))
        _supportedImageFormats.Add(New ImageFormat("X11 Bitmap Format", New String() {"xbm"}, False, False, True, False, SupportedImageFileFormat.Xbm))
        _supportedImageFormats.Add(New ImageFormat("X11 Pixmap Format", New String() {"xpm"}, False, False, True, True, SupportedImageFileFormat.Xpm))
        ' Sort is the collection's own method, so the final order follows its comparison rather
        ' than the order of the Add calls.
        _supportedImageFormats.Sort()
    End Sub

    ''' <summary>
    ''' Scans the installed GDI+ encoders for one whose MimeType equals the given string. SaveJpeg
    ''' asks for image/jpeg and SaveTiff for image/tiff.
    ''' </summary>
    Private Shared Function GetEncoderInfo(ByVal mimeType As String) As ImageCodecInfo
        Dim j As Integer
        Dim encoders() As ImageCodecInfo
        encoders = ImageCodecInfo.GetImageEncoders
        For j = 0 To encoders.Length
            If encoders(j).MimeType = mimeType Then Return encoders(j)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Each save method calls this before writing. It returns True when the target folder exists or
    ''' was created. It returns False when path handling raises one of the four caught exception
    ''' types; other exception types propagate.
    ''' </summary>
    Private Shared Function ValidateImageFileNameAndCreateOutputFolder(ByVal imageFileName As String) As Boolean
        Dim destinationDirectory As String
        Try
            ' The result is discarded. The call can raise ArgumentException on invalid path
            ' characters, which lands in the first Catch.
            IO.Path.GetFileName(imageFileName)
            ' For a bare name such as out.jpg this is an empty string. Directory.Exists returns
            ' False for it and CreateDirectory then throws ArgumentException, so such a name
            ' returns False.
            destinationDirectory = IO.Path.GetDirectoryName(imageFileName)
            If IO.Directory.Exists(destinationDirectory) = False Then
                With IO.Directory.CreateDirectory(destinationDirectory)
                    If .Exists = False Then Return False
                End With
            End If
        Catch ex As ArgumentException
            Return False
        Catch ex As IO.IOException
            Return False
        Catch ex As UnauthorizedAccessException
            Return False
        Catch ex As NotSupportedException
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Maps an enum value to the FreeImage file format used by the FreeImage branch of Save.
    ''' </summary>
    Private Shared Function ConvertSupportedImageFileFormatToFreeImageFormat(ByVal format As ImageProcessor.SupportedImageFileFormat) As FreeImageFileFormat
        Select Case format
            Case SupportedImageFileFormat.Hdr
                Return FreeImageFileFormat.Hdr
            Case SupportedImageFileFormat.Pbm
                Return FreeImageFileFormat.Pbm
            Case SupportedImageFileFormat.PbmRaw
                Return FreeImageFileFormat.PbmRaw
            Case SupportedImageFileFormat.Pgm
                Return FreeImageFileFormat.Pgm
            Case SupportedImageFileFormat.PgmRaw
                Return FreeImageFileFormat.PgmRaw
            Case SupportedImageFileFormat.Ppm
                Return FreeImageFileFormat.Ppm
            Case SupportedImageFileFormat.PpmRaw
                Return FreeImageFileFormat.PpmRaw
            Case SupportedImageFileFormat.Targa
                Return FreeImageFileFormat.Targa
            Case SupportedImageFileFormat.Wbmp
                Return FreeImageFileFormat.Wbmp
            Case SupportedImageFileFormat.Xpm
                Return FreeImageFileFormat.Xpm
            Case SupportedImageFileFormat.Ico
                Return FreeImageFileFormat.Ico
            ' Any value not listed above, Png for example, maps to Bmp.
            Case Else
                Return FreeImageFileFormat.Bmp
        End Select
    End Function

    ''' <summary>
    ''' Maps an enum value to the GDI+ format object used by the default native branch of Save.
    ''' </summary>
    Private Shared Function ConvertSupportedImageFileFormatToDotNetImageFormat(ByVal format As ImageProcessor.SupportedImageFileFormat) As System.Drawing.Imaging.ImageFormat
        Select Case format
            Case SupportedImageFileFormat.Bmp
                Return System.Drawing.Imaging.ImageFormat.Bmp
            Case SupportedImageFileFormat.Emf
                Return System.Drawing.Imaging.ImageFormat.Emf
            Case SupportedImageFileFormat.Exif
                Return System.Drawing.Imaging.ImageFormat.Exif
            Case SupportedImageFileFormat.Gif
                Return System.Drawing.Imaging.ImageFormat.Gif
            Case SupportedImageFileFormat.Ico
                Return System.Drawing.Imaging.ImageFormat.Icon
            Case SupportedImageFileFormat.Jpeg
                Return System.Drawing.Imaging.ImageFormat.Jpeg
            Case SupportedImageFileFormat.Png
                Return System.Drawing.Imaging.ImageFormat.Png
            Case SupportedImageFileFormat.Tiff
                Return System.Drawing.Imaging.ImageFormat.Tiff
            Case SupportedImageFileFormat.Wmf
                Return System.Drawing.Imaging.ImageFormat.Wmf
            ' Nothing for each enum value without a matching GDI+ ImageFormat property.
            Case Else
                Return Nothing
        End Select
    End Function

#End Region

#Region "Load And Save And Related Methods"

    ''' <summary>
    ''' Builds the ImageFile from a path, then runs the shared Load(). A FileNotFoundException
    ''' raised while building it becomes an ImageProcessorException.
    ''' </summary>
    Public Sub Load(ByVal imageFileName As String)
        Try
            _processImageFile = New ImageFile(imageFileName)
        Catch ex As IO.FileNotFoundException
            Throw New ImageProcessorException("Load Method: Image file does not exist")
        End Try
        Load()
    End Sub

    ''' <summary>
    ''' Uses the given ImageFile as it is; Load() rejects Nothing and files that do not exist.
    ''' </summary>
    Public Sub Load(ByVal imageFile As ImageFile)
        _processImageFile = imageFile
        Load()
    End Sub

    ''' <summary>
    ''' Reads ProcessImageFile into _processImage and records its property items, resolution and
    ''' pixel format, replacing what the instance held before. The result is a new Bitmap of the
    ''' same pixel size, so later edits never touch the decoder's bitmap.
    ''' </summary>
    Public Sub Load()
        Dim imageFileStream As IO.FileStream = Nothing
        Dim imageBitmap As Bitmap
        Dim imageGraphics As Graphics
        Dim imageProcessBitmap As Bitmap
        'Check Input
        If _processImageFile Is Nothing Then Throw New ImageProcessorException("Load Method: ImageFile to process is nothing")
        If _processImageFile.Exists = False Then Throw New ImageProcessorException("Load Method: Image file does not exist")
        Try
            'Check CanLoad
            If _processImageFile.Format Is Nothing = False And _processImageFile.Format.CanLoad = True Then
                'Load Natively
                If _processImageFile.Format.NativelyCanLoad = True Then
                    ' Opened read-only and left open until Finally, because the Bitmap built on it
                    ' keeps reading the stream.
                    imageFileStream = New IO.FileStream(_processImageFile.FullPath, IO.FileMode.Open, IO.FileAccess.Read)
                    imageBitmap = New Bitmap(imageFileStream)
                    ' Items and ids are copied into this instance's arrays so they survive the
                    ' redraw below, which produces a bitmap with no property items.
                    If imageBitmap.PropertyItems.Length > 0 Then
                        ReDim _processImagePropertyItems(imageBitmap.PropertyItems.Length - 1)
                        Array.Copy(imageBitmap.PropertyItems, _processImagePropertyItems, imageBitmap.PropertyItems.Length)
                        ReDim _processImagePropertyItemIdList(imageBitmap.PropertyIdList.Length - 1)
                        Array.Copy(imageBitmap.PropertyIdList, _processImagePropertyItemIdList, imageBitmap.PropertyIdList.Length)
                        _processImageHasPropertyItems = True
                    Else
                        _processImageHasPropertyItems = False
                    End If
                    _processImage = imageBitmap
                    'Load via Unmanaged FreeImage Library
                ElseIf _processImageFile.Format.FreeImageCanLoad = True And _usingFreeImageLibrary = True Then
                    ' FreeImage loads carry no property items, so SaveJpeg writes none back and
                    ' Exif text flags come out empty.
                    _processImageHasPropertyItems = False
                    Try
                        ' The inner Catch only rethrows, so a FreeImage failure reaches the outer
                        ' Catch and is rewrapped there.
                        _processImage = FreeImageWrapper.LoadImage(_processImageFile.FullPath)
                    Catch ex As Exception
                        Throw
                    End Try
                Else
                    Throw New ImageProcessorException("Load Method: Cannot load as the selected format can not be loaded natively and FreeImage support is turned off")
                End If
                ' Read before the redraw, which replaces the image with one at the default
                ' resolution.
                _processImageOriginalResolution = _processImage.HorizontalResolution
                ' Mono: libgdiplus reports 0 for an image that stores no resolution, where GDI+ on
                ' Windows reports 96.
                If _processImageOriginalResolution = 0 Then _processImageOriginalResolution = 96
                ' Read now for the same reason: the redraw turns any source format into the
                ' default format of new Bitmap(width, height).
                _processImageOriginalPixelFormat = _processImage.PixelFormat
                'Change Resolution to 96 dpi
                imageGraphics = Nothing
                ' new Bitmap(width, height) is 32-bit ARGB, so paletted, 1-bit and 48-bit sources
                ' all become one format. Graphics.FromImage, used by the text, overlay and border
                ' methods, cannot draw on indexed formats.
                imageProcessBitmap = New Bitmap(_processImage.Width, _processImage.Height)
                imageGraphics = Graphics.FromImage(imageProcessBitmap)
                imageGraphics.InterpolationMode = _processingInterpolationMode
                imageGraphics.SmoothingMode = _processingSmoothingMode
                imageGraphics.TextRenderingHint = _processingTextRenderHint
                ' Passing width and height draws pixel for pixel. The overload without a size
                ' would scale by the source's resolution, so a 300 dpi file would come out
                ' smaller.
                imageGraphics.DrawImage(_processImage, 0, 0, _processImage.Width, _processImage.Height)
                imageGraphics.Dispose()
                ' The decoder's bitmap is released here, while the stream is still open.
                _processImage.Dispose()
                _processImage = imageProcessBitmap
            Else
                Throw New ImageProcessorException("Load Method: Cannot load as the selected format can not be loaded natively or loaded via FreeImage support")
            End If
        Catch ex As Exception
            ' Each exception raised in the Try reaches the caller as this one message, including
            ' the ImageProcessorExceptions thrown above for unsupported formats.
            Throw New ImageProcessorException("Load Method: Unhandled exception occured")
        Finally
            ' GDI+ reads a bitmap from its stream until the bitmap is drawn, so the stream is closed
            ' only after the redraw above, or after a failed load.
            If imageFileStream IsNot Nothing Then imageFileStream.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the working image as JPEG at the given quality, optionally re-attaching the property
    ''' items Load recorded. Quality is clamped to 1..100: 0 or -5 become 1, and 150 becomes 100.
    ''' </summary>
    Public Sub SaveJpeg(ByVal imageFileName As String, ByVal quality As Integer, ByVal writePropertyItems As Boolean)
        Dim saveEncoderParameters As EncoderParameters
        Dim codecInfo As ImageCodecInfo
        If _processImage Is Nothing = True Then Throw New ImageProcessorException("SaveJpeg Method: Image to process is nothing")
        If ValidateImageFileNameAndCreateOutputFolder(imageFileName) = False Then Throw New ImageProcessorException("SaveJpeg Method: Failed to validate image file name and/or create output folder")
        If quality <= 0 Then quality = 1
        If quality > 100 Then quality = 100
        Try
            If writePropertyItems = True And _processImageHasPropertyItems = True Then
                ' SetPropertyItem changes the working image itself, so after one call with
                ' writePropertyItems True the items stay on it and later JPEG saves carry them
                ' too.
                For Each imagePropertyItem As PropertyItem In _processImagePropertyItems
                    Select Case imagePropertyItem.Id
                        ' Items with this id are left out of the copy.
                        Case 37724 'Remove Property Item
                        Case Else
                            ' Mono's libgdiplus refuses items on the redrawn image; those are left out.
                            Try
                                _processImage.SetPropertyItem(imagePropertyItem)
                            Catch ex As NotSupportedException
                            End Try
                    End Select
                Next
            End If
            saveEncoderParameters = New EncoderParameters(1)
            ' The Quality encoder parameter takes a 64-bit value, hence the conversion.
            saveEncoderParameters.Param(0) = New EncoderParameter(Encoder.Quality, CType(quality, Int64))
            codecInfo = GetEncoderInfo("image/jpeg")
            ' Overwrites any file already at imageFileName.
            _processImage.Save(imageFileName, codecInfo, saveEncoderParameters)
        Catch ex As Exception
            Throw New ImageProcessorException("SaveJpeg Method: Unhandled exception occured")
        End Try
    End Sub

    'Finds minimum quality required to reach targetSize
    Public Sub SaveJpegWithTargetSize(ByVal imageFileName As String, ByVal targetSize As Integer, ByVal writePropertyItems As Boolean)
        ' Searches quality 1..100 for the highest setting whose JPEG is at most targetSize
        ' kilobytes. It makes repeated test saves to imageFileName itself, so the file ends up
        ' holding the last save made.
        Dim currentGuess As Integer
        Dim lastGuess As Integer
        If _processImage Is Nothing = True Then Throw New ImageProcessorException("SaveJpegWithTargetSize Method: Image to process is nothing")
        If ValidateImageFileNameAndCreateOutputFolder(imageFileName) = False Then Throw New ImageProcessorException("SaveJpegWithTargetSize Method: Failed to validate image file name and/or create output folder")
        Try
            ' If quality 100 already fits, that save is the result and the search is skipped.
            If SaveAsJpegReturnFileSizeInKiloBytes(imageFileName, 100, writePropertyItems) <= targetSize Then Exit Sub
            ' If even quality 1 reaches the target, the quality-1 file is left as the result. Past
            ' this line, quality 1 is known to fit and quality 100 is known to be too big.
            If SaveAsJpegReturnFileSizeInKiloBytes(imageFileName, 1, writePropertyItems) >= targetSize Then Exit Sub
            ' currentGuess holds a quality that fits and lastGuess one that is too big. The loop
            ' keeps both facts true while it narrows the gap.
            currentGuess = 1
            lastGuess = 100
            Dim lastCurrentGuessProgress As Integer = 0
            While True
                ' Convert.ToInt32 rounds halves to even. Bounds 1 and 100 give 50.5, probed as 50;
                ' if 50 is too big, bounds 1 and 50 give 25.5, probed as 26. While the bounds are
                ' at least 2 apart the probe lies strictly between them, so each pass narrows the
                ' range and the loop ends.
                Dim currentWorkingQuality As Integer = Convert.ToInt32((currentGuess + lastGuess) / 2)
                ' Each probe overwrites the target file.
                Dim currentWorkingQualityImageSize As Integer = SaveAsJpegReturnFileSizeInKiloBytes(imageFileName, currentWorkingQuality, writePropertyItems)
                If currentWorkingQualityImageSize > targetSize Then
                    lastGuess = currentWorkingQuality
                Else
                    currentGuess = currentWorkingQuality
                End If
                ' The search ends when the bounds meet, so the highest quality that fits is saved.
                lastCurrentGuessProgress = currentGuess
                If lastGuess - currentGuess <= 1 Then Exit While
            End While
            ' One more save at the best quality that fits, because the last probe may have been
            ' too big.
            SaveJpeg(imageFileName, lastCurrentGuessProgress, writePropertyItems)
        Catch ex As Exception
            Throw New ImageProcessorException("SaveJpegWithTargetSize Method: Unhandled exception occured")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the working image as TIFF, LZW-compressed or uncompressed. With FreeImage on and a
    ''' loaded file in TIFF format, it saves through FreeImage at the original bit depth. Otherwise
    ''' it uses the GDI+ TIFF encoder on the 32-bit working image.
    ''' </summary>
    Public Sub SaveTiff(ByVal imageFileName As String, ByVal useLzwCompression As Boolean)
        Dim saveEncoderParameters As EncoderParameters
        Dim codecInfo As ImageCodecInfo
        Dim freeimageBpp As FreeImageBitPerPixel
        Dim freeimageEncoderFlag As FreeImageEncoderFlag
        If _processImage Is Nothing = True Then Throw New ImageProcessorException("SaveTiff Method: Image to process is nothing")
        If ValidateImageFileNameAndCreateOutputFolder(imageFileName) = False Then Throw New ImageProcessorException("SaveTiff Method: Failed to validate image file name and/or create output folder")
        'TIFF Save Compression Settings
        'http://www.awaresystems.be/imaging/tiff/tifftags/compression.html
        If _usingFreeImageLibrary = True AndAlso _processImageFile IsNot Nothing AndAlso _processImageFile.Format.Format = SupportedImageFileFormat.Tiff Then
            Try
                'FreeImage compatible LZW Compression Method
                If useLzwCompression = True Then
                    freeimageEncoderFlag = FreeImageEncoderFlag.TiffLzw
                Else
                    freeimageEncoderFlag = FreeImageEncoderFlag.TiffNone
                End If
                ' Maps the pixel format recorded before the redraw in Load. A 1-bit source, for
                ' example, is written back at 1 bit per pixel rather than at the 32 bits of the
                ' working image.
                Select Case _processImageOriginalPixelFormat
                    Case PixelFormat.Format1bppIndexed
                        freeimageBpp = FreeImageBitPerPixel.BitPerPixel1
                    Case PixelFormat.Format4bppIndexed
                        freeimageBpp = FreeImageBitPerPixel.BitPerPixel4
                    Case PixelFormat.Format8bppIndexed
                        freeimageBpp = FreeImageBitPerPixel.BitPerPixel8
                    Case PixelFormat.Format24bppRgb
                        freeimageBpp = FreeImageBitPerPixel.BitPerPixel24
                    Case Else
                        ' Any other recorded format, such as 32-bit ARGB or the 16-bit and 48-bit
                        ' types, is written at 32 bits per pixel.
                        freeimageBpp = FreeImageBitPerPixel.BitPerPixel32
                End Select
                ' The wrapper receives the 32-bit working image together with the target depth and
                ' compression flag.
                FreeImageWrapper.SaveImageTiff(_processImage, imageFileName, freeimageEncoderFlag, freeimageBpp)
            Catch ex As Exception
                Throw New ImageProcessorException("SaveTiff Method: Unhandled exception occured in FreeImage Save Method")
            End Try
        Else
            Try
                saveEncoderParameters = New EncoderParameters(1)
                'Microsoft TIFF LZW Compression
                If useLzwCompression = True Then
                    ' The Compression parameter takes an EncoderValue converted to a 64-bit
                    ' number.
                    saveEncoderParameters.Param(0) = New EncoderParameter(Encoder.Compression, CType(EncoderValue.CompressionLZW, Int64))
                Else
                    saveEncoderParameters.Param(0) = New EncoderParameter(Encoder.Compression, CType(EncoderValue.CompressionNone, Int64))
                End If
                codecInfo = GetEncoderInfo("image/tiff")
                _processImage.Save(imageFileName, codecInfo, saveEncoderParameters)
            Catch ex As Exception
                Throw New ImageProcessorException("SaveTiff Method: Unhandled exception occured in Native Save Method")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Saves in a listed format. JPEG goes through SaveJpeg at quality 100 without property items,
    ''' and TIFF goes through SaveTiff with LZW. Icons are written through an icon handle and the
    ''' other native formats through Bitmap.Save. The remaining formats go through FreeImage when it
    ''' is switched on.
    ''' </summary>
    Public Sub Save(ByVal imageFileName As String, ByVal outputImageFileFormat As SupportedImageFileFormat)
        Dim dotNetImageFormat As System.Drawing.Imaging.ImageFormat
        Dim freeImageFormat As FreeImageFileFormat
        Dim icoPtr As IntPtr
        Dim icoStream As IO.FileStream
        Dim imageIcon As Icon
        Dim saveImageFormat As ImageFormat
        'Check Input
        If _processImage Is Nothing = True Then Throw New ImageProcessorException("Save Method: Image to process is nothing")
        If outputImageFileFormat = SupportedImageFileFormat.NotSupported Then Throw New ImageProcessorException("Save Method: outputImageFileFormat is not supported for saving")
        ' Finds the format's entry in the shared list; its flags choose between the native and
        ' FreeImage routes below.
        saveImageFormat = SupportedImageFormats.GetImageFormatFromSupportedImageFileFormat(outputImageFileFormat)
        If saveImageFormat Is Nothing = True Then Throw New ImageProcessorException("Save Method: Image format was not found in the collection SupportedImageFormats")
        ' The folder is checked and created before any writer runs, so each branch below can rely
        ' on it existing.
        If ValidateImageFileNameAndCreateOutputFolder(imageFileName) = False Then Throw New ImageProcessorException("Save Method: Failed to validate image file name and/or create output folder")
        Try
            'Check CanSave
            If saveImageFormat Is Nothing = False And saveImageFormat.CanSave = True Then
                'Save Natively
                If saveImageFormat.NativelyCanSave = True Then
                    Select Case saveImageFormat.Format
                        Case SupportedImageFileFormat.Jpeg
                            Try
                                ' Quality is fixed at 100 with no property items here; other
                                ' settings need SaveJpeg or SaveJpegWithTargetSize. The
                                ' ImageProcessorException from SaveJpeg is replaced by the generic
                                ' one below.
                                SaveJpeg(imageFileName, 100, False)
                            Catch ex As Exception
                                Throw
                            End Try
                        Case SupportedImageFileFormat.Tiff
                            Try
                                ' LZW compression; with FreeImage on and a TIFF source, SaveTiff
                                ' keeps the original bit depth.
                                SaveTiff(imageFileName, True)
                            Catch ex As Exception
                                Throw
                            End Try
                        Case SupportedImageFileFormat.Ico
                            'Convert from image to stream to icon to stream and save (Complex)
                            icoPtr = CType(_processImage, Bitmap).GetHicon
                            ' Icon.FromHandle wraps the handle made from the working bitmap, and
                            ' Icon.Save writes it to the new file stream.
                            imageIcon = Icon.FromHandle(icoPtr)
                            icoStream = New IO.FileStream(imageFileName, IO.FileMode.Create, IO.FileAccess.Write)
                            imageIcon.Save(icoStream)
                            icoStream.Flush()
                            icoStream.Close()
                        Case Else 'Bmp, Emf, Exif, Gif, Png, Wmf
                            ' Each format named in the Case comment has a GDI+ ImageFormat in the
                            ' mapping above.
                            dotNetImageFormat = ConvertSupportedImageFileFormatToDotNetImageFormat(saveImageFormat.Format)
                            ' GDI+ has no encoder for Emf, Exif or Wmf, and would write PNG data under
                            ' their names.
                            If Array.Exists(ImageCodecInfo.GetImageEncoders, Function(codec) codec.FormatID = dotNetImageFormat.Guid) = False Then Throw New ImageProcessorException("Save Method: No encoder for the selected format")
                            ' Bitmap.Save with a format object uses the built-in encoder for that
                            ' format with its default settings.
                            CType(_processImage, Bitmap).Save(imageFileName, dotNetImageFormat)
                    End Select
                    'Save via Unmanaged FreeImage Library
                ElseIf saveImageFormat.FreeImageCanSave = True And _usingFreeImageLibrary = True Then
                    ' Formats missing from the FreeImage mapping are written as BMP under the
                    ' given file name.
                    freeImageFormat = ConvertSupportedImageFileFormatToFreeImageFormat(saveImageFormat.Format)
                    FreeImageWrapper.SaveImage(_processImage, imageFileName, freeImageFormat)
                Else
                    Throw New ImageProcessorException("Save Method: Cannot save as the selected format can not be saved natively and FreeImage support is turned off")
                End If
            Else
                Throw New ImageProcessorException("Save Method: Cannot save as the selected format can not be saved natively or saved via FreeImage support")
            End If
        Catch ex As Exception
            Throw New ImageProcessorException("Save Method: Unhandled exception occured")
        End Try
    End Sub

    ''' <summary>
    ''' Saves a JPEG at the given quality and reports its size in kilobytes, rounded to nearest with
    ''' halves to even. 51,700 bytes is 50.49 KB and reports 50; 51,712 bytes is exactly 50.5 and
    ''' also reports 50.
    ''' </summary>
    Private Function SaveAsJpegReturnFileSizeInKiloBytes(ByVal imageFileName As String, ByVal quality As Integer, ByVal writePropertyItems As Boolean) As Integer
        Dim imageFileInfo As IO.FileInfo
        Dim imageFileSize As Long
        Dim imageFileSizeInKiloBytes As Integer
        Try
            ' Only an ImageProcessorException from SaveJpeg is rewrapped. A failure reading the
            ' file's length passes through unchanged.
            SaveJpeg(imageFileName, quality, writePropertyItems)
            imageFileInfo = New IO.FileInfo(imageFileName)
            imageFileSize = imageFileInfo.Length
            imageFileSizeInKiloBytes = Convert.ToInt32(imageFileSize / 1024)
            imageFileInfo = Nothing
            Return imageFileSizeInKiloBytes
        Catch ex As ImageProcessorException
            Throw New ImageProcessorException("SaveAsJpegReturnFileSize Method: Unhandled exception occured using the SaveJpeg method")
        End Try
    End Function

#End Region

#Region "Image Processing And Related Methods"

    ''' <summary>
    ''' Resamples the whole image to exactly newSize, so the aspect ratio changes unless the caller
    ''' preserves it. The other resize methods work out a size and call this.
    ''' </summary>
    Public Sub Resize(ByVal newSize As Size)
        Dim resizeGraphics As Graphics
        Dim resizedBitmap As Bitmap
        If _processImage Is Nothing = True Then Throw New ImageProcessorException("Resize Method: Image to process is nothing")
        If newSize.Width <= 0 Or newSize.Height <= 0 Then Throw New ImageProcessorException("Resize Method: newSize.Width and/or newSize.Height is less than or equal to zero")
        Try
            ''Prepare the Resampling of the Image
            resizedBitmap = New Bitmap(newSize.Width, newSize.Height)
            resizeGraphics = Graphics.FromImage(resizedBitmap)
            resizeGraphics.InterpolationMode = _processingInterpolationMode
            resizeGraphics.SmoothingMode = _processingSmoothingMode
            resizeGraphics.TextRenderingHint = _processingTextRenderHint
            'Resample Image
            resizeGraphics.DrawImage(_processImage, New Rectangle(0, 0, newSize.Width, newSize.Height), New Rectangle(0, 0, _processImage.Width, _processImage.Height), GraphicsUnit.Pixel)
            ' The old image is disposed only after DrawImage has finished reading it.
            _processImage.Dispose()
            _processImage = resizedBitmap
            resizeGraphics.Dispose()
        Catch ex As Exception
            Throw New ImageProcessorException("Resize Method: Unhandled exception occured")
        End Try
    End Sub

    'Edits passed in ProcessingImage object
    Public Sub ResizePercentage(ByVal percentage As Integer)
        ' Scales both sides by the same percentage: 640 x 480 at 50% gives 320 x 240, and at 150%
        ' gives 960 x 720. A percentage that rounds a side to 0 fails the check in Resize, and
        ' that error is rewrapped here.
        Dim newSize As Size
        If _processImage Is Nothing = True Then Throw New ImageProcessorException("ResizePercentage Method: Image to process is nothing")
        If percentage <= 0 Then Throw New ImageProcessorException("ResizePercentage Method: percentage is less than or equal to zero")
        Try
            newSize = New Size
            newSize.Height = Convert.ToInt32((_processImage.Height / 100) * percentage)
            newSize.Width = Convert.ToInt32((_processImage.Width / 100) * percentage)
            Resize(newSize)
        Catch ex As Exception
            Throw New ImageProcessorException("ResizePercentage Method: Unhandled exception occured")
        End Try
    End Sub

    'Edits passed in ProcessingImage object
    Public Sub ResizeScaleToHeight(ByVal height As Integer)
        Dim newSize As Size
        Dim newWidth As Integer
        If _processImage Is Nothing = True Then Throw New ImageProcessorException("ResizeScaleToHeight Method: Image to process is nothing")
        If height <= 0 Then Throw New ImageProcessorException("ResizeScaleToHeight Method: height is less than or equal to zero")
        Try
            ' Works out Width * height / Height through two divisions by 100. For 640 x 480 scaled
            ' to height 240: 6.4 * (240 / 4.8) = 320.
            newWidth = Convert.ToInt32((_processImage.Width / 100) * (height / (_processImage.Height / 100)))
            newSize = New Size(newWidth, height)
            Resize(newSize)
        Catch ex As Exception
            Throw New ImageProcessorException("ResizeScaleToHeight Method: Unhandled exception occured")
        End Try
    End Sub

    'Edits passed in ProcessingImage object
    Public Sub ResizeScaleToWidth(ByVal width As Integer)
        Dim newSize As Size
        Dim newHeight As Integer
        If _processImage Is Nothing = True Then Throw New ImageProcessorException("ResizeScaleToWidth Method: Image to process is nothing")
        If width <= 0 Then Throw New ImageProcessorException("ResizeScaleToWidth Method: width is less than or equal to zero")
        Try
            ' Works out Height * width / Width. For 640 x 480 scaled to width 320: 4.8 * (320 /
            ' 6.4) = 240.
            newHeight = Convert.ToInt32((_processImage.Height / 100) * (width / (_processImage.Width / 100)))
            newSize = New Size(width, newHeight)
            Resize(newSize)
        Catch ex As Exception
            Throw New ImageProcessorException("ResizeScaleToWidth Method: Unhandled exception occured")
        End Try
    End Sub

    'Edits passed in ProcessingImage object
    Public Sub ResizeMaximumSize(ByVal maximumSize As Size)
        ' Fits the image into maximumSize while keeping its aspect ratio, scaling up as well as
        ' down. 1000 x 500 into 400 x 400 gives 400 x 200, and 200 x 100 into 400 x 400 also gives
        ' 400 x 200.
        Dim scaleWidth As Double
        Dim scaleHeight As Double
        If _processImage Is Nothing = True Then Throw New ImageProcessorException("ResizeMaximumSize Method: Image to process is nothing")
        If maximumSize.Height <= 0 Or maximumSize.Width <= 0 Then Throw New ImageProcessorException("ResizeMaximumSize Method: maximumSize.Width and/or maximumSize.Height is less than or equal to zero")
        Try
            ' The larger ratio names the side that must shrink most. That side is set to the box
            ' and the other side is derived from it; equal ratios take the height branch with the
            ' same result.
            scaleWidth = _processImage.Width / maximumSize.Width
            scaleHeight = _processImage.Height / maximumSize.Height
            If scaleWidth > scaleHeight Then
                'Image to be resized from width
                maximumSize.Height = Convert.ToInt32((_processImage.Height / 100) * (maximumSize.Width / (_processImage.Width / 100)))
            Else
                'Image to be resized from height
                maximumSize.Width = Convert.ToInt32((_processImage.Width / 100) * (maximumSize.Height / (_processImage.Height / 100)))
            End If
            Resize(maximumSize)
        Catch ex As Exception
            Throw New ImageProcessorException("ResizeMaximumSize Method: Unhandled exception occured")
        End Try
    End Sub

    'Edits passed in ProcessingImage object
    Public Sub ResizeWithinDimensions(ByVal newDimensions As Size)
        ' Like ResizeMaximumSize, but an image already inside the box on both sides is left
        ' untouched, so this never enlarges.
        Dim scaleWidth As Double
        Dim scaleHeight As Double
        If _processImage Is Nothing = True Then Throw New ImageProcessorException("ResizeWithinDimensions Method: Image to process is nothing")
        If newDimensions.Height <= 0 Or newDimensions.Width <= 0 Then Throw New ImageProcessorException("ResizeWithinDimensions Method: newSize.Width and/or newSize.Height is less than or equal to zero")
        'Are new dimensions are bigger than image?
        If _processImage.Height <= newDimensions.Height And _processImage.Width <= newDimensions.Width Then Exit Sub
        Try
            ' For 1200 x 800 into 600 x 600 the ratios are 2 and 1.33, so the width drives. The
            ' height becomes 8 * (600 / 12) = 400, giving 600 x 400.
            scaleWidth = _processImage.Width / newDimensions.Width
            scaleHeight = _processImage.Height / newDimensions.Height
            If scaleWidth > scaleHeight Then
                'Image to be resized from width
                newDimensions.Height = Convert.ToInt32((_processImage.Height / 100) * (newDimensions.Width / (_processImage.Width / 100)))
            Else
                'Image to be resized from height
                newDimensions.Width = Convert.ToInt32((_processImage.Width / 100) * (newDimensions.Height / (_processImage.Height / 100)))
            End If
            Resize(newDimensions)
        Catch ex As Exception
            Throw New ImageProcessorException("ResizeWithinDimensions Method: Unhandled exception occured")
        End Try
    End Sub

    'Edits passed in ProcessingImage object
    Public Sub ResizeScaleByLargestDimension(ByVal newLargestDimensionSize As Integer)
        ' Sets the longer side to newLargestDimensionSize and scales the other to match; a square
        ' image gets both sides set. With 400, an 800 x 600 image becomes 400 x 300 and a 600 x
        ' 800 image becomes 300 x 400.
        Dim newSize As Size
        If _processImage Is Nothing = True Then Throw New ImageProcessorException("ResizeScaleByLargestDimension Method: Image to process is nothing")
        If newLargestDimensionSize <= 0 Then Throw New ImageProcessorException("ResizeScaleByLargestDimension Method: newLargestDimensionSize is less than or equal to zero")
        Try
            If _processImage.Width = _processImage.Height Then 'Square Image
                newSize = New Size(newLargestDimensionSize, newLargestDimensionSize)
                Resize(newSize)
            ElseIf _processImage.Width > _processImage.Height Then 'Landscape
                ResizeScaleToWidth(newLargestDimensionSize)
            ElseIf _processImage.Width < _processImage.Height Then 'Portrait 
                ResizeScaleToHeight(newLargestDimensionSize)
            End If
        Catch ex As Exception
            Throw New ImageProcessorException("ResizeWithinDimensions Method: Unhandled exception occured")
        End Try
    End Sub

    'Edits passed in ProcessingImage object
    Public Sub AddText(ByVal text As String, ByVal textFont As Font, ByVal textFill As Fill, ByVal textOrientation As Orientation, ByVal textPositionPoint As Point, Optional ByVal textOrientationAngle As Integer = 0, Optional ByVal textAlignment As Alignment = Alignment.Left, Optional ByVal textTransparencyPercentage As Integer = 0, Optional ByVal processedFileName As String = "")
        ' Draws text as a filled outline onto the working image so that the top-left corner of the
        ' visible, rotated text lands on textPositionPoint. It first renders the text black on
        ' white in a scratch bitmap to find where its pixels actually fall. It then builds the
        ' real path at the origin, rotates it and moves it by the measured offset.
        Dim mainGraphics As Graphics
        Dim bitmapStringFormat As StringFormat
        Dim textFillBrush As Brush
        'Check Input
        If _processImage Is Nothing = True Then Throw New ImageProcessorException("AddText Method: Image to process is nothing")
        If textFont Is Nothing = True Then Throw New ImageProcessorException("AddText Method: textFont is nothing")
        If textFill Is Nothing = True Then Throw New ImageProcessorException("AddText Method: textFill is nothing")
        ' Empty text returns with no change. The flag replacement that follows reads
        ' _processImageFile.FullPath outside the Try, so an image file must have been loaded or
        ' set through ProcessImageFile.
        If text = "" Then Exit Sub
        'Search for and replace special character flags
        text = FindReplaceSpecialTextFlags(text, _processImageFile.FullPath, processedFileName)
        Try
            ''Get Graphics Object
            mainGraphics = Graphics.FromImage(_processImage)
            mainGraphics.InterpolationMode = _processingInterpolationMode
            mainGraphics.SmoothingMode = _processingSmoothingMode
            mainGraphics.TextRenderingHint = _processingTextRenderHint

            ''Working Variables
            Dim workingFont As System.Drawing.Font = textFont.CreateFont
            Dim workingSizeF As New SizeF
            Dim workingBitmap As Bitmap = Nothing
            bitmapStringFormat = New StringFormat

            ''Set Aligntment
            Select Case textAlignment
                Case Alignment.Left
                    bitmapStringFormat.Alignment = StringAlignment.Near
                Case Alignment.Right
                    bitmapStringFormat.Alignment = StringAlignment.Far
                Case Alignment.Center
                    bitmapStringFormat.Alignment = StringAlignment.Center
            End Select

            ''Fix when Orientation is horizontal or vertical and set angle
            Select Case textOrientation
                Case Orientation.Horizontal
                    textOrientationAngle = 0
                    textOrientation = Orientation.FreeAngle
                Case Orientation.Vertical
                    textOrientationAngle = 90
                    textOrientation = Orientation.FreeAngle
            End Select

            ''Measure String Size
            workingSizeF = mainGraphics.MeasureString(text, workingFont, New PointF(0, 0), bitmapStringFormat)
            ' Size of the unrotated text as GDI+ lays it out, which includes some padding around
            ' the glyphs.
            Dim largestAxis As Integer = CType(workingSizeF.Width, Int32)
            If workingSizeF.Height > workingSizeF.Width Then largestAxis = CType(workingSizeF.Height, Int32)
            ' Takes the diagonal of a square whose side is the longer axis. For 200 it rounds
            ' 282.84 to 283 and adds 1, giving 284. The text laid out from the centre stays within
            ' this radius at any angle, so a square twice as wide holds it.
            largestAxis = CType(Math.Sqrt((2 * (largestAxis ^ 2))), Int32) + 1
            ' This constructor takes the resolution of mainGraphics, so font sizes in points give
            ' the same pixel sizes here as on the working image.
            workingBitmap = New Bitmap((largestAxis * 2), (largestAxis * 2), mainGraphics)
            Dim workingBitmapGraphicsObject As Graphics = Graphics.FromImage(workingBitmap)
            workingBitmapGraphicsObject.InterpolationMode = _processingInterpolationMode
            workingBitmapGraphicsObject.SmoothingMode = _processingSmoothingMode
            workingBitmapGraphicsObject.TextRenderingHint = _processingTextRenderHint
            ' A white background lets the black text pixels be told apart when the bounds are
            ' measured.
            workingBitmapGraphicsObject.FillRectangle(New SolidBrush(Color.White), 0, 0, workingBitmap.Width, workingBitmap.Height)

            ''Create StringWrite Bitmap
            Dim workingBitmapCenterPointF As New PointF(CType(workingBitmap.Width / 2, Int32), CType(workingBitmap.Height / 2, Int32))
            ' The scratch path starts at the bitmap centre and is rotated about that point, just
            ' as the real path is later rotated about (0, 0).
            Dim workingGraphicsPath As New GraphicsPath(FillMode.Winding)
            workingGraphicsPath.AddString(text, workingFont.FontFamily, CType(workingFont.Style, Int32), workingFont.Size, workingBitmapCenterPointF, bitmapStringFormat)
            Dim workingMatrix As New Matrix
            workingMatrix.RotateAt(textOrientationAngle, workingBitmapCenterPointF)
            workingGraphicsPath.Transform(workingMatrix)
            workingBitmapGraphicsObject.FillPath(Brushes.Black, workingGraphicsPath)

            ''Work out bounds
            Dim imagingAlgo As New UnsafeImaging(workingBitmap)
            ' Used as the rectangle the rotated text covers in scratch-bitmap pixels; the text
            ' size and the offsets below come from it.
            Dim actualTextSizeRectF As Rectangle = imagingAlgo.GetTextBoundingRectangle
            ' The real path's origin stands where the scratch centre stood. Adding Width/2 plus
            ' this offset in the translation comes to centre minus rect.Left. With a 568-pixel
            ' scratch bitmap and rect.Left at 300, the ink starts 16 pixels right of the origin,
            ' so the path moves to textPositionPoint.X - 16 and the ink begins at
            ' textPositionPoint.X.
            Dim yWorkingTopOffset As Integer = CType(workingBitmap.Height / 2 - actualTextSizeRectF.Height / 2 - actualTextSizeRectF.Top, Int32)
            Dim xWorkingLeftOffset As Integer = CType(workingBitmap.Width / 2 - actualTextSizeRectF.Width / 2 - actualTextSizeRectF.Left, Int32)
            workingBitmapGraphicsObject.Dispose()
            workingBitmap.Dispose()

            ''Create GraphicsPath for all text actions
            Dim gp As New GraphicsPath(FillMode.Winding)
            ' The real path is laid out at (0, 0) with the same font, style, size and format, so
            ' its shape matches the scratch copy.
            gp.AddString(text, workingFont.FontFamily, CType(workingFont.Style, Int32), workingFont.Size, New Point(0, 0), bitmapStringFormat)
            Dim m As New Matrix
            m.RotateAt(textOrientationAngle, New Point(0, 0))
            gp.Transform(m)

            ''Create Positioning Matrix
            Dim positionMatrix As New Matrix
            positionMatrix.Translate((textPositionPoint.X + CType(actualTextSizeRectF.Width / 2, Int32) + xWorkingLeftOffset), (textPositionPoint.Y + CType(actualTextSizeRectF.Height / 2, Int32) + yWorkingTopOffset))
            gp.Transform(positionMatrix)

            ''Fill GraphicsPath         
            textFillBrush = textFill.CreateBrush(New Rectangle(textPositionPoint.X, textPositionPoint.Y, actualTextSizeRectF.Width, actualTextSizeRectF.Height), textTransparencyPercentage)
            ' The brush is built over the measured text rectangle at its final position, so a fill
            ' that depends on its rectangle covers the text's own area.
            mainGraphics.FillPath(textFillBrush, gp)
            mainGraphics.Dispose()
        Catch ex As Exception
            Throw New ImageProcessorException("AddText Method: Unhandled exception occured")
        End Try
    End Sub

    'Edits passed in ProcessingImage object
    Public Sub AddTextByPosition(ByVal text As String, ByVal textFont As Font, ByVal textFill As Fill, ByVal textOrientation As Orientation, ByVal textPosition As Position, ByVal textPositionOffsetX As Integer, ByVal textPositionOffsetY As Integer, Optional ByVal textOrientationAngle As Integer = 0, Optional ByVal textAlignment As Alignment = Alignment.Left, Optional ByVal textTransparencyPercentage As Integer = 0, Optional ByVal processedFileName As String = "")
        ' Draws the same way as AddText, but the top-left corner is computed from a grid position,
        ' the image size and the measured text size instead of being passed in.
        Dim mainGraphics As Graphics
        Dim bitmapStringFormat As StringFormat
        Dim textFillBrush As Brush
        'Check Input
        If _processImage Is Nothing = True Then Throw New ImageProcessorException("AddTextByPosition Method: Image to process is nothing")
        If textFont Is Nothing = True Then Throw New ImageProcessorException("AddTextByPosition Method: textFont is nothing")
        If textFill Is Nothing = True Then Throw New ImageProcessorException("AddTextByPosition Method: textFill is nothing")
        If text = "" Then Exit Sub
        'Search for and replace special character flags
        text = FindReplaceSpecialTextFlags(text, _processImageFile.FullPath, processedFileName)
        Try
            ''Get Graphics Object
            mainGraphics = Graphics.FromImage(_processImage)
            mainGraphics.InterpolationMode = _processingInterpolationMode
            mainGraphics.SmoothingMode = _processingSmoothingMode
            mainGraphics.TextRenderingHint = _processingTextRenderHint

            ''Working Variables
            Dim workingFont As System.Drawing.Font = textFont.CreateFont
            Dim workingSizeF As New SizeF
            Dim workingBitmap As Bitmap = Nothing
            bitmapStringFormat = New StringFormat

            ''Set Aligntment
            Select Case textAlignment
                Case Alignment.Left
                    bitmapStringFormat.Alignment = StringAlignment.Near
                Case Alignment.Right
                    bitmapStringFormat.Alignment = StringAlignment.Far
                Case Alignment.Center
                    bitmapStringFormat.Alignment = StringAlignment.Center
            End Select

            ''Fix when Orientation is horizontal or vertical and set angle
            Select Case textOrientation
                Case Orientation.Horizontal
                    textOrientationAngle = 0
                    textOrientation = Orientation.FreeAngle
                Case Orientation.Vertical
                    textOrientationAngle = 90
                    textOrientation = Orientation.FreeAngle
            End Select

            ''The Following Process is trying to work out how big the workingbitmap must be,
            ''take into account the following -
            ''Take largest axis of text bounds
            ''Allow text length to wrap within the centre in all 360 degrees directions
            ''and work out size

            ''Measure String Size
            workingSizeF = mainGraphics.MeasureString(text, workingFont, New PointF(0, 0), bitmapStringFormat)
            Dim largestAxis As Integer = CType(workingSizeF.Width, Int32)
            If workingSizeF.Height > workingSizeF.Width Then largestAxis = CType(workingSizeF.Height, Int32)
            largestAxis = CType(Math.Sqrt((2 * (largestAxis ^ 2))), Int32) + 1
            workingBitmap = New Bitmap((largestAxis * 2), (largestAxis * 2), mainGraphics)
            Dim workingBitmapGraphicsObject As Graphics = Graphics.FromImage(workingBitmap)
            workingBitmapGraphicsObject.InterpolationMode = _processingInterpolationMode
            workingBitmapGraphicsObject.SmoothingMode = _processingSmoothingMode
            workingBitmapGraphicsObject.TextRenderingHint = _processingTextRenderHint
            workingBitmapGraphicsObject.FillRectangle(New SolidBrush(Color.White), 0, 0, workingBitmap.Width, workingBitmap.Height)

            ''Create StringWrite Bitmap
            Dim workingBitmapCenterPointF As New PointF(CType(workingBitmap.Width / 2, Int32), CType(workingBitmap.Height / 2, Int32))
            Dim workingGraphicsPath As New GraphicsPath(FillMode.Winding)
            workingGraphicsPath.AddString(text, workingFont.FontFamily, CType(workingFont.Style, Int32), workingFont.Size, workingBitmapCenterPointF, bitmapStringFormat)
            Dim workingMatrix As New Matrix
            workingMatrix.RotateAt(textOrientationAngle, workingBitmapCenterPointF)
            workingGraphicsPath.Transform(workingMatrix)
            workingBitmapGraphicsObject.FillPath(Brushes.Black, workingGraphicsPath)

            ''Work out bounds
            Dim imagingAlgo As New UnsafeImaging(workingBitmap)
            Dim actualTextSizeRectF As Rectangle = imagingAlgo.GetTextBoundingRectangle
            ' Same offsets as in AddText, but each half is rounded on its own before the
            ' subtraction, so a result can differ from AddText's by a pixel.
            Dim yWorkingTopOffset As Integer = CType(workingBitmap.Height / 2, Int32) - CType(actualTextSizeRectF.Height / 2, Int32) - actualTextSizeRectF.Top
            Dim xWorkingLeftOffset As Integer = CType(workingBitmap.Width / 2, Int32) - CType(actualTextSizeRectF.Width / 2, Int32) - actualTextSizeRectF.Left
            workingBitmapGraphicsObject.Dispose()
            workingBitmap.Dispose()

            ''Get position
            Dim textSizeF As New SizeF(actualTextSizeRectF.Width, actualTextSizeRectF.Height)
            ' Uses the measured size of the rotated ink, not the MeasureString box. BottomRight
            ' with offsets 10 and 10 puts the visible text 10 pixels in from the right and bottom
            ' edges.
            Dim workingTextPosition As Point = CalculateXAndYByPositionWithOffset(textPosition, _processImage.Size, textSizeF.ToSize, textPositionOffsetX, textPositionOffsetY)

            ''Create GraphicsPath for all text actions
            Dim gp As New GraphicsPath(FillMode.Winding)
            gp.AddString(text, workingFont.FontFamily, CType(workingFont.Style, Int32), workingFont.Size, New Point(0, 0), bitmapStringFormat)
            Dim m As New Matrix
            m.RotateAt(textOrientationAngle, New Point(0, 0))
            gp.Transform(m)

            ''Create Positioning Matrix
            Dim positionMatrix As New Matrix
            positionMatrix.Translate((workingTextPosition.X + CType(actualTextSizeRectF.Width / 2, Int32) + xWorkingLeftOffset), (workingTextPosition.Y + CType(actualTextSizeRectF.Height / 2, Int32) + yWorkingTopOffset))
            gp.Transform(positionMatrix)

            ''Fill GraphicsPath
            textFillBrush = textFill.CreateBrush(New Rectangle(workingTextPosition.X, workingTextPosition.Y, actualTextSizeRectF.Width, actualTextSizeRectF.Height), textTransparencyPercentage)
            mainGraphics.FillPath(textFillBrush, gp)
            mainGraphics.Dispose()
        Catch ex As Exception
            Throw New ImageProcessorException("AddTextByPosition Method: Unhandled exception occured")
        End Try
    End Sub

    'Method to find and replace special flags for AddText and AddTextByPosition
    Private Function FindReplaceSpecialTextFlags(ByVal originalText As String, ByVal originalFileName As String, ByVal processedFileName As String) As String
        'Possible special flags in flag object 
        '     Exif
        '     OriginalFileName
        '     OriginalFileNameNoExt
        '     OriginalFileNameWithPath
        '     ProcessedFileName
        '     ProcessedFileNameNoExt
        '     ProcessedFileNameWithPath

        Dim textWorking As String = originalText
        ' Matches $(Name) or $(Name, "format") with optional spaces, ignoring case. In Shot $(
        ' ExposureTime , "0.0" ) the flag name is ExposureTime and the formatting is 0.0. Both
        ' alternatives name their whole match specialflag, which .NET regex allows.
        Dim found As MatchCollection = New Regex("(?<specialflag>[$][(][ ]*(?<flagname>\w*)[ ]*[)])|(?<specialflag>[$][(][ ]*(?<flagname>\w*)[ ]*[,]*[ ]*[""](?<formatting>.*?)[""][ ]*[)])", RegexOptions.IgnoreCase).Matches(originalText)
        'Parse each Regex Occurance, and clean each row
        If found.Count > 0 Then
            ' All matches are collected from the original text before any replacement is made.
            For Each flag As Match In found
                Dim flagNameValue As String = ""
                Dim flagName As Group = flag.Groups("flagname")
                ' Upper-cased so flag names match regardless of case; the same upper-case name
                ' goes to the Exif tag lookup.
                Dim flagNameValueWorking As String = flagName.Value.ToUpper
                'Find & Replace Original File Related
                Select Case flagNameValueWorking
                    Case "ORIGINALFILENAME"
                        flagNameValue = IO.Path.GetFileName(originalFileName)
                    Case "ORIGINALFILENAMENOEXT"
                        flagNameValue = IO.Path.GetFileNameWithoutExtension(originalFileName)
                    Case "ORIGINALFILENAMEWITHPATH"
                        flagNameValue = originalFileName
                    Case "PROCESSEDFILENAME"
                        ' Without a processedFileName, this flag and the two Processed flags below
                        ' become empty text.
                        If processedFileName <> "" Then flagNameValue = IO.Path.GetFileName(processedFileName)
                    Case "PROCESSEDFILENAMENOEXT"
                        If processedFileName <> "" Then flagNameValue = IO.Path.GetFileNameWithoutExtension(processedFileName)
                    Case "PROCESSEDFILENAMEWITHPATH"
                        If processedFileName <> "" Then flagNameValue = processedFileName
                    Case Else
                        ' Any other non-empty name is tried as an Exif tag. An empty name, as in
                        ' $(), becomes empty text, as does a name with no matching tag or an image
                        ' without property items.
                        If flagNameValueWorking <> "" Then
                            'Find & Replace Exif Details
                            Dim exifTextFormatting As String = ""
                            If flag.Groups("formatting").Success = True Then
                                exifTextFormatting = flag.Groups("formatting").Value
                            End If
                            If _processImageHasPropertyItems = True Then
                                Dim exifTagItem As ExifTag = Exif.ExifInformation.KnownExifTags.GetExifTagByTagFieldName(flagNameValueWorking)
                                If Not exifTagItem Is Nothing Then flagNameValue = Exif.ExifInformation.GetValueTag(exifTagItem, _processImagePropertyItemIdList, _processImagePropertyItems, exifTextFormatting)
                            End If
                        End If
                End Select
                'Replace Special Flag tag with corresponding information
                Dim flagGroupSpecial As Group = flag.Groups("specialflag")
                ' String.Replace swaps every occurrence of this exact flag text, so a flag written
                ' twice is filled in both places on its first match.
                textWorking = textWorking.Replace(flagGroupSpecial.Value, flagNameValue)
            Next
        End If
        Return textWorking
    End Function

    'Edits passed in ProcessingImage object
    Public Sub AddBorder(ByVal borderFill As Fill, ByVal top As Integer, ByVal bottom As Integer, ByVal left As Integer, ByVal right As Integer)
        ' Grows the canvas by the given margins, fills it with the border brush and draws the
        ' image inside. 200 x 100 with 10 on every side becomes 220 x 120, with the image at (10,
        ' 10). Negative margins count as 0, and all-zero margins return with no change.
        Dim borderGraphics As Graphics
        Dim borderBitmap As Bitmap
        'Check Input
        If _processImage Is Nothing = True Then Throw New ImageProcessorException("AddBorder Method: Image to process is nothing")
        If borderFill Is Nothing = True Then Throw New ImageProcessorException("AddBorder Method: borderFill is nothing")
        If top < 0 Then top = 0
        If bottom < 0 Then bottom = 0
        If left < 0 Then left = 0
        If right < 0 Then right = 0
        If top = 0 And bottom = 0 And right = 0 And left = 0 Then Exit Sub
        Try
            ''Prepare Image
            borderBitmap = New Bitmap(_processImage.Width + left + right, _processImage.Height + top + bottom)
            borderGraphics = Graphics.FromImage(borderBitmap)
            borderGraphics.InterpolationMode = _processingInterpolationMode
            borderGraphics.SmoothingMode = _processingSmoothingMode
            borderGraphics.TextRenderingHint = _processingTextRenderHint
            'Draw Border
            Dim overallBorderRectangle As New Rectangle(0, 0, borderBitmap.Width, borderBitmap.Height)
            ' The fill covers the whole canvas, image area included, so transparent pixels of the
            ' image show the border fill through.
            Dim borderBrush As Brush = borderFill.CreateBrush(overallBorderRectangle, 0)
            borderGraphics.FillRectangle(borderBrush, overallBorderRectangle)
            'Draw Image
            borderGraphics.DrawImage(_processImage, New Rectangle(left, top, _processImage.Width, _processImage.Height))
            ' The old image is released only after it has been drawn onto the larger canvas.
            _processImage.Dispose()
            _processImage = borderBitmap
            borderGraphics.Dispose()
        Catch ex As Exception
            Throw New ImageProcessorException("AddBorder Method: Unhandled exception occured")
        End Try
    End Sub

    'Edits passed in ProcessingImage object
    Public Sub FlipRotate(ByVal flipMethod As Flip, ByVal rotateMethod As Rotation)
        ' Turns a Rotation and Flip pair into one RotateFlipType and applies it in place.
        Dim flipRotateMethod As RotateFlipType
        If _processImage Is Nothing = True Then Throw New ImageProcessorException("FlipRotate Method: Image to process is nothing")
        Try
            Select Case rotateMethod
                Case Rotation.None
                    Select Case flipMethod
                        Case Flip.None
                            flipRotateMethod = RotateFlipType.RotateNoneFlipNone
                        Case Flip.Horizontal
                            flipRotateMethod = RotateFlipType.RotateNoneFlipX
                        Case Flip.HorizontalAndVertical
                            ' Flipping both ways equals a 180 degree turn, so the combined flip is
                            ' expressed as a rotation.
                            flipRotateMethod = RotateFlipType.Rotate180FlipNone
                        Case Flip.Vertical
                            ' Rotate180FlipX has the same numeric value as RotateNoneFlipY, a
                            ' vertical flip, and the check after the Select matches it under that
                            ' name.
                            flipRotateMethod = RotateFlipType.Rotate180FlipX
                    End Select
                Case Rotation.NinetyDegrees
                    Select Case flipMethod
                        Case Flip.None
                            flipRotateMethod = RotateFlipType.Rotate90FlipNone
                        Case Flip.Horizontal
                            flipRotateMethod = RotateFlipType.Rotate90FlipX
                        Case Flip.HorizontalAndVertical
                            flipRotateMethod = RotateFlipType.Rotate270FlipNone
                        Case Flip.Vertical
                            flipRotateMethod = RotateFlipType.Rotate270FlipX
                    End Select
                Case Rotation.OneEightyDegrees
                    Select Case flipMethod
                        Case Flip.None
                            flipRotateMethod = RotateFlipType.Rotate180FlipNone
                        Case Flip.Horizontal
                            flipRotateMethod = RotateFlipType.Rotate180FlipX
                        Case Flip.HorizontalAndVertical
                            ' A 180 degree turn plus a flip both ways cancel out, leaving the
                            ' image unchanged.
                            flipRotateMethod = RotateFlipType.RotateNoneFlipNone
                        Case Flip.Vertical
                            flipRotateMethod = RotateFlipType.RotateNoneFlipX
                    End Select
                Case Rotation.TwoSeventyDegrees
                    Select Case flipMethod
                        Case Flip.None
                            flipRotateMethod = RotateFlipType.Rotate270FlipNone
                        Case Flip.Horizontal
                            flipRotateMethod = RotateFlipType.Rotate270FlipX
                        Case Flip.HorizontalAndVertical
                            flipRotateMethod = RotateFlipType.Rotate90FlipNone
                        Case Flip.Vertical
                            flipRotateMethod = RotateFlipType.Rotate90FlipX
                    End Select
            End Select
            ' RotateFlip works in place. 90 and 270 degree results swap width and height. An enum
            ' value outside the cases leaves RotateNoneFlipNone, so the image is unchanged.
            ' Mono's libgdiplus leaves the image unchanged for a bare flip, so the same flip is made
            ' as a transpose followed by a quarter turn.
            If flipRotateMethod = RotateFlipType.RotateNoneFlipX Then
                ' RotateNoneFlipX shares its value with Rotate180FlipY, so this branch also serves
                ' OneEightyDegrees with Flip.Vertical. The ElseIf below likewise serves
                ' OneEightyDegrees with Flip.Horizontal.
                _processImage.RotateFlip(RotateFlipType.Rotate90FlipX)
                flipRotateMethod = RotateFlipType.Rotate90FlipNone
            ElseIf flipRotateMethod = RotateFlipType.RotateNoneFlipY Then
                _processImage.RotateFlip(RotateFlipType.Rotate90FlipX)
                flipRotateMethod = RotateFlipType.Rotate270FlipNone
            End If
            _processImage.RotateFlip(flipRotateMethod)
        Catch ex As Exception
            Throw New ImageProcessorException("FlipRotate Method: Unhandled exception occured")
        End Try
    End Sub

    'Edits passed in ProcessingImage object
    Public Sub Crop(ByVal cropArea As Rectangle)
        ' Copies cropArea of the working image into a new bitmap of the area's size. An area
        ' reaching past the right or bottom edge is accepted, and the part outside the source
        ' stays transparent, since a new 32-bit ARGB bitmap starts fully transparent.
        Dim cropGraphics As Graphics
        Dim croppedBitmap As Bitmap
        If _processImage Is Nothing = True Then Throw New ImageProcessorException("Crop Method: Image to process is nothing")
        If cropArea.X < 0 Or cropArea.Y < 0 Then Throw New ImageProcessorException("Crop Method: cropArea.X and/or cropArea.Y is less than zero")
        If cropArea.Height < 1 Or cropArea.Width < 1 Then Throw New ImageProcessorException("Crop Method: cropArea.Width and/or cropArea.Height is less than one")
        Try
            ''Prepare Image
            croppedBitmap = New Bitmap(cropArea.Width, cropArea.Height)
            cropGraphics = Graphics.FromImage(croppedBitmap)
            cropGraphics.InterpolationMode = _processingInterpolationMode
            cropGraphics.SmoothingMode = _processingSmoothingMode
            cropGraphics.TextRenderingHint = _processingTextRenderHint
            ''Crop
            cropGraphics.DrawImage(_processImage, 0, 0, cropArea, GraphicsUnit.Pixel)
            ' The source is disposed only after DrawImage has copied the area out of it.
            _processImage.Dispose()
            _processImage = croppedBitmap
            cropGraphics.Dispose()
        Catch ex As Exception
            Throw New ImageProcessorException("Crop Method: Unhandled exception occured")
        End Try
    End Sub

#End Region

#Region "Image Processing Group - Overlay Method"

    'Edits passed in ProcessingImage object
    Public Sub OverlayImage(ByVal imageFileName As String, ByVal transparency As ImageOverlayTransparency, ByVal transparentMatchingColor As Color, ByVal imagePositionPoint As Point)
        ' Loads the overlay file through a separate ImageProcessor, so it gets the same redraw to
        ' 32-bit ARGB. It then draws the overlay onto the working image with its top-left corner
        ' at imagePositionPoint.
        Dim imageOverlayGraphics As Graphics
        'Check Input
        If _processImage Is Nothing = True Then Throw New ImageProcessorException("OverlayImage Method: Image to process is nothing")
        Try
            'Load overlay image
            Dim overlayProcessor As New ImageProcessor
            ' The inner Catch only rethrows; the outer Catch replaces the load error with this
            ' method's generic message.
            Try
                overlayProcessor.Load(imageFileName)
            Catch ex As Exception
                Throw
            End Try
            'Overlay image prepare
            Select Case transparency
                Case ImageOverlayTransparency.AreasMatchingColor
                    ' MakeTransparent makes each pixel of exactly this color transparent, in the
                    ' loaded copy only; the file itself is not changed.
                    CType(overlayProcessor.ProcessImage, Bitmap).MakeTransparent(transparentMatchingColor)
            End Select
            'Overlay Image 
            imageOverlayGraphics = Graphics.FromImage(_processImage)
            imageOverlayGraphics.InterpolationMode = _processingInterpolationMode
            imageOverlayGraphics.SmoothingMode = _processingSmoothingMode
            imageOverlayGraphics.TextRenderingHint = _processingTextRenderHint
            ' This overload draws the overlay at its physical size. If SetResolution has given the
            ' working image a different resolution, the overlay is scaled by the ratio of the two;
            ' at equal resolutions it is drawn pixel for pixel.
            imageOverlayGraphics.DrawImage(overlayProcessor.ProcessImage, imagePositionPoint)
            ' Disposing the helper releases the overlay bitmap.
            overlayProcessor.Dispose()
            imageOverlayGraphics.Dispose()
        Catch ex As Exception
            Throw New ImageProcessorException("OverlayImage Method: Unhandled exception occured")
        End Try
    End Sub

#End Region

#Region "Image Processing Group - OverlayByPosition Method"

    'Edits passed in ProcessImage object
    Public Sub OverlayImageByPosition(ByVal imageFileName As String, ByVal transparency As ImageOverlayTransparency, ByVal transparentMatchingColor As Color, ByVal imagePosition As Position, ByVal imagePositionOffsetX As Integer, ByVal imagePositionOffsetY As Integer)
        ' Works out the overlay's top-left corner from a grid position and offsets, then hands
        ' over to OverlayImage, which loads the file a second time. The first load here supplies
        ' only the overlay's pixel size.
        Dim imageOverlayPositionPoint As Point
        'Check Input
        If _processImage Is Nothing = True Then Throw New ImageProcessorException("OverlayImageByPosition Method: Image to process is nothing")
        Try
            'Work out position
            Dim overlayProcessor As New ImageProcessor
            Try
                overlayProcessor.Load(imageFileName)
            Catch ex As Exception
                Throw
            End Try
            ' The size comes from the loaded and redrawn overlay, so it is the overlay's pixel
            ' size.
            imageOverlayPositionPoint = CalculateXAndYByPositionWithOffset(imagePosition, _processImage.Size, overlayProcessor.ProcessImage.Size, imagePositionOffsetX, imagePositionOffsetY)
            overlayProcessor.Dispose()
            OverlayImage(imageFileName, transparency, transparentMatchingColor, imageOverlayPositionPoint)
        Catch ex As Exception
            Throw New ImageProcessorException("OverlayImageByPosition Method: Unhandled exception occured")
        End Try
    End Sub

#End Region

#Region "Setting Resolution To Images"

    'Edits passed in ProcessingImage object
    Public Sub SetResolution(ByVal resolution As Single, ByVal measurement As ResolutionMeasurement)
        ' Changes only the resolution stored with the image, not its pixels. Dots per centimetre
        ' become dots per inch by dividing by 0.393700787 inches per centimetre, so 118.11 becomes
        ' about 300 dpi.
        Dim resolutionWorking As Single
        'Check Input
        If _processImage Is Nothing = True Then Throw New ImageProcessorException("SetResolution Method: Image to process is nothing")
        If resolution < 1 Then Throw New ImageProcessorException("SetResolution Method: resolution is less than one")
        Try
            ''Conversion to DPI
            resolutionWorking = resolution
            If measurement = ResolutionMeasurement.DotsPerCentimeter Then resolutionWorking = Convert.ToSingle(resolutionWorking / 0.393700787)
            ' Both axes get the same value. The cast needs a Bitmap, which Load and the edit
            ' methods provide; an Image of another type set through ProcessImage fails here and is
            ' rewrapped.
            CType(_processImage, Bitmap).SetResolution(resolutionWorking, resolutionWorking)
        Catch ex As Exception
            Throw New ImageProcessorException("SetResolution Method: Unhandled exception occured")
        End Try
    End Sub

    'Edits passed in ProcessingImage object
    Public Sub SetResolutionToOriginal()
        If _processImage Is Nothing = True Then Throw New ImageProcessorException("SetResolutionToOriginal Method: Image to process is nothing")
        Try
            ' Uses the resolution Load recorded, or 96 if the file stored none. Without a Load the
            ' value is 0, which SetResolution rejects.
            SetResolution(_processImageOriginalResolution, ResolutionMeasurement.DotsPerInch)
        Catch ex As Exception
            Throw New ImageProcessorException("SetResolutionToOriginal Method: Unhandled exception occured")
        End Try
    End Sub

#End Region

#Region "Calculate Position - Overlay Method"

    ''' <summary>
    ''' Returns the top-left point that places an item of itemSize on a nine-cell grid of imageSize.
    ''' Edge cells move the item inward by the offset, while middle cells centre it and ignore the
    ''' offset on that axis. For an 800 x 600 image and a 200 x 100 item, BottomRight with offsets
    ''' 10 and 20 gives (590, 480), and MiddleMiddle gives (300, 250).
    ''' </summary>
    Private Shared Function CalculateXAndYByPositionWithOffset(ByVal thePosition As Position, ByVal imageSize As Size, ByVal itemSize As Size, ByVal itemOffsetX As Integer, ByVal itemOffsetY As Integer) As Point
        Dim thePoint As New Point(0, 0)
        'Calculate X
        Select Case thePosition
            Case Position.TopLeft, Position.MiddleLeft, Position.BottomLeft
                thePoint.X = (0 + itemOffsetX)
            Case Position.TopMiddle, Position.MiddleMiddle, Position.BottomMiddle
                ' Centred values round halves to even: an image width of 801 with an item width of
                ' 200 gives 300.5, placed at 300.
                thePoint.X = Convert.ToInt32((imageSize.Width / 2) - (itemSize.Width / 2))
            Case Position.TopRight, Position.MiddleRight, Position.BottomRight
                thePoint.X = (imageSize.Width - itemSize.Width - itemOffsetX)
        End Select
        'Calculate Y
        Select Case thePosition
            Case Position.BottomLeft, Position.BottomMiddle, Position.BottomRight
                thePoint.Y = (imageSize.Height - itemSize.Height - itemOffsetY)
            Case Position.MiddleLeft, Position.MiddleMiddle, Position.MiddleRight
                thePoint.Y = Convert.ToInt32((imageSize.Height / 2) - (itemSize.Height / 2))
            Case Position.TopLeft, Position.TopMiddle, Position.TopRight
                thePoint.Y = (0 + itemOffsetY)
        End Select
        Return thePoint
    End Function

#End Region

#Region "Fast Dispose Images"
    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Releases the working image on the first call with disposing True. The flag is set either
        ' way, so any later call does nothing.
        If Not Me.disposedValue Then
            If disposing Then
                'Free up Image() for processing data
                If Not _processImage Is Nothing Then
                    _processImage.Dispose()
                    _processImage = Nothing
                End If
                ' Forces a full collection right after the bitmap is released, so memory is
                ' reclaimed now rather than at the next scheduled collection.
                System.GC.Collect()
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean) above.
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region
    ''' <summary>
    ''' False until the first Dispose(Boolean) call has run.
    ''' </summary>
    Private disposedValue As Boolean    ' To detect redundant calls
#End Region

End Class
End Namespace
