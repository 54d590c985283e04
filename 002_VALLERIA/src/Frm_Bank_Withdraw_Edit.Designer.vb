Partial Class Frm_Bank_Withdraw_Edit
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Bank_Withdraw_Edit))
        Me.TbAll = New System.Windows.Forms.TabControl()
        Me.Tab_InputInfo = New System.Windows.Forms.TabPage()
        Me.Btn_Search1 = New System.Windows.Forms.Button()
        Me.Btn_Search2 = New System.Windows.Forms.Button()
        Me.Lb_111_Comment = New System.Windows.Forms.Label()
        Me.Pic_Icon = New System.Windows.Forms.PictureBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Lb_Mark137 = New System.Windows.Forms.Label()
        Me.Lb_Mark136 = New System.Windows.Forms.Label()
        Me.Lb_Mark135 = New System.Windows.Forms.Label()
        Me.Lb_Mark134 = New System.Windows.Forms.Label()
        Me.Lb_Mark133 = New System.Windows.Forms.Label()
        Me.Lb_Mark132 = New System.Windows.Forms.Label()
        Me.Lb_Mark131 = New System.Windows.Forms.Label()
        Me.Lb_Mark130 = New System.Windows.Forms.Label()
        Me.Lb_Mark129 = New System.Windows.Forms.Label()
        Me.Lb_128 = New System.Windows.Forms.Label()
        Me.Tb_22 = New System.Windows.Forms.TextBox()
        Me.Lb_110_Bank_Agent = New System.Windows.Forms.Label()
        Me.TB_110_Agent = New System.Windows.Forms.TextBox()
        Me.Lb_124 = New System.Windows.Forms.Label()
        Me.TB_111_Comment = New System.Windows.Forms.TextBox()
        Me.Lb_122 = New System.Windows.Forms.Label()
        Me.Tb_20 = New System.Windows.Forms.TextBox()
        Me.Lb_120 = New System.Windows.Forms.Label()
        Me.Tb_19_Memo = New System.Windows.Forms.TextBox()
        Me.Cmb_18 = New System.Windows.Forms.ComboBox()
        Me.Lb_107_Credited_Amount = New System.Windows.Forms.Label()
        Me.Lb_103_Check_No_Cancel_Bank_Acnt = New System.Windows.Forms.Label()
        Me.TB_106_Amount = New System.Windows.Forms.TextBox()
        Me.Lb_114 = New System.Windows.Forms.Label()
        Me.Tb_15 = New System.Windows.Forms.TextBox()
        Me.Lb_112 = New System.Windows.Forms.Label()
        Me.Tb_107_Cancel_Item = New System.Windows.Forms.TextBox()
        Me.Tb_13 = New System.Windows.Forms.TextBox()
        Me.Tb_11 = New System.Windows.Forms.TextBox()
        Me.Lb_108 = New System.Windows.Forms.Label()
        Me.Tb_12 = New System.Windows.Forms.TextBox()
        Me.Lb_105_Confirm_date2 = New System.Windows.Forms.Label()
        Me.Lb_104 = New System.Windows.Forms.Label()
        Me.Cmb_10 = New System.Windows.Forms.ComboBox()
        Me.Lb_104_Bank_Slip_No = New System.Windows.Forms.Label()
        Me.Cmb_9 = New System.Windows.Forms.ComboBox()
        Me.Lb_103_Check_No = New System.Windows.Forms.Label()
        Me.Cmb_8 = New System.Windows.Forms.ComboBox()
        Me.Lb_108_Exchange_Rate = New System.Windows.Forms.Label()
        Me.Lb_111_Bank_Item = New System.Windows.Forms.Label()
        Me.Tb_7 = New System.Windows.Forms.TextBox()
        Me.Tb_107_Credited_Amount = New System.Windows.Forms.TextBox()
        Me.TB_102_Credited_Bank_Acct = New System.Windows.Forms.TextBox()
        Me.Lb_90 = New System.Windows.Forms.Label()
        Me.Tb_4 = New System.Windows.Forms.TextBox()
        Me.Cmb_2 = New System.Windows.Forms.ComboBox()
        Me.Lb_107_Credited_Acct = New System.Windows.Forms.Label()
        Me.Lb_104_Charge_Clerk = New System.Windows.Forms.Label()
        Me.tb_104_Clerk = New System.Windows.Forms.TextBox()
        Me.Lb_100_Bank2 = New System.Windows.Forms.Label()
        Me.DTP_103_Cheque_Date = New System.Windows.Forms.DateTimePicker()
        Me.Lb_102_Credited_Bank_Acct = New System.Windows.Forms.Label()
        Me.Lb_7 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Btn_Tab2_5 = New System.Windows.Forms.Button()
        Me.Chk_Tab2 = New System.Windows.Forms.CheckBox()
        Me.Btn_Tab2_3 = New System.Windows.Forms.Button()
        Me.Tb_Tab2_Path = New System.Windows.Forms.TextBox()
        Me.Pic_Tab2 = New System.Windows.Forms.PictureBox()
        Me.Tab_ShowInfo = New System.Windows.Forms.TabPage()
        Me.Lb_Show_19 = New System.Windows.Forms.Label()
        Me.Tb_103_Is_Tran_Bank = New System.Windows.Forms.TextBox()
        Me.Lb_Show_18 = New System.Windows.Forms.Label()
        Me.Tb_Show_14 = New System.Windows.Forms.TextBox()
        Me.Lb_Show_17 = New System.Windows.Forms.Label()
        Me.TB_105_Bank_Serial_Number = New System.Windows.Forms.TextBox()
        Me.Lb_Show_16 = New System.Windows.Forms.Label()
        Me.TB_101_Credited_Bank = New System.Windows.Forms.TextBox()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.Btn_Func2 = New System.Windows.Forms.Button()
        Me.Btn_Func3 = New System.Windows.Forms.Button()
        Me.ShuKin_Btn = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TbAll.SuspendLayout()
        Me.Tab_InputInfo.SuspendLayout()
        CType(Me.Pic_Icon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.Pic_Tab2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_ShowInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'TbAll
        '
        Me.TbAll.Controls.Add(Me.Tab_InputInfo)
        Me.TbAll.Controls.Add(Me.TabPage2)
        Me.TbAll.Controls.Add(Me.Tab_ShowInfo)
        Me.TbAll.Location = New System.Drawing.Point(6, 7)
        Me.TbAll.Name = "TbAll"
        Me.TbAll.SelectedIndex = 0
        Me.TbAll.Size = New System.Drawing.Size(718, 351)
        Me.TbAll.TabIndex = 0
        '
        'Tab_InputInfo
        '
        Me.Tab_InputInfo.Controls.Add(Me.Btn_Search1)
        Me.Tab_InputInfo.Controls.Add(Me.Btn_Search2)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_111_Comment)
        Me.Tab_InputInfo.Controls.Add(Me.Pic_Icon)
        Me.Tab_InputInfo.Controls.Add(Me.LinkLabel1)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_Mark137)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_Mark136)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_Mark135)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_Mark134)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_Mark133)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_Mark132)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_Mark131)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_Mark130)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_Mark129)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_128)
        Me.Tab_InputInfo.Controls.Add(Me.Tb_22)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_110_Bank_Agent)
        Me.Tab_InputInfo.Controls.Add(Me.TB_110_Agent)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_124)
        Me.Tab_InputInfo.Controls.Add(Me.TB_111_Comment)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_122)
        Me.Tab_InputInfo.Controls.Add(Me.Tb_20)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_120)
        Me.Tab_InputInfo.Controls.Add(Me.Tb_19_Memo)
        Me.Tab_InputInfo.Controls.Add(Me.Cmb_18)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_107_Credited_Amount)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_103_Check_No_Cancel_Bank_Acnt)
        Me.Tab_InputInfo.Controls.Add(Me.TB_106_Amount)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_114)
        Me.Tab_InputInfo.Controls.Add(Me.Tb_15)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_112)
        Me.Tab_InputInfo.Controls.Add(Me.Tb_107_Cancel_Item)
        Me.Tab_InputInfo.Controls.Add(Me.Tb_13)
        Me.Tab_InputInfo.Controls.Add(Me.Tb_11)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_108)
        Me.Tab_InputInfo.Controls.Add(Me.Tb_12)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_105_Confirm_date2)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_104)
        Me.Tab_InputInfo.Controls.Add(Me.Cmb_10)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_104_Bank_Slip_No)
        Me.Tab_InputInfo.Controls.Add(Me.Cmb_9)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_103_Check_No)
        Me.Tab_InputInfo.Controls.Add(Me.Cmb_8)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_108_Exchange_Rate)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_111_Bank_Item)
        Me.Tab_InputInfo.Controls.Add(Me.Tb_7)
        Me.Tab_InputInfo.Controls.Add(Me.Tb_107_Credited_Amount)
        Me.Tab_InputInfo.Controls.Add(Me.TB_102_Credited_Bank_Acct)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_90)
        Me.Tab_InputInfo.Controls.Add(Me.Tb_4)
        Me.Tab_InputInfo.Controls.Add(Me.Cmb_2)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_107_Credited_Acct)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_104_Charge_Clerk)
        Me.Tab_InputInfo.Controls.Add(Me.tb_104_Clerk)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_100_Bank2)
        Me.Tab_InputInfo.Controls.Add(Me.DTP_103_Cheque_Date)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_102_Credited_Bank_Acct)
        Me.Tab_InputInfo.Controls.Add(Me.Lb_7)
        Me.Tab_InputInfo.Location = New System.Drawing.Point(4, 22)
        Me.Tab_InputInfo.Name = "Tab_InputInfo"
        Me.Tab_InputInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_InputInfo.Size = New System.Drawing.Size(710, 325)
        Me.Tab_InputInfo.TabIndex = 0
        Me.Tab_InputInfo.Tag = ""
        Me.Tab_InputInfo.Text = "存取信息"
        Me.Tab_InputInfo.UseVisualStyleBackColor = True
        '
        'Btn_Search1
        '
        Me.Btn_Search1.Image = My.Resources.AppIcon_20
        Me.Btn_Search1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Search1.Location = New System.Drawing.Point(353, 16)
        Me.Btn_Search1.Name = "Btn_Search1"
        Me.Btn_Search1.Size = New System.Drawing.Size(54, 24)
        Me.Btn_Search1.TabIndex = 27
        Me.Btn_Search1.Text = ""
        Me.Btn_Search1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Search1.UseVisualStyleBackColor = True
        '
        'Btn_Search2
        '
        Me.Btn_Search2.Image = My.Resources.AppIcon_20
        Me.Btn_Search2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Search2.Location = New System.Drawing.Point(570, 175)
        Me.Btn_Search2.Name = "Btn_Search2"
        Me.Btn_Search2.Size = New System.Drawing.Size(54, 24)
        Me.Btn_Search2.TabIndex = 27
        Me.Btn_Search2.Text = ""
        Me.Btn_Search2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Search2.UseVisualStyleBackColor = True
        '
        'Lb_111_Comment
        '
        Me.Lb_111_Comment.AutoSize = True
        Me.Lb_111_Comment.Location = New System.Drawing.Point(476, 157)
        Me.Lb_111_Comment.Name = "Lb_111_Comment"
        Me.Lb_111_Comment.Size = New System.Drawing.Size(0, 12)
        Me.Lb_111_Comment.TabIndex = 189
        Me.Lb_111_Comment.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Pic_Icon
        '
        Me.Pic_Icon.Image = My.Resources.AppIcon_39
        Me.Pic_Icon.Location = New System.Drawing.Point(568, 132)
        Me.Pic_Icon.Name = "Pic_Icon"
        Me.Pic_Icon.Size = New System.Drawing.Size(17, 18)
        Me.Pic_Icon.TabIndex = 187
        Me.Pic_Icon.TabStop = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.LinkVisited = True
        Me.LinkLabel1.Location = New System.Drawing.Point(599, 135)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(53, 12)
        Me.LinkLabel1.TabIndex = 138
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "计算器"
        '
        'Lb_Mark137
        '
        Me.Lb_Mark137.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lb_Mark137.ForeColor = System.Drawing.Color.Red
        Me.Lb_Mark137.Location = New System.Drawing.Point(408, 239)
        Me.Lb_Mark137.Name = "Lb_Mark137"
        Me.Lb_Mark137.Size = New System.Drawing.Size(12, 20)
        Me.Lb_Mark137.TabIndex = 137
        Me.Lb_Mark137.Text = "*"
        Me.Lb_Mark137.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb_Mark136
        '
        Me.Lb_Mark136.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lb_Mark136.ForeColor = System.Drawing.Color.Red
        Me.Lb_Mark136.Location = New System.Drawing.Point(603, 287)
        Me.Lb_Mark136.Name = "Lb_Mark136"
        Me.Lb_Mark136.Size = New System.Drawing.Size(12, 20)
        Me.Lb_Mark136.TabIndex = 136
        Me.Lb_Mark136.Text = "*"
        Me.Lb_Mark136.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb_Mark135
        '
        Me.Lb_Mark135.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lb_Mark135.ForeColor = System.Drawing.Color.Red
        Me.Lb_Mark135.Location = New System.Drawing.Point(557, 261)
        Me.Lb_Mark135.Name = "Lb_Mark135"
        Me.Lb_Mark135.Size = New System.Drawing.Size(12, 20)
        Me.Lb_Mark135.TabIndex = 135
        Me.Lb_Mark135.Text = "*"
        Me.Lb_Mark135.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb_Mark134
        '
        Me.Lb_Mark134.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lb_Mark134.ForeColor = System.Drawing.Color.Red
        Me.Lb_Mark134.Location = New System.Drawing.Point(639, 238)
        Me.Lb_Mark134.Name = "Lb_Mark134"
        Me.Lb_Mark134.Size = New System.Drawing.Size(12, 20)
        Me.Lb_Mark134.TabIndex = 134
        Me.Lb_Mark134.Text = "*"
        Me.Lb_Mark134.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb_Mark133
        '
        Me.Lb_Mark133.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lb_Mark133.ForeColor = System.Drawing.Color.Red
        Me.Lb_Mark133.Location = New System.Drawing.Point(555, 177)
        Me.Lb_Mark133.Name = "Lb_Mark133"
        Me.Lb_Mark133.Size = New System.Drawing.Size(12, 20)
        Me.Lb_Mark133.TabIndex = 133
        Me.Lb_Mark133.Text = "*"
        Me.Lb_Mark133.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb_Mark132
        '
        Me.Lb_Mark132.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lb_Mark132.ForeColor = System.Drawing.Color.Red
        Me.Lb_Mark132.Location = New System.Drawing.Point(586, 131)
        Me.Lb_Mark132.Name = "Lb_Mark132"
        Me.Lb_Mark132.Size = New System.Drawing.Size(12, 20)
        Me.Lb_Mark132.TabIndex = 132
        Me.Lb_Mark132.Text = "*"
        Me.Lb_Mark132.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb_Mark131
        '
        Me.Lb_Mark131.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lb_Mark131.ForeColor = System.Drawing.Color.Red
        Me.Lb_Mark131.Location = New System.Drawing.Point(206, 215)
        Me.Lb_Mark131.Name = "Lb_Mark131"
        Me.Lb_Mark131.Size = New System.Drawing.Size(12, 20)
        Me.Lb_Mark131.TabIndex = 131
        Me.Lb_Mark131.Text = "*"
        Me.Lb_Mark131.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb_Mark130
        '
        Me.Lb_Mark130.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lb_Mark130.ForeColor = System.Drawing.Color.Red
        Me.Lb_Mark130.Location = New System.Drawing.Point(206, 190)
        Me.Lb_Mark130.Name = "Lb_Mark130"
        Me.Lb_Mark130.Size = New System.Drawing.Size(12, 20)
        Me.Lb_Mark130.TabIndex = 130
        Me.Lb_Mark130.Text = "*"
        Me.Lb_Mark130.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb_Mark129
        '
        Me.Lb_Mark129.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lb_Mark129.ForeColor = System.Drawing.Color.Red
        Me.Lb_Mark129.Location = New System.Drawing.Point(409, 43)
        Me.Lb_Mark129.Name = "Lb_Mark129"
        Me.Lb_Mark129.Size = New System.Drawing.Size(12, 20)
        Me.Lb_Mark129.TabIndex = 129
        Me.Lb_Mark129.Text = "*"
        Me.Lb_Mark129.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb_128
        '
        Me.Lb_128.Location = New System.Drawing.Point(421, 286)
        Me.Lb_128.Name = "Lb_128"
        Me.Lb_128.Size = New System.Drawing.Size(57, 20)
        Me.Lb_128.TabIndex = 128
        Me.Lb_128.Text = "转账银行"
        Me.Lb_128.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Tb_22
        '
        Me.Tb_22.Location = New System.Drawing.Point(479, 286)
        Me.Tb_22.Name = "Tb_22"
        Me.Tb_22.Size = New System.Drawing.Size(119, 21)
        Me.Tb_22.TabIndex = 22
        '
        'Lb_110_Bank_Agent
        '
        Me.Lb_110_Bank_Agent.Location = New System.Drawing.Point(418, 96)
        Me.Lb_110_Bank_Agent.Name = "Lb_110_Bank_Agent"
        Me.Lb_110_Bank_Agent.Size = New System.Drawing.Size(60, 20)
        Me.Lb_110_Bank_Agent.TabIndex = 126
        Me.Lb_110_Bank_Agent.Text = "用途说明"
        Me.Lb_110_Bank_Agent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TB_110_Agent
        '
        Me.TB_110_Agent.Location = New System.Drawing.Point(479, 96)
        Me.TB_110_Agent.Multiline = True
        Me.TB_110_Agent.Name = "TB_110_Agent"
        Me.TB_110_Agent.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TB_110_Agent.Size = New System.Drawing.Size(119, 30)
        Me.TB_110_Agent.TabIndex = 16
        '
        'Lb_124
        '
        Me.Lb_124.Location = New System.Drawing.Point(421, 262)
        Me.Lb_124.Name = "Lb_124"
        Me.Lb_124.Size = New System.Drawing.Size(57, 20)
        Me.Lb_124.TabIndex = 124
        Me.Lb_124.Text = "转账户名"
        Me.Lb_124.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TB_111_Comment
        '
        Me.TB_111_Comment.Location = New System.Drawing.Point(479, 262)
        Me.TB_111_Comment.Name = "TB_111_Comment"
        Me.TB_111_Comment.Size = New System.Drawing.Size(73, 21)
        Me.TB_111_Comment.TabIndex = 21
        '
        'Lb_122
        '
        Me.Lb_122.Location = New System.Drawing.Point(421, 238)
        Me.Lb_122.Name = "Lb_122"
        Me.Lb_122.Size = New System.Drawing.Size(57, 20)
        Me.Lb_122.TabIndex = 122
        Me.Lb_122.Text = "转账账号"
        Me.Lb_122.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Tb_20
        '
        Me.Tb_20.Location = New System.Drawing.Point(479, 238)
        Me.Tb_20.Name = "Tb_20"
        Me.Tb_20.Size = New System.Drawing.Size(157, 21)
        Me.Tb_20.TabIndex = 20
        '
        'Lb_120
        '
        Me.Lb_120.Location = New System.Drawing.Point(431, 200)
        Me.Lb_120.Name = "Lb_120"
        Me.Lb_120.Size = New System.Drawing.Size(47, 20)
        Me.Lb_120.TabIndex = 120
        Me.Lb_120.Text = "备注"
        Me.Lb_120.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Tb_19_Memo
        '
        Me.Tb_19_Memo.AcceptsReturn = True
        Me.Tb_19_Memo.Location = New System.Drawing.Point(479, 202)
        Me.Tb_19_Memo.Multiline = True
        Me.Tb_19_Memo.Name = "Tb_19_Memo"
        Me.Tb_19_Memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Tb_19_Memo.Size = New System.Drawing.Size(119, 33)
        Me.Tb_19_Memo.TabIndex = 19
        '
        'Cmb_18
        '
        Me.Cmb_18.DisplayMember = ""
        Me.Cmb_18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_18.FormattingEnabled = True
        Me.Cmb_18.Location = New System.Drawing.Point(479, 177)
        Me.Cmb_18.Name = "Cmb_18"
        Me.Cmb_18.Size = New System.Drawing.Size(73, 20)
        Me.Cmb_18.TabIndex = 18
        Me.Cmb_18.ValueMember = ""
        '
        'Lb_107_Credited_Amount
        '
        Me.Lb_107_Credited_Amount.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lb_107_Credited_Amount.Location = New System.Drawing.Point(433, 177)
        Me.Lb_107_Credited_Amount.Name = "Lb_107_Credited_Amount"
        Me.Lb_107_Credited_Amount.Size = New System.Drawing.Size(46, 20)
        Me.Lb_107_Credited_Amount.TabIndex = 118
        Me.Lb_107_Credited_Amount.Text = "经办人"
        Me.Lb_107_Credited_Amount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb_103_Check_No_Cancel_Bank_Acnt
        '
        Me.Lb_103_Check_No_Cancel_Bank_Acnt.Location = New System.Drawing.Point(445, 130)
        Me.Lb_103_Check_No_Cancel_Bank_Acnt.Name = "Lb_103_Check_No_Cancel_Bank_Acnt"
        Me.Lb_103_Check_No_Cancel_Bank_Acnt.Size = New System.Drawing.Size(33, 20)
        Me.Lb_103_Check_No_Cancel_Bank_Acnt.TabIndex = 116
        Me.Lb_103_Check_No_Cancel_Bank_Acnt.Text = "金额"
        Me.Lb_103_Check_No_Cancel_Bank_Acnt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TB_106_Amount
        '
        Me.TB_106_Amount.Location = New System.Drawing.Point(479, 130)
        Me.TB_106_Amount.Name = "TB_106_Amount"
        Me.TB_106_Amount.Size = New System.Drawing.Size(88, 21)
        Me.TB_106_Amount.TabIndex = 17
        '
        'Lb_114
        '
        Me.Lb_114.Location = New System.Drawing.Point(418, 71)
        Me.Lb_114.Name = "Lb_114"
        Me.Lb_114.Size = New System.Drawing.Size(60, 20)
        Me.Lb_114.TabIndex = 114
        Me.Lb_114.Text = "转存存款人"
        Me.Lb_114.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Tb_15
        '
        Me.Tb_15.Location = New System.Drawing.Point(479, 71)
        Me.Tb_15.Name = "Tb_15"
        Me.Tb_15.ReadOnly = True
        Me.Tb_15.Size = New System.Drawing.Size(102, 21)
        Me.Tb_15.TabIndex = 15
        '
        'Lb_112
        '
        Me.Lb_112.Location = New System.Drawing.Point(443, 46)
        Me.Lb_112.Name = "Lb_112"
        Me.Lb_112.Size = New System.Drawing.Size(35, 20)
        Me.Lb_112.TabIndex = 112
        Me.Lb_112.Text = "转存余额"
        Me.Lb_112.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Tb_107_Cancel_Item
        '
        Me.Tb_107_Cancel_Item.Location = New System.Drawing.Point(479, 46)
        Me.Tb_107_Cancel_Item.Name = "Tb_107_Cancel_Item"
        Me.Tb_107_Cancel_Item.ReadOnly = True
        Me.Tb_107_Cancel_Item.Size = New System.Drawing.Size(102, 21)
        Me.Tb_107_Cancel_Item.TabIndex = 14
        '
        'Tb_13
        '
        Me.Tb_13.Location = New System.Drawing.Point(479, 20)
        Me.Tb_13.Name = "Tb_13"
        Me.Tb_13.ReadOnly = True
        Me.Tb_13.Size = New System.Drawing.Size(102, 21)
        Me.Tb_13.TabIndex = 13
        '
        'Tb_11
        '
        Me.Tb_11.Location = New System.Drawing.Point(106, 262)
        Me.Tb_11.Name = "Tb_11"
        Me.Tb_11.ReadOnly = True
        Me.Tb_11.Size = New System.Drawing.Size(254, 21)
        Me.Tb_11.TabIndex = 11
        '
        'Lb_108
        '
        Me.Lb_108.Location = New System.Drawing.Point(31, 287)
        Me.Lb_108.Name = "Lb_108"
        Me.Lb_108.Size = New System.Drawing.Size(74, 20)
        Me.Lb_108.TabIndex = 108
        Me.Lb_108.Text = "转存币种"
        Me.Lb_108.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Tb_12
        '
        Me.Tb_12.Location = New System.Drawing.Point(106, 287)
        Me.Tb_12.Name = "Tb_12"
        Me.Tb_12.ReadOnly = True
        Me.Tb_12.Size = New System.Drawing.Size(85, 21)
        Me.Tb_12.TabIndex = 12
        '
        'Lb_105_Confirm_date2
        '
        Me.Lb_105_Confirm_date2.Location = New System.Drawing.Point(420, 20)
        Me.Lb_105_Confirm_date2.Name = "Lb_105_Confirm_date2"
        Me.Lb_105_Confirm_date2.Size = New System.Drawing.Size(59, 20)
        Me.Lb_105_Confirm_date2.TabIndex = 107
        Me.Lb_105_Confirm_date2.Text = "转存本金"
        Me.Lb_105_Confirm_date2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb_104
        '
        Me.Lb_104.Location = New System.Drawing.Point(6, 261)
        Me.Lb_104.Name = "Lb_104"
        Me.Lb_104.Size = New System.Drawing.Size(100, 20)
        Me.Lb_104.TabIndex = 106
        Me.Lb_104.Text = "转存卡号"
        Me.Lb_104.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Cmb_10
        '
        Me.Cmb_10.DisplayMember = ""
        Me.Cmb_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_10.FormattingEnabled = True
        Me.Cmb_10.Location = New System.Drawing.Point(106, 238)
        Me.Cmb_10.Name = "Cmb_10"
        Me.Cmb_10.Size = New System.Drawing.Size(301, 20)
        Me.Cmb_10.TabIndex = 10
        Me.Cmb_10.ValueMember = ""
        '
        'Lb_104_Bank_Slip_No
        '
        Me.Lb_104_Bank_Slip_No.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lb_104_Bank_Slip_No.Location = New System.Drawing.Point(29, 238)
        Me.Lb_104_Bank_Slip_No.Name = "Lb_104_Bank_Slip_No"
        Me.Lb_104_Bank_Slip_No.Size = New System.Drawing.Size(77, 20)
        Me.Lb_104_Bank_Slip_No.TabIndex = 104
        Me.Lb_104_Bank_Slip_No.Text = "转存账号"
        Me.Lb_104_Bank_Slip_No.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Cmb_9
        '
        Me.Cmb_9.DisplayMember = ""
        Me.Cmb_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_9.FormattingEnabled = True
        Me.Cmb_9.Location = New System.Drawing.Point(106, 214)
        Me.Cmb_9.Name = "Cmb_9"
        Me.Cmb_9.Size = New System.Drawing.Size(94, 20)
        Me.Cmb_9.TabIndex = 9
        Me.Cmb_9.ValueMember = ""
        '
        'Lb_103_Check_No
        '
        Me.Lb_103_Check_No.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lb_103_Check_No.Location = New System.Drawing.Point(46, 214)
        Me.Lb_103_Check_No.Name = "Lb_103_Check_No"
        Me.Lb_103_Check_No.Size = New System.Drawing.Size(60, 20)
        Me.Lb_103_Check_No.TabIndex = 102
        Me.Lb_103_Check_No.Text = "用途"
        Me.Lb_103_Check_No.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Cmb_8
        '
        Me.Cmb_8.DisplayMember = ""
        Me.Cmb_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_8.FormattingEnabled = True
        Me.Cmb_8.Location = New System.Drawing.Point(106, 190)
        Me.Cmb_8.Name = "Cmb_8"
        Me.Cmb_8.Size = New System.Drawing.Size(94, 20)
        Me.Cmb_8.TabIndex = 8
        Me.Cmb_8.ValueMember = ""
        '
        'Lb_108_Exchange_Rate
        '
        Me.Lb_108_Exchange_Rate.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lb_108_Exchange_Rate.Location = New System.Drawing.Point(46, 190)
        Me.Lb_108_Exchange_Rate.Name = "Lb_108_Exchange_Rate"
        Me.Lb_108_Exchange_Rate.Size = New System.Drawing.Size(60, 20)
        Me.Lb_108_Exchange_Rate.TabIndex = 100
        Me.Lb_108_Exchange_Rate.Text = "存取类型"
        Me.Lb_108_Exchange_Rate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb_111_Bank_Item
        '
        Me.Lb_111_Bank_Item.Location = New System.Drawing.Point(45, 165)
        Me.Lb_111_Bank_Item.Name = "Lb_111_Bank_Item"
        Me.Lb_111_Bank_Item.Size = New System.Drawing.Size(60, 20)
        Me.Lb_111_Bank_Item.TabIndex = 98
        Me.Lb_111_Bank_Item.Text = "存款人"
        Me.Lb_111_Bank_Item.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Tb_7
        '
        Me.Tb_7.Location = New System.Drawing.Point(106, 165)
        Me.Tb_7.Name = "Tb_7"
        Me.Tb_7.ReadOnly = True
        Me.Tb_7.Size = New System.Drawing.Size(102, 21)
        Me.Tb_7.TabIndex = 7
        '
        'Tb_107_Credited_Amount
        '
        Me.Tb_107_Credited_Amount.Location = New System.Drawing.Point(106, 115)
        Me.Tb_107_Credited_Amount.Name = "Tb_107_Credited_Amount"
        Me.Tb_107_Credited_Amount.ReadOnly = True
        Me.Tb_107_Credited_Amount.Size = New System.Drawing.Size(102, 21)
        Me.Tb_107_Credited_Amount.TabIndex = 5
        '
        'TB_102_Credited_Bank_Acct
        '
        Me.TB_102_Credited_Bank_Acct.Location = New System.Drawing.Point(106, 66)
        Me.TB_102_Credited_Bank_Acct.Name = "TB_102_Credited_Bank_Acct"
        Me.TB_102_Credited_Bank_Acct.ReadOnly = True
        Me.TB_102_Credited_Bank_Acct.Size = New System.Drawing.Size(254, 21)
        Me.TB_102_Credited_Bank_Acct.TabIndex = 3
        '
        'Lb_90
        '
        Me.Lb_90.Location = New System.Drawing.Point(45, 90)
        Me.Lb_90.Name = "Lb_90"
        Me.Lb_90.Size = New System.Drawing.Size(60, 20)
        Me.Lb_90.TabIndex = 90
        Me.Lb_90.Text = "币种"
        Me.Lb_90.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Tb_4
        '
        Me.Tb_4.Location = New System.Drawing.Point(106, 90)
        Me.Tb_4.Name = "Tb_4"
        Me.Tb_4.ReadOnly = True
        Me.Tb_4.Size = New System.Drawing.Size(85, 21)
        Me.Tb_4.TabIndex = 4
        '
        'Cmb_2
        '
        Me.Cmb_2.DisplayMember = ""
        Me.Cmb_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_2.FormattingEnabled = True
        Me.Cmb_2.Location = New System.Drawing.Point(106, 43)
        Me.Cmb_2.Name = "Cmb_2"
        Me.Cmb_2.Size = New System.Drawing.Size(301, 20)
        Me.Cmb_2.TabIndex = 2
        Me.Cmb_2.ValueMember = ""
        '
        'Lb_107_Credited_Acct
        '
        Me.Lb_107_Credited_Acct.Location = New System.Drawing.Point(70, 115)
        Me.Lb_107_Credited_Acct.Name = "Lb_107_Credited_Acct"
        Me.Lb_107_Credited_Acct.Size = New System.Drawing.Size(36, 20)
        Me.Lb_107_Credited_Acct.TabIndex = 57
        Me.Lb_107_Credited_Acct.Text = "本金"
        Me.Lb_107_Credited_Acct.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb_104_Charge_Clerk
        '
        Me.Lb_104_Charge_Clerk.Location = New System.Drawing.Point(70, 140)
        Me.Lb_104_Charge_Clerk.Name = "Lb_104_Charge_Clerk"
        Me.Lb_104_Charge_Clerk.Size = New System.Drawing.Size(35, 20)
        Me.Lb_104_Charge_Clerk.TabIndex = 50
        Me.Lb_104_Charge_Clerk.Text = "当前余额"
        Me.Lb_104_Charge_Clerk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tb_104_Clerk
        '
        Me.tb_104_Clerk.Location = New System.Drawing.Point(106, 140)
        Me.tb_104_Clerk.Name = "tb_104_Clerk"
        Me.tb_104_Clerk.ReadOnly = True
        Me.tb_104_Clerk.Size = New System.Drawing.Size(102, 21)
        Me.tb_104_Clerk.TabIndex = 6
        '
        'Lb_100_Bank2
        '
        Me.Lb_100_Bank2.Location = New System.Drawing.Point(43, 20)
        Me.Lb_100_Bank2.Name = "Lb_100_Bank2"
        Me.Lb_100_Bank2.Size = New System.Drawing.Size(60, 20)
        Me.Lb_100_Bank2.TabIndex = 42
        Me.Lb_100_Bank2.Text = "存取日期"
        Me.Lb_100_Bank2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DTP_103_Cheque_Date
        '
        Me.DTP_103_Cheque_Date.CustomFormat = "yyyy/MM/dd"
        Me.DTP_103_Cheque_Date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP_103_Cheque_Date.Location = New System.Drawing.Point(106, 19)
        Me.DTP_103_Cheque_Date.Name = "DTP_103_Cheque_Date"
        Me.DTP_103_Cheque_Date.Size = New System.Drawing.Size(90, 21)
        Me.DTP_103_Cheque_Date.TabIndex = 1
        '
        'Lb_102_Credited_Bank_Acct
        '
        Me.Lb_102_Credited_Bank_Acct.Location = New System.Drawing.Point(31, 65)
        Me.Lb_102_Credited_Bank_Acct.Name = "Lb_102_Credited_Bank_Acct"
        Me.Lb_102_Credited_Bank_Acct.Size = New System.Drawing.Size(75, 20)
        Me.Lb_102_Credited_Bank_Acct.TabIndex = 40
        Me.Lb_102_Credited_Bank_Acct.Text = "卡号"
        Me.Lb_102_Credited_Bank_Acct.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb_7
        '
        Me.Lb_7.Location = New System.Drawing.Point(49, 42)
        Me.Lb_7.Name = "Lb_7"
        Me.Lb_7.Size = New System.Drawing.Size(56, 20)
        Me.Lb_7.TabIndex = 7
        Me.Lb_7.Text = "存款账号"
        Me.Lb_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Btn_Tab2_5)
        Me.TabPage2.Controls.Add(Me.Chk_Tab2)
        Me.TabPage2.Controls.Add(Me.Btn_Tab2_3)
        Me.TabPage2.Controls.Add(Me.Tb_Tab2_Path)
        Me.TabPage2.Controls.Add(Me.Pic_Tab2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(710, 325)
        Me.TabPage2.TabIndex = 3
        Me.TabPage2.Text = "凭证"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Btn_Tab2_5
        '
        Me.Btn_Tab2_5.AccessibleDescription = ""
        Me.Btn_Tab2_5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Tab2_5.Location = New System.Drawing.Point(615, 281)
        Me.Btn_Tab2_5.Name = "Btn_Tab2_5"
        Me.Btn_Tab2_5.Size = New System.Drawing.Size(72, 24)
        Me.Btn_Tab2_5.TabIndex = 5
        Me.Btn_Tab2_5.Text = "删除"
        Me.Btn_Tab2_5.UseVisualStyleBackColor = True
        '
        'Chk_Tab2
        '
        Me.Chk_Tab2.AutoSize = True
        Me.Chk_Tab2.Location = New System.Drawing.Point(615, 287)
        Me.Chk_Tab2.Name = "Chk_Tab2"
        Me.Chk_Tab2.Size = New System.Drawing.Size(72, 16)
        Me.Chk_Tab2.TabIndex = 4
        Me.Chk_Tab2.Text = "保留凭证"
        Me.Chk_Tab2.UseVisualStyleBackColor = True
        '
        'Btn_Tab2_3
        '
        Me.Btn_Tab2_3.AccessibleDescription = ""
        Me.Btn_Tab2_3.Image = My.Resources.AppIcon_11
        Me.Btn_Tab2_3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Tab2_3.Location = New System.Drawing.Point(535, 281)
        Me.Btn_Tab2_3.Name = "Btn_Tab2_3"
        Me.Btn_Tab2_3.Size = New System.Drawing.Size(75, 24)
        Me.Btn_Tab2_3.TabIndex = 3
        Me.Btn_Tab2_3.Text = "选择文件"
        Me.Btn_Tab2_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Tab2_3.UseVisualStyleBackColor = True
        '
        'Tb_Tab2_Path
        '
        Me.Tb_Tab2_Path.Location = New System.Drawing.Point(20, 282)
        Me.Tb_Tab2_Path.Name = "Tb_Tab2_Path"
        Me.Tb_Tab2_Path.ReadOnly = True
        Me.Tb_Tab2_Path.Size = New System.Drawing.Size(510, 21)
        Me.Tb_Tab2_Path.TabIndex = 2
        '
        'Pic_Tab2
        '
        Me.Pic_Tab2.Location = New System.Drawing.Point(20, 24)
        Me.Pic_Tab2.Name = "Pic_Tab2"
        Me.Pic_Tab2.Size = New System.Drawing.Size(667, 245)
        Me.Pic_Tab2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_Tab2.TabIndex = 4
        Me.Pic_Tab2.TabStop = False
        '
        'Tab_ShowInfo
        '
        Me.Tab_ShowInfo.Controls.Add(Me.Lb_Show_19)
        Me.Tab_ShowInfo.Controls.Add(Me.Tb_103_Is_Tran_Bank)
        Me.Tab_ShowInfo.Controls.Add(Me.Lb_Show_18)
        Me.Tab_ShowInfo.Controls.Add(Me.Tb_Show_14)
        Me.Tab_ShowInfo.Controls.Add(Me.Lb_Show_17)
        Me.Tab_ShowInfo.Controls.Add(Me.TB_105_Bank_Serial_Number)
        Me.Tab_ShowInfo.Controls.Add(Me.Lb_Show_16)
        Me.Tab_ShowInfo.Controls.Add(Me.TB_101_Credited_Bank)
        Me.Tab_ShowInfo.Location = New System.Drawing.Point(4, 22)
        Me.Tab_ShowInfo.Name = "Tab_ShowInfo"
        Me.Tab_ShowInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_ShowInfo.Size = New System.Drawing.Size(710, 325)
        Me.Tab_ShowInfo.TabIndex = 2
        Me.Tab_ShowInfo.Text = "系统信息"
        Me.Tab_ShowInfo.UseVisualStyleBackColor = True
        '
        'Lb_Show_19
        '
        Me.Lb_Show_19.Location = New System.Drawing.Point(214, 53)
        Me.Lb_Show_19.Name = "Lb_Show_19"
        Me.Lb_Show_19.Size = New System.Drawing.Size(61, 20)
        Me.Lb_Show_19.TabIndex = 19
        Me.Lb_Show_19.Text = "修改时间"
        Me.Lb_Show_19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Tb_103_Is_Tran_Bank
        '
        Me.Tb_103_Is_Tran_Bank.Location = New System.Drawing.Point(276, 53)
        Me.Tb_103_Is_Tran_Bank.Name = "Tb_103_Is_Tran_Bank"
        Me.Tb_103_Is_Tran_Bank.ReadOnly = True
        Me.Tb_103_Is_Tran_Bank.Size = New System.Drawing.Size(130, 21)
        Me.Tb_103_Is_Tran_Bank.TabIndex = 15
        '
        'Lb_Show_18
        '
        Me.Lb_Show_18.Location = New System.Drawing.Point(27, 52)
        Me.Lb_Show_18.Name = "Lb_Show_18"
        Me.Lb_Show_18.Size = New System.Drawing.Size(54, 20)
        Me.Lb_Show_18.TabIndex = 18
        Me.Lb_Show_18.Text = "修改人"
        Me.Lb_Show_18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Tb_Show_14
        '
        Me.Tb_Show_14.Location = New System.Drawing.Point(82, 52)
        Me.Tb_Show_14.Name = "Tb_Show_14"
        Me.Tb_Show_14.ReadOnly = True
        Me.Tb_Show_14.Size = New System.Drawing.Size(126, 21)
        Me.Tb_Show_14.TabIndex = 14
        '
        'Lb_Show_17
        '
        Me.Lb_Show_17.Location = New System.Drawing.Point(228, 24)
        Me.Lb_Show_17.Name = "Lb_Show_17"
        Me.Lb_Show_17.Size = New System.Drawing.Size(47, 20)
        Me.Lb_Show_17.TabIndex = 17
        Me.Lb_Show_17.Text = "创建时间"
        Me.Lb_Show_17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TB_105_Bank_Serial_Number
        '
        Me.TB_105_Bank_Serial_Number.Location = New System.Drawing.Point(276, 24)
        Me.TB_105_Bank_Serial_Number.Name = "TB_105_Bank_Serial_Number"
        Me.TB_105_Bank_Serial_Number.ReadOnly = True
        Me.TB_105_Bank_Serial_Number.Size = New System.Drawing.Size(130, 21)
        Me.TB_105_Bank_Serial_Number.TabIndex = 13
        '
        'Lb_Show_16
        '
        Me.Lb_Show_16.Location = New System.Drawing.Point(34, 23)
        Me.Lb_Show_16.Name = "Lb_Show_16"
        Me.Lb_Show_16.Size = New System.Drawing.Size(47, 20)
        Me.Lb_Show_16.TabIndex = 16
        Me.Lb_Show_16.Text = "创建人"
        Me.Lb_Show_16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TB_101_Credited_Bank
        '
        Me.TB_101_Credited_Bank.Location = New System.Drawing.Point(82, 23)
        Me.TB_101_Credited_Bank.Name = "TB_101_Credited_Bank"
        Me.TB_101_Credited_Bank.ReadOnly = True
        Me.TB_101_Credited_Bank.Size = New System.Drawing.Size(126, 21)
        Me.TB_101_Credited_Bank.TabIndex = 12
        '
        'btn_cancel
        '
        Me.btn_cancel.Image = My.Resources.AppIcon_87
        Me.btn_cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_cancel.Location = New System.Drawing.Point(613, 365)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(80, 24)
        Me.btn_cancel.TabIndex = 26
        Me.btn_cancel.Text = "关闭"
        Me.btn_cancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_cancel.UseVisualStyleBackColor = True
        '
        'Btn_Func2
        '
        Me.Btn_Func2.Image = My.Resources.AppIcon_08
        Me.Btn_Func2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Func2.Location = New System.Drawing.Point(525, 365)
        Me.Btn_Func2.Name = "Btn_Func2"
        Me.Btn_Func2.Size = New System.Drawing.Size(77, 24)
        Me.Btn_Func2.TabIndex = 25
        Me.Btn_Func2.Text = "重置"
        Me.Btn_Func2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Func2.UseVisualStyleBackColor = True
        '
        'Btn_Func3
        '
        Me.Btn_Func3.Image = My.Resources.AppIcon_16
        Me.Btn_Func3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Func3.Location = New System.Drawing.Point(436, 365)
        Me.Btn_Func3.Name = "Btn_Func3"
        Me.Btn_Func3.Size = New System.Drawing.Size(78, 24)
        Me.Btn_Func3.TabIndex = 24
        Me.Btn_Func3.Text = "保存并关闭"
        Me.Btn_Func3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Func3.UseVisualStyleBackColor = True
        '
        'ShuKin_Btn
        '
        Me.ShuKin_Btn.Image = My.Resources.AppIcon_67
        Me.ShuKin_Btn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ShuKin_Btn.Location = New System.Drawing.Point(348, 365)
        Me.ShuKin_Btn.Name = "ShuKin_Btn"
        Me.ShuKin_Btn.Size = New System.Drawing.Size(78, 24)
        Me.ShuKin_Btn.TabIndex = 23
        Me.ShuKin_Btn.Text = "保存并继续"
        Me.ShuKin_Btn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ShuKin_Btn.UseVisualStyleBackColor = True
        '
        'Frm_Bank_Withdraw_Edit
        '
        Me.AcceptButton = Me.ShuKin_Btn
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(730, 398)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.Btn_Func2)
        Me.Controls.Add(Me.Btn_Func3)
        Me.Controls.Add(Me.ShuKin_Btn)
        Me.Controls.Add(Me.TbAll)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Bank_Withdraw_Edit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "银行存取"
        Me.TbAll.ResumeLayout(False)
        Me.Tab_InputInfo.ResumeLayout(False)
        Me.Tab_InputInfo.PerformLayout()
        CType(Me.Pic_Icon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.Pic_Tab2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_ShowInfo.ResumeLayout(False)
        Me.Tab_ShowInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
