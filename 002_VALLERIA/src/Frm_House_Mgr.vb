' Declares the controls of a Windows Forms window as Friend WithEvents fields: context menu items,
' text columns for a data grid, two split containers, and input controls paired with labels.
' Because each field is WithEvents, any method in this partial class whose Handles clause names
' one of these fields runs when that control raises the event.
Imports System.Data.OleDb

Partial Public Class Frm_House_Mgr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Friend scope lets other code in the same assembly reach these menu items directly, not only
    ''' through the form.
    ''' </summary>
    Friend WithEvents BLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtThuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents XuatFileThuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuaBlToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Each grid column is a DataGridViewTextBoxColumn, so its cells show and edit their values as
    ''' plain text.
    ''' </summary>
    Friend WithEvents MANGU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SO_GCN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SO_NHA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PHUONG As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SOTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MS_LOAI_NHA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MS_KET_CAU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CAP_HANG As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MS_LO_TRINH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MS_KHU_VUC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents N_XD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents loctieude As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' Each input has a label beside it in the declarations, and both are named after roughly the
    ''' same field, for example LTK_KHUVUC with CB_MS_KHU_VUC. Combo boxes offer a list of choices;
    ''' text boxes take free text.
    ''' </summary>
    Friend WithEvents CB_MS_KHU_VUC As System.Windows.Forms.ComboBox
    Friend WithEvents LTK_KHUVUC As System.Windows.Forms.Label
    Friend WithEvents LTK_PHUONG As System.Windows.Forms.Label
    Friend WithEvents TXT_PHUONG As System.Windows.Forms.TextBox
    Friend WithEvents LTK_TO As System.Windows.Forms.Label
    Friend WithEvents TXT_TO As System.Windows.Forms.TextBox
    Friend WithEvents LTK_SO_NHA As System.Windows.Forms.Label
    Friend WithEvents TXT_SO_NHA As System.Windows.Forms.TextBox
    Friend WithEvents CB_CAP_HANG As System.Windows.Forms.ComboBox
    Friend WithEvents LTK_CAP_HANG As System.Windows.Forms.Label
    Friend WithEvents LTK_DTSD_CHINH As System.Windows.Forms.Label
    Friend WithEvents TXT_DTSD_CHINH As System.Windows.Forms.TextBox
    Friend WithEvents CB_MS_LOAI_NHA As System.Windows.Forms.ComboBox
    Friend WithEvents LTK_LOAINHA As System.Windows.Forms.Label

End Class
