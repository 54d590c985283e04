Partial Class Frm_Bank_Save_Analysis
    Inherits System.Windows.Forms.Form

    Friend WithEvents BtnReport As System.Windows.Forms.Button
    Friend WithEvents RadioButton16 As System.Windows.Forms.RadioButton
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtSumTotalTime As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtSumTotalMoney As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtSumRecord As System.Windows.Forms.TextBox
    Friend WithEvents BtnSumCount As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyByCellToolStripMenuItem_a As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyByAllToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyByToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyByToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyByCellsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyByAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyFromClipToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadBk_SaveAccount As System.Windows.Forms.RadioButton
    Friend WithEvents rtbResultView As System.Windows.Forms.RichTextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadBk_SaveMoney As System.Windows.Forms.RadioButton
End Class
