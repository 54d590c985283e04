' Declares two WithEvents menu item fields on the main form, so handlers can attach through
' Handles clauses.
Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form

    Private WithEvents MenuMaxmizeAllWindow As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuKeepOnTop As System.Windows.Forms.ToolStripMenuItem

End Class
