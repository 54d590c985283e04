' Clears the family member edit form and fills its relation drop-down. ClearFields resets the text
' boxes, check boxes and picture, along with the stored voucher path and the edit state, then
' refreshes the buttons. LoadRelationItems binds the relation combo box to the items split from a
' pipe-delimited list.
Partial Class Frm_Family_Member_Edit
    Inherits System.Windows.Forms.Form

    Friend WithEvents 墙纸ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 复制条形码ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 获取凭证Button As System.Windows.Forms.Button
    Friend WithEvents 凭证关系说明Label As System.Windows.Forms.Label
    Friend WithEvents 凭证编号TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents 说明RichTextBox As System.Windows.Forms.RichTextBox
    Friend WithEvents 凭证编号TipsLbl As System.Windows.Forms.ToolTip
    Friend WithEvents 文本识别Label As System.Windows.Forms.Label
    Friend WithEvents 商户TextBox As System.Windows.Forms.TextBox
    Friend WithEvents 导航获取按钮 As System.Windows.Forms.Button
    Friend WithEvents 检索查询TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents 获取纸张Button As System.Windows.Forms.Button
    Friend WithEvents 通知TextBox As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents 附件CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents 选择凭证Button As System.Windows.Forms.Button

    Private Sub ClearFields()
        With Me
            .姓名TextBox.Text = ""
            .曾用名TextBox.Text = ""
            .身份证号TextBox.Text = ""
            .出生日期TextBox.Text = ""
            .籍贯TextBox.Text = ""
            .关系ComboBox.Text = ""
            .民族TextBox.Text = ""
            .已故CheckBox.Checked = False
            .学历TextBox.Text = ""
            .职业TextBox.Text = ""
            .工作单位TextBox.Text = ""
            .电话TextBox.Text = ""
            .地址TextBox.Text = ""
            .邮箱TextBox.Text = ""
            .爱好TextBox.Text = ""
            .备注TextBox.Text = ""
            .凭证编号TextBox.Text = ""
            .通知TextBox.Text = ""
            ' The picture and voucherRelativePath are cleared together, so neither is left
            ' pointing at the previous voucher.
            .PictureBox1.ImageLocation = ""
            voucherRelativePath = ""
            .附件CheckBox.Checked = False
            .默认CheckBox.Checked = False
            .显示CheckBox.Checked = False
            ResetEditState()
        End With
        ' This runs after ResetEditState and after every field is cleared, so the button state is
        ' worked out from the emptied form.
        UpdateButtonState()
    End Sub

    Private Sub LoadRelationItems()
        Dim items As String()
        With 关系ComboBox
            ' BeginUpdate and EndUpdate hold off redrawing while the list is replaced.
            .BeginUpdate()
            ' Each "|"-separated segment becomes one item. For example, "|a|b" gives three items,
            ' the first one blank.
            items = Split(SexListWithBlank, "|")
            ' Setting DataSource replaces any earlier items with the array.
            .DataSource = items
            .EndUpdate()
        End With
    End Sub
End Class
