''' <summary>
''' Support dialog; its Load handler applies localised texts first and then the contact details,
''' replacing the designer's placeholder texts.
''' </summary>
Friend Class SupportForm

    'Form load event of Support form
    Private Sub SupportForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Resourcing form
        ResourceForm()

        'Assigning contact information
        uiAddressLabel.Text = "Sample Software Ltd" & vbCrLf & _
        "Suite 1" & vbCrLf & _
        "Ground Floor" & vbCrLf & _
        "Example Business Centre" & vbCrLf & _
        "Example Lane" & vbCrLf & _
        "Exampletown" & vbCrLf & _
        "EX1 1AA" & vbCrLf & _
        "United Kingdom"
        ' These texts are for display only; the Click handlers below use their own hard-coded
        ' targets, so a change here must be repeated there.
        uiWebSiteLinklabel.Text = "http://www.product.example"
        uiSupportEmailLinklabel.Text = "support@vendor.example"
    End Sub

    'Ok button to close modal dialog
    Private Sub uiOkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiOkButton.Click
        Me.Close()
    End Sub

    'Multiple Image Resizer logo click event to open web site
    Private Sub uiMultipleImageResizerLogoPicturebox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiMultipleImageResizerLogoPicturebox.Click
        ' Same target as the website link label; keep the two in step.
        Helper.OpenLink("http://www.product.example/")
    End Sub

    'Multiple Image Resizer email labellink sends request to support
    Private Sub uiSupportEmailLinklabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiSupportEmailLinklabel.Click
        'Declaring email string
        Dim supportEmailString As String = ""

        'Building the email address
        supportEmailString = "mailto:support@vendor.example"
        'Adding a ? character to start the query part
        supportEmailString += "?"
        'Specifying the subject
        supportEmailString += "subject=Support Request - Multiple Image Resizer .NET " + My.Application.Info.Version.ToString
        Helper.OpenLink(supportEmailString)
    End Sub

    'Multiple Image Resizer web site link
    Private Sub uiWebSiteLinklabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiWebSiteLinklabel.Click
        Helper.OpenLink("http://www.product.example/")
    End Sub

    'Developer logo click event to open web site
    Private Sub uiDevelopedByPicturebox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiDevelopedByPicturebox.Click
        Helper.OpenLink("http://www.vendor.example")
    End Sub

    'Resourcing the SupportForm
    Private Sub ResourceForm()
        'Resourcing form 
        Me.Text = My.Resources.Resource.SupportForm_Text
        uiSupportInformationLabel.Text = My.Resources.Resource.SupportForm_uiSupportInformationLabel
        uiEmailLabel.Text = My.Resources.Resource.SupportForm_uiEmailLabel
        uiWebLabel.Text = My.Resources.Resource.SupportForm_uiWebLabel
        uiOkButton.Text = My.Resources.Resource.StandardButtonText_OK

        'Setting tool tips
        uiToolTip.SetToolTip(uiDevelopedByPicturebox, My.Resources.Resource.AboutForm_ClickHereToVisitIxvalio)
        ' The logo and the website link share one tooltip because both open the same site.
        uiToolTip.SetToolTip(uiMultipleImageResizerLogoPicturebox, My.Resources.Resource.AboutForm_ClickHereToVisitMultipleImageResizer)
        uiToolTip.SetToolTip(uiWebSiteLinklabel, My.Resources.Resource.AboutForm_ClickHereToVisitMultipleImageResizer)
        uiToolTip.SetToolTip(uiSupportEmailLinklabel, My.Resources.Resource.SupportForm_ClickHereToEmailTechnicalSupport)
    End Sub
End Class
