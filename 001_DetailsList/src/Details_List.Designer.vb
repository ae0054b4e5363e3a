<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Details_List
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Details_List))
        Me.pnl_Details_Header = New System.Windows.Forms.Panel()
        Me.pnl_Details_List = New System.Windows.Forms.Panel()
        Me.IL_LineProc = New System.Windows.Forms.ImageList(Me.components)
        Me.ContextMenu_LineProc = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenu_InsertUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenu_InsertDown = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenu_Delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenu_Clear = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnl_Details_Footer = New System.Windows.Forms.Panel()
        Me.txt_Discount = New System.Windows.Forms.TextBox()
        Me.lbl_Discount = New System.Windows.Forms.Label()
        Me.cmb_HowToCalc = New System.Windows.Forms.ComboBox()
        Me.lbl_HowToCalc = New System.Windows.Forms.Label()
        Me.txt_Zeiritu = New System.Windows.Forms.NumericUpDown()
        Me.lbl_Zeiritu = New System.Windows.Forms.Label()
        Me.txt_KazeiKingaku = New System.Windows.Forms.Label()
        Me.lbl_KazeiKingaku = New System.Windows.Forms.Label()
        Me.txt_Zei = New System.Windows.Forms.Label()
        Me.lbl_Zei = New System.Windows.Forms.Label()
        Me.txt_Syoukei = New System.Windows.Forms.Label()
        Me.lbl_Syoukei = New System.Windows.Forms.Label()
        Me.txt_Total_Kingaku = New System.Windows.Forms.Label()
        Me.lbl_Total_Kingaku_Etc = New System.Windows.Forms.Label()
        Me.ContextMenu_LineProc.SuspendLayout()
        Me.pnl_Details_Footer.SuspendLayout()
        CType(Me.txt_Zeiritu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_Details_Header
        '
        Me.pnl_Details_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Details_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Details_Header.Name = "pnl_Details_Header"
        Me.pnl_Details_Header.Size = New System.Drawing.Size(1063, 24)
        Me.pnl_Details_Header.TabIndex = 0
        '
        'pnl_Details_List
        '
        Me.pnl_Details_List.AutoScroll = True
        Me.pnl_Details_List.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Details_List.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Details_List.Location = New System.Drawing.Point(0, 24)
        Me.pnl_Details_List.Name = "pnl_Details_List"
        Me.pnl_Details_List.Size = New System.Drawing.Size(1063, 200)
        Me.pnl_Details_List.TabIndex = 1
        '
        'IL_LineProc
        '
        Me.IL_LineProc.ImageStream = CType(resources.GetObject("IL_LineProc.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_LineProc.TransparentColor = System.Drawing.Color.Transparent
        Me.IL_LineProc.Images.SetKeyName(0, "ShowGridlines2.png")
        '
        'ContextMenu_LineProc
        '
        Me.ContextMenu_LineProc.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenu_InsertUp, Me.ToolStripMenu_InsertDown, Me.ToolStripMenu_Delete, Me.ToolStripMenu_Clear})
        Me.ContextMenu_LineProc.Name = "ContextMenu_LineProc"
        Me.ContextMenu_LineProc.Size = New System.Drawing.Size(161, 114)
        Me.ContextMenu_LineProc.Text = "行操作"
        '
        'ToolStripMenu_InsertUp
        '
        Me.ToolStripMenu_InsertUp.Image = CType(resources.GetObject("ToolStripMenu_InsertUp.Image"), System.Drawing.Image)
        Me.ToolStripMenu_InsertUp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripMenu_InsertUp.Name = "ToolStripMenu_InsertUp"
        Me.ToolStripMenu_InsertUp.Size = New System.Drawing.Size(160, 22)
        Me.ToolStripMenu_InsertUp.Text = "上に行挿入"
        '
        'ToolStripMenu_InsertDown
        '
        Me.ToolStripMenu_InsertDown.Image = CType(resources.GetObject("ToolStripMenu_InsertDown.Image"), System.Drawing.Image)
        Me.ToolStripMenu_InsertDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripMenu_InsertDown.Name = "ToolStripMenu_InsertDown"
        Me.ToolStripMenu_InsertDown.Size = New System.Drawing.Size(160, 22)
        Me.ToolStripMenu_InsertDown.Text = "下に行挿入"
        '
        'ToolStripMenu_Delete
        '
        Me.ToolStripMenu_Delete.Image = CType(resources.GetObject("ToolStripMenu_Delete.Image"), System.Drawing.Image)
        Me.ToolStripMenu_Delete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripMenu_Delete.Name = "ToolStripMenu_Delete"
        Me.ToolStripMenu_Delete.Size = New System.Drawing.Size(160, 22)
        Me.ToolStripMenu_Delete.Text = "行削除"
        '
        'ToolStripMenu_Clear
        '
        Me.ToolStripMenu_Clear.Name = "ToolStripMenu_Clear"
        Me.ToolStripMenu_Clear.Size = New System.Drawing.Size(160, 22)
        Me.ToolStripMenu_Clear.Text = "行内容のクリア"
        '
        'pnl_Details_Footer
        '
        Me.pnl_Details_Footer.Controls.Add(Me.txt_Discount)
        Me.pnl_Details_Footer.Controls.Add(Me.lbl_Discount)
        Me.pnl_Details_Footer.Controls.Add(Me.cmb_HowToCalc)
        Me.pnl_Details_Footer.Controls.Add(Me.lbl_HowToCalc)
        Me.pnl_Details_Footer.Controls.Add(Me.txt_Zeiritu)
        Me.pnl_Details_Footer.Controls.Add(Me.lbl_Zeiritu)
        Me.pnl_Details_Footer.Controls.Add(Me.txt_KazeiKingaku)
        Me.pnl_Details_Footer.Controls.Add(Me.lbl_KazeiKingaku)
        Me.pnl_Details_Footer.Controls.Add(Me.txt_Zei)
        Me.pnl_Details_Footer.Controls.Add(Me.lbl_Zei)
        Me.pnl_Details_Footer.Controls.Add(Me.txt_Syoukei)
        Me.pnl_Details_Footer.Controls.Add(Me.lbl_Syoukei)
        Me.pnl_Details_Footer.Controls.Add(Me.txt_Total_Kingaku)
        Me.pnl_Details_Footer.Controls.Add(Me.lbl_Total_Kingaku_Etc)
        Me.pnl_Details_Footer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnl_Details_Footer.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnl_Details_Footer.Location = New System.Drawing.Point(0, 224)
        Me.pnl_Details_Footer.Name = "pnl_Details_Footer"
        Me.pnl_Details_Footer.Size = New System.Drawing.Size(1063, 77)
        Me.pnl_Details_Footer.TabIndex = 2
        '
        'txt_Discount
        '
        Me.txt_Discount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Discount.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Discount.ForeColor = System.Drawing.Color.Red
        Me.txt_Discount.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_Discount.Location = New System.Drawing.Point(933, 3)
        Me.txt_Discount.MaxLength = 7
        Me.txt_Discount.Name = "txt_Discount"
        Me.txt_Discount.Size = New System.Drawing.Size(106, 22)
        Me.txt_Discount.TabIndex = 115
        Me.txt_Discount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Discount
        '
        Me.lbl_Discount.BackColor = System.Drawing.Color.LemonChiffon
        Me.lbl_Discount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Discount.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Discount.ForeColor = System.Drawing.Color.Black
        Me.lbl_Discount.Location = New System.Drawing.Point(826, 2)
        Me.lbl_Discount.Name = "lbl_Discount"
        Me.lbl_Discount.Size = New System.Drawing.Size(107, 24)
        Me.lbl_Discount.TabIndex = 116
        Me.lbl_Discount.Text = "割引き額"
        Me.lbl_Discount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_HowToCalc
        '
        Me.cmb_HowToCalc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_HowToCalc.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_HowToCalc.FormattingEnabled = True
        Me.cmb_HowToCalc.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmb_HowToCalc.Location = New System.Drawing.Point(116, 49)
        Me.cmb_HowToCalc.Name = "cmb_HowToCalc"
        Me.cmb_HowToCalc.Size = New System.Drawing.Size(106, 23)
        Me.cmb_HowToCalc.TabIndex = 114
        Me.cmb_HowToCalc.TabStop = False
        '
        'lbl_HowToCalc
        '
        Me.lbl_HowToCalc.BackColor = System.Drawing.Color.LemonChiffon
        Me.lbl_HowToCalc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_HowToCalc.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_HowToCalc.ForeColor = System.Drawing.Color.Black
        Me.lbl_HowToCalc.Location = New System.Drawing.Point(9, 48)
        Me.lbl_HowToCalc.Name = "lbl_HowToCalc"
        Me.lbl_HowToCalc.Size = New System.Drawing.Size(107, 24)
        Me.lbl_HowToCalc.TabIndex = 113
        Me.lbl_HowToCalc.Text = "計算方法"
        Me.lbl_HowToCalc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_Zeiritu
        '
        Me.txt_Zeiritu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Zeiritu.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Zeiritu.Location = New System.Drawing.Point(116, 26)
        Me.txt_Zeiritu.Name = "txt_Zeiritu"
        Me.txt_Zeiritu.Size = New System.Drawing.Size(106, 22)
        Me.txt_Zeiritu.TabIndex = 112
        Me.txt_Zeiritu.TabStop = False
        Me.txt_Zeiritu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Zeiritu
        '
        Me.lbl_Zeiritu.BackColor = System.Drawing.Color.LemonChiffon
        Me.lbl_Zeiritu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Zeiritu.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Zeiritu.ForeColor = System.Drawing.Color.Black
        Me.lbl_Zeiritu.Location = New System.Drawing.Point(9, 25)
        Me.lbl_Zeiritu.Name = "lbl_Zeiritu"
        Me.lbl_Zeiritu.Size = New System.Drawing.Size(107, 24)
        Me.lbl_Zeiritu.TabIndex = 111
        Me.lbl_Zeiritu.Text = "税率(%)"
        Me.lbl_Zeiritu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_KazeiKingaku
        '
        Me.txt_KazeiKingaku.BackColor = System.Drawing.Color.White
        Me.txt_KazeiKingaku.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_KazeiKingaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_KazeiKingaku.ForeColor = System.Drawing.Color.Black
        Me.txt_KazeiKingaku.Location = New System.Drawing.Point(115, 2)
        Me.txt_KazeiKingaku.Name = "txt_KazeiKingaku"
        Me.txt_KazeiKingaku.Size = New System.Drawing.Size(107, 24)
        Me.txt_KazeiKingaku.TabIndex = 110
        Me.txt_KazeiKingaku.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_KazeiKingaku
        '
        Me.lbl_KazeiKingaku.BackColor = System.Drawing.Color.LemonChiffon
        Me.lbl_KazeiKingaku.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_KazeiKingaku.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_KazeiKingaku.ForeColor = System.Drawing.Color.Black
        Me.lbl_KazeiKingaku.Location = New System.Drawing.Point(9, 2)
        Me.lbl_KazeiKingaku.Name = "lbl_KazeiKingaku"
        Me.lbl_KazeiKingaku.Size = New System.Drawing.Size(107, 24)
        Me.lbl_KazeiKingaku.TabIndex = 109
        Me.lbl_KazeiKingaku.Text = "課税対象額"
        Me.lbl_KazeiKingaku.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_Zei
        '
        Me.txt_Zei.BackColor = System.Drawing.Color.White
        Me.txt_Zei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Zei.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Zei.ForeColor = System.Drawing.Color.Black
        Me.txt_Zei.Location = New System.Drawing.Point(352, 25)
        Me.txt_Zei.Name = "txt_Zei"
        Me.txt_Zei.Size = New System.Drawing.Size(107, 24)
        Me.txt_Zei.TabIndex = 108
        Me.txt_Zei.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Zei
        '
        Me.lbl_Zei.BackColor = System.Drawing.Color.LemonChiffon
        Me.lbl_Zei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Zei.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Zei.ForeColor = System.Drawing.Color.Black
        Me.lbl_Zei.Location = New System.Drawing.Point(246, 25)
        Me.lbl_Zei.Name = "lbl_Zei"
        Me.lbl_Zei.Size = New System.Drawing.Size(107, 24)
        Me.lbl_Zei.TabIndex = 107
        Me.lbl_Zei.Text = "消費税"
        Me.lbl_Zei.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_Syoukei
        '
        Me.txt_Syoukei.BackColor = System.Drawing.Color.White
        Me.txt_Syoukei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Syoukei.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Syoukei.ForeColor = System.Drawing.Color.Black
        Me.txt_Syoukei.Location = New System.Drawing.Point(352, 2)
        Me.txt_Syoukei.Name = "txt_Syoukei"
        Me.txt_Syoukei.Size = New System.Drawing.Size(107, 24)
        Me.txt_Syoukei.TabIndex = 106
        Me.txt_Syoukei.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Syoukei
        '
        Me.lbl_Syoukei.BackColor = System.Drawing.Color.LemonChiffon
        Me.lbl_Syoukei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Syoukei.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Syoukei.ForeColor = System.Drawing.Color.Black
        Me.lbl_Syoukei.Location = New System.Drawing.Point(246, 2)
        Me.lbl_Syoukei.Name = "lbl_Syoukei"
        Me.lbl_Syoukei.Size = New System.Drawing.Size(107, 24)
        Me.lbl_Syoukei.TabIndex = 105
        Me.lbl_Syoukei.Text = "小計"
        Me.lbl_Syoukei.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_Total_Kingaku
        '
        Me.txt_Total_Kingaku.BackColor = System.Drawing.Color.White
        Me.txt_Total_Kingaku.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Total_Kingaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Total_Kingaku.ForeColor = System.Drawing.Color.Black
        Me.txt_Total_Kingaku.Location = New System.Drawing.Point(352, 48)
        Me.txt_Total_Kingaku.Name = "txt_Total_Kingaku"
        Me.txt_Total_Kingaku.Size = New System.Drawing.Size(107, 24)
        Me.txt_Total_Kingaku.TabIndex = 104
        Me.txt_Total_Kingaku.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Total_Kingaku_Etc
        '
        Me.lbl_Total_Kingaku_Etc.BackColor = System.Drawing.Color.LemonChiffon
        Me.lbl_Total_Kingaku_Etc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Total_Kingaku_Etc.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Total_Kingaku_Etc.ForeColor = System.Drawing.Color.Black
        Me.lbl_Total_Kingaku_Etc.Location = New System.Drawing.Point(246, 48)
        Me.lbl_Total_Kingaku_Etc.Name = "lbl_Total_Kingaku_Etc"
        Me.lbl_Total_Kingaku_Etc.Size = New System.Drawing.Size(107, 24)
        Me.lbl_Total_Kingaku_Etc.TabIndex = 103
        Me.lbl_Total_Kingaku_Etc.Text = "金額合計"
        Me.lbl_Total_Kingaku_Etc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Details_List
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.pnl_Details_List)
        Me.Controls.Add(Me.pnl_Details_Footer)
        Me.Controls.Add(Me.pnl_Details_Header)
        Me.Name = "Details_List"
        Me.Size = New System.Drawing.Size(1063, 301)
        Me.ContextMenu_LineProc.ResumeLayout(False)
        Me.pnl_Details_Footer.ResumeLayout(False)
        Me.pnl_Details_Footer.PerformLayout()
        CType(Me.txt_Zeiritu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnl_Details_Header As System.Windows.Forms.Panel
    Friend WithEvents pnl_Details_List As System.Windows.Forms.Panel
    Friend WithEvents IL_LineProc As ImageList
    Friend WithEvents ContextMenu_LineProc As ContextMenuStrip
    Friend WithEvents ToolStripMenu_InsertUp As ToolStripMenuItem
    Friend WithEvents ToolStripMenu_InsertDown As ToolStripMenuItem
    Friend WithEvents ToolStripMenu_Delete As ToolStripMenuItem
    Friend WithEvents ToolStripMenu_Clear As ToolStripMenuItem
    Friend WithEvents pnl_Details_Footer As System.Windows.Forms.Panel
    Friend WithEvents txt_Discount As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Discount As System.Windows.Forms.Label
    Friend WithEvents cmb_HowToCalc As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_HowToCalc As System.Windows.Forms.Label
    Friend WithEvents txt_Zeiritu As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_Zeiritu As System.Windows.Forms.Label
    Friend WithEvents txt_KazeiKingaku As System.Windows.Forms.Label
    Friend WithEvents lbl_KazeiKingaku As System.Windows.Forms.Label
    Friend WithEvents txt_Zei As System.Windows.Forms.Label
    Friend WithEvents lbl_Zei As System.Windows.Forms.Label
    Friend WithEvents txt_Syoukei As System.Windows.Forms.Label
    Friend WithEvents lbl_Syoukei As System.Windows.Forms.Label
    Friend WithEvents txt_Total_Kingaku As System.Windows.Forms.Label
    Friend WithEvents lbl_Total_Kingaku_Etc As System.Windows.Forms.Label

End Class
