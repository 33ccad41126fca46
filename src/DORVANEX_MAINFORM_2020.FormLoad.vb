' Runs the main ribbon form's start-up. It reads the version, country and SETTINGS values from the
' database through BD, applies the saved language and colour scheme, then builds the ribbon, the
' logo image list, the translation tables and the map before showing the form. The application
' kind in _AppID, the Model code and ApplicationEmpresaUser together decide which buttons, menu
' items, logic-error rules and map types are offered. Shared fields such as Model, Language,
' Market_Name, Photos_Dir and tbTranslation are filled early and read by later steps, so the order
' of assignment matters. The form stays hidden until the last step, when the splash screen is
' closed and timerLoad is started.
Imports System.IO
Imports Syncfusion.Windows.Forms.Tools
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports System.Drawing
Imports GMap.NET.MapProviders
Imports System.Net
Imports Syncfusion.Windows.Forms
Imports System.Globalization
Imports System.Threading
Imports System.IO.Directory
Imports System.Text.RegularExpressions
Imports System.Linq

Partial Public Class DORVANEX_MAINFORM_2020
    Inherits RibbonForm

#Region "DE_lpin2022"


    ''' <summary>
    ''' Load handler of the form. It returns early and leaves the form hidden in three cases:
    ''' SETTINGS has no row with Version &gt; 0, a non-JPCST model runs with _checkLocal set, or
    ''' verify() sets versionUnregister. Rows(0)(0) in the first two queries requires MKT to have at
    ''' least one row; an empty MKT throws before any later step runs.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Hiding first keeps the half-built ribbon, combos and map out of sight, and Me.Show at
        ' the end of the method is what reveals them.
        Me.Hide()  ' oculta la forma
        '-----------------------------------------------------------------------------------
        ' inicializa Versión
        '-----------------------------------------------------------------------------------
        Version1 = BD.queryDataTable("Select version From MKT").Rows(0)(0)

        '-----------------------------------------------------------------------------------
        ' inicializa el variable Country_name
        '-----------------------------------------------------------------------------------
        Country_name = BD.QueryView("Select CNTRY_NAME From MKT;").Rows(0)(0)

        '-----------------------------------------------------------------------------------
        ' Obtiene Los Valores de SETTINGS
        '-----------------------------------------------------------------------------------

        Dim tbSETTINGS As DataTable = BD.QueryView("select C.MODEL, C.LANGUAGES ,C.PHOTOS_DIR, C.Market_Name,C.KML_DIR, C.Isochrone, C.MAX_LAT,C.MIN_LAT,C.MAX_LON,C.MIN_LON, C.PRICING_MODULE, INDUSTRY, C.DmdDsl100 from SETTINGS as C where Version>0")
        ' Every value below comes from Rows(0), so an empty result has to end the load here.
        If tbSETTINGS.Rows.Count = 0 Then
            MessageBox.Show("Table Settings is empty.  Program cannot continue...", "--DORVANEX--", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' headers is filled near the end of this Else block with the column captions for
            ' cbo_Square_vars.
            Dim headers As String()
            ' Any exception inside this Try is caught with no message, for example a DBNull
            ' PHOTOS_DIR or MODEL. The remaining settings, the language label and the colour
            ' scheme then keep their prior values, and the load continues.
            Try
                ' NZ substitutes False when DmdDsl100 is null, so a missing value turns the flag
                ' off.
                If NZ(tbSETTINGS.Rows(0)("DmdDsl100"), False) Then
                    DmdDsl100 = True
                Else
                    DmdDsl100 = False
                End If
                '-----------------------------------------------------------------------------------
                Photos_Dir = tbSETTINGS.Rows(0)("PHOTOS_DIR")  ' inicializa folder de Photos
                Model = tbSETTINGS.Rows(0)("MODEL")  ' inicializa Modelo
                ' Runs once Photos_Dir and Model have been read, and before Market_Name, KML_DIR
                ' and the language are set.
                AdjustDBfields_to_CurrentDBVersion()

                '-----------------------------------------------------------------------------------
                Market_Name = tbSETTINGS.Rows(0)("Market_Name")  'Nombre del Mercado
                ' KML_DIR falls back to an empty string when null, unlike Market_Name, which is
                ' assigned directly.
                KML_DIR = NZ(tbSETTINGS.Rows(0)("KML_DIR"), "")

                ' Language comes from the user's saved application setting, not from SETTINGS. It
                ' later picks the column read from TRANSLATIONS and from the help table.
                Language = My.Settings.Setting_Language 'Idioma
                '-----------------------------------------------------------------------------------
                version_RO_FORM = My.Settings.RO_FORM

                ' The status-bar label shows the language name in its own script, and any
                ' unrecognised saved value is labelled English.
                Select Case My.Settings.Setting_Language
                    Case "English"
                        TS_LBL_LANGUAGE.Text = "English"
                    Case "Spanish"
                        TS_LBL_LANGUAGE.Text = "Español"
                    Case "Japanese"
                        TS_LBL_LANGUAGE.Text = "日本"
                    Case Else
                        TS_LBL_LANGUAGE.Text = "English"

                End Select
                '-----------------------------------------------------------------------------------
                '   Detecta el salvado del color de la aplicacion, para cargarlo al iniciar la forma
                '-----------------------------------------------------------------------------------
                STATUS_STRIP.VisualStyle = StatusStripExStyle.Default
                '-----------------------------------------------------------------------------------
                If My.Settings.DORVANEX_APP_COLOR = 1 Then
                    ' Saved colour 1 gives the black scheme, 2 the blue scheme and 3 the Metro
                    ' scheme under the Silver button. Each branch sets the ribbon, form and status
                    ' strip to one scheme, checks exactly one of the three buttons and records the
                    ' matching DORVANEX_APP_COLOR. Any other saved value leaves the designer
                    ' defaults.
                    DORVANEX_APP_COLOR = Color.FromArgb(113, 113, 113)
                    TS_btn_Black.Checked = True
                    DORVANEXRibbon.OfficeColorScheme = ToolStripEx.ColorScheme.Black
                    Me.ColorScheme = RibbonForm.ColorSchemeType.Black
                    Me.ColorScheme = RibbonForm.ColorSchemeType.Black
                    TS_btn_Blue.Checked = False
                    TS_btn_Silver.Checked = False
                    TS_btn_Black.Checked = True
                    STATUS_STRIP.OfficeColorScheme = ToolStripEx.ColorScheme.Black
                    Me.Refresh()
                ElseIf My.Settings.DORVANEX_APP_COLOR = 2 Then
                    DORVANEX_APP_COLOR = Color.FromArgb(187, 212, 246)
                    DORVANEXRibbon.OfficeColorScheme = ToolStripEx.ColorScheme.Blue
                    Me.ColorScheme = RibbonForm.ColorSchemeType.Blue
                    TS_btn_Blue.Checked = True
                    TS_btn_Black.Checked = False
                    TS_btn_Silver.Checked = False
                    STATUS_STRIP.OfficeColorScheme = ToolStripEx.ColorScheme.Blue

                    Me.Refresh()
                ElseIf My.Settings.DORVANEX_APP_COLOR = 3 Then
                    DORVANEX_APP_COLOR = Color.FromArgb(113, 113, 113)
                    DORVANEXRibbon.OfficeColorScheme = ToolStripEx.ColorScheme.Metro
                    Me.ColorScheme = RibbonForm.ColorSchemeType.Metro
                    TS_btn_Blue.Checked = False
                    TS_btn_Black.Checked = False
                    TS_btn_Silver.Checked = True
                    STATUS_STRIP.OfficeColorScheme = ToolStripEx.ColorScheme.Metro
                    Me.Refresh()
                End If
                '-----------------------------------------------------------------------------------
            Catch ex As Exception
            End Try

            ' TLS 1.2 is forced for the process before the map starts downloading tiles later in
            ' this method.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            ' The ribbon is initialised before the quick-access entries and header quick buttons
            ' are registered on it below.
            Initialize_DORVANEX_Ribbon()
            With DORVANEXRibbon
                .SetUseInQuickAccessMenu(cboMapType, True)
                .SetUseInQuickAccessMenu(cboLogoAction, True)
                .SetUseInQuickAccessMenu(TSB_DISTANCE, True)
                ' QuickButtonReflectable wraps each existing toolstrip button so that it also
                ' appears in the ribbon header's quick-access area.
                .Header.AddQuickItem(New QuickButtonReflectable(TSB_DISTANCE))
                .Header.AddQuickItem(New QuickButtonReflectable(Clear_Distance_TS_btn))
                .Header.AddQuickItem(New QuickButtonReflectable(TSB_NewOutlet))
                .Header.AddQuickItem(New QuickButtonReflectable(TSB_LOCATION_INFO))
                Dim logoPath As String
                ' For the JPCST model, DefaultLogo becomes CVS.PNG, which the logo filter below
                ' also accepts. The outlet buttons take the CVS2.png image and "Store" captions,
                ' and tsbFacMerch is hidden. Logos_Dir must end with a separator, because file
                ' names are appended to it directly.
                If Model = "JPCST" Then
                    DefaultLogo = "CVS.PNG"
                    logoPath = Logos_Dir & "CVS2.png"
                    Btn_OUTLET_REVIEW.Image = TryCast(Image.FromFile(logoPath), Bitmap)
                    Btn_OUTLET_REVIEW.Text = "Store"
                    TSB_NewOutlet.Image = TryCast(Image.FromFile(logoPath), Bitmap)
                    TSB_NewOutlet.Text = "New Store"
                    tsbFacMerch.Visible = False
                    OUTLET.Text = "Store"
                Else
                    ' Other models cannot run with _checkLocal set: the form closes and the method
                    ' returns before anything else is built.
                    If _checkLocal Then
                        MsgBox("Local server mode isn't for this market")
                        Me.Close()
                        Exit Sub
                    End If
                    butcompareJP.Visible = False
                End If
                cboOutlets.Font = Font_Arial_10_Bold
                cboLogoAction.Font = Font_Arial_10_Bold
                cboMapType.Font = Font_Arial_10_Bold
                TS_LBL_LANGUAGE.Font = Font_Arial_9
                ' Resources_Dir is concatenated directly with the file name, as Logos_Dir is, and
                ' Image.FromFile throws if the file is absent.
                TS_LATLON_TXT.Image = Image.FromFile(Resources_Dir & "LATLON2.png")
            End With

            ' ListBox1 is created in code and starts hidden. It sits just below the ribbon, 4
            ' pixels right of cboOutlets, and its selection handler is attached after it joins the
            ' form's controls.
            Me.ListBox1 = New ListBoxIcon With {
                .BackColor = SystemColors.Control,
                .FormattingEnabled = True,
                .Location = New Point(cboOutlets.ComboBox.Location.X + 4, DORVANEXRibbon.Location.Y + DORVANEXRibbon.Height + 5),
                .Size = New Size(214, 368),
                .TabIndex = 39,
                .Visible = False
            }
            Me.Controls.Add(ListBox1)
            AddHandler ListBox1.SelectedIndexChanged, AddressOf ListBox1_SelectedIndexChanged

            ' These flags and the outlet filter are reset before any data is loaded, and
            ' is_DORVANEXApp_Loading is not cleared anywhere in this method.
            swtiching_markets = False
            is_DORVANEXApp_Loading = True
            OUTL_FILTER = ""

            Try
                Dim tbBrands As DataTable
                ' The brand list is the union of the four product brand columns of OUTL, and the
                ' Planner also adds the P1 and P3 brand columns of OUTL_TAC. UNION removes
                ' duplicates, so each brand name appears once.
                If _AppID = Utilities.AppID.Planner Then
                    tbBrands = BD.queryDataTable("Select distinct BR_NAME from (Select distinct P1_BR_NAME As BR_NAME From OUTL union Select distinct P2_BR_NAME As BR_NAME From OUTL union Select distinct P3_BR_NAME As BR_NAME From OUTL union Select distinct P4_BR_NAME As BR_NAME From OUTL union Select DISTINCT P1_BR_NAME As BR_NAME From OUTL_TAC union Select DISTINCT P3_BR_NAME As BR_NAME From OUTL_TAC) As tab1")
                Else
                    tbBrands = BD.queryDataTable("Select distinct BR_NAME from (Select distinct P1_BR_NAME As BR_NAME From OUTL union Select distinct P2_BR_NAME As BR_NAME From OUTL union Select distinct P3_BR_NAME As BR_NAME From OUTL union Select distinct P4_BR_NAME As BR_NAME From OUTL) As tab1")
                End If
                ' Sets 22x22 pixel, 32-bit images with blue as the transparent colour. These are
                ' set before any image is added, so every logo is stored at this size.
                photoList.TransparentColor = Color.Blue
                photoList.ColorDepth = ColorDepth.Depth32Bit
                photoList.ImageSize = New Size(22, 22)

                ' The first pass only counts the logo files that will be loaded, to size
                ' PhotoListName. The second pass must use the same test, or the array and the
                ' image list fall out of step.
                Dim logoCount As Integer = 0
                For Each fileName As String In My.Computer.FileSystem.GetFiles(Logos_Dir, FileIO.SearchOption.SearchTopLevelOnly)
                    ' The extension check runs on the upper-cased full path, so .png, .Png and
                    ' .PNG all match. Each accepted extension plus its dot is four characters,
                    ' which is exactly what the Substring below strips.
                    If UCase(fileName) Like "*.PNG" Or UCase(fileName) Like "*.BMP" Or UCase(fileName) Like "*.JPG" Then
                        Dim brandView As DataView = tbBrands.DefaultView.Table.DefaultView
                        ' The brand name is the file name after the last directory separator,
                        ' minus its extension: "C:\Logos\ACME.png" gives "ACME.png", then "ACME".
                        Dim brandName As String = fileName.Substring(fileName.LastIndexOf(Path.DirectorySeparatorChar) + 1).ToString()
                        brandName = brandName.Substring(0, brandName.Length - 4)
                        ' Apostrophes are doubled for the RowFilter string literal, so a brand
                        ' JO'S becomes 'JO''S'. The match follows tbBrands.CaseSensitive, while
                        ' the fixed names below are compared after upper-casing.
                        brandView.RowFilter = "[BR_NAME] = '" & brandName.Replace("'", "''") & "'"
                        ' A file counts when its name matches a brand in tbBrands, either default
                        ' logo, or one of the fixed icon names listed here.
                        If brandView.Count > 0 Or brandName.ToUpper() = "DORVANEX1" Or
                            brandName.ToUpper() = DefaultLogoTC.Replace(".PNG", "").ToUpper() Or
                            brandName.ToUpper() = DefaultLogo.Replace(".PNG", "").ToUpper() Or
                            brandName.ToUpper() = "CVS" Or
                            brandName.ToUpper() = "SIN MARCA" Or
                            brandName.ToUpper() = "BLANCA" Or
                            brandName.ToUpper() = "WORLDLA" Or
                            brandName.ToUpper() = "WORLD" Or
                            brandName.ToUpper() = "INDEPENDIENTE" Or
                            brandName.ToUpper() = "DORVANEXLOGO" Or
                            brandName.ToUpper() = "NOT_AVAILABLE" Or
                            brandName.ToUpper() = "DORVANEX3" Or
                            brandName.ToUpper() = "PUMPICON" Or
                            brandName.ToUpper() = "CLOSED" Or
                            brandName.ToUpper() = "WHITE FLAG" Or
                            brandName.ToUpper() = "NOT INCLUDED" Or
                            brandName.ToUpper() = "UNDER CONSTRUCTION" Or
                            brandName.ToUpper() = "UNRAN_TACTIC" Or
                            brandName.ToUpper() = "FOLDER" Or
                            brandName.ToUpper() = "FOLDER_OPEN" Or
                            brandName.ToUpper() = "SUBFOLDER" Or
                            brandName.ToUpper() = "SUBFOLDER_OPEN" Or
                            brandName.ToUpper() = "TAC_EDIT" Or
                            brandName.ToUpper() = "PUMP" Or
                            brandName.ToUpper() = "SUPER" Or
                            brandName.ToUpper() = "FIRSTICON" Or
                            brandName.ToUpper() = "TORVATOR" Or
                            brandName.ToUpper() = "MARKET" Or
                            brandName.ToUpper() = "ERROR" Then logoCount += 1
                    End If
                Next

                ' VB array sizes are upper bounds, so New String(logoCount) {} has logoCount + 1
                ' slots. With 5 matches, indexes 0 to 5 exist and index 5 stays Nothing.
                PhotoListName = New String(logoCount) {}
                ' Both lists are emptied, and logoCount is reused as the write index into
                ' PhotoListName.
                ImageList1.Images.Clear()
                photoList.Images.Clear()
                logoCount = 0
                For Each fileName As String In My.Computer.FileSystem.GetFiles(Logos_Dir, FileIO.SearchOption.SearchTopLevelOnly)
                    ' Files without a .PNG, .BMP or .JPG ending are skipped before the brand
                    ' lookup.
                    If Not (UCase(fileName) Like "*.PNG" Or UCase(fileName) Like "*.BMP" Or UCase(fileName) Like "*.JPG") Then Continue For
                    Dim brandView As DataView = tbBrands.DefaultView.Table.DefaultView
                    Dim brandName As String = fileName.Substring(fileName.LastIndexOf(Path.DirectorySeparatorChar) + 1).ToString()
                    brandName = brandName.Substring(0, brandName.Length - 4)
                    brandView.RowFilter = "[BR_NAME] = '" & brandName.Replace("'", "''") & "'"
                    If brandView.Count > 0 Or brandName.ToUpper() = "DORVANEX1" Or
                        brandName.ToUpper() = DefaultLogoTC.Replace(".PNG", "").ToUpper() Or
                        brandName.ToUpper() = DefaultLogoTC.Replace(".PNG", "").ToUpper() Or
                        brandName.ToUpper() = DefaultLogo.Replace(".PNG", "").ToUpper() Or
                        brandName.ToUpper() = "CVS" Or
                        brandName.ToUpper() = "SIN MARCA" Or
                        brandName.ToUpper() = "BLANCA" Or
                        brandName.ToUpper() = "WORLD" Or
                        brandName.ToUpper() = "WORLDLA" Or
                        brandName.ToUpper() = "INDEPENDIENTE" Or
                        brandName.ToUpper() = "DORVANEXLOGO" Or
                        brandName.ToUpper() = "NOT_AVAILABLE" Or
                        brandName.ToUpper() = "DORVANEX3" Or
                        brandName.ToUpper() = "PUMPICON" Or
                        brandName.ToUpper() = "CLOSED" Or
                        brandName.ToUpper() = "WHITE FLAG" Or
                        brandName.ToUpper() = "NOT INCLUDED" Or
                        brandName.ToUpper() = "UNDER CONSTRUCTION" Or
                        brandName.ToUpper() = "UNRAN_TACTIC" Or
                        brandName.ToUpper() = "FOLDER" Or
                        brandName.ToUpper() = "FOLDER_OPEN" Or
                        brandName.ToUpper() = "SUBFOLDER" Or
                        brandName.ToUpper() = "SUBFOLDER_OPEN" Or
                        brandName.ToUpper() = "TAC_EDIT" Or
                        brandName.ToUpper() = "PUMP" Or
                        brandName.ToUpper() = "SUPER" Or
                        brandName.ToUpper() = "FIRSTICON" Or
                        brandName.ToUpper() = "TORVATOR" Or
                        brandName.ToUpper() = "MARKET" Or
                        brandName.ToUpper() = "ERROR" Then
                        ' photoList keys each image by its file name with extension and original
                        ' case. PhotoListName stores the same name upper-cased at the same
                        ' position, so index i in both refers to the same logo.
                        photoList.Images.Add(fileName.Substring(fileName.LastIndexOf(Path.DirectorySeparatorChar) + 1).ToString(), Image.FromFile(fileName))
                        PhotoListName(logoCount) = fileName.Substring(fileName.LastIndexOf(Path.DirectorySeparatorChar) + 1).ToString().ToUpper()
                        logoCount += 1
                    End If
                Next
                ' ImageList1 then refers to the same ImageList object as photoList, so later
                ' changes through either name affect both.
                ImageList1 = photoList
            Catch ex As Exception
                ' A failure while reading brands or loading a logo shows its message. Logos added
                ' before the failure stay loaded, and the load goes on.
                MsgBox(ex.Message)
            End Try

            ' Language is spliced into the SQL as a column name, so it is accepted only as a
            ' single run of word characters; Nothing or anything else falls back to the English
            ' column. Rows are kept only where that column has text, and TEXTO is returned
            ' upper-cased as TEXT.
            Dim langColumn As String = Language
            If Not Regex.IsMatch(If(langColumn, ""), "^\w+$") Then langColumn = "English"
            tbTranslation = BD.QueryView("Select " & langColumn & ", upper(TEXTO) as `TEXT` from TRANSLATIONS where " & langColumn & " is not null  and " & langColumn & " not like '';")
            ' Help text comes from HELP_JP for the JPCST model and from HELP_LA otherwise, with
            ' the same column rule.
            If Model = "JPCST" Then
                tbHelp = BD.QueryView("Select " & langColumn & ", upper(TEXTO) as `TEXT` from DORVANEX_GENERIC_TBLS.HELP_JP  where " & langColumn & " is not null  and " & langColumn & " not like '';")
            Else
                tbHelp = BD.QueryView("Select " & langColumn & ", upper(TEXTO) as `TEXT` from DORVANEX_GENERIC_TBLS.HELP_LA  where " & langColumn & " is not null  and " & langColumn & " not like '';")
            End If
            ToolStripTextBox1.Text = ApplicationUserName
            Me.Font = Font_Arial_9_Bold

            ' Each of the three application kinds sets its own caption, splash screen and icon,
            ' and hides the tools it does not offer. The splash shown here stays open until the
            ' end of the load.
            Select Case _AppID
                Case Utilities.AppID.Analyzer
                    ' For JPCST with this company user, Japanese and RO_FORM 2 are saved to the
                    ' user settings and First_Ini_load_Script is reset to 0. In this branch the
                    ' Language field already read is left unchanged, unlike in the Survey branch.
                    If Model = "JPCST" And ApplicationEmpresaUser.ToUpper() = "TALDEFEN" Then
                        My.Settings.Setting_Language = "Japanese"
                        My.Settings.RO_FORM = 2
                        My.Settings.First_Ini_load_Script = 0
                        My.Settings.Save()
                    End If
                    ' If the icon file is missing or unreadable, the exception is ignored and the
                    ' form keeps its current icon.
                    Try
                        Dim appIcon As New Icon(Logos_Dir & "Analyzer.ico")
                        Me.Icon = appIcon
                    Catch ex As Exception
                    End Try
                    Planner.Visible = False
                    Me.Text = " Contoso Advisory -- ANALYZER© 2021 -- " & Market_Name
                    frmSplash = New SplashScreenAnalyzer()
                    frmSplash.Show()
                    tsbExport.Visible = False
                    OutReviewToolStripMenuItem.Visible = False
                Case Utilities.AppID.Planner
                    ckbxMoveDemographic.Visible = False
                    tchNewDemographics.Visible = False
                    CkBxNewTraffic.Visible = False
                    ckbxMoveTraffic.Visible = False
                    tsbCrearSequence.Visible = False
                    TS_btn_Traf_Them_Create.Visible = False
                    RelocateToolStripMenuItem.Visible = False
                    Planner.Visible = True
                    Me.Text = "  Contoso Advisory -- PLANNER© 2021 -- " & Market_Name
                    frmSplash = New SplashScreenPlanner()
                    frmSplash.Show()
                    Try
                        Dim appIcon As New Icon(Logos_Dir & "Planner.ico")
                        Me.Icon = appIcon
                    Catch ex As Exception
                    End Try
                    tsbExport.Visible = False
                Case Utilities.AppID.Survey
                    ' This is the same settings override as for the Analyzer, but Language is also
                    ' set to Japanese. The later header captions and LK column therefore use
                    ' Japanese, while tbTranslation and tbHelp were already read with the earlier
                    ' value.
                    If Model = "JPCST" And ApplicationEmpresaUser.ToUpper() = "TALDEFEN" Then
                        My.Settings.Setting_Language = "Japanese"
                        My.Settings.RO_FORM = 2
                        My.Settings.First_Ini_load_Script = 0
                        My.Settings.Save()
                        Language = "Japanese"
                    End If
                    ' Survey hides most editing, traffic, demographic and analysis tools. Support
                    ' and Areas_Polygons stay visible only outside Japan.
                    MenuStrip1.Visible = False
                    tsbExport.Visible = False
                    TSBtn_DrawStaticmap.Visible = False
                    Traffic_Demog.Visible = False
                    TSB_DISTANCE.Visible = False
                    If ApplicationEmpresaUser = "DORVANEX" Then TSB_GETPOI.Visible = False
                    Clear_Distance_TS_btn.Visible = False
                    TSB_LOCATION_INFO.Visible = False
                    TRADEAREA.Visible = False
                    If Country_name.ToUpper() <> "JAPAN" Then
                        Support.Visible = True
                        Areas_Polygons.Visible = True
                    Else
                        Support.Visible = False
                        Areas_Polygons.Visible = False
                    End If
                    btn_Theme.Visible = False
                    Planner.Visible = False
                    ckbxMoveDemographic.Visible = False
                    tchNewDemographics.Visible = False
                    CkBxNewTraffic.Visible = False
                    ckbxMoveTraffic.Visible = False
                    tsbCrearSequence.Visible = False
                    CkBx_Traffic_Show.Visible = False
                    CkBox_Traffic_Label.Visible = False
                    ckbx_Demographics_TurnOn.Visible = False
                    ckbxMoveDemographic.Visible = False
                    cbo_ACTIVEPROD.Visible = False
                    Me.Text = " Contoso Advisory -- ANALYZER SURVEY 2021 -- " & Market_Name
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

            ' LOGIC_ERROR_JP rows are returned with their English column as ErrorMessage. In each
            ' of these queries, rows with Producto 0 apply to every product, and other rows apply
            ' only to products flagged Modeled = 1 in PRODS.
            If Model = "JPCST" Then
                ' Edition 1 combines rows for DORVANEX_PRODUCT 0 and 1; the other editions combine
                ' 0 and 2.
                errorTable = BD.queryDataTable("select formula,focusField,English as ErrorMessage from DORVANEX_GENERIC_TBLS.LOGIC_ERROR_JP where(producto = 0) or Producto in (select REF_PROD from PRODS where Modeled=1)")
            ElseIf _AppID = Utilities.AppID.Analyzer Then
                ' Both LA queries return every column of LOGIC_ERROR_LA, unlike the three named
                ' columns of the JP query, and UNION drops rows present in both halves.
                errorTable = BD.queryDataTable("Select * From DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA Where ((Producto = 0) Or Producto In (Select REF_PROD From PRODS Where Modeled = 1)) And DORVANEX_PRODUCT=0  Union  Select * From DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA Where ((Producto = 0) Or Producto In (Select REF_PROD From PRODS Where Modeled = 1)) And DORVANEX_PRODUCT=1")
            Else
                errorTable = BD.queryDataTable("Select * From DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA Where ((Producto = 0) Or Producto In (Select REF_PROD From PRODS Where Modeled = 1)) And DORVANEX_PRODUCT=0  Union  Select * From DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA Where ((Producto = 0) Or Producto In (Select REF_PROD From PRODS Where Modeled = 1)) And DORVANEX_PRODUCT=2")
            End If

            ' Non-survey runs call verify(), which can set versionUnregister. When it does, the
            ' form closes and nothing below runs.
            If Not app_for_JPsurvey Then
                verify()
                If versionUnregister Then
                    Me.Close()
                    Exit Sub
                End If
                ' Only products with MODELED = 1 fill cbo_ACTIVEPROD.
                Dim tbProds As DataTable = BD.QueryView("Select REF_PROD, ABREVIACION from PRODS where MODELED = 1 ")
                ' The language column is checked again because the Survey branch may have changed
                ' Language since the first check.
                langColumn = Language
                If Not Regex.IsMatch(If(langColumn, ""), "^\w+$") Then langColumn = "English"
                ' For each LK code, the SQL IF returns the translated name, or CODE_NAME when the
                ' translation is an empty string. Rows are ordered by BASE_CODE.
                tabComboDORVANEX = BD.QueryView("Select BASE_CODE, If(" & langColumn & " = '',CODE_NAME," & langColumn & "),LK_GRP_NAME from LK order by BASE_CODE")
                FillStripComboBox(cbo_ACTIVEPROD, tbProds, False, "")
                tsbCrearSequence.Visible = False
                ckbxMoveTraffic.Visible = False
                CkBxNewTraffic.Visible = False
                ckbxMoveDemographic.Visible = False
                tchNewDemographics.Visible = True
            Else
                ' The JP survey build hides the traffic, demographic and active-product controls
                ' instead of loading products.
                CkBx_Traffic_Show.Visible = False
                CkBox_Traffic_Label.Visible = False
                tsbCrearSequence.Visible = False
                ckbxMoveTraffic.Visible = False
                CkBxNewTraffic.Visible = False
                ckbx_Demographics_TurnOn.Visible = False
                ckbxMoveDemographic.Visible = False
                tchNewDemographics.Visible = False
                cbo_ACTIVEPROD.Visible = False
            End If

            ' Culture is fixed to en-US for the thread and the application only at this point,
            ' after the settings and database reads. Formatting from here on, such as the zoom
            ' label text, uses en-US rules.
            Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("en-US")
            My.Application.ChangeCulture("en-US")
            My.Application.ChangeUICulture("en-US")

            ' With this company user, txbDORVANEX, the production check and the traffic theme
            ' button are shown. For Survey, the demand report and isochrone entries of the logo
            ' menu are hidden. Each menu item is looked up by name and changed only if present.
            If ApplicationEmpresaUser = "DORVANEX" Then
                txbDORVANEX.Visible = True
                TS_CHECK_Production.Visible = True
                TS_btn_Traf_Them_Create.Visible = True
                If _AppID = Utilities.AppID.Survey Then
                    If CMS_LOGO_Action.Items("DemandRptToolStripMenuItem") IsNot Nothing Then CMS_LOGO_Action.Items("DemandRptToolStripMenuItem").Visible = False
                    If CMS_LOGO_Action.Items("IsochroneToolStripMenuItem") IsNot Nothing Then CMS_LOGO_Action.Items("IsochroneToolStripMenuItem").Visible = False
                End If
            Else
                ' Other users lose tsAutomaticTactic, except for one named company value. All
                ' other users also lose the plot and relocate menu items and the new-traffic
                ' checkbox.
                If ApplicationEmpresaUser = "CYLARIX" Then
                Else
                    tsAutomaticTactic.Visible = False
                End If
                CkBxNewTraffic.Visible = False
                txbDORVANEX.Visible = False
                If CMS_LOGO_Action.Items("PLOTToolStripMenuItem") IsNot Nothing Then CMS_LOGO_Action.Items("PLOTToolStripMenuItem").Visible = False
                If CMS_LOGO_Action.Items("RelocateToolStripMenuItem") IsNot Nothing Then CMS_LOGO_Action.Items("RelocateToolStripMenuItem").Visible = False
            End If

            With DORVANEXMap
                ' The tile cache folder depends on the machine name. Every choice ends in the
                ' upper-cased market name plus "\", so Market_Name "North" under the fallback
                ' folder gives ...\NORTH\.
                If My.Computer.Name = "DORVANEX-SERVER" Then
                    If My.Computer.FileSystem.DirectoryExists("D:\MAP_CACHE\") Then
                        .CacheLocation = "D:\MAP_CACHE\" & Market_Name.ToUpper() & "\"
                    Else
                        .CacheLocation = "C:\DORVANEX\" & Market_Name.ToUpper() & "\"
                    End If
                ElseIf My.Computer.Name = "DORVANEX-SCB" Then
                    If My.Computer.FileSystem.DirectoryExists("C:\DORVANEX\MAP_CACHE\") Then
                        .CacheLocation = "C:\DORVANEX\MAP_CACHE\" & Market_Name.ToUpper() & "\"
                    Else
                        .CacheLocation = "C:\DORVANEX\" & Market_Name.ToUpper() & "\"
                    End If
                Else
                    ' On other machines, JPCST Survey or Analyzer runs, except on two named
                    ' machines, take the cache folder from the SETTINGS MAP_DIR when the
                    ' DRIVE_LETTER column exists. If that column is absent, CacheLocation is not
                    ' assigned in this branch.
                    If Model = "JPCST" And (_AppID = Utilities.AppID.Survey Or _AppID = Utilities.AppID.Analyzer) And My.Computer.Name <> "SPC-6002" And My.Computer.Name <> "HPBCG-PC" Then
                        If Field_Exits_in_Table("SETTINGS", "DRIVE_LETTER") Then
                            Dim tbDrive As DataTable = BD.queryDataTable("Select SETTINGS.LOCAL_PHOTOS_DIR, SETTINGS.MAP_DIR, SETTINGS.DRIVE_LETTER From SETTINGS")
                            ' A non-empty LOCAL_PHOTOS_DIR replaces the folder read from SETTINGS,
                            ' with a path separator appended ("\" on Windows).
                            If tbDrive.Rows(0)(0) <> "" Then Photos_Dir = tbDrive.Rows(0)(0) & Path.DirectorySeparatorChar
                            ' DRIVE_LETTER must be non-empty and start with a letter. When its
                            ' root, such as "Z:\", does not exist, MAP_DIR is mapped to that
                            ' letter first. A mapping failure is only reported, and the cache
                            ' still points at MAP_DIR plus the market folder.
                            If tbDrive.Rows(0)(2) <> "" And Char.IsLetter(tbDrive.Rows(0)(2)) Then
                                Try
                                    If Not Directory.Exists(tbDrive.Rows(0)(2) & ":\") Then MapNetworkDrive(tbDrive.Rows(0)(1), tbDrive.Rows(0)(2), True, Nothing, Nothing)
                                Catch ex As Exception
                                    MessageBox.Show("The network drive could not be mapped for the following reason:" & ex.Message)
                                End Try
                                .CacheLocation = tbDrive.Rows(0)(1) & Market_Name.ToUpper() & "\"
                            Else
                                ' Without a usable drive letter, the folder in the
                                ' SettingPermissFolder setting is used, with the market folder
                                ' appended.
                                .CacheLocation = My.Settings.SettingPermissFolder & Market_Name.ToUpper() & "\"
                            End If
                        End If
                    Else
                        .CacheLocation = My.Settings.SettingPermissFolder & Market_Name.ToUpper() & "\"
                    End If
                End If
                ' The left button drags the map, and wheel zoom keeps the view centre fixed.
                ' MinZoom and MaxZoom are set before the last session's zoom is restored.
                .DragButton = MouseButtons.Left
                .MinZoom = 2
                .MaxZoom = 20
                .Zoom = My.Settings.Last_Session_Zoom
                .MouseWheelZoomType = MouseWheelZoomType.ViewCenter
                .DisableFocusOnMouseEnter = True
                .ShowTileGridLines = False
            End With

            If is_Offline_mode Then
                DORVANEXMap.Manager.Mode = AccessMode.CacheOnly
            Else
                Try
                    DORVANEXMap.Manager.Mode = AccessMode.ServerAndCache
                    Dim hostEntry As IPHostEntry = Dns.GetHostEntry("www.google.com")
                Catch
                    DORVANEXMap.Manager.Mode = AccessMode.CacheOnly
                    MessageBox.Show("No internet connection avaible, going to CacheOnly mode.", "--DORVANEX--", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If

            TS_LBL_STATUS.Visible = False
            ' Shows the zoom level restored from the last session.
            TS_LBL_ZOOM.Text = "Zoom: " & DORVANEXMap.Zoom

            ' Overlays are drawn in the order they are added, so the outlet overlay is painted
            ' over all others and the image overlay lies underneath.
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
                .Add(polyHull_Overlay)
                .Add(Outlet_Overlay)
            End With
            DORVANEXMap.DisableAltForSelection = False

            ' Survey offers RO Data, Photo and, outside Japan, Street View. Index 0 is selected,
            ' which matches the Action_String value set below.
            If _AppID = Utilities.AppID.Survey Then
                With cboLogoAction
                    .Items.Add("RO Data")
                    .Items.Add("Photo")
                    If Country_name.ToUpper() <> "JAPAN" Then .Items.Add("Street View")
                    .SelectedIndex = 0
                End With
            Else
                ' Other kinds add Trade Area, then Planner-specific or Analyzer-specific actions,
                ' and two more actions for the company user.
                With cboLogoAction
                    .Items.Add("RO Data")
                    .Items.Add("Photo")
                    .Items.Add("Trade Area")
                    If _AppID = Utilities.AppID.Planner Then
                        .Items.Add("Outlet Review")
                        .Items.Add("Vol Chart")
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
                    .SelectedIndex = 0
                End With
            End If
            ' Action_String starts as "RO Data", the first item in every variant of cboLogoAction.
            Action_String = "RO Data"

            ' Set before any provider is used, so tile requests carry this user agent.
            GMapProvider.UserAgent = "DORVANEXPlanner"
            With cboMapType
                ' Survey offers two providers, plus two Google ones outside Japan. Other kinds
                ' list every GMap.NET provider whose name matches none of the excluded patterns.
                If _AppID = Utilities.AppID.Survey Then
                    .Items.Add(GMapProviders.OpenStreetMap)
                    .Items.Add(GMapProviders.BingHybridMap)
                    If Country_name.ToUpper() <> "JAPAN" Then
                        .Items.Add(GMapProviders.GoogleMap)
                        .Items.Add(GMapProviders.GoogleKoreaHybridMap)
                    End If
                Else
                    For i As Integer = 0 To GMapProviders.List.Count - 1
                        If GMapProviders.List(i).Name <> "GoogleChinaHybridMap" And
                            Not (GMapProviders.List(i).Name Like "*Korea*") And
                            Not (GMapProviders.List(i).Name Like "*Near*") And
                            Not (GMapProviders.List(i).Name Like "*Lithuania*") And
                            Not (GMapProviders.List(i).Name Like "*Latvia*") And
                            Not (GMapProviders.List(i).Name Like "*Czech*") And
                            Not (GMapProviders.List(i).Name Like "*Spain*") And
                            Not (GMapProviders.List(i).Name Like "*Lithuania*") And
                            Not (GMapProviders.List(i).Name Like "*MapBender*") And
                            Not (GMapProviders.List(i).Name Like "*CloudMade*") And
                            Not (GMapProviders.List(i).Name Like "*Turkey*") And
                            Not (GMapProviders.List(i).Name Like "*China*") Then .Items.Add(GMapProviders.List(i))
                    Next
                End If
                ' For JPCST with this company user, index 1 and a fixed start position are used.
                ' Survey starts at index 0, and other kinds restore the saved index; both start at
                ' the saved position. The saved index points into the filtered list, so changing
                ' the exclusions shifts which provider it selects.
                If Model = "JPCST" And ApplicationEmpresaUser.ToUpper() = "TALDEFEN" Then
                    .SelectedIndex = 1
                    DORVANEXMap.Position = New PointLatLng(43.04886, 141.3521)
                ElseIf _AppID = Utilities.AppID.Survey Then
                    .SelectedIndex = 0
                    DORVANEXMap.Position = New PointLatLng(My.Settings.Last_Lat, My.Settings.Last_Lon)
                Else
                    .SelectedIndex = My.Settings.Last_Session_Maptype
                    DORVANEXMap.Position = New PointLatLng(My.Settings.Last_Lat, My.Settings.Last_Lon)
                End If
            End With

            ' CustomMap is given an ArcGIS Online imagery tile URL, whose {z}, {y} and {x}
            ' placeholders are filled with the zoom level, tile row and tile column. This is
            ' configured after cboMapType has been filled.
            GMapProviders.CustomMap.CustomServerUrl = "https://server.arcgisonline.com/ArcGIS/rest/services/World_Imagery/MapServer/tile/{z}/{y}/{x}"
            GMapProviders.CustomMap.CustomServerLetters = "abc"
            GMapProviders.CustomMap.Copyright = "Esri, DeLorme, NAVTEQ, USGS, Intermap, iPC, NRCAN, Esri Japan, METI, Esri China (Hong Kong), Esri (Thailand), TomTom, 2012"

            ' The captions for cbo_Square_vars follow Language, with 11 entries in each language.
            ' Position i names the same variable in all three arrays, so a new caption must go at
            ' the same position in each.
            If Language = "Spanish" Then
                headers = New String() {"TIPO OPERACIÓN", "CALC VOL", "LOC VOL", "OPER SCR", "AREA SCR", "PRICE SCR", "MERCH_SCR", "PRECIO AT CORR", "PRECIO AT PREM", "PRECIO SELF CORR", "PRECIO SELF PREM"}
            ElseIf Language = "Japanese" Then
                headers = New String() {"N/A", "CALC VOL", "LOC VOL", "OPER SCR", "AREA SCR", "PRICE SCR", "MERCH_SCR", "PRICE ATTD Grd1", "PRICE ATTD Grd2", "PRICE SELF Grd1", "PRICE SELF Grd2"}
            Else
                headers = New String() {"TYPE OPERATION", "CALC VOL", "LOC VOL", "OPER SCR", "AREA SCR", "PRICE SCR", "MERCH SCR", "PRICE ATTD G1", "PRICE ATTD G2", "PRICE SELF G1", "PRICE SELF G2"}
            End If
            cbo_Square_vars.Items.AddRange(headers)

            ' Called after each combo has its items. Translate_Form_Controls follows once every
            ' control's visibility and text have been set, using the tbTranslation rows loaded
            ' earlier.
            set_dropdownwith(cboLogoAction)
            set_dropdownwith(cbo_Square_vars)
            set_dropdownwith(cboMapType)
            set_dropdownwith(cboOutlets)
            Translate_Form_Controls()
            ' timerLoad starts only now, at the end of setup. Then the borders are set, the splash
            ' screen opened in the application-kind switch is closed, and the form is finally
            ' shown.
            timerLoad.Enabled = True
            Me.Borders = New Padding(5)
            frmSplash.Close()
            Me.Show()
        End If
    End Sub

#End Region

End Class
