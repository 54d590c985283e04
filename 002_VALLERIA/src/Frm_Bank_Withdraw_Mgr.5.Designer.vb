Partial Class Frm_Bank_Withdraw_Mgr
    Inherits System.Windows.Forms.Form

End Class
