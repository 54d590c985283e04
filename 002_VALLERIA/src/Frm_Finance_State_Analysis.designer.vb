Partial Class Frm_Finance_State_Analysis
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtYear = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtQuarter = New System.Windows.Forms.ComboBox()
        Me.CmdRefresh = New System.Windows.Forms.Button()
        Me.CmdClear = New System.Windows.Forms.Button()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.TabPageCashFlow = New System.Windows.Forms.TabControl()
        Me.TabPageFinanaceInfo = New System.Windows.Forms.TabPage()
        Me.gbFinanceInfo = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtLivePresureProportion = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPreparationCashProportion = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtIncomeFinancingProportion = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSaveRate = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDebtAssetsProportion = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtNetAssetTotalAssetProportion = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtNetValueIncreaseRate = New System.Windows.Forms.TextBox()
        Me.TabPageAssetDebtTable = New System.Windows.Forms.TabPage()
        Me.gbAssetDebt = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtCash = New System.Windows.Forms.TextBox()
        Me.txtCashProportion = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtLiveSave = New System.Windows.Forms.TextBox()
        Me.txtLiveSaveProportion = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtFixedSave = New System.Windows.Forms.TextBox()
        Me.txtFixedSaveProportion = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtOtherSave = New System.Windows.Forms.TextBox()
        Me.txtOtherSaveProportion = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtPossessOwe = New System.Windows.Forms.TextBox()
        Me.txtPossessOweProportion = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtFixedBookValue = New System.Windows.Forms.TextBox()
        Me.txtFixedBookValueProportion = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtAssetSum = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtOweBank = New System.Windows.Forms.TextBox()
        Me.txtOweBankProportion = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtOweCreditCard = New System.Windows.Forms.TextBox()
        Me.txtOweCreditCardProportion = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtOweCash = New System.Windows.Forms.TextBox()
        Me.txtOweCashProportion = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtDebtSum = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtNetAsset = New System.Windows.Forms.TextBox()
        Me.TabPageSystem = New System.Windows.Forms.TabPage()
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
        Me.myToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabPageCashFlow.SuspendLayout()
        Me.TabPageFinanaceInfo.SuspendLayout()
        Me.gbFinanceInfo.SuspendLayout()
        Me.TabPageAssetDebtTable.SuspendLayout()
        Me.gbAssetDebt.SuspendLayout()
        Me.TabPageSystem.SuspendLayout()
        CType(Me.DataView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DataContextMenu.SuspendLayout()
        Me.CopyContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(8, 10)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(40, 20)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "年度"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtYear
        '
        Me.txtYear.Location = New System.Drawing.Point(50, 10)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(80, 20)
        Me.txtYear.TabIndex = 1
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(140, 10)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(40, 20)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "季度"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtQuarter
        '
        Me.txtQuarter.Location = New System.Drawing.Point(182, 10)
        Me.txtQuarter.Name = "txtQuarter"
        Me.txtQuarter.Size = New System.Drawing.Size(120, 20)
        Me.txtQuarter.TabIndex = 3
        '
        'CmdRefresh
        '
        Me.CmdRefresh.Location = New System.Drawing.Point(320, 8)
        Me.CmdRefresh.Name = "CmdRefresh"
        Me.CmdRefresh.Size = New System.Drawing.Size(72, 24)
        Me.CmdRefresh.TabIndex = 4
        Me.CmdRefresh.Text = "刷新"
        Me.CmdRefresh.UseVisualStyleBackColor = True
        '
        'CmdClear
        '
        Me.CmdClear.Location = New System.Drawing.Point(400, 8)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.Size = New System.Drawing.Size(72, 24)
        Me.CmdClear.TabIndex = 5
        Me.CmdClear.Text = "清空"
        Me.CmdClear.UseVisualStyleBackColor = True
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(480, 8)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(72, 24)
        Me.CmdClose.TabIndex = 6
        Me.CmdClose.Text = "关闭"
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'TabPageCashFlow
        '
        Me.TabPageCashFlow.Controls.Add(Me.TabPageFinanaceInfo)
        Me.TabPageCashFlow.Controls.Add(Me.TabPageAssetDebtTable)
        Me.TabPageCashFlow.Controls.Add(Me.TabPageSystem)
        Me.TabPageCashFlow.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabPageCashFlow.Location = New System.Drawing.Point(0, 40)
        Me.TabPageCashFlow.Name = "TabPageCashFlow"
        Me.TabPageCashFlow.Size = New System.Drawing.Size(760, 400)
        Me.TabPageCashFlow.SelectedIndex = 0
        Me.TabPageCashFlow.TabIndex = 7
        '
        'TabPageFinanaceInfo
        '
        Me.TabPageFinanaceInfo.Controls.Add(Me.gbFinanceInfo)
        Me.TabPageFinanaceInfo.Location = New System.Drawing.Point(4, 22)
        Me.TabPageFinanaceInfo.Name = "TabPageFinanaceInfo"
        Me.TabPageFinanaceInfo.Size = New System.Drawing.Size(752, 374)
        Me.TabPageFinanaceInfo.TabIndex = 8
        Me.TabPageFinanaceInfo.Text = "财务比率"
        Me.TabPageFinanaceInfo.UseVisualStyleBackColor = True
        '
        'gbFinanceInfo
        '
        Me.gbFinanceInfo.Controls.Add(Me.Label1)
        Me.gbFinanceInfo.Controls.Add(Me.txtLivePresureProportion)
        Me.gbFinanceInfo.Controls.Add(Me.Label2)
        Me.gbFinanceInfo.Controls.Add(Me.txtPreparationCashProportion)
        Me.gbFinanceInfo.Controls.Add(Me.Label4)
        Me.gbFinanceInfo.Controls.Add(Me.txtIncomeFinancingProportion)
        Me.gbFinanceInfo.Controls.Add(Me.Label6)
        Me.gbFinanceInfo.Controls.Add(Me.txtSaveRate)
        Me.gbFinanceInfo.Controls.Add(Me.Label8)
        Me.gbFinanceInfo.Controls.Add(Me.txtDebtAssetsProportion)
        Me.gbFinanceInfo.Controls.Add(Me.Label10)
        Me.gbFinanceInfo.Controls.Add(Me.txtNetAssetTotalAssetProportion)
        Me.gbFinanceInfo.Controls.Add(Me.Label12)
        Me.gbFinanceInfo.Controls.Add(Me.txtNetValueIncreaseRate)
        Me.gbFinanceInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbFinanceInfo.Location = New System.Drawing.Point(0, 0)
        Me.gbFinanceInfo.Name = "gbFinanceInfo"
        Me.gbFinanceInfo.Size = New System.Drawing.Size(752, 374)
        Me.gbFinanceInfo.TabIndex = 9
        Me.gbFinanceInfo.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 20)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "生活费比"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLivePresureProportion
        '
        Me.txtLivePresureProportion.Location = New System.Drawing.Point(110, 24)
        Me.txtLivePresureProportion.Name = "txtLivePresureProportion"
        Me.txtLivePresureProportion.Size = New System.Drawing.Size(120, 21)
        Me.txtLivePresureProportion.ReadOnly = True
        Me.txtLivePresureProportion.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 20)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "储备资金比"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPreparationCashProportion
        '
        Me.txtPreparationCashProportion.Location = New System.Drawing.Point(110, 54)
        Me.txtPreparationCashProportion.Name = "txtPreparationCashProportion"
        Me.txtPreparationCashProportion.Size = New System.Drawing.Size(120, 21)
        Me.txtPreparationCashProportion.ReadOnly = True
        Me.txtPreparationCashProportion.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 20)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "收入结余比"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIncomeFinancingProportion
        '
        Me.txtIncomeFinancingProportion.Location = New System.Drawing.Point(110, 84)
        Me.txtIncomeFinancingProportion.Name = "txtIncomeFinancingProportion"
        Me.txtIncomeFinancingProportion.Size = New System.Drawing.Size(120, 21)
        Me.txtIncomeFinancingProportion.ReadOnly = True
        Me.txtIncomeFinancingProportion.TabIndex = 15
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 114)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 20)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "节流率"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSaveRate
        '
        Me.txtSaveRate.Location = New System.Drawing.Point(110, 114)
        Me.txtSaveRate.Name = "txtSaveRate"
        Me.txtSaveRate.Size = New System.Drawing.Size(120, 21)
        Me.txtSaveRate.ReadOnly = True
        Me.txtSaveRate.TabIndex = 17
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(16, 144)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 20)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "负债资产比"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDebtAssetsProportion
        '
        Me.txtDebtAssetsProportion.Location = New System.Drawing.Point(110, 144)
        Me.txtDebtAssetsProportion.Name = "txtDebtAssetsProportion"
        Me.txtDebtAssetsProportion.Size = New System.Drawing.Size(120, 21)
        Me.txtDebtAssetsProportion.ReadOnly = True
        Me.txtDebtAssetsProportion.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(16, 174)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 20)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "净资产率"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNetAssetTotalAssetProportion
        '
        Me.txtNetAssetTotalAssetProportion.Location = New System.Drawing.Point(110, 174)
        Me.txtNetAssetTotalAssetProportion.Name = "txtNetAssetTotalAssetProportion"
        Me.txtNetAssetTotalAssetProportion.Size = New System.Drawing.Size(120, 21)
        Me.txtNetAssetTotalAssetProportion.ReadOnly = True
        Me.txtNetAssetTotalAssetProportion.TabIndex = 21
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(16, 204)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(90, 20)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "净值增长率"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNetValueIncreaseRate
        '
        Me.txtNetValueIncreaseRate.Location = New System.Drawing.Point(110, 204)
        Me.txtNetValueIncreaseRate.Name = "txtNetValueIncreaseRate"
        Me.txtNetValueIncreaseRate.Size = New System.Drawing.Size(120, 21)
        Me.txtNetValueIncreaseRate.ReadOnly = True
        Me.txtNetValueIncreaseRate.TabIndex = 23
        '
        'TabPageAssetDebtTable
        '
        Me.TabPageAssetDebtTable.Controls.Add(Me.gbAssetDebt)
        Me.TabPageAssetDebtTable.Location = New System.Drawing.Point(4, 22)
        Me.TabPageAssetDebtTable.Name = "TabPageAssetDebtTable"
        Me.TabPageAssetDebtTable.Size = New System.Drawing.Size(752, 374)
        Me.TabPageAssetDebtTable.TabIndex = 24
        Me.TabPageAssetDebtTable.Text = "资产负债"
        Me.TabPageAssetDebtTable.UseVisualStyleBackColor = True
        '
        'gbAssetDebt
        '
        Me.gbAssetDebt.Controls.Add(Me.Label14)
        Me.gbAssetDebt.Controls.Add(Me.txtCash)
        Me.gbAssetDebt.Controls.Add(Me.txtCashProportion)
        Me.gbAssetDebt.Controls.Add(Me.Label16)
        Me.gbAssetDebt.Controls.Add(Me.txtLiveSave)
        Me.gbAssetDebt.Controls.Add(Me.txtLiveSaveProportion)
        Me.gbAssetDebt.Controls.Add(Me.Label17)
        Me.gbAssetDebt.Controls.Add(Me.txtFixedSave)
        Me.gbAssetDebt.Controls.Add(Me.txtFixedSaveProportion)
        Me.gbAssetDebt.Controls.Add(Me.Label18)
        Me.gbAssetDebt.Controls.Add(Me.txtOtherSave)
        Me.gbAssetDebt.Controls.Add(Me.txtOtherSaveProportion)
        Me.gbAssetDebt.Controls.Add(Me.Label19)
        Me.gbAssetDebt.Controls.Add(Me.txtPossessOwe)
        Me.gbAssetDebt.Controls.Add(Me.txtPossessOweProportion)
        Me.gbAssetDebt.Controls.Add(Me.Label20)
        Me.gbAssetDebt.Controls.Add(Me.txtFixedBookValue)
        Me.gbAssetDebt.Controls.Add(Me.txtFixedBookValueProportion)
        Me.gbAssetDebt.Controls.Add(Me.Label21)
        Me.gbAssetDebt.Controls.Add(Me.txtAssetSum)
        Me.gbAssetDebt.Controls.Add(Me.Label28)
        Me.gbAssetDebt.Controls.Add(Me.txtOweBank)
        Me.gbAssetDebt.Controls.Add(Me.txtOweBankProportion)
        Me.gbAssetDebt.Controls.Add(Me.Label27)
        Me.gbAssetDebt.Controls.Add(Me.txtOweCreditCard)
        Me.gbAssetDebt.Controls.Add(Me.txtOweCreditCardProportion)
        Me.gbAssetDebt.Controls.Add(Me.Label26)
        Me.gbAssetDebt.Controls.Add(Me.txtOweCash)
        Me.gbAssetDebt.Controls.Add(Me.txtOweCashProportion)
        Me.gbAssetDebt.Controls.Add(Me.Label25)
        Me.gbAssetDebt.Controls.Add(Me.txtDebtSum)
        Me.gbAssetDebt.Controls.Add(Me.Label24)
        Me.gbAssetDebt.Controls.Add(Me.txtNetAsset)
        Me.gbAssetDebt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbAssetDebt.Location = New System.Drawing.Point(0, 0)
        Me.gbAssetDebt.Name = "gbAssetDebt"
        Me.gbAssetDebt.Size = New System.Drawing.Size(752, 374)
        Me.gbAssetDebt.TabIndex = 25
        Me.gbAssetDebt.TabStop = False
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 24)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(110, 20)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "现金"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCash
        '
        Me.txtCash.Location = New System.Drawing.Point(122, 24)
        Me.txtCash.Name = "txtCash"
        Me.txtCash.Size = New System.Drawing.Size(110, 21)
        Me.txtCash.ReadOnly = True
        Me.txtCash.TabIndex = 27
        '
        'txtCashProportion
        '
        Me.txtCashProportion.Location = New System.Drawing.Point(236, 24)
        Me.txtCashProportion.Name = "txtCashProportion"
        Me.txtCashProportion.Size = New System.Drawing.Size(90, 21)
        Me.txtCashProportion.ReadOnly = True
        Me.txtCashProportion.TabIndex = 28
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 54)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(110, 20)
        Me.Label16.TabIndex = 29
        Me.Label16.Text = "活期存款"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLiveSave
        '
        Me.txtLiveSave.Location = New System.Drawing.Point(122, 54)
        Me.txtLiveSave.Name = "txtLiveSave"
        Me.txtLiveSave.Size = New System.Drawing.Size(110, 21)
        Me.txtLiveSave.ReadOnly = True
        Me.txtLiveSave.TabIndex = 30
        '
        'txtLiveSaveProportion
        '
        Me.txtLiveSaveProportion.Location = New System.Drawing.Point(236, 54)
        Me.txtLiveSaveProportion.Name = "txtLiveSaveProportion"
        Me.txtLiveSaveProportion.Size = New System.Drawing.Size(90, 21)
        Me.txtLiveSaveProportion.ReadOnly = True
        Me.txtLiveSaveProportion.TabIndex = 31
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(8, 84)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(110, 20)
        Me.Label17.TabIndex = 32
        Me.Label17.Text = "定期存款"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFixedSave
        '
        Me.txtFixedSave.Location = New System.Drawing.Point(122, 84)
        Me.txtFixedSave.Name = "txtFixedSave"
        Me.txtFixedSave.Size = New System.Drawing.Size(110, 21)
        Me.txtFixedSave.ReadOnly = True
        Me.txtFixedSave.TabIndex = 33
        '
        'txtFixedSaveProportion
        '
        Me.txtFixedSaveProportion.Location = New System.Drawing.Point(236, 84)
        Me.txtFixedSaveProportion.Name = "txtFixedSaveProportion"
        Me.txtFixedSaveProportion.Size = New System.Drawing.Size(90, 21)
        Me.txtFixedSaveProportion.ReadOnly = True
        Me.txtFixedSaveProportion.TabIndex = 34
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(8, 114)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(110, 20)
        Me.Label18.TabIndex = 35
        Me.Label18.Text = "其他存款"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOtherSave
        '
        Me.txtOtherSave.Location = New System.Drawing.Point(122, 114)
        Me.txtOtherSave.Name = "txtOtherSave"
        Me.txtOtherSave.Size = New System.Drawing.Size(110, 21)
        Me.txtOtherSave.ReadOnly = True
        Me.txtOtherSave.TabIndex = 36
        '
        'txtOtherSaveProportion
        '
        Me.txtOtherSaveProportion.Location = New System.Drawing.Point(236, 114)
        Me.txtOtherSaveProportion.Name = "txtOtherSaveProportion"
        Me.txtOtherSaveProportion.Size = New System.Drawing.Size(90, 21)
        Me.txtOtherSaveProportion.ReadOnly = True
        Me.txtOtherSaveProportion.TabIndex = 37
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(8, 144)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(110, 20)
        Me.Label19.TabIndex = 38
        Me.Label19.Text = "应收暂付"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPossessOwe
        '
        Me.txtPossessOwe.Location = New System.Drawing.Point(122, 144)
        Me.txtPossessOwe.Name = "txtPossessOwe"
        Me.txtPossessOwe.Size = New System.Drawing.Size(110, 21)
        Me.txtPossessOwe.ReadOnly = True
        Me.txtPossessOwe.TabIndex = 39
        '
        'txtPossessOweProportion
        '
        Me.txtPossessOweProportion.Location = New System.Drawing.Point(236, 144)
        Me.txtPossessOweProportion.Name = "txtPossessOweProportion"
        Me.txtPossessOweProportion.Size = New System.Drawing.Size(90, 21)
        Me.txtPossessOweProportion.ReadOnly = True
        Me.txtPossessOweProportion.TabIndex = 40
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(8, 174)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(110, 20)
        Me.Label20.TabIndex = 41
        Me.Label20.Text = "自住房屋帐面价值"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFixedBookValue
        '
        Me.txtFixedBookValue.Location = New System.Drawing.Point(122, 174)
        Me.txtFixedBookValue.Name = "txtFixedBookValue"
        Me.txtFixedBookValue.Size = New System.Drawing.Size(110, 21)
        Me.txtFixedBookValue.ReadOnly = True
        Me.txtFixedBookValue.TabIndex = 42
        '
        'txtFixedBookValueProportion
        '
        Me.txtFixedBookValueProportion.Location = New System.Drawing.Point(236, 174)
        Me.txtFixedBookValueProportion.Name = "txtFixedBookValueProportion"
        Me.txtFixedBookValueProportion.Size = New System.Drawing.Size(90, 21)
        Me.txtFixedBookValueProportion.ReadOnly = True
        Me.txtFixedBookValueProportion.TabIndex = 43
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(8, 204)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(110, 20)
        Me.Label21.TabIndex = 44
        Me.Label21.Text = "资产总和"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAssetSum
        '
        Me.txtAssetSum.Location = New System.Drawing.Point(122, 204)
        Me.txtAssetSum.Name = "txtAssetSum"
        Me.txtAssetSum.Size = New System.Drawing.Size(110, 21)
        Me.txtAssetSum.ReadOnly = True
        Me.txtAssetSum.TabIndex = 45
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(370, 24)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(90, 20)
        Me.Label28.TabIndex = 46
        Me.Label28.Text = "欠银行"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOweBank
        '
        Me.txtOweBank.Location = New System.Drawing.Point(464, 24)
        Me.txtOweBank.Name = "txtOweBank"
        Me.txtOweBank.Size = New System.Drawing.Size(110, 21)
        Me.txtOweBank.ReadOnly = True
        Me.txtOweBank.TabIndex = 47
        '
        'txtOweBankProportion
        '
        Me.txtOweBankProportion.Location = New System.Drawing.Point(578, 24)
        Me.txtOweBankProportion.Name = "txtOweBankProportion"
        Me.txtOweBankProportion.Size = New System.Drawing.Size(90, 21)
        Me.txtOweBankProportion.ReadOnly = True
        Me.txtOweBankProportion.TabIndex = 48
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(370, 54)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(90, 20)
        Me.Label27.TabIndex = 49
        Me.Label27.Text = "欠信用卡"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOweCreditCard
        '
        Me.txtOweCreditCard.Location = New System.Drawing.Point(464, 54)
        Me.txtOweCreditCard.Name = "txtOweCreditCard"
        Me.txtOweCreditCard.Size = New System.Drawing.Size(110, 21)
        Me.txtOweCreditCard.ReadOnly = True
        Me.txtOweCreditCard.TabIndex = 50
        '
        'txtOweCreditCardProportion
        '
        Me.txtOweCreditCardProportion.Location = New System.Drawing.Point(578, 54)
        Me.txtOweCreditCardProportion.Name = "txtOweCreditCardProportion"
        Me.txtOweCreditCardProportion.Size = New System.Drawing.Size(90, 21)
        Me.txtOweCreditCardProportion.ReadOnly = True
        Me.txtOweCreditCardProportion.TabIndex = 51
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(370, 84)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(90, 20)
        Me.Label26.TabIndex = 52
        Me.Label26.Text = "欠现金"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOweCash
        '
        Me.txtOweCash.Location = New System.Drawing.Point(464, 84)
        Me.txtOweCash.Name = "txtOweCash"
        Me.txtOweCash.Size = New System.Drawing.Size(110, 21)
        Me.txtOweCash.ReadOnly = True
        Me.txtOweCash.TabIndex = 53
        '
        'txtOweCashProportion
        '
        Me.txtOweCashProportion.Location = New System.Drawing.Point(578, 84)
        Me.txtOweCashProportion.Name = "txtOweCashProportion"
        Me.txtOweCashProportion.Size = New System.Drawing.Size(90, 21)
        Me.txtOweCashProportion.ReadOnly = True
        Me.txtOweCashProportion.TabIndex = 54
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(370, 114)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(90, 20)
        Me.Label25.TabIndex = 55
        Me.Label25.Text = "负债总和"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDebtSum
        '
        Me.txtDebtSum.Location = New System.Drawing.Point(464, 114)
        Me.txtDebtSum.Name = "txtDebtSum"
        Me.txtDebtSum.Size = New System.Drawing.Size(110, 21)
        Me.txtDebtSum.ReadOnly = True
        Me.txtDebtSum.TabIndex = 56
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(370, 144)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(90, 20)
        Me.Label24.TabIndex = 57
        Me.Label24.Text = "净资产"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNetAsset
        '
        Me.txtNetAsset.Location = New System.Drawing.Point(464, 144)
        Me.txtNetAsset.Name = "txtNetAsset"
        Me.txtNetAsset.Size = New System.Drawing.Size(110, 21)
        Me.txtNetAsset.ReadOnly = True
        Me.txtNetAsset.TabIndex = 58
        '
        'TabPageSystem
        '
        Me.TabPageSystem.Controls.Add(Me.DataView)
        Me.TabPageSystem.Controls.Add(Me.rtbDataView)
        Me.TabPageSystem.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSystem.Name = "TabPageSystem"
        Me.TabPageSystem.Size = New System.Drawing.Size(752, 374)
        Me.TabPageSystem.TabIndex = 59
        Me.TabPageSystem.Text = "收支结余"
        Me.TabPageSystem.UseVisualStyleBackColor = True
        '
        'DataView
        '
        Me.DataView.AllowUserToAddRows = False
        Me.DataView.AllowUserToDeleteRows = False
        Me.DataView.ContextMenuStrip = Me.DataContextMenu
        Me.DataView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataView.Location = New System.Drawing.Point(0, 0)
        Me.DataView.Name = "DataView"
        Me.DataView.Size = New System.Drawing.Size(752, 374)
        Me.DataView.ReadOnly = True
        Me.DataView.TabIndex = 60
        '
        'rtbDataView
        '
        Me.rtbDataView.ContextMenuStrip = Me.CopyContextMenu
        Me.rtbDataView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbDataView.Location = New System.Drawing.Point(0, 0)
        Me.rtbDataView.Name = "rtbDataView"
        Me.rtbDataView.Size = New System.Drawing.Size(752, 374)
        Me.rtbDataView.ReadOnly = True
        Me.rtbDataView.TabIndex = 61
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
        Me.ContextTableView.Text = "表格视图"
        '
        'ContextTextView
        '
        Me.ContextTextView.Name = "ContextTextView"
        Me.ContextTextView.Size = New System.Drawing.Size(124, 22)
        Me.ContextTextView.Text = "文本视图"
        '
        'CopyContextMenu
        '
        Me.CopyContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuSelectAll, Me.ToolStripMenuCopy, Me.ToolStripMenuMagnify, Me.ToolStripMenuShrink, Me.ToolStripMenuRecovery})
        Me.CopyContextMenu.Name = "CopyContextMenu"
        Me.CopyContextMenu.Size = New System.Drawing.Size(101, 114)
        '
        'ToolStripMenuSelectAll
        '
        Me.ToolStripMenuSelectAll.Name = "ToolStripMenuSelectAll"
        Me.ToolStripMenuSelectAll.Size = New System.Drawing.Size(100, 22)
        Me.ToolStripMenuSelectAll.Text = "全选"
        '
        'ToolStripMenuCopy
        '
        Me.ToolStripMenuCopy.Name = "ToolStripMenuCopy"
        Me.ToolStripMenuCopy.Size = New System.Drawing.Size(100, 22)
        Me.ToolStripMenuCopy.Text = "复制"
        '
        'ToolStripMenuMagnify
        '
        Me.ToolStripMenuMagnify.Name = "ToolStripMenuMagnify"
        Me.ToolStripMenuMagnify.Size = New System.Drawing.Size(100, 22)
        Me.ToolStripMenuMagnify.Text = "放大"
        '
        'ToolStripMenuShrink
        '
        Me.ToolStripMenuShrink.Name = "ToolStripMenuShrink"
        Me.ToolStripMenuShrink.Size = New System.Drawing.Size(100, 22)
        Me.ToolStripMenuShrink.Text = "缩小"
        '
        'ToolStripMenuRecovery
        '
        Me.ToolStripMenuRecovery.Name = "ToolStripMenuRecovery"
        Me.ToolStripMenuRecovery.Size = New System.Drawing.Size(100, 22)
        Me.ToolStripMenuRecovery.Text = "还原"
        '
        'Frm_Finance_State_Analysis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 440)
        Me.Controls.Add(Me.TabPageCashFlow)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.CmdClear)
        Me.Controls.Add(Me.CmdRefresh)
        Me.Controls.Add(Me.txtQuarter)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtYear)
        Me.Controls.Add(Me.Label33)
        Me.Name = "Frm_Finance_State_Analysis"
        Me.Text = "财务状况分析"
        Me.TabPageCashFlow.ResumeLayout(False)
        Me.TabPageFinanaceInfo.ResumeLayout(False)
        Me.gbFinanceInfo.ResumeLayout(False)
        Me.gbFinanceInfo.PerformLayout()
        Me.TabPageAssetDebtTable.ResumeLayout(False)
        Me.gbAssetDebt.ResumeLayout(False)
        Me.gbAssetDebt.PerformLayout()
        Me.TabPageSystem.ResumeLayout(False)
        CType(Me.DataView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DataContextMenu.ResumeLayout(False)
        Me.CopyContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Button_Search_Quan As System.Windows.Forms.Button
    Friend WithEvents Button_Clear_Quan As System.Windows.Forms.Button
    Friend WithEvents Button_Search_NF As System.Windows.Forms.Button
    Friend WithEvents GroupBox_Quan As System.Windows.Forms.GroupBox
    Friend WithEvents Label_Quan1 As System.Windows.Forms.Label
    Friend WithEvents Label_Quan1_Unit As System.Windows.Forms.Label
    Friend WithEvents TextBox_Quan1 As System.Windows.Forms.TextBox
    Friend WithEvents Label_Quan2 As System.Windows.Forms.Label
    Friend WithEvents Label_Quan2_Unit As System.Windows.Forms.Label
    Friend WithEvents TextBox_Quan2 As System.Windows.Forms.TextBox
    Friend WithEvents Label_Quan3 As System.Windows.Forms.Label
    Friend WithEvents Label_Quan3_Unit As System.Windows.Forms.Label
    Friend WithEvents TextBox_Quan3 As System.Windows.Forms.TextBox
    Friend WithEvents Label_Quan4 As System.Windows.Forms.Label
    Friend WithEvents Label_Quan4_Unit As System.Windows.Forms.Label
    Friend WithEvents TextBox_Quan4 As System.Windows.Forms.TextBox
    Friend WithEvents Label_Quan5 As System.Windows.Forms.Label
    Friend WithEvents Label_Quan5_Unit As System.Windows.Forms.Label
    Friend WithEvents TextBox_Quan5 As System.Windows.Forms.TextBox
    Friend WithEvents Label_Quan6 As System.Windows.Forms.Label
    Friend WithEvents Label_Quan6_Unit As System.Windows.Forms.Label
    Friend WithEvents TextBox_Quan6 As System.Windows.Forms.TextBox
    Friend WithEvents Label_Quan7 As System.Windows.Forms.Label
    Friend WithEvents Label_Quan7_Unit As System.Windows.Forms.Label
    Friend WithEvents TextBox_Quan7 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox_NF As System.Windows.Forms.GroupBox
    Friend WithEvents Label_NF1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_NF1_Min As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_NF1_Max As System.Windows.Forms.TextBox
    Friend WithEvents Label_NF2 As System.Windows.Forms.Label
    Friend WithEvents TextBox_NF2_Min As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_NF2_Max As System.Windows.Forms.TextBox
End Class
