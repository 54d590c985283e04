Partial Class Frm_User_Mgr
    Inherits System.Windows.Forms.Form

End Class
