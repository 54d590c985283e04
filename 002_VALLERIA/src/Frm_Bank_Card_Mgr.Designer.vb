<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Bank_Card_Mgr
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker()
        Me.cbDateInclude = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCardNo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCardType = New System.Windows.Forms.ComboBox()
        Me.LabelIsEnabled = New System.Windows.Forms.Label()
        Me.txtIsEnabled = New System.Windows.Forms.ComboBox()
        Me.LabelSubject = New System.Windows.Forms.Label()
        Me.txtBankName = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtBankAddress = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCardPerson = New System.Windows.Forms.ComboBox()
        Me.LabelRemark = New System.Windows.Forms.Label()
        Me.txtRemark = New System.Windows.Forms.TextBox()
        Me.CmdQuery = New System.Windows.Forms.Button()
        Me.CmdReset = New System.Windows.Forms.Button()
        Me.CmdClear = New System.Windows.Forms.Button()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.DataView = New System.Windows.Forms.DataGridView()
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
        Me.DataTool.SuspendLayout()
        CType(Me.DataView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DataContextMenu.SuspendLayout()
        Me.CopyContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitMainArea
        '
        Me.SplitMainArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitMainArea.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitMainArea.Location = New System.Drawing.Point(0, 0)
        Me.SplitMainArea.Name = "SplitMainArea"
        Me.SplitMainArea.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitMainArea.Panel1
        '
        Me.SplitMainArea.Panel1.Controls.Add(Me.SplitTitle)
        '
        'SplitMainArea.Panel2
        '
        Me.SplitMainArea.Panel2.Controls.Add(Me.DataView)
        Me.SplitMainArea.Panel2.Controls.Add(Me.rtbDataView)
        Me.SplitMainArea.Panel2.Controls.Add(Me.Splitter1)
        Me.SplitMainArea.Size = New System.Drawing.Size(1020, 560)
        Me.SplitMainArea.SplitterDistance = 120
        Me.SplitMainArea.TabIndex = 0
        '
        'SplitTitle
        '
        Me.SplitTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitTitle.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitTitle.IsSplitterFixed = True
        Me.SplitTitle.Location = New System.Drawing.Point(0, 0)
        Me.SplitTitle.Name = "SplitTitle"
        Me.SplitTitle.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitTitle.Panel1
        '
        Me.SplitTitle.Panel1.Controls.Add(Me.DataTool)
        '
        'SplitTitle.Panel2
        '
        Me.SplitTitle.Panel2.Controls.Add(Me.Label1)
        Me.SplitTitle.Panel2.Controls.Add(Me.dtpStartDate)
        Me.SplitTitle.Panel2.Controls.Add(Me.Label2)
        Me.SplitTitle.Panel2.Controls.Add(Me.dtpEndDate)
        Me.SplitTitle.Panel2.Controls.Add(Me.cbDateInclude)
        Me.SplitTitle.Panel2.Controls.Add(Me.Label5)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtCardNo)
        Me.SplitTitle.Panel2.Controls.Add(Me.Label6)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtCardType)
        Me.SplitTitle.Panel2.Controls.Add(Me.LabelIsEnabled)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtIsEnabled)
        Me.SplitTitle.Panel2.Controls.Add(Me.LabelSubject)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtBankName)
        Me.SplitTitle.Panel2.Controls.Add(Me.Label7)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtBankAddress)
        Me.SplitTitle.Panel2.Controls.Add(Me.Label8)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtCardPerson)
        Me.SplitTitle.Panel2.Controls.Add(Me.LabelRemark)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtRemark)
        Me.SplitTitle.Panel2.Controls.Add(Me.CmdQuery)
        Me.SplitTitle.Panel2.Controls.Add(Me.CmdReset)
        Me.SplitTitle.Panel2.Controls.Add(Me.CmdClear)
        Me.SplitTitle.Size = New System.Drawing.Size(1020, 120)
        Me.SplitTitle.SplitterDistance = 25
        Me.SplitTitle.TabIndex = 1
        '
        'DataTool
        '
        Me.DataTool.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataTool.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DataToolAdd_Add, Me.DataToolMidify, Me.DataToolDelete, Me.ToolStripSeparator1, Me.DataToolRefresh, Me.DataToolViewWay, Me.ToolStripSeparator2, Me.DataToolFirst, Me.DataToolPreview, Me.DataToolNext, Me.DataToolLast, Me.ToolStripSeparator3, Me.DataToolMagnify, Me.DataToolShrink, Me.DataToolRecover, Me.ToolStripSeparator4, Me.DataToolOutData, Me.ToolSep5, Me.DataToolCloseForm})
        Me.DataTool.Location = New System.Drawing.Point(0, 0)
        Me.DataTool.Name = "DataTool"
        Me.DataTool.Size = New System.Drawing.Size(1020, 25)
        Me.DataTool.TabIndex = 0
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
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 20)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "起始日期"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpStartDate
        '
        Me.dtpStartDate.CustomFormat = "yyyy-MM-dd"
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStartDate.Location = New System.Drawing.Point(70, 20)
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.Size = New System.Drawing.Size(100, 21)
        Me.dtpStartDate.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(172, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 20)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "至"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpEndDate
        '
        Me.dtpEndDate.CustomFormat = "yyyy-MM-dd"
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEndDate.Location = New System.Drawing.Point(194, 20)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.Size = New System.Drawing.Size(100, 21)
        Me.dtpEndDate.TabIndex = 13
        '
        'cbDateInclude
        '
        Me.cbDateInclude.Location = New System.Drawing.Point(300, 20)
        Me.cbDateInclude.Name = "cbDateInclude"
        Me.cbDateInclude.Size = New System.Drawing.Size(96, 20)
        Me.cbDateInclude.TabIndex = 14
        Me.cbDateInclude.Text = "按开户日期"
        Me.cbDateInclude.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(400, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "卡号"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCardNo
        '
        Me.txtCardNo.Location = New System.Drawing.Point(450, 20)
        Me.txtCardNo.Name = "txtCardNo"
        Me.txtCardNo.Size = New System.Drawing.Size(120, 21)
        Me.txtCardNo.TabIndex = 16
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(578, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 20)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "卡类型"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCardType
        '
        Me.txtCardType.FormattingEnabled = True
        Me.txtCardType.Location = New System.Drawing.Point(638, 20)
        Me.txtCardType.Name = "txtCardType"
        Me.txtCardType.Size = New System.Drawing.Size(100, 20)
        Me.txtCardType.TabIndex = 18
        '
        'LabelIsEnabled
        '
        Me.LabelIsEnabled.Location = New System.Drawing.Point(746, 20)
        Me.LabelIsEnabled.Name = "LabelIsEnabled"
        Me.LabelIsEnabled.Size = New System.Drawing.Size(58, 20)
        Me.LabelIsEnabled.TabIndex = 19
        Me.LabelIsEnabled.Text = "是否可用"
        Me.LabelIsEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIsEnabled
        '
        Me.txtIsEnabled.FormattingEnabled = True
        Me.txtIsEnabled.Location = New System.Drawing.Point(806, 20)
        Me.txtIsEnabled.Name = "txtIsEnabled"
        Me.txtIsEnabled.Size = New System.Drawing.Size(80, 20)
        Me.txtIsEnabled.TabIndex = 20
        '
        'LabelSubject
        '
        Me.LabelSubject.Location = New System.Drawing.Point(10, 55)
        Me.LabelSubject.Name = "LabelSubject"
        Me.LabelSubject.Size = New System.Drawing.Size(58, 20)
        Me.LabelSubject.TabIndex = 21
        Me.LabelSubject.Text = "开户银行"
        Me.LabelSubject.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBankName
        '
        Me.txtBankName.Location = New System.Drawing.Point(70, 55)
        Me.txtBankName.Name = "txtBankName"
        Me.txtBankName.Size = New System.Drawing.Size(120, 21)
        Me.txtBankName.TabIndex = 22
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(196, 55)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 20)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "银行地址"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBankAddress
        '
        Me.txtBankAddress.Location = New System.Drawing.Point(256, 55)
        Me.txtBankAddress.Name = "txtBankAddress"
        Me.txtBankAddress.Size = New System.Drawing.Size(140, 21)
        Me.txtBankAddress.TabIndex = 24
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(400, 55)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 20)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "持卡人"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCardPerson
        '
        Me.txtCardPerson.FormattingEnabled = True
        Me.txtCardPerson.Location = New System.Drawing.Point(450, 55)
        Me.txtCardPerson.Name = "txtCardPerson"
        Me.txtCardPerson.Size = New System.Drawing.Size(120, 20)
        Me.txtCardPerson.TabIndex = 26
        '
        'LabelRemark
        '
        Me.LabelRemark.Location = New System.Drawing.Point(578, 55)
        Me.LabelRemark.Name = "LabelRemark"
        Me.LabelRemark.Size = New System.Drawing.Size(58, 20)
        Me.LabelRemark.TabIndex = 27
        Me.LabelRemark.Text = "备注"
        Me.LabelRemark.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemark
        '
        Me.txtRemark.Location = New System.Drawing.Point(638, 55)
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Size = New System.Drawing.Size(150, 21)
        Me.txtRemark.TabIndex = 28
        '
        'CmdQuery
        '
        Me.CmdQuery.Location = New System.Drawing.Point(800, 54)
        Me.CmdQuery.Name = "CmdQuery"
        Me.CmdQuery.Size = New System.Drawing.Size(64, 24)
        Me.CmdQuery.TabIndex = 29
        Me.CmdQuery.Text = "查询"
        Me.CmdQuery.UseVisualStyleBackColor = True
        '
        'CmdReset
        '
        Me.CmdReset.Location = New System.Drawing.Point(870, 54)
        Me.CmdReset.Name = "CmdReset"
        Me.CmdReset.Size = New System.Drawing.Size(64, 24)
        Me.CmdReset.TabIndex = 30
        Me.CmdReset.Text = "重置"
        Me.CmdReset.UseVisualStyleBackColor = True
        '
        'CmdClear
        '
        Me.CmdClear.Location = New System.Drawing.Point(940, 54)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.Size = New System.Drawing.Size(64, 24)
        Me.CmdClear.TabIndex = 31
        Me.CmdClear.Text = "清空"
        Me.CmdClear.UseVisualStyleBackColor = True
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(0, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 436)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
        '
        'DataView
        '
        Me.DataView.AllowUserToAddRows = False
        Me.DataView.AllowUserToDeleteRows = False
        Me.DataView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataView.ContextMenuStrip = Me.DataContextMenu
        Me.DataView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataView.Location = New System.Drawing.Point(3, 0)
        Me.DataView.MultiSelect = False
        Me.DataView.Name = "DataView"
        Me.DataView.ReadOnly = True
        Me.DataView.RowTemplate.Height = 23
        Me.DataView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataView.Size = New System.Drawing.Size(1017, 436)
        Me.DataView.TabIndex = 0
        '
        'rtbDataView
        '
        Me.rtbDataView.BackColor = System.Drawing.SystemColors.Window
        Me.rtbDataView.ContextMenuStrip = Me.CopyContextMenu
        Me.rtbDataView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbDataView.Location = New System.Drawing.Point(3, 0)
        Me.rtbDataView.Name = "rtbDataView"
        Me.rtbDataView.ReadOnly = True
        Me.rtbDataView.Size = New System.Drawing.Size(1017, 436)
        Me.rtbDataView.TabIndex = 1
        Me.rtbDataView.Text = ""
        Me.rtbDataView.Visible = False
        '
        'DataContextMenu
        '
        Me.DataContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextTableView, Me.ContextTextView})
        Me.DataContextMenu.Name = "DataContextMenu"
        Me.DataContextMenu.Size = New System.Drawing.Size(125, 48)
        '
        'ContextTableView
        '
        Me.ContextTableView.Name = "ContextTableView"
        Me.ContextTableView.Size = New System.Drawing.Size(124, 22)
        Me.ContextTableView.Text = "表格显示"
        '
        'ContextTextView
        '
        Me.ContextTextView.Name = "ContextTextView"
        Me.ContextTextView.Size = New System.Drawing.Size(124, 22)
        Me.ContextTextView.Text = "文本显示"
        '
        'CopyContextMenu
        '
        Me.CopyContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuSelectAll, Me.ToolStripMenuCopy, Me.ToolStripMenuMagnify, Me.ToolStripMenuShrink, Me.ToolStripMenuRecovery})
        Me.CopyContextMenu.Name = "CopyContextMenu"
        Me.CopyContextMenu.Size = New System.Drawing.Size(146, 114)
        '
        'ToolStripMenuSelectAll
        '
        Me.ToolStripMenuSelectAll.Name = "ToolStripMenuSelectAll"
        Me.ToolStripMenuSelectAll.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuSelectAll.Text = "全选"
        '
        'ToolStripMenuCopy
        '
        Me.ToolStripMenuCopy.Name = "ToolStripMenuCopy"
        Me.ToolStripMenuCopy.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuCopy.Text = "复制"
        '
        'ToolStripMenuMagnify
        '
        Me.ToolStripMenuMagnify.Name = "ToolStripMenuMagnify"
        Me.ToolStripMenuMagnify.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuMagnify.Text = "放大"
        '
        'ToolStripMenuShrink
        '
        Me.ToolStripMenuShrink.Name = "ToolStripMenuShrink"
        Me.ToolStripMenuShrink.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuShrink.Text = "缩小"
        '
        'ToolStripMenuRecovery
        '
        Me.ToolStripMenuRecovery.Name = "ToolStripMenuRecovery"
        Me.ToolStripMenuRecovery.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuRecovery.Text = "还原"
        '
        'Frm_Bank_Card_Mgr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1020, 560)
        Me.Controls.Add(Me.SplitMainArea)
        Me.Name = "Frm_Bank_Card_Mgr"
        Me.ShowInTaskbar = False
        Me.Text = "银行卡管理"
        Me.SplitMainArea.Panel1.ResumeLayout(False)
        Me.SplitMainArea.Panel2.ResumeLayout(False)
        Me.SplitMainArea.ResumeLayout(False)
        Me.SplitTitle.Panel1.ResumeLayout(False)
        Me.SplitTitle.Panel1.PerformLayout()
        Me.SplitTitle.Panel2.ResumeLayout(False)
        Me.SplitTitle.Panel2.PerformLayout()
        Me.SplitTitle.ResumeLayout(False)
        Me.DataTool.ResumeLayout(False)
        Me.DataTool.PerformLayout()
        CType(Me.DataView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DataContextMenu.ResumeLayout(False)
        Me.CopyContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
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
    Friend WithEvents txtCardPerson As System.Windows.Forms.ComboBox
    Friend WithEvents LabelIsEnabled As System.Windows.Forms.Label
    Friend WithEvents LabelRemark As System.Windows.Forms.Label
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents LabelSubject As System.Windows.Forms.Label
    Friend WithEvents txtBankName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCardNo As System.Windows.Forms.TextBox
    Friend WithEvents cbDateInclude As System.Windows.Forms.CheckBox
    Friend WithEvents txtCardType As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtBankAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtIsEnabled As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CopyContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuMagnify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuShrink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuRecovery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rtbDataView As System.Windows.Forms.RichTextBox
    Friend WithEvents DataView As System.Windows.Forms.DataGridView
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents CmdReset As System.Windows.Forms.Button
    Friend WithEvents CmdQuery As System.Windows.Forms.Button
    Friend WithEvents Out_Dg As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents DataToolAdd_Add As ToolStripButton
End Class
