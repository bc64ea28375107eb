''' <summary>
''' Shared-only helper that starts the external update checker from the application folder; the
''' private constructor keeps it from being instantiated.
''' </summary>
Friend NotInheritable Class UpdateCheckerWrapper

#Region " Constants "

    Private Const _constantUpdateCheckerProcessName As String = "UpdateChecker"
    Private Const _constantUpdateCheckerFileName As String = "UpdateChecker.exe"
    Private Const _constantUpdateCheckerCommandProduct As String = "/prod"
    Private Const _constantUpdateCheckerCommandVersion As String = "/ver"
    Private Const _constantUpdateCheckerCommandCallingComponent As String = "/callcomp"
    Private Const _constantUpdateCheckerCommandSeperator As String = ":"

#End Region

    ' Mono: every managed process is named mono-sgen, so the checker this program started is kept
    ' and counts as running until it exits.
    Private Shared _updateCheckerProcess As Process

#Region " Private Constructors "

    Private Sub New()

    End Sub

#End Region

#Region " Private Shared Methods "


    ''' <summary>
    ''' Gets fully qualified path of UpdateChecker.exe together with file name.
    ''' </summary>
    ''' <returns>Fully qualified path of UpdateChecker.exe.</returns>
    Private Shared Function GetUpdateCheckerPath() As String
        ' The folder and file name are joined with no separator, so the folder string must end
        ' with one.
        Return Helper.GetSpecialFolder(Helper.SpecialFolder.ApplicationPath) + UpdateCheckerWrapper._constantUpdateCheckerFileName
    End Function


    ''' <summary>
    ''' Exchanges current UpdateChecker.exe file with a new version if one exists.
    ''' </summary>
    Private Shared Sub InstallNewUpdateCheckerIfRequired()
        Dim updateCheckerPath As String = UpdateCheckerWrapper.GetUpdateCheckerPath()
        ' Built as folder + "UpdateChecker" + ".new", the same folder the checker path uses.
        Dim newFilePath As String = Helper.GetSpecialFolder(Helper.SpecialFolder.ApplicationPath) + System.IO.Path.GetFileNameWithoutExtension(updateCheckerPath) + ".new"

        If System.IO.File.Exists(newFilePath) Then
            ' File.Move throws if the destination exists, so the old checker is deleted first.
            ' This runs only after the running check, so the checker's file is not in use.
            System.IO.File.Delete(updateCheckerPath)
            System.IO.File.Move(newFilePath, updateCheckerPath)
        End If
    End Sub


#End Region

#Region " Public Shared Methods "

    ''' <summary>
    ''' Checks for updates
    ''' </summary>
    Public Shared Sub CheckForUpdates(ByVal applicationName As String)

        ' Is UpdateChecker installed?
        If IsUpdateCheckerInstalled() = False Then
            ' A waiting .new file is only swapped in when UpdateChecker.exe already exists.
            Exit Sub
        End If


        ' Is UpdateChecker already running?
        If IsUpdateCheckerAlreadyRunning() = True Then
            Exit Sub
        End If

        ' Install new version of UpdateChecker if required
        InstallNewUpdateCheckerIfRequired()

        Dim updateCheckerPath As String = UpdateCheckerWrapper.GetUpdateCheckerPath()
        Dim argumentsCallingComponent As String
        Dim argumentsProduct As String
        Dim argumentsProductVersion As String

        argumentsProduct = "/prod:""" + applicationName + """"
        argumentsProductVersion = "/ver:" + Application.ProductVersion
        argumentsCallingComponent = "/callcomp:""" + Application.ExecutablePath + """"


        Dim allArguments As String = argumentsProduct + " " + argumentsProductVersion + " " + argumentsCallingComponent


        Try
            _updateCheckerProcess = Process.Start(updateCheckerPath, allArguments)
        Catch ex As SystemException
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Checks if updatechecker is already running or not.
    ''' </summary>
    ''' <returns>
    ''' True if updatechecker is already running, false if not.
    ''' </returns>
    Public Shared Function IsUpdateCheckerAlreadyRunning() As Boolean

        If _updateCheckerProcess IsNot Nothing AndAlso Not _updateCheckerProcess.HasExited Then
            Return True
        End If

        ' Getting all active processes
        Dim activeProcesses() As Process = Process.GetProcesses()
        Dim currentProcess As Process
        Dim enumerator As IEnumerator

        enumerator = activeProcesses.GetEnumerator()

        ' Loop through all processes.
        Do While enumerator.MoveNext()

            currentProcess = CType(enumerator.Current, Process)

            ' Process names have no ".exe" extension. The match ignores case and folder, so any
            ' process with this name counts as running.
            If currentProcess.ProcessName.ToUpper(Globalization.CultureInfo.InvariantCulture).Trim() = UpdateCheckerWrapper._constantUpdateCheckerProcessName.ToUpper(Globalization.CultureInfo.InvariantCulture).Trim() Then
                Return True
            End If
        Loop

        Return False
    End Function


    ''' <summary>
    ''' Checks if UpdateChecker.exe exists in application folder.
    ''' </summary>
    ''' <returns>
    ''' True if UpdateChecker.exe exists in application folder, false if not.
    ''' </returns>
    Public Shared Function IsUpdateCheckerInstalled() As Boolean
        Dim updateCheckerPath As String = UpdateCheckerWrapper.GetUpdateCheckerPath()

        Return System.IO.File.Exists(updateCheckerPath)
    End Function

#End Region

End Class
