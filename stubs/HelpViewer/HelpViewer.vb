' Stand-in for the Windows HTML Help viewer's topic call: Mono's Help.ShowHelp starts the program named
' by MONO_HELP_VIEWER with "file.chm" or "file.chm::/topic.html"; this passes the file to Debian's
' xchm, in xchm's own form "file:file.chm#xchm:/topic.html" when a topic is given.

''' <summary>
''' Entry point of the help viewer stand-in.
''' </summary>
Module HelpViewer

    ''' <summary>
    ''' Starts xchm on the help file named in the first argument, at its topic if one follows "::".
    ''' </summary>
    Sub Main(ByVal args As String())
        Dim helpFile As String = args(0)
        Dim topicStart As Integer = helpFile.IndexOf("::")
        If topicStart >= 0 Then
            helpFile = "file:" & helpFile.Substring(0, topicStart) & "#xchm:" & helpFile.Substring(topicStart + 2)
        End If
        Process.Start("xchm", """" & helpFile & """")
    End Sub

End Module
