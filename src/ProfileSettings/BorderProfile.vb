Namespace ProfileSettings
''' <summary>
''' Serializable because Profile.SaveProfile writes the whole profile graph with a BinaryFormatter,
''' which stores every field, private ones included, and LoadProfile rebuilds them from the file.
''' </summary>
<Serializable()> Friend Class BorderProfile
    ''' <summary>
    ''' The four widths start at zero, and the setters store any value unchanged, negative ones
    ''' included.
    ''' </summary>
    Private _borderTop As Integer
    Private _borderBottom As Integer
    Private _borderRight As Integer
    Private _borderLeft As Integer
    ''' <summary>
    ''' Created up front so a new profile never holds Nothing here, though the setter still accepts
    ''' Nothing.
    ''' </summary>
    Private _borderFill As New AcumenImageProcessor.Fill

    Public Property BorderTop() As Integer
        Get
            Return _borderTop
        End Get
        Set(ByVal value As Integer)
            _borderTop = value
        End Set
    End Property

    Public Property BorderBottom() As Integer
        Get
            Return _borderBottom
        End Get
        Set(ByVal value As Integer)
            _borderBottom = value
        End Set
    End Property

    Public Property BorderRight() As Integer
        Get
            Return _borderRight
        End Get
        Set(ByVal value As Integer)
            _borderRight = value
        End Set
    End Property

    Public Property BorderLeft() As Integer
        Get
            Return _borderLeft
        End Get
        Set(ByVal value As Integer)
            _borderLeft = value
        End Set
    End Property

    Public Property BorderFill() As AcumenImageProcessor.Fill
        Get
            Return _borderFill
        End Get
        Set(ByVal value As AcumenImageProcessor.Fill)
            _borderFill = value
        End Set
    End Property
End Class
End Namespace
