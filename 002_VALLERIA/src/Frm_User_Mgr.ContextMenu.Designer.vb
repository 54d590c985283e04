Partial Class Frm_User_Mgr
    Inherits System.Windows.Forms.Form

    Friend WithEvents FUNCTION_txt_Find As System.Windows.Forms.TextBox
    Friend WithEvents 右键菜单 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 查询ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 注册ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 用户管理ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 设备ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 病历书写ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents FUNCTION_Btn_Query As System.Windows.Forms.ToolStripButton
    Friend WithEvents FUNCTION_Btn_Add As System.Windows.Forms.ToolStripButton
    Friend WithEvents FUNCTION_Btn_Modify As System.Windows.Forms.ToolStripButton
    Friend WithEvents Btn_OK As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents SaveExcel_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveWps_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FUNCTION_Btn_Print As System.Windows.Forms.ToolStripButton
    Friend WithEvents GUIDE_Btn_Exit As System.Windows.Forms.ToolStripButton
End Class
