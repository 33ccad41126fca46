' Menu and checkbox handlers on the main map form that rename photo files in the permissions
' folder, copy one area's coordinates into the BOUNDARY table, switch outlet tooltips and square
' overlays against the map zoom, start and save polygon drawing, and export outlets to a KML file
' styled by price. The handlers share form state: the map DORVANEXMap, the marker overlay
' Outlet_Overlay, objectsSquare, and the drawing flags Draw_Poly_Flag and Edit_Polygon. The rename
' handler uses GetNumberFromStringUsingSB to pull the number out of each file name. The KML export
' writes a fixed header, one Placemark per outlet row and a fixed footer, in that order, into a
' single file.
Imports System.Text
Imports ZALLALIA.Utilities
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Drawing
Imports System.Data.Odbc
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports Syncfusion.Windows.Forms
Imports System.Data.OleDb
Imports System.IO
Partial Public Class frmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    ''' <summary>
    ''' Each file in the folder is renamed in turn, and a failure on one file is shown in a message
    ''' box before the loop goes on to the next file.
    ''' </summary>
    Private Sub CambiarNombreConPrefijoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambiarNombreConPrefijoToolStripMenuItem.Click
        Dim strDirectory As String
        Dim strCurrentFile As String
        strDirectory = My.Settings.SettingPermissFolder
        Dim di As New IO.DirectoryInfo(strDirectory)
        Dim diar1 As IO.FileInfo() = di.GetFiles()
        Dim dra As IO.FileInfo
        Dim strFileName As String
        Dim strFileNameSinNumeros As String

        Dim Prefix = InputBox("Enter Photos Prefix (67000)", "Prefix")
        If Prefix = String.Empty Then
            MessageBox.Show("Either you did not type a prefix or you clicked on 'CANCEL'.")
            Return
        End If

        Dim numeroPhoto As Integer
        For Each dra In diar1
            strFileName = dra.Name

            ' The match is case-sensitive, so a name ending in ".Jpg" keeps its extension and its
            ' last character becomes "g".
            If strFileName.EndsWith(".JPG", StringComparison.Ordinal) Then
                strFileName = strFileName.Replace(".JPG", "")
            ElseIf strFileName.EndsWith(".jpg", StringComparison.Ordinal) Then
                strFileName = strFileName.Replace(".jpg", "")
            End If
            ' The last character of the name is taken as the photo letter. Replace removes every
            ' occurrence of that character, not only the last one: "5151" loses both "1"
            ' characters and becomes "55".
            Dim Letra = strFileName.Substring(strFileName.Length - 1, 1)
            strFileName = strFileName.Replace(Letra, "")
            Try


                ' A name with no digits makes Long.Parse throw, and the Catch below reports it for
                ' that file.
                numeroPhoto = GetNumberFromStringUsingSB(strFileName)
                ' The string prefix is compared with the number 0, so "0" selects the branch that
                ' only normalises the name to number, upper-case letter and ".JPG". A prefix that
                ' is not numeric throws here and is reported for each file.
                If Prefix = 0 Then
                    File.Move(dra.FullName, Trim(strDirectory + "\" + numeroPhoto.ToString + Letra.ToUpper + ".JPG"))
                Else

                    ' With prefix "67" the limit is 67 * 1000 + 999 = 67999. Files whose digits
                    ' reach that value are skipped and keep their names.
                    If numeroPhoto < Convert.ToInt32(Prefix) * 1000 + 999 Then

                        numeroPhoto = CType(Prefix + numeroPhoto, Integer)

                        File.Move(dra.FullName, strDirectory + "\" + numeroPhoto.ToString + Letra + ".JPG")
                    Else
                        Continue For
                    End If

                End If
            Catch ex As Exception

                MsgBox(ex.Message)
            End Try
        Next
        MsgBox("Done...")

    End Sub
    ''' <summary>
    ''' Collects the digits in order and ignores every other character, so "IMG_12B3" gives "123"
    ''' and 123. The Long result is converted to Integer on return, so digit strings beyond the
    ''' Integer range throw.
    ''' </summary>
    Function GetNumberFromStringUsingSB(ByVal theString As String) As Integer
        Dim sb As New System.Text.StringBuilder(theString.Length)
        For Each c As Char In theString
            If [Char].IsDigit(c) Then
                sb.Append(c)
            End If
        Next
        Return Long.Parse(sb.ToString())
    End Function
    ''' <summary>
    ''' The ID is parsed as a Long before it is placed in the SQL text, so only a number reaches the
    ''' insert statement.
    ''' </summary>
    Private Sub CreateBoundaryFromAreaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateBoundaryFromAreaToolStripMenuItem.Click
        Dim AreaID = InputBox("Enter area ID", "Area ID")
        If AreaID = String.Empty Then
            MessageBox.Show("Either you did not type an ID or you clicked on 'CANCEL'.")
            Return
        End If
        Dim AreaNumber As Long
        If Not Long.TryParse(AreaID, AreaNumber) Then
            MessageBox.Show("The area ID must be a number.")
            Return
        End If
        ' BOUNDARY is emptied first, so afterwards it holds only the chosen area's points, copied
        ' in SeqNum order.
        QueryDelete("delete from BOUNDARY")
        QueryInsert("insert into BOUNDARY(seqNum,Lat,Lon) (select seqNum,Lat,Lon from AREAS_COORDINATES where Area_ID = " & AreaNumber.ToString & " order by SeqNum)")

    End Sub
    Private Sub CkbxOutl_labels_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CkbxOutl_labels.CheckedChanged

        ' With no markers there is nothing to change, and the map is still refreshed.
        If Outlet_Overlay.Markers.Count > 0 Then
            ' Checked shows every outlet tooltip permanently. Unchecked brings back tooltips on
            ' mouse hover.
            If CkbxOutl_labels.Checked = True Then ' si está checked mostrar tooltips

                Dim cont = Outlet_Overlay.Markers.Count - 1
                For i = 0 To cont
                    Outlet_Overlay.Markers(i).ToolTipMode = MarkerTooltipMode.Always
                Next
            Else
                Dim cont = Outlet_Overlay.Markers.Count - 1
                For i = 0 To cont
                    Outlet_Overlay.Markers(i).ToolTipMode = MarkerTooltipMode.OnMouseOver
                Next
            End If
        End If
        DORVANEXMap.Refresh()
    End Sub
    ''' <summary>
    ''' The checkbox is applied only when the zoom is at or above Setting_Label_Zoom. Below that
    ''' level the squares stay as they are, and Adjust_Label_Display_to_Zoom1 applies the same rule.
    ''' Any exception is ignored.
    ''' </summary>
    Private Sub Ckbx_Out_Squares(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ckbx_OUTL_SQUARES.CheckedChanged
        Dim days_diff As Integer
        Try
            If DORVANEXMap Is Nothing Then Exit Sub
            ' NZ turns a missing zoom into 0, which stays below any positive threshold.
            If NZ(DORVANEXMap.Zoom, 0) >= My.Settings.Setting_Label_Zoom Then
                objectsSquare.IsVisibile = Ckbx_OUTL_SQUARES.Checked
                DORVANEXMap.Refresh()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ToolStripCheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CkBx_Add_Scale.CheckedChanged
    End Sub
    ''' <summary>
    ''' Opens the label selection window without blocking, owned by this form and set up with the
    ''' current map.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim FM = New frmSelectLabels
        FM.INI(False, DORVANEXMap)
        FM.Show(Me)

    End Sub
    ''' <summary>
    ''' Checking turns off polygon editing, turns on drawing and shows the Save button. Unchecking
    ''' stops drawing and hides the button but leaves Edit_Polygon unchanged.
    ''' </summary>
    Private Sub ckbx_Draw_Polygon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_Draw_Polygon.CheckedChanged

        If ckbx_Draw_Polygon.Checked = True Then
            Edit_Polygon = False
            Draw_Poly_Flag = True
            But_Save_Poly.Visible = True
        Else
            Draw_Poly_Flag = False
            But_Save_Poly.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' The save form gets a SQL fragment that begins at FROM, along with the map and this form.
    ''' ShowDialog blocks until it closes.
    ''' </summary>
    Private Sub btn_Save_Poly_Click(ByVal sender As Object, ByVal e As EventArgs) Handles But_Save_Poly.Click

        Dim polygonSaveForm As New frmPolygonosSave
        With polygonSaveForm
            .ini_(" From OUTL order by OUTL.OUTL_ID", DORVANEXMap, Me)

        End With

        polygonSaveForm.ShowDialog()

    End Sub
    Private Sub KMLToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Exits quietly when the map is missing, when the zoom is null or 0, or when reading it
    ''' throws. Otherwise squares show only when the checkbox is checked and the zoom has reached
    ''' the setting. With the setting at 15, zoom 14 hides them and zoom 15 shows them.
    ''' </summary>
    Public Sub Adjust_Label_Display_to_Zoom1()
        'Label_Display
        Try
            If DORVANEXMap Is Nothing Then Exit Sub
            If NZ(DORVANEXMap.Zoom, 0) = 0 Then Exit Sub
        Catch ex As Exception
            Exit Sub
        End Try
        If Ckbx_OUTL_SQUARES.Checked = False Then
            objectsSquare.IsVisibile = False
        Else
            If My.Settings.Setting_Label_Zoom <= DORVANEXMap.Zoom Then
                objectsSquare.IsVisibile = True
            Else
                objectsSquare.IsVisibile = False
            End If
        End If

    End Sub


    Private Sub FromPRICEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FromPRICEToolStripMenuItem.Click

        Dim fich As FileStream
        Dim escr As StreamWriter
        ' The folder setting is joined directly to "Price.kml", so it must end with a path
        ' separator for the file to land inside the folder. FileMode.Create overwrites any earlier
        ' export.
        fich = New FileStream(My.Settings.SettingPermissFolder + "Price.kml", FileMode.Create, FileAccess.Write)
        escr = New StreamWriter(fich, Encoding.UTF8)
        Try

        ' The header defines My_Style and My_Style2, which the placemarks below refer to. It also
        ' opens the Document and Folder elements that the footer closes.
        Dim LINE As String = "<?xml version=""1.0"" encoding=""utf-8"" standalone=""yes""?>      <kml xmlns=""http://earth.google.com/kml/2.0""> " & Chr(13) &
          "  <Document>  " & Chr(13) &
            "  <name>Mapinfo Import</name>   " & Chr(13) &
            "  <Style id=""My_Style""> " & Chr(13) &
            "  <IconStyle> <Icon> <href>https://assets.example/LogoMarkers/symbol_dollar.png</href> </Icon></IconStyle>     " & Chr(13) &
            "  </Style>    " & Chr(13) &
            "      <Style id=""My_Style2"">      " & Chr(13) &
            "  <IconStyle> <Icon> <href>https://assets.example/LogoMarkers/symbol_dollar1.png</href> </Icon></IconStyle>     " & Chr(13) &
            "  </Style>    " & Chr(13) &
            "    <Style id=""polystyle"">    " & Chr(13) &
            "      <LineStyle>   " & Chr(13) &
            "        <color>ff7faaff</color> " & Chr(13) &
            "      </LineStyle>  " & Chr(13) &
            "      <PolyStyle>   " & Chr(13) &
            "        <fill>0</fill>    " & Chr(13) &
            "      </PolyStyle>  " & Chr(13) &
            "    </Style>  " & Chr(13) &
            "    <Style id=""textstyle"">    " & Chr(13) &
            "        <IconStyle> " & Chr(13) &
            "          <Icon></Icon>   " & Chr(13) &
            "        </IconStyle>      " & Chr(13) &
            "        <LabelStyle>      " & Chr(13) &
            "          <color>ff0000ff</color>     " & Chr(13) &
            "        </LabelStyle>     " & Chr(13) &
            "    </Style>  " & Chr(13) &
            "    <Style id=""pointstyle"">   " & Chr(13) &
            "        <LabelStyle>      " & Chr(13) &
            "          <color>ff00ff00</color>     " & Chr(13) &
            "        </LabelStyle>     " & Chr(13) &
            "    </Style>  " & Chr(13) &
            "  <Folder>    " & Chr(13) &
            "  <name>Layer STORES</name>     "
        escr.WriteLine(LINE)

        Dim sSQL As String


        ' Each of the three subqueries returns at most one price, for products 1, 2 and 3 on one
        ' fixed DATE1. When no row matches, the result is null, and NZ treats it as 0 below.
        sSQL = "Select (select PRICE.price from  PRICE  where PRICE.outl_id= OUTL.OUTL_ID  and PRICE.PRODUCT_ID=1 and PRICE.DATE1='2015-06-28' order by PRICE.date1 desc limit 1) as P1,(select PRICE.price from  PRICE  where PRICE.outl_id= OUTL.OUTL_ID  and PRICE.PRODUCT_ID=2 and PRICE.DATE1='2015-06-28' order by PRICE.date1 desc limit 1) as P2,(select PRICE.price from  PRICE  where PRICE.outl_id= OUTL.OUTL_ID  and PRICE.PRODUCT_ID=3 and PRICE.DATE1='2015-06-28' order by PRICE.date1 desc limit 1) as P3, OUTL_ID,LATY_NUM,LONX_NUM,OUTL_NAME,TYPE_OF_OPERATION, DSL_ATTD_GRD1_PRICE,DSL_SELF_GRD1_PRICE,GAS_ATTD_GRD1_PRICE,GAS_ATTD_GRD2_PRICE,GAS_SELF_GRD1_PRICE,GAS_SELF_GRD2_PRICE from OUTL order by OUTL.OUTL_ID"

        Dim RecordSet As DataTable
        RecordSet = QueryView(sSQL)
        Dim row As DataRow
        For Each row In RecordSet.Rows

            ' An outlet with any positive price gets My_Style and its prices in the name. For
            ' example, P1 null, P2 0 and P3 3.1 gives "ID - REG 0 - PREM 0 - DSL 3.1". All other
            ' outlets get My_Style2 and their ID only.
            If NZ(row("p1"), 0) > 0 Or NZ(row("p2"), 0) > 0 Or NZ(row("p3"), 0) > 0 Then
                LINE = " <Placemark> " & Chr(13) &
                "       <name>    " & Chr(13) &
                "         <![CDATA[" & row("OUTL_ID") & vbCr &
                " - REG " & NZ(row("p1"), 0) & " - PREM " & NZ(row("p2"), 0) & " - DSL " & NZ(row("p3"), 0) & "]]>      " & Chr(13) &
               "       </name>   " & Chr(13) &
               "       <LookAt>  " & Chr(13) &
               "         <longitude>" & vbCr &
                row("lonx_num") & vbCr &
               "</longitude>     " & Chr(13) &
               "         <latitude>" & vbCr &
                row("laty_num") & vbCr &
               "</latitude>      " & Chr(13) &
               "         <range>1000</range> " & Chr(13) &
               "         <tilt>0</tilt>      " & Chr(13) &
               "         <heading>0</heading>      " & Chr(13) &
               "       </LookAt> " & Chr(13) &
               "     <styleUrl> #My_Style</styleUrl>     " & Chr(13) &
               "       <Point>   " & Chr(13) &
               "         <coordinates>" & Convert.ToString(row("lonx_num"), System.Globalization.CultureInfo.InvariantCulture) & "," & Convert.ToString(row("laty_num"), System.Globalization.CultureInfo.InvariantCulture) & ",0</coordinates> " & Chr(13) &
               "       </Point>  " & Chr(13) &
               "     </Placemark>      "
                escr.WriteLine(LINE)
            Else
                LINE = " <Placemark> " & Chr(13) &
                    "       <name>    " & Chr(13) &
                    "         <![CDATA[" & row("OUTL_ID") & "]]>    " & Chr(13) &
                    "       </name>   " & Chr(13) &
                    "       <LookAt>  " & Chr(13) &
                    "         <longitude>" & vbCr &
                        row("lonx_num") & vbCr &
                        "</longitude>     " & Chr(13) &
                        "         <latitude>" & vbCr &
                        row("laty_num") & vbCr &
                        "</latitude>      " & Chr(13) &
                        "         <range>1000</range> " & Chr(13) &
                        "         <tilt>0</tilt>      " & Chr(13) &
                        "         <heading>0</heading>      " & Chr(13) &
                        "       </LookAt> " & Chr(13) &
                        "     <styleUrl> #My_Style2</styleUrl>    " & Chr(13) &
                        "       <Point>   " & Chr(13) &
                        "         <coordinates>" & Convert.ToString(row("lonx_num"), System.Globalization.CultureInfo.InvariantCulture) & "," & Convert.ToString(row("laty_num"), System.Globalization.CultureInfo.InvariantCulture) & ",0</coordinates> " & Chr(13) &
                        "       </Point>  " & Chr(13) &
                        "     </Placemark>      "

                escr.WriteLine(LINE)
            End If

        Next
        ' The footer closes the Folder, Document and kml elements opened in the header.
        LINE = "   </Folder>   " & Chr(13) &
         "  </Document> " & Chr(13) &
         "  </kml>      "
        escr.WriteLine(LINE)
        Finally
            ' Closing the writer in Finally also closes the file stream, even when the query or a
            ' write fails. In that case the exception skips the "finished" message.
            escr.Close()
        End Try
        MsgBox("finished")
    End Sub
End Class
