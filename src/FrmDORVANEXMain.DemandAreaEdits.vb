' Menu and toolbar handlers on the main map form that edit demand-area rows in table D and open
' companion forms. Two handlers work from the Shift-drag rectangle in DORVANEXMap.SelectedArea.
' The income handler turns it into a closed polygon for an ST_CONTAINS query and writes one income
' code to every matching row. The move handler shifts the demand-area markers inside it by a typed
' latitude/longitude delta, writing each shift to D and to the marker. The sequence toggle clears
' FLUJOS ordering for a territory and stores the territory in form fields, and the remaining
' handlers open forms, some given the map or its current position.
Imports GMap.NET.WindowsForms
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports Syncfusion.Windows.Forms.Chart
Imports TabControlArea.TabControlArea
Imports System.ComponentModel
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET
Imports System.Web.UI
Imports System.Xml
Imports GMap.NET.WindowsForms.ToolTips
Imports System.Data.OleDb
Imports System.IO


Imports WindowsFormsApplication4.PopulationObj
Imports ZALLALIA.Frm_Food_Court
Imports System.Data.Odbc
Imports System.Web.Routing
Imports ZALLALIA.Frm_HotSpot_DRIVING_DISTANCE_IP
Imports Syncfusion.Windows.Forms
Imports ZALLALIA.Frm_SmartQuad_BarriersIP
Imports ZedGraph
Imports Syncfusion.XlsIO
Imports Syncfusion.GridExcelConverter
Imports Syncfusion.WinForms.DataGrid.Styles
Imports Syncfusion.WinForms.DataGrid
Imports Syncfusion.WinForms.DataGrid.Enums
Imports Syncfusion.WinForms.DataGrid.Helpers
Imports Syncfusion.WinForms.DataGrid.Interactivity
Imports Syncfusion.WinForms.Input
Imports Syncfusion.WinForms.Input.Enums
Imports Newtonsoft.Json.Linq
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json
Imports System.Text
Imports GoogleMapsApi
Imports Microsoft.Web.WebView2.WinForms
Imports Microsoft.Web.WebView2.Core
Imports Catfood.Shapefile
Imports Microsoft.VisualBasic.FileIO
Imports System.Security.Claims
Imports Syncfusion.XlsIO.Implementation.XmlSerialization
Imports Syncfusion.Pdf.Parsing
Imports GMap.NET.MapProviders
Imports GoogleApi.Entities.Maps.Geocoding.Address.Request
Imports STATIC_CLASSES.StaticClass

Partial Public Class FrmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

#Region "Custom Overlays"


    ''' <summary>
    ''' The selected rectangle's DMD_IDs are fetched first, then the user enters an income code, and
    ''' the code is applied to all of them in one UPDATE.
    ''' </summary>
    Private Sub IncomeToSquareToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IncomeToSquareToolStripMenuItem.Click
        ' An empty rectangle means no Shift-drag selection has been made, so nothing is queried.
        Dim R As New RectLatLng?(DORVANEXMap.SelectedArea)
        If R.Value.IsEmpty Then

            MessageBox.Show("Select desired map area by holding Shift and dragging", "DORVANEX", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Else
            ' Corners go top-left, bottom-left, bottom-right, top-right; e.g. Lat 40, Lng -3,
            ' HeightLat 0.5, WidthLng 1 gives (40,-3), (39.5,-3), (39.5,-2), (40,-2).
            Dim latlng_ As New List(Of PointLatLng)
            latlng_.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat), Double.Parse(DORVANEXMap.SelectedArea.Lng)))
            latlng_.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat - DORVANEXMap.SelectedArea.HeightLat), Double.Parse(DORVANEXMap.SelectedArea.Lng)))
            latlng_.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat - DORVANEXMap.SelectedArea.HeightLat), Double.Parse(DORVANEXMap.SelectedArea.Lng + DORVANEXMap.SelectedArea.WidthLng)))
            latlng_.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat), Double.Parse(DORVANEXMap.SelectedArea.Lng + DORVANEXMap.SelectedArea.WidthLng)))

            ' The WKT ring repeats the first corner to close the polygon, and writes latitude
            ' before longitude to match point(LATY_NUM, LONX_NUM). InvariantCulture keeps a dot as
            ' the decimal separator under any locale.
            Dim SQLCadena As String = "Select DMD_ID From  " &
                                             "(Select DMD_ID " &
                                             " From D  where  ST_CONTAINS( ST_GEOMFROMTEXT('POLYGON(  (" & latlng_(0).Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & latlng_(0).Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & " , " & latlng_(1).Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & latlng_(1).Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & " , " & latlng_(2).Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & latlng_(2).Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & " , " & latlng_(3).Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & latlng_(3).Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & " , " & latlng_(0).Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & latlng_(0).Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")   )'), point( LATY_NUM, LONX_NUM))  ) As C"


            Dim Dtt As DataTable = BD.queryDataTable(SQLCadena)

            Dim Msg As String, Style As Integer, Title As String, [Default] As String
            Dim MyValue As Object
            Msg = "Enter an income code between 1 And 12"
            ' Set prompt.
            Title = "Income Setting"   ' Set title.

            [Default] = "1"   ' Set default.
            ' Display message, title, And default value.
            MyValue = InputBox(Msg, Title, [Default])
            ' Evaluate result And take appropriate action.
            If MyValue Is "" Then   ' User chose Cancel button.
                MyValue = [Default]
            Else
                ' Non-numeric input or an empty selection leaves D untouched; the row check also
                ' keeps the Rows.Count - 1 index below from going negative.
                If Not IsNumeric(MyValue) OrElse Dtt.Rows.Count = 0 Then
                    Exit Sub
                End If

                Dim SQLUpdateSentence As String = "Update D  Set D.MED_HH_INC_AMT =" & MyValue & " where DMD_ID In ( "
                ' The first n-1 ids get a trailing comma and the last is added without one, so
                ' rows A, B, C give 'A','B','C'; with one row the loop runs zero times.
                For i As Integer = 0 To Dtt.Rows.Count - 2
                    SQLUpdateSentence &= "'" & Dtt.Rows(i)(0) & "'," & vbCrLf
                Next
                SQLUpdateSentence &= "'" & Dtt.Rows(Dtt.Rows.Count - 1)(0) & "'"
                BD.QueryUpdate(SQLUpdateSentence & ");")
                MsgBox("Income Of all demand areas has been updated!")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Each demand-area marker inside the selection is moved by the difference between two typed
    ''' points, both in the database and on the map.
    ''' </summary>
    Private Sub MoveBlockDemandAreasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MoveBlockDemandAreasToolStripMenuItem.Click

        Dim Msg1 As String, Style1 As Integer, Title1 As String, Default1 As String

        Dim MyValue1 As String

        ' The four values are read as from-latitude, from-longitude, to-latitude, to-longitude.
        Msg1 = "Enter Lat_From, Lon_rom, Lat_to, Lat_to -- Separated by commas" & Chr(13) & "Click On map And paste from status"     ' Set prompt.
        Title1 = "Calculate Delta Move"   ' Set title.

        Default1 = "0"   ' Set default.
        ' Display message, title, And default value.
        MyValue1 = InputBox(Msg1, Title1, Default1)
        ' Evaluate result And take appropriate action.
        If MyValue1 Is "" Then   ' User chose Cancel button.
            MyValue1 = Default1
            Exit Sub
        End If
        ' Exactly four comma-separated parts are required; anything else stops before the
        ' selection is checked.
        Dim Coordinates() As String = MyValue1.ToString.Trim.Split(",")
        If Coordinates.Length <> 4 Then
            MsgBox("Coordinates were Not Set correctly")
            Exit Sub
        End If
        ' Delta1 is the latitude shift and Delta2 the longitude shift; "40.1,-3.2,40.3,-3.0" gives
        ' 0.2 for both.
        Dim Delta1 As Double = CDbl(Coordinates(2)) - CDbl(Coordinates(0))
        Dim Delta2 As Double = CDbl(Coordinates(3)) - CDbl(Coordinates(1))

        'examine if there is any carto area selected

        Dim R As New RectLatLng?(DORVANEXMap.SelectedArea)
        If R.Value.IsEmpty Then

            MessageBox.Show("Select desired map area by holding Shift And dragging desired area", "DORVANEX", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        ' Same corner order as the income handler, here tested in memory with IsPointInPolygon,
        ' not in SQL.
        Dim latlng_ As New List(Of PointLatLng)
        latlng_.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat), Double.Parse(DORVANEXMap.SelectedArea.Lng)))
        latlng_.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat - DORVANEXMap.SelectedArea.HeightLat), Double.Parse(DORVANEXMap.SelectedArea.Lng)))
        latlng_.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat - DORVANEXMap.SelectedArea.HeightLat), Double.Parse(DORVANEXMap.SelectedArea.Lng + DORVANEXMap.SelectedArea.WidthLng)))
        latlng_.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat), Double.Parse(DORVANEXMap.SelectedArea.Lng + DORVANEXMap.SelectedArea.WidthLng)))
        ' Only markers present on Demographics_Overlay are candidates, so demand areas not loaded
        ' on the map are not moved.
        For Each OneMarker As GMapMarker In Utilities.Demographics_Overlay.Markers
            Dim MyTagvar As Object = OneMarker.Tag
            If IsPointInPolygon(latlng_, New PointLatLng(Double.Parse(OneMarker.Position.Lat), Double.Parse(OneMarker.Position.Lng))) Then
                ' The second "|"-separated field of the tag is used as the DMD_ID.
                Dim NewTagarray() As String = MyTagvar.ToString.Trim.Split("|")
                ' LONX_NUM gets Delta2 and LATY_NUM gets Delta1, the same shift applied to the
                ' marker next.
                BD.QueryUpdate("Update D Set LONX_NUM=LONX_NUM +" & Delta2 & ", LATY_NUM=LATY_NUM + " & Delta1 & " Where DMD_ID='" & NewTagarray(1) & "';")
                ' Moving the marker as well keeps the map in step with the table without reloading
                ' the overlay.
                OneMarker.Position = New PointLatLng(OneMarker.Position.Lat + Delta1, OneMarker.Position.Lng + Delta2)
            End If
        Next
        DORVANEXMap.Refresh()
        MsgBox("All demand areas have been moved!")

    End Sub

    ''' <summary>
    ''' Street view opens only when ApplicationEmpresaUser is "DORVANEX", starting from the map's
    ''' current centre.
    ''' </summary>
    Private Sub DORVANEXToolStripButton48_Click(sender As Object, e As EventArgs) Handles DORVANEXToolStripButton48.Click

        If ApplicationEmpresaUser = "DORVANEX" Then
            Dim FrmSv As New frmStreetViewDORVANEX
            FrmSv.ini_(DORVANEXMap.Position.Lat, DORVANEXMap.Position.Lng, Outlet_Clicked)
            FrmSv.Width = Width
            FrmSv.Height = Height
            FrmSv.Show()
            ' Show is non-modal, so these coordinates are read right after the form opens, not
            ' after the user has moved within it.
            DORVANEXMap.Position = New PointLatLng(FrmSv._Latitudes, FrmSv._Longitudes)

        End If

    End Sub

    ''' <summary>
    ''' Checking the button starts a sequence for one territory; unchecking only restores the title.
    ''' </summary>
    Private Sub tsbCrearSequence_CheckedChanged(sender As Object, e As EventArgs) Handles tsbCrearSequence.CheckedChanged
        ' Edit_Flujos_Secuence is reset to 0 on both check and uncheck.
        Edit_Flujos_Secuence = 0
        If tsbCrearSequence.Checked Then
            Dim TerritoryId As String = DORVANEXInputBox.DORVANEXCollectDataInput1("Please input a Territory ID:", "")
            ' A non-numeric entry exits with the button still checked and the title unchanged.
            If IsNumeric(TerritoryId) = False Then
                MsgBox("Must be numeric")
                Exit Sub
            End If

            ' All FLUJOS rows of that territory lose their TC_TERRITORY and TC_ORDER before a new
            ' sequence is built.
            BD.QueryUpdate("update FLUJOS set TC_TERRITORY=NULL, TC_ORDER=NULL where TC_TERRITORY=" & TerritoryId.ToString)
            ' The id is kept in Edit_Territory_ID and shown in the title while the button stays
            ' checked.
            Edit_Territory_ID = TerritoryId
            Me.Text = "Create TC Sequence - TC_TERRITORY " & TerritoryId
        Else
            Me.Text = "DORVANEX Analyzer"
        End If

    End Sub

    Private Sub tsbFacMerch_Click(sender As Object, e As EventArgs) Handles tsbFacMerch.Click
        Dim frm As New Frm_FAC_MERCH
        frm.Show()
    End Sub


    ''' <summary>
    ''' Opens frm_Leaflet with no map state; this sub has no Handles clause.
    ''' </summary>
    Private Sub TS_ESRI_Click(sender As Object, e As EventArgs)

        Dim frm As New frm_Leaflet
        frm.Show()
    End Sub

    ''' <summary>
    ''' The Smart Quad form gets the shared map first, then the EDS model, AREA_ID and 0, before it
    ''' is shown.
    ''' </summary>
    Private Sub ToolStripButton4_Click_2(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Dim frmSQ As New Frm_Smart_Quad2
        With frmSQ
            .IniMap(DORVANEXMap)
            .Quadini(OutletOperationModelEnum.EDS, AREA_ID, 0)
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' The highway form receives the shared map through ini_ before it is shown.
    ''' </summary>
    Private Sub TrechosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TrechosToolStripMenuItem.Click
        Dim frm As New frmHighwayNew
        frm.ini_(DORVANEXMap)
        frm.Show()
    End Sub


#End Region



End Class
