Imports Syncfusion.Windows.Forms
Imports GMap.NET.MapProviders
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms.ToolTips
Imports ESRI
Imports System.Math
Imports GMap
Imports Syncfusion.Windows.Forms.Tools
Imports DelaunayTriangulator
Imports GeoCoordinatePortable
Imports ZALLALIA.SQLConnection
Imports ZALLALIA.EXT_FUNCTIONS
Imports GoogleDirectionsAPI
Imports ZALLALIA.OSMAPIS
Imports System.Drawing.Drawing2D
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json


Partial Class frmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    Friend WithEvents ListBox1 As Global.ZALLALIA.ListBoxIcon
    Friend WithEvents ToolStripEx8 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents ToolStripButton15 As System.Windows.Forms.ToolStripButton
End Class
