Partial Class Frm_Payout_Mgr
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Payout_Mgr))
        Dim DBGridView_Style_2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DBGridView_Style_3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DBGridView_Style As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmnuNew = New System.Windows.Forms.ToolStripMenuItem
        Me.cmnuSort = New System.Windows.Forms.ToolStripMenuItem
        Me.cmnuDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.cmnuAddAgain = New System.Windows.Forms.ToolStripMenuItem
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.splitter1 = New System.Windows.Forms.Splitter
        Me.splitMain = New System.Windows.Forms.SplitContainer
        Me.splitTop = New System.Windows.Forms.SplitContainer
        Me.tsMain = New System.Windows.Forms.ToolStrip
        Me.tsddFile = New System.Windows.Forms.ToolStripDropDownButton
        Me.mnuFileUpdate = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbFile = New System.Windows.Forms.ToolStripButton
        Me.tsbList = New System.Windows.Forms.ToolStripButton
        Me.tsSep1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton
        Me.tsbContinuePrint = New System.Windows.Forms.ToolStripButton
        Me.tsddTools = New System.Windows.Forms.ToolStripDropDownButton
        Me.mnuFrontDisplaySettings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBackRegisterSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.tsSep2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbNew = New System.Windows.Forms.ToolStripButton
        Me.tsbCopy = New System.Windows.Forms.ToolStripButton
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tsbCancel = New System.Windows.Forms.ToolStripButton
        Me.tsSep3 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbPost = New System.Windows.Forms.ToolStripButton
        Me.tsbAdjust = New System.Windows.Forms.ToolStripButton
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tsSep4 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbExit = New System.Windows.Forms.ToolStripButton
        Me.tsSep5 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbHelp = New System.Windows.Forms.ToolStripButton
        Me.cboCurrency = New System.Windows.Forms.ComboBox
        Me.lblShift = New System.Windows.Forms.Label
        Me.chkToDate = New System.Windows.Forms.CheckBox
        Me.lblAmount = New System.Windows.Forms.Label
        Me.txtShift = New System.Windows.Forms.TextBox
        Me.lblDateTilde = New System.Windows.Forms.Label
        Me.txtTypeTo = New System.Windows.Forms.TextBox
        Me.lblType = New System.Windows.Forms.Label
        Me.txtTypeFrom = New System.Windows.Forms.TextBox
        Me.chkNoOrderNo = New System.Windows.Forms.CheckBox
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.lblCurrency = New System.Windows.Forms.Label
        Me.lblTypeDash = New System.Windows.Forms.Label
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.txtHidden = New System.Windows.Forms.TextBox
        Me.btnQuery = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnHide = New System.Windows.Forms.Button
        Me.cboCustomType = New System.Windows.Forms.ComboBox
        Me.lblCustomType = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.txtAmount = New System.Windows.Forms.TextBox
        Me.lblItem = New System.Windows.Forms.Label
        Me.txtItem = New System.Windows.Forms.TextBox
        Me.splitBottom = New System.Windows.Forms.SplitContainer
        Me.dgvList = New System.Windows.Forms.DataGridView
        Me.rtbDetail = New System.Windows.Forms.RichTextBox
        Me.cmsDetail = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmnuSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.cmnuCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.cmnuViewDetail = New System.Windows.Forms.ToolStripMenuItem
        Me.cmnuJumpOut = New System.Windows.Forms.ToolStripMenuItem
        Me.cmnuBack = New System.Windows.Forms.ToolStripMenuItem
        Me.lblStatus = New System.Windows.Forms.Label
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmsGrid.SuspendLayout()
        CType(Me.splitMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitMain.Panel1.SuspendLayout()
        Me.splitMain.Panel2.SuspendLayout()
        Me.splitMain.SuspendLayout()
        CType(Me.splitTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitTop.Panel1.SuspendLayout()
        Me.splitTop.Panel2.SuspendLayout()
        Me.splitTop.SuspendLayout()
        Me.tsMain.SuspendLayout()
        CType(Me.splitBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitBottom.Panel1.SuspendLayout()
        Me.splitBottom.Panel2.SuspendLayout()
        Me.splitBottom.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsDetail.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(100, 22)
        Me.ToolStripMenuItem1.Text = ""
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(100, 22)
        Me.ToolStripMenuItem2.Text = ""
        '
        'cmsGrid
        '
        Me.cmsGrid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmnuNew, Me.cmnuSort, Me.cmnuDelete, Me.cmnuAddAgain})
        Me.cmsGrid.Name = "cmsGrid"
        Me.cmsGrid.Size = New System.Drawing.Size(149, 92)
        '
        'cmnuNew
        '
        Me.cmnuNew.Name = "cmnuNew"
        Me.cmnuNew.Size = New System.Drawing.Size(148, 22)
        Me.cmnuNew.Text = "新增(&N)"
        '
        'cmnuSort
        '
        Me.cmnuSort.Name = "cmnuSort"
        Me.cmnuSort.Size = New System.Drawing.Size(148, 22)
        Me.cmnuSort.Text = "刷新(&R)"
        '
        'cmnuDelete
        '
        Me.cmnuDelete.Name = "cmnuDelete"
        Me.cmnuDelete.Size = New System.Drawing.Size(148, 22)
        Me.cmnuDelete.Text = "删除(&D)"
        '
        'cmnuAddAgain
        '
        Me.cmnuAddAgain.Name = "cmnuAddAgain"
        Me.cmnuAddAgain.Size = New System.Drawing.Size(148, 22)
        Me.cmnuAddAgain.Text = "修改(&E)"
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
        'splitter1
        '
        Me.splitter1.Location = New System.Drawing.Point(0, 0)
        Me.splitter1.Name = "splitter1"
        Me.splitter1.Size = New System.Drawing.Size(3, 234)
        Me.splitter1.TabIndex = 2
        Me.splitter1.TabStop = False
        '
        'splitMain
        '
        Me.splitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splitMain.IsSplitterFixed = True
        Me.splitMain.Location = New System.Drawing.Point(0, 0)
        Me.splitMain.Name = "splitMain"
        Me.splitMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitMain.Panel1
        '
        Me.splitMain.Panel1.Controls.Add(Me.splitTop)
        '
        'splitMain.Panel2
        '
        Me.splitMain.Panel2.Controls.Add(Me.splitBottom)
        Me.splitMain.Panel2.Controls.Add(Me.splitter1)
        Me.splitMain.Size = New System.Drawing.Size(982, 357)
        Me.splitMain.SplitterDistance = 121
        Me.splitMain.SplitterWidth = 2
        Me.splitMain.TabIndex = 2
        '
        'splitTop
        '
        Me.splitTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitTop.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splitTop.IsSplitterFixed = True
        Me.splitTop.Location = New System.Drawing.Point(0, 0)
        Me.splitTop.Name = "splitTop"
        Me.splitTop.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitTop.Panel1
        '
        Me.splitTop.Panel1.Controls.Add(Me.tsMain)
        '
        'splitTop.Panel2
        '
        Me.splitTop.Panel2.Controls.Add(Me.cboCurrency)
        Me.splitTop.Panel2.Controls.Add(Me.lblCurrency)
        Me.splitTop.Panel2.Controls.Add(Me.chkToDate)
        Me.splitTop.Panel2.Controls.Add(Me.lblShift)
        Me.splitTop.Panel2.Controls.Add(Me.txtShift)
        Me.splitTop.Panel2.Controls.Add(Me.lblTypeDash)
        Me.splitTop.Panel2.Controls.Add(Me.txtTypeTo)
        Me.splitTop.Panel2.Controls.Add(Me.lblType)
        Me.splitTop.Panel2.Controls.Add(Me.txtTypeFrom)
        Me.splitTop.Panel2.Controls.Add(Me.chkNoOrderNo)
        Me.splitTop.Panel2.Controls.Add(Me.dtpTo)
        Me.splitTop.Panel2.Controls.Add(Me.lblDateTilde)
        Me.splitTop.Panel2.Controls.Add(Me.lblDate)
        Me.splitTop.Panel2.Controls.Add(Me.dtpFrom)
        Me.splitTop.Panel2.Controls.Add(Me.txtHidden)
        Me.splitTop.Panel2.Controls.Add(Me.btnHide)
        Me.splitTop.Panel2.Controls.Add(Me.btnClear)
        Me.splitTop.Panel2.Controls.Add(Me.btnQuery)
        Me.splitTop.Panel2.Controls.Add(Me.cboCustomType)
        Me.splitTop.Panel2.Controls.Add(Me.lblCustomType)
        Me.splitTop.Panel2.Controls.Add(Me.lblAmount)
        Me.splitTop.Panel2.Controls.Add(Me.txtAmount)
        Me.splitTop.Panel2.Controls.Add(Me.lblItem)
        Me.splitTop.Panel2.Controls.Add(Me.txtItem)
        Me.splitTop.Size = New System.Drawing.Size(982, 121)
        Me.splitTop.SplitterDistance = 27
        Me.splitTop.SplitterWidth = 2
        Me.splitTop.TabIndex = 0
        '
        'tsMain
        '
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsddFile, Me.tsbFile, Me.tsbList, Me.tsSep1, Me.tsbPrint, Me.tsbContinuePrint, Me.tsddTools, Me.tsSep2, Me.tsbNew, Me.tsbCopy, Me.tsbSave, Me.tsbCancel, Me.tsSep3, Me.tsbPost, Me.tsbAdjust, Me.tsbDelete, Me.tsSep4, Me.tsbExit, Me.tsSep5, Me.tsbHelp})
        Me.tsMain.Location = New System.Drawing.Point(0, 0)
        Me.tsMain.Name = "tsMain"
        Me.tsMain.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsMain.Size = New System.Drawing.Size(982, 25)
        Me.tsMain.TabIndex = 18
        Me.tsMain.Text = ""
        '
        'tsddFile
        '
        Me.tsddFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileUpdate, Me.mnuExit})
        Me.tsddFile.Image = My.Resources.AppIcon_98
        Me.tsddFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsddFile.Name = "tsddFile"
        Me.tsddFile.Size = New System.Drawing.Size(73, 22)
        Me.tsddFile.Text = "新增(&A)"
        '
        'mnuFileUpdate
        '
        Me.mnuFileUpdate.Image = My.Resources.AppIcon_78
        Me.mnuFileUpdate.Name = "mnuFileUpdate"
        Me.mnuFileUpdate.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuFileUpdate.Size = New System.Drawing.Size(169, 22)
        Me.mnuFileUpdate.Text = "新增记录(&A)"
        '
        'mnuExit
        '
        Me.mnuExit.Image = My.Resources.AppIcon_17
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.mnuExit.Size = New System.Drawing.Size(169, 22)
        Me.mnuExit.Text = "复制记录(&C)"
        '
        'tsbFile
        '
        Me.tsbFile.Image = My.Resources.AppIcon_20
        Me.tsbFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFile.Name = "tsbFile"
        Me.tsbFile.Size = New System.Drawing.Size(67, 22)
        Me.tsbFile.Text = "修改(&M)"
        '
        'tsbList
        '
        Me.tsbList.Image = My.Resources.AppIcon_38
        Me.tsbList.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbList.Name = "tsbList"
        Me.tsbList.Size = New System.Drawing.Size(69, 22)
        Me.tsbList.Text = "删除(&D)"
        '
        'tsSep1
        '
        Me.tsSep1.Name = "tsSep1"
        Me.tsSep1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbPrint
        '
        Me.tsbPrint.Image = My.Resources.AppIcon_63
        Me.tsbPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrint.Name = "tsbPrint"
        Me.tsbPrint.Size = New System.Drawing.Size(52, 22)
        Me.tsbPrint.Text = "数据提示"
        '
        'tsbContinuePrint
        '
        Me.tsbContinuePrint.Image = My.Resources.AppIcon_31
        Me.tsbContinuePrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbContinuePrint.Name = "tsbContinuePrint"
        Me.tsbContinuePrint.Size = New System.Drawing.Size(52, 22)
        Me.tsbContinuePrint.Text = "刷新"
        '
        'tsddTools
        '
        Me.tsddTools.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsddTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFrontDisplaySettings, Me.mnuBackRegisterSettings})
        Me.tsddTools.Image = CType(resources.GetObject("tsddTools.Image"), System.Drawing.Image)
        Me.tsddTools.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsddTools.Name = "tsddTools"
        Me.tsddTools.Size = New System.Drawing.Size(69, 22)
        Me.tsddTools.Text = "显示方式"
        '
        'mnuFrontDisplaySettings
        '
        Me.mnuFrontDisplaySettings.Image = My.Resources.AppIcon_19
        Me.mnuFrontDisplaySettings.Name = "mnuFrontDisplaySettings"
        Me.mnuFrontDisplaySettings.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuFrontDisplaySettings.Size = New System.Drawing.Size(173, 22)
        Me.mnuFrontDisplaySettings.Text = "表格方式(&T)"
        '
        'mnuBackRegisterSettings
        '
        Me.mnuBackRegisterSettings.Image = My.Resources.AppIcon_03
        Me.mnuBackRegisterSettings.Name = "mnuBackRegisterSettings"
        Me.mnuBackRegisterSettings.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.mnuBackRegisterSettings.Size = New System.Drawing.Size(173, 22)
        Me.mnuBackRegisterSettings.Text = "文本方式(&X)"
        '
        'tsSep2
        '
        Me.tsSep2.Name = "tsSep2"
        Me.tsSep2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbNew
        '
        Me.tsbNew.Image = My.Resources.AppIcon_74
        Me.tsbNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNew.Name = "tsbNew"
        Me.tsbNew.Size = New System.Drawing.Size(66, 22)
        Me.tsbNew.Text = "首条"
        '
        'tsbCopy
        '
        Me.tsbCopy.Image = My.Resources.AppIcon_75
        Me.tsbCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCopy.Name = "tsbCopy"
        Me.tsbCopy.Size = New System.Drawing.Size(67, 22)
        Me.tsbCopy.Text = "上一条"
        '
        'tsbSave
        '
        Me.tsbSave.Image = My.Resources.AppIcon_76
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(70, 22)
        Me.tsbSave.Text = "下一条"
        '
        'tsbCancel
        '
        Me.tsbCancel.Image = My.Resources.AppIcon_77
        Me.tsbCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancel.Name = "tsbCancel"
        Me.tsbCancel.Size = New System.Drawing.Size(66, 22)
        Me.tsbCancel.Text = "末条"
        '
        'tsSep3
        '
        Me.tsSep3.Name = "tsSep3"
        Me.tsSep3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbPost
        '
        Me.tsbPost.Image = My.Resources.AppIcon_99
        Me.tsbPost.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPost.Name = "tsbPost"
        Me.tsbPost.Size = New System.Drawing.Size(68, 22)
        Me.tsbPost.Text = "本月"
        '
        'tsbAdjust
        '
        Me.tsbAdjust.Image = My.Resources.AppIcon_100
        Me.tsbAdjust.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAdjust.Name = "tsbAdjust"
        Me.tsbAdjust.Size = New System.Drawing.Size(68, 22)
        Me.tsbAdjust.Text = "本年"
        '
        'tsbDelete
        '
        Me.tsbDelete.Image = My.Resources.AppIcon_101
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Size = New System.Drawing.Size(67, 22)
        Me.tsbDelete.Text = "往年"
        '
        'tsSep4
        '
        Me.tsSep4.Name = "tsSep4"
        Me.tsSep4.Size = New System.Drawing.Size(6, 25)
        '
        'tsbExit
        '
        Me.tsbExit.Image = My.Resources.AppIcon_66
        Me.tsbExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExit.Name = "tsbExit"
        Me.tsbExit.Size = New System.Drawing.Size(70, 22)
        Me.tsbExit.Text = "导出"
        '
        'tsSep5
        '
        Me.tsSep5.Name = "tsSep5"
        Me.tsSep5.Size = New System.Drawing.Size(6, 25)
        '
        'tsbHelp
        '
        Me.tsbHelp.Image = My.Resources.AppIcon_61
        Me.tsbHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbHelp.Name = "tsbHelp"
        Me.tsbHelp.Size = New System.Drawing.Size(52, 21)
        Me.tsbHelp.Text = "关闭"
        '
        'cboCurrency
        '
        Me.cboCurrency.DisplayMember = ""
        Me.cboCurrency.FormattingEnabled = True
        Me.cboCurrency.Location = New System.Drawing.Point(780, 21)
        Me.cboCurrency.MaxDropDownItems = 20
        Me.cboCurrency.Name = "cboCurrency"
        Me.cboCurrency.Size = New System.Drawing.Size(190, 20)
        Me.cboCurrency.TabIndex = 7
        Me.cboCurrency.ValueMember = "Val_2"
        '
        'lblCurrency
        '
        Me.lblCurrency.Location = New System.Drawing.Point(720, 21)
        Me.lblCurrency.Name = "lblCurrency"
        Me.lblCurrency.Size = New System.Drawing.Size(60, 20)
        Me.lblCurrency.TabIndex = 38
        Me.lblCurrency.Text = "来源:"
        Me.lblCurrency.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkToDate
        '
        Me.chkToDate.AutoSize = True
        Me.chkToDate.Location = New System.Drawing.Point(271, 23)
        Me.chkToDate.Name = "chkToDate"
        Me.chkToDate.Size = New System.Drawing.Size(48, 16)
        Me.chkToDate.TabIndex = 3
        Me.chkToDate.Text = "按日期"
        Me.chkToDate.UseVisualStyleBackColor = True
        '
        'lblShift
        '
        Me.lblShift.Location = New System.Drawing.Point(527, 21)
        Me.lblShift.Name = "lblShift"
        Me.lblShift.Size = New System.Drawing.Size(33, 20)
        Me.lblShift.TabIndex = 36
        Me.lblShift.Text = "项目:"
        Me.lblShift.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtShift
        '
        Me.txtShift.Location = New System.Drawing.Point(561, 20)
        Me.txtShift.Name = "txtShift"
        Me.txtShift.Size = New System.Drawing.Size(156, 21)
        Me.txtShift.TabIndex = 6
        '
        'lblTypeDash
        '
        Me.lblTypeDash.Location = New System.Drawing.Point(433, 21)
        Me.lblTypeDash.Name = "lblTypeDash"
        Me.lblTypeDash.Size = New System.Drawing.Size(20, 20)
        Me.lblTypeDash.TabIndex = 34
        Me.lblTypeDash.Text = "-"
        Me.lblTypeDash.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTypeTo
        '
        Me.txtTypeTo.Location = New System.Drawing.Point(454, 20)
        Me.txtTypeTo.Name = "txtTypeTo"
        Me.txtTypeTo.Size = New System.Drawing.Size(64, 21)
        Me.txtTypeTo.TabIndex = 5
        '
        'lblType
        '
        Me.lblType.Location = New System.Drawing.Point(320, 21)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(45, 20)
        Me.lblType.TabIndex = 32
        Me.lblType.Text = "金额:"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTypeFrom
        '
        Me.txtTypeFrom.Location = New System.Drawing.Point(366, 20)
        Me.txtTypeFrom.Name = "txtTypeFrom"
        Me.txtTypeFrom.Size = New System.Drawing.Size(64, 21)
        Me.txtTypeFrom.TabIndex = 4
        '
        'chkNoOrderNo
        '
        Me.chkNoOrderNo.AutoSize = True
        Me.chkNoOrderNo.Location = New System.Drawing.Point(248, 57)
        Me.chkNoOrderNo.Name = "chkNoOrderNo"
        Me.chkNoOrderNo.Size = New System.Drawing.Size(72, 16)
        Me.chkNoOrderNo.TabIndex = 9
        Me.chkNoOrderNo.Text = "精确匹配"
        Me.chkNoOrderNo.UseVisualStyleBackColor = True
        '
        'dtpTo
        '
        Me.dtpTo.CustomFormat = "yyyy/MM/dd"
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.Location = New System.Drawing.Point(178, 20)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(85, 21)
        Me.dtpTo.TabIndex = 2
        '
        'lblDateTilde
        '
        Me.lblDateTilde.Location = New System.Drawing.Point(159, 21)
        Me.lblDateTilde.Name = "lblDateTilde"
        Me.lblDateTilde.Size = New System.Drawing.Size(20, 20)
        Me.lblDateTilde.TabIndex = 29
        Me.lblDateTilde.Text = "~"
        Me.lblDateTilde.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(15, 21)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(54, 20)
        Me.lblDate.TabIndex = 28
        Me.lblDate.Text = "日期:"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpFrom
        '
        Me.dtpFrom.CustomFormat = "yyyy/MM/dd"
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Location = New System.Drawing.Point(72, 20)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(85, 21)
        Me.dtpFrom.TabIndex = 1
        '
        'txtHidden
        '
        Me.txtHidden.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtHidden.Location = New System.Drawing.Point(930, 0)
        Me.txtHidden.Name = "txtHidden"
        Me.txtHidden.Size = New System.Drawing.Size(52, 21)
        Me.txtHidden.TabIndex = 26
        Me.txtHidden.Visible = False
        '
        'btnHide
        '
        Me.btnHide.Image = My.Resources.AppIcon_16
        Me.btnHide.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHide.Location = New System.Drawing.Point(809, 51)
        Me.btnHide.Name = "btnHide"
        Me.btnHide.Size = New System.Drawing.Size(76, 24)
        Me.btnHide.TabIndex = 14
        Me.btnHide.Text = "隱藏(&H)"
        Me.btnHide.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnHide.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Image = My.Resources.AppIcon_08
        Me.btnClear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClear.Location = New System.Drawing.Point(727, 51)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(76, 24)
        Me.btnClear.TabIndex = 13
        Me.btnClear.Text = "重置(&Z)"
        Me.btnClear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnQuery
        '
        Me.btnQuery.Image = My.Resources.AppIcon_68
        Me.btnQuery.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnQuery.Location = New System.Drawing.Point(645, 51)
        Me.btnQuery.Name = "btnQuery"
        Me.btnQuery.Size = New System.Drawing.Size(76, 24)
        Me.btnQuery.TabIndex = 12
        Me.btnQuery.Text = "查询(&V)"
        Me.btnQuery.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnQuery, "")
        Me.btnQuery.UseVisualStyleBackColor = True
        '
        'cboCustomType
        '
        Me.cboCustomType.DisplayMember = "Val_2"
        Me.cboCustomType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCustomType.FormattingEnabled = True
        Me.cboCustomType.Location = New System.Drawing.Point(379, 54)
        Me.cboCustomType.Name = "cboCustomType"
        Me.cboCustomType.Size = New System.Drawing.Size(74, 20)
        Me.cboCustomType.TabIndex = 10
        Me.cboCustomType.ValueMember = ""
        '
        'lblCustomType
        '
        Me.lblCustomType.Location = New System.Drawing.Point(319, 54)
        Me.lblCustomType.Name = "lblCustomType"
        Me.lblCustomType.Size = New System.Drawing.Size(60, 20)
        Me.lblCustomType.TabIndex = 18
        Me.lblCustomType.Text = "成员:"
        Me.lblCustomType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAmount
        '
        Me.lblAmount.Location = New System.Drawing.Point(469, 54)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(32, 20)
        Me.lblAmount.TabIndex = 17
        Me.lblAmount.Text = "备注:"
        Me.lblAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(502, 54)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(123, 21)
        Me.txtAmount.TabIndex = 11
        '
        'lblItem
        '
        Me.lblItem.Location = New System.Drawing.Point(32, 56)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(39, 20)
        Me.lblItem.TabIndex = 13
        Me.lblItem.Text = "科目:"
        Me.lblItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtItem
        '
        Me.txtItem.Location = New System.Drawing.Point(72, 55)
        Me.txtItem.Name = "txtItem"
        Me.txtItem.ReadOnly = True
        Me.txtItem.Size = New System.Drawing.Size(166, 21)
        Me.txtItem.TabIndex = 8
        '
        'splitBottom
        '
        Me.splitBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitBottom.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.splitBottom.IsSplitterFixed = True
        Me.splitBottom.Location = New System.Drawing.Point(3, 0)
        Me.splitBottom.Name = "splitBottom"
        Me.splitBottom.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitBottom.Panel1
        '
        Me.splitBottom.Panel1.Controls.Add(Me.dgvList)
        Me.splitBottom.Panel1.Controls.Add(Me.rtbDetail)
        '
        'splitBottom.Panel2
        '
        Me.splitBottom.Panel2.Controls.Add(Me.lblStatus)
        Me.splitBottom.Size = New System.Drawing.Size(979, 234)
        Me.splitBottom.SplitterDistance = 183
        Me.splitBottom.SplitterWidth = 2
        Me.splitBottom.TabIndex = 4
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        Me.dgvList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DBGridView_Style_2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DBGridView_Style_2.BackColor = System.Drawing.SystemColors.Control
        DBGridView_Style_2.Font = New System.Drawing.Font("新細明體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DBGridView_Style_2.ForeColor = System.Drawing.SystemColors.WindowText
        DBGridView_Style_2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DBGridView_Style_2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DBGridView_Style_2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DBGridView_Style_2
        Me.dgvList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvList.ContextMenuStrip = Me.cmsGrid
        DBGridView_Style_3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DBGridView_Style_3.BackColor = System.Drawing.SystemColors.Window
        DBGridView_Style_3.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DBGridView_Style_3.ForeColor = System.Drawing.SystemColors.ControlText
        DBGridView_Style_3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DBGridView_Style_3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DBGridView_Style_3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DBGridView_Style_3
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvList.Location = New System.Drawing.Point(0, 0)
        Me.dgvList.MultiSelect = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ReadOnly = True
        DBGridView_Style.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DBGridView_Style.BackColor = System.Drawing.SystemColors.Control
        DBGridView_Style.Font = New System.Drawing.Font("新細明體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DBGridView_Style.ForeColor = System.Drawing.SystemColors.WindowText
        DBGridView_Style.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DBGridView_Style.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DBGridView_Style.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.RowHeadersDefaultCellStyle = DBGridView_Style
        Me.dgvList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvList.RowTemplate.Height = 23
        Me.dgvList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvList.Size = New System.Drawing.Size(979, 183)
        Me.dgvList.StandardTab = True
        Me.dgvList.TabIndex = 52
        '
        'rtbDetail
        '
        Me.rtbDetail.BackColor = System.Drawing.SystemColors.Window
        Me.rtbDetail.ContextMenuStrip = Me.cmsDetail
        Me.rtbDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbDetail.Location = New System.Drawing.Point(0, 0)
        Me.rtbDetail.Name = "rtbDetail"
        Me.rtbDetail.ReadOnly = True
        Me.rtbDetail.Size = New System.Drawing.Size(979, 183)
        Me.rtbDetail.TabIndex = 51
        Me.rtbDetail.Text = ""
        '
        'cmsDetail
        '
        Me.cmsDetail.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmnuSelectAll, Me.cmnuCopy, Me.cmnuViewDetail, Me.cmnuJumpOut, Me.cmnuBack})
        Me.cmsDetail.Name = "cmsDetail"
        Me.cmsDetail.Size = New System.Drawing.Size(153, 136)
        '
        'cmnuSelectAll
        '
        Me.cmnuSelectAll.Name = "cmnuSelectAll"
        Me.cmnuSelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.cmnuSelectAll.Size = New System.Drawing.Size(152, 22)
        Me.cmnuSelectAll.Text = "全选(&A)"
        '
        'cmnuCopy
        '
        Me.cmnuCopy.Name = "cmnuCopy"
        Me.cmnuCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.cmnuCopy.Size = New System.Drawing.Size(152, 22)
        Me.cmnuCopy.Text = "复制(&C)"
        '
        'cmnuViewDetail
        '
        Me.cmnuViewDetail.Name = "cmnuViewDetail"
        Me.cmnuViewDetail.Size = New System.Drawing.Size(152, 22)
        Me.cmnuViewDetail.Text = "檢視明細(&V)"
        '
        'cmnuJumpOut
        '
        Me.cmnuJumpOut.Name = "cmnuJumpOut"
        Me.cmnuJumpOut.Size = New System.Drawing.Size(152, 22)
        Me.cmnuJumpOut.Text = "跳出(&E)"
        '
        'cmnuBack
        '
        Me.cmnuBack.Name = "cmnuBack"
        Me.cmnuBack.Size = New System.Drawing.Size(152, 22)
        Me.cmnuBack.Text = "回上一步(&U)"
        '
        'lblStatus
        '
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Location = New System.Drawing.Point(0, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(979, 49)
        Me.lblStatus.TabIndex = 58
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        '
        'Frm_Payout_Mgr
        '
        Me.AcceptButton = Me.btnQuery
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(982, 357)
        Me.ContextMenuStrip = Me.cmsGrid
        Me.Controls.Add(Me.splitMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Payout_Mgr"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "支出管理"
        Me.cmsGrid.ResumeLayout(False)
        Me.splitMain.Panel1.ResumeLayout(False)
        Me.splitMain.Panel2.ResumeLayout(False)
        CType(Me.splitMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitMain.ResumeLayout(False)
        Me.splitTop.Panel1.ResumeLayout(False)
        Me.splitTop.Panel1.PerformLayout()
        Me.splitTop.Panel2.ResumeLayout(False)
        Me.splitTop.Panel2.PerformLayout()
        CType(Me.splitTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitTop.ResumeLayout(False)
        Me.tsMain.ResumeLayout(False)
        Me.tsMain.PerformLayout()
        Me.splitBottom.Panel1.ResumeLayout(False)
        Me.splitBottom.Panel2.ResumeLayout(False)
        CType(Me.splitBottom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitBottom.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsDetail.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmsGrid As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmnuNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuSort As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuAddAgain As System.Windows.Forms.ToolStripMenuItem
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
    Friend WithEvents splitMain As System.Windows.Forms.SplitContainer
    Friend WithEvents splitTop As System.Windows.Forms.SplitContainer
    Friend WithEvents tsMain As System.Windows.Forms.ToolStrip
    Friend WithEvents tsddFile As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnuFileUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbList As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbContinuePrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsddTools As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnuFrontDisplaySettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBackRegisterSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsSep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCopy As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSep3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbPost As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAdjust As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSep4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSep5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents cboCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents lblShift As System.Windows.Forms.Label
    Friend WithEvents chkToDate As System.Windows.Forms.CheckBox
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents txtShift As System.Windows.Forms.TextBox
    Friend WithEvents lblDateTilde As System.Windows.Forms.Label
    Friend WithEvents txtTypeTo As System.Windows.Forms.TextBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents txtTypeFrom As System.Windows.Forms.TextBox
    Friend WithEvents chkNoOrderNo As System.Windows.Forms.CheckBox
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Friend WithEvents lblTypeDash As System.Windows.Forms.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtHidden As System.Windows.Forms.TextBox
    Friend WithEvents btnQuery As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnHide As System.Windows.Forms.Button
    Friend WithEvents cboCustomType As System.Windows.Forms.ComboBox
    Friend WithEvents lblCustomType As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblItem As System.Windows.Forms.Label
    Friend WithEvents txtItem As System.Windows.Forms.TextBox
    Friend WithEvents splitBottom As System.Windows.Forms.SplitContainer
    Friend WithEvents rtbDetail As System.Windows.Forms.RichTextBox
    Friend WithEvents cmsDetail As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmnuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuViewDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuJumpOut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuBack As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend Property dgvList() As System.Windows.Forms.DataGridView
        Get
            Return dgvPayout
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridView)
            dgvPayout = value
        End Set
    End Property
End Class
