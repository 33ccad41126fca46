' Draws outlet markers on a GMap map, coloured by the latest price of a chosen product up to a
' chosen date, and opens a legend form that explains the price bands. On load, the date and
' product combo boxes are filled. setParentForm supplies the map and the form that owns the
' legend. Button1 runs Combo_Labels, which splits the distinct latest prices into five bands and
' gives each outlet an icon for its band and a square coloured by its operation type and volume.
' Button2 redraws only the coloured squares, with no price icons and no legend.
Imports System.Data
Imports MySql.Data.MySqlClient
Public Class frmLabelPricing

    Dim m_parent As Form
    Dim m_parent_map As GMap.NET.WindowsForms.GMapControl
    Dim frmThematic1 As New frmThematic1
    ''' <summary>
    ''' Combo_Labels chooses its query shape by whether this text, lower-cased, contains " where ".
    ''' </summary>
    Dim fromWhereLabel As String = ""

    Sub frmLabelPricing_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each distinct calendar day found in PRICE is listed once, newest first, and the same
        ' value is used as both the value and the text.
        FillComboBoxDate(cboDate, BD.QueryView("select distinct  date(Date1),date(Date1)  from PRICE order by Date1 desc"), False, "")
        ' Only products with Active=1 are offered.
        Call FillComboBox(cboProducto, BD.QueryView("Select PROD, ABREVIATION from PRICE_PRODS Where Active=1"), False, "")


    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Combo_Labels()

    End Sub

    ''' <summary>
    ''' The main form passed in here becomes the owner of the legend window that Combo_Labels shows.
    ''' </summary>
    Public Sub setParentForm(m_parent1 As GMap.NET.WindowsForms.GMapControl, mainForm As Form)
        m_parent_map = m_parent1
        m_parent = mainForm
    End Sub

    ''' <summary>
    ''' Builds five price bands from the distinct latest prices, draws one icon and one square per
    ''' located outlet, then replaces the legend window. Any exception is shown in a message box and
    ''' ends the run.
    ''' </summary>
    Sub Combo_Labels()
        Try
            Dim query As String
            Dim Campo_Temp As String = "PRICE"
            Dim sql As String = "PRICE"
            sql = fromWhereLabel.ToLower
            Dim Pos_Order = sql.ToString.LastIndexOf("order by")
            Dim Date_Now = CDate(cboDate.SelectedValue)
            ' A day is added so that the DATE1 < next-day tests keep prices stamped at any time on
            ' the selected day.
            Date_Now = Date_Now.AddDays(1)
            Dim sql_2 = "from OUTL"
            Pos_Order = sql.ToString.LastIndexOf(" where ")
            Dim hY_Casos As DataTable
            ' When fromWhereLabel has no " where ", the second branch of each query runs.
            If Pos_Order <> -1 Then
                hY_Casos = BD.QueryView("Select MAX(select PRICE.price from  PRICE  where PRICE.outl_id= OUTL.OUTL_ID  and PRICE.PRODUCT_ID=" & cboProducto.SelectedValue & " and PRICE.DATE1<'" & AssembleDate(Date_Now) & "' order by PRICE.date1 desc limit 1 ), MIN(select PRICE.price from  PRICE  where PRICE.outl_id= OUTL.OUTL_ID  and PRICE.PRODUCT_ID=" & cboProducto.SelectedValue & " and PRICE.DATE1<'" & AssembleDate(CDate(cboDate.SelectedValue)) & "' order by PRICE.date1 desc limit 1 )" & sql_2 & " and " & Campo_Temp & " is not null ")

            Else
                ' For each outlet, the inner subquery takes its most recent price up to the
                ' cutoff. The outer query then takes the maximum and minimum over outlets that
                ' have a price.
                hY_Casos = BD.QueryView("Select Max(P), min(P) from (Select (select PRICE.price from  PRICE  where PRICE.outl_id= OUTL.OUTL_ID  and PRICE.PRODUCT_ID=" & cboProducto.SelectedValue & " and PRICE.DATE1<='" & AssembleDate(Date_Now) & "' order by PRICE.date1 desc limit 1) as P " & sql_2 & ") as o where o.P is not null ")
            End If

            Dim Paso1 = CSng(NZ(hY_Casos.Rows(0).Item(0), 0))
            Dim Paso2 = CSng(NZ(hY_Casos.Rows(0).Item(1), 0))
            Paso1 = Paso1 - Paso2

            Dim Rangos As DataTable
            query = ""
            If Pos_Order <> -1 Then
                query = "Select distinct " & Campo_Temp & sql_2 & " and " & Campo_Temp & " is not null order by  " & Campo_Temp & " desc;"
            Else
                ' Returns the distinct latest prices in descending order, so row 0 holds the
                ' highest price.
                query = "Select distinct(P)  from (Select (select PRICE.price from  PRICE  where PRICE.outl_id= OUTL.OUTL_ID  and PRICE.PRODUCT_ID=" & cboProducto.SelectedValue & " and PRICE.DATE1<'" & AssembleDate(Date_Now) & "' order by PRICE.date1 desc limit 1) as P " & sql_2 & ") as o where o.P is not null order by o.P Desc"

            End If

            Rangos = BD.QueryView(query)


            ' If no outlet has a price, a message is shown and the map is left untouched.
            If Rangos.Rows.Count = 0 Then
                MsgBox("no hay rangos")
                Exit Sub
            End If

            ' Row steps are taken at fifths of the distinct count. For 12 prices, d1 = 2.4, and
            ' CInt rounding picks rows 1, 4, 6 and 9 as val1 to val4.
            Dim d1 As Single = CSng((Rangos.Rows.Count) / 5)

            ' Thresholds are held as Single, the same type each outlet's price is compared as.
            Dim val1, val2, val3, val4 As Single
            ' With fewer than five distinct prices, all four thresholds become the highest price.
            ' Every priced outlet then falls into the lowest (blue) band.
            If d1 < 1 Then
                d1 = 1
                val1 = Rangos.Rows(CInt(d1 - 1))(0)
                val2 = Rangos.Rows(CInt(d1 - 1))(0)
                val3 = Rangos.Rows(CInt(d1 - 1))(0)
                val4 = Rangos.Rows(CInt(d1 - 1))(0)

            Else
                val1 = Rangos.Rows(CInt(d1 - 1))(0)
                val2 = Rangos.Rows(CInt(d1 * 2 - 1))(0)
                val3 = Rangos.Rows(CInt(d1 * 3 - 1))(0)
                val4 = Rangos.Rows(CInt(d1 * 4 - 1))(0)

            End If

            ' Fetches every outlet's latest price with its coordinates, operation type and the
            ' volume column whose name is built from Active_Product.
            query = "Select (select PRICE.price from  PRICE  where PRICE.outl_id= OUTL.OUTL_ID  and PRICE.PRODUCT_ID=" & cboProducto.SelectedValue & " and PRICE.DATE1<'" & AssembleDate(Date_Now) & "' order by PRICE.date1 desc limit 1) as P, OUTL_ID,LATY_NUM,LONX_NUM,OUTL_NAME,TYPE_OF_OPERATION,P" & Active_Product & "_VOL from OUTL order by OUTL.OUTL_ID"
            Dim dt_result_2 = BD.QueryView(query)


            ' Markers from an earlier run are removed so that icons and squares are not drawn
            ' twice.
            If Outlet_Overlay.Markers.Count > 0 Then Outlet_Overlay.Markers.Clear()
            objects.Markers.Clear()
            Dim bmp_2 As Bitmap = Nothing
            Dim color_2 = Color.Red


            For Each apReaderpf As DataRow In dt_result_2.Rows

                If (apReaderpf("LATY_NUM") <> 0 And apReaderpf("LONX_NUM") <> 0) Then


                    ' The value -1234 is tested below to mark outlets treated as having no price.
                    d1 = CSng(NZ(apReaderpf.Item("P"), -1234))

                    ' Bands are tested from the top down, and each upper bound is inclusive. With
                    ' val1 = 5 and val2 = 4, a price of 6 is red, while 5 and 4.5 are orange.
                    If d1 > val1 Then 'rojo
                        bmp_2 = TryCast(Image.FromFile(Logos_Dir + "red.png"), Bitmap)

                    ElseIf d1 > val2 And d1 <= val1 Then 'naranja
                        bmp_2 = TryCast(Image.FromFile(Logos_Dir + "orange.png"), Bitmap)

                    ElseIf d1 > val3 And d1 <= val2 Then 'amarillo
                        bmp_2 = TryCast(Image.FromFile(Logos_Dir + "yellow.png"), Bitmap)

                    ElseIf d1 > val4 And d1 <= val3 Then 'verdeclaro
                        bmp_2 = TryCast(Image.FromFile(Logos_Dir + "green.png"), Bitmap)

                    ElseIf d1 <= val4 Then 'azul
                        bmp_2 = TryCast(Image.FromFile(Logos_Dir + "blue.png"), Bitmap)
                    End If

                    ' Checked after banding: the value -1234 would otherwise pass the last test
                    ' and show as blue.
                    If d1 = -1234 Then
                        bmp_2 = TryCast(Image.FromFile(Logos_Dir + "blackIcon.png"), Bitmap)
                    End If

                    ' The square's colour reflects operation type. Types 5, 6 and 7 share red, and
                    ' any other value, including 0, is pink.
                    Select Case NZ(apReaderpf("TYPE_OF_OPERATION"), 0)
                        Case Is = 1
                            color_2 = Color.Blue
                        Case Is = 2
                            color_2 = Color.DarkBlue
                        Case Is = 3
                            color_2 = Color.Green
                        Case Is = 4
                            color_2 = Color.Brown
                        Case Is = 5, 6, 7
                            color_2 = Color.Red
                        Case Else
                            color_2 = Color.Pink

                    End Select
                    ' A volume that is not positive overrides the type colour with red.
                    If Not apReaderpf("P" & Active_Product & "_VOL") > 0 Then color_2 = Color.Red


                    Dim mkr9 As New MYBCG.NET.GMapMarkerImage(New GMap.NET.PointLatLng(apReaderpf("LATY_NUM"), apReaderpf("LONX_NUM")), bmp_2, False)
                    Outlet_Overlay.Markers.Add(mkr9)

                    ' Draws the square at the same point as the icon, labelled with the outlet id
                    ' and price.
                    Outlet_Square_Theme(New GMap.NET.PointLatLng(apReaderpf("LATY_NUM"), apReaderpf("LONX_NUM")), "", color_2, NZ(apReaderpf("OUTL_ID"), ""), NZ(apReaderpf("P"), ""), 23, 0)
                End If

            Next

            ' A visible legend from an earlier run is closed before a new one is created, so only
            ' one legend is open at a time.
            If frmThematic1 Is Nothing Then
            Else
                If frmThematic1.Visible Then frmThematic1.Close()
            End If
            frmThematic1 = New frmThematic1

            frmThematic1.Text = "Theme Variable: Price " & cboProducto.Text & " of Date " & cboDate.Text

            ' The label texts repeat the same bounds that the banding tests above use.
            frmThematic1.lbl1.Text = "> " & val1
            frmThematic1.lbl2.Text = "> " & val2 & " And <= " & val1
            frmThematic1.lbl3.Text = "> " & val3 & " And <= " & val2
            frmThematic1.lbl4.Text = "> " & val4 & " And <= " & val3
            frmThematic1.lbl5.Text = "<= " & val4

            frmThematic1.Show(m_parent)

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Redraws only the operation-type squares, with the same query and colour rules as
    ''' Combo_Labels but with no price bands, icons or legend.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try

            Dim Date_Now = CDate(cboDate.SelectedValue)
            Date_Now = Date_Now.AddDays(1)

            Dim query = ""
            ' Only this marker collection is cleared, so price icons in Outlet_Overlay from an
            ' earlier Combo_Labels run stay on the map.
            objects.Markers.Clear()
            query = "Select (select PRICE.price from  PRICE  where PRICE.outl_id= OUTL.OUTL_ID  and PRICE.PRODUCT_ID=" & cboProducto.SelectedValue & " and PRICE.DATE1<'" & AssembleDate(Date_Now) & "' order by PRICE.date1 desc limit 1) as P, OUTL_ID,LATY_NUM,LONX_NUM,OUTL_NAME,TYPE_OF_OPERATION,P" & Active_Product & "_VOL from OUTL order by OUTL.OUTL_ID"
            Dim dt_result_2 = BD.QueryView(query)


            Dim color_2 = Color.Red


            For I = 0 To dt_result_2.Rows.Count - 1

                ' Outlets with a zero latitude or longitude are skipped.
                If dt_result_2.Rows(I)("LATY_NUM") <> 0 And dt_result_2.Rows(I)("LONX_NUM") <> 0 Then


                    Select Case NZ(dt_result_2.Rows(I)("TYPE_OF_OPERATION"), 0)
                        Case Is = 1
                            color_2 = Color.Blue
                        Case Is = 2
                            color_2 = Color.DarkBlue
                        Case Is = 3
                            color_2 = Color.Green
                        Case Is = 4
                            color_2 = Color.Brown
                        Case Is = 5, 6, 7
                            color_2 = Color.Red
                        Case Else
                            color_2 = Color.Pink

                    End Select
                    ' As in Combo_Labels, a volume that is not positive forces red whatever the
                    ' operation type.
                    If Not dt_result_2.Rows(I)("P" & Active_Product & "_VOL") > 0 Then color_2 = Color.Red


                    Outlet_Square_Theme(New GMap.NET.PointLatLng(dt_result_2.Rows(I)("LATY_NUM"), dt_result_2.Rows(I)("LONX_NUM")), "", color_2, NZ(dt_result_2.Rows(I)("OUTL_ID"), ""), NZ(dt_result_2.Rows(I)("P"), ""), 23, 0)
                End If
            Next

        Catch ex As Exception
            ' Errors, such as a missing date selection that makes CDate fail, are only shown in a
            ' message box.
            MsgBox(ex.Message)

        End Try
    End Sub

End Class
