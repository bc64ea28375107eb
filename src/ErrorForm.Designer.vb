<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErrorForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ErrorForm))
        Me.uiErrorLabel3 = New System.Windows.Forms.Label()
        Me.uiErrorMessageTextbox = New System.Windows.Forms.TextBox()
        Me.uiErrorLabel2 = New System.Windows.Forms.Label()
        Me.uiErrorLabel1 = New System.Windows.Forms.Label()
        Me.uiCopyErrorToClipboardButton = New System.Windows.Forms.Button()
        Me.uiOkButton = New System.Windows.Forms.Button()
        Me.uiSupportEmailLinklabel = New System.Windows.Forms.LinkLabel()
        Me.uiEmailLabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'uiErrorLabel3
        '
        Me.uiErrorLabel3.AutoSize = True
        Me.uiErrorLabel3.Location = New System.Drawing.Point(9, 363)
        Me.uiErrorLabel3.Name = "uiErrorLabel3"
        Me.uiErrorLabel3.Size = New System.Drawing.Size(279, 13)
        Me.uiErrorLabel3.TabIndex = 11
        Me.uiErrorLabel3.Text = "Note when you click the OK button the software will close"
        '
        'uiErrorMessageTextbox
        '
        Me.uiErrorMessageTextbox.AcceptsReturn = True
        Me.uiErrorMessageTextbox.AcceptsTab = True
        Me.uiErrorMessageTextbox.BackColor = System.Drawing.Color.White
        Me.uiErrorMessageTextbox.ForeColor = System.Drawing.Color.Black
        Me.uiErrorMessageTextbox.Location = New System.Drawing.Point(12, 103)
        Me.uiErrorMessageTextbox.Multiline = True
        Me.uiErrorMessageTextbox.Name = "uiErrorMessageTextbox"
        Me.uiErrorMessageTextbox.ReadOnly = True
        Me.uiErrorMessageTextbox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uiErrorMessageTextbox.Size = New System.Drawing.Size(481, 247)
        Me.uiErrorMessageTextbox.TabIndex = 9
        '
        'uiErrorLabel2
        '
        Me.uiErrorLabel2.Location = New System.Drawing.Point(9, 37)
        Me.uiErrorLabel2.Name = "uiErrorLabel2"
        Me.uiErrorLabel2.Size = New System.Drawing.Size(478, 36)
        Me.uiErrorLabel2.TabIndex = 8
        Me.uiErrorLabel2.Text = "Please copy the error message below and report it to Multiple Image Resizer .NET " & _
            "technical support for investigation"
        '
        'uiErrorLabel1
        '
        Me.uiErrorLabel1.AutoSize = True
        Me.uiErrorLabel1.Location = New System.Drawing.Point(9, 13)
        Me.uiErrorLabel1.Name = "uiErrorLabel1"
        Me.uiErrorLabel1.Size = New System.Drawing.Size(281, 13)
        Me.uiErrorLabel1.TabIndex = 7
        Me.uiErrorLabel1.Text = "Sorry but an unexpected error has occured in the software"
        '
        'uiCopyErrorToClipboardButton
        '
        Me.uiCopyErrorToClipboardButton.Location = New System.Drawing.Point(12, 399)
        Me.uiCopyErrorToClipboardButton.Name = "uiCopyErrorToClipboardButton"
        Me.uiCopyErrorToClipboardButton.Size = New System.Drawing.Size(201, 26)
        Me.uiCopyErrorToClipboardButton.TabIndex = 14
        Me.uiCopyErrorToClipboardButton.Text = "Copy Error To Clipboard"
        Me.uiCopyErrorToClipboardButton.UseVisualStyleBackColor = True
        '
        'uiOkButton
        '
        Me.uiOkButton.Location = New System.Drawing.Point(363, 399)
        Me.uiOkButton.Name = "uiOkButton"
        Me.uiOkButton.Size = New System.Drawing.Size(130, 26)
        Me.uiOkButton.TabIndex = 16
        Me.uiOkButton.Text = "OK"
        Me.uiOkButton.UseVisualStyleBackColor = True
        '
        'uiSupportEmailLinklabel
        '
        Me.uiSupportEmailLinklabel.AutoSize = True
        Me.uiSupportEmailLinklabel.Location = New System.Drawing.Point(61, 73)
        Me.uiSupportEmailLinklabel.Name = "uiSupportEmailLinklabel"
        Me.uiSupportEmailLinklabel.Size = New System.Drawing.Size(127, 13)
        Me.uiSupportEmailLinklabel.TabIndex = 24
        Me.uiSupportEmailLinklabel.TabStop = True
        Me.uiSupportEmailLinklabel.Text = "SUPPORT EMAIL HERE"
        '
        'uiEmailLabel
        '
        Me.uiEmailLabel.AutoSize = True
        Me.uiEmailLabel.Location = New System.Drawing.Point(9, 73)
        Me.uiEmailLabel.Name = "uiEmailLabel"
        Me.uiEmailLabel.Size = New System.Drawing.Size(32, 13)
        Me.uiEmailLabel.TabIndex = 25
        Me.uiEmailLabel.Text = "Email"
        '
        'ErrorForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(507, 440)
        Me.Controls.Add(Me.uiSupportEmailLinklabel)
        Me.Controls.Add(Me.uiEmailLabel)
        Me.Controls.Add(Me.uiOkButton)
        Me.Controls.Add(Me.uiCopyErrorToClipboardButton)
        Me.Controls.Add(Me.uiErrorLabel3)
        Me.Controls.Add(Me.uiErrorMessageTextbox)
        Me.Controls.Add(Me.uiErrorLabel2)
        Me.Controls.Add(Me.uiErrorLabel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ErrorForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Error"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uiErrorLabel3 As System.Windows.Forms.Label
    Friend WithEvents uiErrorMessageTextbox As System.Windows.Forms.TextBox
    Friend WithEvents uiErrorLabel2 As System.Windows.Forms.Label
    Friend WithEvents uiErrorLabel1 As System.Windows.Forms.Label
    Friend WithEvents uiCopyErrorToClipboardButton As System.Windows.Forms.Button
    Friend WithEvents uiOkButton As System.Windows.Forms.Button
    Friend WithEvents uiSupportEmailLinklabel As System.Windows.Forms.LinkLabel
    Friend WithEvents uiEmailLabel As System.Windows.Forms.Label
End Class
