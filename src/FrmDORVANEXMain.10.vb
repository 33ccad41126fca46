Option Explicit On

Imports System.Drawing.Drawing2D
Imports System.IO

Imports MySql.Data.MySqlClient

Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.Internals
Imports GMap.NET.MapProviders

Imports GoogleDirections
Imports System.Security
Imports System.Text
Imports Newtonsoft.Json



Imports ZedGraph
Imports System.Math

Imports System.Net.Mail

Imports Syncfusion.GridHelperClasses
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports Syncfusion.Windows.Forms.Grid

Imports Syncfusion.Grouping
Imports Syncfusion.Drawing

Partial Public Class FrmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    Private Sub CambiarNombreConPrefijoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambiarNombreConPrefijoToolStripMenuItem.Click
        Dim s As String, filename As String
        Dim dir As DirectoryInfo
        Dim files() As System.IO.FileInfo
        Dim photoFile As FileInfo
        Dim prefijo As String

        s = My.MySettings.Default.SettingPermissFolder

        dir = New DirectoryInfo(s)
        ' The file list is taken once before renaming, so moved files are not visited again.
        files = dir.GetFiles()
        prefijo = InputBox("Enter Photos Prefix (67000)", "Prefix")

        If prefijo = String.Empty Then
            MessageBox.Show("Either you did not type a prefix or you clicked on 'CANCEL'.")
        Else
            For Each photoFile In files
                Dim s1 As String
                Dim posfijo As String
                Dim numero As Integer
                s1 = photoFile.Name

                'remove jpg 
                If s1.Substring(s1.Length - 4, 4) = ".JPG" Then
                    s1 = s1.Replace(".JPG", "")
                ElseIf s1.Substring(s1.Length - 4, 4) = ".jpg" Then
                    s1 = s1.Replace(".jpg", "")
                End If
                'remove last character
                posfijo = s1.Substring(s1.Length - 1, 1)
                ' Example: "P0123B.jpg" becomes "P0123B", posfijo is "B" and s1 becomes "P0123".
                ' Replace drops every occurrence of that character, not only the last one.
                s1 = s1.Replace(posfijo, "")
                Try
                    numero = GetNumberFromStringUsingSB(s1)
                    ' Comparing the text with 0 converts it to a number, so a non-numeric prefix
                    ' throws and is reported once per file. Prefix "0" keeps the number and only
                    ' uppercases the suffix.
                    If prefijo = 0 Then
                        File.Move(photoFile.FullName, Trim(s & "\" & numero.ToString & posfijo.ToUpper & ".JPG"))
                    Else
                        ' The bound is prefix × 1000 + 999, e.g. 67000999 for "67000". Numbers at
                        ' or above it are left untouched. Prefixes above 2147483 overflow Int32
                        ' here, and the Catch reports this once per file.
                        If numero < (Convert.ToInt32(prefijo) * 1000 + 999) Then 'el numero es menor que el prefijo que ingreso el usuario 309
                            ' prefijo is text, so this converts it and adds numerically rather
                            ' than concatenating. Prefix "67000" and numero 123 give 67123, saved
                            ' as "67123B.JPG".
                            numero = prefijo + numero
                            File.Move(photoFile.FullName, s & "\" & numero.ToString & posfijo & ".JPG")
                        Else
                            'no cambiar, pasar al siguiente item
                        End If
                    End If

                Catch ex As Exception
                    ' Errors such as a target name that already exists are shown, and the loop
                    ' goes on with the next file.
                    MsgBox(ex.Message)
                End Try
            Next
            MsgBox("Done...")
        End If
    End Sub
    ''' <summary>
    ''' Only the digits are kept, e.g. "P0123" gives 123. With no digits Long.Parse throws, and a
    ''' value above Integer.MaxValue throws when it is narrowed to Integer.
    ''' </summary>
    Public Function GetNumberFromStringUsingSB(ByVal theString As String) As Integer
        Dim sb As New StringBuilder(theString.Length)

        For Each c As Char In theString
            If Char.IsDigit(c) Then sb.Append(c)
        Next

        Return Long.Parse(sb.ToString())
    End Function
    Private Sub CreateBoundaryFromAreaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateBoundaryFromAreaToolStripMenuItem.Click
        Dim sql As String, areaid As String
        Dim areaNumber As Long
        areaid = InputBox("Enter area ID", "Area ID")
        If areaid = String.Empty Then
            MessageBox.Show("Either you did not type an ID or you clicked on 'CANCEL'.")
            Exit Sub
        End If
        ' Only a parsed number is put into the SQL text below.
        If Not Long.TryParse(areaid, areaNumber) Then
            MessageBox.Show("The area ID must be a number.")
            Exit Sub
        End If
        ' The table is emptied first so points from an earlier boundary do not mix with the new
        ' one. An area with no coordinates leaves it empty.
        sql = "delete from BOUNDARY"
        Call QueryDelete(sql)
        ' seqNum is copied along with each point so the vertex order can be rebuilt.
        sql = "insert into BOUNDARY(seqNum,Lat,Lon) " &
                   "(select seqNum,Lat,Lon from AREAS_COORDINATES where Area_ID = " & areaNumber.ToString() & " order by SeqNum)"
        Call QueryInsert(sql)
    End Sub


    Private Sub CkbxOutl_labels_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If Outlet_Overlay.Markers.Count > 0 Then
            If CkbxOutl_labels.Checked = True Then
                For i As Integer = 0 To Outlet_Overlay.Markers.Count - 1 Step 1
                    ' Always keeps every outlet label on screen, while OnMouseOver shows a label
                    ' only under the pointer.
                    Outlet_Overlay.Markers.Item(i).ToolTipMode = MarkerTooltipMode.Always
                Next
            Else
                For i As Integer = 0 To Outlet_Overlay.Markers.Count - 1 Step 1
                    Outlet_Overlay.Markers.Item(i).ToolTipMode = MarkerTooltipMode.OnMouseOver
                Next
            End If
        End If
        DORVANEXMap.Refresh()

    End Sub
    Private Sub Ckbx_Out_Squares(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If DORVANEXMap Is Nothing Then Exit Sub
            ' Below the label zoom setting the checkbox change is not applied here.
            ' Adjust_Label_Display_to_Zoom1 applies the same threshold.
            If NZ(DORVANEXMap.Zoom, 0) >= My.MySettings.Default.Setting_Label_Zoom Then
                objectsSquare.IsVisibile = Ckbx_OUTL_SQUARES.Checked
                DORVANEXMap.Refresh()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripCheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CkBx_Add_Scale.CheckedChanged

    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim FRM As New FrmSelectLabels
        FRM.INI(False, DORVANEXMap)
        ' Showing the form with an owner keeps the non-modal label window above this form.
        FRM.Show(Me)

    End Sub
    Private Sub ckbx_Draw_Polygon_CheckedChanged(sender As Object, e As EventArgs) Handles ckbx_Draw_Polygon.CheckedChanged
        If ckbx_Draw_Polygon.Checked = True Then
            ' Drawing clears Edit_Polygon so both modes are not active together. Unchecking leaves
            ' Edit_Polygon as it is.
            Edit_Polygon = False
            Draw_Poly_Flag = True
            But_Save_Poly.Visible = True
        Else
            Draw_Poly_Flag = False
            But_Save_Poly.Visible = False
        End If
    End Sub

    Private Sub btn_Save_Poly_Click(sender As Object, e As EventArgs) Handles But_Save_Poly.Click

    End Sub

    Private Sub KMLToolStripMenuItem2_Click(sender As Object, e As EventArgs)

    End Sub

    Public Sub Adjust_Label_Display_to_Zoom1()
        Try
            If DORVANEXMap Is Nothing Then Exit Sub
            ' Zoom 0 or any error leaves square visibility unchanged.
            If NZ(DORVANEXMap.Zoom, 0) = 0 Then Exit Sub
        Catch ex As Exception
            Exit Sub

        End Try

        ' Squares show only when the box is checked and the zoom is at or above
        ' Setting_Label_Zoom.
        If Ckbx_OUTL_SQUARES.Checked = False Then
            objectsSquare.IsVisibile = False
        Else
            If My.MySettings.Default.Setting_Label_Zoom <= DORVANEXMap.Zoom Then
                objectsSquare.IsVisibile = True
            Else
                objectsSquare.IsVisibile = False
            End If
        End If


    End Sub

    Private Sub FromPRICEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FromPRICEToolStripMenuItem.Click
        ' FileMode.Create overwrites any earlier Price.kml before the query runs.
        Dim fs As FileStream = New FileStream(My.Settings.SettingPermissFolder + "Price.kml", FileMode.Create, FileAccess.Write)
        Dim sw As StreamWriter = New StreamWriter(fs, System.Text.Encoding.UTF8)
        Dim texto As String
        Dim sql As String
        Dim dtb As DataTable
        Dim r As Object
        texto = "<?xml version=""1.0"" encoding=""utf-8"" standalone=""yes""?>      <kml xmlns=""http://earth.google.com/kml/2.0""> " & vbCr &
           "  <Document>  " & vbCr &
            "  <name>Mapinfo Import</name>   " & vbCr &
        "  <Style id=""My_Style""> " & vbCr &
        "  <IconStyle> <Icon> <href>https://server17.example/LogoMarkers/symbol_dollar.png</href> </Icon></IconStyle>     " & vbCr &
       "  </Style>    " & vbCr &
        "      <Style id=""My_Style2"">      " & vbCr &
        "  <IconStyle> <Icon> <href>https://server17.example/LogoMarkers/symbol_dollar1.png</href> </Icon></IconStyle>     " & vbCr &
       "  </Style>    " & vbCr &
        "    <Style id=""polystyle"">    " & vbCr &
        "      <LineStyle>   " & vbCr &
        "        <color>ff7faaff</color> " & vbCr &
        "      </LineStyle>  " & vbCr &
        "      <PolyStyle>   " & vbCr &
        "        <fill>0</fill>    " & vbCr &
        "      </PolyStyle>  " & vbCr &
        "    </Style>  " & vbCr &
        "    <Style id=""textstyle"">    " & vbCr &
        "        <IconStyle> " & vbCr &
        "          <Icon></Icon>   " & vbCr &
        "        </IconStyle>      " & vbCr &
        "        <LabelStyle>      " & vbCr &
        "          <color>ff0000ff</color>     " & vbCr &
        "        </LabelStyle>     " & vbCr &
        "    </Style>  " & vbCr &
        "    <Style id=""pointstyle"">   " & vbCr &
        "        <LabelStyle>      " & vbCr &
        "          <color>ff00ff00</color>     " & vbCr &
        "        </LabelStyle>     " & vbCr &
        "    </Style>  " & vbCr &
        "  <Folder>    " & vbCr &
      "  <name>Layer STORES</name>     "
        sw.WriteLine(texto)

        ' P1 to P3 are the prices of products 1, 2 and 3 on one fixed date, labelled REG, PREM and
        ' DSL in the placemark names. Limit 1 keeps a single value if that date has several rows.
        sql = "Select (select PRICE.price from  PRICE " &
        " where PRICE.outl_id= OUTL.OUTL_ID " &
        " and PRICE.PRODUCT_ID=1 and PRICE.DATE1='2015-06-28' order by PRICE.date1 desc limit 1) as P1,(select PRICE.price from  PRICE " &
        " where PRICE.outl_id= OUTL.OUTL_ID " &
        " and PRICE.PRODUCT_ID=2 and PRICE.DATE1='2015-06-28' order by PRICE.date1 desc limit 1) as P2,(select PRICE.price from  PRICE " &
        " where PRICE.outl_id= OUTL.OUTL_ID " &
        " and PRICE.PRODUCT_ID=3 and PRICE.DATE1='2015-06-28' order by PRICE.date1 desc limit 1) as P3, OUTL_ID,LATY_NUM,LONX_NUM,OUTL_NAME,TYPE_OF_OPERATION, DSL_ATTD_GRD1_PRICE,DSL_SELF_GRD1_PRICE,GAS_ATTD_GRD1_PRICE,GAS_ATTD_GRD2_PRICE,GAS_SELF_GRD1_PRICE,GAS_SELF_GRD2_PRICE " &
        "from OUTL order by OUTL.OUTL_ID"

        dtb = QueryView(sql)
        For Each r In dtb.Rows
            ' NZ turns a missing price into 0. Outlets without any positive price on that date get
            ' the plain My_Style2 icon and only their ID.
            If NZ(r("p1"), 0) > 0 Or NZ(r("p2"), 0) > 0 Or NZ(r("p3"), 0) > 0 Then
                ' CDATA keeps characters in the ID and prices from being read as KML markup.
                texto = " <Placemark> " & vbCr &
                  "       <name>    " & vbCr &
                  "         <![CDATA[" & r("OUTL_ID") & vbCr &
                  " - REG " & NZ(r("p1"), 0) & " - PREM " & NZ(r("p2"), 0) & " - DSL " & NZ(r("p3"), 0) & "]]>      " & vbCr &
                  "       </name>   " & vbCr &
                  "       <LookAt>  " & vbCr &
                  "         <longitude>" & vbCr & r("lonx_num") & vbCr &
                  "</longitude>     " & vbCr &
                  "         <latitude>" & vbCr & r("laty_num") & vbCr &
                  "</latitude>      " & vbCr &
                  "         <range>1000</range> " & vbCr &
                  "         <tilt>0</tilt>      " & vbCr &
                  "         <heading>0</heading>      " & vbCr &
                  "       </LookAt> " & vbCr &
                  "     <styleUrl> #My_Style</styleUrl>     " & vbCr &
                  "       <Point>   " & vbCr &
                  "         <coordinates>" & r("lonx_num") & "," & r("laty_num") & ",0</coordinates> " & vbCr &
                  "       </Point>  " & vbCr &
                  "     </Placemark>      "
                sw.WriteLine(texto)
            Else
                texto = " <Placemark> " & vbCr &
                  "       <name>    " & vbCr &
                  "         <![CDATA[" & r("OUTL_ID") & "]]>    " & vbCr &
                  "       </name>   " & vbCr &
                  "       <LookAt>  " & vbCr &
                  "         <longitude>" & vbCr & r("lonx_num") & vbCr &
                  "</longitude>     " & vbCr &
                  "         <latitude>" & vbCr & r("laty_num") & vbCr &
                  "</latitude>      " & vbCr &
                  "         <range>1000</range> " & vbCr &
                  "         <tilt>0</tilt>      " & vbCr &
                  "         <heading>0</heading>      " & vbCr &
                  "       </LookAt> " & vbCr &
                  "     <styleUrl> #My_Style2</styleUrl>    " & vbCr &
                  "       <Point>   " & vbCr &
                  "         <coordinates>" & r("lonx_num") & "," & r("laty_num") & ",0</coordinates> " & vbCr &
                  "       </Point>  " & vbCr &
                  "     </Placemark>      "
                sw.WriteLine(texto)
            End If

        Next
        texto = "   </Folder>   " & vbCr &
          "  </Document> " & vbCr &
          "  </kml>      "
        sw.WriteLine(texto)
        ' Closing the writer also closes fs and flushes the file. Without it the end of the
        ' document can be lost.
        sw.Close()
        MsgBox("finished")
    End Sub
End Class
