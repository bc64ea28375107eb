Namespace AcumenImageProcessor.FreeImage

    ''' <summary>
    ''' Summary description for EncoderFlags.
    ''' </summary>
    Friend Enum FreeImageEncoderFlag
        ''' <summary>
        ''' The file format default
        ''' </summary>
        [Default] = 0

        ''' <summary>
        ''' Save as usual
        ''' </summary>
        BmpDefault = 0

        ''' <summary>
        ''' Save with run length encoding compression
        ''' </summary>
        BmpSaveRle = 1


        ''' <summary>
        ''' Save as usual
        ''' </summary>
        JpegDefault = 0

        ''' <summary>
        ''' Save with a quality level of 100% (superb)
        ''' </summary>
        JpegQualitySuperb = &H80

        ''' <summary>
        ''' Save with a quality level of 75% (good)
        ''' </summary>
        JpegQualityGood = &H100

        ''' <summary>
        ''' Save with a quality level of 50% (normal)
        ''' </summary>
        JpegQualityNormal = &H200

        ''' <summary>
        ''' Save with a quality level of 25% (average)
        ''' </summary>
        JpegQualityAverage = &H400

        ''' <summary>
        ''' Save with a quality level of 10% (bad)
        ''' </summary>
        JpegQualityBad = &H800


        ''' <summary>
        ''' Save as usual
        ''' </summary>
        PnmDefault = 0

        ''' <summary>
        ''' Save as binary PBM, PGM, PPM
        ''' </summary>
        PnmSaveRaw = 0

        ''' <summary>
        ''' Save as ASCII PBM, PGM, PPM
        ''' </summary>
        PnmSaveAscii = 1


        ''' <summary>
        ''' Save as usual
        ''' </summary>
        TiffDefault = 0

        ''' <summary>
        ''' Save using CMYK (separated) 
        ''' </summary>
        TiffCmyk = &H1

        ''' <summary>
        ''' Save using PACKBITS compression 
        ''' </summary>
        TiffPackBits = &H100


        ''' <summary>
        ''' Save using DEFLATE compression
        ''' </summary>
        TiffDeflate = &H200

        ''' <summary>
        ''' Save using ADOBE DEFLATE compression
        ''' </summary>
        TiffAdobeDeflate = &H400


        ''' <summary>
        ''' Save without any compression
        ''' </summary>
        TiffNone = &H800

        ''' <summary>
        ''' Save using CCITT Group 3 fax encoding
        ''' </summary>
        TiffCcittFax3 = &H1000

        ''' <summary>
        ''' Save using CCITT Group 4 fax encoding
        ''' </summary>
        TiffCcittFax4 = &H2000

        ''' <summary>
        ''' Save using LZW compression
        ''' </summary>
        TiffLzw = &H4000

        ''' <summary>
        ''' Save using JPEG compression
        ''' </summary>
        TiffJpeg = &H8000


        ''' <summary>
        ''' Save as usual
        ''' </summary>
        IcoDefault = 0

        ''' <summary>
        ''' If the bitmap has a threshold of 128, it is interpreted as opaque
        ''' </summary>
        IcoMakeAlpha = 1
    End Enum

End Namespace
