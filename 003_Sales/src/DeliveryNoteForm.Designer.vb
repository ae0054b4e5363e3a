Partial Class DeliveryNoteForm
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DeliveryNoteForm))
        Me.pnl_Detail_Header = New System.Windows.Forms.Panel
        Me.PB_Header = New System.Windows.Forms.PictureBox
        Me.lbl_DetalsCount = New System.Windows.Forms.Label
        Me.lbl_Detail_Header = New System.Windows.Forms.Label
        Me.pnl_Header = New System.Windows.Forms.Panel
        Me.txt_UpdatePC = New System.Windows.Forms.TextBox
        Me.cmb_Nyukin = New System.Windows.Forms.ComboBox
        Me.lbl_UpdatePC = New System.Windows.Forms.Label
        Me.lbl_Nyukin = New System.Windows.Forms.Label
        Me.txt_UpdateDate = New System.Windows.Forms.TextBox
        Me.txt_Place = New System.Windows.Forms.TextBox
        Me.lbl_UpdateDate = New System.Windows.Forms.Label
        Me.lbl_Place = New System.Windows.Forms.Label
        Me.txt_AddNewPC = New System.Windows.Forms.TextBox
        Me.txt_How = New System.Windows.Forms.TextBox
        Me.lbl_AddNewPC = New System.Windows.Forms.Label
        Me.txt_Nouki = New System.Windows.Forms.TextBox
        Me.txt_AddNewDate = New System.Windows.Forms.TextBox
        Me.txt_Kigen = New System.Windows.Forms.TextBox
        Me.lbl_AddNewDate = New System.Windows.Forms.Label
        Me.lbl_How = New System.Windows.Forms.Label
        Me.lbl_Nouki = New System.Windows.Forms.Label
        Me.lbl_Kigen = New System.Windows.Forms.Label
        Me.txt_NouhinsakiName = New System.Windows.Forms.TextBox
        Me.txt_NouhinsakiCode = New System.Windows.Forms.TextBox
        Me.txt_TokuisakiCode = New System.Windows.Forms.TextBox
        Me.txt_DenpyoNo_OLD = New System.Windows.Forms.TextBox
        Me.lbl_Nouhinsaki_Etc2 = New System.Windows.Forms.Label
        Me.lbl_Nouhinsaki_Etc1 = New System.Windows.Forms.Label
        Me.txt_TokuisakiName = New System.Windows.Forms.TextBox
        Me.lbl_Kingaku_Out_Etc = New System.Windows.Forms.Label
        Me.cmb_Kingaku_Out = New System.Windows.Forms.ComboBox
        Me.lbl_Kingaku_Out = New System.Windows.Forms.Label
        Me.lbl_Nouhinsaki = New System.Windows.Forms.Label
        Me.cmb_Keisyo2 = New System.Windows.Forms.ComboBox
        Me.txt_Title = New System.Windows.Forms.TextBox
        Me.lbl_Title = New System.Windows.Forms.Label
        Me.lbl_Tokuisaki = New System.Windows.Forms.Label
        Me.dtp_DenpyoDate = New System.Windows.Forms.DateTimePicker
        Me.lbl_DenpyoDate = New System.Windows.Forms.Label
        Me.txt_DenpyoNo = New System.Windows.Forms.TextBox
        Me.lbl_DenpyoNo = New System.Windows.Forms.Label
        Me.cmb_Keisyo = New System.Windows.Forms.ComboBox
        Me.pnl_Detail = New System.Windows.Forms.Panel
        Me.PB_Detail = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_Detail = New System.Windows.Forms.Label
        Me.Details_List1 = New Details_List.Details_List
        Me.pnl_Details = New System.Windows.Forms.Panel
        Me.pnl_Footer = New System.Windows.Forms.Panel
        Me.PB_Memo = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lbl_Footer = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.pnl_Bikou = New System.Windows.Forms.Panel
        Me.txt_Bikou4 = New System.Windows.Forms.TextBox
        Me.txt_Bikou3 = New System.Windows.Forms.TextBox
        Me.txt_Bikou2 = New System.Windows.Forms.TextBox
        Me.txt_Bikou1 = New System.Windows.Forms.TextBox
        Me.pnl_Detail_Header.SuspendLayout()
        CType(Me.PB_Header, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Header.SuspendLayout()
        Me.pnl_Detail.SuspendLayout()
        CType(Me.PB_Detail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Details.SuspendLayout()
        Me.pnl_Footer.SuspendLayout()
        CType(Me.PB_Memo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.pnl_Bikou.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnl_Detail_Header
        '
        Me.pnl_Detail_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnl_Detail_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Detail_Header.Controls.Add(Me.PB_Header)
        Me.pnl_Detail_Header.Controls.Add(Me.lbl_DetalsCount)
        Me.pnl_Detail_Header.Controls.Add(Me.lbl_Detail_Header)
        Me.pnl_Detail_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Detail_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Detail_Header.Name = "pnl_Detail_Header"
        Me.pnl_Detail_Header.Size = New System.Drawing.Size(1161, 28)
        Me.pnl_Detail_Header.TabIndex = 109
        '
        'PB_Header
        '
        Me.PB_Header.BackColor = System.Drawing.Color.Transparent
        Me.PB_Header.Image = CType(resources.GetObject("PB_Header.Image"), System.Drawing.Image)
        Me.PB_Header.Location = New System.Drawing.Point(8, 2)
        Me.PB_Header.Name = "PB_Header"
        Me.PB_Header.Size = New System.Drawing.Size(22, 22)
        Me.PB_Header.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PB_Header.TabIndex = 98
        Me.PB_Header.TabStop = False
        '
        'lbl_DetalsCount
        '
        Me.lbl_DetalsCount.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_DetalsCount.Location = New System.Drawing.Point(124, 2)
        Me.lbl_DetalsCount.Name = "lbl_DetalsCount"
        Me.lbl_DetalsCount.Size = New System.Drawing.Size(234, 21)
        Me.lbl_DetalsCount.TabIndex = 95
        Me.lbl_DetalsCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Detail_Header
        '
        Me.lbl_Detail_Header.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Detail_Header.Location = New System.Drawing.Point(28, 2)
        Me.lbl_Detail_Header.Name = "lbl_Detail_Header"
        Me.lbl_Detail_Header.Size = New System.Drawing.Size(90, 21)
        Me.lbl_Detail_Header.TabIndex = 0
        Me.lbl_Detail_Header.Text = "基本情報"
        Me.lbl_Detail_Header.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.SystemColors.Control
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.txt_UpdatePC)
        Me.pnl_Header.Controls.Add(Me.cmb_Nyukin)
        Me.pnl_Header.Controls.Add(Me.lbl_UpdatePC)
        Me.pnl_Header.Controls.Add(Me.lbl_Nyukin)
        Me.pnl_Header.Controls.Add(Me.txt_UpdateDate)
        Me.pnl_Header.Controls.Add(Me.txt_Place)
        Me.pnl_Header.Controls.Add(Me.lbl_UpdateDate)
        Me.pnl_Header.Controls.Add(Me.lbl_Place)
        Me.pnl_Header.Controls.Add(Me.txt_AddNewPC)
        Me.pnl_Header.Controls.Add(Me.txt_How)
        Me.pnl_Header.Controls.Add(Me.lbl_AddNewPC)
        Me.pnl_Header.Controls.Add(Me.txt_Nouki)
        Me.pnl_Header.Controls.Add(Me.txt_AddNewDate)
        Me.pnl_Header.Controls.Add(Me.txt_Kigen)
        Me.pnl_Header.Controls.Add(Me.lbl_AddNewDate)
        Me.pnl_Header.Controls.Add(Me.lbl_How)
        Me.pnl_Header.Controls.Add(Me.lbl_Nouki)
        Me.pnl_Header.Controls.Add(Me.lbl_Kigen)
        Me.pnl_Header.Controls.Add(Me.txt_NouhinsakiName)
        Me.pnl_Header.Controls.Add(Me.txt_NouhinsakiCode)
        Me.pnl_Header.Controls.Add(Me.txt_TokuisakiCode)
        Me.pnl_Header.Controls.Add(Me.txt_DenpyoNo_OLD)
        Me.pnl_Header.Controls.Add(Me.lbl_Nouhinsaki_Etc2)
        Me.pnl_Header.Controls.Add(Me.lbl_Nouhinsaki_Etc1)
        Me.pnl_Header.Controls.Add(Me.txt_TokuisakiName)
        Me.pnl_Header.Controls.Add(Me.lbl_Kingaku_Out_Etc)
        Me.pnl_Header.Controls.Add(Me.cmb_Kingaku_Out)
        Me.pnl_Header.Controls.Add(Me.lbl_Kingaku_Out)
        Me.pnl_Header.Controls.Add(Me.lbl_Nouhinsaki)
        Me.pnl_Header.Controls.Add(Me.cmb_Keisyo2)
        Me.pnl_Header.Controls.Add(Me.txt_Title)
        Me.pnl_Header.Controls.Add(Me.lbl_Title)
        Me.pnl_Header.Controls.Add(Me.lbl_Tokuisaki)
        Me.pnl_Header.Controls.Add(Me.dtp_DenpyoDate)
        Me.pnl_Header.Controls.Add(Me.lbl_DenpyoDate)
        Me.pnl_Header.Controls.Add(Me.txt_DenpyoNo)
        Me.pnl_Header.Controls.Add(Me.lbl_DenpyoNo)
        Me.pnl_Header.Controls.Add(Me.cmb_Keisyo)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 28)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(1161, 210)
        Me.pnl_Header.TabIndex = 110
        '
        'txt_UpdatePC
        '
        Me.txt_UpdatePC.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_UpdatePC.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_UpdatePC.Location = New System.Drawing.Point(903, 172)
        Me.txt_UpdatePC.MaxLength = 10
        Me.txt_UpdatePC.Name = "txt_UpdatePC"
        Me.txt_UpdatePC.Size = New System.Drawing.Size(115, 22)
        Me.txt_UpdatePC.TabIndex = 98
        Me.txt_UpdatePC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_UpdatePC.Visible = False
        '
        'cmb_Nyukin
        '
        Me.cmb_Nyukin.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Nyukin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Nyukin.FormattingEnabled = True
        Me.cmb_Nyukin.Items.AddRange(New Object() {"未", "済"})
        Me.cmb_Nyukin.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_Nyukin.Location = New System.Drawing.Point(119, 174)
        Me.cmb_Nyukin.Name = "cmb_Nyukin"
        Me.cmb_Nyukin.Size = New System.Drawing.Size(78, 23)
        Me.cmb_Nyukin.TabIndex = 14
        '
        'lbl_UpdatePC
        '
        Me.lbl_UpdatePC.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_UpdatePC.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_UpdatePC.ForeColor = System.Drawing.Color.Black
        Me.lbl_UpdatePC.Location = New System.Drawing.Point(811, 170)
        Me.lbl_UpdatePC.Name = "lbl_UpdatePC"
        Me.lbl_UpdatePC.Size = New System.Drawing.Size(86, 24)
        Me.lbl_UpdatePC.TabIndex = 97
        Me.lbl_UpdatePC.Text = "伝票更新PC"
        Me.lbl_UpdatePC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_UpdatePC.Visible = False
        '
        'lbl_Nyukin
        '
        Me.lbl_Nyukin.BackColor = System.Drawing.Color.LemonChiffon
        Me.lbl_Nyukin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Nyukin.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lbl_Nyukin.ForeColor = System.Drawing.Color.Black
        Me.lbl_Nyukin.Location = New System.Drawing.Point(21, 173)
        Me.lbl_Nyukin.Name = "lbl_Nyukin"
        Me.lbl_Nyukin.Size = New System.Drawing.Size(94, 24)
        Me.lbl_Nyukin.TabIndex = 111
        Me.lbl_Nyukin.Text = "入金"
        Me.lbl_Nyukin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_UpdateDate
        '
        Me.txt_UpdateDate.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_UpdateDate.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_UpdateDate.Location = New System.Drawing.Point(903, 147)
        Me.txt_UpdateDate.MaxLength = 10
        Me.txt_UpdateDate.Name = "txt_UpdateDate"
        Me.txt_UpdateDate.Size = New System.Drawing.Size(115, 22)
        Me.txt_UpdateDate.TabIndex = 96
        Me.txt_UpdateDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_UpdateDate.Visible = False
        '
        'txt_Place
        '
        Me.txt_Place.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Place.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_Place.Location = New System.Drawing.Point(689, 67)
        Me.txt_Place.Name = "txt_Place"
        Me.txt_Place.Size = New System.Drawing.Size(213, 22)
        Me.txt_Place.TabIndex = 11
        '
        'lbl_UpdateDate
        '
        Me.lbl_UpdateDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_UpdateDate.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_UpdateDate.ForeColor = System.Drawing.Color.Black
        Me.lbl_UpdateDate.Location = New System.Drawing.Point(811, 145)
        Me.lbl_UpdateDate.Name = "lbl_UpdateDate"
        Me.lbl_UpdateDate.Size = New System.Drawing.Size(86, 24)
        Me.lbl_UpdateDate.TabIndex = 95
        Me.lbl_UpdateDate.Text = "伝票更新日"
        Me.lbl_UpdateDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_UpdateDate.Visible = False
        '
        'lbl_Place
        '
        Me.lbl_Place.BackColor = System.Drawing.Color.LemonChiffon
        Me.lbl_Place.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Place.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lbl_Place.ForeColor = System.Drawing.Color.Black
        Me.lbl_Place.Location = New System.Drawing.Point(590, 65)
        Me.lbl_Place.Name = "lbl_Place"
        Me.lbl_Place.Size = New System.Drawing.Size(94, 24)
        Me.lbl_Place.TabIndex = 103
        Me.lbl_Place.Text = "受渡場所"
        Me.lbl_Place.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_AddNewPC
        '
        Me.txt_AddNewPC.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_AddNewPC.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_AddNewPC.Location = New System.Drawing.Point(681, 172)
        Me.txt_AddNewPC.MaxLength = 10
        Me.txt_AddNewPC.Name = "txt_AddNewPC"
        Me.txt_AddNewPC.Size = New System.Drawing.Size(115, 22)
        Me.txt_AddNewPC.TabIndex = 94
        Me.txt_AddNewPC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_AddNewPC.Visible = False
        '
        'txt_How
        '
        Me.txt_How.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_How.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_How.Location = New System.Drawing.Point(689, 94)
        Me.txt_How.Name = "txt_How"
        Me.txt_How.Size = New System.Drawing.Size(213, 22)
        Me.txt_How.TabIndex = 12
        '
        'lbl_AddNewPC
        '
        Me.lbl_AddNewPC.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_AddNewPC.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_AddNewPC.ForeColor = System.Drawing.Color.Black
        Me.lbl_AddNewPC.Location = New System.Drawing.Point(589, 170)
        Me.lbl_AddNewPC.Name = "lbl_AddNewPC"
        Me.lbl_AddNewPC.Size = New System.Drawing.Size(86, 24)
        Me.lbl_AddNewPC.TabIndex = 93
        Me.lbl_AddNewPC.Text = "伝票追加PC"
        Me.lbl_AddNewPC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_AddNewPC.Visible = False
        '
        'txt_Nouki
        '
        Me.txt_Nouki.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Nouki.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_Nouki.Location = New System.Drawing.Point(689, 39)
        Me.txt_Nouki.Name = "txt_Nouki"
        Me.txt_Nouki.Size = New System.Drawing.Size(213, 22)
        Me.txt_Nouki.TabIndex = 10
        '
        'txt_AddNewDate
        '
        Me.txt_AddNewDate.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_AddNewDate.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_AddNewDate.Location = New System.Drawing.Point(681, 147)
        Me.txt_AddNewDate.MaxLength = 10
        Me.txt_AddNewDate.Name = "txt_AddNewDate"
        Me.txt_AddNewDate.Size = New System.Drawing.Size(115, 22)
        Me.txt_AddNewDate.TabIndex = 92
        Me.txt_AddNewDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_AddNewDate.Visible = False
        '
        'txt_Kigen
        '
        Me.txt_Kigen.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Kigen.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_Kigen.Location = New System.Drawing.Point(689, 13)
        Me.txt_Kigen.Name = "txt_Kigen"
        Me.txt_Kigen.Size = New System.Drawing.Size(213, 22)
        Me.txt_Kigen.TabIndex = 9
        '
        'lbl_AddNewDate
        '
        Me.lbl_AddNewDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_AddNewDate.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_AddNewDate.ForeColor = System.Drawing.Color.Black
        Me.lbl_AddNewDate.Location = New System.Drawing.Point(589, 145)
        Me.lbl_AddNewDate.Name = "lbl_AddNewDate"
        Me.lbl_AddNewDate.Size = New System.Drawing.Size(86, 24)
        Me.lbl_AddNewDate.TabIndex = 91
        Me.lbl_AddNewDate.Text = "伝票追加日"
        Me.lbl_AddNewDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_AddNewDate.Visible = False
        '
        'lbl_How
        '
        Me.lbl_How.BackColor = System.Drawing.Color.LemonChiffon
        Me.lbl_How.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_How.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lbl_How.ForeColor = System.Drawing.Color.Black
        Me.lbl_How.Location = New System.Drawing.Point(590, 92)
        Me.lbl_How.Name = "lbl_How"
        Me.lbl_How.Size = New System.Drawing.Size(94, 24)
        Me.lbl_How.TabIndex = 104
        Me.lbl_How.Text = "取引方法"
        Me.lbl_How.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Nouki
        '
        Me.lbl_Nouki.BackColor = System.Drawing.Color.LemonChiffon
        Me.lbl_Nouki.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Nouki.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lbl_Nouki.ForeColor = System.Drawing.Color.Black
        Me.lbl_Nouki.Location = New System.Drawing.Point(590, 38)
        Me.lbl_Nouki.Name = "lbl_Nouki"
        Me.lbl_Nouki.Size = New System.Drawing.Size(94, 24)
        Me.lbl_Nouki.TabIndex = 102
        Me.lbl_Nouki.Text = "受渡期日"
        Me.lbl_Nouki.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Kigen
        '
        Me.lbl_Kigen.BackColor = System.Drawing.Color.LemonChiffon
        Me.lbl_Kigen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Kigen.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lbl_Kigen.ForeColor = System.Drawing.Color.Black
        Me.lbl_Kigen.Location = New System.Drawing.Point(590, 11)
        Me.lbl_Kigen.Name = "lbl_Kigen"
        Me.lbl_Kigen.Size = New System.Drawing.Size(94, 24)
        Me.lbl_Kigen.TabIndex = 101
        Me.lbl_Kigen.Text = "有効期限"
        Me.lbl_Kigen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_NouhinsakiName
        '
        Me.txt_NouhinsakiName.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_NouhinsakiName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_NouhinsakiName.Location = New System.Drawing.Point(198, 93)
        Me.txt_NouhinsakiName.Name = "txt_NouhinsakiName"
        Me.txt_NouhinsakiName.Size = New System.Drawing.Size(313, 22)
        Me.txt_NouhinsakiName.TabIndex = 6
        '
        'txt_NouhinsakiCode
        '
        Me.txt_NouhinsakiCode.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_NouhinsakiCode.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_NouhinsakiCode.Location = New System.Drawing.Point(118, 93)
        Me.txt_NouhinsakiCode.MaxLength = 6
        Me.txt_NouhinsakiCode.Name = "txt_NouhinsakiCode"
        Me.txt_NouhinsakiCode.Size = New System.Drawing.Size(74, 22)
        Me.txt_NouhinsakiCode.TabIndex = 5
        Me.txt_NouhinsakiCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_TokuisakiCode
        '
        Me.txt_TokuisakiCode.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_TokuisakiCode.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_TokuisakiCode.Location = New System.Drawing.Point(118, 66)
        Me.txt_TokuisakiCode.MaxLength = 6
        Me.txt_TokuisakiCode.Name = "txt_TokuisakiCode"
        Me.txt_TokuisakiCode.Size = New System.Drawing.Size(74, 22)
        Me.txt_TokuisakiCode.TabIndex = 2
        Me.txt_TokuisakiCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_DenpyoNo_OLD
        '
        Me.txt_DenpyoNo_OLD.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_DenpyoNo_OLD.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_DenpyoNo_OLD.Location = New System.Drawing.Point(238, 12)
        Me.txt_DenpyoNo_OLD.MaxLength = 10
        Me.txt_DenpyoNo_OLD.Name = "txt_DenpyoNo_OLD"
        Me.txt_DenpyoNo_OLD.Size = New System.Drawing.Size(24, 22)
        Me.txt_DenpyoNo_OLD.TabIndex = 110
        Me.txt_DenpyoNo_OLD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_DenpyoNo_OLD.Visible = False
        '
        'lbl_Nouhinsaki_Etc2
        '
        Me.lbl_Nouhinsaki_Etc2.AutoSize = True
        Me.lbl_Nouhinsaki_Etc2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Nouhinsaki_Etc2.Location = New System.Drawing.Point(579, 87)
        Me.lbl_Nouhinsaki_Etc2.Name = "lbl_Nouhinsaki_Etc2"
        Me.lbl_Nouhinsaki_Etc2.Size = New System.Drawing.Size(230, 15)
        Me.lbl_Nouhinsaki_Etc2.TabIndex = 109
        Me.lbl_Nouhinsaki_Etc2.Text = "納品先が優先して出力されます。"
        '
        'lbl_Nouhinsaki_Etc1
        '
        Me.lbl_Nouhinsaki_Etc1.AutoSize = True
        Me.lbl_Nouhinsaki_Etc1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Nouhinsaki_Etc1.Location = New System.Drawing.Point(579, 72)
        Me.lbl_Nouhinsaki_Etc1.Name = "lbl_Nouhinsaki_Etc1"
        Me.lbl_Nouhinsaki_Etc1.Size = New System.Drawing.Size(436, 15)
        Me.lbl_Nouhinsaki_Etc1.TabIndex = 108
        Me.lbl_Nouhinsaki_Etc1.Text = "得意先と納品先が異なる場合は、「納品先」も指定してください。"
        '
        'txt_TokuisakiName
        '
        Me.txt_TokuisakiName.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_TokuisakiName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_TokuisakiName.Location = New System.Drawing.Point(198, 67)
        Me.txt_TokuisakiName.Name = "txt_TokuisakiName"
        Me.txt_TokuisakiName.Size = New System.Drawing.Size(313, 22)
        Me.txt_TokuisakiName.TabIndex = 3
        '
        'lbl_Kingaku_Out_Etc
        '
        Me.lbl_Kingaku_Out_Etc.AutoSize = True
        Me.lbl_Kingaku_Out_Etc.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_Kingaku_Out_Etc.Location = New System.Drawing.Point(120, 151)
        Me.lbl_Kingaku_Out_Etc.Name = "lbl_Kingaku_Out_Etc"
        Me.lbl_Kingaku_Out_Etc.Size = New System.Drawing.Size(192, 15)
        Me.lbl_Kingaku_Out_Etc.TabIndex = 107
        Me.lbl_Kingaku_Out_Etc.Text = "納品書出力時に金額を出力"
        '
        'cmb_Kingaku_Out
        '
        Me.cmb_Kingaku_Out.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Kingaku_Out.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Kingaku_Out.FormattingEnabled = True
        Me.cmb_Kingaku_Out.Items.AddRange(New Object() {"する", "しない"})
        Me.cmb_Kingaku_Out.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_Kingaku_Out.Location = New System.Drawing.Point(334, 147)
        Me.cmb_Kingaku_Out.Name = "cmb_Kingaku_Out"
        Me.cmb_Kingaku_Out.Size = New System.Drawing.Size(78, 23)
        Me.cmb_Kingaku_Out.TabIndex = 13
        '
        'lbl_Kingaku_Out
        '
        Me.lbl_Kingaku_Out.BackColor = System.Drawing.Color.LemonChiffon
        Me.lbl_Kingaku_Out.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Kingaku_Out.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lbl_Kingaku_Out.ForeColor = System.Drawing.Color.Black
        Me.lbl_Kingaku_Out.Location = New System.Drawing.Point(21, 146)
        Me.lbl_Kingaku_Out.Name = "lbl_Kingaku_Out"
        Me.lbl_Kingaku_Out.Size = New System.Drawing.Size(94, 24)
        Me.lbl_Kingaku_Out.TabIndex = 106
        Me.lbl_Kingaku_Out.Text = "金額出力"
        Me.lbl_Kingaku_Out.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Nouhinsaki
        '
        Me.lbl_Nouhinsaki.BackColor = System.Drawing.Color.LemonChiffon
        Me.lbl_Nouhinsaki.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Nouhinsaki.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lbl_Nouhinsaki.ForeColor = System.Drawing.Color.Black
        Me.lbl_Nouhinsaki.Location = New System.Drawing.Point(21, 92)
        Me.lbl_Nouhinsaki.Name = "lbl_Nouhinsaki"
        Me.lbl_Nouhinsaki.Size = New System.Drawing.Size(94, 24)
        Me.lbl_Nouhinsaki.TabIndex = 105
        Me.lbl_Nouhinsaki.Text = "納品先"
        Me.lbl_Nouhinsaki.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_Keisyo2
        '
        Me.cmb_Keisyo2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Keisyo2.FormattingEnabled = True
        Me.cmb_Keisyo2.Items.AddRange(New Object() {"様", "御中"})
        Me.cmb_Keisyo2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_Keisyo2.ItemHeight = 15
        Me.cmb_Keisyo2.Location = New System.Drawing.Point(514, 93)
        Me.cmb_Keisyo2.Name = "cmb_Keisyo2"
        Me.cmb_Keisyo2.Size = New System.Drawing.Size(66, 23)
        Me.cmb_Keisyo2.TabIndex = 7
        '
        'txt_Title
        '
        Me.txt_Title.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Title.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_Title.Location = New System.Drawing.Point(118, 120)
        Me.txt_Title.Name = "txt_Title"
        Me.txt_Title.Size = New System.Drawing.Size(392, 22)
        Me.txt_Title.TabIndex = 8
        '
        'lbl_Title
        '
        Me.lbl_Title.BackColor = System.Drawing.Color.LemonChiffon
        Me.lbl_Title.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Title.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lbl_Title.ForeColor = System.Drawing.Color.Black
        Me.lbl_Title.Location = New System.Drawing.Point(21, 119)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(94, 24)
        Me.lbl_Title.TabIndex = 100
        Me.lbl_Title.Text = "件　名"
        Me.lbl_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Tokuisaki
        '
        Me.lbl_Tokuisaki.BackColor = System.Drawing.Color.LemonChiffon
        Me.lbl_Tokuisaki.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Tokuisaki.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lbl_Tokuisaki.ForeColor = System.Drawing.Color.Black
        Me.lbl_Tokuisaki.Location = New System.Drawing.Point(21, 65)
        Me.lbl_Tokuisaki.Name = "lbl_Tokuisaki"
        Me.lbl_Tokuisaki.Size = New System.Drawing.Size(94, 24)
        Me.lbl_Tokuisaki.TabIndex = 99
        Me.lbl_Tokuisaki.Text = "得意先"
        Me.lbl_Tokuisaki.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtp_DenpyoDate
        '
        Me.dtp_DenpyoDate.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtp_DenpyoDate.Location = New System.Drawing.Point(119, 39)
        Me.dtp_DenpyoDate.Name = "dtp_DenpyoDate"
        Me.dtp_DenpyoDate.Size = New System.Drawing.Size(143, 22)
        Me.dtp_DenpyoDate.TabIndex = 1
        '
        'lbl_DenpyoDate
        '
        Me.lbl_DenpyoDate.BackColor = System.Drawing.Color.LemonChiffon
        Me.lbl_DenpyoDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DenpyoDate.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lbl_DenpyoDate.ForeColor = System.Drawing.Color.Black
        Me.lbl_DenpyoDate.Location = New System.Drawing.Point(21, 38)
        Me.lbl_DenpyoDate.Name = "lbl_DenpyoDate"
        Me.lbl_DenpyoDate.Size = New System.Drawing.Size(94, 24)
        Me.lbl_DenpyoDate.TabIndex = 98
        Me.lbl_DenpyoDate.Text = "伝票日付"
        Me.lbl_DenpyoDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_DenpyoNo
        '
        Me.txt_DenpyoNo.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_DenpyoNo.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_DenpyoNo.Location = New System.Drawing.Point(119, 12)
        Me.txt_DenpyoNo.MaxLength = 10
        Me.txt_DenpyoNo.Name = "txt_DenpyoNo"
        Me.txt_DenpyoNo.Size = New System.Drawing.Size(115, 22)
        Me.txt_DenpyoNo.TabIndex = 0
        Me.txt_DenpyoNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_DenpyoNo
        '
        Me.lbl_DenpyoNo.BackColor = System.Drawing.Color.LemonChiffon
        Me.lbl_DenpyoNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DenpyoNo.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_DenpyoNo.ForeColor = System.Drawing.Color.Black
        Me.lbl_DenpyoNo.Location = New System.Drawing.Point(21, 11)
        Me.lbl_DenpyoNo.Name = "lbl_DenpyoNo"
        Me.lbl_DenpyoNo.Size = New System.Drawing.Size(94, 24)
        Me.lbl_DenpyoNo.TabIndex = 82
        Me.lbl_DenpyoNo.Text = "伝票番号"
        Me.lbl_DenpyoNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_Keisyo
        '
        Me.cmb_Keisyo.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Keisyo.FormattingEnabled = True
        Me.cmb_Keisyo.Items.AddRange(New Object() {"様", "御中"})
        Me.cmb_Keisyo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_Keisyo.ItemHeight = 15
        Me.cmb_Keisyo.Location = New System.Drawing.Point(515, 66)
        Me.cmb_Keisyo.Name = "cmb_Keisyo"
        Me.cmb_Keisyo.Size = New System.Drawing.Size(66, 23)
        Me.cmb_Keisyo.TabIndex = 4
        '
        'pnl_Detail
        '
        Me.pnl_Detail.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnl_Detail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Detail.Controls.Add(Me.PB_Detail)
        Me.pnl_Detail.Controls.Add(Me.Label1)
        Me.pnl_Detail.Controls.Add(Me.lbl_Detail)
        Me.pnl_Detail.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Detail.Location = New System.Drawing.Point(0, 238)
        Me.pnl_Detail.Name = "pnl_Detail"
        Me.pnl_Detail.Size = New System.Drawing.Size(1161, 28)
        Me.pnl_Detail.TabIndex = 111
        '
        'PB_Detail
        '
        Me.PB_Detail.BackColor = System.Drawing.Color.Transparent
        Me.PB_Detail.Image = CType(resources.GetObject("PB_Detail.Image"), System.Drawing.Image)
        Me.PB_Detail.Location = New System.Drawing.Point(8, 2)
        Me.PB_Detail.Name = "PB_Detail"
        Me.PB_Detail.Size = New System.Drawing.Size(22, 22)
        Me.PB_Detail.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PB_Detail.TabIndex = 96
        Me.PB_Detail.TabStop = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(124, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(234, 21)
        Me.Label1.TabIndex = 95
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Detail
        '
        Me.lbl_Detail.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Detail.Location = New System.Drawing.Point(28, 2)
        Me.lbl_Detail.Name = "lbl_Detail"
        Me.lbl_Detail.Size = New System.Drawing.Size(90, 21)
        Me.lbl_Detail.TabIndex = 0
        Me.lbl_Detail.Text = "一覧表示"
        Me.lbl_Detail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Details_List1
        '
        Me.Details_List1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Details_List1.ColumnsHeadersFont = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Details_List1.ConsumptionTax = True
        Me.Details_List1.Discount = CType(0, Long)
        Me.Details_List1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Details_List1.HowToCalc = 0
        Me.Details_List1.ListType = 0
        Me.Details_List1.Location = New System.Drawing.Point(0, 0)
        Me.Details_List1.Name = "Details_List1"
        Me.Details_List1.RowNoForeColor = System.Drawing.Color.RoyalBlue
        Me.Details_List1.Size = New System.Drawing.Size(1159, 272)
        Me.Details_List1.SuryoFormat = "#,##0.0"
        Me.Details_List1.TabIndex = 20
        Me.Details_List1.Zeiritu = 0
        '
        'pnl_Details
        '
        Me.pnl_Details.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Details.Controls.Add(Me.Details_List1)
        Me.pnl_Details.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Details.Location = New System.Drawing.Point(0, 266)
        Me.pnl_Details.Name = "pnl_Details"
        Me.pnl_Details.Size = New System.Drawing.Size(1161, 274)
        Me.pnl_Details.TabIndex = 112
        '
        'pnl_Footer
        '
        Me.pnl_Footer.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnl_Footer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Footer.Controls.Add(Me.PB_Memo)
        Me.pnl_Footer.Controls.Add(Me.Label2)
        Me.pnl_Footer.Controls.Add(Me.lbl_Footer)
        Me.pnl_Footer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnl_Footer.Location = New System.Drawing.Point(0, 540)
        Me.pnl_Footer.Name = "pnl_Footer"
        Me.pnl_Footer.Size = New System.Drawing.Size(1161, 28)
        Me.pnl_Footer.TabIndex = 113
        '
        'PB_Memo
        '
        Me.PB_Memo.BackColor = System.Drawing.Color.Transparent
        Me.PB_Memo.Image = CType(resources.GetObject("PB_Memo.Image"), System.Drawing.Image)
        Me.PB_Memo.Location = New System.Drawing.Point(8, 2)
        Me.PB_Memo.Name = "PB_Memo"
        Me.PB_Memo.Size = New System.Drawing.Size(22, 22)
        Me.PB_Memo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PB_Memo.TabIndex = 97
        Me.PB_Memo.TabStop = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(124, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(234, 21)
        Me.Label2.TabIndex = 95
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Footer
        '
        Me.lbl_Footer.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Footer.Location = New System.Drawing.Point(28, 2)
        Me.lbl_Footer.Name = "lbl_Footer"
        Me.lbl_Footer.Size = New System.Drawing.Size(90, 21)
        Me.lbl_Footer.TabIndex = 0
        Me.lbl_Footer.Text = "備考"
        Me.lbl_Footer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.pnl_Bikou)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 568)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1161, 97)
        Me.Panel2.TabIndex = 114
        '
        'pnl_Bikou
        '
        Me.pnl_Bikou.BackColor = System.Drawing.Color.White
        Me.pnl_Bikou.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Bikou.Controls.Add(Me.txt_Bikou4)
        Me.pnl_Bikou.Controls.Add(Me.txt_Bikou3)
        Me.pnl_Bikou.Controls.Add(Me.txt_Bikou2)
        Me.pnl_Bikou.Controls.Add(Me.txt_Bikou1)
        Me.pnl_Bikou.Location = New System.Drawing.Point(21, 4)
        Me.pnl_Bikou.Name = "pnl_Bikou"
        Me.pnl_Bikou.Size = New System.Drawing.Size(713, 87)
        Me.pnl_Bikou.TabIndex = 4
        '
        'txt_Bikou4
        '
        Me.txt_Bikou4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_Bikou4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Bikou4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_Bikou4.Location = New System.Drawing.Point(23, 66)
        Me.txt_Bikou4.Name = "txt_Bikou4"
        Me.txt_Bikou4.Size = New System.Drawing.Size(663, 15)
        Me.txt_Bikou4.TabIndex = 24
        '
        'txt_Bikou3
        '
        Me.txt_Bikou3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_Bikou3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Bikou3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_Bikou3.Location = New System.Drawing.Point(23, 45)
        Me.txt_Bikou3.Name = "txt_Bikou3"
        Me.txt_Bikou3.Size = New System.Drawing.Size(663, 15)
        Me.txt_Bikou3.TabIndex = 23
        '
        'txt_Bikou2
        '
        Me.txt_Bikou2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_Bikou2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Bikou2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_Bikou2.Location = New System.Drawing.Point(23, 24)
        Me.txt_Bikou2.Name = "txt_Bikou2"
        Me.txt_Bikou2.Size = New System.Drawing.Size(663, 15)
        Me.txt_Bikou2.TabIndex = 22
        '
        'txt_Bikou1
        '
        Me.txt_Bikou1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_Bikou1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Bikou1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_Bikou1.Location = New System.Drawing.Point(23, 3)
        Me.txt_Bikou1.Name = "txt_Bikou1"
        Me.txt_Bikou1.Size = New System.Drawing.Size(663, 15)
        Me.txt_Bikou1.TabIndex = 21
        '
        'frm_20_DenpyoInput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1161, 665)
        Me.Controls.Add(Me.pnl_Details)
        Me.Controls.Add(Me.pnl_Footer)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnl_Detail)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.pnl_Detail_Header)
        Me.Name = "frm_20_DenpyoInput"
        Me.Text = "frm_20_DenpyoInput"
        Me.pnl_Detail_Header.ResumeLayout(False)
        CType(Me.PB_Header, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.pnl_Detail.ResumeLayout(False)
        CType(Me.PB_Detail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Details.ResumeLayout(False)
        Me.pnl_Footer.ResumeLayout(False)
        CType(Me.PB_Memo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.pnl_Bikou.ResumeLayout(False)
        Me.pnl_Bikou.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
