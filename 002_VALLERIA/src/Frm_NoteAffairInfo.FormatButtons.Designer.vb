Partial Class Frm_NoteAffairInfo
    Inherits System.Windows.Forms.Form

    Friend WithEvents mXie As System.Windows.Forms.ToolStripButton
    Friend WithEvents mXiaHua As System.Windows.Forms.ToolStripButton
    Friend WithEvents mDeleteLine As System.Windows.Forms.ToolStripButton
    Friend WithEvents mLeft As System.Windows.Forms.ToolStripButton
    Friend WithEvents mMiddle As System.Windows.Forms.ToolStripButton
    Friend WithEvents mRight As System.Windows.Forms.ToolStripButton
    Friend WithEvents mXiangMu As System.Windows.Forms.ToolStripButton
    Friend WithEvents mUndo As System.Windows.Forms.ToolStripButton
    Friend WithEvents mRedo As System.Windows.Forms.ToolStripButton
    Friend WithEvents mDate As System.Windows.Forms.ToolStripButton
    Friend WithEvents mFind As System.Windows.Forms.ToolStripButton
    Friend WithEvents mPrint As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mPrintView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mPageSet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mPrintDo As System.Windows.Forms.ToolStripMenuItem


End Class
