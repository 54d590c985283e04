Partial Class Frm_Bank_Withdraw_Mgr
    Inherits System.Windows.Forms.Form

    Friend WithEvents 批量托收单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 更名闭户单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 多存单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 单位全称 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 银行拼音 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 开户银行 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 银行账号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 记录类别 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 纳入解释 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 对象解释 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 用途 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 金额分 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 处理 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 发送状况 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 银行行号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 发送日期 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents splMin As System.Windows.Forms.SplitContainer
    Friend WithEvents Lbl_XZYL As System.Windows.Forms.Label
    Friend WithEvents btn_FindYL As System.Windows.Forms.Label
    Friend WithEvents Text_findYL As System.Windows.Forms.TextBox
    Friend WithEvents MonView As System.Windows.Forms.DateTimePicker
    Friend WithEvents DayView As System.Windows.Forms.DateTimePicker
    Friend WithEvents Text_SaveBillNo As System.Windows.Forms.TextBox
    Friend WithEvents btn_ViewNO As System.Windows.Forms.Label
    Friend WithEvents Text_CashiereeNo As System.Windows.Forms.TextBox
    Friend WithEvents Text_UseName As System.Windows.Forms.TextBox
    Friend WithEvents Check_notHP As System.Windows.Forms.CheckBox
End Class
