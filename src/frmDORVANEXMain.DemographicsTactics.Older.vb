' Menu and toolbar handlers on the main ribbon form. Most of them open another form modelessly,
' with this form as its owner. Two handlers query the database and write a KML file to the
' settings folder: first a fixed header of styles, then one Placemark per row, then closing tags
' that balance the header. One handler writes a pipe-delimited report of outlets whose photos are
' missing, checking either web URLs or local files depending on the shared Photos_Dir and the
' LOCAL_PHOTOS_DIR setting. Shared form state read here includes BD, Model, _AppID, Market_Name
' and Photos_Dir.
Imports System.IO
Imports System.Text
Imports ZALLALIA.Production_Routines


Partial Public Class frmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm


    Private Sub VolGraphToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VolGraphToolStripMenuItem.Click
        Dim fg As New Volume_Chart()
        fg.Show(Me)
    End Sub

    Private Sub GeoCodingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GeoCodingToolStripMenuItem.Click
        ' The status-strip progress bar is passed in so the routine can report its progress on
        ' this form.
        Geo_It_Honduras(TS_ProgressBar1)

    End Sub

    Private Sub CompararHistoricosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CompararHistoricosToolStripMenuItem.Click
        Dim fg As New frmCompararHistoricos
        fg.Show(Me)
    End Sub

    Private Sub LoadAreasToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub JapanTraficoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JapanTraficoToolStripMenuItem.Click

        ' FileMode.Create replaces any existing Traffic.kml. The path is built by plain
        ' concatenation, so SettingPermissFolder must already end with a directory separator.
        Dim FS = New FileStream(My.Settings.SettingPermissFolder & "Traffic.kml", FileMode.Create, FileAccess.Write)
        Dim swFromFile As New StreamWriter(FS, Encoding.UTF8)
        Dim lsAllLines As String

        ' The header opens kml, Document and Folder, and the footer written after the loop closes
        ' all three. It also defines the "traffic" style id that every placemark below refers to
        ' by styleUrl.
        lsAllLines = "<?xml version=""1.0"" encoding=""utf-8"" standalone=""yes""?>" _
        & "      <kml xmlns=""http://earth.google.com/kml/2.0""> " + vbCr _
        & "  <Document>  " + vbCr _
        & "  <name>Mapinfo Import</name>   " + vbCr _
        & "  <Style id=""My_Style""> " + vbCr _
        & "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/ball.png</href> </Icon></IconStyle>      " + vbCr _
        & "  </Style>    " + vbCr _
        & "  <Style id=""TERPEL""> <color>ff00aa55</color>   <scale>1.1</scale>      " + vbCr _
        & "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/Terpel.png</href> </Icon></IconStyle>      " + vbCr _
        & "  </Style>    " + vbCr _
        & "  <Style id=""traffic""> <color>ff00aa55</color> <scale>1</scale>  " + vbCr _
        & "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/carKml.png</href> </Icon></IconStyle>      " + vbCr _
        & "  </Style>    " + vbCr _
        & "     <Style id=""polystyle"">    " + vbCr _
        & "      <LineStyle>   " + vbCr _
        & "       <color>ff7faaff</color> " + vbCr _
        & "      </LineStyle>  " + vbCr _
        & "      <PolyStyle>   " + vbCr _
        & "        <fill>0</fill>    " + vbCr _
        & "      </PolyStyle>  " + vbCr _
        & "    </Style>  " + vbCr _
        & "    <Style id=""textstyle"">    " + vbCr _
        & "        <IconStyle> " + vbCr _
        & "          <Icon></Icon>   " + vbCr _
        & "        </IconStyle>      " + vbCr _
        & "        <LabelStyle>      " + vbCr _
        & "          <color>ff0000ff</color>     " + vbCr _
        & "        </LabelStyle>     " + vbCr _
        & "    </Style>  " + vbCr _
        & "    <Style id=""pointstyle"">   " + vbCr _
        & "        <LabelStyle>      " + vbCr _
        & "          <color>ff00ff00</color>     " + vbCr _
        & "        </LabelStyle>     " + vbCr _
        & "    </Style>  " + vbCr _
                    & "  <Folder>    " + vbCr _
        & "  <name>Layer STORES</name>     "
        swFromFile.WriteLine(lsAllLines)

        ' LatiY and LongX are aliased to the same LATY_NUM and LONX_NUM names the demographics
        ' export uses. The loop reads them as "laty_num" and "lonx_num", which works because
        ' DataRow column lookup falls back to a case-insensitive match.
        Dim temp = BD.QueryView("SELECT Current_YEAR, '' as p1_br_name, SiteID_1,GASOLINE_TRAFFIC,DIESEL_TRAFFIC,GNV_TRAFFIC,StreetName , Nombre_OUTL, LatiY AS LATY_NUM, LongX AS LONX_NUM , 0 as necesitaFoto  FROM FLUJOS ")
        For Each i In temp.Rows

            ' Under the JPCST model the label shows only the gasoline traffic value. Any other
            ' model shows year and three traffic values: year 2020 with gasoline 500, diesel 300
            ' and GNV 10 gives "2020 G->500 D->300  GNV->10".
            If Model = "JPCST" Then
                lsAllLines = " <Placemark> " + vbCr _
                     & "     <name>    " + vbCr _
                     & "       <![CDATA[ " & i("GASOLINE_TRAFFIC") & "   ]]>   " + vbCr _
                     & "     </name>   " + vbCr _
                     & "     <LookAt>  " + vbCr _
                     & "       <longitude>" + vbCr _
                     & i("lonx_num") & vbCr _
                     & "</longitude>  " + vbCr _
                     & "       <latitude>" + vbCr _
                     & i("laty_num") & vbCr _
                     & "</latitude>    " + vbCr _
                     & "       <range>1000</range> " + vbCr _
                     & "       <tilt>0</tilt>      " + vbCr _
                     & "       <heading>0</heading>      " + vbCr _
                     & "     </LookAt> " + vbCr
            Else
                lsAllLines = " <Placemark> " + vbCr _
                       & "     <name>    " + vbCr _
                       & "       <![CDATA[ " & i("Current_YEAR") & " G->" & i("GASOLINE_TRAFFIC") & " D->" & i("DIESEL_TRAFFIC") & "  GNV->" & i("GNV_TRAFFIC") & "   ]]>    " + vbCr _
                       & "     </name>   " + vbCr _
                       & "     <LookAt>  " + vbCr _
                       & "       <longitude>" + vbCr _
                       & i("lonx_num") & vbCr _
                       & "</longitude>  " + vbCr _
                       & "       <latitude>" + vbCr _
                       & i("laty_num") & vbCr _
                       & "</latitude>    " + vbCr _
                       & "       <range>1000</range> " + vbCr _
                       & "       <tilt>0</tilt>      " + vbCr _
                       & "       <heading>0</heading>      " + vbCr _
                       & "     </LookAt> " + vbCr
            End If


            ' Each placemark is written in three pieces (name and LookAt, styleUrl, then Point and
            ' the closing tag), so these WriteLine calls must stay in this order to produce one
            ' well-formed Placemark.
            swFromFile.WriteLine(lsAllLines)
            lsAllLines = "     <styleUrl> #traffic</styleUrl>      " + vbCr
            swFromFile.WriteLine(lsAllLines)
            ' KML coordinates go longitude first, then latitude, then altitude, here fixed at 0.
            lsAllLines = "       <Point>   " + vbCr _
                    & "       <coordinates>" & i("lonx_num") & "," & i("laty_num") & ",0</coordinates> " + vbCr _
                    & "     </Point>  " + vbCr _
                    & "   </Placemark>      "
            swFromFile.WriteLine(lsAllLines)


        Next


        ' Closes the Folder, Document and kml elements opened by the header, in reverse order.
        lsAllLines = "   </Folder>   " + vbCr _
                & "  </Document> " + vbCr _
                & "  </kml>      "

        swFromFile.WriteLine(lsAllLines)
        ' Closing the writer flushes its buffer and releases the file; without it the end of the
        ' KML may never reach disk.
        swFromFile.Close()
        MsgBox("finished")
    End Sub

    Private Sub FromDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FromDToolStripMenuItem.Click

        ' Same header, rows and footer pattern as the traffic export, written to Demographic.kml.
        ' FileMode.Create replaces any earlier file.
        Dim FS = New FileStream(My.Settings.SettingPermissFolder & "Demographic.kml", FileMode.Create, FileAccess.Write)
        Dim swFromFile As New StreamWriter(FS, Encoding.UTF8)
        Dim lsAllLines As String

        lsAllLines = "<?xml version=""1.0"" encoding=""utf-8"" standalone=""yes""?>" _
        & "      <kml xmlns=""http://earth.google.com/kml/2.0""> " + vbCr _
        & "  <Document>  " + vbCr _
        & "  <name>Mapinfo Import</name>   " + vbCr _
        & "  <Style id=""My_Style""> " + vbCr _
        & "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/pop.png</href> </Icon></IconStyle>      " + vbCr _
        & "  </Style>    " + vbCr _
        & "    <Style id=""polystyle"">    " + vbCr _
        & "      <LineStyle>   " + vbCr _
        & "        <color>ff7faaff</color> " + vbCr _
        & "      </LineStyle>  " + vbCr _
        & "      <PolyStyle>   " + vbCr _
        & "        <fill>0</fill>    " + vbCr _
        & "      </PolyStyle>  " + vbCr _
        & "    </Style>  " + vbCr _
        & "    <Style id=""textstyle"">    " + vbCr _
        & "        <IconStyle> " + vbCr _
        & "          <Icon></Icon>   " + vbCr _
        & "        </IconStyle>      " + vbCr _
        & "        <LabelStyle>      " + vbCr _
        & "          <color>ff0000ff</color>     " + vbCr _
        & "        </LabelStyle>     " + vbCr _
        & "    </Style>  " + vbCr _
        & "    <Style id=""pointstyle"">   " + vbCr _
        & "        <LabelStyle>      " + vbCr _
        & "          <color>ff00ff00</color>     " + vbCr _
        & "        </LabelStyle>     " + vbCr _
        & "    </Style>  " + vbCr _
                    & "  <Folder>    " + vbCr _
        & "  <name>Layer STORES</name>     "
        swFromFile.WriteLine(lsAllLines)

        ' Each row of table D becomes one placemark. The query supplies the id, coordinates and
        ' the four counts shown in its label.
        Dim temp = BD.QueryView("select DMD_ID,DMD_TXT,lonx_num,laty_num,POPULATION_CNT,HSEHLD_CNT,AUTO_CNT,MED_HH_INC_AMT " & " from D;")

        For Each i In temp.Rows

            ' The whole placemark is built as one string and points to the My_Style icon. For
            ' example, id 7, population 1200, households 300, cars 150 and income 25000 give the
            ' label "7 - Pop 1200 - Hou 300 - Car 150 - Inc 25000".
            lsAllLines = "     <Placemark> " + vbCr _
                & "     <name>    " + vbCr _
                & "       <![CDATA[" & i("DMD_ID") & " - Pop " & i("POPULATION_CNT") & " - Hou " & i("HSEHLD_CNT") & "" + " - Car " & i("AUTO_CNT") & " - Inc " & i("MED_HH_INC_AMT") & "]]>  " + vbCr _
                & "     </name>   " + vbCr _
                & "     <LookAt>  " + vbCr _
                & "       <longitude>" + vbCr _
                & i("lonx_num") & vbCr _
                & "</longitude>  " + vbCr _
                & "       <latitude>" + vbCr _
                & i("laty_num") & vbCr _
                & "</latitude>    " + vbCr _
                & "       <range>1000</range> " + vbCr _
                & "       <tilt>0</tilt>      " + vbCr _
                & "       <heading>0</heading>      " + vbCr _
                & "     </LookAt> " + vbCr _
        & "   <styleUrl> #My_Style</styleUrl>     " + vbCr _
        & "     <Point>   " + vbCr _
        & "       <coordinates>" & i("lonx_num") & "," & i("laty_num") & ",0</coordinates> " + vbCr _
        & "     </Point>  " + vbCr _
        & "   </Placemark>      "
            swFromFile.WriteLine(lsAllLines)
        Next


        lsAllLines = "   </Folder>   " + vbCr _
                & "  </Document> " + vbCr _
                & "  </kml>      "

        swFromFile.WriteLine(lsAllLines)
        swFromFile.Close()
        MsgBox("finished")
    End Sub

    Private Sub ckbxDemographics_Click(sender As Object, e As EventArgs) Handles ckbxDemographics.Click
        ' Sets DisplayDemogText to True only when the setting is on; when the setting is off, the
        ' current value is left unchanged.
        If My.Settings.DisplayTxtDemog Then DisplayDemogText = True
        ' Only in the Analyzer app do the move checkbox and the new-demographics control appear
        ' and disappear with the demographics check state.
        If _AppID = Utilities.AppID.Analyzer Then
            ckbxMoveDemographic.Visible = ckbxDemographics.Checked
            tchNewDemographics.Visible = ckbxDemographics.Checked
        End If

    End Sub


    Private Sub DemograhicsToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub LoadToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LoadToolStripMenuItem.Click
        Dim fm As New FRM_AREAS_POLYGONS_NEW
        fm.Show(Me)
    End Sub

    Private Sub ImportPricesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportPricesToolStripMenuItem.Click

    End Sub

    Private Sub PGLAToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PGLAToolStripMenuItem.Click
        Dim frmPGLA As New frm_1_PageSurv_PrintLat
        ' The outlet combo text is expected as "id/..."; the part before the first slash is the
        ' outlet id.
        Dim otl = cboOutlets.Text.Split("/"c)
        With frmPGLA
            ' Val reads the leading number, so "123/Station" gives 123, and text that does not
            ' start with a digit gives 0. iniID runs before Show so the form opens already set to
            ' that outlet.
            .iniID(CInt(Val(otl(0))))
            .Show(Me)
        End With

    End Sub
    Private Sub PgDiagramToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PgDiagramToolStripMenuItem.Click
        Dim gg = New frm_DiagramprintLATIN
        gg.Show(Me)
    End Sub
    Private Sub LoadKMLToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub PopulatePriceTactics_Click(sender As Object, e As EventArgs) Handles TSB_Pop_Tactics.Click
        ' Any exception from the population routine is shown as a message, and the Return skips
        ' the success message below.
        Try
            Populate_Price_Tactics(TS_ProgressBar1)
        Catch ex As Exception
            MsgBox(ex.Message)
            Return
        End Try
        MsgBox("PriceTactics have been successfully populated...")
    End Sub

    Private Sub CheckFotosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckFotosToolStripMenuItem.Click
        Dim rw As DataRow
        Dim dt As New DataTable
        ' One report file per market, named with Market_Name; a new run replaces the earlier file.
        Dim FS As FileStream = New FileStream(My.Settings.SettingPermissFolder & "Missing Photos " & Market_Name & ".txt", FileMode.Create, FileAccess.Write)
        Dim swFromFile As StreamWriter = New StreamWriter(FS, Encoding.UTF8)
        Try
        ' OUTL is left-joined twice to the LK lookup table, once for the zone chief name and once
        ' for the operation type name. Outlets without a matching lookup row are still listed,
        ' with those fields null.
        dt = BD.queryDataTable("Select OUTL.*,LK1.Spanish as TipoOper, LK.Spanish as JefeZona from (OUTL left join LK on LK.BASE_CODE=OUTL.JEFE_ZONA_ID and LK.LK_GRP_NAME like 'JEFE_ZONA')  left join LK as LK1 on LK1.BASE_CODE=OUTL.TYPE_OF_OPERATION and LK1.LK_GRP_NAME like 'TYPE_OF_OPERATION'  order by OUTL_ID")
        ' The heading is separated by spaces, while each data line below uses "|" between fields.
        swFromFile.WriteLine("ID Marca Nombre      Zona  Bombas Gas  Mangueras   p1_offr_ans Gas Vol   JefeZona    Address     Municipio   Tipo Operacion    Foto  Encuesta    FOTO X      Comentarios")
        If dt.Rows.Count > 0 Then
            For ii = 0 To dt.Rows.Count - 1
                rw = dt.Rows(ii)
                Dim Linea = ""
                Linea = rw("OUTL_ID").ToString
                Linea = Linea & "|" & rw("P1_BR_NAME").ToString
                Linea = Linea & "|" & rw("OUTL_NAME").ToString
                Linea = Linea & "|" & rw("zona_ID").ToString
                Linea = Linea & "|" & NZ(rw("GAS_ATTD_PUMPS"), 0).ToString
                Linea = Linea & "|" & NZ(rw("GAS_ATTD_NOZZLES"), 0).ToString
                Linea = Linea & "|" & NZ(rw("p1_offr_ans"), 0)
                Linea = Linea & "|" & NZ(rw("P1_VOL"), 0)
                Linea = Linea & "|" & NZ(rw("JefeZona"), 0)
                Linea = Linea & "|" & NZ(rw("Address"), 0)
                Linea = Linea & "|" & NZ(rw("Municipio").ToString, 0)
                Linea = Linea & "|" & NZ(rw("TipoOper"), 0)
                ' Web mode applies only when Photos_Dir starts with "http" in any case and no
                ' local folder is set. Substring(0, 4) throws if Photos_Dir has fewer than four
                ' characters.
                If Photos_Dir.Substring(0, 4).ToUpper = "HTTP" And My.Settings.LOCAL_PHOTOS_DIR = "" Then
                    ' In web mode only the A and L photos are checked. Each check appends exactly
                    ' one field, either a "sin" marker or an empty one, so the columns stay
                    ' aligned whether or not the photo exists.
                    If Not ExistWebPic(Photos_Dir & rw("OUTL_ID").ToString & "A.JPG") Then
                        Linea += "|sin A"
                    Else
                        Linea += "|"
                    End If
                    If Not ExistWebPic(Photos_Dir & rw("OUTL_ID").ToString & "L.JPG") Then
                        Linea += "|sin L"
                    Else
                        Linea += "|"
                    End If
                    ' Carriage returns and line feeds are removed from the comments so each outlet
                    ' stays on a single line of the report.
                    Linea = Linea & "|" & rw("COMMENTS").ToString.Replace(vbCr, "").Replace(vbLf, "")
                    swFromFile.WriteLine(Linea)
                Else
                    ' When a local photo folder is set, this overwrites the shared Photos_Dir, so the local folder stays in it
                    ' after this method returns and for every later row.
                    If My.Settings.LOCAL_PHOTOS_DIR <> "" Then Photos_Dir = My.Settings.LOCAL_PHOTOS_DIR
                    ' In local mode the photo field stays empty if any of the A, B or C files
                    ' exists. "sin Foto" appears only when all three are missing; for example,
                    ' outlet 45 with only 45C.JPG present gets an empty field.
                    If Not File.Exists(Photos_Dir & rw("OUTL_ID").ToString & "A.JPG") Then
                        If Not File.Exists(Photos_Dir & rw("OUTL_ID").ToString & "B.JPG") Then
                            If Not File.Exists(Photos_Dir & rw("OUTL_ID").ToString & "C.JPG") Then
                                Linea += "|sin Foto"
                            Else
                                Linea += "|"
                            End If
                        Else
                            Linea += "|"
                        End If
                    Else
                        Linea += "|"
                    End If
                    ' The L photo is checked on its own and adds its own field, after the A/B/C
                    ' field.
                    If Not File.Exists(Photos_Dir & rw("OUTL_ID").ToString & "L.JPG") Then
                        Linea += "|sin L"
                    Else
                        Linea += "|"
                    End If
                    Linea = Linea & "|" & rw("COMMENTS").ToString.Replace(vbCr, "").Replace(vbLf, "")
                    swFromFile.WriteLine(Linea)
                End If


            Next
        End If
        Finally
            ' Finally closes the report even if the query or a row throws. The exception still
            ' propagates, so the end message is not shown in that case.
            swFromFile.Close()
        End Try
        MsgBox("END! please chek the file: C:\Missing Photos.txt")
    End Sub

End Class
