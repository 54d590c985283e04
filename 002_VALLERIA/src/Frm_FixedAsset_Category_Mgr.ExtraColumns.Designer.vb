Partial Class Frm_FixedAsset_Category_Mgr
    Inherits System.Windows.Forms.Form

    Friend WithEvents 修改名称ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip

    Friend WithEvents Column9 As DataGridViewTextBoxColumn

    Friend WithEvents Column10 As DataGridViewTextBoxColumn

    Friend WithEvents Column11 As DataGridViewTextBoxColumn

    Friend WithEvents Column12 As DataGridViewTextBoxColumn

    Friend WithEvents Column13 As DataGridViewTextBoxColumn

    Friend WithEvents Button1 As Button

    Friend WithEvents Button2 As Button

    Friend WithEvents Button3 As Button

    Friend WithEvents ComboBox1 As ComboBox

    Friend WithEvents TextBox1 As TextBox

    Friend WithEvents Label3 As Label
End Class
