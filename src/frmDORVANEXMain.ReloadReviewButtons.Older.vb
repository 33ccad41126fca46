' Event handlers for the main map form. One handler exports outlet prices to a KML file: it writes
' a fixed header, then one Placemark per row of a prices-to-outlets join, then closes the
' document. The outlet reload reads the user type and the stored tactic to decide whether markers
' are drawn for a tactic or for the base case, then re-centres the map. The traffic and
' demographic buttons empty their overlays before reloading them. Most other handlers open a
' secondary window and usually hand it the map control, sometimes with an outlet id parsed from
' the outlets combo.
Option Explicit On
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.IO
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.MapProviders
Imports System.Text
Imports Syncfusion.Grouping
Imports Syncfusion.Data
Imports System.Windows.Forms.DataVisualization.Charting
Imports Syncfusion.Windows.Forms.Tools

Partial Public Class frmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    ''' <summary>
    ''' Builds Price.kml by hand in three stages: header, placemarks, footer. The header leaves the
    ''' Document and Folder elements open, and the footer closes them. The writer is closed in
    ''' Finally, so the file is released even if the query or a row fails. The message box then
    ''' appears only when the whole export succeeded.
    ''' </summary>
    Private Sub FromPriceCompletoPRToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FromPriceCompletoPRToolStripMenuItem.Click
        Dim pfile2 As System.IO.FileStream
        ' FileMode.Create overwrites any existing Price.kml. The path is plain concatenation, so
        ' the setting must already end with a separator: "C:\data\" gives "C:\data\Price.kml".
        pfile2 = New System.IO.FileStream(My.Settings.SettingPermissFolder & "Price.kml", FileMode.Create, FileAccess.Write)
        Dim w2 As System.IO.StreamWriter
        w2 = New System.IO.StreamWriter(pfile2, Encoding.UTF8)
        Try
        Dim str As String
        ' Placemarks refer to the styles declared here by id, "#My_Style" or "#My_Style2".
        ' Renaming a style id here without renaming the styleUrl values below leaves the markers
        ' unstyled.
        str = "<?xml version=""1.0"" encoding=""utf-8"" standalone=""yes""?>" & _
        "      <kml xmlns=""http://earth.google.com/kml/2.0""> " & vbCr & _
        "  <Document>  " & vbCr & _
        "  <name>Mapinfo Import</name>   " & vbCr & _
        "  <Style id=""My_Style""> " & vbCr & _
        "  <IconStyle> <Icon> <href>https://maps.example/LogoMarkers/symbol_dollar.png</href> </Icon></IconStyle>     " & vbCr & _
        "  </Style>    " & vbCr & _
          "      <Style id=""My_Style2"">      " & vbCr & _
        "  <IconStyle> <Icon> <href>https://maps.example/LogoMarkers/symbol_dollar1.png</href> </Icon></IconStyle>     " & vbCr & _
        "  </Style>    " & vbCr & _
        "    <Style id=""polystyle"">    " & vbCr & _
        "      <LineStyle>   " & vbCr & _
        "        <color>ff7faaff</color> " & vbCr & _
        "      </LineStyle>  " & vbCr & _
        "      <PolyStyle>   " & vbCr & _
        "        <fill>0</fill>    " & vbCr & _
        "      </PolyStyle>  " & vbCr & _
        "    </Style>  " & vbCr & _
        "    <Style id=""textstyle"">    " & vbCr & _
        "        <IconStyle> " & vbCr & _
        "          <Icon></Icon>   " & vbCr & _
        "        </IconStyle>      " & vbCr & _
        "        <LabelStyle>      " & vbCr & _
        "          <color>ff0000ff</color>     " & vbCr & _
        "        </LabelStyle>     " & vbCr & _
        "    </Style>  " & vbCr & _
        "    <Style id=""pointstyle"">   " & vbCr & _
        "        <LabelStyle>      " & vbCr & _
        "          <color>ff00ff00</color>     " & vbCr & _
        "        </LabelStyle>     " & vbCr & _
        "    </Style>  " & vbCr & _
        "  <Folder>    " & vbCr & _
        "  <name>Layer STORES</name>     "

        w2.WriteLine(str)

        Dim t_var As String
        ' The inner join keeps only price rows that have a matching OUTL row, which supplies the
        ' coordinates. Each row carries two price sets: REGU/PREM/DSL and REGU1/PREM1/DSL1.
        t_var = "select " & _
                "PRECIOS_COMPLETOS.OUTL_ID,REGU,PREM,DSL,REGU1,PREM1,DSL1 " & _
                ",OUTL.LATY_NUM,OUTL.Lonx_num " & _
                " from PRECIOS_COMPLETOS" & _
                " inner join OUTL on OUTL.outl_id=PRECIOS_COMPLETOS.OUTL_ID"
        Dim dt As DataTable = BD.QueryView(t_var)
        Dim info As String
        For Each row As Object In dt.Rows


            ' The first price set wins if any of its values is positive, and the placemark uses
            ' My_Style. Otherwise the second set is labelled and My_Style2 is used. For example,
            ' REGU=0, PREM=10.5 and DSL null on outlet 123 give the name "123 - PREM 10.5".
            If NZ(row("REGU"), 0) > 0 Or NZ(row("PREM"), 0) > 0 Or NZ(row("DSL"), 0) > 0 Then
                info = ""
                ' Price numbers are joined with &, so they are formatted in the current culture.
                ' Only the coordinates go through KmlNum.
                If NZ(row("REGU"), 0) > 0 Then info = info & " - REG " & NZ(row("REGU"), 0)
                If NZ(row("PREM"), 0) > 0 Then info = info & " - PREM " & NZ(row("PREM"), 0)
                If NZ(row("DSL"), 0) > 0 Then info = info & " - DSL " & NZ(row("DSL"), 0)

                str = " <Placemark> " & vbCr & _
                "       <name>    " & vbCr & _
                "         <![CDATA[" & row("OUTL_ID") & info & "]]>   " & vbCr & _
                "       </name>   " & vbCr & _
                "       <LookAt>  " & vbCr & _
                "         <longitude>" & vbCr & KmlNum(row("lonx_num")) & vbCr & "</longitude>     " & vbCr & _
                "         <latitude>" & vbCr & KmlNum(row("laty_num")) & vbCr & "</latitude>      " & vbCr & _
                "         <range>1000</range> " & vbCr & _
                "         <tilt>0</tilt>      " & vbCr & _
                "         <heading>0</heading>      " & vbCr & _
                "       </LookAt> " & vbCr & _
                "     <styleUrl> #My_Style</styleUrl>     " & vbCr & _
                "       <Point>   " & vbCr & _
                "         <coordinates>" & KmlNum(row("lonx_num")) & "," & KmlNum(row("laty_num")) & ",0</coordinates> " & vbCr & _
                "       </Point>  " & vbCr & _
                "     </Placemark>      "
                w2.WriteLine(str)
            Else

                ' The fallback branch writes a placemark even when every value in the second set
                ' is zero or null. The name is then just the outlet id.
                info = ""
                If NZ(row("REGU1"), 0) > 0 Then info = info & " - REG " & NZ(row("REGU1"), 0)
                If NZ(row("PREM1"), 0) > 0 Then info = info & " - PREM " & NZ(row("PREM1"), 0)
                If NZ(row("DSL1"), 0) > 0 Then info = info & " - DSL " & NZ(row("DSL1"), 0)

                str = " <Placemark> " & vbCr & _
                "       <name>    " & vbCr & _
                "       <![CDATA[" & row("OUTL_ID") & vbCr & info & "]]>    " & vbCr & _
                "       </name>   " & vbCr & _
                "       <LookAt>  " & vbCr & _
                "         <longitude>" & vbCr & KmlNum(row("lonx_num")) & vbCr & "</longitude>     " & vbCr & _
                "         <latitude>" & vbCr & KmlNum(row("laty_num")) & vbCr & "</latitude>      " & vbCr & _
                "         <range>1000</range> " & vbCr & _
                "         <tilt>0</tilt>      " & vbCr & _
                "         <heading>0</heading>      " & vbCr & _
                "       </LookAt> " & vbCr & _
                "     <styleUrl> #My_Style2</styleUrl>    " & vbCr & _
                "       <Point>   " & vbCr & _
                "         <coordinates>" & KmlNum(row("lonx_num")) & "," & KmlNum(row("laty_num")) & ",0</coordinates> " & vbCr & _
                "       </Point>  " & vbCr & _
                "     </Placemark>      "
                w2.WriteLine(str)
            End If
        Next
        ' Closes the Folder, Document and kml elements left open by the header.
        str = "   </Folder>   " & vbCr & _
              "  </Document> " & vbCr & _
              "  </kml>      "

        w2.WriteLine(str)
        Finally
            ' Closing the StreamWriter also flushes it and closes the FileStream it wraps.
            w2.Close()
        End Try
        MsgBox("finished")

    End Sub

    ''' <summary>
    ''' Formats with the invariant culture so decimals always use a period: 4.5 stays "4.5" even
    ''' under a Spanish locale, where it would otherwise become "4,5" and break the coordinate list.
    ''' Null or DBNull becomes an empty string.
    ''' </summary>
    Private Function KmlNum(ByVal v As Object) As String
        Return Convert.ToString(v, System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Sub ObjectMarkToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Reloads outlet markers. Only user type 2 looks at the tactic stored in SETTINGS; other types
    ''' always load the plain outlet markers. Rows(0) requires SETTINGS to have at least one row,
    ''' and the tactic query needs a TACTIC row for that id, otherwise indexing throws. The map is
    ''' moved back to Prev_Center after either path.
    ''' </summary>
    Private Sub ToolStripButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ReloadOutl.Click
        If ApplicationUserTypeID = 2 Then
            Active_TACTIC_ID = NZ(BD.QueryView("select MAIN_TACTIC_ID from SETTINGS").Rows(0).Item(0), 0)
            ' A tactic id of 0 or below, including a null read as 0, means the base case.
            If Active_TACTIC_ID > 0 Then
                TS_TXT_ACTIVE_CASE.Text = BD.QueryView("Select TACTIC_DESC from TACTIC Where Tactic_ID= " & Active_TACTIC_ID).Rows(0).Item(0)
                Visualize_Markers(Active_Product, tbAutoComplete, _cboOutlets, ImageList1, "", Active_TACTIC_ID)
            Else
                TS_TXT_ACTIVE_CASE.Text = "BASE CASE"
                Load_Dt_OUTL_Markers(Active_Product, tbAutoComplete, cboOutlets, ImageList1, "")
            End If
        Else
            Load_Dt_OUTL_Markers(Active_Product, tbAutoComplete, cboOutlets, ImageList1, "")
        End If
        DORVANEXMap.Position = Prev_Center
    End Sub
    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click

        ' The overlay is emptied and the map redrawn before Load_or_Display_Traffic runs, so the
        ' reload starts from an empty layer.
        Traffic_Overlay.Clear()
        DORVANEXMap.Refresh()
        Load_or_Display_Traffic()
    End Sub
    Private Sub ToolStripButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton17.Click
        ' Both the demographic markers and the area polygons are cleared, because they live in two
        ' separate overlays.
        Demographics_Overlay.Markers.Clear()
        Demographics_Overlay_areas.Polygons.Clear()
        Load_or_Display_Demographic("")
    End Sub
    Private Sub ToolStripButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton18.Click
        ' The new window is kept in a form-level field, so only the most recently opened instance
        ' is referenced there. Each click opens another window.
        frmPriceShowZones1 = New frmPricesChart
        frmPriceShowZones1.Show(Me)
    End Sub

    Private Sub ToolStripButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton19.Click
        frmShowZones1 = New Frm_ZONES_DISPLAYvb
        ' The map is handed over before Show, so the zones window has it when it first appears.
        frmShowZones1.INI(DORVANEXMap)
        frmShowZones1.Show(Me)
    End Sub


    Private Sub ToolStripButton20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton20.Click
        Dim frm As New frmEditZone
        frm.Show(Me)
    End Sub

    Private Sub ToolStripButton21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton21.Click
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBTN_QUERY.Click
        Dim frm As New Frm_NewQuery
        frm.Show()
        ' Here INI is called after Show, so the query window is already visible when it receives
        ' the map.
        frm.INI(DORVANEXMap)
    End Sub
    Private Sub btn_clear_Dist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_clear_Dist.Click
        ' Hides the distance label and resets its text to zero.
        TS_LBL_STATUS.Visible = False
        TS_LBL_STATUS.Text = "Distance: 0"
    End Sub


    Private Sub ToolStripLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frmO As New Frm_Overlay_Control
        frmO.ini_(DORVANEXMap, Me)
        frmO.Show()
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBtn_Traslations.Click
        Try
            Dim frm As New frmTranslation()
            ' ShowDialog blocks until the translation editor closes, so the reload below sees any
            ' edits.
            frm.ShowDialog()
            ' Language is inserted into the SQL as a column name, so it must match a TRANSLATIONS
            ' column. Rows with null or empty text in that column are skipped.
            tbTranslation = BD.QueryView("Select TEXTO, upper(" & Language & ") as `TEXT` from TRANSLATIONS where " & Language & " is not null and " & Language & " not like '';")
            translation()

            ' The second pass swaps the columns, mapping the language text to the upper-cased
            ' TEXTO. translation() runs after each pass with the table then current.
            tbTranslation = BD.QueryView("Select " & Language & ", upper(TEXTO) as `TEXT` from TRANSLATIONS where " & Language & " is not null and " & Language & " not like '';")
            translation()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub OnePagerColombiaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnePagerColombiaToolStripMenuItem.Click
        Dim str() As String
        ' The outlet id is the text before the first "/": "1234/Station" gives 1234. Val returns 0
        ' when that part is not numeric.
        str = cboOutlets.Text.Split("/")
        Dim id As Integer = Val(str(0))
        Dim frm As New frmOnePAGERColombia
        frm.iniID(id)
        frm.Show()
    End Sub

    Private Sub OnePagerPrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnePagerPrintToolStripMenuItem.Click
        ' Only the LAGAS and NAGAS models open the printable one-pager. Other models do nothing.
        If Model = "LAGAS" Or Model = "NAGAS" Then
            Dim surv As New frm_1_PageSurv_PrintLat()
            Dim str() As String
            str = cboOutlets.Text.Split("/")
            Dim id As Integer = Val(str(0))

            Dim frm As New frmOnePAGERPrint1()
            frm.IniID(id)
            frm.Show()

        End If

    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBtn_Market_Review.Click
        With New MARKET_REVIEW
            .ini_(0, DORVANEXMap, Active_TACTIC_ID)
            .Show()
        End With
    End Sub

    Private Sub Btn_OUTLET_REVIEW(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBtn_OUT_REview.Click
        Try
            ' With nothing selected, the first item is selected. An empty list makes this throw,
            ' and the message box below reports it.
            If cboOutlets.SelectedItem Is Nothing Then cboOutlets.SelectedIndex = 0
            ' The id comes from SelectedValue rather than the displayed text. CInt throws if the
            ' part before "/" is not numeric, which is also caught below.
            Dim parts() As String = cboOutlets.ComboBox.SelectedValue.Split("/")
            If Model = "LAGAS" Or Model = "NAGAS" Then
                With New OUTLET_REVIEW

                    .iniID(CInt(parts(0)), DORVANEXMap)
                    .Show()

                End With
            Else
                ' Outside LAGAS/NAGAS, the viewer receives the same id twice: first through
                ' setselectedEDS_ID, then through iniID.
                Dim viewer As New Outlet_ViewerCST
                viewer.setselectedEDS_ID(CInt(parts(0)))
                viewer.iniID(CInt(parts(0)), DORVANEXMap)
                viewer.Show()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub ToolStripTabItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_TAB_PREFERENCES.Click

        ' Shows the stored language setting in its own language. A value not listed here leaves
        ' the label unchanged.
        If My.Settings.Setting_Language = "English" Then TS_LBL_LANGUAGE.Text = "English"
        If My.Settings.Setting_Language = "Spanish" Then TS_LBL_LANGUAGE.Text = "Español"
        If My.Settings.Setting_Language = "Portuguese" Then TS_LBL_LANGUAGE.Text = "Português"
        If My.Settings.Setting_Language = "Japanese" Then TS_LBL_LANGUAGE.Text = "日本"
        If My.Settings.Setting_Language = "French" Then TS_LBL_LANGUAGE.Text = "Française"

    End Sub

    Private Sub Tckbx_center_cross_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_center_cross.CheckedChanged
        ' The map is refreshed so the centre cross appears or disappears at once.
        DORVANEXMap.ShowCenter = ckbx_center_cross.Checked
        DORVANEXMap.Refresh()
    End Sub

    Private Sub btn_Layer_control_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Layer_control2.Click
        Dim frmO As New Frm_Overlay_Control
        frmO.ini_(DORVANEXMap, Me)
        frmO.Show()
    End Sub


    Private Sub btn_Smart_Quad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Smart_Quad.Click

        With New Frm_Smart_Quad
            ' The map is set before Quadini runs, then the window is shown.
            .iniMap(DORVANEXMap)
            .Quadini(4, AREA_ID, 0)
            .Show()
        End With
    End Sub
    Private Sub ToolStripButton34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub btn_Edit_Polygon(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim frm As New frmLoadPolygonos
        frm.INI(DORVANEXMap, Me)
        frm.Show(Me)
    End Sub

    Private Sub ToolStripButton38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusStripButton2.Click
        Dim frmO As New Frm_Overlay_Control
        frmO.ini_(DORVANEXMap, Me)
        ' Unlike the copy opened from the layer-control button, this one is shown with this form
        ' as owner.
        frmO.Show(Me)
    End Sub


End Class
