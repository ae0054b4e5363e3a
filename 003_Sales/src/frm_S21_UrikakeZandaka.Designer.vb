<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_S21_UrikakeZandaka
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lsv_Detail = New System.Windows.Forms.ListView
        Me.lbl_Footer = New System.Windows.Forms.Label
        Me.btn_Close = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lsv_Detail
        '
        Me.lsv_Detail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lsv_Detail.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lsv_Detail.FullRowSelect = True
        Me.lsv_Detail.GridLines = True
        Me.lsv_Detail.HideSelection = False
        Me.lsv_Detail.Location = New System.Drawing.Point(12, 12)
        Me.lsv_Detail.MultiSelect = False
        Me.lsv_Detail.Name = "lsv_Detail"
        Me.lsv_Detail.Size = New System.Drawing.Size(676, 380)
        Me.lsv_Detail.TabIndex = 0
        Me.lsv_Detail.UseCompatibleStateImageBehavior = False
        Me.lsv_Detail.View = System.Windows.Forms.View.Details
        '
        'lbl_Footer
        '
        Me.lbl_Footer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Footer.BackColor = System.Drawing.Color.AliceBlue
        Me.lbl_Footer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Footer.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Footer.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lbl_Footer.Location = New System.Drawing.Point(12, 402)
        Me.lbl_Footer.Name = "lbl_Footer"
        Me.lbl_Footer.Size = New System.Drawing.Size(550, 28)
        Me.lbl_Footer.TabIndex = 2
        Me.lbl_Footer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Close
        '
        Me.btn_Close.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Close.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_Close.Location = New System.Drawing.Point(568, 402)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(120, 28)
        Me.btn_Close.TabIndex = 1
        Me.btn_Close.Text = "閉じる"
        '
        'frm_S21_UrikakeZandaka
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn_Close
        Me.ClientSize = New System.Drawing.Size(700, 442)
        Me.Controls.Add(Me.lsv_Detail)
        Me.Controls.Add(Me.lbl_Footer)
        Me.Controls.Add(Me.btn_Close)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_S21_UrikakeZandaka"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "売掛残高一覧"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lsv_Detail As System.Windows.Forms.ListView
    Friend WithEvents lbl_Footer As System.Windows.Forms.Label
    Friend WithEvents btn_Close As System.Windows.Forms.Button
End Class
