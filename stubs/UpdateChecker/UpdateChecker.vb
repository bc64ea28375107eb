' Stand-in for the outside update checker (UpdateChecker.exe) that DalvoRix starts from its Help menu
' through UpdateCheckerWrapper: it shows the product, version and calling program it was given and
' says that no update source is reachable here.

''' <summary>
''' Entry point of the stand-in update checker.
''' </summary>
Module UpdateChecker

    ''' <summary>
    ''' Reads the /prod:, /ver: and /callcomp: arguments and shows them in a message.
    ''' </summary>
    Sub Main(ByVal args As String())
        Dim product As String = ""
        Dim version As String = ""
        Dim callingComponent As String = ""
        For Each argument As String In args
            Dim separator As Integer = argument.IndexOf(":"c)
            If separator < 0 Then Continue For
            Select Case argument.Substring(0, separator).ToLowerInvariant()
                Case "/prod"
                    product = argument.Substring(separator + 1)
                Case "/ver"
                    version = argument.Substring(separator + 1)
                Case "/callcomp"
                    callingComponent = argument.Substring(separator + 1)
            End Select
        Next
        MessageBox.Show("Product: " & product & vbNewLine & "Version: " & version & vbNewLine & "Calling program: " & callingComponent & vbNewLine & vbNewLine &
                        "No update source is reachable here, so updates cannot be checked.", "UpdateChecker", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

End Module
