Partial Class Frm_ShouZhiPlan_Add
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ShouZhiPlan_Add))
        Me.lblLine1 = New System.Windows.Forms.Label
        Me.lblLine2 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.pkrSaveDate = New System.Windows.Forms.DateTimePicker
        Me.WDBG = New System.Windows.Forms.Label
        Me.pkrEndDate = New System.Windows.Forms.DateTimePicker
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtYears = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtKeHuName = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtPlanSum = New System.Windows.Forms.NumericUpDown
        Me.Label310 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtDeptID = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtRangeType = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtDaiLiCode = New System.Windows.Forms.TextBox
        Me.txtAccountType = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtWBLX = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtPlanChengBanJigou = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtPlanMark = New System.Windows.Forms.ComboBox
        Me.lblRangeStartDate = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtDaiLiName = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtPlansName = New System.Windows.Forms.TextBox
        Me.lab1 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtStandard = New System.Windows.Forms.TextBox
        Me.btnok = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnKeHuSelect = New System.Windows.Forms.Button
        Me.btnQuoteAdd = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.lnkDaillistSelect = New System.Windows.Forms.LinkLabel
        Me.lblRangeInfo = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnQueryGuiDang = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tb_CardData = New System.Windows.Forms.TextBox
        Me.tb_CardId = New System.Windows.Forms.TextBox
        CType(Me.txtPlanSum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblLine1
        '
        Me.lblLine1.BackColor = System.Drawing.SystemColors.Control
        Me.lblLine1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLine1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblLine1.Location = New System.Drawing.Point(18, 44)
        Me.lblLine1.Name = "lblLine1"
        Me.lblLine1.Size = New System.Drawing.Size(400, 2)
        Me.lblLine1.TabIndex = 25
        '
        'lblLine2
        '
        Me.lblLine2.BackColor = System.Drawing.SystemColors.Control
        Me.lblLine2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLine2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblLine2.Location = New System.Drawing.Point(21, 346)
        Me.lblLine2.Name = "lblLine2"
        Me.lblLine2.Size = New System.Drawing.Size(400, 2)
        Me.lblLine2.TabIndex = 26
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(17, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 19)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "项目基本信息"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 20)
        Me.Label6.TabIndex = 44
        Me.Label6.Text = "创建时间"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pkrSaveDate
        '
        Me.pkrSaveDate.CustomFormat = "yyyy-MM-dd"
        Me.pkrSaveDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.pkrSaveDate.Location = New System.Drawing.Point(75, 60)
        Me.pkrSaveDate.Name = "pkrSaveDate"
        Me.pkrSaveDate.Size = New System.Drawing.Size(85, 21)
        Me.pkrSaveDate.TabIndex = 1
        '
        'WDBG
        '
        Me.WDBG.Location = New System.Drawing.Point(12, 90)
        Me.WDBG.Name = "WDBG"
        Me.WDBG.Size = New System.Drawing.Size(60, 20)
        Me.WDBG.TabIndex = 46
        Me.WDBG.Text = "收款部"
        Me.WDBG.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pkrEndDate
        '
        Me.pkrEndDate.CustomFormat = "yyyy-MM-dd"
        Me.pkrEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.pkrEndDate.Location = New System.Drawing.Point(75, 89)
        Me.pkrEndDate.Name = "pkrEndDate"
        Me.pkrEndDate.Size = New System.Drawing.Size(85, 21)
        Me.pkrEndDate.TabIndex = 4
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Red
        Me.Label33.Location = New System.Drawing.Point(339, 59)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(12, 20)
        Me.Label33.TabIndex = 57
        Me.Label33.Text = "*"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtYears
        '
        Me.txtYears.DisplayMember = ""
        Me.txtYears.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtYears.FormattingEnabled = True
        Me.txtYears.Location = New System.Drawing.Point(249, 60)
        Me.txtYears.Name = "txtYears"
        Me.txtYears.Size = New System.Drawing.Size(88, 20)
        Me.txtYears.TabIndex = 2
        Me.txtYears.ValueMember = ""
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(171, 60)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(78, 20)
        Me.Label17.TabIndex = 56
        Me.Label17.Text = "年"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 307)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 20)
        Me.Label5.TabIndex = 64
        Me.Label5.Text = ""
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtKeHuName
        '
        Me.txtKeHuName.Location = New System.Drawing.Point(75, 307)
        Me.txtKeHuName.Name = "txtKeHuName"
        Me.txtKeHuName.Size = New System.Drawing.Size(246, 21)
        Me.txtKeHuName.TabIndex = 15
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Red
        Me.Label28.Location = New System.Drawing.Point(326, 308)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(12, 20)
        Me.Label28.TabIndex = 65
        Me.Label28.Text = "*"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPlanSum
        '
        Me.txtPlanSum.Location = New System.Drawing.Point(353, 60)
        Me.txtPlanSum.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.txtPlanSum.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtPlanSum.Name = "txtPlanSum"
        Me.txtPlanSum.Size = New System.Drawing.Size(50, 21)
        Me.txtPlanSum.TabIndex = 3
        Me.txtPlanSum.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label310
        '
        Me.Label310.Location = New System.Drawing.Point(406, 61)
        Me.Label310.Name = "Label310"
        Me.Label310.Size = New System.Drawing.Size(18, 20)
        Me.Label310.TabIndex = 67
        Me.Label310.Text = "元　"
        Me.Label310.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(128, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(239, 24)
        Me.Label12.TabIndex = 96
        Me.Label12.Text = ""
        '
        'txtDeptID
        '
        Me.txtDeptID.DisplayMember = ""
        Me.txtDeptID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtDeptID.FormattingEnabled = True
        Me.txtDeptID.Location = New System.Drawing.Point(75, 281)
        Me.txtDeptID.Name = "txtDeptID"
        Me.txtDeptID.Size = New System.Drawing.Size(236, 20)
        Me.txtDeptID.TabIndex = 14
        Me.txtDeptID.ValueMember = ""
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(16, 280)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 20)
        Me.Label11.TabIndex = 211
        Me.Label11.Text = ""
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRangeType
        '
        Me.txtRangeType.DisplayMember = ""
        Me.txtRangeType.FormattingEnabled = True
        Me.txtRangeType.Location = New System.Drawing.Point(75, 234)
        Me.txtRangeType.Name = "txtRangeType"
        Me.txtRangeType.Size = New System.Drawing.Size(185, 20)
        Me.txtRangeType.TabIndex = 12
        Me.txtRangeType.ValueMember = ""
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(368, 162)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(12, 20)
        Me.Label18.TabIndex = 209
        Me.Label18.Text = "年"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(233, 163)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 20)
        Me.Label8.TabIndex = 208
        Me.Label8.Text = "万"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDaiLiCode
        '
        Me.txtDaiLiCode.Location = New System.Drawing.Point(263, 163)
        Me.txtDaiLiCode.Name = "txtDaiLiCode"
        Me.txtDaiLiCode.Size = New System.Drawing.Size(101, 21)
        Me.txtDaiLiCode.TabIndex = 9
        '
        'txtAccountType
        '
        Me.txtAccountType.DisplayMember = ""
        Me.txtAccountType.FormattingEnabled = True
        Me.txtAccountType.Location = New System.Drawing.Point(75, 186)
        Me.txtAccountType.Name = "txtAccountType"
        Me.txtAccountType.Size = New System.Drawing.Size(101, 20)
        Me.txtAccountType.TabIndex = 10
        Me.txtAccountType.ValueMember = ""
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Red
        Me.Label23.Location = New System.Drawing.Point(179, 257)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(12, 20)
        Me.Label23.TabIndex = 207
        Me.Label23.Text = ""
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(200, 161)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(12, 20)
        Me.Label1.TabIndex = 206
        Me.Label1.Text = "*"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(29, 210)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(45, 20)
        Me.Label26.TabIndex = 205
        Me.Label26.Text = ""
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWBLX
        '
        Me.txtWBLX.Location = New System.Drawing.Point(75, 210)
        Me.txtWBLX.Name = "txtWBLX"
        Me.txtWBLX.ReadOnly = True
        Me.txtWBLX.Size = New System.Drawing.Size(101, 21)
        Me.txtWBLX.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(18, 233)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 20)
        Me.Label9.TabIndex = 204
        Me.Label9.Text = "客户名称"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPlanChengBanJigou
        '
        Me.txtPlanChengBanJigou.DisplayMember = ""
        Me.txtPlanChengBanJigou.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtPlanChengBanJigou.FormattingEnabled = True
        Me.txtPlanChengBanJigou.Location = New System.Drawing.Point(75, 258)
        Me.txtPlanChengBanJigou.Name = "txtPlanChengBanJigou"
        Me.txtPlanChengBanJigou.Size = New System.Drawing.Size(101, 20)
        Me.txtPlanChengBanJigou.TabIndex = 13
        Me.txtPlanChengBanJigou.ValueMember = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(20, 258)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 20)
        Me.Label4.TabIndex = 203
        Me.Label4.Text = "预计收入"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPlanMark
        '
        Me.txtPlanMark.DisplayMember = ""
        Me.txtPlanMark.FormattingEnabled = True
        Me.txtPlanMark.Location = New System.Drawing.Point(75, 138)
        Me.txtPlanMark.Name = "txtPlanMark"
        Me.txtPlanMark.Size = New System.Drawing.Size(185, 20)
        Me.txtPlanMark.TabIndex = 7
        Me.txtPlanMark.ValueMember = ""
        '
        'lblRangeStartDate
        '
        Me.lblRangeStartDate.Location = New System.Drawing.Point(43, 116)
        Me.lblRangeStartDate.Name = "lblRangeStartDate"
        Me.lblRangeStartDate.Size = New System.Drawing.Size(32, 20)
        Me.lblRangeStartDate.TabIndex = 202
        Me.lblRangeStartDate.Text = "到"
        Me.lblRangeStartDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(45, 161)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 20)
        Me.Label3.TabIndex = 200
        Me.Label3.Text = ""
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDaiLiName
        '
        Me.txtDaiLiName.Location = New System.Drawing.Point(75, 161)
        Me.txtDaiLiName.Name = "txtDaiLiName"
        Me.txtDaiLiName.Size = New System.Drawing.Size(101, 21)
        Me.txtDaiLiName.TabIndex = 8
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(27, 138)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(47, 20)
        Me.Label13.TabIndex = 196
        Me.Label13.Text = "方案名称"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPlansName
        '
        Me.txtPlansName.Location = New System.Drawing.Point(75, 115)
        Me.txtPlansName.Name = "txtPlansName"
        Me.txtPlansName.ReadOnly = True
        Me.txtPlansName.Size = New System.Drawing.Size(185, 21)
        Me.txtPlansName.TabIndex = 6
        '
        'lab1
        '
        Me.lab1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab1.ForeColor = System.Drawing.Color.Red
        Me.lab1.Location = New System.Drawing.Point(179, 185)
        Me.lab1.Name = "lab1"
        Me.lab1.Size = New System.Drawing.Size(12, 20)
        Me.lab1.TabIndex = 193
        Me.lab1.Text = "*"
        Me.lab1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(45, 185)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(29, 20)
        Me.Label35.TabIndex = 189
        Me.Label35.Text = "客户OA"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtStandard
        '
        Me.txtStandard.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtStandard.Location = New System.Drawing.Point(386, 0)
        Me.txtStandard.Name = "txtStandard"
        Me.txtStandard.Size = New System.Drawing.Size(52, 21)
        Me.txtStandard.TabIndex = 213
        Me.txtStandard.Visible = False
        '
        'btnok
        '
        Me.btnok.Image = My.Resources.AppIcon_67
        Me.btnok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnok.Location = New System.Drawing.Point(51, 358)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(78, 24)
        Me.btnok.TabIndex = 16
        Me.btnok.Text = "保存"
        Me.btnok.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnok.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.AppIcon_39
        Me.PictureBox1.Location = New System.Drawing.Point(177, 163)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(17, 18)
        Me.PictureBox1.TabIndex = 212
        Me.PictureBox1.TabStop = False
        '
        'btnKeHuSelect
        '
        Me.btnKeHuSelect.Image = My.Resources.AppIcon_16
        Me.btnKeHuSelect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnKeHuSelect.Location = New System.Drawing.Point(139, 358)
        Me.btnKeHuSelect.Name = "btnKeHuSelect"
        Me.btnKeHuSelect.Size = New System.Drawing.Size(78, 24)
        Me.btnKeHuSelect.TabIndex = 17
        Me.btnKeHuSelect.Text = "选择客户"
        Me.btnKeHuSelect.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnKeHuSelect.UseVisualStyleBackColor = True
        '
        'btnQuoteAdd
        '
        Me.btnQuoteAdd.Image = My.Resources.AppIcon_87
        Me.btnQuoteAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnQuoteAdd.Location = New System.Drawing.Point(312, 358)
        Me.btnQuoteAdd.Name = "btnQuoteAdd"
        Me.btnQuoteAdd.Size = New System.Drawing.Size(80, 24)
        Me.btnQuoteAdd.TabIndex = 19
        Me.btnQuoteAdd.Text = "添加报价"
        Me.btnQuoteAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnQuoteAdd.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.AppIcon_08
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(226, 358)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(77, 24)
        Me.Button1.TabIndex = 18
        Me.Button1.Text = ""
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lnkDaillistSelect
        '
        Me.lnkDaillistSelect.AutoSize = True
        Me.lnkDaillistSelect.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkDaillistSelect.LinkVisited = True
        Me.lnkDaillistSelect.Location = New System.Drawing.Point(317, 285)
        Me.lnkDaillistSelect.Name = "lnkDaillistSelect"
        Me.lnkDaillistSelect.Size = New System.Drawing.Size(53, 12)
        Me.lnkDaillistSelect.TabIndex = 214
        Me.lnkDaillistSelect.TabStop = True
        Me.lnkDaillistSelect.Text = "选择代理"
        Me.toolTip1.SetToolTip(Me.lnkDaillistSelect, "")
        '
        'lblRangeInfo
        '
        Me.lblRangeInfo.AutoSize = True
        Me.lblRangeInfo.Location = New System.Drawing.Point(181, 215)
        Me.lblRangeInfo.Name = "lblRangeInfo"
        Me.lblRangeInfo.Size = New System.Drawing.Size(0, 12)
        Me.lblRangeInfo.TabIndex = 215
        Me.lblRangeInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.Image = My.Resources.AppIcon_20
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(191, 256)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(54, 24)
        Me.btnCancel.TabIndex = 21
        Me.btnCancel.Text = "取消"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnQueryGuiDang
        '
        Me.btnQueryGuiDang.Image = My.Resources.AppIcon_20
        Me.btnQueryGuiDang.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnQueryGuiDang.Location = New System.Drawing.Point(279, 113)
        Me.btnQueryGuiDang.Name = "btnQueryGuiDang"
        Me.btnQueryGuiDang.Size = New System.Drawing.Size(54, 24)
        Me.btnQueryGuiDang.TabIndex = 20
        Me.btnQueryGuiDang.Text = "选择归档方案"
        Me.btnQueryGuiDang.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnQueryGuiDang.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(263, 115)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(12, 20)
        Me.Label7.TabIndex = 217
        Me.Label7.Text = ""
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'toolTip1
        '
        Me.toolTip1.IsBalloon = True
        Me.toolTip1.ShowAlways = True
        '
        'tb_CardData
        '
        Me.tb_CardData.Location = New System.Drawing.Point(263, 138)
        Me.tb_CardData.Name = "tb_CardData"
        Me.tb_CardData.Size = New System.Drawing.Size(100, 21)
        Me.tb_CardData.TabIndex = 214
        Me.tb_CardData.Visible = False
        '
        'tb_CardId
        '
        Me.tb_CardId.Location = New System.Drawing.Point(263, 210)
        Me.tb_CardId.Name = "tb_CardId"
        Me.tb_CardId.ReadOnly = True
        Me.tb_CardId.Size = New System.Drawing.Size(100, 21)
        Me.tb_CardId.TabIndex = 215
        Me.tb_CardId.Visible = False
        '
        'Frm_ShouZhiPlan_Add
        '
        Me.AcceptButton = Me.btnok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(438, 392)
        Me.Controls.Add(Me.tb_CardId)
        Me.Controls.Add(Me.tb_CardData)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnQueryGuiDang)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblRangeInfo)
        Me.Controls.Add(Me.lnkDaillistSelect)
        Me.Controls.Add(Me.txtStandard)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.txtDeptID)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtRangeType)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtDaiLiCode)
        Me.Controls.Add(Me.txtAccountType)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtWBLX)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtPlanChengBanJigou)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtPlanMark)
        Me.Controls.Add(Me.lblRangeStartDate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtDaiLiName)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtPlansName)
        Me.Controls.Add(Me.lab1)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.btnKeHuSelect)
        Me.Controls.Add(Me.btnok)
        Me.Controls.Add(Me.Label310)
        Me.Controls.Add(Me.txtPlanSum)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.btnQuoteAdd)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtKeHuName)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.txtYears)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.WDBG)
        Me.Controls.Add(Me.pkrEndDate)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.pkrSaveDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblLine2)
        Me.Controls.Add(Me.lblLine1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_ShouZhiPlan_Add"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "收费方案添加"
        CType(Me.txtPlanSum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents WDBG As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblRangeStartDate As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lab1 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents tb_CardData As System.Windows.Forms.TextBox
    Friend WithEvents tb_CardId As System.Windows.Forms.TextBox

End Class
