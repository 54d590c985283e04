Partial Class Frm_Payout_Analysis
    Inherits System.Windows.Forms.Form

    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnPaste As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents TxtParaid As System.Windows.Forms.TextBox
    Friend WithEvents CMnuClr As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents addmenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents awp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMnuSeq As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents hpcighf As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents iotc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents alliager As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents melam As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeqTime As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpliContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents DailyTitlw As System.Windows.Forms.Label
    Friend WithEvents ToKenDescrpiton As System.Windows.Forms.Label
    Friend WithEvents RichNow As System.Windows.Forms.RichTextBox
    Friend WithEvents DGridInBig As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
End Class
