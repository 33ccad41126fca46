' Writes KML files of point placemarks and area polygons from database rows, and draws the
' placemarks of any KML file onto a GMap.NET map overlay. Each writer builds the document as raw
' text in three steps: a fixed header of styles, one block per row, then closing tags. The writers
' all go through a UTF-8 StreamWriter over a FileStream in the folder held in
' My.Settings.SettingPermissFolder. That setting must end with a path separator, because file
' names are appended to it directly. Load_KML is the only reader, and the two subs after it
' forward to it.
Imports System.IO

Module KML_Handling

    ''' <summary>
    ''' When Has_Table is True the rows of List_SItes are written as given; otherwise the user edits
    ''' and runs a query, and List_SItes is ignored. Rows must have a Brand column, lonx_num and
    ''' laty_num columns, and the two label values in columns 0 and 1.
    ''' </summary>
    Public Sub Create_Custom_KML(ByVal List_SItes As DataTable, ByVal Has_Table As Boolean)
        ' When the folder check returns False the method stops before creating the file, so no
        ' empty file is left behind.
        If Do_U_Have_permission(My.Settings.SettingPermissFolder) = False Then
            MsgBox("You do not seem to have write priovileges to your default folder: " & My.Settings.SettingPermissFolder)
            Exit Sub

        End If
        ' FileMode.Create replaces any earlier file of the same name, so each run overwrites the
        ' previous output.
        Dim fs As New FileStream(My.Settings.SettingPermissFolder & "DORVANEX_Custom_kml.kml", FileMode.Create, FileAccess.Write)
        Dim sw As New StreamWriter(fs, System.Text.Encoding.UTF8)
        ' The Finally closes the writer, which flushes the text and releases the file even when
        ' the query or a row throws; the exception still propagates, so the finished message below
        ' is shown only after a full write.
        Try


        ' The header defines one style per id that placemarks point to with styleUrl, including
        ' My_Style for rows without a brand. The Folder opened at its end is closed after the
        ' loop. Style ids are matched exactly, so a Brand value gets its icon only when it equals
        ' an id defined here.
        Dim str As String = "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "utf-8" & Chr(34) & " standalone=" & Chr(34) & "yes" & Chr(34) & "?> " _
& "     <kml xmlns=" & Chr(34) & "http://earth.google.com/kml/2.0" & Chr(34) & "> " & vbCrLf & _
  "  <Document>  " & vbCrLf & _
  "  <name>DORVANEX Import</name>" & vbCrLf & _
  "  <Style id=" & Chr(34) & "My_Style" & Chr(34) & ">" & vbCrLf & _
  "  <IconStyle> <Icon> <href>http://markers.example/LogoMarkers/ball.png</href> </Icon></IconStyle>" & vbCrLf & _
   "  </Style>" & vbCrLf & _
     "  <Style id=" & Chr(34) & "ESSO" & Chr(34) & ">     " & vbCr & _
  "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/ESSO.png</href> </Icon></IconStyle>      " & vbCr & _
   "  </Style>    " & vbCr & _
     "  <Style id=" & Chr(34) & "BIOMAX" & Chr(34) & ">      " & vbCr & _
  "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/Biomax.png</href> </Icon></IconStyle>      " & vbCr & _
   "  </Style>    " & vbCr & _
     "  <Style id=" & Chr(34) & "BRIO" & Chr(34) & ">    " & vbCr & _
  "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/Brio.png</href> </Icon></IconStyle>      " & vbCr & _
   "  </Style>    " & vbCr & _
     "  <Style id=" & Chr(34) & "TEXACO" & Chr(34) & ">   " & vbCr & _
  "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/Texaco.png</href> </Icon></IconStyle>      " & vbCr & _
   "  </Style>    " & vbCr & _
     "  <Style id=" & Chr(34) & "PUMA" & Chr(34) & "> " & vbCr & _
  "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/Puma.png</href> </Icon></IconStyle>      " & vbCr & _
   "  </Style>     " & _
     "     " & vbCr & _
     "  <Style id=" & Chr(34) & "DELTA" & Chr(34) & ">   " & vbCr & _
  "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/Delta.png</href> </Icon></IconStyle>      " & vbCr & _
   "  </Style>     " & _
     "     " & vbCr & _
     "  <Style id=" & Chr(34) & "MOBIL" & Chr(34) & ">      " & vbCr & _
  "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/Mobil.png</href> </Icon></IconStyle>      " & vbCr & _
   "  </Style>     " & _
     "     " & vbCr & _
     "  <Style id=" & Chr(34) & "SinMarca" & Chr(34) & ">   " & vbCr & _
  "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/SinMarca.png</href> </Icon></IconStyle>     " & vbCr & _
   "  </Style>     " & _
     "     " & vbCr & _
     "  <Style id=" & Chr(34) & "TERPEL" & Chr(34) & ">   " & vbCr & _
  "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/Terpel.png</href> </Icon></IconStyle>     " & vbCr & _
   "  </Style>          " & vbCr & _
   "  <Style id=" & Chr(34) & "FULLOK" & Chr(34) & ">   " & vbCr & _
  "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/FULLOK.png</href> </Icon></IconStyle>     " & vbCr & _
   "  </Style>          " & vbCr & _
   "  <Style id=" & Chr(34) & "PETRO-7" & Chr(34) & ">   " & vbCr & _
  "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/PETRO-7.png</href> </Icon></IconStyle>     " & vbCr & _
   "  </Style>          " & vbCr & _
   "  <Style id=" & Chr(34) & "OXXO GAS" & Chr(34) & ">   " & vbCr & _
  "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/OXXO GAS.png</href> </Icon></IconStyle>     " & vbCr & _
   "  </Style>          " & vbCr & _
   "  <Style id=" & Chr(34) & "G500" & Chr(34) & ">   " & vbCr & _
  "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/G500.png</href> </Icon></IconStyle>     " & vbCr & _
   "  </Style>          " & vbCr & _
      "  <Style id=" & Chr(34) & "PEMEX" & Chr(34) & ">   " & vbCr & _
  "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/PEMEX.png</href> </Icon></IconStyle>     " & vbCr & _
   "  </Style>          " & vbCr & _
   "  <Style id=" & Chr(34) & "PETRO SEVEN" & Chr(34) & ">   " & vbCr & _
  "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/PETRO SEVEN.png</href> </Icon></IconStyle>     " & vbCr & _
   "  </Style>          " & vbCr & _
      "  <Style id=" & Chr(34) & "BP" & Chr(34) & ">   " & vbCr & _
  "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/BP.png</href> </Icon></IconStyle>     " & vbCr & _
   "  </Style>          " & vbCr & _
      "  <Style id=" & Chr(34) & "GULF" & Chr(34) & ">   " & vbCr & _
  "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/GULF.png</href> </Icon></IconStyle>     " & vbCr & _
   "  </Style>          " & vbCr & _
     "     <Style id=" & Chr(34) & "polystyle" & Chr(34) & ">    " & vbCr & _
  "      <LineStyle>   " & vbCr & _
  "        <color>ff7faaff</color> " & vbCr & _
  "      </LineStyle>  " & vbCr & _
  "      <PolyStyle>   " & vbCr & _
  "        <fill>0</fill>    " & vbCr & _
  "      </PolyStyle>  " & vbCr & _
  "    </Style>  " & vbCr & _
  "    <Style id=" & Chr(34) & "textstyle" & Chr(34) & ">    " & vbCr & _
  "        <IconStyle> " & vbCr & _
  "          <Icon></Icon>   " & vbCr & _
  "        </IconStyle>      " & vbCr & _
  "        <LabelStyle>      " & vbCr & _
  "          <color>ff0000ff</color>     " & vbCr & _
  "        </LabelStyle>     " & vbCr & _
  "    </Style>  " & vbCr & _
  "    <Style id=" & Chr(34) & "pointstyle" & Chr(34) & ">   " & vbCr & _
  "        <LabelStyle>      " & vbCr & _
  "          <color>ff00ff00</color>     " & vbCr & _
  "        </LabelStyle>     " & vbCr & _
  "    </Style>  " & vbCr & _
  "  <Folder>    " & vbCr & _
  "  <name>Layer STORES</name>     "
        sw.WriteLine(str)

        Dim List_TO_be_used As DataTable
        If Has_Table = False Then
            ' The aliases give the column names the loop reads, and the ST_CONTAINS filter keeps
            ' only rows whose point lies inside the boundary of the AREAS row with that AREA_ID.
            Dim predefinedQuery As String = "Select OUTL_ID as Label1, OUTL_NAME as Label2, P1_BR_NAME as Brand,  LONX_NUM, LATY_NUM  From OUTL Where ST_CONTAINS((Select AREAS.BOUNDS From AREAS where AREA_ID=808), point( LATY_NUM, LONX_NUM)) "
            ' The returned text is run as typed, so an edited query must still produce the column
            ' names listed in the prompt.
            Dim querySQL As String = DORVANEXInputBox.DORVANEXCollectDataInput1("Choose Items to create KML with via the query below:" & vbCrLf & "Must include Label1, Label2, LONX_NUM, LATY_NUM, Brand ", predefinedQuery)
            List_TO_be_used = BD.QueryView(querySQL)
        Else
            List_TO_be_used = List_SItes
        End If


        Dim Whichstyle As String = ""
        ' Each row becomes exactly one Placemark, written in the order the rows come back.
        For Each dr In List_TO_be_used.Rows
            Dim myBrand As String = dr("Brand").ToString
            ' A Brand of "" selects "#My_Style" and any other value is used as the style id
            ' itself, so a Brand "X" gives "#X". A DBNull Brand turns into "" through ToString and
            ' so also gets My_Style.
            Select Case myBrand
                Case ""
                    Whichstyle = "My_Style"
                Case Else
                    Whichstyle = dr("Brand").ToString
            End Select

            ' In the name, an ampersand in column 0 is replaced by "And", while column 1 goes
            ' through SecurityElement.Escape, which turns <, >, &, and quotes into entities; "7&8"
            ' and "A<B" give "7And8/A&lt;B". Coordinates are longitude first, as KML requires.
            ' InvariantCulture keeps "." as the decimal mark, so -74.08 and 4.6 give
            ' "-74.08,4.6,0" and not "-74,08,4,6,0", which a reader would split into extra fields.
            str = "     <Placemark>" & vbCrLf & _
"     <name>" & dr(0).ToString.Replace("&", "And") & "/" & System.Security.SecurityElement.Escape(dr(1).ToString) & "        </name>" & vbCrLf &
            "   <styleUrl> #" & Whichstyle & "</styleUrl>" & vbCrLf & _
"     <Point>" & vbCrLf & _
"       <coordinates>" & Convert.ToString(dr("lonx_num"), System.Globalization.CultureInfo.InvariantCulture) & "," & Convert.ToString(dr("laty_num"), System.Globalization.CultureInfo.InvariantCulture) & ",0</coordinates>" & vbCrLf & _
"     </Point>" & vbCrLf & _
"   </Placemark>"
            sw.WriteLine(str)
        Next
        ' Closes the Folder, Document and kml elements opened by the header, so it must come after
        ' every placemark.
        str = "</Folder>" & vbCr & _
        "  </Document>" & vbCr & _
        "  </kml>"
        sw.WriteLine(str)




        Finally
            sw.Close()
        End Try
        MsgBox("Finished: KML has been successfully created.")
    End Sub

    ''' <summary>
    ''' Writes a single polygon placemark whose vertices come from the AREAS_COORDINATES rows for
    ''' AREA_ID. The id is part of the file name, so each area gets its own file and a rerun for the
    ''' same id overwrites it.
    ''' </summary>
    Public Sub Create_AREA_KML(ByVal AREA_ID As Integer)
        If Do_U_Have_permission(My.Settings.SettingPermissFolder) = False Then
            MsgBox("You do not seem to have write priovileges to your default folder: " & My.Settings.SettingPermissFolder)
            Exit Sub

        End If
        Dim fs As New FileStream(My.Settings.SettingPermissFolder & "DORVANEX_AREA_" & AREA_ID & "_kml.kml", FileMode.Create, FileAccess.Write)
        Dim sw As New StreamWriter(fs, System.Text.Encoding.UTF8)


        ' In a KML color the first pair of hex digits is alpha, so the polygon line is opaque (ff)
        ' and the fill partly transparent (cf). The coordinates element is left open here for the
        ' tuples written next.
        Dim str As String = "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "utf-8" & Chr(34) & " standalone=" & Chr(34) & "yes" & Chr(34) & "?> " _
& "     <kml xmlns=" & Chr(34) & "http://earth.google.com/kml/2.0" & Chr(34) & "> " & vbCrLf & _
 "<Document> " & vbCrLf & _
 vbTab & "<name>DORVANEX_POLY</name>" & vbCrLf & _
 vbTab & "<Style id=" & Chr(34) & "BCGPOLY" & Chr(34) & ">" & vbCrLf & _
 vbTab & vbTab & "<LineStyle>" & vbCrLf & _
 vbTab & vbTab & vbTab & "<color>ffff0000</color>" & vbCrLf & _
 vbTab & vbTab & "</LineStyle>" & vbCrLf & _
 vbTab & vbTab & "<PolyStyle>" & vbCrLf & _
 vbTab & vbTab & vbTab & "<color>cf7faa00</color>" & vbCrLf & _
 vbTab & vbTab & "</PolyStyle>" & vbCrLf & _
 vbTab & "</Style>" & vbCrLf & _
 vbTab & "<Placemark>" & vbCrLf & _
 vbTab & vbTab & "<name>DORVANEX-poly</name>" & vbCrLf &
 vbTab & vbTab & "<styleUrl>#BCGPOLY</styleUrl>" & vbCrLf & _
 vbTab & vbTab & "<Polygon>" & vbCrLf & _
 vbTab & vbTab & vbTab & "<altitudeMode>relativeToGround</altitudeMode>" & vbCrLf & _
 vbTab & vbTab & vbTab & "<outerBoundaryIs>" & vbCrLf & _
 vbTab & vbTab & vbTab & vbTab & "<LinearRing>" & vbCrLf & _
 vbTab & vbTab & vbTab & vbTab & vbTab & "<coordinates>" & vbCrLf
        sw.WriteLine(str)
        ' The database builds each "lon,lat,10" tuple, so Lon -74.1 and lat 4.6 give
        ' "-74.1,4.6,10"; with relativeToGround the 10 is metres above the terrain. AREA_ID is an
        ' Integer, so the text added to the query is always a plain number.
        Dim MyQuery As String = "Select concat(Lon,',',lat,',10') From AREAS_COORDINATES Where AREA_ID=" & AREA_ID & ";"
        Dim Coords_table As DataTable = BD.QueryView(MyQuery)
        ' One tuple per line is valid because KML separates tuples by any whitespace, and Load_KML
        ' splits on line breaks too; the ring follows the order in which the rows are returned.
        For Each roww In Coords_table.Rows
            sw.WriteLine(roww(0).ToString())
        Next
        ' Closes the elements opened in the header in reverse order.
        str = vbTab & vbTab & vbTab & vbTab & vbTab & "</coordinates>" & vbCrLf & _
 vbTab & vbTab & vbTab & vbTab & "</LinearRing>" & vbCrLf & _
 vbTab & vbTab & vbTab & "</outerBoundaryIs>" & vbCrLf & _
 vbTab & vbTab & "</Polygon>" & vbCrLf & _
 vbTab & "</Placemark>" & vbCrLf & _
 "</Document>" & vbCrLf & _
"</kml>"
        sw.WriteLine(str)
        ' Closing flushes the buffered text to the file; the message below is reached only if
        ' every write succeeded.
        sw.Close()
        MsgBox("Finished: KML has been successfully created.")
    End Sub

    ''' <summary>
    ''' Writes every OUTL row as a placemark to "_OUTL.kml" in the settings folder, with a LookAt
    ''' camera for each placemark.
    ''' </summary>
    Private Sub CreateKMLToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim fs As New FileStream(My.Settings.SettingPermissFolder & "_OUTL.kml", FileMode.Create, FileAccess.Write)
        Dim sw As New StreamWriter(fs, System.Text.Encoding.UTF8)

        Dim str As String = "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "utf-8" & Chr(34) & " standalone=" & Chr(34) & "yes" & Chr(34) & "?> " _
   & "     <kml xmlns=" & Chr(34) & "http://earth.google.com/kml/2.0" & Chr(34) & "> " & vbCr & _
 "  <Document>  " & vbCr & _
    "  <name>Mapinfo Import</name>   " & vbCr &
     "  <Style id=" & Chr(34) & "My_Style" & Chr(34) & "> " & vbCr & _
 "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/ball.png</href> </Icon></IconStyle>      " & vbCr & _
 "  </Style>    " & vbCr & _
    "  <Style id=" & Chr(34) & "TERPEL" & Chr(34) & "> <color>ff00aa55</color>   <scale>1.1</scale>      " & vbCr & _
 "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/Terpel.png</href> </Icon></IconStyle>      " & vbCr & _
 "  </Style>    " & vbCr & _
  "  <Style id=" & Chr(34) & "traffic" & Chr(34) & "> <color>ff00aa55</color> <scale>1.1</scale>      " & vbCr & _
"  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/car2.png</href> </Icon></IconStyle>      " & vbCr & _
"  </Style>    " & vbCr & _
 "  <Style id=" & Chr(34) & "BRIO" & Chr(34) & ">    " & vbCr & _
 "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/Brio.png</href> </Icon></IconStyle>      " & vbCr & _
 "  </Style>    " & vbCr & _
 "  <Style id=" & Chr(34) & "ESSO" & Chr(34) & ">     " & vbCr & _
 "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/ESSO.png</href> </Icon></IconStyle>      " & vbCr & _
 "  </Style>    " & vbCr & _
 "  <Style id=" & Chr(34) & "TEXACO" & Chr(34) & ">   " & vbCr & _
 "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/Texaco.png</href> </Icon></IconStyle>      " & vbCr & _
 "  </Style>    " & vbCr & _
 "  <Style id=" & Chr(34) & "BIOMAX" & Chr(34) & ">      " & vbCr & _
 "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/Biomax.png</href> </Icon></IconStyle>      " & vbCr & _
 "  </Style>    " & vbCr & _
 "  <Style id=" & Chr(34) & "CARREFOUR" & Chr(34) & ">      " & vbCr & _
 "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/Carrefour.png</href> </Icon></IconStyle>     " & vbCr & _
 "  </Style>     " & _
 "     " & vbCr & _
 "  <Style id=" & Chr(34) & "PUMA" & Chr(34) & "> " & vbCr & _
 "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/Puma.png</href> </Icon></IconStyle>      " & vbCr & _
 "  </Style>     " & _
 "     " & vbCr & _
 "  <Style id=" & Chr(34) & "DELTA" & Chr(34) & ">   " & vbCr & _
 "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/Delta.png</href> </Icon></IconStyle>      " & vbCr & _
 "  </Style>     " & _
 "     " & vbCr & _
 "  <Style id=" & Chr(34) & "MOBIL" & Chr(34) & ">      " & vbCr & _
 "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/Mobil.png</href> </Icon></IconStyle>      " & vbCr & _
 "  </Style>     " & _
 "     " & vbCr & _
 "  <Style id=" & Chr(34) & "SinMarca" & Chr(34) & ">   " & vbCr & _
 "  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/SinMarca.png</href> </Icon></IconStyle>     " & vbCr & _
 "  </Style>     " & _
 "     " & vbCr & _
 "     <Style id=" & Chr(34) & "polystyle" & Chr(34) & ">    " & vbCr & _
 "      <LineStyle>   " & vbCr & _
 "        <color>ff7faaff</color> " & vbCr & _
 "      </LineStyle>  " & vbCr & _
 "      <PolyStyle>   " & vbCr & _
 "        <fill>0</fill>    " & vbCr & _
 "      </PolyStyle>  " & vbCr & _
 "    </Style>  " & vbCr & _
 "    <Style id=" & Chr(34) & "textstyle" & Chr(34) & ">    " & vbCr & _
 "        <IconStyle> " & vbCr & _
 "          <Icon></Icon>   " & vbCr & _
 "        </IconStyle>      " & vbCr & _
 "        <LabelStyle>      " & vbCr & _
 "          <color>ff0000ff</color>     " & vbCr & _
 "        </LabelStyle>     " & vbCr & _
 "    </Style>  " & vbCr & _
 "    <Style id=" & Chr(34) & "pointstyle" & Chr(34) & ">   " & vbCr & _
 "        <LabelStyle>      " & vbCr & _
 "          <color>ff00ff00</color>     " & vbCr & _
 "        </LabelStyle>     " & vbCr & _
 "    </Style>  " & vbCr & _
 "  <Folder>    " & vbCr & _
 "  <name>Layer STORES</name>     "
        sw.WriteLine(str)


        ' All columns are read, ordered by OUTL_ID, so placemarks appear in id order inside the
        ' folder.
        Dim dt As DataTable = BD.queryDataTable("select *  From OUTL ORDER BY OUTL_ID")


        Dim hasTraffic As Boolean = False
        For Each dr In dt.Rows
            ' CDATA lets the id, brand and name contain & or < without escaping. With range 1000,
            ' tilt 0 and heading 0, the LookAt views the point straight down from 1000 metres with
            ' north up.
            str = " <Placemark> " & vbCr & _
 "      <name>    " & vbCr & _
 "        <![CDATA[ " & dr("OUTL_ID") & "/" & dr("p1_br_name") & " - " & dr("OUTL_NAME") & "]]>     " & vbCr & _
 "      </name>   " & vbCr & _
 "      <LookAt>  " & vbCr & _
 "        <longitude>" & vbCr & dr("lonx_num") & vbCr & "</longitude>  " & vbCr & _
 "        <latitude>" & vbCr & dr("laty_num") & vbCr & "</latitude>    " & vbCr & _
 "        <range>1000</range> " & vbCr & _
 "        <tilt>0</tilt>      " & vbCr & _
 "        <heading>0</heading>      " & vbCr & _
 "      </LookAt> " & vbCr
            sw.WriteLine(str)

            ' Each brand listed below writes a styleUrl naming that brand, and "CLOSED" writes
            ' "#CLOSED"; any other value goes to the Case Else.
            Dim BrandName As String = Class1.NZ(dr("p1_br_name"), "")
            Select Case BrandName
                Case "TERPEL"
                    str = "     <styleUrl> #" & dr("p1_br_name") & "</styleUrl>       " & vbCr
                Case "PUMA"
                    str = "     <styleUrl> #" & dr("p1_br_name") & "</styleUrl>       " & vbCr
                Case "CLOSED"
                    str = "     <styleUrl> #CLOSED</styleUrl>       " & vbCr
                Case "DELTA"
                    str = "     <styleUrl> #" & dr("p1_br_name") & "</styleUrl>       " & vbCr
                Case "BRIO"
                    str = "     <styleUrl> #" & dr("p1_br_name") & "</styleUrl>       " & vbCr
                Case "ESSO"
                    str = "     <styleUrl> #" & dr("p1_br_name") & "</styleUrl>       " & vbCr
                Case "TEXACO"
                    str = "     <styleUrl> #" & dr("p1_br_name") & "</styleUrl>       " & vbCr
                Case "CARREFOUR"
                    str = "     <styleUrl> #" & dr("p1_br_name") & "</styleUrl>       " & vbCr
                Case "BIOMAX"
                    str = "     <styleUrl> #" & dr("p1_br_name") & "</styleUrl>       " & vbCr
                Case "MOBIL"
                    str = "     <styleUrl> #" & dr("p1_br_name") & "</styleUrl>       " & vbCr
                Case "PEMEX"
                    str = "     <styleUrl> #" & dr("p1_br_name") & "</styleUrl>       " & vbCr
                Case "PETRO SEVEN"
                    str = "     <styleUrl> #" & dr("p1_br_name") & "</styleUrl>       " & vbCr
                Case "G500"
                    str = "     <styleUrl> #" & dr("p1_br_name") & "</styleUrl>       " & vbCr
                Case "OXXO GAS"
                    str = "     <styleUrl> #" & dr("p1_br_name") & "</styleUrl>       " & vbCr
                Case Else
                    ' For a brand not listed, hasTraffic chooses between the traffic style and the
                    ' SinMarca style.
                    If hasTraffic Then
                        str = " <styleUrl> #traffic</styleUrl>      " & vbCr
                    Else
                        str = " <styleUrl> #SinMarca</styleUrl>     " & vbCr
                    End If

            End Select

            sw.WriteLine(str)
            ' Same longitude-first, invariant-culture coordinates as in Create_Custom_KML.
            str = "       <Point>   " & vbCr &
                "       <coordinates>" & Convert.ToString(dr("lonx_num"), System.Globalization.CultureInfo.InvariantCulture) & "," & Convert.ToString(dr("laty_num"), System.Globalization.CultureInfo.InvariantCulture) & ",0</coordinates> " & vbCr & _
                "     </Point>  " & vbCr & _
                "   </Placemark>      "
            sw.WriteLine(str)
        Next
        ' Closes the Folder, Document and kml elements opened by the header.
        str = "   </Folder>   " & vbCr & _
        "  </Document> " & vbCr & _
        "  </kml>      "
        sw.WriteLine(str)
        sw.Close()
        MsgBox("finished")
    End Sub

    ''' <summary>
    ''' Draws a KML file's placemarks on KML_Overlay (polygons, lines, points); with no file name it asks
    ''' for one. Returns how many shapes were drawn.
    ''' </summary>
    Public Function Load_KML(ByVal map As GMap.NET.WindowsForms.GMapControl, ByVal file As String) As Integer
        ' With no file name a dialog is shown; on Cancel the method returns 0 before touching the
        ' map or the overlay.
        If file Is Nothing Then
            Using dlg As New OpenFileDialog With {.Filter = "KML files (*.kml)|*.kml"}
                If dlg.ShowDialog() <> DialogResult.OK Then Return 0
                file = dlg.FileName
            End Using
        End If
        ' Parsing with the invariant culture reads "4.6" as four point six whatever the user's
        ' locale is.
        Dim inv = Globalization.CultureInfo.InvariantCulture
        Dim n As Integer = 0
        ' A missing file or malformed XML makes Load throw here, before any shape is added.
        Dim doc = XDocument.Load(file)
        ' Matching on LocalName ignores the XML namespace, so files using the 2.0 namespace
        ' written above, another KML namespace or none are all read. Descendants also finds
        ' placemarks nested in Folders at any depth.
        For Each pm In doc.Descendants().Where(Function(x) x.Name.LocalName = "Placemark")
            ' Only a direct name child is used, and Value returns CDATA text without its markers.
            ' When there is no name, the file name is used, so "zones.kml" labels the shapes
            ' "zones".
            Dim name As String = If(pm.Elements().FirstOrDefault(Function(x) x.Name.LocalName = "name")?.Value, IO.Path.GetFileNameWithoutExtension(file))
            ' Every geometry below a placemark is drawn and counted on its own, so a placemark
            ' holding two Polygons yields two shapes with the same name.
            For Each geo In pm.Descendants().Where(Function(x) x.Name.LocalName = "Polygon" OrElse x.Name.LocalName = "LineString" OrElse x.Name.LocalName = "Point")
                ' Only the first coordinates element below the geometry is read, so a polygon with
                ' holes is drawn as a single ring.
                Dim c = geo.Descendants().FirstOrDefault(Function(x) x.Name.LocalName = "coordinates")
                If c Is Nothing Then Continue For
                Dim pts As New List(Of GMap.NET.PointLatLng)
                ' Tuples are separated by spaces, line breaks or tabs and are read as
                ' lon,lat[,alt]. "-74.08,4.6,10" becomes PointLatLng(4.6, -74.08), and the
                ' altitude is dropped. A tuple with one field is skipped, but a non-numeric field
                ' makes Double.Parse throw, which stops the whole load.
                For Each tuple As String In c.Value.Split(New Char() {" "c, ControlChars.Lf, ControlChars.Cr, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                    Dim v = tuple.Split(","c)
                    If v.Length >= 2 Then pts.Add(New GMap.NET.PointLatLng(Double.Parse(v(1), inv), Double.Parse(v(0), inv)))
                Next
                ' A geometry with no usable tuple is skipped and not counted.
                If pts.Count = 0 Then Continue For
                Select Case geo.Name.LocalName
                    Case "Polygon"
                        KML_Overlay.Polygons.Add(New GMap.NET.WindowsForms.GMapPolygon(pts, name))
                    Case "LineString"
                        KML_Overlay.Routes.Add(New GMap.NET.WindowsForms.GMapRoute(pts, name))
                    Case Else
                        ' A Point uses only its first tuple. The tag is built from Markers.Count
                        ' before the marker is added, so it holds the marker's index in Markers:
                        ' the first gets "KML|0", the next "KML|1".
                        KML_Overlay.Markers.Add(New GMap.NET.WindowsForms.Markers.GMarkerGoogle(pts(0), GMap.NET.WindowsForms.Markers.GMarkerGoogleType.green) With {.ToolTipText = name, .Tag = "KML|" & KML_Overlay.Markers.Count})
                End Select
                ' n counts shapes added in this call, not placemarks.
                n += 1
            Next
        Next
        ' The Contains check keeps repeated loads from adding the overlay twice. Shapes from
        ' earlier loads stay, because the overlay is not cleared here.
        If Not map.Overlays.Contains(KML_Overlay) Then map.Overlays.Add(KML_Overlay)
        ' Redraws the map so the new shapes show at once.
        map.Refresh()
        Return n
    End Function

    ''' <summary>An OSM-exported KML is read the same way.</summary>
    Public Sub Load_KML_From_OSM(ByVal map As GMap.NET.WindowsForms.GMapControl)
        ' Passing Nothing makes Load_KML ask for the file with its dialog.
        Load_KML(map, Nothing)
    End Sub

    ''' <summary>The LINQ reading: Load_KML reads the file with LINQ to XML.</summary>
    Public Sub Load_KML_LINQ(ByVal map As GMap.NET.WindowsForms.GMapControl, ByVal file As String)
        ' The count of shapes drawn that Load_KML returns is discarded here.
        Load_KML(map, file)
    End Sub
End Module
