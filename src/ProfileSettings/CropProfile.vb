Namespace ProfileSettings
''' <summary>
''' Saved and loaded as part of Profile; the setters do no range checks, so nothing in this class
''' keeps the rectangle inside an image.
''' </summary>
<Serializable()> Friend Class CropProfile
    ''' <summary>
    ''' The origin defaults to zero, zero.
    ''' </summary>
    Private _cropXCoordinate As Integer
    Private _cropYCoordinate As Integer
    ''' <summary>
    ''' A new profile describes a 100 by 100 area at that origin until height and width are set.
    ''' </summary>
    Private _cropHeight As Integer = 100
    Private _cropWidth As Integer = 100

    Public Property CropXCoordinate() As Integer
        Get
            Return _cropXCoordinate
        End Get
        Set(ByVal value As Integer)
            _cropXCoordinate = value
        End Set
    End Property

    Public Property CropYCoordinate() As Integer
        Get
            Return _cropYCoordinate
        End Get
        Set(ByVal value As Integer)
            _cropYCoordinate = value
        End Set
    End Property

    Public Property CropHeight() As Integer
        Get
            Return _cropHeight
        End Get
        Set(ByVal value As Integer)
            _cropHeight = value
        End Set
    End Property

    Public Property CropWidth() As Integer
        Get
            Return _cropWidth
        End Get
        Set(ByVal value As Integer)
            _cropWidth = value
        End Set
    End Property
End Class
End Namespace
