' Shared helper routines for the application. It resolves the application, documents, profiles and
' window-layout folders, and it remembers the last folders the user browsed to, falling back to
' those defaults while none is set. It also holds the configuration that is loaded from and saved
' to the settings file. The remaining helpers validate numeric text boxes through an
' ErrorProvider, read file sizes, build the help file path, open links and empty the assembly's
' user isolated store. ConfigurationSettings stays Nothing until LoadMirConfiguration has run.
Imports AcumenImageProcessorHelper.General
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinEditors
Imports System.IO
Imports System.IO.IsolatedStorage

Friend NotInheritable Class Helper

    Public Enum SpecialFolder
        ApplicationPath
        MyDocuments
        Profiles
        WindowLayouts
    End Enum

    ''' <summary>
    ''' Nothing until LoadMirConfiguration runs; both of that method's failure paths replace it with
    ''' a new Configuration.
    ''' </summary>
    Private Shared _configurationSettings As MirConfiguration.Configuration

    ' Default to the documents folder.
    Private Shared _lastFolderForAddImages As String = ""
    ''' <summary>
    ''' An empty stored value means no folder has been chosen yet, so the getter returns the
    ''' documents folder; setting the property back to an empty string restores that default.
    ''' </summary>
    Public Shared Property LastFolderForAddImages() As String
        Get
            If _lastFolderForAddImages = "" Then

                Return GetSpecialFolder(SpecialFolder.MyDocuments)

            Else

                Return _lastFolderForAddImages

            End If
        End Get
        Set(ByVal value As String)
            _lastFolderForAddImages = value
        End Set
    End Property

    Private Shared _currentProfileFileName As String = ""
    Public Shared Property CurrentProfileFileName() As String
        Get
            Return _currentProfileFileName
        End Get
        Set(ByVal value As String)
            _currentProfileFileName = value
        End Set
    End Property

    Private Shared _lastFolderForOpenedSavedProfile As String = ""
    ''' <summary>
    ''' Follows the same empty-means-default rule as LastFolderForAddImages, but defaults to the
    ''' Profiles folder under the executable's directory.
    ''' </summary>
    Public Shared Property LastFolderForOpenedSavedProfile() As String
        Get
            If _lastFolderForOpenedSavedProfile = "" Then

                Return GetSpecialFolder(SpecialFolder.Profiles)

            Else

                Return _lastFolderForOpenedSavedProfile

            End If
        End Get
        Set(ByVal value As String)
            _lastFolderForOpenedSavedProfile = value
        End Set
    End Property

    Private Shared _lastFolderForOpenedSavedWindowsLayout As String = ""
    ''' <summary>
    ''' Follows the same empty-means-default rule, defaulting to the WindowLayouts folder under the
    ''' executable's directory.
    ''' </summary>
    Public Shared Property LastFolderForOpenedSavedWindowLayout() As String
        Get
            If _lastFolderForOpenedSavedWindowsLayout = "" Then

                Return GetSpecialFolder(SpecialFolder.WindowLayouts)

            Else

                Return _lastFolderForOpenedSavedWindowsLayout

            End If
        End Get
        Set(ByVal value As String)
            _lastFolderForOpenedSavedWindowsLayout = value
        End Set
    End Property

    ''' <summary>
    ''' Returns a bare file name with no folder part.
    ''' </summary>
    Public Shared ReadOnly Property SavedWindowLayoutOnCloseFile() As String
        Get
            Return "SavedOnClose.mirw"
        End Get
    End Property

    Public Shared ReadOnly Property SavedProfileOnCloseFile() As String
        Get
            Return "SavedOnClose.mirp"
        End Get
    End Property

    Public Shared ReadOnly Property ApplicationConfigurationFile() As String
        Get
            Return "mirconfig.settings"
        End Get
    End Property

    Public Shared ReadOnly Property ConfigurationSettings() As MirConfiguration.Configuration
        Get
            Return _configurationSettings
        End Get
    End Property

    ''' <summary>
    ''' Builds each path from either the executable's directory or the user's documents folder and
    ''' always ends it with a backslash, so a file name can be appended directly, as GetHelpFilePath
    ''' does. For example, an executable in C:\App gives C:\App\Profiles\ for Profiles. Both base
    ''' paths are computed on every call, and a value outside the four cases yields just a
    ''' backslash.
    ''' </summary>
    Public Shared Function GetSpecialFolder(ByVal folderType As SpecialFolder) As String

        Dim folderPath As String = ""
        Dim myDocumentsPath As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        ' The separator is added here so that the folder names appended below join onto the base
        ' path correctly.
        If Not myDocumentsPath.EndsWith("\") Then
            myDocumentsPath &= "\"
        End If
        Dim applicationPath As String = Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath)
        If Not applicationPath.EndsWith("\") Then
            applicationPath &= "\"
        End If

        Select Case folderType

            Case SpecialFolder.ApplicationPath

                folderPath = applicationPath

            Case SpecialFolder.MyDocuments

                folderPath = myDocumentsPath

            Case SpecialFolder.Profiles

                folderPath = applicationPath & "Profiles"

            Case SpecialFolder.WindowLayouts

                folderPath = applicationPath & "WindowLayouts"

        End Select

        ' Profiles and WindowLayouts are appended without a separator, so their trailing backslash
        ' is added here.
        If Not folderPath.EndsWith("\") Then
            folderPath &= "\"
        End If

        Return folderPath

    End Function

    ''' <summary>
    ''' Only checks for the folder; it does not create it, unlike CreateSpecialFolder.
    ''' </summary>
    Public Shared Function SpecialFolderExists(ByVal folderType As SpecialFolder) As Boolean

        Dim folderPath As String = GetSpecialFolder(folderType)

        Return Directory.Exists(folderPath)

    End Function

    ''' <summary>
    ''' Returns True both when the folder already existed and when it was created. The four caught
    ''' exception types from CreateDirectory turn into False, and any other exception propagates to
    ''' the caller.
    ''' </summary>
    Public Shared Function CreateSpecialFolder(ByVal folderType As SpecialFolder) As Boolean

        Dim folderPath As String = GetSpecialFolder(folderType)

        If Not Directory.Exists(folderPath) Then
            Try
                Directory.CreateDirectory(folderPath)
            Catch ex As ArgumentException
                Return False
            Catch ex1 As IO.IOException
                Return False
            Catch ex2 As UnauthorizedAccessException
                Return False
            Catch ex3 As NotSupportedException
                Return False
            End Try
        End If

        Return True

    End Function

    ''' <summary>
    ''' The size is reported through the ByRef argument, which is left unchanged whenever False is
    ''' returned. A file larger than 2,147,483,647 bytes overflows Convert.ToInt32 and returns False
    ''' through the OverflowException handler.
    ''' </summary>
    Public Shared Function GetFileSize(ByVal fileName As String, ByRef size As Integer) As Boolean
        Try
            If File.Exists(fileName) Then
                Dim fileInfo As New FileInfo(fileName)
                size = Convert.ToInt32(fileInfo.Length)
                fileInfo = Nothing
                Return True
            Else
                Return False
            End If
        Catch ex As ArgumentException
            Return False
        Catch ex1 As Security.SecurityException
            Return False
        Catch ex2 As UnauthorizedAccessException
            Return False
        Catch ex3 As PathTooLongException
            Return False
        Catch ex4 As NotSupportedException
            Return False
        Catch ex5 As OverflowException
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sets or clears the ErrorProvider message on the box instead of returning a result, and does
    ''' nothing if either argument is Nothing. Parsing uses the invariant culture. For example, with
    ''' numberGreaterThanZero set to True, "0" gives the greater-than-zero message, "12" clears the
    ''' error and "abc" gives the enter-number message.
    ''' </summary>
    Public Shared Sub ValidateNumericTextBox(ByVal theTextBox As TextBox, ByVal theErrorProvider As ErrorProvider, ByVal numberGreaterThanZero As Boolean)
        If theTextBox Is Nothing Then
            Exit Sub
        End If
        If theErrorProvider Is Nothing Then
            Exit Sub
        End If

        If theTextBox.Enabled = False Then

            ' No error if the control is disabled.
            theErrorProvider.SetError(theTextBox, "")
            Exit Sub

        End If

        If theTextBox.Text.Trim = "" Then
            theErrorProvider.SetError(theTextBox, My.Resources.Resource.ErrorProvider_Message_EnterNumber)
        Else
            Dim number As Integer = -1
            Try
                number = Convert.ToInt32(theTextBox.Text.Trim, System.Globalization.CultureInfo.InvariantCulture)
            Catch ex As FormatException
                theErrorProvider.SetError(theTextBox, My.Resources.Resource.ErrorProvider_Message_EnterNumber)
                Exit Sub
            End Try

            ' A failed parse has already exited, so number here holds the parsed value and not the
            ' -1 placeholder.
            If numberGreaterThanZero And number <= 0 Then
                theErrorProvider.SetError(theTextBox, My.Resources.Resource.ErrorProvider_Message_EnterNumberGreaterThanZero)
            Else
                theErrorProvider.SetError(theTextBox, "")
            End If
        End If
    End Sub

    Public Shared Function GetHelpFilePath() As String
        ' Relies on the trailing backslash from GetSpecialFolder to append the file name.
        Dim helpFilePath As String = GetSpecialFolder(SpecialFolder.ApplicationPath)
        helpFilePath &= "DalvoRix.chm"
        Return helpFilePath
    End Function

    ''' <summary>
    ''' Opens a web or mailto link in the desktop's default program.
    ''' </summary>
    Public Shared Sub OpenLink(ByVal link As String)
        ' Mono: Process.Start(link) fails for web and mailto links, so on Unix the link is handed to
        ' xdg-open, the desktop's opener.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            ' The link is wrapped in double quotes so that it reaches xdg-open as a single
            ' argument even if it contains spaces.
            System.Diagnostics.Process.Start("xdg-open", """" & link & """")
        Else
            System.Diagnostics.Process.Start(link)
        End If
    End Sub

    ''' <summary>
    ''' Both a Nothing result and any exception fall back to a new default Configuration, so
    ''' ConfigurationSettings is not Nothing after this call.
    ''' </summary>
    Public Shared Sub LoadMirConfiguration()
        Try
            _configurationSettings = MirConfiguration.Configuration.LoadConfiguration(ApplicationConfigurationFile, True)
            If _configurationSettings Is Nothing Then
                _configurationSettings = New MirConfiguration.Configuration
            End If
        Catch ex As Exception
            ' Error thrown means the configuration settings are not found.
            _configurationSettings = New MirConfiguration.Configuration
        End Try
    End Sub

    Public Shared Sub SaveMirConfiguration()
        Try
            ' Writes whatever object the shared field holds, so it depends on LoadMirConfiguration
            ' having run first; otherwise Nothing is passed.
            MirConfiguration.Configuration.SaveConfiguration(ApplicationConfigurationFile, True, _configurationSettings)
        Catch ex As Exception
            ' Intentionally do nothing, not being able to save the configuration should not affect the application.
        End Try
    End Sub

    ''' <summary>
    ''' Returns False only when getting the store or listing its files fails. A file that cannot be
    ''' deleted is skipped and the loop goes on, so True does not guarantee an empty store, and only
    ''' files at the store's root are listed.
    ''' </summary>
    Public Shared Function ClearIsolatedStorage() As Boolean
        Try

            ' Get user isolated store.
            Dim fileStore As IsolatedStorageFile = System.IO.IsolatedStorage.IsolatedStorageFile.GetUserStoreForAssembly()

            ' Delete all files in store.
            For Each fileName As String In fileStore.GetFileNames("*")
                Try
                    fileStore.DeleteFile(fileName)
                Catch ex As IsolatedStorageException

                End Try
            Next

        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' The private constructor keeps instances from being created, since every member is Shared.
    ''' </summary>
    Private Sub New()
    End Sub

End Class
