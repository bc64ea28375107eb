' Stands in for the common part (Infragistics.Win) of the commercial Infragistics UI suite, which
' can't be had here. Only what DalvoRix uses is written.

Namespace Infragistics.Win

  ''' <summary>
  ''' A three-state Boolean; the unnamed 0 means "use the default".
  ''' </summary>
  Public Enum DefaultableBoolean
    [True] = 1
    [False] = 2
  End Enum

  ''' <summary>
  ''' When an editor shows its buttons.
  ''' </summary>
  Public Enum ButtonDisplayStyle
    Always
  End Enum

  ''' <summary>
  ''' Whether a drop-down's text can be typed.
  ''' </summary>
  Public Enum DropDownStyle
    DropDown
  End Enum

  ''' <summary>
  ''' What a gradient is measured against.
  ''' </summary>
  Public Enum GradientAlignment
    Element
  End Enum

  ''' <summary>
  ''' Direction of a background gradient.
  ''' </summary>
  Public Enum GradientStyle
    Vertical
    Horizontal
  End Enum

  ''' <summary>
  ''' Look of column headers.
  ''' </summary>
  Public Enum HeaderStyle
    WindowsXPCommand
  End Enum

  ''' <summary>
  ''' How text too long for its cell is cut.
  ''' </summary>
  Public Enum TextTrimming
    EllipsisCharacter
  End Enum

  ''' <summary>
  ''' Line style of element borders.
  ''' </summary>
  Public Enum UIElementBorderStyle
    Solid
    Dotted
  End Enum

  ''' <summary>
  ''' Colours and text settings of a part of a control. Only BackColor of a grid's alternate rows is
  ''' drawn; the rest are kept for the designer.
  ''' </summary>
  Public Class Appearance

    Private _backColor As Color
    Private _backColor2 As Color
    Private _backGradientAlignment As GradientAlignment
    Private _backGradientStyle As GradientStyle
    Private _borderColor As Color
    Private _foreColor As Color
    Private _textHAlignAsString As String
    Private _textTrimming As TextTrimming

    ''' <summary>
    ''' Background colour.
    ''' </summary>
    Public Property BackColor() As Color
      Get
        Return _backColor
      End Get
      Set(ByVal value As Color)
        _backColor = value
      End Set
    End Property

    ''' <summary>
    ''' Second gradient colour.
    ''' </summary>
    Public Property BackColor2() As Color
      Get
        Return _backColor2
      End Get
      Set(ByVal value As Color)
        _backColor2 = value
      End Set
    End Property

    ''' <summary>
    ''' What the gradient is measured against.
    ''' </summary>
    Public Property BackGradientAlignment() As GradientAlignment
      Get
        Return _backGradientAlignment
      End Get
      Set(ByVal value As GradientAlignment)
        _backGradientAlignment = value
      End Set
    End Property

    ''' <summary>
    ''' Gradient direction.
    ''' </summary>
    Public Property BackGradientStyle() As GradientStyle
      Get
        Return _backGradientStyle
      End Get
      Set(ByVal value As GradientStyle)
        _backGradientStyle = value
      End Set
    End Property

    ''' <summary>
    ''' Border colour.
    ''' </summary>
    Public Property BorderColor() As Color
      Get
        Return _borderColor
      End Get
      Set(ByVal value As Color)
        _borderColor = value
      End Set
    End Property

    ''' <summary>
    ''' Text colour.
    ''' </summary>
    Public Property ForeColor() As Color
      Get
        Return _foreColor
      End Get
      Set(ByVal value As Color)
        _foreColor = value
      End Set
    End Property

    ''' <summary>
    ''' Horizontal text alignment by name.
    ''' </summary>
    Public Property TextHAlignAsString() As String
      Get
        Return _textHAlignAsString
      End Get
      Set(ByVal value As String)
        _textHAlignAsString = value
      End Set
    End Property

    ''' <summary>
    ''' How long text is cut.
    ''' </summary>
    Public Property TextTrimming() As TextTrimming
      Get
        Return _textTrimming
      End Get
      Set(ByVal value As TextTrimming)
        _textTrimming = value
      End Set
    End Property

  End Class

  ''' <summary>
  ''' A drawn part of a control; a control's root element hit-tests points in its client coordinates.
  ''' </summary>
  Public MustInherit Class UIElement

    ''' <summary>
    ''' Returns the element under the point (client coordinates), or Nothing when the point is outside.
    ''' </summary>
    Public MustOverride Function ElementFromPoint(ByVal point As Point) As UIElement

    ''' <summary>
    ''' Returns the object of the given type that this element shows (for a grid, its cell), or Nothing.
    ''' </summary>
    Public MustOverride Function GetContext(ByVal type As Type) As Object

  End Class

  ''' <summary>
  ''' One entry of a list: the value it stands for and the text shown for it.
  ''' </summary>
  Public Class ValueListItem

    Private _dataValue As Object
    Private _displayText As String

    Public Sub New(ByVal dataValue As Object, ByVal displayText As String)
      _dataValue = dataValue
      _displayText = displayText
    End Sub

    ''' <summary>
    ''' The value the entry stands for.
    ''' </summary>
    Public Property DataValue() As Object
      Get
        Return _dataValue
      End Get
      Set(ByVal value As Object)
        _dataValue = value
      End Set
    End Property

    ''' <summary>
    ''' The text shown for the entry, which list controls display.
    ''' </summary>
    Public Overrides Function ToString() As String
      Return _displayText
    End Function

  End Class

  ''' <summary>
  ''' The entries of a list control.
  ''' </summary>
  Public Class ValueListItemsCollection

    Private _items As New List(Of ValueListItem)

    Friend Sub New(ByVal items As IEnumerable(Of ValueListItem))
      _items.AddRange(items)
    End Sub

    ''' <summary>
    ''' Number of entries.
    ''' </summary>
    Public ReadOnly Property Count() As Integer
      Get
        Return _items.Count
      End Get
    End Property

    ''' <summary>
    ''' Enumerates the entries in list order.
    ''' </summary>
    Public Function GetEnumerator() As IEnumerator
      Return _items.GetEnumerator()
    End Function

  End Class

End Namespace
