Namespace AcumenImageProcessor.FreeImage

    ''' <summary>
    ''' FreeImage's FREE_IMAGE_FORMAT ids of the types this program hands to FreeImage; the values are
    ''' passed to the library as they are.
    ''' </summary>
    Friend Enum FreeImageFileFormat
        Unknown = -1
        Bmp = 0
        Ico = 1
        Pbm = 7
        PbmRaw = 8
        Pgm = 11
        PgmRaw = 12
        Ppm = 14
        PpmRaw = 15
        Targa = 17
        Tiff = 18
        Wbmp = 19
        Xpm = 23
        Hdr = 26
    End Enum

End Namespace
