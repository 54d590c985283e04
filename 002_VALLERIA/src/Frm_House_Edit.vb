' Edits one record identified by HouseId, in a mode set by whether HouseId is blank: blank means a
' new record, otherwise the record is loaded for update. Form_Initialize fills the drop-downs
' first, then sets the title, buttons and field defaults for that mode, so HouseId must be set
' before it runs. The same blank test decides whether the lookup drop-down is filtered.
' fun_refresh_all lets other windows reload that drop-down after a member edit closes.
Imports VALLERIA.Common.PublicModule

Partial Public Class Frm_House_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A blank or unset value puts the whole form in add mode.
    ''' </summary>
    Private _strHouseId As String
    ''' <summary>
    ''' 调查表编号
    ''' </summary>
    Public Property HouseId() As String
        Get
            Return _strHouseId
        End Get
        Set(ByVal Value As String)
            _strHouseId = Value
        End Set
    End Property

    Dim BlockName As String

    ''' <summary>
    ''' Passes straight through to My_Parent_Form with no checks.
    ''' </summary>
    Public Property MyParentForm() As Object
        Get
            Return My_Parent_Form
        End Get
        Set(ByVal Value As Object)
            My_Parent_Form = Value
        End Set
    End Property

    ''' <summary>
    ''' 清空所有空间的值
    ''' </summary>
    Private Sub Clear_All()
        ' Numeric boxes are blanked here, while add-mode initialization puts 0 in them; date
        ' pickers and buttons are left unchanged.
        With Me
            .txtNumber1.Text = ""
            .txtNumber2.Text = ""
            .txtField1.Text = ""
            .txtField2.Text = ""
            .cmbOption.Text = ""
            .txtField3.Text = ""
            .cmbLookup.Text = ""
            .txtField4.Text = ""
            .txtField5.Text = ""
            .txtField6.Text = ""
            .txtNumber3.Text = ""
            .txtField7.Text = ""
            .txtField8.Text = ""
            .txtNumber4.Text = ""
            .txtField9.Text = ""
            .chkOption.Checked = False
            .txtField10.Text = ""
            .txtField11.Text = ""
            .txtField12.Text = ""
            .txtField13.Text = ""
            .txtField14.Text = ""
            .picVoucher.ImageLocation = ""
            ' The voucher path is reset together with the picture, so a cleared form keeps no
            ' stale voucher.
            voucherRelativePath = ""
            .cbVoucherContinueAdd.Checked = False
        End With
    End Sub

    ''' <summary>
    ''' 更新下拉菜单
    ''' </summary>
    Private Sub Update_ComboItem()
        Dim GroupN As String = ""
        Dim FarmerArr_I() As String

        ' The lookup filter is applied only for a new record; when editing, GroupN stays empty and
        ' the list is unfiltered.
        If IsBlank(HouseId) = True Then
            GroupN = TextData.TextTable.GetText(491482)
        End If

        With Me.cmbOption
            .BeginUpdate()
            ' The options come from one text entry split by a separator text entry, and each piece
            ' becomes one item.
            FarmerArr_I = Split(TextData.TextTable.GetText(491532), TextData.TextTable.GetText(491550))
            .DataSource = FarmerArr_I
            .EndUpdate()
        End With

        FillComboBox(cmbLookup, TextData.TextTable.GetText(491556), GroupN)
    End Sub

    ''' <summary>
    ''' Reloads only the lookup drop-down, with its own text entries and the same blank-HouseId
    ''' filter rule; cmbOption is not touched.
    ''' </summary>
    Public Sub UpdateComboItem()
        Dim strFilter As String

        strFilter = ""
        If IsBlank(HouseId) Then
            strFilter = TextData.TextTable.GetText(491618)
        End If
        FillComboBox(cmbLookup, TextData.TextTable.GetText(491668), strFilter)
    End Sub

    ' 成员编辑窗口关闭后刷新下拉菜单
    Public Sub fun_refresh_all()
        UpdateComboItem()
    End Sub

    ''' <summary>
    ''' 初始化窗体
    ''' </summary>
    Private Sub Form_Initialize()
        ' The drop-downs are filled before the mode branch, so the lists exist before Load_House
        ' runs.
        BlockName = ""
        Update_ComboItem()

        If (IsBlank(HouseId) = False) Then
            Me.Text = TextData.TextTable.GetText(491730)
            cbVoucherContinueAdd.Checked = False
            cbVoucherContinueAdd.Visible = False
            cmdDelete.Visible = True
            ' In edit mode adding is disabled, and Enter triggers btnUpdate instead.
            btnAdd.Enabled = False
            btnNew.Enabled = False
            Me.AcceptButton = btnUpdate
            Load_House()
        Else
            '清空所有字段
            With Me
                .Text = TextData.TextTable.GetText(491738)
                ' The integer 0 becomes the text "0", so numeric boxes start at zero rather than
                ' blank.
                .txtNumber1.Text = 0
                .txtNumber2.Text = 0
                .txtField1.Text = ""
                .txtField2.Text = ""
                .cmbOption.Text = ""
                .txtField3.Text = ""
                .cmbLookup.Text = ""
                .txtField4.Text = ""
                .txtField5.Text = ""
                .txtField6.Text = ""
                .txtNumber3.Text = 0
                .txtField7.Text = ""
                .txtField8.Text = ""
                .txtNumber4.Text = 0
                .txtField9.Text = ""
                .dtpDate1.Value = Today
                .dtpDate2.Value = Today
                .chkOption.Checked = False
                .txtField10.Text = ""
                .txtField11.Text = ""
                .txtField12.Text = ""
                .txtField13.Text = ""
                .txtField14.Text = ""

                .picVoucher.ImageLocation = ""
                voucherRelativePath = ""

                .cbVoucherContinueAdd.Checked = False
                ' The continue-adding checkbox is shown only in add mode.
                .cbVoucherContinueAdd.Visible = True
                .cmdDelete.Visible = False

                .btnAdd.Enabled = True
                .btnNew.Enabled = True
                .AcceptButton = .btnAdd
            End With
        End If

        ' Both modes end on the first tab.
        SuperTabControl1.SelectTab(0)
    End Sub

End Class
