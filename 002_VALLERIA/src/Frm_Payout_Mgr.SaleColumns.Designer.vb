Partial Class Frm_Payout_Mgr
    Inherits System.Windows.Forms.Form

    Friend WithEvents MainContentsPanel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 신규 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridViewTextBoxColumn33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CNO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents [CDate] As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cno_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SoNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cust_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cust_Biz_No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Card_Cash As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cno_Serves As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sale_Price As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CP_Tel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total_Nab As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SplitContainer11 As System.Windows.Forms.Splitter
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents SearchTxt As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents SearchCbo As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Count As System.Windows.Forms.Label
    Friend WithEvents Lbl_totalnum As System.Windows.Forms.Label
    Friend WithEvents SearchValue As System.Windows.Forms.TextBox
End Class
