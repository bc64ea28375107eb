' Sets up a localized About dialog. On load, every caption and tooltip is filled from string
' resources, then the application's version is shown. Each logo picture box opens its matching web
' page through Helper.OpenLink, and the OK button closes the dialog.
Option Strict On
Option Explicit On

Friend Class AboutForm
    Private Sub AboutForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Captions are replaced here at runtime, so designer text only shows if this call is
        ' removed.
        ResourceForm()
        ' The version is read from assembly info rather than resources, so it never needs
        ' translating; Version.ToString gives all four parts, such as 1.2.0.0.
        uiVersionNumberLabel.Text = My.Application.Info.Version.ToString()
    End Sub

    Private Sub uiOkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiOkButton.Click
        Me.Close()
    End Sub

    Private Sub uiDevelopedByPicturebox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiDevelopedByPicturebox.Click
        ' OpenLink hands the URL to the desktop, which opens it in the default browser.
        Helper.OpenLink("http://www.vendor.example")
    End Sub

    Private Sub uiDevelopedUsingFreeImagePicturebox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiDevelopedUsingFreeImagePicturebox.Click
        Helper.OpenLink("http://freeimage.sourceforge.net/")
    End Sub

    Private Sub uiDevelopedWithVisualStudioPicturebox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiDevelopedWithVisualStudioPicturebox.Click
        Helper.OpenLink("http://msdn.microsoft.com/vstudio/")
    End Sub


    Private Sub uiMultipleImageResizerLogoPicturebox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiMultipleImageResizerLogoPicturebox.Click
        Helper.OpenLink("http://www.imageresizer.example/")
    End Sub

#Region "Resource Form"
    ''' <summary>
    ''' Each label, button and tooltip takes its text from the resource class, so the form follows
    ''' the current UI culture. A new control needs its own line here to be localized.
    ''' </summary>
    Private Sub ResourceForm()
        Me.Text = My.Resources.Resource.AboutForm_Text
        Me.uiVersionLabel.Text = My.Resources.Resource.AboutForm_uiVersionLabel
        Me.uiCopyrightLabel.Text = My.Resources.Resource.AboutForm_uiCopyrightLabel
        Me.uiDevelopedByLabel.Text = My.Resources.Resource.AboutForm_uiDevelopedByLabel
        Me.uiDevelopedWithLabel.Text = My.Resources.Resource.AboutForm_uiDevelopedWithLabel
        Me.uiDevelopedUsingFreeImageLabel.Text = My.Resources.Resource.AboutForm_uiDevelopedUsingLabel
        Me.uiFreeImageFIPLLabel.Text = My.Resources.Resource.AboutForm_uiFreeImageFIPLLabel
        Me.uiWarningLabel.Text = My.Resources.Resource.AboutForm_uiWarningLabel


        ' The OK text comes from a shared standard-button entry rather than a key specific to this
        ' form.
        Me.uiOkButton.Text = My.Resources.Resource.StandardButtonText_OK

        ' Each tooltip belongs to a picture box that has a click handler above.
        Me.uiToolTip.SetToolTip(Me.uiDevelopedByPicturebox, My.Resources.Resource.AboutForm_ClickHereToVisitIxvalio)
        Me.uiToolTip.SetToolTip(Me.uiDevelopedUsingFreeImagePicturebox, My.Resources.Resource.AboutForm_ClickHereToVisitFreeImage)
        Me.uiToolTip.SetToolTip(Me.uiDevelopedWithVisualStudioPicturebox, My.Resources.Resource.AboutForm_ClickHereToVisitMicrosoftVisualStudio)
        Me.uiToolTip.SetToolTip(Me.uiMultipleImageResizerLogoPicturebox, My.Resources.Resource.AboutForm_ClickHereToVisitMultipleImageResizer)
    End Sub
#End Region
End Class
