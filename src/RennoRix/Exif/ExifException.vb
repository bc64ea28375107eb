Namespace RennoRix.Exif

    '''<summary>
    ''' Represent errors that occur during exif operations
    '''</summary>
    <Serializable()> _
    Public Class ExifException : Inherits Exception
        '''<summary>
        ''' Create default exif exception
        '''</summary>
        Public Sub New()
        End Sub

        '''<summary>
        ''' Create exif exception with error message
        '''</summary>
        '''<param name="message"></param>
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        ''' <summary>
        ''' Keeps the underlying failure as InnerException so callers can see what caused the exif
        ''' error.
        ''' </summary>
        Public Sub New(ByVal message As String, ByVal innerException As Exception)
            MyBase.New(message, innerException)
        End Sub

        '''<summary>Create exif exception</summary>
        '''<param name="info"></param>
        '''<param name="context"></param>
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            ' Rebuilds the exception during deserialization; the Serializable attribute needs this
            ' constructor.
            MyBase.New(info, context)
        End Sub
    End Class
End Namespace
