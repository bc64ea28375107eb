Imports System.Drawing.Drawing2D

Namespace AcumenImageProcessor

    ''' <summary>
    ''' How text or a border is painted: a solid colour, a hatch or a linear or radial gradient of
    ''' two colours. Serialized in profiles, so it holds only colours, enums and numbers.
    ''' </summary>
    <Serializable()> Public Class Fill

        ''' <summary>
        ''' The kinds of fill.
        ''' </summary>
        Public Enum FillStyle
            Solid
            Hatched
            LinearGradient
            RadialGradient
        End Enum

        Private _style As FillStyle = FillStyle.Solid
        Private _hatchedStyle As HatchStyle = HatchStyle.BackwardDiagonal
        Private _linearGradientAngle As Single = 0
        Private _colorOne As Color = Color.Black
        Private _colorTwo As Color = Color.White

        ''' <summary>
        ''' The kind of fill.
        ''' </summary>
        Public Property Style() As FillStyle
            Get
                Return _style
            End Get
            Set(ByVal value As FillStyle)
                _style = value
            End Set
        End Property

        ''' <summary>
        ''' The hatch of a Hatched fill.
        ''' </summary>
        Public Property HatchedStyle() As HatchStyle
            Get
                Return _hatchedStyle
            End Get
            Set(ByVal value As HatchStyle)
                _hatchedStyle = value
            End Set
        End Property

        ''' <summary>
        ''' The angle in degrees (0 to 360) of a LinearGradient fill.
        ''' </summary>
        Public Property LinearGradientAngle() As Single
            Get
                Return _linearGradientAngle
            End Get
            Set(ByVal value As Single)
                _linearGradientAngle = value
            End Set
        End Property

        ''' <summary>
        ''' The solid colour, the hatch foreground, the gradient start or the radial centre.
        ''' </summary>
        Public Property ColorOne() As Color
            Get
                Return _colorOne
            End Get
            Set(ByVal value As Color)
                _colorOne = value
            End Set
        End Property

        ''' <summary>
        ''' The hatch background, the gradient end or the radial edge.
        ''' </summary>
        Public Property ColorTwo() As Color
            Get
                Return _colorTwo
            End Get
            Set(ByVal value As Color)
                _colorTwo = value
            End Set
        End Property

        ''' <summary>
        ''' Returns an independent copy.
        ''' </summary>
        Public Function CreateCopy() As Fill
            Return CType(MemberwiseClone(), Fill)
        End Function

        ''' <summary>
        ''' Builds the brush for the given area; transparencyPercentage runs from 0 (opaque) to 100
        ''' (invisible). A radial fill's ellipse passes through the area's corners.
        ''' </summary>
        Public Function CreateBrush(ByVal bounds As Rectangle, ByVal transparencyPercentage As Integer) As Brush
            Dim alpha As Integer = 255 * (100 - transparencyPercentage) \ 100
            Dim one As Color = Color.FromArgb(alpha, _colorOne)
            Dim two As Color = Color.FromArgb(alpha, _colorTwo)
            ' Gradient brushes reject an empty area.
            bounds.Width = Math.Max(bounds.Width, 1)
            bounds.Height = Math.Max(bounds.Height, 1)
            Select Case _style
                Case FillStyle.Hatched
                    Return New HatchBrush(_hatchedStyle, one, two)
                Case FillStyle.LinearGradient
                    Return New LinearGradientBrush(bounds, one, two, _linearGradientAngle)
                Case FillStyle.RadialGradient
                    Dim path As New GraphicsPath
                    Dim width As Single = bounds.Width * CSng(Math.Sqrt(2))
                    Dim height As Single = bounds.Height * CSng(Math.Sqrt(2))
                    path.AddEllipse(bounds.X + (bounds.Width - width) / 2, bounds.Y + (bounds.Height - height) / 2, width, height)
                    Dim radialBrush As New PathGradientBrush(path)
                    radialBrush.CenterColor = one
                    radialBrush.SurroundColors = New Color() {two}
                    Return radialBrush
                Case Else
                    Return New SolidBrush(one)
            End Select
        End Function

    End Class

End Namespace
