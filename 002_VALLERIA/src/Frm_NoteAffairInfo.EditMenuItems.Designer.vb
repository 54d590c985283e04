Partial Class Frm_NoteAffairInfo
    Inherits System.Windows.Forms.Form

    Friend WithEvents CMSPatID As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CtlFindFirst As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtlNextFind As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtlEditUndo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtlEditRedo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtlEditCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtlEditCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtlEditPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtlEditDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtlEditAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtlEditInsertPicFromFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtlEditInsertPicFromScan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtlEditPicInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtlEditSetFount As System.Windows.Forms.ToolStripMenuItem
End Class
