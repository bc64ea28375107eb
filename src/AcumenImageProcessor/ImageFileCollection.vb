Namespace AcumenImageProcessor

    ''' <summary>
    ''' The listed image files; a bindable list, as it is the image file grid's data source.
    ''' </summary>
    Friend Class ImageFileCollection
        Inherits System.ComponentModel.BindingList(Of ImageFile)
    End Class

End Namespace
