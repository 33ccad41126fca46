' When the square-variable combo selection changes and the map zoom is at or past the label zoom
' setting, the handler colors outlets by the chosen column. It fills the DORVANEX_RANGO class
' breaks for that column, queries outlet rows for the active tactic and product, and draws one
' colored square marker per outlet. It then rebuilds the legend window from the same breaks.
Imports GMap.NET
Imports GMap.NET.WindowsForms

Partial Public Class DORVANEX_MAINFORM_2020
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    Private Sub Cbo_Square_vars_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' SelectedIndex indexes this array, so its order must match the combo items. The second
        ' entry becomes CALC_AFT_CIERRE whenever Active_TACTIC_ID is nonzero.
        Dim squareVars As String() = {"Type_Of_Operation", If(Utilities.Active_TACTIC_ID = 0, "CALC_VOL", "CALC_AFT_CIERRE"), "LOC_VOL", "OPER_SCR", "AREA_SCR", "PRICE_SCR", "MERCH_SCR", "GAS_ATTD_GRD1_PRICE", "GAS_ATTD_GRD2_PRICE", "GAS_SELF_GRD1_PRICE", "GAS_SELF_GRD2_PRICE"}
        Dim markerColor As Color
        Dim squareVar As String
        Dim sql As String
        Dim dt As DataTable
        Dim outletId As String

        ' Nothing is drawn when the zoom is below the setting or no item is selected (index -1).
        If My.Settings.Setting_Label_Zoom <= DORVANEXMap.Zoom And Not (cbo_Square_vars.SelectedIndex = -1) Then
            ' This must run before the loop and the legend, since both read DORVANEX_RANGO(1) to
            ' (4).
            Utilities.Create_DORVANEX_RANGO(squareVars(cbo_Square_vars.SelectedIndex))
            squareVar = squareVars(cbo_Square_vars.SelectedIndex)
            ' The subquery takes gas prices from OUTL_TAC for outlets that have a row under the
            ' active tactic, and from OUTL for all others. The result is joined to VVSR_TAC rows
            ' of the same tactic and product.
            sql = "Select  VVSR_TAC.*, GAS_ATTD_GRD1_PRICE, GAS_ATTD_GRD2_PRICE, GAS_SELF_GRD1_PRICE, GAS_SELF_GRD2_PRICE  From VVSR_TAC Inner Join  ( Select OUTL_ID, GAS_ATTD_GRD1_PRICE, GAS_ATTD_GRD2_PRICE, GAS_SELF_GRD1_PRICE, GAS_SELF_GRD2_PRICE  From OUTL  Where OUTL_ID Not In (Select OUTL_ID FROM OUTL_TAC WHERE TACTIC_ID= " & CStr(Utilities.Active_TACTIC_ID) & ")  UNION Select  OUTL_ID, GAS_ATTD_GRD1_PRICE, GAS_ATTD_GRD2_PRICE, GAS_SELF_GRD1_PRICE, GAS_SELF_GRD2_PRICE  From OUTL_TAC WHERE TACTIC_ID= " & CStr(Utilities.Active_TACTIC_ID) & " ) AS myOUTL  On VVSR_TAC.OUTL_ID=myOUTL.OUTL_ID  Where VVSR_TAC.TACTIC_ID = " & CStr(Utilities.Active_TACTIC_ID) & " And VVSR_TAC.Ref_Prod=" & CStr(Utilities.Active_Product)
            dt = BD.queryDataTable(sql)
            ' This keeps the id of the last row reached, so the error message names the outlet
            ' that failed.
            outletId = ""
            Try
                ' The old markers are cleared first, so an exception partway through leaves only
                ' the markers drawn up to that row.
                Utilities.objectsSquare.Markers.Clear()
                For Each row As DataRow In dt.Rows
                    ' Rows whose CALC_VOL is zero or negative get no marker.
                    If row("CALC_VOL") > 0 Then
                        ' NZ turns a null value into 0. The breaks are tested from RANGO(4)
                        ' upward. For example, with breaks 400, 300, 200, 100 in (1) to (4), a
                        ' value of 250 is above 200 and at most 300, so it gets Yellow. Black is
                        ' reached only when no test holds.
                        If Class1.NZ(row(squareVar), 0) <= Utilities.DORVANEX_RANGO(4) Then
                            markerColor = Color.Blue
                        ElseIf Class1.NZ(row(squareVar), 0) > Utilities.DORVANEX_RANGO(4) And Class1.NZ(row(squareVar), 0) <= Utilities.DORVANEX_RANGO(3) Then
                            markerColor = Color.Green
                        ElseIf Class1.NZ(row(squareVar), 0) > Utilities.DORVANEX_RANGO(3) And Class1.NZ(row(squareVar), 0) <= Utilities.DORVANEX_RANGO(2) Then
                            markerColor = Color.Yellow
                        ElseIf Class1.NZ(row(squareVar), 0) > Utilities.DORVANEX_RANGO(2) And Class1.NZ(row(squareVar), 0) <= Utilities.DORVANEX_RANGO(1) Then
                            markerColor = Color.Orange
                        ElseIf Class1.NZ(row(squareVar), 0) > Utilities.DORVANEX_RANGO(1) Then
                            markerColor = Color.Red
                        Else
                            markerColor = Color.Black
                        End If
                        outletId = row("OUTL_ID").ToString()
                        ' The label is the outlet id plus the value with thousands separators.
                        ' CALC_VOL is passed as the second text.
                        Utilities.Outlet_Square_Theme(New PointLatLng(CDbl(Class1.NZ(row("LATY_NUM"), 0)), CDbl(Class1.NZ(row("LONX_NUM"), 0))), "", markerColor, row("OUTL_ID").ToString() & " / " & Format(Class1.NZ(row(squareVars(cbo_Square_vars.SelectedIndex)), 0), "#,###"), Format(CDbl(row("CALC_VOL")), "#,###"), 23, 0)
                        TS_LATLON_TXT.Text = "     Square var= " & squareVars(cbo_Square_vars.SelectedIndex) & "   "
                        TS_LATLON_TXT.Visible = True
                    End If
                Next
            Catch ex As Exception
                MsgBox("Outlet: " & outletId & " " & ex.Message, MsgBoxStyle.OkOnly)
            End Try
            ' Both overlays are shown even when no rows matched.
            Utilities.objectsSquare.IsVisibile = True
            Utilities.objects.IsVisibile = True
            ' Any visible legend is closed, and a new one always replaces it.
            If Me.frmThematic1 Is Nothing Then
            Else
                If Me.frmThematic1.Visible Then Me.frmThematic1.Close()
            End If
            Me.frmThematic1 = New frmThematic1()
            Me.frmThematic1.Text = "Theme: " & squareVar
            ' The five labels repeat the color tests, from lbl1 (Red) down to lbl5 (Blue).
            Me.frmThematic1.lbl1.Text = "> " & CStr(Utilities.DORVANEX_RANGO(1))
            Me.frmThematic1.lbl2.Text = "> " & CStr(Utilities.DORVANEX_RANGO(2)) & " And <= " & CStr(Utilities.DORVANEX_RANGO(1))
            Me.frmThematic1.lbl3.Text = "> " & CStr(Utilities.DORVANEX_RANGO(3)) & " And <= " & CStr(Utilities.DORVANEX_RANGO(2))
            Me.frmThematic1.lbl4.Text = "> " & CStr(Utilities.DORVANEX_RANGO(4)) & " And <= " & CStr(Utilities.DORVANEX_RANGO(3))
            Me.frmThematic1.lbl5.Text = "<= " & CStr(Utilities.DORVANEX_RANGO(4))
            Me.frmThematic1.Show()
        End If
    End Sub
End Class
