Partial Class Frm_House_Edit
    Inherits System.Windows.Forms.Form

    '''<summary>
    '''设计器支持所必需的方法 - 不要使用代码编辑器修改
    '''此方法的内容。
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_House_Edit))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.btn_NBRAdd = New System.Windows.Forms.Button()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txt_BQHKDZ = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txt_BQKZ = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txt_tEL_1 = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txt_HH = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txt_ZPLY = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txt_POSTALTEXT = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txt_PersonNo = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txt_CZNL = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txt_RemarkOut = New System.Windows.Forms.TextBox()
        Me.chk_GongSheng = New System.Windows.Forms.CheckBox()
        Me.chk_Born = New System.Windows.Forms.CheckBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.x_GongSheng = New System.Windows.Forms.DateTimePicker()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.txt_tel_home = New System.Windows.Forms.TextBox()
        Me.cbb_ETHNIC = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.x_born = New System.Windows.Forms.DateTimePicker()
        Me.cbb_Sex = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chk_IsAddcency = New System.Windows.Forms.CheckBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txt_BQZHZG = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txt_ZPHM = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txt_SecondName = New System.Windows.Forms.TextBox()
        Me.TabPage18 = New System.Windows.Forms.TabPage()
        Me.btn_delete = New System.Windows.Forms.Button()
        Me.chk_IsCell = New System.Windows.Forms.CheckBox()
        Me.btn_PIC = New System.Windows.Forms.Button()
        Me.txt_PicPath = New System.Windows.Forms.TextBox()
        Me.pic_Pic4 = New System.Windows.Forms.PictureBox()
        Me.TabPage17 = New System.Windows.Forms.TabPage()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txt_AreaCode = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txt_SecondNO = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txt_FirstName = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txt_FirstNo = New System.Windows.Forms.TextBox()
        Me.btn_BPZC = New System.Windows.Forms.Button()
        Me.btn_Update = New System.Windows.Forms.Button()
        Me.btn_Shence = New System.Windows.Forms.Button()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TabControl1.SuspendLayout()
        Me.TabPage16.SuspendLayout()
        Me.TabPage18.SuspendLayout()
        CType(Me.pic_Pic4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage17.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage16)
        Me.TabControl1.Controls.Add(Me.TabPage18)
        Me.TabControl1.Controls.Add(Me.TabPage17)
        Me.TabControl1.Location = New System.Drawing.Point(6, 7)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(535, 318)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage16
        '
        Me.TabPage16.Controls.Add(Me.btn_NBRAdd)
        Me.TabPage16.Controls.Add(Me.Label60)
        Me.TabPage16.Controls.Add(Me.txt_BQHKDZ)
        Me.TabPage16.Controls.Add(Me.Label61)
        Me.TabPage16.Controls.Add(Me.txt_BQKZ)
        Me.TabPage16.Controls.Add(Me.Label50)
        Me.TabPage16.Controls.Add(Me.txt_tEL_1)
        Me.TabPage16.Controls.Add(Me.Label72)
        Me.TabPage16.Controls.Add(Me.txt_HH)
        Me.TabPage16.Controls.Add(Me.Label48)
        Me.TabPage16.Controls.Add(Me.txt_ZPLY)
        Me.TabPage16.Controls.Add(Me.Label46)
        Me.TabPage16.Controls.Add(Me.txt_POSTALTEXT)
        Me.TabPage16.Controls.Add(Me.Label45)
        Me.TabPage16.Controls.Add(Me.txt_PersonNo)
        Me.TabPage16.Controls.Add(Me.Label56)
        Me.TabPage16.Controls.Add(Me.txt_CZNL)
        Me.TabPage16.Controls.Add(Me.Label40)
        Me.TabPage16.Controls.Add(Me.txt_RemarkOut)
        Me.TabPage16.Controls.Add(Me.chk_GongSheng)
        Me.TabPage16.Controls.Add(Me.chk_Born)
        Me.TabPage16.Controls.Add(Me.Label52)
        Me.TabPage16.Controls.Add(Me.x_GongSheng)
        Me.TabPage16.Controls.Add(Me.Label74)
        Me.TabPage16.Controls.Add(Me.txt_tel_home)
        Me.TabPage16.Controls.Add(Me.cbb_ETHNIC)
        Me.TabPage16.Controls.Add(Me.Label29)
        Me.TabPage16.Controls.Add(Me.Label4)
        Me.TabPage16.Controls.Add(Me.x_born)
        Me.TabPage16.Controls.Add(Me.cbb_Sex)
        Me.TabPage16.Controls.Add(Me.Label6)
        Me.TabPage16.Controls.Add(Me.chk_IsAddcency)
        Me.TabPage16.Controls.Add(Me.Label59)
        Me.TabPage16.Controls.Add(Me.txt_BQZHZG)
        Me.TabPage16.Controls.Add(Me.Label19)
        Me.TabPage16.Controls.Add(Me.Label20)
        Me.TabPage16.Controls.Add(Me.txt_ZPHM)
        Me.TabPage16.Controls.Add(Me.Label21)
        Me.TabPage16.Controls.Add(Me.Label30)
        Me.TabPage16.Controls.Add(Me.txt_SecondName)
        Me.TabPage16.Location = New System.Drawing.Point(4, 22)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage16.Size = New System.Drawing.Size(527, 292)
        Me.TabPage16.TabIndex = 0
        Me.TabPage16.Tag = "户主信息"
        Me.TabPage16.Text = "户主信息"
        Me.TabPage16.UseVisualStyleBackColor = True
        '
        'btn_NBRAdd
        '
        Me.btn_NBRAdd.Image = My.Resources.AppIcon_20
        Me.btn_NBRAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_NBRAdd.Location = New System.Drawing.Point(168, 131)
        Me.btn_NBRAdd.Name = "btn_NBRAdd"
        Me.btn_NBRAdd.Size = New System.Drawing.Size(54, 24)
        Me.btn_NBRAdd.TabIndex = 25
        Me.btn_NBRAdd.Text = "增加"
        Me.btn_NBRAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_NBRAdd.UseVisualStyleBackColor = True
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(287, 178)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(58, 20)
        Me.Label60.TabIndex = 78
        Me.Label60.Text = "变更户口地址"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_BQHKDZ
        '
        Me.txt_BQHKDZ.Location = New System.Drawing.Point(346, 178)
        Me.txt_BQHKDZ.Name = "txt_BQHKDZ"
        Me.txt_BQHKDZ.Size = New System.Drawing.Size(65, 21)
        Me.txt_BQHKDZ.TabIndex = 18
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(287, 154)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(58, 20)
        Me.Label61.TabIndex = 76
        Me.Label61.Text = "卡  "
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_BQKZ
        '
        Me.txt_BQKZ.Location = New System.Drawing.Point(346, 154)
        Me.txt_BQKZ.Name = "txt_BQKZ"
        Me.txt_BQKZ.Size = New System.Drawing.Size(65, 21)
        Me.txt_BQKZ.TabIndex = 17
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(287, 130)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(58, 20)
        Me.Label50.TabIndex = 74
        Me.Label50.Text = "办公电话"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_tEL_1
        '
        Me.txt_tEL_1.Location = New System.Drawing.Point(346, 130)
        Me.txt_tEL_1.Name = "txt_tEL_1"
        Me.txt_tEL_1.Size = New System.Drawing.Size(65, 21)
        Me.txt_tEL_1.TabIndex = 16
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(285, 106)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(60, 20)
        Me.Label72.TabIndex = 72
        Me.Label72.Text = ""
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_HH
        '
        Me.txt_HH.Location = New System.Drawing.Point(346, 106)
        Me.txt_HH.Name = "txt_HH"
        Me.txt_HH.Size = New System.Drawing.Size(65, 21)
        Me.txt_HH.TabIndex = 15
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(268, 70)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(77, 20)
        Me.Label48.TabIndex = 70
        Me.Label48.Text = "户口来源"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_ZPLY
        '
        Me.txt_ZPLY.AcceptsReturn = True
        Me.txt_ZPLY.Location = New System.Drawing.Point(346, 69)
        Me.txt_ZPLY.Multiline = True
        Me.txt_ZPLY.Name = "txt_ZPLY"
        Me.txt_ZPLY.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_ZPLY.Size = New System.Drawing.Size(156, 34)
        Me.txt_ZPLY.TabIndex = 14
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(279, 45)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(66, 20)
        Me.Label46.TabIndex = 68
        Me.Label46.Text = "邮政编码"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_POSTALTEXT
        '
        Me.txt_POSTALTEXT.Location = New System.Drawing.Point(346, 45)
        Me.txt_POSTALTEXT.Name = "txt_POSTALTEXT"
        Me.txt_POSTALTEXT.Size = New System.Drawing.Size(122, 21)
        Me.txt_POSTALTEXT.TabIndex = 13
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(309, 21)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(36, 20)
        Me.Label45.TabIndex = 66
        Me.Label45.Text = "人口数"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_PersonNo
        '
        Me.txt_PersonNo.Location = New System.Drawing.Point(346, 21)
        Me.txt_PersonNo.Name = "txt_PersonNo"
        Me.txt_PersonNo.Size = New System.Drawing.Size(65, 21)
        Me.txt_PersonNo.TabIndex = 12
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(27, 243)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(66, 20)
        Me.Label56.TabIndex = 64
        Me.Label56.Text = "残废或类型"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_CZNL
        '
        Me.txt_CZNL.Location = New System.Drawing.Point(94, 243)
        Me.txt_CZNL.Name = "txt_CZNL"
        Me.txt_CZNL.Size = New System.Drawing.Size(122, 21)
        Me.txt_CZNL.TabIndex = 11
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(37, 205)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(56, 20)
        Me.Label40.TabIndex = 62
        Me.Label40.Text = "备    注"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_RemarkOut
        '
        Me.txt_RemarkOut.AcceptsReturn = True
        Me.txt_RemarkOut.Location = New System.Drawing.Point(94, 204)
        Me.txt_RemarkOut.Multiline = True
        Me.txt_RemarkOut.Name = "txt_RemarkOut"
        Me.txt_RemarkOut.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_RemarkOut.Size = New System.Drawing.Size(156, 34)
        Me.txt_RemarkOut.TabIndex = 10
        '
        'chk_GongSheng
        '
        Me.chk_GongSheng.AutoSize = True
        Me.chk_GongSheng.Location = New System.Drawing.Point(184, 184)
        Me.chk_GongSheng.Name = "chk_GongSheng"
        Me.chk_GongSheng.Size = New System.Drawing.Size(48, 16)
        Me.chk_GongSheng.TabIndex = 9
        Me.chk_GongSheng.Text = "时间供神"
        Me.chk_GongSheng.UseVisualStyleBackColor = True
        '
        'chk_Born
        '
        Me.chk_Born.AutoSize = True
        Me.chk_Born.Location = New System.Drawing.Point(184, 159)
        Me.chk_Born.Name = "chk_Born"
        Me.chk_Born.Size = New System.Drawing.Size(48, 16)
        Me.chk_Born.TabIndex = 7
        Me.chk_Born.Text = ""
        Me.chk_Born.UseVisualStyleBackColor = True
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(26, 181)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(65, 20)
        Me.Label52.TabIndex = 58
        Me.Label52.Text = "户员供神日"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'x_GongSheng
        '
        Me.x_GongSheng.CustomFormat = ""
        Me.x_GongSheng.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.x_GongSheng.Location = New System.Drawing.Point(94, 180)
        Me.x_GongSheng.Name = "x_GongSheng"
        Me.x_GongSheng.Size = New System.Drawing.Size(85, 21)
        Me.x_GongSheng.TabIndex = 8
        '
        'Label74
        '
        Me.Label74.Location = New System.Drawing.Point(37, 71)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(56, 20)
        Me.Label74.TabIndex = 56
        Me.Label74.Text = ""
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_tel_home
        '
        Me.txt_tel_home.AcceptsReturn = True
        Me.txt_tel_home.Location = New System.Drawing.Point(94, 70)
        Me.txt_tel_home.Multiline = True
        Me.txt_tel_home.Name = "txt_tel_home"
        Me.txt_tel_home.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_tel_home.Size = New System.Drawing.Size(156, 34)
        Me.txt_tel_home.TabIndex = 3
        '
        'cbb_ETHNIC
        '
        Me.cbb_ETHNIC.DisplayMember = ""
        Me.cbb_ETHNIC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbb_ETHNIC.FormattingEnabled = True
        Me.cbb_ETHNIC.Location = New System.Drawing.Point(94, 133)
        Me.cbb_ETHNIC.Name = "cbb_ETHNIC"
        Me.cbb_ETHNIC.Size = New System.Drawing.Size(68, 20)
        Me.cbb_ETHNIC.TabIndex = 5
        Me.cbb_ETHNIC.ValueMember = ""
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(16, 133)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(78, 20)
        Me.Label29.TabIndex = 44
        Me.Label29.Text = "民族"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(23, 157)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 20)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "出生年月日"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'x_born
        '
        Me.x_born.CustomFormat = ""
        Me.x_born.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.x_born.Location = New System.Drawing.Point(94, 156)
        Me.x_born.Name = "x_born"
        Me.x_born.Size = New System.Drawing.Size(85, 21)
        Me.x_born.TabIndex = 6
        '
        'cbb_Sex
        '
        Me.cbb_Sex.DisplayMember = ""
        Me.cbb_Sex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbb_Sex.FormattingEnabled = True
        Me.cbb_Sex.Location = New System.Drawing.Point(94, 47)
        Me.cbb_Sex.Name = "cbb_Sex"
        Me.cbb_Sex.Size = New System.Drawing.Size(68, 20)
        Me.cbb_Sex.TabIndex = 2
        Me.cbb_Sex.ValueMember = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(35, 47)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 20)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "性刔"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chk_IsAddcency
        '
        Me.chk_IsAddcency.AutoSize = True
        Me.chk_IsAddcency.Location = New System.Drawing.Point(310, 257)
        Me.chk_IsAddcency.Name = "chk_IsAddcency"
        Me.chk_IsAddcency.Size = New System.Drawing.Size(96, 16)
        Me.chk_IsAddcency.TabIndex = 20
        Me.chk_IsAddcency.Text = "是否单元"
        Me.chk_IsAddcency.UseVisualStyleBackColor = True
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(298, 204)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(47, 20)
        Me.Label59.TabIndex = 20
        Me.Label59.Text = "变更后综合"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_BQZHZG
        '
        Me.txt_BQZHZG.AcceptsReturn = True
        Me.txt_BQZHZG.Location = New System.Drawing.Point(346, 203)
        Me.txt_BQZHZG.Multiline = True
        Me.txt_BQZHZG.Name = "txt_BQZHZG"
        Me.txt_BQZHZG.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_BQZHZG.Size = New System.Drawing.Size(156, 40)
        Me.txt_BQZHZG.TabIndex = 19
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Location = New System.Drawing.Point(167, 47)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(12, 20)
        Me.Label19.TabIndex = 15
        Me.Label19.Text = ""
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(27, 108)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(66, 20)
        Me.Label20.TabIndex = 10
        Me.Label20.Text = ""
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_ZPHM
        '
        Me.txt_ZPHM.Location = New System.Drawing.Point(94, 108)
        Me.txt_ZPHM.Name = "txt_ZPHM"
        Me.txt_ZPHM.Size = New System.Drawing.Size(122, 21)
        Me.txt_ZPHM.TabIndex = 4
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Red
        Me.Label21.Location = New System.Drawing.Point(194, 23)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(12, 20)
        Me.Label21.TabIndex = 9
        Me.Label21.Text = ""
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(29, 22)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(64, 20)
        Me.Label30.TabIndex = 7
        Me.Label30.Text = ""
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_SecondName
        '
        Me.txt_SecondName.Location = New System.Drawing.Point(94, 22)
        Me.txt_SecondName.Name = "txt_SecondName"
        Me.txt_SecondName.Size = New System.Drawing.Size(94, 21)
        Me.txt_SecondName.TabIndex = 1
        '
        'TabPage18
        '
        Me.TabPage18.Controls.Add(Me.btn_delete)
        Me.TabPage18.Controls.Add(Me.chk_IsCell)
        Me.TabPage18.Controls.Add(Me.btn_PIC)
        Me.TabPage18.Controls.Add(Me.txt_PicPath)
        Me.TabPage18.Controls.Add(Me.pic_Pic4)
        Me.TabPage18.Location = New System.Drawing.Point(4, 22)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage18.Size = New System.Drawing.Size(527, 292)
        Me.TabPage18.TabIndex = 2
        Me.TabPage18.Text = "屋主信息"
        Me.TabPage18.UseVisualStyleBackColor = True
        '
        'btn_delete
        '
        Me.btn_delete.AccessibleDescription = ""
        Me.btn_delete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_delete.Location = New System.Drawing.Point(433, 251)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Size = New System.Drawing.Size(72, 24)
        Me.btn_delete.TabIndex = 8
        Me.btn_delete.Text = "删除"
        Me.btn_delete.UseVisualStyleBackColor = True
        '
        'chk_IsCell
        '
        Me.chk_IsCell.AutoSize = True
        Me.chk_IsCell.Location = New System.Drawing.Point(433, 256)
        Me.chk_IsCell.Name = "chk_IsCell"
        Me.chk_IsCell.Size = New System.Drawing.Size(72, 16)
        Me.chk_IsCell.TabIndex = 4
        Me.chk_IsCell.Text = "是否住户"
        Me.chk_IsCell.UseVisualStyleBackColor = True
        '
        'btn_PIC
        '
        Me.btn_PIC.AccessibleDescription = ""
        Me.btn_PIC.Image = My.Resources.AppIcon_11
        Me.btn_PIC.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_PIC.Location = New System.Drawing.Point(352, 251)
        Me.btn_PIC.Name = "btn_PIC"
        Me.btn_PIC.Size = New System.Drawing.Size(75, 24)
        Me.btn_PIC.TabIndex = 3
        Me.btn_PIC.Text = "照片"
        Me.btn_PIC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_PIC.UseVisualStyleBackColor = True
        '
        'txt_PicPath
        '
        Me.txt_PicPath.Location = New System.Drawing.Point(20, 252)
        Me.txt_PicPath.Name = "txt_PicPath"
        Me.txt_PicPath.ReadOnly = True
        Me.txt_PicPath.Size = New System.Drawing.Size(326, 21)
        Me.txt_PicPath.TabIndex = 2
        '
        'pic_Pic4
        '
        Me.pic_Pic4.Location = New System.Drawing.Point(20, 23)
        Me.pic_Pic4.Name = "pic_Pic4"
        Me.pic_Pic4.Size = New System.Drawing.Size(485, 215)
        Me.pic_Pic4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Pic4.TabIndex = 7
        Me.pic_Pic4.TabStop = False
        '
        'TabPage17
        '
        Me.TabPage17.Controls.Add(Me.Label31)
        Me.TabPage17.Controls.Add(Me.txt_AreaCode)
        Me.TabPage17.Controls.Add(Me.Label33)
        Me.TabPage17.Controls.Add(Me.txt_SecondNO)
        Me.TabPage17.Controls.Add(Me.Label38)
        Me.TabPage17.Controls.Add(Me.txt_FirstName)
        Me.TabPage17.Controls.Add(Me.Label42)
        Me.TabPage17.Controls.Add(Me.txt_FirstNo)
        Me.TabPage17.Location = New System.Drawing.Point(4, 22)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage17.Size = New System.Drawing.Size(527, 292)
        Me.TabPage17.TabIndex = 1
        Me.TabPage17.Tag = "户主信息"
        Me.TabPage17.Text = "户员信息"
        Me.TabPage17.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(206, 52)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(61, 20)
        Me.Label31.TabIndex = 11
        Me.Label31.Text = ""
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_AreaCode
        '
        Me.txt_AreaCode.Location = New System.Drawing.Point(268, 52)
        Me.txt_AreaCode.Name = "txt_AreaCode"
        Me.txt_AreaCode.ReadOnly = True
        Me.txt_AreaCode.Size = New System.Drawing.Size(126, 21)
        Me.txt_AreaCode.TabIndex = 4
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(23, 53)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(54, 20)
        Me.Label33.TabIndex = 9
        Me.Label33.Text = ""
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_SecondNO
        '
        Me.txt_SecondNO.Location = New System.Drawing.Point(78, 53)
        Me.txt_SecondNO.Name = "txt_SecondNO"
        Me.txt_SecondNO.ReadOnly = True
        Me.txt_SecondNO.Size = New System.Drawing.Size(122, 21)
        Me.txt_SecondNO.TabIndex = 3
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(220, 23)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(47, 20)
        Me.Label38.TabIndex = 7
        Me.Label38.Text = ""
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_FirstName
        '
        Me.txt_FirstName.Location = New System.Drawing.Point(268, 23)
        Me.txt_FirstName.Name = "txt_FirstName"
        Me.txt_FirstName.ReadOnly = True
        Me.txt_FirstName.Size = New System.Drawing.Size(126, 21)
        Me.txt_FirstName.TabIndex = 2
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(30, 24)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(47, 20)
        Me.Label42.TabIndex = 5
        Me.Label42.Text = ""
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_FirstNo
        '
        Me.txt_FirstNo.Location = New System.Drawing.Point(78, 24)
        Me.txt_FirstNo.Name = "txt_FirstNo"
        Me.txt_FirstNo.ReadOnly = True
        Me.txt_FirstNo.Size = New System.Drawing.Size(122, 21)
        Me.txt_FirstNo.TabIndex = 1
        '
        'btn_BPZC
        '
        Me.btn_BPZC.Image = My.Resources.AppIcon_87
        Me.btn_BPZC.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_BPZC.Location = New System.Drawing.Point(444, 333)
        Me.btn_BPZC.Name = "btn_BPZC"
        Me.btn_BPZC.Size = New System.Drawing.Size(80, 24)
        Me.btn_BPZC.TabIndex = 24
        Me.btn_BPZC.Text = ""
        Me.btn_BPZC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_BPZC.UseVisualStyleBackColor = True
        '
        'btn_Update
        '
        Me.btn_Update.Image = My.Resources.AppIcon_08
        Me.btn_Update.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Update.Location = New System.Drawing.Point(356, 333)
        Me.btn_Update.Name = "btn_Update"
        Me.btn_Update.Size = New System.Drawing.Size(77, 24)
        Me.btn_Update.TabIndex = 23
        Me.btn_Update.Text = "数据更新"
        Me.btn_Update.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Update.UseVisualStyleBackColor = True
        '
        'btn_Shence
        '
        Me.btn_Shence.Image = My.Resources.AppIcon_16
        Me.btn_Shence.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Shence.Location = New System.Drawing.Point(267, 333)
        Me.btn_Shence.Name = "btn_Shence"
        Me.btn_Shence.Size = New System.Drawing.Size(78, 24)
        Me.btn_Shence.TabIndex = 22
        Me.btn_Shence.Text = ""
        Me.btn_Shence.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Shence.UseVisualStyleBackColor = True
        '
        'btn_save
        '
        Me.btn_save.Image = My.Resources.AppIcon_67
        Me.btn_save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_save.Location = New System.Drawing.Point(179, 333)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(78, 24)
        Me.btn_save.TabIndex = 21
        Me.btn_save.Text = "保存修改"
        Me.btn_save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'Frm_House_Edit
        '
        Me.AcceptButton = Me.btn_save
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(543, 366)
        Me.Controls.Add(Me.btn_BPZC)
        Me.Controls.Add(Me.btn_Update)
        Me.Controls.Add(Me.btn_Shence)
        Me.Controls.Add(Me.btn_save)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_House_Edit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "房屋编辑"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage16.ResumeLayout(False)
        Me.TabPage16.PerformLayout()
        Me.TabPage18.ResumeLayout(False)
        Me.TabPage18.PerformLayout()
        CType(Me.pic_Pic4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage17.ResumeLayout(False)
        Me.TabPage17.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage16 As System.Windows.Forms.TabPage
    Friend WithEvents btn_NBRAdd As System.Windows.Forms.Button
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents txt_BQHKDZ As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents txt_BQKZ As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txt_tEL_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents txt_HH As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txt_ZPLY As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txt_POSTALTEXT As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txt_PersonNo As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents txt_CZNL As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txt_RemarkOut As System.Windows.Forms.TextBox
    Friend WithEvents chk_GongSheng As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Born As System.Windows.Forms.CheckBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents x_GongSheng As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents txt_tel_home As System.Windows.Forms.TextBox
    Friend WithEvents cbb_ETHNIC As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents x_born As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbb_Sex As System.Windows.Forms.ComboBox
    Friend WithEvents chk_IsAddcency As System.Windows.Forms.CheckBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents txt_BQZHZG As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txt_ZPHM As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txt_SecondName As System.Windows.Forms.TextBox
    Friend WithEvents TabPage18 As System.Windows.Forms.TabPage
    Friend WithEvents btn_delete As System.Windows.Forms.Button
    Friend WithEvents chk_IsCell As System.Windows.Forms.CheckBox
    Friend WithEvents btn_PIC As System.Windows.Forms.Button
    Friend WithEvents txt_PicPath As System.Windows.Forms.TextBox
    Friend WithEvents pic_Pic4 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage17 As System.Windows.Forms.TabPage
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txt_AreaCode As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txt_SecondNO As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txt_FirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txt_FirstNo As System.Windows.Forms.TextBox
    Friend WithEvents btn_BPZC As System.Windows.Forms.Button
    Friend WithEvents btn_Update As System.Windows.Forms.Button
    Friend WithEvents btn_Shence As System.Windows.Forms.Button
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
