Partial Class Frm_Main
    Inherits System.Windows.Forms.Form

    Private WithEvents InstrumentMenuItemA As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents InstrumentMenuItemB As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents InstrumentSeparatorA As System.Windows.Forms.ToolStripSeparator
    Private WithEvents InstrumentMenuItemC As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents InstrumentMenuItemD As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents InstrumentMenuItemE As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents InstrumentSeparatorB As System.Windows.Forms.ToolStripSeparator
    Private WithEvents InstrumentMenuItemF As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents InstrumentMenuItemG As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents InstrumentSeparatorC As System.Windows.Forms.ToolStripSeparator
    Private WithEvents InstrumentMenuItemH As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents InstrumentMenuItemI As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents InstrumentSeparatorD As System.Windows.Forms.ToolStripSeparator
    Private WithEvents InstrumentMenuItemJ As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents InstrumentMenuItemK As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents InstrumentMenuItemL As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents InstrumentMenuItemM As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents InstrumentSeparatorE As System.Windows.Forms.ToolStripSeparator

End Class
