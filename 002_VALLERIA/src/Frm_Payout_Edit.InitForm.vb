' Resets and populates the payout edit form and exposes its payout ID and parent form as
' properties. ClearFormValue empties the inputs, voucher fields and added counter, then returns to
' the first tab through InitControlStatus. InitComboBoxes fills five combo boxes from named lists
' through CommonFunctions, and UpdateComboItem rebinds only the family-member combo.
Imports VALLERIA.Common

Partial Public Class Frm_Payout_Edit
    Inherits System.Windows.Forms.Form

    Private outcomeID As String '支出总账的ID
    Private addedCount As Integer

    Public Property PayoutId() As String
        Get
            Return outcomeID
        End Get
        Set(ByVal value As String)
            outcomeID = value
        End Set
    End Property
    ''' <summary>
    ''' Declared without a type, so it reads and writes Object.
    ''' </summary>
    Public Property MyParentForm()
        Get
            Return My_Parent_Form
        End Get
        Set(ByVal value)
            My_Parent_Form = value
        End Set
    End Property
    ''' <summary>
    ''' Also clears the voucher picture, its relative path and the continue-add box, so the next
    ''' entry starts with no voucher attached.
    ''' </summary>
    Private Sub ClearFormValue()
        With Me
            .dtpPayoutDate.Value = Today
            .TextBox5.Text = ""
            .TextBox11.Text = ""
            .txtAmount.Text = ""
            InitControlStatus()
            .TextBox1.Text = ""
            .TextBox11.Text = ""
            .txtUnit.Text = ""
            .ComboBox4.Text = ""
            .ComboBox2.Text = ""

            .TextBox2.Text = ""
            .TextBox3.Text = ""
            .ComboBox5.Text = ""
            .ComboBox2.Text = ""
            .ComboBox1.Text = ""

            .TextBox2.Text = ""
            ' addedCount goes back to zero together with the other inputs.
            addedCount = 0
            .txtFilePath.Text = ""
            .picVoucher.ImageLocation = ""
            voucherRelativePath = ""
            .cbVoucherContinueAdd.Checked = False
        End With
    End Sub
    Private Sub InitComboBoxes()
        Dim seniorDptName As String = ""
        Dim payModeDefault As String = ""
        ' Both defaults are already empty, so the binders get an empty default whether or not
        ' outcomeID is set.
        If CommonFunctions.IsEmptyValue(Me.outcomeID) Then
            seniorDptName = ""
            payModeDefault = ""
        End If
        CommonFunctions.BindComboItems(Me.ComboBox5, "PayoutProject", False, False, "", True)
        CommonFunctions.BindComboItems(Me.txtUnit, "Unit", False, False, "", True)
        CommonFunctions.BindComboItems(Me.ComboBox2, "PayoutSource", False, False, "", True)
        CommonFunctions.BindDepartmentCombo(Me.ComboBox4, "FamilyMember", seniorDptName)
        CommonFunctions.BindComboItems(Me.ComboBox1, "BankLiveAccountList", True, False, payModeDefault, True)
    End Sub
    ''' <summary>
    ''' Public so callers can refresh the family-member list alone without rebinding the other
    ''' combos.
    ''' </summary>
    Public Sub UpdateComboItem()
        Dim seniorDptName As String = ""
        If CommonFunctions.IsEmptyValue(Me.outcomeID) Then
            seniorDptName = ""
        End If

        CommonFunctions.BindDepartmentCombo(Me.ComboBox4, "FamilyMember", seniorDptName)

    End Sub

    Private Sub InitControlStatus()
        TabMain.SelectTab(0)
    End Sub
End Class
