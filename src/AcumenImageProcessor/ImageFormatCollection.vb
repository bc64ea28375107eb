' Holds the list of image formats and answers queries over it: which file extensions can be
' loaded, what file-dialog filter string to show, and which format matches an extension or a
' format enum value. Whether a format counts as loadable depends on both its own CanLoad flag and
' ImageProcessor.UsingFreeImageLibrary. The two loadable-format queries apply the same rule.
' Lookups scan in list order and return the first match, so calling Sort changes which format wins
' when several share an extension or enum value.
Option Strict Off
Option Explicit On 
Imports System.ComponentModel
Imports System.Collections.ObjectModel

Namespace AcumenImageProcessor


    Friend Class ImageFormatCollection
        Inherits System.Collections.ObjectModel.Collection(Of ImageFormat)

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' The parameterless base constructor backs Items with a List(Of ImageFormat), so this cast
        ''' holds; ordering comes from ImageFormat's default comparer.
        ''' </summary>
        Public Sub Sort()
            DirectCast(Items, List(Of ImageFormat)).Sort()
        End Sub

        Public ReadOnly Property GetSupportedLoadExtensions() As Specialized.StringCollection
            Get
                Dim retval As New Specialized.StringCollection()
                Dim usingFreeImage As Boolean = ImageProcessor.UsingFreeImageLibrary
                For Each format As ImageFormat In Me
                    If format.CanLoad Then
                        ' Without FreeImage, only formats that load natively are kept.
                        If Not usingFreeImage And Not format.NativelyCanLoad Then
                            Continue For
                        End If
                        For Each validExtension As String In format.ValidExtensions
                            retval.Add(validExtension)
                        Next
                    End If
                Next
                Return retval
            End Get
        End Property

        ''' <summary>
        ''' Builds a file-dialog filter of Description(pattern)|pattern pairs joined by "|". For
        ''' example, extensions a and b become "Desc(*a;*b)|*a;*b". With includeAllFiles, an "All
        ''' Supported Files" pair covering every kept extension is put first.
        ''' </summary>
        Public Function CreateSupportedImageFormatOpenFilter(ByVal includeAllFiles As Boolean) As String
            Dim usingFreeImage As Boolean = ImageProcessor.UsingFreeImageLibrary
            Dim openFilter As New System.Text.StringBuilder()
            Dim allImageExtentions As New System.Text.StringBuilder()
            For Each format As ImageFormat In Me
                If format.CanLoad Then
                    If Not usingFreeImage And Not format.NativelyCanLoad Then
                        Continue For
                    End If
                    Dim formatExtentions As New System.Text.StringBuilder()
                    For Each validExtension As String In format.ValidExtensions
                        formatExtentions.Append("*")
                        formatExtentions.Append(validExtension)
                        formatExtentions.Append(";")
                    Next
                    allImageExtentions.Append(formatExtentions.ToString)
                    ' Drops the separator after the last pattern so the dialog sees a clean list.
                    If formatExtentions.ToString.EndsWith(";") Then
                        formatExtentions.Remove(formatExtentions.Length - 1, 1)
                    End If
                    ' A loadable format with no extensions gets no filter entry.
                    If formatExtentions.ToString = "" Then
                        Continue For
                    End If
                    openFilter.Append(format.Description)
                    openFilter.Append("(")
                    openFilter.Append(formatExtentions)
                    openFilter.Append(")|")
                    openFilter.Append(formatExtentions)
                    openFilter.Append("|")
                End If
            Next
            ' Removes the trailing pair separator left by the last format.
            If openFilter.ToString.EndsWith("|") Then
                openFilter.Remove(openFilter.Length - 1, 1)
            End If
            If includeAllFiles Then
                Dim allSupportedFilesString As String = "All Supported Files(" & allImageExtentions.ToString & ")|" & allImageExtentions.ToString & "|" & openFilter.ToString
                openFilter = New System.Text.StringBuilder(allSupportedFilesString)
            End If
            Return openFilter.ToString
        End Function

        Public Function GetImageFormatFromExtension(ByVal extension As String) As ImageFormat
            ' A null extension is treated as an empty string. The lowered text must equal a stored
            ' extension exactly, and the first match in list order is returned.
            If IsNothing(extension) Then extension = ""
            extension = extension.ToLower(System.Globalization.CultureInfo.InvariantCulture)
            For Each format As ImageFormat In Me
                For Each validExtension As String In format.ValidExtensions
                    If extension = validExtension Then
                        Return format
                    End If
                Next
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Returns the first format whose Format equals the given value, or Nothing if none does.
        ''' </summary>
        Public Function GetImageFormatFromSupportedImageFileFormat(ByVal format As ImageProcessor.SupportedImageFileFormat) As ImageFormat
            For Each foundType As ImageFormat In Me
                If format = foundType.Format Then
                    Return foundType
                End If
            Next
            Return Nothing
        End Function

    End Class

End Namespace
