Partial Class frmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

#Region " Windows Form Designer generated code "
#End Region

End Class
