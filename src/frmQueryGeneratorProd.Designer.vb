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

    ' Written from the form's code (no piece held an InitializeComponent): the controls its code uses, laid out plainly.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New ToolTip(Me.components) : Me.Timer1 = New Timer(Me.components)
        Me.BindingSource1 = New BindingSource(Me.components) : Me.HelpProvider1 = New HelpProvider()
        Me.MenuStrip1 = New MenuStrip() : Me.StatusStrip1 = New StatusStrip()
        Me.SplitContainer1 = New SplitContainer() : Me.SplitContainer2 = New SplitContainer() : Me.Panel1 = New Panel()
        Me.Select_str_RT = New RichTextBox() : Me.FROM_STR_RT = New RichTextBox()
        Me.Where_str = New TextBox() : Me.Groupby_str = New TextBox() : Me.having_Str = New TextBox()
        Me.Orderby_str = New TextBox() : Me.SET_VAR_TXT = New TextBox()
        Me.Selectable = New ComboBox() : Me.SelectItems = New ComboBox() : Me.PictureBox1 = New PictureBox()
        Me.DataGridView1 = New DataGridView() : Me.DataGridView2 = New DataGridView()
        Me.MiMenu = New ContextMenuStrip(Me.components) : Me.mnuStrip_GeoCode = New ContextMenuStrip(Me.components)
        Me.CM_ROUTING = New ContextMenuStrip(Me.components) : Me.DMD_MENU = New ContextMenuStrip(Me.components)
        Me.ToolStripPanelItem1 = New Syncfusion.Windows.Forms.Tools.ToolStripPanelItem()
        Me.ToolStripPanelItem2 = New Syncfusion.Windows.Forms.Tools.ToolStripPanelItem()
        Me.TS_CKBX_Columns = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox() With {.Text = "Check Column"}
        Me.TS_CKBX_Add_ID = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox() With {.Text = "Add Id, Name"}
        Me.TS_CKBO_GEOCODE = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox() With {.Text = "Geocode"}
        Me.TS_CKBX_DMD_AREAS = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox() With {.Text = "DMD"}
        Me.TS_ProgressBar1 = New ToolStripProgressBar() : Me.TS_StatusLabel1 = New ToolStripStatusLabel()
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
        Me.MapaToolStripMenuItem = New ToolStripMenuItem("Map") : Me.CenterMapToolStripMenuItem = New ToolStripMenuItem("Center Map")
        Me.FotoToolStripMenuItem = New ToolStripMenuItem("Photo") : Me.PhotoToolStripMenuItem = New ToolStripMenuItem("Image St.View")
        Me.StreetViewToolStripMenuItem = New ToolStripMenuItem("Street View") : Me.DatosToolStripMenuItem = New ToolStripMenuItem("Data")
        Me.TS_MENU_Find_ADDRESS = New ToolStripMenuItem("Find Address") : Me.PlotToolStripMenuItem1 = New ToolStripMenuItem("Plot")
        Me.GetCoordinatesToolStripMenuItem = New ToolStripMenuItem("Get Coordinates") : Me.PlotToolStripMenuItem = New ToolStripMenuItem("Coords 4 selected")
        Me.TS_mnu_Route = New ToolStripMenuItem("Route") : Me.ToolStripMenuItem1 = New ToolStripMenuItem("DMD")
        Me.QueryToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.LoadQueriesToolStripMenuItem, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.ClearToolStripMenuItem, Me.PrintToolStripMenuItem2, Me.CopyToClipboardToolStripMenuItem, Me.FontToolStripMenuItem, Me.TS_MANU_SAVE_TABLE, Me.TS_MENU_HIGHWAY})
        Me.GeoFxToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.ShowSelectionToolStripMenuItem, Me.CircleToSelectionToolStripMenuItem, Me.TierToSelectionToolStripMenuItem, Me.CreateAreaToolStripMenuItem, Me.CreateLayerToolStripMenuItem, Me.BlinkSelectionToolStripMenuItem, Me.StopBlinkingToolStripMenuItem, Me.RouteToolStripMenuItem})
        Me.MenuStrip1.Items.AddRange(New ToolStripItem() {Me.QueryToolStripMenuItem, Me.SyntaxToolStripMenuItem, Me.GeoFxToolStripMenuItem, Me.TS_CBO_SITES})
        Me.MiMenu.Items.AddRange(New ToolStripItem() {Me.MapaToolStripMenuItem, Me.CenterMapToolStripMenuItem, Me.FotoToolStripMenuItem, Me.PhotoToolStripMenuItem, Me.StreetViewToolStripMenuItem, Me.DatosToolStripMenuItem})
        Me.mnuStrip_GeoCode.Items.AddRange(New ToolStripItem() {Me.TS_MENU_Find_ADDRESS, Me.PlotToolStripMenuItem, Me.GetCoordinatesToolStripMenuItem, Me.PlotToolStripMenuItem1})
        Me.CM_ROUTING.Items.Add(Me.TS_mnu_Route) : Me.DMD_MENU.Items.Add(Me.ToolStripMenuItem1)
        Me.ToolStripPanelItem1.Items.AddRange(New ToolStripItem() {Me.TS_CKBX_Columns, Me.TS_CKBX_Add_ID})
        Me.ToolStripPanelItem2.Items.AddRange(New ToolStripItem() {Me.TS_CKBO_GEOCODE, Me.TS_CKBX_DMD_AREAS})
        Me.StatusStrip1.Items.AddRange(New ToolStripItem() {Me.ToolStripPanelItem1, Me.ToolStripPanelItem2, Me.TS_ProgressBar1, Me.TS_StatusLabel1})
        ' Query clauses: caption, box, top.
        Dim boxes As Control() = {Me.Select_str_RT, Me.FROM_STR_RT, Me.Where_str, Me.Groupby_str, Me.having_Str, Me.Orderby_str, Me.SET_VAR_TXT}
        Dim captions As String() = {"Select", "From", "Where", "Group By", "Having", "Order By", "Set variables"}
        For i = 0 To boxes.Length - 1
            Me.Panel1.Controls.Add(New Label With {.Text = captions(i), .Location = New Point(6, 8 + i * 30), .AutoSize = True})
            boxes(i).SetBounds(90, 4 + i * 30, 560, 26) : boxes(i).Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
            Me.Panel1.Controls.Add(boxes(i))
        Next
        Me.Selectable.SetBounds(660, 4, 200, 24) : Me.Selectable.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Me.SelectItems.SetBounds(660, 34, 200, 24) : Me.SelectItems.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Me.PictureBox1.SetBounds(660, 70, 48, 48) : Me.PictureBox1.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Me.PictureBox1.BackColor = Color.LightGreen : Me.PictureBox1.Cursor = Cursors.Hand
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Run Query")
        Me.Panel1.Controls.AddRange(New Control() {Me.Selectable, Me.SelectItems, Me.PictureBox1})
        Me.Panel1.Dock = DockStyle.Fill
        Me.DataGridView1.Dock = DockStyle.Fill : Me.DataGridView2.Dock = DockStyle.Fill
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
