Imports System.ComponentModel.Design
Imports System.Drawing.Design
Imports System.Runtime.Serialization
Namespace ProfileSettings
<Serializable()> Friend Class TextProfile
    Private _textFontFill As New AcumenImageProcessor.Fill
    Private _textFontSetting As New AcumenImageProcessor.Font
    Private _textPositioning As TextOptionsControl.TextPositioningMethod = _
         TextOptionsControl.TextPositioningMethod.XAndYCoordinates
    Private _textOrientation As AcumenImageProcessor.ImageProcessor.Orientation = AcumenImageProcessor.ImageProcessor.Orientation.Horizontal
    Private _textPosition As AcumenImageProcessor.ImageProcessor.Position = AcumenImageProcessor.ImageProcessor.Position.TopLeft
    Private _textText As String = ""
    Private _textPositionX As Integer
    Private _textPositionY As Integer
    Private _textPositionOffsetX As Integer
    Private _textPositionOffsetY As Integer

    <OptionalField()> Private _textOrientationFreeAngle As Integer = 0
    <OptionalField()> Private _textAlignment As AcumenImageProcessor.ImageProcessor.Alignment = AcumenImageProcessor.ImageProcessor.Alignment.Left
    <OptionalField()> Private _textFontTransparencyPercentage As Integer = 0

    ''' <summary>
    ''' Gets or sets the font fill used by this text profile.
    ''' </summary>
    Public Property TextFontFill() As AcumenImageProcessor.Fill
        Get
            Return _textFontFill
        End Get
        Set(ByVal value As AcumenImageProcessor.Fill)
            _textFontFill = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the font settings used in this text profile.
    ''' </summary>
    Public Property TextFontSetting() As AcumenImageProcessor.Font
        Get
            Return _textFontSetting
        End Get
        Set(ByVal value As AcumenImageProcessor.Font)
            _textFontSetting = value
        End Set
    End Property

    Public Property TextPositioning() As TextOptionsControl.TextPositioningMethod
        Get
            Return _textPositioning
        End Get
        Set(ByVal value As TextOptionsControl.TextPositioningMethod)
            _textPositioning = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the orientation of the text to process.
    ''' </summary>
    Public Property TextOrientation() As AcumenImageProcessor.ImageProcessor.Orientation
        Get
            Return _textOrientation
        End Get
        Set(ByVal value As AcumenImageProcessor.ImageProcessor.Orientation)
            _textOrientation = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the Position indicating where to draw the text on the image.
    ''' </summary>
    Public Property TextPosition() As AcumenImageProcessor.ImageProcessor.Position
        Get
            Return _textPosition
        End Get
        Set(ByVal value As AcumenImageProcessor.ImageProcessor.Position)
            _textPosition = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the text string to add to the image.
    ''' </summary>
    Public Property TextText() As String
        Get
            Return _textText
        End Get
        Set(ByVal value As String)
            _textText = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the x-axis to draw text at.
    ''' </summary>
    Public Property TextPositionX() As Integer
        Get
            Return _textPositionX
        End Get
        Set(ByVal value As Integer)
            _textPositionX = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the y-axis to draw text at.
    ''' </summary>
    Public Property TextPositionY() As Integer
        Get
            Return _textPositionY
        End Get
        Set(ByVal value As Integer)
            _textPositionY = value
        End Set
    End Property
    ''' <summary>
    ''' Gets or sets the X offset of the text if position is set to a pre-defined value.
    ''' </summary>
    Public Property TextPositionOffsetX() As Integer
        Get
            Return _textPositionOffsetX
        End Get
        Set(ByVal value As Integer)
            _textPositionOffsetX = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the Y offset of the text if position is set to a pre-defined value.
    ''' </summary>
    Public Property TextPositionOffsetY() As Integer
        Get
            Return _textPositionOffsetY
        End Get
        Set(ByVal value As Integer)
            _textPositionOffsetY = value
        End Set
    End Property


    ''' <summary>
    ''' Gets or sets the alignment of the text.
    ''' </summary>
    Public Property TextAlignment() As AcumenImageProcessor.ImageProcessor.Alignment
        Get
            Return _textAlignment
        End Get
        Set(ByVal value As AcumenImageProcessor.ImageProcessor.Alignment)
            _textAlignment = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the free angle for the text (if the orientation is set to Free).
    ''' </summary>
    Public Property TextOrientationFreeAngle() As Integer
        Get
            Return _textOrientationFreeAngle
        End Get
        Set(ByVal value As Integer)
            _textOrientationFreeAngle = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the transparency percentage of the text fill (0=opaque, 100=completely transparent)
    ''' </summary>
    Public Property TextFontTransparencyPercentage() As Integer
        Get
            Return _textFontTransparencyPercentage
        End Get
        Set(ByVal value As Integer)
            _textFontTransparencyPercentage = value
        End Set
    End Property
End Class
End Namespace
