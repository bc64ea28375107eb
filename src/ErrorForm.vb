''' <summary>
''' Shows a report of an exception that the caller must put in TheException before the form loads.
''' The Load handler builds one text block and places it in the text box. The block holds the
''' application version, machine and display details, the exception's message, source and stack
''' trace, and its first inner exception if there is one. Each of the three sections runs in its own
''' Try, so a failure appends a short note and the later sections still run. The copy button and the
''' link label then use that report and the application version.
''' </summary>
Friend Class ErrorForm
    ''' <summary>
    ''' If this is Nothing when the form loads, reading Message throws in the second Try and
    ''' checking InnerException throws in the third, so the report shows both failure notes instead
    ''' of the details.
    ''' </summary>
    Private _theException As Exception

    Private Sub uiOkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiOkButton.Click
        Me.Close()
    End Sub

    Private Sub ErrorForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Captions come from resources before the report is built, so the labels are set even if
        ' building the report fails partway.
        ResourceForm()

        Me.uiSupportEmailLinklabel.Text = "support@imagetools.example"

        Dim Err As Exception
        Dim strError As String = ""
        strError = strError & "Software: " & vbNewLine & vbNewLine
        strError = strError & "Multiple Image Resizer .NET" & vbNewLine & vbNewLine
        ' If any machine query throws, the lines already added stay, the note is appended, and the
        ' exception sections below still run.
        Try
            strError = strError & "Software Version: " & vbNewLine & vbNewLine
            strError = strError & Application.ProductVersion & vbNewLine & vbNewLine
            strError = strError & "Machine Information: " & vbNewLine & vbNewLine
            strError = strError & "Operating System Name: " & My.Computer.Info.OSFullName & vbNewLine
            strError = strError & "Operating System Platform: " & My.Computer.Info.OSPlatform & vbNewLine
            strError = strError & "Operating System Version: " & My.Computer.Info.OSVersion & vbNewLine
            ' Memory figures are raw byte counts from My.Computer.Info.
            strError = strError & "Total Physical Memory: " & My.Computer.Info.TotalPhysicalMemory.ToString(System.Globalization.CultureInfo.CurrentCulture) & vbNewLine
            strError = strError & "Total Virtual Memory: " & My.Computer.Info.TotalVirtualMemory.ToString(System.Globalization.CultureInfo.CurrentCulture) & vbNewLine
            strError = strError & "Available Physical Memory: " & My.Computer.Info.AvailablePhysicalMemory.ToString(System.Globalization.CultureInfo.CurrentCulture) & vbNewLine
            strError = strError & "Available Virtual Memory: " & My.Computer.Info.AvailableVirtualMemory.ToString(System.Globalization.CultureInfo.CurrentCulture) & vbNewLine
            ' My.Computer.Screen is the primary display, so other monitors are not reported.
            strError = strError & "Display Width: " & My.Computer.Screen.Bounds.Width.ToString(System.Globalization.CultureInfo.CurrentCulture) & vbNewLine
            strError = strError & "Display Height: " & My.Computer.Screen.Bounds.Height.ToString(System.Globalization.CultureInfo.CurrentCulture) & vbNewLine
            strError = strError & "Display Bits Per Pixel: " & My.Computer.Screen.BitsPerPixel.ToString(System.Globalization.CultureInfo.CurrentCulture) & vbNewLine & vbNewLine
        Catch ex As Exception
            Err = ex
            strError = strError & "Failed to load system information an error was detected whilst retrieving the information!" & vbNewLine & vbNewLine
        End Try
        Try
            strError = strError & "Error Message:" & vbNewLine & vbNewLine
            strError = strError & _theException.Message() & vbNewLine & vbNewLine
            strError = strError & "Error Source:" & vbNewLine & vbNewLine
            strError = strError & _theException.Source & vbNewLine & vbNewLine
            strError = strError & "Error Stack Trace:" & vbNewLine & vbNewLine
            ' No newline follows the stack trace, which is why the inner section below begins with
            ' two line breaks of its own.
            strError = strError & _theException.StackTrace
        Catch ex As Exception
            Err = ex
            strError = strError & "Failed to load the main exception!" & vbNewLine & vbNewLine
        End Try
        Try
            ' Only one level is reported, so an inner exception's own InnerException is left out.
            If _theException.InnerException IsNot Nothing Then
                strError = strError & vbNewLine & vbNewLine & "Inner Error Message:" & vbNewLine & vbNewLine
                strError = strError & _theException.InnerException.Message() & vbNewLine & vbNewLine
                strError = strError & "Inner Error Source:" & vbNewLine & vbNewLine
                strError = strError & _theException.InnerException.Source & vbNewLine & vbNewLine
                strError = strError & "Inner Error Stack Trace:" & vbNewLine & vbNewLine
                strError = strError & _theException.InnerException.StackTrace & vbNewLine & vbNewLine
            End If
        Catch ex As Exception
            Err = ex
            strError = strError & "Failed to load the inner exception!" & vbNewLine & vbNewLine
        End Try

        ' The copy button reads the report back from this text box.
        Me.uiErrorMessageTextbox.Text = strError
    End Sub

    ''' <summary>
    ''' The Load handler reads this, so it must be set before the form is shown.
    ''' </summary>
    Public Property TheException() As Exception
        Get
            Return _theException
        End Get
        Set(ByVal value As Exception)
            _theException = value
        End Set
    End Property

    Private Sub uiCopyErrorToClipboardButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiCopyErrorToClipboardButton.Click
        ' The report always starts with header text, so the text passed here is never empty.
        Clipboard.SetText(Me.uiErrorMessageTextbox.Text)
    End Sub

    Private Sub uiSupportEmailLinklabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiSupportEmailLinklabel.Click
        Dim strEmailTo As String = ""

        strEmailTo = "mailto:support@imagetools.example"
        strEmailTo = strEmailTo & "?"
        strEmailTo = strEmailTo & "subject=Error Report - Multiple Image Resizer .NET " & My.Application.Info.Version.ToString()
        Helper.OpenLink(strEmailTo)
    End Sub

    ''' <summary>
    ''' The OK button uses the shared standard button text, while every other caption uses a text
    ''' specific to this form.
    ''' </summary>
    Private Sub ResourceForm()
        Me.Text = My.Resources.Resource.ErrorForm_Text
        Me.uiErrorLabel1.Text = My.Resources.Resource.ErrorForm_uiErrorLabel1
        Me.uiErrorLabel2.Text = My.Resources.Resource.ErrorForm_uiErrorLabel2
        Me.uiErrorLabel3.Text = My.Resources.Resource.ErrorForm_uiErrorLabel3
        Me.uiCopyErrorToClipboardButton.Text = My.Resources.Resource.ErrorForm_uiCopyErrorToClipboardButton
        Me.uiOkButton.Text = My.Resources.Resource.StandardButtonText_OK
        Me.uiEmailLabel.Text = My.Resources.Resource.ErrorForm_uiEmailLabel
    End Sub
End Class
