' Runs the main form's Load handler, which builds the whole session before the window appears. The
' form is hidden first. Logo images are filtered against brand names read from the outlet tables,
' and the translation, help and settings tables are read. The edition in _AppID, together with
' Model and the user's company, decides which ribbon tabs, buttons and menu entries stay visible.
' The map is then prepared: tile cache folder, zoom limits, server or cache-only access, overlays
' and the map-type list. Saved My.Settings values supply language, colour scheme, zoom, position
' and map type, and an empty SETTINGS result, an unregistered version or local mode outside JPCST
' end the handler early.
Imports System.Data.SqlClient
Imports System.Data
Imports System.IO
Imports ZALLALIA.Class1
Imports System.Globalization
Imports System.Drawing.Drawing2D
Imports System.Threading
Imports ZALLALIA.My

Imports GoogleDirections.Extensions
Imports Syncfusion.Windows.Forms.Tools
Imports System.Net
Imports Catfood.Shapefile
Imports Syncfusion.Windows.Forms.PdfViewer
Imports Syncfusion.Windows.Forms


Partial Public Class frmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm
    ''' <summary>
    ''' Fields set here, such as Photos_Dir, Language, Model, Market_Name, errorTable and the
    ''' Product4/5 flags, are form-wide state, so the order of assignments below matters to every
    ''' step that reads them later in this handler.
    ''' </summary>
    Private Sub DORVANEX_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' swtiching_markets is cleared and is_DORVANEXApp_Loading is set before anything else;
        ' neither is reset anywhere in this handler.
        swtiching_markets = False
        is_DORVANEXApp_Loading = True
        ' The form stays hidden until Me.Show near the end, so any early Exit Sub leaves the
        ' window hidden.
        Me.Hide()
        OUTL_FILTER = ""

        Try
            Dim dt As DataTable
            ' Planner also takes brand names from the P1 and P3 columns of OUTL_TAC, so its logo
            ' set can be larger; UNION already drops duplicates, so each brand name appears once
            ' in dt.
            If _AppID = Utilities.AppID.Planner Then
                dt = BD.queryDataTable("Select distinct BR_NAME from (Select distinct P1_BR_NAME As BR_NAME From OUTL union Select distinct P2_BR_NAME As BR_NAME From OUTL union Select distinct P3_BR_NAME As BR_NAME From OUTL union Select distinct P4_BR_NAME As BR_NAME From OUTL union Select DISTINCT P1_BR_NAME As BR_NAME From OUTL_TAC union Select DISTINCT P3_BR_NAME As BR_NAME From OUTL_TAC) As tab1")
            Else
                dt = BD.queryDataTable("Select distinct BR_NAME from (Select distinct P1_BR_NAME As BR_NAME From OUTL union Select distinct P2_BR_NAME As BR_NAME From OUTL union Select distinct P3_BR_NAME As BR_NAME From OUTL union Select distinct P4_BR_NAME As BR_NAME From OUTL) As tab1")
            End If

            ' Size and colour depth are set before any image is added, because changing either on
            ' a WinForms ImageList discards the images it already holds.
            photoList.TransparentColor = Color.Blue
            photoList.ColorDepth = ColorDepth.Depth32Bit
            photoList.ImageSize = New Size(22, 22)
            ' Two passes over the same folder: this one only counts accepted files so
            ' PhotoListName can be sized, and the second loads them, writing one array slot per
            ' accepted file, so both filters must stay identical.
            Dim n As Integer = 0
            For Each logoFile In My.Computer.FileSystem.GetFiles(Logos_Dir, FileIO.SearchOption.SearchTopLevelOnly)
                ' Uppercasing makes the extension test case-insensitive: "logo.png" becomes
                ' "LOGO.PNG" and matches "*.PNG".
                If UCase(logoFile) Like "*.PNG" Or UCase(logoFile) Like "*.BMP" Or UCase(logoFile) Like "*.JPG" Then
                    ' dt.DefaultView.Table.DefaultView is dt's own DefaultView, so each iteration
                    ' overwrites the same RowFilter before reading Count.
                    Dim dv As DataView = dt.DefaultView.Table.DefaultView
                    Dim Image2Find As String = logoFile.Substring(logoFile.LastIndexOf("\") + 1).ToString
                    ' Drops the last four characters, which is the dot plus the three-letter
                    ' extension of each accepted type: "BRAND1.png" yields "BRAND1".
                    Image2Find = Image2Find.Substring(0, Image2Find.Length - 4)
                    ' Single quotes are doubled for the filter expression, so a file "D'ORO.png"
                    ' filters on [BR_NAME] = 'D''ORO'.
                    dv.RowFilter = "[BR_NAME] = '" & Image2Find.Replace("'", "''") & "'"
                    ' A file qualifies when its name matches a brand found in the outlet tables or
                    ' one of the fixed icon names listed here, which include DefaultLogo and
                    ' DefaultLogoTC with ".PNG" removed.
                    If dv.Count > 0 Or Image2Find.ToUpper = "DORVANEX1" Or Image2Find.ToUpper = "PLANNER" Or Image2Find.ToUpper = DefaultLogoTC.Replace(".PNG", "").ToUpper Or Image2Find.ToUpper = DefaultLogo.Replace(".PNG", "").ToUpper Or Image2Find.ToUpper = "CVS" Or Image2Find.ToUpper = "SIN MARCA" Or Image2Find.ToUpper = "BLANCA" Or Image2Find.ToUpper = "WORLD" Or Image2Find.ToUpper = "INDEPENDIENTE" Or Image2Find.ToUpper = "BCGLOGO" Or Image2Find.ToUpper = "DORVANEX3" Or Image2Find.ToUpper = "PUMPICON" Or Image2Find.ToUpper = "CLOSED" Or Image2Find.ToUpper = "WHITE FLAG" Or Image2Find.ToUpper = "NOT INCLUDED" Or Image2Find.ToUpper = "UNDER CONSTRUCTION" Or Image2Find.ToUpper = "UNRAN_TATIC" Or Image2Find.ToUpper = "FOLDER" Or Image2Find.ToUpper = "FOLDER_OPEN" Or Image2Find.ToUpper = "SUBFOLDER" Or Image2Find.ToUpper = "SUBFOLDER_OPEN" Or Image2Find.ToUpper = "TAC_EDIT" Or Image2Find.ToUpper = "PUMP" Or Image2Find.ToUpper = "SUPER" Or Image2Find.ToUpper = "FIRSTICON" Or Image2Find.ToUpper = "DIPPSA" Or Image2Find.ToUpper = "MARKET" Then
                        n = n + 1
                    End If
                End If
            Next
            ' ReDim with upper bound n gives n + 1 slots, and the loading pass fills indices 0 to
            ' n - 1: with three accepted files the array has indices 0 to 3, and 0 to 2 are
            ' filled.
            ReDim PhotoListName(n)
            ImageList1.Images.Clear()
            photoList.Images.Clear()
            n = 0
            For Each logoFile In My.Computer.FileSystem.GetFiles(Logos_Dir, FileIO.SearchOption.SearchTopLevelOnly)
                ' Same extension filter as the counting pass, written as an early Continue.
                If Not (UCase(logoFile) Like "*.PNG" Or UCase(logoFile) Like "*.BMP" Or UCase(logoFile) Like "*.JPG") Then Continue For
                Dim dv As DataView = dt.DefaultView.Table.DefaultView
                Dim Image2Find As String = logoFile.Substring(logoFile.LastIndexOf("\") + 1).ToString
                Image2Find = Image2Find.Substring(0, Image2Find.Length - 4)
                dv.RowFilter = "[BR_NAME] = '" & Image2Find.Replace("'", "''") & "'"
                If dv.Count > 0 Or Image2Find.ToUpper = "DORVANEX1" Or Image2Find.ToUpper = "PLANNER" Or Image2Find.ToUpper = DefaultLogoTC.Replace(".PNG", "").ToUpper Or Image2Find.ToUpper = DefaultLogo.Replace(".PNG", "").ToUpper Or Image2Find.ToUpper = "CVS" Or Image2Find.ToUpper = "SIN MARCA" Or Image2Find.ToUpper = "BLANCA" Or Image2Find.ToUpper = "WORLD" Or Image2Find.ToUpper = "INDEPENDIENTE" Or Image2Find.ToUpper = "BCGLOGO" Or Image2Find.ToUpper = "DORVANEX3" Or Image2Find.ToUpper = "PUMPICON" Or Image2Find.ToUpper = "CLOSED" Or Image2Find.ToUpper = "WHITE FLAG" Or Image2Find.ToUpper = "NOT INCLUDED" Or Image2Find.ToUpper = "UNDER CONSTRUCTION" Or Image2Find.ToUpper = "UNRAN_TATIC" Or Image2Find.ToUpper = "FOLDER" Or Image2Find.ToUpper = "FOLDER_OPEN" Or Image2Find.ToUpper = "SUBFOLDER" Or Image2Find.ToUpper = "SUBFOLDER_OPEN" Or Image2Find.ToUpper = "TAC_EDIT" Or Image2Find.ToUpper = "PUMP" Or Image2Find.ToUpper = "SUPER" Or Image2Find.ToUpper = "FIRSTICON" Or Image2Find.ToUpper = "DIPPSA" Or Image2Find.ToUpper = "MARKET" Then
                    ' Images are keyed by the file name with extension in its original case, while
                    ' PhotoListName keeps the upper-cased name at the same position, so index i in
                    ' both refers to the same file.
                    photoList.Images.Add(logoFile.Substring(logoFile.LastIndexOf("\") + 1).ToString, System.Drawing.Image.FromFile(logoFile))
                    PhotoListName(n) = logoFile.Substring(logoFile.LastIndexOf("\") + 1).ToString.ToUpper
                    n += 1
                End If
            Next

            ' ImageList is a reference type, so after this assignment ImageList1 and photoList
            ' name the same list object.
            ImageList1 = photoList

        Catch ex As Exception
            ' A failure in the brand query or in reading any image ends logo loading at that point
            ' with a message box, and the rest of the load still runs.
            MsgBox(ex.Message)
        End Try


        ' Uses the Language value held on entry; Language is reassigned from saved settings
        ' further down. Rows whose translation column is null or empty are left out, and TEXTO is
        ' upper-cased under the alias TEXT.
        tbTranslation = BD.QueryView("Select " & Language & ", upper(TEXTO) as `TEXT` from TRANSLATIONS where " & Language & " is not null  and " & Language & " not like '';")
        ' Help texts come from the JP table for the JPCST model and from the LA table for every
        ' other model, with the same column filter.
        If Model = "JPCST" Then
            tbHelp = BD.QueryView("Select " & Language & ", upper(TEXTO) as `TEXT` from DORVANEX_GENERIC_TBLS.HELP_JP  where " & Language & " is not null  and " & Language & " not like '';")
        Else
            tbHelp = BD.QueryView("Select " & Language & ", upper(TEXTO) as `TEXT` from DORVANEX_GENERIC_TBLS.HELP_LA  where " & Language & " is not null  and " & Language & " not like '';")
        End If

        ' Only the first row is read below; rows with a Version of zero or less are excluded by
        ' the query.
        Dim tbSettings As DataTable = BD.QueryView("select C.MODEL, C.LANGUAGES ,C.PHOTOS_DIR, C.Market_Name,C.KML_DIR, C.Isochrone, C.MAX_LAT,C.MIN_LAT,C.MAX_LON,C.MIN_LON, C.PRICING_MODULE, INDUSTRY, C.DmdDsl100 from SETTINGS as C where Version>0")

        If tbSettings.Rows.Count = 0 Then
            ' Stops the handler with the form still hidden, before any setting is applied.
            MessageBox.Show("Table Settings is empty.  Program cannot continue...", "--DORVANEX--", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Else
            '...................................................
            '   DEFAULT INITIALIZER 
            '   This section should not be changed
            '___________________________________________________
            version_RO_FORM = My.Settings.RO_FORM

            Photos_Dir = tbSettings.Rows(0).Item("PHOTOS_DIR")
            ' Maps the saved language name to the label text; a value outside these five leaves
            ' the label as it was.
            If My.Settings.Setting_Language = "English" Then TS_LBL_LANGUAGE.Text = "English"
            If My.Settings.Setting_Language = "Spanish" Then TS_LBL_LANGUAGE.Text = "Español"
            If My.Settings.Setting_Language = "Portuguese" Then TS_LBL_LANGUAGE.Text = "Português"
            If My.Settings.Setting_Language = "Japanese" Then TS_LBL_LANGUAGE.Text = "日本"
            If My.Settings.Setting_Language = "French" Then TS_LBL_LANGUAGE.Text = "Française"
            ' Language takes the saved setting here; the translation and help tables above were
            ' read before this assignment.
            Language = My.Settings.Setting_Language
            ' Model is read before the JPCST checks below, which all depend on it.
            Model = tbSettings.Rows(0).Item("MODEL")
            Market_Name = tbSettings.Rows(0).Item("Market_Name")
            KML_DIR = NZ(tbSettings.Rows(0).Item("KML_DIR"), "")
            ' Takes the country from the first MKT row; an empty MKT table makes Rows(0) throw.
            Country_name = BD.QueryView("Select CNTRY_NAME From MKT;").Rows(0)(0)

            ' Any error reading or converting DmdDsl100 is swallowed and the field keeps its
            ' previous value.
            Try
                If NZ(tbSettings.Rows(0).Item("DmdDsl100"), False) Then
                    DmdDsl100 = True
                Else
                    DmdDsl100 = False
                End If
            Catch ex As Exception

            End Try

            checkNewFields1()
            ' The JPCST model sets DefaultLogo, puts that logo on the outlet buttons and relabels
            ' them "Store"; every other model refuses local server mode by closing the form.
            If Model = "JPCST" Then
                DefaultLogo = "CVS.PNG"
                Dim image2Find = Logos_Dir + "CVS.png"
                TSBtn_OUT_REview.Image = TryCast(Image.FromFile(image2Find), Bitmap)
                TSB_NewOutlet.Image = TryCast(Image.FromFile(image2Find), Bitmap)
                TSB_NewOutlet.Text = "New Store"
                tsbFacMerch.Visible = False
                TSBtn_OUT_REview.Text = "Store"
                ToolStripTabItem7.Text = "Store"
            Else
                If _checkLocal Then
                    MsgBox("Local server mode isn't for this market")
                    ' The form closes from inside Load, and Exit Sub keeps the remaining setup
                    ' from running on it.
                    Me.Close()
                    Exit Sub
                Else
                    butcompareJP.Visible = False
                End If

            End If
            '...................................................
            If NZ(tbSettings.Rows(0).Item("PRICING_MODULE"), 0) = 0 Then
                ' Hidden when PRICING_MODULE is zero; any non-zero value shows this tab instead.
                ToolStripTabItem11.Visible = False
            Else
                ToolStripTabItem11.Visible = True
            End If

            ToolStripTextBox1.Text = ApplicationUserName

            '   This section should not be changed
            '___________________________________________________
            Select Case _AppID
                ' Each edition gets its own window title and splash screen and hides the controls
                ' it does not use; the Optimizer case changes nothing here. Analyzer hides tab 4,
                ' export and the outlet review menu item.
                Case Utilities.AppID.Analyzer
                    ' For JPCST with company TALDEFEN, language and form settings are saved for
                    ' later sessions. In this case the Language used for the current session is
                    ' not changed.
                    If Model = "JPCST" And ApplicationEmpresaUser.ToUpper = "TALDEFEN" Then
                        ToolStripEx3.Visible = True
                        TS_btn_ToExcel.Visible = True
                        My.Settings.Setting_Language = "Japanese"
                        My.Settings.RO_FORM = "2"
                        My.Settings.First_Ini_load_Script = 0
                        My.Settings.Save()
                    End If
                    ToolStripTabItem4.Visible = False
                    Me.Text = " Fabrikam Geomarketing -- ANALYZER 2020 -- " & Market_Name
                    frmSplash = New SplashScreenAnalyzer
                    frmSplash.Show()
                    tsbExport.Visible = False

                    OutReviewToolStripMenuItem.Visible = False
                ' Planner hides traffic and demographic editing tools and the relocate menu item,
                ' but shows tab 4, which Analyzer and Survey hide.
                Case Utilities.AppID.Planner
                    ckbxMoveDemographic.Visible = False
                    tchNewDemographics.Visible = False
                    CkBxNewTraffic.Visible = False
                    ckbxMoveTraffic.Visible = False
                    tsbCrearSequence.Visible = False
                    TS_btn_Traf_Them_Create.Visible = False
                    RelocateToolStripMenuItem.Visible = False
                    ToolStripTabItem4.Visible = True
                    Me.Text = "  Fabrikam Geomarketing -- PLANNER 2020 -- " & Market_Name
                    frmSplash = New SplashScreenPlanner
                    frmSplash.Show()
                    Try
                        ' The Planner icon is optional: a missing or unreadable .ico is ignored
                        ' and the current icon stays.
                        Dim mi_Icono As New Icon(Logos_Dir & "Planner.ico")
                        Me.Icon = mi_Icono
                    Catch ex As Exception
                    End Try

                    tsbExport.Visible = False

                Case Utilities.AppID.Optimizer

                ' The survey edition hides the menu strip and most ribbon tabs and tools,
                ' including distance, POI, thematic-map, traffic, demographic and product
                ' controls.
                Case Utilities.AppID.Survey
                    '.........................
                    ' AFTER DESIGN CONFIGURATIONS
                    If Model = "JPCST" And ApplicationEmpresaUser.ToUpper = "TALDEFEN" Then
                        ToolStripEx3.Visible = True
                        TS_btn_ToExcel.Visible = True
                        My.Settings.Setting_Language = "Japanese"
                        My.Settings.RO_FORM = "2"
                        My.Settings.First_Ini_load_Script = 0
                        My.Settings.Save()
                        ' Unlike the Analyzer case, Language for the current session also switches
                        ' to Japanese, so it already holds Japanese for the rest of this handler.
                        Language = "Japanese"
                    End If
                    MenuStrip1.Visible = False
                    ToolStripEx23.Visible = False
                    tsbExport.Visible = False
                    TSBtn_DrawStaticmap.Visible = False

                    ToolStripTabItem2.Visible = False
                    ToolStripEx14.Visible = False
                    TSB_DISTANCE.Visible = False
                    TSB_GETPOI.Visible = False
                    btn_clear_Dist.Visible = False
                    btn_Layer_control2.Visible = False
                    TSB_LOCATION_INFO.Visible = False

                    ToolStripTabItem3.Visible = False
                    ToolStripTabItem9.Visible = False
                    ToolStripTabItem12.Visible = False

                    TSB_CREATE_THEMATIC_MAP.Visible = False
                    ToolStripEx22.Visible = False

                    ToolStripTabItem4.Visible = False
                    ckbxMoveDemographic.Visible = False
                    tchNewDemographics.Visible = False
                    CkBxNewTraffic.Visible = False
                    ckbxMoveTraffic.Visible = False
                    tsbCrearSequence.Visible = False
                    CkBx_Traffic_Show.Visible = False
                    CkBox_Traffic_Label.Visible = False

                    ckbxDemographics.Visible = False
                    ckbxMoveDemographic.Visible = False
                    tchNewDemographics.Visible = False

                    cbo_ACTIVEPROD.Visible = False

                    ' The scale option is unchecked rather than hidden.
                    CkBx_Add_Scale.Checked = False

                    tsGroupboxProductionPrice.Visible = False

                    Me.Text = " Fabrikam Geomarketing -- ANALYZER SURVEY 2020 -- " & Market_Name
                    OutReviewToolStripMenuItem.Visible = False

                    '..............................
                    StreetviewToolStripMenuItem.Visible = False
                    PLOTToolStripMenuItem.Visible = False
                    cbo_Square_vars.Visible = False
                    TSB_Choose_Label.Visible = False
                    txt_Outl_Filter.Visible = False
                    lbl_Filter.Visible = False
                    '..............................

                    frmSplash = New SplashScreenAnalyzer
                    frmSplash.Show()


            End Select
            ' Fixes the ribbon tab order after the edition-specific visibility changes above.
            ToolStripTabItem7.Position = 1
            ToolStripTabItem3.Position = 2
            ToolStripTabItem2.Position = 3
            ToolStripTabItem8.Position = 4
            '********************* LOAD REGULAR TABLES - NO COMBOBOX ************************
            If Model = "JPCST" Then

                '********************* CREATE LOGIC_ERRORS TABLE FOR CHECKING ************************
                errorTable = BD.queryDataTable("select formula,focusField,English as ErrorMessage from DORVANEX_GENERIC_TBLS.LOGIC_ERROR_JP where(producto = 0) or Producto in (select REF_PROD from PRODS where Modeled=1)")
            Else
                ' Analyzer keeps rules tagged DORVANEX_PRODUCT 0 or 1, and other editions keep 0
                ' or 2; both halves share the same product condition, and UNION drops rows that
                ' appear in both.
                If _AppID = Utilities.AppID.Analyzer Then
                    errorTable = BD.queryDataTable("Select * From DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA Where ((Producto = 0) Or Producto In (Select REF_PROD From PRODS Where Modeled = 1)) And DORVANEX_PRODUCT=0  Union " & _
                                                   " Select * From DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA Where ((Producto = 0) Or Producto In (Select REF_PROD From PRODS Where Modeled = 1)) And DORVANEX_PRODUCT=1")
                Else
                    errorTable = BD.queryDataTable("Select * From DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA Where ((Producto = 0) Or Producto In (Select REF_PROD From PRODS Where Modeled = 1)) And DORVANEX_PRODUCT=0  Union " & _
                                                                        " Select * From DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA Where ((Producto = 0) Or Producto In (Select REF_PROD From PRODS Where Modeled = 1)) And DORVANEX_PRODUCT=2")

                End If

            End If
            ' When app_for_JPsurvey is set, this whole block is skipped and the Else branch only
            ' hides traffic, demographic and product controls.
            If Not app_for_JPsurvey Then

                ' When versionUnregister is true after verify(), the form closes before any map
                ' setup.
                verify()
                If versionUnregister Then
                    Me.Close()
                    Exit Sub
                End If
                ' Version1 comes from the first MKT row.
                Version1 = BD.queryDataTable("Select version From MKT").Rows(0)(0)
                Dim tempTable As DataTable = BD.QueryView("Select REF_PROD, ABREVIACION from PRODS where MODELED = 1 ")
                ' Both flags are reset, then set from the modeled products: rows with REF_PROD 1
                ' and 4 give Product4modeled True and Product5modeled False.
                Product4modeled = False
                Product5modeled = False
                For i = 0 To tempTable.Rows.Count - 1
                    If tempTable.Rows(i).Item("REF_PROD") = 4 Then
                        Product4modeled = True
                    ElseIf tempTable.Rows(i).Item("REF_PROD") = 5 Then
                        Product5modeled = True
                    End If
                Next

                ' IF(col = '', CODE_NAME, col) picks the lookup name in the current language and
                ' falls back to CODE_NAME when that column is empty; a null column fails the test
                ' and stays null.
                tabComboDORVANEX = BD.QueryView("Select BASE_CODE, If(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")
                ' COMBOBOXES
                FillStripComboBox(cbo_ACTIVEPROD, tempTable, False, "")

                ' Editing tools for traffic, demographics and sequences are hidden in both
                ' branches; the Else branch also hides the display toggles and the product combo.
                tsbCrearSequence.Visible = False
                ckbxMoveTraffic.Visible = False
                CkBxNewTraffic.Visible = False
                ckbxMoveDemographic.Visible = False
                tchNewDemographics.Visible = False

            Else
                CkBx_Traffic_Show.Visible = False
                CkBox_Traffic_Label.Visible = False
                tsbCrearSequence.Visible = False
                ckbxMoveTraffic.Visible = False
                CkBxNewTraffic.Visible = False

                ckbxDemographics.Visible = False
                ckbxMoveDemographic.Visible = False
                tchNewDemographics.Visible = False

                cbo_ACTIVEPROD.Visible = False
                CkBx_Add_Scale.Checked = False

            End If
            ' From here on this thread formats and parses numbers and dates as en-US, with a dot
            ' decimal separator as in 1.5, whatever the machine's regional settings; the database
            ' reads above ran under the original culture.
            Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("en-US")
            My.Application.ChangeCulture("en-US")
            My.Application.ChangeUICulture("en-US")

            ' Only users whose company value is DORVANEX see the production, price and
            ' traffic-thematic tools. For other users the PLOT and RELOCATE context menu items are
            ' hidden when present, since the string indexer returns Nothing for an absent key.
            If ApplicationEmpresaUser = "DORVANEX" Then
                txbDORVANEX.Visible = True
                TS_CHECK_Production.Visible = True
                tsGroupboxProductionPrice.Visible = True
                TS_btn_Traf_Them_Create.Visible = True
            Else
                CkBxNewTraffic.Visible = False
                ToolStripEx2.Visible = False
                TS_btn_POI.Visible = False
                txbDORVANEX.Visible = False
                TS_CHECK_Production.Visible = False
                tsGroupboxProductionPrice.Visible = False
                If Me.CMS_LOGO_Action.Items.Item("PLOT") IsNot Nothing Then
                    Me.CMS_LOGO_Action.Items.Item("PLOT").Visible = False
                End If
                If Me.CMS_LOGO_Action.Items.Item("RELOCATE") IsNot Nothing Then
                    Me.CMS_LOGO_Action.Items.Item("RELOCATE").Visible = False
                End If
            End If
            With DORVANEXMap
                ' Tile cache folder choice: two named machines prefer a dedicated cache directory
                ' if it exists, JPCST Survey or Analyzer on other machines except two excluded
                ' names take the folder from SETTINGS, and the final Else uses the permission
                ' folder from My.Settings. Each path ends with the upper-cased market name and a
                ' backslash.
                If My.Computer.Name = "DORVANEX-SERVER" Then
                    If My.Computer.FileSystem.DirectoryExists("D:\MAP_CACHE\") Then
                        .CacheLocation = "D:\MAP_CACHE\" & Market_Name.ToUpper & "\"
                    Else
                        .CacheLocation = "C:\DORVANEX\" & Market_Name.ToUpper & "\"
                    End If
                ElseIf My.Computer.Name = "DORVANEX_SCB" Then
                    If My.Computer.FileSystem.DirectoryExists("C:\DORVANEX\MAP_CACHE\") Then
                        .CacheLocation = "C:\DORVANEX\MAP_CACHE\" & Market_Name.ToUpper & "\"
                    Else
                        .CacheLocation = "C:\DORVANEX\" & Market_Name.ToUpper & "\"
                    End If
                ElseIf Model = "JPCST" And (_AppID = Utilities.AppID.Survey Or _AppID = Utilities.AppID.Analyzer) And My.Computer.Name <> "SPC-6002" And My.Computer.Name <> "HPBCG-PC" Then
                    ' This branch acts only when SETTINGS has a DRIVE_LETTER column.
                    If Field_Exits_in_Table("SETTINGS", "DRIVE_LETTER") Then
                        Dim _tempTable As DataTable = BD.queryDataTable("Select SETTINGS.LOCAL_PHOTOS_DIR, SETTINGS.MAP_DIR, SETTINGS.DRIVE_LETTER From SETTINGS")
                        ' Columns 0, 1 and 2 are LOCAL_PHOTOS_DIR, MAP_DIR and DRIVE_LETTER, in
                        ' select order; a non-empty local photo folder replaces Photos_Dir, with a
                        ' trailing backslash appended.
                        If _tempTable.Rows(0)(0) <> "" Then
                            Photos_Dir = _tempTable.Rows(0)(0) & "\"
                        End If
                        If _tempTable.Rows(0)(2) <> "" And Char.IsLetter(_tempTable.Rows(0)(2)) Then
                            Try
                                ' The drive is mapped only when its root, for example "Z:\", does
                                ' not already exist; a mapping failure is reported, but the cache
                                ' still points at MAP_DIR.
                                If System.IO.Directory.Exists(_tempTable.Rows(0)(2) & ":\") = False Then
                                    MapNetworkDrive(_tempTable.Rows(0)(1), _tempTable.Rows(0)(2), True, Nothing, Nothing)
                                End If
                            Catch ex As Exception
                                MessageBox.Show("The network drive could not be mapped for the following reason:" & ex.Message)
                            End Try
                            ' MAP_DIR "Z:\CACHE\" with market "Lima" gives "Z:\CACHE\LIMA\"; no
                            ' separator is added between MAP_DIR and the market name.
                            .CacheLocation = _tempTable.Rows(0)(1) & Market_Name.ToUpper & "\"
                        Else
                            .CacheLocation = My.Settings.SettingPermissFolder & Market_Name.ToUpper & "\"
                        End If
                    End If
                Else
                    .CacheLocation = My.Settings.SettingPermissFolder & Market_Name.ToUpper & "\"
                End If
                .DragButton = Windows.Forms.MouseButtons.Left
                ' Zoom is limited to 2 through 20, and the saved last-session zoom is applied
                ' next.
                .MinZoom = 2
                .MaxZoom = 20
                .Zoom = My.Settings.Last_Session_Zoom
                .MouseWheelZoomType = GMap.NET.MouseWheelZoomType.ViewCenter
                .DisableFocusOnMouseEnter = True
            End With

            DORVANEXMap.ShowTileGridLines = False
            ' Both paths start in ServerAndCache; only the online path tests connectivity by
            ' resolving a public host name, and a lookup failure drops to CacheOnly with a
            ' warning.
            If is_Offline_mode Then
                DORVANEXMap.Manager.Mode = GMap.NET.AccessMode.ServerAndCache
            Else
                Try
                    DORVANEXMap.Manager.Mode = GMap.NET.AccessMode.ServerAndCache
                    Dim hst As IPHostEntry = Dns.GetHostEntry("www.google.com")
                Catch

                    DORVANEXMap.Manager.Mode = GMap.NET.AccessMode.CacheOnly
                    MessageBox.Show("No internet connection avaible, going to CacheOnly mode.", "--DORVANEX--", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                End Try
            End If

            ckbxDisplayOUTL.Checked = True

            TS_LBL_STATUS.Visible = False

            ' The order of this collection is the drawing order, so later entries such as
            ' objectsPoi are painted above earlier ones like Image_Overlay; polyHull_Overlay is
            ' appended further down and so ends up last.
            With DORVANEXMap.Overlays
                .Add(Image_Overlay)
                .Add(Circle_Overlay)
                .Add(polygons)
                .Add(KML_Overlay)
                .Add(Demographics_Overlay)
                .Add(Demographics_Overlay_areas)
                .Add(Traffic_Overlay)
                .Add(objects)
                .Add(objectsSquare)
                .Add(objectsMark)
                .Add(Dist_Overlay)
                .Add(objectsPoi)
            End With


            ' The logo action list begins with "RO Data" at index 0 in each branch, and that entry
            ' is selected to match Action_String set just after.
            If _AppID = Utilities.AppID.Survey Then
                '   _Analyzer_Survey    
                With cboLogoAction
                    .Items.Add("RO Data")
                    .Items.Add("Photo")
                    .SelectedIndex = 0
                End With

            Else
                With cboLogoAction
                    .Items.Add("RO Data")
                    .Items.Add("Photo")
                    .Items.Add("Trade Area")
                    ' Planner adds its chart and quadrant actions, and the Analyzer branch adds
                    ' Delete, plus KML for DORVANEX company users.
                    If _AppID = Utilities.AppID.Planner Then
                        '_Planner"
                        .Items.Add("Outlet Review")
                        .Items.Add("Vol Chart")
                        .Items.Add("QUAD")
                        .Items.Add("Radar")
                        .Items.Add("NEW QUAD")
                    ElseIf _AppID = Utilities.AppID.Analyzer Or _AppID = Utilities.AppID.Survey Then
                        '_Analyzer"
                        .Items.Add("Delete")
                        If ApplicationEmpresaUser = "DORVANEX" Then
                            .Items.Add("KML")
                        End If
                    End If
                    If ApplicationEmpresaUser = "DORVANEX" Then
                        .Items.Add("DORVANEX STREETVIEW")
                        .Items.Add("Photo Layout")
                    End If
                    If Not _AppID = Utilities.AppID.Survey Then
                        .Items.Add("Street View")
                    End If

                    .SelectedIndex = 0
                End With
            End If
            Action_String = "RO Data"
            With cboMapType
                If _AppID = Utilities.AppID.Survey Then
                    '_Analyzer_Survey
                    .Items.Add(GMap.NET.MapProviders.GMapProviders.OpenStreetMap)
                    .Items.Add(GMap.NET.MapProviders.GMapProviders.BingHybridMap)

                Else
                    ' Non-survey editions list every GMap.NET provider except those whose names
                    ' match the excluded regional or service patterns.
                    For i = 0 To GMap.NET.MapProviders.GMapProviders.List.Count - 1
                        If GMap.NET.MapProviders.GMapProviders.List(i).Name <> "GoogleChinaHybridMap" And Not (GMap.NET.MapProviders.GMapProviders.List(i).Name Like "*Korea*") And Not (GMap.NET.MapProviders.GMapProviders.List(i).Name Like "*Near*") And Not (GMap.NET.MapProviders.GMapProviders.List(i).Name Like "*Lithuania*") And Not (GMap.NET.MapProviders.GMapProviders.List(i).Name Like "*Latvia*") And Not (GMap.NET.MapProviders.GMapProviders.List(i).Name Like "*Czech*") And Not (GMap.NET.MapProviders.GMapProviders.List(i).Name Like "*Spain*") And Not (GMap.NET.MapProviders.GMapProviders.List(i).Name Like "*Lithuania*") And Not (GMap.NET.MapProviders.GMapProviders.List(i).Name Like "*MapBender*") And Not (GMap.NET.MapProviders.GMapProviders.List(i).Name Like "*CloudMade*") And Not (GMap.NET.MapProviders.GMapProviders.List(i).Name Like "*Turkey*") And Not (GMap.NET.MapProviders.GMapProviders.List(i).Name Like "*China*") Then
                            .Items.Add(GMap.NET.MapProviders.GMapProviders.List(i))
                        End If
                    Next
                End If

                ' TALDEFEN users start at index 1 and a fixed point.
                If Model = "JPCST" And ApplicationEmpresaUser.ToUpper = "TALDEFEN" Then
                    .SelectedIndex = 1
                    Me.DORVANEXMap.Position = New GMap.NET.PointLatLng(43.04886, 141.3521)
                ElseIf _AppID = Utilities.AppID.Survey Then
                    ' The survey list holds only two entries, so it starts on the first.
                    .SelectedIndex = 0
                    Me.DORVANEXMap.Position = New GMap.NET.PointLatLng(My.Settings.Last_Lat, My.Settings.Last_Lon)
                Else
                    ' Last_Session_Maptype must be a valid index into the list just built; an
                    ' out-of-range index throws.
                    .SelectedIndex = My.Settings.Last_Session_Maptype
                    Me.DORVANEXMap.Position = New GMap.NET.PointLatLng(My.Settings.Last_Lat, My.Settings.Last_Lon)
                End If
            End With
            With DORVANEXMap.Overlays
                .Add(polyHull_Overlay)
            End With

            DORVANEXMap.DisableAltForSelection = False
            ' The status label starts with the restored zoom, for example "Zoom: 12".
            TS_LBL_ZOOM.Text = "Zoom: " & DORVANEXMap.Zoom

            With RibbonControlAdv1
                ' Adds the map type and logo action combos and the distance button to the quick
                ' access menu, and places five buttons among the ribbon header quick items.
                .SetUseInQuickAccessMenu(cboMapType, True)
                .SetUseInQuickAccessMenu(cboLogoAction, True)
                .SetUseInQuickAccessMenu(DistanceToolStripButton, True)
                .Header.AddQuickItem(New QuickButtonReflectable(TSB_DISTANCE))
                .Header.AddQuickItem(New QuickButtonReflectable(DistanceToolStripButton))
                .Header.AddQuickItem(New QuickButtonReflectable(TSB_NewOutlet))
                .Header.AddQuickItem(New QuickButtonReflectable(TSB_LOCATION_INFO))
                .Header.AddQuickItem(New QuickButtonReflectable(TSB_GETPOI))
            End With

            ' Repeats for JPCST the store button image and text already set earlier in the
            ' handler.
            If Model = "JPCST" Then
                Dim image2Find = Logos_Dir & "CVS.png"
                TSBtn_OUT_REview.Image = TryCast(Image.FromFile(image2Find), Bitmap)
                TSBtn_OUT_REview.Text = "Store"

            Else

            End If
            ' Separate Font objects with identical settings go to the outlet and map-type combos
            ' and to the logo action combo.
            Dim fontMenu As New Font("ARIAL", 10, FontStyle.Bold)
            Dim fontMenuName As New Font("ARIAL", 10, FontStyle.Bold)
            cboOutlets.Font = fontMenu
            cboLogoAction.Font = fontMenuName
            cboMapType.Font = fontMenu

            With RibbonControlAdv1
                .QuickPanelVisible = True
                .ShowQuickPanelBelowRibbon = False
                .QuickPanelAlignment = Syncfusion.Windows.Forms.Tools.QuickPanelAlignment.Near
                .Height = 140
                .MinimizePanel = False
                ' The ribbon layout is restored from Ribbon.xml in the current working directory,
                ' after the size and panel settings above.
                Dim serializer As New Syncfusion.Runtime.Serialization.AppStateSerializer(Syncfusion.Runtime.Serialization.SerializeMode.XMLFile, Environment.CurrentDirectory & "\Ribbon.xml")

                .LoadState(serializer)
            End With

            ' All three lists hold eleven entries in the same order, so an index picked in
            ' cbo_Square_vars means the same variable in any language; only the wording differs.
            Dim cboSquareoptions() As String
            If Language = "Spanish" Then
                cboSquareoptions = {"TIPO OPERACIÓN", "CALC VOL", "LOC VOL", "OPER SCR", "AREA SCR", "PRICE SCR", "MERCH_SCR", "PRECIO AT CORR", "PRECIO AT PREM", "PRECIO SELF CORR", "PRECIO SELF PREM"}
            ElseIf Language = "Japanese" Then
                cboSquareoptions = {"N/A", "CALC VOL", "LOC VOL", "OPER SCR", "AREA SCR", "PRICE SCR", "MERCH_SCR", "PRICE ATTD Grd1", "PRICE ATTD Grd2", "PRICE SELF Grd1", "PRICE SELF Grd2"}
            Else
                cboSquareoptions = {"TYPE OPERATION", "CALC VOL", "LOC VOL", "OPER SCR", "AREA SCR", "PRICE SCR", "MERCH SCR", "PRICE ATTD G1", "PRICE ATTD G2", "PRICE SELF G1", "PRICE SELF G2"}
            End If
            cbo_Square_vars.Items.AddRange(cboSquareoptions)

            set_dropdownwith(cboLogoAction)
            set_dropdownwith(cbo_Square_vars)
            set_dropdownwith(cboMapType)

            ' Runs after Language is set and the combos above are filled.
            translation()


            ' User agent string that GMap.NET providers send with tile requests.
            GMap.NET.MapProviders.GMapProvider.UserAgent = "DORVANEXPlanner"
            ' The load timer starts, the splash screen closes and the form hidden at the start is
            ' shown.
            timerLoad.Enabled = True
            frmSplash.Close()
            Me.Show()

            ' Users of type 2 lose the tactics buttons.
            If ApplicationUserTypeID = 2 Then
                butTactics.Visible = False
                tsAutomaticTactic.Visible = False
            End If


            STATUS_STRIP.VisualStyle = StatusStripExStyle.Default

            ' Saved colour choice 1 is Black, 2 is Blue and 3 is Silver; any other value keeps the
            ' current scheme. DORVANEX_APP_COLOR is grey (113,113,113) for Black and Silver and
            ' light blue (187,212,246) for Blue, and the three toggle buttons are checked to
            ' match.
            If My.Settings.DORVANEX_APP_COLOR = 1 Then

                DORVANEX_APP_COLOR = Color.FromArgb(113, 113, 113)

                TS_btn_Black.Checked = True
                RibbonControlAdv1.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Black
                Me.ColorScheme = ColorSchemeType.Black
                Me.ColorScheme = ColorSchemeType.Black
                Me.TS_btn_Blue.Checked = False
                Me.TS_btn_Silver.Checked = False
                Me.TS_btn_Black.Checked = True
                STATUS_STRIP.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Black

                Refresh()
            ElseIf My.Settings.DORVANEX_APP_COLOR = 2 Then
                DORVANEX_APP_COLOR = Color.FromArgb(187, 212, 246)

                RibbonControlAdv1.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Blue
                Me.ColorScheme = ColorSchemeType.Blue

                Me.TS_btn_Blue.Checked = True
                Me.TS_btn_Black.Checked = False
                Me.TS_btn_Silver.Checked = False
                STATUS_STRIP.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Blue

                Refresh()
            ElseIf My.Settings.DORVANEX_APP_COLOR = 3 Then
                DORVANEX_APP_COLOR = Color.FromArgb(113, 113, 113)

                RibbonControlAdv1.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Silver
                Me.ColorScheme = ColorSchemeType.Silver

                Me.TS_btn_Blue.Checked = False
                Me.TS_btn_Black.Checked = False
                Me.TS_btn_Silver.Checked = True
                STATUS_STRIP.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Silver

                Refresh()
            End If
            ' The Office2013 appearance and a 5-pixel border are applied whatever the colour
            ' choice.
            Me.Appearance = AppearanceType.Office2013
            Me.Borders = New System.Windows.Forms.Padding(5)
            ' This reapplies the last session's map type and position, but not over the TALDEFEN
            ' start point and index or the survey edition's first map type set a few steps earlier.
            If Not (Model = "JPCST" And ApplicationEmpresaUser.ToUpper = "TALDEFEN") And _AppID <> Utilities.AppID.Survey Then
                cboMapType.SelectedIndex = My.Settings.Last_Session_Maptype
                Me.DORVANEXMap.Position = New GMap.NET.PointLatLng(My.Settings.Last_Lat, My.Settings.Last_Lon)
            End If
        End If


    End Sub



End Class
