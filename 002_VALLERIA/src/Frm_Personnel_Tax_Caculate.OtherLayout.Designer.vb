Partial Class Frm_Personnel_Tax_Caculate
    Inherits System.Windows.Forms.Form

    ' The layout of another window of this name (network accounts and categories); this window's
    ' own layout is InitializeComponent in Frm_Personnel_Tax_Caculate.Designer.vb.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent_Other()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Personnel_Tax_Caculate))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Picture_ExportExcel = New System.Windows.Forms.PictureBox()
        Me.pic_Display_Excel = New System.Windows.Forms.PictureBox()
        Me.pic_ReadData = New System.Windows.Forms.PictureBox()
        Me.lab_G_Account = New System.Windows.Forms.Label()
        Me.txt_G_Account = New System.Windows.Forms.TextBox()
        Me.btn_CmdRet = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.lab_ReadData = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lab_ExportExcel = New System.Windows.Forms.Label()
        Me.lab_S_TypeName = New System.Windows.Forms.Label()
        Me.txt_S_TypeName = New System.Windows.Forms.TextBox()
        Me.lab_P_Name = New System.Windows.Forms.Label()
        Me.txt_P_Name = New System.Windows.Forms.TextBox()
        Me.lab_Unit_Name = New System.Windows.Forms.Label()
        Me.txt_Unit_Name = New System.Windows.Forms.TextBox()
        Me.lab_Unit_Code = New System.Windows.Forms.Label()
        Me.txt_Unit_Code = New System.Windows.Forms.TextBox()
        Me.lab_P_Code = New System.Windows.Forms.Label()
        Me.txt_P_Code = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmd_Add_M = New System.Windows.Forms.Button()
        Me.btn_AddTitle_Part = New System.Windows.Forms.Button()
        Me.lab_G_Password = New System.Windows.Forms.Label()
        Me.txt_G_Password = New System.Windows.Forms.TextBox()
        Me.lab_S_TypeCode = New System.Windows.Forms.Label()
        Me.txt_S_TypeCode = New System.Windows.Forms.TextBox()
        Me.txt_Sort = New System.Windows.Forms.ComboBox()
        Me.lab_Sort = New System.Windows.Forms.Label()
        Me.DGridView_Main = New System.Windows.Forms.DataGridView()
        Me.txt_Remark = New System.Windows.Forms.RichTextBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolTip_ExportExcel = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.Picture_ExportExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Display_Excel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_ReadData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGridView_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Picture_ExportExcel)
        Me.SplitContainer1.Panel1.Controls.Add(Me.pic_Display_Excel)
        Me.SplitContainer1.Panel1.Controls.Add(Me.pic_ReadData)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lab_G_Account)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txt_G_Account)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btn_CmdRet)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TableLayoutPanel2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lab_ReadData)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmd_Add_M)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btn_AddTitle_Part)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lab_G_Password)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txt_G_Password)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lab_S_TypeCode)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txt_S_TypeCode)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txt_Sort)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lab_Sort)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.DGridView_Main)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txt_Remark)
        Me.SplitContainer1.Size = New System.Drawing.Size(516, 491)
        Me.SplitContainer1.SplitterDistance = 269
        Me.SplitContainer1.TabIndex = 0
        '
        'Picture_ExportExcel
        '
        Me.Picture_ExportExcel.Image = My.Resources.Resources.AppIcon_39
        Me.Picture_ExportExcel.Location = New System.Drawing.Point(213, 95)
        Me.Picture_ExportExcel.Name = "Picture_ExportExcel"
        Me.Picture_ExportExcel.Size = New System.Drawing.Size(17, 18)
        Me.Picture_ExportExcel.TabIndex = 189
        Me.Picture_ExportExcel.TabStop = False
        '
        'pic_Display_Excel
        '
        Me.pic_Display_Excel.Image = My.Resources.Resources.AppIcon_39
        Me.pic_Display_Excel.Location = New System.Drawing.Point(213, 71)
        Me.pic_Display_Excel.Name = "pic_Display_Excel"
        Me.pic_Display_Excel.Size = New System.Drawing.Size(17, 18)
        Me.pic_Display_Excel.TabIndex = 188
        Me.pic_Display_Excel.TabStop = False
        '
        'pic_ReadData
        '
        Me.pic_ReadData.Image = My.Resources.Resources.AppIcon_39
        Me.pic_ReadData.Location = New System.Drawing.Point(213, 45)
        Me.pic_ReadData.Name = "pic_ReadData"
        Me.pic_ReadData.Size = New System.Drawing.Size(17, 18)
        Me.pic_ReadData.TabIndex = 187
        Me.pic_ReadData.TabStop = False
        '
        'lab_G_Account
        '
        Me.lab_G_Account.Location = New System.Drawing.Point(15, 69)
        Me.lab_G_Account.Name = "lab_G_Account"
        Me.lab_G_Account.Size = New System.Drawing.Size(95, 20)
        Me.lab_G_Account.TabIndex = 35
        Me.lab_G_Account.Text = "联网账户："
        Me.lab_G_Account.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_G_Account
        '
        Me.txt_G_Account.BackColor = System.Drawing.SystemColors.Window
        Me.txt_G_Account.Location = New System.Drawing.Point(111, 69)
        Me.txt_G_Account.Name = "txt_G_Account"
        Me.txt_G_Account.Size = New System.Drawing.Size(101, 21)
        Me.txt_G_Account.TabIndex = 3
        '
        'btn_CmdRet
        '
        Me.btn_CmdRet.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_CmdRet.Font = New System.Drawing.Font("宋体", 5.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btn_CmdRet.Location = New System.Drawing.Point(229, 257)
        Me.btn_CmdRet.Name = "btn_CmdRet"
        Me.btn_CmdRet.Size = New System.Drawing.Size(52, 13)
        Me.btn_CmdRet.TabIndex = 32
        Me.btn_CmdRet.Text = "删除1行"
        Me.btn_CmdRet.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 267)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(516, 2)
        Me.TableLayoutPanel2.TabIndex = 33
        '
        'lab_ReadData
        '
        Me.lab_ReadData.AutoSize = True
        Me.lab_ReadData.Location = New System.Drawing.Point(236, 48)
        Me.lab_ReadData.Name = "lab_ReadData"
        Me.lab_ReadData.Size = New System.Drawing.Size(0, 12)
        Me.lab_ReadData.TabIndex = 32
        Me.lab_ReadData.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lab_ExportExcel)
        Me.GroupBox1.Controls.Add(Me.lab_S_TypeName)
        Me.GroupBox1.Controls.Add(Me.txt_S_TypeName)
        Me.GroupBox1.Controls.Add(Me.lab_P_Name)
        Me.GroupBox1.Controls.Add(Me.txt_P_Name)
        Me.GroupBox1.Controls.Add(Me.lab_Unit_Name)
        Me.GroupBox1.Controls.Add(Me.txt_Unit_Name)
        Me.GroupBox1.Controls.Add(Me.lab_Unit_Code)
        Me.GroupBox1.Controls.Add(Me.txt_Unit_Code)
        Me.GroupBox1.Controls.Add(Me.lab_P_Code)
        Me.GroupBox1.Controls.Add(Me.txt_P_Code)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 129)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(492, 121)
        Me.GroupBox1.TabIndex = 18
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'lab_ExportExcel
        '
        Me.lab_ExportExcel.AutoSize = True
        Me.lab_ExportExcel.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_ExportExcel.ForeColor = System.Drawing.Color.Red
        Me.lab_ExportExcel.Location = New System.Drawing.Point(354, 91)
        Me.lab_ExportExcel.Name = "lab_ExportExcel"
        Me.lab_ExportExcel.Size = New System.Drawing.Size(116, 12)
        Me.lab_ExportExcel.TabIndex = 100
        Me.lab_ExportExcel.Text = "导出Excel表"
        Me.lab_ExportExcel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lab_S_TypeName
        '
        Me.lab_S_TypeName.Location = New System.Drawing.Point(240, 49)
        Me.lab_S_TypeName.Name = "lab_S_TypeName"
        Me.lab_S_TypeName.Size = New System.Drawing.Size(84, 20)
        Me.lab_S_TypeName.TabIndex = 32
        Me.lab_S_TypeName.Text = "子类名称："
        Me.lab_S_TypeName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_S_TypeName
        '
        Me.txt_S_TypeName.BackColor = System.Drawing.Color.White
        Me.txt_S_TypeName.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txt_S_TypeName.ForeColor = System.Drawing.Color.Red
        Me.txt_S_TypeName.Location = New System.Drawing.Point(325, 49)
        Me.txt_S_TypeName.Name = "txt_S_TypeName"
        Me.txt_S_TypeName.ReadOnly = True
        Me.txt_S_TypeName.Size = New System.Drawing.Size(101, 21)
        Me.txt_S_TypeName.TabIndex = 12
        '
        'lab_P_Name
        '
        Me.lab_P_Name.Location = New System.Drawing.Point(240, 22)
        Me.lab_P_Name.Name = "lab_P_Name"
        Me.lab_P_Name.Size = New System.Drawing.Size(84, 20)
        Me.lab_P_Name.TabIndex = 30
        Me.lab_P_Name.Text = "父类名称："
        Me.lab_P_Name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_P_Name
        '
        Me.txt_P_Name.BackColor = System.Drawing.Color.White
        Me.txt_P_Name.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txt_P_Name.ForeColor = System.Drawing.Color.Red
        Me.txt_P_Name.Location = New System.Drawing.Point(325, 22)
        Me.txt_P_Name.Name = "txt_P_Name"
        Me.txt_P_Name.ReadOnly = True
        Me.txt_P_Name.Size = New System.Drawing.Size(101, 21)
        Me.txt_P_Name.TabIndex = 11
        '
        'lab_Unit_Name
        '
        Me.lab_Unit_Name.Location = New System.Drawing.Point(34, 77)
        Me.lab_Unit_Name.Name = "lab_Unit_Name"
        Me.lab_Unit_Name.Size = New System.Drawing.Size(84, 20)
        Me.lab_Unit_Name.TabIndex = 27
        Me.lab_Unit_Name.Text = "单位名称："
        Me.lab_Unit_Name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Unit_Name
        '
        Me.txt_Unit_Name.Location = New System.Drawing.Point(119, 77)
        Me.txt_Unit_Name.Name = "txt_Unit_Name"
        Me.txt_Unit_Name.ReadOnly = True
        Me.txt_Unit_Name.Size = New System.Drawing.Size(101, 21)
        Me.txt_Unit_Name.TabIndex = 10
        '
        'lab_Unit_Code
        '
        Me.lab_Unit_Code.Location = New System.Drawing.Point(45, 50)
        Me.lab_Unit_Code.Name = "lab_Unit_Code"
        Me.lab_Unit_Code.Size = New System.Drawing.Size(73, 20)
        Me.lab_Unit_Code.TabIndex = 24
        Me.lab_Unit_Code.Text = "IP地址："
        Me.lab_Unit_Code.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Unit_Code
        '
        Me.txt_Unit_Code.Location = New System.Drawing.Point(119, 50)
        Me.txt_Unit_Code.Name = "txt_Unit_Code"
        Me.txt_Unit_Code.ReadOnly = True
        Me.txt_Unit_Code.Size = New System.Drawing.Size(101, 21)
        Me.txt_Unit_Code.TabIndex = 9
        '
        'lab_P_Code
        '
        Me.lab_P_Code.Location = New System.Drawing.Point(34, 23)
        Me.lab_P_Code.Name = "lab_P_Code"
        Me.lab_P_Code.Size = New System.Drawing.Size(84, 20)
        Me.lab_P_Code.TabIndex = 21
        Me.lab_P_Code.Text = "父类码："
        Me.lab_P_Code.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_P_Code
        '
        Me.txt_P_Code.Location = New System.Drawing.Point(119, 23)
        Me.txt_P_Code.Name = "txt_P_Code"
        Me.txt_P_Code.ReadOnly = True
        Me.txt_P_Code.Size = New System.Drawing.Size(101, 21)
        Me.txt_P_Code.TabIndex = 8
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(430, 100)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 24)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cmd_Add_M
        '
        Me.cmd_Add_M.Location = New System.Drawing.Point(351, 100)
        Me.cmd_Add_M.Name = "cmd_Add_M"
        Me.cmd_Add_M.Size = New System.Drawing.Size(64, 24)
        Me.cmd_Add_M.TabIndex = 6
        Me.cmd_Add_M.Text = "新增1主"
        Me.cmd_Add_M.UseVisualStyleBackColor = True
        '
        'btn_AddTitle_Part
        '
        Me.btn_AddTitle_Part.Location = New System.Drawing.Point(272, 100)
        Me.btn_AddTitle_Part.Name = "btn_AddTitle_Part"
        Me.btn_AddTitle_Part.Size = New System.Drawing.Size(64, 24)
        Me.btn_AddTitle_Part.TabIndex = 5
        Me.btn_AddTitle_Part.Text = "添加(&A)"
        Me.ToolTip_ExportExcel.SetToolTip(Me.btn_AddTitle_Part, resources.GetString("btn_AddTitle_Part.ToolTip"))
        Me.btn_AddTitle_Part.UseVisualStyleBackColor = True
        '
        'lab_G_Password
        '
        Me.lab_G_Password.Location = New System.Drawing.Point(3, 94)
        Me.lab_G_Password.Name = "lab_G_Password"
        Me.lab_G_Password.Size = New System.Drawing.Size(107, 20)
        Me.lab_G_Password.TabIndex = 11
        Me.lab_G_Password.Text = "联网账户密码："
        Me.lab_G_Password.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_G_Password
        '
        Me.txt_G_Password.Location = New System.Drawing.Point(111, 94)
        Me.txt_G_Password.Name = "txt_G_Password"
        Me.txt_G_Password.Size = New System.Drawing.Size(101, 21)
        Me.txt_G_Password.TabIndex = 4
        '
        'lab_S_TypeCode
        '
        Me.lab_S_TypeCode.Location = New System.Drawing.Point(53, 43)
        Me.lab_S_TypeCode.Name = "lab_S_TypeCode"
        Me.lab_S_TypeCode.Size = New System.Drawing.Size(57, 20)
        Me.lab_S_TypeCode.TabIndex = 9
        Me.lab_S_TypeCode.Text = "子类码："
        Me.lab_S_TypeCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_S_TypeCode
        '
        Me.txt_S_TypeCode.BackColor = System.Drawing.SystemColors.Window
        Me.txt_S_TypeCode.Location = New System.Drawing.Point(111, 43)
        Me.txt_S_TypeCode.Name = "txt_S_TypeCode"
        Me.txt_S_TypeCode.Size = New System.Drawing.Size(101, 21)
        Me.txt_S_TypeCode.TabIndex = 2
        '
        'txt_Sort
        '
        Me.txt_Sort.DisplayMember = "P_Name"
        Me.txt_Sort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txt_Sort.FormattingEnabled = True
        Me.txt_Sort.Location = New System.Drawing.Point(111, 17)
        Me.txt_Sort.Name = "txt_Sort"
        Me.txt_Sort.Size = New System.Drawing.Size(348, 20)
        Me.txt_Sort.TabIndex = 1
        Me.txt_Sort.ValueMember = "P_Code"
        '
        'lab_Sort
        '
        Me.lab_Sort.Location = New System.Drawing.Point(51, 17)
        Me.lab_Sort.Name = "lab_Sort"
        Me.lab_Sort.Size = New System.Drawing.Size(60, 20)
        Me.lab_Sort.TabIndex = 7
        Me.lab_Sort.Text = "科室类别："
        Me.lab_Sort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DGridView_Main
        '
        Me.DGridView_Main.AllowUserToAddRows = False
        Me.DGridView_Main.AllowUserToDeleteRows = False
        Me.DGridView_Main.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.True
        Me.DGridView_Main.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGridView_Main.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.False
        Me.DGridView_Main.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGridView_Main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGridView_Main.Location = New System.Drawing.Point(0, 0)
        Me.DGridView_Main.Name = "DGridView_Main"
        Me.DGridView_Main.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.True
        Me.DGridView_Main.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGridView_Main.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGridView_Main.RowTemplate.Height = 23
        Me.DGridView_Main.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGridView_Main.Size = New System.Drawing.Size(516, 218)
        Me.DGridView_Main.StandardTab = True
        Me.DGridView_Main.TabIndex = 53
        '
        'txt_Remark
        '
        Me.txt_Remark.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Remark.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_Remark.Location = New System.Drawing.Point(0, 0)
        Me.txt_Remark.Name = "txt_Remark"
        Me.txt_Remark.ReadOnly = True
        Me.txt_Remark.Size = New System.Drawing.Size(516, 218)
        Me.txt_Remark.TabIndex = 17
        Me.txt_Remark.Text = ""
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'ToolTip_ExportExcel
        '
        Me.ToolTip_ExportExcel.AutoPopDelay = 20000
        Me.ToolTip_ExportExcel.InitialDelay = 500
        Me.ToolTip_ExportExcel.IsBalloon = True
        Me.ToolTip_ExportExcel.ReshowDelay = 100
        Me.ToolTip_ExportExcel.ShowAlways = True
        '
        'Frm_Personnel_Tax_Caculate
        '
        Me.AcceptButton = Me.btn_AddTitle_Part
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(516, 491)
        Me.Controls.Add(Me.SplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Personnel_Tax_Caculate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Frm_Personnel_Tax_Caculate"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.Picture_ExportExcel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Display_Excel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_ReadData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DGridView_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Picture_ExportExcel As System.Windows.Forms.PictureBox
    Friend WithEvents pic_Display_Excel As System.Windows.Forms.PictureBox
    Friend WithEvents pic_ReadData As System.Windows.Forms.PictureBox
    Friend WithEvents lab_G_Account As System.Windows.Forms.Label
    Friend WithEvents txt_G_Account As System.Windows.Forms.TextBox
    Friend WithEvents btn_CmdRet As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lab_ReadData As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lab_ExportExcel As System.Windows.Forms.Label
    Friend WithEvents lab_S_TypeName As System.Windows.Forms.Label
    Friend WithEvents txt_S_TypeName As System.Windows.Forms.TextBox
    Friend WithEvents lab_P_Name As System.Windows.Forms.Label
    Friend WithEvents txt_P_Name As System.Windows.Forms.TextBox
    Friend WithEvents lab_Unit_Name As System.Windows.Forms.Label
    Friend WithEvents txt_Unit_Name As System.Windows.Forms.TextBox
    Friend WithEvents lab_Unit_Code As System.Windows.Forms.Label
    Friend WithEvents txt_Unit_Code As System.Windows.Forms.TextBox
    Friend WithEvents lab_P_Code As System.Windows.Forms.Label
    Friend WithEvents txt_P_Code As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmd_Add_M As System.Windows.Forms.Button
    Friend WithEvents btn_AddTitle_Part As System.Windows.Forms.Button
    Friend WithEvents lab_G_Password As System.Windows.Forms.Label
    Friend WithEvents txt_G_Password As System.Windows.Forms.TextBox
    Friend WithEvents lab_S_TypeCode As System.Windows.Forms.Label
    Friend WithEvents txt_S_TypeCode As System.Windows.Forms.TextBox
    Friend WithEvents txt_Sort As System.Windows.Forms.ComboBox
    Friend WithEvents lab_Sort As System.Windows.Forms.Label
    Friend WithEvents DGridView_Main As System.Windows.Forms.DataGridView
    Friend WithEvents txt_Remark As System.Windows.Forms.RichTextBox
    Friend WithEvents ToolTip_ExportExcel As System.Windows.Forms.ToolTip

End Class
