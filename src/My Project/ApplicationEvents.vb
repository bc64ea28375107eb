Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Runs before the splash screen, which reads the saved settings. A script named on the
        ''' command line runs instead of the window, and the exit code tells whether it reported an
        ''' error.
        ''' </summary>
        Protected Overrides Function OnInitialize(ByVal commandLineArgs As System.Collections.ObjectModel.ReadOnlyCollection(Of String)) As Boolean
            Dim theCommandLineParser As New CommandLineParser
            theCommandLineParser.Parse()
            If theCommandLineParser.ClearConfigurationIsolatedStorage = True Then
                Helper.ClearIsolatedStorage()
            End If
            AcumenImageProcessor.ImageProcessor.UsingFreeImageLibrary = AcumenImageProcessor.FreeImage.FreeImageWrapper.IsAvailable()

            If theCommandLineParser.OperationMode <> CommandLineParser.ApplicationOperationMode.Normal Then
                System.Environment.ExitCode = AcumenImageProcessor.Scripting.ScriptProcessor.RunFromCommandLine(theCommandLineParser.ScriptFile, theCommandLineParser.ImageListFile)
                Return False
            End If

            Helper.LoadMirConfiguration()
            Return MyBase.OnInitialize(commandLineArgs)
        End Function

        Private Sub MyApplication_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown
            Helper.SaveMirConfiguration()
        End Sub

        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            Dim theErrorForm As New ErrorForm
            theErrorForm.TheException = e.Exception
            theErrorForm.ShowDialog()
        End Sub

    End Class

End Namespace
