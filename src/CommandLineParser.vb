''' <summary>
''' Reads the process's command-line arguments once, when Parse is called, and exposes the result
''' through read-only properties. Before Parse runs, the properties keep their initial values: empty
''' paths, no clear flag, and the Normal mode. Switches are recognised only when they begin with
''' "/", and their names are matched case-insensitively; all other arguments are ignored. A file
''' path is kept only if that file exists, and a later valid path replaces an earlier one. The mode
''' is derived last: a script plus an image list gives ParseScriptAndProcess, a script alone gives
''' ParseScriptOnly, and an image list without a script still gives Normal.
''' </summary>
Friend Class CommandLineParser

    Private _scriptFile As String = ""
    Private _imageListFile As String = ""

    Private _operationMode As ApplicationOperationMode
    Private _clearConfigurationIsolatedStorage As Boolean = False

    Public Enum ApplicationOperationMode
        Normal
        ParseScriptOnly
        ParseScriptAndProcess
    End Enum

    Public ReadOnly Property ScriptFile() As String
        Get
            Return _scriptFile
        End Get
    End Property

    Public ReadOnly Property ImageListFile() As String
        Get
            Return _imageListFile
        End Get
    End Property

    Public ReadOnly Property OperationMode() As ApplicationOperationMode
        Get
            Return _operationMode
        End Get
    End Property

    Public ReadOnly Property ClearConfigurationIsolatedStorage() As Boolean
        Get
            Return _clearConfigurationIsolatedStorage
        End Get
    End Property

    Public Sub Parse()

        Dim arg As String

        For Each arg In My.Application.CommandLineArgs
            If arg.Trim.StartsWith("/") Then
                If arg.Trim.ToLowerInvariant.StartsWith("/scriptfile=") Then
                    Dim possibleFileName As String = arg.Trim.Substring("/scriptfile=".Length)
                    If System.IO.File.Exists(possibleFileName) Then
                        _scriptFile = possibleFileName
                    End If
                ElseIf arg.Trim.ToLowerInvariant.StartsWith("/imagelistfile=") Then
                    Dim possibleFileName As String = arg.Trim.Substring("/imagelistfile=".Length)
                    If System.IO.File.Exists(possibleFileName) Then
                        _imageListFile = possibleFileName
                    End If
                ElseIf arg.Trim.ToLowerInvariant.StartsWith("/clearconfig") Then
                    _clearConfigurationIsolatedStorage = True
                End If
            End If
        Next

        If _scriptFile <> "" And _imageListFile <> "" Then
            _operationMode = ApplicationOperationMode.ParseScriptAndProcess
        ElseIf _scriptFile <> "" Then
            _operationMode = ApplicationOperationMode.ParseScriptOnly
        Else
            _operationMode = ApplicationOperationMode.Normal
        End If

    End Sub

End Class
