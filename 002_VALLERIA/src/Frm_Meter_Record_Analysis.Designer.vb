Partial Class Frm_Meter_Record_Analysis
    Inherits System.Windows.Forms.Form

    Friend WithEvents CMs_Chart_Export As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSMI_ExportToPicture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_CopyPicture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMs_Data_Export As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSMI_PrintChart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_ExportData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_CopyData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_SelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_ClearData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents C1 As System.Windows.Forms.ComboBox
    Friend WithEvents C1L As System.Windows.Forms.Label
    Friend WithEvents C2 As System.Windows.Forms.ComboBox
    Friend WithEvents C2L As System.Windows.Forms.Label
    Friend WithEvents C3 As System.Windows.Forms.TextBox
    Friend WithEvents C3L As System.Windows.Forms.Label
    Friend WithEvents Chart_Rich_Message As System.Windows.Forms.RichTextBox
    Friend WithEvents Chart_Data_DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox_Export As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_Txt As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Access As System.Windows.Forms.RadioButton
    Private WithEvents Chart_Main As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
