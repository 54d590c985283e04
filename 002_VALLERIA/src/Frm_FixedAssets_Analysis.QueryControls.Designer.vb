Partial Class Frm_FixedAssets_Analysis
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnQuery As System.Windows.Forms.Button
    Friend WithEvents rbOption As System.Windows.Forms.RadioButton
    Friend WithEvents cboCategory As System.Windows.Forms.ComboBox
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents txtFrom As System.Windows.Forms.TextBox
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents txtTo As System.Windows.Forms.TextBox
    Friend WithEvents lblKeyword As System.Windows.Forms.Label
    Friend WithEvents txtKeyword As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents splitMain As System.Windows.Forms.SplitContainer
    Friend WithEvents cmsText As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuTextItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTextItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsGrid As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuGridItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGridItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGridItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGridItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGridItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rtbResult As System.Windows.Forms.RichTextBox
    Friend WithEvents dgvResult As System.Windows.Forms.DataGridView
End Class
