Imports System.ComponentModel
Imports AcumenImageProcessorHelper
Imports DalvoRix.AcumenImageProcessor
Imports DalvoRix.ProfileSettings

''' <summary>
''' Runs the profile over every file on a BackgroundWorker, one progress step per file, and closes
''' itself when the worker finishes. ImageFilesToProcess and ProcessingProfile must be set before
''' the form loads.
''' </summary>
Friend Class MeterForm
    Inherits Form
    Private Shared _realCultureInfo As Globalization.CultureInfo
    Public Property ImageFilesToProcess() As AcumenImageProcessor.ImageFileCollection
        Get
            Return _imageFilesToProcess
        End Get
        Set(ByVal value As AcumenImageProcessor.ImageFileCollection)
            _imageFilesToProcess = value
        End Set
    End Property
    Private _imageFilesToProcess As ImageFileCollection

    Public Property ProcessingProfile() As ProfileSettings.Profile
        Get
            Return _processingProfile
        End Get
        Set(ByVal value As ProfileSettings.Profile)
            _processingProfile = value
        End Set
    End Property
    Private _processingProfile As ProfileSettings.Profile

    Private Sub MeterForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ResourceForm()

        uiProgressbar.Minimum = 0
        ' The bar has one step per file. An empty collection gives a maximum of 0, the loop does
        ' nothing and the success message is shown.
        uiProgressbar.Maximum = _imageFilesToProcess.Count
        uiProgressbar.Value = 0

        '! Remember the current Windows UI culture
        _realCultureInfo = New Globalization.CultureInfo _
            (Threading.Thread.CurrentThread.CurrentUICulture.Name)

        ' Started last so the bar range and the captured culture are ready before the worker reads
        ' them.
        processingBackgroundWorker.RunWorkerAsync()

    End Sub


    Private Sub processingBackgroundWorker_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) _
        Handles processingBackgroundWorker.DoWork

        '! Set the UI culture so that it'll get information from the correct resource file
        Threading.Thread.CurrentThread.CurrentUICulture = _realCultureInfo

        Dim theBackgroundWorker As BackgroundWorker = CType(sender, BackgroundWorker)

        ' The batch starts as a success. A failed file turns this False but the loop carries on,
        ' which gives the partial-success report.
        e.Result = True

        '! Set up processing
        Dim processorHelper As New ImageProcessorHelper()

        For Each imageFile As ImageFile In _imageFilesToProcess

            ' Cancellation is checked only between files, so the file in progress always finishes.
            If theBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit For
            End If

            Try
                processorHelper.ProcessImage(imageFile, _
                                          _processingProfile, True, theBackgroundWorker)

            Catch imageProcessorException As ImageProcessorException
                e.Result = False
                ' Shown on the form's thread, through the bar as in IncrementProgressBarValue.
                uiProgressbar.Invoke(New MethodInvoker(Sub() MessageBox.Show(Me, My.Resources.Resource.MeterForm_FailedToProcessImage_Message & _
                                 vbNewLine & vbNewLine & imageFile.FullPath, _
                                 My.Resources.Resource.MeterForm_FailedToProcessImage_Title, MessageBoxButtons.OK, _
                                 MessageBoxIcon.Error)))

            End Try

            GC.Collect()
            ' Failed files count too, so the bar reaches its maximum unless the batch is
            ' cancelled.
            IncrementProgressBarValue()

        Next

        processorHelper.Dispose()

    End Sub

    Private Sub processingBackgroundWorker_RunWorkerCompleted(ByVal sender As Object, _
      ByVal e As RunWorkerCompletedEventArgs) Handles processingBackgroundWorker.RunWorkerCompleted


        Me.Visible = False

        ' Cancellation is checked first because reading e.Result after a cancelled run throws. A
        ' run that ended with an error has no result either and gets the partial-success message.
        If e.Cancelled Then


            MessageBox.Show(Me, My.Resources.Resource.MeterForm_UserCancelledImageProcessing_Message, _
                My.Resources.Resource.MeterForm_UserCancelledImageProcessing_Title, MessageBoxButtons.OK, _
                MessageBoxIcon.Warning)

        ElseIf e.Error Is Nothing AndAlso Convert.ToBoolean(e.Result, System.Globalization.CultureInfo.InvariantCulture) Then

            MessageBox.Show(Me, My.Resources.Resource.MeterForm_ImageProcessingSuccess_Message, _
                My.Resources.Resource.MeterForm_ImageProcessingSuccess_Title, MessageBoxButtons.OK, _
                MessageBoxIcon.Information)
        Else

            MessageBox.Show(Me, My.Resources.Resource.MeterForm_ImageProcessingPartialSuccess_Message, _
                My.Resources.Resource.MeterForm_ImageProcessingPartialSuccess_Title, MessageBoxButtons.OK, _
                MessageBoxIcon.Error)
        End If

        Me.Close()

    End Sub

    Private Sub uiCancelButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiCancelButton.Click
        processingBackgroundWorker.CancelAsync()
        ' Disabled so cancel is requested once. The form stays open until the worker actually
        ' stops.
        uiCancelButton.Enabled = False
    End Sub

    ''' <summary>
    ''' Drops WM_SYSCOMMAND/SC_CLOSE, so the title bar close button and Alt+F4 can't close the form
    ''' while the worker runs. It closes only from the completion handler.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        'Ignore the system menu's Close command
        If m.Msg = &H112 And m.WParam.ToInt32 = &HF060 Then
            Return
        End If

        MyBase.WndProc(m)
    End Sub

    Private Sub ResourceForm()

        '! Form text
        Text = My.Resources.Resource.MeterForm_Text

        '! Buttons
        uiCancelButton.Text = My.Resources.Resource.StandardButtonText_Cancel
    End Sub

    Private Delegate Sub IncrementProgressBarCallBack()

    ''' <summary>
    ''' Called from the worker thread. Invoke re-enters this method on the UI thread and blocks
    ''' until the increment is done. The bar's own Invoke is used: Mono raises Load, which starts
    ''' the worker, before the form itself answers InvokeRequired, while the bar's window is made.
    ''' </summary>
    Private Sub IncrementProgressBarValue()

        If uiProgressbar.InvokeRequired Then

            Dim c As New IncrementProgressBarCallBack(AddressOf IncrementProgressBarValue)
            uiProgressbar.Invoke(c)
        Else
            uiProgressbar.Value += 1
        End If
    End Sub

End Class
