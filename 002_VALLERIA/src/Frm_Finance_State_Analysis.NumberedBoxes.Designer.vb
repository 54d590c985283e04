Partial Class Frm_Finance_State_Analysis
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox401 As System.Windows.Forms.TextBox
    Friend WithEvents Label401 As System.Windows.Forms.Label
    Friend WithEvents TextBox402 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox403 As System.Windows.Forms.TextBox
    Friend WithEvents Label402 As System.Windows.Forms.Label
    Friend WithEvents TextBox404 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox405 As System.Windows.Forms.TextBox
    Friend WithEvents Label403 As System.Windows.Forms.Label
    Friend WithEvents TextBox406 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox407 As System.Windows.Forms.TextBox
    Friend WithEvents Label404 As System.Windows.Forms.Label
    Friend WithEvents TextBox408 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox409 As System.Windows.Forms.TextBox
    Friend WithEvents Label405 As System.Windows.Forms.Label
    Friend WithEvents Label406 As System.Windows.Forms.Label
    Friend WithEvents TextBox410 As System.Windows.Forms.TextBox
    Friend WithEvents Label407 As System.Windows.Forms.Label
    Friend WithEvents TextBox411 As System.Windows.Forms.TextBox
    Friend WithEvents Label408 As System.Windows.Forms.Label
    Friend WithEvents TextBox412 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox413 As System.Windows.Forms.TextBox
    Friend WithEvents Label409 As System.Windows.Forms.Label
    Friend WithEvents TextBox414 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox415 As System.Windows.Forms.TextBox
    Friend WithEvents Label410 As System.Windows.Forms.Label
    Friend WithEvents TextBox416 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox417 As System.Windows.Forms.TextBox
    Friend WithEvents Label411 As System.Windows.Forms.Label
    Friend WithEvents Label412 As System.Windows.Forms.Label
End Class
