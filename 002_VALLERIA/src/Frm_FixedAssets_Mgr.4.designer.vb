Partial Class Frm_FixedAssets_Mgr
    Inherits System.Windows.Forms.Form

End Class
