' Menu and toolbar handlers of the main map form, grouped with the trade-area edits. Two handlers
' work on the rectangle the user selects by Shift-dragging on the map. One turns its corners into
' a polygon and sets an income value on the rows inside it. The other shifts the markers inside
' it, and their rows, by a typed latitude/longitude delta. The survey import reads each file in a
' chosen folder through readXML, which checks each numeric field with SurveyNumber and sends one
' update per file, while the template handler copies template columns onto matching outlet rows.
Imports GMap.NET
Imports GMap
Imports GMap.NET.WindowsForms
Imports GMap.NET.MapProviders
Imports System.Data.SqlClient
Imports System.Text
Imports GMap.NET.WindowsForms.Markers
Imports System.Data.OleDb
Imports Syncfusion.GridConverter
Imports Syncfusion.XlsIO

Partial Public Class frmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

#Region "TRADE AREA"


    ''' <summary>
    ''' Builds the selection polygon and selects the DMD_ID of every row whose LATY_NUM/LONX_NUM
    ''' point lies inside it. It then asks for an income code and writes it to all of those rows in
    ''' one statement. Nothing is written when the prompt comes back empty, which includes Cancel.
    ''' </summary>
    Private Sub IncomeToSquareToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncomeToSquareToolStripMenuItem.Click
        Dim area As RectLatLng?
        Dim PointList As List(Of PointLatLng)
        Dim sql As String
        Dim dt As DataTable
        ' SelectedArea is empty until the user Shift-drags a region, so nothing is queried without
        ' a selection.
        area = New RectLatLng?(DORVANEXMap.SelectedArea)
        If area.Value.IsEmpty Then
            MessageBox.Show("Select desired map area by holding Shift and dragging", "DORVANEX", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Else
            PointList = New List(Of PointLatLng)
            ' Corners go clockwise from the top-left: with Lat 6.5, Lng -75.1, HeightLat 0.2 and
            ' WidthLng 0.3 they are (6.5,-75.1), (6.3,-75.1), (6.3,-74.8) and (6.5,-74.8).
            PointList.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat), Double.Parse(DORVANEXMap.SelectedArea.Lng)))
            PointList.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat - DORVANEXMap.SelectedArea.HeightLat), Double.Parse(DORVANEXMap.SelectedArea.Lng)))
            PointList.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat - DORVANEXMap.SelectedArea.HeightLat), Double.Parse(DORVANEXMap.SelectedArea.Lng + DORVANEXMap.SelectedArea.WidthLng)))
            PointList.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat), Double.Parse(DORVANEXMap.SelectedArea.Lng + DORVANEXMap.SelectedArea.WidthLng)))


            ' The WKT ring repeats point 0 at the end to close the polygon. Each vertex is written
            ' latitude first, matching point(LATY_NUM, LONX_NUM), so both sides of ST_CONTAINS use
            ' the same axis order.
            sql = "Select DMD_ID From " & _
                    " (Select DMD_ID " & _
                    " From D " & _
                    " where  ST_CONTAINS( ST_GEOMFROMTEXT('POLYGON( " & _
                    " (" & PointList(0).Lat & " " & PointList(0).Lng & " , " & _
                    PointList(1).Lat & " " & PointList(1).Lng & " , " & _
                    PointList(2).Lat & " " & PointList(2).Lng & " , " & _
                    PointList(3).Lat & " " & PointList(3).Lng & " , " & _
                    PointList(0).Lat & " " & PointList(0).Lng & ")  " & _
                    " )')," & _
                    " point( LATY_NUM, LONX_NUM)) " & _
                    " ) As C"

            dt = BD.queryDataTable(sql)

            Dim Msg, Title, [Default] As String
            Dim myValue As Object
            Msg = "Enter an income code between 1 And 12"    ' Set prompt.
            Title = "Income Setting"   ' Set title.
            [Default] = "1"
            ' Display message, title, And default value.
            myValue = InputBox(Msg, Title, [Default])

            ' An empty reply only resets myValue to the default; the update lives solely in the
            ' Else branch.
            If myValue = "" Then
                myValue = [Default]
            Else
                'Perform the update
                If Not IsNumeric(myValue) Then
                    MsgBox("Must be numeric")
                    Exit Sub
                End If

                ' The IN list below reads Rows(Count - 1), so an empty result must stop here
                ' before that index becomes -1.
                If dt.Rows.Count = 0 Then
                    MsgBox("No demand areas were found in the selected area")
                    Exit Sub
                End If

                sql = "Update D " & _
                " Set D.MED_HH_INC_AMT =" & myValue & " where DMD_ID In ( "
                ' Every ID except the last gets a trailing comma and CRLF; the last is appended
                ' alone. IDs A, B, C give 'A',CRLF'B',CRLF'C'.
                For i = 0 To dt.Rows.Count - 2
                    sql += "'" & dt.Rows(i).Item(0) & "'," & Chr(13) & Chr(10)
                Next
                sql += "'" & dt.Rows(dt.Rows.Count - 1).Item(0) & "'"

                BD.QueryUpdate(sql & ");")

                MsgBox("Income Of all demand areas has been updated!")

            End If

        End If
    End Sub

    ''' <summary>
    ''' Expects "latFrom,lonFrom,latTo,lonTo" and moves each demographic marker inside the selected
    ''' area by (to - from). The same delta goes to its row in D, so the map and the stored
    ''' positions stay aligned without a reload.
    ''' </summary>
    Private Sub MoveBlockDemandAreasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveBlockDemandAreasToolStripMenuItem.Click
        Dim DeltaLatLon As String
        Dim Msg, Title, Defectt As String
        Msg = "Enter Lat_From, Lon_rom, Lat_to, Lat_to -- Separated by commas" & Chr(13) & "Click On map And paste from status"    ' Set prompt.
        Title = "Calculate Delta Move"   ' Set title.
        Defectt = "0"
        ' Display message, title, And default value.

        DeltaLatLon = InputBox(Msg, Title, Defectt)

        Dim SplInp() As String
        Dim Lat, Lon As Double
        If DeltaLatLon = "" Then
            DeltaLatLon = Defectt
        Else
            'Perform the update
            SplInp = DeltaLatLon.ToString.Trim.Split(",")
            ' Exactly four comma-separated parts are required. The string subtraction relies on VB
            ' converting the parts to Double, so "6.50,-75.10,6.52,-75.07" gives Lat 0.02 and Lon
            ' 0.03.
            If SplInp.Length = 4 Then
                Lat = SplInp(2) - SplInp(0)
                Lon = SplInp(3) - SplInp(1)

            Else
                MsgBox("Coordinates were Not Set correctly")

                Exit Sub
            End If

            Dim area As RectLatLng?
            Dim PointList As List(Of PointLatLng)
            area = New RectLatLng?(DORVANEXMap.SelectedArea)
            If area.Value.IsEmpty Then
                MessageBox.Show("Select desired map area by holding Shift And dragging desired area", "DORVANEX", MessageBoxButtons.OK, MessageBoxIcon.Stop)

            Else
                PointList = New List(Of PointLatLng)
                PointList.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat), Double.Parse(DORVANEXMap.SelectedArea.Lng)))
                PointList.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat - DORVANEXMap.SelectedArea.HeightLat), Double.Parse(DORVANEXMap.SelectedArea.Lng)))
                PointList.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat - DORVANEXMap.SelectedArea.HeightLat), Double.Parse(DORVANEXMap.SelectedArea.Lng + DORVANEXMap.SelectedArea.WidthLng)))
                PointList.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat), Double.Parse(DORVANEXMap.SelectedArea.Lng + DORVANEXMap.SelectedArea.WidthLng)))

                'All the ones within this area

                Dim marker1 As GMapMarker
                Dim ss As Object
                ' Works from the markers already on Demographics_Overlay rather than from a query,
                ' so only areas currently loaded on the map are moved.
                For Each marker1 In Demographics_Overlay.Markers
                    ss = marker1.Tag

                    If IsPointInPolygon(PointList, New PointLatLng(Double.Parse(marker1.Position.Lat), Double.Parse(marker1.Position.Lng))) Then
                        Dim SplInfo() As String
                        ' The marker Tag is split on "|"; its second field is used as the DMD_ID
                        ' of the row to update.
                        SplInfo = ss.ToString.Trim.Split("|")
                        BD.QueryUpdate("Update D Set LONX_NUM=LONX_NUM +" & Lon & ", LATY_NUM=LATY_NUM + " & Lat & " Where DMD_ID='" & SplInfo(1) & "';")
                        ' The marker moves by the same delta written to the database, keeping the
                        ' drawn position equal to the stored one.
                        marker1.Position = New PointLatLng(marker1.Position.Lat + Lat, marker1.Position.Lng + Lon)

                    End If

                Next


                ' Redraws the map so the moved markers show at their new positions.
                DORVANEXMap.Refresh()
                MsgBox("All demand areas have been moved!")

            End If

        End If

    End Sub
#End Region

    ''' <summary>
    ''' Only for the LAGAS and NAGAS models. The outlet ID is the text before the first "/" in
    ''' cboOutlets, and Val turns non-numeric text into 0.
    ''' </summary>
    Private Sub PSinGNVToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PSinGNVToolStripMenuItem.Click
        If Model = "LAGAS" Or Model = "NAGAS" Then
            Dim value() As String
            value = cboOutlets.Text.Split("/")
            Dim frmShow As New frm1P_SinGNV_1
            frmShow.iniID(Val(value(0)))
            frmShow.Show()
        End If
    End Sub

    Private Sub DORVANEXToolStripButton48_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DORVANEXToolStripButton48.Click
        If ApplicationEmpresaUser = "DORVANEX" Then
            Dim StreeForm As New frmStreetViewDORVANEX
            StreeForm.ini_(DORVANEXMap.Position.Lat, DORVANEXMap.Position.Lng, Outlet_Clicked)
            StreeForm.Width = Me.Width
            StreeForm.Height = Me.Height
            StreeForm.Show()
            DORVANEXMap.Position = New PointLatLng(StreeForm._Latitudes, StreeForm._Longitudes)

        End If

    End Sub

    ''' <summary>
    ''' Each toggle resets Edit_Flujos_Secuence. Checking asks for a territory ID, clears
    ''' TC_TERRITORY and TC_ORDER on that territory's FLUJOS rows so a new sequence can be built,
    ''' and stores the ID in Edit_Territory_ID. Unchecking only restores the title.
    ''' </summary>
    Private Sub tsbCrearSequence_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCrearSequence.CheckedChanged
        Edit_Flujos_Secuence = 0   'False
        If tsbCrearSequence.Checked Then
            Dim values As String 'Territory ID to start working on
            values = DORVANEXInputBox.DORVANEXCollectDataInput1("Please input a Territory ID:", "")
            ' A non-numeric ID returns before any row is cleared, but the button stays checked.
            If Not IsNumeric(values) Then
                MsgBox("Must be numeric")
                Return
            End If
            BD.QueryUpdate("update FLUJOS set TC_TERRITORY=NULL, TC_ORDER=NULL where TC_TERRITORY=" & values.ToString)
            Edit_Territory_ID = CInt(values)
            Me.Text = "Create TC Sequence - TC_TERRITORY " & values
        Else
            Me.Text = "DORVANEX Analyzer"
        End If

    End Sub

    ''' <summary>
    ''' Reads the .txt files, then the .xml files, of the chosen folder, passing each one to
    ''' readXML, which parses the contents whatever the extension.
    ''' </summary>
    Private Sub ReadXMLSurveyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadXMLSurveyToolStripMenuItem.Click
        Dim fbd As New FolderBrowserDialog
        fbd.Description = "Select the directory."
        fbd.ShowNewFolderButton = False

        Dim result As DialogResult = fbd.ShowDialog()
        If result = System.Windows.Forms.DialogResult.OK Then
            Dim folder As New System.IO.DirectoryInfo(fbd.SelectedPath)
            Dim ar() As System.IO.FileInfo
            Dim f As System.IO.FileInfo
            'cargar archivos .txt
            ar = folder.GetFiles("*.txt")
            Dim cont As Double = 0
            For Each f In ar
                readXML(f.FullName)
                cont = cont + 1
                ' The title shows percent done for the .txt pass only: with 4 files it reads 25,
                ' 50, 75, 100.
                Me.Text = cont / ar.Count * 100
            Next

            'cargar archivos .xml
            ar = folder.GetFiles("*.xml")
            For Each f In ar
                readXML(f.FullName)

            Next

        End If

    End Sub

    Private Sub ParaguayToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParaguayToolStripMenuItem.Click
        If Model = "LAGAS" Or Model = "NAGAS" Then
            Dim value() As String
            value = cboOutlets.Text.Split("/")
            Dim frmShow As New frm1P_Paraguay
            frmShow.iniID(Val(value(0)))
            frmShow.Show()
        End If

    End Sub

    ''' <summary>
    ''' Hands the current map to Generate_TRADE_AREA_POWERPOINT and shows a message once that call
    ''' returns.
    ''' </summary>
    Private Sub TradeAreaPPTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TradeAreaPPTToolStripMenuItem.Click
        Generate_TRADE_AREA_POWERPOINT(DORVANEXMap)
        MsgBox("Finito...")
    End Sub

    ''' <summary>
    ''' Parses one survey file whose fields sit under a /dorvanex root and writes them to its OUTL
    ''' row. Any failure, such as a missing node, bad XML or a value SurveyNumber rejects, goes to
    ''' the Catch before the update, so that file changes nothing.
    ''' </summary>
    Sub readXML(ByVal fileName As String)
        Try
            Dim fileReader As String
            fileReader = System.IO.File.ReadAllText(fileName)


            Dim xmlDoc As String
            xmlDoc = fileReader
            ' The text is re-encoded as UTF-8 into a stream for XmlDocument.Load. The resolver is
            ' cleared so no external DTD or entity is fetched.
            Dim bytes = System.Text.Encoding.UTF8.GetBytes(xmlDoc)
            Dim ms As New System.IO.MemoryStream(bytes)
            ms.Flush()
            ms.Position = 0
            Dim doc As New Xml.XmlDocument
            doc.XmlResolver = Nothing
            doc.Load(ms)

            Dim updatesql As String = "update OUTL set "


            Dim P1_br_name, P3_vol As String
            P1_br_name = doc.SelectSingleNode("/dorvanex/P3_BR_NAME").InnerText.Replace("'", "")
            P3_vol = doc.SelectSingleNode("/dorvanex/P3_VOL").InnerText


            ' An empty P3_VOL becomes 0. Non-numeric text is taken as the brand name and the
            ' volume set to 0, so "abc" stores P3_BR_NAME='abc' and P3_VOL=0.
            If P3_vol.Length = 0 Then
                P3_vol = "0"
            ElseIf Not IsNumeric(P3_vol) Then
                P1_br_name = P3_vol
                P3_vol = 0
            End If

            updatesql &= "P3_BR_NAME='" & P1_br_name.Replace("'", "") & "',"
            updatesql &= "P3_VOL= " & SurveyNumber(P3_vol) & ","

            updatesql &= "CST_STORE_TYPE= " & SurveyNumber(doc.SelectSingleNode("/dorvanex/CST_STORE_TYPE").InnerText) & ","
            updatesql &= "CST_PRICE_RATE= " & SurveyNumber(doc.SelectSingleNode("/dorvanex/CST_PRICE_RATE").InnerText) & ","
            updatesql &= "CST_MERCH_RATE= " & SurveyNumber(doc.SelectSingleNode("/dorvanex/CST_MERCH_RATE").InnerText) & ","

            Dim hours_cst As String
            hours_cst = doc.SelectSingleNode("/dorvanex/HOURS_CST_NOT_OFRD").InnerText
            ' Count fields like this one default to 0 when empty. The rating and yes/no fields
            ' (CST_STORE_TYPE, CST_PRICE_RATE, CST_LOTO and the like) have no default, so an empty
            ' value there makes SurveyNumber throw and the file is skipped.
            If hours_cst.Length = 0 Then hours_cst = 0

            updatesql &= "HOURS_CST_NOT_OFRD= " & SurveyNumber(hours_cst) & ","

            updatesql &= "CST_INSIDE_APPEARANCE= " & SurveyNumber(doc.SelectSingleNode("/dorvanex/CST_INSIDE_APPEARANCE").InnerText) & ","
            updatesql &= "CST_PED_RATE= " & SurveyNumber(doc.SelectSingleNode("/dorvanex/CST_PED_RATE").InnerText) & ","

            hours_cst = doc.SelectSingleNode("/dorvanex/CST_DED_PARK_SPACES").InnerText
            If hours_cst.Length = 0 Then hours_cst = 0
            updatesql &= "CST_DED_PARK_SPACES= " & SurveyNumber(hours_cst) & ","

            hours_cst = doc.SelectSingleNode("/dorvanex/NO_OF_REGISTERS").InnerText
            If hours_cst.Length = 0 Then hours_cst = 0
            updatesql &= "NO_OF_REGISTERS= " & SurveyNumber(hours_cst) & ","

            hours_cst = doc.SelectSingleNode("/dorvanex/CST_SEATS").InnerText
            If hours_cst.Length = 0 Then hours_cst = 0
            updatesql &= "CST_SEATS= " & SurveyNumber(hours_cst) & ","

            hours_cst = doc.SelectSingleNode("/dorvanex/CST_COOLER_DOORS").InnerText
            If hours_cst.Length = 0 Then hours_cst = 0
            updatesql &= "CST_COOLER_DOORS= " & SurveyNumber(hours_cst) & ","

            hours_cst = doc.SelectSingleNode("/dorvanex/CST_SELLING_AREA").InnerText
            If hours_cst.Length = 0 Then hours_cst = 0
            updatesql &= "CST_SELLING_AREA= " & SurveyNumber(hours_cst) & ","

            hours_cst = doc.SelectSingleNode("/dorvanex/CST_GONDOLAS_SIZE").InnerText
            If hours_cst.Length = 0 Then hours_cst = 0
            updatesql &= "CST_GONDOLAS_SIZE= " & SurveyNumber(hours_cst) & ","


            hours_cst = doc.SelectSingleNode("/dorvanex/CST_GONDOLAS").InnerText
            If hours_cst.Length = 0 Then hours_cst = 0
            updatesql &= "CST_GONDOLAS= " & SurveyNumber(hours_cst) & ","

            updatesql &= "CST_WINE_LIQUOR= " & SurveyNumber(doc.SelectSingleNode("/dorvanex/CST_WINE_LIQUOR").InnerText) & ","
            updatesql &= "CST_FF_MODULE= " & SurveyNumber(doc.SelectSingleNode("/dorvanex/CST_FF_MODULE").InnerText) & ","
            updatesql &= "CST_HOT_DRINKS= " & SurveyNumber(doc.SelectSingleNode("/dorvanex/CST_HOT_DRINKS").InnerText) & ","
            updatesql &= "CST_CIGARRETES= " & SurveyNumber(doc.SelectSingleNode("/dorvanex/CST_CIGARRETES").InnerText) & ","

            updatesql &= "CST_LOTO= " & SurveyNumber(doc.SelectSingleNode("/dorvanex/CST_LOTO").InnerText) & " "


            hours_cst = doc.SelectSingleNode("/dorvanex/OUTL_ID").InnerText
            ' When the file has no OUTL_ID text, the update targets the fixed ID 1242.
            If hours_cst.Length = 0 Then hours_cst = 1242
            updatesql &= " where outl_id=" & SurveyNumber(hours_cst)


            BD.QueryUpdate(updatesql)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the trimmed text as an invariant-culture Float and returns the trimmed text itself,
    ''' not a reformatted number. " 12.5 " gives "12.5" and "1e3" stays "1e3". "1,5" and "" throw
    ''' FormatException, which aborts the caller's update.
    ''' </summary>
    Private Function SurveyNumber(ByVal text As String) As String
        Dim number As Decimal
        Dim value As String = text.Trim()
        If Not Decimal.TryParse(value, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, number) Then
            Throw New FormatException("Invalid numeric value: " & text)
        End If
        Return value
    End Function

    Private Sub tsbFacMerch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbFacMerch.Click
        Dim facfrm As New Frm_FAC_MERCH
        facfrm.Show()
    End Sub

    Private Sub TS_ESRI_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim newForm As New frm_Leaflet
        newForm.Show()

    End Sub

    ''' <summary>
    ''' Opens the quad form bound to this map and the current AREA_ID.
    ''' </summary>
    Private Sub ToolStripButton4_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        With New Frm_Smart_Quad2
            .IniMap(Me.DORVANEXMap)
            .Quadini(4, AREA_ID, 0)
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' For each OUTL_TEMPLATE row with TACTIC_DESC=8, finds the OUTL rows with type_of_operation=8
    ''' and the same p1_br_name. It copies the template's columns onto each of them and flags them
    ''' with FROM_TEMPLATE=1. ccount counts the outlet rows updated.
    ''' </summary>
    Private Sub ApplyTemplateToEDSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplyTemplateToEDSToolStripMenuItem.Click
        Dim template As DataTable
        Dim EDSData As DataTable
        Dim selectedrows() As DataRow
        Dim updatesql As String
        Dim ccount As Integer = 0
        template = BD.QueryView("SELECT * from OUTL_TEMPLATE where TACTIC_DESC=8 ;")
        EDSData = BD.QueryView("Select * from OUTL where type_of_operation=8")
        For Each row As DataRow In template.Rows

            ' Single quotes in the brand name are doubled so the DataTable.Select filter string
            ' stays valid.
            selectedrows = EDSData.Select("(p1_br_name='" & row("p1_br_name").ToString.Replace("'", "''") & "')")
            For Each r As DataRow In selectedrows
                updatesql = "update OUTL set "
                For Each col As DataColumn In template.Columns
                    ' Identity, location, address, traffic and override columns are never copied.
                    ' OUTL_ID, LONX_NUM and LATY_NUM are matched case-sensitively; the other names
                    ' are compared in upper case.
                    If col.ColumnName <> "OUTL_ID" And col.ColumnName <> "LONX_NUM" And col.ColumnName <> "LATY_NUM" And col.ColumnName.ToUpper <> "PLANTILLA_NAME" _
                       And col.ColumnName.ToUpper <> "ADDRESS2_TRAFFIC" And col.ColumnName.ToUpper <> "OUTL_NAME" And col.ColumnName.ToUpper <> "DSL_ADR2_AADT_TRAFF" _
                       And col.ColumnName.ToUpper <> "CNG_ADDR1_TRAFF" And col.ColumnName.ToUpper <> "CNG_ADDR2_TRAFF" And col.ColumnName.ToUpper <> "ADDRESS2_BARRIER" _
                       And col.ColumnName.ToUpper <> "ADDRESS2_THRU_LANES" And col.ColumnName.ToUpper <> "ACCESS_2_PRIMARY_ST" And col.ColumnName.ToUpper <> "ACCESS_TO_3RD_STREET" _
                       And col.ColumnName.ToUpper <> "ADDRESS" And col.ColumnName.ToUpper <> "DEPARTAMENTO" And col.ColumnName.ToUpper <> "MUNICIPIO" And col.ColumnName.ToUpper <> "JEFE_ZONA_ID" _
                        And col.ColumnName.ToUpper <> "ADDRESS_SECONDARY" And col.ColumnName.ToUpper <> "ADDRESS_PRIMARY" _
                        And col.ColumnName.ToUpper <> "TACTIC_DESC" And Not col.ColumnName.ToString.ToUpper.Contains("OVRD") And col.ColumnName.ToUpper <> "ID" And col.ColumnName.ToUpper <> "TACTIC_ID" Then


                        ' Select Case True takes the first case that matches on the type name:
                        ' integer and byte values go unquoted, decimal and floating values quoted,
                        ' strings quoted with doubled quotes, and dates as NULL or an assembled
                        ' literal.
                        Select Case True
                            Case col.DataType.ToString.Contains("Int") Or col.DataType.ToString.Contains("Byte")
                                updatesql &= "`" & col.ColumnName & "`=" & NZ(row(col.ColumnName), 0) & ","
                            Case col.DataType.ToString.Contains("Double") Or col.DataType.ToString.Contains("Decimal")
                                updatesql &= "`" & col.ColumnName & "`='" & NZ(row(col.ColumnName), 0) & "',"
                            ' Double is already taken by the case above, so only Single reaches
                            ' this case.
                            Case col.DataType.ToString.Contains("Double") Or col.DataType.ToString.Contains("Single")
                                updatesql &= "`" & col.ColumnName & "`='" & NZ(row(col.ColumnName), 0) & "',"

                            Case col.DataType.ToString.Contains("String")
                                updatesql &= "`" & col.ColumnName & "`='" & NZ(row(col.ColumnName), "").ToString.Replace("'", "''") & "',"
                            Case col.DataType.ToString.Contains("DateTime")
                                updatesql &= "`" & col.ColumnName & "`=" & If(IsDBNull(row(col.ColumnName)), "NULL", "'" & AssembleDateTime(row(col.ColumnName)) & "'") & ","
                            ' Columns of any other type are reported and left out of the SET list.
                            Case Else
                                MsgBox("no esta seteado este tipo de columna")
                        End Select

                    End If


                Next

                ' Drops the trailing comma left by the last column before the WHERE clause is
                ' added.
                updatesql = updatesql.Substring(0, updatesql.Length - 1)
                updatesql &= ",FROM_TEMPLATE=1 where ID=" & r("ID")
                BD.QueryUpdate(updatesql)
                ccount += 1
            Next

        Next
        MsgBox("DONE " & ccount)
    End Sub

    Private Sub TrechosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrechosToolStripMenuItem.Click

        Dim frm As New frmHighwayNew
        frm.ini_(Me.DORVANEXMap)
        frm.Show()

    End Sub

    ''' <summary>
    ''' Buffers a fixed line string by 0.0005 in the database and draws the resulting polygon on the
    ''' map. The Mid calls drop the first nine characters, which covers a "POLYGON((" prefix, and
    ''' then the last three characters, before the coordinate text is passed on.
    ''' </summary>
    Private Sub TestBufferToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestBufferToolStripMenuItem.Click
        Dim s As String

        Try
            s = "SET @g1 = ST_GEOMFROMTEXT('LineString(6.537951 -75.085223, 6.537186 -75.08533, 6.536359 -75.084192, 6.536075 -75.078249)'); Select ST_AsText(ST_BUFFER(@g1, .0005));"
            s = BD.QueryView(s).Rows(0).Item(0).ToString
            Dim length As Integer = Len(s)
            s = Mid(s, 10, Len(s) - 1)
            s = Mid(s, 1, Len(s) - 3)
        Catch ex As Exception
            MsgBox(ex.Message)
            ' Returns on error so the drawing call never receives an unset string.
            Exit Sub

        End Try

        Draw_Street_Polygon_Buffer(s, Me.DORVANEXMap)
    End Sub
End Class
