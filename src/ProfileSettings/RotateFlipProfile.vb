Namespace ProfileSettings
''' <summary>
''' Rotation and flip are held as separate enum fields, so either can be changed without touching
''' the other.
''' </summary>
<Serializable()> Friend Class RotateFlipProfile
    ''' <summary>
    ''' Both start at the None member of their enum, which a new profile carries until a setter
    ''' changes it.
    ''' </summary>
    Private _rotateMethod As AcumenImageProcessor.ImageProcessor.Rotation = AcumenImageProcessor.ImageProcessor.Rotation.None
    Private _flipMethod As AcumenImageProcessor.ImageProcessor.Flip = AcumenImageProcessor.ImageProcessor.Flip.None

    Public Property RotateMethod() As AcumenImageProcessor.ImageProcessor.Rotation
        Get
            Return _rotateMethod
        End Get
        Set(ByVal value As AcumenImageProcessor.ImageProcessor.Rotation)
            _rotateMethod = value
        End Set
    End Property

    Public Property FlipMethod() As AcumenImageProcessor.ImageProcessor.Flip
        Get
            Return _flipMethod
        End Get
        Set(ByVal value As AcumenImageProcessor.ImageProcessor.Flip)
            _flipMethod = value
        End Set
    End Property
End Class
End Namespace
