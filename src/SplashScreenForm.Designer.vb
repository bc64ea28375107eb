<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SplashScreenForm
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SplashScreenForm))
    Me.uiCopyrightLabel = New System.Windows.Forms.Label()
    Me.uiVersionLabel = New System.Windows.Forms.Label()
    Me.uiApplicationNameLabel = New System.Windows.Forms.Label()
    Me.uiMirLogoPictureBox = New System.Windows.Forms.PictureBox()
    CType(Me.uiMirLogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'uiCopyrightLabel
    '
    Me.uiCopyrightLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.uiCopyrightLabel.Location = New System.Drawing.Point(9, 243)
    Me.uiCopyrightLabel.Name = "uiCopyrightLabel"
    Me.uiCopyrightLabel.Size = New System.Drawing.Size(342, 33)
    Me.uiCopyrightLabel.TabIndex = 6
    Me.uiCopyrightLabel.Text = "Copyright"
    Me.uiCopyrightLabel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    '
    'uiVersionLabel
    '
    Me.uiVersionLabel.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.uiVersionLabel.Location = New System.Drawing.Point(9, 47)
    Me.uiVersionLabel.Name = "uiVersionLabel"
    Me.uiVersionLabel.Size = New System.Drawing.Size(342, 18)
    Me.uiVersionLabel.TabIndex = 5
    Me.uiVersionLabel.Text = "Version"
    Me.uiVersionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'uiApplicationNameLabel
    '
    Me.uiApplicationNameLabel.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.uiApplicationNameLabel.Location = New System.Drawing.Point(7, 11)
    Me.uiApplicationNameLabel.Name = "uiApplicationNameLabel"
    Me.uiApplicationNameLabel.Size = New System.Drawing.Size(344, 25)
    Me.uiApplicationNameLabel.TabIndex = 4
    Me.uiApplicationNameLabel.Text = "Multiple Image Resizer .NET"
    Me.uiApplicationNameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'uiMirLogoPictureBox
    '
    Me.uiMirLogoPictureBox.Image = CType(resources.GetObject("uiMirLogoPictureBox.Image"), System.Drawing.Image)
    Me.uiMirLogoPictureBox.Location = New System.Drawing.Point(93, 66)
    Me.uiMirLogoPictureBox.Name = "uiMirLogoPictureBox"
    Me.uiMirLogoPictureBox.Size = New System.Drawing.Size(170, 171)
    Me.uiMirLogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.uiMirLogoPictureBox.TabIndex = 7
    Me.uiMirLogoPictureBox.TabStop = False
    '
    'SplashScreenForm
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.WhiteSmoke
    Me.ClientSize = New System.Drawing.Size(358, 282)
    Me.ControlBox = False
    Me.Controls.Add(Me.uiVersionLabel)
    Me.Controls.Add(Me.uiMirLogoPictureBox)
    Me.Controls.Add(Me.uiCopyrightLabel)
    Me.Controls.Add(Me.uiApplicationNameLabel)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "SplashScreenForm"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    CType(Me.uiMirLogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents uiCopyrightLabel As System.Windows.Forms.Label
  Friend WithEvents uiVersionLabel As System.Windows.Forms.Label
  Friend WithEvents uiApplicationNameLabel As System.Windows.Forms.Label
  Friend WithEvents uiMirLogoPictureBox As System.Windows.Forms.PictureBox

End Class
