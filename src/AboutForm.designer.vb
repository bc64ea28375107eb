<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutForm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AboutForm))
        Me.uiPanel = New System.Windows.Forms.Panel()
        Me.uiFreeImageFIPLLabel = New System.Windows.Forms.Label()
        Me.uiDevelopedUsingFreeImagePicturebox = New System.Windows.Forms.PictureBox()
        Me.uiDevelopedWithVisualStudioPicturebox = New System.Windows.Forms.PictureBox()
        Me.uiDevelopedByPicturebox = New System.Windows.Forms.PictureBox()
        Me.uiDevelopedUsingFreeImageLabel = New System.Windows.Forms.Label()
        Me.uiDevelopedWithLabel = New System.Windows.Forms.Label()
        Me.uiDevelopedByLabel = New System.Windows.Forms.Label()
        Me.uiCopyrightLabel = New System.Windows.Forms.Label()
        Me.uiVersionNumberLabel = New System.Windows.Forms.Label()
        Me.uiVersionLabel = New System.Windows.Forms.Label()
        Me.uiProductLabel = New System.Windows.Forms.Label()
        Me.uiMultipleImageResizerLogoPicturebox = New System.Windows.Forms.PictureBox()
        Me.uiWarningLabel = New System.Windows.Forms.Label()
        Me.uiOkButton = New System.Windows.Forms.Button()
        Me.uiToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.uiPanel.SuspendLayout()
        CType(Me.uiDevelopedUsingFreeImagePicturebox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiDevelopedWithVisualStudioPicturebox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiDevelopedByPicturebox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiMultipleImageResizerLogoPicturebox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiPanel
        '
        Me.uiPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.uiPanel.Controls.Add(Me.uiFreeImageFIPLLabel)
        Me.uiPanel.Controls.Add(Me.uiDevelopedUsingFreeImagePicturebox)
        Me.uiPanel.Controls.Add(Me.uiDevelopedWithVisualStudioPicturebox)
        Me.uiPanel.Controls.Add(Me.uiDevelopedByPicturebox)
        Me.uiPanel.Controls.Add(Me.uiDevelopedUsingFreeImageLabel)
        Me.uiPanel.Controls.Add(Me.uiDevelopedWithLabel)
        Me.uiPanel.Controls.Add(Me.uiDevelopedByLabel)
        Me.uiPanel.Controls.Add(Me.uiCopyrightLabel)
        Me.uiPanel.Controls.Add(Me.uiVersionNumberLabel)
        Me.uiPanel.Controls.Add(Me.uiVersionLabel)
        Me.uiPanel.Controls.Add(Me.uiProductLabel)
        Me.uiPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiPanel.Name = "uiPanel"
        Me.uiPanel.Size = New System.Drawing.Size(331, 492)
        Me.uiPanel.TabIndex = 12
        '
        'uiFreeImageFIPLLabel
        '
        Me.uiFreeImageFIPLLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uiFreeImageFIPLLabel.Location = New System.Drawing.Point(16, 434)
        Me.uiFreeImageFIPLLabel.Name = "uiFreeImageFIPLLabel"
        Me.uiFreeImageFIPLLabel.Size = New System.Drawing.Size(288, 49)
        Me.uiFreeImageFIPLLabel.TabIndex = 24
        Me.uiFreeImageFIPLLabel.Text = "This software uses FreeImage open source image library. See http://freeimage.sour" & _
            "ceforge.net for details. FreeImage is used under the FIPL, version 1.0."
        Me.uiFreeImageFIPLLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'uiDevelopedUsingFreeImagePicturebox
        '
        Me.uiDevelopedUsingFreeImagePicturebox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.uiDevelopedUsingFreeImagePicturebox.Image = CType(resources.GetObject("uiDevelopedUsingFreeImagePicturebox.Image"), System.Drawing.Image)
        Me.uiDevelopedUsingFreeImagePicturebox.Location = New System.Drawing.Point(18, 351)
        Me.uiDevelopedUsingFreeImagePicturebox.Name = "uiDevelopedUsingFreeImagePicturebox"
        Me.uiDevelopedUsingFreeImagePicturebox.Size = New System.Drawing.Size(267, 71)
        Me.uiDevelopedUsingFreeImagePicturebox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.uiDevelopedUsingFreeImagePicturebox.TabIndex = 23
        Me.uiDevelopedUsingFreeImagePicturebox.TabStop = False
        '
        'uiDevelopedWithVisualStudioPicturebox
        '
        Me.uiDevelopedWithVisualStudioPicturebox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.uiDevelopedWithVisualStudioPicturebox.Image = CType(resources.GetObject("uiDevelopedWithVisualStudioPicturebox.Image"), System.Drawing.Image)
        Me.uiDevelopedWithVisualStudioPicturebox.Location = New System.Drawing.Point(19, 248)
        Me.uiDevelopedWithVisualStudioPicturebox.Name = "uiDevelopedWithVisualStudioPicturebox"
        Me.uiDevelopedWithVisualStudioPicturebox.Size = New System.Drawing.Size(267, 66)
        Me.uiDevelopedWithVisualStudioPicturebox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.uiDevelopedWithVisualStudioPicturebox.TabIndex = 21
        Me.uiDevelopedWithVisualStudioPicturebox.TabStop = False
        '
        'uiDevelopedByPicturebox
        '
        Me.uiDevelopedByPicturebox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.uiDevelopedByPicturebox.Image = CType(resources.GetObject("uiDevelopedByPicturebox.Image"), System.Drawing.Image)
        Me.uiDevelopedByPicturebox.Location = New System.Drawing.Point(18, 136)
        Me.uiDevelopedByPicturebox.Name = "uiDevelopedByPicturebox"
        Me.uiDevelopedByPicturebox.Size = New System.Drawing.Size(270, 79)
        Me.uiDevelopedByPicturebox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.uiDevelopedByPicturebox.TabIndex = 20
        Me.uiDevelopedByPicturebox.TabStop = False
        '
        'uiDevelopedUsingFreeImageLabel
        '
        Me.uiDevelopedUsingFreeImageLabel.AutoSize = True
        Me.uiDevelopedUsingFreeImageLabel.Location = New System.Drawing.Point(17, 333)
        Me.uiDevelopedUsingFreeImageLabel.Name = "uiDevelopedUsingFreeImageLabel"
        Me.uiDevelopedUsingFreeImageLabel.Size = New System.Drawing.Size(87, 13)
        Me.uiDevelopedUsingFreeImageLabel.TabIndex = 19
        Me.uiDevelopedUsingFreeImageLabel.Text = "Developed using"
        '
        'uiDevelopedWithLabel
        '
        Me.uiDevelopedWithLabel.AutoSize = True
        Me.uiDevelopedWithLabel.Location = New System.Drawing.Point(15, 231)
        Me.uiDevelopedWithLabel.Name = "uiDevelopedWithLabel"
        Me.uiDevelopedWithLabel.Size = New System.Drawing.Size(81, 13)
        Me.uiDevelopedWithLabel.TabIndex = 17
        Me.uiDevelopedWithLabel.Text = "Developed with"
        '
        'uiDevelopedByLabel
        '
        Me.uiDevelopedByLabel.AutoSize = True
        Me.uiDevelopedByLabel.Location = New System.Drawing.Point(15, 120)
        Me.uiDevelopedByLabel.Name = "uiDevelopedByLabel"
        Me.uiDevelopedByLabel.Size = New System.Drawing.Size(73, 13)
        Me.uiDevelopedByLabel.TabIndex = 16
        Me.uiDevelopedByLabel.Text = "Developed by"
        '
        'uiCopyrightLabel
        '
        Me.uiCopyrightLabel.Location = New System.Drawing.Point(15, 77)
        Me.uiCopyrightLabel.Name = "uiCopyrightLabel"
        Me.uiCopyrightLabel.Size = New System.Drawing.Size(301, 38)
        Me.uiCopyrightLabel.TabIndex = 15
        Me.uiCopyrightLabel.Text = "Copyright © 2000-2006 Contoso Imaging"
        '
        'uiVersionNumberLabel
        '
        Me.uiVersionNumberLabel.AutoSize = True
        Me.uiVersionNumberLabel.Location = New System.Drawing.Point(63, 45)
        Me.uiVersionNumberLabel.Name = "uiVersionNumberLabel"
        Me.uiVersionNumberLabel.Size = New System.Drawing.Size(93, 13)
        Me.uiVersionNumberLabel.TabIndex = 14
        Me.uiVersionNumberLabel.Text = "X.X.XXXX.XXXXX"
        '
        'uiVersionLabel
        '
        Me.uiVersionLabel.AutoSize = True
        Me.uiVersionLabel.Location = New System.Drawing.Point(15, 45)
        Me.uiVersionLabel.Name = "uiVersionLabel"
        Me.uiVersionLabel.Size = New System.Drawing.Size(42, 13)
        Me.uiVersionLabel.TabIndex = 13
        Me.uiVersionLabel.Text = "Version"
        '
        'uiProductLabel
        '
        Me.uiProductLabel.AutoSize = True
        Me.uiProductLabel.Location = New System.Drawing.Point(15, 15)
        Me.uiProductLabel.Name = "uiProductLabel"
        Me.uiProductLabel.Size = New System.Drawing.Size(141, 13)
        Me.uiProductLabel.TabIndex = 12
        Me.uiProductLabel.Text = "Multiple Image Resizer .NET"
        '
        'uiMultipleImageResizerLogoPicturebox
        '
        Me.uiMultipleImageResizerLogoPicturebox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.uiMultipleImageResizerLogoPicturebox.Image = CType(resources.GetObject("uiMultipleImageResizerLogoPicturebox.Image"), System.Drawing.Image)
        Me.uiMultipleImageResizerLogoPicturebox.Location = New System.Drawing.Point(352, 12)
        Me.uiMultipleImageResizerLogoPicturebox.Name = "uiMultipleImageResizerLogoPicturebox"
        Me.uiMultipleImageResizerLogoPicturebox.Size = New System.Drawing.Size(64, 64)
        Me.uiMultipleImageResizerLogoPicturebox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.uiMultipleImageResizerLogoPicturebox.TabIndex = 13
        Me.uiMultipleImageResizerLogoPicturebox.TabStop = False
        '
        'uiWarningLabel
        '
        Me.uiWarningLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uiWarningLabel.Location = New System.Drawing.Point(7, 500)
        Me.uiWarningLabel.Name = "uiWarningLabel"
        Me.uiWarningLabel.Size = New System.Drawing.Size(398, 57)
        Me.uiWarningLabel.TabIndex = 14
        Me.uiWarningLabel.Text = resources.GetString("uiWarningLabel.Text")
        Me.uiWarningLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'uiOkButton
        '
        Me.uiOkButton.AutoSize = True
        Me.uiOkButton.Location = New System.Drawing.Point(344, 466)
        Me.uiOkButton.Name = "uiOkButton"
        Me.uiOkButton.Size = New System.Drawing.Size(77, 26)
        Me.uiOkButton.TabIndex = 0
        Me.uiOkButton.Text = "OK"
        Me.uiOkButton.UseVisualStyleBackColor = True
        '
        'AboutForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(433, 560)
        Me.Controls.Add(Me.uiOkButton)
        Me.Controls.Add(Me.uiWarningLabel)
        Me.Controls.Add(Me.uiMultipleImageResizerLogoPicturebox)
        Me.Controls.Add(Me.uiPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        Me.uiPanel.ResumeLayout(False)
        Me.uiPanel.PerformLayout()
        CType(Me.uiDevelopedUsingFreeImagePicturebox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiDevelopedWithVisualStudioPicturebox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiDevelopedByPicturebox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiMultipleImageResizerLogoPicturebox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uiPanel As System.Windows.Forms.Panel
    Friend WithEvents uiDevelopedUsingFreeImagePicturebox As System.Windows.Forms.PictureBox
    Friend WithEvents uiDevelopedWithVisualStudioPicturebox As System.Windows.Forms.PictureBox
    Friend WithEvents uiDevelopedByPicturebox As System.Windows.Forms.PictureBox
    Friend WithEvents uiDevelopedUsingFreeImageLabel As System.Windows.Forms.Label
    Friend WithEvents uiDevelopedWithLabel As System.Windows.Forms.Label
    Friend WithEvents uiDevelopedByLabel As System.Windows.Forms.Label
    Friend WithEvents uiCopyrightLabel As System.Windows.Forms.Label
    Friend WithEvents uiVersionNumberLabel As System.Windows.Forms.Label
    Friend WithEvents uiVersionLabel As System.Windows.Forms.Label
    Friend WithEvents uiProductLabel As System.Windows.Forms.Label
    Friend WithEvents uiMultipleImageResizerLogoPicturebox As System.Windows.Forms.PictureBox
    Friend WithEvents uiFreeImageFIPLLabel As System.Windows.Forms.Label
    Friend WithEvents uiWarningLabel As System.Windows.Forms.Label
    Friend WithEvents uiOkButton As System.Windows.Forms.Button
    Friend WithEvents uiToolTip As System.Windows.Forms.ToolTip
End Class
