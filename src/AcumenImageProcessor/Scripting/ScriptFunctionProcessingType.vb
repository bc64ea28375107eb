' Lists the image-processing script functions, grouped by comments according to task. No member
' has an explicit value, so each takes an implicit one counting up from zero in declaration order.
Imports System.Runtime.InteropServices
Imports System.Runtime.CompilerServices

Namespace AcumenImageProcessor.Scripting

    ''' <summary>
    ''' Processing scripting functions available in AIP.
    ''' </summary>
    Public Enum ScriptFunctionProcessingType
        ''' <summary>
        ''' This member has the value 0, so Resize is 3 and the last member is 32.
        ''' </summary>
        ProcessingInterpolationMode
        ProcessingSmoothingMode
        ProcessingTextRenderHint
        ' Resize
        Resize
        ResizePercentage
        ResizeScaleToHeight
        ResizeScaleToWidth
        ResizeMaximumSize
        ResizeWithinDimensions
        ResizeScaleByLargestDimension
        ' Watermark
        AddText
        AddTextByPosition
        AddBorder
        ' Flip
        Flip
        ' Rotate
        Rotate
        ' Crop
        Crop
        ' Overlay Images
        OverlayImage
        OverlayImageByPosition
        ' Set Resolution
        SetResolution
        SetResolutionToOriginal
        ' Save
        SaveToFolderJpeg
        SaveToFolderTiff
        SaveToFolder
        SaveToSubfolderJpeg
        SaveToSubfolderTiff
        SaveToSubfolder
        ' Miscellaneous
        CreateFont
        CreateFillSolid
        CreateFillLinearGradient
        ''' <summary>
        ''' Although it saves, this member is numbered 29, apart from the other save members at 20
        ''' to 25.
        ''' </summary>
        SaveToFolderJpegWithTargetSize
        SaveToSubfolderJpegWithTargetSize
        ' Rotated Text
        AddTextWithRotation
        ''' <summary>
        ''' Inserting a member above this one renumbers every later member, while appending at the
        ''' end keeps earlier values unchanged.
        ''' </summary>
        AddTextByPositionWithRotation
    End Enum

End Namespace
