' Shows the per-outlet results of one tactic in a Syncfusion data-bound grid, ties selected rows
' to outlet markers on a GMap.NET map, and can save a convex-hull trade area built from the
' selected outlets. _INI must run before the form loads, because it supplies the map, the tactic
' ID and the logo image list that Load and the cell handlers use. Load fills the product combo,
' sets the styles and calls Populate_Simulacion, which queries the results into the shared table
' dt and binds the grid to it. The QueryCellInfo and PrepareViewStyleInfo handlers colour each
' cell by comparing it with column averages computed from dt or with the cell to its left. Toolbar
' and menu handlers refresh, export, print, resize columns, blink map markers through Timer1, and
' write areas to the database.
Imports Syncfusion.GridExcelConverter
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.GridHelperClasses
Imports Syncfusion.GridConverter
Imports System.IO
Imports System.Runtime.InteropServices
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports System.Data.OleDb
Imports System.Math
Imports GMap.NET.WindowsForms.Markers

Imports Syncfusion.Grouping
Imports Syncfusion.ComponentModel
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports Syncfusion.Drawing
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Collections
Imports Syncfusion.Windows.Forms.Tools
Imports ZALLALIA.MYBCG.NET

Public Class frm_TACTIC_SYNFUSION

    Dim sumRow As SummaryRowSample.GridSummaryRow
    ''' <summary>
    ''' Gates the even-split sizing in GetColWidth and GetRowHeight; while it is False those
    ''' handlers leave the grid's own widths and heights alone.
    ''' </summary>
    Dim proportionalCellSizing As Boolean = False

    ''' <summary>
    ''' Abort delegate of the form GetThumbnailImage expects; MycallBack returns False, so a
    ''' thumbnail built with it never aborts.
    ''' </summary>
    Dim CallBack As New System.Drawing.Image.GetThumbnailImageAbort(AddressOf MycallBack)

    ''' <summary>
    ''' Map control handed in by _INI. The blink routines redraw it, the Mapa menu recentres it, and
    ''' the photo form receives it.
    ''' </summary>
    Private _myBCGmap As GMapControl
    ''' <summary>
    ''' Image list handed in by _INI. It supplies the logos drawn in column "L" through
    ''' Model_QueryCellInfo.
    ''' </summary>
    Private _BCGIMAGELIST As ImageList
    ''' <summary>
    ''' Tactic whose results are listed. It stays 0 until _INI sets it, and every query in this form
    ''' filters on it.
    ''' </summary>
    Private loadTacticID As Integer = 0
    Private formImage As Bitmap
    Dim myBmp As New Bitmap(24, 24)
    Dim default_color As Color = Color.WhiteSmoke
    Dim whereBCGuser As String = ""
    ''' <summary>
    ''' Read from Utilities.Archivo_Source once, when the form object is constructed.
    ''' </summary>
    Private Tactic_Name As String = Utilities.Archivo_Source
    ''' <summary>
    ''' Result table shared across the form. Populate_Simulacion replaces it on every run,
    ''' fit_cols_to_form reads its column count, and both cell-style handlers read its row count and
    ''' compute averages over it.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Outlet ID, brand and name of the tactic's outlet. They are filled only when OUTL_TAC has
    ''' exactly one row for the tactic, and savePoly writes them to the new area.
    ''' </summary>
    Private myOUTLtacConvex As Integer
    Private MyBrandTacConvex As String = ""
    Private MyNameTacConvex As String = ""

    ''' <summary>
    ''' While True, the next Populate_Simulacion applies fixed widths, styles, translated headers
    ''' and fit_cols_to_form, then clears the flag. ShowLogo_CheckedChanged sets it again.
    ''' </summary>
    Dim col_size_formating As Boolean = True

    ''' <summary>
    ''' GDI block copy between two device contexts; GetFormImageNoTitle and CaptureControl use it to
    ''' copy on-screen pixels into a bitmap.
    ''' </summary>
    Private Declare Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, ByVal nXDest As Integer,
                                    ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer,
                                    ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer,
                                    ByVal dwRop As Int32) As Long
    ''' <summary>
    ''' Raster operation that copies the source pixels unchanged into the destination.
    ''' </summary>
    Const SRCCOPY As Int32 = &HCC0020
    Dim right_click As Boolean = False
    ''' <summary>
    ''' Outlet ID of the grid row last right-clicked; the photo, data and map menu items all act on
    ''' it.
    ''' </summary>
    Dim BCGID As Integer
    ''' <summary>
    ''' Filter bar that SS_BTN_FILTER_Click wires and unwires; toggle records whether it is wired
    ''' right now.
    ''' </summary>
    Dim filterBar As New GridDataBoundGridFilterBarExt
    Dim toggle As Boolean = False
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Function MycallBack() As Boolean
        Return False
    End Function
    ''' <summary>
    ''' Must be called after construction and before the form is shown, because Load and
    ''' Populate_Simulacion read loadTacticID and the cell handlers draw from _BCGIMAGELIST.
    ''' </summary>
    Public Sub _INI(ByVal mymap As GMapControl, ByVal tacticaID As Integer, ByVal _CalledFromMain As Byte, ByVal DORVANEXImageList As ImageList)
        '****************************************************************************************
        '*** THIS FUNCTION IS CALLED WITH THE CLASS IS INSTANTIATED TO MAKE THE LINK
        '******
        _myBCGmap = mymap
        loadTacticID = tacticaID
        ' Global flag shared with other code. Simulacion reads it to pick the title text, and Load
        ' clears it after the first populate.
        Utilities.Called_From_ProcessTactic = _CalledFromMain

        _BCGIMAGELIST = DORVANEXImageList
        ' This resizes the ImageList object the caller passed in, so every other holder of the
        ' same list also sees 22x22 images.
        _BCGIMAGELIST.ImageSize = New Size(22, 22)

    End Sub
    Public Sub Tactica_frm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Picks one of three Office 2007 schemes for the grid and the status strip when the
        ' application colour equals one of three fixed RGB values; any other colour keeps the
        ' designer defaults.
        If Utilities.DORVANEX_APP_COLOR = Color.FromArgb(187, 212, 246) Then

            GridDataBoundGrid1.GridVisualStyles = GridVisualStyles.Office2007Black
            StatusStripEx1.OfficeColorScheme = ToolStripEx.ColorScheme.Office2007Black

        ElseIf Utilities.DORVANEX_APP_COLOR = Color.FromArgb(202, 207, 217) Then
            GridDataBoundGrid1.GridVisualStyles = GridVisualStyles.Office2007Blue
            StatusStripEx1.OfficeColorScheme = ToolStripEx.ColorScheme.Office2007Blue
        ElseIf Utilities.DORVANEX_APP_COLOR = Color.FromArgb(113, 113, 113) Then
            GridDataBoundGrid1.GridVisualStyles = GridVisualStyles.Office2007Silver
            StatusStripEx1.OfficeColorScheme = ToolStripEx.ColorScheme.Office2007Silver
        End If

        ' Only the JPCST model shows the daily and US-dollar checkboxes, so for other models both
        ' stay unchecked and Populate_Simulacion keeps yearly volumes.
        If Utilities.Model = "JPCST" Then
            TS_CKBX_DAILY.Visible = True
            TS_CKBX_USDOLLAR.Visible = True
        Else
            TS_CKBX_DAILY.Visible = False
            TS_CKBX_USDOLLAR.Visible = False
        End If
        ' For LAGAS and NAGAS the UNION adds a synthetic product with ID 5 labelled "GAS & DSL".
        ' Populate_Simulacion then shows products 1 and 2 together, skips the RB rows and shows
        ' the Prod column.
        If Utilities.Model = "LAGAS" Or Utilities.Model = "NAGAS" Then
            Utilities.FillComboBoxAdv(cbo_Prod, BD.queryDataTable("Select Ref_Prod, Abreviacion From PRODS Where modeled=1 union select 5,'GAS & DSL'"), False, "")
        Else
            Utilities.FillComboBoxAdv(cbo_Prod, BD.queryDataTable("Select Ref_Prod, Abreviacion From PRODS Where modeled=1 "), False, "")
        End If


        cbo_Prod.ComboBox.SelectedValue = CStr(Utilities.Active_Product) ' by text: FillComboBoxAdv stores ids as text (Mono matches no Integer)
        ' Set only when the user's company differs from the fixed name; the fragment excludes one
        ' level1 value.
        If Utilities.ApplicationEmpresaUser <> "DORVANEX" Then
            whereBCGuser = " and level1 <> 'DORVANEX PROD'"
        End If
        TS_CKBX_LOGO.Checked = True ' show logo by default
        ' SelectedValue is text here and is converted to the Integer parameter. If nothing is
        ' selected, Populate_Simulacion still refreshes the trade-area button, then leaves at its
        ' SelectedIndex check.
        Populate_Simulacion(loadTacticID, cbo_Prod.ComboBox.SelectedValue)
        Utilities.Called_From_ProcessTactic = False

        ToolTip1.ShowAlways = True
        ToolTip1.ReshowDelay = 10
        ToolTip1.AutomaticDelay = 100
        ' These model handlers are attached once per Load. From then on each cell query, column
        ' width and row height request of the grid goes through this form's methods.
        AddHandler GridDataBoundGrid1.Model.QueryCellInfo, _
      New GridQueryCellInfoEventHandler(AddressOf Model_QueryCellInfo)
        AddHandler GridDataBoundGrid1.Model.QueryColWidth, AddressOf GetColWidth
        AddHandler GridDataBoundGrid1.Model.QueryRowHeight, AddressOf GetRowHeight

        Me.StartPosition = FormStartPosition.CenterScreen
        ' Base styles: bold column headers, size 8 standard cells, numbered row headers drawn as
        ' headers, and a black bold size 9 header style.
        GridDataBoundGrid1.Model.BaseStylesMap("Column Header").StyleInfo.Font.Bold = True
        Dim myStyle As GridStyleInfo = GridDataBoundGrid1.Model.BaseStylesMap("Standard").StyleInfo

        myStyle.Font.Size = 8
        GridDataBoundGrid1.Model.BaseStylesMap("Row Header").StyleInfo.CellType = "Header"
        GridDataBoundGrid1.Model.Options.NumberedRowHeaders = True
        Dim myHeaderStyle As GridStyleInfo = GridDataBoundGrid1.BaseStylesMap("Header").StyleInfo
        myHeaderStyle.TextColor = Color.Black
        myHeaderStyle.Font.Bold = True
        myHeaderStyle.Font.Size = 9
        ' MultiExtended lets the user pick several rows with Shift and Ctrl. The trade-area button
        ' and the blink timer both read those selections.
        GridDataBoundGrid1.ListBoxSelectionMode = SelectionMode.MultiExtended

        ' Lets the user choose which bound columns the grid shows.
        Dim fieldChooser As New GridDataBoundFieldChooser()
        fieldChooser.WireGrid(GridDataBoundGrid1)


    End Sub
    ''' <summary>
    ''' Sets the window title, then repopulates. Populate_Simulacion sets the title again from
    ''' TACTIC_DESC, so that text is what stays.
    ''' </summary>
    Public Sub Simulacion()
        If Utilities.Called_From_ProcessTactic Then
            Me.Text = "Tactic Results: " & Utilities.Archivo_Source
            Utilities.Called_From_ProcessTactic = False
        Else
            Me.Text = "Tactic Results: " & BD.queryDataSet("Select TACTIC_DESC FROM TACTIC WHERE TACTIC_ID=" & loadTacticID & ";").Tables(0).Rows(0)(0)
        End If
        Populate_Simulacion(loadTacticID, cbo_Prod.ComboBox.SelectedValue)

    End Sub
    ''' <summary>
    ''' Rebuilds dt for the tactic and product in three steps: the main result query, the extra "RB"
    ''' rows, and binding the grid with its layout and a form height sized to the row count.
    ''' </summary>
    Public Sub Populate_Simulacion(ByVal mytacticid As Integer, ByVal prodID As Integer)

        ' The trade-area button shows only when the tactic has exactly one outlet in OUTL_TAC,
        ' because savePoly files the hull under that single outlet.
        Dim dt3 As DataTable = BD.QueryView("Select outl_id, P1_BR_NAME, OUTL_NAME from (OUTL_TAC)" & _
                                            " Where Tactic_ID=" & mytacticid)
        If dt3.Rows.Count() <> 1 Then
            StatusStripButton1.Visible = False
        Else
            myOUTLtacConvex = dt3.Rows(0)(0)
            MyBrandTacConvex = dt3.Rows(0)(1)
            MyNameTacConvex = dt3.Rows(0)(2)
            StatusStripButton1.Visible = True
        End If
        ' With no product selected it stops here, and the grid keeps whatever it was bound to
        ' before.
        If cbo_Prod.ComboBox.SelectedIndex = -1 Then Exit Sub


        Dim strQuery As String

        Dim simulation_factor As Double = 1
        If TS_CKBX_USDOLLAR.Checked Then
            simulation_factor = 1
        End If
        ' This text is pasted into the SQL and multiplied into every volume. With "1/365" the
        ' database divides, so a yearly Loc Vol of 36500 comes back as Round(100,0) = 100.
        Dim Daily_yearly As String = "1"
        ' Rows(0) assumes the TACTIC row exists. Only rows with ABS(Diff) above this limit pass
        ' the main query; with a limit of 50, a Diff of -60 shows and a Diff of 50 does not.
        Dim volumeLimit As Integer = BD.QueryView("Select VOLUME_LIMIT from TACTIC Where Tactic_ID=" & mytacticid).Rows(0)(0)
        If TS_CKBX_DAILY.Checked Then
            Daily_yearly = "1/365"
        End If
        Dim strDaily_yearly As String = Daily_yearly
        Dim whereCondition As String = ""
        ' The combined "GAS & DSL" entry and the JPCST model both list products 1 and 2, whatever
        ' prodID holds.
        If cbo_Prod.ComboBox.Text = "GAS & DSL" Or Utilities.Model = "JPCST" Then
            whereCondition = "VVSR_TAC.Ref_Prod=1 or VVSR_TAC.Ref_Prod=2"
        Else
            whereCondition = "VVSR_TAC.Ref_Prod=" & prodID
        End If

        Dim oper_cod As String = ""


        ' Names the LK lookup group that the LEFT JOIN uses to turn TYPE_OF_OPERATION codes into
        ' labels. The label column is picked by Utilities.Language.
        oper_cod = "TYPE_OF_OPERATION"
        Me.Text = "Tactic Results: " & BD.QueryView("Select TACTIC_DESC from TACTIC Where Tactic_ID= " & loadTacticID).Rows(0)(0)


        ' Backquoted aliases and if() are MySQL syntax. "L" is an empty placeholder that
        ' Model_QueryCellInfo fills with a logo. ABS_Delta is the absolute rounded Diff, kept only
        ' for sorting. "%" is Diff over Survey_Vol times 100, so Diff -20 with survey 80 gives
        ' -25, and a zero survey gives 100. A row passes when S is not "B" or Diff is non-zero,
        ' when its Diff is above the volume limit, and when its product matches.
        strQuery = "SELECT '' as L, VVSR_TAC.OUTL_ID As DORVANEX, VVSR_TAC.BR_Name as Brand, VVSR_TAC.OUTL_NAME as Name,  " & _
        "LK." & Utilities.Language & " as 'T Oper', TAC_DESCRIPTION.Abbrev as S, PRODS.Abreviacion AS Prod, " & _
        " Round(VVSR_TAC.LOC_Vol*" & strDaily_yearly & ",0) as `Loc Vol`, " & _
                " Round(VVSR_TAC.FL_VOL*" & strDaily_yearly & ",0) as `Fac Vol`, Round(VVSR_TAC.BRD_VOL*" & strDaily_yearly & ",0) as `Brand Vol`, " & _
                "Round(VVSR_TAC.PRICE_VOL*" & strDaily_yearly & ",0) as `Price Vol`, Round(VVSR_TAC.OPER_VOL*" & strDaily_yearly & ",0) as `Oper Vol`, " & _
                " Round(VVSR_TAC.CALC_AFT_CIERRE*" & strDaily_yearly & ",0) as `Calc Vol`, Round(VVSR_TAC.Diff*" & strDaily_yearly & ",0) as Diff, " & _
                " if(VVSR_TAC.Survey_Vol=0,100, Round((VVSR_TAC.Diff/VVSR_TAC.Survey_Vol)*100,0)) as `%`, " & _
                " VVSR_TAC.DMD_SCR as `DMD SCR`, VVSR_TAC.TRAFFIC_SCR as `Traffic SCR`, VVSR_TAC.FAC_SCR as `FAC SCR`, " & _
                " VVSR_TAC.BA_SCR as `BA SCR`, round(VVSR_TAC.BC_SCR,2) as `BC SCR`, " & _
                " VVSR_TAC.PRICE_SCR as `Price SCR`, VVSR_TAC.MERCH_SCR as `Merch SCR`, Round(VVSR_TAC.AREA_SCR,0) as `AREA SCR`, " & _
                " Round(VVSR_TAC.Oper_SCR,0)  as `OPER SCR`, " & _
                 " if(round(VVSR_TAC.Diff,0)<0,round(VVSR_TAC.Diff,0)*-1, Round(VVSR_TAC.Diff,0)) As ABS_Delta " & _
                 "FROM (VVSR_TAC INNER JOIN PRODS ON VVSR_TAC.Ref_Prod = PRODS.Ref_Prod) INNER JOIN TAC_DESCRIPTION ON VVSR_TAC.Tac_Type = TAC_DESCRIPTION.Code " & _
                " left join LK on (LK.LK_GRP_NAME ='" & oper_cod & "' and LK.BASE_CODE=VVSR_TAC.TYPE_OF_OPERATION) " & _
                 " Where (((TAC_DESCRIPTION.Abbrev<>""B"") or (Diff <>0)) and ABS(Diff)>" & volumeLimit & " and (" & whereCondition & ")) " & _
                 "AND VVSR_TAC.TACTIC_ID=" & mytacticid & " ORDER BY VVSR_TAC.Tac_Type DESC , abs(VVSR_TAC.Diff) DESC;"
        ' Each run replaces dt outright, so rows from an earlier run never carry over.
        dt = BD.queryDataTable(strQuery)

        Dim tmprwb As DataTable = New DataTable
        ' SelectedValue is text and is compared with 5 by VB conversion. The combined product
        ' skips these rows.
        If cbo_Prod.ComboBox.SelectedValue <> 5 Then

            ' Adds outlets with Tac_Type 1 from VVSR, tagged "RB". These rows skip the volume
            ' limit and the S filter of the main query; rbVol gives their volumes its daily factor.
            strQuery = "SELECT OUTL_TAC.Tac_Type, GET_LK(VVSR_TAC.TYPE_OF_OPERATION, " & If(Utilities.Language = "Spanish", 1, 2) & ",'TYPE_OF_OPERATION') as 'T Oper', VVSR.*, ""B"" as S , VVSR_TAC.Diff " & _
                "FROM (OUTL_TAC INNER JOIN VVSR ON OUTL_TAC.OUTL_ID = VVSR.OUTL_ID) " & _
                " INNER JOIN VVSR_TAC ON (VVSR.Ref_Prod = VVSR_TAC.Ref_Prod) AND (OUTL_TAC.OUTL_ID = VVSR_TAC.OUTL_ID) AND (OUTL_TAC.TACTIC_ID = VVSR_TAC.TACTIC_ID) " & _
                "Where  OUTL_TAC.Tac_Type=1 and VVSR.Ref_Prod=" & prodID & " AND VVSR_TAC.TACTIC_ID=" & mytacticid & " ;"
            tmprwb = BD.queryDataTable(strQuery)
            ' A DBNull volume passes through unchanged. With the daily box checked, 36500 becomes
            ' DORVANEXRound(100, 0).
            Dim rbVol = Function(v As Object) If(TS_CKBX_DAILY.Checked AndAlso Not IsDBNull(v), LA_DEMAND.DORVANEXRound(v / 365, 0), v)
            If tmprwb.Rows.Count > 0 Then
                For idx As Integer = 0 To tmprwb.Rows.Count - 1
                    ' NewRow gives the row dt's columns. Columns not assigned below, such as Diff
                    ' and "%", stay DBNull. Names like "PROD" and "TRAFFIC SCR" still resolve,
                    ' because DataRow lookup falls back to a case-insensitive match.
                    Dim dr3 As DataRow = dt.NewRow
                    Dim tmpRow As DataRow = tmprwb.Rows(idx)


                    dr3("L") = ""
                    dr3("DORVANEX") = tmpRow("OUTL_ID")
                    dr3("Brand") = tmpRow("BR_Name")
                    dr3("S") = "RB"

                    dr3("PROD") = Utilities.Nombre_Productos(tmpRow("Ref_Prod"))
                    dr3("Name") = tmpRow("OUTL_Name")
                    dr3("T Oper") = tmpRow("T Oper")
                    dr3("Loc Vol") = rbVol(tmpRow("Loc_Vol"))
                    dr3("Fac Vol") = rbVol(tmpRow("FL_Vol"))
                    dr3("Brand Vol") = rbVol(tmpRow("BRD_Vol"))
                    dr3("Price Vol") = rbVol(tmpRow("PRICE_Vol"))
                    dr3("Oper Vol") = rbVol(tmpRow("OPER_Vol"))
                    dr3("Calc Vol") = rbVol(tmpRow("CALC_Vol"))
                    ' A negative Diff is negated, so -30 gives 30. The value feeds the same sort as
                    ' the query rows.
                    dr3("ABS_Delta") = Honduras_Var.IIf(Class1.NZ(tmpRow("Diff"), 0) < 0, LA_DEMAND.DORVANEXRound(Class1.NZ(tmpRow("Diff"), 0), 0) * (-1), LA_DEMAND.DORVANEXRound(Class1.NZ(tmpRow("Diff"), 0), 0))
                    ' Scores are copied in the main query's rounding: OPER and AREA to whole
                    ' numbers, BC to two decimals, the rest as they are.
                    dr3("DMD SCR") = tmpRow("DMD_Scr")
                    dr3("TRAFFIC SCR") = tmpRow("Traffic_Scr")
                    dr3("MERCH SCR") = tmpRow("Merch_Scr")
                    dr3("OPER SCR") = LA_DEMAND.DORVANEXRound(tmpRow("Oper_Scr"), 0)
                    dr3("AREA SCR") = LA_DEMAND.DORVANEXRound(tmpRow("Area_Scr"), 0)
                    dr3("PRICE SCR") = tmpRow("Price_Scr")
                    dr3("BA SCR") = tmpRow("BA_Scr")
                    dr3("BC SCR") = LA_DEMAND.DORVANEXRound(tmpRow("BC_Scr"), 2)
                    dr3("FAC SCR") = tmpRow("Fac_Scr")
                    dt.Rows.Add(dr3)
                Next
            End If
        End If


        ' Sorted by absolute delta, largest first, then by outlet ID, so the RB rows mix into the
        ' query rows by size. This order overrides the SQL ORDER BY in what the grid shows. sort2
        ' is empty, so the formatted string ends in a space.
        Dim sort1 As String = "ABS_Delta Desc, DORVANEX"
        Dim sort2 As String = ""
        Dim A As String = "{0} {1}"

        dt.DefaultView.Sort = String.Format(A, sort1, sort2)
        GridDataBoundGrid1.SuspendLayout()
        With Me.GridDataBoundGrid1

            ' Clearing DataSource first makes the binder rebuild its columns from the new table
            ' rather than keep the old column set.
            .DataSource = Nothing
            .DataSource = dt
            .CellToolTip.Active = True

            ' Exactly one of logo and brand text is visible, the same rule as in
            ' ShowLogo_CheckedChanged.
            If TS_CKBX_LOGO.Checked Then
                GridDataBoundGrid1.Model.Cols.Hidden("L") = False
                GridDataBoundGrid1.Model.Cols.Hidden("Brand") = True
            ElseIf Not TS_CKBX_LOGO.Checked Then
                GridDataBoundGrid1.Model.Cols.Hidden("L") = True
                GridDataBoundGrid1.Model.Cols.Hidden("Brand") = False
            End If
            ' ABS_Delta exists only to drive the sort and is never shown.
            GridDataBoundGrid1.Model.Cols.Hidden("ABS_Delta") = True
            ' The Prod column shows only when several products can appear, which happens for the
            ' combined entry and for JPCST.
            If cbo_Prod.ComboBox.SelectedValue = 5 Or Utilities.Model = "JPCST" Then
                GridDataBoundGrid1.Model.Cols.Hidden("Prod") = False
                GridDataBoundGrid1.Model.ColWidths("Prod") = 40
            Else
                GridDataBoundGrid1.Model.Cols.Hidden("Prod") = True
            End If

            If Utilities.Model = "JPCST" Then
                GridDataBoundGrid1.Model.Cols.Hidden("T Oper") = False

            End If
            .AllowResizeToFit = False   'Fit on the Grid 

            .DefaultRowHeight = 23 ' Sets the DefaultRowHeight
            .DefaultColWidth = 50 ' Sets the DefaultColWidth

            ' Runs on the first populate and again after a logo toggle. Widths, styles and header
            ' translation are applied once, then the visible columns are stretched to the grid
            ' width.
            If col_size_formating = True Then

                .Model.RowHeights(0) = 38 ' Sets the RowHeight[0]
                .Model.ColWidths(0) = 32 ' Sets the ColWidth[0]

                .Model.ColWidths("L") = 28
                .Model.ColWidths("Brand") = 80
                .Model.ColWidths("DORVANEX") = 40
                .Model.ColWidths("T Oper") = 55
                .Model.ColWidths("S") = 35
                .Model.ColWidths("%") = 45
                .Model.ColWidths("Name") = 160
                .Model.ColWidths("Calc Vol") = 63
                .Model.ColWidths("Loc Vol") = 63
                .Model.ColWidths("Fac Vol") = 63
                .Model.ColWidths("Brand Vol") = 63
                .Model.ColWidths("Price Vol") = 60
                .Model.ColWidths("Oper Vol") = 60
                .Model.ColWidths("Traffic SCR") = 53
                .Model.ColWidths("OPER SCR") = 53


                .ThemesEnabled = False  'apply Regular style..
                .GridVisualStyles = GridVisualStyles.SystemTheme
                .Model.Options.DefaultGridBorderStyle = GridBorderStyle.Standard
                .Model.Options.NumberedRowHeaders = True
                .Model.Options.WrapCellBehavior = GridWrapCellBehavior.WrapRow

                Dim j As Integer
                ' Loops over dt.Columns.Count, so it relies on the binder holding one internal
                ' column per dt column in the same order. Each header becomes its translated text
                ' and each column is centred.
                For j = 0 To dt.Columns.Count - 1
                    .Binder.InternalColumns(j).HeaderText = Utilities.Translated_Str(.Binder.InternalColumns(j).HeaderText)
                    GridDataBoundGrid1.Binder.InternalColumns(j).StyleInfo.HorizontalAlignment = GridHorizontalAlignment.Center
                Next
                GridDataBoundGrid1.BorderStyle = BorderStyle.FixedSingle
                GridDataBoundGrid1.GridLineColor = Color.Black
                GridDataBoundGrid1.Refresh()
                ' Cleared before fit_cols_to_form, so later refreshes keep the user's widths until
                ' a logo toggle sets the flag again.
                col_size_formating = False
                fit_cols_to_form()
            End If
            Dim form_height As Integer
            ' Above 35 rows the form is capped and the grid scrolls. With a row height of 23 that
            ' gives 15 + 805 plus the status strip. Ten rows give 230 + status strip + 76.
            If GridDataBoundGrid1.Model.RowCount > 35 Then

                form_height = 15 + 35 * GridDataBoundGrid1.DefaultRowHeight + StatusStripEx1.Height ' 35 rows to show after that it becomes scrollable 
            Else
                form_height = GridDataBoundGrid1.Model.RowCount * GridDataBoundGrid1.DefaultRowHeight + StatusStripEx1.Height + 76

            End If


            Me.Height = form_height
            GridDataBoundGrid1.Refresh()
            GridDataBoundGrid1.Parent.Refresh()
        End With
        ' Hides the empty area below the last data row.
        GridDataBoundGrid1.Model.Options.DisplayEmptyRows = False
        GridDataBoundGrid1.ResumeLayout(True)
        dt.Dispose()

    End Sub

    ''' <summary>
    ''' Scales every visible column so the widths together fill the grid's client width. Binder
    ''' column i is grid column i + 1, because grid column 0 is the row header.
    ''' </summary>
    Private Sub fit_cols_to_form()
        ' Starting at 0.5 keeps the divisor above zero when every column is hidden. The check
        ' below subtracts the 0.5 again.
        Dim full_width As Double = 0.5 ' slack allowed by syncfusion
        Dim visible_columns As Integer = 0
        Dim hidden_columns As Integer = 0

        For i As Integer = 0 To GridDataBoundGrid1.Model.ColCount - 1
            If GridDataBoundGrid1.Binder.InternalColumns(i).Hidden = False Then
                full_width += GridDataBoundGrid1.Model.ColWidths(i + 1)
                visible_columns += 1
            Else
                hidden_columns += 1
            End If

        Next

        If full_width - 0.5 = GridDataBoundGrid1.ClientSize.Width Then Exit Sub
        Dim cols_to_fit As Integer = dt.Columns.Count

        ' Each width is multiplied by client width over the total. Widths 100 and 300 (total
        ' 400.5) in an 800-pixel grid become CInt(199.75) = 200 and CInt(599.25) = 599.
        For i As Integer = 0 To GridDataBoundGrid1.Model.ColCount - 1
            If GridDataBoundGrid1.Binder.InternalColumns(i).Hidden = False Then
                GridDataBoundGrid1.Model.ColWidths(i + 1) = CInt(GridDataBoundGrid1.Model.ColWidths(i + 1) * GridDataBoundGrid1.ClientSize.Width / full_width)
            End If
        Next

    End Sub
    Private Sub CopyPasteButtom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Copies the current grid selection to the clipboard through the grid's own cut-and-paste
        ' model.
        GridDataBoundGrid1.Model.CutPaste.Copy()

    End Sub

    ''' <summary>
    ''' Copies part of the form's on-screen pixels into formImage, a bitmap 53 pixels narrower and
    ''' 95 shorter than the form.
    ''' </summary>
    Private Sub GetFormImageNoTitle()
        Dim g As Graphics
        Dim hDCDest As IntPtr, hDCSrc As IntPtr
        g = Me.CreateGraphics()
        Dim formSize As System.Drawing.Size = Me.Size
        formImage = New System.Drawing.Bitmap(formSize.Width - 53, formSize.Height - 95, g)

        Dim destinationGraphics As System.Drawing.Graphics
        destinationGraphics = System.Drawing.Graphics.FromImage(formImage)

        hDCDest = g.GetHdc()        'get a handle to the destination DC
        hDCSrc = destinationGraphics.GetHdc() 'get a handle to the source DC
        Dim horizontalBorderThickness As Integer
        Dim verticalBorderThickness As Integer
        Dim nonClientAreaHeight As Integer

        ' hDCDest holds the form's DC and is the copy source. hDCSrc holds the bitmap's DC and is
        ' the target. The copy starts 50 pixels down the form and lands 5 pixels left in the
        ' bitmap.
        horizontalBorderThickness = Me.Width - Me.ClientRectangle.Width
        verticalBorderThickness = Me.Height - Me.ClientRectangle.Height
        nonClientAreaHeight = horizontalBorderThickness \ 2
        Dim distanceFromTop As Integer = verticalBorderThickness - nonClientAreaHeight
        'do the BLT (copy) into the DC of the bitmap from the DC of the form
        BitBlt(hDCSrc, -5, 0, Me.ClientRectangle.Width, ClientRectangle.Height, hDCDest, 0, 50, SRCCOPY)

        g.ReleaseHdc(hDCDest)    'release the destination DC
        destinationGraphics.ReleaseHdc(hDCSrc) 'release the source DC
    End Sub
    ''' <summary>
    ''' Releases a COM object's reference, then forces a garbage collection whether or not the
    ''' release threw.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Changes the height by one pixel and refreshes so the grid is freshly painted on screen
    ''' before its pixels are read. The image goes to the clipboard, then the height goes back.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Height += 1
        Me.Refresh()
        Me.Activate()
        Dim bmp As Bitmap = CaptureControl(Me.GridDataBoundGrid1)

        Clipboard.Clear()
        Clipboard.SetImage(bmp)
        Me.Height -= 1
        Me.Refresh()

    End Sub
    ''' <summary>
    ''' Copies what the control currently shows on screen, so the control must be visible and
    ''' uncovered. The nested Finally blocks release both device contexts even if BitBlt throws.
    ''' </summary>
    Public Function CaptureControl(ByVal c As Control) As Bitmap
        Dim adjustPrct As Double = 30
        Dim bmp As New Bitmap(c.Width - 0, c.Height)
        Dim bmp2 As Bitmap

        Using g As Graphics = c.CreateGraphics()
            Using g2 As Graphics = Graphics.FromImage(bmp)
                Dim dc As IntPtr = g.GetHdc
                Try
                    Dim dc2 As IntPtr = g2.GetHdc
                    Try
                        BitBlt(dc2, 0, 0, c.Width, c.Height, dc, 0, 0, SRCCOPY)
                    Finally
                        g2.ReleaseHdc(dc2)
                    End Try
                Finally
                    g.ReleaseHdc(dc)
                End Try
            End Using
        End Using
        Return bmp
    End Function

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Swaps the logo column and the brand text column. The flag set at the end makes the next
    ''' populate reapply the fixed widths and refit the columns.
    ''' </summary>
    Private Sub ShowLogo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_CKBX_LOGO.CheckedChanged

        If TS_CKBX_LOGO.Checked Then
            GridDataBoundGrid1.Model.Cols.Hidden("L") = False
            GridDataBoundGrid1.Model.Cols.Hidden("Brand") = True
            GridDataBoundGrid1.Model.ColWidths("L") = 30

        ElseIf Not TS_CKBX_LOGO.Checked Then
            GridDataBoundGrid1.Model.Cols.Hidden("L") = True
            GridDataBoundGrid1.Model.Cols.Hidden("Brand") = False
            GridDataBoundGrid1.Model.ColWidths("Brand") = 80

        End If
        GridDataBoundGrid1.Refresh()
        col_size_formating = True

    End Sub

    ''' <summary>
    ''' Builds an SQL IN list from column 2 (outlet ID) of every selected row, so rows holding 101
    ''' and 205 give "(101,205)". With no selection the list is "()". Any error from the query or
    ''' the hull is shown in the Catch message box.
    ''' </summary>
    Private Sub StatusStripButton1_Click_1(sender As Object, e As EventArgs) Handles StatusStripButton1.Click

        Try
            Dim str As String = "("

            Dim rowRanges As GridRangeInfoList = GridDataBoundGrid1.Selections.GetSelectedRows(True, False)
            For Each r As GridRangeInfo In rowRanges
                For i As Integer = r.Top To r.Bottom
                    Dim tmpOutlID = GridDataBoundGrid1(i, 2).CellValue
                    If str.Length = 1 Then
                        str = str & tmpOutlID

                    Else
                        str = str & "," & tmpOutlID
                    End If

                Next
            Next
            str = str & ")"
            ' The UNION takes coordinates from OUTL for outlets outside this tactic and from
            ' OUTL_TAC for the tactic's own outlets, so moved tactic outlets use their tactic
            ' position.
            Dim dtPoly As DataTable = BD.queryDataTable("Select OUTL_TABLE.LATY_NUM, OUTL_TABLE.LONX_NUM, OUTL_TABLE.OUTL_ID " &
                                                        "From   (  SELECT OUTL_ID, LATY_NUM, LONX_NUM, P1_BR_NAME FROM OUTL " &
                                                        " WHERE OUTL_ID NOT IN (SELECT OUTL_ID FROM OUTL_TAC WHERE TACTIC_ID=" & loadTacticID & ") " &
                                                        " UNION " &
                                                        " SELECT OUTL_ID, LATY_NUM, LONX_NUM, P1_BR_NAME FROM OUTL_TAC " &
                                                        " WHERE OUTL_ID AND TACTIC_ID=" & loadTacticID & " ) As OUTL_TABLE " &
                                                        "Where OUTL_TABLE.OUTL_ID in " & str & ";")
            ' The hull of the selected points is stored under the tactic's single outlet, which
            ' Populate_Simulacion captured when it made this button visible.
            Dim tmpPoly As List(Of GMap.NET.PointLatLng) = Utilities.Create__ConvexHull(dtPoly, False)
            savePoly(myOUTLtacConvex, tmpPoly)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Creates or replaces the trade area of one outlet: the AREAS row, one AREAS_COORDINATES row
    ''' per hull point, then a MySQL geometry in Bounds. An Integer ID converts to this String, and
    ''' a zero Length converts to False, which skips everything.
    ''' </summary>
    Sub savePoly(ByVal inputOutl_ID As String, ByVal poly As List(Of GMap.NET.PointLatLng))
        If inputOutl_ID.Length Then
            Dim dtAreaID As DataTable = BD.QueryView("select max(AREA_ID) from AREAS")
            ' The new ID is the table's maximum plus 1. An empty AREAS table gives a NULL maximum,
            ' which NZ turns into 0, so the first area gets 1.
            Dim areaID As Integer = Class1.NZ(dtAreaID.Rows(0)(0), 0) + 1
            Dim resp As MsgBoxResult
            Dim dtOUTL_TAC As DataTable = BD.QueryView("select count(*) from AREAS where OUTL_ID=" & inputOutl_ID)
            If dtOUTL_TAC.Rows(0)(0) > 0 Then
                resp = MsgBox("The area associated to this ID already exist, do you want to override it? ", vbYesNo + vbDefaultButton2, " Notification ")
                ' Overriding reuses the existing AREA_ID and clears its area row, coordinates and
                ' outlet links before the rows below are written. Answering No leaves everything
                ' unchanged.
                If resp = vbYes Then
                    areaID = BD.QueryView("Select AREA_ID from AREAS where OUTL_ID=" & inputOutl_ID).Rows(0)(0)
                    BD.QueryDelete("Delete from AREAS_COORDINATES where Area_ID=" & areaID)
                    BD.QueryDelete("Delete from AREAS_OUTL where Area_ID=" & areaID)
                    BD.QueryDelete("Delete from AREAS where Area_ID=" & areaID)

                Else
                    Exit Sub

                End If

            End If

            ' Backslashes are doubled first, then single quotes, so the text fits inside a MySQL
            ' quoted literal: O'Neil becomes O''Neil, and a\b becomes a\\b.
            Dim safeName As String = Replace(Replace(MyNameTacConvex, "\", "\\"), "'", "''")
            Dim safeBrand As String = Replace(Replace(MyBrandTacConvex, "\", "\\"), "'", "''")
            BD.QueryInsert("insert into AREAS(AREA_ID, OUTL_ID, Deletable, Area_Name, LEVEL1, LEVEL2, Tactic_ID) values (" & areaID & "," & inputOutl_ID & ",1,'" & safeName & "','Trade Areas','" & safeBrand & "'," & loadTacticID & ");")

            ' seqNum counts from 1 in hull order. The Bounds update below joins the points in that
            ' order. Lat and Lng use the invariant culture, so a comma-decimal locale still writes
            ' 19.43, not 19,43.
            Dim contador As Integer = 1
            For Each p In poly
                BD.QueryInsert("insert into AREAS_COORDINATES(seqNum, lat,lon,Area_ID) values (" & contador & "," & p.Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & p.Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & areaID & ")")
                contador += 1
            Next
            ' Raises group_concat_max_len so a long point list isn't cut at MySQL's default limit.
            ' It then builds WKT text "POLYGON((lat lon,lat lon,...))" in SeqNum order and stores
            ' the parsed polygon in the area's Bounds. All of this is sent in one batch.
            Dim strSQL As String = "SET group_concat_max_len=4294967295; " &
            " SET @ID=" & areaID & "; " &
            "Update AREAS " &
            " Set Bounds=( Select " &
            "  ST_PolygonFromText(concat('POLYGON((', GROUP_CONCAT(Lat , ' ' , Lon ORDER BY SeqNum) ,'))' ) ) " &
            " From(AREAS_COORDINATES) " &
            " Where(AREA_ID = @ID) " &
            " Group by  AREAS_COORDINATES.AREA_ID) " &
            " where AREA_ID=@ID;"
            BD.ExecuteQuerytAlter(strSQL)

            MsgBox("Finished creating Trade Area")
        End If

    End Sub
    Private Sub butSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub butDrawSelectedZone_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Applies the chosen font to the grid control.
        FontDialog1.Font = GridDataBoundGrid1.Font
        If FontDialog1.ShowDialog() = DialogResult.OK Then
            GridDataBoundGrid1.Font = FontDialog1.Font
            Dim stylecol(GridDataBoundGrid1.Model.ColCount - 1) As GridStyleInfo
            For i As Integer = 0 To GridDataBoundGrid1.Model.ColCount - 1
                stylecol(i) = New GridStyleInfo(CType(GridDataBoundGrid1.Binder.InternalColumns(i).StyleInfo.Store.Clone(), GridStyleInfoStore))

                stylecol(i).Font.Size = FontDialog1.Font.Size


            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs every 500 ms. Only the Checked state blinks; Unchecked and Indeterminate both clear the
    ''' outlines and stop the timer through StopBlink.
    ''' </summary>
    Private Sub blink_ck(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Holds the outlet IDs of the selected rows. It starts with 201 zeroed slots and grows by
        ' one slot each time the selection goes past them. Slots past the selected count stay 0.
        Dim myArr_Outlet(200) As Integer
        Dim k As Integer = 0

        If TS_CKBX_BLINK.CheckState = CheckState.Checked Then

            Dim rowRanges As GridRangeInfoList = GridDataBoundGrid1.Selections.GetSelectedRows(True, False)

            For Each r As GridRangeInfo In rowRanges
                For i As Integer = r.Top To r.Bottom
                    ' Column 2 holds the outlet ID, the same column the trade-area and right-click
                    ' handlers read.
                    Dim tmpOutlID As Integer = GridDataBoundGrid1(i, 2).CellValue
                    If k > myArr_Outlet.Length - 1 Then ReDim Preserve myArr_Outlet(k)
                    myArr_Outlet(k) = tmpOutlID
                    k += 1
                Next
            Next
            k -= 1
            For mysql As Integer = 0 To Outlet_Overlay.Markers.Count - 1
                ' The marker Tag is split on "|", and its second field is compared with each
                ' selected ID through VB conversion. Each match toggles that marker's outline, so
                ' on alternate 500 ms ticks the outline is drawn and then removed, which makes the
                ' marker blink.
                Dim singleValue() As String = Outlet_Overlay.Markers(mysql).Tag.Split("|")
                For vamos As Integer = 0 To myArr_Outlet.Length - 1
                    If singleValue(1) = myArr_Outlet(vamos) Then
                        Blink_OUTLET(mysql)
                    End If
                Next
            Next
        Else
            StopBlink()
        End If

    End Sub

    ''' <summary>
    ''' Toggles the black outline of an image marker. The old pen is disposed before the reference
    ''' is dropped. Other marker types are skipped, but the map is still redrawn.
    ''' </summary>
    Private Sub Blink_OUTLET(ByVal v As Integer)
        ' Give color to outline
        If TypeOf Outlet_Overlay.Markers(v) Is GMapMarkerImage Then
            Dim mkrImage As GMapMarkerImage = TryCast(Outlet_Overlay.Markers(v), GMapMarkerImage)
            If mkrImage.OutPen Is Nothing Then
                mkrImage.OutPen = New Pen(Brushes.Black, 2)
            Else
                mkrImage.OutPen.Dispose()
                mkrImage.OutPen = Nothing
            End If
        End If

        _myBCGmap.Refresh()
    End Sub

    ''' <summary>
    ''' Any change of the checkbox starts the timer. When the box is unchecked, the next tick finds
    ''' it not Checked and calls StopBlink.
    ''' </summary>
    Private Sub blink_Click_1(sender As Object, e As EventArgs) Handles TS_CKBX_BLINK.CheckedChanged
        Timer1.Interval = 500
        Timer1.Start()

    End Sub
    ''' <summary>
    ''' Starts the same 500 ms timer. Which outlets blink is read from the grid selection at each
    ''' tick, not from the argument.
    ''' </summary>
    Public Sub startblink(OUT_NUM As Integer)
        Timer1.Interval = 500
        Timer1.Start()
    End Sub
    ''' <summary>
    ''' The timer is stopped before the outlines are cleared, so no later tick draws them back.
    ''' Every image marker with a pen loses it, and the map is redrawn.
    ''' </summary>
    Public Sub StopBlink()
        Timer1.Stop()

        For Each mkr As GMapMarker In Outlet_Overlay.Markers
            If TypeOf mkr Is GMapMarkerImage Then
                Dim mkrImage As GMapMarkerImage = TryCast(mkr, GMapMarkerImage)
                If mkrImage.OutPen IsNot Nothing Then
                    mkrImage.OutPen.Dispose()
                    mkrImage.OutPen = Nothing

                End If
            End If
        Next

        _myBCGmap.Refresh()

    End Sub
    ''' <summary>
    ''' Gives every data column an equal share of the width left after the row header. A 1000-pixel
    ''' grid with a 32-pixel header and 20 columns gives 968 / 20 = 48.4, stored as 48.
    ''' </summary>
    Private Sub GetColWidth(ByVal sender As Object, ByVal e As GridRowColSizeEventArgs)
        If proportionalCellSizing Then
            If e.Index > 0 Then
                e.Size = (GridDataBoundGrid1.ClientRectangle.Width - GridDataBoundGrid1.Model.ColWidths(0)) / GridDataBoundGrid1.Model.ColCount
                e.Handled = True
            End If
        End If
    End Sub ' GetColWidth

    ''' <summary>
    ''' Gives every data row an equal share of the height left after the header row, in the same way
    ''' as GetColWidth.
    ''' </summary>
    Private Sub GetRowHeight(ByVal sender As Object, ByVal e As GridRowColSizeEventArgs)
        If proportionalCellSizing Then
            If e.Index > 0 Then
                e.Size = (GridDataBoundGrid1.ClientRectangle.Height - GridDataBoundGrid1.Model.RowHeights(0)) / GridDataBoundGrid1.Model.RowCount
                e.Handled = True
            End If
        End If
    End Sub ' GetRowHeight

    ''' <summary>
    ''' Repaints the grid on every form layout and resize so its cell styles are redrawn at the new
    ''' size.
    ''' </summary>
    Private Sub Form1_Layout(ByVal sender As Object, ByVal e As LayoutEventArgs) Handles MyBase.Layout
        GridDataBoundGrid1.Refresh()
    End Sub
    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize
        GridDataBoundGrid1.Refresh()
    End Sub

    ''' <summary>
    ''' Runs for every cell the grid paints. Odd data rows get a light blue band. "#,###" shows
    ''' 1234567 as 1,234,567 and shows 0 as blank. Diff and "%" turn red when negative and blue
    ''' otherwise.
    ''' </summary>
    Private Sub gridDataBoundGrid1_PrepareViewStyleInfo(ByVal sender As Object, ByVal e As GridPrepareViewStyleInfoEventArgs) Handles GridDataBoundGrid1.PrepareViewStyleInfo
        If e.RowIndex > 0 AndAlso e.ColIndex > 0 Then

            If e.RowIndex Mod 2 = 1 Then
                If e.RowIndex Mod 2 = 1 Then
                    e.Style.BackColor = Color.LightBlue
                End If
                e.Style.VerticalAlignment = GridVerticalAlignment.Middle
                e.Style.Format = "#,###"
            End If

        End If
        If e.RowIndex = 0 AndAlso e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("OPER SCR") Then
            e.Style.CellTipText = If(Utilities.Language = "Spanish", "Var Oper", "Var Oper")
        End If
        If e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("BC SCR") Then
            e.Style.Format = "#.##"
        End If

        If e.RowIndex > 0 AndAlso (e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("Diff") Or e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("%")) AndAlso IsNumeric(GridDataBoundGrid1(e.RowIndex, e.ColIndex).CellValue) Then

            If Class1.NZ(GridDataBoundGrid1(e.RowIndex, e.ColIndex).CellValue, 0) < 0 Then
                e.Style.TextColor = System.Drawing.Color.Red
            Else
                e.Style.TextColor = System.Drawing.Color.Blue
            End If

            e.Style.Format = "#,###"


        End If
        Dim loc_vol As Integer
        loc_vol = GridDataBoundGrid1.Binder.NameToColIndex("Loc Vol")
        ' Header row colouring: each factor's volume column and its score columns share one
        ' colour. The test against dt.Rows.Count - 1 means the header gets these colours only when
        ' dt has at least two rows.
        If e.RowIndex = 0 AndAlso e.RowIndex < dt.Rows.Count - 1 Then
            If e.ColIndex = loc_vol Or e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("DMD SCR") Or e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("Traffic SCR") Then
                e.Style.BackColor = Color.DarkSeaGreen
            End If

            If e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("Fac Vol") Or e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("FAC SCR") Then
                e.Style.BackColor = Color.Yellow
                e.Style.CellTipText = "FACILITY"
                e.Style.BackColor = Color.Yellow
                e.Style.TextAlign = GridTextAlign.Default
            End If

            If e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("Brand Vol") Or e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("BA SCR") Or e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("BC SCR") Then
                e.Style.BackColor = Color.Tomato
            End If

            If e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("BC SCR") Then
                e.Style.Format = "#.##"
            End If
            If e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("Price Vol") Or e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("Price SCR") Then
                e.Style.BackColor = Color.Orange
            End If

            If e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("Calc Vol") Or e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("OPER Eft") Or e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("OPER SCR") Then
                e.Style.BackColor = Color.Black
                e.Style.TextColor = Color.White

            End If
            If e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("Oper Vol") Or e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("Merch SCR") Or e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("AREA SCR") Then
                e.Style.BackColor = Color.LightBlue
            End If

        End If


    End Sub

    ''' <summary>
    ''' Supplies per-cell styles when the grid asks for data cells. Volume and score columns turn
    ''' red below a benchmark and blue otherwise. Any exception is swallowed and the cell keeps its
    ''' default style; one such case is an average taken when no row has Calc Vol above zero, since
    ''' assigning the null result to Prom fails.
    ''' </summary>
    Private Sub Model_QueryCellInfo(ByVal sender As System.Object, ByVal e As Syncfusion.Windows.Forms.Grid.GridQueryCellInfoEventArgs)
        Try
            If e.ColIndex > 0 AndAlso e.RowIndex > 0 Then
                If e.RowIndex <= dt.Rows.Count Then

                    Dim OPER_SCR_COL As Integer
                    Dim FAC_SCR_COL As Integer
                    Dim Prom As Double

                    ' Despite its name, this variable holds the index of the logo column "L". The
                    ' image index is looked up from column 3 (Brand) and the product; a "WHITE
                    ' FLAG" brand under product 3 uses the "cvs_gas" key.
                    OPER_SCR_COL = GridDataBoundGrid1.Binder.NameToColIndex("L")
                    If e.ColIndex = OPER_SCR_COL Then
                        e.Style.ImageList = _BCGIMAGELIST
                        If (GridDataBoundGrid1.Item(e.RowIndex, 3).CellValue = "WHITE FLAG") And cbo_Prod.ComboBox.SelectedValue = 3 Then

                            e.Style.ImageIndex = Key_Num("cvs_gas", cbo_Prod.ComboBox.SelectedValue)
                        Else
                            e.Style.ImageIndex = Key_Num(GridDataBoundGrid1.Item(e.RowIndex, 3).CellValue, cbo_Prod.ComboBox.SelectedValue)

                        End If
                    End If

                    If e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("Loc Vol") Then
                        If e.Style.CellValue.ToString <> "" Then
                            ' The benchmark is the mean Loc Vol over rows with Calc Vol above
                            ' zero, recomputed for each cell query. With an average of 500, a cell
                            ' holding 420 turns red.
                            Prom = dt.Compute("Avg([Loc Vol])", "[Calc Vol]>0")
                            If Class1.NZ(e.Style.CellValue, 0) < Prom Then
                                e.Style.TextColor = System.Drawing.Color.Red

                            Else
                                e.Style.TextColor = System.Drawing.Color.Blue

                            End If
                        End If
                    End If
                    ' The loop covers "Fac Vol" and the five columns after it in the SELECT order,
                    ' and compares each with the cell to its left. With Loc Vol 1000 and Fac Vol
                    ' 940, the cell turns red and its tip reads "Fac below Avg-> : -60".
                    FAC_SCR_COL = GridDataBoundGrid1.Binder.NameToColIndex("Fac Vol")

                    For FCOL As Integer = 0 To 5
                        If e.ColIndex = FAC_SCR_COL + FCOL Then
                            If CDbl(Class1.NZ(e.Style.CellValue, 0)) < Class1.NZ(GridDataBoundGrid1.Item(e.RowIndex, e.ColIndex - 1).CellValue, 0) Then
                                e.Style.TextColor = System.Drawing.Color.Red
                                ' The case labels count from the "Fac Vol" column, and the tip
                                ' values are read from the grid cells shown. Reordering or adding
                                ' columns in the SELECT changes which message a cell shows. Columns
                                ' past "Calc Vol" get an empty tip.
                                Select Case e.ColIndex
                                    Case FAC_SCR_COL
                                        e.Style.CellTipText = "Fac below Avg-> : " & (CDbl(Class1.NZ(e.Style.CellValue, 0)) - CDbl(Class1.NZ(GridDataBoundGrid1.Item(e.RowIndex, e.ColIndex - 1).CellValue, 0)))
                                    Case FAC_SCR_COL + 1
                                        e.Style.CellTipText = "Brand below Avg-> : " & (CDbl(Class1.NZ(e.Style.CellValue, 0)) - CDbl(Class1.NZ(GridDataBoundGrid1.Item(e.RowIndex, e.ColIndex - 1).CellValue, 0)))

                                    Case FAC_SCR_COL + 2

                                        e.Style.CellTipText = "High Prices-> : " & (CDbl(Class1.NZ(e.Style.CellValue, 0)) - CDbl(Class1.NZ(GridDataBoundGrid1.Item(e.RowIndex, e.ColIndex - 1).CellValue, 0)))

                                    Case FAC_SCR_COL + 3
                                        e.Style.CellTipText = "(Merch & Area S.) Neg Contribution-> : " & (CDbl(Class1.NZ(e.Style.CellValue, 0)) - CDbl(Class1.NZ(GridDataBoundGrid1.Item(e.RowIndex, e.ColIndex - 1).CellValue, 0)))
                                    Case FAC_SCR_COL + 4
                                        e.Style.CellTipText = "Bad operations Avg-> : " & (CDbl(Class1.NZ(e.Style.CellValue, 0)) - CDbl(Class1.NZ(GridDataBoundGrid1.Item(e.RowIndex, e.ColIndex - 1).CellValue, 0)))

                                    Case Else
                                        e.Style.CellTipText = ""
                                End Select
                            Else
                                e.Style.TextColor = System.Drawing.Color.Blue
                            End If
                        End If
                        ' This line sits outside the If, so every data cell gets the "#,###"
                        ' format, not only the six compared columns.
                        e.Style.Format = "#,###"
                    Next

                    If e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("DMD SCR") Then
                        ' Each score column is compared with its own mean over rows with Calc Vol
                        ' above zero. Values below the mean are red and the rest blue.
                        Prom = dt.Compute("Avg([DMD SCR])", "[Calc Vol]>0")
                        If Class1.NZ(e.Style.CellValue, 0) < Prom Then
                            e.Style.TextColor = System.Drawing.Color.Red

                        Else
                            e.Style.TextColor = System.Drawing.Color.Blue

                        End If
                    End If

                    If e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("Traffic SCR") Then
                        Prom = dt.Compute("Avg([TRAFFIC SCR])", "[Calc Vol]>0")
                        If Class1.NZ(e.Style.CellValue, 0) < Prom Then
                            e.Style.TextColor = System.Drawing.Color.Red

                        Else
                            e.Style.TextColor = System.Drawing.Color.Blue

                        End If
                        If e.RowIndex = 0 Then e.Style.CellTipText = If(Utilities.Language = "Spanish", "Var Traf", "VAR Traf")
                    End If
                    If e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("FAC SCR") Then
                        Prom = dt.Compute("Avg([FAC SCR])", "[Calc Vol]>0")
                        If Class1.NZ(e.Style.CellValue, 0) < Prom Then
                            e.Style.TextColor = System.Drawing.Color.Red

                        Else
                            e.Style.TextColor = System.Drawing.Color.Blue

                        End If
                        If e.RowIndex = 0 Then e.Style.CellTipText = If(Utilities.Language = "Spanish", "Var Inversion", "VAR Fac")
                    End If
                    If e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("Price SCR") Then
                        Prom = dt.Compute("Avg([Price SCR])", "[Calc Vol]>0")
                        If Class1.NZ(e.Style.CellValue, 0) < Prom Then
                            e.Style.TextColor = System.Drawing.Color.Red

                        Else
                            e.Style.TextColor = System.Drawing.Color.Blue

                        End If
                        If e.RowIndex = 0 Then e.Style.CellTipText = If(Utilities.Language = "Spanish", "Var Precio", "VAR Price")
                    End If


                    If e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("Merch SCR") Then
                        Prom = dt.Compute("Avg([MERCH SCR])", "[Calc Vol]>0")
                        If Class1.NZ(e.Style.CellValue, 0) < Prom Then
                            e.Style.TextColor = System.Drawing.Color.Red

                        Else
                            e.Style.TextColor = System.Drawing.Color.Blue

                        End If
                        If e.RowIndex = 0 Then e.Style.CellTipText = If(Utilities.Language = "Spanish", "Var P.C.", "VAR Merch")
                    End If

                    If e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("OPER SCR") Then
                        Prom = dt.Compute("Avg([OPER SCR])", "[Calc Vol]>0")
                        If Class1.NZ(e.Style.CellValue, 0) < Prom Then
                            e.Style.TextColor = System.Drawing.Color.Red

                        Else
                            e.Style.TextColor = System.Drawing.Color.Blue

                        End If
                    End If

                    If e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("AREA SCR") Then

                        ' AREA SCR uses a fixed threshold of 100 instead of an average.
                        If Class1.NZ(e.Style.CellValue, 0) < 100 Then
                            e.Style.TextColor = System.Drawing.Color.Red


                        Else
                            e.Style.TextColor = System.Drawing.Color.Blue

                        End If
                    End If


                    If e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("BA SCR") Then
                        Prom = dt.Compute("Avg([BA SCR])", "[Calc Vol]>0")
                        If Class1.NZ(e.Style.CellValue, 0) < Prom Then
                            e.Style.TextColor = System.Drawing.Color.Red

                        Else
                            e.Style.TextColor = System.Drawing.Color.Blue

                        End If
                    End If


                    If e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("BC SCR") Then

                        ' BC SCR uses a fixed threshold of 1.
                        If Class1.NZ(e.Style.CellValue, 0) < 1 Then
                            e.Style.TextColor = System.Drawing.Color.Red

                        Else
                            e.Style.TextColor = System.Drawing.Color.Blue

                        End If
                    End If

                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Scans a fixed column index, 13, from row 1 to the last row. For the cell being edited it
    ''' uses the typed text not yet committed. An empty cell counts as Int32.MinValue, so it never
    ''' wins the maximum. Text that isn't numeric makes Double.Parse throw.
    ''' </summary>
    Private Function calc_Max()

        '' #### RUNNING AT RECURRENT ROW---- BUT RETURNS THE SAME VALUE####'

        Dim currentcell As GridCurrentCell = GridDataBoundGrid1.CurrentCell
        Dim col As Integer = 13
        Dim max As Double = Double.Parse(GridDataBoundGrid1.Item(1, col).Text)
        For row As Integer = 2 To GridDataBoundGrid1.Model.RowCount

            Dim text As String = If((currentcell.HasCurrentCellAt(row, col) AndAlso currentcell.IsEditing), currentcell.Renderer.ControlText, GridDataBoundGrid1.Item(row, col).Text)
            If text.Length = 0 Then
                text = Int32.MinValue.ToString()
            End If
            max = Math.Max(max, Double.Parse(text))
        Next row
        Return max

    End Function

    ''' <summary>
    ''' Mirror of calc_Max: empty cells count as Int32.MaxValue, so they never win the minimum.
    ''' </summary>
    Private Function calc_Min()
        '' #### RUNNING AT RECURRENT ROW---- BUT RETURNS THE SAME VALUE####'

        Dim currentcell As GridCurrentCell = GridDataBoundGrid1.CurrentCell

        Dim col As Integer = 13
        Dim max As Double = Double.Parse(GridDataBoundGrid1.Item(1, col).Text)
        For row As Integer = 2 To GridDataBoundGrid1.Model.RowCount
            ' get the most recent value typed but not yet commited.
            Dim text As String = If((currentcell.HasCurrentCellAt(row, col) AndAlso currentcell.IsEditing), currentcell.Renderer.ControlText, GridDataBoundGrid1.Item(row, col).Text)
            If text.Length = 0 Then
                text = Int32.MaxValue.ToString()
            End If
            max = Math.Min(max, Double.Parse(text))
        Next row
        Return max

    End Function


    ''' <summary>
    ''' Asks for a file name, formats date columns, copies the grid model into the first sheet of a
    ''' new XlsIO workbook and saves it as XLS. It returns the path, or "" on cancel or on any
    ''' failure. A file locked by another program also shows a message.
    ''' </summary>
    Public Shared Function SaveAsXls(ByVal wlstpGrid As GridDataBoundGrid) As String
        Dim wlgmModel As GridModel
        wlgmModel = wlstpGrid.Model
        Dim saveDailog As SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        saveDailog.Filter = "Excel files (*.xls)|*.xls|All files (*.*)|*.*"
        saveDailog.FilterIndex = 1
        saveDailog.RestoreDirectory = True

        If saveDailog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim xlOut As Integer
            PrepareForSave(wlstpGrid)
            xlOut = 1
            Dim excelEngine As Syncfusion.XlsIO.ExcelEngine = New Syncfusion.XlsIO.ExcelEngine
            Dim excelApp As Syncfusion.XlsIO.IApplication = excelEngine.Excel
            Dim excelWorBook As Syncfusion.XlsIO.IWorkbook = excelApp.Workbooks.Create(xlOut)
            Try
                'Instantiate the Convert control
                Dim wlExcCtrl As GridExcelConverterControl = New GridExcelConverterControl()

                Dim excelWorSheet As WorksheetView = CType(excelWorBook.Worksheets(0), WorksheetView)
                excelWorSheet.Name = "Sheet 1"

                Dim converter As Syncfusion.GridExcelConverter.GridExcelConverterControl = New Syncfusion.GridExcelConverter.GridExcelConverterControl()
                converter.GridToExcel(wlgmModel, excelWorBook.Worksheets(0))

                excelWorBook.SaveAs(saveDailog.FileName, Syncfusion.XlsIO.ExcelSaveType.SaveAsXLS)

                Return saveDailog.FileName

            Catch ex As Syncfusion.CompoundFile.XlsIO.LockShareViolationException
                MessageBox.Show("Some other application is using this file." & vbCrLf & "Please save to a different file.", "File is being locked", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return ""
            Catch ex As Exception
                Return ""
            Finally
                ' Runs on every path after the dialog is accepted, including the successful
                ' Return, so the workbook and the engine are always released.
                excelWorBook.Close()

                excelEngine.Dispose()
            End Try
        End If

        Return ""
    End Function ' SaveAsXls

    ''' <summary>
    ''' Gives every DateTime-typed bound column the month/day/year format before export; other
    ''' column types are left alone.
    ''' </summary>
    Private Shared Sub PrepareForSave(ByVal grid As GridDataBoundGrid)
        If grid Is Nothing Then Return

        For Each colInfo As GridBoundColumn In grid.GridBoundColumns
            If colInfo.StyleInfo.CellValueType Is GetType(DateTime) Then
                colInfo.StyleInfo.Format = "MM/dd/yyyy"
            End If
        Next colInfo
    End Sub

    ''' <summary>
    ''' Builds a fixed three-row table with a String column and a DateTime column, wrapped in a
    ''' DataView.
    ''' </summary>
    Private Function GetData() As DataView
        Dim table As New DataTable()
        table.Columns.Add("Value", GetType(String))
        table.Columns.Add("Date", GetType(DateTime))

        table.Rows.Add(New Object() {"val 1", New DateTime(2007, 1, 1)})
        table.Rows.Add(New Object() {"val 2", New DateTime(2007, 3, 13)})
        table.Rows.Add(New Object() {"val 3", New DateTime(2007, 7, 30)})

        table.AcceptChanges()

        Return New DataView(table)
    End Function
    Private Sub GridDataBoundGrid1_CellClick(sender As Object, e As GridCellClickEventArgs) Handles GridDataBoundGrid1.CellClick

        ' A right click on a data row records that row's outlet ID (0 when the cell is empty) and
        ' opens the context menu at the cursor. The menu items act on that stored ID.
        If e.MouseEventArgs.Button = MouseButtons.Right And e.RowIndex > 0 Then
            BCGID = Class1.NZ(GridDataBoundGrid1.Item(e.RowIndex, 2).CellValue, 0)
            MiMenu.Show(Cursor.Position)

        End If

    End Sub

    Private Sub FotoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FotoToolStripMenuItem.Click
        ' Opens the photo form for the right-clicked outlet, passing it the map.
        Dim tmpphto As New MyPhotos1
        tmpphto.iniID(BCGID, _myBCGmap)
        tmpphto.Show()
    End Sub

    Private Sub DatosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DatosToolStripMenuItem.Click
        ' The one-page data form depends on the model: JPCST gets its own variant, LAGAS and NAGAS
        ' the standard one, HOCST and CLSUPER get nothing, and any other model gets a message.
        If Utilities.Model = "JPCST" Then

            Dim a_one_Pager_jp As New frmOnePAGER_JP
            a_one_Pager_jp.iniID(BCGID)
            a_one_Pager_jp.Show()

        ElseIf Utilities.Model = "HOCST" Then
            Exit Sub
        ElseIf Utilities.Model = "CLSUPER" Then
            Exit Sub
        ElseIf (Utilities.Model = "LAGAS" Or Utilities.Model = "NAGAS") Then
            Dim a_one_Pager As New frmOnePAGER
            a_one_Pager.iniID(BCGID)
            a_one_Pager.Show()
        Else
            MsgBox("No RO form for current study:" & Utilities.Country_name)
        End If



    End Sub

    Private Sub MapaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MapaToolStripMenuItem.Click
        Dim objMyRow As DataRow
        ' Recentres the map on the right-clicked outlet. With no OUTL row nothing happens, and a
        ' coordinate that can't convert is shown as a message. PointLatLng takes latitude first.
        Dim strQuery As String = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & BCGID.ToString() & ";"

        Dim dtPosition As DataTable = BD.queryDataTable(strQuery)

        If dtPosition.Rows.Count > 0 Then
            objMyRow = dtPosition.Rows(0)
            Try
                _myBCGmap.Position = New PointLatLng(objMyRow.Item("LATY_NUM"), objMyRow.Item("LONX_NUM"))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If
    End Sub

    Private Sub ToolStripDropDownButton1_Click(sender As Object, e As EventArgs) Handles TS_DD_BTN_REFRESH.Click
        ' The wait cursor covers the whole re-query and rebind.
        Me.Cursor = Cursors.WaitCursor
        Simulacion()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub StatusStripButton1_Click(sender As Object, e As EventArgs) Handles btn_COPY.Click
        'Instantiate the Convert control
        Dim wlExcCtrl As New GridExcelConverterControl()
        Dim wlgmModel As GridModel
        Dim wlSaveDailg As New SaveFileDialog

        'Set properties of the FileDialog  
        wlSaveDailg.Filter = "Files(*.xls)|*.xls"
        wlSaveDailg.DefaultExt = ".xls"
        If wlSaveDailg.ShowDialog() = DialogResult.OK Then
            'Export Grid to Excel  
            wlgmModel = GridDataBoundGrid1.Model
            ' Writes the grid model, with its column headers, straight to the chosen file.
            wlExcCtrl.GridToExcel(wlgmModel, wlSaveDailg.FileName, ConverterOptions.ColumnHeaders)

            Dim result As DialogResult = MessageBox.Show("Do you wish to open the xls file now?", "Export to Excel", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = DialogResult.Yes Then

                ' Only a file name is set, so the file opens in whatever program the system
                ' associates with .xls.
                Dim process As New System.Diagnostics.Process
                process.StartInfo.FileName = wlSaveDailg.FileName
                process.Start()
            End If
        End If
    End Sub

    Private Sub StatusStripButton2_Click(sender As Object, e As EventArgs) Handles TS_btn_FONT.Click
        FontDialog1.Font = GridDataBoundGrid1.Font
        If FontDialog1.ShowDialog() = DialogResult.OK Then
            ' The control keeps the full chosen font. The table style gets only the family and the
            ' size, so its text is drawn in regular style.
            GridDataBoundGrid1.Font = New Font(FontDialog1.Font, FontDialog1.Font.Style)
            GridDataBoundGrid1.TableStyle.Font = New GridFontInfo(New Font(FontDialog1.Font.FontFamily, FontDialog1.Font.Size))
        End If
    End Sub

    Private Sub StatusStripButton3_Click(sender As Object, e As EventArgs) Handles SS_btn_PRINT.Click
        Me.Cursor = Cursors.WaitCursor
        If GridDataBoundGrid1 IsNot Nothing Then
            Try

                ' Create a grid print document to handle all the pages.
                Dim vGridToPrint As GridPrintToFit.GridPrintToFitDocument =
                   New GridPrintToFit.GridPrintToFitDocument(GridDataBoundGrid1, True, 37, Me.Text)
                ' Create one print dialog.
                Dim vDialog As PrintDialog = New PrintDialog

                ' Assign print document object to PrintDialog.
                With vDialog
                    .Document = vGridToPrint
                    .AllowSomePages = True
                    .AllowSelection = True
                    .AllowCurrentPage = True
                End With

                ' Display print dialog and allow user to print.
                ' print document.
                If vDialog.ShowDialog() = DialogResult.OK Then
                    vGridToPrint.Print()
                End If
            Catch vException As Exception
                MessageBox.Show("An error occurred attempting to print " _
                 & "the grid - " & vException.Message)
            End Try
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub StatusStripButton2_Click_1(sender As Object, e As EventArgs) Handles SS_btn_Resize_Cols.Click
        ' Layout is suspended while the widths change, so the grid redraws once at the end rather
        ' than after each column.
        GridDataBoundGrid1.SuspendLayout()
        fit_cols_to_form()
        GridDataBoundGrid1.ResumeLayout(True)
    End Sub

    Private Sub frm_TACTIC_SYNFUSION_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Stops the timer and clears every outline, so the map keeps no blink state and no tick
        ' touches it after the form closes.
        StopBlink()
    End Sub

    Private Sub SS_BTN_FILTER_Click(sender As Object, e As EventArgs) Handles SS_BTN_FILTER.Click
        ' The toggle flips only after wiring or unwiring succeeds. If either call throws, the
        ' exception is swallowed and the flag keeps its old value.
        Try
            If toggle Then
                filterBar.UnwireGrid()
                toggle = False
            Else
                filterBar.WireGrid(GridDataBoundGrid1)
                toggle = True
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
