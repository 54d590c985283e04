Partial Class Frm_Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents CmgdB3RiFim As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GxFdBICbXsS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FHNdBHbE7Wl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VXEdBMeJ9ET As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents nORdB4JUQIh As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FLydBas98YB As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Jj1dBXhsFKl As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents apLdBtpeDDh As System.Windows.Forms.ToolStripButton
    Friend WithEvents WOydBBSU9fL As System.Windows.Forms.ToolStripButton
    Friend WithEvents DJAdBFjkVcA As System.Windows.Forms.ToolStripButton
    Friend WithEvents aZWdB9RoHmr As System.Windows.Forms.ToolStripButton
    Friend WithEvents YSudBidSZnC As System.Windows.Forms.ToolStripButton
    Friend WithEvents MJddB56iych As System.Windows.Forms.ToolStripButton
    Friend WithEvents JPGdBky5lPC As System.Windows.Forms.ToolStripButton
    Friend WithEvents E8ddBCxHu5s As System.Windows.Forms.ToolStripButton
    Friend WithEvents PEldBm1RgIW As System.Windows.Forms.ToolStripButton
    Friend WithEvents BJBdBjWuPAt As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents d6tdBbTugaQ As System.Windows.Forms.ToolStripSeparator
End Class
