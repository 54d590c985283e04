Partial Class Frm_Bank_Save_Mgr
    Inherits System.Windows.Forms.Form

    Friend WithEvents tsbBackup As System.Windows.Forms.ToolStripButton

    Friend WithEvents mnuYSDJZCX As System.Windows.Forms.ToolStripButton

    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator

    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripButton

    Friend WithEvents tspbtnSet As System.Windows.Forms.ToolStripDropDownButton

    Friend WithEvents tsmiWorkDir As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents tsmiLanguage As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents mnuPrintSet As System.Windows.Forms.ToolStripButton

    Friend WithEvents tsbMonthyPay As System.Windows.Forms.ToolStripButton

    Friend WithEvents tsbImport As System.Windows.Forms.ToolStripButton

    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripButton

    Friend WithEvents mnuExportPassBook As System.Windows.Forms.ToolStripButton

    Friend WithEvents mnuValidDatePrint As System.Windows.Forms.ToolStripButton

End Class
