Partial Class frmOnePAGERPrint1
    Inherits System.Windows.Forms.Form

End Class
