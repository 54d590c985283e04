<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_FixedAssets_Mgr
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
        Me.DataToolSave = New System.Windows.Forms.ToolStripButton()
        Me.DataToolCancel = New System.Windows.Forms.ToolStripButton()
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
        Me.btnHistory = New System.Windows.Forms.ToolStripButton()
        Me.PrintButton1 = New System.Windows.Forms.ToolStripButton()
        Me.EditButton1 = New System.Windows.Forms.ToolStripButton()
        Me.btn_Save = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.DataToolOutData = New System.Windows.Forms.ToolStripButton()
        Me.ToolSep5 = New System.Windows.Forms.ToolStripSeparator()
        Me.DataToolCloseForm = New System.Windows.Forms.ToolStripButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAssetName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtAssetType = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtAcquirePerson = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtAcquireWay = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtDepreciationWay = New System.Windows.Forms.ComboBox()
        Me.LabelIsEnabled = New System.Windows.Forms.Label()
        Me.txtScrapWay = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSituation = New System.Windows.Forms.ComboBox()
        Me.LabelRemark = New System.Windows.Forms.Label()
        Me.txtRemark = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtStartAmt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtEndAmt = New System.Windows.Forms.TextBox()
        Me.lbl_txtSearchKey = New System.Windows.Forms.Label()
        Me.txtSearchKey = New System.Windows.Forms.TextBox()
        Me.lbl_txtFixedName_Part = New System.Windows.Forms.Label()
        Me.txtFixedName_Part = New System.Windows.Forms.TextBox()
        Me.lbl_txtXingHaoPart = New System.Windows.Forms.Label()
        Me.txtXingHaoPart = New System.Windows.Forms.TextBox()
        Me.lbl_txtBoughtCodePart = New System.Windows.Forms.Label()
        Me.txtBoughtCodePart = New System.Windows.Forms.TextBox()
        Me.lbl_txtBrand_Part = New System.Windows.Forms.Label()
        Me.txtBrand_Part = New System.Windows.Forms.ComboBox()
        Me.lbl_txtInoutType = New System.Windows.Forms.Label()
        Me.txtInoutType = New System.Windows.Forms.ComboBox()
        Me.lbl_txtDepartmentName = New System.Windows.Forms.Label()
        Me.txtDepartmentName = New System.Windows.Forms.ComboBox()
        Me.lbl_txtProvider_Part = New System.Windows.Forms.Label()
        Me.txtProvider_Part = New System.Windows.Forms.TextBox()
        Me.lbl_cbxSelectType = New System.Windows.Forms.Label()
        Me.cbxSelectType = New System.Windows.Forms.ComboBox()
        Me.cbDateInclude = New System.Windows.Forms.CheckBox()
        Me.lgSelectBy = New System.Windows.Forms.Label()
        Me.CmdQuery = New System.Windows.Forms.Button()
        Me.CmdReset = New System.Windows.Forms.Button()
        Me.CmdClear = New System.Windows.Forms.Button()
        Me.GroupBoxEdit = New System.Windows.Forms.GroupBox()
        Me.chkGroupByAmount = New System.Windows.Forms.CheckBox()
        Me.lbl_txtSearchMonth_limit1 = New System.Windows.Forms.Label()
        Me.txtSearchMonth_limit1 = New System.Windows.Forms.TextBox()
        Me.lbl_txtSearchMonth_limit2 = New System.Windows.Forms.Label()
        Me.txtSearchMonth_limit2 = New System.Windows.Forms.TextBox()
        Me.lbl_cboSearchDeviceType = New System.Windows.Forms.Label()
        Me.cboSearchDeviceType = New System.Windows.Forms.ComboBox()
        Me.lbl_cboSearchOther = New System.Windows.Forms.Label()
        Me.cboSearchOther = New System.Windows.Forms.ComboBox()
        Me.lbl_txtAssetKind = New System.Windows.Forms.Label()
        Me.txtAssetKind = New System.Windows.Forms.ComboBox()
        Me.lbl_txtSpec = New System.Windows.Forms.Label()
        Me.txtSpec = New System.Windows.Forms.ComboBox()
        Me.lbl_txtUserDepart = New System.Windows.Forms.Label()
        Me.txtUserDepart = New System.Windows.Forms.ComboBox()
        Me.lbl_txtPurchaseTime = New System.Windows.Forms.Label()
        Me.txtPurchaseTime = New System.Windows.Forms.ComboBox()
        Me.lbl_txtAvailable = New System.Windows.Forms.Label()
        Me.txtAvailable = New System.Windows.Forms.ComboBox()
        Me.lbl_txtLocation = New System.Windows.Forms.Label()
        Me.txtLocation = New System.Windows.Forms.TextBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.LabelReturnInfo = New System.Windows.Forms.Label()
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
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.DataTool.SuspendLayout()
        Me.GroupBoxEdit.SuspendLayout()
        CType(Me.DataView, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.SplitMainArea.SplitterDistance = 240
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
        Me.SplitTitle.Size = New System.Drawing.Size(960, 215)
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
        Me.SplitTitle.Panel2.Controls.Add(Me.txtAssetName)
        Me.SplitTitle.Panel2.Controls.Add(Me.Label6)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtAssetType)
        Me.SplitTitle.Panel2.Controls.Add(Me.Label9)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtAcquirePerson)
        Me.SplitTitle.Panel2.Controls.Add(Me.Label7)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtAcquireWay)
        Me.SplitTitle.Panel2.Controls.Add(Me.Label12)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtDepreciationWay)
        Me.SplitTitle.Panel2.Controls.Add(Me.LabelIsEnabled)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtScrapWay)
        Me.SplitTitle.Panel2.Controls.Add(Me.Label8)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtSituation)
        Me.SplitTitle.Panel2.Controls.Add(Me.LabelRemark)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtRemark)
        Me.SplitTitle.Panel2.Controls.Add(Me.Label1)
        Me.SplitTitle.Panel2.Controls.Add(Me.dtpStartDate)
        Me.SplitTitle.Panel2.Controls.Add(Me.Label2)
        Me.SplitTitle.Panel2.Controls.Add(Me.dtpEndDate)
        Me.SplitTitle.Panel2.Controls.Add(Me.Label3)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtStartAmt)
        Me.SplitTitle.Panel2.Controls.Add(Me.Label4)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtEndAmt)
        Me.SplitTitle.Panel2.Controls.Add(Me.lbl_txtSearchKey)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtSearchKey)
        Me.SplitTitle.Panel2.Controls.Add(Me.lbl_txtFixedName_Part)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtFixedName_Part)
        Me.SplitTitle.Panel2.Controls.Add(Me.lbl_txtXingHaoPart)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtXingHaoPart)
        Me.SplitTitle.Panel2.Controls.Add(Me.lbl_txtBoughtCodePart)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtBoughtCodePart)
        Me.SplitTitle.Panel2.Controls.Add(Me.lbl_txtBrand_Part)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtBrand_Part)
        Me.SplitTitle.Panel2.Controls.Add(Me.lbl_txtInoutType)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtInoutType)
        Me.SplitTitle.Panel2.Controls.Add(Me.lbl_txtDepartmentName)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtDepartmentName)
        Me.SplitTitle.Panel2.Controls.Add(Me.lbl_txtProvider_Part)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtProvider_Part)
        Me.SplitTitle.Panel2.Controls.Add(Me.lbl_cbxSelectType)
        Me.SplitTitle.Panel2.Controls.Add(Me.cbxSelectType)
        Me.SplitTitle.Panel2.Controls.Add(Me.cbDateInclude)
        Me.SplitTitle.Panel2.Controls.Add(Me.lgSelectBy)
        Me.SplitTitle.Panel2.Controls.Add(Me.CmdQuery)
        Me.SplitTitle.Panel2.Controls.Add(Me.CmdReset)
        Me.SplitTitle.Panel2.Controls.Add(Me.CmdClear)
        Me.SplitTitle.Panel2.Controls.Add(Me.GroupBoxEdit)
        Me.SplitTitle.Panel2.Controls.Add(Me.chkGroupByAmount)
        Me.SplitTitle.Panel2.Controls.Add(Me.lbl_txtSearchMonth_limit1)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtSearchMonth_limit1)
        Me.SplitTitle.Panel2.Controls.Add(Me.lbl_txtSearchMonth_limit2)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtSearchMonth_limit2)
        Me.SplitTitle.Panel2.Controls.Add(Me.lbl_cboSearchDeviceType)
        Me.SplitTitle.Panel2.Controls.Add(Me.cboSearchDeviceType)
        Me.SplitTitle.Panel2.Controls.Add(Me.lbl_cboSearchOther)
        Me.SplitTitle.Panel2.Controls.Add(Me.cboSearchOther)
        '
        'DataTool
        '
        Me.DataTool.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DataToolAdd_Add, Me.DataToolMidify, Me.DataToolDelete, Me.DataToolSave, Me.DataToolCancel, Me.ToolStripSeparator1, Me.DataToolRefresh, Me.DataToolViewWay, Me.ToolStripSeparator2, Me.DataToolFirst, Me.DataToolPreview, Me.DataToolNext, Me.DataToolLast, Me.ToolStripSeparator3, Me.DataToolMagnify, Me.DataToolShrink, Me.DataToolRecover, Me.btnHistory, Me.PrintButton1, Me.EditButton1, Me.btn_Save, Me.ToolStripSeparator4, Me.DataToolOutData, Me.ToolSep5, Me.DataToolCloseForm})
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
        'DataToolSave
        '
        Me.DataToolSave.Name = "DataToolSave"
        Me.DataToolSave.Text = "保存"
        Me.DataToolSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'DataToolCancel
        '
        Me.DataToolCancel.Name = "DataToolCancel"
        Me.DataToolCancel.Text = "取消"
        Me.DataToolCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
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
        'btnHistory
        '
        Me.btnHistory.Name = "btnHistory"
        Me.btnHistory.Text = "历史查询"
        Me.btnHistory.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'PrintButton1
        '
        Me.PrintButton1.Name = "PrintButton1"
        Me.PrintButton1.Text = "打印"
        Me.PrintButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'EditButton1
        '
        Me.EditButton1.Name = "EditButton1"
        Me.EditButton1.Text = "编辑"
        Me.EditButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'btn_Save
        '
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Text = "保存文本"
        Me.btn_Save.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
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
        Me.Label5.TabIndex = 30
        Me.Label5.Text = "资产名称:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAssetName
        '
        Me.txtAssetName.Location = New System.Drawing.Point(72, 6)
        Me.txtAssetName.Name = "txtAssetName"
        Me.txtAssetName.Size = New System.Drawing.Size(130, 21)
        Me.txtAssetName.TabIndex = 31
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(211, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 17)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "资产类别:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAssetType
        '
        Me.txtAssetType.Location = New System.Drawing.Point(277, 6)
        Me.txtAssetType.Name = "txtAssetType"
        Me.txtAssetType.Size = New System.Drawing.Size(130, 20)
        Me.txtAssetType.TabIndex = 33
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(416, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 17)
        Me.Label9.TabIndex = 34
        Me.Label9.Text = "使用人:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAcquirePerson
        '
        Me.txtAcquirePerson.Location = New System.Drawing.Point(482, 6)
        Me.txtAcquirePerson.Name = "txtAcquirePerson"
        Me.txtAcquirePerson.Size = New System.Drawing.Size(130, 20)
        Me.txtAcquirePerson.TabIndex = 35
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(621, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 17)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "增加方式:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAcquireWay
        '
        Me.txtAcquireWay.Location = New System.Drawing.Point(687, 6)
        Me.txtAcquireWay.Name = "txtAcquireWay"
        Me.txtAcquireWay.Size = New System.Drawing.Size(130, 20)
        Me.txtAcquireWay.TabIndex = 37
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(6, 36)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 17)
        Me.Label12.TabIndex = 38
        Me.Label12.Text = "折旧方法:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDepreciationWay
        '
        Me.txtDepreciationWay.Location = New System.Drawing.Point(72, 33)
        Me.txtDepreciationWay.Name = "txtDepreciationWay"
        Me.txtDepreciationWay.Size = New System.Drawing.Size(130, 20)
        Me.txtDepreciationWay.TabIndex = 39
        '
        'LabelIsEnabled
        '
        Me.LabelIsEnabled.Location = New System.Drawing.Point(211, 36)
        Me.LabelIsEnabled.Name = "LabelIsEnabled"
        Me.LabelIsEnabled.Size = New System.Drawing.Size(64, 17)
        Me.LabelIsEnabled.TabIndex = 40
        Me.LabelIsEnabled.Text = "减少方式:"
        Me.LabelIsEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtScrapWay
        '
        Me.txtScrapWay.Location = New System.Drawing.Point(277, 33)
        Me.txtScrapWay.Name = "txtScrapWay"
        Me.txtScrapWay.Size = New System.Drawing.Size(130, 20)
        Me.txtScrapWay.TabIndex = 41
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(416, 36)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 17)
        Me.Label8.TabIndex = 42
        Me.Label8.Text = "状态:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSituation
        '
        Me.txtSituation.Location = New System.Drawing.Point(482, 33)
        Me.txtSituation.Name = "txtSituation"
        Me.txtSituation.Size = New System.Drawing.Size(130, 20)
        Me.txtSituation.TabIndex = 43
        '
        'LabelRemark
        '
        Me.LabelRemark.Location = New System.Drawing.Point(621, 36)
        Me.LabelRemark.Name = "LabelRemark"
        Me.LabelRemark.Size = New System.Drawing.Size(64, 17)
        Me.LabelRemark.TabIndex = 44
        Me.LabelRemark.Text = "备注:"
        Me.LabelRemark.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemark
        '
        Me.txtRemark.Location = New System.Drawing.Point(687, 33)
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Size = New System.Drawing.Size(130, 21)
        Me.txtRemark.TabIndex = 45
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 17)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "购置日期:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpStartDate
        '
        Me.dtpStartDate.Location = New System.Drawing.Point(72, 60)
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.Size = New System.Drawing.Size(130, 21)
        Me.dtpStartDate.TabIndex = 47
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(211, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 17)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "至:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpEndDate
        '
        Me.dtpEndDate.Location = New System.Drawing.Point(277, 60)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.Size = New System.Drawing.Size(130, 21)
        Me.dtpEndDate.TabIndex = 49
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(416, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 17)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "金额从:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtStartAmt
        '
        Me.txtStartAmt.Location = New System.Drawing.Point(482, 60)
        Me.txtStartAmt.Name = "txtStartAmt"
        Me.txtStartAmt.Size = New System.Drawing.Size(130, 21)
        Me.txtStartAmt.TabIndex = 51
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(621, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 17)
        Me.Label4.TabIndex = 52
        Me.Label4.Text = "到:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEndAmt
        '
        Me.txtEndAmt.Location = New System.Drawing.Point(687, 60)
        Me.txtEndAmt.Name = "txtEndAmt"
        Me.txtEndAmt.Size = New System.Drawing.Size(130, 21)
        Me.txtEndAmt.TabIndex = 53
        '
        'lbl_txtSearchKey
        '
        Me.lbl_txtSearchKey.Location = New System.Drawing.Point(6, 90)
        Me.lbl_txtSearchKey.Name = "lbl_txtSearchKey"
        Me.lbl_txtSearchKey.Size = New System.Drawing.Size(64, 17)
        Me.lbl_txtSearchKey.TabIndex = 54
        Me.lbl_txtSearchKey.Text = "编号:"
        Me.lbl_txtSearchKey.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSearchKey
        '
        Me.txtSearchKey.Location = New System.Drawing.Point(72, 87)
        Me.txtSearchKey.Name = "txtSearchKey"
        Me.txtSearchKey.Size = New System.Drawing.Size(130, 21)
        Me.txtSearchKey.TabIndex = 55
        '
        'lbl_txtFixedName_Part
        '
        Me.lbl_txtFixedName_Part.Location = New System.Drawing.Point(211, 90)
        Me.lbl_txtFixedName_Part.Name = "lbl_txtFixedName_Part"
        Me.lbl_txtFixedName_Part.Size = New System.Drawing.Size(64, 17)
        Me.lbl_txtFixedName_Part.TabIndex = 56
        Me.lbl_txtFixedName_Part.Text = "名称:"
        Me.lbl_txtFixedName_Part.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFixedName_Part
        '
        Me.txtFixedName_Part.Location = New System.Drawing.Point(277, 87)
        Me.txtFixedName_Part.Name = "txtFixedName_Part"
        Me.txtFixedName_Part.Size = New System.Drawing.Size(130, 21)
        Me.txtFixedName_Part.TabIndex = 57
        '
        'lbl_txtXingHaoPart
        '
        Me.lbl_txtXingHaoPart.Location = New System.Drawing.Point(416, 90)
        Me.lbl_txtXingHaoPart.Name = "lbl_txtXingHaoPart"
        Me.lbl_txtXingHaoPart.Size = New System.Drawing.Size(64, 17)
        Me.lbl_txtXingHaoPart.TabIndex = 58
        Me.lbl_txtXingHaoPart.Text = "型号:"
        Me.lbl_txtXingHaoPart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtXingHaoPart
        '
        Me.txtXingHaoPart.Location = New System.Drawing.Point(482, 87)
        Me.txtXingHaoPart.Name = "txtXingHaoPart"
        Me.txtXingHaoPart.Size = New System.Drawing.Size(130, 21)
        Me.txtXingHaoPart.TabIndex = 59
        '
        'lbl_txtBoughtCodePart
        '
        Me.lbl_txtBoughtCodePart.Location = New System.Drawing.Point(621, 90)
        Me.lbl_txtBoughtCodePart.Name = "lbl_txtBoughtCodePart"
        Me.lbl_txtBoughtCodePart.Visible = False
        Me.lbl_txtBoughtCodePart.Size = New System.Drawing.Size(64, 17)
        Me.lbl_txtBoughtCodePart.TabIndex = 60
        Me.lbl_txtBoughtCodePart.Text = "购置单号:"
        Me.lbl_txtBoughtCodePart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBoughtCodePart
        '
        Me.txtBoughtCodePart.Location = New System.Drawing.Point(687, 87)
        Me.txtBoughtCodePart.Name = "txtBoughtCodePart"
        Me.txtBoughtCodePart.Visible = False
        Me.txtBoughtCodePart.Size = New System.Drawing.Size(130, 21)
        Me.txtBoughtCodePart.TabIndex = 61
        '
        'lbl_txtBrand_Part
        '
        Me.lbl_txtBrand_Part.Location = New System.Drawing.Point(6, 117)
        Me.lbl_txtBrand_Part.Name = "lbl_txtBrand_Part"
        Me.lbl_txtBrand_Part.Visible = False
        Me.lbl_txtBrand_Part.Size = New System.Drawing.Size(64, 17)
        Me.lbl_txtBrand_Part.TabIndex = 62
        Me.lbl_txtBrand_Part.Text = "品牌:"
        Me.lbl_txtBrand_Part.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBrand_Part
        '
        Me.txtBrand_Part.Location = New System.Drawing.Point(72, 114)
        Me.txtBrand_Part.Name = "txtBrand_Part"
        Me.txtBrand_Part.Visible = False
        Me.txtBrand_Part.Size = New System.Drawing.Size(130, 20)
        Me.txtBrand_Part.TabIndex = 63
        '
        'lbl_txtInoutType
        '
        Me.lbl_txtInoutType.Location = New System.Drawing.Point(211, 117)
        Me.lbl_txtInoutType.Name = "lbl_txtInoutType"
        Me.lbl_txtInoutType.Visible = False
        Me.lbl_txtInoutType.Size = New System.Drawing.Size(64, 17)
        Me.lbl_txtInoutType.TabIndex = 64
        Me.lbl_txtInoutType.Text = "出入类型:"
        Me.lbl_txtInoutType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInoutType
        '
        Me.txtInoutType.Location = New System.Drawing.Point(277, 114)
        Me.txtInoutType.Name = "txtInoutType"
        Me.txtInoutType.Visible = False
        Me.txtInoutType.Size = New System.Drawing.Size(130, 20)
        Me.txtInoutType.TabIndex = 65
        '
        'lbl_txtDepartmentName
        '
        Me.lbl_txtDepartmentName.Location = New System.Drawing.Point(416, 117)
        Me.lbl_txtDepartmentName.Name = "lbl_txtDepartmentName"
        Me.lbl_txtDepartmentName.Visible = False
        Me.lbl_txtDepartmentName.Size = New System.Drawing.Size(64, 17)
        Me.lbl_txtDepartmentName.TabIndex = 66
        Me.lbl_txtDepartmentName.Text = "部门:"
        Me.lbl_txtDepartmentName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDepartmentName
        '
        Me.txtDepartmentName.Location = New System.Drawing.Point(482, 114)
        Me.txtDepartmentName.Name = "txtDepartmentName"
        Me.txtDepartmentName.Visible = False
        Me.txtDepartmentName.Size = New System.Drawing.Size(130, 20)
        Me.txtDepartmentName.TabIndex = 67
        '
        'lbl_txtProvider_Part
        '
        Me.lbl_txtProvider_Part.Location = New System.Drawing.Point(621, 117)
        Me.lbl_txtProvider_Part.Name = "lbl_txtProvider_Part"
        Me.lbl_txtProvider_Part.Visible = False
        Me.lbl_txtProvider_Part.Size = New System.Drawing.Size(64, 17)
        Me.lbl_txtProvider_Part.TabIndex = 68
        Me.lbl_txtProvider_Part.Text = "供应商:"
        Me.lbl_txtProvider_Part.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtProvider_Part
        '
        Me.txtProvider_Part.Location = New System.Drawing.Point(687, 114)
        Me.txtProvider_Part.Name = "txtProvider_Part"
        Me.txtProvider_Part.Visible = False
        Me.txtProvider_Part.Size = New System.Drawing.Size(130, 21)
        Me.txtProvider_Part.TabIndex = 69
        '
        'lbl_cbxSelectType
        '
        Me.lbl_cbxSelectType.Location = New System.Drawing.Point(6, 144)
        Me.lbl_cbxSelectType.Name = "lbl_cbxSelectType"
        Me.lbl_cbxSelectType.Visible = False
        Me.lbl_cbxSelectType.Size = New System.Drawing.Size(64, 17)
        Me.lbl_cbxSelectType.TabIndex = 70
        Me.lbl_cbxSelectType.Text = "查询类型:"
        Me.lbl_cbxSelectType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxSelectType
        '
        Me.cbxSelectType.Location = New System.Drawing.Point(72, 141)
        Me.cbxSelectType.Name = "cbxSelectType"
        Me.cbxSelectType.Visible = False
        Me.cbxSelectType.Size = New System.Drawing.Size(130, 20)
        Me.cbxSelectType.TabIndex = 71
        '
        'cbDateInclude
        '
        Me.cbDateInclude.Location = New System.Drawing.Point(210, 141)
        Me.cbDateInclude.Name = "cbDateInclude"
        Me.cbDateInclude.Size = New System.Drawing.Size(90, 17)
        Me.cbDateInclude.TabIndex = 72
        Me.cbDateInclude.Text = "按日期查询"
        Me.cbDateInclude.UseVisualStyleBackColor = True
        '
        'lgSelectBy
        '
        Me.lgSelectBy.Location = New System.Drawing.Point(420, 144)
        Me.lgSelectBy.Name = "lgSelectBy"
        Me.lgSelectBy.TabIndex = 73
        Me.lgSelectBy.Text = "（+附加查询语句）"
        Me.lgSelectBy.AutoSize = True
        '
        'CmdQuery
        '
        Me.CmdQuery.Location = New System.Drawing.Point(620, 138)
        Me.CmdQuery.Name = "CmdQuery"
        Me.CmdQuery.Size = New System.Drawing.Size(64, 24)
        Me.CmdQuery.TabIndex = 74
        Me.CmdQuery.Text = "查询"
        Me.CmdQuery.UseVisualStyleBackColor = True
        '
        'CmdReset
        '
        Me.CmdReset.Location = New System.Drawing.Point(690, 138)
        Me.CmdReset.Name = "CmdReset"
        Me.CmdReset.Size = New System.Drawing.Size(64, 24)
        Me.CmdReset.TabIndex = 75
        Me.CmdReset.Text = "重置"
        Me.CmdReset.UseVisualStyleBackColor = True
        '
        'CmdClear
        '
        Me.CmdClear.Location = New System.Drawing.Point(760, 138)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.Size = New System.Drawing.Size(64, 24)
        Me.CmdClear.TabIndex = 76
        Me.CmdClear.Text = "清空"
        Me.CmdClear.UseVisualStyleBackColor = True
        '
        'GroupBoxEdit
        '
        Me.GroupBoxEdit.Controls.Add(Me.lbl_txtAssetKind)
        Me.GroupBoxEdit.Controls.Add(Me.txtAssetKind)
        Me.GroupBoxEdit.Controls.Add(Me.lbl_txtSpec)
        Me.GroupBoxEdit.Controls.Add(Me.txtSpec)
        Me.GroupBoxEdit.Controls.Add(Me.lbl_txtUserDepart)
        Me.GroupBoxEdit.Controls.Add(Me.txtUserDepart)
        Me.GroupBoxEdit.Controls.Add(Me.lbl_txtPurchaseTime)
        Me.GroupBoxEdit.Controls.Add(Me.txtPurchaseTime)
        Me.GroupBoxEdit.Controls.Add(Me.lbl_txtAvailable)
        Me.GroupBoxEdit.Controls.Add(Me.txtAvailable)
        Me.GroupBoxEdit.Controls.Add(Me.lbl_txtLocation)
        Me.GroupBoxEdit.Controls.Add(Me.txtLocation)
        Me.GroupBoxEdit.Location = New System.Drawing.Point(830, 0)
        Me.GroupBoxEdit.Name = "GroupBoxEdit"
        Me.GroupBoxEdit.Size = New System.Drawing.Size(200, 184)
        Me.GroupBoxEdit.TabIndex = 77
        Me.GroupBoxEdit.Text = "编辑"
        '
        'chkGroupByAmount
        '
        Me.chkGroupByAmount.Location = New System.Drawing.Point(6, 168)
        Me.chkGroupByAmount.Name = "chkGroupByAmount"
        Me.chkGroupByAmount.Size = New System.Drawing.Size(100, 17)
        Me.chkGroupByAmount.TabIndex = 78
        Me.chkGroupByAmount.Text = "按金额分组"
        Me.chkGroupByAmount.UseVisualStyleBackColor = True
        '
        'lbl_txtSearchMonth_limit1
        '
        Me.lbl_txtSearchMonth_limit1.Location = New System.Drawing.Point(108, 171)
        Me.lbl_txtSearchMonth_limit1.Name = "lbl_txtSearchMonth_limit1"
        Me.lbl_txtSearchMonth_limit1.Size = New System.Drawing.Size(48, 17)
        Me.lbl_txtSearchMonth_limit1.TabIndex = 79
        Me.lbl_txtSearchMonth_limit1.Text = "月数从:"
        Me.lbl_txtSearchMonth_limit1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSearchMonth_limit1
        '
        Me.txtSearchMonth_limit1.Location = New System.Drawing.Point(158, 168)
        Me.txtSearchMonth_limit1.Name = "txtSearchMonth_limit1"
        Me.txtSearchMonth_limit1.Size = New System.Drawing.Size(50, 21)
        Me.txtSearchMonth_limit1.TabIndex = 80
        '
        'lbl_txtSearchMonth_limit2
        '
        Me.lbl_txtSearchMonth_limit2.Location = New System.Drawing.Point(210, 171)
        Me.lbl_txtSearchMonth_limit2.Name = "lbl_txtSearchMonth_limit2"
        Me.lbl_txtSearchMonth_limit2.Size = New System.Drawing.Size(30, 17)
        Me.lbl_txtSearchMonth_limit2.TabIndex = 81
        Me.lbl_txtSearchMonth_limit2.Text = "到:"
        Me.lbl_txtSearchMonth_limit2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSearchMonth_limit2
        '
        Me.txtSearchMonth_limit2.Location = New System.Drawing.Point(242, 168)
        Me.txtSearchMonth_limit2.Name = "txtSearchMonth_limit2"
        Me.txtSearchMonth_limit2.Size = New System.Drawing.Size(50, 21)
        Me.txtSearchMonth_limit2.TabIndex = 82
        '
        'lbl_cboSearchDeviceType
        '
        Me.lbl_cboSearchDeviceType.Location = New System.Drawing.Point(300, 171)
        Me.lbl_cboSearchDeviceType.Name = "lbl_cboSearchDeviceType"
        Me.lbl_cboSearchDeviceType.Size = New System.Drawing.Size(64, 17)
        Me.lbl_cboSearchDeviceType.TabIndex = 83
        Me.lbl_cboSearchDeviceType.Text = "设备类型:"
        Me.lbl_cboSearchDeviceType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSearchDeviceType
        '
        Me.cboSearchDeviceType.Location = New System.Drawing.Point(366, 168)
        Me.cboSearchDeviceType.Name = "cboSearchDeviceType"
        Me.cboSearchDeviceType.Size = New System.Drawing.Size(130, 20)
        Me.cboSearchDeviceType.TabIndex = 84
        '
        'lbl_cboSearchOther
        '
        Me.lbl_cboSearchOther.Location = New System.Drawing.Point(505, 171)
        Me.lbl_cboSearchOther.Name = "lbl_cboSearchOther"
        Me.lbl_cboSearchOther.Size = New System.Drawing.Size(64, 17)
        Me.lbl_cboSearchOther.TabIndex = 85
        Me.lbl_cboSearchOther.Text = "其他:"
        Me.lbl_cboSearchOther.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSearchOther
        '
        Me.cboSearchOther.Location = New System.Drawing.Point(571, 168)
        Me.cboSearchOther.Name = "cboSearchOther"
        Me.cboSearchOther.Size = New System.Drawing.Size(130, 20)
        Me.cboSearchOther.TabIndex = 86
        '
        'lbl_txtAssetKind
        '
        Me.lbl_txtAssetKind.Location = New System.Drawing.Point(6, 19)
        Me.lbl_txtAssetKind.Name = "lbl_txtAssetKind"
        Me.lbl_txtAssetKind.Size = New System.Drawing.Size(64, 17)
        Me.lbl_txtAssetKind.TabIndex = 87
        Me.lbl_txtAssetKind.Text = "资产种类:"
        Me.lbl_txtAssetKind.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAssetKind
        '
        Me.txtAssetKind.Location = New System.Drawing.Point(72, 16)
        Me.txtAssetKind.Name = "txtAssetKind"
        Me.txtAssetKind.Size = New System.Drawing.Size(120, 20)
        Me.txtAssetKind.TabIndex = 88
        '
        'lbl_txtSpec
        '
        Me.lbl_txtSpec.Location = New System.Drawing.Point(6, 46)
        Me.lbl_txtSpec.Name = "lbl_txtSpec"
        Me.lbl_txtSpec.Size = New System.Drawing.Size(64, 17)
        Me.lbl_txtSpec.TabIndex = 89
        Me.lbl_txtSpec.Text = "规格:"
        Me.lbl_txtSpec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSpec
        '
        Me.txtSpec.Location = New System.Drawing.Point(72, 43)
        Me.txtSpec.Name = "txtSpec"
        Me.txtSpec.Size = New System.Drawing.Size(120, 20)
        Me.txtSpec.TabIndex = 90
        '
        'lbl_txtUserDepart
        '
        Me.lbl_txtUserDepart.Location = New System.Drawing.Point(6, 73)
        Me.lbl_txtUserDepart.Name = "lbl_txtUserDepart"
        Me.lbl_txtUserDepart.Size = New System.Drawing.Size(64, 17)
        Me.lbl_txtUserDepart.TabIndex = 91
        Me.lbl_txtUserDepart.Text = "使用部门:"
        Me.lbl_txtUserDepart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserDepart
        '
        Me.txtUserDepart.Location = New System.Drawing.Point(72, 70)
        Me.txtUserDepart.Name = "txtUserDepart"
        Me.txtUserDepart.Size = New System.Drawing.Size(120, 20)
        Me.txtUserDepart.TabIndex = 92
        '
        'lbl_txtPurchaseTime
        '
        Me.lbl_txtPurchaseTime.Location = New System.Drawing.Point(6, 100)
        Me.lbl_txtPurchaseTime.Name = "lbl_txtPurchaseTime"
        Me.lbl_txtPurchaseTime.Size = New System.Drawing.Size(64, 17)
        Me.lbl_txtPurchaseTime.TabIndex = 93
        Me.lbl_txtPurchaseTime.Text = "选购时间:"
        Me.lbl_txtPurchaseTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPurchaseTime
        '
        Me.txtPurchaseTime.Location = New System.Drawing.Point(72, 97)
        Me.txtPurchaseTime.Name = "txtPurchaseTime"
        Me.txtPurchaseTime.Size = New System.Drawing.Size(120, 20)
        Me.txtPurchaseTime.TabIndex = 94
        '
        'lbl_txtAvailable
        '
        Me.lbl_txtAvailable.Location = New System.Drawing.Point(6, 127)
        Me.lbl_txtAvailable.Name = "lbl_txtAvailable"
        Me.lbl_txtAvailable.Size = New System.Drawing.Size(64, 17)
        Me.lbl_txtAvailable.TabIndex = 95
        Me.lbl_txtAvailable.Text = "可用情况:"
        Me.lbl_txtAvailable.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAvailable
        '
        Me.txtAvailable.Location = New System.Drawing.Point(72, 124)
        Me.txtAvailable.Name = "txtAvailable"
        Me.txtAvailable.Size = New System.Drawing.Size(120, 20)
        Me.txtAvailable.TabIndex = 96
        '
        'lbl_txtLocation
        '
        Me.lbl_txtLocation.Location = New System.Drawing.Point(6, 154)
        Me.lbl_txtLocation.Name = "lbl_txtLocation"
        Me.lbl_txtLocation.Size = New System.Drawing.Size(64, 17)
        Me.lbl_txtLocation.TabIndex = 97
        Me.lbl_txtLocation.Text = "存放地点:"
        Me.lbl_txtLocation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLocation
        '
        Me.txtLocation.Location = New System.Drawing.Point(72, 151)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(120, 21)
        Me.txtLocation.TabIndex = 98
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Size = New System.Drawing.Size(960, 340)
        Me.SplitContainer1.TabIndex = 99
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.SplitterDistance = 22
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelReturnInfo)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.DataView)
        Me.SplitContainer1.Panel2.Controls.Add(Me.rtbDataView)
        '
        'LabelReturnInfo
        '
        Me.LabelReturnInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelReturnInfo.Name = "LabelReturnInfo"
        Me.LabelReturnInfo.TabIndex = 100
        Me.LabelReturnInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataView
        '
        Me.DataView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataView.Name = "DataView"
        Me.DataView.TabIndex = 101
        Me.DataView.AllowUserToAddRows = False
        Me.DataView.AllowUserToDeleteRows = False
        Me.DataView.ReadOnly = True
        Me.DataView.MultiSelect = False
        Me.DataView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataView.ContextMenuStrip = Me.DataContextMenu
        Me.DataView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        '
        'rtbDataView
        '
        Me.rtbDataView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbDataView.Name = "rtbDataView"
        Me.rtbDataView.TabIndex = 102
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
        'Frm_FixedAssets_Mgr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(960, 560)
        Me.Text = "固定资产管理"
        Me.Controls.Add(Me.SplitMainArea)
        Me.Name = "Frm_FixedAssets_Mgr"
        CType(Me.DataView, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.GroupBoxEdit.ResumeLayout(False)
        Me.GroupBoxEdit.PerformLayout()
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
    Friend WithEvents txtScrapWay As System.Windows.Forms.ComboBox
    Friend WithEvents LabelIsEnabled As System.Windows.Forms.Label
    Friend WithEvents LabelRemark As System.Windows.Forms.Label
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtEndAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtStartAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAssetName As System.Windows.Forms.TextBox
    Friend WithEvents cbDateInclude As System.Windows.Forms.CheckBox
    Friend WithEvents txtAssetType As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAcquirePerson As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtAcquireWay As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDepreciationWay As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CopyContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuMagnify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuShrink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuRecovery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents LabelReturnInfo As System.Windows.Forms.Label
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
    Friend WithEvents txtSituation As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Out_Dg As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents DataToolAdd_Add As System.Windows.Forms.ToolStripButton

    Private m_State As Object
    Friend WithEvents DataToolSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnHistory As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents EditButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents lbl_txtSearchKey As System.Windows.Forms.Label
    Friend WithEvents txtSearchKey As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtFixedName_Part As System.Windows.Forms.Label
    Friend WithEvents txtFixedName_Part As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtXingHaoPart As System.Windows.Forms.Label
    Friend WithEvents txtXingHaoPart As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtBoughtCodePart As System.Windows.Forms.Label
    Friend WithEvents txtBoughtCodePart As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtBrand_Part As System.Windows.Forms.Label
    Friend WithEvents txtBrand_Part As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_txtInoutType As System.Windows.Forms.Label
    Friend WithEvents txtInoutType As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_txtDepartmentName As System.Windows.Forms.Label
    Friend WithEvents txtDepartmentName As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_txtProvider_Part As System.Windows.Forms.Label
    Friend WithEvents txtProvider_Part As System.Windows.Forms.TextBox
    Friend WithEvents lbl_cbxSelectType As System.Windows.Forms.Label
    Friend WithEvents cbxSelectType As System.Windows.Forms.ComboBox
    Friend WithEvents lgSelectBy As System.Windows.Forms.Label
    Friend WithEvents GroupBoxEdit As System.Windows.Forms.GroupBox
    Friend WithEvents chkGroupByAmount As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_txtSearchMonth_limit1 As System.Windows.Forms.Label
    Friend WithEvents txtSearchMonth_limit1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtSearchMonth_limit2 As System.Windows.Forms.Label
    Friend WithEvents txtSearchMonth_limit2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_cboSearchDeviceType As System.Windows.Forms.Label
    Friend WithEvents cboSearchDeviceType As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboSearchOther As System.Windows.Forms.Label
    Friend WithEvents cboSearchOther As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_txtAssetKind As System.Windows.Forms.Label
    Friend WithEvents txtAssetKind As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_txtSpec As System.Windows.Forms.Label
    Friend WithEvents txtSpec As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_txtUserDepart As System.Windows.Forms.Label
    Friend WithEvents txtUserDepart As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_txtPurchaseTime As System.Windows.Forms.Label
    Friend WithEvents txtPurchaseTime As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_txtAvailable As System.Windows.Forms.Label
    Friend WithEvents txtAvailable As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_txtLocation As System.Windows.Forms.Label
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
End Class
