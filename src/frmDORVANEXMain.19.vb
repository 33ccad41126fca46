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


    Private Sub IncomeToSquareToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IncomeToSquareToolStripMenuItem.Click
        Dim R As New RectLatLng?(DORVANEXMap.SelectedArea)
        If R.Value.IsEmpty Then

            MessageBox.Show("Select desired map area by holding Shift and dragging", "DORVANEX", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Else
            ' Corners are listed north-west, south-west, south-east, north-east, since
            ' RectLatLng's Lat and Lng are its north-west corner. Lat 6.54, Lng -75.09,
            ' HeightLat 0.01 and WidthLng 0.02 give (6.54,-75.09), (6.53,-75.09),
            ' (6.53,-75.07), (6.54,-75.07).
            Dim latlng_ As New List(Of PointLatLng)
            latlng_.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat), Double.Parse(DORVANEXMap.SelectedArea.Lng)))
            latlng_.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat - DORVANEXMap.SelectedArea.HeightLat), Double.Parse(DORVANEXMap.SelectedArea.Lng)))
            latlng_.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat - DORVANEXMap.SelectedArea.HeightLat), Double.Parse(DORVANEXMap.SelectedArea.Lng + DORVANEXMap.SelectedArea.WidthLng)))
            latlng_.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat), Double.Parse(DORVANEXMap.SelectedArea.Lng + DORVANEXMap.SelectedArea.WidthLng)))

            ' The WKT ring repeats the first corner to close itself. Every vertex is written
            ' latitude first, matching point(LATY_NUM, LONX_NUM), so the containment test
            ' compares like axes.
            Dim SQLCadena As String = "Select DMD_ID From  " &
                                             "(Select DMD_ID " &
                                             " From D  where  ST_CONTAINS( ST_GEOMFROMTEXT('POLYGON(  (" & latlng_(0).Lat & " " & latlng_(0).Lng & " , " & latlng_(1).Lat & " " & latlng_(1).Lng & " , " & latlng_(2).Lat & " " & latlng_(2).Lng & " , " & latlng_(3).Lat & " " & latlng_(3).Lng & " , " & latlng_(0).Lat & " " & latlng_(0).Lng & ")   )'), point( LATY_NUM, LONX_NUM))  ) As C"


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
                ' Stopping on zero rows also keeps the IN list below from being empty.
                If Not IsNumeric(MyValue) OrElse Dtt.Rows.Count = 0 Then
                    Exit Sub
                End If

                Dim SQLUpdateSentence As String = "Update D  Set D.MED_HH_INC_AMT =" & MyValue & " where DMD_ID In ( "
                ' Every row but the last gets a trailing comma, and the last row closes the
                ' list. With 3 rows, rows 0 and 1 carry commas and row 2 does not.
                For i As Integer = 0 To Dtt.Rows.Count - 2
                    SQLUpdateSentence &= "'" & Dtt.Rows(i)(0) & "'," & vbCrLf
                Next
                SQLUpdateSentence &= "'" & Dtt.Rows(Dtt.Rows.Count - 1)(0) & "'"
                BD.QueryUpdate(SQLUpdateSentence & ");")
                MsgBox("Income Of all demand areas has been updated!")
            End If

        End If
    End Sub

    Private Sub MoveBlockDemandAreasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MoveBlockDemandAreasToolStripMenuItem.Click

        Dim Msg1 As String, Style1 As Integer, Title1 As String, Default1 As String

        Dim MyValue1 As String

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
        Dim Coordinates() As String = MyValue1.ToString.Trim.Split(",")
        ' Exactly four comma-separated values are required, so the coordinates cannot use a
        ' comma as the decimal separator.
        If Coordinates.Length <> 4 Then
            MsgBox("Coordinates were Not Set correctly")
            Exit Sub
        End If
        ' Each delta is target minus source, with fields read by position as lat, lon, lat,
        ' lon. "6.53,-75.08,6.54,-75.07" gives Delta1 0.01 for latitude and Delta2 0.01 for
        ' longitude.
        Dim Delta1 As Double = CDbl(Coordinates(2)) - CDbl(Coordinates(0))
        Dim Delta2 As Double = CDbl(Coordinates(3)) - CDbl(Coordinates(1))

        'examine if there is any carto area selected

        Dim R As New RectLatLng?(DORVANEXMap.SelectedArea)
        If R.Value.IsEmpty Then

            MessageBox.Show("Select desired map area by holding Shift And dragging desired area", "DORVANEX", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        ' Uses the same north-west, south-west, south-east, north-east corners as the income
        ' selection.
        Dim latlng_ As New List(Of PointLatLng)
        latlng_.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat), Double.Parse(DORVANEXMap.SelectedArea.Lng)))
        latlng_.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat - DORVANEXMap.SelectedArea.HeightLat), Double.Parse(DORVANEXMap.SelectedArea.Lng)))
        latlng_.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat - DORVANEXMap.SelectedArea.HeightLat), Double.Parse(DORVANEXMap.SelectedArea.Lng + DORVANEXMap.SelectedArea.WidthLng)))
        latlng_.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat), Double.Parse(DORVANEXMap.SelectedArea.Lng + DORVANEXMap.SelectedArea.WidthLng)))
        For Each OneMarker As GMapMarker In Utilities.Demographics_Overlay.Markers
            Dim MyTagvar As Object = OneMarker.Tag
            If IsPointInPolygon(latlng_, New PointLatLng(Double.Parse(OneMarker.Position.Lat), Double.Parse(OneMarker.Position.Lng))) Then
                ' Marker tags are "|"-separated, with the DMD_ID in the second field.
                Dim NewTagarray() As String = MyTagvar.ToString.Trim.Split("|")
                ' Delta2 shifts LONX_NUM and Delta1 shifts LATY_NUM. The marker is then moved
                ' by the same amounts, so map and table agree without a reload.
                BD.QueryUpdate("Update D Set LONX_NUM=LONX_NUM +" & Delta2 & ", LATY_NUM=LATY_NUM + " & Delta1 & " Where DMD_ID='" & NewTagarray(1) & "';")
                OneMarker.Position = New PointLatLng(OneMarker.Position.Lat + Delta1, OneMarker.Position.Lng + Delta2)
            End If
        Next
        ' Redraws the map so the moved markers show at their new positions.
        DORVANEXMap.Refresh()
        MsgBox("All demand areas have been moved!")

    End Sub

    Private Sub PSinGNVToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PSinGNVToolStripMenuItem.Click
        ' Only the LAGAS and NAGAS models open this form; for any other model the click does
        ' nothing.
        If Model = "LAGAS" Or Model = "NAGAS" Then
            ' The outlet id is the text before the first "/" in the combo. Val gives 0 when
            ' that part is not numeric.
            Dim OUTLID() As String = cboOutlets.Text.Split("/")
            Dim frm As New frm1P_SinGNV_1
            frm.iniID(Val(OUTLID(0)))
            frm.Show()
        End If

    End Sub

    Private Sub DORVANEXToolStripButton48_Click(sender As Object, e As EventArgs) Handles DORVANEXToolStripButton48.Click

        If ApplicationEmpresaUser = "DORVANEX" Then
            Dim FrmSv As New frmStreetViewDORVANEX
            FrmSv.ini_(DORVANEXMap.Position.Lat, DORVANEXMap.Position.Lng, Outlet_Clicked)
            FrmSv.Width = Width
            FrmSv.Height = Height
            FrmSv.Show()
            ' Show returns immediately, so the map is recentred from the values the form holds
            ' right after ini_. These are not the values it holds when the user closes it.
            DORVANEXMap.Position = New PointLatLng(FrmSv._Latitudes, FrmSv._Longitudes)

        End If

    End Sub

    Private Sub tsbCrearSequence_CheckedChanged(sender As Object, e As EventArgs) Handles tsbCrearSequence.CheckedChanged
        ' The sequence counter restarts on every toggle, whether on or off.
        Edit_Flujos_Secuence = 0
        If tsbCrearSequence.Checked Then
            Dim TerritoryId As String = DORVANEXInputBox.DORVANEXCollectDataInput1("Please input a Territory ID:", "")
            If IsNumeric(TerritoryId) = False Then
                MsgBox("Must be numeric")
                Exit Sub
            End If

            ' Clears the existing order for this territory before a new sequence is built. The
            ' numeric check above keeps the id a bare number in this statement.
            BD.QueryUpdate("update FLUJOS set TC_TERRITORY=NULL, TC_ORDER=NULL where TC_TERRITORY=" & TerritoryId.ToString)
            Edit_Territory_ID = TerritoryId
            Me.Text = "Create TC Sequence - TC_TERRITORY " & TerritoryId
        Else
            Me.Text = "DORVANEX Analyzer"
        End If

    End Sub

    Private Sub ReadXMLSurveyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReadXMLSurveyToolStripMenuItem.Click
        Dim folderBrowser = New FolderBrowserDialog()
        folderBrowser.Description = "Select the directory."
        ' Set to prevent creating a new folder
        folderBrowser.ShowNewFolderButton = False

        ' Show the dialog
        Dim dialogResult As DialogResult = folderBrowser.ShowDialog()

        ' Check for conditions
        If dialogResult = DialogResult.OK Then

            Dim d As New DirectoryInfo(folderBrowser.SelectedPath)
            Dim TxtFiles As FileInfo() = d.GetFiles("*.txt")
            Dim txtfile As FileInfo

            Dim Percent As Double = 0
            ' The .txt files and the .xml files are both parsed as XML with the same layout.
            For Each txtfile In TxtFiles
                readXML(txtfile.FullName)
                Percent = Percent + 1
                ' The title shows progress over the .txt files only; after 3 of 4 files it
                ' reads 75. The .xml files are read afterwards without progress.
                Me.Text = Percent / TxtFiles.Count * 100
            Next

            Dim Files As FileInfo() = d.GetFiles("*.xml")
            Dim file As FileInfo
            For Each file In Files
                readXML(file.FullName)
            Next
        End If
    End Sub

    Private Sub ParaguayToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ParaguayToolStripMenuItem.Click
        If Model = "LAGAS" Or Model = "NAGAS" Then
            Dim OUTLID() As String = cboOutlets.Text.Split("/")
            Dim frm As New frm1P_Paraguay
            frm.iniID(Val(OUTLID(0)))
            frm.Show()
        End If
    End Sub

    Private Sub TradeAreaPPTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TradeAreaPPTToolStripMenuItem.Click
        Utilities.Generate_TRADE_AREA_POWERPOINT(DORVANEXMap)
        MsgBox("Finito...")
    End Sub

    ''' <summary>
    ''' Turns one survey file into a single UPDATE on OUTL. Any failure here is caught and
    ''' shown, and the folder import then moves on to the next file. This covers a missing
    ''' element (SelectSingleNode returns Nothing), a value SqlNumber rejects, or a database
    ''' error.
    ''' </summary>
    Sub readXML(ByVal fileName As String)
        Try
            Dim text As String = File.ReadAllText(fileName)
            Dim XMLString As String

            XMLString = text

            Dim MyByteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(XMLString)
            Dim MyMemorystream As New IO.MemoryStream(MyByteArray)
            MyMemorystream.Flush()
            MyMemorystream.Position = 0

            Dim Xml As New Xml.XmlDocument
            ' With no resolver, external DTDs and entities referenced by the file are not
            ' fetched while loading.
            Xml.XmlResolver = Nothing
            Xml.Load(MyMemorystream)

            Dim result As String = "update OUTL set "
            Dim P3_BR_NAME As String = Xml.SelectSingleNode("/dorvanex/P3_BR_NAME").InnerText().Replace("'", "")
            Dim P3_VOL As String = Xml.SelectSingleNode("/dorvanex/P3_VOL").InnerText
            ' An empty volume becomes 0. A non-numeric volume is taken as the brand name
            ' instead: P3_VOL "abc" gives P3_BR_NAME "abc" and P3_VOL 0.
            If P3_VOL.Length = 0 Then
                P3_VOL = "0"
            Else
                If IsNumeric(P3_VOL) = False Then
                    P3_BR_NAME = P3_VOL
                    P3_VOL = 0
                End If
            End If

            ' Single quotes are removed and backslashes doubled so the name stays a single
            ' MySQL string literal.
            result &= "P3_BR_NAME='" & P3_BR_NAME.Replace("'", "").Replace("\", "\\") & "',"
            result &= "P3_VOL= " & SqlNumber(P3_VOL) & ","
            result &= "CST_STORE_TYPE= " & SqlNumber(Xml.SelectSingleNode("/dorvanex/CST_STORE_TYPE").InnerText) & ","
            result &= "CST_PRICE_RATE= " & SqlNumber(Xml.SelectSingleNode("/dorvanex/CST_PRICE_RATE").InnerText) & ","
            result &= "CST_MERCH_RATE= " & SqlNumber(Xml.SelectSingleNode("/dorvanex/CST_MERCH_RATE").InnerText) & ","
            Dim Valornumerico As String = Xml.SelectSingleNode("/dorvanex/HOURS_CST_NOT_OFRD").InnerText
            ' SqlNumber throws on an empty string, so optional counts default to 0 here.
            ' Fields without this default, such as CST_STORE_TYPE, must hold a number or the
            ' whole file is skipped.
            If Valornumerico.Length = 0 Then
                Valornumerico = 0
            End If
            result &= "HOURS_CST_NOT_OFRD= " & SqlNumber(Valornumerico) & ","

            result &= "CST_INSIDE_APPEARANCE= " & SqlNumber(Xml.SelectSingleNode("/dorvanex/CST_INSIDE_APPEARANCE").InnerText) & ","
            result &= "CST_PED_RATE= " & SqlNumber(Xml.SelectSingleNode("/dorvanex/CST_PED_RATE").InnerText) & ","
            Valornumerico = Xml.SelectSingleNode("/dorvanex/CST_DED_PARK_SPACES").InnerText
            If Valornumerico.Length = 0 Then
                Valornumerico = 0
            End If
            result &= "CST_DED_PARK_SPACES= " & SqlNumber(Valornumerico) & ","
            Valornumerico = Xml.SelectSingleNode("/dorvanex/NO_OF_REGISTERS").InnerText
            If Valornumerico.Length = 0 Then
                Valornumerico = 0
            End If
            result &= "NO_OF_REGISTERS= " & SqlNumber(Valornumerico) & ","
            Valornumerico = Xml.SelectSingleNode("/dorvanex/CST_SEATS").InnerText
            If Valornumerico.Length = 0 Then
                Valornumerico = 0
            End If
            result &= "CST_SEATS= " & SqlNumber(Valornumerico) & ","
            Valornumerico = Xml.SelectSingleNode("/dorvanex/CST_COOLER_DOORS").InnerText
            If Valornumerico.Length = 0 Then
                Valornumerico = 0
            End If
            result &= "CST_COOLER_DOORS= " & SqlNumber(Valornumerico) & ","
            Valornumerico = Xml.SelectSingleNode("/dorvanex/CST_SELLING_AREA").InnerText
            If Valornumerico.Length = 0 Then
                Valornumerico = 0
            End If
            result &= "CST_SELLING_AREA= " & SqlNumber(Valornumerico) & ","
            Valornumerico = Xml.SelectSingleNode("/dorvanex/CST_GONDOLAS_SIZE").InnerText
            If Valornumerico.Length = 0 Then
                Valornumerico = 0
            End If
            result &= "CST_GONDOLAS_SIZE= " & SqlNumber(Valornumerico) & ","
            Valornumerico = Xml.SelectSingleNode("/dorvanex/CST_GONDOLAS").InnerText
            If Valornumerico.Length = 0 Then
                Valornumerico = 0
            End If
            result &= "CST_GONDOLAS= " & SqlNumber(Valornumerico) & ","
            result &= "CST_WINE_LIQUOR= " & SqlNumber(Xml.SelectSingleNode("/dorvanex/CST_WINE_LIQUOR").InnerText) & ","
            result &= "CST_FF_MODULE= " & SqlNumber(Xml.SelectSingleNode("/dorvanex/CST_FF_MODULE").InnerText) & ","
            result &= "CST_HOT_DRINKS= " & SqlNumber(Xml.SelectSingleNode("/dorvanex/CST_HOT_DRINKS").InnerText) & ","
            result &= "CST_CIGARRETES= " & SqlNumber(Xml.SelectSingleNode("/dorvanex/CST_CIGARRETES").InnerText) & ","
            ' The last SET item ends in a space, not a comma, because the WHERE clause
            ' follows.
            result &= "CST_LOTO= " & SqlNumber(Xml.SelectSingleNode("/dorvanex/CST_LOTO").InnerText) & " "

            Valornumerico = Xml.SelectSingleNode("/dorvanex/OUTL_ID").InnerText

            If Valornumerico.Length = 0 Then
                Valornumerico = 1242
            End If

            result &= " where outl_id=" & SqlNumber(Valornumerico)
            BD.QueryUpdate(result)


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Checks that the text parses as a number in invariant culture, allowing sign, decimal
    ''' point and exponent but no thousands separators. It returns the trimmed original text
    ''' rather than a reformatted value. "1.5" passes, " 2 " returns "2", and "1,5" or Nothing
    ''' throws FormatException.
    ''' </summary>
    Private Shared Function SqlNumber(ByVal value As String) As String
        Dim parsed As Double
        If value Is Nothing OrElse Not Double.TryParse(value, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, parsed) Then
            Throw New FormatException("Invalid numeric value: " & value)
        End If
        Return value.Trim()
    End Function

    Private Sub tsbFacMerch_Click(sender As Object, e As EventArgs) Handles tsbFacMerch.Click
        Dim frm As New Frm_FAC_MERCH
        frm.Show()
    End Sub


    Private Sub TS_ESRI_Click(sender As Object, e As EventArgs)

        Dim frm As New frm_Leaflet
        frm.Show()
    End Sub

    Private Sub ToolStripButton4_Click_2(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Dim frmSQ As New Frm_Smart_Quad2
        With frmSQ
            .IniMap(DORVANEXMap)
            .Quadini(OutletOperationModelEnum.EDS, AREA_ID, 0)
            .Show()
        End With
    End Sub

    Private Sub ApplyTemplateToEDSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ApplyTemplateToEDSToolStripMenuItem.Click

        Dim DT_Template As DataTable = BD.QueryView("SELECT * from OUTL_TEMPLATE where TACTIC_DESC=8 ;")
        Dim DT_OUTL As DataTable = BD.QueryView("Select * from OUTL where type_of_operation=8")
        Dim Count As Integer = 0
        Dim Rws() As DataRow
        For Each Rw As DataRow In DT_Template.Rows
            ' Templates and outlets are paired by p1_br_name, with single quotes doubled for
            ' DataTable filter syntax. If two templates share a brand name, each matching
            ' outlet is updated once per template and keeps the last template's values.
            Rws = DT_OUTL.Select("(p1_br_name='" & Rw("p1_br_name").ToString.Replace("'", "''") & "')")
            For Each drw1 As DataRow In Rws
                Dim QUERY As String = "update OUTL set "
                For Each col As DataColumn In DT_Template.Columns
                    ' Keys, coordinates, names, address, traffic and access fields, any column
                    ' containing OVRD, and the template's own ID and tactic columns are never
                    ' copied onto the outlet. The first three names are matched exactly as
                    ' cased, while the rest are compared upper-cased.
                    If col.ColumnName <> "OUTL_ID" And col.ColumnName <> "LONX_NUM" And col.ColumnName <> "LATY_NUM" And
                        col.ColumnName.ToUpper() <> "PLANTILLA_NAME" And col.ColumnName.ToUpper() <> "ADDRESS2_TRAFFIC" And
                        col.ColumnName.ToUpper() <> "OUTL_NAME" And col.ColumnName.ToUpper() <> "DSL_ADR2_AADT_TRAFF" And
                        col.ColumnName.ToUpper() <> "CNG_ADDR1_TRAFF" And col.ColumnName.ToUpper() <> "CNG_ADDR2_TRAFF" And
                        col.ColumnName.ToUpper() <> "ADDRESS2_BARRIER" And col.ColumnName.ToUpper() <> "ADDRESS2_THRU_LANES" And
                        col.ColumnName.ToUpper() <> "ACCESS_2_PRIMARY_ST" And col.ColumnName.ToUpper() <> "ACCESS_TO_3RD_STREET" And
                        col.ColumnName.ToUpper() <> "ADDRESS" And col.ColumnName.ToUpper() <> "DEPARTAMENTO" And
                        col.ColumnName.ToUpper() <> "MUNICIPIO" And
                        col.ColumnName.ToUpper() <> "JEFE_ZONA_ID" And
                        col.ColumnName.ToUpper() <> "ADDRESS_SECONDARY" And
                        col.ColumnName.ToUpper() <> "ADDRESS_PRIMARY" And
                        col.ColumnName.ToUpper() <> "TACTIC_DESC" And
                            Not col.ColumnName.ToString.ToUpper.Contains("OVRD") And
                        col.ColumnName.ToUpper() <> "ID" And
                        col.ColumnName.ToUpper() <> "TACTIC_ID" Then
                        ' Select Case True takes the first case that matches. Double columns
                        ' therefore always land in the second case, and the third case only
                        ' ever handles Single.
                        Select Case True
                            Case col.DataType.ToString.Contains("Int") Or col.DataType.ToString.Contains("Byte")
                                ' Integer and byte values are written unquoted, and a null
                                ' becomes 0.
                                QUERY &= "`" & col.ColumnName & "`=" & Class1.NZ(Rw(col.ColumnName), 0) & ","
                            Case col.DataType.ToString.Contains("Double") Or col.DataType.ToString.Contains("Decimal")
                                ' Double and decimal values are written as quoted text, and a
                                ' null becomes 0.
                                QUERY &= "`" & col.ColumnName & "`='" & Class1.NZ(Rw(col.ColumnName), 0) & "',"
                            Case col.DataType.ToString.Contains("Double") Or col.DataType.ToString.Contains("Single")
                                QUERY &= "`" & col.ColumnName & "`='" & Class1.NZ(Rw(col.ColumnName), 0) & "',"
                            Case col.DataType.ToString.Contains("String")
                                QUERY &= "`" & col.ColumnName & "`='" & Class1.NZ(Rw(col.ColumnName), "").ToString.Replace("\", "\\").Replace("'", "''") & "',"
                            Case col.DataType.ToString.Contains("DateTime")
                                QUERY &= "`" & col.ColumnName & "`='" &
                                            If(IsDBNull(Rw(col.ColumnName)), "NULL", Utilities.AssembleDateTime(Rw(col.ColumnName))) & "',"
                            ' An unlisted column type only raises a message. That column is
                            ' left out and the update still runs for the other columns.
                            Case Else
                                MsgBox("no esta seteado este tipo de columna")
                        End Select
                    End If
                Next
                ' Drops the trailing comma left by the last copied column before FROM_TEMPLATE
                ' and the WHERE clause are appended.
                QUERY = QUERY.Substring(0, QUERY.Length - 1)
                ' Rows are keyed by the outlet's ID column, which the column filter keeps out
                ' of the SET list.
                QUERY &= ",FROM_TEMPLATE=1 where ID=" & drw1("ID")
                BD.QueryUpdate(QUERY)
                Count += 1
            Next
        Next
        ' Count is the number of update statements sent, not the number of distinct outlets.
        MsgBox("DONE " & Count)

    End Sub

    Private Sub TrechosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TrechosToolStripMenuItem.Click
        Dim frm As New frmHighwayNew
        frm.ini_(DORVANEXMap)
        frm.Show()
    End Sub

    Private Sub TestBufferToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TestBufferToolStripMenuItem.Click
        Dim StringGeometry As String
        Try
            ' The buffer distance .0005 is in the units of the line's coordinates. These are
            ' plain lat/lon pairs with no SRID, so the distance is in degrees.
            StringGeometry = "SET @g1 = ST_GEOMFROMTEXT('LineString(6.537951 -75.085223, 6.537186 -75.08533, 6.536359 -75.084192, 6.536075 -75.078249)'); " &
                             "Select ST_AsText(ST_BUFFER(@g1, .0005));"
            StringGeometry = BD.QueryView(StringGeometry).Rows(0).Item(0).ToString
            Dim lenght As Integer = Len(StringGeometry)
            ' MySQL's ST_AsText returns the buffer as "POLYGON((x y,...))", so starting at
            ' character 10 skips the nine-character "POLYGON((" prefix and only the coordinate
            ' list goes on to the drawing routine.
            StringGeometry = Mid(StringGeometry, 10, Len(StringGeometry) - 1)
            StringGeometry = Mid(StringGeometry, 1, Len(StringGeometry) - 3)
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Utilities.Draw_Street_Polygon_Buffer(StringGeometry, DORVANEXMap)
    End Sub


#End Region



End Class
