Partial Class frmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

End Class
