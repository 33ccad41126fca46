' Builds the map layer of outlet markers with its lookup lists, and computes score band bounds
' shared through module state. Visualize_Markers reloads the shared dt_OUTL table for a product
' and tactic, clears Outlet_Overlay and objectsSquare, then walks the rows once. Every row feeds
' the autocomplete table, and each row with a latitude gets an icon marker plus, outside survey
' mode, a coloured square through Outlet_Square_Theme. Marker tags carry the outlet id and the
' marker's position in the overlay. Create_DORVANEX_RANGO cuts the distinct positive values of one
' score column into five descending bands, returns the four cut points and also writes them into
' DORVANEX_RANGO.
Imports System.Math
Imports System.IO.Directory
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports MySql.Data.MySqlClient
Imports System.Drawing
Imports ZedGraph
Imports System.Data
Imports System
Imports System.Drawing.Drawing2D
Imports System.Linq
Imports System.Runtime.InteropServices
Imports GoogleDirections
Imports Syncfusion.Windows.Forms.Grid
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports Newtonsoft.Json
Imports System.Windows.Media.Animation
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting
Imports GMap.NET.WindowsForms.ToolTips
Imports Catfood.Shapefile
Imports System.Media
Imports ZALLALIA.MYBCG.NET

Partial Public Module Utilities

    Sub Visualize_Markers(act_prod As Integer, ByRef tbAutoComplete As DataTable, ByRef cboOutlets As ToolStripComboBox, ImageList1 As ImageList, Optional Get_OUTL_Select As String = "", Optional TacID As Integer = 0)
        Active_TACTIC_ID = TacID
        Dim fontA As New Font("Times New Roman", 10, System.Drawing.FontStyle.Bold)
        If dt_OUTL IsNot Nothing Then dt_OUTL.Rows.Clear()
        If Outlet_Overlay.Markers.Count > 0 Then Outlet_Overlay.Markers.Clear()
        If objectsSquare.Markers.Count > 0 Then objectsSquare.Markers.Clear()
        OUTL_FILTER = My.Settings.OUTL_FILTER

        If app_for_JPsurvey Then
            ' Survey mode reads OUTL alone, without tactic or score columns, so the TAC_TYPE
            ' lookup below falls back to 0, and the squares that would need score columns are
            ' skipped.
            dt_OUTL = BD.queryDataTable("Select outl_id, Concat(OUTL.outl_id,' / ',OUTL.outl_name) as Name,  outl_name, p1_br_name,TYPE_OF_OPERATION,p1_offr_ans,p1_vol, laty_num ,lonx_num From OUTL Order by outl_id;")
        Else
            Dim Strs As String
            If Model = "JPCST" Then
                ' The UNION takes OUTL outlets not listed in OUTL_TAC for this tactic plus the
                ' OUTL_TAC rows for it, so a tactic's own copy replaces the base row; the LEFT
                ' JOIN then adds VVSR_TAC scores for the tactic and product, null where none
                ' exist.
                Strs = "Select OUTL_ALL.* , VVSR_TAC.TACTIC_ID,Ref_Prod,BR_Name,Tac_Type,Survey_Vol,Mass_0,DMD_SCR,TRAFFIC_SCR,Fac_SCR,MERCH_SCR,PRICE_SCR,AREA_SCR,Oper_SCR,BA_SCR,BC_SCR,LOC_Vol,FL_VOL,BRD_VOL,OPER_VOL,PRICE_VOL,CALC_VOL ,CALC_AFT_CIERRE, diff  From " &
                        " ( Select outl_id, Concat(OUTL.outl_id,' / ',OUTL.outl_name) as Name, outl_name,p1_br_name,   p2_br_name,  type_of_operation,  P1_VOL, P2_VOL,  0 As tac_id, laty_num , lonx_num  from OUTL where outl_id Not In (Select outl_id From OUTL_TAC Where TACTIC_ID= " & CStr(TacID) & " )                 UNION " &
                        "Select outl_id,Concat(OUTL_TAC.outl_id,' / ',OUTL_TAC.outl_name) as Name, outl_name,p1_br_name,   p2_br_name,   type_of_operation, P1_VOL, P2_VOL,  TACTIC_ID, laty_num, lonx_num  From(OUTL_TAC)  Where TACTIC_ID= " & TacID & ")  As OUTL_ALL LEFT JOIN VVSR_TAC ON OUTL_ALL.OUTL_ID=VVSR_TAC.OUTL_ID   and VVSR_TAC.TACTIC_ID=" & CStr(TacID) & " And VVSR_TAC.REF_PROD=" & CStr(act_prod) & " Order by OUTL_ALL.OUTL_ID;"
            Else
                ' Same union as the JPCST branch with four product columns, but the OUTL half
                ' keeps only outlets with positive volume for act_prod, e.g. act_prod 2 filters on
                ' p2_vol>0; OUTL_TAC rows are kept whatever their volume.
                Strs = "Select OUTL_ALL.* , VVSR_TAC.TACTIC_ID,Ref_Prod,BR_Name,Tac_Type,Survey_Vol,DMD_SCR,TRAFFIC_SCR,Fac_SCR,MERCH_SCR,PRICE_SCR,AREA_SCR,Oper_SCR,BA_SCR,BC_SCR,LOC_Vol,FL_VOL,BRD_VOL,OPER_VOL, PRICE_VOL,CALC_VOL ,CALC_AFT_CIERRE, diff  From " &
                            " ( Select outl_id, Concat(OUTL.outl_id,' / ',OUTL.outl_name) as Name, outl_name,p1_br_name, CLIENT_ID,  p2_br_name,p3_br_name,p4_br_name, JEFE_ZONA_ID, type_of_operation,  P1_VOL, P2_VOL, P3_VOL, P4_VOL,  0 as tac_id, " &
                            "laty_num , lonx_num  from OUTL Where p" + CStr(act_prod) + "_vol>0 and  outl_id not in (select outl_id From OUTL_TAC Where TACTIC_ID= " & CStr(TacID) & " )                 UNION " &
                            "Select outl_id,Concat(OUTL_TAC.outl_id,' / ',OUTL_TAC.outl_name) as Name, outl_name,p1_br_name, CLIENT_ID,  p2_br_name, p3_br_name, p4_br_name, JEFE_ZONA_ID, type_of_operation, P1_VOL, P2_VOL, P3_VOL, P4_VOL, TACTIC_ID, " &
                            "laty_num, lonx_num  From(OUTL_TAC)  Where TACTIC_ID= " & TacID & ")  As OUTL_ALL LEFT JOIN VVSR_TAC ON OUTL_ALL.OUTL_ID=VVSR_TAC.OUTL_ID   and VVSR_TAC.TACTIC_ID=" & CStr(TacID) & " And VVSR_TAC.REF_PROD=" & CStr(act_prod) & " Order by OUTL_ALL.OUTL_ID;"
            End If
            dt_OUTL = BD.queryDataTable(Strs)
        End If
        ' A passed table is emptied and its columns dropped so the two columns below can be added
        ' again without a duplicate-name error; a Nothing reference is replaced and, being ByRef,
        ' handed back to the caller.
        If Not tbAutoComplete Is Nothing Then
            tbAutoComplete.Clear()
            tbAutoComplete.Columns.Clear()
        Else
            tbAutoComplete = New DataTable
        End If
        Dim tablas_dear As DataColumn
        tablas_dear = New DataColumn
        tablas_dear.DataType = System.Type.GetType("System.String")
        tablas_dear.ColumnName = "word"
        tbAutoComplete.Columns.Add(tablas_dear)
        tablas_dear = Nothing
        tablas_dear = New DataColumn
        tablas_dear.DataType = System.Type.GetType("System.String")
        tablas_dear.ColumnName = "brand"
        tbAutoComplete.Columns.Add(tablas_dear)
        Dim Vista As DataView = New DataView(dt_OUTL)
        Vista.Sort = "OUTL_ID Asc"
        FillStripComboBox(cboOutlets, dt_OUTL, False, "")
        Dim I As Integer = 0
        Dim pn_TRUE As String = "..."
        Dim rwLine As DataRow
        For Each rwLine In dt_OUTL.Rows
            Dim rowAuto As DataRow = tbAutoComplete.NewRow
            ' Every row, mapped or not, gives one entry such as "17 / Name", with the act_prod
            ' brand in the second column.
            rowAuto(0) = (rwLine("OUTL_ID") & " / " & NZ(rwLine.Item("OUTL_NAME"), "")).ToString()
            rowAuto(1) = NZ(rwLine.Item("P" + CStr(act_prod) + "_BR_Name"), "").ToString
            tbAutoComplete.Rows.Add(rowAuto)
            If Not IsDBNull(rwLine("laty_num")) Then
                Dim pn_ID As String
                ' Operation types 6 and 7 get fixed icon keys; otherwise the brand for act_prod is
                ' the key, and for regular gasoline a P3 brand of WHITE FLAG switches it to
                ' CVS_GAS.
                Select Case NZ(rwLine.Item("TYPE_OF_OPERATION"), 0)
                    Case 6
                        pn_ID = "UNDER CONSTRUCTION"
                    Case 7
                        pn_ID = "NOT INCLUDED"
                    Case Else
                        pn_ID = NZ(rwLine.Item("p" + CStr(act_prod) + "_br_name"), "")
                        If act_prod = Product.GASOLINE_REGU Then  ''Gasolina corriente
                            If rwLine.Table.Columns.Contains("P3_BR_Name") AndAlso NZ(rwLine("P3_BR_Name").ToString.ToUpper, "") = "WHITE FLAG" Then pn_ID = "CVS_GAS"
                        End If
                End Select
                ' Key_Num resolves the icon key with Active_Product, not act_prod.
                Dim OUT_CIRCLE As GMapMarker = New GMapMarkerImage(New PointLatLng(rwLine.Item("laty_num"), rwLine.Item("lonx_num")), ImageList1.Images(Key_Num(pn_ID, Active_Product)), True)
                Outlet_Overlay.Markers.Add(OUT_CIRCLE)
                Dim marker As GMapMarker = Outlet_Overlay.Markers(I)
                ' Size follows the P1 brand whatever the active product: a substring match on
                ' either of two brand names gives a slightly larger icon, all others are 19 by 19.
                If rwLine("P1_BR_NAME").ToString.ToUpper Like "*PUMA*" Then
                    marker.Size = New Size(20, 22)
                ElseIf rwLine("P1_BR_NAME").ToString.ToUpper Like "*TERPEL*" Then
                    marker.Size = New Size(19, 21)
                Else
                    marker.Size = New Size(19, 19)
                End If
                marker.IsVisible = True
                ' Gives e.g. "OUTLET|17|3" for the fourth mapped outlet, the last part being its
                ' index in Outlet_Overlay.
                marker.Tag = "OUTLET|" & rwLine("OUTL_ID") & "|" & I.ToString
                marker.ToolTip = New GMapRoundedToolTip(OUT_CIRCLE)
                With marker.ToolTip
                    .TextPadding = New Size(1, 1)
                    .Stroke = Pens.Blue
                    .Font = fontA
                    .Foreground = New SolidBrush(Color.Blue)
                End With
                marker.ToolTipMode = MarkerTooltipMode.OnMouseOver
                marker.ToolTipText = rwLine("OUTL_ID") & " | " & rwLine("OUTL_Name")

                Dim respCol As Color = Color.Red
                Dim is_clpos As Boolean = False
                ' Volume is read for Active_Product, which may differ from the act_prod used for
                ' the query filter and brand.
                Dim pos_vol As Integer = NZ(rwLine("P" & Active_Product & "_VOL"), 0)
                Dim txtTACPRE As String = ""
                ' A missing TAC_TYPE column or a null value falls to the gray "B: " case.
                Select Case If(rwLine.Table.Columns.Contains("TAC_TYPE"), NZ(rwLine("TAC_TYPE"), 0), 0)
                    Case 1
                        txtTACPRE = "A: "
                        respCol = Color.Blue
                    Case 2
                        txtTACPRE = "NB: "
                        respCol = Color.Green
                    Case 3
                        txtTACPRE = "C: "
                        respCol = Color.Red
                    Case Else
                        txtTACPRE = "B: "
                        respCol = Color.Gray
                End Select
                ' Zero or negative volume forces red while the prefix stays, so a type-1 outlet
                ' with no volume shows "A: " in red.
                If pos_vol <= 0 Then respCol = Color.Red
                If app_for_JPsurvey Then
                Else
                    ' Shows a label such as "A: 17/Name" and CALC_AFT_CIERRE with grouping, so
                    ' 12345 reads 12,345 under comma grouping; null volume and Diff become 0.
                    Outlet_Square_Theme(New PointLatLng(rwLine.Item("laty_num"), rwLine.Item("lonx_num")), "", respCol, txtTACPRE & NZ(rwLine.Item("OUTL_ID"), 0) & "/" & NZ(rwLine.Item("OUTL_NAME"), ""), Format(NZ(rwLine.Item("CALC_AFT_CIERRE"), 0), "###,###"), Classification.M_BOX, NZ(rwLine.Item("Diff"), 0))
                End If
                I += 1
            Else
            End If
        Next
    End Sub


    ''' <summary>
    ''' Slot 0 of the result is never set and stays 0; slots 1 to 4 hold cut points in descending
    ''' order, taken from values for tactic 0 and Active_Product.
    ''' </summary>
    Public Function Create_DORVANEX_RANGO(lblVar As String) As Integer()
        Dim M_Structure(4) As Integer
        ReDim M_Structure(4)
        ' Qualified so the VVSR_TAC column is the one used, not the OUTL column of the same name.
        If lblVar.ToUpper = "TYPE_OF_OPERATION" Then lblVar = "VVSR_TAC." & lblVar
        ' The tactic, product and volume tests sit in the join, not a WHERE, so every OUTL row
        ' survives with null scores when unmatched; the "is not null" filters below drop those.
        Dim BD_for_SCR As String = " From OUTL left Join VVSR_TAC On VVSR_TAC.TACTIC_ID=0 and OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and REf_prod=" & Active_Product & " and P" & CStr(Active_Product) & "_vol>0"
        Dim tbRang As DataTable = BD.queryDataTable("Select * " & BD_for_SCR)
        Dim Min As Single
        Dim Max As Single
        ' An empty name skips all queries, so zeros are returned and also copied into
        ' DORVANEX_RANGO.
        If lblVar.Length > 0 Then
            Dim scoreColumn As String = lblVar
            Dim tb_max_min As DataTable = BD.QueryView("Select MAX(" & scoreColumn & "), MIN(" & scoreColumn & ")" & BD_for_SCR & " where VVSR_TAC.TACTIC_ID=0 And " & scoreColumn & " is not null and " & scoreColumn & ">0")
            Max = NZ(tb_max_min.Rows(0)(0), 0)
            Min = NZ(tb_max_min.Rows(0)(1), 0)
            Max = Max - Min
            Dim rw() As DataRow
            ' DISTINCT collapses repeated scores, so bands split distinct values, not outlets.
            Dim tbSCR As DataTable = BD.QueryView("Select distinct " & scoreColumn & BD_for_SCR & " where " & scoreColumn & " is not null" & " and " & scoreColumn & ">0 order by " & scoreColumn & " desc;")
            ' With no positive values, every slot is returned as 0 and DORVANEX_RANGO is left
            ' unchanged.
            If tbSCR.Rows.Count = 0 Then Return M_Structure
            ' Under five distinct values CORTE is below 1 and the slots are filled by hand,
            ' repeating the lowest value; e.g. 90, 60, 30 give 90, 60, 30, 30.
            Dim CORTE As Single = (tbSCR.Rows.Count) / 5
            If CORTE < 1 Then
                CORTE = 1
                Select Case tbSCR.Rows.Count
                    Case 1
                        M_Structure(1) = tbSCR.Rows(0).Item(0)
                        M_Structure(2) = tbSCR.Rows(0).Item(0)
                        M_Structure(3) = tbSCR.Rows(0).Item(0)
                        M_Structure(4) = tbSCR.Rows(0).Item(0)
                    Case 2
                        M_Structure(1) = tbSCR.Rows(0).Item(0)
                        M_Structure(2) = tbSCR.Rows(1).Item(0)
                        M_Structure(3) = tbSCR.Rows(1).Item(0)
                        M_Structure(4) = tbSCR.Rows(1).Item(0)
                    Case 3
                        M_Structure(1) = tbSCR.Rows(0).Item(0)
                        M_Structure(2) = tbSCR.Rows(1).Item(0)
                        M_Structure(3) = tbSCR.Rows(2).Item(0)
                        M_Structure(4) = tbSCR.Rows(2).Item(0)
                    Case 4
                        M_Structure(1) = tbSCR.Rows(0).Item(0)
                        M_Structure(2) = tbSCR.Rows(1).Item(0)
                        M_Structure(3) = tbSCR.Rows(2).Item(0)
                        M_Structure(4) = tbSCR.Rows(3).Item(0)
                    Case 5
                        M_Structure(1) = tbSCR.Rows(0).Item(0)
                        M_Structure(2) = tbSCR.Rows(1).Item(0)
                        M_Structure(3) = tbSCR.Rows(2).Item(0)
                        M_Structure(4) = tbSCR.Rows(3).Item(0)
                End Select
            Else
                ' The Single positions are rounded to whole row numbers. With 10 values CORTE is 2
                ' and rows 1, 3, 5, 7 are taken (2nd, 4th, 6th and 8th highest); with 12 values
                ' CORTE is 2.4, giving 1.4, 3.8, 6.2, 8.6, rounded to rows 1, 4, 6, 9.
                M_Structure(1) = tbSCR.Rows(CORTE - 1)(0)
                M_Structure(2) = tbSCR.Rows(CORTE * 2 - 1)(0)
                M_Structure(3) = tbSCR.Rows(CORTE * 3 - 1)(0)
                M_Structure(4) = tbSCR.Rows(CORTE * 4 - 1)(0)
            End If
            ' Exact, case-sensitive match: only this spelling gets fixed bounds, which replace the
            ' data-driven ones but keep the descending order.
            If scoreColumn = "VVSR_TAC.AREA_SCR" Then
                M_Structure(4) = 86
                M_Structure(3) = 122
                M_Structure(2) = 157
                M_Structure(1) = 200
            End If
        End If

        ' Besides returning the bounds, the function copies slots 1 to 4 into the shared
        ' DORVANEX_RANGO.
        Create_DORVANEX_RANGO = M_Structure
        DORVANEX_RANGO(1) = M_Structure(1)
        DORVANEX_RANGO(2) = M_Structure(2)
        DORVANEX_RANGO(3) = M_Structure(3)
        DORVANEX_RANGO(4) = M_Structure(4)
    End Function
End Module
