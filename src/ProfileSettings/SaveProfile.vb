' Holds the save-related settings of a profile: output file type and encoder options, resampling
' and resolution, file renaming, and output-folder choices. The class is a serializable set of
' fields exposed through pass-through properties with no checks, so values such as JPEG quality or
' resolution are stored exactly as given. The constructor sets the starting values for a new
' profile, while the System.Runtime.Serialization import supplies the OptionalField attribute that
' lets profiles saved before the last two fields existed still be read.
Imports System.Runtime.Serialization

Namespace ProfileSettings
  ''' <summary>
  ''' Formatter serialization writes the private fields by name, so renaming, removing or retyping
  ''' one can break loading of previously saved profiles; any newly added field needs OptionalField
  ''' like the two at the end of the declarations.
  ''' </summary>
  <Serializable()>
  Class SaveProfile

#Region " Declarations "

    Private _saveProcessedImageFileTypeSelectedIndex As Int32
    Private _saveTiffCompressionLevel As SaveOptionsControl.TiffCompressionLevelMethod
    Private _saveJpegQuality As Int32
    Private _saveRetainMetaInformation As Boolean
    Private _saveInterpolationMethod As SaveOptionsControl.InterpolationMethod
    ''' <summary>
    ''' The Add flags default to False while the matching text fields are set to empty strings in
    ''' the constructor, so on a fresh profile neither prefix nor suffix text is Nothing.
    ''' </summary>
    Private _saveImageFileRenamingAddPrefix As Boolean
    Private _saveImageFileRenamingAddSuffix As Boolean
    Private _saveImageFileRenamingPrefix As String
    Private _saveImageFileRenamingSuffix As String
    Private _saveResolutionMethod As SaveOptionsControl.ResolutionMethod
    Private _saveResolution As Int32
    Private _saveOutputFolderMethod As SaveOptionsControl.OuputFolderMethod
    Private _saveOutputFolder As String
    Private _saveOutputSubFolder As String

    ''' <summary>
    ''' OptionalField lets deserialization succeed when older data lacks this field; because the
    ''' constructor is not run during formatter deserialization, such profiles get False here rather
    ''' than the True default set in New.
    ''' </summary>
    <OptionalField>
    Private _saveFileReplaceWarning As Boolean

    ''' <summary>
    ''' Also optional on load, and never set in the constructor, so both new and older profiles
    ''' start with False.
    ''' </summary>
    <OptionalField>
    Private _saveRecreateFolderStructure As Boolean

#End Region

#Region " Constructor "

    Public Sub New()
      'Set default values
      _saveProcessedImageFileTypeSelectedIndex = 4
      _saveTiffCompressionLevel = SaveOptionsControl.TiffCompressionLevelMethod.Lzw
      ' Quality starts at the top of the usual JPEG scale; the setter stores any Int32 as given.
      _saveJpegQuality = 100
      _saveRetainMetaInformation = True
      _saveInterpolationMethod = SaveOptionsControl.InterpolationMethod.BicubicHighQuality
      _saveImageFileRenamingPrefix = ""
      _saveImageFileRenamingSuffix = ""
      _saveResolutionMethod = SaveOptionsControl.ResolutionMethod.ManuallySet
      ' The 96 default pairs with the ManuallySet resolution method set just above; SaveResolution
      ' keeps its value whichever method is selected.
      _saveResolution = 96
      _saveOutputFolderMethod = SaveOptionsControl.OuputFolderMethod.Folder
      ' A new profile writes to a fixed folder path, with a subfolder of "." which as a path
      ' segment means the folder itself rather than a child of it.
      _saveOutputFolder = "C:\MIR\"
      _saveOutputSubFolder = "."
      _saveFileReplaceWarning = True
    End Sub

#End Region

#Region " Public Properties "

    Public Property SaveProcessedImageFileTypeSelectedIndex() As Int32
      Get
        Return _saveProcessedImageFileTypeSelectedIndex
      End Get
      Set(ByVal value As Int32)
        _saveProcessedImageFileTypeSelectedIndex = value
      End Set
    End Property

    Public Property SaveTiffCompressionLevel() As SaveOptionsControl.TiffCompressionLevelMethod
      Get
        Return _saveTiffCompressionLevel
      End Get
      Set(ByVal value As SaveOptionsControl.TiffCompressionLevelMethod)
        _saveTiffCompressionLevel = value
      End Set
    End Property

    Public Property SaveJpegQuality() As Int32
      Get
        Return _saveJpegQuality
      End Get
      Set(ByVal value As Int32)
        _saveJpegQuality = value
      End Set
    End Property

    Public Property SaveRetainMetaInformation() As Boolean
      Get
        Return _saveRetainMetaInformation
      End Get
      Set(ByVal value As Boolean)
        _saveRetainMetaInformation = value
      End Set
    End Property

    Public Property SaveInterpolationMethod() As SaveOptionsControl.InterpolationMethod
      Get
        Return _saveInterpolationMethod
      End Get
      Set(ByVal value As SaveOptionsControl.InterpolationMethod)
        _saveInterpolationMethod = value
      End Set
    End Property

    Public Property SaveImageFileRenamingAddPrefix() As Boolean
      Get
        Return _saveImageFileRenamingAddPrefix
      End Get
      Set(ByVal value As Boolean)
        _saveImageFileRenamingAddPrefix = value
      End Set
    End Property

    Public Property SaveImageFileRenamingAddSuffix() As Boolean
      Get
        Return _saveImageFileRenamingAddSuffix
      End Get
      Set(ByVal value As Boolean)
        _saveImageFileRenamingAddSuffix = value
      End Set
    End Property

    Public Property SaveImageFileRenamingPrefix() As String
      Get
        Return _saveImageFileRenamingPrefix
      End Get
      Set(ByVal value As String)
        _saveImageFileRenamingPrefix = value
      End Set
    End Property

    Public Property SaveImageFileRenamingSuffix() As String
      Get
        Return _saveImageFileRenamingSuffix
      End Get
      Set(ByVal value As String)
        _saveImageFileRenamingSuffix = value
      End Set
    End Property

    Public Property SaveResolutionMethod() As SaveOptionsControl.ResolutionMethod
      Get
        Return _saveResolutionMethod
      End Get
      Set(ByVal value As SaveOptionsControl.ResolutionMethod)
        _saveResolutionMethod = value
      End Set
    End Property

    Public Property SaveResolution() As Int32
      Get
        Return _saveResolution
      End Get
      Set(ByVal value As Int32)
        _saveResolution = value
      End Set
    End Property

    Public Property SaveOutputFolderMethod() As SaveOptionsControl.OuputFolderMethod
      Get
        Return _saveOutputFolderMethod
      End Get
      Set(ByVal value As SaveOptionsControl.OuputFolderMethod)
        _saveOutputFolderMethod = value
      End Set
    End Property

    Public Property SaveOutputFolder() As String
      Get
        Return _saveOutputFolder
      End Get
      Set(ByVal value As String)
        _saveOutputFolder = value
      End Set
    End Property

    Public Property SaveOutputSubFolder() As String
      Get
        Return _saveOutputSubFolder
      End Get
      Set(ByVal value As String)
        _saveOutputSubFolder = value
      End Set
    End Property

    Public Property SaveFileReplaceWarning() As Boolean
      Get
        Return _saveFileReplaceWarning
      End Get
      Set(ByVal value As Boolean)
        _saveFileReplaceWarning = value
      End Set
    End Property

    Public Property SaveRecreateFolderStructure() As Boolean
      Get
        Return _saveRecreateFolderStructure
      End Get
      Set(ByVal value As Boolean)
        _saveRecreateFolderStructure = value
      End Set
    End Property

#End Region

  End Class
End Namespace
