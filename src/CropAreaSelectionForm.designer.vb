<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CropAreaSelectionForm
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CropAreaSelectionForm))
    Me.uiImageAreaPanel = New System.Windows.Forms.Panel()
    Me.uiImagePictureBox = New System.Windows.Forms.PictureBox()
    Me.uiCropInformationPanel = New System.Windows.Forms.Panel()
    Me.uiCancelButton = New System.Windows.Forms.Button()
    Me.uiOkButton = New System.Windows.Forms.Button()
    Me.uiAreaHeightTextbox = New System.Windows.Forms.TextBox()
    Me.uiAreaWidthTextbox = New System.Windows.Forms.TextBox()
    Me.uiAreaYCoordinateTextbox = New System.Windows.Forms.TextBox()
    Me.uiAreaXCoordinateTextbox = New System.Windows.Forms.TextBox()
    Me.uiAreaHeightLabel = New System.Windows.Forms.Label()
    Me.uiAreaWidthLabel = New System.Windows.Forms.Label()
    Me.uiAreaYCoordinateLabel = New System.Windows.Forms.Label()
    Me.uiAreaXCoordinateLabel = New System.Windows.Forms.Label()
    Me.uiImageAreaPanel.SuspendLayout()
    CType(Me.uiImagePictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.uiCropInformationPanel.SuspendLayout()
    Me.SuspendLayout()
    '
    'uiImageAreaPanel
    '
    Me.uiImageAreaPanel.BackColor = System.Drawing.Color.WhiteSmoke
    Me.uiImageAreaPanel.Controls.Add(Me.uiImagePictureBox)
    Me.uiImageAreaPanel.Dock = System.Windows.Forms.DockStyle.Fill
    Me.uiImageAreaPanel.Location = New System.Drawing.Point(0, 61)
    Me.uiImageAreaPanel.Margin = New System.Windows.Forms.Padding(0)
    Me.uiImageAreaPanel.Name = "uiImageAreaPanel"
    Me.uiImageAreaPanel.Size = New System.Drawing.Size(772, 495)
    Me.uiImageAreaPanel.TabIndex = 5
    '
    'uiImagePictureBox
    '
    Me.uiImagePictureBox.Cursor = System.Windows.Forms.Cursors.Cross
    Me.uiImagePictureBox.Location = New System.Drawing.Point(229, 165)
    Me.uiImagePictureBox.Margin = New System.Windows.Forms.Padding(0)
    Me.uiImagePictureBox.Name = "uiImagePictureBox"
    Me.uiImagePictureBox.Size = New System.Drawing.Size(100, 50)
    Me.uiImagePictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.uiImagePictureBox.TabIndex = 0
    Me.uiImagePictureBox.TabStop = False
    '
    'uiCropInformationPanel
    '
    Me.uiCropInformationPanel.BackColor = System.Drawing.Color.WhiteSmoke
    Me.uiCropInformationPanel.Controls.Add(Me.uiCancelButton)
    Me.uiCropInformationPanel.Controls.Add(Me.uiOkButton)
    Me.uiCropInformationPanel.Controls.Add(Me.uiAreaHeightTextbox)
    Me.uiCropInformationPanel.Controls.Add(Me.uiAreaWidthTextbox)
    Me.uiCropInformationPanel.Controls.Add(Me.uiAreaYCoordinateTextbox)
    Me.uiCropInformationPanel.Controls.Add(Me.uiAreaXCoordinateTextbox)
    Me.uiCropInformationPanel.Controls.Add(Me.uiAreaHeightLabel)
    Me.uiCropInformationPanel.Controls.Add(Me.uiAreaWidthLabel)
    Me.uiCropInformationPanel.Controls.Add(Me.uiAreaYCoordinateLabel)
    Me.uiCropInformationPanel.Controls.Add(Me.uiAreaXCoordinateLabel)
    Me.uiCropInformationPanel.Dock = System.Windows.Forms.DockStyle.Top
    Me.uiCropInformationPanel.Location = New System.Drawing.Point(0, 0)
    Me.uiCropInformationPanel.Margin = New System.Windows.Forms.Padding(0)
    Me.uiCropInformationPanel.Name = "uiCropInformationPanel"
    Me.uiCropInformationPanel.Size = New System.Drawing.Size(772, 61)
    Me.uiCropInformationPanel.TabIndex = 4
    '
    'uiCancelButton
    '
    Me.uiCancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.uiCancelButton.Location = New System.Drawing.Point(544, 22)
    Me.uiCancelButton.Name = "uiCancelButton"
    Me.uiCancelButton.Size = New System.Drawing.Size(97, 26)
    Me.uiCancelButton.TabIndex = 26
    Me.uiCancelButton.Text = "Cancel"
    Me.uiCancelButton.UseVisualStyleBackColor = True
    '
    'uiOkButton
    '
    Me.uiOkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.uiOkButton.Location = New System.Drawing.Point(647, 22)
    Me.uiOkButton.Name = "uiOkButton"
    Me.uiOkButton.Size = New System.Drawing.Size(97, 26)
    Me.uiOkButton.TabIndex = 25
    Me.uiOkButton.Text = "OK"
    Me.uiOkButton.UseVisualStyleBackColor = True
    '
    'uiAreaHeightTextbox
    '
    Me.uiAreaHeightTextbox.Location = New System.Drawing.Point(365, 25)
    Me.uiAreaHeightTextbox.MaxLength = 5
    Me.uiAreaHeightTextbox.Name = "uiAreaHeightTextbox"
    Me.uiAreaHeightTextbox.Size = New System.Drawing.Size(91, 20)
    Me.uiAreaHeightTextbox.TabIndex = 24
    Me.uiAreaHeightTextbox.Text = "100"
    Me.uiAreaHeightTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'uiAreaWidthTextbox
    '
    Me.uiAreaWidthTextbox.Location = New System.Drawing.Point(249, 25)
    Me.uiAreaWidthTextbox.MaxLength = 5
    Me.uiAreaWidthTextbox.Name = "uiAreaWidthTextbox"
    Me.uiAreaWidthTextbox.Size = New System.Drawing.Size(91, 20)
    Me.uiAreaWidthTextbox.TabIndex = 23
    Me.uiAreaWidthTextbox.Text = "100"
    Me.uiAreaWidthTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'uiAreaYCoordinateTextbox
    '
    Me.uiAreaYCoordinateTextbox.Location = New System.Drawing.Point(130, 25)
    Me.uiAreaYCoordinateTextbox.MaxLength = 5
    Me.uiAreaYCoordinateTextbox.Name = "uiAreaYCoordinateTextbox"
    Me.uiAreaYCoordinateTextbox.Size = New System.Drawing.Size(91, 20)
    Me.uiAreaYCoordinateTextbox.TabIndex = 22
    Me.uiAreaYCoordinateTextbox.Text = "0"
    Me.uiAreaYCoordinateTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'uiAreaXCoordinateTextbox
    '
    Me.uiAreaXCoordinateTextbox.Location = New System.Drawing.Point(6, 25)
    Me.uiAreaXCoordinateTextbox.MaxLength = 5
    Me.uiAreaXCoordinateTextbox.Name = "uiAreaXCoordinateTextbox"
    Me.uiAreaXCoordinateTextbox.Size = New System.Drawing.Size(91, 20)
    Me.uiAreaXCoordinateTextbox.TabIndex = 21
    Me.uiAreaXCoordinateTextbox.Text = "0"
    Me.uiAreaXCoordinateTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'uiAreaHeightLabel
    '
    Me.uiAreaHeightLabel.AutoSize = True
    Me.uiAreaHeightLabel.Location = New System.Drawing.Point(362, 9)
    Me.uiAreaHeightLabel.Name = "uiAreaHeightLabel"
    Me.uiAreaHeightLabel.Size = New System.Drawing.Size(74, 13)
    Me.uiAreaHeightLabel.TabIndex = 20
    Me.uiAreaHeightLabel.Text = "Height (Pixels)"
    '
    'uiAreaWidthLabel
    '
    Me.uiAreaWidthLabel.AutoSize = True
    Me.uiAreaWidthLabel.Location = New System.Drawing.Point(246, 9)
    Me.uiAreaWidthLabel.Name = "uiAreaWidthLabel"
    Me.uiAreaWidthLabel.Size = New System.Drawing.Size(71, 13)
    Me.uiAreaWidthLabel.TabIndex = 19
    Me.uiAreaWidthLabel.Text = "Width (Pixels)"
    '
    'uiAreaYCoordinateLabel
    '
    Me.uiAreaYCoordinateLabel.AutoSize = True
    Me.uiAreaYCoordinateLabel.Location = New System.Drawing.Point(127, 9)
    Me.uiAreaYCoordinateLabel.Name = "uiAreaYCoordinateLabel"
    Me.uiAreaYCoordinateLabel.Size = New System.Drawing.Size(104, 13)
    Me.uiAreaYCoordinateLabel.TabIndex = 18
    Me.uiAreaYCoordinateLabel.Text = "Y Coordinate (Pixels)"
    '
    'uiAreaXCoordinateLabel
    '
    Me.uiAreaXCoordinateLabel.AutoSize = True
    Me.uiAreaXCoordinateLabel.Location = New System.Drawing.Point(3, 9)
    Me.uiAreaXCoordinateLabel.Name = "uiAreaXCoordinateLabel"
    Me.uiAreaXCoordinateLabel.Size = New System.Drawing.Size(104, 13)
    Me.uiAreaXCoordinateLabel.TabIndex = 17
    Me.uiAreaXCoordinateLabel.Text = "X Coordinate (Pixels)"
    '
    'CropAreaSelectionForm
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(772, 556)
    Me.Controls.Add(Me.uiImageAreaPanel)
    Me.Controls.Add(Me.uiCropInformationPanel)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "CropAreaSelectionForm"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "CropAreaSelectionForm"
    Me.uiImageAreaPanel.ResumeLayout(False)
    CType(Me.uiImagePictureBox, System.ComponentModel.ISupportInitialize).EndInit()
    Me.uiCropInformationPanel.ResumeLayout(False)
    Me.uiCropInformationPanel.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents uiImageAreaPanel As System.Windows.Forms.Panel
  Friend WithEvents uiImagePictureBox As System.Windows.Forms.PictureBox
  Friend WithEvents uiCropInformationPanel As System.Windows.Forms.Panel
  Friend WithEvents uiAreaHeightLabel As System.Windows.Forms.Label
    Friend WithEvents uiAreaWidthLabel As System.Windows.Forms.Label
    Friend WithEvents uiAreaYCoordinateLabel As System.Windows.Forms.Label
    Friend WithEvents uiAreaXCoordinateLabel As System.Windows.Forms.Label
    Friend WithEvents uiAreaXCoordinateTextbox As System.Windows.Forms.TextBox
    Friend WithEvents uiAreaYCoordinateTextbox As System.Windows.Forms.TextBox
    Friend WithEvents uiAreaWidthTextbox As System.Windows.Forms.TextBox
    Friend WithEvents uiAreaHeightTextbox As System.Windows.Forms.TextBox
    Friend WithEvents uiCancelButton As System.Windows.Forms.Button
    Friend WithEvents uiOkButton As System.Windows.Forms.Button
End Class
