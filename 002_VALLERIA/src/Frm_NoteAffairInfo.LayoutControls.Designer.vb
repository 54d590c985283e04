Partial Class Frm_NoteAffairInfo
    Inherits System.Windows.Forms.Form

    Friend WithEvents 文字属性设置 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdBigger As System.Windows.Forms.Button
    Friend WithEvents cmdSmall As System.Windows.Forms.Button
    Friend WithEvents cmdSmaller As System.Windows.Forms.Button
    Friend WithEvents cmdBig As System.Windows.Forms.Button
    Friend WithEvents fd As System.Windows.Forms.FontDialog
    Friend WithEvents cd As System.Windows.Forms.ColorDialog
    Friend WithEvents pd As System.Windows.Forms.PrintDialog
    Friend WithEvents htb As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents cmbPrintType As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdSetTitle As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip11 As System.Windows.Forms.ContextMenuStrip
End Class
