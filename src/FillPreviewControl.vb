' Paints a Fill across the whole control as a preview. Setting SelectedFill stores a copy and
' repaints, and each paint gets a brush from the fill, sized to the control, and disposes it
' afterward. A resize also repaints, so the brush matches the new size.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports DalvoRix.AcumenImageProcessor

Friend Class FillPreviewControl
    Private _fill As Fill

    Public Property SelectedFill() As Fill
        Get
            Return _fill
        End Get
        Set(ByVal value As Fill)
            ' Assigning Nothing keeps the previous fill but still repaints. Because a copy is
            ' stored, changes to the caller's object do not show until the fill is assigned again.
            If value IsNot Nothing Then
                _fill = value.CreateCopy()
            End If
            Me.Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        If _fill Is Nothing Then
            Return
        End If

        e.Graphics.SmoothingMode = SmoothingMode.HighQuality
        e.Graphics.InterpolationMode = InterpolationMode.HighQualityBicubic
        e.Graphics.TextRenderingHint = TextRenderingHint.AntiAlias

        Dim rect As New Rectangle(0, 0, Me.Width, Me.Height)
        Dim brush As Brush = _fill.CreateBrush(rect, 0)

        e.Graphics.FillRectangle(brush, rect)
        brush.Dispose()
    End Sub


    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)
        Me.Invalidate()
    End Sub
End Class
