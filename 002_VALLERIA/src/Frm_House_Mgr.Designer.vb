<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_House_Mgr
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SplitMainArea = New System.Windows.Forms.SplitContainer()
        Me.SplitTitle = New System.Windows.Forms.SplitContainer()
        Me.DataTool = New System.Windows.Forms.ToolStrip()
        Me.DataToolAdd_Add = New System.Windows.Forms.ToolStripButton()
        Me.DataToolMidify = New System.Windows.Forms.ToolStripButton()
        Me.DataToolDelete = New System.Windows.Forms.ToolStripButton()
        Me.DataToolAdd_Save = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DataToolRefresh = New System.Windows.Forms.ToolStripButton()
        Me.DataToolViewWay = New System.Windows.Forms.ToolStripDropDownButton()
        Me.DataToolViewWay_Table = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataToolViewWay_Text = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.DataToolFirst = New System.Windows.Forms.ToolStripButton()
        Me.DataToolPreview = New System.Windows.Forms.ToolStripButton()
        Me.DataToolNext = New System.Windows.Forms.ToolStripButton()
        Me.DataToolLast = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.DataToolMagnify = New System.Windows.Forms.ToolStripButton()
        Me.DataToolShrink = New System.Windows.Forms.ToolStripButton()
        Me.DataToolRecover = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.DataToolOutData = New System.Windows.Forms.ToolStripButton()
        Me.ToolSep5 = New System.Windows.Forms.ToolStripSeparator()
        Me.DataToolCloseForm = New System.Windows.Forms.ToolStripButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtHouseName = New System.Windows.Forms.TextBox()
        Me.LabelSubject = New System.Windows.Forms.Label()
        Me.txtHouseType = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtHouseOwer = New System.Windows.Forms.ComboBox()
        Me.LabelIsEnabled = New System.Windows.Forms.Label()
        Me.txtIsEnabled = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtHouseAddress = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtRightNo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtRentAddress = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtRentRightNo = New System.Windows.Forms.TextBox()
        Me.LabelRemark = New System.Windows.Forms.Label()
        Me.txtRemark = New System.Windows.Forms.TextBox()
        Me.lbl_cbo_Zone = New System.Windows.Forms.Label()
        Me.cbo_Zone = New System.Windows.Forms.ComboBox()
        Me.lbl_cbo_Section = New System.Windows.Forms.Label()
        Me.cbo_Section = New System.Windows.Forms.ComboBox()
        Me.lbl_cbo_House_Struct = New System.Windows.Forms.Label()
        Me.cbo_House_Struct = New System.Windows.Forms.ComboBox()
        Me.lbl_cbo_Use_Nature = New System.Windows.Forms.Label()
        Me.cbo_Use_Nature = New System.Windows.Forms.ComboBox()
        Me.CmdQuery = New System.Windows.Forms.Button()
        Me.CmdReset = New System.Windows.Forms.Button()
        Me.CmdClear = New System.Windows.Forms.Button()
        Me.grpHouseEdit = New System.Windows.Forms.GroupBox()
        Me.lbl_Fw_Fwbm = New System.Windows.Forms.Label()
        Me.Fw_Fwbm = New System.Windows.Forms.TextBox()
        Me.lbl_Fw_FwSzlc = New System.Windows.Forms.Label()
        Me.Fw_FwSzlc = New System.Windows.Forms.TextBox()
        Me.lbl_Fw_FwJg = New System.Windows.Forms.Label()
        Me.Fw_FwJg = New System.Windows.Forms.ComboBox()
        Me.lbl_Fw_FwWzxz = New System.Windows.Forms.Label()
        Me.Fw_FwWzxz = New System.Windows.Forms.ComboBox()
        Me.lbl_Fw_FwGhyt = New System.Windows.Forms.Label()
        Me.Fw_FwGhyt = New System.Windows.Forms.ComboBox()
        Me.lbl_Fw_ZlDz = New System.Windows.Forms.Label()
        Me.Fw_ZlDz = New System.Windows.Forms.TextBox()
        Me.lbl_Fw_LxDh1 = New System.Windows.Forms.Label()
        Me.Fw_LxDh1 = New System.Windows.Forms.TextBox()
        Me.lbl_Fw_LxDh2 = New System.Windows.Forms.Label()
        Me.Fw_LxDh2 = New System.Windows.Forms.TextBox()
        Me.lbl_Fw_RkZs = New System.Windows.Forms.Label()
        Me.Fw_RkZs = New System.Windows.Forms.TextBox()
        Me.lbl_Fw_FwID = New System.Windows.Forms.Label()
        Me.Fw_FwID = New System.Windows.Forms.TextBox()
        Me.lbl_Fw_FwFxJg = New System.Windows.Forms.Label()
        Me.Fw_FwFxJg = New System.Windows.Forms.TextBox()
        Me.Fw_DyGs = New System.Windows.Forms.Button()
        Me.Fw_YwCz = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.rtbDataView = New System.Windows.Forms.RichTextBox()
        Me.DataContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextTableView = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextTextView = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuMagnify = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuShrink = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuRecovery = New System.Windows.Forms.ToolStripMenuItem()
        Me.Out_Dg = New System.Windows.Forms.FolderBrowserDialog()
        Me.SplitMainArea.Panel1.SuspendLayout()
        Me.SplitMainArea.Panel2.SuspendLayout()
        Me.SplitMainArea.SuspendLayout()
        Me.SplitTitle.Panel1.SuspendLayout()
        Me.SplitTitle.Panel2.SuspendLayout()
        Me.SplitTitle.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.DataTool.SuspendLayout()
        Me.grpHouseEdit.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DataContextMenu.SuspendLayout()
        Me.CopyContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitMainArea
        '
        Me.SplitMainArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitMainArea.Name = "SplitMainArea"
        Me.SplitMainArea.Size = New System.Drawing.Size(960, 560)
        Me.SplitMainArea.TabIndex = 0
        Me.SplitMainArea.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitMainArea.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitMainArea.SplitterDistance = 150
        '
        'SplitMainArea.Panel1
        '
        Me.SplitMainArea.Panel1.Controls.Add(Me.SplitTitle)
        '
        'SplitMainArea.Panel2
        '
        Me.SplitMainArea.Panel2.Controls.Add(Me.SplitContainer1)
        '
        'SplitTitle
        '
        Me.SplitTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitTitle.Name = "SplitTitle"
        Me.SplitTitle.Size = New System.Drawing.Size(960, 150)
        Me.SplitTitle.TabIndex = 1
        Me.SplitTitle.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitTitle.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitTitle.IsSplitterFixed = True
        Me.SplitTitle.SplitterDistance = 25
        '
        'SplitTitle.Panel1
        '
        Me.SplitTitle.Panel1.Controls.Add(Me.DataTool)
        '
        'SplitTitle.Panel2
        '
        Me.SplitTitle.Panel2.Controls.Add(Me.Label5)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtHouseName)
        Me.SplitTitle.Panel2.Controls.Add(Me.LabelSubject)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtHouseType)
        Me.SplitTitle.Panel2.Controls.Add(Me.Label6)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtHouseOwer)
        Me.SplitTitle.Panel2.Controls.Add(Me.LabelIsEnabled)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtIsEnabled)
        Me.SplitTitle.Panel2.Controls.Add(Me.Label3)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtHouseAddress)
        Me.SplitTitle.Panel2.Controls.Add(Me.Label8)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtRightNo)
        Me.SplitTitle.Panel2.Controls.Add(Me.Label7)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtRentAddress)
        Me.SplitTitle.Panel2.Controls.Add(Me.Label4)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtRentRightNo)
        Me.SplitTitle.Panel2.Controls.Add(Me.LabelRemark)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtRemark)
        Me.SplitTitle.Panel2.Controls.Add(Me.lbl_cbo_Zone)
        Me.SplitTitle.Panel2.Controls.Add(Me.cbo_Zone)
        Me.SplitTitle.Panel2.Controls.Add(Me.lbl_cbo_Section)
        Me.SplitTitle.Panel2.Controls.Add(Me.cbo_Section)
        Me.SplitTitle.Panel2.Controls.Add(Me.lbl_cbo_House_Struct)
        Me.SplitTitle.Panel2.Controls.Add(Me.cbo_House_Struct)
        Me.SplitTitle.Panel2.Controls.Add(Me.lbl_cbo_Use_Nature)
        Me.SplitTitle.Panel2.Controls.Add(Me.cbo_Use_Nature)
        Me.SplitTitle.Panel2.Controls.Add(Me.CmdQuery)
        Me.SplitTitle.Panel2.Controls.Add(Me.CmdReset)
        Me.SplitTitle.Panel2.Controls.Add(Me.CmdClear)
        Me.SplitTitle.Panel2.Controls.Add(Me.grpHouseEdit)
        '
        'DataTool
        '
        Me.DataTool.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DataToolAdd_Add, Me.DataToolMidify, Me.DataToolDelete, Me.DataToolAdd_Save, Me.ToolStripSeparator1, Me.DataToolRefresh, Me.DataToolViewWay, Me.ToolStripSeparator2, Me.DataToolFirst, Me.DataToolPreview, Me.DataToolNext, Me.DataToolLast, Me.ToolStripSeparator3, Me.DataToolMagnify, Me.DataToolShrink, Me.DataToolRecover, Me.ToolStripSeparator4, Me.DataToolOutData, Me.ToolSep5, Me.DataToolCloseForm})
        Me.DataTool.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataTool.Name = "DataTool"
        Me.DataTool.TabIndex = 2
        '
        'DataToolAdd_Add
        '
        Me.DataToolAdd_Add.Name = "DataToolAdd_Add"
        Me.DataToolAdd_Add.Text = "新增"
        Me.DataToolAdd_Add.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'DataToolMidify
        '
        Me.DataToolMidify.Name = "DataToolMidify"
        Me.DataToolMidify.Text = "修改"
        Me.DataToolMidify.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'DataToolDelete
        '
        Me.DataToolDelete.Name = "DataToolDelete"
        Me.DataToolDelete.Text = "删除"
        Me.DataToolDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'DataToolAdd_Save
        '
        Me.DataToolAdd_Save.Name = "DataToolAdd_Save"
        Me.DataToolAdd_Save.Text = "保存"
        Me.DataToolAdd_Save.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'DataToolRefresh
        '
        Me.DataToolRefresh.Name = "DataToolRefresh"
        Me.DataToolRefresh.Text = "刷新"
        Me.DataToolRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'DataToolViewWay
        '
        Me.DataToolViewWay.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DataToolViewWay_Table, Me.DataToolViewWay_Text})
        Me.DataToolViewWay.Name = "DataToolViewWay"
        Me.DataToolViewWay.Text = "显示方式"
        '
        'DataToolViewWay_Table
        '
        Me.DataToolViewWay_Table.Name = "DataToolViewWay_Table"
        Me.DataToolViewWay_Table.Text = "表格"
        '
        'DataToolViewWay_Text
        '
        Me.DataToolViewWay_Text.Name = "DataToolViewWay_Text"
        Me.DataToolViewWay_Text.Text = "文本"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'DataToolFirst
        '
        Me.DataToolFirst.Name = "DataToolFirst"
        Me.DataToolFirst.Text = "首条"
        Me.DataToolFirst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'DataToolPreview
        '
        Me.DataToolPreview.Name = "DataToolPreview"
        Me.DataToolPreview.Text = "上一条"
        Me.DataToolPreview.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'DataToolNext
        '
        Me.DataToolNext.Name = "DataToolNext"
        Me.DataToolNext.Text = "下一条"
        Me.DataToolNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'DataToolLast
        '
        Me.DataToolLast.Name = "DataToolLast"
        Me.DataToolLast.Text = "末条"
        Me.DataToolLast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'DataToolMagnify
        '
        Me.DataToolMagnify.Name = "DataToolMagnify"
        Me.DataToolMagnify.Text = "放大"
        Me.DataToolMagnify.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'DataToolShrink
        '
        Me.DataToolShrink.Name = "DataToolShrink"
        Me.DataToolShrink.Text = "缩小"
        Me.DataToolShrink.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'DataToolRecover
        '
        Me.DataToolRecover.Name = "DataToolRecover"
        Me.DataToolRecover.Text = "还原"
        Me.DataToolRecover.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'DataToolOutData
        '
        Me.DataToolOutData.Name = "DataToolOutData"
        Me.DataToolOutData.Text = "导出"
        Me.DataToolOutData.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'ToolSep5
        '
        Me.ToolSep5.Name = "ToolSep5"
        '
        'DataToolCloseForm
        '
        Me.DataToolCloseForm.Name = "DataToolCloseForm"
        Me.DataToolCloseForm.Text = "关闭"
        Me.DataToolCloseForm.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 17)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "房屋名称:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHouseName
        '
        Me.txtHouseName.Location = New System.Drawing.Point(72, 6)
        Me.txtHouseName.Name = "txtHouseName"
        Me.txtHouseName.Size = New System.Drawing.Size(130, 21)
        Me.txtHouseName.TabIndex = 26
        '
        'LabelSubject
        '
        Me.LabelSubject.Location = New System.Drawing.Point(211, 9)
        Me.LabelSubject.Name = "LabelSubject"
        Me.LabelSubject.Size = New System.Drawing.Size(64, 17)
        Me.LabelSubject.TabIndex = 27
        Me.LabelSubject.Text = "房屋类型:"
        Me.LabelSubject.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHouseType
        '
        Me.txtHouseType.Location = New System.Drawing.Point(277, 6)
        Me.txtHouseType.Name = "txtHouseType"
        Me.txtHouseType.Size = New System.Drawing.Size(130, 20)
        Me.txtHouseType.TabIndex = 28
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(416, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 17)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "户主:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHouseOwer
        '
        Me.txtHouseOwer.Location = New System.Drawing.Point(482, 6)
        Me.txtHouseOwer.Name = "txtHouseOwer"
        Me.txtHouseOwer.Size = New System.Drawing.Size(130, 20)
        Me.txtHouseOwer.TabIndex = 30
        '
        'LabelIsEnabled
        '
        Me.LabelIsEnabled.Location = New System.Drawing.Point(621, 9)
        Me.LabelIsEnabled.Name = "LabelIsEnabled"
        Me.LabelIsEnabled.Size = New System.Drawing.Size(64, 17)
        Me.LabelIsEnabled.TabIndex = 31
        Me.LabelIsEnabled.Text = "是否可用:"
        Me.LabelIsEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIsEnabled
        '
        Me.txtIsEnabled.Location = New System.Drawing.Point(687, 6)
        Me.txtIsEnabled.Name = "txtIsEnabled"
        Me.txtIsEnabled.Size = New System.Drawing.Size(130, 20)
        Me.txtIsEnabled.TabIndex = 32
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 17)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "房屋地址:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHouseAddress
        '
        Me.txtHouseAddress.Location = New System.Drawing.Point(72, 33)
        Me.txtHouseAddress.Name = "txtHouseAddress"
        Me.txtHouseAddress.Size = New System.Drawing.Size(130, 21)
        Me.txtHouseAddress.TabIndex = 34
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(211, 36)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 17)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "产权证号:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRightNo
        '
        Me.txtRightNo.Location = New System.Drawing.Point(277, 33)
        Me.txtRightNo.Name = "txtRightNo"
        Me.txtRightNo.Size = New System.Drawing.Size(130, 21)
        Me.txtRightNo.TabIndex = 36
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(416, 36)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 17)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "租赁地址:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRentAddress
        '
        Me.txtRentAddress.Location = New System.Drawing.Point(482, 33)
        Me.txtRentAddress.Name = "txtRentAddress"
        Me.txtRentAddress.Size = New System.Drawing.Size(130, 21)
        Me.txtRentAddress.TabIndex = 38
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(621, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 17)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "租赁证号:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRentRightNo
        '
        Me.txtRentRightNo.Location = New System.Drawing.Point(687, 33)
        Me.txtRentRightNo.Name = "txtRentRightNo"
        Me.txtRentRightNo.Size = New System.Drawing.Size(130, 21)
        Me.txtRentRightNo.TabIndex = 40
        '
        'LabelRemark
        '
        Me.LabelRemark.Location = New System.Drawing.Point(6, 63)
        Me.LabelRemark.Name = "LabelRemark"
        Me.LabelRemark.Size = New System.Drawing.Size(64, 17)
        Me.LabelRemark.TabIndex = 41
        Me.LabelRemark.Text = "备注:"
        Me.LabelRemark.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemark
        '
        Me.txtRemark.Location = New System.Drawing.Point(72, 60)
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Size = New System.Drawing.Size(130, 21)
        Me.txtRemark.TabIndex = 42
        '
        'lbl_cbo_Zone
        '
        Me.lbl_cbo_Zone.Location = New System.Drawing.Point(211, 63)
        Me.lbl_cbo_Zone.Name = "lbl_cbo_Zone"
        Me.lbl_cbo_Zone.Size = New System.Drawing.Size(64, 17)
        Me.lbl_cbo_Zone.TabIndex = 43
        Me.lbl_cbo_Zone.Text = "区域:"
        Me.lbl_cbo_Zone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbo_Zone
        '
        Me.cbo_Zone.Location = New System.Drawing.Point(277, 60)
        Me.cbo_Zone.Name = "cbo_Zone"
        Me.cbo_Zone.Size = New System.Drawing.Size(130, 20)
        Me.cbo_Zone.TabIndex = 44
        '
        'lbl_cbo_Section
        '
        Me.lbl_cbo_Section.Location = New System.Drawing.Point(416, 63)
        Me.lbl_cbo_Section.Name = "lbl_cbo_Section"
        Me.lbl_cbo_Section.Size = New System.Drawing.Size(64, 17)
        Me.lbl_cbo_Section.TabIndex = 45
        Me.lbl_cbo_Section.Text = "地段:"
        Me.lbl_cbo_Section.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbo_Section
        '
        Me.cbo_Section.Location = New System.Drawing.Point(482, 60)
        Me.cbo_Section.Name = "cbo_Section"
        Me.cbo_Section.Size = New System.Drawing.Size(130, 20)
        Me.cbo_Section.TabIndex = 46
        '
        'lbl_cbo_House_Struct
        '
        Me.lbl_cbo_House_Struct.Location = New System.Drawing.Point(621, 63)
        Me.lbl_cbo_House_Struct.Name = "lbl_cbo_House_Struct"
        Me.lbl_cbo_House_Struct.Size = New System.Drawing.Size(64, 17)
        Me.lbl_cbo_House_Struct.TabIndex = 47
        Me.lbl_cbo_House_Struct.Text = "房屋结构:"
        Me.lbl_cbo_House_Struct.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbo_House_Struct
        '
        Me.cbo_House_Struct.Location = New System.Drawing.Point(687, 60)
        Me.cbo_House_Struct.Name = "cbo_House_Struct"
        Me.cbo_House_Struct.Size = New System.Drawing.Size(130, 20)
        Me.cbo_House_Struct.TabIndex = 48
        '
        'lbl_cbo_Use_Nature
        '
        Me.lbl_cbo_Use_Nature.Location = New System.Drawing.Point(6, 90)
        Me.lbl_cbo_Use_Nature.Name = "lbl_cbo_Use_Nature"
        Me.lbl_cbo_Use_Nature.Size = New System.Drawing.Size(64, 17)
        Me.lbl_cbo_Use_Nature.TabIndex = 49
        Me.lbl_cbo_Use_Nature.Text = "使用性质:"
        Me.lbl_cbo_Use_Nature.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbo_Use_Nature
        '
        Me.cbo_Use_Nature.Location = New System.Drawing.Point(72, 87)
        Me.cbo_Use_Nature.Name = "cbo_Use_Nature"
        Me.cbo_Use_Nature.Size = New System.Drawing.Size(130, 20)
        Me.cbo_Use_Nature.TabIndex = 50
        '
        'CmdQuery
        '
        Me.CmdQuery.Location = New System.Drawing.Point(620, 87)
        Me.CmdQuery.Name = "CmdQuery"
        Me.CmdQuery.Size = New System.Drawing.Size(64, 24)
        Me.CmdQuery.TabIndex = 51
        Me.CmdQuery.Text = "查询"
        Me.CmdQuery.UseVisualStyleBackColor = True
        '
        'CmdReset
        '
        Me.CmdReset.Location = New System.Drawing.Point(690, 87)
        Me.CmdReset.Name = "CmdReset"
        Me.CmdReset.Size = New System.Drawing.Size(64, 24)
        Me.CmdReset.TabIndex = 52
        Me.CmdReset.Text = "重置"
        Me.CmdReset.UseVisualStyleBackColor = True
        '
        'CmdClear
        '
        Me.CmdClear.Location = New System.Drawing.Point(760, 87)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.Size = New System.Drawing.Size(64, 24)
        Me.CmdClear.TabIndex = 53
        Me.CmdClear.Text = "清空"
        Me.CmdClear.UseVisualStyleBackColor = True
        '
        'grpHouseEdit
        '
        Me.grpHouseEdit.Controls.Add(Me.lbl_Fw_Fwbm)
        Me.grpHouseEdit.Controls.Add(Me.Fw_Fwbm)
        Me.grpHouseEdit.Controls.Add(Me.lbl_Fw_FwSzlc)
        Me.grpHouseEdit.Controls.Add(Me.Fw_FwSzlc)
        Me.grpHouseEdit.Controls.Add(Me.lbl_Fw_FwJg)
        Me.grpHouseEdit.Controls.Add(Me.Fw_FwJg)
        Me.grpHouseEdit.Controls.Add(Me.lbl_Fw_FwWzxz)
        Me.grpHouseEdit.Controls.Add(Me.Fw_FwWzxz)
        Me.grpHouseEdit.Controls.Add(Me.lbl_Fw_FwGhyt)
        Me.grpHouseEdit.Controls.Add(Me.Fw_FwGhyt)
        Me.grpHouseEdit.Controls.Add(Me.lbl_Fw_ZlDz)
        Me.grpHouseEdit.Controls.Add(Me.Fw_ZlDz)
        Me.grpHouseEdit.Controls.Add(Me.lbl_Fw_LxDh1)
        Me.grpHouseEdit.Controls.Add(Me.Fw_LxDh1)
        Me.grpHouseEdit.Controls.Add(Me.lbl_Fw_LxDh2)
        Me.grpHouseEdit.Controls.Add(Me.Fw_LxDh2)
        Me.grpHouseEdit.Controls.Add(Me.lbl_Fw_RkZs)
        Me.grpHouseEdit.Controls.Add(Me.Fw_RkZs)
        Me.grpHouseEdit.Controls.Add(Me.lbl_Fw_FwID)
        Me.grpHouseEdit.Controls.Add(Me.Fw_FwID)
        Me.grpHouseEdit.Controls.Add(Me.lbl_Fw_FwFxJg)
        Me.grpHouseEdit.Controls.Add(Me.Fw_FwFxJg)
        Me.grpHouseEdit.Controls.Add(Me.Fw_DyGs)
        Me.grpHouseEdit.Controls.Add(Me.Fw_YwCz)
        Me.grpHouseEdit.Location = New System.Drawing.Point(840, 0)
        Me.grpHouseEdit.Name = "grpHouseEdit"
        Me.grpHouseEdit.Size = New System.Drawing.Size(300, 180)
        Me.grpHouseEdit.TabIndex = 54
        Me.grpHouseEdit.Text = "房屋"
        Me.grpHouseEdit.Visible = False
        '
        'lbl_Fw_Fwbm
        '
        Me.lbl_Fw_Fwbm.Location = New System.Drawing.Point(4, 17)
        Me.lbl_Fw_Fwbm.Name = "lbl_Fw_Fwbm"
        Me.lbl_Fw_Fwbm.Size = New System.Drawing.Size(60, 17)
        Me.lbl_Fw_Fwbm.TabIndex = 55
        Me.lbl_Fw_Fwbm.Text = "房屋编码:"
        Me.lbl_Fw_Fwbm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Fw_Fwbm
        '
        Me.Fw_Fwbm.Location = New System.Drawing.Point(66, 14)
        Me.Fw_Fwbm.Name = "Fw_Fwbm"
        Me.Fw_Fwbm.Size = New System.Drawing.Size(80, 21)
        Me.Fw_Fwbm.TabIndex = 56
        '
        'lbl_Fw_FwSzlc
        '
        Me.lbl_Fw_FwSzlc.Location = New System.Drawing.Point(152, 17)
        Me.lbl_Fw_FwSzlc.Name = "lbl_Fw_FwSzlc"
        Me.lbl_Fw_FwSzlc.Size = New System.Drawing.Size(60, 17)
        Me.lbl_Fw_FwSzlc.TabIndex = 57
        Me.lbl_Fw_FwSzlc.Text = "所在楼层:"
        Me.lbl_Fw_FwSzlc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Fw_FwSzlc
        '
        Me.Fw_FwSzlc.Location = New System.Drawing.Point(214, 14)
        Me.Fw_FwSzlc.Name = "Fw_FwSzlc"
        Me.Fw_FwSzlc.Size = New System.Drawing.Size(80, 21)
        Me.Fw_FwSzlc.TabIndex = 58
        '
        'lbl_Fw_FwJg
        '
        Me.lbl_Fw_FwJg.Location = New System.Drawing.Point(4, 44)
        Me.lbl_Fw_FwJg.Name = "lbl_Fw_FwJg"
        Me.lbl_Fw_FwJg.Size = New System.Drawing.Size(60, 17)
        Me.lbl_Fw_FwJg.TabIndex = 59
        Me.lbl_Fw_FwJg.Text = "房屋结构:"
        Me.lbl_Fw_FwJg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Fw_FwJg
        '
        Me.Fw_FwJg.Location = New System.Drawing.Point(66, 41)
        Me.Fw_FwJg.Name = "Fw_FwJg"
        Me.Fw_FwJg.Size = New System.Drawing.Size(80, 20)
        Me.Fw_FwJg.TabIndex = 60
        '
        'lbl_Fw_FwWzxz
        '
        Me.lbl_Fw_FwWzxz.Location = New System.Drawing.Point(152, 44)
        Me.lbl_Fw_FwWzxz.Name = "lbl_Fw_FwWzxz"
        Me.lbl_Fw_FwWzxz.Size = New System.Drawing.Size(60, 17)
        Me.lbl_Fw_FwWzxz.TabIndex = 61
        Me.lbl_Fw_FwWzxz.Text = "位置性质:"
        Me.lbl_Fw_FwWzxz.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Fw_FwWzxz
        '
        Me.Fw_FwWzxz.Location = New System.Drawing.Point(214, 41)
        Me.Fw_FwWzxz.Name = "Fw_FwWzxz"
        Me.Fw_FwWzxz.Size = New System.Drawing.Size(80, 20)
        Me.Fw_FwWzxz.TabIndex = 62
        '
        'lbl_Fw_FwGhyt
        '
        Me.lbl_Fw_FwGhyt.Location = New System.Drawing.Point(4, 71)
        Me.lbl_Fw_FwGhyt.Name = "lbl_Fw_FwGhyt"
        Me.lbl_Fw_FwGhyt.Size = New System.Drawing.Size(60, 17)
        Me.lbl_Fw_FwGhyt.TabIndex = 63
        Me.lbl_Fw_FwGhyt.Text = "规划用途:"
        Me.lbl_Fw_FwGhyt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Fw_FwGhyt
        '
        Me.Fw_FwGhyt.Location = New System.Drawing.Point(66, 68)
        Me.Fw_FwGhyt.Name = "Fw_FwGhyt"
        Me.Fw_FwGhyt.Size = New System.Drawing.Size(80, 20)
        Me.Fw_FwGhyt.TabIndex = 64
        '
        'lbl_Fw_ZlDz
        '
        Me.lbl_Fw_ZlDz.Location = New System.Drawing.Point(152, 71)
        Me.lbl_Fw_ZlDz.Name = "lbl_Fw_ZlDz"
        Me.lbl_Fw_ZlDz.Size = New System.Drawing.Size(60, 17)
        Me.lbl_Fw_ZlDz.TabIndex = 65
        Me.lbl_Fw_ZlDz.Text = "坐落地址:"
        Me.lbl_Fw_ZlDz.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Fw_ZlDz
        '
        Me.Fw_ZlDz.Location = New System.Drawing.Point(214, 68)
        Me.Fw_ZlDz.Name = "Fw_ZlDz"
        Me.Fw_ZlDz.Size = New System.Drawing.Size(80, 21)
        Me.Fw_ZlDz.TabIndex = 66
        '
        'lbl_Fw_LxDh1
        '
        Me.lbl_Fw_LxDh1.Location = New System.Drawing.Point(4, 98)
        Me.lbl_Fw_LxDh1.Name = "lbl_Fw_LxDh1"
        Me.lbl_Fw_LxDh1.Size = New System.Drawing.Size(60, 17)
        Me.lbl_Fw_LxDh1.TabIndex = 67
        Me.lbl_Fw_LxDh1.Text = "联系电话1:"
        Me.lbl_Fw_LxDh1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Fw_LxDh1
        '
        Me.Fw_LxDh1.Location = New System.Drawing.Point(66, 95)
        Me.Fw_LxDh1.Name = "Fw_LxDh1"
        Me.Fw_LxDh1.Size = New System.Drawing.Size(80, 21)
        Me.Fw_LxDh1.TabIndex = 68
        '
        'lbl_Fw_LxDh2
        '
        Me.lbl_Fw_LxDh2.Location = New System.Drawing.Point(152, 98)
        Me.lbl_Fw_LxDh2.Name = "lbl_Fw_LxDh2"
        Me.lbl_Fw_LxDh2.Size = New System.Drawing.Size(60, 17)
        Me.lbl_Fw_LxDh2.TabIndex = 69
        Me.lbl_Fw_LxDh2.Text = "联系电话2:"
        Me.lbl_Fw_LxDh2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Fw_LxDh2
        '
        Me.Fw_LxDh2.Location = New System.Drawing.Point(214, 95)
        Me.Fw_LxDh2.Name = "Fw_LxDh2"
        Me.Fw_LxDh2.Size = New System.Drawing.Size(80, 21)
        Me.Fw_LxDh2.TabIndex = 70
        '
        'lbl_Fw_RkZs
        '
        Me.lbl_Fw_RkZs.Location = New System.Drawing.Point(4, 125)
        Me.lbl_Fw_RkZs.Name = "lbl_Fw_RkZs"
        Me.lbl_Fw_RkZs.Size = New System.Drawing.Size(60, 17)
        Me.lbl_Fw_RkZs.TabIndex = 71
        Me.lbl_Fw_RkZs.Text = "人口数:"
        Me.lbl_Fw_RkZs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Fw_RkZs
        '
        Me.Fw_RkZs.Location = New System.Drawing.Point(66, 122)
        Me.Fw_RkZs.Name = "Fw_RkZs"
        Me.Fw_RkZs.Size = New System.Drawing.Size(80, 21)
        Me.Fw_RkZs.TabIndex = 72
        '
        'lbl_Fw_FwID
        '
        Me.lbl_Fw_FwID.Location = New System.Drawing.Point(152, 125)
        Me.lbl_Fw_FwID.Name = "lbl_Fw_FwID"
        Me.lbl_Fw_FwID.Size = New System.Drawing.Size(60, 17)
        Me.lbl_Fw_FwID.TabIndex = 73
        Me.lbl_Fw_FwID.Text = "编号:"
        Me.lbl_Fw_FwID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Fw_FwID
        '
        Me.Fw_FwID.Location = New System.Drawing.Point(214, 122)
        Me.Fw_FwID.Name = "Fw_FwID"
        Me.Fw_FwID.Size = New System.Drawing.Size(80, 21)
        Me.Fw_FwID.TabIndex = 74
        '
        'lbl_Fw_FwFxJg
        '
        Me.lbl_Fw_FwFxJg.Location = New System.Drawing.Point(4, 152)
        Me.lbl_Fw_FwFxJg.Name = "lbl_Fw_FwFxJg"
        Me.lbl_Fw_FwFxJg.Size = New System.Drawing.Size(60, 17)
        Me.lbl_Fw_FwFxJg.TabIndex = 75
        Me.lbl_Fw_FwFxJg.Text = "分析结果:"
        Me.lbl_Fw_FwFxJg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Fw_FwFxJg
        '
        Me.Fw_FwFxJg.Location = New System.Drawing.Point(66, 149)
        Me.Fw_FwFxJg.Name = "Fw_FwFxJg"
        Me.Fw_FwFxJg.Size = New System.Drawing.Size(80, 21)
        Me.Fw_FwFxJg.TabIndex = 76
        '
        'Fw_DyGs
        '
        Me.Fw_DyGs.Location = New System.Drawing.Point(150, 148)
        Me.Fw_DyGs.Name = "Fw_DyGs"
        Me.Fw_DyGs.Size = New System.Drawing.Size(64, 24)
        Me.Fw_DyGs.TabIndex = 77
        Me.Fw_DyGs.Text = "打印"
        Me.Fw_DyGs.UseVisualStyleBackColor = True
        '
        'Fw_YwCz
        '
        Me.Fw_YwCz.Location = New System.Drawing.Point(220, 148)
        Me.Fw_YwCz.Name = "Fw_YwCz"
        Me.Fw_YwCz.Size = New System.Drawing.Size(70, 24)
        Me.Fw_YwCz.TabIndex = 78
        Me.Fw_YwCz.Text = "业务操作"
        Me.Fw_YwCz.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Size = New System.Drawing.Size(960, 400)
        Me.SplitContainer1.TabIndex = 79
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.SplitterDistance = 22
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.DataGridView1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.rtbDataView)
        '
        'DataGridView1
        '
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.TabIndex = 80
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.ContextMenuStrip = Me.DataContextMenu
        '
        'rtbDataView
        '
        Me.rtbDataView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbDataView.Name = "rtbDataView"
        Me.rtbDataView.TabIndex = 81
        Me.rtbDataView.ReadOnly = True
        Me.rtbDataView.Visible = False
        Me.rtbDataView.ContextMenuStrip = Me.CopyContextMenu
        '
        'DataContextMenu
        '
        Me.DataContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextTableView, Me.ContextTextView})
        Me.DataContextMenu.Name = "DataContextMenu"
        '
        'ContextTableView
        '
        Me.ContextTableView.Name = "ContextTableView"
        Me.ContextTableView.Text = "表格显示"
        '
        'ContextTextView
        '
        Me.ContextTextView.Name = "ContextTextView"
        Me.ContextTextView.Text = "文本显示"
        '
        'CopyContextMenu
        '
        Me.CopyContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuSelectAll, Me.ToolStripMenuCopy, Me.ToolStripMenuMagnify, Me.ToolStripMenuShrink, Me.ToolStripMenuRecovery})
        Me.CopyContextMenu.Name = "CopyContextMenu"
        '
        'ToolStripMenuSelectAll
        '
        Me.ToolStripMenuSelectAll.Name = "ToolStripMenuSelectAll"
        Me.ToolStripMenuSelectAll.Text = "全选"
        '
        'ToolStripMenuCopy
        '
        Me.ToolStripMenuCopy.Name = "ToolStripMenuCopy"
        Me.ToolStripMenuCopy.Text = "复制"
        '
        'ToolStripMenuMagnify
        '
        Me.ToolStripMenuMagnify.Name = "ToolStripMenuMagnify"
        Me.ToolStripMenuMagnify.Text = "放大"
        '
        'ToolStripMenuShrink
        '
        Me.ToolStripMenuShrink.Name = "ToolStripMenuShrink"
        Me.ToolStripMenuShrink.Text = "缩小"
        '
        'ToolStripMenuRecovery
        '
        Me.ToolStripMenuRecovery.Name = "ToolStripMenuRecovery"
        Me.ToolStripMenuRecovery.Text = "还原"
        '
        'Out_Dg
        '
        '
        'Frm_House_Mgr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(960, 560)
        Me.Text = "房屋管理"
        Me.Controls.Add(Me.SplitMainArea)
        Me.Name = "Frm_House_Mgr"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitTitle.Panel1.ResumeLayout(False)
        Me.SplitTitle.Panel1.PerformLayout()
        Me.SplitTitle.Panel2.ResumeLayout(False)
        Me.SplitTitle.Panel2.PerformLayout()
        Me.SplitTitle.ResumeLayout(False)
        Me.SplitMainArea.Panel1.ResumeLayout(False)
        Me.SplitMainArea.Panel1.PerformLayout()
        Me.SplitMainArea.Panel2.ResumeLayout(False)
        Me.SplitMainArea.Panel2.PerformLayout()
        Me.SplitMainArea.ResumeLayout(False)
        Me.CopyContextMenu.ResumeLayout(False)
        Me.DataContextMenu.ResumeLayout(False)
        Me.grpHouseEdit.ResumeLayout(False)
        Me.grpHouseEdit.PerformLayout()
        Me.DataTool.ResumeLayout(False)
        Me.DataTool.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextTableView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextTextView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemIdDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ParentItemIdDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemRemarkDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemTypeIdDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MaxValueDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SortHeightDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WarnedFlagDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EnableFlagDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreatorDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreateDateDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModifierDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModifyDateDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents SplitMainArea As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitTitle As System.Windows.Forms.SplitContainer
    Friend WithEvents txtHouseType As System.Windows.Forms.ComboBox
    Friend WithEvents LabelIsEnabled As System.Windows.Forms.Label
    Friend WithEvents LabelRemark As System.Windows.Forms.Label
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents LabelSubject As System.Windows.Forms.Label
    Friend WithEvents txtHouseAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtHouseName As System.Windows.Forms.TextBox
    Friend WithEvents txtHouseOwer As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtRentRightNo As System.Windows.Forms.TextBox
    Friend WithEvents txtIsEnabled As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtRightNo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtRentAddress As System.Windows.Forms.TextBox
    Friend WithEvents CopyContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuMagnify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuShrink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuRecovery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataTool As System.Windows.Forms.ToolStrip
    Friend WithEvents DataToolMidify As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataToolRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolViewWay As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents DataToolViewWay_Table As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataToolViewWay_Text As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataToolFirst As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolPreview As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolLast As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolMagnify As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataToolShrink As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolRecover As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataToolOutData As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolSep5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataToolCloseForm As System.Windows.Forms.ToolStripButton
    Friend WithEvents rtbDataView As System.Windows.Forms.RichTextBox
    Friend WithEvents DataView As System.Windows.Forms.DataGridView
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents CmdReset As System.Windows.Forms.Button
    Friend WithEvents CmdQuery As System.Windows.Forms.Button
    Friend WithEvents Out_Dg As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents DataToolAdd_Add As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolAdd_Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents lbl_cbo_Zone As System.Windows.Forms.Label
    Friend WithEvents cbo_Zone As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cbo_Section As System.Windows.Forms.Label
    Friend WithEvents cbo_Section As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cbo_House_Struct As System.Windows.Forms.Label
    Friend WithEvents cbo_House_Struct As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cbo_Use_Nature As System.Windows.Forms.Label
    Friend WithEvents cbo_Use_Nature As System.Windows.Forms.ComboBox
    Friend WithEvents grpHouseEdit As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_Fw_Fwbm As System.Windows.Forms.Label
    Friend WithEvents Fw_Fwbm As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Fw_FwSzlc As System.Windows.Forms.Label
    Friend WithEvents Fw_FwSzlc As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Fw_FwJg As System.Windows.Forms.Label
    Friend WithEvents Fw_FwJg As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Fw_FwWzxz As System.Windows.Forms.Label
    Friend WithEvents Fw_FwWzxz As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Fw_FwGhyt As System.Windows.Forms.Label
    Friend WithEvents Fw_FwGhyt As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Fw_ZlDz As System.Windows.Forms.Label
    Friend WithEvents Fw_ZlDz As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Fw_LxDh1 As System.Windows.Forms.Label
    Friend WithEvents Fw_LxDh1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Fw_LxDh2 As System.Windows.Forms.Label
    Friend WithEvents Fw_LxDh2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Fw_RkZs As System.Windows.Forms.Label
    Friend WithEvents Fw_RkZs As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Fw_FwID As System.Windows.Forms.Label
    Friend WithEvents Fw_FwID As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Fw_FwFxJg As System.Windows.Forms.Label
    Friend WithEvents Fw_FwFxJg As System.Windows.Forms.TextBox
    Friend WithEvents Fw_DyGs As System.Windows.Forms.Button
    Friend WithEvents Fw_YwCz As System.Windows.Forms.Button
End Class
