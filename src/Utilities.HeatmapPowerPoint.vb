' Three outlet reports are built from rows returned by BD.queryDataTable: a CSV of nearby outlets,
' a JavaScript heatmap point array, and a PowerPoint deck with one map slide per outlet. The CSV
' and the deck both use the trade-area distance in My.Settings, converted from kilometres to miles
' when TA_UNIT is "KM". The deck procedure fills the shared Circle_Overlay with one circle at a
' time, so each slide's captured map image shows only that outlet's trade area. Each procedure
' ends with a message box, so all of them expect to run on the UI thread.
Imports System.IO
Imports System.Text
Imports System.Data.OleDb
Imports System.Math
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms.ToolTips
Imports GMap.NET.MapProviders
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Imports Syncfusion.XlsIO
Imports GoogleDirections
Imports System.Drawing
Imports Newtonsoft.Json
Imports System.IO.Compression
Imports Microsoft.Win32

Partial Public Module Utilities
#Region "Natural Earth"
    Public Sub Create_XLS_Colombia()
        ' The file name has the folder setting, a fixed prefix and AssembleDate(Now), so each run
        ' writes its own timestamped file instead of overwriting the last one.
        Dim ofile As New System.IO.FileStream(My.Settings.SettingPermissFolder & "Colombia_HP" & AssembleDate(Now) & " .CSV", FileMode.Create, FileAccess.Write)
        Dim osw As System.IO.StreamWriter
        osw = New StreamWriter(ofile, Encoding.UTF8)
        ' The Finally closes the writer even if a query throws. The exception still propagates, so
        ' the "Finished" message appears only on success.
        Try

        Dim dt_hp As DataTable
        dt_hp = BD.queryDataTable("Select * from OUTL Where outl_id in (2027," &
"227," &
"695," &
"40538," &
"40131," &
"40534," &
"60114," &
"60102," &
"197," &
"168," &
"81205," &
"81314," &
"60411," &
"63109," &
"61103," &
"61110," &
"63105," &
"61108," &
"66324," &
"63314," &
"	63301," &
"64001," &
"20055," &
"81726," &
"64020," &
" 20070," &
"	20123," &
"	415," &
"	67009," &
"	20088," &
"	50110," &
"	80033," &
"	80358," &
"	70215," &
"	10670," &
"	10656," &
"	70201," &
"	10659," &
"	10627," &
"	81064," &
"	81151," &
"	 " &
"	81065," &
"	40508," &
"	60101," &
"	10129," &
"	242," &
"	40501," &
"	30039," &
"	20112," &
"	 " &
"	60409," &
"	50107," &
"	 300," &
"	61309," &
"	81665 " &
",80044, 81263, 81758, 81722, 81759, 559 ) Order by  OUTL.OUTL_ID Desc")

        ' Thirteen header columns match the thirteen values written per row below. Values are
        ' joined with commas and are not quoted.
        osw.WriteLine("Cod_Unico, Nombre EDS,ROW, E/S ID, Brand, Nombre,  Vol GAS, Vol DSL, ADDRESS_SECONDARY, ADDRESS_PRIMARY, Barrio, Marca GNV , Vol GNV")
        Dim var_dt_hp As String
        Dim dt_to As DataTable
        Dim var_kms_miles As Double
        Dim var_brand As String

        ' CR.ATCF is compared in miles. For example, TA_Distance 5 with unit KM gives 5 / 1.609344
        ' ≈ 3.107; any other unit is taken as miles already.
        If (My.Settings.TA_UNIT = "KM") Then
            var_kms_miles = My.Settings.TA_Distance / 1.609344
        Else
            var_kms_miles = My.Settings.TA_Distance
        End If

        For i = 0 To dt_hp.Rows.Count - 1
            ' The invariant culture keeps a decimal point in the SQL text. A comma-decimal locale
            ' would otherwise produce "3,107", which changes the query's meaning.
            var_dt_hp = "Select  OUTL_ID, OUTL_NAME, P1_BR_NAME , Address, ADDRESS_SECONDARY , ADDRESS_PRIMARY,  P1_VOL, P2_VOL,  P4_BR_NAME, P4_VOL, CLIENT_ID,Suburb " _
                             & " From CR inner join OUTL on OUTL.outl_id= CR.TO_OUTL_ID  Where CR.FR_OUTL_ID=  " & dt_hp.Rows(i)!OUTL_ID & " and CR.ATCF <= (" & var_kms_miles.ToString(System.Globalization.CultureInfo.InvariantCulture) & " );"
            dt_to = BD.queryDataTable(var_dt_hp)
            For n = 0 To dt_to.Rows.Count - 1
                ' ROW is n + 1, a 1-based counter that restarts for each source outlet. Every
                ' nearby outlet row repeats the source outlet's CLIENT_ID and name.
                osw.WriteLine(dt_hp.Rows(i)!CLIENT_ID & "," & dt_hp.Rows(i)!OUTL_NAME & ", " & n + 1 & "," & dt_to.Rows(n)!OUTL_ID & ", " & dt_to.Rows(n)!P1_BR_NAME & ", " & dt_to.Rows(n)!OUTL_NAME & ", " & dt_to.Rows(n)!P1_VOL & ", " & dt_to.Rows(n)!P2_VOL & ", " & dt_to.Rows(n)!ADDRESS_SECONDARY & ", " & dt_to.Rows(n)!ADDRESS_PRIMARY & ", " & dt_to.Rows(n)!SUBURB & ", " & dt_to.Rows(n)!P4_BR_NAME & ", " & dt_to.Rows(n)!P4_VOL)
            Next
        Next

        Finally
            osw.Close()
        End Try

        MsgBox("Finished.....")
    End Sub

    Public Sub Create_Heatmap(var_to_use As String)

        Dim ofile As New System.IO.FileStream(My.Settings.SettingPermissFolder & "points.js", FileMode.Create, FileAccess.Write)
        Dim osw As System.IO.StreamWriter
        osw = New StreamWriter(ofile, Encoding.UTF8)
        Try
        Dim dt_kam As DataTable = BD.queryDataTable("Select * from VVSR_TAC Where Tactic_ID=2776")

        ' The output is a JavaScript file that declares one array, addressPoints, whose entries
        ' are [lat, lon, "value"].
        osw.WriteLine("var addressPoints = [")

        Dim var_kms_miles As Double
        If (My.Settings.TA_UNIT = "KM") Then
            var_kms_miles = My.Settings.TA_Distance / 1.609344
        Else
            var_kms_miles = My.Settings.TA_Distance
        End If

        ' Only the last row omits the trailing comma, so the array literal stays well formed. With
        ' zero rows the file holds just the opening and closing brackets.
        For i = 0 To dt_kam.Rows.Count - 1
            If (i = dt_kam.Rows.Count - 1) Then
                ' var_to_use picks the column by name for the third element. Its value is written
                ' inside double quotes as a string.
                osw.WriteLine("[" & dt_kam.Rows(i)!LATY_NUM & ", " & dt_kam.Rows(i)!LONX_NUM & ", """ & dt_kam.Rows(i)(var_to_use) & """] ")
            Else
                osw.WriteLine("[" & dt_kam.Rows(i)!LATY_NUM & ", " & dt_kam.Rows(i)!LONX_NUM & ", """ & dt_kam.Rows(i)(var_to_use) & """], ")
            End If
        Next

        osw.WriteLine("]; ")
        Finally
            osw.Close()
        End Try
        MsgBox("Heatmap points were generated.....")

    End Sub

    Public Sub Generate_POWERPOINT(mymap As GMapControl)
        Try

            Dim ilayout As Integer = 0
            Dim objApp As Object
            ' PowerPoint is driven by late-bound COM, so member names and arguments are checked
            ' only at run time.
            objApp = CreateObject("PowerPoint.Application")
            Dim objPresSet As Object, objPres As Object, objSlides As Object, strFormattedText As Object

            Dim myLayouts(50) As Object
            'Add a new presentation based on the template.
            objPres = objApp.Presentations.Add(1)
            'Make Powerpoint window visible.
            objApp.Visible = True
            ' A missing or failing template is ignored, and the deck continues with the default
            ' design.
            Try
                objPres.ApplyTemplate(Directory.GetCurrentDirectory() & "\DORVANEX_Template.potx")
            Catch ex As Exception
            End Try
            objApp.WindowState = 0
            Dim var_region As String
            Dim dt_kam_polygon As DataTable = Nothing
            Dim var_q As String

            var_q = "Select * from OUTL Where outl_id in (2027," &
"227," &
"695, " &
"40538, " &
"40131, " &
"40534, " &
"60114, " &
"60102," &
"197," &
"168, " &
"60411," &
"	20055, " &
"20070," &
"	20123," &
"	415," &
"		20088," &
"	50110," &
"	80033," &
"	80358," &
"		10670," &
"	10656," &
"		10659," &
"	10627," &
"		40508," &
"	60101," &
"	10129," &
"	242," &
"	40501," &
"	30039," &
"	20112, " &
"60409," &
"	50107," &
"300," &
"	61309, " &
"81726," &
"	81665, " &
"81314," &
"81205," &
"81064," &
"	81151," &
"	81065," &
"70215," &
"70201," &
"67009," &
" 64020," &
"64001," &
"63301," &
"63109," &
"63105," &
"61103," &
"61110," &
"61108," &
"66324," &
"63314 ) Order by  OUTL.OUTL_ID Desc"
            dt_kam_polygon = BD.queryDataTable(var_q)
            Try
                For i = 0 To dt_kam_polygon.Rows.Count - 1
                    ' The circle radius uses the same km-to-miles conversion as the CSV export. A
                    ' TA_Transparency of 0 falls back to an alpha of 50 so the fill stays visible.
                    Dim ol1 As New GMapPolygon(DrawCircleSCB(New PointLatLng(dt_kam_polygon.Rows(i)!laty_num, dt_kam_polygon.Rows(i)!lonx_num), If((My.Settings.TA_UNIT) = "KM", My.Settings.TA_Distance / 1.609344, My.Settings.TA_Distance)), "polygon")
                    ol1.Fill = New SolidBrush(Color.FromArgb(If((My.Settings.TA_Transparency = 0), 50, My.Settings.TA_Transparency), My.Settings.TA_COLOR))
                    ol1.Stroke = New Pen(Color.Black, 3)
                    ' The tag combines a "T.A." prefix and the outlet id, separated by "|".
                    ol1.Tag = "T.A.|" & dt_kam_polygon.Rows(i)!OUTL_ID
                    Circle_Overlay.Polygons.Add(ol1)
                    mymap.Position = New PointLatLng(dt_kam_polygon.Rows(i)!LATY_NUM, dt_kam_polygon.Rows(i)!LONX_NUM)


                    ' Slides are added in query order at index i + 1, and layout 11 is
                    ' PowerPoint's title-only layout.
                    objSlides = objPres.Slides.Add(Index:=i + 1, Layout:=11)


                    ' The title reads "id / name - [primary address - ] suburb", uppercased. An
                    ' empty outlet name is replaced by the suburb, giving for example "60101 /
                    ' CENTRO - CENTRO".
                    If dt_kam_polygon.Rows(i)!ADDRESS_PRIMARY.ToString.Length = 0 Then
                        var_region = dt_kam_polygon.Rows(i)!OUTL_ID & " / " & IIf(Class1.NZ(dt_kam_polygon.Rows(i)!outl_name, "") = "", dt_kam_polygon.Rows(i)!SUBURB, dt_kam_polygon.Rows(i)!outl_name) & " - " & dt_kam_polygon.Rows(i)!SUBURB
                    Else
                        var_region = dt_kam_polygon.Rows(i)!OUTL_ID & " / " & IIf(Class1.NZ(dt_kam_polygon.Rows(i)!outl_name, "") = "", dt_kam_polygon.Rows(i)!SUBURB, dt_kam_polygon.Rows(i)!outl_name) & " - " & dt_kam_polygon.Rows(i)!ADDRESS_PRIMARY & " - " & dt_kam_polygon.Rows(i)!SUBURB
                    End If

                    objSlides.Shapes.Title.TextFrame.TextRange.Text = var_region.ToUpper
                    With objSlides.Shapes(1).TextFrame.TextRange.Font
                        .Name = "ARIAL"
                        .Size = 24
                        .Color.RGB = RGB(0, 0, 0)
                        .Bold = True
                        .Shadow = False
                    End With

                    ' The three-unit Delay runs between re-centering the map and copying its
                    ' image, so the capture follows the move.
                    Delay(3)
                    Try
                        Clipboard.Clear()
                        ' If setting the clipboard fails, only a message is shown. The paste below
                        ' still runs with whatever the clipboard holds.
                        Clipboard.SetImage(mymap.ToImage)
                    Catch ex As Exception
                        MessageBox.Show("Image failed: " & ex.Message, "-DORVANEX-", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    ' The image is pasted unlinked. On a title-only slide it becomes the second
                    ' shape, which is why Shapes(2) is adjusted next.
                    strFormattedText = objSlides.Shapes().PasteSpecial(DataType:=1, Link:=Microsoft.Office.Core.MsoTriState.msoFalse)
                    With objSlides.Shapes(2)
                        .LockAspectRatio = Microsoft.Office.Core.MsoTriState.msoCTrue
                        .Height = 300
                        ' Height is fixed at 300 points with the aspect ratio locked, then the
                        ' picture is centred. For example, slide width 960 and picture width 400
                        ' give Left 280. The +17 moves it below centre, away from the title.
                        .Left = (objPres.PageSetup.SlideWidth \ 2) - (.Width \ 2)
                        .Top = (objPres.PageSetup.SlideHeight \ 2) - (.Height \ 2) + 17

                    End With

                    ' Clearing the overlay after each capture keeps earlier circles off later
                    ' slides.
                    Circle_Overlay.Polygons.Clear()

                Next
            Catch ex As Exception
                ' Any error stops the loop and returns, and slides already made stay open. Errors
                ' outside this block reach the outer handler instead.
                MsgBox(ex.Message)
                Return
            End Try

            ' This only drops the reference. PowerPoint stays open and visible with the finished
            ' deck.
            objApp = Nothing

            MsgBox("Finished ok...")

        Catch ex As Exception
            MsgBox("something went wrong..." & ex.Message)
        End Try


    End Sub

#End Region
End Module
