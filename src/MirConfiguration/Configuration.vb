' Holds the user's settings (a language tool key, the main window state and the last folder images
' were added from) and saves or loads them with BinaryFormatter. The data goes either to the
' per-user, per-assembly isolated store or to an ordinary file. SaveConfiguration and
' LoadConfiguration both switch the thread to the invariant culture while they work and restore
' the previous culture before they return. Loading passes every type name through
' ConfigurationBinder. It returns a fresh default Configuration when the file cannot be opened,
' and Nothing when the data cannot be deserialized.
Namespace MirConfiguration

    <Serializable()> _
    Friend Class Configuration
        ''' <summary>
        ''' This default applies to a new Configuration, which is also what LoadConfiguration
        ''' returns when opening the file fails.
        ''' </summary>
        Private _selectedLanguageToolKey As String = "uiLanguageEnglishTool"

        ''' <summary>
        ''' OptionalField lets data saved without this field still deserialize. Field initializers
        ''' do not run during deserialization, so a missing value stays at its type default, which
        ''' is Normal (0) here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()> _
        Private _applicationMainWindowState As System.Windows.Forms.FormWindowState = Windows.Forms.FormWindowState.Normal

        ''' <summary>
        ''' If this field is missing from older saved data, it comes back as Nothing rather than "".
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()> _
        Private _lastPathAddedImagesFrom As String = ""

        Public Property SelectedLanguageToolKey() As String
            Get
                Return _selectedLanguageToolKey
            End Get
            Set(ByVal value As String)
                _selectedLanguageToolKey = value
            End Set
        End Property

        Public Property ApplicationMainWindowState() As System.Windows.Forms.FormWindowState
            Get
                Return _applicationMainWindowState
            End Get
            Set(ByVal value As System.Windows.Forms.FormWindowState)
                _applicationMainWindowState = value
            End Set
        End Property

        Public Property LastPathAddedImagesFrom() As String
            Get
                Return _lastPathAddedImagesFrom
            End Get
            Set(ByVal value As String)
                _lastPathAddedImagesFrom = value
            End Set
        End Property

        Public Shared Function SaveConfiguration(ByVal fileName As String, ByVal usingIsolatedStorage As Boolean, ByVal settings As Configuration) As Boolean
            Dim currentCulture As Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
            ' The invariant culture is set here, and the saved culture is put back before each
            ' return in this method.
            Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture


            Dim outputStream As IO.Stream

            Try
                If usingIsolatedStorage Then
                    ' With isolated storage, fileName names an entry inside the current user's
                    ' store for this assembly, not a path on disk.
                    Dim isoStorage As IO.IsolatedStorage.IsolatedStorageFile = IO.IsolatedStorage.IsolatedStorageFile.GetUserStoreForAssembly()
                    ' FileMode.Create replaces any existing entry, so the earlier contents are
                    ' gone as soon as this succeeds.
                    outputStream = New IO.IsolatedStorage.IsolatedStorageFileStream(fileName, IO.FileMode.Create, IO.FileAccess.Write, isoStorage)
                Else
                    outputStream = New IO.FileStream(fileName, IO.FileMode.Create, IO.FileAccess.Write)
                End If
            Catch ex As IO.IOException
                Threading.Thread.CurrentThread.CurrentCulture = currentCulture
                Return False
            End Try

            Dim formatter As System.Runtime.Serialization.IFormatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter
            Dim success As Boolean = False
            Try
                formatter.Serialize(outputStream, settings)
                success = True
            Catch ex As System.Runtime.Serialization.SerializationException
            Finally
                outputStream.Flush()
                outputStream.Close()
            End Try

            Threading.Thread.CurrentThread.CurrentCulture = currentCulture
            Return success
        End Function

        Public Shared Function LoadConfiguration(ByVal fileName As String, ByVal usingIsolatedStorage As Boolean) As Configuration
            Dim currentCulture As Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
            Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture


            Dim inputStream As IO.Stream

            Try
                If usingIsolatedStorage Then
                    Dim isoStorage As IO.IsolatedStorage.IsolatedStorageFile = IO.IsolatedStorage.IsolatedStorageFile.GetUserStoreForAssembly()
                    inputStream = New IO.IsolatedStorage.IsolatedStorageFileStream(fileName, IO.FileMode.Open, IO.FileAccess.Read, isoStorage)
                Else
                    inputStream = New IO.FileStream(fileName, IO.FileMode.Open, IO.FileAccess.Read)
                End If
            Catch ex As IO.IOException
                Threading.Thread.CurrentThread.CurrentCulture = currentCulture
                Return New Configuration
            End Try

            Dim formatter As System.Runtime.Serialization.IFormatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter
            ' Assigning the binder before Deserialize means every type name in the stream is
            ' checked against the allowed list first.
            formatter.Binder = New ConfigurationBinder
            Dim settings As Configuration = Nothing
            Try
                settings = CType(formatter.Deserialize(inputStream), Configuration)
            Catch ex As System.Runtime.Serialization.SerializationException
            Finally
                inputStream.Flush()
                inputStream.Close()
            End Try

            Threading.Thread.CurrentThread.CurrentCulture = currentCulture
            Return settings
        End Function

        ' Only the types that a saved configuration holds may be read back.
        Private NotInheritable Class ConfigurationBinder
            Inherits System.Runtime.Serialization.SerializationBinder

            Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
                ' Types are matched only by full name, and assemblyName is not consulted. For
                ' example, "System.String" binds to String, and any other name throws.
                Dim allowedTypes() As Type = {GetType(Configuration), GetType(System.Windows.Forms.FormWindowState), GetType(String)}
                For Each allowedType As Type In allowedTypes
                    If allowedType.FullName = typeName Then
                        Return allowedType
                    End If
                Next
                Throw New System.Runtime.Serialization.SerializationException("Unexpected type in configuration: " & typeName)
            End Function
        End Class

    End Class

End Namespace
