Imports System.Drawing.Imaging
Imports System.Globalization

Namespace AcumenImageProcessor.Exif

    ''' <summary>
    ''' The known EXIF/TIFF tags and the reading of a tag's value from an image's property items as
    ''' text, for the $(FieldName) and $(FieldName, "format") text placeholders.
    ''' </summary>
    Friend NotInheritable Class ExifInformation

        Private Const ExifDateFormat As String = "yyyy:MM:dd HH:mm:ss"
        ''' <summary>
        ''' Hexadecimal id and field name of each known tag (TIFF, EXIF and GPS).
        ''' </summary>
        Private Const TagList As String = "010E ImageDescription,010F Make,0110 Model,0112 Orientation,011A XResolution,011B YResolution,0128 ResolutionUnit,0131 Software,0132 DateTime,013B Artist,8298 Copyright," &
            "829A ExposureTime,829D FNumber,8822 ExposureProgram,8827 ISOSpeedRatings,9000 ExifVersion,9003 DateTimeOriginal,9004 DateTimeDigitized,9201 ShutterSpeedValue,9202 ApertureValue," &
            "9203 BrightnessValue,9204 ExposureBiasValue,9205 MaxApertureValue,9206 SubjectDistance,9207 MeteringMode,9208 LightSource,9209 Flash,920A FocalLength,9286 UserComment," &
            "A001 ColorSpace,A002 PixelXDimension,A003 PixelYDimension,A402 ExposureMode,A403 WhiteBalance,A404 DigitalZoomRatio,A405 FocalLengthIn35mmFilm,A406 SceneCaptureType," &
            "0001 GPSLatitudeRef,0002 GPSLatitude,0003 GPSLongitudeRef,0004 GPSLongitude,0006 GPSAltitude"

        Private Shared _knownExifTags As ExifTagCollection

        Private Sub New()
        End Sub

        ''' <summary>
        ''' The known tags, built on first use.
        ''' </summary>
        Public Shared ReadOnly Property KnownExifTags() As ExifTagCollection
            Get
                If _knownExifTags Is Nothing = True Then
                    Dim tags As New ExifTagCollection
                    For Each entry As String In TagList.Split(","c)
                        tags.Add(New ExifTag(Convert.ToInt32(entry.Substring(0, 4), 16), entry.Substring(5)))
                    Next
                    _knownExifTags = tags
                End If
                Return _knownExifTags
            End Get
        End Property

        ''' <summary>
        ''' Returns the tag's value as text, or "" when the image lacks it or it cannot be read; it
        ''' never throws. Numbers (several joined by spaces) and EXIF dates are formatted with the
        ''' .NET format string formatting when one is given.
        ''' </summary>
        Public Shared Function GetValueTag(ByVal tag As ExifTag, ByVal propertyItemIdList() As Integer, ByVal propertyItems() As PropertyItem, ByVal formatting As String) As String
            Try
                Dim index As Integer = Array.IndexOf(propertyItemIdList, tag.Id)
                If index < 0 Then Return ""
                Dim item As PropertyItem = propertyItems(index)
                Dim values As New List(Of IFormattable)
                Select Case item.Type
                    Case 2, 7 'ASCII, UNDEFINED
                        Dim textValue As String = System.Text.Encoding.UTF8.GetString(item.Value).Replace(ControlChars.NullChar, "").Trim()
                        Dim dateValue As DateTime
                        If formatting <> "" AndAlso DateTime.TryParseExact(textValue, ExifDateFormat, CultureInfo.InvariantCulture, DateTimeStyles.None, dateValue) = True Then Return dateValue.ToString(formatting, CultureInfo.CurrentCulture)
                        Return textValue
                    Case 1 'BYTE
                        For Each value As Byte In item.Value
                            values.Add(value)
                        Next
                    Case 3 'SHORT
                        For i As Integer = 0 To item.Value.Length - 2 Step 2
                            values.Add(BitConverter.ToUInt16(item.Value, i))
                        Next
                    Case 4, 9 'LONG, SLONG
                        For i As Integer = 0 To item.Value.Length - 4 Step 4
                            If item.Type = 4 Then values.Add(BitConverter.ToUInt32(item.Value, i)) Else values.Add(BitConverter.ToInt32(item.Value, i))
                        Next
                    Case 5, 10 'RATIONAL, SRATIONAL
                        For i As Integer = 0 To item.Value.Length - 8 Step 8
                            If item.Type = 5 Then values.Add(BitConverter.ToUInt32(item.Value, i) / BitConverter.ToUInt32(item.Value, i + 4)) Else values.Add(BitConverter.ToInt32(item.Value, i) / BitConverter.ToInt32(item.Value, i + 4))
                        Next
                End Select
                Return String.Join(" ", values.ConvertAll(Function(value As IFormattable) value.ToString(formatting, CultureInfo.CurrentCulture)))
            Catch ex As Exception
                Return ""
            End Try
        End Function

    End Class

End Namespace
