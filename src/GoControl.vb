' A user control that shows the pending image-processing actions in a label and offers a go
' button. Clicking the button only raises RequestToProcessAllImages with the control as sender, so
' the processing itself is done by whoever handles that event. InitializeControl loads the group
' box and button captions from resources through ResourceControl.
Imports System.Windows.Forms

Friend Class GoControl

    Public Event RequestToProcessAllImages As EventHandler(Of System.EventArgs)

    Public Property Actions() As String
        Get
            Return Me.uiImageProcessingActionsLabel.Text
        End Get
        Set(ByVal value As String)
            ' An empty value is replaced by the resource's no-actions message, so after an empty
            ' set the getter returns that message rather than an empty string.
            If value = "" Then
                Me.uiImageProcessingActionsLabel.Text = My.Resources.Resource.GoControl_uiImageProcessingActionsLabel_NoActions
            Else
                Me.uiImageProcessingActionsLabel.Text = value
            End If
        End Set
    End Property

    Private Sub GoControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub uiGoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiGoButton.Click
        'Raise the go event.
        RaiseEvent RequestToProcessAllImages(Me, New EventArgs)
    End Sub

    Public Sub InitializeControl()
        Me.ResourceControl()
    End Sub

    Public Sub ResourceControl()
        Me.uiActionsGroupbox.Text = My.Resources.Resource.GoControl_uiActionsGroupbox
        Me.uiGoButton.Text = My.Resources.Resource.GoControl_uiGoButton
    End Sub
End Class
