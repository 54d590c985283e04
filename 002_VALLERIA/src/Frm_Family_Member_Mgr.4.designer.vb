Partial Class Frm_Family_Member_Mgr
    Inherits System.Windows.Forms.Form

End Class
