' Shows a preview of a text string drawn with a chosen fill and font. Each property setter stores
' its value and invalidates the control, and resizing does too, so OnPaint always redraws from the
' stored state. Painting needs both a fill and a font; it then clears to the back color and draws
' any non-empty text at the top-left corner.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Imports DalvoRix.AcumenImageProcessor

Partial Class FontFillPreviewControl
    Inherits UserControl

    Private _fill As Fill
    Private _font As AcumenImageProcessor.Font
    Private _text As String

    Public Property SelectedFill() As Fill
        Get
            Return _fill
        End Get
        Set(ByVal value As Fill)
            ' A Nothing value keeps the earlier fill, so once set the fill cannot be cleared,
            ' though the control still repaints.
            If Not value Is Nothing Then
                _fill = value.CreateCopy()
            End If

            Invalidate()
        End Set
    End Property

    Public Property SelectedFont() As AcumenImageProcessor.Font
        Get
            Return _font
        End Get
        Set(ByVal value As AcumenImageProcessor.Font)
            If Not value Is Nothing Then
                _font = value.CreateCopy()
            End If

            Invalidate()
        End Set
    End Property

    Public Property SelectedText() As String
        Get
            Return _text
        End Get
        Set(ByVal value As String)
            _text = value

            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        If _fill Is Nothing Then
            Return
        End If

        If _font Is Nothing Then
            Return
        End If

        e.Graphics.SmoothingMode = SmoothingMode.HighQuality
        e.Graphics.InterpolationMode = InterpolationMode.HighQualityBicubic
        e.Graphics.TextRenderingHint = TextRenderingHint.AntiAlias

        Dim rect As New Rectangle(0, 0, Width, Height)
        Using backBrush As New SolidBrush(BackColor)
            e.Graphics.FillRectangle(backBrush, rect)
        End Using

        ' In VB a Nothing string also equals "", so unset text leaves just the cleared background.
        If _text = "" Then
            Return
        End If

        Dim font As System.Drawing.Font = _font.CreateFont()
        Dim size As SizeF = e.Graphics.MeasureString(_text, font)
        ' The brush covers the measured text box, rounded to whole pixels: 120.4 by 18.6 gives 120
        ' by 19.
        Dim brush As Brush = _fill.CreateBrush(New Rectangle(0, 0, Convert.ToInt32(size.Width), Convert.ToInt32(size.Height)), 0)

        e.Graphics.DrawString(_text, font, brush, 0, 0)
        brush.Dispose()
        font.Dispose()

    End Sub

    ''' <summary>
    ''' The background rectangle follows Width and Height, so a new size needs a full repaint.
    ''' </summary>
    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        Invalidate()
    End Sub

End Class
