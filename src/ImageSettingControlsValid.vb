''' <summary>
''' Class for storing if the form data is valid or not
''' </summary>
''' <remarks></remarks>
Public Class ImageSettingControlsValid

#Region "Class Methods"

  ''' <summary>
  ''' One flag per settings tab. Flags start False, so a new instance counts as invalid until each
  ''' tab reports.
  ''' </summary>
  Private _resizingSettingsValid As Boolean
  ''' <summary>
  ''' Resizing settings on form is valid or not
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property ResizingSettingsValid() As Boolean
    Get
      Return _resizingSettingsValid
    End Get
    Set(ByVal value As Boolean)
      _resizingSettingsValid = value
    End Set
  End Property

  Private _rotateFlipSettingsValid As Boolean
  ''' <summary>
  ''' Rotate flip settings on form is valid or not
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property RotateFlipSettingsValid() As Boolean
    Get
      Return _rotateFlipSettingsValid
    End Get
    Set(ByVal value As Boolean)
      _rotateFlipSettingsValid = value
    End Set
  End Property

  Private _borderSettingsValid As Boolean
  ''' <summary>
  ''' Border settings on form is valid or not
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property BorderSettingsValid() As Boolean
    Get
      Return _borderSettingsValid
    End Get
    Set(ByVal value As Boolean)
      _borderSettingsValid = value
    End Set
  End Property

  Private _croppingSettingsValid As Boolean
  ''' <summary>
  ''' Crop settings on form is valid or not
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property CroppingSettingsValid() As Boolean
    Get
      Return _croppingSettingsValid
    End Get
    Set(ByVal value As Boolean)
      _croppingSettingsValid = value
    End Set
  End Property

  Private _textSettingsValid As Boolean
  ''' <summary>
  ''' Text on form is valid or not
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property TextSettingsValid() As Boolean
    Get
      Return _textSettingsValid
    End Get
    Set(ByVal value As Boolean)
      _textSettingsValid = value
    End Set
  End Property

  Private _imageOverlaySettingsValid As Boolean
  ''' <summary>
  ''' Image overlay settings on form is valid or not
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property ImageOverlaySettingsValid() As Boolean
    Get
      Return _imageOverlaySettingsValid
    End Get
    Set(ByVal value As Boolean)
      _imageOverlaySettingsValid = value
    End Set
  End Property

  Private _saveSettingsValid As Boolean
  ''' <summary>
  ''' Save settings on form is valid or not
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property SaveSettingsValid() As Boolean
    Get
      Return _saveSettingsValid
    End Get
    Set(ByVal value As Boolean)
      _saveSettingsValid = value
    End Set
  End Property

  Private _processingSettingsValid As Boolean
  ''' <summary>
  ''' Processing settings on form is valid or not
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property ProcessingSettingsValid() As Boolean
    Get
      Return _processingSettingsValid
    End Get
    Set(ByVal value As Boolean)
      _processingSettingsValid = value
    End Set
  End Property

  ''' <summary>
  ''' Kept apart from the flags: SettingsValid never reads it and neither constructor sets it, so it
  ''' starts empty.
  ''' </summary>
  Private _errorOnTabsString As String = ""
  ''' <summary>
  ''' Contains a string of tabs that have validation errors
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property ErrorOnTabsString() As String
    Get
      Return _errorOnTabsString
    End Get
    Set(ByVal value As String)
      _errorOnTabsString = value
    End Set
  End Property

  ''' <summary>
  ''' Check that form information is valid
  ''' </summary>
  ''' <returns>Returns true if everything is valid</returns>
  ''' <remarks></remarks>
  Public Function SettingsValid() As Boolean
    'Check if everything is valid
    If (_resizingSettingsValid And _rotateFlipSettingsValid And _borderSettingsValid And _croppingSettingsValid And _textSettingsValid And _imageOverlaySettingsValid And _saveSettingsValid And _processingSettingsValid = True) Then
      ' True only when all eight flags are True. And evaluates every flag with no short-circuit;
      ' "= True" binds to the last flag alone, which gives the same result for Booleans.
      Return True
    Else
      Return False
    End If
  End Function

#End Region

#Region "Class New()"
  ''' <summary>
  ''' Leaves every flag False, so SettingsValid returns False until all eight are set.
  ''' </summary>
  Public Sub New()

  End Sub
  ''' <summary>
  ''' When creating class can force it to return what ever status you want
  ''' </summary>
  ''' <param name="valid"></param>
  ''' <remarks></remarks>
  Public Sub New(ByVal valid As Boolean)
    ' Sets all eight flags at once, so New(True) passes SettingsValid straight away;
    ' ErrorOnTabsString stays empty.
    Me.ResizingSettingsValid = valid
    Me.RotateFlipSettingsValid = valid
    Me.BorderSettingsValid = valid
    Me.CroppingSettingsValid = valid
    Me.TextSettingsValid = valid
    Me.ImageOverlaySettingsValid = valid
    Me.SaveSettingsValid = valid
    Me.ProcessingSettingsValid = valid
  End Sub

#End Region

End Class
