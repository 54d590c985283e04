Partial Class Frm_Payout_Mgr
    Inherits System.Windows.Forms.Form

End Class
