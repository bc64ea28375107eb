Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Namespace Global.AcumenImageProcessorHelper

    ''' <summary>
    ''' Pixel scans of a bitmap, done on its raw 32bpp rows.
    ''' </summary>
    Public Class UnsafeImaging

        Private _bitmap As Bitmap

        Public Sub New(ByVal bitmap As Bitmap)
            _bitmap = bitmap
        End Sub

        ''' <summary>
        ''' Returns the bounding box of all inked (non-white) pixels, or Rectangle.Empty when there
        ''' are none.
        ''' </summary>
        Public Function GetTextBoundingRectangle() As Rectangle
            Dim data As BitmapData = _bitmap.LockBits(New Rectangle(Point.Empty, _bitmap.Size), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
            Dim pixels(data.Height * data.Stride \ 4 - 1) As Integer
            Marshal.Copy(data.Scan0, pixels, 0, pixels.Length)
            _bitmap.UnlockBits(data)
            Dim left As Integer = data.Width, top As Integer = data.Height, right As Integer = -1, bottom As Integer = -1
            For y As Integer = 0 To data.Height - 1
                For x As Integer = 0 To data.Width - 1
                    ' Opaque white is &HFFFFFFFF, which is -1 as an Integer.
                    If pixels(y * data.Stride \ 4 + x) <> -1 Then
                        left = Math.Min(left, x)
                        right = Math.Max(right, x)
                        top = Math.Min(top, y)
                        bottom = Math.Max(bottom, y)
                    End If
                Next
            Next
            If right < 0 Then Return Rectangle.Empty
            Return Rectangle.FromLTRB(left, top, right + 1, bottom + 1)
        End Function

    End Class

End Namespace
