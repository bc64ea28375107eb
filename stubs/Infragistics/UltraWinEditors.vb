' Stands in for the editors (Infragistics.Win.UltraWinEditors) of the commercial Infragistics UI
' suite, which can't be had here. Each editor wraps a plain Windows Forms control; only what
' DalvoRix uses is written.
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinEditors

  ''' <summary>
  ''' Whole-number editor with spin buttons, over a NumericUpDown that fills it.
  ''' </summary>
  Public Class UltraNumericEditor
    Inherits Control
    Implements ISupportInitialize

    Private WithEvents _upDown As New NumericUpDown
    Private _maskInput As String
    Private _promptChar As Char
    Private _spinButtonDisplayStyle As ButtonDisplayStyle

    ''' <summary>
    ''' Raised when Value changes, whether by the user or by code.
    ''' </summary>
    Public Event ValueChanged As EventHandler

    Public Sub New()
      _upDown.Dock = DockStyle.Fill
      Controls.Add(_upDown)
    End Sub

    ''' <summary>
    ''' The number shown, as an Integer; it must lie within MinValue and MaxValue.
    ''' </summary>
    Public Property Value() As Object
      Get
        Return CInt(_upDown.Value)
      End Get
      Set(ByVal value As Object)
        _upDown.Value = Convert.ToDecimal(value)
      End Set
    End Property

    ''' <summary>
    ''' Smallest number accepted.
    ''' </summary>
    Public Property MinValue() As Object
      Get
        Return CInt(_upDown.Minimum)
      End Get
      Set(ByVal value As Object)
        _upDown.Minimum = Convert.ToDecimal(value)
      End Set
    End Property

    ''' <summary>
    ''' Largest number accepted.
    ''' </summary>
    Public Property MaxValue() As Object
      Get
        Return CInt(_upDown.Maximum)
      End Get
      Set(ByVal value As Object)
        _upDown.Maximum = Convert.ToDecimal(value)
      End Set
    End Property

    ''' <summary>
    ''' Input mask (kept for the designer).
    ''' </summary>
    Public Property MaskInput() As String
      Get
        Return _maskInput
      End Get
      Set(ByVal value As String)
        _maskInput = value
      End Set
    End Property

    ''' <summary>
    ''' Character shown for empty mask places (kept for the designer).
    ''' </summary>
    Public Property PromptChar() As Char
      Get
        Return _promptChar
      End Get
      Set(ByVal value As Char)
        _promptChar = value
      End Set
    End Property

    ''' <summary>
    ''' When the spin buttons show (kept for the designer; they always do).
    ''' </summary>
    Public Property SpinButtonDisplayStyle() As ButtonDisplayStyle
      Get
        Return _spinButtonDisplayStyle
      End Get
      Set(ByVal value As ButtonDisplayStyle)
        _spinButtonDisplayStyle = value
      End Set
    End Property

    ''' <summary>
    ''' Starts the designer's batch of settings.
    ''' </summary>
    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
      DirectCast(_upDown, ISupportInitialize).BeginInit()
    End Sub

    ''' <summary>
    ''' Ends the designer's batch of settings.
    ''' </summary>
    Public Sub EndInit() Implements ISupportInitialize.EndInit
      DirectCast(_upDown, ISupportInitialize).EndInit()
    End Sub

    Private Sub UpDown_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _upDown.ValueChanged
      RaiseEvent ValueChanged(Me, e)
    End Sub

  End Class

  ''' <summary>
  ''' Drop-down of the installed font families, over a ComboBox that fills it. Each entry's DataValue
  ''' is the family name.
  ''' </summary>
  Public Class UltraFontNameEditor
    Inherits Control
    Implements ISupportInitialize

    Private WithEvents _comboBox As New ComboBox
    Private _items As ValueListItemsCollection
    Private _dropDownStyle As DropDownStyle
    Private _nullable As Boolean

    ''' <summary>
    ''' Raised when the selected entry changes, whether by the user or by code.
    ''' </summary>
    Public Event SelectionChanged As EventHandler

    Public Sub New()
      Dim items As New List(Of ValueListItem)
      For Each family As FontFamily In FontFamily.Families
        items.Add(New ValueListItem(family.Name, family.Name))
      Next
      _items = New ValueListItemsCollection(items)
      _comboBox.Items.AddRange(items.ToArray())
      _comboBox.Dock = DockStyle.Fill
      Controls.Add(_comboBox)
    End Sub

    ''' <summary>
    ''' The installed font families, in name order.
    ''' </summary>
    Public ReadOnly Property Items() As ValueListItemsCollection
      Get
        Return _items
      End Get
    End Property

    ''' <summary>
    ''' The selected entry, or Nothing.
    ''' </summary>
    Public Property SelectedItem() As ValueListItem
      Get
        Return DirectCast(_comboBox.SelectedItem, ValueListItem)
      End Get
      Set(ByVal value As ValueListItem)
        _comboBox.SelectedItem = value
      End Set
    End Property

    ''' <summary>
    ''' Position of the selected entry, or -1.
    ''' </summary>
    Public Property SelectedIndex() As Integer
      Get
        Return _comboBox.SelectedIndex
      End Get
      Set(ByVal value As Integer)
        _comboBox.SelectedIndex = value
      End Set
    End Property

    ''' <summary>
    ''' Whether a name can be typed (kept for the designer; it can).
    ''' </summary>
    Public Property DropDownStyle() As DropDownStyle
      Get
        Return _dropDownStyle
      End Get
      Set(ByVal value As DropDownStyle)
        _dropDownStyle = value
      End Set
    End Property

    ''' <summary>
    ''' Whether an empty value is allowed (kept for the designer).
    ''' </summary>
    Public Property Nullable() As Boolean
      Get
        Return _nullable
      End Get
      Set(ByVal value As Boolean)
        _nullable = value
      End Set
    End Property

    ''' <summary>
    ''' Starts the designer's batch of settings.
    ''' </summary>
    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
      _comboBox.BeginUpdate()
    End Sub

    ''' <summary>
    ''' Ends the designer's batch of settings.
    ''' </summary>
    Public Sub EndInit() Implements ISupportInitialize.EndInit
      _comboBox.EndUpdate()
    End Sub

    Private Sub ComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _comboBox.SelectedIndexChanged
      RaiseEvent SelectionChanged(Me, e)
    End Sub

  End Class

End Namespace
