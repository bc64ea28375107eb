<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewImageControl
   Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ViewImageControl))
      Me.uiImagePanel = New System.Windows.Forms.Panel
      Me.uiImagePictureBox = New System.Windows.Forms.PictureBox
      Me.uiErrorPanel = New System.Windows.Forms.Panel
      Me.uiErrorClickToRefreshLinkLabel = New System.Windows.Forms.LinkLabel
      Me.uiErrorLabel = New System.Windows.Forms.Label
      Me.uiProcessingPanel = New System.Windows.Forms.Panel
      Me.uiEndlessProgressPictureBox = New System.Windows.Forms.PictureBox
      Me.uiProcessingLabel = New System.Windows.Forms.Label
      Me.uiNoSelectedImagePanel = New System.Windows.Forms.Panel
      Me.uiNoSelectedImageLabel = New System.Windows.Forms.Label
      Me.uiOptionsChangedPanel = New System.Windows.Forms.Panel
      Me.uiOptionsChangedClickToRefreshLinkLabel = New System.Windows.Forms.LinkLabel
      Me.uiOptionsChangedLabel = New System.Windows.Forms.Label
      Me.uiImagePanel.SuspendLayout()
      CType(Me.uiImagePictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.uiErrorPanel.SuspendLayout()
      Me.uiProcessingPanel.SuspendLayout()
      CType(Me.uiEndlessProgressPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.uiNoSelectedImagePanel.SuspendLayout()
      Me.uiOptionsChangedPanel.SuspendLayout()
      Me.SuspendLayout()
      '
      'uiImagePanel
      '
      Me.uiImagePanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                  Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.uiImagePanel.BackColor = System.Drawing.Color.WhiteSmoke
      Me.uiImagePanel.Controls.Add(Me.uiImagePictureBox)
      Me.uiImagePanel.Location = New System.Drawing.Point(0, 0)
      Me.uiImagePanel.Name = "uiImagePanel"
      Me.uiImagePanel.Size = New System.Drawing.Size(200, 200)
      Me.uiImagePanel.TabIndex = 2
      Me.uiImagePanel.Visible = False
      '
      'uiImagePictureBox
      '
      Me.uiImagePictureBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                  Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.uiImagePictureBox.Location = New System.Drawing.Point(9, 9)
      Me.uiImagePictureBox.Margin = New System.Windows.Forms.Padding(0)
      Me.uiImagePictureBox.Name = "uiImagePictureBox"
      Me.uiImagePictureBox.Size = New System.Drawing.Size(180, 180)
      Me.uiImagePictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
      Me.uiImagePictureBox.TabIndex = 1
      Me.uiImagePictureBox.TabStop = False
      '
      'uiErrorPanel
      '
      Me.uiErrorPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                  Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.uiErrorPanel.BackColor = System.Drawing.Color.WhiteSmoke
      Me.uiErrorPanel.Controls.Add(Me.uiErrorClickToRefreshLinkLabel)
      Me.uiErrorPanel.Controls.Add(Me.uiErrorLabel)
      Me.uiErrorPanel.Location = New System.Drawing.Point(0, 0)
      Me.uiErrorPanel.Name = "uiErrorPanel"
      Me.uiErrorPanel.Size = New System.Drawing.Size(200, 200)
      Me.uiErrorPanel.TabIndex = 3
      Me.uiErrorPanel.Visible = False
      '
      'uiErrorClickToRefreshLinkLabel
      '
      Me.uiErrorClickToRefreshLinkLabel.ActiveLinkColor = System.Drawing.Color.Red
      Me.uiErrorClickToRefreshLinkLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.uiErrorClickToRefreshLinkLabel.Cursor = System.Windows.Forms.Cursors.Hand
      Me.uiErrorClickToRefreshLinkLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.uiErrorClickToRefreshLinkLabel.LinkColor = System.Drawing.Color.Red
      Me.uiErrorClickToRefreshLinkLabel.Location = New System.Drawing.Point(9, 137)
      Me.uiErrorClickToRefreshLinkLabel.Name = "uiErrorClickToRefreshLinkLabel"
      Me.uiErrorClickToRefreshLinkLabel.Size = New System.Drawing.Size(180, 55)
      Me.uiErrorClickToRefreshLinkLabel.TabIndex = 3
      Me.uiErrorClickToRefreshLinkLabel.TabStop = True
      Me.uiErrorClickToRefreshLinkLabel.Text = "Refresh Preview Image"
      Me.uiErrorClickToRefreshLinkLabel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
      Me.uiErrorClickToRefreshLinkLabel.VisitedLinkColor = System.Drawing.Color.Red
      '
      'uiErrorLabel
      '
      Me.uiErrorLabel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                  Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.uiErrorLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.uiErrorLabel.ForeColor = System.Drawing.Color.Red
      Me.uiErrorLabel.Location = New System.Drawing.Point(9, 9)
      Me.uiErrorLabel.Name = "uiErrorLabel"
      Me.uiErrorLabel.Size = New System.Drawing.Size(180, 128)
      Me.uiErrorLabel.TabIndex = 2
      Me.uiErrorLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      '
      'uiProcessingPanel
      '
      Me.uiProcessingPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                  Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.uiProcessingPanel.BackColor = System.Drawing.Color.WhiteSmoke
      Me.uiProcessingPanel.Controls.Add(Me.uiEndlessProgressPictureBox)
      Me.uiProcessingPanel.Controls.Add(Me.uiProcessingLabel)
      Me.uiProcessingPanel.Location = New System.Drawing.Point(0, 0)
      Me.uiProcessingPanel.Name = "uiProcessingPanel"
      Me.uiProcessingPanel.Size = New System.Drawing.Size(200, 200)
      Me.uiProcessingPanel.TabIndex = 5
      Me.uiProcessingPanel.Visible = False
      '
      'uiEndlessProgressPictureBox
      '
      Me.uiEndlessProgressPictureBox.Anchor = System.Windows.Forms.AnchorStyles.Bottom
      Me.uiEndlessProgressPictureBox.Image = CType(resources.GetObject("uiEndlessProgressPictureBox.Image"), System.Drawing.Image)
      Me.uiEndlessProgressPictureBox.Location = New System.Drawing.Point(50, 157)
      Me.uiEndlessProgressPictureBox.Name = "uiEndlessProgressPictureBox"
      Me.uiEndlessProgressPictureBox.Size = New System.Drawing.Size(100, 6)
      Me.uiEndlessProgressPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
      Me.uiEndlessProgressPictureBox.TabIndex = 1
      Me.uiEndlessProgressPictureBox.TabStop = False
      '
      'uiProcessingLabel
      '
      Me.uiProcessingLabel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                  Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.uiProcessingLabel.Location = New System.Drawing.Point(9, 9)
      Me.uiProcessingLabel.Name = "uiProcessingLabel"
      Me.uiProcessingLabel.Size = New System.Drawing.Size(180, 180)
      Me.uiProcessingLabel.TabIndex = 0
      Me.uiProcessingLabel.Text = "Processing Image"
      Me.uiProcessingLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      '
      'uiNoSelectedImagePanel
      '
      Me.uiNoSelectedImagePanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                  Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.uiNoSelectedImagePanel.BackColor = System.Drawing.Color.WhiteSmoke
      Me.uiNoSelectedImagePanel.Controls.Add(Me.uiNoSelectedImageLabel)
      Me.uiNoSelectedImagePanel.Location = New System.Drawing.Point(0, 0)
      Me.uiNoSelectedImagePanel.Name = "uiNoSelectedImagePanel"
      Me.uiNoSelectedImagePanel.Size = New System.Drawing.Size(200, 200)
      Me.uiNoSelectedImagePanel.TabIndex = 4
      Me.uiNoSelectedImagePanel.Visible = False
      '
      'uiNoSelectedImageLabel
      '
      Me.uiNoSelectedImageLabel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                  Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.uiNoSelectedImageLabel.Location = New System.Drawing.Point(9, 9)
      Me.uiNoSelectedImageLabel.Name = "uiNoSelectedImageLabel"
      Me.uiNoSelectedImageLabel.Size = New System.Drawing.Size(180, 180)
      Me.uiNoSelectedImageLabel.TabIndex = 0
      Me.uiNoSelectedImageLabel.Text = "No Image Selected"
      Me.uiNoSelectedImageLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      '
      'uiOptionsChangedPanel
      '
      Me.uiOptionsChangedPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                  Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.uiOptionsChangedPanel.BackColor = System.Drawing.Color.WhiteSmoke
      Me.uiOptionsChangedPanel.Controls.Add(Me.uiOptionsChangedClickToRefreshLinkLabel)
      Me.uiOptionsChangedPanel.Controls.Add(Me.uiOptionsChangedLabel)
      Me.uiOptionsChangedPanel.Location = New System.Drawing.Point(0, 0)
      Me.uiOptionsChangedPanel.Name = "uiOptionsChangedPanel"
      Me.uiOptionsChangedPanel.Size = New System.Drawing.Size(200, 200)
      Me.uiOptionsChangedPanel.TabIndex = 6
      Me.uiOptionsChangedPanel.Visible = False
      '
      'uiOptionsChangedClickToRefreshLinkLabel
      '
      Me.uiOptionsChangedClickToRefreshLinkLabel.ActiveLinkColor = System.Drawing.Color.Blue
      Me.uiOptionsChangedClickToRefreshLinkLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.uiOptionsChangedClickToRefreshLinkLabel.Cursor = System.Windows.Forms.Cursors.Hand
      Me.uiOptionsChangedClickToRefreshLinkLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.uiOptionsChangedClickToRefreshLinkLabel.LinkColor = System.Drawing.Color.Blue
      Me.uiOptionsChangedClickToRefreshLinkLabel.Location = New System.Drawing.Point(9, 179)
      Me.uiOptionsChangedClickToRefreshLinkLabel.Name = "uiOptionsChangedClickToRefreshLinkLabel"
      Me.uiOptionsChangedClickToRefreshLinkLabel.Size = New System.Drawing.Size(180, 13)
      Me.uiOptionsChangedClickToRefreshLinkLabel.TabIndex = 4
      Me.uiOptionsChangedClickToRefreshLinkLabel.TabStop = True
      Me.uiOptionsChangedClickToRefreshLinkLabel.Text = "Refresh Preview Image"
      Me.uiOptionsChangedClickToRefreshLinkLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      Me.uiOptionsChangedClickToRefreshLinkLabel.VisitedLinkColor = System.Drawing.Color.Blue
      '
      'uiOptionsChangedLabel
      '
      Me.uiOptionsChangedLabel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                  Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.uiOptionsChangedLabel.Location = New System.Drawing.Point(9, 9)
      Me.uiOptionsChangedLabel.Name = "uiOptionsChangedLabel"
      Me.uiOptionsChangedLabel.Size = New System.Drawing.Size(180, 164)
      Me.uiOptionsChangedLabel.TabIndex = 0
      Me.uiOptionsChangedLabel.Text = "Processing Options Changed"
      Me.uiOptionsChangedLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      '
      'ViewImageControl
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.BackColor = System.Drawing.Color.WhiteSmoke
      Me.Controls.Add(Me.uiErrorPanel)
      Me.Controls.Add(Me.uiProcessingPanel)
      Me.Controls.Add(Me.uiOptionsChangedPanel)
      Me.Controls.Add(Me.uiNoSelectedImagePanel)
      Me.Controls.Add(Me.uiImagePanel)
      Me.Name = "ViewImageControl"
      Me.Size = New System.Drawing.Size(200, 200)
      Me.uiImagePanel.ResumeLayout(False)
      CType(Me.uiImagePictureBox, System.ComponentModel.ISupportInitialize).EndInit()
      Me.uiErrorPanel.ResumeLayout(False)
      Me.uiProcessingPanel.ResumeLayout(False)
      Me.uiProcessingPanel.PerformLayout()
      CType(Me.uiEndlessProgressPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
      Me.uiNoSelectedImagePanel.ResumeLayout(False)
      Me.uiOptionsChangedPanel.ResumeLayout(False)
      Me.ResumeLayout(False)

  End Sub
  Friend WithEvents uiImagePanel As System.Windows.Forms.Panel
  Friend WithEvents uiImagePictureBox As System.Windows.Forms.PictureBox
  Friend WithEvents uiErrorPanel As System.Windows.Forms.Panel
  Friend WithEvents uiErrorLabel As System.Windows.Forms.Label
  Friend WithEvents uiErrorClickToRefreshLinkLabel As System.Windows.Forms.LinkLabel
  Friend WithEvents uiNoSelectedImagePanel As System.Windows.Forms.Panel
  Friend WithEvents uiNoSelectedImageLabel As System.Windows.Forms.Label
  Friend WithEvents uiProcessingPanel As System.Windows.Forms.Panel
  Friend WithEvents uiProcessingLabel As System.Windows.Forms.Label
  Friend WithEvents uiOptionsChangedPanel As System.Windows.Forms.Panel
  Friend WithEvents uiOptionsChangedLabel As System.Windows.Forms.Label
  Friend WithEvents uiOptionsChangedClickToRefreshLinkLabel As System.Windows.Forms.LinkLabel
  Friend WithEvents uiEndlessProgressPictureBox As System.Windows.Forms.PictureBox

End Class
