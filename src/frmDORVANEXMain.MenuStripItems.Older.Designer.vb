Imports Syncfusion.Windows.Forms.Tools
Partial Class frmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    Friend WithEvents ToolStripButton17 As System.Windows.Forms.ToolStripButton

End Class
