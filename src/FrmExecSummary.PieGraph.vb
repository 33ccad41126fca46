' Builds the pie charts for the executive summary on a ZedGraph control and handles the toolbar's
' font and color buttons. CreatePieGraph draws a count pie and, when the second variable is
' selected, a volume pie beside it; CreatePieGraph_New draws a single pie for variable 2 with
' client brands pulled out. Both read data through BD with SQL built from the selected product and
' Active_TACTIC_ID, then fill arrays through Pie_Stuff and draw from them. Both start by disposing
' the previous logo through DisposeLogoImages, add a fresh logo, and then lay out and repaint.
Imports ZALLALIA.Utilities
Imports ZALLALIA.BD
Imports System.Data.OleDb
Imports ZedGraph
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports Syncfusion.DataSource.Extensions
Imports Syncfusion.Windows.Forms

Partial Public Class FrmExecSummary
    Inherits Syncfusion.Windows.Forms.MetroForm


#Region "PIES"
    ''' <summary>
    ''' Rebuilds zgc's master pane from scratch on each call: it runs the header query, adds pane 1
    ''' (query type 0), adds pane 2 (query type 1) only when TS_CBO_VARIABLE index 1 is selected,
    ''' and then adds the logo and lays the panes out.
    ''' </summary>
    Private Sub CreatePieGraph(ByVal zgc As ZedGraphControl)
        Dim masterPane As MasterPane = zgc.MasterPane
        masterPane.PaneList.Clear()
        ' Logo bitmaps must be disposed while the ImageObj entries still exist; clearing
        ' GraphObjList first would drop the only references without releasing the images.
        DisposeLogoImages(masterPane)
        masterPane.GraphObjList.Clear()

        masterPane.Title.IsVisible = False 'WE SET THE TITLE FOR THE MASTER PANE (NOT NEEDED WITH NEW GRAPH PANE) 

        Dim Q_Pane As GraphPane = New GraphPane ' GRAPH PANE 1
        Dim V_Pane As GraphPane = New GraphPane  ' GRAPH PANE 2 

        Q_Pane.CurveList.Clear()
        Q_Pane.GraphObjList.Clear()

        V_Pane.CurveList.Clear()
        V_Pane.GraphObjList.Clear()

        ' A three-color Fill whose colors are all the same gives a flat fill, so the picked color
        ' fills the pane and chart with no gradient.
        If TS_CKBX_BACHGRND.Checked = True Then
            Dim backgroundColor As Color = colorPickerButton1.SelectedColor 'SET THE COLOR FOR THE BACKGROUND gradfill.B

            Q_Pane.Fill = New Fill(backgroundColor, backgroundColor, backgroundColor, 45) 'SET THE GRAPHS PANES BACKGROUND 
            Q_Pane.Border.Color = Color.Black
            Q_Pane.Border.Width = 3


            Q_Pane.Chart.Fill = New Fill(backgroundColor, backgroundColor, backgroundColor, 45) 'SET THE GRAPHS PANE AREA BACKGROUND 


        Else
            Q_Pane.Chart.Fill = New Fill(Color.White, Color.White, 45) 'SET THE GRAPHS PANE AREA BACKGROUND 
            Q_Pane.Chart.Border.GradientFill = New Fill(Color.White, Color.SteelBlue, Color.White, 45)

            Q_Pane.Fill = New Fill(Color.SteelBlue, Color.SteelBlue, Color.SteelBlue, 45)

        End If

        Q_Pane.Legend.IsVisible = False '"%1%%2=SEE COMMENTS GRAPH USER INTERFACE AJUSTMENTS"

        Dim Q_DataPEN As DataTable = New DataTable
        ' Returns one row holding the count of Vol_TO_USE and the sum of calc_VOL with thousands
        ' separators, both for rows with CALC_VOL>0 for the chosen product and active tactic.
        Sql_Strg = "Select count(" & Vol_TO_USE & "), format(sum(calc_VOL),'###,###') FROM VVSR_TAC WHERE CALC_VOL>0 and Ref_Prod =" & CInt(cbo_product.ComboBox.SelectedValue) & " and Tactic_ID=" & Active_TACTIC_ID & ";"
        Q_DataPEN = BD.queryDataTable(Sql_Strg)
        Dim sector3 As String = ""

        ' sector3 is the outlet noun shown after the count, and it depends on Model, Language and
        ' whether product 3 is selected; for example, LAGAS in SPANISH with product 3 gives
        ' "Tiendas".
        If Model = "LAGAS" Or Model = "NAGAS" Then
            If Language = "SPANISH" And cbo_product.ComboBox.SelectedValue = 3 Then
                sector3 = "Tiendas"
            ElseIf Language = "SPANISH" And cbo_product.ComboBox.SelectedValue <> 3 Then
                sector3 = "Estaciones"
            ElseIf Language.ToUpper = "ENGLISH" And cbo_product.ComboBox.SelectedValue = 3 Then
                sector3 = "STORES"
            ElseIf Language.ToUpper = "ENGLISH" And cbo_product.ComboBox.SelectedValue <> 3 Then
                sector3 = "OUTLETS"
            Else
            End If
        ElseIf Model = "JPCST" Then
            sector3 = "Stores"
        Else

        End If


        Dim Volw As DataRow = Q_DataPEN.Rows(0)
        Dim V_QTY As String = ""
        Dim Q_VOL As String = ""

        ' V_QTY becomes the second title line of pane 1 and Q_VOL the second title line of pane 2;
        ' for example, a count of 1234 in English with sector3 "OUTLETS" gives "1,234 OUTLETS".
        If Q_DataPEN.Rows.Count > 0 Then
            Volw = Q_DataPEN.Rows(0)
            If Language = "Spanish" Then

                V_QTY = Format(Volw(0), "#,###") & " E/S en el Mercado"
                Q_VOL = (Volw(1).ToString & " " & unit)
            ElseIf Language = "English" Then

                V_QTY = Format(Volw(0), "#,###") & " " & sector3 '(AUMENTAR EL ARREGLO DEPENDIENDO DEL CLIENTE Y LENGUAJE)
                Q_VOL = (Volw(1).ToString & " " & unit)
            Else

                V_QTY = Format(Volw(0), "#,###") & sector3 & " in the Market"
                Q_VOL = (Volw(1).ToString & " " & unit)

            End If
        End If


        With Q_Pane
            .Title.Text = Var_Name(0) & Chr(10) & V_QTY
            .Title.FontSpec.IsItalic = False
            .Title.FontSpec.Size = 16
            .Title.FontSpec.Family = "ARIAL"
        End With

        Dim Qty_Pie_DataTbl As DataTable = New DataTable
        Qty_Pie_DataTbl.Columns.Clear()
        Qty_Pie_DataTbl.Rows.Clear()


        ' Query type 0 gives the per-brand rows for the first pie, and the same selected product
        ' and variable also drive the later query types.
        Sql_Strg = ByBrandQueryGenerator(cbo_product.ComboBox.SelectedValue, 0)
        Qty_Pie_DataTbl = BD.queryDataTable(Sql_Strg)

        ' Pie_Stuff is called with the table, index 1 and the selected variable before Add_Pie
        ' reads Pie_val, Colorcito, Displacement and Pie_Title, so that order must be kept.
        Pie_Stuff(Qty_Pie_DataTbl, 1, TS_CBO_VARIABLE.ComboBox.SelectedValue)

        Add_Pie(Pie_val, Colorcito, Displacement, Pie_Title, Qty_Pie_DataTbl, Q_Pane)
        Qty_Pie_DataTbl.Dispose()
        Qty_Pie_DataTbl = Nothing

        masterPane.Add(Q_Pane)

        Dim Vol_Pie_DataTbl As DataTable = New DataTable
        Vol_Pie_DataTbl.Columns.Clear()
        Vol_Pie_DataTbl.Rows.Clear()

        ' Index 1 is also passed as the query type, so the second pie and the master title only
        ' appear for that selection; otherwise the master title stays hidden from the start of the
        ' method.
        If TS_CBO_VARIABLE.SelectedIndex = 1 Then
            Sql_Strg = ByBrandQueryGenerator(cbo_product.ComboBox.SelectedValue, TS_CBO_VARIABLE.SelectedIndex)
            Vol_Pie_DataTbl = BD.queryDataTable(Sql_Strg)
            Pie_Stuff(Vol_Pie_DataTbl, 2, TS_CBO_VARIABLE.ComboBox.SelectedValue)
            Add_Pie(Pie_val, Colorcito, Displacement, Pie_Title, Vol_Pie_DataTbl, V_Pane)
            masterPane.Add(V_Pane)

            With V_Pane
                .Title.Text = Var_Name(1) & Chr(10) & Q_VOL
                .Title.FontSpec.IsItalic = False
                .Title.FontSpec.Size = 16
                .Title.FontSpec.Family = "ARIAL"
                .Legend.IsVisible = False

                .Chart.Fill = New Fill(Color.White, Color.White, 45)
                If TS_CKBX_BACHGRND.Checked = True Then
                    Dim backgroundColor As Color = colorPickerButton1.SelectedColor
                    .Fill = New Fill(backgroundColor, backgroundColor, backgroundColor, 45)
                Else
                    .Fill = New Fill(Color.SteelBlue, Color.SteelBlue, Color.SteelBlue, 45)
                End If
                .Chart.Border.Color = Color.Black
                .Chart.Border.Width = 3
                .Chart.IsRectAuto = True
                .IsFontsScaled = True
            End With

            ' The master title joins the market, the product description fetched from PRODS and
            ' the survey date, separated by " - ".
            With masterPane
                .Title.IsVisible = True
                .Margin.Top = 4
                .TitleGap = 0.2
                .Title.Text = Market_Name & " - " & BD.QueryView("Select Upper(PROD_DESC_TXT) from PRODS Where Ref_Prod=" & CInt(cbo_product.ComboBox.SelectedValue)).Rows(0).Item(0).ToString & " - " & Survey_Date 'SE CAMBIO DE CADENA QUEMADA A UN VALOR POR VARIABLE

                ' PaneList(0) is the count pane added earlier, and its chart area is reset to
                ' white even when the custom background color is chosen.
                .PaneList(0).Chart.Fill = New Fill(Color.White, Color.White, 45)
                If TS_CKBX_BACHGRND.Checked = True Then
                    Dim backgroundColor As Color = colorPickerButton1.SelectedColor
                    .Fill = New Fill(backgroundColor, backgroundColor, backgroundColor, 45)
                    .Border.Color = Color.Black
                    .Border.Width = 3
                    .PaneList(0).Fill = New Fill(backgroundColor, backgroundColor, backgroundColor, 45)

                Else
                    .Border.GradientFill = New Fill(Color.LightSteelBlue, Color.LightSteelBlue, Color.LightSteelBlue, 45)
                    .Fill = New Fill(Color.SteelBlue, Color.LightSteelBlue, Color.SteelBlue, 45)
                End If
                With .Legend
                    .IsVisible = False '"%1%%2=SEE COMMENTS GRAPH USER INTERFACE AJUSTMENTS"
                    .Position = LegendPos.TopCenter
                    .IsHStack = True

                End With
            End With


        End If

        ' Uppercasing happens after the title is built, so the market name and survey date also
        ' show in capitals.
        masterPane.Title.Text = masterPane.Title.Text.ToUpper
        ' The image is copied from the file, so the file is closed straight away. A missing file throws here.
        Dim LogoImage As Image
        Using LogoFile As Image = Image.FromFile(Logos_Dir & "Planner.jpg")
            LogoImage = New Bitmap(LogoFile)
        End Using
        ' In PaneFraction coordinates the logo takes up 7% of the width and 9% of the height, with
        ' its top right corner at (0.92, 0.89) of the master pane.
        Dim LogoObject As New ImageObj(LogoImage, New RectangleF(0.92F, 0.89F, 0.07F, 0.09F), CoordType.PaneFraction, AlignH.Right, AlignV.Top)
        masterPane.GraphObjList.Add(LogoObject)

        Vol_Pie_DataTbl.Dispose()
        Vol_Pie_DataTbl = Nothing

        zgc.AxisChange()
        zgc.Invalidate()

        ' SquareColPreferred arranges the one or two panes in a near-square grid, measured with
        ' this form's Graphics object, which is disposed straight after.
        Using g As Graphics = CreateGraphics()
            masterPane.SetLayout(g, PaneLayout.SquareColPreferred)
        End Using


        zgc.AxisChange()
        zgc.Invalidate()
    End Sub


    ''' <summary>
    ''' Draws one pie for query type 2, with Pie_Stuff index 3, into a cleared master pane, and
    ''' writes the slice loop inline instead of calling Add_Pie so that client brands can be offset.
    ''' </summary>
    Private Sub CreatePieGraph_New(ByVal zgc As ZedGraphControl, ByVal Var_To_USE As Integer)
        Dim masterPane As MasterPane = zgc.MasterPane
        masterPane.PaneList.Clear()
        DisposeLogoImages(masterPane)
        masterPane.GraphObjList.Clear()

        masterPane.Title.IsVisible = False ' For multiple Graphpanes/Plots

        Dim Q_Pane As GraphPane = New GraphPane ' GRAPH PANE 1

        Q_Pane.CurveList.Clear()

        ' When TS_BTN_BAR_COLORS is checked, no fills are set and the legend keeps GraphPane's
        ' defaults; the same button opens the color dialog below.
        If TS_BTN_BAR_COLORS.Checked = True Then

        Else
            Q_Pane.Chart.Fill = New Fill(Color.White, Color.Khaki, 45) 'SET THE GRAPHS PANE AREA BACKGROUND 
            Q_Pane.Chart.Border.GradientFill = New Fill(Color.White, Color.SteelBlue, Color.White, 45) 'SET THE GRAPHS PANE AREA BACKGROUND 
            Q_Pane.Fill = New Fill(Color.SteelBlue, Color.SteelBlue, Color.SteelBlue, 45)
            Q_Pane.Legend.IsVisible = False '
        End If
        Dim Q_DataPEN As New DataTable
        Sql_Strg = "SELECT count(" & Vol_TO_USE & "), format(sum(calc_VOL),'###,###') FROM VVSR_TAC WHERE CALC_VOL>0 and Ref_Prod =" & CInt(cbo_product.ComboBox.SelectedValue) & " and Tactic_ID=" & Active_TACTIC_ID & ";"
        Q_DataPEN = BD.queryDataTable(Sql_Strg)
        Dim sector3 As String = ""

        If Model = "LAGAS" Or Model = "NAGAS" Then
            If Language = "SPANISH" Then
                sector3 = "Volumenes de venta"
            Else
                sector3 = "Sales Volumes"
            End If
        ElseIf Model = "JPCST" Then
            sector3 = "Volumes"
        Else
        End If
        Dim V_QTY As String = ""
        Dim Q_VOL As String = ""

        With Q_Pane

            ' Q_VOL is never filled in this method, so the title is Var_Name(2) followed by an
            ' empty second line.
            .Title.Text = Var_Name(2) & Chr(10) & Q_VOL
            .Title.FontSpec.IsItalic = False
            .Title.FontSpec.Size = 16
            .Title.FontSpec.Family = "ARIAL"

        End With

        Dim Qty_Pie_DataTbl As DataTable = New DataTable
        Qty_Pie_DataTbl.Columns.Clear()
        Qty_Pie_DataTbl.Rows.Clear()
        Sql_Strg = ByBrandQueryGenerator(cbo_product.ComboBox.SelectedValue, 2)
        Qty_Pie_DataTbl = BD.queryDataTable(Sql_Strg)

        Pie_Stuff(Qty_Pie_DataTbl, 3, TS_CBO_VARIABLE.ComboBox.SelectedValue)

        ' The loop reads Pie_val, Colorcito, Color2, Displacement and Pie_Title by row index, so
        ' each array needs at least as many entries as the query returned rows.
        Dim I As Integer = Qty_Pie_DataTbl.Rows.Count - 1
        For J As Integer = 0 To I
            ' Each slice uses a two-color gradient at 45 degrees, and its label is the brand plus
            ' its value with thousands separators; Name_Percent then shows the name and the
            ' percentage share.
            Dim Pieslice As PieItem = Q_Pane.AddPieSlice(Pie_val(J), Colorcito(J), Color2(J), 45, Displacement(J), Pie_Title(J) & " - " & Format(Pie_val(J), "###,###") & Chr(10))
            Pieslice.LabelType = PieLabelType.Name_Percent

            ' A row whose BRAND equals any of Client_Name1 to Client_Name4 has its slice pulled
            ' out by 0.1 of the radius, which replaces Displacement(J); for example, if row 2
            ' matches Client_Name2, that slice is offset by 0.1.
            If Qty_Pie_DataTbl.Rows(J)("BRAND") = Client_Name1 Or Qty_Pie_DataTbl.Rows(J)("BRAND") = Client_Name2 Or Qty_Pie_DataTbl.Rows(J)("BRAND") = Client_Name3 Or Qty_Pie_DataTbl.Rows(J)("BRAND") = Client_Name4 Then
                Pieslice.Displacement = 0.1F
            End If
        Next

        Qty_Pie_DataTbl.Dispose()
        Qty_Pie_DataTbl = Nothing

        masterPane.Add(Q_Pane)

        With masterPane


            .Title.IsVisible = True
            .Margin.Top = 4
            .TitleGap = 0.2
            .Title.Text = Market_Name & " - " & BD.QueryView("Select Upper(PROD_DESC_TXT) from PRODS Where Ref_Prod=" & CInt(cbo_product.ComboBox.SelectedValue)).Rows(0).Item(0).ToString & " - " & Survey_Date 'SE CAMBIO DE CADENA QUEMADA A UN VALOR POR VARIABLE

            ' The master pane's fill and border blend DORVANEX_APP_COLOR into WhiteSmoke and back,
            ' and the pane has no custom-background branch here.
            .Border.GradientFill = New Fill(DORVANEX_APP_COLOR, Color.WhiteSmoke, DORVANEX_APP_COLOR, 45)
            .Fill = New Fill(DORVANEX_APP_COLOR, Color.WhiteSmoke, DORVANEX_APP_COLOR, 45)
            With .Legend
                .IsVisible = False '"%1%%2=SEE COMMENTS GRAPH USER INTERFACE AJUSTMENTS"
                .Position = LegendPos.TopCenter
                .IsHStack = True
            End With
        End With


        masterPane.Title.Text = masterPane.Title.Text.ToUpper
        Dim LogoImage As Image
        Using LogoFile As Image = Image.FromFile(Logos_Dir & "Planner.jpg")
            LogoImage = New Bitmap(LogoFile)
        End Using
        ' The rectangle is the same size as in CreatePieGraph, but its top right corner sits at
        ' (0.917, 0.876).
        Dim LogoObject As New ImageObj(LogoImage, New RectangleF(0.917F, 0.876F, 0.07F, 0.09F), CoordType.PaneFraction, AlignH.Right, AlignV.Top)
        masterPane.GraphObjList.Add(LogoObject)

        Using g As Graphics = CreateGraphics()
            masterPane.SetLayout(g, PaneLayout.SquareColPreferred)
        End Using


        zgc.AxisChange()
        zgc.Invalidate()
    End Sub

    ''' <summary>
    ''' Disposes only the image of each ImageObj, leaving other graph objects alone, and a Nothing
    ''' image is skipped; the caller clears the list afterwards.
    ''' </summary>
    Private Sub DisposeLogoImages(ByVal pane As MasterPane)
        For Each obj As GraphObj In pane.GraphObjList
            Dim imgObj As ImageObj = TryCast(obj, ImageObj)
            If imgObj IsNot Nothing AndAlso imgObj.Image IsNot Nothing Then
                imgObj.Image.Dispose()
            End If
        Next
    End Sub

#End Region
#Region "Stuff that you FORGOT, Really, and I Added in March 2014"
    ''' <summary>
    ''' Despite its name, this handler runs on TS_BTN_FONT.Click; it applies the chosen font to zg1
    ''' and then walks every pane's curves.
    ''' </summary>
    Private Sub TS_BTN_BAR_COLORS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TS_BTN_FONT.Click
        FontDialog1.Font = zg1.Font

        ''Show the dialog
        If FontDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            zg1.Font = FontDialog1.Font

            Dim curveitems As CurveList
            Dim pie As PieItem
            Dim bar As BarItem

            For u As Integer = 0 To zg1.MasterPane.PaneList.Count - 1
                curveitems = zg1.MasterPane.PaneList(u).CurveList
                For p As Integer = 0 To curveitems.Count - 1
                    If curveitems(p).IsBar Then
                        bar = curveitems(p)
                        ' Only the font size carries into bar labels and pie label details,
                        ' because each gets a new FontSpec with just Size set, and other curve
                        ' types are left unchanged.
                        bar.Label.FontSpec = New FontSpec With {.Size = FontDialog1.Font.Size}
                        bar.Label.FontSpec.Size = FontDialog1.Font.Size
                    ElseIf curveitems(p).IsPie Then
                        pie = curveitems(p)
                        pie.LabelDetail.FontSpec = New FontSpec With {.Size = FontDialog1.Font.Size}
                    End If
                Next
            Next
        Else
            ''this is so if the user presses the cancel button, we don not exit this thing. :)
        End If


        ' This runs even when the dialog is cancelled, so the top margin is reset to 4 and the
        ' control repaints either way.
        zg1.MasterPane.Margin.Top = 4
        zg1.Invalidate()

    End Sub

    ''' <summary>
    ''' Opens frm_SET_COLORS modally and does nothing after it closes, so any new colors show up
    ''' only on the next graph rebuild.
    ''' </summary>
    Private Sub btn_Color_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TS_BTN_BAR_COLORS.Click

        Dim lkk As New frm_SET_COLORS
        lkk.ShowDialog()
    End Sub
#End Region
End Class
