Partial Class Frm_Finance_Budget_Edit
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Finance_Budget_Edit))
        Me.tp_预算方案 = New System.Windows.Forms.TabControl()
        Me.TabPage_方案一 = New System.Windows.Forms.TabPage()
        Me.btn_Select1 = New System.Windows.Forms.Button()
        Me.btn_Select2 = New System.Windows.Forms.Button()
        Me.CmdSubjectAdd = New System.Windows.Forms.Button()
        Me.lbl_Hint = New System.Windows.Forms.Label()
        Me.pic_Hint = New System.Windows.Forms.PictureBox()
        Me.cbx_Option1 = New System.Windows.Forms.CheckBox()
        Me.cbx_Option2 = New System.Windows.Forms.CheckBox()
        Me.txt_Remark = New System.Windows.Forms.TextBox()
        Me.lbl_Remark = New System.Windows.Forms.Label()
        Me.lbl_Required3 = New System.Windows.Forms.Label()
        Me.cbo_科室名称 = New System.Windows.Forms.ComboBox()
        Me.lbl_科室名称 = New System.Windows.Forms.Label()
        Me.txt_预算编号 = New System.Windows.Forms.TextBox()
        Me.lbl_Required2 = New System.Windows.Forms.Label()
        Me.lbl_预算编号 = New System.Windows.Forms.Label()
        Me.txt_申请 = New System.Windows.Forms.TextBox()
        Me.lbl_申请 = New System.Windows.Forms.Label()
        Me.lbl_签收 = New System.Windows.Forms.Label()
        Me.dtp_时间 = New System.Windows.Forms.DateTimePicker()
        Me.lbl_Type = New System.Windows.Forms.Label()
        Me.GroupBox_Type = New System.Windows.Forms.GroupBox()
        Me.rdo_网外 = New System.Windows.Forms.RadioButton()
        Me.rdo_网内 = New System.Windows.Forms.RadioButton()
        Me.rdo_本段 = New System.Windows.Forms.RadioButton()
        Me.txt_Field1 = New System.Windows.Forms.TextBox()
        Me.lbl_Field1 = New System.Windows.Forms.Label()
        Me.lbl_Required1 = New System.Windows.Forms.Label()
        Me.TabPage_方案二 = New System.Windows.Forms.TabPage()
        Me.lbl_Item2 = New System.Windows.Forms.Label()
        Me.txt_Item2 = New System.Windows.Forms.TextBox()
        Me.lbl_签收人 = New System.Windows.Forms.Label()
        Me.txt_签收 = New System.Windows.Forms.TextBox()
        Me.lbl_Item1 = New System.Windows.Forms.Label()
        Me.txt_Item1 = New System.Windows.Forms.TextBox()
        Me.lbl_申请人 = New System.Windows.Forms.Label()
        Me.txt_申请人 = New System.Windows.Forms.TextBox()
        Me.btn_保存 = New System.Windows.Forms.Button()
        Me.btn_生成 = New System.Windows.Forms.Button()
        Me.btn_放弃 = New System.Windows.Forms.Button()
        Me.btn_采集 = New System.Windows.Forms.Button()
        Me.txt_Hidden = New System.Windows.Forms.TextBox()
        Me.tp_预算方案.SuspendLayout()
        Me.TabPage_方案一.SuspendLayout()
        CType(Me.pic_Hint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_Type.SuspendLayout()
        Me.TabPage_方案二.SuspendLayout()
        Me.SuspendLayout()
        '
        'tp_预算方案
        '
        Me.tp_预算方案.Controls.Add(Me.TabPage_方案一)
        Me.tp_预算方案.Controls.Add(Me.TabPage_方案二)
        Me.tp_预算方案.Location = New System.Drawing.Point(5, 6)
        Me.tp_预算方案.Name = "tp_预算方案"
        Me.tp_预算方案.SelectedIndex = 0
        Me.tp_预算方案.Size = New System.Drawing.Size(413, 290)
        Me.tp_预算方案.TabIndex = 29
        '
        'TabPage_方案一
        '
        Me.TabPage_方案一.Controls.Add(Me.btn_Select1)
        Me.TabPage_方案一.Controls.Add(Me.btn_Select2)
        Me.TabPage_方案一.Controls.Add(Me.CmdSubjectAdd)
        Me.TabPage_方案一.Controls.Add(Me.lbl_Hint)
        Me.TabPage_方案一.Controls.Add(Me.pic_Hint)
        Me.TabPage_方案一.Controls.Add(Me.cbx_Option1)
        Me.TabPage_方案一.Controls.Add(Me.cbx_Option2)
        Me.TabPage_方案一.Controls.Add(Me.txt_Remark)
        Me.TabPage_方案一.Controls.Add(Me.lbl_Remark)
        Me.TabPage_方案一.Controls.Add(Me.lbl_Required3)
        Me.TabPage_方案一.Controls.Add(Me.cbo_科室名称)
        Me.TabPage_方案一.Controls.Add(Me.lbl_科室名称)
        Me.TabPage_方案一.Controls.Add(Me.txt_预算编号)
        Me.TabPage_方案一.Controls.Add(Me.lbl_Required2)
        Me.TabPage_方案一.Controls.Add(Me.lbl_预算编号)
        Me.TabPage_方案一.Controls.Add(Me.txt_申请)
        Me.TabPage_方案一.Controls.Add(Me.lbl_申请)
        Me.TabPage_方案一.Controls.Add(Me.lbl_签收)
        Me.TabPage_方案一.Controls.Add(Me.dtp_时间)
        Me.TabPage_方案一.Controls.Add(Me.lbl_Type)
        Me.TabPage_方案一.Controls.Add(Me.GroupBox_Type)
        Me.TabPage_方案一.Controls.Add(Me.txt_Field1)
        Me.TabPage_方案一.Controls.Add(Me.lbl_Field1)
        Me.TabPage_方案一.Controls.Add(Me.lbl_Required1)
        Me.TabPage_方案一.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_方案一.Name = "TabPage_方案一"
        Me.TabPage_方案一.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_方案一.Size = New System.Drawing.Size(405, 264)
        Me.TabPage_方案一.TabIndex = 0
        Me.TabPage_方案一.Tag = "预算填报[业务类型]=网内"
        Me.TabPage_方案一.Text = "方案一"
        Me.TabPage_方案一.UseVisualStyleBackColor = True
        '
        'btn_Select1
        '
        Me.btn_Select1.Image = My.Resources.AppIcon_20
        Me.btn_Select1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Select1.Location = New System.Drawing.Point(285, 17)
        Me.btn_Select1.Name = "btn_Select1"
        Me.btn_Select1.Size = New System.Drawing.Size(54, 24)
        Me.btn_Select1.TabIndex = 16
        Me.btn_Select1.Text = ""
        Me.btn_Select1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Select1.UseVisualStyleBackColor = True
        '
        'btn_Select2
        '
        Me.btn_Select2.Image = My.Resources.AppIcon_20
        Me.btn_Select2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Select2.Location = New System.Drawing.Point(203, 131)
        Me.btn_Select2.Name = "btn_Select2"
        Me.btn_Select2.Size = New System.Drawing.Size(54, 24)
        Me.btn_Select2.TabIndex = 17
        Me.btn_Select2.Text = ""
        Me.btn_Select2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Select2.UseVisualStyleBackColor = True
        '
        'CmdSubjectAdd
        '
        Me.CmdSubjectAdd.Location = New System.Drawing.Point(343, 17)
        Me.CmdSubjectAdd.Name = "CmdSubjectAdd"
        Me.CmdSubjectAdd.Size = New System.Drawing.Size(62, 24)
        Me.CmdSubjectAdd.TabIndex = 18
        Me.CmdSubjectAdd.Text = "添加科目"
        Me.CmdSubjectAdd.UseVisualStyleBackColor = True
        '
        'lbl_Hint
        '
        Me.lbl_Hint.AutoSize = True
        Me.lbl_Hint.Location = New System.Drawing.Point(217, 112)
        Me.lbl_Hint.Name = "lbl_Hint"
        Me.lbl_Hint.Size = New System.Drawing.Size(0, 12)
        Me.lbl_Hint.TabIndex = 189
        Me.lbl_Hint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pic_Hint
        '
        Me.pic_Hint.Image = My.Resources.AppIcon_39
        Me.pic_Hint.Location = New System.Drawing.Point(184, 108)
        Me.pic_Hint.Name = "pic_Hint"
        Me.pic_Hint.Size = New System.Drawing.Size(17, 18)
        Me.pic_Hint.TabIndex = 187
        Me.pic_Hint.TabStop = False
        '
        'cbx_Option1
        '
        Me.cbx_Option1.AutoSize = True
        Me.cbx_Option1.Location = New System.Drawing.Point(51, 210)
        Me.cbx_Option1.Name = "cbx_Option1"
        Me.cbx_Option1.Size = New System.Drawing.Size(84, 16)
        Me.cbx_Option1.TabIndex = 10
        Me.cbx_Option1.Text = ""
        Me.cbx_Option1.UseVisualStyleBackColor = True
        '
        'cbx_Option2
        '
        Me.cbx_Option2.AutoSize = True
        Me.cbx_Option2.Location = New System.Drawing.Point(52, 232)
        Me.cbx_Option2.Name = "cbx_Option2"
        Me.cbx_Option2.Size = New System.Drawing.Size(96, 16)
        Me.cbx_Option2.TabIndex = 11
        Me.cbx_Option2.Text = ""
        Me.cbx_Option2.UseVisualStyleBackColor = True
        '
        'txt_Remark
        '
        Me.txt_Remark.AcceptsReturn = True
        Me.txt_Remark.Location = New System.Drawing.Point(98, 159)
        Me.txt_Remark.Multiline = True
        Me.txt_Remark.Name = "txt_Remark"
        Me.txt_Remark.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Remark.Size = New System.Drawing.Size(167, 40)
        Me.txt_Remark.TabIndex = 9
        '
        'lbl_Remark
        '
        Me.lbl_Remark.Location = New System.Drawing.Point(50, 160)
        Me.lbl_Remark.Name = "lbl_Remark"
        Me.lbl_Remark.Size = New System.Drawing.Size(47, 20)
        Me.lbl_Remark.TabIndex = 99
        Me.lbl_Remark.Text = ""
        Me.lbl_Remark.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Required3
        '
        Me.lbl_Required3.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_Required3.ForeColor = System.Drawing.Color.Red
        Me.lbl_Required3.Location = New System.Drawing.Point(188, 133)
        Me.lbl_Required3.Name = "lbl_Required3"
        Me.lbl_Required3.Size = New System.Drawing.Size(12, 20)
        Me.lbl_Required3.TabIndex = 97
        Me.lbl_Required3.Text = ""
        Me.lbl_Required3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbo_科室名称
        '
        Me.cbo_科室名称.DisplayMember = ""
        Me.cbo_科室名称.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_科室名称.FormattingEnabled = True
        Me.cbo_科室名称.Location = New System.Drawing.Point(98, 133)
        Me.cbo_科室名称.Name = "cbo_科室名称"
        Me.cbo_科室名称.Size = New System.Drawing.Size(85, 20)
        Me.cbo_科室名称.TabIndex = 8
        Me.cbo_科室名称.ValueMember = ""
        '
        'lbl_科室名称
        '
        Me.lbl_科室名称.Location = New System.Drawing.Point(43, 133)
        Me.lbl_科室名称.Name = "lbl_科室名称"
        Me.lbl_科室名称.Size = New System.Drawing.Size(55, 20)
        Me.lbl_科室名称.TabIndex = 96
        Me.lbl_科室名称.Text = "对方科室："
        Me.lbl_科室名称.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_预算编号
        '
        Me.txt_预算编号.Location = New System.Drawing.Point(98, 106)
        Me.txt_预算编号.Name = "txt_预算编号"
        Me.txt_预算编号.Size = New System.Drawing.Size(85, 21)
        Me.txt_预算编号.TabIndex = 7
        '
        'lbl_Required2
        '
        Me.lbl_Required2.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_Required2.ForeColor = System.Drawing.Color.Red
        Me.lbl_Required2.Location = New System.Drawing.Point(202, 106)
        Me.lbl_Required2.Name = "lbl_Required2"
        Me.lbl_Required2.Size = New System.Drawing.Size(12, 20)
        Me.lbl_Required2.TabIndex = 94
        Me.lbl_Required2.Text = ""
        Me.lbl_Required2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_预算编号
        '
        Me.lbl_预算编号.Location = New System.Drawing.Point(37, 106)
        Me.lbl_预算编号.Name = "lbl_预算编号"
        Me.lbl_预算编号.Size = New System.Drawing.Size(60, 20)
        Me.lbl_预算编号.TabIndex = 93
        Me.lbl_预算编号.Text = "预算编号："
        Me.lbl_预算编号.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_申请
        '
        Me.txt_申请.Location = New System.Drawing.Point(290, 79)
        Me.txt_申请.Name = "txt_申请"
        Me.txt_申请.ReadOnly = True
        Me.txt_申请.Size = New System.Drawing.Size(84, 21)
        Me.txt_申请.TabIndex = 6
        '
        'lbl_申请
        '
        Me.lbl_申请.Location = New System.Drawing.Point(206, 79)
        Me.lbl_申请.Name = "lbl_申请"
        Me.lbl_申请.Size = New System.Drawing.Size(83, 20)
        Me.lbl_申请.TabIndex = 91
        Me.lbl_申请.Text = ""
        Me.lbl_申请.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_签收
        '
        Me.lbl_签收.Location = New System.Drawing.Point(14, 80)
        Me.lbl_签收.Name = "lbl_签收"
        Me.lbl_签收.Size = New System.Drawing.Size(81, 20)
        Me.lbl_签收.TabIndex = 88
        Me.lbl_签收.Text = "签收"
        Me.lbl_签收.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp_时间
        '
        Me.dtp_时间.CustomFormat = ""
        Me.dtp_时间.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_时间.Location = New System.Drawing.Point(98, 79)
        Me.dtp_时间.Name = "dtp_时间"
        Me.dtp_时间.Size = New System.Drawing.Size(90, 21)
        Me.dtp_时间.TabIndex = 5
        '
        'lbl_Type
        '
        Me.lbl_Type.AutoSize = True
        Me.lbl_Type.Location = New System.Drawing.Point(64, 54)
        Me.lbl_Type.Name = "lbl_Type"
        Me.lbl_Type.Size = New System.Drawing.Size(29, 12)
        Me.lbl_Type.TabIndex = 85
        Me.lbl_Type.Text = ""
        '
        'GroupBox_Type
        '
        Me.GroupBox_Type.Controls.Add(Me.rdo_网外)
        Me.GroupBox_Type.Controls.Add(Me.rdo_网内)
        Me.GroupBox_Type.Controls.Add(Me.rdo_本段)
        Me.GroupBox_Type.Location = New System.Drawing.Point(98, 41)
        Me.GroupBox_Type.Name = "GroupBox_Type"
        Me.GroupBox_Type.Size = New System.Drawing.Size(125, 32)
        Me.GroupBox_Type.TabIndex = 84
        Me.GroupBox_Type.TabStop = False
        '
        'rdo_网外
        '
        Me.rdo_网外.AutoSize = True
        Me.rdo_网外.Location = New System.Drawing.Point(82, 11)
        Me.rdo_网外.Name = "rdo_网外"
        Me.rdo_网外.Size = New System.Drawing.Size(35, 16)
        Me.rdo_网外.TabIndex = 4
        Me.rdo_网外.TabStop = True
        Me.rdo_网外.Text = "网外"
        Me.rdo_网外.UseVisualStyleBackColor = True
        '
        'rdo_网内
        '
        Me.rdo_网内.AutoSize = True
        Me.rdo_网内.Location = New System.Drawing.Point(47, 11)
        Me.rdo_网内.Name = "rdo_网内"
        Me.rdo_网内.Size = New System.Drawing.Size(35, 16)
        Me.rdo_网内.TabIndex = 3
        Me.rdo_网内.TabStop = True
        Me.rdo_网内.Text = "网内"
        Me.rdo_网内.UseVisualStyleBackColor = True
        '
        'rdo_本段
        '
        Me.rdo_本段.AutoSize = True
        Me.rdo_本段.Location = New System.Drawing.Point(11, 11)
        Me.rdo_本段.Name = "rdo_本段"
        Me.rdo_本段.Size = New System.Drawing.Size(35, 16)
        Me.rdo_本段.TabIndex = 2
        Me.rdo_本段.TabStop = True
        Me.rdo_本段.Text = "本段"
        Me.rdo_本段.UseVisualStyleBackColor = True
        '
        'txt_Field1
        '
        Me.txt_Field1.Location = New System.Drawing.Point(98, 19)
        Me.txt_Field1.Name = "txt_Field1"
        Me.txt_Field1.ReadOnly = True
        Me.txt_Field1.Size = New System.Drawing.Size(167, 21)
        Me.txt_Field1.TabIndex = 1
        '
        'lbl_Field1
        '
        Me.lbl_Field1.Location = New System.Drawing.Point(60, 20)
        Me.lbl_Field1.Name = "lbl_Field1"
        Me.lbl_Field1.Size = New System.Drawing.Size(38, 20)
        Me.lbl_Field1.TabIndex = 83
        Me.lbl_Field1.Text = ""
        Me.lbl_Field1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Required1
        '
        Me.lbl_Required1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_Required1.ForeColor = System.Drawing.Color.Red
        Me.lbl_Required1.Location = New System.Drawing.Point(269, 21)
        Me.lbl_Required1.Name = "lbl_Required1"
        Me.lbl_Required1.Size = New System.Drawing.Size(12, 20)
        Me.lbl_Required1.TabIndex = 82
        Me.lbl_Required1.Text = ""
        Me.lbl_Required1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage_方案二
        '
        Me.TabPage_方案二.Controls.Add(Me.lbl_Item2)
        Me.TabPage_方案二.Controls.Add(Me.txt_Item2)
        Me.TabPage_方案二.Controls.Add(Me.lbl_签收人)
        Me.TabPage_方案二.Controls.Add(Me.txt_签收)
        Me.TabPage_方案二.Controls.Add(Me.lbl_Item1)
        Me.TabPage_方案二.Controls.Add(Me.txt_Item1)
        Me.TabPage_方案二.Controls.Add(Me.lbl_申请人)
        Me.TabPage_方案二.Controls.Add(Me.txt_申请人)
        Me.TabPage_方案二.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_方案二.Name = "TabPage_方案二"
        Me.TabPage_方案二.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_方案二.Size = New System.Drawing.Size(405, 264)
        Me.TabPage_方案二.TabIndex = 1
        Me.TabPage_方案二.Tag = ""
        Me.TabPage_方案二.Text = "方案二"
        Me.TabPage_方案二.UseVisualStyleBackColor = True
        '
        'lbl_Item2
        '
        Me.lbl_Item2.Location = New System.Drawing.Point(188, 52)
        Me.lbl_Item2.Name = "lbl_Item2"
        Me.lbl_Item2.Size = New System.Drawing.Size(61, 20)
        Me.lbl_Item2.TabIndex = 11
        Me.lbl_Item2.Text = ""
        Me.lbl_Item2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Item2
        '
        Me.txt_Item2.Location = New System.Drawing.Point(250, 52)
        Me.txt_Item2.Name = "txt_Item2"
        Me.txt_Item2.ReadOnly = True
        Me.txt_Item2.Size = New System.Drawing.Size(113, 21)
        Me.txt_Item2.TabIndex = 4
        '
        'lbl_签收人
        '
        Me.lbl_签收人.Location = New System.Drawing.Point(18, 51)
        Me.lbl_签收人.Name = "lbl_签收人"
        Me.lbl_签收人.Size = New System.Drawing.Size(54, 20)
        Me.lbl_签收人.TabIndex = 9
        Me.lbl_签收人.Text = "签收人员："
        Me.lbl_签收人.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_签收
        '
        Me.txt_签收.Location = New System.Drawing.Point(73, 51)
        Me.txt_签收.Name = "txt_签收"
        Me.txt_签收.ReadOnly = True
        Me.txt_签收.Size = New System.Drawing.Size(109, 21)
        Me.txt_签收.TabIndex = 3
        '
        'lbl_Item1
        '
        Me.lbl_Item1.Location = New System.Drawing.Point(202, 23)
        Me.lbl_Item1.Name = "lbl_Item1"
        Me.lbl_Item1.Size = New System.Drawing.Size(47, 20)
        Me.lbl_Item1.TabIndex = 7
        Me.lbl_Item1.Text = ""
        Me.lbl_Item1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Item1
        '
        Me.txt_Item1.Location = New System.Drawing.Point(250, 23)
        Me.txt_Item1.Name = "txt_Item1"
        Me.txt_Item1.ReadOnly = True
        Me.txt_Item1.Size = New System.Drawing.Size(113, 21)
        Me.txt_Item1.TabIndex = 2
        '
        'lbl_申请人
        '
        Me.lbl_申请人.Location = New System.Drawing.Point(25, 22)
        Me.lbl_申请人.Name = "lbl_申请人"
        Me.lbl_申请人.Size = New System.Drawing.Size(47, 20)
        Me.lbl_申请人.TabIndex = 5
        Me.lbl_申请人.Text = "申 请 人："
        Me.lbl_申请人.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_申请人
        '
        Me.txt_申请人.Location = New System.Drawing.Point(73, 22)
        Me.txt_申请人.Name = "txt_申请人"
        Me.txt_申请人.ReadOnly = True
        Me.txt_申请人.Size = New System.Drawing.Size(109, 21)
        Me.txt_申请人.TabIndex = 1
        '
        'btn_保存
        '
        Me.btn_保存.Image = My.Resources.AppIcon_87
        Me.btn_保存.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_保存.Location = New System.Drawing.Point(307, 305)
        Me.btn_保存.Name = "btn_保存"
        Me.btn_保存.Size = New System.Drawing.Size(80, 24)
        Me.btn_保存.TabIndex = 15
        Me.btn_保存.Text = "保存方案"
        Me.btn_保存.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_保存.UseVisualStyleBackColor = True
        '
        'btn_生成
        '
        Me.btn_生成.Image = My.Resources.AppIcon_08
        Me.btn_生成.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_生成.Location = New System.Drawing.Point(219, 305)
        Me.btn_生成.Name = "btn_生成"
        Me.btn_生成.Size = New System.Drawing.Size(77, 24)
        Me.btn_生成.TabIndex = 14
        Me.btn_生成.Text = "生成方案"
        Me.btn_生成.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_生成.UseVisualStyleBackColor = True
        '
        'btn_放弃
        '
        Me.btn_放弃.Image = My.Resources.AppIcon_16
        Me.btn_放弃.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_放弃.Location = New System.Drawing.Point(130, 305)
        Me.btn_放弃.Name = "btn_放弃"
        Me.btn_放弃.Size = New System.Drawing.Size(78, 24)
        Me.btn_放弃.TabIndex = 13
        Me.btn_放弃.Text = "放弃方案"
        Me.btn_放弃.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_放弃.UseVisualStyleBackColor = True
        '
        'btn_采集
        '
        Me.btn_采集.Image = My.Resources.AppIcon_67
        Me.btn_采集.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_采集.Location = New System.Drawing.Point(42, 305)
        Me.btn_采集.Name = "btn_采集"
        Me.btn_采集.Size = New System.Drawing.Size(78, 24)
        Me.btn_采集.TabIndex = 12
        Me.btn_采集.Text = "金额采集"
        Me.btn_采集.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_采集.UseVisualStyleBackColor = True
        '
        'txt_Hidden
        '
        Me.txt_Hidden.Dock = System.Windows.Forms.DockStyle.Right
        Me.txt_Hidden.Location = New System.Drawing.Point(372, 0)
        Me.txt_Hidden.Name = "txt_Hidden"
        Me.txt_Hidden.Size = New System.Drawing.Size(52, 21)
        Me.txt_Hidden.TabIndex = 34
        Me.txt_Hidden.Visible = False
        '
        'Frm_Finance_Budget_Edit
        '
        Me.AcceptButton = Me.btn_采集
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 338)
        Me.Controls.Add(Me.txt_Hidden)
        Me.Controls.Add(Me.btn_保存)
        Me.Controls.Add(Me.btn_生成)
        Me.Controls.Add(Me.btn_放弃)
        Me.Controls.Add(Me.btn_采集)
        Me.Controls.Add(Me.tp_预算方案)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Finance_Budget_Edit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "预算金额录入"
        Me.dtpStartDate = Me.dtp_时间
        Me.TabMain = Me.tp_预算方案
        Me.tp_预算方案.ResumeLayout(False)
        Me.TabPage_方案一.ResumeLayout(False)
        Me.TabPage_方案一.PerformLayout()
        CType(Me.pic_Hint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_Type.ResumeLayout(False)
        Me.GroupBox_Type.PerformLayout()
        Me.TabPage_方案二.ResumeLayout(False)
        Me.TabPage_方案二.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tp_预算方案 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage_方案一 As System.Windows.Forms.TabPage
    Friend WithEvents btn_Select1 As System.Windows.Forms.Button
    Friend WithEvents btn_Select2 As System.Windows.Forms.Button
    Friend WithEvents lbl_Hint As System.Windows.Forms.Label
    Friend WithEvents pic_Hint As System.Windows.Forms.PictureBox
    Friend WithEvents cbx_Option1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbx_Option2 As System.Windows.Forms.CheckBox
    Friend WithEvents txt_Remark As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Remark As System.Windows.Forms.Label
    Friend WithEvents lbl_Required3 As System.Windows.Forms.Label
    Friend WithEvents cbo_科室名称 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_科室名称 As System.Windows.Forms.Label
    Friend WithEvents txt_预算编号 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Required2 As System.Windows.Forms.Label
    Friend WithEvents lbl_预算编号 As System.Windows.Forms.Label
    Friend WithEvents txt_申请 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_申请 As System.Windows.Forms.Label
    Friend WithEvents lbl_签收 As System.Windows.Forms.Label
    Friend WithEvents dtp_时间 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_Type As System.Windows.Forms.Label
    Friend WithEvents GroupBox_Type As System.Windows.Forms.GroupBox
    Friend WithEvents rdo_网外 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo_网内 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo_本段 As System.Windows.Forms.RadioButton
    Friend WithEvents txt_Field1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Field1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Required1 As System.Windows.Forms.Label
    Friend WithEvents TabPage_方案二 As System.Windows.Forms.TabPage
    Friend WithEvents lbl_Item2 As System.Windows.Forms.Label
    Friend WithEvents txt_Item2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_签收人 As System.Windows.Forms.Label
    Friend WithEvents txt_签收 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Item1 As System.Windows.Forms.Label
    Friend WithEvents txt_Item1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_申请人 As System.Windows.Forms.Label
    Friend WithEvents txt_申请人 As System.Windows.Forms.TextBox
    Friend WithEvents btn_保存 As System.Windows.Forms.Button
    Friend WithEvents btn_生成 As System.Windows.Forms.Button
    Friend WithEvents btn_放弃 As System.Windows.Forms.Button
    Friend WithEvents btn_采集 As System.Windows.Forms.Button
    Friend WithEvents txt_Hidden As System.Windows.Forms.TextBox
End Class
