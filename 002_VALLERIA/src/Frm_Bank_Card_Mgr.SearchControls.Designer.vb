Partial Class Frm_Bank_Card_Mgr
    Inherits System.Windows.Forms.Form

    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblCardNo As System.Windows.Forms.Label
    Friend WithEvents chkUseDate As System.Windows.Forms.CheckBox
    Friend WithEvents cboBank As System.Windows.Forms.ComboBox
    Friend WithEvents lblBank As System.Windows.Forms.Label
    Friend WithEvents lblOwner As System.Windows.Forms.Label
    Friend WithEvents txtOwner As System.Windows.Forms.TextBox
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents cmsGrid As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rtbInfo As System.Windows.Forms.RichTextBox
    Friend WithEvents dgvCards As System.Windows.Forms.DataGridView
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents fbdFolder As System.Windows.Forms.FolderBrowserDialog
End Class
