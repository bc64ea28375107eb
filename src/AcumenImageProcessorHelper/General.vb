Namespace Global.AcumenImageProcessorHelper

    ''' <summary>
    ''' General helpers of the image processor helper library; Helper.vb imports it, and nothing in
    ''' it is used yet.
    ''' </summary>
    Public Module General
    End Module

End Namespace
