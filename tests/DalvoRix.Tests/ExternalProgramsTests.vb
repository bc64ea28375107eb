Imports System.IO
Imports DalvoRix.AcumenImageProcessor

''' <summary>
''' What the main window hands to other programs: help topics in the built help file, a listed
''' image's properties, web links and the update checker.
''' </summary>
Public Class ExternalProgramsTests

    ''' <summary>
    ''' Writes a shell program that appends the echoed words to the log, which starts empty.
    ''' </summary>
    Private Shared Sub WriteLoggingProgram(ByVal program As String, ByVal words As String, ByVal log As String)
        ' The words are pasted into the echo as shell text, so a caller's "$1" or "$#" expands to
        ' the script's own arguments on each run. chmod makes the script runnable. Deleting the
        ' log afterwards, which does nothing if it is absent, means the log's existence or line
        ' count shows calls made after this point.
        File.WriteAllText(program, "#!/bin/sh" & vbLf & "echo " & words & " >> " & log & vbLf)
        Process.Start("chmod", "+x " & program).WaitForExit()
        File.Delete(log)
    End Sub

    ''' <summary>
    ''' Each pane's help keyword must appear in the compiled help file as "/" followed by the
    ''' keyword. The file's bytes are read as ASCII so that the page names inside it can be searched
    ''' as plain text.
    ''' </summary>
    <Fact>
    Public Sub EveryHelpTopicTheWindowSetsIsAPageOfTheHelpFileBuiltBesideTheProgram()
        ' The build puts the program and its help file into bin/ at the repository root.
        Dim programFolder As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../bin"))
        Using theForm As MainForm = ShowMainForm()
            ' HelpNamespace may hold a Windows-style path. Turning backslashes into slashes lets
            ' GetFileName take the last part on this system, and that name is then looked up in
            ' bin/.
            Dim helpFile As String = Path.Combine(programFolder, Path.GetFileName(theForm.uiHelpProvider.HelpNamespace.Replace("\", "/")))
            Dim contents As String = Text.Encoding.ASCII.GetString(File.ReadAllBytes(helpFile))
            For Each pane As Control In New Control() {theForm, theForm.uiImageFilesControl, theForm.uiSelectImagesControl, theForm.uiProcessingOptionsControl,
                                                       theForm.uiCroppingOptionsControl, theForm.uiResizingOptionsControl, theForm.uiRotateAndFlipOptionsControl,
                                                       theForm.uiBorderOptionsControl, theForm.uiTextOptionsControl, theForm.uiImageOverlayOptionsControl,
                                                       theForm.uiSaveOptionsControl, theForm.uiGoControl, theForm.uiUnProcessedViewImageControl, theForm.uiProcessedViewImageControl}
                Assert.Contains("/" & theForm.uiHelpProvider.GetHelpKeyword(pane), contents)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub HelpMenuOpensTheHelpFileAndF1OpensTheFocusedPanesPage()
        ' Mono's Help.ShowHelp starts the program MONO_HELP_VIEWER names with the file and topic.
        Dim viewer As String = Path.Combine(Path.GetTempPath(), "dalvorix-help-viewer.sh")
        Dim asked As String = Path.Combine(Path.GetTempPath(), "dalvorix-help-viewer.txt")
        ' The viewer logs its first argument once per call. The Help menu should pass the file
        ' alone, and F1 should pass file::/page, giving two lines.
        WriteLoggingProgram(viewer, """$1""", asked)
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer)
        Try
            Using theForm As MainForm = ShowMainForm()
                ClickTool(theForm, "uiHelpTool")
                theForm.uiGoControl.uiGoButton.Focus()
                Dim f1 As New Message
                ' F1 is sent through the form's protected ProcessCmdKey, reached by reflection, as
                ' a key press would be. The Go button was focused just before, so the topic should
                ' be the Go pane's page.
                GetType(Form).GetMethod("ProcessCmdKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(theForm, New Object() {f1, Keys.F1})
                ' The viewer runs as a separate process, so the test waits until both of its lines
                ' are in the log.
                WaitFor(Function() File.Exists(asked) AndAlso File.ReadAllLines(asked).Length = 2)
                Dim lines As String() = File.ReadAllLines(asked)
                Assert.EndsWith("DalvoRix.chm", lines(0))
                Assert.EndsWith("DalvoRix.chm::/pnlgo.html", lines(1))
            End Using
        Finally
            ' The variable is cleared in Finally so that later tests see no help viewer set, even
            ' if an assertion fails.
            Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub PurchaseOnTheHelpMenuHandsItsLinkToTheDesktopOpener()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "dalvorix-opener")
        Dim asked As String = Path.Combine(folder, "asked.txt")
        Directory.CreateDirectory(folder)
        ' The fake xdg-open is put first on PATH so that it is found before any real one. It logs
        ' the argument count and the first argument, so a leading "1" shows that the link arrived
        ' as a single argument.
        WriteLoggingProgram(Path.Combine(folder, "xdg-open"), """$# $1""", asked)
        Dim searchPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", folder & ":" & searchPath)
        Try
            Using theForm As MainForm = ShowMainForm()
                ClickTool(theForm, "uiPurchaseCommercialLicenseTool")
                WaitFor(Function() File.Exists(asked))
                Assert.Equal(New String() {"1 http://www.productsite.example/commercial.aspx"}, File.ReadAllLines(asked))
            End Using
        Finally
            ' PATH is restored in Finally even when the assertion fails.
            Environment.SetEnvironmentVariable("PATH", searchPath)
        End Try
    End Sub

    <Fact>
    Public Sub AStartedUpdateCheckerCountsAsRunningUntilItExits()
        ' Under Mono every managed program is named mono-sgen, so the started checker is what counts.
        Dim checkerField As Reflection.FieldInfo = GetType(UpdateCheckerWrapper).GetField("_updateCheckerProcess", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
        ' A sleeping process is placed in the wrapper's private shared field, as if it were a
        ' checker the wrapper had started.
        Dim checker As Process = Process.Start("sleep", "30")
        checkerField.SetValue(Nothing, checker)
        Try
            Assert.True(UpdateCheckerWrapper.IsUpdateCheckerAlreadyRunning())
            checker.Kill()
            ' WaitForExit makes sure the process has really ended before the second check. The
            ' Finally clears the field so that no later test sees this process.
            checker.WaitForExit()
            Assert.False(UpdateCheckerWrapper.IsUpdateCheckerAlreadyRunning())
        Finally
            checkerField.SetValue(Nothing, Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub PropertiesOnAListedImageShowsThatFilesNameFolderAndSize()
        Dim fileName As String = Path.Combine(Path.GetTempPath(), "dalvorix-properties-test.png")
        Using theBitmap As New Bitmap(4, 4)
            theBitmap.Save(fileName, Imaging.ImageFormat.Png)
        End Using
        Using theForm As MainForm = ShowMainForm()
            ' The file is added and the grid rebuilt by InitializeControl before row 0 can be
            ' selected for the Properties item.
            theForm.uiImageFilesControl.SelectedImageFiles.Add(New ImageFile(fileName))
            theForm.uiImageFilesControl.InitializeControl()
            theForm.uiImageFilesControl.uiImageFileGrid.Rows(0).Selected = True
            theForm.uiImageFilesControl.uiPropertiesToolStripMenuItem.PerformClick()

            ' The properties window is found by its title, which is the file's name. Controls(0)
            ' is its table of labels, so the texts are the label and value pairs.
            Dim properties As Form = Application.OpenForms.Cast(Of Form)().Single(Function(f) f.Text = "dalvorix-properties-test.png")
            Dim texts As List(Of String) = properties.Controls(0).Controls.Cast(Of Control)().Select(Function(c) c.Text).ToList()
            properties.Close()
            WaitForPreviews(theForm)
            Assert.Contains(Path.GetDirectoryName(fileName), texts)
            ' The size must match the N0 and " bytes" format that the window builds.
            Assert.Contains(New FileInfo(fileName).Length.ToString("N0") & " bytes", texts)
        End Using
    End Sub

End Class
