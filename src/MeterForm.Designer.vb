<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MeterForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MeterForm))
        Me.uiProgressbar = New System.Windows.Forms.ProgressBar
        Me.uiCancelButton = New System.Windows.Forms.Button
        Me.processingBackgroundWorker = New System.ComponentModel.BackgroundWorker
        Me.SuspendLayout()
        '
        'uiProgressbar
        '
        Me.uiProgressbar.Location = New System.Drawing.Point(9, 12)
        Me.uiProgressbar.Name = "uiProgressbar"
        Me.uiProgressbar.Size = New System.Drawing.Size(424, 28)
        Me.uiProgressbar.TabIndex = 0
        '
        'uiCancelButton
        '
        Me.uiCancelButton.Location = New System.Drawing.Point(439, 13)
        Me.uiCancelButton.Name = "uiCancelButton"
        Me.uiCancelButton.Size = New System.Drawing.Size(97, 26)
        Me.uiCancelButton.TabIndex = 2
        Me.uiCancelButton.Text = "Cancel"
        Me.uiCancelButton.UseVisualStyleBackColor = True
        '
        'processingBackgroundWorker
        '
        Me.processingBackgroundWorker.WorkerSupportsCancellation = True
        '
        'MeterForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(545, 52)
        Me.Controls.Add(Me.uiCancelButton)
        Me.Controls.Add(Me.uiProgressbar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "MeterForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Processing Images"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiProgressbar As System.Windows.Forms.ProgressBar
    Friend WithEvents uiCancelButton As System.Windows.Forms.Button
    Friend WithEvents processingBackgroundWorker As System.ComponentModel.BackgroundWorker
End Class
