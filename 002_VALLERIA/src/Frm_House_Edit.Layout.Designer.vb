Partial Class Frm_House_Edit
    Inherits System.Windows.Forms.Form

    '''<summary>
    '''设计器支持所必需的方法 - 不要使用代码编辑器修改
    '''此方法的内容。
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_House_Edit))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.btn_NBRAdd = New System.Windows.Forms.Button()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txt_BQHKDZ = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txt_BQKZ = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txt_tEL_1 = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txt_HH = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txt_ZPLY = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txt_POSTALTEXT = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txt_PersonNo = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txt_CZNL = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txt_RemarkOut = New System.Windows.Forms.TextBox()
        Me.chk_GongSheng = New System.Windows.Forms.CheckBox()
        Me.chk_Born = New System.Windows.Forms.CheckBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.x_GongSheng = New System.Windows.Forms.DateTimePicker()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.txt_tel_home = New System.Windows.Forms.TextBox()
        Me.cbb_ETHNIC = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.x_born = New System.Windows.Forms.DateTimePicker()
        Me.cbb_Sex = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chk_IsAddcency = New System.Windows.Forms.CheckBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txt_BQZHZG = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txt_ZPHM = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txt_SecondName = New System.Windows.Forms.TextBox()
        Me.TabPage18 = New System.Windows.Forms.TabPage()
        Me.btn_delete = New System.Windows.Forms.Button()
        Me.chk_IsCell = New System.Windows.Forms.CheckBox()
        Me.btn_PIC = New System.Windows.Forms.Button()
        Me.txt_PicPath = New System.Windows.Forms.TextBox()
        Me.pic_Pic4 = New System.Windows.Forms.PictureBox()
        Me.TabPage17 = New System.Windows.Forms.TabPage()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txt_AreaCode = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txt_SecondNO = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txt_FirstName = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txt_FirstNo = New System.Windows.Forms.TextBox()
        Me.btn_BPZC = New System.Windows.Forms.Button()
        Me.btn_Update = New System.Windows.Forms.Button()
        Me.btn_Shence = New System.Windows.Forms.Button()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.LabelRemark = New System.Windows.Forms.Label()
        Me.txtRemark = New System.Windows.Forms.TextBox()
        Me.cbVoucherContinueAdd = New System.Windows.Forms.CheckBox()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.picVoucher = New System.Windows.Forms.PictureBox()
        Me.TabPageHouse = New System.Windows.Forms.TabPage()
        Me.lbl_txtHouseNo = New System.Windows.Forms.Label()
        Me.txtHouseNo = New System.Windows.Forms.TextBox()
        Me.lbl_cboHouseType = New System.Windows.Forms.Label()
        Me.cboHouseType = New System.Windows.Forms.ComboBox()
        Me.lbl_cboHouseUse = New System.Windows.Forms.Label()
        Me.cboHouseUse = New System.Windows.Forms.ComboBox()
        Me.lbl_cboMemberId = New System.Windows.Forms.Label()
        Me.cboMemberId = New System.Windows.Forms.ComboBox()
        Me.lbl_txtAddress = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.lbl_txtStructure = New System.Windows.Forms.Label()
        Me.txtStructure = New System.Windows.Forms.TextBox()
        Me.lbl_txtOrientation = New System.Windows.Forms.Label()
        Me.txtOrientation = New System.Windows.Forms.TextBox()
        Me.lbl_txtFloor = New System.Windows.Forms.Label()
        Me.txtFloor = New System.Windows.Forms.TextBox()
        Me.lbl_txtFloorCount = New System.Windows.Forms.Label()
        Me.txtFloorCount = New System.Windows.Forms.TextBox()
        Me.lbl_txtPropertyRightNo = New System.Windows.Forms.Label()
        Me.txtPropertyRightNo = New System.Windows.Forms.TextBox()
        Me.lbl_txtLandNo = New System.Windows.Forms.Label()
        Me.txtLandNo = New System.Windows.Forms.TextBox()
        Me.lbl_txtPrice = New System.Windows.Forms.Label()
        Me.txtPrice = New System.Windows.Forms.TextBox()
        Me.lbl_txtBuildingArea = New System.Windows.Forms.Label()
        Me.txtBuildingArea = New System.Windows.Forms.TextBox()
        Me.lbl_txtUsableArea = New System.Windows.Forms.Label()
        Me.txtUsableArea = New System.Windows.Forms.TextBox()
        Me.lbl_dtpRegisterDate = New System.Windows.Forms.Label()
        Me.dtpRegisterDate = New System.Windows.Forms.DateTimePicker()
        Me.chkAddFamilyMember = New System.Windows.Forms.CheckBox()
        Me.lbl_dtpCheckDate = New System.Windows.Forms.Label()
        Me.dtpCheckDate = New System.Windows.Forms.DateTimePicker()
        Me.chkHasCheckDate = New System.Windows.Forms.CheckBox()
        Me.chkIsValid = New System.Windows.Forms.CheckBox()
        Me.lbl_txtVoucherFile = New System.Windows.Forms.Label()
        Me.txtVoucherFile = New System.Windows.Forms.TextBox()
        Me.lbl_txtNumber1 = New System.Windows.Forms.Label()
        Me.txtNumber1 = New System.Windows.Forms.TextBox()
        Me.lbl_txtNumber2 = New System.Windows.Forms.Label()
        Me.txtNumber2 = New System.Windows.Forms.TextBox()
        Me.lbl_txtNumber3 = New System.Windows.Forms.Label()
        Me.txtNumber3 = New System.Windows.Forms.TextBox()
        Me.lbl_txtNumber4 = New System.Windows.Forms.Label()
        Me.txtNumber4 = New System.Windows.Forms.TextBox()
        Me.lbl_txtField1 = New System.Windows.Forms.Label()
        Me.txtField1 = New System.Windows.Forms.TextBox()
        Me.lbl_txtField2 = New System.Windows.Forms.Label()
        Me.txtField2 = New System.Windows.Forms.TextBox()
        Me.lbl_txtField3 = New System.Windows.Forms.Label()
        Me.txtField3 = New System.Windows.Forms.TextBox()
        Me.lbl_txtField4 = New System.Windows.Forms.Label()
        Me.txtField4 = New System.Windows.Forms.TextBox()
        Me.lbl_txtField5 = New System.Windows.Forms.Label()
        Me.txtField5 = New System.Windows.Forms.TextBox()
        Me.lbl_txtField6 = New System.Windows.Forms.Label()
        Me.txtField6 = New System.Windows.Forms.TextBox()
        Me.lbl_txtField7 = New System.Windows.Forms.Label()
        Me.txtField7 = New System.Windows.Forms.TextBox()
        Me.lbl_txtField8 = New System.Windows.Forms.Label()
        Me.txtField8 = New System.Windows.Forms.TextBox()
        Me.lbl_txtField9 = New System.Windows.Forms.Label()
        Me.txtField9 = New System.Windows.Forms.TextBox()
        Me.lbl_txtField10 = New System.Windows.Forms.Label()
        Me.txtField10 = New System.Windows.Forms.TextBox()
        Me.lbl_txtField11 = New System.Windows.Forms.Label()
        Me.txtField11 = New System.Windows.Forms.TextBox()
        Me.lbl_txtField12 = New System.Windows.Forms.Label()
        Me.txtField12 = New System.Windows.Forms.TextBox()
        Me.lbl_txtField13 = New System.Windows.Forms.Label()
        Me.txtField13 = New System.Windows.Forms.TextBox()
        Me.lbl_txtField14 = New System.Windows.Forms.Label()
        Me.txtField14 = New System.Windows.Forms.TextBox()
        Me.lbl_cmbOption = New System.Windows.Forms.Label()
        Me.cmbOption = New System.Windows.Forms.ComboBox()
        Me.lbl_cmbLookup = New System.Windows.Forms.Label()
        Me.cmbLookup = New System.Windows.Forms.ComboBox()
        Me.chkOption = New System.Windows.Forms.CheckBox()
        Me.lbl_dtpDate1 = New System.Windows.Forms.Label()
        Me.dtpDate1 = New System.Windows.Forms.DateTimePicker()
        Me.lbl_dtpDate2 = New System.Windows.Forms.Label()
        Me.dtpDate2 = New System.Windows.Forms.DateTimePicker()
        Me.lbl_txtUniqueCode = New System.Windows.Forms.Label()
        Me.txtUniqueCode = New System.Windows.Forms.TextBox()
        Me.lbl_txtRecipientName = New System.Windows.Forms.Label()
        Me.txtRecipientName = New System.Windows.Forms.TextBox()
        Me.lbl_txtRecipientFamily = New System.Windows.Forms.Label()
        Me.txtRecipientFamily = New System.Windows.Forms.TextBox()
        Me.lbl_txtRecipientFather = New System.Windows.Forms.Label()
        Me.txtRecipientFather = New System.Windows.Forms.TextBox()
        Me.lbl_txtMemberName = New System.Windows.Forms.Label()
        Me.txtMemberName = New System.Windows.Forms.TextBox()
        Me.lbl_txtNationalCode = New System.Windows.Forms.Label()
        Me.txtNationalCode = New System.Windows.Forms.TextBox()
        Me.lbl_txtRecipientPlace = New System.Windows.Forms.Label()
        Me.txtRecipientPlace = New System.Windows.Forms.TextBox()
        Me.lbl_txtIdNumber = New System.Windows.Forms.Label()
        Me.txtIdNumber = New System.Windows.Forms.TextBox()
        Me.lbl_txtIssuePlace = New System.Windows.Forms.Label()
        Me.txtIssuePlace = New System.Windows.Forms.TextBox()
        Me.lbl_mtbRecipientTel = New System.Windows.Forms.Label()
        Me.mtbRecipientTel = New System.Windows.Forms.TextBox()
        Me.lbl_mtbRecipientCellNumber = New System.Windows.Forms.Label()
        Me.mtbRecipientCellNumber = New System.Windows.Forms.TextBox()
        Me.lbl_mtbRecipientPhone = New System.Windows.Forms.Label()
        Me.mtbRecipientPhone = New System.Windows.Forms.TextBox()
        Me.lbl_mtbConstructorCellNumber = New System.Windows.Forms.Label()
        Me.mtbConstructorCellNumber = New System.Windows.Forms.TextBox()
        Me.lbl_txtConstructorName = New System.Windows.Forms.Label()
        Me.txtConstructorName = New System.Windows.Forms.TextBox()
        Me.lbl_mtbConstructorTel = New System.Windows.Forms.Label()
        Me.mtbConstructorTel = New System.Windows.Forms.TextBox()
        Me.lbl_mtbVoucherNumber = New System.Windows.Forms.Label()
        Me.mtbVoucherNumber = New System.Windows.Forms.TextBox()
        Me.lbl_txtVoucherDescription = New System.Windows.Forms.Label()
        Me.txtVoucherDescription = New System.Windows.Forms.TextBox()
        Me.lbl_rtbHouseAddress = New System.Windows.Forms.Label()
        Me.rtbHouseAddress = New System.Windows.Forms.RichTextBox()
        Me.lbl_TextBox1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.lbl_txtSearch = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.lbl_DTPRecipientrBirthday = New System.Windows.Forms.Label()
        Me.DTPRecipientrBirthday = New System.Windows.Forms.DateTimePicker()
        Me.chbRecipientBirthday = New System.Windows.Forms.CheckBox()
        Me.lbl_DTPAttachmentDate = New System.Windows.Forms.Label()
        Me.DTPAttachmentDate = New System.Windows.Forms.DateTimePicker()
        Me.chbAttachmentDate = New System.Windows.Forms.CheckBox()
        Me.rdRecipient = New System.Windows.Forms.RadioButton()
        Me.chk_inputing_status = New System.Windows.Forms.CheckBox()
        Me.lbl_TB_HOUSE_ADDR = New System.Windows.Forms.Label()
        Me.TB_HOUSE_ADDR = New System.Windows.Forms.TextBox()
        Me.lbl_BX_HOUSE_ADDR_BASE = New System.Windows.Forms.Label()
        Me.BX_HOUSE_ADDR_BASE = New System.Windows.Forms.TextBox()
        Me.lbl_BX_HOUSE_ADDR_GOLD = New System.Windows.Forms.Label()
        Me.BX_HOUSE_ADDR_GOLD = New System.Windows.Forms.TextBox()
        Me.lbl_BX_HOUSE_ADDR_BUILD_NO = New System.Windows.Forms.Label()
        Me.BX_HOUSE_ADDR_BUILD_NO = New System.Windows.Forms.TextBox()
        Me.lbl_BX_HOUSE_ADDR_FAMILY_NO = New System.Windows.Forms.Label()
        Me.BX_HOUSE_ADDR_FAMILY_NO = New System.Windows.Forms.TextBox()
        Me.lbl_TB_VOUCHER_NAME = New System.Windows.Forms.Label()
        Me.TB_VOUCHER_NAME = New System.Windows.Forms.TextBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btn_select_person = New System.Windows.Forms.Button()
        Me.btn_select_pic = New System.Windows.Forms.Button()
        Me.btn_select_vice = New System.Windows.Forms.Button()
        Me.btn_view_vice = New System.Windows.Forms.Button()
        Me.lbl_HideBtn = New System.Windows.Forms.Label()
        Me.HideBtn = New System.Windows.Forms.TextBox()
        Me.lbl_CancelBtn = New System.Windows.Forms.Label()
        Me.CancelBtn = New System.Windows.Forms.TextBox()
        Me.PB_HOUSE_PIC = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage16.SuspendLayout()
        Me.TabPage18.SuspendLayout()
        CType(Me.pic_Pic4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage17.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage16)
        Me.TabControl1.Controls.Add(Me.TabPage18)
        Me.TabControl1.Controls.Add(Me.TabPage17)
        '
        'TabPageHouse
        '
        Me.TabPageHouse.Controls.Add(Me.lbl_txtHouseNo)
        Me.TabPageHouse.Controls.Add(Me.txtHouseNo)
        Me.TabPageHouse.Controls.Add(Me.lbl_cboHouseType)
        Me.TabPageHouse.Controls.Add(Me.cboHouseType)
        Me.TabPageHouse.Controls.Add(Me.lbl_cboHouseUse)
        Me.TabPageHouse.Controls.Add(Me.cboHouseUse)
        Me.TabPageHouse.Controls.Add(Me.lbl_cboMemberId)
        Me.TabPageHouse.Controls.Add(Me.cboMemberId)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtAddress)
        Me.TabPageHouse.Controls.Add(Me.txtAddress)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtStructure)
        Me.TabPageHouse.Controls.Add(Me.txtStructure)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtOrientation)
        Me.TabPageHouse.Controls.Add(Me.txtOrientation)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtFloor)
        Me.TabPageHouse.Controls.Add(Me.txtFloor)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtFloorCount)
        Me.TabPageHouse.Controls.Add(Me.txtFloorCount)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtPropertyRightNo)
        Me.TabPageHouse.Controls.Add(Me.txtPropertyRightNo)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtLandNo)
        Me.TabPageHouse.Controls.Add(Me.txtLandNo)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtPrice)
        Me.TabPageHouse.Controls.Add(Me.txtPrice)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtBuildingArea)
        Me.TabPageHouse.Controls.Add(Me.txtBuildingArea)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtUsableArea)
        Me.TabPageHouse.Controls.Add(Me.txtUsableArea)
        Me.TabPageHouse.Controls.Add(Me.lbl_dtpRegisterDate)
        Me.TabPageHouse.Controls.Add(Me.dtpRegisterDate)
        Me.TabPageHouse.Controls.Add(Me.chkAddFamilyMember)
        Me.TabPageHouse.Controls.Add(Me.lbl_dtpCheckDate)
        Me.TabPageHouse.Controls.Add(Me.dtpCheckDate)
        Me.TabPageHouse.Controls.Add(Me.chkHasCheckDate)
        Me.TabPageHouse.Controls.Add(Me.chkIsValid)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtVoucherFile)
        Me.TabPageHouse.Controls.Add(Me.txtVoucherFile)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtNumber1)
        Me.TabPageHouse.Controls.Add(Me.txtNumber1)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtNumber2)
        Me.TabPageHouse.Controls.Add(Me.txtNumber2)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtNumber3)
        Me.TabPageHouse.Controls.Add(Me.txtNumber3)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtNumber4)
        Me.TabPageHouse.Controls.Add(Me.txtNumber4)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtField1)
        Me.TabPageHouse.Controls.Add(Me.txtField1)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtField2)
        Me.TabPageHouse.Controls.Add(Me.txtField2)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtField3)
        Me.TabPageHouse.Controls.Add(Me.txtField3)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtField4)
        Me.TabPageHouse.Controls.Add(Me.txtField4)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtField5)
        Me.TabPageHouse.Controls.Add(Me.txtField5)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtField6)
        Me.TabPageHouse.Controls.Add(Me.txtField6)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtField7)
        Me.TabPageHouse.Controls.Add(Me.txtField7)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtField8)
        Me.TabPageHouse.Controls.Add(Me.txtField8)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtField9)
        Me.TabPageHouse.Controls.Add(Me.txtField9)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtField10)
        Me.TabPageHouse.Controls.Add(Me.txtField10)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtField11)
        Me.TabPageHouse.Controls.Add(Me.txtField11)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtField12)
        Me.TabPageHouse.Controls.Add(Me.txtField12)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtField13)
        Me.TabPageHouse.Controls.Add(Me.txtField13)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtField14)
        Me.TabPageHouse.Controls.Add(Me.txtField14)
        Me.TabPageHouse.Controls.Add(Me.lbl_cmbOption)
        Me.TabPageHouse.Controls.Add(Me.cmbOption)
        Me.TabPageHouse.Controls.Add(Me.lbl_cmbLookup)
        Me.TabPageHouse.Controls.Add(Me.cmbLookup)
        Me.TabPageHouse.Controls.Add(Me.chkOption)
        Me.TabPageHouse.Controls.Add(Me.lbl_dtpDate1)
        Me.TabPageHouse.Controls.Add(Me.dtpDate1)
        Me.TabPageHouse.Controls.Add(Me.lbl_dtpDate2)
        Me.TabPageHouse.Controls.Add(Me.dtpDate2)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtUniqueCode)
        Me.TabPageHouse.Controls.Add(Me.txtUniqueCode)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtRecipientName)
        Me.TabPageHouse.Controls.Add(Me.txtRecipientName)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtRecipientFamily)
        Me.TabPageHouse.Controls.Add(Me.txtRecipientFamily)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtRecipientFather)
        Me.TabPageHouse.Controls.Add(Me.txtRecipientFather)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtMemberName)
        Me.TabPageHouse.Controls.Add(Me.txtMemberName)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtNationalCode)
        Me.TabPageHouse.Controls.Add(Me.txtNationalCode)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtRecipientPlace)
        Me.TabPageHouse.Controls.Add(Me.txtRecipientPlace)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtIdNumber)
        Me.TabPageHouse.Controls.Add(Me.txtIdNumber)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtIssuePlace)
        Me.TabPageHouse.Controls.Add(Me.txtIssuePlace)
        Me.TabPageHouse.Controls.Add(Me.lbl_mtbRecipientTel)
        Me.TabPageHouse.Controls.Add(Me.mtbRecipientTel)
        Me.TabPageHouse.Controls.Add(Me.lbl_mtbRecipientCellNumber)
        Me.TabPageHouse.Controls.Add(Me.mtbRecipientCellNumber)
        Me.TabPageHouse.Controls.Add(Me.lbl_mtbRecipientPhone)
        Me.TabPageHouse.Controls.Add(Me.mtbRecipientPhone)
        Me.TabPageHouse.Controls.Add(Me.lbl_mtbConstructorCellNumber)
        Me.TabPageHouse.Controls.Add(Me.mtbConstructorCellNumber)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtConstructorName)
        Me.TabPageHouse.Controls.Add(Me.txtConstructorName)
        Me.TabPageHouse.Controls.Add(Me.lbl_mtbConstructorTel)
        Me.TabPageHouse.Controls.Add(Me.mtbConstructorTel)
        Me.TabPageHouse.Controls.Add(Me.lbl_mtbVoucherNumber)
        Me.TabPageHouse.Controls.Add(Me.mtbVoucherNumber)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtVoucherDescription)
        Me.TabPageHouse.Controls.Add(Me.txtVoucherDescription)
        Me.TabPageHouse.Controls.Add(Me.lbl_rtbHouseAddress)
        Me.TabPageHouse.Controls.Add(Me.rtbHouseAddress)
        Me.TabPageHouse.Controls.Add(Me.lbl_TextBox1)
        Me.TabPageHouse.Controls.Add(Me.TextBox1)
        Me.TabPageHouse.Controls.Add(Me.lbl_txtSearch)
        Me.TabPageHouse.Controls.Add(Me.txtSearch)
        Me.TabPageHouse.Controls.Add(Me.lbl_DTPRecipientrBirthday)
        Me.TabPageHouse.Controls.Add(Me.DTPRecipientrBirthday)
        Me.TabPageHouse.Controls.Add(Me.chbRecipientBirthday)
        Me.TabPageHouse.Controls.Add(Me.lbl_DTPAttachmentDate)
        Me.TabPageHouse.Controls.Add(Me.DTPAttachmentDate)
        Me.TabPageHouse.Controls.Add(Me.chbAttachmentDate)
        Me.TabPageHouse.Controls.Add(Me.rdRecipient)
        Me.TabPageHouse.Controls.Add(Me.chk_inputing_status)
        Me.TabPageHouse.Controls.Add(Me.lbl_TB_HOUSE_ADDR)
        Me.TabPageHouse.Controls.Add(Me.TB_HOUSE_ADDR)
        Me.TabPageHouse.Controls.Add(Me.lbl_BX_HOUSE_ADDR_BASE)
        Me.TabPageHouse.Controls.Add(Me.BX_HOUSE_ADDR_BASE)
        Me.TabPageHouse.Controls.Add(Me.lbl_BX_HOUSE_ADDR_GOLD)
        Me.TabPageHouse.Controls.Add(Me.BX_HOUSE_ADDR_GOLD)
        Me.TabPageHouse.Controls.Add(Me.lbl_BX_HOUSE_ADDR_BUILD_NO)
        Me.TabPageHouse.Controls.Add(Me.BX_HOUSE_ADDR_BUILD_NO)
        Me.TabPageHouse.Controls.Add(Me.lbl_BX_HOUSE_ADDR_FAMILY_NO)
        Me.TabPageHouse.Controls.Add(Me.BX_HOUSE_ADDR_FAMILY_NO)
        Me.TabPageHouse.Controls.Add(Me.lbl_TB_VOUCHER_NAME)
        Me.TabPageHouse.Controls.Add(Me.TB_VOUCHER_NAME)
        Me.TabPageHouse.Controls.Add(Me.btnAdd)
        Me.TabPageHouse.Controls.Add(Me.btnNew)
        Me.TabPageHouse.Controls.Add(Me.btnUpdate)
        Me.TabPageHouse.Controls.Add(Me.btn_select_person)
        Me.TabPageHouse.Controls.Add(Me.btn_select_pic)
        Me.TabPageHouse.Controls.Add(Me.btn_select_vice)
        Me.TabPageHouse.Controls.Add(Me.btn_view_vice)
        Me.TabPageHouse.Controls.Add(Me.lbl_HideBtn)
        Me.TabPageHouse.Controls.Add(Me.HideBtn)
        Me.TabPageHouse.Controls.Add(Me.lbl_CancelBtn)
        Me.TabPageHouse.Controls.Add(Me.CancelBtn)
        Me.TabPageHouse.Controls.Add(Me.PB_HOUSE_PIC)
        Me.TabPageHouse.Controls.Add(Me.PictureBox1)
        Me.TabPageHouse.Location = New System.Drawing.Point(4, 22)
        Me.TabPageHouse.Name = "TabPageHouse"
        Me.TabPageHouse.Size = New System.Drawing.Size(0, 0)
        Me.TabPageHouse.TabIndex = 300
        Me.TabPageHouse.Text = "房屋"
        Me.TabPageHouse.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageHouse.UseVisualStyleBackColor = True
        Me.TabPageHouse.AutoScroll = True
        '
        'lbl_txtHouseNo
        '
        Me.lbl_txtHouseNo.Location = New System.Drawing.Point(6, 11)
        Me.lbl_txtHouseNo.Name = "lbl_txtHouseNo"
        Me.lbl_txtHouseNo.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtHouseNo.TabIndex = 301
        Me.lbl_txtHouseNo.Text = "房屋编号:"
        Me.lbl_txtHouseNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHouseNo
        '
        Me.txtHouseNo.Location = New System.Drawing.Point(92, 8)
        Me.txtHouseNo.Name = "txtHouseNo"
        Me.txtHouseNo.Size = New System.Drawing.Size(150, 21)
        Me.txtHouseNo.TabIndex = 302
        '
        'lbl_cboHouseType
        '
        Me.lbl_cboHouseType.Location = New System.Drawing.Point(266, 11)
        Me.lbl_cboHouseType.Name = "lbl_cboHouseType"
        Me.lbl_cboHouseType.Size = New System.Drawing.Size(84, 17)
        Me.lbl_cboHouseType.TabIndex = 303
        Me.lbl_cboHouseType.Text = "房屋类型:"
        Me.lbl_cboHouseType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboHouseType
        '
        Me.cboHouseType.Location = New System.Drawing.Point(352, 8)
        Me.cboHouseType.Name = "cboHouseType"
        Me.cboHouseType.Size = New System.Drawing.Size(150, 20)
        Me.cboHouseType.TabIndex = 304
        '
        'lbl_cboHouseUse
        '
        Me.lbl_cboHouseUse.Location = New System.Drawing.Point(6, 38)
        Me.lbl_cboHouseUse.Name = "lbl_cboHouseUse"
        Me.lbl_cboHouseUse.Size = New System.Drawing.Size(84, 17)
        Me.lbl_cboHouseUse.TabIndex = 305
        Me.lbl_cboHouseUse.Text = "房屋用途:"
        Me.lbl_cboHouseUse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboHouseUse
        '
        Me.cboHouseUse.Location = New System.Drawing.Point(92, 35)
        Me.cboHouseUse.Name = "cboHouseUse"
        Me.cboHouseUse.Size = New System.Drawing.Size(150, 20)
        Me.cboHouseUse.TabIndex = 306
        '
        'lbl_cboMemberId
        '
        Me.lbl_cboMemberId.Location = New System.Drawing.Point(266, 38)
        Me.lbl_cboMemberId.Name = "lbl_cboMemberId"
        Me.lbl_cboMemberId.Size = New System.Drawing.Size(84, 17)
        Me.lbl_cboMemberId.TabIndex = 307
        Me.lbl_cboMemberId.Text = "户主:"
        Me.lbl_cboMemberId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMemberId
        '
        Me.cboMemberId.Location = New System.Drawing.Point(352, 35)
        Me.cboMemberId.Name = "cboMemberId"
        Me.cboMemberId.Size = New System.Drawing.Size(150, 20)
        Me.cboMemberId.TabIndex = 308
        '
        'lbl_txtAddress
        '
        Me.lbl_txtAddress.Location = New System.Drawing.Point(6, 65)
        Me.lbl_txtAddress.Name = "lbl_txtAddress"
        Me.lbl_txtAddress.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtAddress.TabIndex = 309
        Me.lbl_txtAddress.Text = "地址:"
        Me.lbl_txtAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(92, 62)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(150, 21)
        Me.txtAddress.TabIndex = 310
        '
        'lbl_txtStructure
        '
        Me.lbl_txtStructure.Location = New System.Drawing.Point(266, 65)
        Me.lbl_txtStructure.Name = "lbl_txtStructure"
        Me.lbl_txtStructure.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtStructure.TabIndex = 311
        Me.lbl_txtStructure.Text = "结构:"
        Me.lbl_txtStructure.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtStructure
        '
        Me.txtStructure.Location = New System.Drawing.Point(352, 62)
        Me.txtStructure.Name = "txtStructure"
        Me.txtStructure.Size = New System.Drawing.Size(150, 21)
        Me.txtStructure.TabIndex = 312
        '
        'lbl_txtOrientation
        '
        Me.lbl_txtOrientation.Location = New System.Drawing.Point(6, 92)
        Me.lbl_txtOrientation.Name = "lbl_txtOrientation"
        Me.lbl_txtOrientation.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtOrientation.TabIndex = 313
        Me.lbl_txtOrientation.Text = "朝向:"
        Me.lbl_txtOrientation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOrientation
        '
        Me.txtOrientation.Location = New System.Drawing.Point(92, 89)
        Me.txtOrientation.Name = "txtOrientation"
        Me.txtOrientation.Size = New System.Drawing.Size(150, 21)
        Me.txtOrientation.TabIndex = 314
        '
        'lbl_txtFloor
        '
        Me.lbl_txtFloor.Location = New System.Drawing.Point(266, 92)
        Me.lbl_txtFloor.Name = "lbl_txtFloor"
        Me.lbl_txtFloor.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtFloor.TabIndex = 315
        Me.lbl_txtFloor.Text = "楼层:"
        Me.lbl_txtFloor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFloor
        '
        Me.txtFloor.Location = New System.Drawing.Point(352, 89)
        Me.txtFloor.Name = "txtFloor"
        Me.txtFloor.Size = New System.Drawing.Size(150, 21)
        Me.txtFloor.TabIndex = 316
        '
        'lbl_txtFloorCount
        '
        Me.lbl_txtFloorCount.Location = New System.Drawing.Point(6, 119)
        Me.lbl_txtFloorCount.Name = "lbl_txtFloorCount"
        Me.lbl_txtFloorCount.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtFloorCount.TabIndex = 317
        Me.lbl_txtFloorCount.Text = "总层数:"
        Me.lbl_txtFloorCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFloorCount
        '
        Me.txtFloorCount.Location = New System.Drawing.Point(92, 116)
        Me.txtFloorCount.Name = "txtFloorCount"
        Me.txtFloorCount.Size = New System.Drawing.Size(150, 21)
        Me.txtFloorCount.TabIndex = 318
        '
        'lbl_txtPropertyRightNo
        '
        Me.lbl_txtPropertyRightNo.Location = New System.Drawing.Point(266, 119)
        Me.lbl_txtPropertyRightNo.Name = "lbl_txtPropertyRightNo"
        Me.lbl_txtPropertyRightNo.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtPropertyRightNo.TabIndex = 319
        Me.lbl_txtPropertyRightNo.Text = "产权证号:"
        Me.lbl_txtPropertyRightNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPropertyRightNo
        '
        Me.txtPropertyRightNo.Location = New System.Drawing.Point(352, 116)
        Me.txtPropertyRightNo.Name = "txtPropertyRightNo"
        Me.txtPropertyRightNo.Size = New System.Drawing.Size(150, 21)
        Me.txtPropertyRightNo.TabIndex = 320
        '
        'lbl_txtLandNo
        '
        Me.lbl_txtLandNo.Location = New System.Drawing.Point(6, 146)
        Me.lbl_txtLandNo.Name = "lbl_txtLandNo"
        Me.lbl_txtLandNo.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtLandNo.TabIndex = 321
        Me.lbl_txtLandNo.Text = "土地证号:"
        Me.lbl_txtLandNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLandNo
        '
        Me.txtLandNo.Location = New System.Drawing.Point(92, 143)
        Me.txtLandNo.Name = "txtLandNo"
        Me.txtLandNo.Size = New System.Drawing.Size(150, 21)
        Me.txtLandNo.TabIndex = 322
        '
        'lbl_txtPrice
        '
        Me.lbl_txtPrice.Location = New System.Drawing.Point(266, 146)
        Me.lbl_txtPrice.Name = "lbl_txtPrice"
        Me.lbl_txtPrice.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtPrice.TabIndex = 323
        Me.lbl_txtPrice.Text = "价格:"
        Me.lbl_txtPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPrice
        '
        Me.txtPrice.Location = New System.Drawing.Point(352, 143)
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Size = New System.Drawing.Size(150, 21)
        Me.txtPrice.TabIndex = 324
        '
        'lbl_txtBuildingArea
        '
        Me.lbl_txtBuildingArea.Location = New System.Drawing.Point(6, 173)
        Me.lbl_txtBuildingArea.Name = "lbl_txtBuildingArea"
        Me.lbl_txtBuildingArea.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtBuildingArea.TabIndex = 325
        Me.lbl_txtBuildingArea.Text = "建筑面积:"
        Me.lbl_txtBuildingArea.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBuildingArea
        '
        Me.txtBuildingArea.Location = New System.Drawing.Point(92, 170)
        Me.txtBuildingArea.Name = "txtBuildingArea"
        Me.txtBuildingArea.Size = New System.Drawing.Size(150, 21)
        Me.txtBuildingArea.TabIndex = 326
        '
        'lbl_txtUsableArea
        '
        Me.lbl_txtUsableArea.Location = New System.Drawing.Point(266, 173)
        Me.lbl_txtUsableArea.Name = "lbl_txtUsableArea"
        Me.lbl_txtUsableArea.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtUsableArea.TabIndex = 327
        Me.lbl_txtUsableArea.Text = "使用面积:"
        Me.lbl_txtUsableArea.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUsableArea
        '
        Me.txtUsableArea.Location = New System.Drawing.Point(352, 170)
        Me.txtUsableArea.Name = "txtUsableArea"
        Me.txtUsableArea.Size = New System.Drawing.Size(150, 21)
        Me.txtUsableArea.TabIndex = 328
        '
        'lbl_dtpRegisterDate
        '
        Me.lbl_dtpRegisterDate.Location = New System.Drawing.Point(6, 200)
        Me.lbl_dtpRegisterDate.Name = "lbl_dtpRegisterDate"
        Me.lbl_dtpRegisterDate.Size = New System.Drawing.Size(84, 17)
        Me.lbl_dtpRegisterDate.TabIndex = 329
        Me.lbl_dtpRegisterDate.Text = "登记日期:"
        Me.lbl_dtpRegisterDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpRegisterDate
        '
        Me.dtpRegisterDate.Location = New System.Drawing.Point(92, 197)
        Me.dtpRegisterDate.Name = "dtpRegisterDate"
        Me.dtpRegisterDate.Size = New System.Drawing.Size(150, 21)
        Me.dtpRegisterDate.TabIndex = 330
        '
        'chkAddFamilyMember
        '
        Me.chkAddFamilyMember.Location = New System.Drawing.Point(266, 197)
        Me.chkAddFamilyMember.Name = "chkAddFamilyMember"
        Me.chkAddFamilyMember.Size = New System.Drawing.Size(238, 17)
        Me.chkAddFamilyMember.TabIndex = 331
        Me.chkAddFamilyMember.Text = "登记日期有效"
        Me.chkAddFamilyMember.UseVisualStyleBackColor = True
        '
        'lbl_dtpCheckDate
        '
        Me.lbl_dtpCheckDate.Location = New System.Drawing.Point(6, 227)
        Me.lbl_dtpCheckDate.Name = "lbl_dtpCheckDate"
        Me.lbl_dtpCheckDate.Size = New System.Drawing.Size(84, 17)
        Me.lbl_dtpCheckDate.TabIndex = 332
        Me.lbl_dtpCheckDate.Text = "验收日期:"
        Me.lbl_dtpCheckDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpCheckDate
        '
        Me.dtpCheckDate.Location = New System.Drawing.Point(92, 224)
        Me.dtpCheckDate.Name = "dtpCheckDate"
        Me.dtpCheckDate.Size = New System.Drawing.Size(150, 21)
        Me.dtpCheckDate.TabIndex = 333
        '
        'chkHasCheckDate
        '
        Me.chkHasCheckDate.Location = New System.Drawing.Point(266, 224)
        Me.chkHasCheckDate.Name = "chkHasCheckDate"
        Me.chkHasCheckDate.Size = New System.Drawing.Size(238, 17)
        Me.chkHasCheckDate.TabIndex = 334
        Me.chkHasCheckDate.Text = "有验收日期"
        Me.chkHasCheckDate.UseVisualStyleBackColor = True
        '
        'chkIsValid
        '
        Me.chkIsValid.Location = New System.Drawing.Point(6, 251)
        Me.chkIsValid.Name = "chkIsValid"
        Me.chkIsValid.Size = New System.Drawing.Size(238, 17)
        Me.chkIsValid.TabIndex = 335
        Me.chkIsValid.Text = "停用"
        Me.chkIsValid.UseVisualStyleBackColor = True
        '
        'lbl_txtVoucherFile
        '
        Me.lbl_txtVoucherFile.Location = New System.Drawing.Point(266, 254)
        Me.lbl_txtVoucherFile.Name = "lbl_txtVoucherFile"
        Me.lbl_txtVoucherFile.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtVoucherFile.TabIndex = 336
        Me.lbl_txtVoucherFile.Text = "凭证文件:"
        Me.lbl_txtVoucherFile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVoucherFile
        '
        Me.txtVoucherFile.Location = New System.Drawing.Point(352, 251)
        Me.txtVoucherFile.Name = "txtVoucherFile"
        Me.txtVoucherFile.Size = New System.Drawing.Size(150, 21)
        Me.txtVoucherFile.TabIndex = 337
        '
        'lbl_txtNumber1
        '
        Me.lbl_txtNumber1.Location = New System.Drawing.Point(6, 281)
        Me.lbl_txtNumber1.Name = "lbl_txtNumber1"
        Me.lbl_txtNumber1.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtNumber1.TabIndex = 338
        Me.lbl_txtNumber1.Text = "数值1:"
        Me.lbl_txtNumber1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNumber1
        '
        Me.txtNumber1.Location = New System.Drawing.Point(92, 278)
        Me.txtNumber1.Name = "txtNumber1"
        Me.txtNumber1.Size = New System.Drawing.Size(150, 21)
        Me.txtNumber1.TabIndex = 339
        '
        'lbl_txtNumber2
        '
        Me.lbl_txtNumber2.Location = New System.Drawing.Point(266, 281)
        Me.lbl_txtNumber2.Name = "lbl_txtNumber2"
        Me.lbl_txtNumber2.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtNumber2.TabIndex = 340
        Me.lbl_txtNumber2.Text = "数值2:"
        Me.lbl_txtNumber2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNumber2
        '
        Me.txtNumber2.Location = New System.Drawing.Point(352, 278)
        Me.txtNumber2.Name = "txtNumber2"
        Me.txtNumber2.Size = New System.Drawing.Size(150, 21)
        Me.txtNumber2.TabIndex = 341
        '
        'lbl_txtNumber3
        '
        Me.lbl_txtNumber3.Location = New System.Drawing.Point(6, 308)
        Me.lbl_txtNumber3.Name = "lbl_txtNumber3"
        Me.lbl_txtNumber3.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtNumber3.TabIndex = 342
        Me.lbl_txtNumber3.Text = "数值3:"
        Me.lbl_txtNumber3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNumber3
        '
        Me.txtNumber3.Location = New System.Drawing.Point(92, 305)
        Me.txtNumber3.Name = "txtNumber3"
        Me.txtNumber3.Size = New System.Drawing.Size(150, 21)
        Me.txtNumber3.TabIndex = 343
        '
        'lbl_txtNumber4
        '
        Me.lbl_txtNumber4.Location = New System.Drawing.Point(266, 308)
        Me.lbl_txtNumber4.Name = "lbl_txtNumber4"
        Me.lbl_txtNumber4.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtNumber4.TabIndex = 344
        Me.lbl_txtNumber4.Text = "数值4:"
        Me.lbl_txtNumber4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNumber4
        '
        Me.txtNumber4.Location = New System.Drawing.Point(352, 305)
        Me.txtNumber4.Name = "txtNumber4"
        Me.txtNumber4.Size = New System.Drawing.Size(150, 21)
        Me.txtNumber4.TabIndex = 345
        '
        'lbl_txtField1
        '
        Me.lbl_txtField1.Location = New System.Drawing.Point(6, 335)
        Me.lbl_txtField1.Name = "lbl_txtField1"
        Me.lbl_txtField1.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtField1.TabIndex = 346
        Me.lbl_txtField1.Text = "字段1:"
        Me.lbl_txtField1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtField1
        '
        Me.txtField1.Location = New System.Drawing.Point(92, 332)
        Me.txtField1.Name = "txtField1"
        Me.txtField1.Size = New System.Drawing.Size(150, 21)
        Me.txtField1.TabIndex = 347
        '
        'lbl_txtField2
        '
        Me.lbl_txtField2.Location = New System.Drawing.Point(266, 335)
        Me.lbl_txtField2.Name = "lbl_txtField2"
        Me.lbl_txtField2.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtField2.TabIndex = 348
        Me.lbl_txtField2.Text = "字段2:"
        Me.lbl_txtField2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtField2
        '
        Me.txtField2.Location = New System.Drawing.Point(352, 332)
        Me.txtField2.Name = "txtField2"
        Me.txtField2.Size = New System.Drawing.Size(150, 21)
        Me.txtField2.TabIndex = 349
        '
        'lbl_txtField3
        '
        Me.lbl_txtField3.Location = New System.Drawing.Point(6, 362)
        Me.lbl_txtField3.Name = "lbl_txtField3"
        Me.lbl_txtField3.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtField3.TabIndex = 350
        Me.lbl_txtField3.Text = "字段3:"
        Me.lbl_txtField3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtField3
        '
        Me.txtField3.Location = New System.Drawing.Point(92, 359)
        Me.txtField3.Name = "txtField3"
        Me.txtField3.Size = New System.Drawing.Size(150, 21)
        Me.txtField3.TabIndex = 351
        '
        'lbl_txtField4
        '
        Me.lbl_txtField4.Location = New System.Drawing.Point(266, 362)
        Me.lbl_txtField4.Name = "lbl_txtField4"
        Me.lbl_txtField4.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtField4.TabIndex = 352
        Me.lbl_txtField4.Text = "字段4:"
        Me.lbl_txtField4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtField4
        '
        Me.txtField4.Location = New System.Drawing.Point(352, 359)
        Me.txtField4.Name = "txtField4"
        Me.txtField4.Size = New System.Drawing.Size(150, 21)
        Me.txtField4.TabIndex = 353
        '
        'lbl_txtField5
        '
        Me.lbl_txtField5.Location = New System.Drawing.Point(6, 389)
        Me.lbl_txtField5.Name = "lbl_txtField5"
        Me.lbl_txtField5.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtField5.TabIndex = 354
        Me.lbl_txtField5.Text = "字段5:"
        Me.lbl_txtField5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtField5
        '
        Me.txtField5.Location = New System.Drawing.Point(92, 386)
        Me.txtField5.Name = "txtField5"
        Me.txtField5.Size = New System.Drawing.Size(150, 21)
        Me.txtField5.TabIndex = 355
        '
        'lbl_txtField6
        '
        Me.lbl_txtField6.Location = New System.Drawing.Point(266, 389)
        Me.lbl_txtField6.Name = "lbl_txtField6"
        Me.lbl_txtField6.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtField6.TabIndex = 356
        Me.lbl_txtField6.Text = "字段6:"
        Me.lbl_txtField6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtField6
        '
        Me.txtField6.Location = New System.Drawing.Point(352, 386)
        Me.txtField6.Name = "txtField6"
        Me.txtField6.Size = New System.Drawing.Size(150, 21)
        Me.txtField6.TabIndex = 357
        '
        'lbl_txtField7
        '
        Me.lbl_txtField7.Location = New System.Drawing.Point(6, 416)
        Me.lbl_txtField7.Name = "lbl_txtField7"
        Me.lbl_txtField7.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtField7.TabIndex = 358
        Me.lbl_txtField7.Text = "字段7:"
        Me.lbl_txtField7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtField7
        '
        Me.txtField7.Location = New System.Drawing.Point(92, 413)
        Me.txtField7.Name = "txtField7"
        Me.txtField7.Size = New System.Drawing.Size(150, 21)
        Me.txtField7.TabIndex = 359
        '
        'lbl_txtField8
        '
        Me.lbl_txtField8.Location = New System.Drawing.Point(266, 416)
        Me.lbl_txtField8.Name = "lbl_txtField8"
        Me.lbl_txtField8.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtField8.TabIndex = 360
        Me.lbl_txtField8.Text = "字段8:"
        Me.lbl_txtField8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtField8
        '
        Me.txtField8.Location = New System.Drawing.Point(352, 413)
        Me.txtField8.Name = "txtField8"
        Me.txtField8.Size = New System.Drawing.Size(150, 21)
        Me.txtField8.TabIndex = 361
        '
        'lbl_txtField9
        '
        Me.lbl_txtField9.Location = New System.Drawing.Point(6, 443)
        Me.lbl_txtField9.Name = "lbl_txtField9"
        Me.lbl_txtField9.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtField9.TabIndex = 362
        Me.lbl_txtField9.Text = "字段9:"
        Me.lbl_txtField9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtField9
        '
        Me.txtField9.Location = New System.Drawing.Point(92, 440)
        Me.txtField9.Name = "txtField9"
        Me.txtField9.Size = New System.Drawing.Size(150, 21)
        Me.txtField9.TabIndex = 363
        '
        'lbl_txtField10
        '
        Me.lbl_txtField10.Location = New System.Drawing.Point(266, 443)
        Me.lbl_txtField10.Name = "lbl_txtField10"
        Me.lbl_txtField10.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtField10.TabIndex = 364
        Me.lbl_txtField10.Text = "字段10:"
        Me.lbl_txtField10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtField10
        '
        Me.txtField10.Location = New System.Drawing.Point(352, 440)
        Me.txtField10.Name = "txtField10"
        Me.txtField10.Size = New System.Drawing.Size(150, 21)
        Me.txtField10.TabIndex = 365
        '
        'lbl_txtField11
        '
        Me.lbl_txtField11.Location = New System.Drawing.Point(6, 470)
        Me.lbl_txtField11.Name = "lbl_txtField11"
        Me.lbl_txtField11.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtField11.TabIndex = 366
        Me.lbl_txtField11.Text = "字段11:"
        Me.lbl_txtField11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtField11
        '
        Me.txtField11.Location = New System.Drawing.Point(92, 467)
        Me.txtField11.Name = "txtField11"
        Me.txtField11.Size = New System.Drawing.Size(150, 21)
        Me.txtField11.TabIndex = 367
        '
        'lbl_txtField12
        '
        Me.lbl_txtField12.Location = New System.Drawing.Point(266, 470)
        Me.lbl_txtField12.Name = "lbl_txtField12"
        Me.lbl_txtField12.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtField12.TabIndex = 368
        Me.lbl_txtField12.Text = "字段12:"
        Me.lbl_txtField12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtField12
        '
        Me.txtField12.Location = New System.Drawing.Point(352, 467)
        Me.txtField12.Name = "txtField12"
        Me.txtField12.Size = New System.Drawing.Size(150, 21)
        Me.txtField12.TabIndex = 369
        '
        'lbl_txtField13
        '
        Me.lbl_txtField13.Location = New System.Drawing.Point(6, 497)
        Me.lbl_txtField13.Name = "lbl_txtField13"
        Me.lbl_txtField13.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtField13.TabIndex = 370
        Me.lbl_txtField13.Text = "字段13:"
        Me.lbl_txtField13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtField13
        '
        Me.txtField13.Location = New System.Drawing.Point(92, 494)
        Me.txtField13.Name = "txtField13"
        Me.txtField13.Size = New System.Drawing.Size(150, 21)
        Me.txtField13.TabIndex = 371
        '
        'lbl_txtField14
        '
        Me.lbl_txtField14.Location = New System.Drawing.Point(266, 497)
        Me.lbl_txtField14.Name = "lbl_txtField14"
        Me.lbl_txtField14.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtField14.TabIndex = 372
        Me.lbl_txtField14.Text = "字段14:"
        Me.lbl_txtField14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtField14
        '
        Me.txtField14.Location = New System.Drawing.Point(352, 494)
        Me.txtField14.Name = "txtField14"
        Me.txtField14.Size = New System.Drawing.Size(150, 21)
        Me.txtField14.TabIndex = 373
        '
        'lbl_cmbOption
        '
        Me.lbl_cmbOption.Location = New System.Drawing.Point(6, 524)
        Me.lbl_cmbOption.Name = "lbl_cmbOption"
        Me.lbl_cmbOption.Size = New System.Drawing.Size(84, 17)
        Me.lbl_cmbOption.TabIndex = 374
        Me.lbl_cmbOption.Text = "选项:"
        Me.lbl_cmbOption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbOption
        '
        Me.cmbOption.Location = New System.Drawing.Point(92, 521)
        Me.cmbOption.Name = "cmbOption"
        Me.cmbOption.Size = New System.Drawing.Size(150, 20)
        Me.cmbOption.TabIndex = 375
        '
        'lbl_cmbLookup
        '
        Me.lbl_cmbLookup.Location = New System.Drawing.Point(266, 524)
        Me.lbl_cmbLookup.Name = "lbl_cmbLookup"
        Me.lbl_cmbLookup.Size = New System.Drawing.Size(84, 17)
        Me.lbl_cmbLookup.TabIndex = 376
        Me.lbl_cmbLookup.Text = "查找:"
        Me.lbl_cmbLookup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbLookup
        '
        Me.cmbLookup.Location = New System.Drawing.Point(352, 521)
        Me.cmbLookup.Name = "cmbLookup"
        Me.cmbLookup.Size = New System.Drawing.Size(150, 20)
        Me.cmbLookup.TabIndex = 377
        '
        'chkOption
        '
        Me.chkOption.Location = New System.Drawing.Point(6, 548)
        Me.chkOption.Name = "chkOption"
        Me.chkOption.Size = New System.Drawing.Size(238, 17)
        Me.chkOption.TabIndex = 378
        Me.chkOption.Text = "选项"
        Me.chkOption.UseVisualStyleBackColor = True
        '
        'lbl_dtpDate1
        '
        Me.lbl_dtpDate1.Location = New System.Drawing.Point(266, 551)
        Me.lbl_dtpDate1.Name = "lbl_dtpDate1"
        Me.lbl_dtpDate1.Size = New System.Drawing.Size(84, 17)
        Me.lbl_dtpDate1.TabIndex = 379
        Me.lbl_dtpDate1.Text = "日期1:"
        Me.lbl_dtpDate1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpDate1
        '
        Me.dtpDate1.Location = New System.Drawing.Point(352, 548)
        Me.dtpDate1.Name = "dtpDate1"
        Me.dtpDate1.Size = New System.Drawing.Size(150, 21)
        Me.dtpDate1.TabIndex = 380
        '
        'lbl_dtpDate2
        '
        Me.lbl_dtpDate2.Location = New System.Drawing.Point(6, 578)
        Me.lbl_dtpDate2.Name = "lbl_dtpDate2"
        Me.lbl_dtpDate2.Size = New System.Drawing.Size(84, 17)
        Me.lbl_dtpDate2.TabIndex = 381
        Me.lbl_dtpDate2.Text = "日期2:"
        Me.lbl_dtpDate2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpDate2
        '
        Me.dtpDate2.Location = New System.Drawing.Point(92, 575)
        Me.dtpDate2.Name = "dtpDate2"
        Me.dtpDate2.Size = New System.Drawing.Size(150, 21)
        Me.dtpDate2.TabIndex = 382
        '
        'lbl_txtUniqueCode
        '
        Me.lbl_txtUniqueCode.Location = New System.Drawing.Point(266, 578)
        Me.lbl_txtUniqueCode.Name = "lbl_txtUniqueCode"
        Me.lbl_txtUniqueCode.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtUniqueCode.TabIndex = 383
        Me.lbl_txtUniqueCode.Text = "编码:"
        Me.lbl_txtUniqueCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUniqueCode
        '
        Me.txtUniqueCode.Location = New System.Drawing.Point(352, 575)
        Me.txtUniqueCode.Name = "txtUniqueCode"
        Me.txtUniqueCode.Size = New System.Drawing.Size(150, 21)
        Me.txtUniqueCode.TabIndex = 384
        '
        'lbl_txtRecipientName
        '
        Me.lbl_txtRecipientName.Location = New System.Drawing.Point(6, 605)
        Me.lbl_txtRecipientName.Name = "lbl_txtRecipientName"
        Me.lbl_txtRecipientName.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtRecipientName.TabIndex = 385
        Me.lbl_txtRecipientName.Text = "姓名:"
        Me.lbl_txtRecipientName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRecipientName
        '
        Me.txtRecipientName.Location = New System.Drawing.Point(92, 602)
        Me.txtRecipientName.Name = "txtRecipientName"
        Me.txtRecipientName.Size = New System.Drawing.Size(150, 21)
        Me.txtRecipientName.TabIndex = 386
        '
        'lbl_txtRecipientFamily
        '
        Me.lbl_txtRecipientFamily.Location = New System.Drawing.Point(266, 605)
        Me.lbl_txtRecipientFamily.Name = "lbl_txtRecipientFamily"
        Me.lbl_txtRecipientFamily.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtRecipientFamily.TabIndex = 387
        Me.lbl_txtRecipientFamily.Text = "姓:"
        Me.lbl_txtRecipientFamily.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRecipientFamily
        '
        Me.txtRecipientFamily.Location = New System.Drawing.Point(352, 602)
        Me.txtRecipientFamily.Name = "txtRecipientFamily"
        Me.txtRecipientFamily.Size = New System.Drawing.Size(150, 21)
        Me.txtRecipientFamily.TabIndex = 388
        '
        'lbl_txtRecipientFather
        '
        Me.lbl_txtRecipientFather.Location = New System.Drawing.Point(6, 632)
        Me.lbl_txtRecipientFather.Name = "lbl_txtRecipientFather"
        Me.lbl_txtRecipientFather.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtRecipientFather.TabIndex = 389
        Me.lbl_txtRecipientFather.Text = "父名:"
        Me.lbl_txtRecipientFather.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRecipientFather
        '
        Me.txtRecipientFather.Location = New System.Drawing.Point(92, 629)
        Me.txtRecipientFather.Name = "txtRecipientFather"
        Me.txtRecipientFather.Size = New System.Drawing.Size(150, 21)
        Me.txtRecipientFather.TabIndex = 390
        '
        'lbl_txtMemberName
        '
        Me.lbl_txtMemberName.Location = New System.Drawing.Point(266, 632)
        Me.lbl_txtMemberName.Name = "lbl_txtMemberName"
        Me.lbl_txtMemberName.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtMemberName.TabIndex = 391
        Me.lbl_txtMemberName.Text = "成员:"
        Me.lbl_txtMemberName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMemberName
        '
        Me.txtMemberName.Location = New System.Drawing.Point(352, 629)
        Me.txtMemberName.Name = "txtMemberName"
        Me.txtMemberName.Size = New System.Drawing.Size(150, 21)
        Me.txtMemberName.TabIndex = 392
        '
        'lbl_txtNationalCode
        '
        Me.lbl_txtNationalCode.Location = New System.Drawing.Point(6, 659)
        Me.lbl_txtNationalCode.Name = "lbl_txtNationalCode"
        Me.lbl_txtNationalCode.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtNationalCode.TabIndex = 393
        Me.lbl_txtNationalCode.Text = "证件号:"
        Me.lbl_txtNationalCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNationalCode
        '
        Me.txtNationalCode.Location = New System.Drawing.Point(92, 656)
        Me.txtNationalCode.Name = "txtNationalCode"
        Me.txtNationalCode.Size = New System.Drawing.Size(150, 21)
        Me.txtNationalCode.TabIndex = 394
        '
        'lbl_txtRecipientPlace
        '
        Me.lbl_txtRecipientPlace.Location = New System.Drawing.Point(266, 659)
        Me.lbl_txtRecipientPlace.Name = "lbl_txtRecipientPlace"
        Me.lbl_txtRecipientPlace.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtRecipientPlace.TabIndex = 395
        Me.lbl_txtRecipientPlace.Text = "出生地:"
        Me.lbl_txtRecipientPlace.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRecipientPlace
        '
        Me.txtRecipientPlace.Location = New System.Drawing.Point(352, 656)
        Me.txtRecipientPlace.Name = "txtRecipientPlace"
        Me.txtRecipientPlace.Size = New System.Drawing.Size(150, 21)
        Me.txtRecipientPlace.TabIndex = 396
        '
        'lbl_txtIdNumber
        '
        Me.lbl_txtIdNumber.Location = New System.Drawing.Point(6, 686)
        Me.lbl_txtIdNumber.Name = "lbl_txtIdNumber"
        Me.lbl_txtIdNumber.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtIdNumber.TabIndex = 397
        Me.lbl_txtIdNumber.Text = "身份证号:"
        Me.lbl_txtIdNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIdNumber
        '
        Me.txtIdNumber.Location = New System.Drawing.Point(92, 683)
        Me.txtIdNumber.Name = "txtIdNumber"
        Me.txtIdNumber.Size = New System.Drawing.Size(150, 21)
        Me.txtIdNumber.TabIndex = 398
        '
        'lbl_txtIssuePlace
        '
        Me.lbl_txtIssuePlace.Location = New System.Drawing.Point(266, 686)
        Me.lbl_txtIssuePlace.Name = "lbl_txtIssuePlace"
        Me.lbl_txtIssuePlace.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtIssuePlace.TabIndex = 399
        Me.lbl_txtIssuePlace.Text = "签发地:"
        Me.lbl_txtIssuePlace.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIssuePlace
        '
        Me.txtIssuePlace.Location = New System.Drawing.Point(352, 683)
        Me.txtIssuePlace.Name = "txtIssuePlace"
        Me.txtIssuePlace.Size = New System.Drawing.Size(150, 21)
        Me.txtIssuePlace.TabIndex = 400
        '
        'lbl_mtbRecipientTel
        '
        Me.lbl_mtbRecipientTel.Location = New System.Drawing.Point(6, 713)
        Me.lbl_mtbRecipientTel.Name = "lbl_mtbRecipientTel"
        Me.lbl_mtbRecipientTel.Size = New System.Drawing.Size(84, 17)
        Me.lbl_mtbRecipientTel.TabIndex = 401
        Me.lbl_mtbRecipientTel.Text = "电话:"
        Me.lbl_mtbRecipientTel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mtbRecipientTel
        '
        Me.mtbRecipientTel.Location = New System.Drawing.Point(92, 710)
        Me.mtbRecipientTel.Name = "mtbRecipientTel"
        Me.mtbRecipientTel.Size = New System.Drawing.Size(150, 21)
        Me.mtbRecipientTel.TabIndex = 402
        '
        'lbl_mtbRecipientCellNumber
        '
        Me.lbl_mtbRecipientCellNumber.Location = New System.Drawing.Point(266, 713)
        Me.lbl_mtbRecipientCellNumber.Name = "lbl_mtbRecipientCellNumber"
        Me.lbl_mtbRecipientCellNumber.Size = New System.Drawing.Size(84, 17)
        Me.lbl_mtbRecipientCellNumber.TabIndex = 403
        Me.lbl_mtbRecipientCellNumber.Text = "手机:"
        Me.lbl_mtbRecipientCellNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mtbRecipientCellNumber
        '
        Me.mtbRecipientCellNumber.Location = New System.Drawing.Point(352, 710)
        Me.mtbRecipientCellNumber.Name = "mtbRecipientCellNumber"
        Me.mtbRecipientCellNumber.Size = New System.Drawing.Size(150, 21)
        Me.mtbRecipientCellNumber.TabIndex = 404
        '
        'lbl_mtbRecipientPhone
        '
        Me.lbl_mtbRecipientPhone.Location = New System.Drawing.Point(6, 740)
        Me.lbl_mtbRecipientPhone.Name = "lbl_mtbRecipientPhone"
        Me.lbl_mtbRecipientPhone.Size = New System.Drawing.Size(84, 17)
        Me.lbl_mtbRecipientPhone.TabIndex = 405
        Me.lbl_mtbRecipientPhone.Text = "电话2:"
        Me.lbl_mtbRecipientPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mtbRecipientPhone
        '
        Me.mtbRecipientPhone.Location = New System.Drawing.Point(92, 737)
        Me.mtbRecipientPhone.Name = "mtbRecipientPhone"
        Me.mtbRecipientPhone.Size = New System.Drawing.Size(150, 21)
        Me.mtbRecipientPhone.TabIndex = 406
        '
        'lbl_mtbConstructorCellNumber
        '
        Me.lbl_mtbConstructorCellNumber.Location = New System.Drawing.Point(266, 740)
        Me.lbl_mtbConstructorCellNumber.Name = "lbl_mtbConstructorCellNumber"
        Me.lbl_mtbConstructorCellNumber.Size = New System.Drawing.Size(84, 17)
        Me.lbl_mtbConstructorCellNumber.TabIndex = 407
        Me.lbl_mtbConstructorCellNumber.Text = "建造人手机:"
        Me.lbl_mtbConstructorCellNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mtbConstructorCellNumber
        '
        Me.mtbConstructorCellNumber.Location = New System.Drawing.Point(352, 737)
        Me.mtbConstructorCellNumber.Name = "mtbConstructorCellNumber"
        Me.mtbConstructorCellNumber.Size = New System.Drawing.Size(150, 21)
        Me.mtbConstructorCellNumber.TabIndex = 408
        '
        'lbl_txtConstructorName
        '
        Me.lbl_txtConstructorName.Location = New System.Drawing.Point(6, 767)
        Me.lbl_txtConstructorName.Name = "lbl_txtConstructorName"
        Me.lbl_txtConstructorName.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtConstructorName.TabIndex = 409
        Me.lbl_txtConstructorName.Text = "建造人:"
        Me.lbl_txtConstructorName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtConstructorName
        '
        Me.txtConstructorName.Location = New System.Drawing.Point(92, 764)
        Me.txtConstructorName.Name = "txtConstructorName"
        Me.txtConstructorName.Size = New System.Drawing.Size(150, 21)
        Me.txtConstructorName.TabIndex = 410
        '
        'lbl_mtbConstructorTel
        '
        Me.lbl_mtbConstructorTel.Location = New System.Drawing.Point(266, 767)
        Me.lbl_mtbConstructorTel.Name = "lbl_mtbConstructorTel"
        Me.lbl_mtbConstructorTel.Size = New System.Drawing.Size(84, 17)
        Me.lbl_mtbConstructorTel.TabIndex = 411
        Me.lbl_mtbConstructorTel.Text = "建造人电话:"
        Me.lbl_mtbConstructorTel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mtbConstructorTel
        '
        Me.mtbConstructorTel.Location = New System.Drawing.Point(352, 764)
        Me.mtbConstructorTel.Name = "mtbConstructorTel"
        Me.mtbConstructorTel.Size = New System.Drawing.Size(150, 21)
        Me.mtbConstructorTel.TabIndex = 412
        '
        'lbl_mtbVoucherNumber
        '
        Me.lbl_mtbVoucherNumber.Location = New System.Drawing.Point(6, 794)
        Me.lbl_mtbVoucherNumber.Name = "lbl_mtbVoucherNumber"
        Me.lbl_mtbVoucherNumber.Size = New System.Drawing.Size(84, 17)
        Me.lbl_mtbVoucherNumber.TabIndex = 413
        Me.lbl_mtbVoucherNumber.Text = "凭证号:"
        Me.lbl_mtbVoucherNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mtbVoucherNumber
        '
        Me.mtbVoucherNumber.Location = New System.Drawing.Point(92, 791)
        Me.mtbVoucherNumber.Name = "mtbVoucherNumber"
        Me.mtbVoucherNumber.Size = New System.Drawing.Size(150, 21)
        Me.mtbVoucherNumber.TabIndex = 414
        '
        'lbl_txtVoucherDescription
        '
        Me.lbl_txtVoucherDescription.Location = New System.Drawing.Point(266, 794)
        Me.lbl_txtVoucherDescription.Name = "lbl_txtVoucherDescription"
        Me.lbl_txtVoucherDescription.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtVoucherDescription.TabIndex = 415
        Me.lbl_txtVoucherDescription.Text = "凭证说明:"
        Me.lbl_txtVoucherDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVoucherDescription
        '
        Me.txtVoucherDescription.Location = New System.Drawing.Point(352, 791)
        Me.txtVoucherDescription.Name = "txtVoucherDescription"
        Me.txtVoucherDescription.Size = New System.Drawing.Size(150, 21)
        Me.txtVoucherDescription.TabIndex = 416
        '
        'lbl_rtbHouseAddress
        '
        Me.lbl_rtbHouseAddress.Location = New System.Drawing.Point(6, 821)
        Me.lbl_rtbHouseAddress.Name = "lbl_rtbHouseAddress"
        Me.lbl_rtbHouseAddress.Size = New System.Drawing.Size(84, 17)
        Me.lbl_rtbHouseAddress.TabIndex = 417
        Me.lbl_rtbHouseAddress.Text = "房屋地址:"
        Me.lbl_rtbHouseAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rtbHouseAddress
        '
        Me.rtbHouseAddress.Location = New System.Drawing.Point(92, 818)
        Me.rtbHouseAddress.Name = "rtbHouseAddress"
        Me.rtbHouseAddress.Size = New System.Drawing.Size(150, 21)
        Me.rtbHouseAddress.TabIndex = 418
        '
        'lbl_TextBox1
        '
        Me.lbl_TextBox1.Location = New System.Drawing.Point(266, 821)
        Me.lbl_TextBox1.Name = "lbl_TextBox1"
        Me.lbl_TextBox1.Size = New System.Drawing.Size(84, 17)
        Me.lbl_TextBox1.TabIndex = 419
        Me.lbl_TextBox1.Text = "其他:"
        Me.lbl_TextBox1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(352, 818)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(150, 21)
        Me.TextBox1.TabIndex = 420
        '
        'lbl_txtSearch
        '
        Me.lbl_txtSearch.Location = New System.Drawing.Point(6, 848)
        Me.lbl_txtSearch.Name = "lbl_txtSearch"
        Me.lbl_txtSearch.Size = New System.Drawing.Size(84, 17)
        Me.lbl_txtSearch.TabIndex = 421
        Me.lbl_txtSearch.Text = "搜索:"
        Me.lbl_txtSearch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(92, 845)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(150, 21)
        Me.txtSearch.TabIndex = 422
        '
        'lbl_DTPRecipientrBirthday
        '
        Me.lbl_DTPRecipientrBirthday.Location = New System.Drawing.Point(266, 848)
        Me.lbl_DTPRecipientrBirthday.Name = "lbl_DTPRecipientrBirthday"
        Me.lbl_DTPRecipientrBirthday.Size = New System.Drawing.Size(84, 17)
        Me.lbl_DTPRecipientrBirthday.TabIndex = 423
        Me.lbl_DTPRecipientrBirthday.Text = "出生日期:"
        Me.lbl_DTPRecipientrBirthday.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DTPRecipientrBirthday
        '
        Me.DTPRecipientrBirthday.Location = New System.Drawing.Point(352, 845)
        Me.DTPRecipientrBirthday.Name = "DTPRecipientrBirthday"
        Me.DTPRecipientrBirthday.Size = New System.Drawing.Size(150, 21)
        Me.DTPRecipientrBirthday.TabIndex = 424
        '
        'chbRecipientBirthday
        '
        Me.chbRecipientBirthday.Location = New System.Drawing.Point(6, 872)
        Me.chbRecipientBirthday.Name = "chbRecipientBirthday"
        Me.chbRecipientBirthday.Size = New System.Drawing.Size(238, 17)
        Me.chbRecipientBirthday.TabIndex = 425
        Me.chbRecipientBirthday.Text = "出生日期有效"
        Me.chbRecipientBirthday.UseVisualStyleBackColor = True
        '
        'lbl_DTPAttachmentDate
        '
        Me.lbl_DTPAttachmentDate.Location = New System.Drawing.Point(266, 875)
        Me.lbl_DTPAttachmentDate.Name = "lbl_DTPAttachmentDate"
        Me.lbl_DTPAttachmentDate.Size = New System.Drawing.Size(84, 17)
        Me.lbl_DTPAttachmentDate.TabIndex = 426
        Me.lbl_DTPAttachmentDate.Text = "附件日期:"
        Me.lbl_DTPAttachmentDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DTPAttachmentDate
        '
        Me.DTPAttachmentDate.Location = New System.Drawing.Point(352, 872)
        Me.DTPAttachmentDate.Name = "DTPAttachmentDate"
        Me.DTPAttachmentDate.Size = New System.Drawing.Size(150, 21)
        Me.DTPAttachmentDate.TabIndex = 427
        '
        'chbAttachmentDate
        '
        Me.chbAttachmentDate.Location = New System.Drawing.Point(6, 899)
        Me.chbAttachmentDate.Name = "chbAttachmentDate"
        Me.chbAttachmentDate.Size = New System.Drawing.Size(238, 17)
        Me.chbAttachmentDate.TabIndex = 428
        Me.chbAttachmentDate.Text = "附件日期有效"
        Me.chbAttachmentDate.UseVisualStyleBackColor = True
        '
        'rdRecipient
        '
        Me.rdRecipient.Location = New System.Drawing.Point(266, 899)
        Me.rdRecipient.Name = "rdRecipient"
        Me.rdRecipient.Size = New System.Drawing.Size(238, 17)
        Me.rdRecipient.TabIndex = 429
        Me.rdRecipient.Text = "收件人"
        Me.rdRecipient.UseVisualStyleBackColor = True
        '
        'chk_inputing_status
        '
        Me.chk_inputing_status.Location = New System.Drawing.Point(6, 926)
        Me.chk_inputing_status.Name = "chk_inputing_status"
        Me.chk_inputing_status.Size = New System.Drawing.Size(238, 17)
        Me.chk_inputing_status.TabIndex = 430
        Me.chk_inputing_status.Text = "连续录入"
        Me.chk_inputing_status.UseVisualStyleBackColor = True
        '
        'lbl_TB_HOUSE_ADDR
        '
        Me.lbl_TB_HOUSE_ADDR.Location = New System.Drawing.Point(266, 929)
        Me.lbl_TB_HOUSE_ADDR.Name = "lbl_TB_HOUSE_ADDR"
        Me.lbl_TB_HOUSE_ADDR.Size = New System.Drawing.Size(84, 17)
        Me.lbl_TB_HOUSE_ADDR.TabIndex = 431
        Me.lbl_TB_HOUSE_ADDR.Text = "房屋地址:"
        Me.lbl_TB_HOUSE_ADDR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TB_HOUSE_ADDR
        '
        Me.TB_HOUSE_ADDR.Location = New System.Drawing.Point(352, 926)
        Me.TB_HOUSE_ADDR.Name = "TB_HOUSE_ADDR"
        Me.TB_HOUSE_ADDR.Size = New System.Drawing.Size(150, 21)
        Me.TB_HOUSE_ADDR.TabIndex = 432
        '
        'lbl_BX_HOUSE_ADDR_BASE
        '
        Me.lbl_BX_HOUSE_ADDR_BASE.Location = New System.Drawing.Point(6, 956)
        Me.lbl_BX_HOUSE_ADDR_BASE.Name = "lbl_BX_HOUSE_ADDR_BASE"
        Me.lbl_BX_HOUSE_ADDR_BASE.Size = New System.Drawing.Size(84, 17)
        Me.lbl_BX_HOUSE_ADDR_BASE.TabIndex = 433
        Me.lbl_BX_HOUSE_ADDR_BASE.Text = "基地:"
        Me.lbl_BX_HOUSE_ADDR_BASE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BX_HOUSE_ADDR_BASE
        '
        Me.BX_HOUSE_ADDR_BASE.Location = New System.Drawing.Point(92, 953)
        Me.BX_HOUSE_ADDR_BASE.Name = "BX_HOUSE_ADDR_BASE"
        Me.BX_HOUSE_ADDR_BASE.Size = New System.Drawing.Size(150, 21)
        Me.BX_HOUSE_ADDR_BASE.TabIndex = 434
        '
        'lbl_BX_HOUSE_ADDR_GOLD
        '
        Me.lbl_BX_HOUSE_ADDR_GOLD.Location = New System.Drawing.Point(266, 956)
        Me.lbl_BX_HOUSE_ADDR_GOLD.Name = "lbl_BX_HOUSE_ADDR_GOLD"
        Me.lbl_BX_HOUSE_ADDR_GOLD.Size = New System.Drawing.Size(84, 17)
        Me.lbl_BX_HOUSE_ADDR_GOLD.TabIndex = 435
        Me.lbl_BX_HOUSE_ADDR_GOLD.Text = "小区:"
        Me.lbl_BX_HOUSE_ADDR_GOLD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BX_HOUSE_ADDR_GOLD
        '
        Me.BX_HOUSE_ADDR_GOLD.Location = New System.Drawing.Point(352, 953)
        Me.BX_HOUSE_ADDR_GOLD.Name = "BX_HOUSE_ADDR_GOLD"
        Me.BX_HOUSE_ADDR_GOLD.Size = New System.Drawing.Size(150, 21)
        Me.BX_HOUSE_ADDR_GOLD.TabIndex = 436
        '
        'lbl_BX_HOUSE_ADDR_BUILD_NO
        '
        Me.lbl_BX_HOUSE_ADDR_BUILD_NO.Location = New System.Drawing.Point(6, 983)
        Me.lbl_BX_HOUSE_ADDR_BUILD_NO.Name = "lbl_BX_HOUSE_ADDR_BUILD_NO"
        Me.lbl_BX_HOUSE_ADDR_BUILD_NO.Size = New System.Drawing.Size(84, 17)
        Me.lbl_BX_HOUSE_ADDR_BUILD_NO.TabIndex = 437
        Me.lbl_BX_HOUSE_ADDR_BUILD_NO.Text = "楼号:"
        Me.lbl_BX_HOUSE_ADDR_BUILD_NO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BX_HOUSE_ADDR_BUILD_NO
        '
        Me.BX_HOUSE_ADDR_BUILD_NO.Location = New System.Drawing.Point(92, 980)
        Me.BX_HOUSE_ADDR_BUILD_NO.Name = "BX_HOUSE_ADDR_BUILD_NO"
        Me.BX_HOUSE_ADDR_BUILD_NO.Size = New System.Drawing.Size(150, 21)
        Me.BX_HOUSE_ADDR_BUILD_NO.TabIndex = 438
        '
        'lbl_BX_HOUSE_ADDR_FAMILY_NO
        '
        Me.lbl_BX_HOUSE_ADDR_FAMILY_NO.Location = New System.Drawing.Point(266, 983)
        Me.lbl_BX_HOUSE_ADDR_FAMILY_NO.Name = "lbl_BX_HOUSE_ADDR_FAMILY_NO"
        Me.lbl_BX_HOUSE_ADDR_FAMILY_NO.Size = New System.Drawing.Size(84, 17)
        Me.lbl_BX_HOUSE_ADDR_FAMILY_NO.TabIndex = 439
        Me.lbl_BX_HOUSE_ADDR_FAMILY_NO.Text = "户号:"
        Me.lbl_BX_HOUSE_ADDR_FAMILY_NO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BX_HOUSE_ADDR_FAMILY_NO
        '
        Me.BX_HOUSE_ADDR_FAMILY_NO.Location = New System.Drawing.Point(352, 980)
        Me.BX_HOUSE_ADDR_FAMILY_NO.Name = "BX_HOUSE_ADDR_FAMILY_NO"
        Me.BX_HOUSE_ADDR_FAMILY_NO.Size = New System.Drawing.Size(150, 21)
        Me.BX_HOUSE_ADDR_FAMILY_NO.TabIndex = 440
        '
        'lbl_TB_VOUCHER_NAME
        '
        Me.lbl_TB_VOUCHER_NAME.Location = New System.Drawing.Point(6, 1010)
        Me.lbl_TB_VOUCHER_NAME.Name = "lbl_TB_VOUCHER_NAME"
        Me.lbl_TB_VOUCHER_NAME.Size = New System.Drawing.Size(84, 17)
        Me.lbl_TB_VOUCHER_NAME.TabIndex = 441
        Me.lbl_TB_VOUCHER_NAME.Text = "附件:"
        Me.lbl_TB_VOUCHER_NAME.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TB_VOUCHER_NAME
        '
        Me.TB_VOUCHER_NAME.Location = New System.Drawing.Point(92, 1007)
        Me.TB_VOUCHER_NAME.Name = "TB_VOUCHER_NAME"
        Me.TB_VOUCHER_NAME.Size = New System.Drawing.Size(150, 21)
        Me.TB_VOUCHER_NAME.TabIndex = 442
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(266, 1007)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(238, 21)
        Me.btnAdd.TabIndex = 443
        Me.btnAdd.Text = "添加"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(6, 1034)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(238, 21)
        Me.btnNew.TabIndex = 444
        Me.btnNew.Text = "新建"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(266, 1034)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(238, 21)
        Me.btnUpdate.TabIndex = 445
        Me.btnUpdate.Text = "更新"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btn_select_person
        '
        Me.btn_select_person.Location = New System.Drawing.Point(6, 1061)
        Me.btn_select_person.Name = "btn_select_person"
        Me.btn_select_person.Size = New System.Drawing.Size(238, 21)
        Me.btn_select_person.TabIndex = 446
        Me.btn_select_person.Text = "选择户主"
        Me.btn_select_person.UseVisualStyleBackColor = True
        '
        'btn_select_pic
        '
        Me.btn_select_pic.Location = New System.Drawing.Point(266, 1061)
        Me.btn_select_pic.Name = "btn_select_pic"
        Me.btn_select_pic.Size = New System.Drawing.Size(238, 21)
        Me.btn_select_pic.TabIndex = 447
        Me.btn_select_pic.Text = "选择照片"
        Me.btn_select_pic.UseVisualStyleBackColor = True
        '
        'btn_select_vice
        '
        Me.btn_select_vice.Location = New System.Drawing.Point(6, 1088)
        Me.btn_select_vice.Name = "btn_select_vice"
        Me.btn_select_vice.Size = New System.Drawing.Size(238, 21)
        Me.btn_select_vice.TabIndex = 448
        Me.btn_select_vice.Text = "选择附件"
        Me.btn_select_vice.UseVisualStyleBackColor = True
        '
        'btn_view_vice
        '
        Me.btn_view_vice.Location = New System.Drawing.Point(266, 1088)
        Me.btn_view_vice.Name = "btn_view_vice"
        Me.btn_view_vice.Size = New System.Drawing.Size(238, 21)
        Me.btn_view_vice.TabIndex = 449
        Me.btn_view_vice.Text = "查看附件"
        Me.btn_view_vice.UseVisualStyleBackColor = True
        '
        'lbl_HideBtn
        '
        Me.lbl_HideBtn.Location = New System.Drawing.Point(6, 1118)
        Me.lbl_HideBtn.Name = "lbl_HideBtn"
        Me.lbl_HideBtn.Size = New System.Drawing.Size(84, 17)
        Me.lbl_HideBtn.TabIndex = 450
        Me.lbl_HideBtn.Text = "折叠空白:"
        Me.lbl_HideBtn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HideBtn
        '
        Me.HideBtn.Location = New System.Drawing.Point(92, 1115)
        Me.HideBtn.Name = "HideBtn"
        Me.HideBtn.Size = New System.Drawing.Size(150, 21)
        Me.HideBtn.TabIndex = 451
        '
        'lbl_CancelBtn
        '
        Me.lbl_CancelBtn.Location = New System.Drawing.Point(266, 1118)
        Me.lbl_CancelBtn.Name = "lbl_CancelBtn"
        Me.lbl_CancelBtn.Size = New System.Drawing.Size(84, 17)
        Me.lbl_CancelBtn.TabIndex = 452
        Me.lbl_CancelBtn.Text = "取消:"
        Me.lbl_CancelBtn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CancelBtn
        '
        Me.CancelBtn.Location = New System.Drawing.Point(352, 1115)
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.Size = New System.Drawing.Size(150, 21)
        Me.CancelBtn.TabIndex = 453
        '
        'PB_HOUSE_PIC
        '
        Me.PB_HOUSE_PIC.Location = New System.Drawing.Point(540, 8)
        Me.PB_HOUSE_PIC.Name = "PB_HOUSE_PIC"
        Me.PB_HOUSE_PIC.Size = New System.Drawing.Size(200, 150)
        Me.PB_HOUSE_PIC.TabIndex = 454
        Me.PB_HOUSE_PIC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PB_HOUSE_PIC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(540, 166)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(200, 150)
        Me.PictureBox1.TabIndex = 455
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.TabControl1.Controls.Add(Me.TabPageHouse)
        '
        'LabelRemark
        '
        Me.LabelRemark.Location = New System.Drawing.Point(6, 1145)
        Me.LabelRemark.Name = "LabelRemark"
        Me.LabelRemark.Size = New System.Drawing.Size(84, 17)
        Me.LabelRemark.TabIndex = 400
        Me.LabelRemark.Text = "备注:"
        Me.LabelRemark.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TabPageHouse.Controls.Add(Me.LabelRemark)
        '
        'txtRemark
        '
        Me.txtRemark.Location = New System.Drawing.Point(92, 1142)
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Size = New System.Drawing.Size(410, 21)
        Me.txtRemark.TabIndex = 401
        Me.TabPageHouse.Controls.Add(Me.txtRemark)
        '
        'cbVoucherContinueAdd
        '
        Me.cbVoucherContinueAdd.Location = New System.Drawing.Point(6, 1169)
        Me.cbVoucherContinueAdd.Name = "cbVoucherContinueAdd"
        Me.cbVoucherContinueAdd.Size = New System.Drawing.Size(160, 17)
        Me.cbVoucherContinueAdd.TabIndex = 402
        Me.cbVoucherContinueAdd.Text = "继续添加时保留凭证"
        Me.cbVoucherContinueAdd.UseVisualStyleBackColor = True
        Me.TabPageHouse.Controls.Add(Me.cbVoucherContinueAdd)
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(180, 1166)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(80, 23)
        Me.cmdDelete.TabIndex = 403
        Me.cmdDelete.Text = "删除凭证"
        Me.cmdDelete.UseVisualStyleBackColor = True
        Me.TabPageHouse.Controls.Add(Me.cmdDelete)
        '
        'picVoucher
        '
        Me.picVoucher.Location = New System.Drawing.Point(540, 324)
        Me.picVoucher.Name = "picVoucher"
        Me.picVoucher.Size = New System.Drawing.Size(200, 150)
        Me.picVoucher.TabIndex = 404
        Me.picVoucher.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picVoucher.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.TabPageHouse.Controls.Add(Me.picVoucher)
        Me.TabControl1.Location = New System.Drawing.Point(6, 7)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(535, 318)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage16
        '
        Me.TabPage16.Controls.Add(Me.btn_NBRAdd)
        Me.TabPage16.Controls.Add(Me.Label60)
        Me.TabPage16.Controls.Add(Me.txt_BQHKDZ)
        Me.TabPage16.Controls.Add(Me.Label61)
        Me.TabPage16.Controls.Add(Me.txt_BQKZ)
        Me.TabPage16.Controls.Add(Me.Label50)
        Me.TabPage16.Controls.Add(Me.txt_tEL_1)
        Me.TabPage16.Controls.Add(Me.Label72)
        Me.TabPage16.Controls.Add(Me.txt_HH)
        Me.TabPage16.Controls.Add(Me.Label48)
        Me.TabPage16.Controls.Add(Me.txt_ZPLY)
        Me.TabPage16.Controls.Add(Me.Label46)
        Me.TabPage16.Controls.Add(Me.txt_POSTALTEXT)
        Me.TabPage16.Controls.Add(Me.Label45)
        Me.TabPage16.Controls.Add(Me.txt_PersonNo)
        Me.TabPage16.Controls.Add(Me.Label56)
        Me.TabPage16.Controls.Add(Me.txt_CZNL)
        Me.TabPage16.Controls.Add(Me.Label40)
        Me.TabPage16.Controls.Add(Me.txt_RemarkOut)
        Me.TabPage16.Controls.Add(Me.chk_GongSheng)
        Me.TabPage16.Controls.Add(Me.chk_Born)
        Me.TabPage16.Controls.Add(Me.Label52)
        Me.TabPage16.Controls.Add(Me.x_GongSheng)
        Me.TabPage16.Controls.Add(Me.Label74)
        Me.TabPage16.Controls.Add(Me.txt_tel_home)
        Me.TabPage16.Controls.Add(Me.cbb_ETHNIC)
        Me.TabPage16.Controls.Add(Me.Label29)
        Me.TabPage16.Controls.Add(Me.Label4)
        Me.TabPage16.Controls.Add(Me.x_born)
        Me.TabPage16.Controls.Add(Me.cbb_Sex)
        Me.TabPage16.Controls.Add(Me.Label6)
        Me.TabPage16.Controls.Add(Me.chk_IsAddcency)
        Me.TabPage16.Controls.Add(Me.Label59)
        Me.TabPage16.Controls.Add(Me.txt_BQZHZG)
        Me.TabPage16.Controls.Add(Me.Label19)
        Me.TabPage16.Controls.Add(Me.Label20)
        Me.TabPage16.Controls.Add(Me.txt_ZPHM)
        Me.TabPage16.Controls.Add(Me.Label21)
        Me.TabPage16.Controls.Add(Me.Label30)
        Me.TabPage16.Controls.Add(Me.txt_SecondName)
        Me.TabPage16.Location = New System.Drawing.Point(4, 22)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage16.Size = New System.Drawing.Size(527, 292)
        Me.TabPage16.TabIndex = 0
        Me.TabPage16.Tag = "户主信息"
        Me.TabPage16.Text = "户主信息"
        Me.TabPage16.UseVisualStyleBackColor = True
        '
        'btn_NBRAdd
        '
        Me.btn_NBRAdd.Image = My.Resources.AppIcon_20
        Me.btn_NBRAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_NBRAdd.Location = New System.Drawing.Point(168, 131)
        Me.btn_NBRAdd.Name = "btn_NBRAdd"
        Me.btn_NBRAdd.Size = New System.Drawing.Size(54, 24)
        Me.btn_NBRAdd.TabIndex = 25
        Me.btn_NBRAdd.Text = "增加"
        Me.btn_NBRAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_NBRAdd.UseVisualStyleBackColor = True
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(287, 178)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(58, 20)
        Me.Label60.TabIndex = 78
        Me.Label60.Text = "变更户口地址"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_BQHKDZ
        '
        Me.txt_BQHKDZ.Location = New System.Drawing.Point(346, 178)
        Me.txt_BQHKDZ.Name = "txt_BQHKDZ"
        Me.txt_BQHKDZ.Size = New System.Drawing.Size(65, 21)
        Me.txt_BQHKDZ.TabIndex = 18
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(287, 154)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(58, 20)
        Me.Label61.TabIndex = 76
        Me.Label61.Text = "卡  "
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_BQKZ
        '
        Me.txt_BQKZ.Location = New System.Drawing.Point(346, 154)
        Me.txt_BQKZ.Name = "txt_BQKZ"
        Me.txt_BQKZ.Size = New System.Drawing.Size(65, 21)
        Me.txt_BQKZ.TabIndex = 17
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(287, 130)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(58, 20)
        Me.Label50.TabIndex = 74
        Me.Label50.Text = "办公电话"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_tEL_1
        '
        Me.txt_tEL_1.Location = New System.Drawing.Point(346, 130)
        Me.txt_tEL_1.Name = "txt_tEL_1"
        Me.txt_tEL_1.Size = New System.Drawing.Size(65, 21)
        Me.txt_tEL_1.TabIndex = 16
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(285, 106)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(60, 20)
        Me.Label72.TabIndex = 72
        Me.Label72.Text = ""
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_HH
        '
        Me.txt_HH.Location = New System.Drawing.Point(346, 106)
        Me.txt_HH.Name = "txt_HH"
        Me.txt_HH.Size = New System.Drawing.Size(65, 21)
        Me.txt_HH.TabIndex = 15
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(268, 70)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(77, 20)
        Me.Label48.TabIndex = 70
        Me.Label48.Text = "户口来源"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_ZPLY
        '
        Me.txt_ZPLY.AcceptsReturn = True
        Me.txt_ZPLY.Location = New System.Drawing.Point(346, 69)
        Me.txt_ZPLY.Multiline = True
        Me.txt_ZPLY.Name = "txt_ZPLY"
        Me.txt_ZPLY.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_ZPLY.Size = New System.Drawing.Size(156, 34)
        Me.txt_ZPLY.TabIndex = 14
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(279, 45)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(66, 20)
        Me.Label46.TabIndex = 68
        Me.Label46.Text = "邮政编码"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_POSTALTEXT
        '
        Me.txt_POSTALTEXT.Location = New System.Drawing.Point(346, 45)
        Me.txt_POSTALTEXT.Name = "txt_POSTALTEXT"
        Me.txt_POSTALTEXT.Size = New System.Drawing.Size(122, 21)
        Me.txt_POSTALTEXT.TabIndex = 13
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(309, 21)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(36, 20)
        Me.Label45.TabIndex = 66
        Me.Label45.Text = "人口数"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_PersonNo
        '
        Me.txt_PersonNo.Location = New System.Drawing.Point(346, 21)
        Me.txt_PersonNo.Name = "txt_PersonNo"
        Me.txt_PersonNo.Size = New System.Drawing.Size(65, 21)
        Me.txt_PersonNo.TabIndex = 12
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(27, 243)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(66, 20)
        Me.Label56.TabIndex = 64
        Me.Label56.Text = "残废或类型"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_CZNL
        '
        Me.txt_CZNL.Location = New System.Drawing.Point(94, 243)
        Me.txt_CZNL.Name = "txt_CZNL"
        Me.txt_CZNL.Size = New System.Drawing.Size(122, 21)
        Me.txt_CZNL.TabIndex = 11
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(37, 205)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(56, 20)
        Me.Label40.TabIndex = 62
        Me.Label40.Text = "备    注"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_RemarkOut
        '
        Me.txt_RemarkOut.AcceptsReturn = True
        Me.txt_RemarkOut.Location = New System.Drawing.Point(94, 204)
        Me.txt_RemarkOut.Multiline = True
        Me.txt_RemarkOut.Name = "txt_RemarkOut"
        Me.txt_RemarkOut.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_RemarkOut.Size = New System.Drawing.Size(156, 34)
        Me.txt_RemarkOut.TabIndex = 10
        '
        'chk_GongSheng
        '
        Me.chk_GongSheng.AutoSize = True
        Me.chk_GongSheng.Location = New System.Drawing.Point(184, 184)
        Me.chk_GongSheng.Name = "chk_GongSheng"
        Me.chk_GongSheng.Size = New System.Drawing.Size(48, 16)
        Me.chk_GongSheng.TabIndex = 9
        Me.chk_GongSheng.Text = "时间供神"
        Me.chk_GongSheng.UseVisualStyleBackColor = True
        '
        'chk_Born
        '
        Me.chk_Born.AutoSize = True
        Me.chk_Born.Location = New System.Drawing.Point(184, 159)
        Me.chk_Born.Name = "chk_Born"
        Me.chk_Born.Size = New System.Drawing.Size(48, 16)
        Me.chk_Born.TabIndex = 7
        Me.chk_Born.Text = ""
        Me.chk_Born.UseVisualStyleBackColor = True
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(26, 181)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(65, 20)
        Me.Label52.TabIndex = 58
        Me.Label52.Text = "户员供神日"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'x_GongSheng
        '
        Me.x_GongSheng.CustomFormat = ""
        Me.x_GongSheng.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.x_GongSheng.Location = New System.Drawing.Point(94, 180)
        Me.x_GongSheng.Name = "x_GongSheng"
        Me.x_GongSheng.Size = New System.Drawing.Size(85, 21)
        Me.x_GongSheng.TabIndex = 8
        '
        'Label74
        '
        Me.Label74.Location = New System.Drawing.Point(37, 71)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(56, 20)
        Me.Label74.TabIndex = 56
        Me.Label74.Text = ""
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_tel_home
        '
        Me.txt_tel_home.AcceptsReturn = True
        Me.txt_tel_home.Location = New System.Drawing.Point(94, 70)
        Me.txt_tel_home.Multiline = True
        Me.txt_tel_home.Name = "txt_tel_home"
        Me.txt_tel_home.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_tel_home.Size = New System.Drawing.Size(156, 34)
        Me.txt_tel_home.TabIndex = 3
        '
        'cbb_ETHNIC
        '
        Me.cbb_ETHNIC.DisplayMember = ""
        Me.cbb_ETHNIC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbb_ETHNIC.FormattingEnabled = True
        Me.cbb_ETHNIC.Location = New System.Drawing.Point(94, 133)
        Me.cbb_ETHNIC.Name = "cbb_ETHNIC"
        Me.cbb_ETHNIC.Size = New System.Drawing.Size(68, 20)
        Me.cbb_ETHNIC.TabIndex = 5
        Me.cbb_ETHNIC.ValueMember = ""
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(16, 133)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(78, 20)
        Me.Label29.TabIndex = 44
        Me.Label29.Text = "民族"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(23, 157)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 20)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "出生年月日"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'x_born
        '
        Me.x_born.CustomFormat = ""
        Me.x_born.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.x_born.Location = New System.Drawing.Point(94, 156)
        Me.x_born.Name = "x_born"
        Me.x_born.Size = New System.Drawing.Size(85, 21)
        Me.x_born.TabIndex = 6
        '
        'cbb_Sex
        '
        Me.cbb_Sex.DisplayMember = ""
        Me.cbb_Sex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbb_Sex.FormattingEnabled = True
        Me.cbb_Sex.Location = New System.Drawing.Point(94, 47)
        Me.cbb_Sex.Name = "cbb_Sex"
        Me.cbb_Sex.Size = New System.Drawing.Size(68, 20)
        Me.cbb_Sex.TabIndex = 2
        Me.cbb_Sex.ValueMember = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(35, 47)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 20)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "性刔"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chk_IsAddcency
        '
        Me.chk_IsAddcency.AutoSize = True
        Me.chk_IsAddcency.Location = New System.Drawing.Point(310, 257)
        Me.chk_IsAddcency.Name = "chk_IsAddcency"
        Me.chk_IsAddcency.Size = New System.Drawing.Size(96, 16)
        Me.chk_IsAddcency.TabIndex = 20
        Me.chk_IsAddcency.Text = "是否单元"
        Me.chk_IsAddcency.UseVisualStyleBackColor = True
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(298, 204)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(47, 20)
        Me.Label59.TabIndex = 20
        Me.Label59.Text = "变更后综合"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_BQZHZG
        '
        Me.txt_BQZHZG.AcceptsReturn = True
        Me.txt_BQZHZG.Location = New System.Drawing.Point(346, 203)
        Me.txt_BQZHZG.Multiline = True
        Me.txt_BQZHZG.Name = "txt_BQZHZG"
        Me.txt_BQZHZG.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_BQZHZG.Size = New System.Drawing.Size(156, 40)
        Me.txt_BQZHZG.TabIndex = 19
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Location = New System.Drawing.Point(167, 47)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(12, 20)
        Me.Label19.TabIndex = 15
        Me.Label19.Text = ""
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(27, 108)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(66, 20)
        Me.Label20.TabIndex = 10
        Me.Label20.Text = ""
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_ZPHM
        '
        Me.txt_ZPHM.Location = New System.Drawing.Point(94, 108)
        Me.txt_ZPHM.Name = "txt_ZPHM"
        Me.txt_ZPHM.Size = New System.Drawing.Size(122, 21)
        Me.txt_ZPHM.TabIndex = 4
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Red
        Me.Label21.Location = New System.Drawing.Point(194, 23)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(12, 20)
        Me.Label21.TabIndex = 9
        Me.Label21.Text = ""
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(29, 22)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(64, 20)
        Me.Label30.TabIndex = 7
        Me.Label30.Text = ""
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_SecondName
        '
        Me.txt_SecondName.Location = New System.Drawing.Point(94, 22)
        Me.txt_SecondName.Name = "txt_SecondName"
        Me.txt_SecondName.Size = New System.Drawing.Size(94, 21)
        Me.txt_SecondName.TabIndex = 1
        '
        'TabPage18
        '
        Me.TabPage18.Controls.Add(Me.btn_delete)
        Me.TabPage18.Controls.Add(Me.chk_IsCell)
        Me.TabPage18.Controls.Add(Me.btn_PIC)
        Me.TabPage18.Controls.Add(Me.txt_PicPath)
        Me.TabPage18.Controls.Add(Me.pic_Pic4)
        Me.TabPage18.Location = New System.Drawing.Point(4, 22)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage18.Size = New System.Drawing.Size(527, 292)
        Me.TabPage18.TabIndex = 2
        Me.TabPage18.Text = "屋主信息"
        Me.TabPage18.UseVisualStyleBackColor = True
        '
        'btn_delete
        '
        Me.btn_delete.AccessibleDescription = ""
        Me.btn_delete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_delete.Location = New System.Drawing.Point(433, 251)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Size = New System.Drawing.Size(72, 24)
        Me.btn_delete.TabIndex = 8
        Me.btn_delete.Text = "删除"
        Me.btn_delete.UseVisualStyleBackColor = True
        '
        'chk_IsCell
        '
        Me.chk_IsCell.AutoSize = True
        Me.chk_IsCell.Location = New System.Drawing.Point(433, 256)
        Me.chk_IsCell.Name = "chk_IsCell"
        Me.chk_IsCell.Size = New System.Drawing.Size(72, 16)
        Me.chk_IsCell.TabIndex = 4
        Me.chk_IsCell.Text = "是否住户"
        Me.chk_IsCell.UseVisualStyleBackColor = True
        '
        'btn_PIC
        '
        Me.btn_PIC.AccessibleDescription = ""
        Me.btn_PIC.Image = My.Resources.AppIcon_11
        Me.btn_PIC.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_PIC.Location = New System.Drawing.Point(352, 251)
        Me.btn_PIC.Name = "btn_PIC"
        Me.btn_PIC.Size = New System.Drawing.Size(75, 24)
        Me.btn_PIC.TabIndex = 3
        Me.btn_PIC.Text = "照片"
        Me.btn_PIC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_PIC.UseVisualStyleBackColor = True
        '
        'txt_PicPath
        '
        Me.txt_PicPath.Location = New System.Drawing.Point(20, 252)
        Me.txt_PicPath.Name = "txt_PicPath"
        Me.txt_PicPath.ReadOnly = True
        Me.txt_PicPath.Size = New System.Drawing.Size(326, 21)
        Me.txt_PicPath.TabIndex = 2
        '
        'pic_Pic4
        '
        Me.pic_Pic4.Location = New System.Drawing.Point(20, 23)
        Me.pic_Pic4.Name = "pic_Pic4"
        Me.pic_Pic4.Size = New System.Drawing.Size(485, 215)
        Me.pic_Pic4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Pic4.TabIndex = 7
        Me.pic_Pic4.TabStop = False
        '
        'TabPage17
        '
        Me.TabPage17.Controls.Add(Me.Label31)
        Me.TabPage17.Controls.Add(Me.txt_AreaCode)
        Me.TabPage17.Controls.Add(Me.Label33)
        Me.TabPage17.Controls.Add(Me.txt_SecondNO)
        Me.TabPage17.Controls.Add(Me.Label38)
        Me.TabPage17.Controls.Add(Me.txt_FirstName)
        Me.TabPage17.Controls.Add(Me.Label42)
        Me.TabPage17.Controls.Add(Me.txt_FirstNo)
        Me.TabPage17.Location = New System.Drawing.Point(4, 22)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage17.Size = New System.Drawing.Size(527, 292)
        Me.TabPage17.TabIndex = 1
        Me.TabPage17.Tag = "户主信息"
        Me.TabPage17.Text = "户员信息"
        Me.TabPage17.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(206, 52)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(61, 20)
        Me.Label31.TabIndex = 11
        Me.Label31.Text = ""
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_AreaCode
        '
        Me.txt_AreaCode.Location = New System.Drawing.Point(268, 52)
        Me.txt_AreaCode.Name = "txt_AreaCode"
        Me.txt_AreaCode.ReadOnly = True
        Me.txt_AreaCode.Size = New System.Drawing.Size(126, 21)
        Me.txt_AreaCode.TabIndex = 4
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(23, 53)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(54, 20)
        Me.Label33.TabIndex = 9
        Me.Label33.Text = ""
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_SecondNO
        '
        Me.txt_SecondNO.Location = New System.Drawing.Point(78, 53)
        Me.txt_SecondNO.Name = "txt_SecondNO"
        Me.txt_SecondNO.ReadOnly = True
        Me.txt_SecondNO.Size = New System.Drawing.Size(122, 21)
        Me.txt_SecondNO.TabIndex = 3
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(220, 23)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(47, 20)
        Me.Label38.TabIndex = 7
        Me.Label38.Text = ""
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_FirstName
        '
        Me.txt_FirstName.Location = New System.Drawing.Point(268, 23)
        Me.txt_FirstName.Name = "txt_FirstName"
        Me.txt_FirstName.ReadOnly = True
        Me.txt_FirstName.Size = New System.Drawing.Size(126, 21)
        Me.txt_FirstName.TabIndex = 2
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(30, 24)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(47, 20)
        Me.Label42.TabIndex = 5
        Me.Label42.Text = ""
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_FirstNo
        '
        Me.txt_FirstNo.Location = New System.Drawing.Point(78, 24)
        Me.txt_FirstNo.Name = "txt_FirstNo"
        Me.txt_FirstNo.ReadOnly = True
        Me.txt_FirstNo.Size = New System.Drawing.Size(122, 21)
        Me.txt_FirstNo.TabIndex = 1
        '
        'btn_BPZC
        '
        Me.btn_BPZC.Image = My.Resources.AppIcon_87
        Me.btn_BPZC.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_BPZC.Location = New System.Drawing.Point(444, 333)
        Me.btn_BPZC.Name = "btn_BPZC"
        Me.btn_BPZC.Size = New System.Drawing.Size(80, 24)
        Me.btn_BPZC.TabIndex = 24
        Me.btn_BPZC.Text = ""
        Me.btn_BPZC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_BPZC.UseVisualStyleBackColor = True
        '
        'btn_Update
        '
        Me.btn_Update.Image = My.Resources.AppIcon_08
        Me.btn_Update.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Update.Location = New System.Drawing.Point(356, 333)
        Me.btn_Update.Name = "btn_Update"
        Me.btn_Update.Size = New System.Drawing.Size(77, 24)
        Me.btn_Update.TabIndex = 23
        Me.btn_Update.Text = "数据更新"
        Me.btn_Update.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Update.UseVisualStyleBackColor = True
        '
        'btn_Shence
        '
        Me.btn_Shence.Image = My.Resources.AppIcon_16
        Me.btn_Shence.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Shence.Location = New System.Drawing.Point(267, 333)
        Me.btn_Shence.Name = "btn_Shence"
        Me.btn_Shence.Size = New System.Drawing.Size(78, 24)
        Me.btn_Shence.TabIndex = 22
        Me.btn_Shence.Text = ""
        Me.btn_Shence.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Shence.UseVisualStyleBackColor = True
        '
        'btn_save
        '
        Me.btn_save.Image = My.Resources.AppIcon_67
        Me.btn_save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_save.Location = New System.Drawing.Point(179, 333)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(78, 24)
        Me.btn_save.TabIndex = 21
        Me.btn_save.Text = "保存修改"
        Me.btn_save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'Frm_House_Edit
        '
        Me.AcceptButton = Me.btn_save
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(543, 366)
        Me.Controls.Add(Me.btn_BPZC)
        Me.Controls.Add(Me.btn_Update)
        Me.Controls.Add(Me.btn_Shence)
        Me.Controls.Add(Me.btn_save)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_House_Edit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "房屋编辑"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage16.ResumeLayout(False)
        Me.TabPage16.PerformLayout()
        Me.TabPage18.ResumeLayout(False)
        Me.TabPage18.PerformLayout()
        CType(Me.pic_Pic4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage17.ResumeLayout(False)
        Me.TabPage17.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage16 As System.Windows.Forms.TabPage
    Friend WithEvents btn_NBRAdd As System.Windows.Forms.Button
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents txt_BQHKDZ As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents txt_BQKZ As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txt_tEL_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents txt_HH As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txt_ZPLY As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txt_POSTALTEXT As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txt_PersonNo As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents txt_CZNL As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txt_RemarkOut As System.Windows.Forms.TextBox
    Friend WithEvents chk_GongSheng As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Born As System.Windows.Forms.CheckBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents x_GongSheng As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents txt_tel_home As System.Windows.Forms.TextBox
    Friend WithEvents cbb_ETHNIC As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents x_born As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbb_Sex As System.Windows.Forms.ComboBox
    Friend WithEvents chk_IsAddcency As System.Windows.Forms.CheckBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents txt_BQZHZG As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txt_ZPHM As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txt_SecondName As System.Windows.Forms.TextBox
    Friend WithEvents TabPage18 As System.Windows.Forms.TabPage
    Friend WithEvents btn_delete As System.Windows.Forms.Button
    Friend WithEvents chk_IsCell As System.Windows.Forms.CheckBox
    Friend WithEvents btn_PIC As System.Windows.Forms.Button
    Friend WithEvents txt_PicPath As System.Windows.Forms.TextBox
    Friend WithEvents pic_Pic4 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage17 As System.Windows.Forms.TabPage
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txt_AreaCode As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txt_SecondNO As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txt_FirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txt_FirstNo As System.Windows.Forms.TextBox
    Friend WithEvents btn_BPZC As System.Windows.Forms.Button
    Friend WithEvents btn_Update As System.Windows.Forms.Button
    Friend WithEvents btn_Shence As System.Windows.Forms.Button
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TabPageHouse As System.Windows.Forms.TabPage
    Friend WithEvents lbl_txtHouseNo As System.Windows.Forms.Label
    Friend WithEvents txtHouseNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_cboHouseType As System.Windows.Forms.Label
    Friend WithEvents cboHouseType As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboHouseUse As System.Windows.Forms.Label
    Friend WithEvents cboHouseUse As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboMemberId As System.Windows.Forms.Label
    Friend WithEvents cboMemberId As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_txtAddress As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtStructure As System.Windows.Forms.Label
    Friend WithEvents txtStructure As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtOrientation As System.Windows.Forms.Label
    Friend WithEvents txtOrientation As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtFloor As System.Windows.Forms.Label
    Friend WithEvents txtFloor As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtFloorCount As System.Windows.Forms.Label
    Friend WithEvents txtFloorCount As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtPropertyRightNo As System.Windows.Forms.Label
    Friend WithEvents txtPropertyRightNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtLandNo As System.Windows.Forms.Label
    Friend WithEvents txtLandNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtPrice As System.Windows.Forms.Label
    Friend WithEvents txtPrice As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtBuildingArea As System.Windows.Forms.Label
    Friend WithEvents txtBuildingArea As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtUsableArea As System.Windows.Forms.Label
    Friend WithEvents txtUsableArea As System.Windows.Forms.TextBox
    Friend WithEvents lbl_dtpRegisterDate As System.Windows.Forms.Label
    Friend WithEvents dtpRegisterDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkAddFamilyMember As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_dtpCheckDate As System.Windows.Forms.Label
    Friend WithEvents dtpCheckDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkHasCheckDate As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsValid As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_txtVoucherFile As System.Windows.Forms.Label
    Friend WithEvents txtVoucherFile As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtNumber1 As System.Windows.Forms.Label
    Friend WithEvents txtNumber1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtNumber2 As System.Windows.Forms.Label
    Friend WithEvents txtNumber2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtNumber3 As System.Windows.Forms.Label
    Friend WithEvents txtNumber3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtNumber4 As System.Windows.Forms.Label
    Friend WithEvents txtNumber4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtField1 As System.Windows.Forms.Label
    Friend WithEvents txtField1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtField2 As System.Windows.Forms.Label
    Friend WithEvents txtField2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtField3 As System.Windows.Forms.Label
    Friend WithEvents txtField3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtField4 As System.Windows.Forms.Label
    Friend WithEvents txtField4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtField5 As System.Windows.Forms.Label
    Friend WithEvents txtField5 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtField6 As System.Windows.Forms.Label
    Friend WithEvents txtField6 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtField7 As System.Windows.Forms.Label
    Friend WithEvents txtField7 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtField8 As System.Windows.Forms.Label
    Friend WithEvents txtField8 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtField9 As System.Windows.Forms.Label
    Friend WithEvents txtField9 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtField10 As System.Windows.Forms.Label
    Friend WithEvents txtField10 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtField11 As System.Windows.Forms.Label
    Friend WithEvents txtField11 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtField12 As System.Windows.Forms.Label
    Friend WithEvents txtField12 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtField13 As System.Windows.Forms.Label
    Friend WithEvents txtField13 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtField14 As System.Windows.Forms.Label
    Friend WithEvents txtField14 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_cmbOption As System.Windows.Forms.Label
    Friend WithEvents cmbOption As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cmbLookup As System.Windows.Forms.Label
    Friend WithEvents cmbLookup As System.Windows.Forms.ComboBox
    Friend WithEvents chkOption As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_dtpDate1 As System.Windows.Forms.Label
    Friend WithEvents dtpDate1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_dtpDate2 As System.Windows.Forms.Label
    Friend WithEvents dtpDate2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_txtUniqueCode As System.Windows.Forms.Label
    Friend WithEvents txtUniqueCode As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtRecipientName As System.Windows.Forms.Label
    Friend WithEvents txtRecipientName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtRecipientFamily As System.Windows.Forms.Label
    Friend WithEvents txtRecipientFamily As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtRecipientFather As System.Windows.Forms.Label
    Friend WithEvents txtRecipientFather As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtMemberName As System.Windows.Forms.Label
    Friend WithEvents txtMemberName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtNationalCode As System.Windows.Forms.Label
    Friend WithEvents txtNationalCode As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtRecipientPlace As System.Windows.Forms.Label
    Friend WithEvents txtRecipientPlace As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtIdNumber As System.Windows.Forms.Label
    Friend WithEvents txtIdNumber As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtIssuePlace As System.Windows.Forms.Label
    Friend WithEvents txtIssuePlace As System.Windows.Forms.TextBox
    Friend WithEvents lbl_mtbRecipientTel As System.Windows.Forms.Label
    Friend WithEvents mtbRecipientTel As System.Windows.Forms.TextBox
    Friend WithEvents lbl_mtbRecipientCellNumber As System.Windows.Forms.Label
    Friend WithEvents mtbRecipientCellNumber As System.Windows.Forms.TextBox
    Friend WithEvents lbl_mtbRecipientPhone As System.Windows.Forms.Label
    Friend WithEvents mtbRecipientPhone As System.Windows.Forms.TextBox
    Friend WithEvents lbl_mtbConstructorCellNumber As System.Windows.Forms.Label
    Friend WithEvents mtbConstructorCellNumber As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtConstructorName As System.Windows.Forms.Label
    Friend WithEvents txtConstructorName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_mtbConstructorTel As System.Windows.Forms.Label
    Friend WithEvents mtbConstructorTel As System.Windows.Forms.TextBox
    Friend WithEvents lbl_mtbVoucherNumber As System.Windows.Forms.Label
    Friend WithEvents mtbVoucherNumber As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtVoucherDescription As System.Windows.Forms.Label
    Friend WithEvents txtVoucherDescription As System.Windows.Forms.TextBox
    Friend WithEvents lbl_rtbHouseAddress As System.Windows.Forms.Label
    Friend WithEvents rtbHouseAddress As System.Windows.Forms.RichTextBox
    Friend WithEvents lbl_TextBox1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtSearch As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents lbl_DTPRecipientrBirthday As System.Windows.Forms.Label
    Friend WithEvents DTPRecipientrBirthday As System.Windows.Forms.DateTimePicker
    Friend WithEvents chbRecipientBirthday As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_DTPAttachmentDate As System.Windows.Forms.Label
    Friend WithEvents DTPAttachmentDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chbAttachmentDate As System.Windows.Forms.CheckBox
    Friend WithEvents rdRecipient As System.Windows.Forms.RadioButton
    Friend WithEvents chk_inputing_status As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_TB_HOUSE_ADDR As System.Windows.Forms.Label
    Friend WithEvents TB_HOUSE_ADDR As System.Windows.Forms.TextBox
    Friend WithEvents lbl_BX_HOUSE_ADDR_BASE As System.Windows.Forms.Label
    Friend WithEvents BX_HOUSE_ADDR_BASE As System.Windows.Forms.TextBox
    Friend WithEvents lbl_BX_HOUSE_ADDR_GOLD As System.Windows.Forms.Label
    Friend WithEvents BX_HOUSE_ADDR_GOLD As System.Windows.Forms.TextBox
    Friend WithEvents lbl_BX_HOUSE_ADDR_BUILD_NO As System.Windows.Forms.Label
    Friend WithEvents BX_HOUSE_ADDR_BUILD_NO As System.Windows.Forms.TextBox
    Friend WithEvents lbl_BX_HOUSE_ADDR_FAMILY_NO As System.Windows.Forms.Label
    Friend WithEvents BX_HOUSE_ADDR_FAMILY_NO As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TB_VOUCHER_NAME As System.Windows.Forms.Label
    Friend WithEvents TB_VOUCHER_NAME As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btn_select_person As System.Windows.Forms.Button
    Friend WithEvents btn_select_pic As System.Windows.Forms.Button
    Friend WithEvents btn_select_vice As System.Windows.Forms.Button
    Friend WithEvents btn_view_vice As System.Windows.Forms.Button
    Friend WithEvents lbl_HideBtn As System.Windows.Forms.Label
    Friend WithEvents HideBtn As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CancelBtn As System.Windows.Forms.Label
    Friend WithEvents CancelBtn As System.Windows.Forms.TextBox
    Friend WithEvents PB_HOUSE_PIC As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
