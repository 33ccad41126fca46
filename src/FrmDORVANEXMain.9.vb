Imports System.Drawing.Drawing2D
Imports Syncfusion.XlsIO
Imports GMap.NET
Imports MySql.Data.MySqlClient
Imports System.IO
Partial Public Class FrmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    Private Sub VolGraphToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VolGraphToolStripMenuItem.Click
        Dim new_volgraph As New Volume_Chart
        ' Show(Me) makes the main form the owner, so the chart window stays above it and closes
        ' with it.
        new_volgraph.Show(Me)
    End Sub

    Private Sub GeoCodingToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GeoCodingToolStripMenuItem.Click

        Geocode.Geo_It_Honduras(TS_ProgressBar1)

    End Sub
    
    Private Sub CompararHistoricosToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CompararHistoricosToolStripMenuItem.Click
        Dim comphistoricos As New frmCompararHistoricos
        comphistoricos.Show(Me)

    End Sub
    
    Private Sub LoadAreasToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
    End Sub
  
    Private Sub JapanTraficoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles JapanTraficoToolStripMenuItem.Click
        ' FileMode.Create replaces any existing Traffic.kml. The folder setting is joined by plain
        ' concatenation, so it must end with a path separator.
        Dim fs As New FileStream(My.Settings.SettingPermissFolder + "Traffic.kml", FileMode.Create, FileAccess.Write)
        Dim sw As New StreamWriter(fs, System.Text.Encoding.UTF8)
        Dim line As String

        line = "<?xml version=""1.0"" encoding=""utf-8"" standalone=""yes""?>" & _
        "      <kml xmlns=""http://earth.google.com/kml/2.0""> " & vbCr & _
        "  <Document>  " & vbCr & "" & _
        "  <name>Mapinfo Import</name>   " & vbCr & _
        "  <Style id=""My_Style""> " & vbCr & _
        "  <IconStyle>" & " <Icon>" & " <href>https://markers.example/LogoMarkers/ball.png</href>" & " </Icon>" & "</IconStyle>" & _
        "      " & vbCr & "  </Style>    " & vbCr & "" & _
        "  <Style id=""QUADATOR""> <color>ff00aa55</color>   <scale>1.1</scale>      " & vbCr & "" & _
        "  <IconStyle>" & " <Icon>" & " <href>https://markers.example/LogoMarkers/Quadator.png</href>" & " </Icon>" & "</IconStyle>" & _
        "      " & vbCr & "  </Style>    " & vbCr & "" & _
        "  <Style id=""traffic""> <color>ff00aa55</color> <scale>1</scale>  " & vbCr & "" & _
        "  <IconStyle>" & " <Icon>" & " <href>https://markers.example/LogoMarkers/carKml.png</href>" & " </Icon>" & "</IconStyle>" & _
        "      " & vbCr & "  </Style>    " & vbCr & "" & _
        "     <Style id=""polystyle"">    " & vbCr & "" & _
        "      <LineStyle>   " & vbCr & "" & _
        "       <color>ff7faaff</color> " & vbCr & "" & _
        "      </LineStyle>  " & vbCr & "" & _
        "      <PolyStyle>   " & vbCr & "" & _
        "        <fill>0</fill>    " & vbCr & "" & _
        "      </PolyStyle>  " & vbCr & "" & _
        "    </Style>  " & vbCr & "" & _
        "    <Style id=""textstyle"">    " & vbCr & "" & _
        "        <IconStyle> " & vbCr & "" & _
        "          <Icon></Icon>   " & vbCr & "" & _
        "        </IconStyle>      " & vbCr & "" & _
        "        <LabelStyle>      " & vbCr & "" & _
        "          <color>ff0000ff</color>     " & vbCr & "" & _
        "        </LabelStyle>     " & vbCr & "" & _
        "    </Style>  " & vbCr & "" & _
        "    <Style id=""pointstyle"">   " & vbCr & "" & _
        "        <LabelStyle>      " & vbCr & "" & _
        "          <color>ff00ff00</color>     " & vbCr & "" & _
        "        </LabelStyle>     " & vbCr & "" & _
        "    </Style>  " & vbCr & "" & _
        "  <Folder>    " & vbCr & "" & _
        "  <name>Layer STORES</name>     "
        sw.WriteLine(line)

        Dim dts As DataTable

        ' The coordinates are aliased to LATY_NUM and LONX_NUM so the loop reads the same column
        ' names as the demographic export. DataRow lookup ignores case, so "lonx_num" matches.
        dts = BD.QueryView("SELECT Current_YEAR, '' as p1_br_name, SiteID_1,GASOLINE_TRAFFIC,DIESEL_TRAFFIC,GNV_TRAFFIC,StreetName , Nombre_OUTL, LatiY AS LATY_NUM, LongX AS LONX_NUM , 0 as necesitaFoto  FROM FLUJOS ")
        Dim rowx As Object
        For Each rowx In dts.Rows
            ' The JPCST model labels each point with gasoline traffic only. Other models show the
            ' year plus the gasoline, diesel and GNV counts.
            If Utilities.Model = "JPCST" Then
                line = " <Placemark> " & vbCr & "" & _
        "     <name>    " & vbCr & "" & _
        "       <![CDATA[ " & rowx("GASOLINE_TRAFFIC") & "   ]]>   " & vbCr & "" & _
        "     </name>   " & vbCr & "" & _
        "     <LookAt>  " & vbCr & "" & _
        "       <longitude>" & vbCr & "" & rowx("lonx_num") & vbCr & "</longitude>  " & vbCr & "" & _
        "       <latitude>" & vbCr & "" & rowx("laty_num") & vbCr & "</latitude>    " & vbCr & "" & _
        "       <range>1000</range> " & vbCr & "" & _
        "       <tilt>0</tilt>      " & vbCr & "" & _
        "       <heading>0</heading>      " & vbCr & "" & _
        "     </LookAt> " & vbCr
            Else
                line = " <Placemark> " & vbCr & "" & _
        "     <name>    " & vbCr & "" & _
        "       <![CDATA[ " & rowx("Current_YEAR") & " G->" & rowx("GASOLINE_TRAFFIC") & " D->" & rowx("DIESEL_TRAFFIC") & "  GNV->" & rowx("GNV_TRAFFIC") & "   ]]>    " & vbCr & "" & _
        "     </name>   " & vbCr & "" & _
        "     <LookAt>  " & vbCr & "" & _
        "       <longitude>" & vbCr & "" & rowx("lonx_num") & vbCr & "</longitude>  " & vbCr & "" & _
        "       <latitude>" & vbCr & "" & rowx("laty_num") & vbCr & "</latitude>    " & vbCr & "" & _
        "       <range>1000</range> " & vbCr & "" & _
        "       <tilt>0</tilt>      " & vbCr & "" & _
        "       <heading>0</heading>      " & vbCr & "" & _
        "     </LookAt> " & vbCr
            End If
            sw.WriteLine(line)
            ' This must name a style id defined in the header; renaming "traffic" there means
            ' changing it here too.
            line = "     <styleUrl> #traffic</styleUrl>      " & vbCr
            sw.WriteLine(line)
            ' KML coordinates are longitude, latitude, altitude. For example, LongX -87.2 and
            ' LatiY 14.1 give "-87.2,14.1,0".
            line = "       <Point>   " & vbCr & "" & _
        "       <coordinates>" & rowx("lonx_num") & "," & rowx("laty_num") & ",0</coordinates> " & vbCr & "" & _
    "     </Point>  " & vbCr & "" & _
    "   </Placemark>      "
            sw.WriteLine(line)
        Next
        ' These closing tags must match the Folder, Document and kml elements opened in the
        ' header, or the file is not valid KML.
        line = "   </Folder>   " & vbCr & "" & _
        "  </Document> " & vbCr & "" & _
        "  </kml>      "
        sw.WriteLine(line)
        ' Closing the writer flushes buffered text and closes the underlying FileStream. Without
        ' it, the file can be left truncated and locked.
        sw.Close()
        MsgBox("finished")
    End Sub

    Private Sub FromDToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FromDToolStripMenuItem.Click
        ' FileMode.Create replaces any existing Demographic.kml, and the folder setting must end
        ' with a path separator.
        Dim fs As New FileStream(My.Settings.SettingPermissFolder + "Demographic.kml", FileMode.Create, FileAccess.Write)
        Dim sw As New StreamWriter(fs, System.Text.Encoding.UTF8)
        Dim line As String

        line = "<?xml version=""1.0"" encoding=""utf-8"" standalone=""yes""?>" & _
        "      <kml xmlns=""http://earth.google.com/kml/2.0""> " & vbCr & _
        "  <Document>  " & vbCr & "" & _
        "  <name>Mapinfo Import</name>   " & vbCr & _
        "  <Style id=""My_Style""> " & vbCr & _
         "  <IconStyle>" & " <Icon>" & " <href>https://markers.example/LogoMarkers/pop.png</href>" & " </Icon>" & "</IconStyle>" & _
                    "      " & vbCr & "  </Style>    " & vbCr & "" & _
        "    <Style id=""polystyle"">    " & vbCr & "" & _
        "      <LineStyle>   " & vbCr & "" & _
        "        <color>ff7faaff</color> " & vbCr & "" & _
        "      </LineStyle>  " & vbCr & "" & _
        "      <PolyStyle>   " & vbCr & "" & _
        "        <fill>0</fill>    " & vbCr & "" & _
        "      </PolyStyle>  " & vbCr & "" & _
        "    </Style>  " & vbCr & "" & _
        "    <Style id=""textstyle"">    " & vbCr & "" & _
        "        <IconStyle> " & vbCr & "" & _
        "          <Icon></Icon>   " & vbCr & "" & _
        "        </IconStyle>      " & vbCr & "" & _
        "        <LabelStyle>      " & vbCr & "" & _
        "          <color>ff0000ff</color>     " & vbCr & "" & _
        "        </LabelStyle>     " & vbCr & "" & _
        "    </Style>  " & vbCr & "" & _
        "    <Style id=""pointstyle"">   " & vbCr & "" & _
        "        <LabelStyle>      " & vbCr & "" & _
        "          <color>ff00ff00</color>     " & vbCr & "" & _
        "        </LabelStyle>     " & vbCr & "" & _
        "    </Style>  " & vbCr & "" & _
        "  <Folder>    " & vbCr & "" & _
        "  <name>Layer STORES</name>     "
        sw.WriteLine(line)

        Dim dts As DataTable
        dts = BD.QueryView("select DMD_ID,DMD_TXT,lonx_num,laty_num,POPULATION_CNT,HSEHLD_CNT,AUTO_CNT,MED_HH_INC_AMT  from D;")
        Dim rowx As Object
        For Each rowx In dts.Rows
            ' Each placemark uses the My_Style icon from the header, and its label joins ID,
            ' population, households, cars and income.
            line = "     <Placemark> " & vbCr & "" & _
        "     <name>    " & vbCr & "" & _
        "       <![CDATA[" & rowx("DMD_ID") & " - Pop " & rowx("POPULATION_CNT") & " - Hou " & rowx("HSEHLD_CNT") & " - Car " & rowx("AUTO_CNT") & " - Inc " & rowx("MED_HH_INC_AMT") & "]]>  " & vbCr & "" & _
        "     </name>   " & vbCr & "" & _
        "     <LookAt>  " & vbCr & "" & _
        "       <longitude>" & vbCr & "" & rowx("lonx_num") & vbCr & "</longitude>  " & vbCr & "" & _
        "       <latitude>" & vbCr & "" & rowx("laty_num") & vbCr & "</latitude>    " & vbCr & "" & _
        "       <range>1000</range> " & vbCr & "" & _
        "       <tilt>0</tilt>      " & vbCr & "" & _
        "       <heading>0</heading>      " & vbCr & "" & _
        "     </LookAt> " & vbCr & "" & _
                "   <styleUrl> #My_Style</styleUrl>     " & vbCr & "" & _
        "     <Point>   " & vbCr & "" & _
        "       <coordinates>" & rowx("lonx_num") & "," & rowx("laty_num") & ",0</coordinates> " & vbCr & "" & _
        "     </Point>  " & vbCr & "" & _
        "   </Placemark>      "
            sw.WriteLine(line)
        Next
        line = "   </Folder>   " & vbCr & "" & _
        "  </Document> " & vbCr & "" & _
        "  </kml>      "
        sw.WriteLine(line)
        sw.Close()
        MsgBox("finished")
    End Sub

    Private Sub ckbxDemographics_Click(sender As System.Object, e As System.EventArgs)
        ' This only turns demographic text on; unchecking the box does not turn it off here.
        If My.Settings.DisplayTxtDemog = True Then Utilities.DisplayDemogText = True
        ' For application 1, the move and new-demographic tools are shown only while demographics
        ' are checked.
        If Utilities._AppID = 1 Then
            Me.ckbxMoveDemographic.Visible = Me.ckbxDemographics.Checked
            Me.tchNewDemographics.Visible = Me.ckbxDemographics.Checked
        End If
    End Sub

    Private Sub DemograhicsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub LoadToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LoadToolStripMenuItem.Click
        Dim objForm As FRM_AREAS_POLYGONS_NEW

        objForm = New FRM_AREAS_POLYGONS_NEW()
        objForm.Show(Me)
    End Sub
    
    Private Sub ImportPricesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ImportPricesToolStripMenuItem.Click

    End Sub
  
    Private Sub PGLAToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PGLAToolStripMenuItem.Click


        Dim objform1 As New frm_1_PageSurv_PrintLat
        Dim A_Info() As String
        ' The combo text is expected to start with the outlet ID before a "/". For example,
        ' "123/Station" gives 123. With no "/", the whole text is passed to Val, which returns 0
        ' if it does not start with a number.
        A_Info = Me.cboOutlets.Text.Split("/")

        With objform1
            .iniID(Val(A_Info(0)))

            .Show(Me)
        End With
    End Sub

   
    Private Sub PgDiagramToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PgDiagramToolStripMenuItem.Click

        Dim objForm_Print As New frm_DiagramprintLATIN
        objForm_Print.Show(Me)

    End Sub

    Private Sub LoadKMLToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub PopulatePriceTactics_Click(sender As System.Object, e As System.EventArgs) Handles TSB_Pop_Tactics.Click
        Try
            PRICING_UTILS.Populate_Price_Tactics(TS_ProgressBar1)

        Catch ex As Exception
            ' On failure, the error text is shown and the success message is skipped.
            MsgBox(ex.Message)
            Return
        End Try
        MsgBox("PriceTactics have been successfully populated...")
    End Sub

    Private Sub CheckFotosToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CheckFotosToolStripMenuItem.Click
        'Check for missing Photos

        Dim r1 As DataRow
        Dim dt1 As New DataTable

        ' The market name is part of the file name, so each market gets its own report, and a
        ' rerun replaces the previous one.
        Dim fs As New FileStream(My.Settings.SettingPermissFolder + "Missing Photos " + Utilities.Market_Name + ".txt", FileMode.Create, FileAccess.Write)
        Dim g As New StreamWriter(fs, System.Text.Encoding.UTF8)


        ' The left joins keep stations that have no matching lookup row; TipoOper or JefeZona is
        ' then null. LIKE without wildcards matches the whole group name only.
        dt1 = BD.queryDataTable("Select OUTL.*,LK1.Spanish as TipoOper, LK.Spanish as JefeZona from (OUTL left join LK on LK.BASE_CODE=OUTL.JEFE_ZONA_ID and LK.LK_GRP_NAME like 'JEFE_ZONA') " & _
                                " left join LK as LK1 on LK1.BASE_CODE=OUTL.TYPE_OF_OPERATION and LK1.LK_GRP_NAME like 'TYPE_OF_OPERATION' " & _
                                " order by OUTL_ID")

        g.WriteLine("ID Marca Nombre      Zona  Bombas Gas  Mangueras   p1_offr_ans Gas Vol   JefeZona    Address     Municipio   Tipo Operacion    Foto  Encuesta    FOTO X      Comentarios")
        ' With no stations, the file holds only the header line.
        If dt1.Rows.Count > 0 Then
            For I = 0 To dt1.Rows.Count - 1
                r1 = dt1.Rows(I)
                Dim line = ""
                line = r1("OUTL_ID").ToString
                line = line & "|" + r1("P1_BR_NAME").ToString
                line = line & "|" + r1("OUTL_NAME").ToString
                line = line & "|" + r1("zona_ID").ToString
                line = line & "|" + Class1.NZ(r1("GAS_ATTD_PUMPS"), 0).ToString
                line = line & "|" + Class1.NZ(r1("GAS_ATTD_NOZZLES"), 0).ToString
                line = line & ("|" & Class1.NZ(r1("p1_offr_ans"), 0))
                line = line & ("|" & Class1.NZ(r1("P1_VOL"), 0))
                line = line & ("|" & Class1.NZ(r1("JefeZona"), 0))
                line = line & ("|" & Class1.NZ(r1("Address"), 0))
                line = line & ("|" & Class1.NZ(r1("Municipio").ToString, 0))
                line = line & ("|" & Class1.NZ(r1("TipoOper"), 0))

                ' The web check runs only when the photo directory is a URL and no local photo
                ' folder is configured. Otherwise the report checks the local folder.
                If Utilities.Photos_Dir.Substring(0, 4).ToUpper = "HTTP" And My.Settings.LOCAL_PHOTOS_DIR = "" Then
                    If Production_Routines.ExistWebPic(Utilities.Photos_Dir + r1("OUTL_ID").ToString + "A.JPG") = False Then line = line & "|" + "sin A" Else line = line & "|"
                    If Production_Routines.ExistWebPic(Utilities.Photos_Dir + r1("OUTL_ID").ToString + "L.JPG") = False Then line = line & "|" + "sin L" Else line = line & "|"
                    ' Line breaks are removed from the comments so each station stays on a single
                    ' line of the report.
                    line = line & "|" + r1("COMMENTS").ToString.Replace(vbCr, "").Replace(vbLf, "")
                    g.WriteLine(line)
                Else
                    ' This overwrites the shared Utilities.Photos_Dir with the local folder, so
                    ' later rows and any other code reading it see the local path from here on.
                    Utilities.Photos_Dir = My.Settings.LOCAL_PHOTOS_DIR
                    ' "sin Foto" is written only when none of the A, B and C pictures exist. Any
                    ' one of them counts as a front photo. The web branch checks only A.
                    If File.Exists(Utilities.Photos_Dir + r1("OUTL_ID").ToString + "A.JPG") = False Then
                        If File.Exists(Utilities.Photos_Dir + r1("OUTL_ID").ToString + "B.JPG") = False Then
                            If File.Exists(Utilities.Photos_Dir + r1("OUTL_ID").ToString + "C.JPG") = False Then line = line & "|" + "sin Foto" Else line = line & "|"
                        Else
                            line = line & "|"
                        End If
                    Else
                        line = line & "|"
                    End If

                    ' Both branches add exactly two photo columns before the comments, so every
                    ' row keeps the same number of pipe-separated fields.
                    If File.Exists(Utilities.Photos_Dir + r1("OUTL_ID").ToString + "L.JPG") = False Then line = line & "|" + "sin L" Else line = line & "|"
                    ' Line breaks are removed here for the same reason, keeping one station per
                    ' line.
                    line = line & "|" + r1("COMMENTS").ToString.Replace(vbCr, "").Replace(vbLf, "")
                    g.WriteLine(line)


                End If

            Next
        End If
        g.Close()

        MsgBox("END! please chek the file: C:\Missing Photos.txt")
    End Sub

End Class
