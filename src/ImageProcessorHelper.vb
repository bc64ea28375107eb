Imports DalvoRix.AcumenImageProcessor

''' <summary>
''' Applies one saved profile to one image file through a single ImageProcessor, which this helper
''' creates and disposes.
''' </summary>
Class ImageProcessorHelper
  Implements IDisposable

  Private _processor As ImageProcessor

#Region "Public properties"

  ''' <summary>
  ''' Reads and replaces the image held by the processor. After Dispose the processor is Nothing, so
  ''' any access throws NullReferenceException.
  ''' </summary>
  Public Property ProcessedImage() As Image
    Get
      Return _processor.ProcessImage
    End Get
    Set(ByVal value As Image)
      _processor.ProcessImage = value
    End Set
  End Property

#End Region

#Region "Methods"

  ''' <summary>
  ''' Sorts the profile's processing options in place, so the caller's profile is changed. With
  ''' saveProcessedImage False the result stays in the processor for ProcessedImage. bw is used only
  ''' to request cancellation when the user picks Cancel in the replace prompt.
  ''' </summary>
  Sub ProcessImage(ByVal theImageFile As ImageFile, ByVal theProfile As ProfileSettings.Profile, ByVal saveProcessedImage As Boolean, Optional ByVal bw As System.ComponentModel.BackgroundWorker = Nothing)

    Try

      'Make sure processing options are sorted
      theProfile.Processing.ProcessingOptions.Sort()

      'Set the interpolation mode
      Select Case theProfile.Save.SaveInterpolationMethod
        ' No Case Else: any other value leaves the processor's current interpolation mode in
        ' place.
        Case SaveOptionsControl.InterpolationMethod.Bicubic
          _processor.ProcessingInterpolationMode = Drawing2D.InterpolationMode.Bicubic
        Case SaveOptionsControl.InterpolationMethod.BicubicHighQuality
          _processor.ProcessingInterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        Case SaveOptionsControl.InterpolationMethod.Bilinear
          _processor.ProcessingInterpolationMode = Drawing2D.InterpolationMode.Bilinear
        Case SaveOptionsControl.InterpolationMethod.BilinearHighQuality
          _processor.ProcessingInterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear
        Case SaveOptionsControl.InterpolationMethod.HighQuality
          _processor.ProcessingInterpolationMode = Drawing2D.InterpolationMode.High
        Case SaveOptionsControl.InterpolationMethod.LowQuality
          _processor.ProcessingInterpolationMode = Drawing2D.InterpolationMode.Low
        Case SaveOptionsControl.InterpolationMethod.NearestNeighbor
          _processor.ProcessingInterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor
      End Select

      'Load the image
      _processor.Load(theImageFile)

      'Get the place to draw the text to
      Dim tempFullPath As String = ""

      'Get the place to save the file to
      Dim saveImageFormat As ImageFormat = Nothing
      ' The output path is built before the steps run because the text steps take it as an
      ' argument.
      With theProfile.Save

        'Get file extension
        Dim tempFileExtension As String = ""
        ' cnt counts every extension of every saveable format in list order, matching the flat
        ' index chosen in the save options. Example: if the first saveable format has two
        ' extensions, index 2 selects the first extension of the next saveable format. If no index
        ' matches, saveImageFormat stays Nothing, the name gets no extension and saving throws.
        Dim cnt As Integer = 0

        'Search through image file formats 
        For Each item As ImageFormat In ImageProcessor.SupportedImageFormats

          'If can save then see if the valid extension exists
          If (item.CanSave = True) Then

            Dim foundItem As Boolean = False

            For Each extension As String In item.ValidExtensions

              'Test if right index
              If (cnt = .SaveProcessedImageFileTypeSelectedIndex) Then

                'If save image
                saveImageFormat = item
                tempFileExtension = extension

                foundItem = True

                Exit For

              End If

              ' Only extensions of saveable formats advance the counter, so formats that cannot
              ' save take no index.
              cnt = cnt + 1

            Next

            ' The Exit For above leaves only the inner loop; this flag stops the outer one at the
            ' same match.
            If (foundItem) Then Exit For

          End If

        Next

        ' Stays empty if the method matches neither case. After the trailing backslash is added
        ' below, that puts the file at the root of the current drive.
        Dim SaveFolder As String = ""

        Select Case .SaveOutputFolderMethod
          Case SaveOptionsControl.OuputFolderMethod.Folder
            If (.SaveRecreateFolderStructure = False) Then
              'Save folder
              SaveFolder = .SaveOutputFolder
            Else
              'Must recreate folder structure

              'Get folder path of input files
              Dim SavePath As String = theImageFile.Folder

              'Remove the root from the path
              Dim pathRoot As String = System.IO.Path.GetPathRoot(SavePath)
              Dim index As Integer = pathRoot.Length()
              ' Drops the drive root so the rest can be nested under the output folder. Example:
              ' "D:\Photos\Trip" has root "D:\" of length 3, leaving "Photos\Trip".
              SavePath = SavePath.Remove(0, index)

              ' A backslash keeps the output folder and the source sub-path apart when the output
              ' folder has no trailing separator.
              SaveFolder = .SaveOutputFolder + If(.SaveOutputFolder.EndsWith("\") = False, "\", "") + SavePath
            End If
          Case SaveOptionsControl.OuputFolderMethod.SubFolder

            'SubFolder
            SaveFolder = theImageFile.Folder
            ' Ensures a separator between the source folder and the subfolder name.
            If (SaveFolder.EndsWith("\") = False) Then SaveFolder += "\"
            SaveFolder += .SaveOutputSubFolder

        End Select

        'Make sure end in \
        If (SaveFolder.EndsWith("\") = False) Then SaveFolder += "\"

        'Create file name
        Dim newFileName As String = System.IO.Path.GetFileNameWithoutExtension(theImageFile.Name)

        'Get new file name
        If (.SaveImageFileRenamingAddPrefix = True) Then newFileName = .SaveImageFileRenamingPrefix + newFileName
        ' Prefix and suffix wrap the name without its old extension, so the suffix lands before
        ' the new extension.
        If (.SaveImageFileRenamingAddSuffix = True) Then newFileName = newFileName + .SaveImageFileRenamingSuffix

        'Get new file name with extension
        newFileName = newFileName + tempFileExtension

        'Get where to save file to
        tempFullPath = (SaveFolder + newFileName).Replace("\"c, IO.Path.DirectorySeparatorChar)

      End With

      'Loop through all processing options
      For Each item As ProcessingOption In theProfile.Processing.ProcessingOptions

        'Check if ticked
        If (item.ProcessingOptionTicked = True) Then

          'So need to process

          'Check profile settings
          Select Case item.ProcessingOptionType
            ' Steps run in the sorted list order; the order of these Case branches has no effect.
            ' A ticked option whose type matches none of them is skipped.
            Case ProcessingOption.OptionType.Border
              With theProfile.Border

                'Border
                _processor.AddBorder(.BorderFill, .BorderTop, .BorderBottom, .BorderLeft, .BorderRight)

              End With
            Case ProcessingOption.OptionType.Crop
              With theProfile.Crop

                'Crop
                _processor.Crop(New Rectangle(.CropXCoordinate, .CropYCoordinate, .CropWidth, .CropHeight))

              End With
            Case ProcessingOption.OptionType.OverlayImage
              With theProfile.ImageOverlay

                Select Case .ImageOverlayPositioning
                  ' No Case Else here or in the resize and text choices below: an unmatched method
                  ' skips that step without error.
                  Case ImageOverlayOptionsControl.ImageOverlayPositioningMethod.PositionWithOffset

                    'Overlay image with pre-defined offset
                    _processor.OverlayImageByPosition(.ImageOverlayFileName, .ImageOverlayTransparency, .ImageOverlayTransparencyColor, .ImageOverlayPosition, .ImageOverlayPositionOffsetX, .ImageOverlayPositionOffsetY)
                  Case ImageOverlayOptionsControl.ImageOverlayPositioningMethod.XAndYCoordinates
                    _processor.OverlayImage(.ImageOverlayFileName, .ImageOverlayTransparency, .ImageOverlayTransparencyColor, New Point(.ImageOverlayPositionX, .ImageOverlayPositionY))
                End Select

              End With
            Case ProcessingOption.OptionType.Resize
              With theProfile.Resizing

                'Need to process
                Select Case .ResizeMethod
                  Case ResizingOptionsControl.ResizingMethod.HeightAndWidth
                    ' Drawing.Size takes width first, then height.
                    _processor.Resize(New Drawing.Size(.ResizeWidth, .ResizeHeight))
                  Case ResizingOptionsControl.ResizingMethod.MaximumSize
                    _processor.ResizeMaximumSize(New Drawing.Size(.ResizeWidth, .ResizeHeight))
                  Case ResizingOptionsControl.ResizingMethod.Percentage
                    _processor.ResizePercentage(.ResizePercentage)
                  Case ResizingOptionsControl.ResizingMethod.ScaleByLargestDimension
                    _processor.ResizeScaleByLargestDimension(.ResizeDimension)
                  Case ResizingOptionsControl.ResizingMethod.ScaleHeight
                    _processor.ResizeScaleToHeight(.ResizeHeight)
                  Case ResizingOptionsControl.ResizingMethod.ScaleWidth
                    _processor.ResizeScaleToWidth(.ResizeWidth)
                  Case ResizingOptionsControl.ResizingMethod.WithinDimensions
                    _processor.ResizeWithinDimensions(New Drawing.Size(.ResizeWidth, .ResizeHeight))

                End Select

              End With

            Case ProcessingOption.OptionType.RotateFlip
              With theProfile.RotateFlip

                'Rotate and flip
                _processor.FlipRotate(.FlipMethod, .RotateMethod)

              End With
            Case ProcessingOption.OptionType.Text
              With theProfile.Text

                'Add text
                Select Case .TextPositioning
                  Case TextOptionsControl.TextPositioningMethod.PositionWithOffset

                    _processor.AddTextByPosition(.TextText, .TextFontSetting, .TextFontFill, .TextOrientation, .TextPosition, .TextPositionOffsetX, .TextPositionOffsetY, .TextOrientationFreeAngle, .TextAlignment, .TextFontTransparencyPercentage, tempFullPath)
                  Case TextOptionsControl.TextPositioningMethod.XAndYCoordinates
                    _processor.AddText(.TextText, .TextFontSetting, .TextFontFill, .TextOrientation, New Point(.TextPositionX, .TextPositionY), .TextOrientationFreeAngle, .TextAlignment, .TextFontTransparencyPercentage, tempFullPath)
                End Select

              End With

          End Select
        End If

      Next

      'Save file if selected
      If (saveProcessedImage) Then
        ' Resolution is set only on the save path.
        With theProfile.Save

          'Set output resolution
          Select Case .SaveResolutionMethod
            Case SaveOptionsControl.ResolutionMethod.MaintainOriginal

              'Set to original resolution
              _processor.SetResolutionToOriginal()
            Case SaveOptionsControl.ResolutionMethod.ManuallySet

              'Set to user selected
              _processor.SetResolution(.SaveResolution, DalvoRix.AcumenImageProcessor.ImageProcessor.ResolutionMeasurement.DotsPerInch)
          End Select

          'Check if need to save
          If ((.SaveFileReplaceWarning = True) AndAlso (System.IO.File.Exists(tempFullPath) = True)) Then

            'File exists, so check if should be replaced
            Dim userAction As DialogResult = MessageBox.Show(My.Resources.Resource.ImageProcessorHelper_FileReplaceWarning_Message1 + ControlChars.NewLine + ControlChars.NewLine + tempFullPath.Replace("\" + "." + "\", "\") + ControlChars.NewLine + ControlChars.NewLine + My.Resources.Resource.ImageProcessorHelper_FileReplaceWarning_Message2, My.Resources.Resource.ImageProcessorHelper_FileReplaceWarning_Title, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            ' The "\.\" replacement above only tidies the path shown to the user; the file is
            ' saved to tempFullPath unchanged. Closing the prompt without a button also returns
            ' Cancel.
            Select Case userAction
              Case Windows.Forms.DialogResult.Yes
                'Do nothing so will replace
              Case Windows.Forms.DialogResult.No
                'Do not save, so skip to next
                Exit Sub
              ' CancelAsync only sets CancellationPending; the batch stops only where the caller
              ' checks it. It throws InvalidOperationException if the worker does not support
              ' cancellation.
              Case Windows.Forms.DialogResult.Cancel

                'Cancel the process
                If bw IsNot Nothing Then bw.CancelAsync()
                Exit Sub
            End Select

          End If

          'Get the type of file to save
          If saveImageFormat Is Nothing Then Throw New ImageProcessorException("ProcessImage Method: No saveable file type is selected")

          'Switch type
          Select Case saveImageFormat.Format
            Case ImageProcessor.SupportedImageFileFormat.Jpeg

              'Save as Jpeg so set the quality
              _processor.SaveJpeg(tempFullPath, .SaveJpegQuality, .SaveRetainMetaInformation)
            Case ImageProcessor.SupportedImageFileFormat.Tiff

              'Set Tiff compression
              Select Case .SaveTiffCompressionLevel
                ' Any other compression value matches neither case and no file is written.
                Case SaveOptionsControl.TiffCompressionLevelMethod.Lzw
                  _processor.SaveTiff(tempFullPath, True)
                Case SaveOptionsControl.TiffCompressionLevelMethod.NoCompression
                  _processor.SaveTiff(tempFullPath, False)
              End Select

            ' Every other saveable format goes through the generic save with the format picked
            ' above.
            Case Else
              'Save image
              _processor.Save(tempFullPath, saveImageFormat.Format)
          End Select
        End With
      End If

    Catch ex As Exception
      ' A bare Throw rethrows the same exception with its stack trace intact.
      Throw
    End Try

  End Sub

#End Region

  Public Sub New()
    ' The helper owns this processor; Dispose releases it.
    _processor = New ImageProcessor
  End Sub

#Region " IDisposable Support "

#Region " Variables "

  Private disposedValue As Boolean ' To detect redundant calls

#End Region

#Region " Methods "

  ''' <summary>
  ''' Disposes of the current object
  ''' </summary>
  ''' <param name="disposing">Indicates if disposing is in progress</param>
  ''' <remarks></remarks>
  Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
    ' Repeated calls do nothing; the processor is disposed once and set to Nothing.
    If Not Me.disposedValue Then
      If disposing Then

        If _processor IsNot Nothing Then
          'Dispose of processor
          _processor.Dispose()
          _processor = Nothing
        End If
      End If
    End If
    ' Marked disposed even when called with disposing False, so a later Dispose(True) no longer
    ' releases the processor.
    Me.disposedValue = True
  End Sub

  ''' <summary>
  ''' Disposes of the current object
  ''' </summary>
  ''' <remarks></remarks>
  Public Overloads Sub Dispose() Implements IDisposable.Dispose
    Me.Dispose(True)
    GC.SuppressFinalize(Me)
  End Sub

#End Region

#End Region

End Class
