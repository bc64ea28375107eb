''' <summary>
''' Event data holding one ImageFile; the property passes straight through to the field, which stays
''' Nothing until set.
''' </summary>
Friend Class ImageFilesControlEventArgs
    Inherits EventArgs
    Private _theImageFile As AcumenImageProcessor.ImageFile
    Public Property TheImageFile() As AcumenImageProcessor.ImageFile
        Get
            Return _theImageFile
        End Get
        Set(ByVal value As AcumenImageProcessor.ImageFile)
            _theImageFile = value
        End Set
    End Property
End Class
