<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GoControl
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
        Me.uiFlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.uiActionsGroupbox = New System.Windows.Forms.GroupBox()
        Me.uiImageProcessingActionsLabel = New System.Windows.Forms.Label()
        Me.uiGoButton = New System.Windows.Forms.Button()
        Me.uiFlowLayoutPanel.SuspendLayout()
        Me.uiActionsGroupbox.SuspendLayout()
        Me.SuspendLayout()
        '
        'uiFlowLayoutPanel
        '
        Me.uiFlowLayoutPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiActionsGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiGoButton)
        Me.uiFlowLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiFlowLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiFlowLayoutPanel.Name = "uiFlowLayoutPanel"
        Me.uiFlowLayoutPanel.Size = New System.Drawing.Size(448, 139)
        Me.uiFlowLayoutPanel.TabIndex = 0
        '
        'uiActionsGroupbox
        '
        Me.uiActionsGroupbox.AutoSize = True
        Me.uiActionsGroupbox.Controls.Add(Me.uiImageProcessingActionsLabel)
        Me.uiActionsGroupbox.Location = New System.Drawing.Point(3, 3)
        Me.uiActionsGroupbox.MinimumSize = New System.Drawing.Size(220, 50)
        Me.uiActionsGroupbox.Name = "uiActionsGroupbox"
        Me.uiActionsGroupbox.Size = New System.Drawing.Size(220, 50)
        Me.uiActionsGroupbox.TabIndex = 0
        Me.uiActionsGroupbox.TabStop = False
        Me.uiActionsGroupbox.Text = "Image Processing Actions"
        '
        'uiImageProcessingActionsLabel
        '
        Me.uiImageProcessingActionsLabel.AutoSize = True
        Me.uiImageProcessingActionsLabel.Location = New System.Drawing.Point(12, 18)
        Me.uiImageProcessingActionsLabel.Name = "uiImageProcessingActionsLabel"
        Me.uiImageProcessingActionsLabel.Size = New System.Drawing.Size(97, 13)
        Me.uiImageProcessingActionsLabel.TabIndex = 0
        Me.uiImageProcessingActionsLabel.Text = "Processing Actions"
        '
        'uiGoButton
        '
        Me.uiGoButton.AutoSize = True
        Me.uiGoButton.Location = New System.Drawing.Point(229, 3)
        Me.uiGoButton.Name = "uiGoButton"
        Me.uiGoButton.Size = New System.Drawing.Size(150, 29)
        Me.uiGoButton.TabIndex = 0
        Me.uiGoButton.Text = "GO"
        Me.uiGoButton.UseVisualStyleBackColor = True
        '
        'GoControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uiFlowLayoutPanel)
        Me.Name = "GoControl"
        Me.Size = New System.Drawing.Size(448, 139)
        Me.uiFlowLayoutPanel.ResumeLayout(False)
        Me.uiFlowLayoutPanel.PerformLayout()
        Me.uiActionsGroupbox.ResumeLayout(False)
        Me.uiActionsGroupbox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents uiActionsGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiImageProcessingActionsLabel As System.Windows.Forms.Label
    Friend WithEvents uiGoButton As System.Windows.Forms.Button

End Class
