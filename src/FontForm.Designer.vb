<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FontForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FontForm))
        Me.uiFontNameEditor = New Infragistics.Win.UltraWinEditors.UltraFontNameEditor
        Me.uiFontGroupbox = New System.Windows.Forms.GroupBox
        Me.uiFontStyleGroupbox = New System.Windows.Forms.GroupBox
        Me.uiFontStyleCombobox = New System.Windows.Forms.ComboBox
        Me.uiFontSizeGroupbox = New System.Windows.Forms.GroupBox
        Me.uiFontSizeListbox = New System.Windows.Forms.ListBox
        Me.uiFontEffectsGroupbox = New System.Windows.Forms.GroupBox
        Me.uiFontEffectsUnderlineCheckbox = New System.Windows.Forms.CheckBox
        Me.uiFontEffectsStrikeoutCheckbox = New System.Windows.Forms.CheckBox
        Me.uiOkButton = New System.Windows.Forms.Button
        Me.uiCancelButton = New System.Windows.Forms.Button
        CType(Me.uiFontNameEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiFontGroupbox.SuspendLayout()
        Me.uiFontStyleGroupbox.SuspendLayout()
        Me.uiFontSizeGroupbox.SuspendLayout()
        Me.uiFontEffectsGroupbox.SuspendLayout()
        Me.SuspendLayout()
        '
        'uiFontNameEditor
        '
        Me.uiFontNameEditor.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.uiFontNameEditor.Location = New System.Drawing.Point(6, 19)
        Me.uiFontNameEditor.Name = "uiFontNameEditor"
        Me.uiFontNameEditor.Nullable = False
        Me.uiFontNameEditor.Size = New System.Drawing.Size(188, 21)
        Me.uiFontNameEditor.TabIndex = 0
        '
        'uiFontGroupbox
        '
        Me.uiFontGroupbox.Controls.Add(Me.uiFontNameEditor)
        Me.uiFontGroupbox.Location = New System.Drawing.Point(12, 12)
        Me.uiFontGroupbox.Name = "uiFontGroupbox"
        Me.uiFontGroupbox.Size = New System.Drawing.Size(200, 55)
        Me.uiFontGroupbox.TabIndex = 0
        Me.uiFontGroupbox.TabStop = False
        Me.uiFontGroupbox.Text = "Font"
        '
        'uiFontStyleGroupbox
        '
        Me.uiFontStyleGroupbox.Controls.Add(Me.uiFontStyleCombobox)
        Me.uiFontStyleGroupbox.Location = New System.Drawing.Point(12, 73)
        Me.uiFontStyleGroupbox.Name = "uiFontStyleGroupbox"
        Me.uiFontStyleGroupbox.Size = New System.Drawing.Size(200, 55)
        Me.uiFontStyleGroupbox.TabIndex = 1
        Me.uiFontStyleGroupbox.TabStop = False
        Me.uiFontStyleGroupbox.Text = "Font Style"
        '
        'uiFontStyleCombobox
        '
        Me.uiFontStyleCombobox.FormattingEnabled = True
        Me.uiFontStyleCombobox.Location = New System.Drawing.Point(7, 20)
        Me.uiFontStyleCombobox.Name = "uiFontStyleCombobox"
        Me.uiFontStyleCombobox.Size = New System.Drawing.Size(187, 21)
        Me.uiFontStyleCombobox.TabIndex = 0
        '
        'uiFontSizeGroupbox
        '
        Me.uiFontSizeGroupbox.Controls.Add(Me.uiFontSizeListbox)
        Me.uiFontSizeGroupbox.Location = New System.Drawing.Point(218, 12)
        Me.uiFontSizeGroupbox.MinimumSize = New System.Drawing.Size(200, 199)
        Me.uiFontSizeGroupbox.Name = "uiFontSizeGroupbox"
        Me.uiFontSizeGroupbox.Size = New System.Drawing.Size(200, 199)
        Me.uiFontSizeGroupbox.TabIndex = 3
        Me.uiFontSizeGroupbox.TabStop = False
        Me.uiFontSizeGroupbox.Text = "Font Size"
        '
        'uiFontSizeListbox
        '
        Me.uiFontSizeListbox.FormattingEnabled = True
        Me.uiFontSizeListbox.Location = New System.Drawing.Point(15, 21)
        Me.uiFontSizeListbox.Name = "uiFontSizeListbox"
        Me.uiFontSizeListbox.Size = New System.Drawing.Size(170, 160)
        Me.uiFontSizeListbox.TabIndex = 0
        '
        'uiFontEffectsGroupbox
        '
        Me.uiFontEffectsGroupbox.Controls.Add(Me.uiFontEffectsUnderlineCheckbox)
        Me.uiFontEffectsGroupbox.Controls.Add(Me.uiFontEffectsStrikeoutCheckbox)
        Me.uiFontEffectsGroupbox.Location = New System.Drawing.Point(12, 134)
        Me.uiFontEffectsGroupbox.Name = "uiFontEffectsGroupbox"
        Me.uiFontEffectsGroupbox.Size = New System.Drawing.Size(200, 77)
        Me.uiFontEffectsGroupbox.TabIndex = 2
        Me.uiFontEffectsGroupbox.TabStop = False
        Me.uiFontEffectsGroupbox.Text = "Font Effects"
        '
        'uiFontEffectsUnderlineCheckbox
        '
        Me.uiFontEffectsUnderlineCheckbox.AutoSize = True
        Me.uiFontEffectsUnderlineCheckbox.Location = New System.Drawing.Point(7, 43)
        Me.uiFontEffectsUnderlineCheckbox.Name = "uiFontEffectsUnderlineCheckbox"
        Me.uiFontEffectsUnderlineCheckbox.Size = New System.Drawing.Size(71, 17)
        Me.uiFontEffectsUnderlineCheckbox.TabIndex = 1
        Me.uiFontEffectsUnderlineCheckbox.Text = "Underline"
        Me.uiFontEffectsUnderlineCheckbox.UseVisualStyleBackColor = True
        '
        'uiFontEffectsStrikeoutCheckbox
        '
        Me.uiFontEffectsStrikeoutCheckbox.AutoSize = True
        Me.uiFontEffectsStrikeoutCheckbox.Location = New System.Drawing.Point(7, 20)
        Me.uiFontEffectsStrikeoutCheckbox.Name = "uiFontEffectsStrikeoutCheckbox"
        Me.uiFontEffectsStrikeoutCheckbox.Size = New System.Drawing.Size(68, 17)
        Me.uiFontEffectsStrikeoutCheckbox.TabIndex = 0
        Me.uiFontEffectsStrikeoutCheckbox.Text = "Strikeout"
        Me.uiFontEffectsStrikeoutCheckbox.UseVisualStyleBackColor = True
        '
        'uiOkButton
        '
        Me.uiOkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiOkButton.Location = New System.Drawing.Point(431, 12)
        Me.uiOkButton.Name = "uiOkButton"
        Me.uiOkButton.Size = New System.Drawing.Size(97, 26)
        Me.uiOkButton.TabIndex = 4
        Me.uiOkButton.Text = "OK"
        Me.uiOkButton.UseVisualStyleBackColor = True
        '
        'uiCancelButton
        '
        Me.uiCancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiCancelButton.Location = New System.Drawing.Point(431, 44)
        Me.uiCancelButton.Name = "uiCancelButton"
        Me.uiCancelButton.Size = New System.Drawing.Size(97, 26)
        Me.uiCancelButton.TabIndex = 5
        Me.uiCancelButton.Text = "Cancel"
        Me.uiCancelButton.UseVisualStyleBackColor = True
        '
        'FontForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(540, 224)
        Me.Controls.Add(Me.uiCancelButton)
        Me.Controls.Add(Me.uiOkButton)
        Me.Controls.Add(Me.uiFontEffectsGroupbox)
        Me.Controls.Add(Me.uiFontSizeGroupbox)
        Me.Controls.Add(Me.uiFontStyleGroupbox)
        Me.Controls.Add(Me.uiFontGroupbox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FontForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Font"
        CType(Me.uiFontNameEditor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiFontGroupbox.ResumeLayout(False)
        Me.uiFontGroupbox.PerformLayout()
        Me.uiFontStyleGroupbox.ResumeLayout(False)
        Me.uiFontSizeGroupbox.ResumeLayout(False)
        Me.uiFontEffectsGroupbox.ResumeLayout(False)
        Me.uiFontEffectsGroupbox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiFontNameEditor As Infragistics.Win.UltraWinEditors.UltraFontNameEditor
    Friend WithEvents uiFontGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiFontStyleGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiFontStyleCombobox As System.Windows.Forms.ComboBox
    Friend WithEvents uiFontSizeGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiFontSizeListbox As System.Windows.Forms.ListBox
    Friend WithEvents uiFontEffectsGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents uiFontEffectsUnderlineCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents uiFontEffectsStrikeoutCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents uiOkButton As System.Windows.Forms.Button
    Friend WithEvents uiCancelButton As System.Windows.Forms.Button
End Class
