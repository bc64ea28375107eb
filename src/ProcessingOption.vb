''' <summary>
''' Holds one image-processing step: its display name, its kind, its position in the run and whether
''' it is ticked. CompareTo orders steps by position alone, which lets a containing list sort them
''' into run order. Setting the ticked state notifies listeners through TickedChanged.
''' </summary>
<Serializable()> Friend Class ProcessingOption
    Implements IComparable

#Region "Member Variables"

    Private _processingOptionDisplayName As String = ""

    Private _processingOptionType As OptionType = OptionType.Border

    Private _processingOptionOrder As Integer = 0

    Private _processingOptionTicked As Boolean = False

#End Region

#Region "Initialization"

    Public Sub New(ByVal processingOptionDisplayName As String, ByVal processingOptionType As OptionType, ByVal processingOptionOrder As Integer, ByVal processingOptionTicked As Boolean)

        _processingOptionDisplayName = processingOptionDisplayName
        _processingOptionType = processingOptionType
        _processingOptionOrder = processingOptionOrder
        _processingOptionTicked = processingOptionTicked
    End Sub

#End Region

#Region "Properties"

    Public Property ProcessingOptionDisplayName() As String
        Get
            Return _processingOptionDisplayName
        End Get
        Set(ByVal Value As String)
            _processingOptionDisplayName = Value
        End Set
    End Property

    Public Property ProcessingOptionType() As OptionType
        Get
            Return _processingOptionType
        End Get
        Set(ByVal Value As OptionType)
            _processingOptionType = Value
        End Set
    End Property


    Public Property ProcessingOptionOrder() As Integer
        Get
            Return _processingOptionOrder
        End Get
        Set(ByVal Value As Integer)
            _processingOptionOrder = Value
        End Set
    End Property


    Public Property ProcessingOptionTicked() As Boolean
        Get
            Return _processingOptionTicked
        End Get
        Set(ByVal Value As Boolean)
            _processingOptionTicked = Value

            ' Raised after the field is stored, so handlers that read ProcessingOptionTicked see
            ' the new value. It fires on every assignment, including one that leaves the value
            ' unchanged.
            RaiseEvent TickedChanged(Me, New EventArgs)
        End Set
    End Property

    Public Event TickedChanged As EventHandler(Of EventArgs)

#End Region

#Region "Methods"

    Public Enum OptionType
        Crop
        Resize
        RotateFlip
        Border
        Text
        OverlayImage
    End Enum

    ' Implement IComparable
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo

        ' A missing argument counts as smaller, so this option sorts after Nothing.
        If obj Is Nothing Then Return 1

        ' CType throws InvalidCastException if obj is any other type. Only the order values are
        ' compared. For example, an option with order 2 against one with order 5 gives a negative
        ' result, so it sorts first, and equal orders give 0.
        Dim otherProcessingOption As ProcessingOption = CType(obj, ProcessingOption)
        Return _processingOptionOrder.CompareTo(otherProcessingOption.ProcessingOptionOrder)

    End Function

#End Region
End Class
