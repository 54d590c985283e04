Partial Class Frm_Income_Mgr
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnPause As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRead As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnPaySel As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents MI_PaySel_All As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MI_PaySel_Sel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnQian As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnInsertPay As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCancelPay As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnPayGro As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnFinishPay As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnPrintGH As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnPrintPayInfo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnPrintFapiao As System.Windows.Forms.ToolStripButton

End Class
