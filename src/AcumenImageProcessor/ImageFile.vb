Namespace AcumenImageProcessor

    ''' <summary>
    ''' One listed image file. Its public properties are the columns of the image file grid; Exists
    ''' is a function so that it is not one.
    ''' </summary>
    Friend Class ImageFile

        Private _fullPath As String
        Private _size As Long

        ''' <summary>
        ''' Throws IO.FileNotFoundException when the file is absent.
        ''' </summary>
        Public Sub New(ByVal fileName As String)
            If IO.File.Exists(fileName) = False Then Throw New IO.FileNotFoundException("Image file not found", fileName)
            _fullPath = fileName
            _size = New IO.FileInfo(fileName).Length
        End Sub

        ''' <summary>
        ''' The file name with its extension.
        ''' </summary>
        Public ReadOnly Property Name() As String
            Get
                Return IO.Path.GetFileName(_fullPath)
            End Get
        End Property

        ''' <summary>
        ''' The folder of the file, without a trailing separator.
        ''' </summary>
        Public ReadOnly Property Folder() As String
            Get
                Return IO.Path.GetDirectoryName(_fullPath)
            End Get
        End Property

        ''' <summary>
        ''' The size when listed, in whole kilobytes rounded up.
        ''' </summary>
        Public ReadOnly Property SizeInKiloBytes() As Long
            Get
                Return Convert.ToInt64(Math.Ceiling(_size / 1024))
            End Get
        End Property

        ''' <summary>
        ''' The description of the file's format, or "" for an unknown extension.
        ''' </summary>
        Public ReadOnly Property FormatDescription() As String
            Get
                If Format Is Nothing = True Then Return ""
                Return Format.Description
            End Get
        End Property

        ''' <summary>
        ''' The path the file was listed with.
        ''' </summary>
        Public ReadOnly Property FullPath() As String
            Get
                Return _fullPath
            End Get
        End Property

        ''' <summary>
        ''' The extension, lower case with a leading dot.
        ''' </summary>
        Public ReadOnly Property Extension() As String
            Get
                Return IO.Path.GetExtension(_fullPath).ToLowerInvariant()
            End Get
        End Property

        ''' <summary>
        ''' The supported format of the extension, or Nothing for an unknown extension.
        ''' </summary>
        Public ReadOnly Property Format() As ImageFormat
            Get
                Return ImageProcessor.SupportedImageFormats.GetImageFormatFromExtension(Extension)
            End Get
        End Property

        ''' <summary>
        ''' The size in bytes when listed.
        ''' </summary>
        Public ReadOnly Property Size() As Long
            Get
                Return _size
            End Get
        End Property

        ''' <summary>
        ''' Checks now whether the file is still there.
        ''' </summary>
        Public Function Exists() As Boolean
            Return IO.File.Exists(_fullPath)
        End Function

    End Class

End Namespace
