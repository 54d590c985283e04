Partial Class Frm_Bank_Withdraw_Mgr
    Inherits System.Windows.Forms.Form

    '注意:  以下过程为 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Bank_Withdraw_Mgr))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnu_book = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Consumable_EditStore = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Medicine_AddList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Medicine_UpdateDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.dgv_CMBH_Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_JGMC_Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_TRDZ_Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_SPEC_Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_SL_Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_CTMS_Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_DJDW_Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_FP_Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_DJ_Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_remark_Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JieshuDate_Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AdviceNode_Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bank_Account_Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnu_copyMainNo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Consumable_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Medicine_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_print = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Consumable_Add = New System.Windows.Forms.ToolStripMenuItem()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.bbtnFind = New System.Windows.Forms.ToolStripButton()
        Me.bbtnEdit = New System.Windows.Forms.ToolStripButton()
        Me.bbtnDel = New System.Windows.Forms.ToolStripButton()
        Me.DataToolAdd_Save = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.bbtnLookStore = New System.Windows.Forms.ToolStripButton()
        Me.bbtnSelect = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsbtnListDeleteInThisStore = New System.Windows.Forms.ToolStripMenuItem()
        Me.bbtnPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_ClosePopup = New System.Windows.Forms.ToolStripButton()
        Me.mnu_newRecord = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnFindInList = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.bbtnAdd = New System.Windows.Forms.ToolStripButton()
        Me.bbtnLayout = New System.Windows.Forms.ToolStripButton()
        Me.btnajlr = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_copy = New System.Windows.Forms.ToolStripButton()
        Me.btnConfirm = New System.Windows.Forms.Button()
        Me.btnSelTime = New System.Windows.Forms.Button()
        Me.btnQuery = New System.Windows.Forms.Button()
        Me.cboInvoiceTitle = New System.Windows.Forms.ComboBox()
        Me.lblInvoiceTitle = New System.Windows.Forms.Label()
        Me.txtProvider = New System.Windows.Forms.TextBox()
        Me.cboStockStore = New System.Windows.Forms.ComboBox()
        Me.lblStockStore = New System.Windows.Forms.Label()
        Me.cmebNeedDeptName = New System.Windows.Forms.ComboBox()
        Me.lblNeedDeptName = New System.Windows.Forms.Label()
        Me.cboInvoiceCategory = New System.Windows.Forms.ComboBox()
        Me.lblInvoiceCategory = New System.Windows.Forms.Label()
        Me.chkIsLimitTime = New System.Windows.Forms.CheckBox()
        Me.lblRCR = New System.Windows.Forms.Label()
        Me.tstbApplyCode = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtBillCode = New System.Windows.Forms.TextBox()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.dtpBillTime = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblApplyCode = New System.Windows.Forms.Label()
        Me.tstapTime = New System.Windows.Forms.DateTimePicker()
        Me.lblApplyTime = New System.Windows.Forms.Label()
        Me.Label_jz = New System.Windows.Forms.Label()
        Me.tstbSB = New System.Windows.Forms.TextBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.dgvList = New System.Windows.Forms.DataGridView()
        Me.richMsg = New System.Windows.Forms.RichTextBox()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'ToolStripMenuItem1
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(100, 22)
        Me.ToolStripMenuItem1.Text = ""
        'ToolStripMenuItem2
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(100, 22)
        Me.ToolStripMenuItem2.Text = ""
        'ContextMenuStrip2
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_book, Me.mnu_Consumable_EditStore, Me.mnu_Medicine_AddList, Me.mnu_Medicine_UpdateDate})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(149, 92)
        'mnu_book
        Me.mnu_book.Name = "mnu_book"
        Me.mnu_book.Size = New System.Drawing.Size(148, 22)
        Me.mnu_book.Text = "表格显示"
        'mnu_Consumable_EditStore
        Me.mnu_Consumable_EditStore.Name = "mnu_Consumable_EditStore"
        Me.mnu_Consumable_EditStore.Size = New System.Drawing.Size(148, 22)
        Me.mnu_Consumable_EditStore.Text = "文本显示"
        'mnu_Medicine_AddList
        Me.mnu_Medicine_AddList.Name = "mnu_Medicine_AddList"
        Me.mnu_Medicine_AddList.Size = New System.Drawing.Size(148, 22)
        Me.mnu_Medicine_AddList.Text = "修改"
        'mnu_Medicine_UpdateDate
        Me.mnu_Medicine_UpdateDate.Name = "mnu_Medicine_UpdateDate"
        Me.mnu_Medicine_UpdateDate.Size = New System.Drawing.Size(148, 22)
        Me.mnu_Medicine_UpdateDate.Text = "删除"
        'dgv_CMBH_Column
        Me.dgv_CMBH_Column.Name = "dgv_CMBH_Column"
        'dgv_JGMC_Column
        Me.dgv_JGMC_Column.Name = "dgv_JGMC_Column"
        'dgv_TRDZ_Column
        Me.dgv_TRDZ_Column.Name = "dgv_TRDZ_Column"
        'dgv_SPEC_Column
        Me.dgv_SPEC_Column.Name = "dgv_SPEC_Column"
        'dgv_SL_Column
        Me.dgv_SL_Column.Name = "dgv_SL_Column"
        'dgv_CTMS_Column
        Me.dgv_CTMS_Column.Name = "dgv_CTMS_Column"
        'dgv_DJDW_Column
        Me.dgv_DJDW_Column.Name = "dgv_DJDW_Column"
        'dgv_FP_Column
        Me.dgv_FP_Column.Name = "dgv_FP_Column"
        'dgv_DJ_Column
        Me.dgv_DJ_Column.Name = "dgv_DJ_Column"
        'dgv_remark_Column
        Me.dgv_remark_Column.Name = "dgv_remark_Column"
        'JieshuDate_Column
        Me.JieshuDate_Column.Name = "JieshuDate_Column"
        'AdviceNode_Column
        Me.AdviceNode_Column.Name = "AdviceNode_Column"
        'Bank_Account_Column
        Me.Bank_Account_Column.Name = "Bank_Account_Column"
        'ContextMenuStrip1
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_copyMainNo, Me.mnu_Consumable_Copy, Me.mnu_Medicine_Copy, Me.mnu_print, Me.mnu_Consumable_Add})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(146, 114)
        'mnu_copyMainNo
        Me.mnu_copyMainNo.Name = "mnu_copyMainNo"
        Me.mnu_copyMainNo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnu_copyMainNo.Size = New System.Drawing.Size(145, 22)
        Me.mnu_copyMainNo.Text = "全选"
        'mnu_Consumable_Copy
        Me.mnu_Consumable_Copy.Name = "mnu_Consumable_Copy"
        Me.mnu_Consumable_Copy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnu_Consumable_Copy.Size = New System.Drawing.Size(145, 22)
        Me.mnu_Consumable_Copy.Text = "复制"
        'mnu_Medicine_Copy
        Me.mnu_Medicine_Copy.Name = "mnu_Medicine_Copy"
        Me.mnu_Medicine_Copy.Size = New System.Drawing.Size(145, 22)
        Me.mnu_Medicine_Copy.Text = "放大字体"
        'mnu_print
        Me.mnu_print.Name = "mnu_print"
        Me.mnu_print.Size = New System.Drawing.Size(145, 22)
        Me.mnu_print.Text = "缩小字体"
        'mnu_Consumable_Add
        Me.mnu_Consumable_Add.Name = "mnu_Consumable_Add"
        Me.mnu_Consumable_Add.Size = New System.Drawing.Size(145, 22)
        Me.mnu_Consumable_Add.Text = "恢复正常"
        'Splitter1
        Me.Splitter1.Location = New System.Drawing.Point(0, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 226)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
        'SplitContainer2
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer2.IsSplitterFixed = True
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        'SplitContainer2.Panel1
        Me.SplitContainer2.Panel1.Controls.Add(Me.SplitContainer3)
        'SplitContainer2.Panel2
        Me.SplitContainer2.Panel2.Controls.Add(Me.SplitContainer1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Splitter1)
        Me.SplitContainer2.Size = New System.Drawing.Size(1072, 357)
        Me.SplitContainer2.SplitterDistance = 127
        Me.SplitContainer2.TabIndex = 2
        'SplitContainer3
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer3.IsSplitterFixed = True
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        'SplitContainer3.Panel1
        Me.SplitContainer3.Panel1.Controls.Add(Me.ToolStrip1)
        'SplitContainer3.Panel2
        Me.SplitContainer3.Panel2.Controls.Add(Me.btnConfirm)
        Me.SplitContainer3.Panel2.Controls.Add(Me.btnSelTime)
        Me.SplitContainer3.Panel2.Controls.Add(Me.btnQuery)
        Me.SplitContainer3.Panel2.Controls.Add(Me.cboInvoiceTitle)
        Me.SplitContainer3.Panel2.Controls.Add(Me.lblInvoiceTitle)
        Me.SplitContainer3.Panel2.Controls.Add(Me.txtProvider)
        Me.SplitContainer3.Panel2.Controls.Add(Me.cboStockStore)
        Me.SplitContainer3.Panel2.Controls.Add(Me.lblStockStore)
        Me.SplitContainer3.Panel2.Controls.Add(Me.cmebNeedDeptName)
        Me.SplitContainer3.Panel2.Controls.Add(Me.lblNeedDeptName)
        Me.SplitContainer3.Panel2.Controls.Add(Me.cboInvoiceCategory)
        Me.SplitContainer3.Panel2.Controls.Add(Me.lblInvoiceCategory)
        Me.SplitContainer3.Panel2.Controls.Add(Me.chkIsLimitTime)
        Me.SplitContainer3.Panel2.Controls.Add(Me.lblRCR)
        Me.SplitContainer3.Panel2.Controls.Add(Me.tstbApplyCode)
        Me.SplitContainer3.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer3.Panel2.Controls.Add(Me.txtBillCode)
        Me.SplitContainer3.Panel2.Controls.Add(Me.lblAmount)
        Me.SplitContainer3.Panel2.Controls.Add(Me.txtAmount)
        Me.SplitContainer3.Panel2.Controls.Add(Me.dtpBillTime)
        Me.SplitContainer3.Panel2.Controls.Add(Me.Label4)
        Me.SplitContainer3.Panel2.Controls.Add(Me.lblApplyCode)
        Me.SplitContainer3.Panel2.Controls.Add(Me.tstapTime)
        Me.SplitContainer3.Panel2.Controls.Add(Me.lblApplyTime)
        Me.SplitContainer3.Panel2.Controls.Add(Me.Label_jz)
        Me.SplitContainer3.Panel2.Controls.Add(Me.tstbSB)
        Me.SplitContainer3.Size = New System.Drawing.Size(1072, 127)
        Me.SplitContainer3.SplitterDistance = 25
        Me.SplitContainer3.TabIndex = 0
        'ToolStrip1
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.bbtnFind, Me.bbtnEdit, Me.bbtnDel, Me.DataToolAdd_Save, Me.ToolStripSeparator1, Me.bbtnLookStore, Me.bbtnSelect, Me.ToolStripSeparator2, Me.mnu_ClosePopup, Me.mnu_newRecord, Me.ToolStripButton1, Me.tsbtnFindInList, Me.ToolStripSeparator3, Me.bbtnAdd, Me.bbtnLayout, Me.btnajlr, Me.ToolStripSeparator4, Me.ToolStripButton2, Me.ToolStripSeparator5, Me.mnu_copy})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(1072, 25)
        Me.ToolStrip1.TabIndex = 19
        Me.ToolStrip1.Text = ""
        'bbtnFind
        Me.bbtnFind.Image = My.Resources.Resources.AppIcon_78
        Me.bbtnFind.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bbtnFind.Name = "bbtnFind"
        Me.bbtnFind.Size = New System.Drawing.Size(68, 22)
        Me.bbtnFind.Text = "新增(&A)"
        'bbtnEdit
        Me.bbtnEdit.Image = My.Resources.Resources.AppIcon_20
        Me.bbtnEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bbtnEdit.Name = "bbtnEdit"
        Me.bbtnEdit.Size = New System.Drawing.Size(67, 22)
        Me.bbtnEdit.Text = "修改(&M)"
        'bbtnDel
        Me.bbtnDel.Image = My.Resources.Resources.AppIcon_38
        Me.bbtnDel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bbtnDel.Name = "bbtnDel"
        Me.bbtnDel.Size = New System.Drawing.Size(69, 22)
        Me.bbtnDel.Text = "删除(&D)"
        'DataToolAdd_Save
        Me.DataToolAdd_Save.Enabled = False
        Me.DataToolAdd_Save.Name = "DataToolAdd_Save"
        Me.DataToolAdd_Save.Size = New System.Drawing.Size(36, 22)
        Me.DataToolAdd_Save.Text = "保存"
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        'bbtnLookStore
        Me.bbtnLookStore.Image = My.Resources.Resources.AppIcon_31
        Me.bbtnLookStore.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bbtnLookStore.Name = "bbtnLookStore"
        Me.bbtnLookStore.Size = New System.Drawing.Size(52, 22)
        Me.bbtnLookStore.Text = "刷新(&R)"
        'bbtnSelect
        Me.bbtnSelect.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.bbtnSelect.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnListDeleteInThisStore, Me.bbtnPrint})
        Me.bbtnSelect.Image = CType(resources.GetObject("bbtnSelect.Image"), System.Drawing.Image)
        Me.bbtnSelect.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bbtnSelect.Name = "bbtnSelect"
        Me.bbtnSelect.Size = New System.Drawing.Size(69, 22)
        Me.bbtnSelect.Text = "显示方式"
        'tsbtnListDeleteInThisStore
        Me.tsbtnListDeleteInThisStore.Image = My.Resources.Resources.AppIcon_19
        Me.tsbtnListDeleteInThisStore.Name = "tsbtnListDeleteInThisStore"
        Me.tsbtnListDeleteInThisStore.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.tsbtnListDeleteInThisStore.Size = New System.Drawing.Size(173, 22)
        Me.tsbtnListDeleteInThisStore.Text = "表格"
        'bbtnPrint
        Me.bbtnPrint.Name = "bbtnPrint"
        Me.bbtnPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.bbtnPrint.Size = New System.Drawing.Size(173, 22)
        Me.bbtnPrint.Text = "文本"
        'ToolStripSeparator2
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        'mnu_ClosePopup
        Me.mnu_ClosePopup.Image = My.Resources.Resources.AppIcon_74
        Me.mnu_ClosePopup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnu_ClosePopup.Name = "mnu_ClosePopup"
        Me.mnu_ClosePopup.Size = New System.Drawing.Size(66, 22)
        Me.mnu_ClosePopup.Text = "首条"
        'mnu_newRecord
        Me.mnu_newRecord.Image = My.Resources.Resources.AppIcon_75
        Me.mnu_newRecord.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnu_newRecord.Name = "mnu_newRecord"
        Me.mnu_newRecord.Size = New System.Drawing.Size(67, 22)
        Me.mnu_newRecord.Text = "上一条"
        'ToolStripButton1
        Me.ToolStripButton1.Image = My.Resources.Resources.AppIcon_76
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(70, 22)
        Me.ToolStripButton1.Text = "下一条"
        'tsbtnFindInList
        Me.tsbtnFindInList.Image = My.Resources.Resources.AppIcon_77
        Me.tsbtnFindInList.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnFindInList.Name = "tsbtnFindInList"
        Me.tsbtnFindInList.Size = New System.Drawing.Size(66, 22)
        Me.tsbtnFindInList.Text = "末条"
        'ToolStripSeparator3
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        'bbtnAdd
        Me.bbtnAdd.Image = My.Resources.Resources.AppIcon_99
        Me.bbtnAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bbtnAdd.Name = "bbtnAdd"
        Me.bbtnAdd.Size = New System.Drawing.Size(68, 22)
        Me.bbtnAdd.Text = "放大"
        'bbtnLayout
        Me.bbtnLayout.Image = My.Resources.Resources.AppIcon_100
        Me.bbtnLayout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bbtnLayout.Name = "bbtnLayout"
        Me.bbtnLayout.Size = New System.Drawing.Size(68, 22)
        Me.bbtnLayout.Text = "缩小"
        'btnajlr
        Me.btnajlr.Image = My.Resources.Resources.AppIcon_101
        Me.btnajlr.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnajlr.Name = "btnajlr"
        Me.btnajlr.Size = New System.Drawing.Size(67, 22)
        Me.btnajlr.Text = "恢复"
        'ToolStripSeparator4
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        'ToolStripButton2
        Me.ToolStripButton2.Image = My.Resources.Resources.AppIcon_66
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(70, 22)
        Me.ToolStripButton2.Text = "导出"
        'ToolStripSeparator5
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        'mnu_copy
        Me.mnu_copy.Image = My.Resources.Resources.AppIcon_61
        Me.mnu_copy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnu_copy.Name = "mnu_copy"
        Me.mnu_copy.Size = New System.Drawing.Size(52, 22)
        Me.mnu_copy.Text = "关闭"
        'btnConfirm
        Me.btnConfirm.Image = My.Resources.Resources.AppIcon_16
        Me.btnConfirm.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConfirm.Location = New System.Drawing.Point(826, 56)
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.Size = New System.Drawing.Size(76, 24)
        Me.btnConfirm.TabIndex = 53
        Me.btnConfirm.Text = "新增(+)"
        Me.btnConfirm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConfirm.UseVisualStyleBackColor = True
        'btnSelTime
        Me.btnSelTime.Image = My.Resources.Resources.AppIcon_08
        Me.btnSelTime.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSelTime.Location = New System.Drawing.Point(744, 56)
        Me.btnSelTime.Name = "btnSelTime"
        Me.btnSelTime.Size = New System.Drawing.Size(76, 24)
        Me.btnSelTime.TabIndex = 52
        Me.btnSelTime.Text = "查询"
        Me.btnSelTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSelTime.UseVisualStyleBackColor = True
        'btnQuery
        Me.btnQuery.Image = My.Resources.Resources.AppIcon_68
        Me.btnQuery.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnQuery.Location = New System.Drawing.Point(662, 56)
        Me.btnQuery.Name = "btnQuery"
        Me.btnQuery.Size = New System.Drawing.Size(76, 24)
        Me.btnQuery.TabIndex = 51
        Me.btnQuery.Text = "查询"
        Me.btnQuery.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnQuery.UseVisualStyleBackColor = True
        'cboInvoiceTitle
        Me.cboInvoiceTitle.DisplayMember = "InvoiceTitle"
        Me.cboInvoiceTitle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboInvoiceTitle.FormattingEnabled = True
        Me.cboInvoiceTitle.Location = New System.Drawing.Point(750, 20)
        Me.cboInvoiceTitle.Name = "cboInvoiceTitle"
        Me.cboInvoiceTitle.Size = New System.Drawing.Size(94, 20)
        Me.cboInvoiceTitle.TabIndex = 7
        Me.cboInvoiceTitle.ValueMember = "InvoiceTitleID"
        'lblInvoiceTitle
        Me.lblInvoiceTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInvoiceTitle.Location = New System.Drawing.Point(690, 20)
        Me.lblInvoiceTitle.Name = "lblInvoiceTitle"
        Me.lblInvoiceTitle.Size = New System.Drawing.Size(60, 20)
        Me.lblInvoiceTitle.TabIndex = 50
        Me.lblInvoiceTitle.Text = "账号"
        Me.lblInvoiceTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtProvider
        Me.txtProvider.Location = New System.Drawing.Point(267, 59)
        Me.txtProvider.Name = "txtProvider"
        Me.txtProvider.Size = New System.Drawing.Size(84, 21)
        Me.txtProvider.TabIndex = 9
        'cboStockStore
        Me.cboStockStore.DisplayMember = "Depot_name"
        Me.cboStockStore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStockStore.FormattingEnabled = True
        Me.cboStockStore.Location = New System.Drawing.Point(406, 59)
        Me.cboStockStore.Name = "cboStockStore"
        Me.cboStockStore.Size = New System.Drawing.Size(73, 20)
        Me.cboStockStore.TabIndex = 10
        Me.cboStockStore.ValueMember = "Depot_code"
        'lblStockStore
        Me.lblStockStore.Location = New System.Drawing.Point(360, 59)
        Me.lblStockStore.Name = "lblStockStore"
        Me.lblStockStore.Size = New System.Drawing.Size(46, 20)
        Me.lblStockStore.TabIndex = 47
        Me.lblStockStore.Text = "用途"
        Me.lblStockStore.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cmebNeedDeptName
        Me.cmebNeedDeptName.DisplayMember = "Depot_name"
        Me.cmebNeedDeptName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmebNeedDeptName.FormattingEnabled = True
        Me.cmebNeedDeptName.Location = New System.Drawing.Point(104, 59)
        Me.cmebNeedDeptName.Name = "cmebNeedDeptName"
        Me.cmebNeedDeptName.Size = New System.Drawing.Size(94, 20)
        Me.cmebNeedDeptName.TabIndex = 8
        Me.cmebNeedDeptName.ValueMember = "Depot_code"
        'lblNeedDeptName
        Me.lblNeedDeptName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNeedDeptName.Location = New System.Drawing.Point(32, 59)
        Me.lblNeedDeptName.Name = "lblNeedDeptName"
        Me.lblNeedDeptName.Size = New System.Drawing.Size(72, 20)
        Me.lblNeedDeptName.TabIndex = 43
        Me.lblNeedDeptName.Text = "家庭成员："
        Me.lblNeedDeptName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cboInvoiceCategory
        Me.cboInvoiceCategory.DisplayMember = "dict_name"
        Me.cboInvoiceCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboInvoiceCategory.FormattingEnabled = True
        Me.cboInvoiceCategory.Location = New System.Drawing.Point(910, 19)
        Me.cboInvoiceCategory.Name = "cboInvoiceCategory"
        Me.cboInvoiceCategory.Size = New System.Drawing.Size(94, 20)
        Me.cboInvoiceCategory.TabIndex = 7
        Me.cboInvoiceCategory.ValueMember = "ratio"
        'lblInvoiceCategory
        Me.lblInvoiceCategory.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInvoiceCategory.Location = New System.Drawing.Point(850, 19)
        Me.lblInvoiceCategory.Name = "lblInvoiceCategory"
        Me.lblInvoiceCategory.Size = New System.Drawing.Size(60, 20)
        Me.lblInvoiceCategory.TabIndex = 38
        Me.lblInvoiceCategory.Text = "存取类型"
        Me.lblInvoiceCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'chkIsLimitTime
        Me.chkIsLimitTime.AutoSize = True
        Me.chkIsLimitTime.Location = New System.Drawing.Point(273, 23)
        Me.chkIsLimitTime.Name = "chkIsLimitTime"
        Me.chkIsLimitTime.Size = New System.Drawing.Size(48, 16)
        Me.chkIsLimitTime.TabIndex = 3
        Me.chkIsLimitTime.Text = "按日期"
        Me.chkIsLimitTime.UseVisualStyleBackColor = True
        'lblRCR
        Me.lblRCR.Location = New System.Drawing.Point(514, 21)
        Me.lblRCR.Name = "lblRCR"
        Me.lblRCR.Size = New System.Drawing.Size(59, 20)
        Me.lblRCR.TabIndex = 36
        Me.lblRCR.Text = "录入人"
        Me.lblRCR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'tstbApplyCode
        Me.tstbApplyCode.Location = New System.Drawing.Point(575, 20)
        Me.tstbApplyCode.Name = "tstbApplyCode"
        Me.tstbApplyCode.Size = New System.Drawing.Size(103, 21)
        Me.tstbApplyCode.TabIndex = 6
        'Label3
        Me.Label3.Location = New System.Drawing.Point(423, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 20)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "记录号"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'txtBillCode
        Me.txtBillCode.Location = New System.Drawing.Point(444, 20)
        Me.txtBillCode.Name = "txtBillCode"
        Me.txtBillCode.Size = New System.Drawing.Size(64, 21)
        Me.txtBillCode.TabIndex = 5
        'lblAmount
        Me.lblAmount.Location = New System.Drawing.Point(323, 21)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(32, 20)
        Me.lblAmount.TabIndex = 32
        Me.lblAmount.Text = "户名"
        Me.lblAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtAmount
        Me.txtAmount.Location = New System.Drawing.Point(356, 20)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(64, 21)
        Me.txtAmount.TabIndex = 4
        'dtpBillTime
        Me.dtpBillTime.CustomFormat = "yyyy-MM-dd"
        Me.dtpBillTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBillTime.Location = New System.Drawing.Point(180, 20)
        Me.dtpBillTime.Name = "dtpBillTime"
        Me.dtpBillTime.Size = New System.Drawing.Size(85, 21)
        Me.dtpBillTime.TabIndex = 2
        'Label4
        Me.Label4.Location = New System.Drawing.Point(161, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 20)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "至"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblApplyCode
        Me.lblApplyCode.Location = New System.Drawing.Point(8, 21)
        Me.lblApplyCode.Name = "lblApplyCode"
        Me.lblApplyCode.Size = New System.Drawing.Size(63, 20)
        Me.lblApplyCode.TabIndex = 28
        Me.lblApplyCode.Text = "存取日期："
        Me.lblApplyCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'tstapTime
        Me.tstapTime.CustomFormat = "yyyy-MM-dd"
        Me.tstapTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.tstapTime.Location = New System.Drawing.Point(74, 20)
        Me.tstapTime.Name = "tstapTime"
        Me.tstapTime.Size = New System.Drawing.Size(85, 21)
        Me.tstapTime.TabIndex = 1
        'lblApplyTime
        Me.lblApplyTime.Location = New System.Drawing.Point(210, 59)
        Me.lblApplyTime.Name = "lblApplyTime"
        Me.lblApplyTime.Size = New System.Drawing.Size(54, 20)
        Me.lblApplyTime.TabIndex = 18
        Me.lblApplyTime.Text = "银行："
        Me.lblApplyTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label_jz
        Me.Label_jz.Location = New System.Drawing.Point(489, 58)
        Me.Label_jz.Name = "Label_jz"
        Me.Label_jz.Size = New System.Drawing.Size(32, 20)
        Me.Label_jz.TabIndex = 17
        Me.Label_jz.Text = "备注:"
        Me.Label_jz.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'tstbSB
        Me.tstbSB.Location = New System.Drawing.Point(522, 58)
        Me.tstbSB.Name = "tstbSB"
        Me.tstbSB.Size = New System.Drawing.Size(98, 21)
        Me.tstbSB.TabIndex = 11
        'SplitContainer1
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        'SplitContainer1.Panel1
        Me.SplitContainer1.Panel1.Controls.Add(Me.dgvList)
        Me.SplitContainer1.Panel1.Controls.Add(Me.richMsg)
        'SplitContainer1.Panel2
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblMsg)
        Me.SplitContainer1.Size = New System.Drawing.Size(1069, 226)
        Me.SplitContainer1.SplitterDistance = 176
        Me.SplitContainer1.SplitterWidth = 2
        Me.SplitContainer1.TabIndex = 6
        'dgvList
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        Me.dgvList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvList.ContextMenuStrip = Me.ContextMenuStrip2
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvList.Location = New System.Drawing.Point(0, 0)
        Me.dgvList.MultiSelect = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvList.RowTemplate.Height = 23
        Me.dgvList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvList.Size = New System.Drawing.Size(1069, 176)
        Me.dgvList.StandardTab = True
        Me.dgvList.TabIndex = 59
        'richMsg
        Me.richMsg.BackColor = System.Drawing.SystemColors.Window
        Me.richMsg.ContextMenuStrip = Me.ContextMenuStrip1
        Me.richMsg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.richMsg.Location = New System.Drawing.Point(0, 0)
        Me.richMsg.Name = "richMsg"
        Me.richMsg.ReadOnly = True
        Me.richMsg.Size = New System.Drawing.Size(1069, 176)
        Me.richMsg.TabIndex = 51
        Me.richMsg.Text = ""
        'lblMsg
        Me.lblMsg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMsg.Location = New System.Drawing.Point(0, 0)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(1069, 48)
        Me.lblMsg.TabIndex = 58
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Frm_Bank_Withdraw_Mgr
        Me.AcceptButton = Me.btnQuery
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1072, 357)
        Me.ContextMenuStrip = Me.ContextMenuStrip2
        Me.Controls.Add(Me.SplitContainer2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Bank_Withdraw_Mgr"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "银行存取管理"
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.PerformLayout()
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.Panel2.PerformLayout()
        Me.SplitContainer3.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnu_book As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_Consumable_EditStore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_Medicine_AddList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_Medicine_UpdateDate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dgv_CMBH_Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_JGMC_Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_TRDZ_Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_SPEC_Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_SL_Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_CTMS_Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_DJDW_Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_FP_Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_DJ_Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_remark_Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JieshuDate_Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AdviceNode_Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bank_Account_Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnu_copyMainNo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_Consumable_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_Medicine_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_Consumable_Add As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents bbtnFind As System.Windows.Forms.ToolStripButton
    Friend WithEvents bbtnEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents bbtnDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolAdd_Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents bbtnLookStore As System.Windows.Forms.ToolStripButton
    Friend WithEvents bbtnSelect As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsbtnListDeleteInThisStore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bbtnPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_ClosePopup As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnu_newRecord As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnFindInList As System.Windows.Forms.ToolStripButton
    Friend WithEvents bbtnAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents bbtnLayout As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnajlr As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnu_copy As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnConfirm As System.Windows.Forms.Button
    Friend WithEvents btnSelTime As System.Windows.Forms.Button
    Friend WithEvents btnQuery As System.Windows.Forms.Button
    Friend WithEvents cboInvoiceTitle As System.Windows.Forms.ComboBox
    Friend WithEvents lblInvoiceTitle As System.Windows.Forms.Label
    Friend WithEvents txtProvider As System.Windows.Forms.TextBox
    Friend WithEvents cboStockStore As System.Windows.Forms.ComboBox
    Friend WithEvents lblStockStore As System.Windows.Forms.Label
    Friend WithEvents cmebNeedDeptName As System.Windows.Forms.ComboBox
    Friend WithEvents lblNeedDeptName As System.Windows.Forms.Label
    Friend WithEvents cboInvoiceCategory As System.Windows.Forms.ComboBox
    Friend WithEvents lblInvoiceCategory As System.Windows.Forms.Label
    Friend WithEvents chkIsLimitTime As System.Windows.Forms.CheckBox
    Friend WithEvents lblRCR As System.Windows.Forms.Label
    Friend WithEvents tstbApplyCode As System.Windows.Forms.TextBox
    Friend WithEvents txtBillCode As System.Windows.Forms.TextBox
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents dtpBillTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblApplyCode As System.Windows.Forms.Label
    Friend WithEvents tstapTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblApplyTime As System.Windows.Forms.Label
    Friend WithEvents Label_jz As System.Windows.Forms.Label
    Friend WithEvents tstbSB As System.Windows.Forms.TextBox
    Friend WithEvents dgvList As System.Windows.Forms.DataGridView
    Friend WithEvents richMsg As System.Windows.Forms.RichTextBox
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
