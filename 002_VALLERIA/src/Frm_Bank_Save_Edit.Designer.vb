Partial Class Frm_Bank_Save_Edit
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Bank_Save_Edit))
        Me.Btn_Selected = New System.Windows.Forms.Button
        Me.Txt_Cur_Data_Num = New System.Windows.Forms.TextBox
        Me.Btn_Con_Save = New System.Windows.Forms.Button
        Me.Tp_Data = New System.Windows.Forms.TabPage
        Me.Lb_UpDate = New System.Windows.Forms.Label
        Me.Txt_DisPlay_HJPL04 = New System.Windows.Forms.TextBox
        Me.Txt_DisPlay_HJPL03 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Lb_Display_Class_Kind = New System.Windows.Forms.Label
        Me.LB_Display_CLASS_NAME = New System.Windows.Forms.Label
        Me.LB_Display_CLASS_CODE = New System.Windows.Forms.Label
        Me.TP_HJPL01 = New System.Windows.Forms.TabPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.TP_HJPL02 = New System.Windows.Forms.TabPage
        Me.Btn_Delete = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.TextBox26 = New System.Windows.Forms.TextBox
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.TextBox28 = New System.Windows.Forms.TextBox
        Me.TextBox29 = New System.Windows.Forms.TextBox
        Me.TextBox30 = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Cb_Seacrch_HJPL04 = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Cb_Search_HJPL03 = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Tc_DataUpdate = New System.Windows.Forms.TabControl
        Me.Tp_Base = New System.Windows.Forms.TabPage
        Me.Btn_Add_HJPL03 = New System.Windows.Forms.Button
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.Btn_Cencles = New System.Windows.Forms.Button
        Me.TextBox31 = New System.Windows.Forms.TextBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Btn_Reset = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Btn_In_Put = New System.Windows.Forms.Button
        Me.Btn_New = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Tp_Base.SuspendLayout()
        Me.TP_HJPL02.SuspendLayout()
        Me.Tp_Data.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tc_DataUpdate.SuspendLayout()
        Me.TP_HJPL01.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btn_Reset
        '
        Me.Btn_Reset.Location = New System.Drawing.Point(152, 371)
        Me.Btn_Reset.Name = "Btn_Reset"
        Me.Btn_Reset.Size = New System.Drawing.Size(64, 24)
        Me.Btn_Reset.TabIndex = 23
        Me.Btn_Reset.Text = "重置"
        Me.Btn_Reset.UseVisualStyleBackColor = True
        '
        'Txt_Cur_Data_Num
        '
        Me.Txt_Cur_Data_Num.Location = New System.Drawing.Point(1, 374)
        Me.Txt_Cur_Data_Num.Name = "Txt_Cur_Data_Num"
        Me.Txt_Cur_Data_Num.Size = New System.Drawing.Size(82, 21)
        Me.Txt_Cur_Data_Num.TabIndex = 24
        Me.Txt_Cur_Data_Num.Visible = False
        '
        'Btn_Cencles
        '
        Me.Btn_Cencles.Location = New System.Drawing.Point(225, 371)
        Me.Btn_Cencles.Name = "Btn_Cencles"
        Me.Btn_Cencles.Size = New System.Drawing.Size(64, 24)
        Me.Btn_Cencles.TabIndex = 24
        Me.Btn_Cencles.Text = "保存并继续"
        Me.Btn_Cencles.UseVisualStyleBackColor = True
        '
        'Tp_Base
        '
        Me.Tp_Base.Controls.Add(Me.Label1)
        Me.Tp_Base.Controls.Add(Me.TextBox1)
        Me.Tp_Base.Controls.Add(Me.Txt_DisPlay_HJPL03)
        Me.Tp_Base.Controls.Add(Me.TextBox2)
        Me.Tp_Base.Controls.Add(Me.Txt_DisPlay_HJPL04)
        Me.Tp_Base.Controls.Add(Me.Lb_Display_Class_Kind)
        Me.Tp_Base.Controls.Add(Me.LB_Display_CLASS_NAME)
        Me.Tp_Base.Controls.Add(Me.LB_Display_CLASS_CODE)
        Me.Tp_Base.Location = New System.Drawing.Point(4, 22)
        Me.Tp_Base.Name = "Tp_Base"
        Me.Tp_Base.Padding = New System.Windows.Forms.Padding(3)
        Me.Tp_Base.Size = New System.Drawing.Size(656, 329)
        Me.Tp_Base.TabIndex = 3
        Me.Tp_Base.Text = "系统信息"
        Me.Tp_Base.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(210, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 20)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "修改日期"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(272, 57)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(125, 21)
        Me.TextBox1.TabIndex = 23
        '
        'Txt_DisPlay_HJPL03
        '
        Me.Txt_DisPlay_HJPL03.Location = New System.Drawing.Point(81, 56)
        Me.Txt_DisPlay_HJPL03.Name = "Txt_DisPlay_HJPL03"
        Me.Txt_DisPlay_HJPL03.ReadOnly = True
        Me.Txt_DisPlay_HJPL03.Size = New System.Drawing.Size(121, 21)
        Me.Txt_DisPlay_HJPL03.TabIndex = 22
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(272, 28)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(125, 21)
        Me.TextBox2.TabIndex = 21
        '
        'Txt_DisPlay_HJPL04
        '
        Me.Txt_DisPlay_HJPL04.Location = New System.Drawing.Point(81, 27)
        Me.Txt_DisPlay_HJPL04.Name = "Txt_DisPlay_HJPL04"
        Me.Txt_DisPlay_HJPL04.ReadOnly = True
        Me.Txt_DisPlay_HJPL04.Size = New System.Drawing.Size(121, 21)
        Me.Txt_DisPlay_HJPL04.TabIndex = 20
        '
        'Lb_Display_Class_Kind
        '
        Me.Lb_Display_Class_Kind.Location = New System.Drawing.Point(26, 56)
        Me.Lb_Display_Class_Kind.Name = "Lb_Display_Class_Kind"
        Me.Lb_Display_Class_Kind.Size = New System.Drawing.Size(54, 20)
        Me.Lb_Display_Class_Kind.TabIndex = 26
        Me.Lb_Display_Class_Kind.Text = "修改人"
        Me.Lb_Display_Class_Kind.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LB_Display_CLASS_NAME
        '
        Me.LB_Display_CLASS_NAME.Location = New System.Drawing.Point(224, 28)
        Me.LB_Display_CLASS_NAME.Name = "LB_Display_CLASS_NAME"
        Me.LB_Display_CLASS_NAME.Size = New System.Drawing.Size(47, 20)
        Me.LB_Display_CLASS_NAME.TabIndex = 25
        Me.LB_Display_CLASS_NAME.Text = "创建日期"
        Me.LB_Display_CLASS_NAME.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LB_Display_CLASS_CODE
        '
        Me.LB_Display_CLASS_CODE.Location = New System.Drawing.Point(33, 27)
        Me.LB_Display_CLASS_CODE.Name = "LB_Display_CLASS_CODE"
        Me.LB_Display_CLASS_CODE.Size = New System.Drawing.Size(47, 20)
        Me.LB_Display_CLASS_CODE.TabIndex = 24
        Me.LB_Display_CLASS_CODE.Text = "创建人"
        Me.LB_Display_CLASS_CODE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TP_HJPL02
        '
        Me.TP_HJPL02.Controls.Add(Me.Label2)
        Me.TP_HJPL02.Controls.Add(Me.TextBox3)
        Me.TP_HJPL02.Controls.Add(Me.TextBox4)
        Me.TP_HJPL02.Controls.Add(Me.TextBox5)
        Me.TP_HJPL02.Controls.Add(Me.TextBox6)
        Me.TP_HJPL02.Controls.Add(Me.TextBox7)
        Me.TP_HJPL02.Controls.Add(Me.TextBox8)
        Me.TP_HJPL02.Controls.Add(Me.TextBox9)
        Me.TP_HJPL02.Controls.Add(Me.TextBox10)
        Me.TP_HJPL02.Controls.Add(Me.TextBox11)
        Me.TP_HJPL02.Controls.Add(Me.TextBox12)
        Me.TP_HJPL02.Controls.Add(Me.TextBox13)
        Me.TP_HJPL02.Controls.Add(Me.TextBox14)
        Me.TP_HJPL02.Controls.Add(Me.TextBox15)
        Me.TP_HJPL02.Controls.Add(Me.TextBox16)
        Me.TP_HJPL02.Controls.Add(Me.TextBox17)
        Me.TP_HJPL02.Controls.Add(Me.Label3)
        Me.TP_HJPL02.Controls.Add(Me.Label4)
        Me.TP_HJPL02.Controls.Add(Me.Label5)
        Me.TP_HJPL02.Controls.Add(Me.Label6)
        Me.TP_HJPL02.Controls.Add(Me.Label7)
        Me.TP_HJPL02.Controls.Add(Me.Label8)
        Me.TP_HJPL02.Controls.Add(Me.Label9)
        Me.TP_HJPL02.Controls.Add(Me.Label10)
        Me.TP_HJPL02.Controls.Add(Me.Label11)
        Me.TP_HJPL02.Controls.Add(Me.Label12)
        Me.TP_HJPL02.Controls.Add(Me.Label13)
        Me.TP_HJPL02.Controls.Add(Me.Label14)
        Me.TP_HJPL02.Controls.Add(Me.Label15)
        Me.TP_HJPL02.Controls.Add(Me.Label16)
        Me.TP_HJPL02.Controls.Add(Me.Label17)
        Me.TP_HJPL02.Location = New System.Drawing.Point(4, 22)
        Me.TP_HJPL02.Name = "TP_HJPL02"
        Me.TP_HJPL02.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_HJPL02.Size = New System.Drawing.Size(656, 329)
        Me.TP_HJPL02.TabIndex = 2
        Me.TP_HJPL02.Text = "收益"
        Me.TP_HJPL02.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(319, 116)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 20)
        Me.Label2.TabIndex = 144
        Me.Label2.Text = "到期税后本息"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(376, 116)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(100, 21)
        Me.TextBox3.TabIndex = 143
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(158, 141)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(100, 21)
        Me.TextBox4.TabIndex = 141
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(158, 117)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(100, 21)
        Me.TextBox5.TabIndex = 139
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(376, 164)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(100, 21)
        Me.TextBox6.TabIndex = 137
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(376, 140)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(100, 21)
        Me.TextBox7.TabIndex = 135
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(158, 189)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(100, 21)
        Me.TextBox8.TabIndex = 133
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(158, 165)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(100, 21)
        Me.TextBox9.TabIndex = 131
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(158, 93)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.Size = New System.Drawing.Size(100, 21)
        Me.TextBox10.TabIndex = 128
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(376, 91)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.ReadOnly = True
        Me.TextBox11.Size = New System.Drawing.Size(100, 21)
        Me.TextBox11.TabIndex = 126
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(376, 67)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.ReadOnly = True
        Me.TextBox12.Size = New System.Drawing.Size(100, 21)
        Me.TextBox12.TabIndex = 124
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(376, 43)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.ReadOnly = True
        Me.TextBox13.Size = New System.Drawing.Size(100, 21)
        Me.TextBox13.TabIndex = 122
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(376, 19)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.ReadOnly = True
        Me.TextBox14.Size = New System.Drawing.Size(100, 21)
        Me.TextBox14.TabIndex = 120
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(158, 68)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.ReadOnly = True
        Me.TextBox15.Size = New System.Drawing.Size(100, 21)
        Me.TextBox15.TabIndex = 118
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(158, 44)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.ReadOnly = True
        Me.TextBox16.Size = New System.Drawing.Size(100, 21)
        Me.TextBox16.TabIndex = 116
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(158, 20)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.ReadOnly = True
        Me.TextBox17.Size = New System.Drawing.Size(100, 21)
        Me.TextBox17.TabIndex = 114
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(78, 141)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 20)
        Me.Label3.TabIndex = 142
        Me.Label3.Text = "税后本息"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(100, 117)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 20)
        Me.Label4.TabIndex = 140
        Me.Label4.Text = "税后利息"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(298, 164)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 20)
        Me.Label5.TabIndex = 138
        Me.Label5.Text = "本金收益率"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(300, 140)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 20)
        Me.Label6.TabIndex = 136
        Me.Label6.Text = "本息收益率"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(80, 189)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 20)
        Me.Label7.TabIndex = 134
        Me.Label7.Text = "本金收益率"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(80, 165)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 20)
        Me.Label8.TabIndex = 132
        Me.Label8.Text = "本息收益率"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(55, 236)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(473, 48)
        Me.Label9.TabIndex = 130
        Me.Label9.Text = ""
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(57, 93)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 20)
        Me.Label10.TabIndex = 129
        Me.Label10.Text = "利息税"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(285, 91)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(90, 20)
        Me.Label11.TabIndex = 127
        Me.Label11.Text = "到期税后利息"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(273, 67)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(102, 20)
        Me.Label12.TabIndex = 125
        Me.Label12.Text = "到期利息税"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(317, 43)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 20)
        Me.Label13.TabIndex = 123
        Me.Label13.Text = "到期利息"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(317, 19)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(58, 20)
        Me.Label14.TabIndex = 121
        Me.Label14.Text = "到期本息"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(36, 68)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(121, 20)
        Me.Label15.TabIndex = 119
        Me.Label15.Text = "利息税率"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(99, 44)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 20)
        Me.Label16.TabIndex = 117
        Me.Label16.Text = "当前利息"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(99, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(58, 20)
        Me.Label17.TabIndex = 115
        Me.Label17.Text = "当前本息"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Tp_Data
        '
        Me.Tp_Data.Controls.Add(Me.Button1)
        Me.Tp_Data.Controls.Add(Me.Lb_UpDate)
        Me.Tp_Data.Controls.Add(Me.Label18)
        Me.Tp_Data.Controls.Add(Me.Label19)
        Me.Tp_Data.Controls.Add(Me.PictureBox2)
        Me.Tp_Data.Controls.Add(Me.NumericUpDown1)
        Me.Tp_Data.Controls.Add(Me.NumericUpDown2)
        Me.Tp_Data.Controls.Add(Me.DateTimePicker1)
        Me.Tp_Data.Controls.Add(Me.DateTimePicker2)
        Me.Tp_Data.Controls.Add(Me.Label20)
        Me.Tp_Data.Controls.Add(Me.Label21)
        Me.Tp_Data.Controls.Add(Me.Label22)
        Me.Tp_Data.Controls.Add(Me.TextBox18)
        Me.Tp_Data.Controls.Add(Me.TextBox19)
        Me.Tp_Data.Controls.Add(Me.TextBox20)
        Me.Tp_Data.Controls.Add(Me.TextBox21)
        Me.Tp_Data.Controls.Add(Me.TextBox22)
        Me.Tp_Data.Controls.Add(Me.TextBox23)
        Me.Tp_Data.Controls.Add(Me.TextBox24)
        Me.Tp_Data.Controls.Add(Me.TextBox25)
        Me.Tp_Data.Controls.Add(Me.TextBox26)
        Me.Tp_Data.Controls.Add(Me.TextBox27)
        Me.Tp_Data.Controls.Add(Me.TextBox28)
        Me.Tp_Data.Controls.Add(Me.TextBox29)
        Me.Tp_Data.Controls.Add(Me.TextBox30)
        Me.Tp_Data.Controls.Add(Me.Label23)
        Me.Tp_Data.Controls.Add(Me.Label24)
        Me.Tp_Data.Controls.Add(Me.Label25)
        Me.Tp_Data.Controls.Add(Me.PictureBox3)
        Me.Tp_Data.Controls.Add(Me.ComboBox1)
        Me.Tp_Data.Controls.Add(Me.Label26)
        Me.Tp_Data.Controls.Add(Me.LinkLabel1)
        Me.Tp_Data.Controls.Add(Me.Cb_Seacrch_HJPL04)
        Me.Tp_Data.Controls.Add(Me.Label27)
        Me.Tp_Data.Controls.Add(Me.Cb_Search_HJPL03)
        Me.Tp_Data.Controls.Add(Me.Label28)
        Me.Tp_Data.Controls.Add(Me.Label29)
        Me.Tp_Data.Controls.Add(Me.Label30)
        Me.Tp_Data.Controls.Add(Me.Label31)
        Me.Tp_Data.Controls.Add(Me.Label32)
        Me.Tp_Data.Controls.Add(Me.Label33)
        Me.Tp_Data.Controls.Add(Me.Label34)
        Me.Tp_Data.Controls.Add(Me.Label35)
        Me.Tp_Data.Controls.Add(Me.Label36)
        Me.Tp_Data.Controls.Add(Me.Label37)
        Me.Tp_Data.Controls.Add(Me.CheckBox1)
        Me.Tp_Data.Controls.Add(Me.ComboBox2)
        Me.Tp_Data.Controls.Add(Me.Label38)
        Me.Tp_Data.Controls.Add(Me.Label39)
        Me.Tp_Data.Controls.Add(Me.ComboBox3)
        Me.Tp_Data.Controls.Add(Me.Label40)
        Me.Tp_Data.Controls.Add(Me.Label41)
        Me.Tp_Data.Controls.Add(Me.Label42)
        Me.Tp_Data.Controls.Add(Me.Label43)
        Me.Tp_Data.Controls.Add(Me.Label44)
        Me.Tp_Data.Controls.Add(Me.DateTimePicker3)
        Me.Tp_Data.Controls.Add(Me.ComboBox4)
        Me.Tp_Data.Controls.Add(Me.Label45)
        Me.Tp_Data.Controls.Add(Me.CheckBox2)
        Me.Tp_Data.Controls.Add(Me.Label46)
        Me.Tp_Data.Controls.Add(Me.Label47)
        Me.Tp_Data.Controls.Add(Me.Label48)
        Me.Tp_Data.Location = New System.Drawing.Point(4, 22)
        Me.Tp_Data.Name = "Tp_Data"
        Me.Tp_Data.Padding = New System.Windows.Forms.Padding(3)
        Me.Tp_Data.Size = New System.Drawing.Size(656, 329)
        Me.Tp_Data.TabIndex = 0
        Me.Tp_Data.Tag = ""
        Me.Tp_Data.Text = "存款信息"
        Me.Tp_Data.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.AppIcon_20
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(306, 87)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(54, 24)
        Me.Button1.TabIndex = 29
        Me.Button1.Text = "添加"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Lb_UpDate
        '
        Me.Lb_UpDate.AutoSize = True
        Me.Lb_UpDate.Location = New System.Drawing.Point(419, 67)
        Me.Lb_UpDate.Name = "Lb_UpDate"
        Me.Lb_UpDate.Size = New System.Drawing.Size(0, 12)
        Me.Lb_UpDate.TabIndex = 198
        Me.Lb_UpDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(574, 219)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(19, 20)
        Me.Label18.TabIndex = 197
        Me.Label18.Text = "日"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(458, 219)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(19, 20)
        Me.Label19.TabIndex = 196
        Me.Label19.Text = "日"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.AppIcon_39
        Me.PictureBox2.Location = New System.Drawing.Point(505, 244)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(17, 18)
        Me.PictureBox2.TabIndex = 195
        Me.PictureBox2.TabStop = False
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(538, 219)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {28, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(34, 21)
        Me.NumericUpDown1.TabIndex = 19
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(422, 219)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {28, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(34, 21)
        Me.NumericUpDown2.TabIndex = 18
        Me.NumericUpDown2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "yyyy-MM-dd"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(422, 195)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(90, 21)
        Me.DateTimePicker1.TabIndex = 17
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "yyyy-MM-dd"
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(422, 171)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(90, 21)
        Me.DateTimePicker2.TabIndex = 16
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(344, 218)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(77, 20)
        Me.Label20.TabIndex = 194
        Me.Label20.Text = "账单日"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(494, 219)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 20)
        Me.Label21.TabIndex = 193
        Me.Label21.Text = "还款日"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(333, 242)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(88, 20)
        Me.Label22.TabIndex = 192
        Me.Label22.Text = "信用额度"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(422, 242)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(82, 21)
        Me.TextBox18.TabIndex = 20
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(422, 265)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.ReadOnly = True
        Me.TextBox19.Size = New System.Drawing.Size(82, 21)
        Me.TextBox19.TabIndex = 21
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(91, 160)
        Me.TextBox20.Multiline = True
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.ReadOnly = True
        Me.TextBox20.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox20.Size = New System.Drawing.Size(207, 41)
        Me.TextBox20.TabIndex = 7
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(91, 135)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.ReadOnly = True
        Me.TextBox21.Size = New System.Drawing.Size(133, 21)
        Me.TextBox21.TabIndex = 6
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(91, 111)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.ReadOnly = True
        Me.TextBox22.Size = New System.Drawing.Size(133, 21)
        Me.TextBox22.TabIndex = 5
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(91, 87)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.ReadOnly = True
        Me.TextBox23.Size = New System.Drawing.Size(133, 21)
        Me.TextBox23.TabIndex = 4
        '
        'TextBox24
        '
        Me.TextBox24.AcceptsReturn = True
        Me.TextBox24.Location = New System.Drawing.Point(422, 220)
        Me.TextBox24.Multiline = True
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.ReadOnly = True
        Me.TextBox24.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox24.Size = New System.Drawing.Size(179, 65)
        Me.TextBox24.TabIndex = 18
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(422, 17)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.ReadOnly = True
        Me.TextBox25.Size = New System.Drawing.Size(144, 21)
        Me.TextBox25.TabIndex = 12
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(91, 276)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.ReadOnly = True
        Me.TextBox26.Size = New System.Drawing.Size(82, 21)
        Me.TextBox26.TabIndex = 11
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(422, 41)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(80, 21)
        Me.TextBox27.TabIndex = 13
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(422, 85)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(80, 21)
        Me.TextBox28.TabIndex = 14
        '
        'TextBox29
        '
        Me.TextBox29.AcceptsReturn = True
        Me.TextBox29.Location = New System.Drawing.Point(422, 110)
        Me.TextBox29.Multiline = True
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox29.Size = New System.Drawing.Size(156, 33)
        Me.TextBox29.TabIndex = 15
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(91, 40)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.ReadOnly = True
        Me.TextBox30.Size = New System.Drawing.Size(207, 21)
        Me.TextBox30.TabIndex = 2
        '
        'Label23
        '
        Me.Label23.ForeColor = System.Drawing.Color.Red
        Me.Label23.Location = New System.Drawing.Point(276, 268)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(145, 17)
        Me.Label23.TabIndex = 191
        Me.Label23.Text = "可用余额"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(361, 172)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(60, 20)
        Me.Label24.TabIndex = 190
        Me.Label24.Text = "启用日期"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(335, 195)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(86, 20)
        Me.Label25.TabIndex = 187
        Me.Label25.Text = "有效期至"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.AppIcon_39
        Me.PictureBox3.Location = New System.Drawing.Point(504, 43)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(17, 18)
        Me.PictureBox3.TabIndex = 186
        Me.PictureBox3.TabStop = False
        '
        'ComboBox1
        '
        Me.ComboBox1.DisplayMember = ""
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(422, 194)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox1.TabIndex = 17
        Me.ComboBox1.ValueMember = ""
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(343, 194)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(78, 20)
        Me.Label26.TabIndex = 99
        Me.Label26.Text = "转存期"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.LinkVisited = True
        Me.LinkLabel1.Location = New System.Drawing.Point(524, 174)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(53, 12)
        Me.LinkLabel1.TabIndex = 97
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "余额"
        '
        'Cb_Seacrch_HJPL04
        '
        Me.Cb_Seacrch_HJPL04.DisplayMember = "DEPT_NAME"
        Me.Cb_Seacrch_HJPL04.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cb_Seacrch_HJPL04.FormattingEnabled = True
        Me.Cb_Seacrch_HJPL04.Location = New System.Drawing.Point(381, 148)
        Me.Cb_Seacrch_HJPL04.Name = "Cb_Seacrch_HJPL04"
        Me.Cb_Seacrch_HJPL04.Size = New System.Drawing.Size(245, 20)
        Me.Cb_Seacrch_HJPL04.TabIndex = 95
        Me.Cb_Seacrch_HJPL04.ValueMember = "DEPT_CODE"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(322, 147)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(58, 20)
        Me.Label27.TabIndex = 96
        Me.Label27.Text = "活期账户"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Cb_Search_HJPL03
        '
        Me.Cb_Search_HJPL03.DisplayMember = "CLASS_CODE"
        Me.Cb_Search_HJPL03.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cb_Search_HJPL03.FormattingEnabled = True
        Me.Cb_Search_HJPL03.Location = New System.Drawing.Point(91, 251)
        Me.Cb_Search_HJPL03.Name = "Cb_Search_HJPL03"
        Me.Cb_Search_HJPL03.Size = New System.Drawing.Size(102, 20)
        Me.Cb_Search_HJPL03.TabIndex = 10
        Me.Cb_Search_HJPL03.ValueMember = "CLASS_ID"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(22, 160)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(68, 20)
        Me.Label28.TabIndex = 94
        Me.Label28.Text = "银行地址"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(22, 135)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(68, 20)
        Me.Label29.TabIndex = 92
        Me.Label29.Text = "开户银行"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(22, 111)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(68, 20)
        Me.Label30.TabIndex = 90
        Me.Label30.Text = "户名"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(22, 87)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(68, 20)
        Me.Label31.TabIndex = 88
        Me.Label31.Text = "卡类型"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(341, 221)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(80, 20)
        Me.Label32.TabIndex = 86
        Me.Label32.Text = "转存说明"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(353, 17)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(68, 20)
        Me.Label33.TabIndex = 68
        Me.Label33.Text = "倒计时"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(32, 276)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(58, 20)
        Me.Label34.TabIndex = 66
        Me.Label34.Text = "到期日"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Red
        Me.Label35.Location = New System.Drawing.Point(197, 250)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(12, 20)
        Me.Label35.TabIndex = 64
        Me.Label35.Text = "*"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Red
        Me.Label36.Location = New System.Drawing.Point(507, 85)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(12, 20)
        Me.Label36.TabIndex = 63
        Me.Label36.Text = "*"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Red
        Me.Label37.Location = New System.Drawing.Point(523, 42)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(12, 20)
        Me.Label37.TabIndex = 62
        Me.Label37.Text = "*"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(422, 173)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox1.TabIndex = 16
        Me.CheckBox1.Text = "自动转存"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'ComboBox2
        '
        Me.ComboBox2.DisplayMember = ""
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(91, 227)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox2.TabIndex = 9
        Me.ComboBox2.ValueMember = ""
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(32, 227)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(59, 20)
        Me.Label38.TabIndex = 60
        Me.Label38.Text = "存款类型"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Red
        Me.Label39.Location = New System.Drawing.Point(197, 227)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(12, 20)
        Me.Label39.TabIndex = 59
        Me.Label39.Text = "*"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox3
        '
        Me.ComboBox3.DisplayMember = ""
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Enabled = False
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(91, 204)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox3.TabIndex = 8
        Me.ComboBox3.ValueMember = ""
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(59, 204)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(32, 20)
        Me.Label40.TabIndex = 57
        Me.Label40.Text = "币种"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(363, 41)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(58, 20)
        Me.Label41.TabIndex = 50
        Me.Label41.Text = "本金"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(365, 85)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(56, 20)
        Me.Label42.TabIndex = 48
        Me.Label42.Text = "年利率"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(32, 251)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(58, 20)
        Me.Label43.TabIndex = 46
        Me.Label43.Text = "存期"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(18, 18)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(70, 20)
        Me.Label44.TabIndex = 42
        Me.Label44.Text = "存入日期"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.CustomFormat = "yyyy-MM-dd"
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker3.Location = New System.Drawing.Point(91, 17)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.Size = New System.Drawing.Size(90, 21)
        Me.DateTimePicker3.TabIndex = 1
        '
        'ComboBox4
        '
        Me.ComboBox4.DisplayMember = ""
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(91, 63)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(269, 20)
        Me.ComboBox4.TabIndex = 3
        Me.ComboBox4.ValueMember = ""
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(16, 63)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(75, 20)
        Me.Label45.TabIndex = 40
        Me.Label45.Text = "银行卡号"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(345, 297)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(192, 16)
        Me.CheckBox2.TabIndex = 19
        Me.CheckBox2.Text = "停用"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(374, 111)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(47, 20)
        Me.Label46.TabIndex = 20
        Me.Label46.Text = "备注"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Red
        Me.Label47.Location = New System.Drawing.Point(365, 62)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(12, 20)
        Me.Label47.TabIndex = 15
        Me.Label47.Text = "*"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(43, 40)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(47, 20)
        Me.Label48.TabIndex = 7
        Me.Label48.Text = "账号"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Tc_DataUpdate
        '
        Me.Tc_DataUpdate.Controls.Add(Me.Tp_Data)
        Me.Tc_DataUpdate.Controls.Add(Me.TP_HJPL01)
        Me.Tc_DataUpdate.Controls.Add(Me.TP_HJPL02)
        Me.Tc_DataUpdate.Controls.Add(Me.Tp_Base)
        Me.Tc_DataUpdate.Location = New System.Drawing.Point(6, 7)
        Me.Tc_DataUpdate.Name = "Tc_DataUpdate"
        Me.Tc_DataUpdate.SelectedIndex = 0
        Me.Tc_DataUpdate.Size = New System.Drawing.Size(664, 355)
        Me.Tc_DataUpdate.TabIndex = 0
        '
        'TP_HJPL01
        '
        Me.TP_HJPL01.Controls.Add(Me.Btn_In_Put)
        Me.TP_HJPL01.Controls.Add(Me.CheckBox3)
        Me.TP_HJPL01.Controls.Add(Me.Btn_New)
        Me.TP_HJPL01.Controls.Add(Me.TextBox31)
        Me.TP_HJPL01.Controls.Add(Me.PictureBox1)
        Me.TP_HJPL01.Location = New System.Drawing.Point(4, 22)
        Me.TP_HJPL01.Name = "TP_HJPL01"
        Me.TP_HJPL01.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_HJPL01.Size = New System.Drawing.Size(656, 329)
        Me.TP_HJPL01.TabIndex = 4
        Me.TP_HJPL01.Text = "凭证"
        Me.TP_HJPL01.UseVisualStyleBackColor = True
        '
        'Btn_In_Put
        '
        Me.Btn_In_Put.AccessibleDescription = ""
        Me.Btn_In_Put.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_In_Put.Location = New System.Drawing.Point(559, 286)
        Me.Btn_In_Put.Name = "Btn_In_Put"
        Me.Btn_In_Put.Size = New System.Drawing.Size(72, 24)
        Me.Btn_In_Put.TabIndex = 5
        Me.Btn_In_Put.Text = "删除"
        Me.Btn_In_Put.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(559, 290)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox3.TabIndex = 4
        Me.CheckBox3.Text = "保留凭证"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'Btn_New
        '
        Me.Btn_New.AccessibleDescription = ""
        Me.Btn_New.Image = My.Resources.AppIcon_11
        Me.Btn_New.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_New.Location = New System.Drawing.Point(478, 286)
        Me.Btn_New.Name = "Btn_New"
        Me.Btn_New.Size = New System.Drawing.Size(75, 24)
        Me.Btn_New.TabIndex = 3
        Me.Btn_New.Text = "选择"
        Me.Btn_New.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_New.UseVisualStyleBackColor = True
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(16, 288)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.ReadOnly = True
        Me.TextBox31.Size = New System.Drawing.Size(456, 21)
        Me.TextBox31.TabIndex = 2
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(16, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(615, 256)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'Btn_Selected
        '
        Me.Btn_Selected.Image = My.Resources.AppIcon_67
        Me.Btn_Selected.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Selected.Location = New System.Drawing.Point(297, 371)
        Me.Btn_Selected.Name = "Btn_Selected"
        Me.Btn_Selected.Size = New System.Drawing.Size(78, 24)
        Me.Btn_Selected.TabIndex = 25
        Me.Btn_Selected.Text = "保存并关闭"
        Me.Btn_Selected.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Selected.UseVisualStyleBackColor = True
        '
        'Btn_Add_HJPL03
        '
        Me.Btn_Add_HJPL03.Image = My.Resources.AppIcon_87
        Me.Btn_Add_HJPL03.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Add_HJPL03.Location = New System.Drawing.Point(561, 371)
        Me.Btn_Add_HJPL03.Name = "Btn_Add_HJPL03"
        Me.Btn_Add_HJPL03.Size = New System.Drawing.Size(80, 24)
        Me.Btn_Add_HJPL03.TabIndex = 28
        Me.Btn_Add_HJPL03.Text = "关闭"
        Me.Btn_Add_HJPL03.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Add_HJPL03.UseVisualStyleBackColor = True
        '
        'Btn_Delete
        '
        Me.Btn_Delete.Image = My.Resources.AppIcon_08
        Me.Btn_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Delete.Location = New System.Drawing.Point(474, 371)
        Me.Btn_Delete.Name = "Btn_Delete"
        Me.Btn_Delete.Size = New System.Drawing.Size(77, 24)
        Me.Btn_Delete.TabIndex = 27
        Me.Btn_Delete.Text = "外币折算"
        Me.Btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Delete.UseVisualStyleBackColor = True
        '
        'Btn_Con_Save
        '
        Me.Btn_Con_Save.Image = My.Resources.AppIcon_16
        Me.Btn_Con_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Con_Save.Location = New System.Drawing.Point(385, 371)
        Me.Btn_Con_Save.Name = "Btn_Con_Save"
        Me.Btn_Con_Save.Size = New System.Drawing.Size(78, 24)
        Me.Btn_Con_Save.TabIndex = 26
        Me.Btn_Con_Save.Text = "活期转存"
        Me.Btn_Con_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Con_Save.UseVisualStyleBackColor = True
        '
        'Frm_Bank_Save_Edit
        '
        Me.AcceptButton = Me.Btn_Selected
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(676, 403)
        Me.Controls.Add(Me.Btn_Cencles)
        Me.Controls.Add(Me.Btn_Add_HJPL03)
        Me.Controls.Add(Me.Btn_Delete)
        Me.Controls.Add(Me.Btn_Con_Save)
        Me.Controls.Add(Me.Btn_Selected)
        Me.Controls.Add(Me.Txt_Cur_Data_Num)
        Me.Controls.Add(Me.Btn_Reset)
        Me.Controls.Add(Me.Tc_DataUpdate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Bank_Save_Edit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "银行存款"
        Me.Tp_Base.ResumeLayout(False)
        Me.Tp_Base.PerformLayout()
        Me.TP_HJPL02.ResumeLayout(False)
        Me.TP_HJPL02.PerformLayout()
        Me.Tp_Data.ResumeLayout(False)
        Me.Tp_Data.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tc_DataUpdate.ResumeLayout(False)
        Me.TP_HJPL01.ResumeLayout(False)
        Me.TP_HJPL01.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    ' The layout's names of the controls declared in Frm_Bank_Save_Edit.vb.
    Private Property Txt_Cur_Data_Num As System.Windows.Forms.TextBox
        Get
            Return txtPmtAmt
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtPmtAmt = value
        End Set
    End Property
    Private Property Btn_Reset As System.Windows.Forms.Button
        Get
            Return CmdReset
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdReset = value
        End Set
    End Property
    Private Property Btn_Cencles As System.Windows.Forms.Button
        Get
            Return CmdSaveContinue
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdSaveContinue = value
        End Set
    End Property
    Private Property Btn_Selected As System.Windows.Forms.Button
        Get
            Return CmdSaveClose
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdSaveClose = value
        End Set
    End Property
    Private Property Btn_Con_Save As System.Windows.Forms.Button
        Get
            Return CmdTranferLiveSave
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdTranferLiveSave = value
        End Set
    End Property
    Private Property Btn_Delete As System.Windows.Forms.Button
        Get
            Return cmdForeignCurrencyToRMB
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            cmdForeignCurrencyToRMB = value
        End Set
    End Property
    Private Property Btn_Add_HJPL03 As System.Windows.Forms.Button
        Get
            Return CmdClose
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdClose = value
        End Set
    End Property
    Private Property Tc_DataUpdate As System.Windows.Forms.TabControl
        Get
            Return TabMain
        End Get
        Set(ByVal value As System.Windows.Forms.TabControl)
            TabMain = value
        End Set
    End Property
    Private Property Tp_Data As System.Windows.Forms.TabPage
        Get
            Return TabPageEdit
        End Get
        Set(ByVal value As System.Windows.Forms.TabPage)
            TabPageEdit = value
        End Set
    End Property
    Private Property TP_HJPL02 As System.Windows.Forms.TabPage
        Get
            Return TabPageFinance
        End Get
        Set(ByVal value As System.Windows.Forms.TabPage)
            TabPageFinance = value
        End Set
    End Property
    Private Property Tp_Base As System.Windows.Forms.TabPage
        Get
            Return TabPageSystem
        End Get
        Set(ByVal value As System.Windows.Forms.TabPage)
            TabPageSystem = value
        End Set
    End Property
    Private Property TP_HJPL01 As System.Windows.Forms.TabPage
        Get
            Return TabPageVouchers
        End Get
        Set(ByVal value As System.Windows.Forms.TabPage)
            TabPageVouchers = value
        End Set
    End Property
    Private Property Txt_DisPlay_HJPL04 As System.Windows.Forms.TextBox
        Get
            Return txtCreator
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCreator = value
        End Set
    End Property
    Private Property TextBox2 As System.Windows.Forms.TextBox
        Get
            Return txtCreateDate
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCreateDate = value
        End Set
    End Property
    Private Property Txt_DisPlay_HJPL03 As System.Windows.Forms.TextBox
        Get
            Return txtModifier
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtModifier = value
        End Set
    End Property
    Private Property TextBox1 As System.Windows.Forms.TextBox
        Get
            Return txtModifyDate
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtModifyDate = value
        End Set
    End Property
    Private Property LB_Display_CLASS_CODE As System.Windows.Forms.Label
        Get
            Return LabelCreator
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelCreator = value
        End Set
    End Property
    Private Property LB_Display_CLASS_NAME As System.Windows.Forms.Label
        Get
            Return LabelCreateDate
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelCreateDate = value
        End Set
    End Property
    Private Property Lb_Display_Class_Kind As System.Windows.Forms.Label
        Get
            Return LabelModifier
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelModifier = value
        End Set
    End Property
    Private Property Label1 As System.Windows.Forms.Label
        Get
            Return LabelModifyDate
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelModifyDate = value
        End Set
    End Property
    Private Property PictureBox1 As System.Windows.Forms.PictureBox
        Get
            Return picVoucher
        End Get
        Set(ByVal value As System.Windows.Forms.PictureBox)
            picVoucher = value
        End Set
    End Property
    Private Property TextBox31 As System.Windows.Forms.TextBox
        Get
            Return txtFilePath
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtFilePath = value
        End Set
    End Property
    Private Property CheckBox3 As System.Windows.Forms.CheckBox
        Get
            Return cbVoucherContinueAdd
        End Get
        Set(ByVal value As System.Windows.Forms.CheckBox)
            cbVoucherContinueAdd = value
        End Set
    End Property
    Private Property Btn_In_Put As System.Windows.Forms.Button
        Get
            Return cmdDelete
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            cmdDelete = value
        End Set
    End Property
    Private Property Btn_New As System.Windows.Forms.Button
        Get
            Return CmdFilePathSelected
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdFilePathSelected = value
        End Set
    End Property
    Private Property OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
        Get
            Return ofdVoucher
        End Get
        Set(ByVal value As System.Windows.Forms.OpenFileDialog)
            ofdVoucher = value
        End Set
    End Property
    Private Property TextBox17 As System.Windows.Forms.TextBox
        Get
            Return txtCurrentFV
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCurrentFV = value
        End Set
    End Property
    Private Property TextBox16 As System.Windows.Forms.TextBox
        Get
            Return txtCurrentInterest
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCurrentInterest = value
        End Set
    End Property
    Private Property TextBox15 As System.Windows.Forms.TextBox
        Get
            Return txtTaxRate
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtTaxRate = value
        End Set
    End Property
    Private Property TextBox10 As System.Windows.Forms.TextBox
        Get
            Return txtInterestTax
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtInterestTax = value
        End Set
    End Property
    Private Property TextBox5 As System.Windows.Forms.TextBox
        Get
            Return txtCurrRealInterest
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCurrRealInterest = value
        End Set
    End Property
    Private Property TextBox4 As System.Windows.Forms.TextBox
        Get
            Return txtCurrRealFV
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCurrRealFV = value
        End Set
    End Property
    Private Property TextBox9 As System.Windows.Forms.TextBox
        Get
            Return txtCurrProfitRateInFV
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCurrProfitRateInFV = value
        End Set
    End Property
    Private Property TextBox8 As System.Windows.Forms.TextBox
        Get
            Return txtCurrProfitRateInPrincipal
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCurrProfitRateInPrincipal = value
        End Set
    End Property
    Private Property TextBox14 As System.Windows.Forms.TextBox
        Get
            Return txtTotalFV
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtTotalFV = value
        End Set
    End Property
    Private Property TextBox13 As System.Windows.Forms.TextBox
        Get
            Return txtTotalInterest
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtTotalInterest = value
        End Set
    End Property
    Private Property TextBox12 As System.Windows.Forms.TextBox
        Get
            Return txtInterestTax1
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtInterestTax1 = value
        End Set
    End Property
    Private Property TextBox11 As System.Windows.Forms.TextBox
        Get
            Return txtCurrRealInterest1
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCurrRealInterest1 = value
        End Set
    End Property
    Private Property TextBox3 As System.Windows.Forms.TextBox
        Get
            Return txtCurrRealFV1
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCurrRealFV1 = value
        End Set
    End Property
    Private Property TextBox7 As System.Windows.Forms.TextBox
        Get
            Return txtTotalProfitRateInFV
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtTotalProfitRateInFV = value
        End Set
    End Property
    Private Property TextBox6 As System.Windows.Forms.TextBox
        Get
            Return txtTotalProfitRateInPrincipal
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtTotalProfitRateInPrincipal = value
        End Set
    End Property
    Private Property DateTimePicker3 As System.Windows.Forms.DateTimePicker
        Get
            Return dtpValidDate
        End Get
        Set(ByVal value As System.Windows.Forms.DateTimePicker)
            dtpValidDate = value
        End Set
    End Property
    Private Property TextBox30 As System.Windows.Forms.TextBox
        Get
            Return txtAccountNo
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtAccountNo = value
        End Set
    End Property
    Private Property ComboBox4 As System.Windows.Forms.ComboBox
        Get
            Return txtCardNo
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtCardNo = value
        End Set
    End Property
    Private Property Button1 As System.Windows.Forms.Button
        Get
            Return CmdCardAdd
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdCardAdd = value
        End Set
    End Property
    Private Property TextBox23 As System.Windows.Forms.TextBox
        Get
            Return txtCardType
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCardType = value
        End Set
    End Property
    Private Property TextBox22 As System.Windows.Forms.TextBox
        Get
            Return txtPerson
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtPerson = value
        End Set
    End Property
    Private Property TextBox21 As System.Windows.Forms.TextBox
        Get
            Return txtBankName
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtBankName = value
        End Set
    End Property
    Private Property TextBox20 As System.Windows.Forms.TextBox
        Get
            Return txtBankAddress
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtBankAddress = value
        End Set
    End Property
    Private Property ComboBox3 As System.Windows.Forms.ComboBox
        Get
            Return txtCoinType
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtCoinType = value
        End Set
    End Property
    Private Property ComboBox2 As System.Windows.Forms.ComboBox
        Get
            Return txtSaveType
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtSaveType = value
        End Set
    End Property
    Private Property Cb_Search_HJPL03 As System.Windows.Forms.ComboBox
        Get
            Return txtSavePeriod
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtSavePeriod = value
        End Set
    End Property
    Private Property TextBox26 As System.Windows.Forms.TextBox
        Get
            Return txtEndDate
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtEndDate = value
        End Set
    End Property
    Private Property TextBox25 As System.Windows.Forms.TextBox
        Get
            Return txtCountDown
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCountDown = value
        End Set
    End Property
    Private Property TextBox27 As System.Windows.Forms.TextBox
        Get
            Return txtPrincipalAmt
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtPrincipalAmt = value
        End Set
    End Property
    Private Property PictureBox3 As System.Windows.Forms.PictureBox
        Get
            Return btnNumber
        End Get
        Set(ByVal value As System.Windows.Forms.PictureBox)
            btnNumber = value
        End Set
    End Property
    Private Property Lb_UpDate As System.Windows.Forms.Label
        Get
            Return LabelBigNum
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelBigNum = value
        End Set
    End Property
    Private Property TextBox28 As System.Windows.Forms.TextBox
        Get
            Return txtYearRate
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtYearRate = value
        End Set
    End Property
    Private Property TextBox29 As System.Windows.Forms.TextBox
        Get
            Return txtRemark
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtRemark = value
        End Set
    End Property
    Private Property Label46 As System.Windows.Forms.Label
        Get
            Return LabelRemark
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelRemark = value
        End Set
    End Property
    Private Property Label41 As System.Windows.Forms.Label
        Get
            Return lblPrincipal
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            lblPrincipal = value
        End Set
    End Property
    Private Property Cb_Seacrch_HJPL04 As System.Windows.Forms.ComboBox
        Get
            Return txtAccountNo_1
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtAccountNo_1 = value
        End Set
    End Property
    Private Property Label27 As System.Windows.Forms.Label
        Get
            Return LabelAccount
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelAccount = value
        End Set
    End Property
    Private Property CheckBox1 As System.Windows.Forms.CheckBox
        Get
            Return cbIsAutoTransferSave
        End Get
        Set(ByVal value As System.Windows.Forms.CheckBox)
            cbIsAutoTransferSave = value
        End Set
    End Property
    Private Property LinkLabel1 As System.Windows.Forms.LinkLabel
        Get
            Return LinkLabel_Amt
        End Get
        Set(ByVal value As System.Windows.Forms.LinkLabel)
            LinkLabel_Amt = value
        End Set
    End Property
    Private Property ComboBox1 As System.Windows.Forms.ComboBox
        Get
            Return txtAutoTransferSavePeriod
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtAutoTransferSavePeriod = value
        End Set
    End Property
    Private Property Label26 As System.Windows.Forms.Label
        Get
            Return lblAutoTransferSave
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            lblAutoTransferSave = value
        End Set
    End Property
    Private Property TextBox24 As System.Windows.Forms.TextBox
        Get
            Return txtTransferSaveIlluminate
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtTransferSaveIlluminate = value
        End Set
    End Property
    Private Property Label32 As System.Windows.Forms.Label
        Get
            Return LabelTransferSaveIlluminate
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelTransferSaveIlluminate = value
        End Set
    End Property
    Private Property DateTimePicker2 As System.Windows.Forms.DateTimePicker
        Get
            Return dtpStartDate
        End Get
        Set(ByVal value As System.Windows.Forms.DateTimePicker)
            dtpStartDate = value
        End Set
    End Property
    Private Property DateTimePicker1 As System.Windows.Forms.DateTimePicker
        Get
            Return dtpExpireDate
        End Get
        Set(ByVal value As System.Windows.Forms.DateTimePicker)
            dtpExpireDate = value
        End Set
    End Property
    Private Property NumericUpDown2 As System.Windows.Forms.NumericUpDown
        Get
            Return nudBillDay
        End Get
        Set(ByVal value As System.Windows.Forms.NumericUpDown)
            nudBillDay = value
        End Set
    End Property
    Private Property NumericUpDown1 As System.Windows.Forms.NumericUpDown
        Get
            Return nudRepaymentDay
        End Get
        Set(ByVal value As System.Windows.Forms.NumericUpDown)
            nudRepaymentDay = value
        End Set
    End Property
    Private Property TextBox18 As System.Windows.Forms.TextBox
        Get
            Return txtLimitBank
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtLimitBank = value
        End Set
    End Property
    Private Property PictureBox2 As System.Windows.Forms.PictureBox
        Get
            Return btnNumber1
        End Get
        Set(ByVal value As System.Windows.Forms.PictureBox)
            btnNumber1 = value
        End Set
    End Property
    Private Property TextBox19 As System.Windows.Forms.TextBox
        Get
            Return txtAmtCurrent
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtAmtCurrent = value
        End Set
    End Property
    Private Property Label24 As System.Windows.Forms.Label
        Get
            Return lblCredit
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            lblCredit = value
        End Set
    End Property
    Private Property Label25 As System.Windows.Forms.Label
        Get
            Return lblCredit1
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            lblCredit1 = value
        End Set
    End Property
    Private Property Label20 As System.Windows.Forms.Label
        Get
            Return lblCredit2
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            lblCredit2 = value
        End Set
    End Property
    Private Property Label21 As System.Windows.Forms.Label
        Get
            Return lblCredit3
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            lblCredit3 = value
        End Set
    End Property
    Private Property Label22 As System.Windows.Forms.Label
        Get
            Return lblCredit4
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            lblCredit4 = value
        End Set
    End Property
    Private Property Label23 As System.Windows.Forms.Label
        Get
            Return lblCredit5
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            lblCredit5 = value
        End Set
    End Property
    Private Property Label19 As System.Windows.Forms.Label
        Get
            Return lblDay
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            lblDay = value
        End Set
    End Property
    Private Property Label18 As System.Windows.Forms.Label
        Get
            Return lblDay1
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            lblDay1 = value
        End Set
    End Property
    Private Property CheckBox2 As System.Windows.Forms.CheckBox
        Get
            Return cbIsEnabled
        End Get
        Set(ByVal value As System.Windows.Forms.CheckBox)
            cbIsEnabled = value
        End Set
    End Property
    Private Property Label47 As System.Windows.Forms.Label
        Get
            Return Label233
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label233 = value
        End Set
    End Property
End Class
