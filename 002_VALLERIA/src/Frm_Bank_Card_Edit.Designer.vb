Partial Class Frm_Bank_Card_Edit
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Bank_Card_Edit))
        Me.tabMain = New System.Windows.Forms.TabControl
        Me.tabPageMain = New System.Windows.Forms.TabPage
        Me.btnImport = New System.Windows.Forms.Button
        Me.lblUnitRequired = New System.Windows.Forms.Label
        Me.lblProjectNameRequired = New System.Windows.Forms.Label
        Me.lblResponsible = New System.Windows.Forms.Label
        Me.txtResponsible = New System.Windows.Forms.TextBox
        Me.lblWorkStaff = New System.Windows.Forms.Label
        Me.txtWorkStaff = New System.Windows.Forms.TextBox
        Me.lblDirectCost = New System.Windows.Forms.Label
        Me.txtDirectCost = New System.Windows.Forms.TextBox
        Me.lblMaterialsPrice = New System.Windows.Forms.Label
        Me.txtMaterialsPrice = New System.Windows.Forms.TextBox
        Me.cboUnit = New System.Windows.Forms.ComboBox
        Me.lblUnit = New System.Windows.Forms.Label
        Me.lblBidOpenTime = New System.Windows.Forms.Label
        Me.dtpBidOpenTime = New System.Windows.Forms.DateTimePicker
        Me.cboPurpose = New System.Windows.Forms.ComboBox
        Me.lblPurpose = New System.Windows.Forms.Label
        Me.chkConvertToQuota = New System.Windows.Forms.CheckBox
        Me.lblRemark = New System.Windows.Forms.Label
        Me.txtRemark = New System.Windows.Forms.TextBox
        Me.lblPurposeRequired = New System.Windows.Forms.Label
        Me.lblProjectName = New System.Windows.Forms.Label
        Me.txtProjectName = New System.Windows.Forms.TextBox
        Me.lblCompanyNameRequired = New System.Windows.Forms.Label
        Me.lblCompanyName = New System.Windows.Forms.Label
        Me.txtCompanyName = New System.Windows.Forms.TextBox
        Me.lblSumPriceRequired = New System.Windows.Forms.Label
        Me.lblSumPrice = New System.Windows.Forms.Label
        Me.txtSumPrice = New System.Windows.Forms.TextBox
        Me.tabPageImage = New System.Windows.Forms.TabPage
        Me.btnPrint = New System.Windows.Forms.Button
        Me.chkArchived = New System.Windows.Forms.CheckBox
        Me.btnRestore = New System.Windows.Forms.Button
        Me.txtFilePath = New System.Windows.Forms.TextBox
        Me.picImage = New System.Windows.Forms.PictureBox
        Me.tabPageInfo = New System.Windows.Forms.TabPage
        Me.lblBuildDate = New System.Windows.Forms.Label
        Me.txtBuildDate = New System.Windows.Forms.TextBox
        Me.lblDocumentNo = New System.Windows.Forms.Label
        Me.txtDocumentNo = New System.Windows.Forms.TextBox
        Me.lblRegion = New System.Windows.Forms.Label
        Me.txtRegion = New System.Windows.Forms.TextBox
        Me.lblBidding = New System.Windows.Forms.Label
        Me.txtBidding = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnArchive = New System.Windows.Forms.Button
        Me.btnArchive2 = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.dlgOpenFile = New System.Windows.Forms.OpenFileDialog
        Me.tabMain.SuspendLayout()
        Me.tabPageMain.SuspendLayout()
        Me.tabPageImage.SuspendLayout()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPageInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tabPageMain)
        Me.tabMain.Controls.Add(Me.tabPageImage)
        Me.tabMain.Controls.Add(Me.tabPageInfo)
        Me.tabMain.Location = New System.Drawing.Point(5, 7)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(389, 359)
        Me.tabMain.TabIndex = 0
        '
        'tabPageMain
        '
        Me.tabPageMain.Controls.Add(Me.btnImport)
        Me.tabPageMain.Controls.Add(Me.lblUnitRequired)
        Me.tabPageMain.Controls.Add(Me.lblProjectNameRequired)
        Me.tabPageMain.Controls.Add(Me.lblResponsible)
        Me.tabPageMain.Controls.Add(Me.txtResponsible)
        Me.tabPageMain.Controls.Add(Me.lblWorkStaff)
        Me.tabPageMain.Controls.Add(Me.txtWorkStaff)
        Me.tabPageMain.Controls.Add(Me.lblDirectCost)
        Me.tabPageMain.Controls.Add(Me.txtDirectCost)
        Me.tabPageMain.Controls.Add(Me.lblMaterialsPrice)
        Me.tabPageMain.Controls.Add(Me.txtMaterialsPrice)
        Me.tabPageMain.Controls.Add(Me.cboUnit)
        Me.tabPageMain.Controls.Add(Me.lblUnit)
        Me.tabPageMain.Controls.Add(Me.lblBidOpenTime)
        Me.tabPageMain.Controls.Add(Me.dtpBidOpenTime)
        Me.tabPageMain.Controls.Add(Me.cboPurpose)
        Me.tabPageMain.Controls.Add(Me.lblPurpose)
        Me.tabPageMain.Controls.Add(Me.chkConvertToQuota)
        Me.tabPageMain.Controls.Add(Me.lblRemark)
        Me.tabPageMain.Controls.Add(Me.txtRemark)
        Me.tabPageMain.Controls.Add(Me.lblPurposeRequired)
        Me.tabPageMain.Controls.Add(Me.lblProjectName)
        Me.tabPageMain.Controls.Add(Me.txtProjectName)
        Me.tabPageMain.Controls.Add(Me.lblCompanyNameRequired)
        Me.tabPageMain.Controls.Add(Me.lblCompanyName)
        Me.tabPageMain.Controls.Add(Me.txtCompanyName)
        Me.tabPageMain.Controls.Add(Me.lblSumPriceRequired)
        Me.tabPageMain.Controls.Add(Me.lblSumPrice)
        Me.tabPageMain.Controls.Add(Me.txtSumPrice)
        Me.tabPageMain.Location = New System.Drawing.Point(4, 22)
        Me.tabPageMain.Name = "tabPageMain"
        Me.tabPageMain.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPageMain.Size = New System.Drawing.Size(381, 333)
        Me.tabPageMain.TabIndex = 0
        Me.tabPageMain.Tag = ""
        Me.tabPageMain.Text = "银行卡信息"
        Me.tabPageMain.UseVisualStyleBackColor = True
        '
        'btnImport
        '
        Me.btnImport.Image = My.Resources.AppIcon_20
        Me.btnImport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImport.Location = New System.Drawing.Point(223, 228)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(54, 24)
        Me.btnImport.TabIndex = 73
        Me.btnImport.Text = "添加"
        Me.btnImport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'lblUnitRequired
        '
        Me.lblUnitRequired.Font = New System.Drawing.Font("SimSun", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblUnitRequired.ForeColor = System.Drawing.Color.Red
        Me.lblUnitRequired.Location = New System.Drawing.Point(209, 230)
        Me.lblUnitRequired.Name = "lblUnitRequired"
        Me.lblUnitRequired.Size = New System.Drawing.Size(12, 20)
        Me.lblUnitRequired.TabIndex = 54
        Me.lblUnitRequired.Text = "*"
        Me.lblUnitRequired.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblProjectNameRequired
        '
        Me.lblProjectNameRequired.Font = New System.Drawing.Font("SimSun", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblProjectNameRequired.ForeColor = System.Drawing.Color.Red
        Me.lblProjectNameRequired.Location = New System.Drawing.Point(282, 86)
        Me.lblProjectNameRequired.Name = "lblProjectNameRequired"
        Me.lblProjectNameRequired.Size = New System.Drawing.Size(12, 20)
        Me.lblProjectNameRequired.TabIndex = 53
        Me.lblProjectNameRequired.Text = "*"
        Me.lblProjectNameRequired.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblResponsible
        '
        Me.lblResponsible.Location = New System.Drawing.Point(64, 135)
        Me.lblResponsible.Name = "lblResponsible"
        Me.lblResponsible.Size = New System.Drawing.Size(56, 20)
        Me.lblResponsible.TabIndex = 52
        Me.lblResponsible.Text = "银行电话"
        Me.lblResponsible.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtResponsible
        '
        Me.txtResponsible.Location = New System.Drawing.Point(121, 135)
        Me.txtResponsible.Name = "txtResponsible"
        Me.txtResponsible.Size = New System.Drawing.Size(82, 21)
        Me.txtResponsible.TabIndex = 6
        '
        'lblWorkStaff
        '
        Me.lblWorkStaff.Location = New System.Drawing.Point(64, 159)
        Me.lblWorkStaff.Name = "lblWorkStaff"
        Me.lblWorkStaff.Size = New System.Drawing.Size(56, 20)
        Me.lblWorkStaff.TabIndex = 50
        Me.lblWorkStaff.Text = "银行网址"
        Me.lblWorkStaff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWorkStaff
        '
        Me.txtWorkStaff.Location = New System.Drawing.Point(121, 159)
        Me.txtWorkStaff.Name = "txtWorkStaff"
        Me.txtWorkStaff.Size = New System.Drawing.Size(82, 21)
        Me.txtWorkStaff.TabIndex = 7
        '
        'lblDirectCost
        '
        Me.lblDirectCost.Location = New System.Drawing.Point(64, 182)
        Me.lblDirectCost.Name = "lblDirectCost"
        Me.lblDirectCost.Size = New System.Drawing.Size(56, 20)
        Me.lblDirectCost.TabIndex = 48
        Me.lblDirectCost.Text = "客服电话"
        Me.lblDirectCost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDirectCost
        '
        Me.txtDirectCost.Location = New System.Drawing.Point(121, 182)
        Me.txtDirectCost.Name = "txtDirectCost"
        Me.txtDirectCost.Size = New System.Drawing.Size(82, 21)
        Me.txtDirectCost.TabIndex = 8
        '
        'lblMaterialsPrice
        '
        Me.lblMaterialsPrice.Location = New System.Drawing.Point(62, 206)
        Me.lblMaterialsPrice.Name = "lblMaterialsPrice"
        Me.lblMaterialsPrice.Size = New System.Drawing.Size(58, 20)
        Me.lblMaterialsPrice.TabIndex = 46
        Me.lblMaterialsPrice.Text = "其他信息"
        Me.lblMaterialsPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMaterialsPrice
        '
        Me.txtMaterialsPrice.Location = New System.Drawing.Point(121, 206)
        Me.txtMaterialsPrice.Name = "txtMaterialsPrice"
        Me.txtMaterialsPrice.Size = New System.Drawing.Size(82, 21)
        Me.txtMaterialsPrice.TabIndex = 9
        '
        'cboUnit
        '
        Me.cboUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnit.FormattingEnabled = True
        Me.cboUnit.Location = New System.Drawing.Point(121, 230)
        Me.cboUnit.Name = "cboUnit"
        Me.cboUnit.Size = New System.Drawing.Size(85, 20)
        Me.cboUnit.TabIndex = 10
                '
        'lblUnit
        '
        Me.lblUnit.Location = New System.Drawing.Point(66, 230)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.Size = New System.Drawing.Size(55, 20)
        Me.lblUnit.TabIndex = 44
        Me.lblUnit.Text = "持卡人"
        Me.lblUnit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBidOpenTime
        '
        Me.lblBidOpenTime.Location = New System.Drawing.Point(58, 20)
        Me.lblBidOpenTime.Name = "lblBidOpenTime"
        Me.lblBidOpenTime.Size = New System.Drawing.Size(60, 20)
        Me.lblBidOpenTime.TabIndex = 42
        Me.lblBidOpenTime.Text = "开户日期"
        Me.lblBidOpenTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpBidOpenTime
        '
        Me.dtpBidOpenTime.CustomFormat = "yyyy-MM-dd"
        Me.dtpBidOpenTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBidOpenTime.Location = New System.Drawing.Point(121, 19)
        Me.dtpBidOpenTime.Name = "dtpBidOpenTime"
        Me.dtpBidOpenTime.Size = New System.Drawing.Size(85, 21)
        Me.dtpBidOpenTime.TabIndex = 1
        '
        'cboPurpose
        '
        Me.cboPurpose.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPurpose.FormattingEnabled = True
        Me.cboPurpose.Location = New System.Drawing.Point(121, 65)
        Me.cboPurpose.Name = "cboPurpose"
        Me.cboPurpose.Size = New System.Drawing.Size(85, 20)
        Me.cboPurpose.TabIndex = 3
                '
        'lblPurpose
        '
        Me.lblPurpose.Location = New System.Drawing.Point(42, 65)
        Me.lblPurpose.Name = "lblPurpose"
        Me.lblPurpose.Size = New System.Drawing.Size(79, 20)
        Me.lblPurpose.TabIndex = 40
        Me.lblPurpose.Text = "卡类型"
        Me.lblPurpose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkConvertToQuota
        '
        Me.chkConvertToQuota.AutoSize = True
        Me.chkConvertToQuota.Location = New System.Drawing.Point(40, 305)
        Me.chkConvertToQuota.Name = "chkConvertToQuota"
        Me.chkConvertToQuota.Size = New System.Drawing.Size(108, 16)
        Me.chkConvertToQuota.TabIndex = 12
        Me.chkConvertToQuota.Text = "停用"
        Me.chkConvertToQuota.UseVisualStyleBackColor = True
        '
        'lblRemark
        '
        Me.lblRemark.Location = New System.Drawing.Point(73, 254)
        Me.lblRemark.Name = "lblRemark"
        Me.lblRemark.Size = New System.Drawing.Size(47, 20)
        Me.lblRemark.TabIndex = 20
        Me.lblRemark.Text = "备注"
        Me.lblRemark.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemark
        '
        Me.txtRemark.AcceptsReturn = True
        Me.txtRemark.Location = New System.Drawing.Point(121, 253)
        Me.txtRemark.Multiline = True
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemark.Size = New System.Drawing.Size(156, 40)
        Me.txtRemark.TabIndex = 11
        '
        'lblPurposeRequired
        '
        Me.lblPurposeRequired.Font = New System.Drawing.Font("SimSun", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblPurposeRequired.ForeColor = System.Drawing.Color.Red
        Me.lblPurposeRequired.Location = New System.Drawing.Point(211, 65)
        Me.lblPurposeRequired.Name = "lblPurposeRequired"
        Me.lblPurposeRequired.Size = New System.Drawing.Size(12, 20)
        Me.lblPurposeRequired.TabIndex = 15
        Me.lblPurposeRequired.Text = "*"
        Me.lblPurposeRequired.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblProjectName
        '
        Me.lblProjectName.Location = New System.Drawing.Point(60, 87)
        Me.lblProjectName.Name = "lblProjectName"
        Me.lblProjectName.Size = New System.Drawing.Size(60, 20)
        Me.lblProjectName.TabIndex = 10
        Me.lblProjectName.Text = "开户银行"
        Me.lblProjectName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtProjectName
        '
        Me.txtProjectName.Location = New System.Drawing.Point(121, 87)
        Me.txtProjectName.Name = "txtProjectName"
        Me.txtProjectName.Size = New System.Drawing.Size(157, 21)
        Me.txtProjectName.TabIndex = 4
        '
        'lblCompanyNameRequired
        '
        Me.lblCompanyNameRequired.Font = New System.Drawing.Font("SimSun", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblCompanyNameRequired.ForeColor = System.Drawing.Color.Red
        Me.lblCompanyNameRequired.Location = New System.Drawing.Point(305, 44)
        Me.lblCompanyNameRequired.Name = "lblCompanyNameRequired"
        Me.lblCompanyNameRequired.Size = New System.Drawing.Size(12, 20)
        Me.lblCompanyNameRequired.TabIndex = 9
        Me.lblCompanyNameRequired.Text = "*"
        Me.lblCompanyNameRequired.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCompanyName
        '
        Me.lblCompanyName.Location = New System.Drawing.Point(40, 42)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(80, 20)
        Me.lblCompanyName.TabIndex = 7
        Me.lblCompanyName.Text = "卡号"
        Me.lblCompanyName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCompanyName
        '
        Me.txtCompanyName.Location = New System.Drawing.Point(121, 42)
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Size = New System.Drawing.Size(179, 21)
        Me.txtCompanyName.TabIndex = 2
        '
        'lblSumPriceRequired
        '
        Me.lblSumPriceRequired.Font = New System.Drawing.Font("SimSun", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblSumPriceRequired.ForeColor = System.Drawing.Color.Red
        Me.lblSumPriceRequired.Location = New System.Drawing.Point(306, 110)
        Me.lblSumPriceRequired.Name = "lblSumPriceRequired"
        Me.lblSumPriceRequired.Size = New System.Drawing.Size(12, 20)
        Me.lblSumPriceRequired.TabIndex = 5
        Me.lblSumPriceRequired.Text = "*"
        Me.lblSumPriceRequired.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSumPrice
        '
        Me.lblSumPrice.Location = New System.Drawing.Point(60, 111)
        Me.lblSumPrice.Name = "lblSumPrice"
        Me.lblSumPrice.Size = New System.Drawing.Size(60, 20)
        Me.lblSumPrice.TabIndex = 3
        Me.lblSumPrice.Text = "银行地址"
        Me.lblSumPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSumPrice
        '
        Me.txtSumPrice.Location = New System.Drawing.Point(121, 111)
        Me.txtSumPrice.Name = "txtSumPrice"
        Me.txtSumPrice.Size = New System.Drawing.Size(179, 21)
        Me.txtSumPrice.TabIndex = 5
        '
        'tabPageImage
        '
        Me.tabPageImage.Controls.Add(Me.btnPrint)
        Me.tabPageImage.Controls.Add(Me.chkArchived)
        Me.tabPageImage.Controls.Add(Me.btnRestore)
        Me.tabPageImage.Controls.Add(Me.txtFilePath)
        Me.tabPageImage.Controls.Add(Me.picImage)
        Me.tabPageImage.Location = New System.Drawing.Point(4, 22)
        Me.tabPageImage.Name = "tabPageImage"
        Me.tabPageImage.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPageImage.Size = New System.Drawing.Size(381, 333)
        Me.tabPageImage.TabIndex = 2
        Me.tabPageImage.Text = "凭证"
        Me.tabPageImage.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.AccessibleDescription = ""
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(291, 291)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(72, 24)
        Me.btnPrint.TabIndex = 5
        Me.btnPrint.Text = "删除凭证"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'chkArchived
        '
        Me.chkArchived.AutoSize = True
        Me.chkArchived.Location = New System.Drawing.Point(291, 296)
        Me.chkArchived.Name = "chkArchived"
        Me.chkArchived.Size = New System.Drawing.Size(72, 16)
        Me.chkArchived.TabIndex = 4
        Me.chkArchived.Text = "保留凭证"
        Me.chkArchived.UseVisualStyleBackColor = True
        '
        'btnRestore
        '
        Me.btnRestore.AccessibleDescription = ""
        Me.btnRestore.Image = My.Resources.AppIcon_11
        Me.btnRestore.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRestore.Location = New System.Drawing.Point(207, 291)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.Size = New System.Drawing.Size(75, 24)
        Me.btnRestore.TabIndex = 3
        Me.btnRestore.Text = "选择"
        Me.btnRestore.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRestore.UseVisualStyleBackColor = True
        '
        'txtFilePath
        '
        Me.txtFilePath.Location = New System.Drawing.Point(19, 293)
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.ReadOnly = True
        Me.txtFilePath.Size = New System.Drawing.Size(182, 21)
        Me.txtFilePath.TabIndex = 2
        '
        'picImage
        '
        Me.picImage.Location = New System.Drawing.Point(19, 21)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(344, 259)
        Me.picImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picImage.TabIndex = 4
        Me.picImage.TabStop = False
        '
        'tabPageInfo
        '
        Me.tabPageInfo.Controls.Add(Me.lblBuildDate)
        Me.tabPageInfo.Controls.Add(Me.txtBuildDate)
        Me.tabPageInfo.Controls.Add(Me.lblDocumentNo)
        Me.tabPageInfo.Controls.Add(Me.txtDocumentNo)
        Me.tabPageInfo.Controls.Add(Me.lblRegion)
        Me.tabPageInfo.Controls.Add(Me.txtRegion)
        Me.tabPageInfo.Controls.Add(Me.lblBidding)
        Me.tabPageInfo.Controls.Add(Me.txtBidding)
        Me.tabPageInfo.Location = New System.Drawing.Point(4, 22)
        Me.tabPageInfo.Name = "tabPageInfo"
        Me.tabPageInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPageInfo.Size = New System.Drawing.Size(381, 333)
        Me.tabPageInfo.TabIndex = 1
        Me.tabPageInfo.Tag = ""
        Me.tabPageInfo.Text = "系统信息"
        Me.tabPageInfo.UseVisualStyleBackColor = True
        '
        'lblBuildDate
        '
        Me.lblBuildDate.Location = New System.Drawing.Point(182, 54)
        Me.lblBuildDate.Name = "lblBuildDate"
        Me.lblBuildDate.Size = New System.Drawing.Size(61, 20)
        Me.lblBuildDate.TabIndex = 11
        Me.lblBuildDate.Text = "修改日期"
        Me.lblBuildDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBuildDate
        '
        Me.txtBuildDate.Location = New System.Drawing.Point(244, 54)
        Me.txtBuildDate.Name = "txtBuildDate"
        Me.txtBuildDate.ReadOnly = True
        Me.txtBuildDate.Size = New System.Drawing.Size(115, 21)
        Me.txtBuildDate.TabIndex = 4
        '
        'lblDocumentNo
        '
        Me.lblDocumentNo.Location = New System.Drawing.Point(10, 53)
        Me.lblDocumentNo.Name = "lblDocumentNo"
        Me.lblDocumentNo.Size = New System.Drawing.Size(54, 20)
        Me.lblDocumentNo.TabIndex = 9
        Me.lblDocumentNo.Text = "修改人"
        Me.lblDocumentNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDocumentNo
        '
        Me.txtDocumentNo.Location = New System.Drawing.Point(65, 53)
        Me.txtDocumentNo.Name = "txtDocumentNo"
        Me.txtDocumentNo.ReadOnly = True
        Me.txtDocumentNo.Size = New System.Drawing.Size(111, 21)
        Me.txtDocumentNo.TabIndex = 3
        '
        'lblRegion
        '
        Me.lblRegion.Location = New System.Drawing.Point(196, 25)
        Me.lblRegion.Name = "lblRegion"
        Me.lblRegion.Size = New System.Drawing.Size(47, 20)
        Me.lblRegion.TabIndex = 7
        Me.lblRegion.Text = "创建日期"
        Me.lblRegion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRegion
        '
        Me.txtRegion.Location = New System.Drawing.Point(244, 25)
        Me.txtRegion.Name = "txtRegion"
        Me.txtRegion.ReadOnly = True
        Me.txtRegion.Size = New System.Drawing.Size(115, 21)
        Me.txtRegion.TabIndex = 2
        '
        'lblBidding
        '
        Me.lblBidding.Location = New System.Drawing.Point(17, 24)
        Me.lblBidding.Name = "lblBidding"
        Me.lblBidding.Size = New System.Drawing.Size(47, 20)
        Me.lblBidding.TabIndex = 5
        Me.lblBidding.Text = "创建人"
        Me.lblBidding.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBidding
        '
        Me.txtBidding.Location = New System.Drawing.Point(65, 24)
        Me.txtBidding.Name = "txtBidding"
        Me.txtBidding.ReadOnly = True
        Me.txtBidding.Size = New System.Drawing.Size(111, 21)
        Me.txtBidding.TabIndex = 1
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(21, 373)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(64, 24)
        Me.btnSave.TabIndex = 13
        Me.btnSave.Text = "保存并继续"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnArchive
        '
        Me.btnArchive.Location = New System.Drawing.Point(90, 373)
        Me.btnArchive.Name = "btnArchive"
        Me.btnArchive.Size = New System.Drawing.Size(64, 24)
        Me.btnArchive.TabIndex = 14
        Me.btnArchive.Text = "保存并关闭"
        Me.btnArchive.UseVisualStyleBackColor = True
        '
        'btnArchive2
        '
        Me.btnArchive2.Location = New System.Drawing.Point(160, 373)
        Me.btnArchive2.Name = "btnArchive2"
        Me.btnArchive2.Size = New System.Drawing.Size(64, 24)
        Me.btnArchive2.TabIndex = 15
        Me.btnArchive2.Text = "重置"
        Me.btnArchive2.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(230, 373)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(64, 24)
        Me.btnCancel.TabIndex = 16
        Me.btnCancel.Text = "删除"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(300, 373)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(78, 24)
        Me.btnExit.TabIndex = 17
        Me.btnExit.Text = "退出[ESC]"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'Frm_Bank_Card_Edit
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(399, 406)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnArchive2)
        Me.Controls.Add(Me.btnArchive)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.tabMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Bank_Card_Edit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "银行卡"
        Me.tabMain.ResumeLayout(False)
        Me.tabPageMain.ResumeLayout(False)
        Me.tabPageMain.PerformLayout()
        Me.tabPageImage.ResumeLayout(False)
        Me.tabPageImage.PerformLayout()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPageInfo.ResumeLayout(False)
        Me.tabPageInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    ' The layout's names of the controls declared in Frm_Bank_Card_Edit.vb.
    Private Property tabPageMain As System.Windows.Forms.TabPage
        Get
            Return TabPageEdit
        End Get
        Set(ByVal value As System.Windows.Forms.TabPage)
            TabPageEdit = value
        End Set
    End Property
    Private Property tabPageImage As System.Windows.Forms.TabPage
        Get
            Return TabPageVouchers
        End Get
        Set(ByVal value As System.Windows.Forms.TabPage)
            TabPageVouchers = value
        End Set
    End Property
    Private Property tabPageInfo As System.Windows.Forms.TabPage
        Get
            Return TabPageSystem
        End Get
        Set(ByVal value As System.Windows.Forms.TabPage)
            TabPageSystem = value
        End Set
    End Property
    Private Property btnImport As System.Windows.Forms.Button
        Get
            Return CmdFamilyAdd
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdFamilyAdd = value
        End Set
    End Property
    Private Property txtCompanyName As System.Windows.Forms.TextBox
        Get
            Return txtCardNo
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCardNo = value
        End Set
    End Property
    Private Property cboPurpose As System.Windows.Forms.ComboBox
        Get
            Return txtCardType
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtCardType = value
        End Set
    End Property
    Private Property txtProjectName As System.Windows.Forms.TextBox
        Get
            Return txtBankName
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtBankName = value
        End Set
    End Property
    Private Property txtSumPrice As System.Windows.Forms.TextBox
        Get
            Return txtBankAddress
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtBankAddress = value
        End Set
    End Property
    Private Property dtpBidOpenTime As System.Windows.Forms.DateTimePicker
        Get
            Return dtpValidDate
        End Get
        Set(ByVal value As System.Windows.Forms.DateTimePicker)
            dtpValidDate = value
        End Set
    End Property
    Private Property txtResponsible As System.Windows.Forms.TextBox
        Get
            Return txtBankPhone
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtBankPhone = value
        End Set
    End Property
    Private Property txtWorkStaff As System.Windows.Forms.TextBox
        Get
            Return txtWebsite
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtWebsite = value
        End Set
    End Property
    Private Property txtDirectCost As System.Windows.Forms.TextBox
        Get
            Return txtClientPhone
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtClientPhone = value
        End Set
    End Property
    Private Property txtMaterialsPrice As System.Windows.Forms.TextBox
        Get
            Return txtOtherInfo
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtOtherInfo = value
        End Set
    End Property
    Private Property cboUnit As System.Windows.Forms.ComboBox
        Get
            Return txtCardPerson
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtCardPerson = value
        End Set
    End Property
    Private Property chkConvertToQuota As System.Windows.Forms.CheckBox
        Get
            Return cbIsEnabled
        End Get
        Set(ByVal value As System.Windows.Forms.CheckBox)
            cbIsEnabled = value
        End Set
    End Property
    Private Property lblRemark As System.Windows.Forms.Label
        Get
            Return LabelRemark
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelRemark = value
        End Set
    End Property
    Private Property lblCompanyName As System.Windows.Forms.Label
        Get
            Return LabelParentSubject
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelParentSubject = value
        End Set
    End Property
    Private Property lblProjectName As System.Windows.Forms.Label
        Get
            Return LabelSubject
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelSubject = value
        End Set
    End Property
    Private Property lblSumPrice As System.Windows.Forms.Label
        Get
            Return LabelSortHeight
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelSortHeight = value
        End Set
    End Property
    Private Property picImage As System.Windows.Forms.PictureBox
        Get
            Return picVoucher
        End Get
        Set(ByVal value As System.Windows.Forms.PictureBox)
            picVoucher = value
        End Set
    End Property
    Private Property btnRestore As System.Windows.Forms.Button
        Get
            Return CmdFilePathSelected
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdFilePathSelected = value
        End Set
    End Property
    Private Property chkArchived As System.Windows.Forms.CheckBox
        Get
            Return cbVoucherContinueAdd
        End Get
        Set(ByVal value As System.Windows.Forms.CheckBox)
            cbVoucherContinueAdd = value
        End Set
    End Property
    Private Property btnPrint As System.Windows.Forms.Button
        Get
            Return cmdDelete
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            cmdDelete = value
        End Set
    End Property
    Private Property lblBidding As System.Windows.Forms.Label
        Get
            Return LabelCreator
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelCreator = value
        End Set
    End Property
    Private Property txtBidding As System.Windows.Forms.TextBox
        Get
            Return txtCreator
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCreator = value
        End Set
    End Property
    Private Property lblRegion As System.Windows.Forms.Label
        Get
            Return LabelCreateDate
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelCreateDate = value
        End Set
    End Property
    Private Property txtRegion As System.Windows.Forms.TextBox
        Get
            Return txtCreateDate
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCreateDate = value
        End Set
    End Property
    Private Property lblDocumentNo As System.Windows.Forms.Label
        Get
            Return LabelModifier
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelModifier = value
        End Set
    End Property
    Private Property txtDocumentNo As System.Windows.Forms.TextBox
        Get
            Return txtModifier
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtModifier = value
        End Set
    End Property
    Private Property lblBuildDate As System.Windows.Forms.Label
        Get
            Return LabelModifyDate
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelModifyDate = value
        End Set
    End Property
    Private Property txtBuildDate As System.Windows.Forms.TextBox
        Get
            Return txtModifyDate
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtModifyDate = value
        End Set
    End Property
    Private Property btnSave As System.Windows.Forms.Button
        Get
            Return CmdSaveContinue
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdSaveContinue = value
        End Set
    End Property
    Private Property btnArchive As System.Windows.Forms.Button
        Get
            Return CmdSaveClose
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdSaveClose = value
        End Set
    End Property
    Private Property btnArchive2 As System.Windows.Forms.Button
        Get
            Return CmdReset
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdReset = value
        End Set
    End Property
    Private Property btnCancel As System.Windows.Forms.Button
        Get
            Return CmdCardCancel
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdCardCancel = value
        End Set
    End Property
    Private Property btnExit As System.Windows.Forms.Button
        Get
            Return CmdClose
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdClose = value
        End Set
    End Property
    Private Property dlgOpenFile As System.Windows.Forms.OpenFileDialog
        Get
            Return ofdVoucher
        End Get
        Set(ByVal value As System.Windows.Forms.OpenFileDialog)
            ofdVoucher = value
        End Set
    End Property

    Friend WithEvents lblUnitRequired As System.Windows.Forms.Label
    Friend WithEvents lblProjectNameRequired As System.Windows.Forms.Label
    Friend WithEvents lblResponsible As System.Windows.Forms.Label
    Friend WithEvents lblWorkStaff As System.Windows.Forms.Label
    Friend WithEvents lblDirectCost As System.Windows.Forms.Label
    Friend WithEvents lblMaterialsPrice As System.Windows.Forms.Label
    Friend WithEvents lblUnit As System.Windows.Forms.Label
    Friend WithEvents lblBidOpenTime As System.Windows.Forms.Label
    Friend WithEvents lblPurpose As System.Windows.Forms.Label
    Friend WithEvents lblPurposeRequired As System.Windows.Forms.Label
    Friend WithEvents lblCompanyNameRequired As System.Windows.Forms.Label
    Friend WithEvents lblSumPriceRequired As System.Windows.Forms.Label
End Class
