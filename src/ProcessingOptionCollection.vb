''' <summary>
''' Typed list of ProcessingOption built over CollectionBase's untyped List, with lookups by kind or
''' by order and a count of ticked options. Sort depends on ProcessingOption.CompareTo, so options
''' come out in ascending order value. Both lookups scan from the front and return the first match
''' or Nothing, so with duplicate kinds or orders only the earliest is ever found.
''' </summary>
<Serializable()> Friend Class ProcessingOptionCollection
    Inherits CollectionBase

#Region "Properties"

    Default Public Property Item(ByVal Index As Integer) As ProcessingOption
        Get
            Return CType(List(Index), ProcessingOption)
        End Get
        Set(ByVal Value As ProcessingOption)
            List(Index) = Value
        End Set
    End Property

#End Region

#Region "Methods"

    Public Function Add(ByVal Value As ProcessingOption) As Integer
        ' Returns the index where the option landed, which equals the count before the add.
        Return (List.Add(Value))
    End Function

    Public Sub Remove(ByVal Value As ProcessingOption)
        ' Matching uses Equals, which ProcessingOption does not override, so only the same
        ' instance is removed. An option that is not present raises ArgumentException.
        List.Remove(Value)
    End Sub

    Public Sub Insert(ByVal Index As Integer, ByVal Value As ProcessingOption)
        List.Insert(Index, Value)
    End Sub

    Public Function Contains(ByVal Value As ProcessingOption) As Boolean
        Return (List.Contains(Value))
    End Function

    Public Function IndexOf(ByVal Value As ProcessingOption) As Integer
        Return List.IndexOf(Value)
    End Function

    Public Sub CopyTo(ByVal array As ProcessingOption(), ByVal Index As Integer)
        List.CopyTo(array, Index)
    End Sub


    ' Method to sort array in ascending order.
    Public Sub Sort()
        ' Sorts the inner ArrayList in place. For example, orders 3, 1, 2 become 1, 2, 3. The sort
        ' is not stable, so options with equal orders may swap places.
        InnerList.Sort()
    End Sub


    Public Function GetByProcessingOptionType(ByVal theOption As ProcessingOption.OptionType) As ProcessingOption

        For Each processingOption As ProcessingOption In Me
            If processingOption.ProcessingOptionType = theOption Then
                Return processingOption
            End If
        Next
        Return Nothing
    End Function

    Public Function GetByProcessingOptionOrder(ByVal order As Integer) As ProcessingOption
        For Each processingOption As ProcessingOption In Me
            If processingOption.ProcessingOptionOrder = order Then
                Return processingOption
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns 0 for an empty collection.
    ''' </summary>
    Public Function CountProcessingOptionTicked() As Integer
        Dim result As Integer = 0

        For Each processingOption As ProcessingOption In Me
            If processingOption.ProcessingOptionTicked Then
                result += 1
            End If
        Next
        Return result
    End Function

#End Region
End Class

''' <summary>
''' Pairs an option kind with its ticked state, so a handler can tell which option changed without
''' holding the ProcessingOption itself.
''' </summary>
Friend Class ProcessingOptionControlTickedChangedEventArgs
    Inherits EventArgs

    Public Property IsTicked() As Boolean
        Get
            Return _isTicked
        End Get
        Set(ByVal Value As Boolean)
            _isTicked = Value
        End Set
    End Property
    Private _isTicked As Boolean


    Public Property TheOption() As ProcessingOption.OptionType
        Get
            Return _theOption
        End Get
        Set(ByVal Value As ProcessingOption.OptionType)
            _theOption = Value
        End Set
    End Property
    Private _theOption As ProcessingOption.OptionType
End Class
