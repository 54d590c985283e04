Partial Class Frm_Main
    Inherits System.Windows.Forms.Form

    Private WithEvents 清空记录柜ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents 初始化华康RFIDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents 初始化上海维思ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents 初始化泰和电ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents 签名软件ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 自行检查ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 参数设置ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 列管产品登记ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 天平发包ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 临点切换ToolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 血压计数据管理ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 次卡本次消费ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents 次卡管理ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripMenuItem41 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripMenuItem42 As System.Windows.Forms.ToolStripMenuItem
End Class
