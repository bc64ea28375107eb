<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImageViewerForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImageViewerForm))
        Me.uiZoomPanel = New System.Windows.Forms.Panel
        Me.uiZoomFactorNumericEditor = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uiZoomFactorPercentageLabel = New System.Windows.Forms.Label
        Me.uiZoomFactorDescriptionLabel = New System.Windows.Forms.Label
        Me.uiZoomToFitScreenButton = New System.Windows.Forms.Button
        Me.uiImageAreaPanel = New System.Windows.Forms.Panel
        Me.uiImagePictureBox = New System.Windows.Forms.PictureBox
        Me.uiZoomPanel.SuspendLayout()
        CType(Me.uiZoomFactorNumericEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiImageAreaPanel.SuspendLayout()
        CType(Me.uiImagePictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiZoomPanel
        '
        Me.uiZoomPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.uiZoomPanel.Controls.Add(Me.uiZoomFactorNumericEditor)
        Me.uiZoomPanel.Controls.Add(Me.uiZoomFactorPercentageLabel)
        Me.uiZoomPanel.Controls.Add(Me.uiZoomFactorDescriptionLabel)
        Me.uiZoomPanel.Controls.Add(Me.uiZoomToFitScreenButton)
        Me.uiZoomPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uiZoomPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiZoomPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.uiZoomPanel.Name = "uiZoomPanel"
        Me.uiZoomPanel.Size = New System.Drawing.Size(609, 41)
        Me.uiZoomPanel.TabIndex = 1
        '
        'uiZoomFactorNumericEditor
        '
        Me.uiZoomFactorNumericEditor.Location = New System.Drawing.Point(52, 8)
        Me.uiZoomFactorNumericEditor.MaskInput = "nnn"
        Me.uiZoomFactorNumericEditor.MaxValue = 500
        Me.uiZoomFactorNumericEditor.MinValue = 10
        Me.uiZoomFactorNumericEditor.Name = "uiZoomFactorNumericEditor"
        Me.uiZoomFactorNumericEditor.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uiZoomFactorNumericEditor.Size = New System.Drawing.Size(58, 21)
        Me.uiZoomFactorNumericEditor.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.uiZoomFactorNumericEditor.TabIndex = 7
        Me.uiZoomFactorNumericEditor.Value = 100
        '
        'uiZoomFactorPercentageLabel
        '
        Me.uiZoomFactorPercentageLabel.AutoSize = True
        Me.uiZoomFactorPercentageLabel.Location = New System.Drawing.Point(114, 13)
        Me.uiZoomFactorPercentageLabel.Name = "uiZoomFactorPercentageLabel"
        Me.uiZoomFactorPercentageLabel.Size = New System.Drawing.Size(15, 13)
        Me.uiZoomFactorPercentageLabel.TabIndex = 6
        Me.uiZoomFactorPercentageLabel.Text = "%"
        '
        'uiZoomFactorDescriptionLabel
        '
        Me.uiZoomFactorDescriptionLabel.AutoSize = True
        Me.uiZoomFactorDescriptionLabel.Location = New System.Drawing.Point(12, 13)
        Me.uiZoomFactorDescriptionLabel.Name = "uiZoomFactorDescriptionLabel"
        Me.uiZoomFactorDescriptionLabel.Size = New System.Drawing.Size(34, 13)
        Me.uiZoomFactorDescriptionLabel.TabIndex = 4
        Me.uiZoomFactorDescriptionLabel.Text = "Zoom"
        '
        'uiZoomToFitScreenButton
        '
        Me.uiZoomToFitScreenButton.AutoSize = True
        Me.uiZoomToFitScreenButton.Location = New System.Drawing.Point(150, 8)
        Me.uiZoomToFitScreenButton.Name = "uiZoomToFitScreenButton"
        Me.uiZoomToFitScreenButton.Size = New System.Drawing.Size(153, 23)
        Me.uiZoomToFitScreenButton.TabIndex = 0
        Me.uiZoomToFitScreenButton.Text = "Zoom To Fit Screen"
        Me.uiZoomToFitScreenButton.UseVisualStyleBackColor = True
        '
        'uiImageAreaPanel
        '
        Me.uiImageAreaPanel.AutoScroll = True
        Me.uiImageAreaPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.uiImageAreaPanel.Controls.Add(Me.uiImagePictureBox)
        Me.uiImageAreaPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiImageAreaPanel.Location = New System.Drawing.Point(0, 41)
        Me.uiImageAreaPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.uiImageAreaPanel.Name = "uiImageAreaPanel"
        Me.uiImageAreaPanel.Size = New System.Drawing.Size(609, 500)
        Me.uiImageAreaPanel.TabIndex = 3
        '
        'uiImagePictureBox
        '
        Me.uiImagePictureBox.Location = New System.Drawing.Point(229, 165)
        Me.uiImagePictureBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uiImagePictureBox.Name = "uiImagePictureBox"
        Me.uiImagePictureBox.Size = New System.Drawing.Size(100, 50)
        Me.uiImagePictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.uiImagePictureBox.TabIndex = 0
        Me.uiImagePictureBox.TabStop = False
        '
        'ImageViewerForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(609, 541)
        Me.Controls.Add(Me.uiImageAreaPanel)
        Me.Controls.Add(Me.uiZoomPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ImageViewerForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Image Viewer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.uiZoomPanel.ResumeLayout(False)
        Me.uiZoomPanel.PerformLayout()
        CType(Me.uiZoomFactorNumericEditor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiImageAreaPanel.ResumeLayout(False)
        CType(Me.uiImagePictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiZoomPanel As System.Windows.Forms.Panel
    Friend WithEvents uiZoomToFitScreenButton As System.Windows.Forms.Button
    Friend WithEvents uiImageAreaPanel As System.Windows.Forms.Panel
    Friend WithEvents uiImagePictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents uiZoomFactorDescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents uiZoomFactorPercentageLabel As System.Windows.Forms.Label
    Friend WithEvents uiZoomFactorNumericEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
End Class
