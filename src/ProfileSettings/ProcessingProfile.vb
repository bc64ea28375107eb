Namespace ProfileSettings
<Serializable()> Friend Class ProcessingProfile
    ''' <summary>
    ''' Made once and exposed read-only, so callers change the option set in place rather than
    ''' replacing the collection.
    ''' </summary>
    Private _processingOptions As New ProcessingOptionCollection

    Public ReadOnly Property ProcessingOptions() As ProcessingOptionCollection
        Get
            Return _processingOptions
        End Get
    End Property

End Class
End Namespace
