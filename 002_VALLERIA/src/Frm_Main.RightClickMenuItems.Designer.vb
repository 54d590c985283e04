Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form

#Region "新电脑右键"
    Friend WithEvents 打印设置 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 登录人员密码ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 退出系统 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 查看电脑IP设置ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 窗口最大化ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 查看本机IP设置结果 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindosCommand As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimeMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CloseTime As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LockTime As System.Windows.Forms.ToolStripMenuItem
#End Region

#Region "非全屏状态右键菜单"
    Friend WithEvents Menu_NonFullScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_GlassForm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_RoomLighting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Menu_Item1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Item2 As System.Windows.Forms.ToolStripMenuItem
#End Region

End Class
