Partial Class Frm_Payout_Period_Compare_Stat
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ord_CodeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ord_NameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ord_SeqCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pay_YM_From_B1Col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pay_YM_From_B2Col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pay_YM_To_B1Col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pay_YM_To_B2Col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Payout_Times_HCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Payout_Times_DCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Payout_CntCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pay_Amt_YM_B1Col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pay_Amt_YM_B2Col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pay_Amt_YM_TOTALCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents SplitContainer13 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox_syokuji_ord_kind As System.Windows.Forms.GroupBox
    Friend WithEvents rdo_kind_syotika As System.Windows.Forms.RadioButton
    Friend WithEvents rdo_kind_jinryou As System.Windows.Forms.RadioButton
    Friend WithEvents rdo_kind_hoseki As System.Windows.Forms.RadioButton
    Friend WithEvents txtStatus As System.Windows.Forms.RichTextBox
    Friend WithEvents ContextMenuStrip4 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents リストをコピーToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CSVファイルに出力ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
End Class
