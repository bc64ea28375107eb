Namespace AcumenImageProcessor

    ''' <summary>
    ''' One image file type: its description, its extensions (lower case with a leading dot, such as
    ''' ".jpg") and whether GDI+ or FreeImage can load and save it. Sorted by Description.
    ''' </summary>
    Friend Class ImageFormat
        Implements IComparable(Of ImageFormat)

        Private _description As String
        Private _validExtensions() As String
        Private _nativelyCanLoad As Boolean
        Private _nativelyCanSave As Boolean
        Private _freeImageCanLoad As Boolean
        Private _freeImageCanSave As Boolean
        Private _format As ImageProcessor.SupportedImageFileFormat

        ''' <summary>
        ''' Extensions may be given as "jpg" or ".JPG"; they are stored as ".jpg".
        ''' </summary>
        Public Sub New(ByVal description As String, ByVal validExtensions As String(), ByVal nativelyCanLoad As Boolean, ByVal nativelyCanSave As Boolean, ByVal freeImageCanLoad As Boolean, ByVal freeImageCanSave As Boolean, ByVal format As ImageProcessor.SupportedImageFileFormat)
            _description = description
            _validExtensions = Array.ConvertAll(validExtensions, Function(extension As String) "." & extension.TrimStart("."c).ToLowerInvariant())
            _nativelyCanLoad = nativelyCanLoad
            _nativelyCanSave = nativelyCanSave
            _freeImageCanLoad = freeImageCanLoad
            _freeImageCanSave = freeImageCanSave
            _format = format
        End Sub

        ''' <summary>
        ''' The name shown in file dialogs and the save type list.
        ''' </summary>
        Public ReadOnly Property Description() As String
            Get
                Return _description
            End Get
        End Property

        ''' <summary>
        ''' The extensions, lower case with a leading dot.
        ''' </summary>
        Public ReadOnly Property ValidExtensions() As String()
            Get
                Return _validExtensions
            End Get
        End Property

        ''' <summary>
        ''' True when GDI+ or FreeImage can load the type, whether or not FreeImage is in use.
        ''' </summary>
        Public ReadOnly Property CanLoad() As Boolean
            Get
                Return _nativelyCanLoad = True Or _freeImageCanLoad = True
            End Get
        End Property

        ''' <summary>
        ''' True when GDI+ or FreeImage can save the type, whether or not FreeImage is in use.
        ''' </summary>
        Public ReadOnly Property CanSave() As Boolean
            Get
                Return _nativelyCanSave = True Or _freeImageCanSave = True
            End Get
        End Property

        ''' <summary>
        ''' True when GDI+ can load the type.
        ''' </summary>
        Public ReadOnly Property NativelyCanLoad() As Boolean
            Get
                Return _nativelyCanLoad
            End Get
        End Property

        ''' <summary>
        ''' True when GDI+ can save the type.
        ''' </summary>
        Public ReadOnly Property NativelyCanSave() As Boolean
            Get
                Return _nativelyCanSave
            End Get
        End Property

        ''' <summary>
        ''' True when FreeImage can load the type.
        ''' </summary>
        Public ReadOnly Property FreeImageCanLoad() As Boolean
            Get
                Return _freeImageCanLoad
            End Get
        End Property

        ''' <summary>
        ''' True when FreeImage can save the type.
        ''' </summary>
        Public ReadOnly Property FreeImageCanSave() As Boolean
            Get
                Return _freeImageCanSave
            End Get
        End Property

        ''' <summary>
        ''' The processor's own id of the type.
        ''' </summary>
        Public ReadOnly Property Format() As ImageProcessor.SupportedImageFileFormat
            Get
                Return _format
            End Get
        End Property

        ''' <summary>
        ''' Orders by Description (ordinal), which fixes the flat index of the save type list.
        ''' </summary>
        Public Function CompareTo(ByVal other As ImageFormat) As Integer Implements IComparable(Of ImageFormat).CompareTo
            Return String.CompareOrdinal(_description, other.Description)
        End Function

    End Class

End Namespace
