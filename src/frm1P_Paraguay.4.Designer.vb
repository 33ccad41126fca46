Partial Class frm1P_Paraguay
    Inherits System.Windows.Forms.Form

End Class
