' Shows a preview of the selected image file in one of five stacked panels (image, error, no
' selection, processing, options changed), either after processing it with the current profile or
' simply loaded as is. InitializeControl fixes the mode and creates the matching processor, and
' UpdateControl then runs DoImageProcessingPreview on a fresh worker thread. That worker reaches
' the UI only through the Display and UpdateErrorPanel helpers, which re-enter themselves on the
' UI thread through Invoke. OptionsChanged stops the worker and asks for a refresh, and the
' refresh links raise RequestUpdate. InitializeControl must run before UpdateControl, because the
' worker reads the mode and processor that it sets.
Imports System.Threading
Imports System.Drawing.Imaging
Imports DalvoRix.ProfileSettings
Imports DalvoRix.AcumenImageProcessor

Friend Class ViewImageControl

    ''' <summary>
    ''' Raised by both refresh link labels with empty EventArgs; raising it starts no processing
    ''' within this control.
    ''' </summary>
    Public Event RequestUpdate As EventHandler(Of EventArgs)

#Region "Enums"

        Public Enum DisplayStyleType
            ProcessedImage
            UnProcessedImage
        End Enum

        ''' <summary>
        ''' ShowImagePanel is the delegate type used for every Invoke in this control, whatever
        ''' method it wraps, since all of them take no arguments.
        ''' </summary>
        Private Delegate Sub ShowImagePanel()
        Private Delegate Sub ShowErrorPanel()
        Private Delegate Sub ShowNoImageSelectedPanel()
        Private Delegate Sub ShowOptionsChangedPanel()
        Private Delegate Sub ShowProcessingPanel()
        Private Delegate Sub UpdateErrorPanel()

#End Region

#Region "Member Variables"

        ''' <summary>
        ''' Set once in InitializeControl; it decides which one of _processor and _processorHelper
        ''' is created, and the other stays Nothing.
        ''' </summary>
        Private _displayStyle As DisplayStyleType
        Private _processor As ImageProcessor
        Private _processorHelper As ImageProcessorHelper
        Private _theImageFile As ImageFile
        Private _theProfile As Profile
        Private _settingControlsValid As ImageSettingControlsValid
        ''' <summary>
        ''' Holds the most recently started worker; it is aborted by UpdateControl and by
        ''' OptionsChanged but is never cleared, so it may refer to a thread that has already
        ''' finished.
        ''' </summary>
        Private _processingThread As Thread

#End Region

#Region "Properties"

        Public Property TheImageFile() As ImageFile
            Get
                Return _theImageFile
            End Get
            Set(ByVal value As ImageFile)
                _theImageFile = value
            End Set
        End Property

        Public Property TheProfile() As Profile
            Get
                Return _theProfile
            End Get
            Set(ByVal value As Profile)
                _theProfile = value
            End Set
        End Property

        ''' <summary>
        ''' Read on the worker thread in processed mode only; it must be set before UpdateControl in
        ''' that mode, or SettingsValid is called on Nothing.
        ''' </summary>
        Public Property SettingControlsValid() As ImageSettingControlsValid
            Get
                Return _settingControlsValid
            End Get
            Set(ByVal value As ImageSettingControlsValid)
                _settingControlsValid = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub InitializeControl(ByVal displayStyle As DisplayStyleType)
            Me._displayStyle = displayStyle
            ' Create image processor
            Select Case displayStyle
                ' Only the object for the chosen mode is built, and DoImageProcessingPreview uses
                ' only that one, so the two modes never share a processor.
                Case DisplayStyleType.ProcessedImage
                    _processorHelper = New ImageProcessorHelper
                Case DisplayStyleType.UnProcessedImage
                    _processor = New ImageProcessor
            End Select

            ' Mono answers InvokeRequired from the thread that made a control's window, and a
            ' hidden panel has none until first used, so the windows are made here on this thread.
            Dim theHandle As IntPtr
            For Each thePanel As Control In New Control() {uiImagePanel, uiErrorPanel, uiNoSelectedImagePanel, uiProcessingPanel, uiOptionsChangedPanel, uiErrorLabel}
                theHandle = thePanel.Handle
            Next

            ' The control starts on the no-selection panel until the first UpdateControl or
            ' OptionsChanged call picks another.
            DisplayNoSelectionPanel()

            ' Called after _displayStyle is stored, because the processing label's text depends on
            ' the mode.
            Me.ResourceControl()
        End Sub

        ''' <summary>
        ''' Sets label text only, never visibility, so calling it again does not change which panel
        ''' is showing.
        ''' </summary>
        Public Sub ResourceControl()

            Me.uiErrorClickToRefreshLinkLabel.Text = My.Resources.Resource.ViewImageControl_uiErrorClickToRefreshLinkLabel
            Me.uiOptionsChangedClickToRefreshLinkLabel.Text = My.Resources.Resource.ViewImageControl_uiOptionsChangedClickToRefreshLinkLabel
            Me.uiOptionsChangedLabel.Text = My.Resources.Resource.ViewImageControl_uiOptionsChangedLabel
            Me.uiNoSelectedImageLabel.Text = My.Resources.Resource.ViewImageControl_uiNoSelectedImageLabel
            ' need to set loading text, though displaying loading panel is
            ' handled elsewhere
            Select Case Me._displayStyle
                Case DisplayStyleType.ProcessedImage
                    Me.uiProcessingLabel.Text = My.Resources.Resource.ViewImageControl_uiProcessingLabel
                Case DisplayStyleType.UnProcessedImage
                    Me.uiProcessingLabel.Text = My.Resources.Resource.ViewImageControl_uiLoadingLabel
            End Select

        End Sub

        ''' <summary>
        ''' Unlike OptionsChanged, this does not Join the aborted thread, so the old worker may
        ''' still be unwinding when the new one starts.
        ''' </summary>
        Public Sub UpdateControl()
            ' Abort Thread if currently processing
            If _processingThread IsNot Nothing Then
                _processingThread.Abort()
            End If
            GC.Collect()

            ' A new thread is created on every call, because a Thread object cannot be started a
            ' second time.
            _processingThread = New Thread(AddressOf Me.DoImageProcessingPreview)
            ' Mono ends the program when an abort lands while a starting thread takes on the
            ' caller's culture, so the worker starts without the caller's context.
            Using ExecutionContext.SuppressFlow()
                _processingThread.Start()
            End Using
        End Sub

        ''' <summary>
        ''' Runs on the worker thread. For example, in processed mode with no file it shows the
        ''' processing panel and then the no-selection panel; with invalid settings it shows the
        ''' settings error; otherwise it shows the result or a processing error.
        ''' </summary>
        Public Sub DoImageProcessingPreview()
            Try
                Select Case _displayStyle
                    Case DisplayStyleType.ProcessedImage
                        ' The processing panel comes first in both modes, so it stays visible
                        ' while the slow work below runs.
                        DisplayProcessingPanel()
                        ' If no image currently selected return and display No Selection panel
                        If _theImageFile Is Nothing Then
                            DisplayNoSelectionPanel()
                            Return
                        End If

                        ' Validate the image settings window,
                        ' If the settings are valid then currently try and process the image settings
                        If _settingControlsValid.SettingsValid() Then
                            ' Try and process the image preview at the current settings
                            Try
                                _processorHelper.ProcessImage(_theImageFile, _theProfile, False, Nothing)
                                ' The lambda reads ProcessedImage when it runs on the UI thread,
                                ' after ProcessImage has returned on this thread.
                                Me.Invoke(New ShowImagePanel(Sub() Me.uiImagePictureBox.Image = _processorHelper.ProcessedImage))
                                DisplayImagePanel()
                            Catch ex As ImageProcessorException
                                ' The message is set before the panel is shown, so the error panel
                                ' never appears with stale text.
                                UpdateErrorPanelMessageErrorProcessing()
                                DisplayErrorPanel()
                            End Try
                        Else ' Settings are in error, display error panel.
                            UpdateErrorPanelMessageErrorSettings()
                            DisplayErrorPanel()
                        End If
                    Case DisplayStyleType.UnProcessedImage
                        DisplayProcessingPanel()
                        ' If no image currently selected return and display No Selection panel
                        If _theImageFile Is Nothing Then
                            DisplayNoSelectionPanel()
                            Return
                        End If
                        Try
                            ' Load image file
                            _processor.Load(Me.TheImageFile)
                            Me.Invoke(New ShowImagePanel(Sub() Me.uiImagePictureBox.Image = _processor.ProcessImage))
                            DisplayImagePanel()
                        Catch ex As ImageProcessorException
                            UpdateErrorPanelMessageErrorProcessing()
                            DisplayErrorPanel()
                        End Try
                End Select
            Catch ex As Threading.ThreadAbortException
                GC.Collect()
            End Try
        End Sub
        ''' <summary>
        ''' Re-enters itself on the UI thread when needed; the label then shows the resource
        ''' message, two line breaks, and the per-tab error text from _settingControlsValid.
        ''' </summary>
        Private Sub UpdateErrorPanelMessageErrorSettings()
            If Me.uiErrorLabel.InvokeRequired Then
                Dim d As New ShowImagePanel(AddressOf UpdateErrorPanelMessageErrorSettings)
                Me.Invoke(d)
            Else
                Me.uiErrorLabel.Text = My.Resources.Resource.ViewImageControl_UnableToPreviewErrorInSettings_Message & vbCrLf & vbCrLf & _settingControlsValid.ErrorOnTabsString
            End If
        End Sub
        ''' <summary>
        ''' Same marshalling pattern, but with a fixed resource message and no detail text.
        ''' </summary>
        Private Sub UpdateErrorPanelMessageErrorProcessing()
            If Me.uiErrorLabel.InvokeRequired Then
                Dim d As New ShowImagePanel(AddressOf UpdateErrorPanelMessageErrorProcessing)
                Me.Invoke(d)
            Else
                Me.uiErrorLabel.Text = My.Resources.Resource.ViewImageControl_ErrorProcessingImage_Message
            End If
        End Sub
        ''' <summary>
        ''' Each Display helper makes exactly one of the five panels visible and hides the other
        ''' four, so any of them can be called in any order.
        ''' </summary>
        Private Sub DisplayImagePanel()
            If Me.uiImagePanel.InvokeRequired Then
                Dim d As New ShowImagePanel(AddressOf DisplayImagePanel)
                Me.Invoke(d)
            Else
                Me.uiImagePanel.Visible = True
                Me.uiErrorPanel.Visible = False
                Me.uiNoSelectedImagePanel.Visible = False
                Me.uiProcessingPanel.Visible = False
                Me.uiOptionsChangedPanel.Visible = False
            End If
        End Sub
        Private Sub DisplayOptionsChangedPanel()
            If uiImagePanel.InvokeRequired Then
                Dim d As New ShowImagePanel(AddressOf DisplayOptionsChangedPanel)
                Me.Invoke(d)
            Else
                Me.uiImagePanel.Visible = False
                Me.uiErrorPanel.Visible = False
                Me.uiNoSelectedImagePanel.Visible = False
                Me.uiProcessingPanel.Visible = False
                Me.uiOptionsChangedPanel.Visible = True
            End If
        End Sub

        Private Sub DisplayErrorPanel()
            If Me.uiErrorPanel.InvokeRequired Then
                Dim d As New ShowImagePanel(AddressOf DisplayErrorPanel)
                Me.Invoke(d)
            Else
                Me.uiImagePanel.Visible = False
                Me.uiErrorPanel.Visible = True
                Me.uiNoSelectedImagePanel.Visible = False
                Me.uiProcessingPanel.Visible = False
                Me.uiOptionsChangedPanel.Visible = False
            End If
        End Sub
        Private Sub DisplayNoSelectionPanel()
            ' Testing uiErrorPanel instead of the panel being shown works because
            ' InitializeControl created every panel's handle on the same thread.
            If Me.uiErrorPanel.InvokeRequired Then
                Dim d As New ShowImagePanel(AddressOf DisplayNoSelectionPanel)
                Me.Invoke(d)
            Else
                Me.uiImagePanel.Visible = False
                Me.uiErrorPanel.Visible = False
                Me.uiNoSelectedImagePanel.Visible = True
                Me.uiProcessingPanel.Visible = False
                Me.uiOptionsChangedPanel.Visible = False
            End If
        End Sub
        Private Sub DisplayProcessingPanel()
            If Me.uiErrorPanel.InvokeRequired Then
                Dim d As New ShowImagePanel(AddressOf DisplayProcessingPanel)
                Me.Invoke(d)
            Else
                Me.uiImagePanel.Visible = False
                Me.uiErrorPanel.Visible = False
                Me.uiNoSelectedImagePanel.Visible = False
                Me.uiProcessingPanel.Visible = True
                Me.uiOptionsChangedPanel.Visible = False
            End If
        End Sub
        ''' <summary>
        ''' If options changed then invalidate processing thread and display refresh message
        ''' </summary>
        Public Sub OptionsChanged()
            ' Invalidate processing thread
            If _processingThread IsNot Nothing Then
                ' Join blocks until the worker has ended, so a late panel change from it cannot
                ' replace the panel chosen below.
                _processingThread.Abort()
                _processingThread.Join()
            End If

            ' If no image selected then display no selection panel
            If _theImageFile Is Nothing Then
                ' With no file there is nothing to refresh, so the user sees the no-selection
                ' panel instead of the refresh prompt.
                DisplayNoSelectionPanel()
            Else
                ' Display options changed panel
                DisplayOptionsChangedPanel()
            End If
        End Sub

#End Region

#Region "Event Handlers"

        ''' <summary>
        ''' Both link labels raise the same event, so the owner handles a refresh after an error and
        ''' a refresh after an options change in the same way.
        ''' </summary>
        Private Sub uiOptionsChangedClickToRefreshLinkLabel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiOptionsChangedClickToRefreshLinkLabel.Click
            RaiseEvent RequestUpdate(Me, New EventArgs)
        End Sub

        Private Sub uiErrorClickToRefreshLinkLabel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiErrorClickToRefreshLinkLabel.Click
            RaiseEvent RequestUpdate(Me, New EventArgs)
        End Sub

#End Region

End Class
