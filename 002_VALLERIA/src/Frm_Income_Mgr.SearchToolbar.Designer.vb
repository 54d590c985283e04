Partial Class Frm_Income_Mgr
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblItem1 As System.Windows.Forms.Label
    Friend WithEvents txtItem1 As System.Windows.Forms.TextBox
    Friend WithEvents lblItem2 As System.Windows.Forms.Label
    Friend WithEvents txtItem2 As System.Windows.Forms.TextBox
    Friend WithEvents chkOption1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblItem3 As System.Windows.Forms.Label
    Friend WithEvents txtItem3 As System.Windows.Forms.TextBox
    Friend WithEvents chkOption2 As System.Windows.Forms.CheckBox
    Friend WithEvents cboOption1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblItem4 As System.Windows.Forms.Label
    Friend WithEvents cmsGrid As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuGrid1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGrid2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGrid3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGrid4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGrid5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents splMain As System.Windows.Forms.SplitContainer
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents tsMain As System.Windows.Forms.ToolStrip
    Friend WithEvents tsdMenu As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnuDrop1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDrop2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbButton2 As System.Windows.Forms.ToolStripButton
End Class
