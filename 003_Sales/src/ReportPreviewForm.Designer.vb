<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportPreviewForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents PreviewToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents PrintButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CloseButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PreviewControl As System.Windows.Forms.PrintPreviewControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PreviewToolStrip = New System.Windows.Forms.ToolStrip()
        Me.PrintButton = New System.Windows.Forms.ToolStripButton()
        Me.CloseButton = New System.Windows.Forms.ToolStripButton()
        Me.PreviewControl = New System.Windows.Forms.PrintPreviewControl()
        Me.PreviewToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'PreviewToolStrip
        '
        Me.PreviewToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintButton, Me.CloseButton})
        Me.PreviewToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.PreviewToolStrip.Name = "PreviewToolStrip"
        Me.PreviewToolStrip.Size = New System.Drawing.Size(800, 25)
        Me.PreviewToolStrip.TabIndex = 0
        '
        'PrintButton
        '
        Me.PrintButton.Name = "PrintButton"
        Me.PrintButton.Size = New System.Drawing.Size(39, 22)
        Me.PrintButton.Text = "印刷"
        '
        'CloseButton
        '
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(45, 22)
        Me.CloseButton.Text = "閉じる"
        '
        'PreviewControl
        '
        Me.PreviewControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PreviewControl.Location = New System.Drawing.Point(0, 25)
        Me.PreviewControl.Name = "PreviewControl"
        Me.PreviewControl.Size = New System.Drawing.Size(800, 575)
        Me.PreviewControl.TabIndex = 1
        Me.PreviewControl.Zoom = 0.75R
        '
        'ReportPreviewForm
        '
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.PreviewControl)
        Me.Controls.Add(Me.PreviewToolStrip)
        Me.Name = "frm_ReportPreview"
        Me.ShowInTaskbar = False
        Me.Text = "印刷プレビュー"
        Me.PreviewToolStrip.ResumeLayout(False)
        Me.PreviewToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
