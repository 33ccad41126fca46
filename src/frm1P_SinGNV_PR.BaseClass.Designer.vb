Partial Class frm1P_SinGNV_PR
    Inherits System.Windows.Forms.Form

End Class
