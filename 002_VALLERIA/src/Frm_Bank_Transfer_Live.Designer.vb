Partial Class Frm_Bank_Transfer_Live
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Bank_Transfer_Live))
        Me.lblName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblPrintCount = New System.Windows.Forms.Label
        Me.txtPrintCount = New System.Windows.Forms.TextBox
        Me.lblInfo1 = New System.Windows.Forms.Label
        Me.txtInfo1 = New System.Windows.Forms.TextBox
        Me.lblInfo2 = New System.Windows.Forms.Label
        Me.txtInfo2 = New System.Windows.Forms.TextBox
        Me.lblTestPurpose = New System.Windows.Forms.Label
        Me.txtTestPurpose = New System.Windows.Forms.TextBox
        Me.lblInpatientNo = New System.Windows.Forms.Label
        Me.dtpInpatientNo = New System.Windows.Forms.DateTimePicker
        Me.lblExternalNo = New System.Windows.Forms.Label
        Me.txtExternalNo = New System.Windows.Forms.TextBox
        Me.lblInfo3 = New System.Windows.Forms.Label
        Me.txtInfo3 = New System.Windows.Forms.TextBox
        Me.lblInfo4 = New System.Windows.Forms.Label
        Me.txtInfo4 = New System.Windows.Forms.TextBox
        Me.lblResultTime = New System.Windows.Forms.Label
        Me.txtResultTime = New System.Windows.Forms.TextBox
        Me.lblHbsag = New System.Windows.Forms.Label
        Me.txtHbsag = New System.Windows.Forms.TextBox
        Me.lblMobile = New System.Windows.Forms.Label
        Me.txtMobile = New System.Windows.Forms.TextBox
        Me.lblSample = New System.Windows.Forms.Label
        Me.txtSample = New System.Windows.Forms.TextBox
        Me.lblRequestTime = New System.Windows.Forms.Label
        Me.txtRequestTime = New System.Windows.Forms.TextBox
        Me.lblDoctor = New System.Windows.Forms.Label
        Me.txtDoctor = New System.Windows.Forms.TextBox
        Me.lblInfo5 = New System.Windows.Forms.Label
        Me.txtInfo5 = New System.Windows.Forms.TextBox
        Me.lblSampleSource = New System.Windows.Forms.Label
        Me.txtSampleSource = New System.Windows.Forms.TextBox
        Me.lblReportTime = New System.Windows.Forms.Label
        Me.txtReportTime = New System.Windows.Forms.TextBox
        Me.cboReportCheck = New System.Windows.Forms.ComboBox
        Me.lblReportCheck = New System.Windows.Forms.Label
        Me.lblRemarks = New System.Windows.Forms.Label
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.lblPinyinCode = New System.Windows.Forms.Label
        Me.txtPinyinCode = New System.Windows.Forms.TextBox
        Me.lblSerialNo = New System.Windows.Forms.Label
        Me.txtSerialNo = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.txtHidden = New System.Windows.Forms.TextBox
        Me.tlpTop = New System.Windows.Forms.TableLayoutPanel
        Me.tlpDivider1 = New System.Windows.Forms.TableLayoutPanel
        Me.tlpDivider2 = New System.Windows.Forms.TableLayoutPanel
        Me.tlpPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.tlpPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.lblDiagnosis = New System.Windows.Forms.Label
        Me.txtDiagnosis = New System.Windows.Forms.TextBox
        Me.lblOrderPosition = New System.Windows.Forms.Label
        Me.txtOrderPosition = New System.Windows.Forms.TextBox
        Me.lblSampleStatus = New System.Windows.Forms.Label
        Me.txtSampleStatus = New System.Windows.Forms.TextBox
        Me.lblBirthday = New System.Windows.Forms.Label
        Me.txtBirthday = New System.Windows.Forms.TextBox
        Me.lblInfo6 = New System.Windows.Forms.Label
        Me.txtInfo6 = New System.Windows.Forms.TextBox
        Me.lblWard = New System.Windows.Forms.Label
        Me.txtWard = New System.Windows.Forms.TextBox
        Me.lnkLink = New System.Windows.Forms.LinkLabel
        Me.lblPriorityReport = New System.Windows.Forms.Label
        Me.txtPriorityReport = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'lblExternalNo
        '
        Me.lblExternalNo.Location = New System.Drawing.Point(22, 162)
        Me.lblExternalNo.Name = "lblExternalNo"
        Me.lblExternalNo.Size = New System.Drawing.Size(68, 20)
        Me.lblExternalNo.TabIndex = 119
        Me.lblExternalNo.Text = "银行地址"
        Me.lblExternalNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtExternalNo
        '
        Me.txtExternalNo.Location = New System.Drawing.Point(91, 162)
        Me.txtExternalNo.Multiline = True
        Me.txtExternalNo.Name = "txtExternalNo"
        Me.txtExternalNo.ReadOnly = True
        Me.txtExternalNo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtExternalNo.Size = New System.Drawing.Size(207, 41)
        Me.txtExternalNo.TabIndex = 7
        '
        'lblTestPurpose
        '
        Me.lblTestPurpose.Location = New System.Drawing.Point(22, 137)
        Me.lblTestPurpose.Name = "lblTestPurpose"
        Me.lblTestPurpose.Size = New System.Drawing.Size(68, 20)
        Me.lblTestPurpose.TabIndex = 118
        Me.lblTestPurpose.Text = "开户银行"
        Me.lblTestPurpose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTestPurpose
        '
        Me.txtTestPurpose.Location = New System.Drawing.Point(91, 137)
        Me.txtTestPurpose.Name = "txtTestPurpose"
        Me.txtTestPurpose.ReadOnly = True
        Me.txtTestPurpose.Size = New System.Drawing.Size(133, 21)
        Me.txtTestPurpose.TabIndex = 6
        '
        'lblInfo2
        '
        Me.lblInfo2.Location = New System.Drawing.Point(22, 113)
        Me.lblInfo2.Name = "lblInfo2"
        Me.lblInfo2.Size = New System.Drawing.Size(68, 20)
        Me.lblInfo2.TabIndex = 117
        Me.lblInfo2.Text = "户名"
        Me.lblInfo2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInfo2
        '
        Me.txtInfo2.Location = New System.Drawing.Point(91, 113)
        Me.txtInfo2.Name = "txtInfo2"
        Me.txtInfo2.ReadOnly = True
        Me.txtInfo2.Size = New System.Drawing.Size(133, 21)
        Me.txtInfo2.TabIndex = 5
        '
        'lblInfo1
        '
        Me.lblInfo1.Location = New System.Drawing.Point(22, 89)
        Me.lblInfo1.Name = "lblInfo1"
        Me.lblInfo1.Size = New System.Drawing.Size(68, 20)
        Me.lblInfo1.TabIndex = 116
        Me.lblInfo1.Text = "卡类型"
        Me.lblInfo1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInfo1
        '
        Me.txtInfo1.Location = New System.Drawing.Point(91, 89)
        Me.txtInfo1.Name = "txtInfo1"
        Me.txtInfo1.ReadOnly = True
        Me.txtInfo1.Size = New System.Drawing.Size(133, 21)
        Me.txtInfo1.TabIndex = 4
        '
        'lblHbsag
        '
        Me.lblHbsag.Location = New System.Drawing.Point(32, 278)
        Me.lblHbsag.Name = "lblHbsag"
        Me.lblHbsag.Size = New System.Drawing.Size(58, 20)
        Me.lblHbsag.TabIndex = 115
        Me.lblHbsag.Text = "到期日"
        Me.lblHbsag.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHbsag
        '
        Me.txtHbsag.Location = New System.Drawing.Point(91, 278)
        Me.txtHbsag.Name = "txtHbsag"
        Me.txtHbsag.ReadOnly = True
        Me.txtHbsag.Size = New System.Drawing.Size(82, 21)
        Me.txtHbsag.TabIndex = 11
        '
        'lblInpatientNo
        '
        Me.lblInpatientNo.Location = New System.Drawing.Point(28, 20)
        Me.lblInpatientNo.Name = "lblInpatientNo"
        Me.lblInpatientNo.Size = New System.Drawing.Size(60, 20)
        Me.lblInpatientNo.TabIndex = 108
        Me.lblInpatientNo.Text = "存入日期"
        Me.lblInpatientNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpInpatientNo
        '
        Me.dtpInpatientNo.CustomFormat = "yyyy-MM-dd"
        Me.dtpInpatientNo.Enabled = False
        Me.dtpInpatientNo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpInpatientNo.Location = New System.Drawing.Point(91, 19)
        Me.dtpInpatientNo.Name = "dtpInpatientNo"
        Me.dtpInpatientNo.Size = New System.Drawing.Size(90, 21)
        Me.dtpInpatientNo.TabIndex = 1
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(43, 42)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(47, 20)
        Me.lblName.TabIndex = 101
        Me.lblName.Text = "账号"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(91, 42)
        Me.txtName.Name = "txtName"
        Me.txtName.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(207, 21)
        Me.txtName.TabIndex = 2
        '
        'lblMobile
        '
        Me.lblMobile.Location = New System.Drawing.Point(22, 303)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.Size = New System.Drawing.Size(68, 20)
        Me.lblMobile.TabIndex = 127
        Me.lblMobile.Text = "倒计时"
        Me.lblMobile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMobile
        '
        Me.txtMobile.Location = New System.Drawing.Point(91, 303)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.ReadOnly = True
        Me.txtMobile.Size = New System.Drawing.Size(139, 21)
        Me.txtMobile.TabIndex = 12
        '
        'lblSample
        '
        Me.lblSample.Location = New System.Drawing.Point(55, 327)
        Me.lblSample.Name = "lblSample"
        Me.lblSample.Size = New System.Drawing.Size(35, 20)
        Me.lblSample.TabIndex = 124
        Me.lblSample.Text = "本金"
        Me.lblSample.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSample
        '
        Me.txtSample.Location = New System.Drawing.Point(91, 327)
        Me.txtSample.Name = "txtSample"
        Me.txtSample.ReadOnly = True
        Me.txtSample.Size = New System.Drawing.Size(82, 21)
        Me.txtSample.TabIndex = 13
        '
        'lblRequestTime
        '
        Me.lblRequestTime.Location = New System.Drawing.Point(34, 351)
        Me.lblRequestTime.Name = "lblRequestTime"
        Me.lblRequestTime.Size = New System.Drawing.Size(56, 20)
        Me.lblRequestTime.TabIndex = 123
        Me.lblRequestTime.Text = "年利率"
        Me.lblRequestTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRequestTime
        '
        Me.txtRequestTime.Location = New System.Drawing.Point(91, 351)
        Me.txtRequestTime.Name = "txtRequestTime"
        Me.txtRequestTime.ReadOnly = True
        Me.txtRequestTime.Size = New System.Drawing.Size(82, 21)
        Me.txtRequestTime.TabIndex = 14
        '
        'lblPinyinCode
        '
        Me.lblPinyinCode.Location = New System.Drawing.Point(435, 117)
        Me.lblPinyinCode.Name = "lblPinyinCode"
        Me.lblPinyinCode.Size = New System.Drawing.Size(52, 20)
        Me.lblPinyinCode.TabIndex = 143
        Me.lblPinyinCode.Text = "税后本息"
        Me.lblPinyinCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPinyinCode
        '
        Me.txtPinyinCode.Location = New System.Drawing.Point(488, 117)
        Me.txtPinyinCode.Name = "txtPinyinCode"
        Me.txtPinyinCode.ReadOnly = True
        Me.txtPinyinCode.Size = New System.Drawing.Size(100, 21)
        Me.txtPinyinCode.TabIndex = 20
        '
        'lblRemarks
        '
        Me.lblRemarks.ForeColor = System.Drawing.Color.Blue
        Me.lblRemarks.Location = New System.Drawing.Point(430, 93)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(57, 20)
        Me.lblRemarks.TabIndex = 141
        Me.lblRemarks.Text = "税后利息"
        Me.lblRemarks.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(488, 93)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ReadOnly = True
        Me.txtRemarks.Size = New System.Drawing.Size(100, 21)
        Me.txtRemarks.TabIndex = 19
        '
        'lblDiagnosis
        '
        Me.lblDiagnosis.Location = New System.Drawing.Point(433, 165)
        Me.lblDiagnosis.Name = "lblDiagnosis"
        Me.lblDiagnosis.Size = New System.Drawing.Size(54, 20)
        Me.lblDiagnosis.TabIndex = 139
        Me.lblDiagnosis.Text = "本金收益率"
        Me.lblDiagnosis.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDiagnosis
        '
        Me.txtDiagnosis.Location = New System.Drawing.Point(488, 165)
        Me.txtDiagnosis.Name = "txtDiagnosis"
        Me.txtDiagnosis.ReadOnly = True
        Me.txtDiagnosis.Size = New System.Drawing.Size(100, 21)
        Me.txtDiagnosis.TabIndex = 22
        '
        'lblSerialNo
        '
        Me.lblSerialNo.Location = New System.Drawing.Point(431, 141)
        Me.lblSerialNo.Name = "lblSerialNo"
        Me.lblSerialNo.Size = New System.Drawing.Size(56, 20)
        Me.lblSerialNo.TabIndex = 137
        Me.lblSerialNo.Text = "本息收益率"
        Me.lblSerialNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSerialNo
        '
        Me.txtSerialNo.Location = New System.Drawing.Point(488, 141)
        Me.txtSerialNo.Name = "txtSerialNo"
        Me.txtSerialNo.ReadOnly = True
        Me.txtSerialNo.Size = New System.Drawing.Size(100, 21)
        Me.txtSerialNo.TabIndex = 21
        '
        'lblReportTime
        '
        Me.lblReportTime.Location = New System.Drawing.Point(387, 69)
        Me.lblReportTime.Name = "lblReportTime"
        Me.lblReportTime.Size = New System.Drawing.Size(100, 20)
        Me.lblReportTime.TabIndex = 135
        Me.lblReportTime.Text = "利息税"
        Me.lblReportTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtReportTime
        '
        Me.txtReportTime.Location = New System.Drawing.Point(488, 69)
        Me.txtReportTime.Name = "txtReportTime"
        Me.txtReportTime.ReadOnly = True
        Me.txtReportTime.Size = New System.Drawing.Size(100, 21)
        Me.txtReportTime.TabIndex = 18
        '
        'lblSampleSource
        '
        Me.lblSampleSource.Location = New System.Drawing.Point(366, 44)
        Me.lblSampleSource.Name = "lblSampleSource"
        Me.lblSampleSource.Size = New System.Drawing.Size(121, 20)
        Me.lblSampleSource.TabIndex = 133
        Me.lblSampleSource.Text = "当前利息"
        Me.lblSampleSource.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSampleSource
        '
        Me.txtSampleSource.Location = New System.Drawing.Point(488, 44)
        Me.txtSampleSource.Name = "txtSampleSource"
        Me.txtSampleSource.ReadOnly = True
        Me.txtSampleSource.Size = New System.Drawing.Size(100, 21)
        Me.txtSampleSource.TabIndex = 17
        '
        'lblInfo5
        '
        Me.lblInfo5.Location = New System.Drawing.Point(429, 20)
        Me.lblInfo5.Name = "lblInfo5"
        Me.lblInfo5.Size = New System.Drawing.Size(58, 20)
        Me.lblInfo5.TabIndex = 131
        Me.lblInfo5.Text = "当前本息"
        Me.lblInfo5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInfo5
        '
        Me.txtInfo5.Location = New System.Drawing.Point(488, 20)
        Me.txtInfo5.Name = "txtInfo5"
        Me.txtInfo5.ReadOnly = True
        Me.txtInfo5.Size = New System.Drawing.Size(100, 21)
        Me.txtInfo5.TabIndex = 16
        '
        'lblDoctor
        '
        Me.lblDoctor.Location = New System.Drawing.Point(32, 376)
        Me.lblDoctor.Name = "lblDoctor"
        Me.lblDoctor.Size = New System.Drawing.Size(58, 20)
        Me.lblDoctor.TabIndex = 129
        Me.lblDoctor.Text = "利息税率"
        Me.lblDoctor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDoctor
        '
        Me.txtDoctor.Location = New System.Drawing.Point(91, 376)
        Me.txtDoctor.Name = "txtDoctor"
        Me.txtDoctor.ReadOnly = True
        Me.txtDoctor.Size = New System.Drawing.Size(100, 21)
        Me.txtDoctor.TabIndex = 15
        '
        'cboReportCheck
        '
        Me.cboReportCheck.DisplayMember = "Text"
        Me.cboReportCheck.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReportCheck.FormattingEnabled = True
        Me.cboReportCheck.Location = New System.Drawing.Point(341, 372)
        Me.cboReportCheck.Name = "cboReportCheck"
        Me.cboReportCheck.Size = New System.Drawing.Size(269, 20)
        Me.cboReportCheck.TabIndex = 29
        Me.cboReportCheck.ValueMember = "Value"
        '
        'lblReportCheck
        '
        Me.lblReportCheck.Location = New System.Drawing.Point(222, 373)
        Me.lblReportCheck.Name = "lblReportCheck"
        Me.lblReportCheck.Size = New System.Drawing.Size(116, 20)
        Me.lblReportCheck.TabIndex = 145
        Me.lblReportCheck.Text = "转入活期账户"
        Me.lblReportCheck.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBirthday
        '
        Me.lblBirthday.Location = New System.Drawing.Point(372, 252)
        Me.lblBirthday.Name = "lblBirthday"
        Me.lblBirthday.Size = New System.Drawing.Size(115, 20)
        Me.lblBirthday.TabIndex = 151
        Me.lblBirthday.Text = "转活期利息税"
        Me.lblBirthday.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBirthday
        '
        Me.txtBirthday.Location = New System.Drawing.Point(488, 252)
        Me.txtBirthday.Name = "txtBirthday"
        Me.txtBirthday.ReadOnly = True
        Me.txtBirthday.Size = New System.Drawing.Size(100, 21)
        Me.txtBirthday.TabIndex = 25
        '
        'lblWard
        '
        Me.lblWard.Location = New System.Drawing.Point(368, 300)
        Me.lblWard.Name = "lblWard"
        Me.lblWard.Size = New System.Drawing.Size(119, 20)
        Me.lblWard.TabIndex = 149
        Me.lblWard.Text = "转活期税后本息"
        Me.lblWard.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWard
        '
        Me.txtWard.Location = New System.Drawing.Point(488, 300)
        Me.txtWard.Name = "txtWard"
        Me.txtWard.ReadOnly = True
        Me.txtWard.Size = New System.Drawing.Size(100, 21)
        Me.txtWard.TabIndex = 27
        '
        'lblInfo6
        '
        Me.lblInfo6.Location = New System.Drawing.Point(370, 276)
        Me.lblInfo6.Name = "lblInfo6"
        Me.lblInfo6.Size = New System.Drawing.Size(117, 20)
        Me.lblInfo6.TabIndex = 147
        Me.lblInfo6.Text = "转活期税后利息"
        Me.lblInfo6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInfo6
        '
        Me.txtInfo6.Location = New System.Drawing.Point(488, 276)
        Me.txtInfo6.Name = "txtInfo6"
        Me.txtInfo6.ReadOnly = True
        Me.txtInfo6.Size = New System.Drawing.Size(100, 21)
        Me.txtInfo6.TabIndex = 26
        '
        'btnOK
        '
        Me.btnOK.Image = My.Resources.AppIcon_67
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(341, 417)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(78, 24)
        Me.btnOK.TabIndex = 30
        Me.btnOK.Text = "确定"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Image = My.Resources.AppIcon_87
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.Location = New System.Drawing.Point(449, 417)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 24)
        Me.btnExit.TabIndex = 31
        Me.btnExit.Text = "退出"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'txtHidden
        '
        Me.txtHidden.Location = New System.Drawing.Point(6, 401)
        Me.txtHidden.Name = "txtHidden"
        Me.txtHidden.Size = New System.Drawing.Size(82, 21)
        Me.txtHidden.TabIndex = 154
        Me.txtHidden.Visible = False
        '
        'tlpTop
        '
        Me.tlpTop.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.tlpTop.ColumnCount = 1
        Me.tlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.tlpTop.Location = New System.Drawing.Point(0, 0)
        Me.tlpTop.Name = "tlpTop"
        Me.tlpTop.RowCount = 1
        Me.tlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpTop.Size = New System.Drawing.Size(200, 100)
        Me.tlpTop.TabIndex = 0
        '
        'tlpDivider1
        '
        Me.tlpDivider1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.tlpDivider1.ColumnCount = 1
        Me.tlpDivider1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpDivider1.Location = New System.Drawing.Point(358, 193)
        Me.tlpDivider1.Name = "tlpDivider1"
        Me.tlpDivider1.RowCount = 1
        Me.tlpDivider1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpDivider1.Size = New System.Drawing.Size(235, 2)
        Me.tlpDivider1.TabIndex = 155
        '
        'tlpPanel1
        '
        Me.tlpPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.tlpPanel1.ColumnCount = 1
        Me.tlpPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpPanel1.Location = New System.Drawing.Point(0, 0)
        Me.tlpPanel1.Name = "tlpPanel1"
        Me.tlpPanel1.RowCount = 1
        Me.tlpPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpPanel1.Size = New System.Drawing.Size(200, 100)
        Me.tlpPanel1.TabIndex = 0
        '
        'tlpPanel2
        '
        Me.tlpPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.tlpPanel2.ColumnCount = 1
        Me.tlpPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpPanel2.Location = New System.Drawing.Point(0, 0)
        Me.tlpPanel2.Name = "tlpPanel2"
        Me.tlpPanel2.RowCount = 1
        Me.tlpPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpPanel2.Size = New System.Drawing.Size(200, 100)
        Me.tlpPanel2.TabIndex = 0
        '
        'tlpDivider2
        '
        Me.tlpDivider2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.tlpDivider2.ColumnCount = 1
        Me.tlpDivider2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpDivider2.Location = New System.Drawing.Point(358, 358)
        Me.tlpDivider2.Name = "tlpDivider2"
        Me.tlpDivider2.RowCount = 1
        Me.tlpDivider2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpDivider2.Size = New System.Drawing.Size(235, 2)
        Me.tlpDivider2.TabIndex = 156
        '
        'lblOrderPosition
        '
        Me.lblOrderPosition.Location = New System.Drawing.Point(374, 204)
        Me.lblOrderPosition.Name = "lblOrderPosition"
        Me.lblOrderPosition.Size = New System.Drawing.Size(113, 20)
        Me.lblOrderPosition.TabIndex = 158
        Me.lblOrderPosition.Text = "转活期本息"
        Me.lblOrderPosition.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOrderPosition
        '
        Me.txtOrderPosition.Location = New System.Drawing.Point(488, 204)
        Me.txtOrderPosition.Name = "txtOrderPosition"
        Me.txtOrderPosition.ReadOnly = True
        Me.txtOrderPosition.Size = New System.Drawing.Size(100, 21)
        Me.txtOrderPosition.TabIndex = 23
        '
        'lblSampleStatus
        '
        Me.lblSampleStatus.Location = New System.Drawing.Point(374, 228)
        Me.lblSampleStatus.Name = "lblSampleStatus"
        Me.lblSampleStatus.Size = New System.Drawing.Size(113, 20)
        Me.lblSampleStatus.TabIndex = 160
        Me.lblSampleStatus.Text = "转活期利息"
        Me.lblSampleStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSampleStatus
        '
        Me.txtSampleStatus.Location = New System.Drawing.Point(488, 228)
        Me.txtSampleStatus.Name = "txtSampleStatus"
        Me.txtSampleStatus.ReadOnly = True
        Me.txtSampleStatus.Size = New System.Drawing.Size(100, 21)
        Me.txtSampleStatus.TabIndex = 24
        '
        'lblPrintCount
        '
        Me.lblPrintCount.Location = New System.Drawing.Point(12, 66)
        Me.lblPrintCount.Name = "lblPrintCount"
        Me.lblPrintCount.Size = New System.Drawing.Size(78, 20)
        Me.lblPrintCount.TabIndex = 162
        Me.lblPrintCount.Text = "银行卡号"
        Me.lblPrintCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPrintCount
        '
        Me.txtPrintCount.Location = New System.Drawing.Point(91, 66)
        Me.txtPrintCount.Name = "txtPrintCount"
        Me.txtPrintCount.ReadOnly = True
        Me.txtPrintCount.Size = New System.Drawing.Size(269, 21)
        Me.txtPrintCount.TabIndex = 161
        '
        'lblInfo3
        '
        Me.lblInfo3.Location = New System.Drawing.Point(32, 206)
        Me.lblInfo3.Name = "lblInfo3"
        Me.lblInfo3.Size = New System.Drawing.Size(58, 20)
        Me.lblInfo3.TabIndex = 164
        Me.lblInfo3.Text = "币种"
        Me.lblInfo3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInfo3
        '
        Me.txtInfo3.Location = New System.Drawing.Point(91, 206)
        Me.txtInfo3.Name = "txtInfo3"
        Me.txtInfo3.ReadOnly = True
        Me.txtInfo3.Size = New System.Drawing.Size(100, 21)
        Me.txtInfo3.TabIndex = 163
        '
        'lblInfo4
        '
        Me.lblInfo4.Location = New System.Drawing.Point(32, 230)
        Me.lblInfo4.Name = "lblInfo4"
        Me.lblInfo4.Size = New System.Drawing.Size(58, 20)
        Me.lblInfo4.TabIndex = 166
        Me.lblInfo4.Text = "存款类型"
        Me.lblInfo4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInfo4
        '
        Me.txtInfo4.Location = New System.Drawing.Point(91, 230)
        Me.txtInfo4.Name = "txtInfo4"
        Me.txtInfo4.ReadOnly = True
        Me.txtInfo4.Size = New System.Drawing.Size(100, 21)
        Me.txtInfo4.TabIndex = 165
        '
        'lblResultTime
        '
        Me.lblResultTime.Location = New System.Drawing.Point(32, 254)
        Me.lblResultTime.Name = "lblResultTime"
        Me.lblResultTime.Size = New System.Drawing.Size(58, 20)
        Me.lblResultTime.TabIndex = 168
        Me.lblResultTime.Text = "存期"
        Me.lblResultTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtResultTime
        '
        Me.txtResultTime.Location = New System.Drawing.Point(91, 254)
        Me.txtResultTime.Name = "txtResultTime"
        Me.txtResultTime.ReadOnly = True
        Me.txtResultTime.Size = New System.Drawing.Size(100, 21)
        Me.txtResultTime.TabIndex = 167
        '
        'lnkLink
        '
        Me.lnkLink.AutoSize = True
        Me.lnkLink.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkLink.LinkVisited = True
        Me.lnkLink.Location = New System.Drawing.Point(549, 400)
        Me.lnkLink.Name = "lnkLink"
        Me.lnkLink.Size = New System.Drawing.Size(53, 12)
        Me.lnkLink.TabIndex = 169
        Me.lnkLink.TabStop = True
        Me.lnkLink.Text = "余额"
        '
        'lblPriorityReport
        '
        Me.lblPriorityReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblPriorityReport.ForeColor = System.Drawing.Color.Red
        Me.lblPriorityReport.Location = New System.Drawing.Point(341, 326)
        Me.lblPriorityReport.Name = "lblPriorityReport"
        Me.lblPriorityReport.Size = New System.Drawing.Size(146, 20)
        Me.lblPriorityReport.TabIndex = 171
        Me.lblPriorityReport.Text = "损失的利息"
        Me.lblPriorityReport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPriorityReport
        '
        Me.txtPriorityReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtPriorityReport.ForeColor = System.Drawing.Color.Red
        Me.txtPriorityReport.Location = New System.Drawing.Point(488, 326)
        Me.txtPriorityReport.Name = "txtPriorityReport"
        Me.txtPriorityReport.ReadOnly = True
        Me.txtPriorityReport.Size = New System.Drawing.Size(100, 21)
        Me.txtPriorityReport.TabIndex = 28
        '
        'Frm_Bank_Transfer_Live
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(643, 450)
        Me.Controls.Add(Me.lblPriorityReport)
        Me.Controls.Add(Me.txtPriorityReport)
        Me.Controls.Add(Me.lnkLink)
        Me.Controls.Add(Me.lblResultTime)
        Me.Controls.Add(Me.txtResultTime)
        Me.Controls.Add(Me.lblInfo4)
        Me.Controls.Add(Me.txtInfo4)
        Me.Controls.Add(Me.lblInfo3)
        Me.Controls.Add(Me.txtInfo3)
        Me.Controls.Add(Me.lblPrintCount)
        Me.Controls.Add(Me.txtPrintCount)
        Me.Controls.Add(Me.lblSampleStatus)
        Me.Controls.Add(Me.txtSampleStatus)
        Me.Controls.Add(Me.lblOrderPosition)
        Me.Controls.Add(Me.txtOrderPosition)
        Me.Controls.Add(Me.tlpDivider2)
        Me.Controls.Add(Me.tlpDivider1)
        Me.Controls.Add(Me.txtHidden)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblBirthday)
        Me.Controls.Add(Me.txtBirthday)
        Me.Controls.Add(Me.lblWard)
        Me.Controls.Add(Me.txtWard)
        Me.Controls.Add(Me.lblInfo6)
        Me.Controls.Add(Me.txtInfo6)
        Me.Controls.Add(Me.cboReportCheck)
        Me.Controls.Add(Me.lblReportCheck)
        Me.Controls.Add(Me.lblPinyinCode)
        Me.Controls.Add(Me.txtPinyinCode)
        Me.Controls.Add(Me.lblRemarks)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.lblDiagnosis)
        Me.Controls.Add(Me.txtDiagnosis)
        Me.Controls.Add(Me.lblSerialNo)
        Me.Controls.Add(Me.txtSerialNo)
        Me.Controls.Add(Me.lblReportTime)
        Me.Controls.Add(Me.txtReportTime)
        Me.Controls.Add(Me.lblSampleSource)
        Me.Controls.Add(Me.txtSampleSource)
        Me.Controls.Add(Me.lblInfo5)
        Me.Controls.Add(Me.txtInfo5)
        Me.Controls.Add(Me.lblDoctor)
        Me.Controls.Add(Me.txtDoctor)
        Me.Controls.Add(Me.lblMobile)
        Me.Controls.Add(Me.txtMobile)
        Me.Controls.Add(Me.lblSample)
        Me.Controls.Add(Me.txtSample)
        Me.Controls.Add(Me.lblRequestTime)
        Me.Controls.Add(Me.txtRequestTime)
        Me.Controls.Add(Me.lblExternalNo)
        Me.Controls.Add(Me.txtExternalNo)
        Me.Controls.Add(Me.lblTestPurpose)
        Me.Controls.Add(Me.txtTestPurpose)
        Me.Controls.Add(Me.lblInfo2)
        Me.Controls.Add(Me.txtInfo2)
        Me.Controls.Add(Me.lblInfo1)
        Me.Controls.Add(Me.txtInfo1)
        Me.Controls.Add(Me.lblHbsag)
        Me.Controls.Add(Me.txtHbsag)
        Me.Controls.Add(Me.lblInpatientNo)
        Me.Controls.Add(Me.dtpInpatientNo)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Bank_Transfer_Live"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "活期转存"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    ' The layout's names of the controls declared in Frm_Bank_Transfer_Live.vb.
    Private Property dtpInpatientNo As System.Windows.Forms.DateTimePicker
        Get
            Return dtpValidDate
        End Get
        Set(ByVal value As System.Windows.Forms.DateTimePicker)
            dtpValidDate = value
        End Set
    End Property
    Private Property txtName As System.Windows.Forms.TextBox
        Get
            Return txtAccountNo
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtAccountNo = value
        End Set
    End Property
    Private Property txtPrintCount As System.Windows.Forms.TextBox
        Get
            Return txtCardNo
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCardNo = value
        End Set
    End Property
    Private Property txtInfo1 As System.Windows.Forms.TextBox
        Get
            Return txtCardType
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCardType = value
        End Set
    End Property
    Private Property txtInfo2 As System.Windows.Forms.TextBox
        Get
            Return txtPerson
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtPerson = value
        End Set
    End Property
    Private Property txtTestPurpose As System.Windows.Forms.TextBox
        Get
            Return txtBankName
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtBankName = value
        End Set
    End Property
    Private Property txtExternalNo As System.Windows.Forms.TextBox
        Get
            Return txtBankAddress
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtBankAddress = value
        End Set
    End Property
    Private Property txtInfo3 As System.Windows.Forms.TextBox
        Get
            Return txtCoinType
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCoinType = value
        End Set
    End Property
    Private Property txtInfo4 As System.Windows.Forms.TextBox
        Get
            Return txtSaveType
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtSaveType = value
        End Set
    End Property
    Private Property txtResultTime As System.Windows.Forms.TextBox
        Get
            Return txtSavePeriod
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtSavePeriod = value
        End Set
    End Property
    Private Property txtHbsag As System.Windows.Forms.TextBox
        Get
            Return txtEndDate
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtEndDate = value
        End Set
    End Property
    Private Property txtMobile As System.Windows.Forms.TextBox
        Get
            Return txtCountDown
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCountDown = value
        End Set
    End Property
    Private Property txtSample As System.Windows.Forms.TextBox
        Get
            Return txtPrincipalAmt
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtPrincipalAmt = value
        End Set
    End Property
    Private Property txtRequestTime As System.Windows.Forms.TextBox
        Get
            Return txtYearRate
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtYearRate = value
        End Set
    End Property
    Private Property txtDoctor As System.Windows.Forms.TextBox
        Get
            Return txtTaxRate
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtTaxRate = value
        End Set
    End Property
    Private Property txtInfo5 As System.Windows.Forms.TextBox
        Get
            Return txtCurrentFV
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCurrentFV = value
        End Set
    End Property
    Private Property txtSampleSource As System.Windows.Forms.TextBox
        Get
            Return txtCurrentInterest
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCurrentInterest = value
        End Set
    End Property
    Private Property txtReportTime As System.Windows.Forms.TextBox
        Get
            Return txtInterestTax
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtInterestTax = value
        End Set
    End Property
    Private Property txtRemarks As System.Windows.Forms.TextBox
        Get
            Return txtCurrRealInterest
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCurrRealInterest = value
        End Set
    End Property
    Private Property txtPinyinCode As System.Windows.Forms.TextBox
        Get
            Return txtCurrRealFV
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCurrRealFV = value
        End Set
    End Property
    Private Property txtSerialNo As System.Windows.Forms.TextBox
        Get
            Return txtCurrProfitRateInFV
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCurrProfitRateInFV = value
        End Set
    End Property
    Private Property txtDiagnosis As System.Windows.Forms.TextBox
        Get
            Return txtCurrProfitRateInPrincipal
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCurrProfitRateInPrincipal = value
        End Set
    End Property
    Private Property txtOrderPosition As System.Windows.Forms.TextBox
        Get
            Return txtCurrentFVLive
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCurrentFVLive = value
        End Set
    End Property
    Private Property txtSampleStatus As System.Windows.Forms.TextBox
        Get
            Return txtCurrentInterestLive
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCurrentInterestLive = value
        End Set
    End Property
    Private Property txtBirthday As System.Windows.Forms.TextBox
        Get
            Return txtInterestTaxLive
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtInterestTaxLive = value
        End Set
    End Property
    Private Property txtInfo6 As System.Windows.Forms.TextBox
        Get
            Return txtCurrRealInterestLive
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCurrRealInterestLive = value
        End Set
    End Property
    Private Property txtWard As System.Windows.Forms.TextBox
        Get
            Return txtCurrRealFVLive
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCurrRealFVLive = value
        End Set
    End Property
    Private Property txtPriorityReport As System.Windows.Forms.TextBox
        Get
            Return txtLossOfInterest
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtLossOfInterest = value
        End Set
    End Property
    Private Property txtHidden As System.Windows.Forms.TextBox
        Get
            Return txtPmtAmt
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtPmtAmt = value
        End Set
    End Property
    Private Property cboReportCheck As System.Windows.Forms.ComboBox
        Get
            Return txtCardNoLive
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtCardNoLive = value
        End Set
    End Property
    Private Property btnOK As System.Windows.Forms.Button
        Get
            Return CmdConfirm
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdConfirm = value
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
    Private Property lnkLink As System.Windows.Forms.LinkLabel
        Get
            Return LinkLabel_Amt
        End Get
        Set(ByVal value As System.Windows.Forms.LinkLabel)
            LinkLabel_Amt = value
        End Set
    End Property
    Private Property tlpTop As System.Windows.Forms.TableLayoutPanel
        Get
            Return TableLine1
        End Get
        Set(ByVal value As System.Windows.Forms.TableLayoutPanel)
            TableLine1 = value
        End Set
    End Property
    Private Property tlpDivider1 As System.Windows.Forms.TableLayoutPanel
        Get
            Return TableLayoutPanel1
        End Get
        Set(ByVal value As System.Windows.Forms.TableLayoutPanel)
            TableLayoutPanel1 = value
        End Set
    End Property
    Private Property tlpDivider2 As System.Windows.Forms.TableLayoutPanel
        Get
            Return TableLayoutPanel2
        End Get
        Set(ByVal value As System.Windows.Forms.TableLayoutPanel)
            TableLayoutPanel2 = value
        End Set
    End Property
    Private Property tlpPanel1 As System.Windows.Forms.TableLayoutPanel
        Get
            Return TableLayoutPanel3
        End Get
        Set(ByVal value As System.Windows.Forms.TableLayoutPanel)
            TableLayoutPanel3 = value
        End Set
    End Property
    Private Property tlpPanel2 As System.Windows.Forms.TableLayoutPanel
        Get
            Return TableLayoutPanel4
        End Get
        Set(ByVal value As System.Windows.Forms.TableLayoutPanel)
            TableLayoutPanel4 = value
        End Set
    End Property
    Private Property lblInpatientNo As System.Windows.Forms.Label
        Get
            Return Label5
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label5 = value
        End Set
    End Property
    Private Property lblName As System.Windows.Forms.Label
        Get
            Return Label233
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label233 = value
        End Set
    End Property
    Private Property lblPrintCount As System.Windows.Forms.Label
        Get
            Return Label3
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label3 = value
        End Set
    End Property
    Private Property lblInfo1 As System.Windows.Forms.Label
        Get
            Return Label16
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label16 = value
        End Set
    End Property
    Private Property lblInfo2 As System.Windows.Forms.Label
        Get
            Return Label15
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label15 = value
        End Set
    End Property
    Private Property lblTestPurpose As System.Windows.Forms.Label
        Get
            Return Label8
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label8 = value
        End Set
    End Property
    Private Property lblExternalNo As System.Windows.Forms.Label
        Get
            Return Label2
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label2 = value
        End Set
    End Property
    Private Property lblInfo3 As System.Windows.Forms.Label
        Get
            Return Label11
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label11 = value
        End Set
    End Property
    Private Property lblInfo4 As System.Windows.Forms.Label
        Get
            Return Label13
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label13 = value
        End Set
    End Property
    Private Property lblResultTime As System.Windows.Forms.Label
        Get
            Return Label34
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label34 = value
        End Set
    End Property
    Private Property lblHbsag As System.Windows.Forms.Label
        Get
            Return Label18
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label18 = value
        End Set
    End Property
    Private Property lblMobile As System.Windows.Forms.Label
        Get
            Return Label17
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label17 = value
        End Set
    End Property
    Private Property lblSample As System.Windows.Forms.Label
        Get
            Return Label4
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label4 = value
        End Set
    End Property
    Private Property lblRequestTime As System.Windows.Forms.Label
        Get
            Return Label1
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label1 = value
        End Set
    End Property

    Friend WithEvents lblDoctor As System.Windows.Forms.Label
    Friend WithEvents lblInfo5 As System.Windows.Forms.Label
    Friend WithEvents lblSampleSource As System.Windows.Forms.Label
    Friend WithEvents lblReportTime As System.Windows.Forms.Label
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents lblPinyinCode As System.Windows.Forms.Label
    Friend WithEvents lblSerialNo As System.Windows.Forms.Label
    Friend WithEvents lblDiagnosis As System.Windows.Forms.Label
    Friend WithEvents lblOrderPosition As System.Windows.Forms.Label
    Friend WithEvents lblSampleStatus As System.Windows.Forms.Label
    Friend WithEvents lblBirthday As System.Windows.Forms.Label
    Friend WithEvents lblInfo6 As System.Windows.Forms.Label
    Friend WithEvents lblWard As System.Windows.Forms.Label
    Friend WithEvents lblPriorityReport As System.Windows.Forms.Label
    Friend WithEvents lblReportCheck As System.Windows.Forms.Label
End Class
