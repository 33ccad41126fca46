Imports ZALLALIA.DORVANEXEntities
Imports System.Data.SqlClient
Imports Syncfusion.XlsIO
Imports Microsoft.Web.WebView2
Imports StreetView
Imports ZALLALIA.Enums
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Button
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Rebar
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Newtonsoft.Json

Partial Public Class frmGasLatNew2planner
    Inherits Syncfusion.Windows.Forms.MetroForm

End Class
