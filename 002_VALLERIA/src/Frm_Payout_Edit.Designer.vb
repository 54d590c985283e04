Partial Class Frm_Payout_Edit
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Payout_Edit))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(6, 7)
        Me.TabControl1.Name = ""
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(437, 338)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.LinkLabel1)
        Me.TabPage1.Controls.Add(Me.ComboBox1)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.ComboBox2)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.ComboBox3)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.ComboBox4)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.DateTimePicker1)
        Me.TabPage1.Controls.Add(Me.ComboBox5)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.TextBox3)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.TextBox4)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.TextBox5)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = ""
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(429, 312)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Tag = ""
        Me.TabPage1.Text = "支出信息"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.AppIcon_20
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(208, 205)
        Me.Button1.Name = ""
        Me.Button1.Size = New System.Drawing.Size(54, 24)
        Me.Button1.TabIndex = 17
        Me.Button1.Text = "添加"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Image = My.Resources.Resources.AppIcon_20
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(293, 62)
        Me.Button2.Name = ""
        Me.Button2.Size = New System.Drawing.Size(54, 24)
        Me.Button2.TabIndex = 16
        Me.Button2.Text = "添加"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(195, 162)
        Me.Label1.Name = ""
        Me.Label1.Size = New System.Drawing.Size(0, 12)
        Me.Label1.TabIndex = 189
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.AppIcon_39
        Me.PictureBox1.Location = New System.Drawing.Point(191, 89)
        Me.PictureBox1.Name = ""
        Me.PictureBox1.Size = New System.Drawing.Size(17, 18)
        Me.PictureBox1.TabIndex = 187
        Me.PictureBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(280, 182)
        Me.Label2.Name = ""
        Me.Label2.Size = New System.Drawing.Size(12, 20)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = ""
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.LinkVisited = True
        Me.LinkLabel1.Location = New System.Drawing.Point(330, 280)
        Me.LinkLabel1.Name = ""
        Me.LinkLabel1.Size = New System.Drawing.Size(53, 12)
        Me.LinkLabel1.TabIndex = 67
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "余额"
        '
        'ComboBox1
        '
        Me.ComboBox1.DisplayMember = ""
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(89, 276)
        Me.ComboBox1.Name = ""
        Me.ComboBox1.Size = New System.Drawing.Size(236, 20)
        Me.ComboBox1.TabIndex = 11
        Me.ComboBox1.ValueMember = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(30, 275)
        Me.Label3.Name = ""
        Me.Label3.Size = New System.Drawing.Size(58, 20)
        Me.Label3.TabIndex = 66
        Me.Label3.Text = "账户:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox2
        '
        Me.ComboBox2.DisplayMember = ""
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(89, 183)
        Me.ComboBox2.Name = ""
        Me.ComboBox2.Size = New System.Drawing.Size(185, 20)
        Me.ComboBox2.TabIndex = 8
        Me.ComboBox2.ValueMember = ""
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(194, 110)
        Me.Label4.Name = ""
        Me.Label4.Size = New System.Drawing.Size(12, 20)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = ""
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(59, 111)
        Me.Label5.Name = ""
        Me.Label5.Size = New System.Drawing.Size(29, 20)
        Me.Label5.TabIndex = 57
        Me.Label5.Text = "数量:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(89, 111)
        Me.TextBox1.Name = ""
        Me.TextBox1.Size = New System.Drawing.Size(101, 21)
        Me.TextBox1.TabIndex = 5
        '
        'ComboBox3
        '
        Me.ComboBox3.DisplayMember = ""
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(89, 135)
        Me.ComboBox3.Name = ""
        Me.ComboBox3.Size = New System.Drawing.Size(101, 20)
        Me.ComboBox3.TabIndex = 6
        Me.ComboBox3.ValueMember = ""
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(193, 206)
        Me.Label6.Name = ""
        Me.Label6.Size = New System.Drawing.Size(12, 20)
        Me.Label6.TabIndex = 54
        Me.Label6.Text = ""
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(214, 89)
        Me.Label7.Name = ""
        Me.Label7.Size = New System.Drawing.Size(12, 20)
        Me.Label7.TabIndex = 53
        Me.Label7.Text = ""
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(43, 158)
        Me.Label8.Name = ""
        Me.Label8.Size = New System.Drawing.Size(45, 20)
        Me.Label8.TabIndex = 52
        Me.Label8.Text = "合计:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(89, 158)
        Me.TextBox2.Name = ""
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(101, 21)
        Me.TextBox2.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(32, 182)
        Me.Label9.Name = ""
        Me.Label9.Size = New System.Drawing.Size(56, 20)
        Me.Label9.TabIndex = 50
        Me.Label9.Text = "来源:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox4
        '
        Me.ComboBox4.DisplayMember = ""
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(89, 207)
        Me.ComboBox4.Name = ""
        Me.ComboBox4.Size = New System.Drawing.Size(101, 20)
        Me.ComboBox4.TabIndex = 9
        Me.ComboBox4.ValueMember = ""
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(34, 207)
        Me.Label10.Name = ""
        Me.Label10.Size = New System.Drawing.Size(55, 20)
        Me.Label10.TabIndex = 44
        Me.Label10.Text = "成员:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(26, 20)
        Me.Label11.Name = ""
        Me.Label11.Size = New System.Drawing.Size(60, 20)
        Me.Label11.TabIndex = 42
        Me.Label11.Text = "日期:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = ""
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(89, 19)
        Me.DateTimePicker1.Name = ""
        Me.DateTimePicker1.Size = New System.Drawing.Size(90, 21)
        Me.DateTimePicker1.TabIndex = 1
        '
        'ComboBox5
        '
        Me.ComboBox5.DisplayMember = ""
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(89, 42)
        Me.ComboBox5.Name = ""
        Me.ComboBox5.Size = New System.Drawing.Size(185, 20)
        Me.ComboBox5.TabIndex = 2
        Me.ComboBox5.ValueMember = ""
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(57, 65)
        Me.Label12.Name = ""
        Me.Label12.Size = New System.Drawing.Size(32, 20)
        Me.Label12.TabIndex = 40
        Me.Label12.Text = "科目:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(41, 231)
        Me.Label13.Name = ""
        Me.Label13.Size = New System.Drawing.Size(47, 20)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "备注:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox3
        '
        Me.TextBox3.AcceptsReturn = True
        Me.TextBox3.Location = New System.Drawing.Point(89, 230)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = ""
        Me.TextBox3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox3.Size = New System.Drawing.Size(185, 40)
        Me.TextBox3.TabIndex = 10
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(278, 66)
        Me.Label14.Name = ""
        Me.Label14.Size = New System.Drawing.Size(12, 20)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = ""
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(59, 87)
        Me.Label15.Name = ""
        Me.Label15.Size = New System.Drawing.Size(29, 20)
        Me.Label15.TabIndex = 10
        Me.Label15.Text = "金额:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(89, 87)
        Me.TextBox4.Name = ""
        Me.TextBox4.Size = New System.Drawing.Size(101, 21)
        Me.TextBox4.TabIndex = 4
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(277, 44)
        Me.Label16.Name = ""
        Me.Label16.Size = New System.Drawing.Size(12, 20)
        Me.Label16.TabIndex = 9
        Me.Label16.Text = ""
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(41, 42)
        Me.Label17.Name = ""
        Me.Label17.Size = New System.Drawing.Size(47, 20)
        Me.Label17.TabIndex = 7
        Me.Label17.Text = "项目:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(89, 64)
        Me.TextBox5.Name = ""
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(185, 21)
        Me.TextBox5.TabIndex = 3
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(193, 134)
        Me.Label18.Name = ""
        Me.Label18.Size = New System.Drawing.Size(12, 20)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = ""
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(59, 134)
        Me.Label19.Name = ""
        Me.Label19.Size = New System.Drawing.Size(29, 20)
        Me.Label19.TabIndex = 3
        Me.Label19.Text = "单位:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.CheckBox1)
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.TextBox6)
        Me.TabPage2.Controls.Add(Me.PictureBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = ""
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(429, 312)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "凭证"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.AccessibleDescription = ""
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(341, 271)
        Me.Button3.Name = ""
        Me.Button3.Size = New System.Drawing.Size(72, 24)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "选择"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(341, 276)
        Me.CheckBox1.Name = ""
        Me.CheckBox1.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox1.TabIndex = 4
        Me.CheckBox1.Text = "连续添加"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.AccessibleDescription = ""
        Me.Button4.Image = My.Resources.Resources.AppIcon_11
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(260, 271)
        Me.Button4.Name = ""
        Me.Button4.Size = New System.Drawing.Size(75, 24)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "清除"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.UseVisualStyleBackColor = True
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(15, 272)
        Me.TextBox6.Name = ""
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(239, 21)
        Me.TextBox6.TabIndex = 2
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(15, 18)
        Me.PictureBox2.Name = ""
        Me.PictureBox2.Size = New System.Drawing.Size(398, 240)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 4
        Me.PictureBox2.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.TextBox7)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.TextBox8)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.TextBox9)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.TextBox10)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = ""
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(429, 312)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Tag = ""
        Me.TabPage3.Text = "系统信息"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(198, 53)
        Me.Label20.Name = ""
        Me.Label20.Size = New System.Drawing.Size(61, 20)
        Me.Label20.TabIndex = 11
        Me.Label20.Text = "修改时间:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(260, 53)
        Me.TextBox7.Name = ""
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(122, 21)
        Me.TextBox7.TabIndex = 4
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(17, 52)
        Me.Label21.Name = ""
        Me.Label21.Size = New System.Drawing.Size(54, 20)
        Me.Label21.TabIndex = 9
        Me.Label21.Text = "修改人:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(72, 52)
        Me.TextBox8.Name = ""
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(118, 21)
        Me.TextBox8.TabIndex = 3
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(212, 24)
        Me.Label22.Name = ""
        Me.Label22.Size = New System.Drawing.Size(47, 20)
        Me.Label22.TabIndex = 7
        Me.Label22.Text = "创建时间:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(260, 24)
        Me.TextBox9.Name = ""
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(122, 21)
        Me.TextBox9.TabIndex = 2
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(24, 23)
        Me.Label23.Name = ""
        Me.Label23.Size = New System.Drawing.Size(47, 20)
        Me.Label23.TabIndex = 5
        Me.Label23.Text = "创建人:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(72, 23)
        Me.TextBox10.Name = ""
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.Size = New System.Drawing.Size(118, 21)
        Me.TextBox10.TabIndex = 1
        '
        'Button5
        '
        Me.Button5.Image = My.Resources.Resources.AppIcon_67
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.Location = New System.Drawing.Point(51, 353)
        Me.Button5.Name = ""
        Me.Button5.Size = New System.Drawing.Size(78, 24)
        Me.Button5.TabIndex = 12
        Me.Button5.Text = "保存并继续"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Image = My.Resources.Resources.AppIcon_16
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button6.Location = New System.Drawing.Point(139, 353)
        Me.Button6.Name = ""
        Me.Button6.Size = New System.Drawing.Size(78, 24)
        Me.Button6.TabIndex = 13
        Me.Button6.Text = "保存"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Image = My.Resources.Resources.AppIcon_08
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button7.Location = New System.Drawing.Point(228, 353)
        Me.Button7.Name = ""
        Me.Button7.Size = New System.Drawing.Size(77, 24)
        Me.Button7.TabIndex = 14
        Me.Button7.Text = "重置"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Image = My.Resources.Resources.AppIcon_87
        Me.Button8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button8.Location = New System.Drawing.Point(316, 353)
        Me.Button8.Name = ""
        Me.Button8.Size = New System.Drawing.Size(80, 24)
        Me.Button8.TabIndex = 15
        Me.Button8.Text = "关闭"
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button8.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(6, 353)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(42, 24)
        Me.cmdDelete.TabIndex = 16
        Me.cmdDelete.Text = "删除"
        Me.cmdDelete.UseVisualStyleBackColor = True
        Me.cmdDelete.Visible = False
        '
        'TextBox11
        '
        Me.TextBox11.Dock = System.Windows.Forms.DockStyle.Right
        Me.TextBox11.Location = New System.Drawing.Point(395, 0)
        Me.TextBox11.Name = ""
        Me.TextBox11.Size = New System.Drawing.Size(52, 21)
        Me.TextBox11.TabIndex = 27
        Me.TextBox11.Visible = False
        '
        'Frm_Payout_Edit
        '
        Me.AcceptButton = Me.Button5
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(447, 386)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Payout_Edit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ""
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend Property TabControl1() As System.Windows.Forms.TabControl
        Get
            Return TabMain
        End Get
        Set(ByVal value As System.Windows.Forms.TabControl)
            TabMain = value
        End Set
    End Property
    Friend Property DateTimePicker1() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpPayoutDate
        End Get
        Set(ByVal value As System.Windows.Forms.DateTimePicker)
            dtpPayoutDate = value
        End Set
    End Property
    Friend Property TextBox4() As System.Windows.Forms.TextBox
        Get
            Return txtAmount
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtAmount = value
        End Set
    End Property
    Friend Property TextBox8() As System.Windows.Forms.TextBox
        Get
            Return txtRemark
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtRemark = value
        End Set
    End Property
    Friend Property PictureBox2() As System.Windows.Forms.PictureBox
        Get
            Return picVoucher
        End Get
        Set(ByVal value As System.Windows.Forms.PictureBox)
            picVoucher = value
        End Set
    End Property
    Friend Property TextBox6() As System.Windows.Forms.TextBox
        Get
            Return txtFilePath
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtFilePath = value
        End Set
    End Property
    Friend Property CheckBox1() As System.Windows.Forms.CheckBox
        Get
            Return cbVoucherContinueAdd
        End Get
        Set(ByVal value As System.Windows.Forms.CheckBox)
            cbVoucherContinueAdd = value
        End Set
    End Property
    Friend Property ComboBox3() As System.Windows.Forms.ComboBox
        Get
            Return txtUnit
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtUnit = value
        End Set
    End Property
End Class
