Namespace AcumenImageProcessor

    ''' <summary>
    ''' The typeface, pixel size, style and effects of added text. Serialized in profiles, so it holds
    ''' no System.Drawing.Font; CreateFont builds one. Exactly one style flag is meant to be set.
    ''' </summary>
    <Serializable()> Public Class Font

        Private _fontName As String = FontFamily.GenericSansSerif.Name
        Private _fontSize As Integer = 12
        Private _fontStyleRegular As Boolean = True
        Private _fontStyleBold As Boolean
        Private _fontStyleItalic As Boolean
        Private _fontStyleBoldItalic As Boolean
        Private _fontEffectStrikeout As Boolean
        Private _fontEffectUnderline As Boolean

        ''' <summary>
        ''' The family name; "" means the first installed family.
        ''' </summary>
        Public Property FontName() As String
            Get
                Return _fontName
            End Get
            Set(ByVal value As String)
                _fontName = value
            End Set
        End Property

        ''' <summary>
        ''' The size in pixels.
        ''' </summary>
        Public Property FontSize() As Integer
            Get
                Return _fontSize
            End Get
            Set(ByVal value As Integer)
                _fontSize = value
            End Set
        End Property

        ''' <summary>
        ''' Regular style.
        ''' </summary>
        Public Property FontStyleRegular() As Boolean
            Get
                Return _fontStyleRegular
            End Get
            Set(ByVal value As Boolean)
                _fontStyleRegular = value
            End Set
        End Property

        ''' <summary>
        ''' Bold style.
        ''' </summary>
        Public Property FontStyleBold() As Boolean
            Get
                Return _fontStyleBold
            End Get
            Set(ByVal value As Boolean)
                _fontStyleBold = value
            End Set
        End Property

        ''' <summary>
        ''' Italic style.
        ''' </summary>
        Public Property FontStyleItalic() As Boolean
            Get
                Return _fontStyleItalic
            End Get
            Set(ByVal value As Boolean)
                _fontStyleItalic = value
            End Set
        End Property

        ''' <summary>
        ''' Bold italic style.
        ''' </summary>
        Public Property FontStyleBoldItalic() As Boolean
            Get
                Return _fontStyleBoldItalic
            End Get
            Set(ByVal value As Boolean)
                _fontStyleBoldItalic = value
            End Set
        End Property

        ''' <summary>
        ''' Strikeout effect.
        ''' </summary>
        Public Property FontEffectStrikeout() As Boolean
            Get
                Return _fontEffectStrikeout
            End Get
            Set(ByVal value As Boolean)
                _fontEffectStrikeout = value
            End Set
        End Property

        ''' <summary>
        ''' Underline effect.
        ''' </summary>
        Public Property FontEffectUnderline() As Boolean
            Get
                Return _fontEffectUnderline
            End Get
            Set(ByVal value As Boolean)
                _fontEffectUnderline = value
            End Set
        End Property

        ''' <summary>
        ''' Returns an independent copy.
        ''' </summary>
        Public Function CreateCopy() As Font
            Return CType(MemberwiseClone(), Font)
        End Function

        ''' <summary>
        ''' Builds the font in pixel units, so preview and output text have the same size.
        ''' </summary>
        Public Function CreateFont() As System.Drawing.Font
            Dim style As FontStyle = FontStyle.Regular
            If _fontStyleBold = True Then style = FontStyle.Bold
            If _fontStyleItalic = True Then style = FontStyle.Italic
            If _fontStyleBoldItalic = True Then style = FontStyle.Bold Or FontStyle.Italic
            If _fontEffectStrikeout = True Then style = style Or FontStyle.Strikeout
            If _fontEffectUnderline = True Then style = style Or FontStyle.Underline
            Dim familyName As String = _fontName
            If familyName = "" Then familyName = FontFamily.Families(0).Name
            Return New System.Drawing.Font(familyName, _fontSize, style, GraphicsUnit.Pixel)
        End Function

    End Class

End Namespace
