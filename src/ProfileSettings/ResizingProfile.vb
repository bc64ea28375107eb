Imports System.ComponentModel.Design
Imports System.Drawing.Design
Namespace ProfileSettings
''' <summary>
''' Keeps the chosen resize method together with the values for every method; each setter is
''' independent, so switching ResizeMethod leaves the width, height, percentage and dimension values
''' as they were.
''' </summary>
<Serializable()> Friend Class ResizingProfile
    ''' <summary>
    ''' A new profile starts in Percentage mode at 50, with width, height and dimension each at 100.
    ''' </summary>
    Private _resizeMethod As ResizingOptionsControl.ResizingMethod = ResizingOptionsControl.ResizingMethod.Percentage
    Private _resizeWidth As Integer = 100
    Private _resizeHeight As Integer = 100
    ''' <summary>
    ''' Stored with no range check, so values above 100 or below 1 are kept just as given.
    ''' </summary>
    Private _resizePercentage As Integer = 50
    Private _resizeDimension As Integer = 100

    Public Property ResizeMethod() As ResizingOptionsControl.ResizingMethod
        Get
            Return _resizeMethod
        End Get
        Set(ByVal value As ResizingOptionsControl.ResizingMethod)
            _resizeMethod = value
        End Set
    End Property

    Public Property ResizeWidth() As Integer
        Get
            Return _resizeWidth
        End Get
        Set(ByVal value As Integer)
            _resizeWidth = value
        End Set
    End Property
    Public Property ResizeHeight() As Integer
        Get
            Return _resizeHeight
        End Get
        Set(ByVal value As Integer)
            _resizeHeight = value
        End Set
    End Property

    Public Property ResizePercentage() As Integer
        Get
            Return _resizePercentage
        End Get
        Set(ByVal value As Integer)
            _resizePercentage = value
        End Set
    End Property

    Public Property ResizeDimension() As Integer
        Get
            Return _resizeDimension
        End Get
        Set(ByVal value As Integer)
            _resizeDimension = value
        End Set
    End Property
End Class
End Namespace
