<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SummaryListForm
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
        Me.ResizeBorderContainer1 = New BorderContainer.BorderContainer
        Me.lbl_Date = New System.Windows.Forms.Label
        Me.txt_Date_From = New System.Windows.Forms.DateTimePicker
        Me.lbl_Date_Etc = New System.Windows.Forms.Label
        Me.txt_Date_To = New System.Windows.Forms.DateTimePicker
        Me.lbl_Tokuisaki = New System.Windows.Forms.Label
        Me.txt_TokuisakiCode = New System.Windows.Forms.TextBox
        Me.btn_Search = New System.Windows.Forms.Button
        Me.lsv_Detail = New System.Windows.Forms.ListView
        Me.lbl_Footer = New System.Windows.Forms.Label
        Me.ResizeBorderContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ResizeBorderContainer1
        '
        Me.ResizeBorderContainer1.BorderDetails.HeaderDetails.BackgroundColor = "215, 227, 242"
        Me.ResizeBorderContainer1.BorderDetails.HeaderDetails.Height = 25
        Me.ResizeBorderContainer1.BorderDetails.HeaderDetails.MouseOverColor = "215, 227, 242"
        Me.ResizeBorderContainer1.BorderDetails.HeaderDetails.ShowHider = True
        Me.ResizeBorderContainer1.BorderDetails.HeaderDetails.Text = "検索"
        Me.ResizeBorderContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ResizeBorderContainer1.Controls.Add(Me.lbl_Date)
        Me.ResizeBorderContainer1.Controls.Add(Me.txt_Date_From)
        Me.ResizeBorderContainer1.Controls.Add(Me.lbl_Date_Etc)
        Me.ResizeBorderContainer1.Controls.Add(Me.txt_Date_To)
        Me.ResizeBorderContainer1.Controls.Add(Me.lbl_Tokuisaki)
        Me.ResizeBorderContainer1.Controls.Add(Me.txt_TokuisakiCode)
        Me.ResizeBorderContainer1.Controls.Add(Me.btn_Search)
        Me.ResizeBorderContainer1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ResizeBorderContainer1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ResizeBorderContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ResizeBorderContainer1.Name = "ResizeBorderContainer1"
        Me.ResizeBorderContainer1.OpenRectangle = New System.Drawing.Rectangle(0, 0, 1190, 70)
        Me.ResizeBorderContainer1.Size = New System.Drawing.Size(1190, 70)
        Me.ResizeBorderContainer1.TabIndex = 0
        '
        'lbl_Date
        '
        Me.lbl_Date.BackColor = System.Drawing.Color.LemonChiffon
        Me.lbl_Date.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Date.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Date.Location = New System.Drawing.Point(21, 35)
        Me.lbl_Date.Name = "lbl_Date"
        Me.lbl_Date.Size = New System.Drawing.Size(94, 24)
        Me.lbl_Date.TabIndex = 10
        Me.lbl_Date.Text = "請求日付"
        Me.lbl_Date.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_Date_From
        '
        Me.txt_Date_From.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Date_From.Location = New System.Drawing.Point(120, 36)
        Me.txt_Date_From.Name = "txt_Date_From"
        Me.txt_Date_From.Size = New System.Drawing.Size(132, 22)
        Me.txt_Date_From.TabIndex = 0
        '
        'lbl_Date_Etc
        '
        Me.lbl_Date_Etc.Location = New System.Drawing.Point(258, 35)
        Me.lbl_Date_Etc.Name = "lbl_Date_Etc"
        Me.lbl_Date_Etc.Size = New System.Drawing.Size(27, 24)
        Me.lbl_Date_Etc.TabIndex = 11
        Me.lbl_Date_Etc.Text = "～"
        Me.lbl_Date_Etc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_Date_To
        '
        Me.txt_Date_To.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Date_To.Location = New System.Drawing.Point(287, 36)
        Me.txt_Date_To.Name = "txt_Date_To"
        Me.txt_Date_To.Size = New System.Drawing.Size(132, 22)
        Me.txt_Date_To.TabIndex = 1
        '
        'lbl_Tokuisaki
        '
        Me.lbl_Tokuisaki.BackColor = System.Drawing.Color.LemonChiffon
        Me.lbl_Tokuisaki.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Tokuisaki.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Tokuisaki.Location = New System.Drawing.Point(437, 35)
        Me.lbl_Tokuisaki.Name = "lbl_Tokuisaki"
        Me.lbl_Tokuisaki.Size = New System.Drawing.Size(94, 24)
        Me.lbl_Tokuisaki.TabIndex = 12
        Me.lbl_Tokuisaki.Text = "得意先コード"
        Me.lbl_Tokuisaki.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_TokuisakiCode
        '
        Me.txt_TokuisakiCode.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_TokuisakiCode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_TokuisakiCode.Location = New System.Drawing.Point(536, 36)
        Me.txt_TokuisakiCode.MaxLength = 6
        Me.txt_TokuisakiCode.Name = "txt_TokuisakiCode"
        Me.txt_TokuisakiCode.Size = New System.Drawing.Size(77, 22)
        Me.txt_TokuisakiCode.TabIndex = 2
        '
        'btn_Search
        '
        Me.btn_Search.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Search.Location = New System.Drawing.Point(631, 33)
        Me.btn_Search.Name = "btn_Search"
        Me.btn_Search.Size = New System.Drawing.Size(120, 28)
        Me.btn_Search.TabIndex = 4
        Me.btn_Search.Text = "検索"
        '
        'lsv_Detail
        '
        Me.lsv_Detail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lsv_Detail.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lsv_Detail.FullRowSelect = True
        Me.lsv_Detail.GridLines = True
        Me.lsv_Detail.HideSelection = False
        Me.lsv_Detail.Location = New System.Drawing.Point(0, 70)
        Me.lsv_Detail.MultiSelect = False
        Me.lsv_Detail.Name = "lsv_Detail"
        Me.lsv_Detail.Size = New System.Drawing.Size(1190, 478)
        Me.lsv_Detail.TabIndex = 1
        Me.lsv_Detail.UseCompatibleStateImageBehavior = False
        Me.lsv_Detail.View = System.Windows.Forms.View.Details
        '
        'lbl_Footer
        '
        Me.lbl_Footer.BackColor = System.Drawing.Color.AliceBlue
        Me.lbl_Footer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Footer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lbl_Footer.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Footer.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lbl_Footer.Location = New System.Drawing.Point(0, 548)
        Me.lbl_Footer.Name = "lbl_Footer"
        Me.lbl_Footer.Size = New System.Drawing.Size(1190, 28)
        Me.lbl_Footer.TabIndex = 2
        Me.lbl_Footer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SummaryListForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1190, 576)
        Me.ControlBox = False
        Me.Controls.Add(Me.lsv_Detail)
        Me.Controls.Add(Me.lbl_Footer)
        Me.Controls.Add(Me.ResizeBorderContainer1)
        Me.Name = "SummaryListForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.ResizeBorderContainer1.ResumeLayout(False)
        Me.ResizeBorderContainer1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ResizeBorderContainer1 As BorderContainer.BorderContainer
    Friend WithEvents lbl_Date As System.Windows.Forms.Label
    Friend WithEvents txt_Date_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_Date_Etc As System.Windows.Forms.Label
    Friend WithEvents txt_Date_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_Tokuisaki As System.Windows.Forms.Label
    Friend WithEvents txt_TokuisakiCode As System.Windows.Forms.TextBox
    Friend WithEvents btn_Search As System.Windows.Forms.Button
    Friend WithEvents lsv_Detail As System.Windows.Forms.ListView
    Friend WithEvents lbl_Footer As System.Windows.Forms.Label
End Class
