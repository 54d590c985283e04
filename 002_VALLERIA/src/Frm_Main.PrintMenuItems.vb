Imports System.Data.SqlClient
Imports System.Management
Imports System.Data.OleDb
Partial Public Class Frm_Main
	Inherits System.Windows.Forms.Form
#Region "--控件--"
	''' <summary>
	''' WithEvents lets a Handles clause name these fields, and assigning a new object moves those
	''' handlers onto it. Dropping WithEvents or renaming a field breaks every handler that names
	''' it.
	''' </summary>
	Friend WithEvents PrintDlg As System.Windows.Forms.PrintDialog
	''' <summary>
	''' Fields of a reference type start as Nothing until an object is assigned, so a call made
	''' through one before then throws a NullReferenceException.
	''' </summary>
	Friend WithEvents PageSetupDlg As System.Windows.Forms.PageSetupDialog
	''' <summary>
	''' A ToolStripSeparator only draws a dividing line between neighbouring items and cannot be
	''' selected or clicked.
	''' </summary>
	Friend WithEvents TB_5_P As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents TSMI_FK_ZclPrint As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents TSMI_FK_NkPrint As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents TSMI_FK_PcgkPrint As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents TSMI_FK_PpPrint As System.Windows.Forms.ToolStripMenuItem
	''' <summary>
	''' This is Private, unlike its Friend neighbours, so only code inside Frm_Main can reach it,
	''' while Friend fields are open to any code in the assembly.
	''' </summary>
	Private WithEvents TSMI_FK_KcpPrint As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents TSMI_FK_FjPrint As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents TSMI_FK_QtPrint As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents TB_6_P As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents TSMI_FK_HzPrint As System.Windows.Forms.ToolStripMenuItem
	''' <summary>
	''' A SaveFileDialog only returns the chosen path and writes nothing itself, so the caller must
	''' check the dialog result and create the file.
	''' </summary>
	Friend WithEvents SaveDlg As System.Windows.Forms.SaveFileDialog
	Private WithEvents TSMI_FK_ScFkdDayPrint As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents TSMI_FK_JmqrPrint As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents TSMI_FK_BjPrint As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents TSS_FK_Print As System.Windows.Forms.ToolStripSeparator
	Private WithEvents TSMI_FK_SetPrint As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents TSS_YFooter_1 As System.Windows.Forms.ToolStripSeparator
#End Region

End Class
