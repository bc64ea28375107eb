Imports System.Collections.ObjectModel

#Region " Namespace DalvoRix.AcumenImageProcessor.Scripting "

Namespace AcumenImageProcessor.Scripting

#Region " Class ScriptFunction "

  ''' <summary>
  ''' Define a script function that can be parsed.
  ''' </summary>
  Friend Class ScriptFunction

    Private _functionName As String = ""
    ''' <summary>
    ''' Until set, this holds the zero value of ScriptFunctionProcessingType.
    ''' </summary>
    Private _functionType As ScriptFunctionProcessingType
    Private _functionNameWithArgumentsRegExString As String = ""
    ''' <summary>
    ''' Initialised here so the parameterless constructor also leaves a usable empty list rather
    ''' than Nothing.
    ''' </summary>
    Private _functionArguments As New ScriptFunctionArgumentCollection

    ''' <summary>
    ''' Gets or sets (as string) the function name.
    ''' </summary>
    Public Property FunctionName() As String
      Get
        Return _functionName
      End Get
      Set(value As String)
        _functionName = value
      End Set
    End Property
    ''' <summary>
    ''' Gets the function name regular expression string.
    ''' </summary>
    Public ReadOnly Property FunctionNameRegExString() As String
      Get
        ' The name is inserted as regular expression text without escaping, so any pattern
        ' characters in it take effect. Only leading spaces and tabs are skipped and the end is
        ' not anchored: for "Crop" the pattern is "^[ \t]*(?<function>Crop)", which also matches
        ' "CropImage".
        Return "^[ \t]*(?<function>" & _functionName & ")"
      End Get
    End Property
    ''' <summary>
    ''' Gets or sets (as string) the function name including arguments regular expression string.
    ''' </summary>
    ''' <remarks>
    ''' This regular expression string, removes the function name and puts each 
    ''' line argument in a differnt group.  During parsing these groups arguments
    ''' are retrieved and validated based on the function argument objects.
    ''' </remarks>
    Public Property FunctionNameWithArgumentsRegExString() As String
      Get
        Return _functionNameWithArgumentsRegExString
      End Get
      Set(value As String)
        _functionNameWithArgumentsRegExString = value
      End Set
    End Property
    ''' <summary>
    ''' Gets or sets the function processing type.
    ''' </summary>
    Public Property FunctionType() As ScriptFunctionProcessingType
      Get
        Return _functionType
      End Get
      Set(value As ScriptFunctionProcessingType)
        _functionType = value
      End Set
    End Property
    ''' <summary>
    ''' Gets the function argument collection.
    ''' </summary>
    Public ReadOnly Property FunctionArguments() As ScriptFunctionArgumentCollection
      Get
        ' Returns the stored collection itself, not a copy, so adding to it changes this
        ' function's argument list.
        Return _functionArguments
      End Get
    End Property
    ''' <summary>
    ''' Creates an instance of the ScriptFunction Class.
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Creates an instance of the ScriptFunction Class.
    ''' </summary>
    ''' <param name="functionName"></param>
    ''' <param name="functionType"></param>
    ''' <param name="functionNameWithArgumentsRegExString"></param>
    Public Sub New(functionName As String, functionType As ScriptFunctionProcessingType, functionNameWithArgumentsRegExString As String)
      _functionName = functionName
      _functionType = functionType
      _functionNameWithArgumentsRegExString = functionNameWithArgumentsRegExString
      ' Each instance gets its own empty list, so arguments added to one function never appear in
      ' another.
      _functionArguments = New ScriptFunctionArgumentCollection
    End Sub
    ''' <summary>
    ''' Creates an instance of the ScriptFunction Class.
    ''' </summary>
    ''' <param name="functionName"></param>
    ''' <param name="functionType"></param>
    ''' <param name="functionNameWithArgumentsRegExString"></param>
    ''' <param name="functionArguments"></param>
    Public Sub New(functionName As String, functionType As ScriptFunctionProcessingType, functionNameWithArgumentsRegExString As String, functionArguments As ScriptFunctionArgumentCollection)
      _functionName = functionName
      _functionType = functionType
      _functionNameWithArgumentsRegExString = functionNameWithArgumentsRegExString
      ' The caller's collection is kept by reference, so later changes to it show up here; passing
      ' Nothing makes FunctionArguments return Nothing.
      _functionArguments = functionArguments
    End Sub

  End Class

#End Region ' Class ScriptFunction

#Region " Class ScriptFunctionCollection "

  ''' <summary>
  ''' Collection of parsed script functions.
  ''' </summary>
  Friend Class ScriptFunctionCollection
    Inherits Collection(Of ScriptFunction)
  End Class

#End Region ' Class ScriptFunctionCollection

#Region " Class ScriptFunctionArgument "

  ''' <summary>
  ''' Defines a script function argument.
  ''' </summary>
  Friend Class ScriptFunctionArgument

#Region " Enumerations "

    ''' <summary>
    ''' Members take implicit values from zero in declaration order, so inserting or reordering one
    ''' changes the numbers of all later members.
    ''' </summary>
    Public Enum ArgumentValueType
      IntegerValueGreaterEqualZero
      IntegerValueGreaterEqualOne
      IntegerValuePercentage
      StringValue
      StringValueFileNameExisting
      StringValueFolderName
      StringValueSubFolderName
      StringValueFontName
      ImageFormatValue
      BooleanValue
      FlipMethodValue
      RotateMethodValue
      ResolutionMeasurementValue
      FontStyleValue
      ArgbColorValue
      UserFontNameValue
      UserFillNameValue
      UserFontNameName
      UserFillNameName
      OrientationValue
      PositionValue
      InterpolationModeValue
      SmoothingModeValue
      TextRenderingModeValue
      OverlayTransparencyMethod
      IntegerValueAny
      AlignmentValue
    End Enum

#End Region ' Enumerations

    Private _argumentName As String = ""
    ''' <summary>
    ''' Left unset by the parameterless constructor, this is the first member,
    ''' IntegerValueGreaterEqualZero.
    ''' </summary>
    Private _argumentType As ArgumentValueType
    ''' <summary>
    ''' Arguments are required unless marked otherwise, both here and through the constructor's
    ''' optional parameter.
    ''' </summary>
    Private _argumentOptional As Boolean = False

    ''' <summary>
    ''' Gets or sets (as string) the argument name.
    ''' </summary>
    Public Property ArgumentName() As String
      Get
        Return _argumentName
      End Get
      Set(value As String)
        _argumentName = value
      End Set
    End Property
    ''' <summary>
    ''' Gets or sets the argument value type.
    ''' </summary>
    Public Property ArgumentType() As ArgumentValueType
      Get
        Return _argumentType
      End Get
      Set(value As ArgumentValueType)
        _argumentType = value
      End Set
    End Property
    ''' <summary>
    ''' Gets or sets whether the argument is optional.
    ''' </summary>
    Public Property ArgumentOptional() As Boolean
      Get
        Return _argumentOptional
      End Get
      Set(value As Boolean)
        _argumentOptional = value
      End Set
    End Property

    ''' <summary>
    ''' Creates an instance of the ScriptFunctionArgument Class.
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Creates an instance of the ScriptFunctionArgument Class.
    ''' </summary>
    ''' <param name="argumentName"></param>
    ''' <param name="argumentType"></param>
    ''' <param name="argumentOptional"></param>
    Public Sub New(argumentName As String, argumentType As ArgumentValueType, Optional argumentOptional As Boolean = False)
      _argumentName = argumentName
      _argumentType = argumentType
      _argumentOptional = argumentOptional
    End Sub

  End Class

#End Region ' Class ScriptFunctionArgument

#Region " Class ScriptFunctionArgumentCollection "

  ''' <summary>
  ''' Collection of script function arguments.
  ''' </summary>
  Friend Class ScriptFunctionArgumentCollection
    Inherits Collection(Of ScriptFunctionArgument)
  End Class

#End Region ' Class ScriptFunctionArgumentCollection

End Namespace

#End Region ' Namespace DalvoRix.AcumenImageProcessor.Scripting
