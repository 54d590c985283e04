Partial Public Class Frm_Meter_Record_Mgr
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager
        Me.components = New System.ComponentModel.Container()
        resources = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Meter_Record_Mgr))
        DataGridViewCellStyle7 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle8 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle9 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.mnuExtra = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOtherView = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuGridPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGridImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGridOutput = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGridExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmsText = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuQuery = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCalcFee = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.scMain = New System.Windows.Forms.SplitContainer()
        Me.scTop = New System.Windows.Forms.SplitContainer()
        Me.tsMain = New System.Windows.Forms.ToolStrip()
        Me.tsbQuery = New System.Windows.Forms.ToolStripButton()
        Me.tsbAdd = New System.Windows.Forms.ToolStripButton()
        Me.tsbAction1 = New System.Windows.Forms.ToolStripButton()
        Me.tsSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAction2 = New System.Windows.Forms.ToolStripButton()
        Me.tsdView = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuStyle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCustom = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPrevPage = New System.Windows.Forms.ToolStripButton()
        Me.tsbNextPage = New System.Windows.Forms.ToolStripButton()
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton()
        Me.tsbExport = New System.Windows.Forms.ToolStripButton()
        Me.tsSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbView = New System.Windows.Forms.ToolStripButton()
        Me.tsbPrint2 = New System.Windows.Forms.ToolStripButton()
        Me.tsbHelp = New System.Windows.Forms.ToolStripButton()
        Me.tsSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbList = New System.Windows.Forms.ToolStripButton()
        Me.tsSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbClose = New System.Windows.Forms.ToolStripButton()
        Me.btnOther = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnAccept = New System.Windows.Forms.Button()
        Me.txtFilter1 = New System.Windows.Forms.TextBox()
        Me.cboOption = New System.Windows.Forms.ComboBox()
        Me.lblOption = New System.Windows.Forms.Label()
        Me.cboMeterType = New System.Windows.Forms.ComboBox()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.chkOption = New System.Windows.Forms.CheckBox()
        Me.lblMeterType = New System.Windows.Forms.Label()
        Me.txtFilter3 = New System.Windows.Forms.TextBox()
        Me.lblUsageType = New System.Windows.Forms.Label()
        Me.txtFilter4 = New System.Windows.Forms.TextBox()
        Me.dtpEnd = New System.Windows.Forms.DateTimePicker()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.lblTo2 = New System.Windows.Forms.Label()
        Me.dtpStart = New System.Windows.Forms.DateTimePicker()
        Me.lblFilter1 = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.lblFilter2 = New System.Windows.Forms.Label()
        Me.txtFilter2 = New System.Windows.Forms.TextBox()
        Me.scBottom = New System.Windows.Forms.SplitContainer()
        Me.dgvRecords = New System.Windows.Forms.DataGridView()
        Me.rtbInfo = New System.Windows.Forms.RichTextBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.tsSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbRefresh = New System.Windows.Forms.ToolStripButton()
        Me.tsbEdit = New System.Windows.Forms.ToolStripButton()
        Me.btn_del = New System.Windows.Forms.ToolStripButton()
        Me.tsbFirst = New System.Windows.Forms.ToolStripButton()
        Me.tsbPrevious = New System.Windows.Forms.ToolStripButton()
        Me.tsbNext = New System.Windows.Forms.ToolStripButton()
        Me.tsbLast = New System.Windows.Forms.ToolStripButton()
        Me.tsbFind = New System.Windows.Forms.ToolStripButton()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.btn_Print = New System.Windows.Forms.ToolStripButton()
        Me.panelMore = New System.Windows.Forms.Panel()
        Me.chxIS_READ_COMPLETED_CHK = New System.Windows.Forms.CheckBox()
        Me.lbl_cbxSTART_NO = New System.Windows.Forms.Label()
        Me.cbxSTART_NO = New System.Windows.Forms.ComboBox()
        Me.lbl_cbxEND_NO = New System.Windows.Forms.Label()
        Me.cbxEND_NO = New System.Windows.Forms.ComboBox()
        Me.lbl_cbxDATE_START = New System.Windows.Forms.Label()
        Me.cbxDATE_START = New System.Windows.Forms.ComboBox()
        Me.lbl_cbxDATE_END = New System.Windows.Forms.Label()
        Me.cbxDATE_END = New System.Windows.Forms.ComboBox()
        Me.lbl_cbxBaseNo_CMX = New System.Windows.Forms.Label()
        Me.cbxBaseNo_CMX = New System.Windows.Forms.ComboBox()
        Me.lbl_cbxCustomerSN_CMX = New System.Windows.Forms.Label()
        Me.cbxCustomerSN_CMX = New System.Windows.Forms.ComboBox()
        Me.Chk_Alllock = New System.Windows.Forms.CheckBox()
        Me.lbl_Txt_Meter_No = New System.Windows.Forms.Label()
        Me.Txt_Meter_No = New System.Windows.Forms.TextBox()
        Me.lbl_Txt_User_Name = New System.Windows.Forms.Label()
        Me.Txt_User_Name = New System.Windows.Forms.TextBox()
        Me.lbl_CboPrice = New System.Windows.Forms.Label()
        Me.CboPrice = New System.Windows.Forms.ComboBox()
        Me.lbl_Txt_User_No = New System.Windows.Forms.Label()
        Me.Txt_User_No = New System.Windows.Forms.TextBox()
        Me.lbl_Txt_Remark = New System.Windows.Forms.Label()
        Me.Txt_Remark = New System.Windows.Forms.TextBox()
        Me.CmdEdit = New System.Windows.Forms.Button()
        Me.CmdDelete = New System.Windows.Forms.Button()
        Me.cmsGrid.SuspendLayout()
        Me.cmsText.SuspendLayout()
        Me.scMain.Panel1.SuspendLayout()
        Me.scMain.Panel2.SuspendLayout()
        Me.scMain.SuspendLayout()
        Me.scTop.Panel1.SuspendLayout()
        Me.scTop.Panel2.SuspendLayout()
        Me.scTop.SuspendLayout()
        Me.tsMain.SuspendLayout()
        Me.scBottom.Panel1.SuspendLayout()
        Me.scBottom.Panel2.SuspendLayout()
        Me.scBottom.SuspendLayout()
        CType(Me.dgvRecords, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuExtra
        '
        Me.mnuExtra.Name = "mnuExtra"
        Me.mnuExtra.Size = New System.Drawing.Size(100, 22)
        Me.mnuExtra.Text = ""
        '
        'mnuOtherView
        '
        Me.mnuOtherView.Name = "mnuOtherView"
        Me.mnuOtherView.Size = New System.Drawing.Size(100, 22)
        Me.mnuOtherView.Text = "其他查看"
        '
        'cmsGrid
        '
        Me.cmsGrid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGridPrint, Me.mnuGridImport, Me.mnuGridOutput, Me.mnuGridExport})
        Me.cmsGrid.Name = "cmsGrid"
        Me.cmsGrid.Size = New System.Drawing.Size(149, 92)
        '
        'mnuGridPrint
        '
        Me.mnuGridPrint.Name = "mnuGridPrint"
        Me.mnuGridPrint.Size = New System.Drawing.Size(148, 22)
        Me.mnuGridPrint.Text = "打印(&P)"
        '
        'mnuGridImport
        '
        Me.mnuGridImport.Name = "mnuGridImport"
        Me.mnuGridImport.Size = New System.Drawing.Size(148, 22)
        Me.mnuGridImport.Text = "导入(&I)"
        '
        'mnuGridOutput
        '
        Me.mnuGridOutput.Name = "mnuGridOutput"
        Me.mnuGridOutput.Size = New System.Drawing.Size(148, 22)
        Me.mnuGridOutput.Text = "输出(&E)"
        '
        'mnuGridExport
        '
        Me.mnuGridExport.Name = "mnuGridExport"
        Me.mnuGridExport.Size = New System.Drawing.Size(148, 22)
        Me.mnuGridExport.Text = "导出(&E)"
        '
        'Column1
        '
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.Name = "Column4"
        '
        'Column5
        '
        Me.Column5.Name = "Column5"
        '
        'Column6
        '
        Me.Column6.Name = "Column6"
        '
        'Column7
        '
        Me.Column7.Name = "Column7"
        '
        'Column8
        '
        Me.Column8.Name = "Column8"
        '
        'Column9
        '
        Me.Column9.Name = "Column9"
        '
        'Column10
        '
        Me.Column10.Name = "Column10"
        '
        'Column11
        '
        Me.Column11.Name = "Column11"
        '
        'Column12
        '
        Me.Column12.Name = "Column12"
        '
        'Column13
        '
        Me.Column13.Name = "Column13"
        '
        'cmsText
        '
        Me.cmsText.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelectAll, Me.mnuCopy, Me.mnuQuery, Me.mnuCalcFee, Me.mnuDelete})
        Me.cmsText.Name = "cmsText"
        Me.cmsText.Size = New System.Drawing.Size(146, 114)
        '
        'mnuSelectAll
        '
        Me.mnuSelectAll.Name = "mnuSelectAll"
        Me.mnuSelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuSelectAll.Size = New System.Drawing.Size(145, 22)
        Me.mnuSelectAll.Text = "全选(&A)"
        '
        'mnuCopy
        '
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuCopy.Size = New System.Drawing.Size(145, 22)
        Me.mnuCopy.Text = "复制(&C)"
        '
        'mnuQuery
        '
        Me.mnuQuery.Name = "mnuQuery"
        Me.mnuQuery.Size = New System.Drawing.Size(145, 22)
        Me.mnuQuery.Text = "查询(&S)"
        '
        'mnuCalcFee
        '
        Me.mnuCalcFee.Name = "mnuCalcFee"
        Me.mnuCalcFee.Size = New System.Drawing.Size(145, 22)
        Me.mnuCalcFee.Text = "费用计算(&C)"
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(145, 22)
        Me.mnuDelete.Text = "删除(&D)"
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(0, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 226)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
        '
        'scMain
        '
        Me.scMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.scMain.IsSplitterFixed = True
        Me.scMain.Location = New System.Drawing.Point(0, 0)
        Me.scMain.Name = "scMain"
        Me.scMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scMain.Panel1
        '
        Me.scMain.Panel1.Controls.Add(Me.scTop)
        '
        'scMain.Panel2
        '
        Me.scMain.Panel2.Controls.Add(Me.scBottom)
        Me.scMain.Panel2.Controls.Add(Me.Splitter1)
        Me.scMain.Size = New System.Drawing.Size(1072, 357)
        Me.scMain.SplitterDistance = 127
        Me.scMain.TabIndex = 2
        '
        'scTop
        '
        Me.scTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scTop.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.scTop.IsSplitterFixed = True
        Me.scTop.Location = New System.Drawing.Point(0, 0)
        Me.scTop.Name = "scTop"
        Me.scTop.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scTop.Panel1
        '
        Me.scTop.Panel1.Controls.Add(Me.tsMain)
        '
        'scTop.Panel2
        '
        Me.scTop.Panel2.Controls.Add(Me.btnOther)
        Me.scTop.Panel2.Controls.Add(Me.btnCancel)
        Me.scTop.Panel2.Controls.Add(Me.btnAccept)
        Me.scTop.Panel2.Controls.Add(Me.txtFilter1)
        Me.scTop.Panel2.Controls.Add(Me.cboOption)
        Me.scTop.Panel2.Controls.Add(Me.lblOption)
        Me.scTop.Panel2.Controls.Add(Me.cboMeterType)
        Me.scTop.Panel2.Controls.Add(Me.lblMeterType)
        Me.scTop.Panel2.Controls.Add(Me.chkOption)
        Me.scTop.Panel2.Controls.Add(Me.lblTo2)
        Me.scTop.Panel2.Controls.Add(Me.txtFilter3)
        Me.scTop.Panel2.Controls.Add(Me.lblUsageType)
        Me.scTop.Panel2.Controls.Add(Me.txtFilter4)
        Me.scTop.Panel2.Controls.Add(Me.dtpEnd)
        Me.scTop.Panel2.Controls.Add(Me.lblTo)
        Me.scTop.Panel2.Controls.Add(Me.lblDate)
        Me.scTop.Panel2.Controls.Add(Me.dtpStart)
        Me.scTop.Panel2.Controls.Add(Me.lblFilter1)
        Me.scTop.Panel2.Controls.Add(Me.lblAddress)
        Me.scTop.Panel2.Controls.Add(Me.txtAddress)
        Me.scTop.Panel2.Controls.Add(Me.lblFilter2)
        Me.scTop.Panel2.Controls.Add(Me.txtFilter2)
        Me.scTop.Panel2.Controls.Add(Me.panelMore)
        Me.scTop.Size = New System.Drawing.Size(1072, 127)
        Me.scTop.SplitterDistance = 25
        Me.scTop.TabIndex = 0
        '
        'tsMain
        '
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbQuery, Me.tsbAdd, Me.tsbAction1, Me.tsSeparator1, Me.tsbAction2, Me.tsdView, Me.tsSeparator2, Me.tsbPrevPage, Me.tsbNextPage, Me.tsbPrint, Me.tsbExport, Me.tsSeparator3, Me.tsbView, Me.tsbPrint2, Me.tsbHelp, Me.tsSeparator4, Me.tsbList, Me.tsSeparator5, Me.tsbClose})
        Me.tsMain.Location = New System.Drawing.Point(0, 0)
        Me.tsMain.Name = "tsMain"
        Me.tsMain.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsMain.Size = New System.Drawing.Size(1072, 25)
        Me.tsMain.TabIndex = 19
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsSeparator6, Me.tsbRefresh, Me.tsbEdit, Me.btn_del, Me.tsbFirst, Me.tsbPrevious, Me.tsbNext, Me.tsbLast, Me.tsbFind, Me.tsbSave, Me.btn_Print})
        Me.tsMain.Text = "导航"
        '
        'tsbQuery
        '
        Me.tsbQuery.Image = My.Resources.AppIcon_20
        Me.tsbQuery.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbQuery.Name = "tsbQuery"
        Me.tsbQuery.Size = New System.Drawing.Size(68, 22)
        Me.tsbQuery.Text = "查询(&F)"
        '
        'tsbAdd
        '
        Me.tsbAdd.Image = My.Resources.AppIcon_20
        Me.tsbAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAdd.Name = "tsbAdd"
        Me.tsbAdd.Size = New System.Drawing.Size(67, 22)
        Me.tsbAdd.Text = "新增(Ctrl+I)"
        '
        'tsbAction1
        '
        Me.tsbAction1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAction1.Name = "tsbAction1"
        Me.tsbAction1.Size = New System.Drawing.Size(53, 22)
        Me.tsbAction1.Text = ""
        '
        'tsSeparator1
        '
        Me.tsSeparator1.Name = "tsSeparator1"
        Me.tsSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAction2
        '
        Me.tsbAction2.Image = My.Resources.AppIcon_31
        Me.tsbAction2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAction2.Name = "tsbAction2"
        Me.tsbAction2.Size = New System.Drawing.Size(52, 22)
        Me.tsbAction2.Text = ""
        '
        'tsdView
        '
        Me.tsdView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsdView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStyle, Me.mnuCustom})
        Me.tsdView.Image = CType(resources.GetObject("tsdView.Image"), System.Drawing.Image)
        Me.tsdView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsdView.Name = "tsdView"
        Me.tsdView.Size = New System.Drawing.Size(69, 22)
        Me.tsdView.Text = "查看(&S)"
        '
        'mnuStyle
        '
        Me.mnuStyle.Image = My.Resources.AppIcon_19
        Me.mnuStyle.Name = "mnuStyle"
        Me.mnuStyle.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuStyle.Size = New System.Drawing.Size(173, 22)
        Me.mnuStyle.Text = "样式(&Y)"
        '
        'mnuCustom
        '
        Me.mnuCustom.Name = "mnuCustom"
        Me.mnuCustom.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.mnuCustom.Size = New System.Drawing.Size(173, 22)
        Me.mnuCustom.Text = "自选"
        '
        'tsSeparator2
        '
        Me.tsSeparator2.Name = "tsSeparator2"
        Me.tsSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbPrevPage
        '
        Me.tsbPrevPage.Image = My.Resources.AppIcon_74
        Me.tsbPrevPage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrevPage.Name = "tsbPrevPage"
        Me.tsbPrevPage.Size = New System.Drawing.Size(66, 22)
        Me.tsbPrevPage.Text = "前页(&P)"
        '
        'tsbNextPage
        '
        Me.tsbNextPage.Image = My.Resources.AppIcon_75
        Me.tsbNextPage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNextPage.Name = "tsbNextPage"
        Me.tsbNextPage.Size = New System.Drawing.Size(67, 22)
        Me.tsbNextPage.Text = "后页(&N)"
        '
        'tsbPrint
        '
        Me.tsbPrint.Image = My.Resources.AppIcon_76
        Me.tsbPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrint.Name = "tsbPrint"
        Me.tsbPrint.Size = New System.Drawing.Size(70, 22)
        Me.tsbPrint.Text = "打印(&T)"
        '
        'tsbExport
        '
        Me.tsbExport.Image = My.Resources.AppIcon_77
        Me.tsbExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExport.Name = "tsbExport"
        Me.tsbExport.Size = New System.Drawing.Size(66, 22)
        Me.tsbExport.Text = "导出(&E)"
        '
        'tsSeparator3
        '
        Me.tsSeparator3.Name = "tsSeparator3"
        Me.tsSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbView
        '
        Me.tsbView.Image = My.Resources.AppIcon_99
        Me.tsbView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbView.Name = "tsbView"
        Me.tsbView.Size = New System.Drawing.Size(68, 22)
        Me.tsbView.Text = "查看(&V)"
        '
        'tsbPrint2
        '
        Me.tsbPrint2.Image = My.Resources.AppIcon_100
        Me.tsbPrint2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrint2.Name = "tsbPrint2"
        Me.tsbPrint2.Size = New System.Drawing.Size(68, 22)
        Me.tsbPrint2.Text = "打印(Ctrl+T)"
        '
        'tsbHelp
        '
        Me.tsbHelp.Image = My.Resources.AppIcon_101
        Me.tsbHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbHelp.Name = "tsbHelp"
        Me.tsbHelp.Size = New System.Drawing.Size(67, 22)
        Me.tsbHelp.Text = "帮助(&H)"
        '
        'tsSeparator4
        '
        Me.tsSeparator4.Name = "tsSeparator4"
        Me.tsSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tsbList
        '
        Me.tsbList.Image = My.Resources.AppIcon_66
        Me.tsbList.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbList.Name = "tsbList"
        Me.tsbList.Size = New System.Drawing.Size(70, 22)
        Me.tsbList.Text = "列表(Ctrl+L)"
        '
        'tsSeparator5
        '
        Me.tsSeparator5.Name = "tsSeparator5"
        Me.tsSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'tsbClose
        '
        Me.tsbClose.Image = My.Resources.AppIcon_61
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(52, 22)
        Me.tsbClose.Text = "关闭"
        '
        'btnOther
        '
        Me.btnOther.Image = My.Resources.AppIcon_16
        Me.btnOther.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOther.Location = New System.Drawing.Point(764, 54)
        Me.btnOther.Name = "btnOther"
        Me.btnOther.Size = New System.Drawing.Size(76, 24)
        Me.btnOther.TabIndex = 55
        Me.btnOther.Text = ""
        Me.btnOther.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOther.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Image = My.Resources.AppIcon_08
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(682, 54)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(76, 24)
        Me.btnCancel.TabIndex = 54
        Me.btnCancel.Text = "取消"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnAccept
        '
        Me.btnAccept.Image = My.Resources.AppIcon_68
        Me.btnAccept.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAccept.Location = New System.Drawing.Point(600, 54)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(76, 24)
        Me.btnAccept.TabIndex = 53
        Me.btnAccept.Text = ""
        Me.btnAccept.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAccept.UseVisualStyleBackColor = True
        '
        'txtFilter1
        '
        Me.txtFilter1.Location = New System.Drawing.Point(74, 57)
        Me.txtFilter1.Name = "txtFilter1"
        Me.txtFilter1.Size = New System.Drawing.Size(120, 21)
        Me.txtFilter1.TabIndex = 8
        '
        'cboOption
        '
        Me.cboOption.DisplayMember = ""
        Me.cboOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOption.FormattingEnabled = True
        Me.cboOption.Location = New System.Drawing.Point(764, 19)
        Me.cboOption.Name = "cboOption"
        Me.cboOption.Size = New System.Drawing.Size(83, 20)
        Me.cboOption.TabIndex = 7
        Me.cboOption.ValueMember = ""
        '
        'lblOption
        '
        Me.lblOption.Location = New System.Drawing.Point(710, 19)
        Me.lblOption.Name = "lblOption"
        Me.lblOption.Size = New System.Drawing.Size(54, 20)
        Me.lblOption.TabIndex = 45
        Me.lblOption.Text = ""
        Me.lblOption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMeterType
        '
        Me.cboMeterType.DisplayMember = ""
        Me.cboMeterType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMeterType.FormattingEnabled = True
        Me.cboMeterType.Location = New System.Drawing.Point(604, 20)
        Me.cboMeterType.Name = "cboMeterType"
        Me.cboMeterType.Size = New System.Drawing.Size(94, 20)
        Me.cboMeterType.TabIndex = 6
        Me.cboMeterType.ValueMember = ""
        '
        'lblMeterType
        '
        Me.lblMeterType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeterType.Location = New System.Drawing.Point(559, 20)
        Me.lblMeterType.Name = "lblMeterType"
        Me.lblMeterType.Size = New System.Drawing.Size(45, 20)
        Me.lblMeterType.TabIndex = 38
        Me.lblMeterType.Text = "电表型号"
        Me.lblMeterType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkOption
        '
        Me.chkOption.AutoSize = True
        Me.chkOption.Location = New System.Drawing.Point(273, 23)
        Me.chkOption.Name = "chkOption"
        Me.chkOption.Size = New System.Drawing.Size(48, 16)
        Me.chkOption.TabIndex = 3
        Me.chkOption.Text = ""
        Me.chkOption.UseVisualStyleBackColor = True
        '
        'lblTo2
        '
        Me.lblTo2.Location = New System.Drawing.Point(458, 21)
        Me.lblTo2.Name = "lblTo2"
        Me.lblTo2.Size = New System.Drawing.Size(20, 20)
        Me.lblTo2.TabIndex = 34
        Me.lblTo2.Text = ""
        Me.lblTo2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFilter3
        '
        Me.txtFilter3.Location = New System.Drawing.Point(479, 20)
        Me.txtFilter3.Name = "txtFilter3"
        Me.txtFilter3.Size = New System.Drawing.Size(64, 21)
        Me.txtFilter3.TabIndex = 5
        '
        'lblUsageType
        '
        Me.lblUsageType.Location = New System.Drawing.Point(325, 21)
        Me.lblUsageType.Name = "lblUsageType"
        Me.lblUsageType.Size = New System.Drawing.Size(65, 20)
        Me.lblUsageType.TabIndex = 32
        Me.lblUsageType.Text = "用电类别"
        Me.lblUsageType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFilter4
        '
        Me.txtFilter4.Location = New System.Drawing.Point(391, 20)
        Me.txtFilter4.Name = "txtFilter4"
        Me.txtFilter4.Size = New System.Drawing.Size(64, 21)
        Me.txtFilter4.TabIndex = 4
        '
        'dtpEnd
        '
        Me.dtpEnd.CustomFormat = ""
        Me.dtpEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnd.Location = New System.Drawing.Point(180, 20)
        Me.dtpEnd.Name = "dtpEnd"
        Me.dtpEnd.Size = New System.Drawing.Size(85, 21)
        Me.dtpEnd.TabIndex = 2
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(161, 21)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(20, 20)
        Me.lblTo.TabIndex = 29
        Me.lblTo.Text = ""
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(8, 21)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(63, 20)
        Me.lblDate.TabIndex = 28
        Me.lblDate.Text = ""
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpStart
        '
        Me.dtpStart.CustomFormat = ""
        Me.dtpStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStart.Location = New System.Drawing.Point(74, 20)
        Me.dtpStart.Name = "dtpStart"
        Me.dtpStart.Size = New System.Drawing.Size(85, 21)
        Me.dtpStart.TabIndex = 1
        '
        'lblFilter1
        '
        Me.lblFilter1.Location = New System.Drawing.Point(18, 58)
        Me.lblFilter1.Name = "lblFilter1"
        Me.lblFilter1.Size = New System.Drawing.Size(54, 20)
        Me.lblFilter1.TabIndex = 18
        Me.lblFilter1.Text = "结束日期"
        Me.lblFilter1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAddress
        '
        Me.lblAddress.Location = New System.Drawing.Point(362, 57)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(32, 20)
        Me.lblAddress.TabIndex = 17
        Me.lblAddress.Text = "住址"
        Me.lblAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(395, 57)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(148, 21)
        Me.txtAddress.TabIndex = 10
        '
        'lblFilter2
        '
        Me.lblFilter2.Location = New System.Drawing.Point(202, 58)
        Me.lblFilter2.Name = "lblFilter2"
        Me.lblFilter2.Size = New System.Drawing.Size(56, 20)
        Me.lblFilter2.TabIndex = 13
        Me.lblFilter2.Text = ""
        Me.lblFilter2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFilter2
        '
        Me.txtFilter2.Location = New System.Drawing.Point(259, 57)
        Me.txtFilter2.Name = "txtFilter2"
        Me.txtFilter2.Size = New System.Drawing.Size(93, 21)
        Me.txtFilter2.TabIndex = 9
        '
        'scBottom
        '
        Me.scBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scBottom.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.scBottom.IsSplitterFixed = True
        Me.scBottom.Location = New System.Drawing.Point(3, 0)
        Me.scBottom.Name = "scBottom"
        Me.scBottom.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scBottom.Panel1
        '
        Me.scBottom.Panel1.Controls.Add(Me.dgvRecords)
        Me.scBottom.Panel1.Controls.Add(Me.rtbInfo)
        Me.scBottom.Panel1MinSize = 20
        '
        'scBottom.Panel2
        '
        Me.scBottom.Panel2.Controls.Add(Me.lblStatus)
        Me.scBottom.Panel2MinSize = 18
        Me.scBottom.Size = New System.Drawing.Size(1069, 226)
        Me.scBottom.SplitterDistance = 188
        Me.scBottom.SplitterWidth = 2
        Me.scBottom.TabIndex = 7
        '
        'dgvRecords
        '
        Me.dgvRecords.AllowUserToAddRows = False
        Me.dgvRecords.AllowUserToDeleteRows = False
        Me.dgvRecords.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRecords.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvRecords.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvRecords.ContextMenuStrip = Me.cmsGrid
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRecords.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvRecords.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvRecords.Location = New System.Drawing.Point(0, 0)
        Me.dgvRecords.MultiSelect = False
        Me.dgvRecords.Name = "dgvRecords"
        Me.dgvRecords.ReadOnly = True
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRecords.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvRecords.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvRecords.RowTemplate.Height = 23
        Me.dgvRecords.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRecords.Size = New System.Drawing.Size(1069, 188)
        Me.dgvRecords.StandardTab = True
        Me.dgvRecords.TabIndex = 57
        '
        'rtbInfo
        '
        Me.rtbInfo.BackColor = System.Drawing.SystemColors.Window
        Me.rtbInfo.ContextMenuStrip = Me.cmsText
        Me.rtbInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbInfo.Location = New System.Drawing.Point(0, 0)
        Me.rtbInfo.Name = "rtbInfo"
        Me.rtbInfo.ReadOnly = True
        Me.rtbInfo.Size = New System.Drawing.Size(1069, 188)
        Me.rtbInfo.TabIndex = 56
        Me.rtbInfo.Text = ""
        '
        'lblStatus
        '
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Location = New System.Drawing.Point(0, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(1069, 36)
        Me.lblStatus.TabIndex = 58
        '
        'tsSeparator6
        '
        Me.tsSeparator6.Name = "tsSeparator6"
        '
        'tsbRefresh
        '
        Me.tsbRefresh.Name = "tsbRefresh"
        Me.tsbRefresh.Text = "刷新"
        Me.tsbRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'tsbEdit
        '
        Me.tsbEdit.Name = "tsbEdit"
        Me.tsbEdit.Text = "修改"
        Me.tsbEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'btn_del
        '
        Me.btn_del.Name = "btn_del"
        Me.btn_del.Text = "删除"
        Me.btn_del.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'tsbFirst
        '
        Me.tsbFirst.Name = "tsbFirst"
        Me.tsbFirst.Text = "首条"
        Me.tsbFirst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'tsbPrevious
        '
        Me.tsbPrevious.Name = "tsbPrevious"
        Me.tsbPrevious.Text = "上一条"
        Me.tsbPrevious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'tsbNext
        '
        Me.tsbNext.Name = "tsbNext"
        Me.tsbNext.Text = "下一条"
        Me.tsbNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'tsbLast
        '
        Me.tsbLast.Name = "tsbLast"
        Me.tsbLast.Text = "末条"
        Me.tsbLast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'tsbFind
        '
        Me.tsbFind.Name = "tsbFind"
        Me.tsbFind.Text = "查找"
        Me.tsbFind.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'tsbSave
        '
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Text = "保存"
        Me.tsbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'btn_Print
        '
        Me.btn_Print.Name = "btn_Print"
        Me.btn_Print.Text = "打印输出"
        Me.btn_Print.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'panelMore
        '
        Me.panelMore.Controls.Add(Me.chxIS_READ_COMPLETED_CHK)
        Me.panelMore.Controls.Add(Me.lbl_cbxSTART_NO)
        Me.panelMore.Controls.Add(Me.cbxSTART_NO)
        Me.panelMore.Controls.Add(Me.lbl_cbxEND_NO)
        Me.panelMore.Controls.Add(Me.cbxEND_NO)
        Me.panelMore.Controls.Add(Me.lbl_cbxDATE_START)
        Me.panelMore.Controls.Add(Me.cbxDATE_START)
        Me.panelMore.Controls.Add(Me.lbl_cbxDATE_END)
        Me.panelMore.Controls.Add(Me.cbxDATE_END)
        Me.panelMore.Controls.Add(Me.lbl_cbxBaseNo_CMX)
        Me.panelMore.Controls.Add(Me.cbxBaseNo_CMX)
        Me.panelMore.Controls.Add(Me.lbl_cbxCustomerSN_CMX)
        Me.panelMore.Controls.Add(Me.cbxCustomerSN_CMX)
        Me.panelMore.Controls.Add(Me.Chk_Alllock)
        Me.panelMore.Controls.Add(Me.lbl_Txt_Meter_No)
        Me.panelMore.Controls.Add(Me.Txt_Meter_No)
        Me.panelMore.Controls.Add(Me.lbl_Txt_User_Name)
        Me.panelMore.Controls.Add(Me.Txt_User_Name)
        Me.panelMore.Controls.Add(Me.lbl_CboPrice)
        Me.panelMore.Controls.Add(Me.CboPrice)
        Me.panelMore.Controls.Add(Me.lbl_Txt_User_No)
        Me.panelMore.Controls.Add(Me.Txt_User_No)
        Me.panelMore.Controls.Add(Me.lbl_Txt_Remark)
        Me.panelMore.Controls.Add(Me.Txt_Remark)
        Me.panelMore.Controls.Add(Me.CmdEdit)
        Me.panelMore.Controls.Add(Me.CmdDelete)
        Me.panelMore.Location = New System.Drawing.Point(860, 0)
        Me.panelMore.Name = "panelMore"
        Me.panelMore.Size = New System.Drawing.Size(560, 100)
        Me.panelMore.TabIndex = 511
        Me.panelMore.AutoScroll = True
        '
        'chxIS_READ_COMPLETED_CHK
        '
        Me.chxIS_READ_COMPLETED_CHK.Location = New System.Drawing.Point(4, 4)
        Me.chxIS_READ_COMPLETED_CHK.Name = "chxIS_READ_COMPLETED_CHK"
        Me.chxIS_READ_COMPLETED_CHK.Size = New System.Drawing.Size(80, 17)
        Me.chxIS_READ_COMPLETED_CHK.TabIndex = 512
        Me.chxIS_READ_COMPLETED_CHK.Text = "按日期"
        Me.chxIS_READ_COMPLETED_CHK.UseVisualStyleBackColor = True
        '
        'lbl_cbxSTART_NO
        '
        Me.lbl_cbxSTART_NO.Location = New System.Drawing.Point(184, 7)
        Me.lbl_cbxSTART_NO.Name = "lbl_cbxSTART_NO"
        Me.lbl_cbxSTART_NO.Size = New System.Drawing.Size(60, 17)
        Me.lbl_cbxSTART_NO.TabIndex = 513
        Me.lbl_cbxSTART_NO.Text = "起始表号:"
        Me.lbl_cbxSTART_NO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxSTART_NO
        '
        Me.cbxSTART_NO.Location = New System.Drawing.Point(246, 4)
        Me.cbxSTART_NO.Name = "cbxSTART_NO"
        Me.cbxSTART_NO.Size = New System.Drawing.Size(110, 20)
        Me.cbxSTART_NO.TabIndex = 514
        '
        'lbl_cbxEND_NO
        '
        Me.lbl_cbxEND_NO.Location = New System.Drawing.Point(364, 7)
        Me.lbl_cbxEND_NO.Name = "lbl_cbxEND_NO"
        Me.lbl_cbxEND_NO.Size = New System.Drawing.Size(60, 17)
        Me.lbl_cbxEND_NO.TabIndex = 515
        Me.lbl_cbxEND_NO.Text = "结束表号:"
        Me.lbl_cbxEND_NO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxEND_NO
        '
        Me.cbxEND_NO.Location = New System.Drawing.Point(426, 4)
        Me.cbxEND_NO.Name = "cbxEND_NO"
        Me.cbxEND_NO.Size = New System.Drawing.Size(110, 20)
        Me.cbxEND_NO.TabIndex = 516
        '
        'lbl_cbxDATE_START
        '
        Me.lbl_cbxDATE_START.Location = New System.Drawing.Point(4, 34)
        Me.lbl_cbxDATE_START.Name = "lbl_cbxDATE_START"
        Me.lbl_cbxDATE_START.Size = New System.Drawing.Size(60, 17)
        Me.lbl_cbxDATE_START.TabIndex = 517
        Me.lbl_cbxDATE_START.Text = "起始日:"
        Me.lbl_cbxDATE_START.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxDATE_START
        '
        Me.cbxDATE_START.Location = New System.Drawing.Point(66, 31)
        Me.cbxDATE_START.Name = "cbxDATE_START"
        Me.cbxDATE_START.Size = New System.Drawing.Size(110, 20)
        Me.cbxDATE_START.TabIndex = 518
        '
        'lbl_cbxDATE_END
        '
        Me.lbl_cbxDATE_END.Location = New System.Drawing.Point(184, 34)
        Me.lbl_cbxDATE_END.Name = "lbl_cbxDATE_END"
        Me.lbl_cbxDATE_END.Size = New System.Drawing.Size(60, 17)
        Me.lbl_cbxDATE_END.TabIndex = 519
        Me.lbl_cbxDATE_END.Text = "结束日:"
        Me.lbl_cbxDATE_END.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxDATE_END
        '
        Me.cbxDATE_END.Location = New System.Drawing.Point(246, 31)
        Me.cbxDATE_END.Name = "cbxDATE_END"
        Me.cbxDATE_END.Size = New System.Drawing.Size(110, 20)
        Me.cbxDATE_END.TabIndex = 520
        '
        'lbl_cbxBaseNo_CMX
        '
        Me.lbl_cbxBaseNo_CMX.Location = New System.Drawing.Point(364, 34)
        Me.lbl_cbxBaseNo_CMX.Name = "lbl_cbxBaseNo_CMX"
        Me.lbl_cbxBaseNo_CMX.Size = New System.Drawing.Size(60, 17)
        Me.lbl_cbxBaseNo_CMX.TabIndex = 521
        Me.lbl_cbxBaseNo_CMX.Text = "底数:"
        Me.lbl_cbxBaseNo_CMX.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxBaseNo_CMX
        '
        Me.cbxBaseNo_CMX.Location = New System.Drawing.Point(426, 31)
        Me.cbxBaseNo_CMX.Name = "cbxBaseNo_CMX"
        Me.cbxBaseNo_CMX.Size = New System.Drawing.Size(110, 20)
        Me.cbxBaseNo_CMX.TabIndex = 522
        '
        'lbl_cbxCustomerSN_CMX
        '
        Me.lbl_cbxCustomerSN_CMX.Location = New System.Drawing.Point(4, 61)
        Me.lbl_cbxCustomerSN_CMX.Name = "lbl_cbxCustomerSN_CMX"
        Me.lbl_cbxCustomerSN_CMX.Size = New System.Drawing.Size(60, 17)
        Me.lbl_cbxCustomerSN_CMX.TabIndex = 523
        Me.lbl_cbxCustomerSN_CMX.Text = "用户编号:"
        Me.lbl_cbxCustomerSN_CMX.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxCustomerSN_CMX
        '
        Me.cbxCustomerSN_CMX.Location = New System.Drawing.Point(66, 58)
        Me.cbxCustomerSN_CMX.Name = "cbxCustomerSN_CMX"
        Me.cbxCustomerSN_CMX.Size = New System.Drawing.Size(110, 20)
        Me.cbxCustomerSN_CMX.TabIndex = 524
        '
        'Chk_Alllock
        '
        Me.Chk_Alllock.Location = New System.Drawing.Point(184, 58)
        Me.Chk_Alllock.Name = "Chk_Alllock"
        Me.Chk_Alllock.Size = New System.Drawing.Size(80, 17)
        Me.Chk_Alllock.TabIndex = 525
        Me.Chk_Alllock.Text = "全部锁定"
        Me.Chk_Alllock.UseVisualStyleBackColor = True
        '
        'lbl_Txt_Meter_No
        '
        Me.lbl_Txt_Meter_No.Location = New System.Drawing.Point(364, 61)
        Me.lbl_Txt_Meter_No.Name = "lbl_Txt_Meter_No"
        Me.lbl_Txt_Meter_No.Size = New System.Drawing.Size(60, 17)
        Me.lbl_Txt_Meter_No.TabIndex = 526
        Me.lbl_Txt_Meter_No.Text = "表号:"
        Me.lbl_Txt_Meter_No.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_Meter_No
        '
        Me.Txt_Meter_No.Location = New System.Drawing.Point(426, 58)
        Me.Txt_Meter_No.Name = "Txt_Meter_No"
        Me.Txt_Meter_No.Size = New System.Drawing.Size(110, 21)
        Me.Txt_Meter_No.TabIndex = 527
        '
        'lbl_Txt_User_Name
        '
        Me.lbl_Txt_User_Name.Location = New System.Drawing.Point(4, 88)
        Me.lbl_Txt_User_Name.Name = "lbl_Txt_User_Name"
        Me.lbl_Txt_User_Name.Size = New System.Drawing.Size(60, 17)
        Me.lbl_Txt_User_Name.TabIndex = 528
        Me.lbl_Txt_User_Name.Text = "用户名:"
        Me.lbl_Txt_User_Name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_User_Name
        '
        Me.Txt_User_Name.Location = New System.Drawing.Point(66, 85)
        Me.Txt_User_Name.Name = "Txt_User_Name"
        Me.Txt_User_Name.Size = New System.Drawing.Size(110, 21)
        Me.Txt_User_Name.TabIndex = 529
        '
        'lbl_CboPrice
        '
        Me.lbl_CboPrice.Location = New System.Drawing.Point(184, 88)
        Me.lbl_CboPrice.Name = "lbl_CboPrice"
        Me.lbl_CboPrice.Size = New System.Drawing.Size(60, 17)
        Me.lbl_CboPrice.TabIndex = 530
        Me.lbl_CboPrice.Text = "价格:"
        Me.lbl_CboPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CboPrice
        '
        Me.CboPrice.Location = New System.Drawing.Point(246, 85)
        Me.CboPrice.Name = "CboPrice"
        Me.CboPrice.Size = New System.Drawing.Size(110, 20)
        Me.CboPrice.TabIndex = 531
        '
        'lbl_Txt_User_No
        '
        Me.lbl_Txt_User_No.Location = New System.Drawing.Point(364, 88)
        Me.lbl_Txt_User_No.Name = "lbl_Txt_User_No"
        Me.lbl_Txt_User_No.Size = New System.Drawing.Size(60, 17)
        Me.lbl_Txt_User_No.TabIndex = 532
        Me.lbl_Txt_User_No.Text = "用户号:"
        Me.lbl_Txt_User_No.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_User_No
        '
        Me.Txt_User_No.Location = New System.Drawing.Point(426, 85)
        Me.Txt_User_No.Name = "Txt_User_No"
        Me.Txt_User_No.Size = New System.Drawing.Size(110, 21)
        Me.Txt_User_No.TabIndex = 533
        '
        'lbl_Txt_Remark
        '
        Me.lbl_Txt_Remark.Location = New System.Drawing.Point(4, 115)
        Me.lbl_Txt_Remark.Name = "lbl_Txt_Remark"
        Me.lbl_Txt_Remark.Size = New System.Drawing.Size(60, 17)
        Me.lbl_Txt_Remark.TabIndex = 534
        Me.lbl_Txt_Remark.Text = "备注:"
        Me.lbl_Txt_Remark.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_Remark
        '
        Me.Txt_Remark.Location = New System.Drawing.Point(66, 112)
        Me.Txt_Remark.Name = "Txt_Remark"
        Me.Txt_Remark.Size = New System.Drawing.Size(110, 21)
        Me.Txt_Remark.TabIndex = 535
        '
        'CmdEdit
        '
        Me.CmdEdit.Location = New System.Drawing.Point(4, 139)
        Me.CmdEdit.Name = "CmdEdit"
        Me.CmdEdit.Size = New System.Drawing.Size(64, 24)
        Me.CmdEdit.TabIndex = 536
        Me.CmdEdit.Text = "修改"
        Me.CmdEdit.UseVisualStyleBackColor = True
        '
        'CmdDelete
        '
        Me.CmdDelete.Location = New System.Drawing.Point(74, 139)
        Me.CmdDelete.Name = "CmdDelete"
        Me.CmdDelete.Size = New System.Drawing.Size(64, 24)
        Me.CmdDelete.TabIndex = 537
        Me.CmdDelete.Text = "删除"
        Me.CmdDelete.UseVisualStyleBackColor = True
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Frm_Meter_Record_Mgr
        '
        Me.AcceptButton = Me.btnAccept
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1072, 357)
        Me.ContextMenuStrip = Me.cmsGrid
        Me.Controls.Add(Me.scMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Meter_Record_Mgr"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "抄表数据管理"
        Me.cmsGrid.ResumeLayout(False)
        Me.cmsText.ResumeLayout(False)
        Me.scMain.Panel1.ResumeLayout(False)
        Me.scMain.Panel2.ResumeLayout(False)
        Me.scMain.ResumeLayout(False)
        Me.scTop.Panel1.ResumeLayout(False)
        Me.scTop.Panel1.PerformLayout()
        Me.scTop.Panel2.ResumeLayout(False)
        Me.scTop.Panel2.PerformLayout()
        Me.scTop.ResumeLayout(False)
        Me.tsMain.ResumeLayout(False)
        Me.tsMain.PerformLayout()
        Me.scBottom.Panel1.ResumeLayout(False)
        Me.scBottom.Panel2.ResumeLayout(False)
        Me.scBottom.ResumeLayout(False)
        CType(Me.dgvRecords, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents mnuExtra As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOtherView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsGrid As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuGridPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGridImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGridOutput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGridExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmsText As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuQuery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCalcFee As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents scMain As System.Windows.Forms.SplitContainer
    Friend WithEvents scTop As System.Windows.Forms.SplitContainer
    Friend WithEvents tsMain As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbQuery As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAction1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAction2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsdView As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnuStyle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCustom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbPrevPage As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbNextPage As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbView As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPrint2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbList As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnOther As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnAccept As System.Windows.Forms.Button
    Friend WithEvents txtFilter1 As System.Windows.Forms.TextBox
    Friend WithEvents cboOption As System.Windows.Forms.ComboBox
    Friend WithEvents lblOption As System.Windows.Forms.Label
    Friend WithEvents cboMeterType As System.Windows.Forms.ComboBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents chkOption As System.Windows.Forms.CheckBox
    Friend WithEvents lblMeterType As System.Windows.Forms.Label
    Friend WithEvents txtFilter3 As System.Windows.Forms.TextBox
    Friend WithEvents lblUsageType As System.Windows.Forms.Label
    Friend WithEvents txtFilter4 As System.Windows.Forms.TextBox
    Friend WithEvents dtpEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblTo2 As System.Windows.Forms.Label
    Friend WithEvents dtpStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFilter1 As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblFilter2 As System.Windows.Forms.Label
    Friend WithEvents txtFilter2 As System.Windows.Forms.TextBox
    Friend WithEvents scBottom As System.Windows.Forms.SplitContainer
    Friend WithEvents dgvRecords As System.Windows.Forms.DataGridView
    Friend WithEvents rtbInfo As System.Windows.Forms.RichTextBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents tsSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_del As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbFirst As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPrevious As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLast As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbFind As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_Print As System.Windows.Forms.ToolStripButton
    Friend WithEvents panelMore As System.Windows.Forms.Panel
    Friend WithEvents chxIS_READ_COMPLETED_CHK As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_cbxSTART_NO As System.Windows.Forms.Label
    Friend WithEvents cbxSTART_NO As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cbxEND_NO As System.Windows.Forms.Label
    Friend WithEvents cbxEND_NO As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cbxDATE_START As System.Windows.Forms.Label
    Friend WithEvents cbxDATE_START As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cbxDATE_END As System.Windows.Forms.Label
    Friend WithEvents cbxDATE_END As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cbxBaseNo_CMX As System.Windows.Forms.Label
    Friend WithEvents cbxBaseNo_CMX As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cbxCustomerSN_CMX As System.Windows.Forms.Label
    Friend WithEvents cbxCustomerSN_CMX As System.Windows.Forms.ComboBox
    Friend WithEvents Chk_Alllock As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Txt_Meter_No As System.Windows.Forms.Label
    Friend WithEvents Txt_Meter_No As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Txt_User_Name As System.Windows.Forms.Label
    Friend WithEvents Txt_User_Name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CboPrice As System.Windows.Forms.Label
    Friend WithEvents CboPrice As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Txt_User_No As System.Windows.Forms.Label
    Friend WithEvents Txt_User_No As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Txt_Remark As System.Windows.Forms.Label
    Friend WithEvents Txt_Remark As System.Windows.Forms.TextBox
    Friend WithEvents CmdEdit As System.Windows.Forms.Button
    Friend WithEvents CmdDelete As System.Windows.Forms.Button
End Class
