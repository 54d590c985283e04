Partial Class Frm_Income_Edit
    Inherits System.Windows.Forms.Form

#Region "Windows 窗体设计器生成的代码"

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Income_Edit))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Bt_ReflectDistribute = New System.Windows.Forms.Button
        Me.Btn_DeleteHandleTime = New System.Windows.Forms.Button
        Me.lb_Conduct = New System.Windows.Forms.Label
        Me.pic_Help = New System.Windows.Forms.PictureBox
        Me.Lb_dot1 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.cmb_ReceiveWay = New System.Windows.Forms.ComboBox
        Me.Lb_ReceiveWay = New System.Windows.Forms.Label
        Me.cmb_Project_type = New System.Windows.Forms.ComboBox
        Me.Lb_dot2 = New System.Windows.Forms.Label
        Me.lb_WayCreateTime = New System.Windows.Forms.Label
        Me.txt_managerR = New System.Windows.Forms.TextBox
        Me.cmb_wayRemark = New System.Windows.Forms.ComboBox
        Me.Lb_dot3 = New System.Windows.Forms.Label
        Me.Lb_dot4 = New System.Windows.Forms.Label
        Me.Lb_UniteReceiveType = New System.Windows.Forms.Label
        Me.txt_ReceiveCreateTime = New System.Windows.Forms.TextBox
        Me.lb_ProjectContent = New System.Windows.Forms.Label
        Me.cmb_ProjectCenter = New System.Windows.Forms.ComboBox
        Me.lb_designprinciple = New System.Windows.Forms.Label
        Me.lb_date = New System.Windows.Forms.Label
        Me.dtp_Save = New System.Windows.Forms.DateTimePicker
        Me.cmb_Object = New System.Windows.Forms.ComboBox
        Me.Lb_SID = New System.Windows.Forms.Label
        Me.Lb_ReExplain = New System.Windows.Forms.Label
        Me.Txt_ProjectContent = New System.Windows.Forms.TextBox
        Me.Lb_dot5 = New System.Windows.Forms.Label
        Me.lb_managerR = New System.Windows.Forms.Label
        Me.txt_dealtime2 = New System.Windows.Forms.TextBox
        Me.Lb_dot6 = New System.Windows.Forms.Label
        Me.lb_Object = New System.Windows.Forms.Label
        Me.txt_SID = New System.Windows.Forms.TextBox
        Me.Lb_dot7 = New System.Windows.Forms.Label
        Me.Lb_WayRemark = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Btn_ImgBrowser = New System.Windows.Forms.Button
        Me.chk_Refresh = New System.Windows.Forms.CheckBox
        Me.btn_import = New System.Windows.Forms.Button
        Me.TxT_PicNumber = New System.Windows.Forms.TextBox
        Me.Pic_PicBrowser = New System.Windows.Forms.PictureBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.lb_RegionPrinciple = New System.Windows.Forms.Label
        Me.txt_Operator = New System.Windows.Forms.TextBox
        Me.lb_contact5 = New System.Windows.Forms.Label
        Me.txt_Handler = New System.Windows.Forms.TextBox
        Me.lb_Remark1 = New System.Windows.Forms.Label
        Me.txt_Remark1 = New System.Windows.Forms.TextBox
        Me.lb_remark = New System.Windows.Forms.Label
        Me.txt_Flow = New System.Windows.Forms.TextBox
        Me.txt_ID = New System.Windows.Forms.TextBox
        Me.btn_JiQiao = New System.Windows.Forms.Button
        Me.cmd_Ok3 = New System.Windows.Forms.Button
        Me.cmd_Cancel = New System.Windows.Forms.Button
        Me.cmd_OK = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.TabControl1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.pic_Help, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.Pic_PicBrowser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(6, 7)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(440, 340)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Bt_ReflectDistribute)
        Me.TabPage5.Controls.Add(Me.Btn_DeleteHandleTime)
        Me.TabPage5.Controls.Add(Me.lb_Conduct)
        Me.TabPage5.Controls.Add(Me.pic_Help)
        Me.TabPage5.Controls.Add(Me.Lb_dot1)
        Me.TabPage5.Controls.Add(Me.LinkLabel1)
        Me.TabPage5.Controls.Add(Me.cmb_ReceiveWay)
        Me.TabPage5.Controls.Add(Me.Lb_ReceiveWay)
        Me.TabPage5.Controls.Add(Me.cmb_Project_type)
        Me.TabPage5.Controls.Add(Me.Lb_dot2)
        Me.TabPage5.Controls.Add(Me.lb_WayCreateTime)
        Me.TabPage5.Controls.Add(Me.txt_managerR)
        Me.TabPage5.Controls.Add(Me.cmb_wayRemark)
        Me.TabPage5.Controls.Add(Me.Lb_dot3)
        Me.TabPage5.Controls.Add(Me.Lb_dot4)
        Me.TabPage5.Controls.Add(Me.Lb_UniteReceiveType)
        Me.TabPage5.Controls.Add(Me.txt_ReceiveCreateTime)
        Me.TabPage5.Controls.Add(Me.lb_ProjectContent)
        Me.TabPage5.Controls.Add(Me.cmb_ProjectCenter)
        Me.TabPage5.Controls.Add(Me.lb_designprinciple)
        Me.TabPage5.Controls.Add(Me.lb_date)
        Me.TabPage5.Controls.Add(Me.dtp_Save)
        Me.TabPage5.Controls.Add(Me.cmb_Object)
        Me.TabPage5.Controls.Add(Me.Lb_SID)
        Me.TabPage5.Controls.Add(Me.Lb_ReExplain)
        Me.TabPage5.Controls.Add(Me.Txt_ProjectContent)
        Me.TabPage5.Controls.Add(Me.Lb_dot5)
        Me.TabPage5.Controls.Add(Me.lb_managerR)
        Me.TabPage5.Controls.Add(Me.txt_dealtime2)
        Me.TabPage5.Controls.Add(Me.Lb_dot6)
        Me.TabPage5.Controls.Add(Me.lb_Object)
        Me.TabPage5.Controls.Add(Me.txt_SID)
        Me.TabPage5.Controls.Add(Me.Lb_dot7)
        Me.TabPage5.Controls.Add(Me.Lb_WayRemark)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(432, 314)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Tag = "1"
        Me.TabPage5.Text = "收入信息"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Bt_ReflectDistribute
        '
        Me.Bt_ReflectDistribute.Image = My.Resources.Resources.AppIcon_20
        Me.Bt_ReflectDistribute.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Bt_ReflectDistribute.Location = New System.Drawing.Point(222, 205)
        Me.Bt_ReflectDistribute.Name = "Bt_ReflectDistribute"
        Me.Bt_ReflectDistribute.Size = New System.Drawing.Size(54, 24)
        Me.Bt_ReflectDistribute.TabIndex = 17
        Me.Bt_ReflectDistribute.Text = "添加"
        Me.Bt_ReflectDistribute.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Bt_ReflectDistribute.UseVisualStyleBackColor = True
        '
        'Btn_DeleteHandleTime
        '
        Me.Btn_DeleteHandleTime.Image = My.Resources.Resources.AppIcon_20
        Me.Btn_DeleteHandleTime.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_DeleteHandleTime.Location = New System.Drawing.Point(292, 62)
        Me.Btn_DeleteHandleTime.Name = "Btn_DeleteHandleTime"
        Me.Btn_DeleteHandleTime.Size = New System.Drawing.Size(54, 24)
        Me.Btn_DeleteHandleTime.TabIndex = 16
        Me.Btn_DeleteHandleTime.Text = "添加"
        Me.Btn_DeleteHandleTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_DeleteHandleTime.UseVisualStyleBackColor = True
        '
        'lb_Conduct
        '
        Me.lb_Conduct.AutoSize = True
        Me.lb_Conduct.Location = New System.Drawing.Point(207, 162)
        Me.lb_Conduct.Name = "lb_Conduct"
        Me.lb_Conduct.Size = New System.Drawing.Size(0, 12)
        Me.lb_Conduct.TabIndex = 188
        Me.lb_Conduct.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pic_Help
        '
        Me.pic_Help.Image = My.Resources.Resources.AppIcon_39
        Me.pic_Help.Location = New System.Drawing.Point(203, 89)
        Me.pic_Help.Name = "pic_Help"
        Me.pic_Help.Size = New System.Drawing.Size(17, 18)
        Me.pic_Help.TabIndex = 187
        Me.pic_Help.TabStop = False
        '
        'Lb_dot1
        '
        Me.Lb_dot1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lb_dot1.ForeColor = System.Drawing.Color.Red
        Me.Lb_dot1.Location = New System.Drawing.Point(273, 182)
        Me.Lb_dot1.Name = "Lb_dot1"
        Me.Lb_dot1.Size = New System.Drawing.Size(12, 20)
        Me.Lb_dot1.TabIndex = 69
        Me.Lb_dot1.Text = "*"
        Me.Lb_dot1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.LinkVisited = True
        Me.LinkLabel1.Location = New System.Drawing.Point(341, 280)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(53, 12)
        Me.LinkLabel1.TabIndex = 64
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "余额"
        '
        'cmb_ReceiveWay
        '
        Me.cmb_ReceiveWay.DisplayMember = "WayName"
        Me.cmb_ReceiveWay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_ReceiveWay.FormattingEnabled = True
        Me.cmb_ReceiveWay.Location = New System.Drawing.Point(100, 276)
        Me.cmb_ReceiveWay.Name = "cmb_ReceiveWay"
        Me.cmb_ReceiveWay.Size = New System.Drawing.Size(236, 20)
        Me.cmb_ReceiveWay.TabIndex = 11
        Me.cmb_ReceiveWay.ValueMember = "WayID"
        '
        'Lb_ReceiveWay
        '
        Me.Lb_ReceiveWay.Location = New System.Drawing.Point(41, 275)
        Me.Lb_ReceiveWay.Name = "Lb_ReceiveWay"
        Me.Lb_ReceiveWay.Size = New System.Drawing.Size(58, 20)
        Me.Lb_ReceiveWay.TabIndex = 62
        Me.Lb_ReceiveWay.Text = "账户："
        Me.Lb_ReceiveWay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmb_Project_type
        '
        Me.cmb_Project_type.DisplayMember = "TypeName"
        Me.cmb_Project_type.FormattingEnabled = True
        Me.cmb_Project_type.Location = New System.Drawing.Point(100, 183)
        Me.cmb_Project_type.Name = "cmb_Project_type"
        Me.cmb_Project_type.Size = New System.Drawing.Size(167, 20)
        Me.cmb_Project_type.TabIndex = 8
        Me.cmb_Project_type.ValueMember = "TypeID"
        '
        'Lb_dot2
        '
        Me.Lb_dot2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lb_dot2.ForeColor = System.Drawing.Color.Red
        Me.Lb_dot2.Location = New System.Drawing.Point(208, 110)
        Me.Lb_dot2.Name = "Lb_dot2"
        Me.Lb_dot2.Size = New System.Drawing.Size(12, 20)
        Me.Lb_dot2.TabIndex = 58
        Me.Lb_dot2.Text = "*"
        Me.Lb_dot2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb_WayCreateTime
        '
        Me.lb_WayCreateTime.Location = New System.Drawing.Point(39, 111)
        Me.lb_WayCreateTime.Name = "lb_WayCreateTime"
        Me.lb_WayCreateTime.Size = New System.Drawing.Size(60, 20)
        Me.lb_WayCreateTime.TabIndex = 57
        Me.lb_WayCreateTime.Text = "数量："
        Me.lb_WayCreateTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_managerR
        '
        Me.txt_managerR.Location = New System.Drawing.Point(100, 111)
        Me.txt_managerR.Name = "txt_managerR"
        Me.txt_managerR.Size = New System.Drawing.Size(102, 21)
        Me.txt_managerR.TabIndex = 5
        '
        'cmb_wayRemark
        '
        Me.cmb_wayRemark.DisplayMember = "RemarkName"
        Me.cmb_wayRemark.FormattingEnabled = True
        Me.cmb_wayRemark.Location = New System.Drawing.Point(100, 135)
        Me.cmb_wayRemark.Name = "cmb_wayRemark"
        Me.cmb_wayRemark.Size = New System.Drawing.Size(102, 20)
        Me.cmb_wayRemark.TabIndex = 6
        Me.cmb_wayRemark.ValueMember = "RemarkID"
        '
        'Lb_dot3
        '
        Me.Lb_dot3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lb_dot3.ForeColor = System.Drawing.Color.Red
        Me.Lb_dot3.Location = New System.Drawing.Point(208, 207)
        Me.Lb_dot3.Name = "Lb_dot3"
        Me.Lb_dot3.Size = New System.Drawing.Size(12, 20)
        Me.Lb_dot3.TabIndex = 54
        Me.Lb_dot3.Text = "*"
        Me.Lb_dot3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb_dot4
        '
        Me.Lb_dot4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lb_dot4.ForeColor = System.Drawing.Color.Red
        Me.Lb_dot4.Location = New System.Drawing.Point(224, 86)
        Me.Lb_dot4.Name = "Lb_dot4"
        Me.Lb_dot4.Size = New System.Drawing.Size(12, 20)
        Me.Lb_dot4.TabIndex = 53
        Me.Lb_dot4.Text = "*"
        Me.Lb_dot4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb_UniteReceiveType
        '
        Me.Lb_UniteReceiveType.Location = New System.Drawing.Point(43, 158)
        Me.Lb_UniteReceiveType.Name = "Lb_UniteReceiveType"
        Me.Lb_UniteReceiveType.Size = New System.Drawing.Size(56, 20)
        Me.Lb_UniteReceiveType.TabIndex = 52
        Me.Lb_UniteReceiveType.Text = "合计："
        Me.Lb_UniteReceiveType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_ReceiveCreateTime
        '
        Me.txt_ReceiveCreateTime.Location = New System.Drawing.Point(100, 158)
        Me.txt_ReceiveCreateTime.Name = "txt_ReceiveCreateTime"
        Me.txt_ReceiveCreateTime.ReadOnly = True
        Me.txt_ReceiveCreateTime.Size = New System.Drawing.Size(102, 21)
        Me.txt_ReceiveCreateTime.TabIndex = 7
        '
        'lb_ProjectContent
        '
        Me.lb_ProjectContent.Location = New System.Drawing.Point(43, 182)
        Me.lb_ProjectContent.Name = "lb_ProjectContent"
        Me.lb_ProjectContent.Size = New System.Drawing.Size(56, 20)
        Me.lb_ProjectContent.TabIndex = 50
        Me.lb_ProjectContent.Text = "来源："
        Me.lb_ProjectContent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmb_ProjectCenter
        '
        Me.cmb_ProjectCenter.DisplayMember = "DescPart"
        Me.cmb_ProjectCenter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_ProjectCenter.FormattingEnabled = True
        Me.cmb_ProjectCenter.Location = New System.Drawing.Point(100, 207)
        Me.cmb_ProjectCenter.Name = "cmb_ProjectCenter"
        Me.cmb_ProjectCenter.Size = New System.Drawing.Size(105, 20)
        Me.cmb_ProjectCenter.TabIndex = 9
        Me.cmb_ProjectCenter.ValueMember = "DescPartID"
        '
        'lb_designprinciple
        '
        Me.lb_designprinciple.Location = New System.Drawing.Point(45, 207)
        Me.lb_designprinciple.Name = "lb_designprinciple"
        Me.lb_designprinciple.Size = New System.Drawing.Size(55, 20)
        Me.lb_designprinciple.TabIndex = 44
        Me.lb_designprinciple.Text = "成员："
        Me.lb_designprinciple.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb_date
        '
        Me.lb_date.Location = New System.Drawing.Point(37, 20)
        Me.lb_date.Name = "lb_date"
        Me.lb_date.Size = New System.Drawing.Size(60, 20)
        Me.lb_date.TabIndex = 42
        Me.lb_date.Text = "日期："
        Me.lb_date.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp_Save
        '
        Me.dtp_Save.CustomFormat = "yyyy-MM-dd"
        Me.dtp_Save.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Save.Location = New System.Drawing.Point(100, 19)
        Me.dtp_Save.Name = "dtp_Save"
        Me.dtp_Save.Size = New System.Drawing.Size(90, 21)
        Me.dtp_Save.TabIndex = 1
        '
        'cmb_Object
        '
        Me.cmb_Object.DisplayMember = "payType"
        Me.cmb_Object.FormattingEnabled = True
        Me.cmb_Object.Location = New System.Drawing.Point(100, 42)
        Me.cmb_Object.Name = "cmb_Object"
        Me.cmb_Object.Size = New System.Drawing.Size(167, 20)
        Me.cmb_Object.TabIndex = 2
        Me.cmb_Object.ValueMember = "PaymentID"
        '
        'Lb_SID
        '
        Me.Lb_SID.Location = New System.Drawing.Point(41, 65)
        Me.Lb_SID.Name = "Lb_SID"
        Me.Lb_SID.Size = New System.Drawing.Size(59, 20)
        Me.Lb_SID.TabIndex = 40
        Me.Lb_SID.Text = "科目："
        Me.Lb_SID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb_ReExplain
        '
        Me.Lb_ReExplain.Location = New System.Drawing.Point(52, 231)
        Me.Lb_ReExplain.Name = "Lb_ReExplain"
        Me.Lb_ReExplain.Size = New System.Drawing.Size(47, 20)
        Me.Lb_ReExplain.TabIndex = 20
        Me.Lb_ReExplain.Text = "备注："
        Me.Lb_ReExplain.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_ProjectContent
        '
        Me.Txt_ProjectContent.AcceptsReturn = True
        Me.Txt_ProjectContent.Location = New System.Drawing.Point(100, 230)
        Me.Txt_ProjectContent.Multiline = True
        Me.Txt_ProjectContent.Name = "Txt_ProjectContent"
        Me.Txt_ProjectContent.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt_ProjectContent.Size = New System.Drawing.Size(167, 40)
        Me.Txt_ProjectContent.TabIndex = 10
        '
        'Lb_dot5
        '
        Me.Lb_dot5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lb_dot5.ForeColor = System.Drawing.Color.Red
        Me.Lb_dot5.Location = New System.Drawing.Point(274, 66)
        Me.Lb_dot5.Name = "Lb_dot5"
        Me.Lb_dot5.Size = New System.Drawing.Size(12, 20)
        Me.Lb_dot5.TabIndex = 15
        Me.Lb_dot5.Text = "*"
        Me.Lb_dot5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb_managerR
        '
        Me.lb_managerR.Location = New System.Drawing.Point(39, 87)
        Me.lb_managerR.Name = "lb_managerR"
        Me.lb_managerR.Size = New System.Drawing.Size(60, 20)
        Me.lb_managerR.TabIndex = 10
        Me.lb_managerR.Text = "金额："
        Me.lb_managerR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_dealtime2
        '
        Me.txt_dealtime2.Location = New System.Drawing.Point(100, 87)
        Me.txt_dealtime2.Name = "txt_dealtime2"
        Me.txt_dealtime2.Size = New System.Drawing.Size(102, 21)
        Me.txt_dealtime2.TabIndex = 4
        '
        'Lb_dot6
        '
        Me.Lb_dot6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lb_dot6.ForeColor = System.Drawing.Color.Red
        Me.Lb_dot6.Location = New System.Drawing.Point(273, 45)
        Me.Lb_dot6.Name = "Lb_dot6"
        Me.Lb_dot6.Size = New System.Drawing.Size(12, 20)
        Me.Lb_dot6.TabIndex = 9
        Me.Lb_dot6.Text = "*"
        Me.Lb_dot6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb_Object
        '
        Me.lb_Object.Location = New System.Drawing.Point(52, 42)
        Me.lb_Object.Name = "lb_Object"
        Me.lb_Object.Size = New System.Drawing.Size(47, 20)
        Me.lb_Object.TabIndex = 7
        Me.lb_Object.Text = "项目："
        Me.lb_Object.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_SID
        '
        Me.txt_SID.Location = New System.Drawing.Point(100, 64)
        Me.txt_SID.Name = "txt_SID"
        Me.txt_SID.ReadOnly = True
        Me.txt_SID.Size = New System.Drawing.Size(167, 21)
        Me.txt_SID.TabIndex = 3
        '
        'Lb_dot7
        '
        Me.Lb_dot7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lb_dot7.ForeColor = System.Drawing.Color.Red
        Me.Lb_dot7.Location = New System.Drawing.Point(207, 134)
        Me.Lb_dot7.Name = "Lb_dot7"
        Me.Lb_dot7.Size = New System.Drawing.Size(12, 20)
        Me.Lb_dot7.TabIndex = 5
        Me.Lb_dot7.Text = "*"
        Me.Lb_dot7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb_WayRemark
        '
        Me.Lb_WayRemark.Location = New System.Drawing.Point(39, 134)
        Me.Lb_WayRemark.Name = "Lb_WayRemark"
        Me.Lb_WayRemark.Size = New System.Drawing.Size(60, 20)
        Me.Lb_WayRemark.TabIndex = 3
        Me.Lb_WayRemark.Text = "单位："
        Me.Lb_WayRemark.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Btn_ImgBrowser)
        Me.TabPage3.Controls.Add(Me.chk_Refresh)
        Me.TabPage3.Controls.Add(Me.btn_import)
        Me.TabPage3.Controls.Add(Me.TxT_PicNumber)
        Me.TabPage3.Controls.Add(Me.Pic_PicBrowser)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(432, 314)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "凭证"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Btn_ImgBrowser
        '
        Me.Btn_ImgBrowser.AccessibleDescription = ""
        Me.Btn_ImgBrowser.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_ImgBrowser.Location = New System.Drawing.Point(343, 273)
        Me.Btn_ImgBrowser.Name = "Btn_ImgBrowser"
        Me.Btn_ImgBrowser.Size = New System.Drawing.Size(72, 24)
        Me.Btn_ImgBrowser.TabIndex = 5
        Me.Btn_ImgBrowser.Text = "选择"
        Me.Btn_ImgBrowser.UseVisualStyleBackColor = True
        '
        'chk_Refresh
        '
        Me.chk_Refresh.AutoSize = True
        Me.chk_Refresh.Location = New System.Drawing.Point(343, 3)
        Me.chk_Refresh.Name = "chk_Refresh"
        Me.chk_Refresh.Size = New System.Drawing.Size(72, 16)
        Me.chk_Refresh.TabIndex = 4
        Me.chk_Refresh.Text = "连续添加"
        Me.chk_Refresh.UseVisualStyleBackColor = True
        '
        'btn_import
        '
        Me.btn_import.AccessibleDescription = ""
        Me.btn_import.Image = My.Resources.Resources.AppIcon_11
        Me.btn_import.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_import.Location = New System.Drawing.Point(262, 273)
        Me.btn_import.Name = "btn_import"
        Me.btn_import.Size = New System.Drawing.Size(75, 24)
        Me.btn_import.TabIndex = 3
        Me.btn_import.Text = "上传"
        Me.btn_import.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_import.UseVisualStyleBackColor = True
        '
        'TxT_PicNumber
        '
        Me.TxT_PicNumber.Location = New System.Drawing.Point(17, 275)
        Me.TxT_PicNumber.Name = "TxT_PicNumber"
        Me.TxT_PicNumber.ReadOnly = True
        Me.TxT_PicNumber.Size = New System.Drawing.Size(238, 21)
        Me.TxT_PicNumber.TabIndex = 2
        '
        'Pic_PicBrowser
        '
        Me.Pic_PicBrowser.Location = New System.Drawing.Point(17, 21)
        Me.Pic_PicBrowser.Name = "Pic_PicBrowser"
        Me.Pic_PicBrowser.Size = New System.Drawing.Size(398, 240)
        Me.Pic_PicBrowser.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_PicBrowser.TabIndex = 0
        Me.Pic_PicBrowser.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lb_RegionPrinciple)
        Me.TabPage2.Controls.Add(Me.txt_Operator)
        Me.TabPage2.Controls.Add(Me.lb_contact5)
        Me.TabPage2.Controls.Add(Me.txt_Handler)
        Me.TabPage2.Controls.Add(Me.lb_Remark1)
        Me.TabPage2.Controls.Add(Me.txt_Remark1)
        Me.TabPage2.Controls.Add(Me.lb_remark)
        Me.TabPage2.Controls.Add(Me.txt_Flow)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(432, 314)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Tag = "2"
        Me.TabPage2.Text = "系统信息"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lb_RegionPrinciple
        '
        Me.lb_RegionPrinciple.Location = New System.Drawing.Point(191, 54)
        Me.lb_RegionPrinciple.Name = "lb_RegionPrinciple"
        Me.lb_RegionPrinciple.Size = New System.Drawing.Size(61, 20)
        Me.lb_RegionPrinciple.TabIndex = 11
        Me.lb_RegionPrinciple.Text = "修改时间"
        Me.lb_RegionPrinciple.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Operator
        '
        Me.txt_Operator.Location = New System.Drawing.Point(253, 54)
        Me.txt_Operator.Name = "txt_Operator"
        Me.txt_Operator.ReadOnly = True
        Me.txt_Operator.Size = New System.Drawing.Size(112, 21)
        Me.txt_Operator.TabIndex = 4
        '
        'lb_contact5
        '
        Me.lb_contact5.Location = New System.Drawing.Point(19, 53)
        Me.lb_contact5.Name = "lb_contact5"
        Me.lb_contact5.Size = New System.Drawing.Size(54, 20)
        Me.lb_contact5.TabIndex = 9
        Me.lb_contact5.Text = "修改人"
        Me.lb_contact5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Handler
        '
        Me.txt_Handler.Location = New System.Drawing.Point(74, 53)
        Me.txt_Handler.Name = "txt_Handler"
        Me.txt_Handler.ReadOnly = True
        Me.txt_Handler.Size = New System.Drawing.Size(108, 21)
        Me.txt_Handler.TabIndex = 3
        '
        'lb_Remark1
        '
        Me.lb_Remark1.Location = New System.Drawing.Point(205, 25)
        Me.lb_Remark1.Name = "lb_Remark1"
        Me.lb_Remark1.Size = New System.Drawing.Size(47, 20)
        Me.lb_Remark1.TabIndex = 7
        Me.lb_Remark1.Text = "创建时间"
        Me.lb_Remark1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Remark1
        '
        Me.txt_Remark1.Location = New System.Drawing.Point(253, 25)
        Me.txt_Remark1.Name = "txt_Remark1"
        Me.txt_Remark1.ReadOnly = True
        Me.txt_Remark1.Size = New System.Drawing.Size(112, 21)
        Me.txt_Remark1.TabIndex = 2
        '
        'lb_remark
        '
        Me.lb_remark.Location = New System.Drawing.Point(26, 24)
        Me.lb_remark.Name = "lb_remark"
        Me.lb_remark.Size = New System.Drawing.Size(47, 20)
        Me.lb_remark.TabIndex = 5
        Me.lb_remark.Text = "创建人"
        Me.lb_remark.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Flow
        '
        Me.txt_Flow.Location = New System.Drawing.Point(74, 24)
        Me.txt_Flow.Name = "txt_Flow"
        Me.txt_Flow.ReadOnly = True
        Me.txt_Flow.Size = New System.Drawing.Size(108, 21)
        Me.txt_Flow.TabIndex = 1
        '
        'txt_ID
        '
        Me.txt_ID.Dock = System.Windows.Forms.DockStyle.Right
        Me.txt_ID.Location = New System.Drawing.Point(398, 0)
        Me.txt_ID.Name = "txt_ID"
        Me.txt_ID.Size = New System.Drawing.Size(52, 21)
        Me.txt_ID.TabIndex = 27
        Me.txt_ID.Visible = False
        '
        'btn_JiQiao
        '
        Me.btn_JiQiao.Image = My.Resources.Resources.AppIcon_87
        Me.btn_JiQiao.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_JiQiao.Location = New System.Drawing.Point(318, 356)
        Me.btn_JiQiao.Name = "btn_JiQiao"
        Me.btn_JiQiao.Size = New System.Drawing.Size(80, 24)
        Me.btn_JiQiao.TabIndex = 15
        Me.btn_JiQiao.Text = "关闭"
        Me.btn_JiQiao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_JiQiao.UseVisualStyleBackColor = True
        '
        'cmd_Ok3
        '
        Me.cmd_Ok3.Image = My.Resources.Resources.AppIcon_08
        Me.cmd_Ok3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Ok3.Location = New System.Drawing.Point(230, 356)
        Me.cmd_Ok3.Name = "cmd_Ok3"
        Me.cmd_Ok3.Size = New System.Drawing.Size(77, 24)
        Me.cmd_Ok3.TabIndex = 14
        Me.cmd_Ok3.Text = "重置"
        Me.cmd_Ok3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_Ok3.UseVisualStyleBackColor = True
        '
        'cmd_Cancel
        '
        Me.cmd_Cancel.Image = My.Resources.Resources.AppIcon_16
        Me.cmd_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Cancel.Location = New System.Drawing.Point(141, 356)
        Me.cmd_Cancel.Name = "cmd_Cancel"
        Me.cmd_Cancel.Size = New System.Drawing.Size(78, 24)
        Me.cmd_Cancel.TabIndex = 13
        Me.cmd_Cancel.Text = "保存"
        Me.cmd_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_Cancel.UseVisualStyleBackColor = True
        '
        'cmd_OK
        '
        Me.cmd_OK.Image = My.Resources.Resources.AppIcon_67
        Me.cmd_OK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_OK.Location = New System.Drawing.Point(53, 356)
        Me.cmd_OK.Name = "cmd_OK"
        Me.cmd_OK.Size = New System.Drawing.Size(78, 24)
        Me.cmd_OK.TabIndex = 12
        Me.cmd_OK.Text = "保存并继续"
        Me.cmd_OK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_OK.UseVisualStyleBackColor = True
        '
        'Frm_Income_Edit
        '
        Me.AcceptButton = Me.cmd_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(450, 389)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btn_JiQiao)
        Me.Controls.Add(Me.cmd_Ok3)
        Me.Controls.Add(Me.cmd_Cancel)
        Me.Controls.Add(Me.cmd_OK)
        Me.Controls.Add(Me.txt_ID)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Income_Edit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "签收编辑"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.pic_Help, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.Pic_PicBrowser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Bt_ReflectDistribute As System.Windows.Forms.Button
    Friend WithEvents Btn_DeleteHandleTime As System.Windows.Forms.Button
    Friend WithEvents lb_Conduct As System.Windows.Forms.Label
    Friend WithEvents pic_Help As System.Windows.Forms.PictureBox
    Friend WithEvents Lb_dot1 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents cmb_ReceiveWay As System.Windows.Forms.ComboBox
    Friend WithEvents Lb_ReceiveWay As System.Windows.Forms.Label
    Friend WithEvents cmb_Project_type As System.Windows.Forms.ComboBox
    Friend WithEvents Lb_dot2 As System.Windows.Forms.Label
    Friend WithEvents lb_WayCreateTime As System.Windows.Forms.Label
    Friend WithEvents txt_managerR As System.Windows.Forms.TextBox
    Friend WithEvents cmb_wayRemark As System.Windows.Forms.ComboBox
    Friend WithEvents Lb_dot3 As System.Windows.Forms.Label
    Friend WithEvents Lb_dot4 As System.Windows.Forms.Label
    Friend WithEvents Lb_UniteReceiveType As System.Windows.Forms.Label
    Friend WithEvents txt_ReceiveCreateTime As System.Windows.Forms.TextBox
    Friend WithEvents lb_ProjectContent As System.Windows.Forms.Label
    Friend WithEvents lb_designprinciple As System.Windows.Forms.Label
    Friend WithEvents lb_date As System.Windows.Forms.Label
    Friend WithEvents cmb_Object As System.Windows.Forms.ComboBox
    Friend WithEvents Lb_SID As System.Windows.Forms.Label
    Friend WithEvents Lb_ReExplain As System.Windows.Forms.Label
    Friend WithEvents Lb_dot5 As System.Windows.Forms.Label
    Friend WithEvents lb_managerR As System.Windows.Forms.Label
    Friend WithEvents Lb_dot6 As System.Windows.Forms.Label
    Friend WithEvents lb_Object As System.Windows.Forms.Label
    Friend WithEvents Lb_dot7 As System.Windows.Forms.Label
    Friend WithEvents Lb_WayRemark As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Btn_ImgBrowser As System.Windows.Forms.Button
    Friend WithEvents btn_import As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents lb_RegionPrinciple As System.Windows.Forms.Label
    Friend WithEvents txt_Operator As System.Windows.Forms.TextBox
    Friend WithEvents lb_contact5 As System.Windows.Forms.Label
    Friend WithEvents txt_Handler As System.Windows.Forms.TextBox
    Friend WithEvents lb_Remark1 As System.Windows.Forms.Label
    Friend WithEvents txt_Remark1 As System.Windows.Forms.TextBox
    Friend WithEvents lb_remark As System.Windows.Forms.Label
    Friend WithEvents txt_Flow As System.Windows.Forms.TextBox
    Friend WithEvents txt_ID As System.Windows.Forms.TextBox
    Friend WithEvents btn_JiQiao As System.Windows.Forms.Button
    Friend WithEvents cmd_Ok3 As System.Windows.Forms.Button
    Friend WithEvents cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents cmd_OK As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend Property TabControl1() As System.Windows.Forms.TabControl
        Get
            Return TabMain
        End Get
        Set(ByVal value As System.Windows.Forms.TabControl)
            TabMain = value
        End Set
    End Property
    Friend Property dtp_Save() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpIncomeDate
        End Get
        Set(ByVal value As System.Windows.Forms.DateTimePicker)
            dtpIncomeDate = value
        End Set
    End Property
    Friend Property txt_dealtime2() As System.Windows.Forms.TextBox
        Get
            Return txtAmt
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtAmt = value
        End Set
    End Property
    Friend Property Txt_ProjectContent() As System.Windows.Forms.TextBox
        Get
            Return txtRemark
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtRemark = value
        End Set
    End Property
    Friend Property cmb_ProjectCenter() As System.Windows.Forms.ComboBox
        Get
            Return txtFamilyMember
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtFamilyMember = value
        End Set
    End Property
    Friend Property TxT_PicNumber() As System.Windows.Forms.TextBox
        Get
            Return txtFilePath
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtFilePath = value
        End Set
    End Property
    Friend Property Pic_PicBrowser() As System.Windows.Forms.PictureBox
        Get
            Return picVoucher
        End Get
        Set(ByVal value As System.Windows.Forms.PictureBox)
            picVoucher = value
        End Set
    End Property
    Friend Property chk_Refresh() As System.Windows.Forms.CheckBox
        Get
            Return cbVoucherContinueAdd
        End Get
        Set(ByVal value As System.Windows.Forms.CheckBox)
            cbVoucherContinueAdd = value
        End Set
    End Property
    Friend Property txt_SID() As System.Windows.Forms.TextBox
        Get
            Return txtSubject
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtSubject = value
        End Set
    End Property

End Class
