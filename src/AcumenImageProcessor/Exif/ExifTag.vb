Imports System.Collections.ObjectModel

Namespace AcumenImageProcessor.Exif

    ''' <summary>
    ''' A known EXIF or TIFF tag: its id (the PropertyItem.Id) and its field name, such as
    ''' DateTimeOriginal, which text placeholders use.
    ''' </summary>
    Friend Class ExifTag

        Private _id As Integer
        Private _fieldName As String

        Public Sub New(ByVal id As Integer, ByVal fieldName As String)
            _id = id
            _fieldName = fieldName
        End Sub

        ''' <summary>
        ''' The tag id.
        ''' </summary>
        Public ReadOnly Property Id() As Integer
            Get
                Return _id
            End Get
        End Property

        ''' <summary>
        ''' The tag's field name.
        ''' </summary>
        Public ReadOnly Property FieldName() As String
            Get
                Return _fieldName
            End Get
        End Property

    End Class

    ''' <summary>
    ''' A list of tags that can be searched by field name.
    ''' </summary>
    Friend Class ExifTagCollection
        Inherits Collection(Of ExifTag)

        ''' <summary>
        ''' Returns the tag with the field name, in any letter case, or Nothing.
        ''' </summary>
        Public Function GetExifTagByTagFieldName(ByVal fieldName As String) As ExifTag
            For Each tag As ExifTag In Me
                If String.Equals(tag.FieldName, fieldName, StringComparison.OrdinalIgnoreCase) = True Then Return tag
            Next
            Return Nothing
        End Function

    End Class

End Namespace
