Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Data
Imports System.Data.OleDb

Imports MySql.Data.MySqlClient

Imports System
Imports ZedGraph
Imports System.Drawing.Imaging
Imports System.Drawing.Color

''' <summary>
''' Form showing an overlay bar chart of two product volumes, one bar group per outlet and tactic
''' pair. The data comes from VVSR_TAC, filtered by the fragments passed to setWhere.
''' </summary>
Public Class frmGraphicStrategia

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' The handler returns the tooltip text; it is wired here so it applies from the first
        ' hover.
        AddHandler zg1.PointValueEvent, AddressOf MyPointValueEvent
    End Sub
    ' Attached by AddHandler zg1.PointValueEvent in New: the tooltip shows the curve's label and the point's value.
    Private Function MyPointValueEvent(ByVal control As ZedGraphControl, ByVal pane As GraphPane, ByVal curve As CurveItem, ByVal iPt As Integer) As String
        ' curve(iPt) returns the hovered point, and its Y value is shown with two decimals, for
        ' example "DSL: 1,234.50".
        Dim pt As PointPair = curve(iPt)
        Return curve.Label.Text & ": " & pt.Y.ToString("N2")
    End Function
#Region "Dragging Utility Function"
    Private startPt As PointF
    Private startX As Double
    Private startY As Double
    Private isDragPoint As Boolean = False
    ' Represet the CurveItem being dragged
    Private dragCurve As CurveItem
    ' The index of the point being dragged
    Private dragIndex As Integer
    ' The original location of the point being dragged
    Private startPair As PointPair

#End Region

    Dim BrandSelected As String
    Dim ProductSelected As Integer
    Dim AsesorSelected As Integer
    Dim Nombre_prod() As String
    Dim Nombre_Unidad() As Object
    Dim Sql_Strg As String
    Dim myPane As GraphPane
    Dim Text0 As New TextObj()
    Dim Text2 As New TextObj()
    Dim Text3 As New TextObj()
    Dim Text4 As New TextObj()
    Dim avg_vol As Double = 0
    Dim max_vol As Double = 0
    Dim max_lvol As Double = 0
    Dim min_vol As Double = 0
    Dim min_lvol As Double = 0
    ''' <summary>
    ''' The SQL fragments below are spliced into the query unchanged. setWhere must run before the
    ''' form loads, because Form2_Load builds the chart at once. varDisplay must name a VVSR_TAC
    ''' column, since it is placed inside Round(v.…).
    ''' </summary>
    Dim whereTactic As String = "Tactic_id=-1"
    Dim varDisplay As String = ""


    Private Sub Form2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Picks the unit suffixes by Model, with "N/A" at index 0. Any other model leaves
        ' Nombre_Unidad as Nothing.
        If Model = "JPCST" Then
            Nombre_Unidad = New String() {"N/A", "¥)", "¥)", "¥)", "¥)", "¥)"}
        ElseIf Model = "CLSUPER" Then
            Nombre_Unidad = New String() {"N/A", "CLP)", "CLP)", "CLP)", "CLP)", "CLP)"}
        ElseIf Model = "HOCST" Then
            Nombre_Unidad = New String() {"N/A", "$)", "$)", "$)", "$)", "$)"}
        ElseIf Model = "LAGAS" Or Model = "NAGAS" Then
            Nombre_Unidad = New String() {"N/A", "$)", "$)", "$)", "$)", "$)"}
        End If

        ' The chart is built before SetSize, and SetSize runs again on each resize through
        ' Form1_Resize.
        Bar_Graphs(zg1)
        SetSize()

    End Sub
    Public Sub setWhere(where As String, vas As String)
        whereTactic = where
        varDisplay = vas
    End Sub

    ''' <summary>
    ''' The local myPane here is the control's MasterPane and hides the form field of the same name.
    ''' The new GraphPane is stored in Me.myPane so that AddBetaPoint removes labels from the pane
    ''' that is currently shown. PaneList is cleared first, so each call replaces the previous
    ''' chart.
    ''' </summary>
    Public Sub Bar_Graphs(ByVal BASE As ZedGraphControl)

        Dim myPane As MasterPane
        Dim CATEGORY_NAME As String
        myPane = BASE.MasterPane
        myPane.PaneList.Clear()
        myPane.Title.IsVisible = True

        Dim AFOREO As GraphPane = New GraphPane
        Me.myPane = AFOREO

        AFOREO.CurveList.Clear()
        AFOREO.GraphObjList.Clear()
        Dim db_dataw As New DataTable
        Dim db_rx As DataRow

        Try

            ' Two subqueries take Ref_Prod 1 as Gas and Ref_Prod 2 as DSL. Joining them on outlet
            ' and tactic gives one row per pair that has both products. lbl becomes
            ' "TACTIC_ID-OUTL_NAME", and rows are sorted by Gas+DSL, largest first. With
            ' varDisplay "CALC_VOL", both volumes are Round(v.CALC_VOL).
            Sql_Strg = "select tab1.*, convert(concat(tab1.TACTIC_ID , '-' , tab1.OUTL_NAME), char) as lbl, DSL, GAS+DSL as liq from (select v.OUTL_ID,TACTIC_ID, v.OUTL_NAME, v.BR_Name, Round(v." & varDisplay & ") as Gas from VVSR_TAC as v where Tac_Type=2  and (v.Ref_Prod=1) and (" & whereTactic & ")) as tab1 inner join (select v.OUTL_ID,TACTIC_ID, v.OUTL_NAME, v.BR_Name, Round(v." & varDisplay & " )as DSL from VVSR_TAC as v where Tac_Type=2  and (v.Ref_Prod=2) and (" & whereTactic & ")) as tab2 on tab1.OUTL_ID=tab2.OUTL_ID and tab1.TACTIC_ID=tab2.TACTIC_ID  order by liq Desc"


            db_dataw = BD.queryDataTable(Sql_Strg)
        Catch ex As Exception
            MsgBox("Error in query ")
            Exit Sub
        End Try
        ' Only "CALC_VOL" is titled Calc Vol; any other column is titled Loc Vol. The title is set
        ' on the master pane.
        If varDisplay = "CALC_VOL" Then
            myPane.Title.Text = "Network Plan - " & Market_Name & " 2010 - Potential New Builds - Calc Vol"
        Else
            myPane.Title.Text = "Network Plan - " & Market_Name & " 2010 - Potential New Builds - Loc Vol"

        End If

        Dim cid(db_dataw.Rows.Count - 1) As Double
        Dim ccn(db_dataw.Rows.Count - 1) As Double
        Dim Vol1(db_dataw.Rows.Count - 1) As Double
        Dim Vol2(db_dataw.Rows.Count - 1) As Double
        Dim ValorX(db_dataw.Rows.Count - 1) As Double
        Dim catName(db_dataw.Rows.Count - 1) As String
        Dim ValorY(db_dataw.Rows.Count - 1) As Double
        Dim periods As New PointPairList

        ' With zero rows the arrays are empty (upper bound -1), so the pane is drawn without bars
        ' or labels.
        If db_dataw.Rows.Count <> 0 Then
            For i = 0 To db_dataw.Rows.Count - 1
                'Accede a la fila
                db_rx = db_dataw.Rows(i)
                'Accede a las columnas deseadas
                cid(i) = db_rx("OUTL_ID")
                ' Gas passes through LA_DEMAND.DORVANEXRound with 0 decimals, while DSL is taken
                ' as the query returns it, already rounded by SQL.
                Vol1(i) = LA_DEMAND.DORVANEXRound(db_rx("Gas"), 0)
                Vol2(i) = db_rx("DSL")
                catName(i) = db_rx("lbl")
            Next
        End If
        CATEGORY_NAME = db_dataw.Columns(1).ColumnName

        AFOREO.YAxis.Title.IsVisible = False
        AFOREO.YAxis.Type = AxisType.Linear

        ' SortedOverlay draws both series at the same X position, one over the other, instead of
        ' side by side, so each outlet shows a single bar.
        AFOREO.BarSettings.Type = BarType.SortedOverlay


        Dim catefiCol() As Color = {LightGreen, White, LightGreen}
        Dim catfi = New Fill(catefiCol)
        catfi.Type = FillType.GradientByColorValue
        catfi.SecondaryValueGradientColor = System.Drawing.Color.White
        catfi.RangeMin = 1
        catfi.RangeMax = 2

        Dim bar1, bar2 As BarItem

        ' Add the curves to the graph
        bar1 = AFOREO.AddBar("Gas.", ValorX, Vol1, System.Drawing.Color.LightSteelBlue)
        ' ValorX is never filled, so it stays all zeros. The text axis type set below labels the
        ' bars from catName in row order.
        bar2 = AFOREO.AddBar("DSL", ValorX, Vol2, System.Drawing.Color.LightGreen)
        AFOREO.Legend.FontSpec.Size = 10
        AFOREO.Legend.Position = LegendPos.Left
        AFOREO.Legend.IsHStack = True
        AFOREO.Legend.IsVisible = True
        AFOREO.XAxis.Scale.TextLabels = catName
        AFOREO.XAxis.Scale.FontSpec.IsBold = True
        AFOREO.XAxis.Scale.FontSpec.Size = 10
        ' One label per row can be long, so labels are rotated vertical to keep them from
        ' overlapping.
        AFOREO.XAxis.Scale.FontSpec.Angle = 90

        AFOREO.XAxis.Type = AxisType.Text
        AFOREO.XAxis.Title.IsVisible = True
        AFOREO.XAxis.Scale.IsVisible = True

        AFOREO.XAxis.IsVisible = True

        AFOREO.Y2Axis.IsVisible = True

        AFOREO.YAxis.IsVisible = True
        AFOREO.YAxis.Scale.IsVisible = True

        AFOREO.Chart.Fill = New Fill(White, Color.Khaki, 45)

        AFOREO.Chart.Border.GradientFill = New Fill(White, SteelBlue, White, 45)

        ' Fill the graph pane with a gradient color
        AFOREO.Fill = New Fill(White, SteelBlue, White, 45)

        ' Show the legend
        AFOREO.Legend.Position = LegendPos.Left
        AFOREO.Legend.IsHStack = True

        'Show vlaues on the graph
        BarItem.CreateBarLabels(AFOREO, True, PuntoDecimal(2))

        ' Add the pane to the master pane
        myPane.Add(AFOREO)
        ' Recalculate the axes
        BASE.AxisChange()
        ' Cause the control to redraw to show the changes
        BASE.Invalidate()
        ' Lays out the master pane's single pane in one column, using a Graphics from the form
        ' that is released by Using.
        Using gcp As Graphics = Me.CreateGraphics
            myPane.SetLayout(gcp, PaneLayout.SingleColumn)
        End Using

    End Sub
    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        SetSize()
    End Sub
    ''' <summary>
    ''' Keeps 10 px left and right, 35 px above and 15 px below; a client area of 800x600 gives a
    ''' 780x550 control at (10,35).
    ''' </summary>
    Private Sub SetSize()
        ' Control is located and sized with a margin
        Dim loc As New Point(10, 35)
        zg1.Location = loc

        Dim csize As New Size(ClientRectangle.Width - 20, ClientRectangle.Height - 50)
        zg1.Size = csize

    End Sub

    ''' <summary>
    ''' Appends a "Remove Label" item whose click runs AddBetaPoint; the handler is attached to the
    ''' new item each time this runs.
    ''' </summary>
    Private Sub MyContextMenuBuilder(ByVal control As ZedGraphControl, ByVal menu As ContextMenuStrip, ByVal mousePt As Point, ByVal objState As ZedGraphControl.ContextMenuObjectState) Handles zg1.ContextMenuBuilder
        ' This gets called each time the context menu is about to appear.
        ' Add a new menu item called "Remove Label".
        Dim item As New ToolStripMenuItem()
        ' Menu items need a unique name
        item.Name = "Remove Label"
        item.Tag = "Remove Label"
        item.Text = "Remove Label"
        AddHandler item.Click, AddressOf AddBetaPoint
        ' Add the menu item to the default menu.
        menu.Items.Add(item)
    End Sub
    ''' <summary>
    ''' Removes the four text objects from the pane stored by Bar_Graphs. Removing one that is not
    ''' in the list leaves the list unchanged. The control is not invalidated here, so the change
    ''' shows on the next repaint.
    ''' </summary>
    Private Sub AddBetaPoint(ByVal sender As Object, ByVal args As EventArgs)
        'Evento click del nuevo item de menu: quita las etiquetas
        myPane.GraphObjList.Remove(Text0)
        myPane.GraphObjList.Remove(Text2)
        myPane.GraphObjList.Remove(Text3)
        myPane.GraphObjList.Remove(Text4)
    End Sub


    Private Sub zg1_ZoomEvent(ControlName As ZedGraphControl, OldState As ZoomState, NewState As ZoomState) Handles zg1.ZoomEvent
    End Sub
End Class
