' Holds the image-overlay settings of a profile as a plain serializable set of values: the
' positioning method, a preset position, X/Y coordinates with offsets, the transparency mode and
' colour, and the overlay file name. Every property passes straight through to its backing field
' with no validation, so any range or existence checks must happen in the code that fills or reads
' the profile. The constructor sets defaults for the enum and colour fields only; numeric fields
' start at zero and the file name at Nothing.
Imports DalvoRix.AcumenImageProcessor.ImageProcessor
Imports System.Drawing

Namespace ProfileSettings
  ''' <summary>
  ''' Marked serializable so whole profiles can be persisted; formatter serialization stores the
  ''' private fields by name, so renaming, removing or retyping a field can stop previously saved
  ''' profiles from loading.
  ''' </summary>
  <Serializable()>
  Class ImageOverlayProfile

#Region " Declarations "
    Private _imageOverlayPositioning As ImageOverlayOptionsControl.ImageOverlayPositioningMethod
    Private _imageOverlayTransparency As ImageOverlayTransparency
    Private _imageOverlayPosition As Position
    Private _imageOverlayTransparencyColor As Color
    ''' <summary>
    ''' Coordinates and offsets are not set in the constructor, so a new profile starts at 0,0 with
    ''' no offset.
    ''' </summary>
    Private _imageOverlayPositionX As Int32
    Private _imageOverlayPositionY As Int32
    Private _imageOverlayPositionOffsetX As Int32
    Private _imageOverlayPositionOffsetY As Int32
    ''' <summary>
    ''' Left unset by the constructor, so it is Nothing until assigned and readers must allow for
    ''' that.
    ''' </summary>
    Private _imageOverlayFileName As String
#End Region

#Region " Constructor "

    Public Sub New()
      'Set default values
      _imageOverlayPositioning = ImageOverlayOptionsControl.ImageOverlayPositioningMethod.XAndYCoordinates
      _imageOverlayTransparency = ImageOverlayTransparency.ExistingImageTransparency
      _imageOverlayPosition = Position.TopLeft
      _imageOverlayTransparencyColor = Color.White
    End Sub

#End Region

#Region " Public Properties "

    Public Property ImageOverlayPositioning() As ImageOverlayOptionsControl.ImageOverlayPositioningMethod
      Get
        Return _imageOverlayPositioning
      End Get
      Set(ByVal value As ImageOverlayOptionsControl.ImageOverlayPositioningMethod)
        _imageOverlayPositioning = value
      End Set
    End Property

    Public Property ImageOverlayTransparency() As ImageOverlayTransparency
      Get
        Return _imageOverlayTransparency
      End Get
      Set(ByVal value As ImageOverlayTransparency)
        _imageOverlayTransparency = value
      End Set
    End Property

    Public Property ImageOverlayPosition() As Position
      Get
        Return _imageOverlayPosition
      End Get
      Set(ByVal value As Position)
        _imageOverlayPosition = value
      End Set
    End Property

    Public Property ImageOverlayTransparencyColor() As Color
      Get
        Return _imageOverlayTransparencyColor
      End Get
      Set(ByVal value As Color)
        _imageOverlayTransparencyColor = value
      End Set
    End Property

    Public Property ImageOverlayPositionX() As Int32
      Get
        Return _imageOverlayPositionX
      End Get
      Set(ByVal value As Int32)
        _imageOverlayPositionX = value
      End Set
    End Property

    Public Property ImageOverlayPositionY() As Int32
      Get
        Return _imageOverlayPositionY
      End Get
      Set(ByVal value As Int32)
        _imageOverlayPositionY = value
      End Set
    End Property

    Public Property ImageOverlayPositionOffsetX() As Int32
      Get
        Return _imageOverlayPositionOffsetX
      End Get
      Set(ByVal value As Int32)
        _imageOverlayPositionOffsetX = value
      End Set
    End Property

    Public Property ImageOverlayPositionOffsetY() As Int32
      Get
        Return _imageOverlayPositionOffsetY
      End Get
      Set(ByVal value As Int32)
        _imageOverlayPositionOffsetY = value
      End Set
    End Property

    Public Property ImageOverlayFileName() As String
      Get
        Return _imageOverlayFileName
      End Get
      Set(ByVal value As String)
        _imageOverlayFileName = value
      End Set
    End Property

#End Region

  End Class

End Namespace
