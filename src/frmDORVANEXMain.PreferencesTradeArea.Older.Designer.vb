Partial Class frmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    Friend WithEvents btn_Smart_Quad As ToolStripButton
    Friend WithEvents SettingsToolStripButton62 As ToolStripButton
End Class
