Imports ADODB
Partial Public Class Frm_FixedAssets_Edit
    Inherits System.Windows.Forms.Form

#Region "属性"


    ''' <summary>
    ''' ClassControlOrType reads this when the lists load, so assign FixedId first.
    ''' </summary>
    Private _FixedId As String ''''操作的资产项目编号
    Public Property FixedId() As String
        Get
            Return _FixedId
        End Get

        Set(ByVal Value As String)
            _FixedId = Value
        End Set

    End Property

    ''''创建凭证或编辑凭证所在窗体
    Public Property MyParentForm() As Object
        Get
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
        End Set
    End Property

#End Region

#Region "清空控件数据"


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
        Call pubCombBoxAddItem()
    End Sub

#End Region

#Region "往combox往里添加资料"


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
            classId = "ClassId"
        End If

        '成本中心
        With cmbCostCenter
            ' BeginUpdate and EndUpdate stop the list from redrawing while its DataSource is
            ' replaced.
            .BeginUpdate()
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
        If clsIOOpreationT.ClassControlOrType(_FixedId) = True Then
            classId = "ClassId"
        End If
        clsIOOpreationT.pubComBoxAddItem(Me.cmoFamily, "FamilyName", True, False, classId, True)
        clsIOOpreationT.pubComBoxAddItem(Me.cmoFixedCategory, "CategoryName", True, False, classId, True)
    End Sub

#End Region

End Class
