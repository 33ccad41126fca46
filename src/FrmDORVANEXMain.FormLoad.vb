' Runs once when the main ribbon form loads and prepares the whole working session before the user
' sees it. It builds the logo image list from files on disk, using brand names found in the
' database to decide which files to keep. Then it loads translation, help and settings data and
' shows or hides ribbon items by application mode (Analyzer, Planner, Optimizer, Survey), market
' model and company user. After that it configures the map's cache folder, access mode, overlays
' and provider list, restores the last session's zoom, position and map type, and applies the
' saved colour scheme. The form stays hidden behind a splash screen until the successful path
' reaches its end, and most values are shared through form-level fields that later handlers read.
Imports System.IO
Imports System.Globalization
Imports System.Threading
Imports System.Data.OleDb
Imports System.Xml
Imports MySql.Data.MySqlClient
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Tools
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms.ToolTips
Imports GMap.NET.MapProviders
Imports Syncfusion.Grouping
Imports Microsoft.Win32
Imports System.Net


Partial Public Class FrmDORVANEXMain
    Inherits RibbonForm

#Region "SET INITIAL VALUES FROM DATABASE OR CONFIGURATION FILE"


    Private Sub DORVANEX_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The list box sits just below the outlet combo, 4 pixels in and 60 pixels down. For
        ' example, a combo at (10, 20) with height 21 puts the list at (14, 101).
        ListBox1 = New ListBoxIcon With {
            .BackColor = SystemColors.Control,
            .FormattingEnabled = True,
            .Location = New Point(cboOutlets.ComboBox.Location.X + 4, cboOutlets.ComboBox.Location.Y + cboOutlets.ComboBox.Height + 60),
            .Size = New Size(214, 368),
            .TabIndex = 39
        }
        ' The selection handler is attached in code rather than by Handles, because the control is
        ' created here at run time.
        AddHandler ListBox1.SelectedIndexChanged, AddressOf ListBox1_SelectedIndexChanged
        Me.Controls.Add(ListBox1)

        ' The loading flag is set here and is not cleared anywhere in this method, so anything
        ' that checks it during startup sees True.
        swtiching_markets = False
        is_DORVANEXApp_Loading = True
        ' The form becomes visible again only near the end of the successful path. The empty
        ' SETTINGS case and the early Close exits leave it hidden.
        Me.Hide()
        OUTL_FILTER = ""

        ' This array is filled further down with one of three label sets, chosen by language.
        Dim ToPutComboSquareLabels() As String

        Try
            Dim sub_dorvanex As DataTable
            ' Collects every distinct brand name used by any outlet position. Planner also
            ' includes the two brand columns of OUTL_TAC, so more logos can qualify in that mode.
            If _AppID = Utilities.AppID.Planner Then '_AppID = Utilities.AppID.Planner - Planner
                sub_dorvanex = BD.queryDataTable("Select distinct BR_NAME from (Select distinct P1_BR_NAME As BR_NAME From OUTL union Select distinct P2_BR_NAME As BR_NAME From OUTL union Select distinct P3_BR_NAME As BR_NAME From OUTL union Select distinct P4_BR_NAME As BR_NAME From OUTL union Select DISTINCT P1_BR_NAME As BR_NAME From OUTL_TAC union Select DISTINCT P3_BR_NAME As BR_NAME From OUTL_TAC) As tab1")
            Else
                sub_dorvanex = BD.queryDataTable("Select distinct BR_NAME from (Select distinct P1_BR_NAME As BR_NAME From OUTL union Select distinct P2_BR_NAME As BR_NAME From OUTL union Select distinct P3_BR_NAME As BR_NAME From OUTL union Select distinct P4_BR_NAME As BR_NAME From OUTL) As tab1")
            End If

            ' Set the desired dimensions of images
            photoList.TransparentColor = Color.Blue
            ' All logos are scaled to 22x22 at 32-bit depth when added, whatever their size on
            ' disk.
            photoList.ColorDepth = ColorDepth.Depth32Bit
            photoList.ImageSize = New Size(22, 22)

            'Read the logo files and add them to the picture collection
            Dim contImg As Integer = 0
            ' First pass: only counts the qualifying logo files so the name array can be sized.
            ' The second pass below repeats exactly the same test.
            For Each foundFile As String In My.Computer.FileSystem.GetFiles(Logos_Dir, FileIO.SearchOption.SearchTopLevelOnly)
                If UCase(foundFile) Like "*.PNG" Or UCase(foundFile) Like "*.BMP" Or UCase(foundFile) Like "*.JPG" Then
                    Dim dvBCGreports As DataView
                    ' The same DataView object is reused for every file, and its RowFilter is
                    ' replaced on each iteration.
                    dvBCGreports = sub_dorvanex.DefaultView.Table.DefaultView
                    Dim dtFInd As String = foundFile.Substring(foundFile.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1).ToString

                    ' Cuts the last four characters, a dot plus a three-letter extension. For
                    ' example, "Brand A.png" becomes "Brand A", which is compared with BR_NAME.
                    dtFInd = dtFInd.Substring(0, dtFInd.Length - 4)
                    ' Single quotes are doubled for the DataView filter syntax. A file named
                    ' "A'B.png" gives the filter [BR_NAME] = 'A''B'.
                    dvBCGreports.RowFilter = "[BR_NAME] = '" & dtFInd.Replace("'", "''") & "'"
                    ' A logo is kept if its name matches a brand in use, or one of the fixed icon
                    ' names, or the default logo names. Replace is case-sensitive, so only an
                    ' uppercase ".PNG" suffix is stripped from DefaultLogo and DefaultLogoTC.
                    If dvBCGreports.Count > 0 Or dtFInd.ToUpper = "DORVANEX1" Or dtFInd.ToUpper = "PLANNER" Or dtFInd.ToUpper = DefaultLogoTC.Replace(".PNG", "").ToUpper Or dtFInd.ToUpper = DefaultLogo.Replace(".PNG", "").ToUpper Or dtFInd.ToUpper = "CVS" Or dtFInd.ToUpper = "SIN MARCA" Or dtFInd.ToUpper = "BLANCA" Or dtFInd.ToUpper = "WORLD" Or dtFInd.ToUpper = "INDEPENDIENTE" Or dtFInd.ToUpper = "BCGLOGO" Or dtFInd.ToUpper = "DORVANEX3" Or dtFInd.ToUpper = "PUMPICON" Or dtFInd.ToUpper = "CLOSED" Or dtFInd.ToUpper = "WHITE FLAG" Or dtFInd.ToUpper = "NOT INCLUDED" Or dtFInd.ToUpper = "UNDER CONSTRUCTION" Or dtFInd.ToUpper = "UNRAN_TATIC" Or dtFInd.ToUpper = "FOLDER" Or dtFInd.ToUpper = "FOLDER_OPEN" Or dtFInd.ToUpper = "SUBFOLDER" Or dtFInd.ToUpper = "SUBFOLDER_OPEN" Or dtFInd.ToUpper = "TAC_EDIT" Or dtFInd.ToUpper = "PUMP" Or dtFInd.ToUpper = "SUPER" Or dtFInd.ToUpper = "FIRSTICON" Or dtFInd.ToUpper = "DIPPSA" Or dtFInd.ToUpper = "MARKET" Then
                        contImg = contImg + 1
                    End If
                End If
            Next
            ' New String(n) {} has upper bound n, so the array has one more slot than matching
            ' files, and that last slot stays Nothing.
            PhotoListName = New String(contImg) {}
            ' Both lists are emptied before refilling, so reloading never duplicates keys.
            ImageList1.Images.Clear()
            photoList.Images.Clear()
            contImg = 0
            ' Second pass: this test must stay identical to the counting pass, or writes into
            ' PhotoListName would run past the array's end.
            For Each foundFile As String In My.Computer.FileSystem.GetFiles(Logos_Dir, FileIO.SearchOption.SearchTopLevelOnly)
                If Not (UCase(foundFile) Like "*.PNG" Or UCase(foundFile) Like "*.BMP" Or UCase(foundFile) Like "*.JPG") Then Continue For
                Dim dvBCGreports As DataView
                dvBCGreports = sub_dorvanex.DefaultView.Table.DefaultView
                Dim dtFInd As String = foundFile.Substring(foundFile.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1).ToString
                dtFInd = dtFInd.Substring(0, dtFInd.Length - 4)
                dvBCGreports.RowFilter = "[BR_NAME] = '" & dtFInd.Replace("'", "''") & "'"
                If dvBCGreports.Count > 0 Or dtFInd.ToUpper = "DORVANEX1" Or dtFInd.ToUpper = "PLANNER" Or dtFInd.ToUpper = DefaultLogoTC.Replace(".PNG", "").ToUpper Or dtFInd.ToUpper = DefaultLogo.Replace(".PNG", "").ToUpper Or dtFInd.ToUpper = "CVS" Or dtFInd.ToUpper = "SIN MARCA" Or dtFInd.ToUpper = "BLANCA" Or dtFInd.ToUpper = "WORLD" Or dtFInd.ToUpper = "INDEPENDIENTE" Or dtFInd.ToUpper = "BCGLOGO" Or dtFInd.ToUpper = "DORVANEX3" Or dtFInd.ToUpper = "PUMPICON" Or dtFInd.ToUpper = "CLOSED" Or dtFInd.ToUpper = "WHITE FLAG" Or dtFInd.ToUpper = "NOT INCLUDED" Or dtFInd.ToUpper = "UNDER CONSTRUCTION" Or dtFInd.ToUpper = "UNRAN_TATIC" Or dtFInd.ToUpper = "FOLDER" Or dtFInd.ToUpper = "FOLDER_OPEN" Or dtFInd.ToUpper = "SUBFOLDER" Or dtFInd.ToUpper = "SUBFOLDER_OPEN" Or dtFInd.ToUpper = "TAC_EDIT" Or dtFInd.ToUpper = "PUMP" Or dtFInd.ToUpper = "SUPER" Or dtFInd.ToUpper = "FIRSTICON" Or dtFInd.ToUpper = "DIPPSA" Or dtFInd.ToUpper = "MARKET" Then
                    ' The image key keeps the file name with its extension and original case.
                    ' PhotoListName stores the uppercase form at the same index, so position i in
                    ' both refers to the same file.
                    photoList.Images.Add(foundFile.Substring(foundFile.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1).ToString(), Image.FromFile(foundFile))
                    PhotoListName(contImg) = foundFile.Substring(foundFile.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1).ToString.ToUpper
                    contImg = contImg + 1
                End If
            Next
            ' This assigns a reference, so ImageList1 and photoList are afterwards one and the
            ' same list.
            ImageList1 = photoList
        Catch ex As Exception
            ' A failure in the brand query or while reading images only shows its message, and
            ' loading goes on with whatever images were added so far.
            MsgBox(ex.Message)
        End Try


        ' The language name is used directly as a column name. Only rows with a non-empty entry in
        ' that column are returned, paired with the upper-cased base text.
        tbTranslation = BD.QueryView("Select " & Language & ", upper(TEXTO) as `TEXT` from TRANSLATIONS where " & Language & " is not null  and " & Language & " not like '';")
        If Model = "JPCST" Then
            tbHelp = BD.QueryView("Select " & Language & ", upper(TEXTO) as `TEXT` from DORVANEX_GENERIC_TBLS.HELP_JP  where " & Language & " is not null  and " & Language & " not like '';")
        Else
            tbHelp = BD.QueryView("Select " & Language & ", upper(TEXTO) as `TEXT` from DORVANEX_GENERIC_TBLS.HELP_LA  where " & Language & " is not null  and " & Language & " not like '';")
        End If
        ' Only the first SETTINGS row with Version greater than zero is read anywhere below.
        Dim DT_DORVANEX_CONFIG As DataTable = BD.QueryView("select C.MODEL, C.LANGUAGES ,C.PHOTOS_DIR, C.Market_Name,C.KML_DIR, C.Isochrone, C.MAX_LAT,C.MIN_LAT,C.MAX_LON,C.MIN_LON, C.PRICING_MODULE, INDUSTRY, C.DmdDsl100 from SETTINGS as C where Version>0")
        ' With no settings row, everything after this message is skipped and the form is never
        ' shown.
        If DT_DORVANEX_CONFIG.Rows.Count = 0 Then
            MessageBox.Show("Table Settings is empty.  Program cannot continue...", "--DORVANEX--", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' The read-only form version comes from user settings, while the photo folder comes
            ' from the database row. Photo_Dir may be overwritten later for one model.
            version_RO_FORM = My.Settings.RO_FORM
            Photos_Dir = DT_DORVANEX_CONFIG.Rows(0)("PHOTOS_DIR")

            'checks on the language and set the language var
            If My.Settings.Setting_Language = "English" Then TS_LBL_LANGUAGE.Text = "English"
            ' Each saved language name gets its own label text, and an unrecognised value leaves
            ' the label unchanged.
            If My.Settings.Setting_Language = "Spanish" Then TS_LBL_LANGUAGE.Text = "Español"
            If My.Settings.Setting_Language = "Portuguese" Then TS_LBL_LANGUAGE.Text = "Português"
            If My.Settings.Setting_Language = "Japanese" Then TS_LBL_LANGUAGE.Text = "日本"
            If My.Settings.Setting_Language = "French" Then TS_LBL_LANGUAGE.Text = "Française"
            ' From here on, Language holds the saved setting. This value is used below by the
            ' lookup combo, the square-variable labels and the translation step.
            Language = My.Settings.Setting_Language
            ' Model and Market_Name drive most branches below. Market_Name also names the map
            ' cache subfolder.
            Model = DT_DORVANEX_CONFIG.Rows(0)("MODEL")
            Market_Name = DT_DORVANEX_CONFIG.Rows(0)("Market_Name")
            KML_DIR = NZ(DT_DORVANEX_CONFIG.Rows(0)("KML_DIR"), "")
            ' Takes the first MKT row. An empty MKT table makes Rows(0) throw.
            Country_name = BD.QueryView("Select CNTRY_NAME From MKT;").Rows(0)(0)


            Try
                ' The flag is True only when the column reads as true. If the column read throws,
                ' DmdDsl100 keeps whatever value it had before.
                If NZ(DT_DORVANEX_CONFIG.Rows(0)("DmdDsl100"), False) Then
                    DmdDsl100 = True
                Else
                    DmdDsl100 = False
                End If
            Catch ex As Exception
                'the Limit 100 field still not exist.
            End Try

            '#Region "Validations for JAPAN Model only"

            checkNewFields1() 'To check the most recent fields on the DB scheme.

            ' For this model the default logo becomes CVS.PNG, and the outlet buttons are
            ' relabelled as stores and given the CVS image from the logos folder.
            If Model = "JPCST" Then
                DefaultLogo = "CVS.PNG"
                Dim logoCVS As String = Logos_Dir & "CVS.png"
                TSBtn_OUT_REview.Image = TryCast((System.Drawing.Image.FromFile(logoCVS)), Bitmap)
                TSB_NewOutlet.Image = TryCast((System.Drawing.Image.FromFile(logoCVS)), Bitmap)
                TSB_NewOutlet.Text = "New Store"
                tsbFacMerch.Visible = False
                TSBtn_OUT_REview.Text = "Store"
                ToolStripTabItem7.Text = "Store"
            Else
                'Local server pending
                If _checkLocal = True Then
                    ' Local-server mode is accepted only for the JPCST model. Otherwise the form
                    ' closes during Load and nothing further runs.
                    MsgBox("Local server mode isn't for this market")
                    Me.Close()
                    Exit Sub
                End If
                butcompareJP.Visible = False
            End If

            ' The pricing tab is visible only when PRICING_MODULE is non-zero. Null counts as zero
            ' here.
            If NZ(DT_DORVANEX_CONFIG.Rows(0)("PRICING_MODULE"), 0) = 0 Then
                ToolStripTabItem11.Visible = False
            Else
                ToolStripTabItem11.Visible = True
            End If

            ToolStripTextBox1.Text = ApplicationUserName
            '#End Region

            'ANALYZER MODE
            Select Case _AppID
                'AnalyzerDORVANEX
                Case Utilities.AppID.Analyzer
                    'JUST CVS_PROD_USER
                    If Model = "JPCST" And ApplicationEmpresaUser.ToUpper = "TALDEFEN" Then
                        ' For one specific company user under JPCST, these settings are saved to
                        ' disk and apply to later runs too. In this branch the Language variable
                        ' itself is not updated for the current session.
                        ToolStripEx3.Visible = True
                        TS_btn_ToExcel.Visible = True
                        My.Settings.Setting_Language = "Japanese"
                        My.Settings.RO_FORM = 2
                        My.Settings.First_Ini_load_Script = 0
                        My.Settings.Save()
                    End If
                    ' Analyzer hides the Planner tab and export, and shows the Analyzer splash
                    ' while loading continues.
                    ToolStripTabItem4.Visible = False
                    Me.Text = " Meridian Retail Analytics -- ANALYZER 2020 -- " & Market_Name

                    frmSplash = New SplashScreenAnalyzer()
                    frmSplash.Show()

                    tsbExport.Visible = False
                    OutReviewToolStripMenuItem.Visible = False

                    'Planner
                Case Utilities.AppID.Planner
                    ' Planner hides the traffic and demographic editing tools but keeps the
                    ' new-demographics toggle.
                    ckbxMoveDemographic.Visible = False
                    tchNewDemographics.Visible = True
                    CkBxNewTraffic.Visible = False
                    ckbxMoveTraffic.Visible = False
                    tsbCrearSequence.Visible = False

                    TS_btn_Traf_Them_Create.Visible = False
                    RelocateToolStripMenuItem.Visible = False

                    ToolStripTabItem4.Visible = True
                    Me.Text = "  Meridian Retail Analytics -- PLANNER 2020 -- " & Market_Name

                    frmSplash = New SplashScreenPlanner()
                    frmSplash.Show()

                    Try
                        Dim ico As Icon
                        ' A missing or unreadable Planner.ico is ignored, and the form keeps its
                        ' default icon.
                        ico = New Icon(Logos_Dir & "Planner.ico")
                        Me.Icon = ico
                    Catch ex As Exception

                    End Try
                    tsbExport.Visible = False

                    'System Admin
                Case Utilities.AppID.Optimizer

                ' Survey is the supervisor mode. Language is updated here as well as in settings,
                ' so the lookup queries, labels and translation below already use Japanese.
                Case Utilities.AppID.Survey
                    'JAPAN MODEL VISIBILITY
                    'JUST CVS_PROD USER
                    If Model = "JPCST" And ApplicationEmpresaUser.ToUpper = "TALDEFEN" Then
                        ToolStripEx3.Visible = True
                        TS_btn_ToExcel.Visible = True
                        My.Settings.Setting_Language = "Japanese"
                        My.Settings.RO_FORM = 2
                        My.Settings.First_Ini_load_Script = 0
                        My.Settings.Save()
                        Language = "Japanese"
                    End If

                    ' Survey hides most analysis, drawing, traffic, demographic and filtering
                    ' tools, leaving mainly map viewing and outlet data.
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
                    cbo_ACTIVEPROD.Visible = False
                    CkBx_Add_Scale.Checked = False

                    tsGroupboxProductionPrice.Visible = False

                    Me.Text = " Meridian Retail Analytics -- ANALYZER SURVEY 2020 -- " & Market_Name
                    OutReviewToolStripMenuItem.Visible = False
                    StreetviewToolStripMenuItem.Visible = False
                    PLOTToolStripMenuItem.Visible = False

                    cbo_Square_vars.Visible = False
                    TSB_Choose_Label.Visible = False
                    txt_Outl_Filter.Visible = False
                    lbl_Filter.Visible = False

                    frmSplash = New SplashScreenAnalyzer()
                    frmSplash.Show()
            End Select

            ' Fixes the ribbon tab order regardless of which tabs were hidden above.
            ToolStripTabItem7.Position = 1
            ToolStripTabItem3.Position = 2
            ToolStripTabItem2.Position = 3
            ToolStripTabItem8.Position = 4

            '############################################################################################
            '############Error Table: ANALYZER Adjustments  #############################################
            '############################################################################################
            If Model = "JPCST" Then
                ' The JPCST error table returns only the formula, the focus field and the English
                ' message, for generic rules (Producto = 0) or modeled products.
                errorTable = BD.queryDataTable("select formula,focusField,English as ErrorMessage from DORVANEX_GENERIC_TBLS.LOGIC_ERROR_JP where(producto = 0) or Producto in (select REF_PROD from PRODS where Modeled=1)")
            Else
                'If DORVANEX product in errorTable = 0 only show on analyzer, otherwise (show in planner), then show planner and analyzer both
                If _AppID = Utilities.AppID.Analyzer Then
                    ' Analyzer takes rules flagged 0 or 1 in DORVANEX_PRODUCT. UNION also removes
                    ' duplicate rows.
                    errorTable = BD.queryDataTable("Select * From DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA Where ((Producto = 0) Or Producto In (Select REF_PROD From PRODS Where Modeled = 1)) And DORVANEX_PRODUCT=0 " &
                                                   " Union " &
                                                   " Select * From DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA Where ((Producto = 0) Or Producto In (Select REF_PROD From PRODS Where Modeled = 1)) And DORVANEX_PRODUCT=1")
                Else
                    ' Every other mode takes rules flagged 0 or 2, so rules flagged 1 appear only
                    ' in Analyzer.
                    errorTable = BD.queryDataTable("Select * From DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA Where ((Producto = 0) Or Producto In (Select REF_PROD From PRODS Where Modeled = 1)) And DORVANEX_PRODUCT=0 " &
                                                   " Union " &
                                                   " Select * From DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA Where ((Producto = 0) Or Producto In (Select REF_PROD From PRODS Where Modeled = 1)) And DORVANEX_PRODUCT=2")
                End If
            End If

            ' The product combo is filled only when the Japan survey app flag is off.
            If app_for_JPsurvey = False Then
                ' verify() may set versionUnregister. When it does, the form closes here before
                ' any map setup.
                verify()
                If versionUnregister = True Then
                    Me.Close()
                    Exit Sub
                End If
                ' Takes the version from the first MKT row.
                Version1 = BD.queryDataTable("Select version From MKT").Rows(0)(0)

                'Information to fill the products combo (at the startup)
                Dim tbCbo As DataTable = BD.QueryView("Select REF_PROD, ABREVIACION from PRODS where MODELED = 1 ")
                ' MySQL IF returns CODE_NAME when the language column holds an empty string, so
                ' each lookup code always has some label.
                tabComboDORVANEX = BD.QueryView("Select BASE_CODE, If(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")
                ' The active-product combo lists only modeled products.
                FillStripComboBox(cbo_ACTIVEPROD, tbCbo, False, "")
                tsbCrearSequence.Visible = False
                ckbxMoveTraffic.Visible = False
                CkBxNewTraffic.Visible = False
                ckbxMoveDemographic.Visible = False
                tchNewDemographics.Visible = True

            Else
                ' With the survey flag on, product, traffic and demographic controls stay hidden
                ' and the scale checkbox starts unchecked.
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
            ' Forces en-US on the UI thread and in the application settings, so number and date
            ' formatting from here on does not depend on the machine locale.
            Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("en-US")
            My.Application.ChangeCulture("en-US")
            My.Application.ChangeUICulture("en-US")

            ' This comparison is case-sensitive, unlike the ToUpper check used for TALDEFEN.
            If ApplicationEmpresaUser = "DORVANEX" Then
                ' Production and traffic-thematic tools are shown only for the exact company user
                ' value.
                txbDORVANEX.Visible = True
                TS_CHECK_Production.Visible = True
                tsGroupboxProductionPrice.Visible = True

                TS_btn_Traf_Them_Create.Visible = True
            Else
                ' All other users also lose the POI strip and production price tools.
                CkBxNewTraffic.Visible = False

                ToolStripEx2.Visible = False
                TS_btn_POI.Visible = False
                txbDORVANEX.Visible = False
                TS_CHECK_Production.Visible = False
                tsGroupboxProductionPrice.Visible = False
                ' The items are looked up by key, and a missing key returns Nothing, so each one
                ' is checked before hiding.
                If CMS_LOGO_Action.Items("PLOT") IsNot Nothing Then CMS_LOGO_Action.Items("PLOT").Visible = False

                If CMS_LOGO_Action.Items("RELOCATE") IsNot Nothing Then CMS_LOGO_Action.Items("RELOCATE").Visible = False
            End If

            ' The tile cache folder depends on the machine name. Every branch appends the
            ' upper-cased market name as a subfolder.
            With DORVANEXMap
                'DORVANEX Server
                If My.Computer.Name = "DORVANEX-SERVER" Then
                    ' On the first named machine, a D: cache folder is used when it exists.
                    ' Otherwise the folder under C: is used.
                    If My.Computer.FileSystem.DirectoryExists("D:\MAP_CACHE\") Then
                        .CacheLocation = "D:\MAP_CACHE\" & Market_Name.ToUpper & "\"
                    Else
                        .CacheLocation = "C:\DORVANEX\" & Market_Name.ToUpper & "\"
                    End If

                    'DORVANEX Client
                ElseIf My.Computer.Name = "DORVANEX-SCB" Then
                    If My.Computer.FileSystem.DirectoryExists("C:\DORVANEX\MAP_CACHE\") Then
                        .CacheLocation = "C:\DORVANEX\MAP_CACHE\" & Market_Name.ToUpper & "\"
                    Else
                        .CacheLocation = "C:\DORVANEX\" & Market_Name.ToUpper & "\"
                    End If

                Else
                    ' JPCST Survey or Analyzer on any machine other than the four named ones reads
                    ' paths from SETTINGS.
                    If Model = "JPCST" And (_AppID = Utilities.AppID.Survey Or _AppID = Utilities.AppID.Analyzer) And My.Computer.Name <> "SPC-6002" And My.Computer.Name <> "HPBCG-PC" Then

                        ' When the DRIVE_LETTER column does not exist, no cache location is
                        ' assigned in this branch.
                        If Field_Exits_in_Table("SETTINGS", "DRIVE_LETTER") = True Then
                            Dim settings_paths As DataTable = BD.queryDataTable("Select SETTINGS.LOCAL_PHOTOS_DIR, SETTINGS.MAP_DIR, SETTINGS.DRIVE_LETTER From SETTINGS")
                            ' An empty LOCAL_PHOTOS_DIR keeps the photo folder read from the
                            ' settings row earlier.
                            If settings_paths.Rows(0)(0) <> "" Then
                                Photos_Dir = settings_paths.Rows(0)(0) & "\"
                            End If
                            ' The drive letter is used only when its first character is a letter.
                            If settings_paths.Rows(0)(2) <> "" And Char.IsLetter(settings_paths.Rows(0)(2)) Then
                                Try
                                    ' The drive is mapped only when its root is missing. A mapping
                                    ' failure shows a message, but the cache path below is still
                                    ' set.
                                    If Directory.Exists(settings_paths.Rows(0)(2) & ":\") = False Then
                                        MapNetworkDrive(settings_paths.Rows(0)(1), settings_paths.Rows(0)(2), True, Nothing, Nothing)
                                    End If
                                Catch ex As Exception
                                    MessageBox.Show("The network drive could not be mapped for the following reason:" & ex.Message)
                                End Try

                                ' MAP_DIR plus the upper-cased market name. For example,
                                ' "X:\MAPS\" and market "north" give "X:\MAPS\NORTH\".
                                .CacheLocation = settings_paths.Rows(0)(1) & Market_Name.ToUpper & "\"
                            Else
                                ' Without a usable drive letter, the cache falls back to the saved
                                ' permissions folder.
                                .CacheLocation = My.Settings.SettingPermissFolder & Market_Name.ToUpper & "\"
                            End If

                        End If

                    Else

                        ' Default for all other machines and modes: the saved permissions folder
                        ' plus the market subfolder.
                        .CacheLocation = My.Settings.SettingPermissFolder & Market_Name.ToUpper & "\"
                    End If
                End If

                ' Left-drag pans the map. Zoom is limited to 2 through 20, and the saved zoom is
                ' restored within that range.
                .DragButton = MouseButtons.Left
                .MinZoom = 2
                .MaxZoom = 20

                .Zoom = My.Settings.Last_Session_Zoom
                .MouseWheelZoomType = GMap.NET.MouseWheelZoomType.ViewCenter
                .DisableFocusOnMouseEnter = True

            End With

            DORVANEXMap.ShowTileGridLines = False

            ' Offline mode never fetches tiles and uses only the cache.
            If is_Offline_mode Then
                DORVANEXMap.Manager.Mode = AccessMode.CacheOnly
            Else
                Try
                    ' ServerAndCache is set first. The host lookup only tests connectivity, and
                    ' its result is not used.
                    DORVANEXMap.Manager.Mode = GMap.NET.AccessMode.ServerAndCache
                    Dim addresses As IPHostEntry = Dns.GetHostEntry("www.google.com")
                Catch ex As Exception
                    ' A failed lookup switches back to cache-only for the session and tells the
                    ' user.
                    DORVANEXMap.Manager.Mode = AccessMode.CacheOnly
                    MessageBox.Show("No internet connection avaible, going to CacheOnly mode.", "--DORVANEX--", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If

            ' Outlets are displayed from the start. The status label stays hidden until later code
            ' shows it.
            ckbxDisplayOUTL.Checked = True

            TS_LBL_STATUS.Visible = False

            ' Overlays are drawn in the order they are added, so the outlet, square, mark,
            ' distance and POI layers come after the image, circle, polygon, KML, demographic and
            ' traffic layers.
            With DORVANEXMap.Overlays
                .Add(Image_Overlay)
                .Add(Circle_Overlay)
                .Add(polygons)
                .Add(KML_Overlay)
                'Demographics and Traffic
                .Add(Demographics_Overlay)
                .Add(Demographics_Overlay_areas)
                .Add(Traffic_Overlay)

                .Add(objects)
                .Add(objectsSquare)
                .Add(objectsMark)
                .Add(Dist_Overlay)

                .Add(objectsPoi)
            End With

            ' The supervisor mode offers only two logo actions.
            If _AppID = Utilities.AppID.Survey Then
                'supervisor application: just the RO data and the photo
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
                    ' Planner adds its review and chart actions. Analyzer adds Delete, plus KML
                    ' for the company user.
                    If _AppID = Utilities.AppID.Planner Then
                        .Items.Add("Outlet Review")
                        .Items.Add("Vol Chart")
                        .Items.Add("QUAD")
                        .Items.Add("Radar")
                        .Items.Add("NEW QUAD")
                    ElseIf _AppID = Utilities.AppID.Analyzer Or _AppID = Utilities.AppID.Survey Then
                        .Items.Add("Delete")
                        If ApplicationEmpresaUser = "DORVANEX" Then .Items.Add("KML")
                    End If
                    If ApplicationEmpresaUser = "DORVANEX" Then
                        .Items.Add("DORVANEX STREETVIEW")
                        .Items.Add("Photo Layout")
                    End If

                    'add street view as a default action
                    If _AppID <> Utilities.AppID.Survey Then .Items.Add("Street View") 'for all but not for supervisors


                    ' Index 0 is always "RO Data", which matches the Action_String set just below.
                    .SelectedIndex = 0
                End With
            End If


            ' The current logo action starts at "RO Data", the first item of every list built
            ' above.
            Action_String = "RO Data"

            With cboMapType
                ' Supervisor mode offers only two providers, OpenStreetMap and Bing hybrid.
                If _AppID = Utilities.AppID.Survey Then
                    'supervisor application just works with two modes
                    .Items.Add(GMapProviders.OpenStreetMap)
                    .Items.Add(GMapProviders.BingHybridMap)
                Else
                    ' Every provider is listed except those whose names match the excluded
                    ' patterns. Like uses * as a wildcard here.
                    For i As Integer = 0 To GMapProviders.List.Count - 1
                        If GMapProviders.List(i).Name <> "GoogleChinaHybridMap" And Not GMapProviders.List(i).Name Like "*Korea*" And Not GMapProviders.List(i).Name Like "*Near*" And Not GMapProviders.List(i).Name Like "*Lithuania*" And Not GMapProviders.List(i).Name Like "*Latvia*" And Not GMapProviders.List(i).Name Like "*Czech*" And Not GMapProviders.List(i).Name Like "*Spain*" And Not GMapProviders.List(i).Name Like "*Lithuania*" And Not GMapProviders.List(i).Name Like "*MapBender*" And Not GMapProviders.List(i).Name Like "*CloudMade*" And Not GMapProviders.List(i).Name Like "*Turkey*" And Not GMapProviders.List(i).Name Like "*China*" Then
                            .Items.Add(GMapProviders.List(i))
                        End If
                    Next
                End If


                ' This user always starts at index 1 with a fixed map centre, ignoring the saved
                ' session.
                If Model = "JPCST" And ApplicationEmpresaUser.ToUpper = "TALDEFEN" Then
                    .SelectedIndex = 1
                    DORVANEXMap.Position = New GMap.NET.PointLatLng(43.04886, 141.3521)
                ElseIf _AppID = Utilities.AppID.Survey Then
                    ' The supervisor list has only two entries, so it starts on the first.
                    .SelectedIndex = 0
                    DORVANEXMap.Position = New GMap.NET.PointLatLng(My.Settings.Last_Lat, My.Settings.Last_Lon)
                Else
                    ' Last_Session_Maptype indexes the filtered provider list built above. If
                    ' the exclusion patterns change, saved indices point at different
                    ' providers. A value past the item count throws.
                    .SelectedIndex = My.Settings.Last_Session_Maptype
                    DORVANEXMap.Position = New GMap.NET.PointLatLng(My.Settings.Last_Lat, My.Settings.Last_Lon)
                End If
            End With


            ' The hull overlay is added after the map type is set, so it comes after all the
            ' overlays added above.
            DORVANEXMap.Overlays.Add(polyHull_Overlay)

            DORVANEXMap.DisableAltForSelection = False


            '#Region "Configuration for the RIBBON BUTTONS"
            TS_LBL_ZOOM.Text = "Zoom: " & DORVANEXMap.Zoom
            ' Adds the combos and the distance button to the quick-access menu, then pins
            ' distance, new outlet, location info and POI buttons to the header.
            With RibbonControlAdv1
                .SetUseInQuickAccessMenu(cboMapType, True)
                .SetUseInQuickAccessMenu(cboLogoAction, True)
                .SetUseInQuickAccessMenu(DistanceToolStripButton, True)

                Dim quickButton2 As New QuickButtonReflectable(TSB_DISTANCE)
                .Header.AddQuickItem(quickButton2)
                Dim quickButton1 As QuickButtonReflectable
                quickButton1 = New QuickButtonReflectable(DistanceToolStripButton)
                .Header.AddQuickItem(quickButton1)

                quickButton1 = New QuickButtonReflectable(TSB_NewOutlet)
                .Header.AddQuickItem(quickButton1)

                quickButton1 = New QuickButtonReflectable(TSB_LOCATION_INFO)
                .Header.AddQuickItem(quickButton1)

                quickButton1 = New QuickButtonReflectable(TSB_GETPOI)
                .Header.AddQuickItem(quickButton1)

                If Model = "JPCST" Then
                    Dim logoCVS As String = Logos_Dir & "CVS.png"
                    TSBtn_OUT_REview.Image = TryCast((System.Drawing.Image.FromFile(logoCVS)), Bitmap)
                    TSBtn_OUT_REview.Text = "Store"
                End If

                Dim fontCB As Font
                ' Both fonts are Arial 10 bold. They are two separate instances, one for the
                ' action combo and one shared by the other two combos.
                fontCB = New Font("ARIAL", 10, FontStyle.Bold)

                Dim fontCBA As Font
                fontCBA = New Font("ARIAL", 10, FontStyle.Bold)

                cboOutlets.Font = fontCB
                cboLogoAction.Font = fontCBA
                cboMapType.Font = fontCB

                ' The quick panel sits in the ribbon header, aligned left. The ribbon height is
                ' fixed at 140 and the ribbon is not minimised.
                .QuickPanelVisible = True
                .ShowQuickPanelBelowRibbon = False
                .QuickPanelAlignment = QuickPanelAlignment.Left
                .Height = 140
                .MinimizePanel = False

                ' The ribbon layout is restored from Ribbon.xml in the process's current working
                ' directory, so the file found depends on where the program is started from.
                Dim serialization As Syncfusion.Runtime.Serialization.AppStateSerializer = New Syncfusion.Runtime.Serialization.AppStateSerializer(Syncfusion.Runtime.Serialization.SerializeMode.XMLFile, Environment.CurrentDirectory + "\Ribbon.xml")
                .LoadState(serialization)


            End With
            '#End Region


            If Language = "Spanish" Then
                ' Each language list has eleven entries in the same order, so a given index in
                ' cbo_Square_vars refers to the same variable in every language.
                ToPutComboSquareLabels = {"TIPO OPERACIÓN", "CALC VOL", "LOC VOL", "OPER SCR", "AREA SCR", "PRICE SCR", "MERCH_SCR", "PRECIO AT CORR", "PRECIO AT PREM", "PRECIO SELF CORR", "PRECIO SELF PREM"}
            ElseIf Language = "Japanese" Then
                ToPutComboSquareLabels = {"N/A", "CALC VOL", "LOC VOL", "OPER SCR", "AREA SCR", "PRICE SCR", "MERCH_SCR", "PRICE ATTD Grd1", "PRICE ATTD Grd2", "PRICE SELF Grd1", "PRICE SELF Grd2"}
            Else
                ToPutComboSquareLabels = {"TYPE OPERATION", "CALC VOL", "LOC VOL", "OPER SCR", "AREA SCR", "PRICE SCR", "MERCH SCR", "PRICE ATTD G1", "PRICE ATTD G2", "PRICE SELF G1", "PRICE SELF G2"}
            End If
            ' Labels are appended, not replacing existing items, so the combo holds whatever it
            ' had plus these eleven.
            cbo_Square_vars.Items.AddRange(ToPutComboSquareLabels)

            ' Drop-down widths are adjusted only after all items are added, because the combos
            ' must already hold their final entries.
            set_dropdownwith(cboLogoAction)
            set_dropdownwith(cbo_Square_vars)
            set_dropdownwith(cboMapType)

            '#Region "Translation"
            translation()
            '#End Region

            'This is for storage info from the Geocoder providers 
            GMapProvider.UserAgent = "DORVANEXPlanner"

            ' The load timer starts only after translation and the provider user agent are set.
            timerLoad.Enabled = True

            ' The splash created for the current mode is closed and the main form is shown for the
            ' first time.
            frmSplash.Close()
            Me.Show()

            ' Users of type 2 do not get the tactics buttons.
            If ApplicationUserTypeID = 2 Then
                butTactics.Visible = False
                tsAutomaticTactic.Visible = False
            End If

            STATUS_STRIP.VisualStyle = StatusStripExStyle.Default

            'This if statement is to set the theme color of DORVANEX
            If My.Settings.DORVANEX_APP_COLOR = 1 Then 'black
                ' 1 selects black, 2 blue and 3 silver. Any other saved value leaves the designer
                ' scheme and DORVANEX_APP_COLOR unchanged.
                DORVANEX_APP_COLOR = Color.FromArgb(113, 113, 113)
                TS_btn_Black.Checked = True
                RibbonControlAdv1.OfficeColorScheme = ToolStripEx.ColorScheme.Black
                Me.ColorScheme = RibbonForm.ColorSchemeType.Black
                Me.ColorScheme = RibbonForm.ColorSchemeType.Black

                TS_btn_Blue.Checked = False
                TS_btn_Silver.Checked = False
                TS_btn_Black.Checked = True

                STATUS_STRIP.OfficeColorScheme = ToolStripEx.ColorScheme.Black
                Me.Refresh()
            ElseIf My.Settings.DORVANEX_APP_COLOR = 2 Then
                ' Blue uses a light blue accent and checks only the Blue button.
                DORVANEX_APP_COLOR = Color.FromArgb(187, 212, 246)
                'COLOR BLUE
                RibbonControlAdv1.OfficeColorScheme = ToolStripEx.ColorScheme.Blue

                Me.ColorScheme = RibbonForm.ColorSchemeType.Blue


                TS_btn_Blue.Checked = True
                TS_btn_Black.Checked = False
                TS_btn_Silver.Checked = False

                STATUS_STRIP.OfficeColorScheme = ToolStripEx.ColorScheme.Blue
                Me.Refresh()


            ElseIf My.Settings.DORVANEX_APP_COLOR = 3 Then 'Silver
                ' Silver uses the same grey accent as black but the Silver ribbon and status strip
                ' scheme.
                DORVANEX_APP_COLOR = Color.FromArgb(113, 113, 113)
                RibbonControlAdv1.OfficeColorScheme = ToolStripEx.ColorScheme.Silver
                Me.ColorScheme = RibbonForm.ColorSchemeType.Silver

                TS_btn_Blue.Checked = False
                TS_btn_Black.Checked = False
                TS_btn_Silver.Checked = True

                STATUS_STRIP.OfficeColorScheme = ToolStripEx.ColorScheme.Silver
                Me.Refresh()
            End If
            ' Aero appearance and a 5-pixel border apply whatever colour scheme was chosen.
            Me.Appearance = RibbonForm.AppearanceType.Aero
            Me.Borders = New Padding(5)
            ' The values saved from the last session apply again here, but not over the fixed
            ' start point of the TALDEFEN user or the supervisor list's first map type.
            If Not (Model = "JPCST" And ApplicationEmpresaUser.ToUpper = "TALDEFEN") And _AppID <> Utilities.AppID.Survey Then
                cboMapType.SelectedIndex = My.Settings.Last_Session_Maptype
                DORVANEXMap.Position = New GMap.NET.PointLatLng(My.Settings.Last_Lat, My.Settings.Last_Lon)
            End If

        End If

    End Sub


#End Region


End Class
