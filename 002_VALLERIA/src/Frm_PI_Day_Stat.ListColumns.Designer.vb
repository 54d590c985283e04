Partial Class Frm_PI_Day_Stat
    Inherits System.Windows.Forms.Form

    Friend WithEvents SYJM_MB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GKJM_MB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BRBH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BRXM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZYHM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZYYH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHANAME As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ROOMNAME As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BRCH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Lxrq As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents A1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents E1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents K1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents N1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Q1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents splitContainer1 As SplitContainer
    Friend WithEvents Loing As Button
    Friend WithEvents btn_print As System.Windows.Forms.Button
    Friend WithEvents Txt_reasons As System.Windows.Forms.RichTextBox
    Friend WithEvents MS_TS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MI_DetailInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GLHZ_REPORT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents CmbYGLX As System.Windows.Forms.ComboBox
    Friend WithEvents GJBY As System.Windows.Forms.ToolStripMenuItem
End Class
