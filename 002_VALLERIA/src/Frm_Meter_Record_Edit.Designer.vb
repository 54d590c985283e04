Partial Class Frm_Meter_Record_Edit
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
        Me.txtHouseId = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtMeterType = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtHouseAddress = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtOwner = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCertificateNo = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtRentDate = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtpCurrentDate = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCurrentRecord = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtPreviousDate = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtPreviousRecord = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDateGap = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtRecordGap = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtUnitFee = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtFee = New System.Windows.Forms.TextBox()
        Me.LabelRemark = New System.Windows.Forms.Label()
        Me.txtRemark = New System.Windows.Forms.TextBox()
        Me.CmdHouseAdd = New System.Windows.Forms.Button()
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
        Me.lbl_cmbRecordItem = New System.Windows.Forms.Label()
        Me.cmbRecordItem = New System.Windows.Forms.ComboBox()
        Me.lbl_cmbMeter = New System.Windows.Forms.Label()
        Me.cmbMeter = New System.Windows.Forms.ComboBox()
        Me.lbl_cboMeterNo = New System.Windows.Forms.Label()
        Me.cboMeterNo = New System.Windows.Forms.ComboBox()
        Me.lbl_txtMeterName = New System.Windows.Forms.Label()
        Me.txtMeterName = New System.Windows.Forms.TextBox()
        Me.lbl_txtMember = New System.Windows.Forms.Label()
        Me.txtMember = New System.Windows.Forms.TextBox()
        Me.lbl_txtLocation = New System.Windows.Forms.Label()
        Me.txtLocation = New System.Windows.Forms.TextBox()
        Me.lbl_txtStartDate = New System.Windows.Forms.Label()
        Me.txtStartDate = New System.Windows.Forms.TextBox()
        Me.lbl_txtUnit = New System.Windows.Forms.Label()
        Me.txtUnit = New System.Windows.Forms.TextBox()
        Me.lbl_txtResult = New System.Windows.Forms.Label()
        Me.txtResult = New System.Windows.Forms.TextBox()
        Me.lbl_txtChecker = New System.Windows.Forms.Label()
        Me.txtChecker = New System.Windows.Forms.TextBox()
        Me.lbl_txtVerifier = New System.Windows.Forms.Label()
        Me.txtVerifier = New System.Windows.Forms.TextBox()
        Me.lbl_txtNote = New System.Windows.Forms.Label()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.pnlAddOptions = New System.Windows.Forms.Panel()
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
        Me.pnlAddOptions.SuspendLayout()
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
        Me.TabPageEdit.Controls.Add(Me.txtHouseId)
        Me.TabPageEdit.Controls.Add(Me.Label29)
        Me.TabPageEdit.Controls.Add(Me.txtMeterType)
        Me.TabPageEdit.Controls.Add(Me.Label27)
        Me.TabPageEdit.Controls.Add(Me.txtHouseAddress)
        Me.TabPageEdit.Controls.Add(Me.Label10)
        Me.TabPageEdit.Controls.Add(Me.txtOwner)
        Me.TabPageEdit.Controls.Add(Me.Label1)
        Me.TabPageEdit.Controls.Add(Me.txtCertificateNo)
        Me.TabPageEdit.Controls.Add(Me.Label15)
        Me.TabPageEdit.Controls.Add(Me.txtRentDate)
        Me.TabPageEdit.Controls.Add(Me.Label5)
        Me.TabPageEdit.Controls.Add(Me.dtpCurrentDate)
        Me.TabPageEdit.Controls.Add(Me.Label7)
        Me.TabPageEdit.Controls.Add(Me.txtCurrentRecord)
        Me.TabPageEdit.Controls.Add(Me.Label14)
        Me.TabPageEdit.Controls.Add(Me.txtPreviousDate)
        Me.TabPageEdit.Controls.Add(Me.Label8)
        Me.TabPageEdit.Controls.Add(Me.txtPreviousRecord)
        Me.TabPageEdit.Controls.Add(Me.Label2)
        Me.TabPageEdit.Controls.Add(Me.txtDateGap)
        Me.TabPageEdit.Controls.Add(Me.Label16)
        Me.TabPageEdit.Controls.Add(Me.txtRecordGap)
        Me.TabPageEdit.Controls.Add(Me.Label17)
        Me.TabPageEdit.Controls.Add(Me.txtUnitFee)
        Me.TabPageEdit.Controls.Add(Me.Label12)
        Me.TabPageEdit.Controls.Add(Me.txtFee)
        Me.TabPageEdit.Controls.Add(Me.LabelRemark)
        Me.TabPageEdit.Controls.Add(Me.txtRemark)
        Me.TabPageEdit.Controls.Add(Me.CmdHouseAdd)
        Me.TabPageEdit.Controls.Add(Me.btnNumber)
        Me.TabPageEdit.Location = New System.Drawing.Point(4, 22)
        Me.TabPageEdit.Name = "TabPageEdit"
        Me.TabPageEdit.Size = New System.Drawing.Size(552, 304)
        Me.TabPageEdit.TabIndex = 1
        Me.TabPageEdit.Text = "抄表信息"
        Me.TabPageEdit.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageEdit.UseVisualStyleBackColor = True
        Me.TabPageEdit.AutoScroll = True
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
        Me.TabPageSystem.AutoScroll = True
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
        Me.TabPageVouchers.AutoScroll = True
        '
        'TabPageOther
        '
        Me.TabPageOther.Controls.Add(Me.lbl_cmbRecordItem)
        Me.TabPageOther.Controls.Add(Me.cmbRecordItem)
        Me.TabPageOther.Controls.Add(Me.lbl_cmbMeter)
        Me.TabPageOther.Controls.Add(Me.cmbMeter)
        Me.TabPageOther.Controls.Add(Me.lbl_cboMeterNo)
        Me.TabPageOther.Controls.Add(Me.cboMeterNo)
        Me.TabPageOther.Controls.Add(Me.lbl_txtMeterName)
        Me.TabPageOther.Controls.Add(Me.txtMeterName)
        Me.TabPageOther.Controls.Add(Me.lbl_txtMember)
        Me.TabPageOther.Controls.Add(Me.txtMember)
        Me.TabPageOther.Controls.Add(Me.lbl_txtLocation)
        Me.TabPageOther.Controls.Add(Me.txtLocation)
        Me.TabPageOther.Controls.Add(Me.lbl_txtStartDate)
        Me.TabPageOther.Controls.Add(Me.txtStartDate)
        Me.TabPageOther.Controls.Add(Me.lbl_txtUnit)
        Me.TabPageOther.Controls.Add(Me.txtUnit)
        Me.TabPageOther.Controls.Add(Me.lbl_txtResult)
        Me.TabPageOther.Controls.Add(Me.txtResult)
        Me.TabPageOther.Controls.Add(Me.lbl_txtChecker)
        Me.TabPageOther.Controls.Add(Me.txtChecker)
        Me.TabPageOther.Controls.Add(Me.lbl_txtVerifier)
        Me.TabPageOther.Controls.Add(Me.txtVerifier)
        Me.TabPageOther.Controls.Add(Me.lbl_txtNote)
        Me.TabPageOther.Controls.Add(Me.txtNote)
        Me.TabPageOther.Controls.Add(Me.pnlAddOptions)
        Me.TabPageOther.Location = New System.Drawing.Point(4, 22)
        Me.TabPageOther.Name = "TabPageOther"
        Me.TabPageOther.Size = New System.Drawing.Size(552, 304)
        Me.TabPageOther.TabIndex = 4
        Me.TabPageOther.Text = "其他"
        Me.TabPageOther.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageOther.UseVisualStyleBackColor = True
        Me.TabPageOther.AutoScroll = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 17)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "房屋:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHouseId
        '
        Me.txtHouseId.Location = New System.Drawing.Point(92, 10)
        Me.txtHouseId.Name = "txtHouseId"
        Me.txtHouseId.Size = New System.Drawing.Size(150, 20)
        Me.txtHouseId.TabIndex = 6
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(276, 13)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(84, 17)
        Me.Label29.TabIndex = 7
        Me.Label29.Text = "表类型:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMeterType
        '
        Me.txtMeterType.Location = New System.Drawing.Point(362, 10)
        Me.txtMeterType.Name = "txtMeterType"
        Me.txtMeterType.Size = New System.Drawing.Size(150, 20)
        Me.txtMeterType.TabIndex = 8
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(6, 40)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(84, 17)
        Me.Label27.TabIndex = 9
        Me.Label27.Text = "房屋地址:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHouseAddress
        '
        Me.txtHouseAddress.Location = New System.Drawing.Point(92, 37)
        Me.txtHouseAddress.Name = "txtHouseAddress"
        Me.txtHouseAddress.Size = New System.Drawing.Size(150, 21)
        Me.txtHouseAddress.TabIndex = 10
        Me.txtHouseAddress.ReadOnly = True
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(276, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(84, 17)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "户主:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOwner
        '
        Me.txtOwner.Location = New System.Drawing.Point(362, 37)
        Me.txtOwner.Name = "txtOwner"
        Me.txtOwner.Size = New System.Drawing.Size(150, 21)
        Me.txtOwner.TabIndex = 12
        Me.txtOwner.ReadOnly = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 17)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "证件号:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCertificateNo
        '
        Me.txtCertificateNo.Location = New System.Drawing.Point(92, 64)
        Me.txtCertificateNo.Name = "txtCertificateNo"
        Me.txtCertificateNo.Size = New System.Drawing.Size(150, 21)
        Me.txtCertificateNo.TabIndex = 14
        Me.txtCertificateNo.ReadOnly = True
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(276, 67)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(84, 17)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "租住日期:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRentDate
        '
        Me.txtRentDate.Location = New System.Drawing.Point(362, 64)
        Me.txtRentDate.Name = "txtRentDate"
        Me.txtRentDate.Size = New System.Drawing.Size(150, 21)
        Me.txtRentDate.TabIndex = 16
        Me.txtRentDate.ReadOnly = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 94)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 17)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "本次抄表日期:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpCurrentDate
        '
        Me.dtpCurrentDate.Location = New System.Drawing.Point(92, 91)
        Me.dtpCurrentDate.Name = "dtpCurrentDate"
        Me.dtpCurrentDate.Size = New System.Drawing.Size(150, 21)
        Me.dtpCurrentDate.TabIndex = 18
        Me.dtpCurrentDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(276, 94)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 17)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "本次读数:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCurrentRecord
        '
        Me.txtCurrentRecord.Location = New System.Drawing.Point(362, 91)
        Me.txtCurrentRecord.Name = "txtCurrentRecord"
        Me.txtCurrentRecord.Size = New System.Drawing.Size(150, 21)
        Me.txtCurrentRecord.TabIndex = 20
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(6, 121)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(84, 17)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "上次抄表日期:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPreviousDate
        '
        Me.txtPreviousDate.Location = New System.Drawing.Point(92, 118)
        Me.txtPreviousDate.Name = "txtPreviousDate"
        Me.txtPreviousDate.Size = New System.Drawing.Size(150, 21)
        Me.txtPreviousDate.TabIndex = 22
        Me.txtPreviousDate.ReadOnly = True
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(276, 121)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 17)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "上次读数:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPreviousRecord
        '
        Me.txtPreviousRecord.Location = New System.Drawing.Point(362, 118)
        Me.txtPreviousRecord.Name = "txtPreviousRecord"
        Me.txtPreviousRecord.Size = New System.Drawing.Size(150, 21)
        Me.txtPreviousRecord.TabIndex = 24
        Me.txtPreviousRecord.ReadOnly = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 148)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 17)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "间隔天数:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateGap
        '
        Me.txtDateGap.Location = New System.Drawing.Point(92, 145)
        Me.txtDateGap.Name = "txtDateGap"
        Me.txtDateGap.Size = New System.Drawing.Size(150, 21)
        Me.txtDateGap.TabIndex = 26
        Me.txtDateGap.ReadOnly = True
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(276, 148)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(84, 17)
        Me.Label16.TabIndex = 27
        Me.Label16.Text = "用量:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRecordGap
        '
        Me.txtRecordGap.Location = New System.Drawing.Point(362, 145)
        Me.txtRecordGap.Name = "txtRecordGap"
        Me.txtRecordGap.Size = New System.Drawing.Size(150, 21)
        Me.txtRecordGap.TabIndex = 28
        Me.txtRecordGap.ReadOnly = True
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(6, 175)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(84, 17)
        Me.Label17.TabIndex = 29
        Me.Label17.Text = "单价:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUnitFee
        '
        Me.txtUnitFee.Location = New System.Drawing.Point(92, 172)
        Me.txtUnitFee.Name = "txtUnitFee"
        Me.txtUnitFee.Size = New System.Drawing.Size(150, 21)
        Me.txtUnitFee.TabIndex = 30
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(276, 175)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 17)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = "费用:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFee
        '
        Me.txtFee.Location = New System.Drawing.Point(362, 172)
        Me.txtFee.Name = "txtFee"
        Me.txtFee.Size = New System.Drawing.Size(150, 21)
        Me.txtFee.TabIndex = 32
        '
        'LabelRemark
        '
        Me.LabelRemark.Location = New System.Drawing.Point(6, 202)
        Me.LabelRemark.Name = "LabelRemark"
        Me.LabelRemark.Size = New System.Drawing.Size(84, 17)
        Me.LabelRemark.TabIndex = 33
        Me.LabelRemark.Text = "备注:"
        Me.LabelRemark.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemark
        '
        Me.txtRemark.Location = New System.Drawing.Point(92, 199)
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Size = New System.Drawing.Size(150, 21)
        Me.txtRemark.TabIndex = 34
        '
        'CmdHouseAdd
        '
        Me.CmdHouseAdd.Location = New System.Drawing.Point(246, 9)
        Me.CmdHouseAdd.Name = "CmdHouseAdd"
        Me.CmdHouseAdd.Size = New System.Drawing.Size(24, 22)
        Me.CmdHouseAdd.TabIndex = 35
        Me.CmdHouseAdd.Text = "..."
        Me.CmdHouseAdd.UseVisualStyleBackColor = True
        '
        'btnNumber
        '
        Me.btnNumber.Location = New System.Drawing.Point(516, 198)
        Me.btnNumber.Name = "btnNumber"
        Me.btnNumber.Size = New System.Drawing.Size(22, 22)
        Me.btnNumber.TabIndex = 36
        Me.btnNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'LabelCreator
        '
        Me.LabelCreator.Location = New System.Drawing.Point(6, 17)
        Me.LabelCreator.Name = "LabelCreator"
        Me.LabelCreator.Size = New System.Drawing.Size(84, 17)
        Me.LabelCreator.TabIndex = 37
        Me.LabelCreator.Text = "创建人:"
        Me.LabelCreator.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCreator
        '
        Me.txtCreator.Location = New System.Drawing.Point(92, 14)
        Me.txtCreator.Name = "txtCreator"
        Me.txtCreator.Size = New System.Drawing.Size(150, 21)
        Me.txtCreator.TabIndex = 38
        Me.txtCreator.ReadOnly = True
        '
        'LabelCreateDate
        '
        Me.LabelCreateDate.Location = New System.Drawing.Point(276, 17)
        Me.LabelCreateDate.Name = "LabelCreateDate"
        Me.LabelCreateDate.Size = New System.Drawing.Size(84, 17)
        Me.LabelCreateDate.TabIndex = 39
        Me.LabelCreateDate.Text = "创建时间:"
        Me.LabelCreateDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCreateDate
        '
        Me.txtCreateDate.Location = New System.Drawing.Point(362, 14)
        Me.txtCreateDate.Name = "txtCreateDate"
        Me.txtCreateDate.Size = New System.Drawing.Size(150, 21)
        Me.txtCreateDate.TabIndex = 40
        Me.txtCreateDate.ReadOnly = True
        '
        'LabelModifier
        '
        Me.LabelModifier.Location = New System.Drawing.Point(6, 44)
        Me.LabelModifier.Name = "LabelModifier"
        Me.LabelModifier.Size = New System.Drawing.Size(84, 17)
        Me.LabelModifier.TabIndex = 41
        Me.LabelModifier.Text = "最后更新:"
        Me.LabelModifier.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtModifier
        '
        Me.txtModifier.Location = New System.Drawing.Point(92, 41)
        Me.txtModifier.Name = "txtModifier"
        Me.txtModifier.Size = New System.Drawing.Size(150, 21)
        Me.txtModifier.TabIndex = 42
        Me.txtModifier.ReadOnly = True
        '
        'LabelModifyDate
        '
        Me.LabelModifyDate.Location = New System.Drawing.Point(276, 44)
        Me.LabelModifyDate.Name = "LabelModifyDate"
        Me.LabelModifyDate.Size = New System.Drawing.Size(84, 17)
        Me.LabelModifyDate.TabIndex = 43
        Me.LabelModifyDate.Text = "最后修改时间:"
        Me.LabelModifyDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtModifyDate
        '
        Me.txtModifyDate.Location = New System.Drawing.Point(362, 41)
        Me.txtModifyDate.Name = "txtModifyDate"
        Me.txtModifyDate.Size = New System.Drawing.Size(150, 21)
        Me.txtModifyDate.TabIndex = 44
        Me.txtModifyDate.ReadOnly = True
        '
        'txtFilePath
        '
        Me.txtFilePath.Location = New System.Drawing.Point(8, 10)
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.Size = New System.Drawing.Size(400, 21)
        Me.txtFilePath.TabIndex = 45
        '
        'CmdFilePathSelected
        '
        Me.CmdFilePathSelected.Location = New System.Drawing.Point(414, 9)
        Me.CmdFilePathSelected.Name = "CmdFilePathSelected"
        Me.CmdFilePathSelected.Size = New System.Drawing.Size(80, 23)
        Me.CmdFilePathSelected.TabIndex = 46
        Me.CmdFilePathSelected.Text = "选择凭证..."
        Me.CmdFilePathSelected.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(414, 36)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(80, 23)
        Me.cmdDelete.TabIndex = 47
        Me.cmdDelete.Text = "删除凭证"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cbVoucherContinueAdd
        '
        Me.cbVoucherContinueAdd.Location = New System.Drawing.Point(8, 36)
        Me.cbVoucherContinueAdd.Name = "cbVoucherContinueAdd"
        Me.cbVoucherContinueAdd.Size = New System.Drawing.Size(160, 17)
        Me.cbVoucherContinueAdd.TabIndex = 48
        Me.cbVoucherContinueAdd.Text = "继续添加时保留凭证"
        Me.cbVoucherContinueAdd.UseVisualStyleBackColor = True
        '
        'picVoucher
        '
        Me.picVoucher.Location = New System.Drawing.Point(8, 60)
        Me.picVoucher.Name = "picVoucher"
        Me.picVoucher.Size = New System.Drawing.Size(536, 238)
        Me.picVoucher.TabIndex = 49
        Me.picVoucher.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picVoucher.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'ofdVoucher
        '
        '
        'lbl_cmbRecordItem
        '
        Me.lbl_cmbRecordItem.Location = New System.Drawing.Point(6, 13)
        Me.lbl_cmbRecordItem.Name = "lbl_cmbRecordItem"
        Me.lbl_cmbRecordItem.Size = New System.Drawing.Size(84, 17)
        Me.lbl_cmbRecordItem.TabIndex = 51
        Me.lbl_cmbRecordItem.Text = "记录项目:"
        Me.lbl_cmbRecordItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbRecordItem
        '
        Me.cmbRecordItem.Location = New System.Drawing.Point(92, 10)
        Me.cmbRecordItem.Name = "cmbRecordItem"
        Me.cmbRecordItem.Size = New System.Drawing.Size(150, 20)
        Me.cmbRecordItem.TabIndex = 52
        '
        'lbl_cmbMeter
        '
        Me.lbl_cmbMeter.Location = New System.Drawing.Point(276, 13)
        Me.lbl_cmbMeter.Name = "lbl_cmbMeter"
        Me.lbl_cmbMeter.Size = New System.Drawing.Size(84, 17)
        Me.lbl_cmbMeter.TabIndex = 53
        Me.lbl_cmbMeter.Text = "计量表:"
        Me.lbl_cmbMeter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbMeter
        '
        Me.cmbMeter.Location = New System.Drawing.Point(362, 10)
        Me.cmbMeter.Name = "cmbMeter"
        Me.cmbMeter.Size = New System.Drawing.Size(150, 20)
        Me.cmbMeter.TabIndex = 54
        '
        'lbl_cboMeterNo
        '
        Me.lbl_cboMeterNo.Location = New System.Drawing.Point(6, 40)
        Me.lbl_cboMeterNo.Name = "lbl_cboMeterNo"
        Me.lbl_cboMeterNo.Size = New System.Drawing.Size(84, 17)
        Me.lbl_cboMeterNo.TabIndex = 55
        Me.lbl_cboMeterNo.Text = "表号:"
        Me.lbl_cboMeterNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMeterNo
        '
        Me.cboMeterNo.Location = New System.Drawing.Point(92, 37)
        Me.cboMeterNo.Name = "cboMeterNo"
        Me.cboMeterNo.Size = New System.Drawing.Size(150, 20)
        Me.cboMeterNo.TabIndex = 56
        '
        'lbl_txtMeterName
        '
        Me.lbl_txtMeterName.Location = New System.Drawing.Point(276, 40)
        Me.lbl_txtMeterName.Name = "lbl_txtMeterName"
        Me.lbl_txtMeterName.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtMeterName.TabIndex = 57
        Me.lbl_txtMeterName.Text = "表名:"
        Me.lbl_txtMeterName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMeterName
        '
        Me.txtMeterName.Location = New System.Drawing.Point(362, 37)
        Me.txtMeterName.Name = "txtMeterName"
        Me.txtMeterName.Size = New System.Drawing.Size(150, 21)
        Me.txtMeterName.TabIndex = 58
        '
        'lbl_txtMember
        '
        Me.lbl_txtMember.Location = New System.Drawing.Point(6, 67)
        Me.lbl_txtMember.Name = "lbl_txtMember"
        Me.lbl_txtMember.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtMember.TabIndex = 59
        Me.lbl_txtMember.Text = "成员:"
        Me.lbl_txtMember.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMember
        '
        Me.txtMember.Location = New System.Drawing.Point(92, 64)
        Me.txtMember.Name = "txtMember"
        Me.txtMember.Size = New System.Drawing.Size(150, 21)
        Me.txtMember.TabIndex = 60
        '
        'lbl_txtLocation
        '
        Me.lbl_txtLocation.Location = New System.Drawing.Point(276, 67)
        Me.lbl_txtLocation.Name = "lbl_txtLocation"
        Me.lbl_txtLocation.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtLocation.TabIndex = 61
        Me.lbl_txtLocation.Text = "位置:"
        Me.lbl_txtLocation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLocation
        '
        Me.txtLocation.Location = New System.Drawing.Point(362, 64)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(150, 21)
        Me.txtLocation.TabIndex = 62
        '
        'lbl_txtStartDate
        '
        Me.lbl_txtStartDate.Location = New System.Drawing.Point(6, 94)
        Me.lbl_txtStartDate.Name = "lbl_txtStartDate"
        Me.lbl_txtStartDate.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtStartDate.TabIndex = 63
        Me.lbl_txtStartDate.Text = "起始日期:"
        Me.lbl_txtStartDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtStartDate
        '
        Me.txtStartDate.Location = New System.Drawing.Point(92, 91)
        Me.txtStartDate.Name = "txtStartDate"
        Me.txtStartDate.Size = New System.Drawing.Size(150, 21)
        Me.txtStartDate.TabIndex = 64
        '
        'lbl_txtUnit
        '
        Me.lbl_txtUnit.Location = New System.Drawing.Point(276, 94)
        Me.lbl_txtUnit.Name = "lbl_txtUnit"
        Me.lbl_txtUnit.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtUnit.TabIndex = 65
        Me.lbl_txtUnit.Text = "单位:"
        Me.lbl_txtUnit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUnit
        '
        Me.txtUnit.Location = New System.Drawing.Point(362, 91)
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.Size = New System.Drawing.Size(150, 21)
        Me.txtUnit.TabIndex = 66
        '
        'lbl_txtResult
        '
        Me.lbl_txtResult.Location = New System.Drawing.Point(6, 121)
        Me.lbl_txtResult.Name = "lbl_txtResult"
        Me.lbl_txtResult.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtResult.TabIndex = 67
        Me.lbl_txtResult.Text = "结果:"
        Me.lbl_txtResult.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtResult
        '
        Me.txtResult.Location = New System.Drawing.Point(92, 118)
        Me.txtResult.Name = "txtResult"
        Me.txtResult.Size = New System.Drawing.Size(150, 21)
        Me.txtResult.TabIndex = 68
        '
        'lbl_txtChecker
        '
        Me.lbl_txtChecker.Location = New System.Drawing.Point(276, 121)
        Me.lbl_txtChecker.Name = "lbl_txtChecker"
        Me.lbl_txtChecker.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtChecker.TabIndex = 69
        Me.lbl_txtChecker.Text = "检查人:"
        Me.lbl_txtChecker.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtChecker
        '
        Me.txtChecker.Location = New System.Drawing.Point(362, 118)
        Me.txtChecker.Name = "txtChecker"
        Me.txtChecker.Size = New System.Drawing.Size(150, 21)
        Me.txtChecker.TabIndex = 70
        '
        'lbl_txtVerifier
        '
        Me.lbl_txtVerifier.Location = New System.Drawing.Point(6, 148)
        Me.lbl_txtVerifier.Name = "lbl_txtVerifier"
        Me.lbl_txtVerifier.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtVerifier.TabIndex = 71
        Me.lbl_txtVerifier.Text = "审核人:"
        Me.lbl_txtVerifier.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVerifier
        '
        Me.txtVerifier.Location = New System.Drawing.Point(92, 145)
        Me.txtVerifier.Name = "txtVerifier"
        Me.txtVerifier.Size = New System.Drawing.Size(150, 21)
        Me.txtVerifier.TabIndex = 72
        '
        'lbl_txtNote
        '
        Me.lbl_txtNote.Location = New System.Drawing.Point(276, 148)
        Me.lbl_txtNote.Name = "lbl_txtNote"
        Me.lbl_txtNote.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtNote.TabIndex = 73
        Me.lbl_txtNote.Text = "说明:"
        Me.lbl_txtNote.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(362, 145)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(150, 21)
        Me.txtNote.TabIndex = 74
        '
        'pnlAddOptions
        '
        Me.pnlAddOptions.Location = New System.Drawing.Point(6, 180)
        Me.pnlAddOptions.Name = "pnlAddOptions"
        Me.pnlAddOptions.Size = New System.Drawing.Size(530, 40)
        Me.pnlAddOptions.TabIndex = 75
        '
        'CmdSaveContinue
        '
        Me.CmdSaveContinue.Location = New System.Drawing.Point(150, 344)
        Me.CmdSaveContinue.Name = "CmdSaveContinue"
        Me.CmdSaveContinue.Size = New System.Drawing.Size(90, 24)
        Me.CmdSaveContinue.TabIndex = 76
        Me.CmdSaveContinue.Text = "继续添加(&C)"
        Me.CmdSaveContinue.UseVisualStyleBackColor = True
        '
        'CmdSaveClose
        '
        Me.CmdSaveClose.Location = New System.Drawing.Point(250, 344)
        Me.CmdSaveClose.Name = "CmdSaveClose"
        Me.CmdSaveClose.Size = New System.Drawing.Size(90, 24)
        Me.CmdSaveClose.TabIndex = 77
        Me.CmdSaveClose.Text = "保存(&O)"
        Me.CmdSaveClose.UseVisualStyleBackColor = True
        '
        'CmdReset
        '
        Me.CmdReset.Location = New System.Drawing.Point(350, 344)
        Me.CmdReset.Name = "CmdReset"
        Me.CmdReset.Size = New System.Drawing.Size(90, 24)
        Me.CmdReset.TabIndex = 78
        Me.CmdReset.Text = "重置(&R)"
        Me.CmdReset.UseVisualStyleBackColor = True
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(450, 344)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(90, 24)
        Me.CmdClose.TabIndex = 79
        Me.CmdClose.Text = "退出(&X)"
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'Frm_Meter_Record_Edit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(572, 378)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "抄表记录"
        Me.Controls.Add(Me.TabMain)
        Me.Controls.Add(Me.CmdSaveContinue)
        Me.Controls.Add(Me.CmdSaveClose)
        Me.Controls.Add(Me.CmdReset)
        Me.Controls.Add(Me.CmdClose)
        Me.Name = "Frm_Meter_Record_Edit"
        CType(Me.btnNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picVoucher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAddOptions.ResumeLayout(False)
        Me.pnlAddOptions.PerformLayout()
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

    Friend WithEvents lblEdit1 As System.Windows.Forms.Label
    Friend WithEvents txtEdit1 As System.Windows.Forms.TextBox
    Friend WithEvents lblEdit2 As System.Windows.Forms.Label
    Friend WithEvents txtEdit2 As System.Windows.Forms.TextBox
    Friend WithEvents lblEdit3 As System.Windows.Forms.Label
    Friend WithEvents txtEdit3 As System.Windows.Forms.TextBox
    Friend WithEvents lblEdit4 As System.Windows.Forms.Label
    Friend WithEvents txtEdit4 As System.Windows.Forms.TextBox
    Friend WithEvents lblEdit5 As System.Windows.Forms.Label
    Friend WithEvents txtEdit5 As System.Windows.Forms.TextBox
    Friend WithEvents lblEdit6 As System.Windows.Forms.Label
    Friend WithEvents txtEdit6 As System.Windows.Forms.TextBox
    Friend WithEvents lblEdit7 As System.Windows.Forms.Label
    Friend WithEvents btnEdit1 As System.Windows.Forms.Button
    Friend WithEvents btnEdit2 As System.Windows.Forms.Button
    Friend WithEvents btnEdit3 As System.Windows.Forms.Button
    Friend WithEvents btnEdit4 As System.Windows.Forms.Button
    Friend WithEvents picEdit1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnEdit5 As System.Windows.Forms.Button
    Friend WithEvents tabPageEdit As System.Windows.Forms.TabPage
    Friend WithEvents dlgOpenFileEdit As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnEdit6 As System.Windows.Forms.Button
    Friend WithEvents txtEdit7 As System.Windows.Forms.TextBox
    Friend WithEvents picEdit2 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPageOther As System.Windows.Forms.TabPage
    Friend WithEvents lbl_cmbRecordItem As System.Windows.Forms.Label
    Friend WithEvents cmbRecordItem As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cmbMeter As System.Windows.Forms.Label
    Friend WithEvents cmbMeter As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboMeterNo As System.Windows.Forms.Label
    Friend WithEvents cboMeterNo As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_txtMeterName As System.Windows.Forms.Label
    Friend WithEvents txtMeterName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtMember As System.Windows.Forms.Label
    Friend WithEvents txtMember As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtLocation As System.Windows.Forms.Label
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtStartDate As System.Windows.Forms.Label
    Friend WithEvents txtStartDate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtUnit As System.Windows.Forms.Label
    Friend WithEvents txtUnit As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtResult As System.Windows.Forms.Label
    Friend WithEvents txtResult As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtChecker As System.Windows.Forms.Label
    Friend WithEvents txtChecker As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtVerifier As System.Windows.Forms.Label
    Friend WithEvents txtVerifier As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtNote As System.Windows.Forms.Label
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents pnlAddOptions As System.Windows.Forms.Panel
End Class
