Namespace ProfileSettings
''' <summary>
''' Groups one settings object per processing step; each field starts as a new instance, so a fresh
''' Profile has defaults for every step and holds no Nothing member until a setter stores one.
''' </summary>
<Serializable()> Friend Class Profile
    Private _processing As New ProcessingProfile
    Private _resizing As New ResizingProfile
    Private _rotateFlip As New RotateFlipProfile
    Private _border As New BorderProfile
    Private _crop As New CropProfile
    Private _text As New TextProfile
    Private _imageOverlay As New ImageOverlayProfile
    Private _save As New SaveProfile

    Public Property Processing() As ProcessingProfile
        Get
            Return _processing
        End Get
        Set(ByVal value As ProcessingProfile)
            _processing = value
        End Set
    End Property

    Public Property Resizing() As ResizingProfile
        Get
            Return _resizing
        End Get
        Set(ByVal value As ResizingProfile)
            _resizing = value
        End Set
    End Property
    Public Property RotateFlip() As RotateFlipProfile
        Get
            Return _rotateFlip
        End Get
        Set(ByVal value As RotateFlipProfile)
            _rotateFlip = value
        End Set
    End Property
    Public Property Border() As BorderProfile
        Get
            Return _border
        End Get
        Set(ByVal value As BorderProfile)
            _border = value
        End Set
    End Property
    Public Property Crop() As CropProfile
        Get
            Return _crop
        End Get
        Set(ByVal value As CropProfile)
            _crop = value
        End Set
    End Property
    Public Property Text() As TextProfile
        Get
            Return _text
        End Get
        Set(ByVal value As TextProfile)
            _text = value
        End Set
    End Property
    Public Property ImageOverlay() As ImageOverlayProfile
        Get
            Return _imageOverlay
        End Get
        Set(ByVal value As ImageOverlayProfile)
            _imageOverlay = value
        End Set
    End Property
    Public Property Save() As SaveProfile
        Get
            Return _save
        End Get
        Set(ByVal value As SaveProfile)
            _save = value
        End Set
    End Property

    ''' <summary>
    ''' Returns True only when the file opened and the whole object graph was serialized; IO or
    ''' access-right failures while opening, and SerializationException while writing, both give
    ''' False, while any other exception propagates to the caller.
    ''' </summary>
    Public Shared Function SaveProfile _
        (ByVal fileName As String, _
         ByVal usingIsolatedStorage As Boolean, _
         ByVal settings As Profile) As Boolean
        '
        ' this function will serialize the given object and try
        ' to save it to a file using either regular local file
        ' calls or isolated storage.
        '
        Dim currentCulture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        ' Writing runs under the invariant culture so that any culture-sensitive formatting done
        ' while serializing does not vary with the user's locale; the saved culture is put back
        ' before each Return.
        System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.InvariantCulture


        Dim formatter As System.Runtime.Serialization.IFormatter
        Dim stream As System.IO.Stream
        Try
            If (usingIsolatedStorage) Then
                ' open an isolated storage area
                Dim isoStore As System.IO.IsolatedStorage.IsolatedStorageFile = _
                  System.IO.IsolatedStorage.IsolatedStorageFile.GetUserStoreForAssembly()
                ' The isolated store is scoped to the current user and this assembly, so the same
                ' fileName here names a different file than the plain FileStream path would.
                stream = New System.IO.IsolatedStorage.IsolatedStorageFileStream(fileName, _
                  System.IO.FileMode.Create, _
                  System.IO.FileAccess.Write, _
                  isoStore)
            Else
                ' FileMode.Create overwrites an existing file, so its old contents are gone before
                ' serialization starts, even if serialization later fails.
                stream = New System.IO.FileStream(fileName, System.IO.FileMode.Create, System.IO.FileAccess.Write)
            End If
        Catch ex As Exception When TypeOf ex Is System.IO.IOException OrElse TypeOf ex Is UnauthorizedAccessException
            System.Threading.Thread.CurrentThread.CurrentCulture = currentCulture

            Return False
        End Try

        ' serialize to a file
        formatter = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
        ' Stays False unless Serialize returns normally.
        Dim retval As Boolean = False
        Try
            formatter.Serialize(stream, settings)
            retval = True
        Catch ex As System.Runtime.Serialization.SerializationException
            ' do nothing
        Finally
            ' Flushed and closed in Finally so the handle is released on success and on failure
            ' alike.
            stream.Flush()
            stream.Close()
        End Try

        System.Threading.Thread.CurrentThread.CurrentCulture = currentCulture

        Return retval
    End Function

    ''' <summary>
    ''' Gives Nothing when the file cannot be opened (a missing file raises FileNotFoundException,
    ''' which is an IOException), when the stream fails to deserialize or names a type the binder
    ''' refuses, or when it holds something other than a Profile; callers must check for Nothing.
    ''' </summary>
    Public Shared Function LoadProfile _
             (ByVal fileName As String, _
              ByVal usingIsolatedStorage As Boolean) As Profile
        '
        ' this function uses standard serialization functions
        ' found in the System.Runtime.Serialization assembly 
        ' to deserialize an object of type Profile
        '
        '
        Dim currentCulture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        ' Reading uses the invariant culture just as writing does, and the caller's culture is
        ' restored before each Return.
        System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.InvariantCulture

        Dim settings As Profile = Nothing
        Dim formatter As System.Runtime.Serialization.IFormatter
        Dim stream As System.IO.Stream
        Try
            If (usingIsolatedStorage) Then
                ' open an isolated storage area
                Dim isoStore As System.IO.IsolatedStorage.IsolatedStorageFile = _
                  System.IO.IsolatedStorage.IsolatedStorageFile.GetUserStoreForAssembly()
                stream = New System.IO.IsolatedStorage.IsolatedStorageFileStream(fileName, _
                  System.IO.FileMode.Open, _
                  System.IO.FileAccess.Read, _
                  isoStore)
            Else
                ' FileMode.Open requires an existing file and never creates one.
                stream = New System.IO.FileStream(fileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            End If
        Catch ex As Exception When TypeOf ex Is System.IO.IOException OrElse TypeOf ex Is UnauthorizedAccessException
            System.Threading.Thread.CurrentThread.CurrentCulture = currentCulture
            Return Nothing
        End Try

        formatter = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
        ' Every type named in the stream is checked by the binder before it is created.
        formatter.Binder = New ProfileBinder
        settings = Nothing
        Try
            ' A file that holds another type gives Nothing, as a failed read does.
            settings = TryCast(formatter.Deserialize(stream), Profile)
        Catch ex As System.Runtime.Serialization.SerializationException
            ' do nothing
        Finally
            stream.Flush()
            stream.Close()
        End Try

        System.Threading.Thread.CurrentThread.CurrentCulture = currentCulture

        Return settings
    End Function

    ' Only this program's own types, and the framework types that a profile holds, may be read back.
    Private NotInheritable Class ProfileBinder
        Inherits System.Runtime.Serialization.SerializationBinder

        ''' <summary>
        ''' Called by the formatter for each type named in the stream. Example: a typeName of
        ''' System.String equals GetType(String).FullName and returns at once; the name of a class
        ''' in this assembly misses the list and is found by Assembly.GetType; any other name
        ''' throws.
        ''' </summary>
        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            ' Compared by FullName, so a name must match exactly, namespace included; any
            ' framework type not listed here falls through to the assembly lookup below, which
            ' does not find it.
            Dim allowedTypes() As Type = {GetType(String), GetType(System.Collections.ArrayList), GetType(Color), GetType(Drawing2D.HatchStyle)}
            For Each allowedType As Type In allowedTypes
                If allowedType.FullName = typeName Then
                    Return allowedType
                End If
            Next
            ' As in the configuration's binder, the assembly name in the stream is not checked.
            Dim ownType As Type = GetType(Profile).Assembly.GetType(typeName)
            ' Assembly.GetType given only a name returns Nothing rather than throwing for an
            ' unknown type; the SerializationException thrown here is caught by LoadProfile and
            ' turned into a Nothing result.
            If ownType Is Nothing Then Throw New System.Runtime.Serialization.SerializationException("Unexpected type in profile: " & typeName)
            Return ownType
        End Function
    End Class
End Class
End Namespace
