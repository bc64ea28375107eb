<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectImagesControl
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
        Me.uiFlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel
        Me.uiAddIndividualImagesButton = New System.Windows.Forms.Button
        Me.uiAddFolderOfImagesButton = New System.Windows.Forms.Button
        Me.uiScanForImagesButton = New System.Windows.Forms.Button
        Me.uiRemoveSelectedImageButton = New System.Windows.Forms.Button
        Me.uiClearAllImagesButton = New System.Windows.Forms.Button
        Me.uiFlowLayoutPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'uiFlowLayoutPanel
        '
        Me.uiFlowLayoutPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiAddIndividualImagesButton)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiAddFolderOfImagesButton)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiScanForImagesButton)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiRemoveSelectedImageButton)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiClearAllImagesButton)
        Me.uiFlowLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiFlowLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiFlowLayoutPanel.Name = "uiFlowLayoutPanel"
        Me.uiFlowLayoutPanel.Size = New System.Drawing.Size(507, 163)
        Me.uiFlowLayoutPanel.TabIndex = 5
        '
        'uiAddIndividualImagesButton
        '
        Me.uiAddIndividualImagesButton.AutoSize = True
        Me.uiAddIndividualImagesButton.Location = New System.Drawing.Point(3, 3)
        Me.uiAddIndividualImagesButton.MinimumSize = New System.Drawing.Size(150, 29)
        Me.uiAddIndividualImagesButton.Name = "uiAddIndividualImagesButton"
        Me.uiAddIndividualImagesButton.Size = New System.Drawing.Size(150, 29)
        Me.uiAddIndividualImagesButton.TabIndex = 0
        Me.uiAddIndividualImagesButton.Text = "Add Individual Images"
        Me.uiAddIndividualImagesButton.UseVisualStyleBackColor = True
        '
        'uiAddFolderOfImagesButton
        '
        Me.uiAddFolderOfImagesButton.AutoSize = True
        Me.uiAddFolderOfImagesButton.Location = New System.Drawing.Point(159, 3)
        Me.uiAddFolderOfImagesButton.MinimumSize = New System.Drawing.Size(150, 29)
        Me.uiAddFolderOfImagesButton.Name = "uiAddFolderOfImagesButton"
        Me.uiAddFolderOfImagesButton.Size = New System.Drawing.Size(150, 29)
        Me.uiAddFolderOfImagesButton.TabIndex = 1
        Me.uiAddFolderOfImagesButton.Text = "Add Folder of Images"
        Me.uiAddFolderOfImagesButton.UseVisualStyleBackColor = True
        '
        'uiScanForImagesButton
        '
        Me.uiScanForImagesButton.AutoSize = True
        Me.uiScanForImagesButton.Location = New System.Drawing.Point(315, 3)
        Me.uiScanForImagesButton.MinimumSize = New System.Drawing.Size(150, 29)
        Me.uiScanForImagesButton.Name = "uiScanForImagesButton"
        Me.uiScanForImagesButton.Size = New System.Drawing.Size(150, 29)
        Me.uiScanForImagesButton.TabIndex = 2
        Me.uiScanForImagesButton.Text = "Scan for Images"
        Me.uiScanForImagesButton.UseVisualStyleBackColor = True
        '
        'uiRemoveSelectedImageButton
        '
        Me.uiRemoveSelectedImageButton.AutoSize = True
        Me.uiRemoveSelectedImageButton.Location = New System.Drawing.Point(3, 38)
        Me.uiRemoveSelectedImageButton.MinimumSize = New System.Drawing.Size(150, 29)
        Me.uiRemoveSelectedImageButton.Name = "uiRemoveSelectedImageButton"
        Me.uiRemoveSelectedImageButton.Size = New System.Drawing.Size(150, 29)
        Me.uiRemoveSelectedImageButton.TabIndex = 3
        Me.uiRemoveSelectedImageButton.Text = "Remove Selected Image"
        Me.uiRemoveSelectedImageButton.UseVisualStyleBackColor = True
        '
        'uiClearAllImagesButton
        '
        Me.uiClearAllImagesButton.AutoSize = True
        Me.uiClearAllImagesButton.Location = New System.Drawing.Point(159, 38)
        Me.uiClearAllImagesButton.MinimumSize = New System.Drawing.Size(150, 29)
        Me.uiClearAllImagesButton.Name = "uiClearAllImagesButton"
        Me.uiClearAllImagesButton.Size = New System.Drawing.Size(150, 29)
        Me.uiClearAllImagesButton.TabIndex = 4
        Me.uiClearAllImagesButton.Text = "Clear All Images"
        Me.uiClearAllImagesButton.UseVisualStyleBackColor = True
        '
        'SelectImagesControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uiFlowLayoutPanel)
        Me.Name = "SelectImagesControl"
        Me.Size = New System.Drawing.Size(507, 163)
        Me.uiFlowLayoutPanel.ResumeLayout(False)
        Me.uiFlowLayoutPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents uiAddIndividualImagesButton As System.Windows.Forms.Button
    Friend WithEvents uiAddFolderOfImagesButton As System.Windows.Forms.Button
    Friend WithEvents uiScanForImagesButton As System.Windows.Forms.Button
    Friend WithEvents uiRemoveSelectedImageButton As System.Windows.Forms.Button
    Friend WithEvents uiClearAllImagesButton As System.Windows.Forms.Button

End Class
