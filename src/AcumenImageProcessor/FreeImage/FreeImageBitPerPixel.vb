' Names image bit depths; each member's value equals its bits per pixel, so an Integer cast yields
' the depth.
Namespace AcumenImageProcessor.FreeImage
    
    ''' <summary>
    ''' Summary description for FreeImageBitPerPixel.
    ''' </summary>
    Friend Enum FreeImageBitPerPixel
        BitPerPixel1 = 1
        BitPerPixel4 = 4
        BitPerPixel8 = 8
        BitPerPixel16 = 16
        BitPerPixel24 = 24
        BitPerPixel32 = 32
    End Enum

End Namespace
