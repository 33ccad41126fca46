' These handlers on the main map form respond to toolbar, tab and menu clicks by reloading map
' overlays or opening secondary windows. They read shared form state such as the map control
' DORVANEXMap, Active_TACTIC_ID, Active_Product, the outlet combo cboOutlets and Model, and pass
' it to each new window's init method. The reload handlers clear an overlay before calling its
' loader, so the overlay is rebuilt rather than added to. Outlet-specific windows take the outlet
' ID from the part of the combo entry before the first "/".
Imports ZALLALIA.DORVANEXMap
Imports System.Data.OleDb
Imports ZedGraph
Imports System.Drawing.Imaging
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET
Imports System.IO
Imports ZALLALIA.DORVANEX_BD_OPERATIONS
Imports ZALLALIA.Utilities
Imports GMap.NET.WindowsForms.ToolTips
Imports StreetView
Imports WindowsFormsIntegration
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Text

Partial Public Class FrmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    Private Sub ObjectMarkToolStripMenuItem_Click(sender As Object, e As EventArgs)


    End Sub

    ''' <summary>
    ''' For user type 2, the active tactic is read from SETTINGS. A positive ID shows that tactic's
    ''' description and draws its markers, while 0 falls back to the base-case loader. Every other
    ''' user type always gets the base-case loader, and Active_TACTIC_ID is left unchanged.
    ''' </summary>
    Private Sub ToolStripButton16_Click(sender As Object, e As EventArgs) Handles btn_ReloadOutl.Click
        If ApplicationUserTypeID = 2 Then
            ' Rows(0) requires SETTINGS to hold at least one row. NZ turns a null MAIN_TACTIC_ID
            ' into 0, which selects the base case.
            Active_TACTIC_ID = NZ(BD.QueryView("select MAIN_TACTIC_ID from SETTINGS").Rows(0)(0), 0)
            If Active_TACTIC_ID > 0 Then
                ' A TACTIC row must exist for this ID, or Rows(0) throws.
                Me.TS_TXT_ACTIVE_CASE.Text = BD.QueryView("Select TACTIC_DESC from TACTIC Where Tactic_ID= " & Active_TACTIC_ID).Rows(0)(0)
                Call Visualize_Markers(Active_Product, tbAutoComplete, cboOutlets, ImageList1, "", Active_TACTIC_ID)
            Else
                Me.TS_TXT_ACTIVE_CASE.Text = "BASE CASE"
                Call Load_Dt_OUTL_Markers(Active_Product, tbAutoComplete, cboOutlets, ImageList1, "")
            End If
        Else
            Call Load_Dt_OUTL_Markers(Active_Product, tbAutoComplete, cboOutlets, ImageList1, "")
        End If
        ' Once the markers are reloaded, the map is re-centred on Prev_Center.
        DORVANEXMap.Position = Prev_Center


    End Sub
    Private Sub ToolStripButton15_Click(sender As Object, e As EventArgs) Handles ToolStripButton15.Click
        ' Clearing first stops Load_or_Display_Traffic from adding onto objects that are already
        ' drawn. Refresh repaints the emptied map before the reload.
        Traffic_Overlay.Clear()
        DORVANEXMap.Refresh()
        Call Load_or_Display_Traffic()
    End Sub

    Private Sub ToolStripButton17_Click(sender As Object, e As EventArgs) Handles TS_RELOAD_DEM.Click
        Demographics_Overlay.Markers.Clear()
        Demographics_Overlay_areas.Polygons.Clear()
        ' With Active_TACTIC_ID = 5 the filter becomes " Where (Tactic_ID=5) or (TACTIC_ID=0)", so
        ' tactic-specific rows and shared rows load together.
        Call Load_or_Display_Demographic(" Where (Tactic_ID=" & Active_TACTIC_ID & ") or (TACTIC_ID=0)")

    End Sub

    Private Sub ToolStripButton18_Click(sender As Object, e As EventArgs) Handles ToolStripButton18.Click

        ' The window is stored in a form-level field, so each click replaces that reference with a
        ' new instance.
        frmPriceShowZones1 = New frmPricesChart
        frmPriceShowZones1.Show(Me)

    End Sub

    Private Sub ToolStripButton19_Click(sender As Object, e As EventArgs) Handles ToolStripButton19.Click
        frmShowZones1 = New Frm_TA_PRICES
        With frmShowZones1
            .INI(DORVANEXMap)
            .Show(Me)
        End With
    End Sub

    Private Sub ToolStripButton20_Click(sender As Object, e As EventArgs) Handles ToolStripButton20.Click
        Dim Deb As New frmEditZone
        Deb.Show(Me)
    End Sub

    Private Sub ToolStripButton21_Click(sender As Object, e As EventArgs) Handles ToolStripButton21.Click

    End Sub


    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles TSBTN_QUERY.Click
        Dim Deb As New Frm_NewQuery
        Deb.Show()
        ' INI attaches the map only after the window is already shown.
        Deb.INI(DORVANEXMap)
    End Sub

    Private Sub btn_clear_Dist_Click(sender As Object, e As EventArgs) Handles btn_clear_Dist.Click
        ' Hides the distance readout and resets its text to zero.
        TS_LBL_STATUS.Visible = False
        TS_LBL_STATUS.Text = "Distance: 0"
    End Sub

    Private Sub ToolStripLabel1_Click(sender As Object, e As EventArgs) Handles ToolStripLabel1.Click
        Dim Deb As New Frm_Overlay_Control
        Deb.ini_(DORVANEXMap, Me)
        Deb.Show()
    End Sub

    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles TSBtn_Traslations.Click
        Try
            Dim frm As New frmTranslation
            frm.ShowDialog()
            ' The table is loaded twice, and translation() runs after each load. The first load
            ' maps TEXTO to the upper-cased current-language column, and the second maps that
            ' column back to upper-cased TEXTO. Utilities.Language is inserted as a column name,
            ' so it must match a TRANSLATIONS column.
            tbTranslation = BD.QueryView("Select TEXTO, upper(" & Utilities.Language & ") as `TEXT` from TRANSLATIONS where " & Utilities.Language & " is not null and " & Utilities.Language & " not like '';")
            Call translation()
            tbTranslation = BD.QueryView("Select " & Utilities.Language & ", upper(TEXTO) as `TEXT` from TRANSLATIONS where " & Utilities.Language & " is not null and " & Utilities.Language & " not like '';")
            Call translation()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub OnePagerColombiaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OnePagerColombiaToolStripMenuItem.Click
        ' The outlet ID is the text before the first "/". For example, "1234/Main St" gives 1234,
        ' and Val returns 0 when that part is not numeric.
        Dim Splitter As String() = cboOutlets.Text.Split("/")
        Dim OUTL_ID As Integer = (Val(Splitter(0)))

        Dim FRM As New frmOnePAGERColombia
        Call FRM.iniID(OUTL_ID)
        FRM.Show()

    End Sub

    Private Sub OnePagerPrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OnePagerPrintToolStripMenuItem.Click

        ' The print one-pager opens only for the LAGAS and NAGAS models. For any other model, the
        ' click does nothing.
        If Model = "LAGAS" Or Model = "NAGAS" Then
            Dim frm As New frm_1_PageSurv_PrintLat
            Dim Splitter As String() = cboOutlets.Text.Split("/")
            Dim FRM2 As New frmOnePAGERPrint1
            FRM2.IniID(Val(Splitter(0)))
            FRM2.Show()
        End If

    End Sub

    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles TSBtn_Market_Review.Click
        Dim frm As New MARKET_REVIEW
        With frm
            ' The market review is initialised with 0, the shared map and the current tactic.
            Call .ini_(0, DORVANEXMap, Active_TACTIC_ID)
            .Show()
        End With
    End Sub

    Private Sub Btn_OUTLET_REVIEW(sender As Object, e As EventArgs) Handles TSBtn_OUT_REview.Click
        Try
            ' When nothing is selected, the first item is selected instead. SelectedValue, not
            ' Text, is split, so the bound value must start with the ID followed by "/".
            If cboOutlets.SelectedItem Is Nothing Then cboOutlets.SelectedIndex = 0
            Dim Splitter As String() = cboOutlets.ComboBox.SelectedValue.Split("/")
            ' LAGAS and NAGAS pass the ID as a string. Other models convert it with CInt, which
            ' throws on non-numeric input, and that error is shown by the Catch below.
            If Model = "LAGAS" Or Model = "NAGAS" Then
                Dim Deb As New OUTLET_REVIEW
                With Deb
                    .iniID(Splitter(0), DORVANEXMap)
                    .Show()
                End With
            Else
                Dim Deb As New Outlet_ViewerCST
                Deb.setselectedEDS_ID(CInt(Splitter(0)))
                Deb.iniID(CInt(Splitter(0)), DORVANEXMap)
                Deb.Show()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ToolStripTabItem1_Click(sender As Object, e As EventArgs) Handles TS_TAB_PREFERENCES.Click

        ' Maps the stored language setting to its native display name. Any value not listed here
        ' leaves the label as it was.
        If My.Settings.Setting_Language = "English" Then Me.TS_LBL_LANGUAGE.Text = "English"
        If My.Settings.Setting_Language = "Spanish" Then Me.TS_LBL_LANGUAGE.Text = "Español"
        If My.Settings.Setting_Language = "Portuguese" Then Me.TS_LBL_LANGUAGE.Text = "Português"
        If My.Settings.Setting_Language = "Japanese" Then Me.TS_LBL_LANGUAGE.Text = "日本"
        If My.Settings.Setting_Language = "French" Then Me.TS_LBL_LANGUAGE.Text = "Française"

    End Sub

    Private Sub Tckbx_center_cross_CheckedChanged(sender As Object, e As EventArgs) Handles ckbx_center_cross.CheckedChanged
        ' Toggles the map's centre crosshair, and Refresh redraws it at once.
        DORVANEXMap.ShowCenter = ckbx_center_cross.Checked
        DORVANEXMap.Refresh()
    End Sub

    Private Sub btn_Layer_control_Click(sender As Object, e As EventArgs) Handles btn_Layer_control2.Click
        Dim deb As New Frm_Overlay_Control
        deb.ini_(DORVANEXMap, Me)
        deb.Show()

    End Sub

    Private Sub btn_Smart_Quad_Click(sender As Object, e As EventArgs) Handles TS_btn_Quad.Click
        Dim deb As New Frm_Smart_Quad2
        With deb
            Call .iniMap(DORVANEXMap)
            ' The quad window receives the form's current AREA_ID.
            Call .Quadini(4, AREA_ID, 0)
            .Show()
        End With

    End Sub

    Private Sub ToolStripButton34_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub btn_Edit_Polygon(sender As Object, e As EventArgs)
        Dim deb As New frmLoadPolygonos
        Call deb.INI(DORVANEXMap, Me)
        deb.Show(Me)


    End Sub

    ''' <summary>
    ''' Opens the same overlay control as the other two buttons, but this one is owned by the main
    ''' form.
    ''' </summary>
    Private Sub ToolStripButton38_Click(sender As Object, e As EventArgs) Handles StatusStripButton2.Click
        Dim deb As New Frm_Overlay_Control
        deb.ini_(DORVANEXMap, Me)
        deb.Show(Me)
    End Sub

End Class
