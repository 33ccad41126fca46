' Draws a brand price scatter chart on the ZedGraph control zg1, and builds a map polygon for a
' chosen zone. On load, the form fills the product, zone and date combos and translates its
' captions. The Button1 handler then either charts the whole market through setSelected with an
' empty filter, or builds a convex-hull polygon for the chosen zone. setSelected calls
' Matriz_desempeño, which groups prices by brand for the chosen product and date and plots each
' brand as one logo-filled point with a text label, then resizes the graph. The fields myPane and
' logoBitmaps carry the current pane and its loaded logos between redraws, and the context menu
' and tooltip handlers work on that same pane.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports ZedGraph
Public Class frmPricesChart

    Dim startPt As PointF
    Dim startX As Double
    Dim startY As Double

    Dim isDragPoint As Boolean = False

    Dim dragCurve As CurveItem
    Dim dragIndex As Integer
    Dim startPair As PointPair
    Dim BrandSelected As String
    Dim ProductSelected As Integer
    Dim AsesorSelected As Integer
    Dim themysqlCommand As New MySqlCommand()
    Dim dsAvgs As New DataSet
    Dim Nombre_prod() As String
    ''' <summary>
    ''' Filled in Form2_Load according to Utilities.Model; it stays Nothing for any model value not
    ''' listed there.
    ''' </summary>
    Dim Nombre_Unidad() As Object
    Dim themysqlDataAdapter As New MySqlDataAdapter(themysqlCommand)
    Dim theDataSet As New DataSet
    Dim Sql_Strg As String
    ''' <summary>
    ''' Set by Matriz_desempeño; MyZEDGLabels and the Remove Label handler both work on it, so until
    ''' a chart has been drawn it is Nothing.
    ''' </summary>
    Dim myPane As GraphPane
    ''' <summary>
    ''' Holds every logo image loaded for the current chart; each one stays referenced by a symbol
    ''' Fill until the next redraw disposes it.
    ''' </summary>
    Dim logoBitmaps As New List(Of Image)
    Dim Text0 As New TextObj
    Dim Text2 As New TextObj
    Dim Text3 As New TextObj
    Dim Text4 As New TextObj
    Dim avg_vol As Double = 0
    Dim max_vol As Double = 0
    Dim max_lvol As Double = 0
    Dim min_vol As Double = 0
    Dim min_lvol As Double = 0

    Public Sub New()
        InitializeComponent()
        ' Hooking the tooltip event right after InitializeComponent means zg1 already exists; the
        ' text only appears once Matriz_desempeño turns IsShowPointValues on.
        AddHandler zg1.PointValueEvent, AddressOf MyPointValueEvent
    End Sub
    ' Attached by AddHandler zg1.PointValueEvent in New: the tooltip shows the curve's label and the point's value.
    Private Function MyPointValueEvent(ByVal control As ZedGraphControl, ByVal pane As GraphPane, ByVal curve As CurveItem, ByVal iPt As Integer) As String
        ' Every curve in this form holds exactly one point, so iPt is 0 here; format N2 gives two
        ' decimals, e.g. Y = 120 on curve A shows as "A: 120.00".
        Dim pt As PointPair = curve(iPt)
        Return curve.Label.Text & ": " & pt.Y.ToString("N2")
    End Function

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As DataTable
        ' The union adds one extra row, 'GASOLINE & DIESEL', to the active product descriptions,
        ' and union also drops duplicate descriptions.
        dt = BD.QueryView("Select DESCRIPTION From PRICE_PRODS  Where Active=1 union select 'GASOLINE & DIESEL'")
        ' ReDim takes the row count as the upper bound, which gives Count + 1 slots: with 4 rows
        ' the indexes run 0 to 4 and the last one stays Nothing.
        ReDim Nombre_prod(dt.Rows.Count)
        For i As Integer = 0 To dt.Rows.Count - 1
            Nombre_prod(i) = dt.Rows(i)(0)
        Next

        ' Zone 0, labelled 'All Market', is unioned in and sorts first by ZONE_ID; Button1_Click
        ' treats the value 0 as the whole market.
        Utilities.FillComboBox(cboLocation, BD.QueryView("select distinct ZONE_ID, cast(concat('Zone ', ZONE_ID) as char) as des from PRICE_ZONES union select 0 , 'All Market' order by ZONE_ID"), False, "")

        Utilities.FillComboBox(cboDate, BD.QueryView("select distinct Date1,Date1 from PRICE"), False, "")

        ' The product combo must be filled before any chart is drawn, because Matriz_desempeño
        ' reads cboProducto.SelectedValue for both the title and the SQL filter.
        Bind_Product_Combo()
        Bind_Operacion_Combo()

        ' The unit suffix array depends on Utilities.Model; two models share the same suffixes.
        If Utilities.Model = "JPCST" Then
            Nombre_Unidad = {"N/A", "¥)", "¥)", "¥)", "¥)", "¥)"}
        ElseIf Utilities.Model = "HOCST" Then
            Nombre_Unidad = {"N/A", "$)", "$)", "$)", "$)", "$)"}
        ElseIf Utilities.Model = "LAGAS" Then
            Nombre_Unidad = {"N/A", "$)", "$)", "$)", "$)", "$)"}
        End If

        ' Captions are translated only one level deep: controls directly on the form and controls
        ' directly inside a GroupBox. TypeName compares the runtime class name, so subclasses of
        ' Label, Button or CheckBox are not matched.
        For Each ctrl1 As Object In Me.Controls
            If TypeName(ctrl1) = "GroupBox" Then
                For Each ctrl2 As Object In ctrl1.Controls
                    If TypeName(ctrl2) = "Label" Or TypeName(ctrl2) = "Button" Or TypeName(ctrl2) = "CheckBox" Then
                        ' Each control has its own Try, so one failed translation shows a message
                        ' box and the loop goes on with the next control.
                        Try
                            ctrl2.Text = Utilities.Translated_Str(ctrl2.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                Next
            Else
                If TypeName(ctrl1) = "Label" Or TypeName(ctrl1) = "Button" Or TypeName(ctrl1) = "CheckBox" Then
                    Try
                        ctrl1.Text = Utilities.Translated_Str(ctrl1.Text)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End If
        Next
        Me.Text = Utilities.Translated_Str(Me.Text)

    End Sub

    Sub Bind_Operacion_Combo()
    End Sub

    Sub Bind_Product_Combo()

        'Llenado del combo de Product
        Utilities.FillComboBox(cboProducto, BD.QueryView("Select PROD, ABREVIATION from PRICE_PRODS Where Active=1"), False, "")
        cboProducto.SelectedValue = CStr(1) ' Mono: FillComboBox stores the ids as text

    End Sub

    Private Sub Producto_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboProducto.SelectedValueChanged

    End Sub

    ''' <summary>
    ''' Redraws the pane of base from scratch and then queries one row per brand for the selected
    ''' product and date. Each row holds the brand, its rounded average price, site count, minimum
    ''' and maximum price. selected is an SQL condition on OUTL; when it is empty all outlets are
    ''' used. Each row becomes its own curve with one point.
    ''' </summary>
    Sub Matriz_desempeño(base As ZedGraphControl, selected As String)

        'Cambios al eje de las x 
        myPane = base.GraphPane

        ' Logos from the previous draw are released and the list emptied before new ones are
        ' loaded for this draw.
        For Each bmp As Image In logoBitmaps
            bmp.Dispose()
        Next
        logoBitmaps.Clear()
        myPane.CurveList.Clear()
        myPane.GraphObjList.Clear()

        ' With no product selected, the method stops after clearing and skips AxisChange and
        ' Refresh, so the pane stays empty until the next repaint.
        If cboProducto.SelectedIndex = -1 Then
            Exit Sub
        End If

        ' The title takes the description of the selected product by its PROD value.
        myPane.Title.Text = "Price" & " - " & BDParams.QueryParams("Select DESCRIPTION From PRICE_PRODS Where PROD=@p0", cboProducto.SelectedValue).Rows(0)(0).ToString & " - " & Utilities.Market_Name
        myPane.XAxis.Title.Text = "# Sites "
        myPane.YAxis.Title.Text = "Actual Prices (Pesos) "

        'Estructura de los datos tipo PointPairList 

        Dim myDate As Date = cboDate.SelectedValue

        ' The date is written as year-month-day with no zero padding, so a single-digit month or
        ' day becomes a one-digit field in the literal compared with DATE1.
        If selected.Length = 0 Then

            Sql_Strg = "Select P1_BR_NAME AS BRAND, ROUND(AVg(`PRICE`)) AS PRICE, Count(`PRICE`) AS N_SITES, MIN(PRICE), MAX(PRICE) From OUTL Inner Join PRICE on OUTL.OUTL_ID=PRICE.`OUTL_ID` " &
              " Where PRICE.DATE1='" & myDate.Year & "-" & myDate.Month & "-" & myDate.Day & "' " &
              " And `PRODUCT_ID`=" & cboProducto.SelectedValue & " Group By P1_BR_NAME;"
        Else

            ' selected is spliced in as the WHERE body of a derived table over OUTL, so it must be
            ' a complete condition on OUTL's columns; apart from that the query matches the
            ' unfiltered one.
            Sql_Strg = "Select P1_BR_NAME AS BRAND, ROUND(AVg(`PRICE`)) AS PRICE, Count(`PRICE`) AS N_SITES, MIN(PRICE), MAX(PRICE) From (select OUTL.* from OUTL where " & selected & ") as tb1 inner join PRICE on tb1.OUTL_ID=PRICE.`OUTL_ID`   " &
             " Where PRICE.DATE1='" & myDate.Year & "-" & myDate.Month & "-" & myDate.Day & "' " &
             " And `PRODUCT_ID`=" & cboProducto.SelectedValue & " Group By P1_BR_NAME;"
        End If


        'Modifique esta sección ya que el XAxis.Type Ordinal genera un error cuando únicamente se tiene un punto y no importando si es Ordinal o ampliado siempre quita el primer punto (4 puntos = 3 en la gráfica)
        Dim list As New DataTable
        Dim sb As String = BrandSelected
        ' Columns are read by position: 0 brand, 1 rounded average price, 2 site count, 3 minimum,
        ' 4 maximum; only the first three are used below.
        list = BD.queryDataTable(Sql_Strg)
        Dim mapmarker As Bitmap
        Dim list1 As New PointPairList
        Dim list2 As New PointPairList
        Dim list3 As New PointPairList
        Dim list4 As New PointPairList
        Dim list5 As New PointPairList
        Dim list6 As New PointPairList

        ' There is one branch per row count from 1 to 5, and each draws rows 0 through count - 1
        ' into list1 to list5, one curve per brand. With 0 rows or more than 5 no branch matches
        ' and no curves are added, though the fills and redraw below still run.
        Select Case list.Rows.Count
            Case 1

                Dim point11 As PointPairList = list1
                Dim a As Integer = 0
                point11.Clear()
                ' X is the site count and Y the average price, so a row ('A', 120, 8, ...) becomes
                ' the point (8, 120).
                point11.Add(list.Rows(a)(2), list.Rows(a)(1))
                ' The curve label is the brand name, which the tooltip built in MyPointValueEvent
                ' shows before the value.
                Dim myCurve1 = myPane.AddCurve(list.Rows(a)(0), list1, Color.Black, SymbolType.Square)
                ' The logo path is Logos_Dir plus the brand plus '.PNG', e.g. brand A gives
                ' Logos_Dir & "A.PNG"; DoesImageexist swaps in a default when that file is
                ' missing.
                Dim mypath As String = Utilities.Logos_Dir & list.Rows(a)(0).ToString & ".PNG"
                ' If DoesImageexist returns an empty string, Image.FromFile throws and the rest of
                ' the chart is not drawn; setSelected shows the message.
                mapmarker = Image.FromFile(DoesImageexist(mypath), True)
                logoBitmaps.Add(mapmarker)

                myCurve1.Symbol.Size = 14
                myCurve1.Symbol.Border.IsVisible = False
                ' The symbol is filled with the logo while its border and the connecting line are
                ' hidden, so each brand appears as its logo at size 14.
                myCurve1.Symbol.Fill = New Fill(mapmarker, System.Drawing.Drawing2D.WrapMode.Clamp)
                myCurve1.Line.IsVisible = False
                Dim mylabel As String = list.Rows(a)(0)
                ' Puts the brand name as a text label just above this curve's single point.
                MyZEDGLabels(myCurve1.Points.Item(0), mylabel)
                list.Rows(a)(0) = mylabel

            Case 2

                ' Two rows repeat the one-row steps, first for row 0 with list1 and then for row 1
                ' with list2.
                Dim point11 As PointPairList = list1
                Dim a As Integer = 0
                point11.Clear()
                point11.Add(list.Rows(a)(2), list.Rows(a)(1))
                Dim myCurve1 = myPane.AddCurve(list.Rows(a)(0), list1, Color.Black, SymbolType.Square)
                Dim mypath As String = Utilities.Logos_Dir & list.Rows(a)(0).ToString & ".PNG"
                mapmarker = Image.FromFile(DoesImageexist(mypath), True)
                logoBitmaps.Add(mapmarker)

                myCurve1.Symbol.Size = 14
                myCurve1.Symbol.Border.IsVisible = False
                myCurve1.Symbol.Fill = New Fill(mapmarker, System.Drawing.Drawing2D.WrapMode.Clamp)
                myCurve1.Line.IsVisible = False
                Dim mylabel As String = list.Rows(a)(0)
                MyZEDGLabels(myCurve1.Points.Item(0), mylabel)
                list.Rows(a)(0) = mylabel


                Dim point21 As PointPairList = list2
                Dim b As Integer = 1
                point21.Clear()
                point21.Add(list.Rows(b)(2), list.Rows(b)(1))
                Dim myCurve2 = myPane.AddCurve(list.Rows(b)(0), list2, Color.Black, SymbolType.Square)
                Dim mypath2 As String = Utilities.Logos_Dir & list.Rows(b)(0).ToString & ".PNG"
                mapmarker = Image.FromFile(DoesImageexist(mypath2), True)
                logoBitmaps.Add(mapmarker)

                myCurve2.Symbol.Size = 14
                myCurve2.Symbol.Border.IsVisible = False
                myCurve2.Symbol.Fill = New Fill(mapmarker, System.Drawing.Drawing2D.WrapMode.Clamp)
                myCurve2.Line.IsVisible = False
                Dim mylabel2 As String = list.Rows(b)(0)
                MyZEDGLabels(myCurve2.Points.Item(0), mylabel2)
                list.Rows(b)(0) = mylabel2

            Case 3

                ' Three rows repeat the same steps for rows 0 to 2, each with its own point list
                ' and curve.
                Dim point11 As PointPairList = list1
                Dim a As Integer = 0
                point11.Clear()
                point11.Add(list.Rows(a)(2), list.Rows(a)(1))
                Dim myCurve1 = myPane.AddCurve(list.Rows(a)(0), list1, Color.Black, SymbolType.Square)
                Dim mypath As String = Utilities.Logos_Dir & list.Rows(a)(0).ToString & ".PNG"
                mapmarker = Image.FromFile(DoesImageexist(mypath), True)
                logoBitmaps.Add(mapmarker)

                myCurve1.Symbol.Size = 14
                myCurve1.Symbol.Border.IsVisible = False
                myCurve1.Symbol.Fill = New Fill(mapmarker, System.Drawing.Drawing2D.WrapMode.Clamp)
                myCurve1.Line.IsVisible = False
                Dim mylabel As String = list.Rows(a)(0)
                MyZEDGLabels(myCurve1.Points.Item(0), mylabel)
                list.Rows(a)(0) = mylabel

                Dim point21 As PointPairList = list2
                Dim b As Integer = 1
                point21.Clear()
                point21.Add(list.Rows(b)(2), list.Rows(b)(1))
                Dim myCurve2 = myPane.AddCurve(list.Rows(b)(0), list2, Color.Black, SymbolType.Square)
                Dim mypath2 As String = Utilities.Logos_Dir & list.Rows(b)(0).ToString & ".PNG"
                mapmarker = Image.FromFile(DoesImageexist(mypath2), True)
                logoBitmaps.Add(mapmarker)

                myCurve2.Symbol.Size = 14
                myCurve2.Symbol.Border.IsVisible = False
                myCurve2.Symbol.Fill = New Fill(mapmarker, System.Drawing.Drawing2D.WrapMode.Clamp)
                myCurve2.Line.IsVisible = False
                Dim mylabel2 As String = list.Rows(b)(0)
                MyZEDGLabels(myCurve2.Points.Item(0), mylabel2)
                list.Rows(b)(0) = mylabel2


                Dim point31 As PointPairList = list3
                Dim c As Integer = 2
                point31.Clear()
                point31.Add(list.Rows(c)(2), list.Rows(c)(1))
                Dim myCurve3 = myPane.AddCurve(list.Rows(c)(0), list3, Color.Black, SymbolType.Square)
                Dim mypath3 As String = Utilities.Logos_Dir & list.Rows(c)(0).ToString & ".PNG"
                mapmarker = Image.FromFile(DoesImageexist(mypath3), True)
                logoBitmaps.Add(mapmarker)

                myCurve3.Symbol.Size = 14
                myCurve3.Symbol.Border.IsVisible = False
                myCurve3.Symbol.Fill = New Fill(mapmarker, System.Drawing.Drawing2D.WrapMode.Clamp)
                myCurve3.Line.IsVisible = False
                Dim mylabel3 As String = list.Rows(c)(0)
                MyZEDGLabels(myCurve3.Points.Item(0), mylabel3)
                list.Rows(c)(0) = mylabel3


            Case 4


                ' Four rows repeat the same steps for rows 0 to 3 with list1 to list4.
                Dim point11 As PointPairList = list1
                Dim a As Integer = 0
                point11.Clear()
                point11.Add(list.Rows(a)(2), list.Rows(a)(1))
                Dim myCurve1 = myPane.AddCurve(list.Rows(a)(0), list1, Color.Black, SymbolType.Square)
                Dim mypath As String = Utilities.Logos_Dir & list.Rows(a)(0).ToString & ".PNG"
                mapmarker = Image.FromFile(DoesImageexist(mypath), True)
                logoBitmaps.Add(mapmarker)

                myCurve1.Symbol.Size = 14
                myCurve1.Symbol.Border.IsVisible = False
                myCurve1.Symbol.Fill = New Fill(mapmarker, System.Drawing.Drawing2D.WrapMode.Clamp)
                myCurve1.Line.IsVisible = False
                Dim mylabel As String = list.Rows(a)(0)
                MyZEDGLabels(myCurve1.Points.Item(0), mylabel)
                list.Rows(a)(0) = mylabel

                Dim point21 As PointPairList = list2
                Dim b As Integer = 1
                point21.Clear()
                point21.Add(list.Rows(b)(2), list.Rows(b)(1))
                Dim myCurve2 = myPane.AddCurve(list.Rows(b)(0), list2, Color.Black, SymbolType.Square)
                Dim mypath2 As String = Utilities.Logos_Dir & list.Rows(b)(0).ToString & ".PNG"
                mapmarker = Image.FromFile(DoesImageexist(mypath2), True)
                logoBitmaps.Add(mapmarker)

                myCurve2.Symbol.Size = 14
                myCurve2.Symbol.Border.IsVisible = False
                myCurve2.Symbol.Fill = New Fill(mapmarker, System.Drawing.Drawing2D.WrapMode.Clamp)
                myCurve2.Line.IsVisible = False
                Dim mylabel2 As String = list.Rows(b)(0)
                MyZEDGLabels(myCurve2.Points.Item(0), mylabel2)
                list.Rows(b)(0) = mylabel2


                Dim point31 As PointPairList = list3
                Dim c As Integer = 2
                point31.Clear()
                point31.Add(list.Rows(c)(2), list.Rows(c)(1))
                Dim myCurve3 = myPane.AddCurve(list.Rows(c)(0), list3, Color.Black, SymbolType.Square)
                Dim mypath3 As String = Utilities.Logos_Dir & list.Rows(c)(0).ToString & ".PNG"
                mapmarker = Image.FromFile(DoesImageexist(mypath3), True)
                logoBitmaps.Add(mapmarker)

                myCurve3.Symbol.Size = 14
                myCurve3.Symbol.Border.IsVisible = False
                myCurve3.Symbol.Fill = New Fill(mapmarker, System.Drawing.Drawing2D.WrapMode.Clamp)
                myCurve3.Line.IsVisible = False
                Dim mylabel3 As String = list.Rows(c)(0)
                MyZEDGLabels(myCurve3.Points.Item(0), mylabel3)
                list.Rows(c)(0) = mylabel3


                Dim point41 As PointPairList = list4
                Dim d As Integer = 3
                point41.Clear()
                point41.Add(list.Rows(d)(2), list.Rows(d)(1))
                Dim myCurve4 = myPane.AddCurve(list.Rows(d)(0), list4, Color.Black, SymbolType.Square)
                Dim mypath4 As String = Utilities.Logos_Dir & list.Rows(d)(0).ToString & ".PNG"
                mapmarker = Image.FromFile(DoesImageexist(mypath4), True)
                logoBitmaps.Add(mapmarker)

                myCurve4.Symbol.Size = 14
                myCurve4.Symbol.Border.IsVisible = False
                myCurve4.Symbol.Fill = New Fill(mapmarker, System.Drawing.Drawing2D.WrapMode.Clamp)
                myCurve4.Line.IsVisible = False
                Dim mylabel4 As String = list.Rows(d)(0)
                MyZEDGLabels(myCurve4.Points.Item(0), mylabel4)
                list.Rows(d)(0) = mylabel4


            Case 5

                ' Five rows repeat the same steps for rows 0 to 4 with list1 to list5; the local e
                ' here is only the row index 4.
                Dim point11 As PointPairList = list1
                Dim a As Integer = 0
                point11.Clear()
                point11.Add(list.Rows(a)(2), list.Rows(a)(1))
                Dim myCurve1 = myPane.AddCurve(list.Rows(a)(0), list1, Color.Black, SymbolType.Square)
                Dim mypath As String = Utilities.Logos_Dir & list.Rows(a)(0).ToString & ".PNG"
                mapmarker = Image.FromFile(DoesImageexist(mypath), True)
                logoBitmaps.Add(mapmarker)

                myCurve1.Symbol.Size = 14
                myCurve1.Symbol.Border.IsVisible = False
                myCurve1.Symbol.Fill = New Fill(mapmarker, System.Drawing.Drawing2D.WrapMode.Clamp)
                myCurve1.Line.IsVisible = False
                Dim mylabel As String = list.Rows(a)(0)
                MyZEDGLabels(myCurve1.Points.Item(0), mylabel)
                list.Rows(a)(0) = mylabel

                Dim point21 As PointPairList = list2
                Dim b As Integer = 1
                point21.Clear()
                point21.Add(list.Rows(b)(2), list.Rows(b)(1))
                Dim myCurve2 = myPane.AddCurve(list.Rows(b)(0), list2, Color.Black, SymbolType.Square)
                Dim mypath2 As String = Utilities.Logos_Dir & list.Rows(b)(0).ToString & ".PNG"
                mapmarker = Image.FromFile(DoesImageexist(mypath2), True)
                logoBitmaps.Add(mapmarker)

                myCurve2.Symbol.Size = 14
                myCurve2.Symbol.Border.IsVisible = False
                myCurve2.Symbol.Fill = New Fill(mapmarker, System.Drawing.Drawing2D.WrapMode.Clamp)
                myCurve2.Line.IsVisible = False
                Dim mylabel2 As String = list.Rows(b)(0)
                MyZEDGLabels(myCurve2.Points.Item(0), mylabel2)
                list.Rows(b)(0) = mylabel2


                Dim point31 As PointPairList = list3
                Dim c As Integer = 2
                point31.Clear()
                point31.Add(list.Rows(c)(2), list.Rows(c)(1))
                Dim myCurve3 = myPane.AddCurve(list.Rows(c)(0), list3, Color.Black, SymbolType.Square)
                Dim mypath3 As String = Utilities.Logos_Dir & list.Rows(c)(0).ToString & ".PNG"
                mapmarker = Image.FromFile(DoesImageexist(mypath3), True)
                logoBitmaps.Add(mapmarker)

                myCurve3.Symbol.Size = 14
                myCurve3.Symbol.Border.IsVisible = False
                myCurve3.Symbol.Fill = New Fill(mapmarker, System.Drawing.Drawing2D.WrapMode.Clamp)
                myCurve3.Line.IsVisible = False
                Dim mylabel3 As String = list.Rows(c)(0)
                MyZEDGLabels(myCurve3.Points.Item(0), mylabel3)
                list.Rows(c)(0) = mylabel3


                Dim point41 As PointPairList = list4
                Dim d As Integer = 3
                point41.Clear()
                point41.Add(list.Rows(d)(2), list.Rows(d)(1))
                Dim myCurve4 = myPane.AddCurve(list.Rows(d)(0), list4, Color.Black, SymbolType.Square)
                Dim mypath4 As String = Utilities.Logos_Dir & list.Rows(d)(0).ToString & ".PNG"
                mapmarker = Image.FromFile(DoesImageexist(mypath4), True)
                logoBitmaps.Add(mapmarker)

                myCurve4.Symbol.Size = 14
                myCurve4.Symbol.Border.IsVisible = False
                myCurve4.Symbol.Fill = New Fill(mapmarker, System.Drawing.Drawing2D.WrapMode.Clamp)
                myCurve4.Line.IsVisible = False
                Dim mylabel4 As String = list.Rows(d)(0)
                MyZEDGLabels(myCurve4.Points.Item(0), mylabel4)
                list.Rows(d)(0) = mylabel4


                Dim point51 As PointPairList = list5
                Dim e As Integer = 4
                point51.Clear()
                point51.Add(list.Rows(e)(2), list.Rows(e)(1))
                Dim myCurve5 = myPane.AddCurve(list.Rows(e)(0), list5, Color.Black, SymbolType.Square)
                Dim mypath5 As String = Utilities.Logos_Dir & list.Rows(e)(0).ToString & ".PNG"
                mapmarker = Image.FromFile(DoesImageexist(mypath5), True)
                logoBitmaps.Add(mapmarker)

                myCurve5.Symbol.Size = 14
                myCurve5.Symbol.Border.IsVisible = False
                myCurve5.Symbol.Fill = New Fill(mapmarker, System.Drawing.Drawing2D.WrapMode.Clamp)
                myCurve5.Line.IsVisible = False
                Dim mylabel5 As String = list.Rows(e)(0)
                MyZEDGLabels(myCurve5.Points.Item(0), mylabel5)
                list.Rows(e)(0) = mylabel5

        End Select

        ' The chart and pane backgrounds are 45-degree gradients, set again on every draw.
        myPane.Chart.Fill = New Fill(System.Drawing.Color.White, System.Drawing.Color.Khaki, 45.0F)
        myPane.Chart.Border.GradientFill = New Fill(System.Drawing.Color.White, System.Drawing.Color.SteelBlue, System.Drawing.Color.White, 45.0F)
        myPane.Fill = New Fill(System.Drawing.Color.White, System.Drawing.Color.SteelBlue, System.Drawing.Color.White, 45.0F)
        ' Turning IsShowPointValues on makes hovering a point raise PointValueEvent, whose text
        ' MyPointValueEvent builds.
        base.IsShowPointValues = True
        ' AxisChange recalculates the axis ranges from the new points before the control repaints;
        ' without it the scales would keep the previous chart's range.
        base.AxisChange()
        base.Refresh()
        base.Invalidate()

    End Sub

    ''' <summary>
    ''' Places CurveName as a blue 9-point TextObj at the point's X and 2 axis units above its Y,
    ''' left aligned so the text starts at the point. For the point (8, 120) the text anchors at (8,
    ''' 122). AxisXYScale ties the text to data coordinates, so it follows zoom and pan.
    ''' </summary>
    Private Sub MyZEDGLabels(ByRef mypoint As PointPair, ByRef CurveName As String)

        Dim yOffset As Double = 2

        Dim pointText = New TextObj(CurveName, mypoint.X, mypoint.Y + yOffset, CoordType.AxisXYScale, AlignH.Left, AlignV.Center)
        With pointText
            .ZOrder = ZOrder.A_InFront
            .FontSpec.Border.IsVisible = False
            .FontSpec.Fill.IsVisible = False
            .FontSpec.Size = 9
            .FontSpec.FontColor = Color.Blue
        End With

        myPane.GraphObjList.Add(pointText)


        ' MaxGrace adds headroom above the highest point so that labels drawn 2 units higher stay
        ' inside the chart; each label sets the same value again.
        myPane.YAxis.Scale.MaxGrace = 0.6

    End Sub


    ''' <summary>
    ''' Returns the given path if that file exists. Otherwise it returns a default logo in Logos_Dir
    ''' whose file name depends on Utilities.Model. If the default is missing too, it shows a
    ''' message and returns an empty string.
    ''' </summary>
    Private Function DoesImageexist(ByRef Imagen As String) As String
        If File.Exists(Imagen) Then
            Return Imagen
        Else
            'Si no existe el logo se pondra uno por omisión
            If Utilities.Model = "JPCST" Or Utilities.Model = "HOCST" Then
                If File.Exists(Utilities.Logos_Dir & "CVS.PNG") Then
                    Return Utilities.Logos_Dir & "CVS.PNG"
                Else
                    MsgBox("Please place the default image in the logos folder")
                    Return String.Empty
                End If
            Else
                If File.Exists(Utilities.Logos_Dir & "Pumpicon.PNG") Then
                    Return Utilities.Logos_Dir & "Pumpicon.PNG"
                Else
                    MsgBox("Please place the default image in the logos folder")
                    Return String.Empty
                End If

            End If

        End If
    End Function

    ''' <summary>
    ''' Keeps the graph sized to the form whenever the form is resized.
    ''' </summary>
    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize
        SetSize()
    End Sub

    ''' <summary>
    ''' Fills the client area with zg1, leaving 10 px on each side, 35 px at the top and 15 px at
    ''' the bottom; an 800 x 600 client area gives a graph at (10, 35) sized 780 x 550.
    ''' </summary>
    Private Sub SetSize()

        Dim location As Point = New Point(10, 35)
        zg1.Location = location
        Dim size As Size = New Size(Me.ClientRectangle.Width - 20, Me.ClientRectangle.Height - 50)
        zg1.Size = size

    End Sub


    ''' <summary>
    ''' ZedGraph calls this each time it builds the context menu, so the Remove Label item is added
    ''' again to each newly built menu.
    ''' </summary>
    Private Sub MyContextMenuBuilder(control As ZedGraphControl, menu As ContextMenuStrip,
                                       mousePt As Point, objState As ZedGraphControl.ContextMenuObjectState) Handles zg1.ContextMenuBuilder
        ' Create the new menu item with our own handler

        Dim RemoveLabels As New ToolStripMenuItem
        RemoveLabels.Name = "Remove Label"
        RemoveLabels.Tag = "Remove Label"
        RemoveLabels.Text = "Remove Label"

        ' Clicking the item runs AddBetaPoint, which clears the brand labels from the pane.
        AddHandler RemoveLabels.Click, AddressOf AddBetaPoint
        menu.Items.Add(RemoveLabels)

    End Sub

    Private Sub FotoPoint(sender As Object, args As EventArgs)
    End Sub

    ''' <summary>
    ''' Removes the brand labels (TextObj items) from the pane and redraws the chart.
    ''' </summary>
    Private Sub AddBetaPoint(sender As Object, args As EventArgs)
        ' The TypeOf test matches every TextObj in the list, and in this form only MyZEDGLabels
        ' adds them; curves and their logo symbols stay.
        myPane.GraphObjList.RemoveAll(Function(o) TypeOf o Is TextObj)
        zg1.Invalidate()
    End Sub

    Private Sub zg1_ZoomEvent(control As ZedGraphControl, oldState As ZoomState, newState As ZoomState) Handles zg1.ZoomEvent

    End Sub

    ''' <summary>
    ''' Entry point for a redraw: selected goes unchanged to Matriz_desempeño as the outlet filter,
    ''' and the graph is resized afterwards. Any exception from the query, image loading or plotting
    ''' is shown in a message box instead of reaching the caller.
    ''' </summary>
    Sub setSelected(selected As String)
        Try

            Matriz_desempeño(Me.zg1, selected)

            SetSize()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' Zone value 0 is the 'All Market' row added in Form2_Load, so it charts all outlets with
        ' an empty filter.
        If cboLocation.SelectedValue = 0 Then

            setSelected("")

        Else

            Dim dt As DataTable
            Dim pointsAr As New List(Of GMap.NET.PointLatLng)
            ' The zone's vertices are read in ID order and turned into latitude/longitude points.
            dt = BD.QueryView("Select Lat, Lon from ZONES_COORDINATES where ZONE_ID=" & cboLocation.SelectedValue & " Order by ID")
            Dim param() = New Object(2) {}
            Dim iParam As Integer = 0

            For i As Integer = 0 To dt.Rows.Count - 1

                pointsAr.Add(New GMap.NET.PointLatLng(dt.Rows(i)("Lat"), dt.Rows(i)("Lon")))

            Next

            Dim newpoints = New List(Of GMap.NET.PointLatLng)
            Dim convex As New ConvexHullDORVANEX
            ' chainHull_2D is given the zone's points, their count and newpoints; newpoints then
            ' supplies the polygon's vertices.
            convex.chainHull_2D(pointsAr, pointsAr.Count, newpoints)


            ' The polygon is named after the zone's combo text and drawn in translucent red (alpha
            ' 50) with a 1 px red outline.
            Dim route2 As New GMap.NET.WindowsForms.GMapPolygon(newpoints, cboLocation.Text)
            route2.Fill = New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(50, System.Drawing.Color.Red))
            route2.Name = "My boundary"
            route2.Stroke = New System.Drawing.Pen(System.Drawing.Color.Red, 1)
            route2.Tag = "Renata"

            ' The polygon is added to Utilities.polygons, which lives outside this form; this
            ' branch does not redraw the chart.
            Utilities.polygons.Polygons.Add(route2)

        End If

    End Sub

    Private Sub Producto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboProducto.SelectedValueChanged
    End Sub


End Class
