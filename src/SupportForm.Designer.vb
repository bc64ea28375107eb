<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class SupportForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SupportForm))
        Me.uiPanel = New System.Windows.Forms.Panel
        Me.uiWebSiteLinklabel = New System.Windows.Forms.LinkLabel
        Me.uiSupportEmailLinklabel = New System.Windows.Forms.LinkLabel
        Me.uiWebLabel = New System.Windows.Forms.Label
        Me.uiEmailLabel = New System.Windows.Forms.Label
        Me.uiAddressLabel = New System.Windows.Forms.Label
        Me.uiDevelopedByPicturebox = New System.Windows.Forms.PictureBox
        Me.uiSupportInformationLabel = New System.Windows.Forms.Label
        Me.uiMultipleImageResizerLogoPicturebox = New System.Windows.Forms.PictureBox
        Me.uiOkButton = New System.Windows.Forms.Button
        Me.uiToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.uiPanel.SuspendLayout()
        CType(Me.uiDevelopedByPicturebox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiMultipleImageResizerLogoPicturebox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiPanel
        '
        Me.uiPanel.Controls.Add(Me.uiWebSiteLinklabel)
        Me.uiPanel.Controls.Add(Me.uiSupportEmailLinklabel)
        Me.uiPanel.Controls.Add(Me.uiWebLabel)
        Me.uiPanel.Controls.Add(Me.uiEmailLabel)
        Me.uiPanel.Controls.Add(Me.uiAddressLabel)
        Me.uiPanel.Controls.Add(Me.uiDevelopedByPicturebox)
        Me.uiPanel.Controls.Add(Me.uiSupportInformationLabel)
        Me.uiPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiPanel.Name = "uiPanel"
        Me.uiPanel.Size = New System.Drawing.Size(331, 368)
        Me.uiPanel.TabIndex = 12
        '
        'uiWebSiteLinklabel
        '
        Me.uiWebSiteLinklabel.AutoSize = True
        Me.uiWebSiteLinklabel.Location = New System.Drawing.Point(96, 324)
        Me.uiWebSiteLinklabel.Name = "uiWebSiteLinklabel"
        Me.uiWebSiteLinklabel.Size = New System.Drawing.Size(147, 13)
        Me.uiWebSiteLinklabel.TabIndex = 1
        Me.uiWebSiteLinklabel.TabStop = True
        Me.uiWebSiteLinklabel.Text = "SUPPORT WEB SITE HERE"
        '
        'uiSupportEmailLinklabel
        '
        Me.uiSupportEmailLinklabel.AutoSize = True
        Me.uiSupportEmailLinklabel.Location = New System.Drawing.Point(96, 300)
        Me.uiSupportEmailLinklabel.Name = "uiSupportEmailLinklabel"
        Me.uiSupportEmailLinklabel.Size = New System.Drawing.Size(127, 13)
        Me.uiSupportEmailLinklabel.TabIndex = 0
        Me.uiSupportEmailLinklabel.TabStop = True
        Me.uiSupportEmailLinklabel.Text = "SUPPORT EMAIL HERE"
        '
        'uiWebLabel
        '
        Me.uiWebLabel.AutoSize = True
        Me.uiWebLabel.Location = New System.Drawing.Point(15, 324)
        Me.uiWebLabel.Name = "uiWebLabel"
        Me.uiWebLabel.Size = New System.Drawing.Size(30, 13)
        Me.uiWebLabel.TabIndex = 24
        Me.uiWebLabel.Text = "Web"
        '
        'uiEmailLabel
        '
        Me.uiEmailLabel.AutoSize = True
        Me.uiEmailLabel.Location = New System.Drawing.Point(15, 300)
        Me.uiEmailLabel.Name = "uiEmailLabel"
        Me.uiEmailLabel.Size = New System.Drawing.Size(32, 13)
        Me.uiEmailLabel.TabIndex = 23
        Me.uiEmailLabel.Text = "Email"
        '
        'uiAddressLabel
        '
        Me.uiAddressLabel.AutoSize = True
        Me.uiAddressLabel.Location = New System.Drawing.Point(15, 170)
        Me.uiAddressLabel.Name = "uiAddressLabel"
        Me.uiAddressLabel.Size = New System.Drawing.Size(139, 13)
        Me.uiAddressLabel.TabIndex = 21
        Me.uiAddressLabel.Text = "ADDRESS LOADED HERE"
        '
        'uiDevelopedByPicturebox
        '
        Me.uiDevelopedByPicturebox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.uiDevelopedByPicturebox.Image = CType(resources.GetObject("uiDevelopedByPicturebox.Image"), System.Drawing.Image)
        Me.uiDevelopedByPicturebox.Location = New System.Drawing.Point(18, 12)
        Me.uiDevelopedByPicturebox.Name = "uiDevelopedByPicturebox"
        Me.uiDevelopedByPicturebox.Size = New System.Drawing.Size(270, 79)
        Me.uiDevelopedByPicturebox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.uiDevelopedByPicturebox.TabIndex = 20
        Me.uiDevelopedByPicturebox.TabStop = False
        '
        'uiSupportInformationLabel
        '
        Me.uiSupportInformationLabel.Location = New System.Drawing.Point(12, 104)
        Me.uiSupportInformationLabel.Name = "uiSupportInformationLabel"
        Me.uiSupportInformationLabel.Size = New System.Drawing.Size(303, 56)
        Me.uiSupportInformationLabel.TabIndex = 15
        Me.uiSupportInformationLabel.Text = "For support or product information please contact Sample Software Ltd by " & _
            "email, mail, or through the Multiple Image Resizer .NET website."
        '
        'uiMultipleImageResizerLogoPicturebox
        '
        Me.uiMultipleImageResizerLogoPicturebox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.uiMultipleImageResizerLogoPicturebox.Image = CType(resources.GetObject("uiMultipleImageResizerLogoPicturebox.Image"), System.Drawing.Image)
        Me.uiMultipleImageResizerLogoPicturebox.Location = New System.Drawing.Point(350, 12)
        Me.uiMultipleImageResizerLogoPicturebox.Name = "uiMultipleImageResizerLogoPicturebox"
        Me.uiMultipleImageResizerLogoPicturebox.Size = New System.Drawing.Size(64, 64)
        Me.uiMultipleImageResizerLogoPicturebox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.uiMultipleImageResizerLogoPicturebox.TabIndex = 13
        Me.uiMultipleImageResizerLogoPicturebox.TabStop = False
        '
        'uiOkButton
        '
        Me.uiOkButton.AutoSize = True
        Me.uiOkButton.Location = New System.Drawing.Point(344, 342)
        Me.uiOkButton.Name = "uiOkButton"
        Me.uiOkButton.Size = New System.Drawing.Size(77, 26)
        Me.uiOkButton.TabIndex = 0
        Me.uiOkButton.Text = "OK"
        Me.uiOkButton.UseVisualStyleBackColor = True
        '
        'SupportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(433, 378)
        Me.Controls.Add(Me.uiOkButton)
        Me.Controls.Add(Me.uiMultipleImageResizerLogoPicturebox)
        Me.Controls.Add(Me.uiPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SupportForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Support"
        Me.uiPanel.ResumeLayout(False)
        Me.uiPanel.PerformLayout()
        CType(Me.uiDevelopedByPicturebox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiMultipleImageResizerLogoPicturebox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uiPanel As System.Windows.Forms.Panel
    Friend WithEvents uiDevelopedByPicturebox As System.Windows.Forms.PictureBox
    Friend WithEvents uiSupportInformationLabel As System.Windows.Forms.Label
    Friend WithEvents uiMultipleImageResizerLogoPicturebox As System.Windows.Forms.PictureBox
    Friend WithEvents uiOkButton As System.Windows.Forms.Button
    Friend WithEvents uiAddressLabel As System.Windows.Forms.Label
    Friend WithEvents uiWebLabel As System.Windows.Forms.Label
    Friend WithEvents uiEmailLabel As System.Windows.Forms.Label
    Friend WithEvents uiWebSiteLinklabel As System.Windows.Forms.LinkLabel
    Friend WithEvents uiSupportEmailLinklabel As System.Windows.Forms.LinkLabel
    Friend WithEvents uiToolTip As System.Windows.Forms.ToolTip
End Class
