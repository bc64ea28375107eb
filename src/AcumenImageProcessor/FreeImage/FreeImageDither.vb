Namespace AcumenImageProcessor.FreeImage
    
    ''' <summary>
    ''' Summary description for FreeImageDither.
    ''' </summary>
    Friend Enum FreeImageDither
        ''' <summary>
        ''' Values are implicit, Fs = 0 through Cluster16x16 = 5; reordering changes them.
        ''' </summary>
        Fs
        Bayer4x4
        Bayer8x8
        Cluster6x6
        Cluster8x8
        Cluster16x16
    End Enum

End Namespace
