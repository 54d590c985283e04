Partial Class Frm_Finance_Budget_Mgr
    Inherits System.Windows.Forms.Form

End Class
