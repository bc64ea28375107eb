Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Namespace AcumenImageProcessor.FreeImage

    ''' <summary>
    ''' Loads and saves images through the native FreeImage library ("FreeImage", mapped to
    ''' libfreeimage.so.3 by the dllmap in DalvoRix.exe.config under Mono). Images pass as 32bpp
    ''' top-down BGRA rows, the memory layout of GDI+ Format32bppArgb.
    ''' </summary>
    Friend NotInheritable Class FreeImageWrapper

        Private Const BitmapImageType As Integer = 1 'FIT_BITMAP
        Private Const RedMask As Integer = &HFF0000
        Private Const GreenMask As Integer = &HFF00
        Private Const BlueMask As Integer = &HFF
        Private Const MetresPerInch As Single = 0.0254F

        Private Sub New()
        End Sub

#Region "Native Methods"

        <DllImport("FreeImage")> Private Shared Function FreeImage_GetVersion() As IntPtr
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_GetFileType(ByVal fileName As String, ByVal size As Integer) As Integer
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_GetFIFFromFilename(ByVal fileName As String) As Integer
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_Load(ByVal format As Integer, ByVal fileName As String, ByVal flags As Integer) As IntPtr
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_Save(ByVal format As Integer, ByVal dib As IntPtr, ByVal fileName As String, ByVal flags As Integer) As Boolean
        End Function
        <DllImport("FreeImage")> Private Shared Sub FreeImage_Unload(ByVal dib As IntPtr)
        End Sub
        <DllImport("FreeImage")> Private Shared Function FreeImage_GetImageType(ByVal dib As IntPtr) As Integer
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_GetWidth(ByVal dib As IntPtr) As Integer
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_GetHeight(ByVal dib As IntPtr) As Integer
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_GetDotsPerMeterX(ByVal dib As IntPtr) As Integer
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_GetDotsPerMeterY(ByVal dib As IntPtr) As Integer
        End Function
        <DllImport("FreeImage")> Private Shared Sub FreeImage_SetDotsPerMeterX(ByVal dib As IntPtr, ByVal resolution As Integer)
        End Sub
        <DllImport("FreeImage")> Private Shared Sub FreeImage_SetDotsPerMeterY(ByVal dib As IntPtr, ByVal resolution As Integer)
        End Sub
        <DllImport("FreeImage")> Private Shared Function FreeImage_ToneMapping(ByVal dib As IntPtr, ByVal operatorId As Integer, ByVal firstParameter As Double, ByVal secondParameter As Double) As IntPtr
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_ConvertToStandardType(ByVal dib As IntPtr, ByVal scaleLinear As Boolean) As IntPtr
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_ConvertTo32Bits(ByVal dib As IntPtr) As IntPtr
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_ConvertTo24Bits(ByVal dib As IntPtr) As IntPtr
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_ConvertTo4Bits(ByVal dib As IntPtr) As IntPtr
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_ConvertToGreyscale(ByVal dib As IntPtr) As IntPtr
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_ConvertToRGBF(ByVal dib As IntPtr) As IntPtr
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_ColorQuantize(ByVal dib As IntPtr, ByVal quantize As Integer) As IntPtr
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_Threshold(ByVal dib As IntPtr, ByVal threshold As Byte) As IntPtr
        End Function
        <DllImport("FreeImage")> Private Shared Sub FreeImage_ConvertToRawBits(ByVal bits As IntPtr, ByVal dib As IntPtr, ByVal pitch As Integer, ByVal bpp As Integer, ByVal red As Integer, ByVal green As Integer, ByVal blue As Integer, ByVal topDown As Boolean)
        End Sub
        <DllImport("FreeImage")> Private Shared Function FreeImage_ConvertFromRawBits(ByVal bits As IntPtr, ByVal width As Integer, ByVal height As Integer, ByVal pitch As Integer, ByVal bpp As Integer, ByVal red As Integer, ByVal green As Integer, ByVal blue As Integer, ByVal topDown As Boolean) As IntPtr
        End Function

#End Region

        ''' <summary>
        ''' True when the native library can be called; startup sets ImageProcessor.UsingFreeImageLibrary from it.
        ''' </summary>
        Public Shared Function IsAvailable() As Boolean
            Try
                Return FreeImage_GetVersion() <> IntPtr.Zero
            Catch ex As DllNotFoundException
                Return False
            Catch ex As EntryPointNotFoundException
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Loads any type FreeImage reads as a 32bpp ARGB bitmap with the file's resolution. High
        ''' dynamic range and 16-bit images are tone mapped or scaled to 8 bits per channel first.
        ''' </summary>
        Public Shared Function LoadImage(ByVal fileName As String) As Image
            fileName = NativePath(fileName)
            Dim format As Integer = FreeImage_GetFileType(fileName, 0)
            If format = FreeImageFileFormat.Unknown Then format = FreeImage_GetFIFFromFilename(fileName)
            Dim dib As IntPtr = FreeImage_Load(format, fileName, 0)
            If dib = IntPtr.Zero Then Throw New ImageProcessorException("FreeImageWrapper: cannot load " & fileName)
            If FreeImage_GetImageType(dib) <> BitmapImageType Then
                Dim standardDib As IntPtr = FreeImage_ToneMapping(dib, 0, 0, 0) 'FITMO_DRAGO03
                If standardDib = IntPtr.Zero Then standardDib = FreeImage_ConvertToStandardType(dib, True)
                dib = Swap(dib, standardDib)
            End If
            dib = Swap(dib, FreeImage_ConvertTo32Bits(dib))
            Dim result As New Bitmap(FreeImage_GetWidth(dib), FreeImage_GetHeight(dib), PixelFormat.Format32bppArgb)
            Dim data As BitmapData = result.LockBits(New Rectangle(Point.Empty, result.Size), ImageLockMode.WriteOnly, PixelFormat.Format32bppArgb)
            FreeImage_ConvertToRawBits(data.Scan0, dib, data.Stride, FreeImageBitPerPixel.BitPerPixel32, RedMask, GreenMask, BlueMask, True)
            result.UnlockBits(data)
            result.SetResolution(FreeImage_GetDotsPerMeterX(dib) * MetresPerInch, FreeImage_GetDotsPerMeterY(dib) * MetresPerInch)
            FreeImage_Unload(dib)
            Return result
        End Function

        ''' <summary>
        ''' Saves as TIFF with the given compression flag, reduced to the given bit depth (8 bits is
        ''' colour quantized, 4 bits greyscale, 1 bit thresholded).
        ''' </summary>
        Public Shared Sub SaveImageTiff(ByVal image As Image, ByVal fileName As String, ByVal flag As FreeImageEncoderFlag, ByVal bpp As FreeImageBitPerPixel)
            Dim dib As IntPtr = CreateDib(image)
            Select Case bpp
                Case FreeImageBitPerPixel.BitPerPixel1
                    dib = Swap(dib, FreeImage_Threshold(dib, 128))
                Case FreeImageBitPerPixel.BitPerPixel4
                    dib = Swap(dib, FreeImage_ConvertTo4Bits(dib))
                Case FreeImageBitPerPixel.BitPerPixel8
                    dib = Swap(dib, FreeImage_ConvertTo24Bits(dib))
                    dib = Swap(dib, FreeImage_ColorQuantize(dib, 0)) 'FIQ_WUQUANT
                Case FreeImageBitPerPixel.BitPerPixel24
                    dib = Swap(dib, FreeImage_ConvertTo24Bits(dib))
            End Select
            Save(FreeImageFileFormat.Tiff, dib, fileName, flag)
        End Sub

        ''' <summary>
        ''' Saves in the given type at a bit depth it can write: 1 bit for PBM and WBMP, greyscale for
        ''' PGM, 24 bits for PPM and XPM, float RGB for HDR and 32 bits otherwise. The plain PBM, PGM
        ''' and PPM ids are written as ASCII, the Raw ids as binary.
        ''' </summary>
        Public Shared Sub SaveImage(ByVal image As Image, ByVal fileName As String, ByVal format As FreeImageFileFormat)
            Dim dib As IntPtr = CreateDib(image)
            Dim flag As FreeImageEncoderFlag = FreeImageEncoderFlag.Default
            Select Case format
                Case FreeImageFileFormat.Pbm, FreeImageFileFormat.PbmRaw, FreeImageFileFormat.Wbmp
                    dib = Swap(dib, FreeImage_Threshold(dib, 128))
                Case FreeImageFileFormat.Pgm, FreeImageFileFormat.PgmRaw
                    dib = Swap(dib, FreeImage_ConvertToGreyscale(dib))
                Case FreeImageFileFormat.Ppm, FreeImageFileFormat.PpmRaw, FreeImageFileFormat.Xpm
                    dib = Swap(dib, FreeImage_ConvertTo24Bits(dib))
                Case FreeImageFileFormat.Hdr
                    dib = Swap(dib, FreeImage_ConvertToRGBF(dib))
            End Select
            If format = FreeImageFileFormat.Pbm Or format = FreeImageFileFormat.Pgm Or format = FreeImageFileFormat.Ppm Then flag = FreeImageEncoderFlag.PnmSaveAscii
            Save(format, dib, fileName, flag)
        End Sub

        ''' <summary>
        ''' Copies a bitmap into a new 32bpp FreeImage bitmap with the same resolution.
        ''' </summary>
        Private Shared Function CreateDib(ByVal image As Image) As IntPtr
            Dim source As Bitmap = CType(image, Bitmap)
            Dim data As BitmapData = source.LockBits(New Rectangle(Point.Empty, source.Size), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
            Dim dib As IntPtr = FreeImage_ConvertFromRawBits(data.Scan0, data.Width, data.Height, data.Stride, FreeImageBitPerPixel.BitPerPixel32, RedMask, GreenMask, BlueMask, True)
            source.UnlockBits(data)
            If dib = IntPtr.Zero Then Throw New ImageProcessorException("FreeImageWrapper: cannot convert the image")
            FreeImage_SetDotsPerMeterX(dib, CInt(source.HorizontalResolution / MetresPerInch))
            FreeImage_SetDotsPerMeterY(dib, CInt(source.VerticalResolution / MetresPerInch))
            Return dib
        End Function

        ''' <summary>
        ''' Frees the old bitmap and returns the converted one, throwing when the conversion failed.
        ''' </summary>
        Private Shared Function Swap(ByVal oldDib As IntPtr, ByVal newDib As IntPtr) As IntPtr
            FreeImage_Unload(oldDib)
            If newDib = IntPtr.Zero Then Throw New ImageProcessorException("FreeImageWrapper: conversion failed")
            Return newDib
        End Function

        ''' <summary>
        ''' Writes and frees the bitmap, throwing when FreeImage could not write the file.
        ''' </summary>
        Private Shared Sub Save(ByVal format As FreeImageFileFormat, ByVal dib As IntPtr, ByVal fileName As String, ByVal flag As FreeImageEncoderFlag)
            Dim saved As Boolean = FreeImage_Save(format, dib, NativePath(fileName), flag)
            FreeImage_Unload(dib)
            If saved = False Then Throw New ImageProcessorException("FreeImageWrapper: cannot save " & fileName)
        End Sub

        ''' <summary>
        ''' The native library sees paths unmapped, so the program's backslashes become the
        ''' platform's separator.
        ''' </summary>
        Private Shared Function NativePath(ByVal fileName As String) As String
            Return fileName.Replace("\"c, IO.Path.DirectorySeparatorChar)
        End Function

    End Class

End Namespace
