Partial Class Frm_FixedAssets_Edit
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TabMain = New System.Windows.Forms.TabControl()
        Me.TabPageEdit = New System.Windows.Forms.TabPage()
        Me.TabPageSystem = New System.Windows.Forms.TabPage()
        Me.TabPageVouchers = New System.Windows.Forms.TabPage()
        Me.TabPageOther = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFixedCategory = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtFixedName = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtFixedTypeModel = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFixedPlace = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtFixedPeople = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtFixedAcquireWay = New System.Windows.Forms.ComboBox()
        Me.lblFixedAcquiredDate = New System.Windows.Forms.Label()
        Me.dtpFixedAcquiredDate = New System.Windows.Forms.DateTimePicker()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtAmt = New System.Windows.Forms.TextBox()
        Me.cbIncludeScrap = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtFixedScrapWay = New System.Windows.Forms.ComboBox()
        Me.lblFixedScrapDate = New System.Windows.Forms.Label()
        Me.dtpFixedScrapDate = New System.Windows.Forms.DateTimePicker()
        Me.LabelRemark = New System.Windows.Forms.Label()
        Me.txtRemark = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSalvageRate = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtSalvageValue = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtUsePeriod = New System.Windows.Forms.TextBox()
        Me.lblUsedMonth = New System.Windows.Forms.Label()
        Me.txtUsedMonth = New System.Windows.Forms.TextBox()
        Me.lblDepreciationEndDate = New System.Windows.Forms.Label()
        Me.txtDepreciationEndDate = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtAccumulateDepreciation = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtBookValue = New System.Windows.Forms.TextBox()
        Me.lblFixedSituation = New System.Windows.Forms.Label()
        Me.txtFixedSituation = New System.Windows.Forms.TextBox()
        Me.CmdFixedCategoryAdd = New System.Windows.Forms.Button()
        Me.CmdFamilyAdd = New System.Windows.Forms.Button()
        Me.btnNumber = New System.Windows.Forms.PictureBox()
        Me.LabelCreator = New System.Windows.Forms.Label()
        Me.txtCreator = New System.Windows.Forms.TextBox()
        Me.LabelCreateDate = New System.Windows.Forms.Label()
        Me.txtCreateDate = New System.Windows.Forms.TextBox()
        Me.LabelModifier = New System.Windows.Forms.Label()
        Me.txtModifier = New System.Windows.Forms.TextBox()
        Me.LabelModifyDate = New System.Windows.Forms.Label()
        Me.txtModifyDate = New System.Windows.Forms.TextBox()
        Me.txtFilePath = New System.Windows.Forms.TextBox()
        Me.CmdFilePathSelected = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cbVoucherContinueAdd = New System.Windows.Forms.CheckBox()
        Me.picVoucher = New System.Windows.Forms.PictureBox()
        Me.ofdVoucher = New System.Windows.Forms.OpenFileDialog()
        Me.ckbxManual_Input = New System.Windows.Forms.CheckBox()
        Me.lbl_dtpManual_Date = New System.Windows.Forms.Label()
        Me.dtpManual_Date = New System.Windows.Forms.DateTimePicker()
        Me.lbl_cmbManual_Reason = New System.Windows.Forms.Label()
        Me.cmbManual_Reason = New System.Windows.Forms.ComboBox()
        Me.lbl_txtMonthly_depreciation = New System.Windows.Forms.Label()
        Me.txtMonthly_depreciation = New System.Windows.Forms.TextBox()
        Me.lbl_cmbCostCenter = New System.Windows.Forms.Label()
        Me.cmbCostCenter = New System.Windows.Forms.ComboBox()
        Me.lbl_cmbDepreciateMonths = New System.Windows.Forms.Label()
        Me.cmbDepreciateMonths = New System.Windows.Forms.ComboBox()
        Me.lbl_cmbControlType = New System.Windows.Forms.Label()
        Me.cmbControlType = New System.Windows.Forms.ComboBox()
        Me.chkFixedControl = New System.Windows.Forms.CheckBox()
        Me.lbl_txtConfig = New System.Windows.Forms.Label()
        Me.txtConfig = New System.Windows.Forms.TextBox()
        Me.lbl_txtVoucherNum = New System.Windows.Forms.Label()
        Me.txtVoucherNum = New System.Windows.Forms.TextBox()
        Me.CmdSaveContinue = New System.Windows.Forms.Button()
        Me.CmdSaveClose = New System.Windows.Forms.Button()
        Me.CmdReset = New System.Windows.Forms.Button()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.TabMain.SuspendLayout()
        Me.TabPageEdit.SuspendLayout()
        Me.TabPageSystem.SuspendLayout()
        Me.TabPageVouchers.SuspendLayout()
        Me.TabPageOther.SuspendLayout()
        CType(Me.btnNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picVoucher, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabMain
        '
        Me.TabMain.Controls.Add(Me.TabPageEdit)
        Me.TabMain.Controls.Add(Me.TabPageSystem)
        Me.TabMain.Controls.Add(Me.TabPageVouchers)
        Me.TabMain.Controls.Add(Me.TabPageOther)
        Me.TabMain.Location = New System.Drawing.Point(6, 7)
        Me.TabMain.Name = "TabMain"
        Me.TabMain.Size = New System.Drawing.Size(560, 330)
        Me.TabMain.TabIndex = 0
        '
        'TabPageEdit
        '
        Me.TabPageEdit.Controls.Add(Me.Label3)
        Me.TabPageEdit.Controls.Add(Me.txtFixedCategory)
        Me.TabPageEdit.Controls.Add(Me.Label27)
        Me.TabPageEdit.Controls.Add(Me.txtFixedName)
        Me.TabPageEdit.Controls.Add(Me.Label19)
        Me.TabPageEdit.Controls.Add(Me.txtFixedTypeModel)
        Me.TabPageEdit.Controls.Add(Me.Label1)
        Me.TabPageEdit.Controls.Add(Me.txtFixedPlace)
        Me.TabPageEdit.Controls.Add(Me.Label16)
        Me.TabPageEdit.Controls.Add(Me.txtFixedPeople)
        Me.TabPageEdit.Controls.Add(Me.Label18)
        Me.TabPageEdit.Controls.Add(Me.txtFixedAcquireWay)
        Me.TabPageEdit.Controls.Add(Me.lblFixedAcquiredDate)
        Me.TabPageEdit.Controls.Add(Me.dtpFixedAcquiredDate)
        Me.TabPageEdit.Controls.Add(Me.Label21)
        Me.TabPageEdit.Controls.Add(Me.txtAmt)
        Me.TabPageEdit.Controls.Add(Me.cbIncludeScrap)
        Me.TabPageEdit.Controls.Add(Me.Label22)
        Me.TabPageEdit.Controls.Add(Me.txtFixedScrapWay)
        Me.TabPageEdit.Controls.Add(Me.lblFixedScrapDate)
        Me.TabPageEdit.Controls.Add(Me.dtpFixedScrapDate)
        Me.TabPageEdit.Controls.Add(Me.LabelRemark)
        Me.TabPageEdit.Controls.Add(Me.txtRemark)
        Me.TabPageEdit.Controls.Add(Me.Label2)
        Me.TabPageEdit.Controls.Add(Me.txtSalvageRate)
        Me.TabPageEdit.Controls.Add(Me.Label17)
        Me.TabPageEdit.Controls.Add(Me.txtSalvageValue)
        Me.TabPageEdit.Controls.Add(Me.Label20)
        Me.TabPageEdit.Controls.Add(Me.txtUsePeriod)
        Me.TabPageEdit.Controls.Add(Me.lblUsedMonth)
        Me.TabPageEdit.Controls.Add(Me.txtUsedMonth)
        Me.TabPageEdit.Controls.Add(Me.lblDepreciationEndDate)
        Me.TabPageEdit.Controls.Add(Me.txtDepreciationEndDate)
        Me.TabPageEdit.Controls.Add(Me.Label23)
        Me.TabPageEdit.Controls.Add(Me.txtAccumulateDepreciation)
        Me.TabPageEdit.Controls.Add(Me.Label24)
        Me.TabPageEdit.Controls.Add(Me.txtBookValue)
        Me.TabPageEdit.Controls.Add(Me.lblFixedSituation)
        Me.TabPageEdit.Controls.Add(Me.txtFixedSituation)
        Me.TabPageEdit.Controls.Add(Me.CmdFixedCategoryAdd)
        Me.TabPageEdit.Controls.Add(Me.CmdFamilyAdd)
        Me.TabPageEdit.Controls.Add(Me.btnNumber)
        Me.TabPageEdit.Location = New System.Drawing.Point(4, 22)
        Me.TabPageEdit.Name = "TabPageEdit"
        Me.TabPageEdit.Size = New System.Drawing.Size(552, 304)
        Me.TabPageEdit.TabIndex = 1
        Me.TabPageEdit.Text = "资产信息"
        Me.TabPageEdit.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageEdit.UseVisualStyleBackColor = True
        '
        'TabPageSystem
        '
        Me.TabPageSystem.Controls.Add(Me.LabelCreator)
        Me.TabPageSystem.Controls.Add(Me.txtCreator)
        Me.TabPageSystem.Controls.Add(Me.LabelCreateDate)
        Me.TabPageSystem.Controls.Add(Me.txtCreateDate)
        Me.TabPageSystem.Controls.Add(Me.LabelModifier)
        Me.TabPageSystem.Controls.Add(Me.txtModifier)
        Me.TabPageSystem.Controls.Add(Me.LabelModifyDate)
        Me.TabPageSystem.Controls.Add(Me.txtModifyDate)
        Me.TabPageSystem.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSystem.Name = "TabPageSystem"
        Me.TabPageSystem.Size = New System.Drawing.Size(552, 304)
        Me.TabPageSystem.TabIndex = 2
        Me.TabPageSystem.Text = "系统信息"
        Me.TabPageSystem.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageSystem.UseVisualStyleBackColor = True
        '
        'TabPageVouchers
        '
        Me.TabPageVouchers.Controls.Add(Me.txtFilePath)
        Me.TabPageVouchers.Controls.Add(Me.CmdFilePathSelected)
        Me.TabPageVouchers.Controls.Add(Me.cmdDelete)
        Me.TabPageVouchers.Controls.Add(Me.cbVoucherContinueAdd)
        Me.TabPageVouchers.Controls.Add(Me.picVoucher)
        Me.TabPageVouchers.Location = New System.Drawing.Point(4, 22)
        Me.TabPageVouchers.Name = "TabPageVouchers"
        Me.TabPageVouchers.Size = New System.Drawing.Size(552, 304)
        Me.TabPageVouchers.TabIndex = 3
        Me.TabPageVouchers.Text = "凭证"
        Me.TabPageVouchers.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageVouchers.UseVisualStyleBackColor = True
        '
        'TabPageOther
        '
        Me.TabPageOther.Controls.Add(Me.ckbxManual_Input)
        Me.TabPageOther.Controls.Add(Me.lbl_dtpManual_Date)
        Me.TabPageOther.Controls.Add(Me.dtpManual_Date)
        Me.TabPageOther.Controls.Add(Me.lbl_cmbManual_Reason)
        Me.TabPageOther.Controls.Add(Me.cmbManual_Reason)
        Me.TabPageOther.Controls.Add(Me.lbl_txtMonthly_depreciation)
        Me.TabPageOther.Controls.Add(Me.txtMonthly_depreciation)
        Me.TabPageOther.Controls.Add(Me.lbl_cmbCostCenter)
        Me.TabPageOther.Controls.Add(Me.cmbCostCenter)
        Me.TabPageOther.Controls.Add(Me.lbl_cmbDepreciateMonths)
        Me.TabPageOther.Controls.Add(Me.cmbDepreciateMonths)
        Me.TabPageOther.Controls.Add(Me.lbl_cmbControlType)
        Me.TabPageOther.Controls.Add(Me.cmbControlType)
        Me.TabPageOther.Controls.Add(Me.chkFixedControl)
        Me.TabPageOther.Controls.Add(Me.lbl_txtConfig)
        Me.TabPageOther.Controls.Add(Me.txtConfig)
        Me.TabPageOther.Controls.Add(Me.lbl_txtVoucherNum)
        Me.TabPageOther.Controls.Add(Me.txtVoucherNum)
        Me.TabPageOther.Location = New System.Drawing.Point(4, 22)
        Me.TabPageOther.Name = "TabPageOther"
        Me.TabPageOther.Size = New System.Drawing.Size(552, 304)
        Me.TabPageOther.TabIndex = 4
        Me.TabPageOther.Text = "其他"
        Me.TabPageOther.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageOther.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 17)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "资产类别:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFixedCategory
        '
        Me.txtFixedCategory.Location = New System.Drawing.Point(92, 10)
        Me.txtFixedCategory.Name = "txtFixedCategory"
        Me.txtFixedCategory.Size = New System.Drawing.Size(150, 20)
        Me.txtFixedCategory.TabIndex = 6
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(276, 13)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(84, 17)
        Me.Label27.TabIndex = 7
        Me.Label27.Text = "资产名称:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFixedName
        '
        Me.txtFixedName.Location = New System.Drawing.Point(362, 10)
        Me.txtFixedName.Name = "txtFixedName"
        Me.txtFixedName.Size = New System.Drawing.Size(150, 21)
        Me.txtFixedName.TabIndex = 8
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(6, 40)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(84, 17)
        Me.Label19.TabIndex = 9
        Me.Label19.Text = "规格型号:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFixedTypeModel
        '
        Me.txtFixedTypeModel.Location = New System.Drawing.Point(92, 37)
        Me.txtFixedTypeModel.Name = "txtFixedTypeModel"
        Me.txtFixedTypeModel.Size = New System.Drawing.Size(150, 21)
        Me.txtFixedTypeModel.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(276, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 17)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "存放地点:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFixedPlace
        '
        Me.txtFixedPlace.Location = New System.Drawing.Point(362, 37)
        Me.txtFixedPlace.Name = "txtFixedPlace"
        Me.txtFixedPlace.Size = New System.Drawing.Size(150, 21)
        Me.txtFixedPlace.TabIndex = 12
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(6, 67)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(84, 17)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = "使用人:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFixedPeople
        '
        Me.txtFixedPeople.Location = New System.Drawing.Point(92, 64)
        Me.txtFixedPeople.Name = "txtFixedPeople"
        Me.txtFixedPeople.Size = New System.Drawing.Size(150, 20)
        Me.txtFixedPeople.TabIndex = 14
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(276, 67)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(84, 17)
        Me.Label18.TabIndex = 15
        Me.Label18.Text = "增加方式:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFixedAcquireWay
        '
        Me.txtFixedAcquireWay.Location = New System.Drawing.Point(362, 64)
        Me.txtFixedAcquireWay.Name = "txtFixedAcquireWay"
        Me.txtFixedAcquireWay.Size = New System.Drawing.Size(150, 20)
        Me.txtFixedAcquireWay.TabIndex = 16
        '
        'lblFixedAcquiredDate
        '
        Me.lblFixedAcquiredDate.Location = New System.Drawing.Point(6, 94)
        Me.lblFixedAcquiredDate.Name = "lblFixedAcquiredDate"
        Me.lblFixedAcquiredDate.Size = New System.Drawing.Size(84, 17)
        Me.lblFixedAcquiredDate.TabIndex = 17
        Me.lblFixedAcquiredDate.Text = "购置日期:"
        Me.lblFixedAcquiredDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpFixedAcquiredDate
        '
        Me.dtpFixedAcquiredDate.Location = New System.Drawing.Point(92, 91)
        Me.dtpFixedAcquiredDate.Name = "dtpFixedAcquiredDate"
        Me.dtpFixedAcquiredDate.Size = New System.Drawing.Size(150, 21)
        Me.dtpFixedAcquiredDate.TabIndex = 18
        Me.dtpFixedAcquiredDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(276, 94)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(84, 17)
        Me.Label21.TabIndex = 19
        Me.Label21.Text = "金额:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAmt
        '
        Me.txtAmt.Location = New System.Drawing.Point(362, 91)
        Me.txtAmt.Name = "txtAmt"
        Me.txtAmt.Size = New System.Drawing.Size(150, 21)
        Me.txtAmt.TabIndex = 20
        '
        'cbIncludeScrap
        '
        Me.cbIncludeScrap.Location = New System.Drawing.Point(6, 118)
        Me.cbIncludeScrap.Name = "cbIncludeScrap"
        Me.cbIncludeScrap.Size = New System.Drawing.Size(92, 17)
        Me.cbIncludeScrap.TabIndex = 21
        Me.cbIncludeScrap.Text = "已减少(报废):"
        Me.cbIncludeScrap.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(276, 121)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(84, 17)
        Me.Label22.TabIndex = 22
        Me.Label22.Text = "减少方式:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFixedScrapWay
        '
        Me.txtFixedScrapWay.Location = New System.Drawing.Point(362, 118)
        Me.txtFixedScrapWay.Name = "txtFixedScrapWay"
        Me.txtFixedScrapWay.Size = New System.Drawing.Size(150, 20)
        Me.txtFixedScrapWay.TabIndex = 23
        '
        'lblFixedScrapDate
        '
        Me.lblFixedScrapDate.Location = New System.Drawing.Point(6, 148)
        Me.lblFixedScrapDate.Name = "lblFixedScrapDate"
        Me.lblFixedScrapDate.Size = New System.Drawing.Size(84, 17)
        Me.lblFixedScrapDate.TabIndex = 24
        Me.lblFixedScrapDate.Text = "减少日期:"
        Me.lblFixedScrapDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpFixedScrapDate
        '
        Me.dtpFixedScrapDate.Location = New System.Drawing.Point(92, 145)
        Me.dtpFixedScrapDate.Name = "dtpFixedScrapDate"
        Me.dtpFixedScrapDate.Size = New System.Drawing.Size(150, 21)
        Me.dtpFixedScrapDate.TabIndex = 25
        Me.dtpFixedScrapDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'LabelRemark
        '
        Me.LabelRemark.Location = New System.Drawing.Point(276, 148)
        Me.LabelRemark.Name = "LabelRemark"
        Me.LabelRemark.Size = New System.Drawing.Size(84, 17)
        Me.LabelRemark.TabIndex = 26
        Me.LabelRemark.Text = "备注:"
        Me.LabelRemark.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemark
        '
        Me.txtRemark.Location = New System.Drawing.Point(362, 145)
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Size = New System.Drawing.Size(150, 21)
        Me.txtRemark.TabIndex = 27
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 175)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 17)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "残值率:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSalvageRate
        '
        Me.txtSalvageRate.Location = New System.Drawing.Point(92, 172)
        Me.txtSalvageRate.Name = "txtSalvageRate"
        Me.txtSalvageRate.Size = New System.Drawing.Size(150, 21)
        Me.txtSalvageRate.TabIndex = 29
        Me.txtSalvageRate.ReadOnly = True
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(276, 175)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(84, 17)
        Me.Label17.TabIndex = 30
        Me.Label17.Text = "残值:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSalvageValue
        '
        Me.txtSalvageValue.Location = New System.Drawing.Point(362, 172)
        Me.txtSalvageValue.Name = "txtSalvageValue"
        Me.txtSalvageValue.Size = New System.Drawing.Size(150, 21)
        Me.txtSalvageValue.TabIndex = 31
        Me.txtSalvageValue.ReadOnly = True
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(6, 202)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(84, 17)
        Me.Label20.TabIndex = 32
        Me.Label20.Text = "使用期限(月):"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUsePeriod
        '
        Me.txtUsePeriod.Location = New System.Drawing.Point(92, 199)
        Me.txtUsePeriod.Name = "txtUsePeriod"
        Me.txtUsePeriod.Size = New System.Drawing.Size(150, 21)
        Me.txtUsePeriod.TabIndex = 33
        Me.txtUsePeriod.ReadOnly = True
        '
        'lblUsedMonth
        '
        Me.lblUsedMonth.Location = New System.Drawing.Point(276, 202)
        Me.lblUsedMonth.Name = "lblUsedMonth"
        Me.lblUsedMonth.Size = New System.Drawing.Size(84, 17)
        Me.lblUsedMonth.TabIndex = 34
        Me.lblUsedMonth.Text = "已用月数:"
        Me.lblUsedMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUsedMonth
        '
        Me.txtUsedMonth.Location = New System.Drawing.Point(362, 199)
        Me.txtUsedMonth.Name = "txtUsedMonth"
        Me.txtUsedMonth.Size = New System.Drawing.Size(150, 21)
        Me.txtUsedMonth.TabIndex = 35
        Me.txtUsedMonth.ReadOnly = True
        '
        'lblDepreciationEndDate
        '
        Me.lblDepreciationEndDate.Location = New System.Drawing.Point(6, 229)
        Me.lblDepreciationEndDate.Name = "lblDepreciationEndDate"
        Me.lblDepreciationEndDate.Size = New System.Drawing.Size(84, 17)
        Me.lblDepreciationEndDate.TabIndex = 36
        Me.lblDepreciationEndDate.Text = "折旧截止:"
        Me.lblDepreciationEndDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDepreciationEndDate
        '
        Me.txtDepreciationEndDate.Location = New System.Drawing.Point(92, 226)
        Me.txtDepreciationEndDate.Name = "txtDepreciationEndDate"
        Me.txtDepreciationEndDate.Size = New System.Drawing.Size(150, 21)
        Me.txtDepreciationEndDate.TabIndex = 37
        Me.txtDepreciationEndDate.ReadOnly = True
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(276, 229)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(84, 17)
        Me.Label23.TabIndex = 38
        Me.Label23.Text = "累计折旧:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAccumulateDepreciation
        '
        Me.txtAccumulateDepreciation.Location = New System.Drawing.Point(362, 226)
        Me.txtAccumulateDepreciation.Name = "txtAccumulateDepreciation"
        Me.txtAccumulateDepreciation.Size = New System.Drawing.Size(150, 21)
        Me.txtAccumulateDepreciation.TabIndex = 39
        Me.txtAccumulateDepreciation.ReadOnly = True
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(6, 256)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(84, 17)
        Me.Label24.TabIndex = 40
        Me.Label24.Text = "账面价值:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBookValue
        '
        Me.txtBookValue.Location = New System.Drawing.Point(92, 253)
        Me.txtBookValue.Name = "txtBookValue"
        Me.txtBookValue.Size = New System.Drawing.Size(150, 21)
        Me.txtBookValue.TabIndex = 41
        Me.txtBookValue.ReadOnly = True
        '
        'lblFixedSituation
        '
        Me.lblFixedSituation.Location = New System.Drawing.Point(276, 256)
        Me.lblFixedSituation.Name = "lblFixedSituation"
        Me.lblFixedSituation.Size = New System.Drawing.Size(84, 17)
        Me.lblFixedSituation.TabIndex = 42
        Me.lblFixedSituation.Text = "状态:"
        Me.lblFixedSituation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFixedSituation
        '
        Me.txtFixedSituation.Location = New System.Drawing.Point(362, 253)
        Me.txtFixedSituation.Name = "txtFixedSituation"
        Me.txtFixedSituation.Size = New System.Drawing.Size(150, 21)
        Me.txtFixedSituation.TabIndex = 43
        Me.txtFixedSituation.ReadOnly = True
        '
        'CmdFixedCategoryAdd
        '
        Me.CmdFixedCategoryAdd.Location = New System.Drawing.Point(246, 9)
        Me.CmdFixedCategoryAdd.Name = "CmdFixedCategoryAdd"
        Me.CmdFixedCategoryAdd.Size = New System.Drawing.Size(24, 22)
        Me.CmdFixedCategoryAdd.TabIndex = 44
        Me.CmdFixedCategoryAdd.Text = "..."
        Me.CmdFixedCategoryAdd.UseVisualStyleBackColor = True
        '
        'CmdFamilyAdd
        '
        Me.CmdFamilyAdd.Location = New System.Drawing.Point(516, 36)
        Me.CmdFamilyAdd.Name = "CmdFamilyAdd"
        Me.CmdFamilyAdd.Size = New System.Drawing.Size(24, 22)
        Me.CmdFamilyAdd.TabIndex = 45
        Me.CmdFamilyAdd.Text = "..."
        Me.CmdFamilyAdd.UseVisualStyleBackColor = True
        '
        'btnNumber
        '
        Me.btnNumber.Location = New System.Drawing.Point(516, 90)
        Me.btnNumber.Name = "btnNumber"
        Me.btnNumber.Size = New System.Drawing.Size(22, 22)
        Me.btnNumber.TabIndex = 46
        Me.btnNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.btnNumber.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'LabelCreator
        '
        Me.LabelCreator.Location = New System.Drawing.Point(6, 17)
        Me.LabelCreator.Name = "LabelCreator"
        Me.LabelCreator.Size = New System.Drawing.Size(84, 17)
        Me.LabelCreator.TabIndex = 47
        Me.LabelCreator.Text = "创建人:"
        Me.LabelCreator.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCreator
        '
        Me.txtCreator.Location = New System.Drawing.Point(92, 14)
        Me.txtCreator.Name = "txtCreator"
        Me.txtCreator.Size = New System.Drawing.Size(150, 21)
        Me.txtCreator.TabIndex = 48
        Me.txtCreator.ReadOnly = True
        '
        'LabelCreateDate
        '
        Me.LabelCreateDate.Location = New System.Drawing.Point(276, 17)
        Me.LabelCreateDate.Name = "LabelCreateDate"
        Me.LabelCreateDate.Size = New System.Drawing.Size(84, 17)
        Me.LabelCreateDate.TabIndex = 49
        Me.LabelCreateDate.Text = "创建时间:"
        Me.LabelCreateDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCreateDate
        '
        Me.txtCreateDate.Location = New System.Drawing.Point(362, 14)
        Me.txtCreateDate.Name = "txtCreateDate"
        Me.txtCreateDate.Size = New System.Drawing.Size(150, 21)
        Me.txtCreateDate.TabIndex = 50
        Me.txtCreateDate.ReadOnly = True
        '
        'LabelModifier
        '
        Me.LabelModifier.Location = New System.Drawing.Point(6, 44)
        Me.LabelModifier.Name = "LabelModifier"
        Me.LabelModifier.Size = New System.Drawing.Size(84, 17)
        Me.LabelModifier.TabIndex = 51
        Me.LabelModifier.Text = "最后更新:"
        Me.LabelModifier.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtModifier
        '
        Me.txtModifier.Location = New System.Drawing.Point(92, 41)
        Me.txtModifier.Name = "txtModifier"
        Me.txtModifier.Size = New System.Drawing.Size(150, 21)
        Me.txtModifier.TabIndex = 52
        Me.txtModifier.ReadOnly = True
        '
        'LabelModifyDate
        '
        Me.LabelModifyDate.Location = New System.Drawing.Point(276, 44)
        Me.LabelModifyDate.Name = "LabelModifyDate"
        Me.LabelModifyDate.Size = New System.Drawing.Size(84, 17)
        Me.LabelModifyDate.TabIndex = 53
        Me.LabelModifyDate.Text = "最后修改时间:"
        Me.LabelModifyDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtModifyDate
        '
        Me.txtModifyDate.Location = New System.Drawing.Point(362, 41)
        Me.txtModifyDate.Name = "txtModifyDate"
        Me.txtModifyDate.Size = New System.Drawing.Size(150, 21)
        Me.txtModifyDate.TabIndex = 54
        Me.txtModifyDate.ReadOnly = True
        '
        'txtFilePath
        '
        Me.txtFilePath.Location = New System.Drawing.Point(8, 10)
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.Size = New System.Drawing.Size(400, 21)
        Me.txtFilePath.TabIndex = 55
        '
        'CmdFilePathSelected
        '
        Me.CmdFilePathSelected.Location = New System.Drawing.Point(414, 9)
        Me.CmdFilePathSelected.Name = "CmdFilePathSelected"
        Me.CmdFilePathSelected.Size = New System.Drawing.Size(80, 23)
        Me.CmdFilePathSelected.TabIndex = 56
        Me.CmdFilePathSelected.Text = "选择凭证..."
        Me.CmdFilePathSelected.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(414, 36)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(80, 23)
        Me.cmdDelete.TabIndex = 57
        Me.cmdDelete.Text = "删除凭证"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cbVoucherContinueAdd
        '
        Me.cbVoucherContinueAdd.Location = New System.Drawing.Point(8, 36)
        Me.cbVoucherContinueAdd.Name = "cbVoucherContinueAdd"
        Me.cbVoucherContinueAdd.Size = New System.Drawing.Size(160, 17)
        Me.cbVoucherContinueAdd.TabIndex = 58
        Me.cbVoucherContinueAdd.Text = "继续添加时保留凭证"
        Me.cbVoucherContinueAdd.UseVisualStyleBackColor = True
        '
        'picVoucher
        '
        Me.picVoucher.Location = New System.Drawing.Point(8, 60)
        Me.picVoucher.Name = "picVoucher"
        Me.picVoucher.Size = New System.Drawing.Size(536, 238)
        Me.picVoucher.TabIndex = 59
        Me.picVoucher.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picVoucher.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'ofdVoucher
        '
        '
        'ckbxManual_Input
        '
        Me.ckbxManual_Input.Location = New System.Drawing.Point(6, 10)
        Me.ckbxManual_Input.Name = "ckbxManual_Input"
        Me.ckbxManual_Input.Size = New System.Drawing.Size(84, 17)
        Me.ckbxManual_Input.TabIndex = 61
        Me.ckbxManual_Input.Text = "手动输入"
        Me.ckbxManual_Input.UseVisualStyleBackColor = True
        '
        'lbl_dtpManual_Date
        '
        Me.lbl_dtpManual_Date.Location = New System.Drawing.Point(276, 13)
        Me.lbl_dtpManual_Date.Name = "lbl_dtpManual_Date"
        Me.lbl_dtpManual_Date.Size = New System.Drawing.Size(84, 17)
        Me.lbl_dtpManual_Date.TabIndex = 62
        Me.lbl_dtpManual_Date.Text = "手动日期:"
        Me.lbl_dtpManual_Date.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpManual_Date
        '
        Me.dtpManual_Date.Location = New System.Drawing.Point(362, 10)
        Me.dtpManual_Date.Name = "dtpManual_Date"
        Me.dtpManual_Date.Size = New System.Drawing.Size(150, 21)
        Me.dtpManual_Date.TabIndex = 63
        Me.dtpManual_Date.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'lbl_cmbManual_Reason
        '
        Me.lbl_cmbManual_Reason.Location = New System.Drawing.Point(6, 40)
        Me.lbl_cmbManual_Reason.Name = "lbl_cmbManual_Reason"
        Me.lbl_cmbManual_Reason.Size = New System.Drawing.Size(84, 17)
        Me.lbl_cmbManual_Reason.TabIndex = 64
        Me.lbl_cmbManual_Reason.Text = "手动原因:"
        Me.lbl_cmbManual_Reason.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbManual_Reason
        '
        Me.cmbManual_Reason.Location = New System.Drawing.Point(92, 37)
        Me.cmbManual_Reason.Name = "cmbManual_Reason"
        Me.cmbManual_Reason.Size = New System.Drawing.Size(150, 20)
        Me.cmbManual_Reason.TabIndex = 65
        '
        'lbl_txtMonthly_depreciation
        '
        Me.lbl_txtMonthly_depreciation.Location = New System.Drawing.Point(276, 40)
        Me.lbl_txtMonthly_depreciation.Name = "lbl_txtMonthly_depreciation"
        Me.lbl_txtMonthly_depreciation.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtMonthly_depreciation.TabIndex = 66
        Me.lbl_txtMonthly_depreciation.Text = "月折旧额:"
        Me.lbl_txtMonthly_depreciation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMonthly_depreciation
        '
        Me.txtMonthly_depreciation.Location = New System.Drawing.Point(362, 37)
        Me.txtMonthly_depreciation.Name = "txtMonthly_depreciation"
        Me.txtMonthly_depreciation.Size = New System.Drawing.Size(150, 21)
        Me.txtMonthly_depreciation.TabIndex = 67
        Me.txtMonthly_depreciation.ReadOnly = True
        '
        'lbl_cmbCostCenter
        '
        Me.lbl_cmbCostCenter.Location = New System.Drawing.Point(6, 67)
        Me.lbl_cmbCostCenter.Name = "lbl_cmbCostCenter"
        Me.lbl_cmbCostCenter.Size = New System.Drawing.Size(84, 17)
        Me.lbl_cmbCostCenter.TabIndex = 68
        Me.lbl_cmbCostCenter.Text = "成本中心:"
        Me.lbl_cmbCostCenter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbCostCenter
        '
        Me.cmbCostCenter.Location = New System.Drawing.Point(92, 64)
        Me.cmbCostCenter.Name = "cmbCostCenter"
        Me.cmbCostCenter.Size = New System.Drawing.Size(150, 20)
        Me.cmbCostCenter.TabIndex = 69
        '
        'lbl_cmbDepreciateMonths
        '
        Me.lbl_cmbDepreciateMonths.Location = New System.Drawing.Point(276, 67)
        Me.lbl_cmbDepreciateMonths.Name = "lbl_cmbDepreciateMonths"
        Me.lbl_cmbDepreciateMonths.Size = New System.Drawing.Size(84, 17)
        Me.lbl_cmbDepreciateMonths.TabIndex = 70
        Me.lbl_cmbDepreciateMonths.Text = "折旧月数:"
        Me.lbl_cmbDepreciateMonths.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbDepreciateMonths
        '
        Me.cmbDepreciateMonths.Location = New System.Drawing.Point(362, 64)
        Me.cmbDepreciateMonths.Name = "cmbDepreciateMonths"
        Me.cmbDepreciateMonths.Size = New System.Drawing.Size(150, 20)
        Me.cmbDepreciateMonths.TabIndex = 71
        '
        'lbl_cmbControlType
        '
        Me.lbl_cmbControlType.Location = New System.Drawing.Point(6, 94)
        Me.lbl_cmbControlType.Name = "lbl_cmbControlType"
        Me.lbl_cmbControlType.Size = New System.Drawing.Size(84, 17)
        Me.lbl_cmbControlType.TabIndex = 72
        Me.lbl_cmbControlType.Text = "控制资产:"
        Me.lbl_cmbControlType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbControlType
        '
        Me.cmbControlType.Location = New System.Drawing.Point(92, 91)
        Me.cmbControlType.Name = "cmbControlType"
        Me.cmbControlType.Size = New System.Drawing.Size(150, 20)
        Me.cmbControlType.TabIndex = 73
        '
        'chkFixedControl
        '
        Me.chkFixedControl.Location = New System.Drawing.Point(276, 91)
        Me.chkFixedControl.Name = "chkFixedControl"
        Me.chkFixedControl.Size = New System.Drawing.Size(84, 17)
        Me.chkFixedControl.TabIndex = 74
        Me.chkFixedControl.Text = "控制资产"
        Me.chkFixedControl.UseVisualStyleBackColor = True
        '
        'lbl_txtConfig
        '
        Me.lbl_txtConfig.Location = New System.Drawing.Point(6, 121)
        Me.lbl_txtConfig.Name = "lbl_txtConfig"
        Me.lbl_txtConfig.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtConfig.TabIndex = 75
        Me.lbl_txtConfig.Text = "配置:"
        Me.lbl_txtConfig.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtConfig
        '
        Me.txtConfig.Location = New System.Drawing.Point(92, 118)
        Me.txtConfig.Name = "txtConfig"
        Me.txtConfig.Size = New System.Drawing.Size(150, 21)
        Me.txtConfig.TabIndex = 76
        '
        'lbl_txtVoucherNum
        '
        Me.lbl_txtVoucherNum.Location = New System.Drawing.Point(276, 121)
        Me.lbl_txtVoucherNum.Name = "lbl_txtVoucherNum"
        Me.lbl_txtVoucherNum.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtVoucherNum.TabIndex = 77
        Me.lbl_txtVoucherNum.Text = "凭证号:"
        Me.lbl_txtVoucherNum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVoucherNum
        '
        Me.txtVoucherNum.Location = New System.Drawing.Point(362, 118)
        Me.txtVoucherNum.Name = "txtVoucherNum"
        Me.txtVoucherNum.Size = New System.Drawing.Size(150, 21)
        Me.txtVoucherNum.TabIndex = 78
        '
        'CmdSaveContinue
        '
        Me.CmdSaveContinue.Location = New System.Drawing.Point(150, 344)
        Me.CmdSaveContinue.Name = "CmdSaveContinue"
        Me.CmdSaveContinue.Size = New System.Drawing.Size(90, 24)
        Me.CmdSaveContinue.TabIndex = 79
        Me.CmdSaveContinue.Text = "继续添加(&C)"
        Me.CmdSaveContinue.UseVisualStyleBackColor = True
        '
        'CmdSaveClose
        '
        Me.CmdSaveClose.Location = New System.Drawing.Point(250, 344)
        Me.CmdSaveClose.Name = "CmdSaveClose"
        Me.CmdSaveClose.Size = New System.Drawing.Size(90, 24)
        Me.CmdSaveClose.TabIndex = 80
        Me.CmdSaveClose.Text = "保存(&O)"
        Me.CmdSaveClose.UseVisualStyleBackColor = True
        '
        'CmdReset
        '
        Me.CmdReset.Location = New System.Drawing.Point(350, 344)
        Me.CmdReset.Name = "CmdReset"
        Me.CmdReset.Size = New System.Drawing.Size(90, 24)
        Me.CmdReset.TabIndex = 81
        Me.CmdReset.Text = "重置(&R)"
        Me.CmdReset.UseVisualStyleBackColor = True
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(450, 344)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(90, 24)
        Me.CmdClose.TabIndex = 82
        Me.CmdClose.Text = "退出(&X)"
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'Frm_FixedAssets_Edit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(572, 378)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "固定资产编辑"
        Me.Controls.Add(Me.TabMain)
        Me.Controls.Add(Me.CmdSaveContinue)
        Me.Controls.Add(Me.CmdSaveClose)
        Me.Controls.Add(Me.CmdReset)
        Me.Controls.Add(Me.CmdClose)
        Me.Name = "Frm_FixedAssets_Edit"
        CType(Me.btnNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picVoucher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageOther.ResumeLayout(False)
        Me.TabPageOther.PerformLayout()
        Me.TabPageVouchers.ResumeLayout(False)
        Me.TabPageVouchers.PerformLayout()
        Me.TabPageSystem.ResumeLayout(False)
        Me.TabPageSystem.PerformLayout()
        Me.TabPageEdit.ResumeLayout(False)
        Me.TabPageEdit.PerformLayout()
        Me.TabMain.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Txt_FaName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Txt_FaSpec As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Txt_FaCode As System.Windows.Forms.TextBox
    Friend WithEvents Cmd_FaTypes As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents DTP_PurchaseAt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Cmd_FaArea As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Cmd_FaDept As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DTP_ApproAt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Txt_ApproID As System.Windows.Forms.TextBox
    Friend WithEvents Chk_IsSeal As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Btn_ExecCopy As System.Windows.Forms.Button
    Friend WithEvents Btn_ExcutePost As System.Windows.Forms.Button
    Friend WithEvents Btn_FaCancel As System.Windows.Forms.Button
    Friend WithEvents Btn_FaModify As System.Windows.Forms.Button
    Friend WithEvents TabPageOther As System.Windows.Forms.TabPage
    Friend WithEvents lblFixedAcquiredDate As System.Windows.Forms.Label
    Friend WithEvents lblFixedScrapDate As System.Windows.Forms.Label
    Friend WithEvents lblUsedMonth As System.Windows.Forms.Label
    Friend WithEvents lblDepreciationEndDate As System.Windows.Forms.Label
    Friend WithEvents lblFixedSituation As System.Windows.Forms.Label
    Friend WithEvents ckbxManual_Input As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_dtpManual_Date As System.Windows.Forms.Label
    Friend WithEvents dtpManual_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_cmbManual_Reason As System.Windows.Forms.Label
    Friend WithEvents cmbManual_Reason As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_txtMonthly_depreciation As System.Windows.Forms.Label
    Friend WithEvents txtMonthly_depreciation As System.Windows.Forms.TextBox
    Friend WithEvents lbl_cmbCostCenter As System.Windows.Forms.Label
    Friend WithEvents cmbCostCenter As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cmbDepreciateMonths As System.Windows.Forms.Label
    Friend WithEvents cmbDepreciateMonths As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cmbControlType As System.Windows.Forms.Label
    Friend WithEvents cmbControlType As System.Windows.Forms.ComboBox
    Friend WithEvents chkFixedControl As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_txtConfig As System.Windows.Forms.Label
    Friend WithEvents txtConfig As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtVoucherNum As System.Windows.Forms.Label
    Friend WithEvents txtVoucherNum As System.Windows.Forms.TextBox
End Class
