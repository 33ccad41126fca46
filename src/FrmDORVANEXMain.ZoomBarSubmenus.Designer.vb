Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Tools
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers

Partial Class FrmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    Private WithEvents FromDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents LoadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents SettingsToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ImportPricesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents PrintROsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents PGLAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents PgDiagramToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents FotosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents CheckFotosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents CambiarNombreConPrefijoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents CreateBoundaryFromAreaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents OffLineMappingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents PricingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents FromPRICEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents FromPriceCompletoPRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTabItem6 As Syncfusion.Windows.Forms.Tools.ToolStripTabItem
    Friend WithEvents ToolStripEx24 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Private WithEvents OnePagerPrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents OnePagerColombiaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Private WithEvents tsZoomMas As System.Windows.Forms.ToolStripButton
    Private WithEvents tsZoom21 As System.Windows.Forms.ToolStripButton
    Private WithEvents tsZoom20 As System.Windows.Forms.ToolStripButton
    Private WithEvents tsZoom19 As System.Windows.Forms.ToolStripButton
    Private WithEvents tsZoom18 As System.Windows.Forms.ToolStripButton
    Private WithEvents tsZoom17 As System.Windows.Forms.ToolStripButton
    Private WithEvents tsZoom16 As System.Windows.Forms.ToolStripButton
    Private WithEvents tsZoom15 As System.Windows.Forms.ToolStripButton
    Private WithEvents tsZoom14 As System.Windows.Forms.ToolStripButton
    Private WithEvents tsZoom13 As System.Windows.Forms.ToolStripButton
    Private WithEvents tsZoom12 As System.Windows.Forms.ToolStripButton
    Private WithEvents tsZoom11 As System.Windows.Forms.ToolStripButton
    Private WithEvents tsZoom10 As System.Windows.Forms.ToolStripButton
    Private WithEvents tsZoom9 As System.Windows.Forms.ToolStripButton
    Private WithEvents tsZoom8 As System.Windows.Forms.ToolStripButton
    Private WithEvents tsZoom7 As System.Windows.Forms.ToolStripButton
    Private WithEvents tsZoom6 As System.Windows.Forms.ToolStripButton
    Private WithEvents tsZoom5 As System.Windows.Forms.ToolStripButton
    Private WithEvents tsZoom4 As System.Windows.Forms.ToolStripButton
    Private WithEvents tsZoom3 As System.Windows.Forms.ToolStripButton
    Private WithEvents tsZoom2 As System.Windows.Forms.ToolStripButton
    Private WithEvents tsZoom1 As System.Windows.Forms.ToolStripButton
    Private WithEvents tsZoomMenos As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton27 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton28 As System.Windows.Forms.ToolStripButton
End Class
