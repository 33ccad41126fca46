Partial Class frmQueryGeneratorProd
    Inherits Syncfusion.Windows.Forms.MetroForm

    Friend WithEvents MiMenu As ContextMenuStrip
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents CM_ROUTING As ContextMenuStrip
    Friend WithEvents DMD_MENU As ContextMenuStrip
    Friend WithEvents mnuStrip_GeoCode As ContextMenuStrip
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents Label1 As Label
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents Groupby_str As TextBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Where_str As TextBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Orderby_str As TextBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents SelectItems As ComboBox
    Friend WithEvents Selectable As ComboBox
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents DataGridView2 As DataGridView
    Friend WithEvents SplitContainer2 As SplitContainer
    Friend WithEvents Label6 As Label
    Friend WithEvents SET_VAR_TXT As TextBox
    Friend WithEvents Select_str_RT As RichTextBox
    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents FROM_STR_RT As RichTextBox
    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents Label7 As Label
    Friend WithEvents having_Str As TextBox
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripPanelItem1 As Syncfusion.Windows.Forms.Tools.ToolStripPanelItem
    Friend WithEvents TS_CKBX_Columns As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents TS_CKBX_Add_ID As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents ToolStripPanelItem2 As Syncfusion.Windows.Forms.Tools.ToolStripPanelItem
    Friend WithEvents TS_CKBO_GEOCODE As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents TS_CKBX_DMD_AREAS As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents StatusStripPanelItem1 As Syncfusion.Windows.Forms.Tools.StatusStripPanelItem
    Friend WithEvents TS_ProgressBar1 As ToolStripProgressBar
    Friend WithEvents TS_StatusLabel1 As ToolStripStatusLabel
    Private WithEvents MapaToolStripMenuItem As ToolStripMenuItem
    Private WithEvents FotoToolStripMenuItem As ToolStripMenuItem
    Private WithEvents DatosToolStripMenuItem As ToolStripMenuItem
    Private WithEvents QueryToolStripMenuItem As ToolStripMenuItem
    Private WithEvents LoadQueriesToolStripMenuItem As ToolStripMenuItem
    Private WithEvents SaveToolStripMenuItem As ToolStripMenuItem
    Private WithEvents SaveAsToolStripMenuItem As ToolStripMenuItem
    Private WithEvents ClearToolStripMenuItem As ToolStripMenuItem
    Private WithEvents PrintToolStripMenuItem2 As ToolStripMenuItem

    ' Every control the form declares, laid out as in frmQueryGenerator (captions Label1-5, the run picture, the arrows
    ' beside the pickers, the clause radios, hidden there with their panel; menus, grids) and Frm_NewQuery (the routing,
    ' geocode and DMD menus, the status items, the help link). Label6/Label7 caption Set variables/Having; RichTextBox1,
    ' which no other form holds, is placed plainly.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New ToolTip(Me.components) : Me.Timer1 = New Timer(Me.components)
        Me.BindingSource1 = New BindingSource(Me.components) : Me.HelpProvider1 = New HelpProvider()
        Me.MenuStrip1 = New MenuStrip() : Me.StatusStrip1 = New StatusStrip()
        Me.SplitContainer1 = New SplitContainer() : Me.SplitContainer2 = New SplitContainer() : Me.Panel1 = New Panel()
        Me.Select_str_RT = New RichTextBox() : Me.FROM_STR_RT = New RichTextBox() : Me.RichTextBox1 = New RichTextBox()
        Me.Where_str = New TextBox() : Me.Groupby_str = New TextBox() : Me.having_Str = New TextBox()
        Me.Orderby_str = New TextBox() : Me.SET_VAR_TXT = New TextBox()
        Me.Label1 = New Label() : Me.Label2 = New Label() : Me.Label3 = New Label() : Me.Label4 = New Label()
        Me.Label5 = New Label() : Me.Label6 = New Label() : Me.Label7 = New Label()
        Me.RadioButton1 = New RadioButton() : Me.RadioButton2 = New RadioButton() : Me.RadioButton3 = New RadioButton()
        Me.Selectable = New ComboBox() : Me.SelectItems = New ComboBox()
        Me.PictureBox1 = New PictureBox() : Me.PictureBox2 = New PictureBox() : Me.PictureBox3 = New PictureBox()
        Me.DataGridView1 = New DataGridView() : Me.DataGridView2 = New DataGridView()
        Me.MiMenu = New ContextMenuStrip(Me.components) : Me.mnuStrip_GeoCode = New ContextMenuStrip(Me.components)
        Me.CM_ROUTING = New ContextMenuStrip(Me.components) : Me.DMD_MENU = New ContextMenuStrip(Me.components)
        Me.ToolStripPanelItem1 = New Syncfusion.Windows.Forms.Tools.ToolStripPanelItem()
        Me.ToolStripPanelItem2 = New Syncfusion.Windows.Forms.Tools.ToolStripPanelItem()
        Me.StatusStripPanelItem1 = New Syncfusion.Windows.Forms.Tools.StatusStripPanelItem()
        Me.TS_CKBX_Columns = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox() With {.Text = "Check Column"}
        Me.TS_CKBX_Add_ID = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox() With {.Text = "Add Id, Name"}
        Me.TS_CKBO_GEOCODE = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox() With {.Text = "Geocode"}
        Me.TS_CKBX_DMD_AREAS = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox() With {.Text = "DMD"}
        Me.TS_ProgressBar1 = New ToolStripProgressBar() With {.Size = New Size(100, 22), .Visible = False}
        Me.TS_StatusLabel1 = New ToolStripStatusLabel()
        Me.TS_CBO_SITES = New ToolStripComboBox() With {.ToolTipText = "Sites"}
        Me.QueryToolStripMenuItem = New ToolStripMenuItem("Query")
        Me.LoadQueriesToolStripMenuItem = New ToolStripMenuItem("Load") : Me.SaveToolStripMenuItem = New ToolStripMenuItem("Save")
        Me.SaveAsToolStripMenuItem = New ToolStripMenuItem("Save As") : Me.ClearToolStripMenuItem = New ToolStripMenuItem("Clear")
        Me.PrintToolStripMenuItem2 = New ToolStripMenuItem("Print") : Me.CopyToClipboardToolStripMenuItem = New ToolStripMenuItem("Copy to Clipboard")
        Me.FontToolStripMenuItem = New ToolStripMenuItem("Font") : Me.TS_MANU_SAVE_TABLE = New ToolStripMenuItem("Save Table")
        Me.TS_MENU_HIGHWAY = New ToolStripMenuItem("Highway") : Me.SyntaxToolStripMenuItem = New ToolStripMenuItem("Syntax")
        Me.GeoFxToolStripMenuItem = New ToolStripMenuItem("Geo-F(x)")
        Me.ShowSelectionToolStripMenuItem = New ToolStripMenuItem("Show Selection") : Me.CircleToSelectionToolStripMenuItem = New ToolStripMenuItem("Circle To Selection")
        Me.TierToSelectionToolStripMenuItem = New ToolStripMenuItem("Tier To Selection") : Me.CreateAreaToolStripMenuItem = New ToolStripMenuItem("Create Area")
        Me.CreateLayerToolStripMenuItem = New ToolStripMenuItem("Create Layer") : Me.BlinkSelectionToolStripMenuItem = New ToolStripMenuItem("Blink Selection")
        Me.StopBlinkingToolStripMenuItem = New ToolStripMenuItem("Stop Blinking") : Me.RouteToolStripMenuItem = New ToolStripMenuItem("Route") With {.CheckOnClick = True}
        Me.MapaToolStripMenuItem = New ToolStripMenuItem("Map") : Me.FotoToolStripMenuItem = New ToolStripMenuItem("Photo")
        Me.DatosToolStripMenuItem = New ToolStripMenuItem("Data") : Me.PlotToolStripMenuItem = New ToolStripMenuItem("Plot")
        Me.PhotoToolStripMenuItem = New ToolStripMenuItem("Image St.View") : Me.StreetViewToolStripMenuItem = New ToolStripMenuItem("StreetView")
        Me.CenterMapToolStripMenuItem = New ToolStripMenuItem("Center Map") : Me.PlotToolStripMenuItem1 = New ToolStripMenuItem("Plot")
        Me.TS_MENU_Find_ADDRESS = New ToolStripMenuItem("Find Address")
        Me.ToolStripMenuItem1 = New ToolStripMenuItem("Map") : Me.GetCoordinatesToolStripMenuItem = New ToolStripMenuItem("Get Coordinates")
        Me.TS_mnu_Route = New ToolStripMenuItem("Route")
        Me.QueryToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.LoadQueriesToolStripMenuItem, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.ClearToolStripMenuItem, Me.PrintToolStripMenuItem2, Me.CopyToClipboardToolStripMenuItem, Me.FontToolStripMenuItem, Me.TS_MANU_SAVE_TABLE, Me.TS_MENU_HIGHWAY})
        Me.GeoFxToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.CircleToSelectionToolStripMenuItem, Me.ShowSelectionToolStripMenuItem, Me.TierToSelectionToolStripMenuItem, Me.CreateAreaToolStripMenuItem, Me.CreateLayerToolStripMenuItem, Me.BlinkSelectionToolStripMenuItem, Me.StopBlinkingToolStripMenuItem, Me.RouteToolStripMenuItem})
        Me.MenuStrip1.Items.AddRange(New ToolStripItem() {Me.QueryToolStripMenuItem, Me.SyntaxToolStripMenuItem, Me.GeoFxToolStripMenuItem, Me.TS_CBO_SITES})
        Me.MiMenu.Items.AddRange(New ToolStripItem() {Me.MapaToolStripMenuItem, Me.FotoToolStripMenuItem, Me.DatosToolStripMenuItem, Me.PlotToolStripMenuItem, Me.PhotoToolStripMenuItem, Me.StreetViewToolStripMenuItem})
        Me.mnuStrip_GeoCode.Items.AddRange(New ToolStripItem() {Me.CenterMapToolStripMenuItem, Me.PlotToolStripMenuItem1, Me.TS_MENU_Find_ADDRESS})
        Me.DMD_MENU.Items.AddRange(New ToolStripItem() {Me.ToolStripMenuItem1, Me.GetCoordinatesToolStripMenuItem})
        Me.CM_ROUTING.Items.Add(Me.TS_mnu_Route)
        For Each m As ContextMenuStrip In {Me.MiMenu, Me.mnuStrip_GeoCode, Me.DMD_MENU, Me.CM_ROUTING}
            m.ShowImageMargin = False
        Next
        Me.ToolStripPanelItem1.Items.AddRange(New ToolStripItem() {Me.TS_CKBX_Columns, Me.TS_CKBX_Add_ID})
        Me.ToolStripPanelItem2.Items.AddRange(New ToolStripItem() {Me.TS_CKBO_GEOCODE, Me.TS_CKBX_DMD_AREAS})
        Me.StatusStripPanelItem1.Items.AddRange(New ToolStripItem() {Me.TS_ProgressBar1, Me.TS_StatusLabel1})
        Me.StatusStrip1.Items.AddRange(New ToolStripItem() {Me.ToolStripPanelItem1, Me.ToolStripPanelItem2, Me.StatusStripPanelItem1})
        Me.HelpProvider1.HelpNamespace = "https://help.example/Planner/HELP/evaluations_ratings.htm"
        ' Query clauses: caption, box, top; the panel has its docked size first, so the anchors keep these places.
        Me.Panel1.Size = New Size(910, 220)
        Dim captions As Label() = {Me.Label1, Me.Label3, Me.Label2, Me.Label4, Me.Label7, Me.Label5, Me.Label6}
        Dim texts As String() = {"Select", "From", "Where", "Group By", "Having", "Order By", "Set variables"}
        Dim sizes As Single() = {12.0!, 11.25!, 11.25!, 9.75!, 9.75!, 9.75!, 8.25!}
        Dim boxes As Control() = {Me.Select_str_RT, Me.FROM_STR_RT, Me.Where_str, Me.Groupby_str, Me.having_Str, Me.Orderby_str, Me.SET_VAR_TXT}
        For i = 0 To boxes.Length - 1
            captions(i).Text = texts(i) : captions(i).SetBounds(6, 6 + i * 30, 96, 20)
            captions(i).BackColor = Color.FromArgb(192, 192, 255) : captions(i).Font = New Font("Microsoft Sans Serif", sizes(i), FontStyle.Bold)
            boxes(i).SetBounds(106, 4 + i * 30, 516, 26) : boxes(i).Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
            Me.Panel1.Controls.Add(captions(i)) : Me.Panel1.Controls.Add(boxes(i))
        Next
        Me.Selectable.SetBounds(660, 4, 200, 24) : Me.SelectItems.SetBounds(660, 34, 200, 24)
        Me.PictureBox3.SetBounds(630, 6, 26, 20) : Me.PictureBox2.SetBounds(630, 36, 26, 20)
        For Each pb In {Me.PictureBox2, Me.PictureBox3}
            pb.BackgroundImage = My.Resources.Resources.Back212 : pb.BackgroundImageLayout = ImageLayout.Zoom
        Next
        Me.PictureBox1.SetBounds(660, 70, 48, 48) : Me.PictureBox1.BackgroundImageLayout = ImageLayout.Zoom
        Me.PictureBox1.BackColor = Color.LightGreen : Me.PictureBox1.Cursor = Cursors.Hand
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Run Query")
        Dim radios As RadioButton() = {Me.RadioButton1, Me.RadioButton2, Me.RadioButton3}
        Dim radioTexts As String() = {"Select", "Group by", "Order by"}
        For i = 0 To 2
            radios(i).Text = radioTexts(i) : radios(i).AutoSize = True : radios(i).Location = New Point(720, 70 + i * 23) : radios(i).Visible = False
        Next
        Me.RichTextBox1.SetBounds(660, 124, 200, 80)
        For Each c As Control In New Control() {Me.Selectable, Me.SelectItems, Me.PictureBox3, Me.PictureBox2, Me.PictureBox1, Me.RadioButton1, Me.RadioButton2, Me.RadioButton3, Me.RichTextBox1}
            c.Anchor = AnchorStyles.Top Or AnchorStyles.Right
            Me.Panel1.Controls.Add(c)
        Next
        Me.Panel1.Dock = DockStyle.Fill
        Me.DataGridView1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        For Each g In {Me.DataGridView1, Me.DataGridView2}
            g.Dock = DockStyle.Fill : g.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            g.AlternatingRowsDefaultCellStyle.BackColor = Color.LightSteelBlue
        Next
        Me.DataGridView2.ColumnHeadersVisible = False : Me.DataGridView2.AllowUserToAddRows = False
        Me.SplitContainer2.Orientation = Orientation.Horizontal : Me.SplitContainer2.Dock = DockStyle.Fill
        Me.SplitContainer2.Panel1.Controls.Add(Me.DataGridView1) : Me.SplitContainer2.Panel2.Controls.Add(Me.DataGridView2)
        Me.SplitContainer1.Orientation = Orientation.Horizontal : Me.SplitContainer1.Dock = DockStyle.Fill
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1) : Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.ClientSize = New Size(910, 689)
        Me.Controls.Add(Me.SplitContainer1) : Me.Controls.Add(Me.StatusStrip1) : Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.SplitContainer1.SplitterDistance = 220 : Me.SplitContainer2.SplitterDistance = 380
        Me.KeyPreview = True
        Me.Name = "frmQueryGeneratorProd"
        Me.Text = "Query Generator"
    End Sub
End Class
