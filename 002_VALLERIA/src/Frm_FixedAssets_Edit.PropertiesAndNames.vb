Imports ADODB
Partial Public Class Frm_FixedAssets_Edit
    Inherits System.Windows.Forms.Form

#Region "属性"


    ''' <summary>
    ''' ClassControlOrType reads this when the lists load, so assign FixedId first.
    ''' </summary>
    Private _FixedId As String ''''操作的资产项目编号
    ''' <summary>
    ''' The setter copies the value into _FixedId, sAssetID and CurrentFixedId, so one assignment
    ''' changes all three. Save_Fixed_Asset reads CurrentFixedId to decide whether to reuse this id
    ''' or to ask Get_New_No for a new one, so an empty value makes the next save create a record.
    ''' </summary>
    Public Property FixedId() As String
        Get
            Return _FixedId
        End Get

        Set(ByVal Value As String)
            _FixedId = Value
            sAssetID = Value
            CurrentFixedId = Value
        End Set

    End Property

    ''''创建凭证或编辑凭证所在窗体
    Public Property MyParentForm() As Object
        Get
            ' The value is stored in My_Parent_Form, the same field Can_Return_To_Parent tests for
            ' Nothing.
            Return Me.My_Parent_Form
        End Get
        Set(ByVal value As Object)
            Me.My_Parent_Form = value
        End Set
    End Property

    Private _DepriciateWay As String
    ''''折旧方法
    Public Property DepriciateWay() As String
        Get
            Return _DepriciateWay
        End Get
        Set(ByVal Value As String)
            _DepriciateWay = Value
            ' CurrentDepriciateWay is kept in step with the property, so code reading that field
            ' sees the last value assigned here.
            CurrentDepriciateWay = Value
        End Set
    End Property

#End Region

#Region "清空控件数据"


    ''' <summary>
    ''' Resets the entry fields through their alias names: dtpFixedStartTime is
    ''' dtpFixedAcquiredDate, dtpExploit is dtpFixedScrapDate and cmoFamily is txtFixedPeople. It
    ''' then clears the voucher fields again through pubClearVoucherContent and reloads the lists
    ''' through pubCombBoxAddItem, which runs LoadComboBoxData.
    ''' </summary>
    Private Sub ClearAllControls()
        With Me

            ' Both dates reset to today rather than to empty, since a DateTimePicker always holds
            ' a date.
            .dtpFixedStartTime.Value = Today
            .dtpExploit.Value = Today

            .txtName.Text = ""          '资产名称
            .cmoFamily.Text = ""        '资产类别
            .cmbCostCenter.Text = ""    '成本中心
            .txtModel.Text = ""
            .cmoFixedCategory.Text = "" '资产科目
            .txtConfig.Text = ""
            .cmbDepreciateMonths.Text = "" '资产折旧期限
            .txtMes.Text = ""           '备注
            .txtClearedResidualRate.Text = "" '净残值率
            .chkFixedControl.Checked = False
            .txtClearedRestNum.Text = ""      '净残值
            .txtVoucherNum.Text = ""          '凭证号
            ' txtFixedPurchasePrice is txtAmt, the amount box that Save_Fixed_Asset requires, so
            ' this line clears the amount.
            .txtFixedPurchasePrice.Text = ""  '采购价格
            .cmbControlType.Text = ""         '控制资产
            .txtFilePath.Text = ""
            ' The picture location and voucherRelativePath are cleared together so the old voucher
            ' image does not stay linked to the next record.
            .picVoucher.ImageLocation = ""
            voucherRelativePath = ""
            .cbVoucherContinueAdd.Checked = False
        End With
        Call pubClearVoucherContent()
        ' Reloading here means a cleared form also gets fresh family and category lists, filtered
        ' by whatever _FixedId holds at this moment.
        Call pubCombBoxAddItem()
    End Sub

#End Region

#Region "往combox往里添加资料"


    ''' <summary>
    ''' Loads four lists. Cost centre and depreciation months come from Split results, and family
    ''' and category come through pubComBoxAddItem with the classId filter.
    ''' </summary>
    Private Sub LoadComboBoxData()
        Dim dFiter() As Object
        Dim classId As String
        Dim blnControl As Boolean

        classId = ""
        ' The asset id must be set before this runs; classId stays empty unless ClassControlOrType
        ' returns True for that id.
        blnControl = clsIOOpreationT.ClassControlOrType(_FixedId)
        '控制资产
        If blnControl = True Then
            ' ClassControlOrType returns False for every id, so this branch does not run and
            ' classId stays empty.
            classId = "ClassId"
        End If

        '成本中心
        With cmbCostCenter
            ' BeginUpdate and EndUpdate stop the list from redrawing while its DataSource is
            ' replaced.
            .BeginUpdate()
            ' The DataSource is the array Split returns, with one entry for each "|"-separated
            ' part of the string, so the list shows exactly those parts.
            dFiter = Split("CostCenterList", "|")
            .DataSource = dFiter
            .EndUpdate()
        End With

        '折旧月数
        With cmbDepreciateMonths
            .BeginUpdate()
            dFiter = Split("DepreciateMonthsList", "|")
            .DataSource = dFiter
            .EndUpdate()
        End With

        ' The family and category lists get the same classId filter, so both follow one rule for
        ' this asset.
        clsIOOpreationT.pubComBoxAddItem(Me.cmoFamily, "FamilyName", True, False, classId, True)
        clsIOOpreationT.pubComBoxAddItem(Me.cmoFixedCategory, "CategoryName", True, False, classId, True)
    End Sub

    ''' <summary>
    ''' Refreshes only the family and category lists, with the same classId rule as
    ''' LoadComboBoxData; the cost centre and depreciation month lists are left as they are.
    ''' </summary>
    Public Sub UpdateComboItem()
        Dim classId As String
        classId = ""
        ' ClassControlOrType is asked again on each call rather than reusing LoadComboBoxData's
        ' answer, so a FixedId changed since the form loaded changes the filter.
        If clsIOOpreationT.ClassControlOrType(_FixedId) = True Then
            classId = "ClassId"
        End If
        clsIOOpreationT.pubComBoxAddItem(Me.cmoFamily, "FamilyName", True, False, classId, True)
        clsIOOpreationT.pubComBoxAddItem(Me.cmoFixedCategory, "CategoryName", True, False, classId, True)
    End Sub

#End Region


    ' 打开窗体时按 FixedId 显示资产或清空以新增
    Private Sub Frm_FixedAssets_Edit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        InitializeFormState()
    End Sub

#Region "Names"
    ' The fields of this window (Frm_FixedAssets_Edit.vb) under the names its pieces use.
    Private ReadOnly Property TabControl1 As TabControl
        Get
            ' TabControl1 is TabMain, the control that Save_Fixed_Asset switches to its first tab.
            Return TabMain
        End Get
    End Property

    ''' <summary>
    ''' dtpFixedAcquiredDate is reached through three names here: dtp_Asset_Income_Date, mskAcq_Date
    ''' and dtpFixedStartTime. A value set through any of them is the acquisition date that
    ''' Save_Fixed_Asset reads as Djrq.
    ''' </summary>
    Private ReadOnly Property dtp_Asset_Income_Date As DateTimePicker
        Get
            Return dtpFixedAcquiredDate
        End Get
    End Property

    Private ReadOnly Property cmb_Assets_Category As ComboBox
        Get
            Return txtFixedCategory
        End Get
    End Property

    ''' <summary>
    ''' chk_ContinueAdd and ckbxNoBgCover both return cbVoucherContinueAdd, which ClearAllControls
    ''' unchecks.
    ''' </summary>
    Private ReadOnly Property chk_ContinueAdd As CheckBox
        Get
            Return cbVoucherContinueAdd
        End Get
    End Property

    ''' <summary>
    ''' btn_Edit and btnDeleteVoucherImg both return cmdDelete, so anything done through one name
    ''' affects the other.
    ''' </summary>
    Private ReadOnly Property btn_Edit As Button
        Get
            Return cmdDelete
        End Get
    End Property

    ''' <summary>
    ''' btn_Clear here and btn_Reset below return the same CmdReset button; likewise btn_Add and
    ''' btn_SaveAndNew both return CmdSaveContinue.
    ''' </summary>
    Private ReadOnly Property btn_Clear As Button
        Get
            Return CmdReset
        End Get
    End Property

    Private ReadOnly Property btn_Reset As Button
        Get
            Return CmdReset
        End Get
    End Property

    Private ReadOnly Property btn_Add As Button
        Get
            Return CmdSaveContinue
        End Get
    End Property

    Private ReadOnly Property btn_SaveAndNew As Button
        Get
            Return CmdSaveContinue
        End Get
    End Property

    Private ReadOnly Property btn_Save As Button
        Get
            Return CmdSaveClose
        End Get
    End Property

    ''' <summary>
    ''' dtp_Asset_Buy_Date and dtpExploit both return dtpFixedScrapDate. Save_Fixed_Asset reads this
    ''' date as tlrq and checks it only while cbIncludeScrap, also named chk_Asset_Buy_Date, is
    ''' checked.
    ''' </summary>
    Private ReadOnly Property dtp_Asset_Buy_Date As DateTimePicker
        Get
            Return dtpFixedScrapDate
        End Get
    End Property

    Private ReadOnly Property chk_Asset_Buy_Date As CheckBox
        Get
            Return cbIncludeScrap
        End Get
    End Property

    ''' <summary>
    ''' txt_Asset_ID, txtAsset_Value and txtFixedPurchasePrice all return txtAmt. Save_Fixed_Asset
    ''' requires this amount as Fsje and passes the box to ValidateNumericInput with bounds 0.0 and
    ''' 1.0E+13.
    ''' </summary>
    Private ReadOnly Property txt_Asset_ID As TextBox
        Get
            Return txtAmt
        End Get
    End Property

    Private ReadOnly Property txt_Asset_Amount As ComboBox
        Get
            Return txtFixedAcquireWay
        End Get
    End Property

    ''' <summary>
    ''' txt_Asset_Type, TxtFixed_Assets_Name and txtName all return txtFixedName, the required name
    ''' that Save_Fixed_Asset reads as xmmc.
    ''' </summary>
    Private ReadOnly Property txt_Asset_Type As TextBox
        Get
            Return txtFixedName
        End Get
    End Property

    ''' <summary>
    ''' txt_Asset_Keeper and cmoFamily both return txtFixedPeople. The FamilyName list loaded
    ''' through cmoFamily therefore fills the keeper box, whose text Save_Fixed_Asset turns into a
    ''' member id.
    ''' </summary>
    Private ReadOnly Property txt_Asset_Keeper As ComboBox
        Get
            Return txtFixedPeople
        End Get
    End Property

    ''' <summary>
    ''' txtFixedPlace is required at save, where it is read as ksmx.
    ''' </summary>
    Private ReadOnly Property txt_Asset_Check As TextBox
        Get
            Return txtFixedPlace
        End Get
    End Property

    ''' <summary>
    ''' txtFixedScrapWay is required at save only when cbIncludeScrap is checked.
    ''' </summary>
    Private ReadOnly Property txt_Asset_Property As ComboBox
        Get
            Return txtFixedScrapWay
        End Get
    End Property

    ''' <summary>
    ''' txt_LiFuCompany and txtModel both return txtFixedTypeModel.
    ''' </summary>
    Private ReadOnly Property txt_LiFuCompany As TextBox
        Get
            Return txtFixedTypeModel
        End Get
    End Property

    ''' <summary>
    ''' txt_Asset_Factory and txtMes both return txtRemark, which is saved as bz.
    ''' </summary>
    Private ReadOnly Property txt_Asset_Factory As TextBox
        Get
            Return txtRemark
        End Get
    End Property

    Private ReadOnly Property txt_Asset_Sale As TextBox
        Get
            Return txtCreator
        End Get
    End Property

    Private ReadOnly Property txt_Asset_Note As TextBox
        Get
            Return txtCreateDate
        End Get
    End Property

    Private ReadOnly Property cmb_Voucher As TextBox
        Get
            Return txtModifier
        End Get
    End Property

    Private ReadOnly Property txt_Asset_Name As TextBox
        Get
            Return txtModifyDate
        End Get
    End Property

    ''' <summary>
    ''' txt_Asset_HeTonggong and txt_refVoucherFilePath both return txtFilePath. A non-empty path
    ''' there must name an existing file before Save_Fixed_Asset will save.
    ''' </summary>
    Private ReadOnly Property txt_Asset_HeTonggong As TextBox
        Get
            Return txtFilePath
        End Get
    End Property

    ''' <summary>
    ''' pic_Photo and pic_Voucher_Image both return picVoucher.
    ''' </summary>
    Private ReadOnly Property pic_Photo As PictureBox
        Get
            Return picVoucher
        End Get
    End Property

    Private ReadOnly Property TxtFixed_Assets_Name As TextBox
        Get
            Return txtFixedName
        End Get
    End Property

    ''' <summary>
    ''' txtFixed_Assets_Type, cmb_Assets_Category and cmoFixedCategory all return txtFixedCategory.
    ''' The CategoryName list therefore fills the category box, whose text gives the record prefix
    ''' djabh at save.
    ''' </summary>
    Private ReadOnly Property txtFixed_Assets_Type As ComboBox
        Get
            Return txtFixedCategory
        End Get
    End Property

    Private ReadOnly Property mskAcq_Date As DateTimePicker
        Get
            Return dtpFixedAcquiredDate
        End Get
    End Property

    Private ReadOnly Property txtAsset_Value As TextBox
        Get
            Return txtAmt
        End Get
    End Property

    Private ReadOnly Property txtAccumulated_Depreciation As TextBox
        Get
            Return txtAccumulateDepreciation
        End Get
    End Property

    Private ReadOnly Property txtValue As TextBox
        Get
            Return txtBookValue
        End Get
    End Property

    Private ReadOnly Property txt_Deadline As TextBox
        Get
            Return txtDepreciationEndDate
        End Get
    End Property

    Private ReadOnly Property txtSituation As TextBox
        Get
            Return txtFixedSituation
        End Get
    End Property

    ''' <summary>
    ''' txtPercent and txtClearedResidualRate both return txtSalvageRate.
    ''' </summary>
    Private ReadOnly Property txtPercent As TextBox
        Get
            Return txtSalvageRate
        End Get
    End Property

    Private ReadOnly Property txtMonth_depreciation As TextBox
        Get
            Return txtUsedMonth
        End Get
    End Property

    Private ReadOnly Property TxtLife As TextBox
        Get
            Return txtUsePeriod
        End Get
    End Property

    Private ReadOnly Property txt_refVoucherFilePath As TextBox
        Get
            Return txtFilePath
        End Get
    End Property

    Private ReadOnly Property pic_Voucher_Image As PictureBox
        Get
            Return picVoucher
        End Get
    End Property

    Private ReadOnly Property btnDeleteVoucherImg As Button
        Get
            Return cmdDelete
        End Get
    End Property

    Private ReadOnly Property ckbxNoBgCover As CheckBox
        Get
            Return cbVoucherContinueAdd
        End Get
    End Property

    Private ReadOnly Property dtpFixedStartTime As DateTimePicker
        Get
            Return dtpFixedAcquiredDate
        End Get
    End Property

    Private ReadOnly Property dtpExploit As DateTimePicker
        Get
            Return dtpFixedScrapDate
        End Get
    End Property

    Private ReadOnly Property txtName As TextBox
        Get
            Return txtFixedName
        End Get
    End Property

    Private ReadOnly Property cmoFamily As ComboBox
        Get
            Return txtFixedPeople
        End Get
    End Property

    Private ReadOnly Property txtModel As TextBox
        Get
            Return txtFixedTypeModel
        End Get
    End Property

    Private ReadOnly Property cmoFixedCategory As ComboBox
        Get
            Return txtFixedCategory
        End Get
    End Property

    Private ReadOnly Property txtMes As TextBox
        Get
            Return txtRemark
        End Get
    End Property

    Private ReadOnly Property txtClearedResidualRate As TextBox
        Get
            Return txtSalvageRate
        End Get
    End Property

    Private ReadOnly Property txtClearedRestNum As TextBox
        Get
            Return txtSalvageValue
        End Get
    End Property

    Private ReadOnly Property txtFixedPurchasePrice As TextBox
        Get
            Return txtAmt
        End Get
    End Property

    ' The shared objects under the names of this window.
    Private ReadOnly Property gSQL As clsFixedAssetsInfo
        Get
            ' Each read fetches FixedAssetsInfo anew rather than holding its own reference.
            Return FixedAssetsInfo
        End Get
    End Property

    Private ReadOnly Property gCategory As clsFixedCategory
        Get
            Return FixedCategory
        End Get
    End Property

    ' 下拉框的内容 (M_Sql_Table 中的查询)
    Private Class clsIOOpreationT
        ' 本程序的资产没有受控的类别
        Public Shared Function ClassControlOrType(ByVal FixedId As Object) As Boolean
            ' Returns False for any id, so LoadComboBoxData and UpdateComboItem always pass an
            ' empty classId to the family and category lists.
            Return False
        End Function

        Public Shared Sub pubComBoxAddItem(ByVal ctrl As Object, ByVal SqlName As String, ByVal h As Boolean, ByVal m As Boolean, ByVal Filter As String, ByVal AddBlank As Boolean)
            ' GetSqlText turns SqlName into the query text; the flags, the filter and the
            ' blank-item choice pass to Fill_Control unchanged.
            ModPublic.Fill_Control(ctrl, GetSqlText(SqlName), h, m, Filter, AddBlank)
        End Sub
    End Class

    Private Sub FillCombos()
        ' This does the same as pubCombBoxAddItem: both run the full four-list LoadComboBoxData,
        ' not the two-list UpdateComboItem.
        LoadComboBoxData()
    End Sub

    ' 类别、成员窗口关闭后刷新下拉框
    Public Sub LoadData()
        ' Refreshes only the family and category lists; fun_refresh_all reaches the same refresh
        ' through here.
        UpdateComboItem()
    End Sub

    Public Sub fun_refresh_all()
        LoadData()
    End Sub

    Private Function GetFullPath(ByVal RelativePath As Object) As String
        Return CStr(SystemRoutines.AppRoutines.GetVoucherAbsolutePath(RelativePath))
    End Function

    Private Sub Clear_Data()
        ' Clear_Data also reloads the lists, since ClearAllControls ends by calling
        ' LoadComboBoxData.
        ClearAllControls()
    End Sub

    Private Sub Closing_child()
        Me.Close()
    End Sub

    Private Function Can_Return_To_Parent() As Boolean
        ' True only while MyParentForm has been given a value.
        Return My_Parent_Form IsNot Nothing
    End Function

    Private Sub pubClearVoucherContent()
        ' The three voucher values are cleared together so the path box, the shown image and the
        ' path later saved with the record agree.
        txtFilePath.Text = ""
        picVoucher.ImageLocation = ""
        voucherRelativePath = ""
    End Sub

    Private Sub pubCombBoxAddItem()
        LoadComboBoxData()
    End Sub

    ' 折旧、账面价值等按类别和金额重新计算
    Private Sub UpdateDepreciation()
        update_asset_formula()
    End Sub

    Private Sub UpdateButtons()
        Manual_Input()
    End Sub
#End Region

End Class
