Imports Syncfusion.Windows.Forms.Chart
Imports ZedGraph
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTrend
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' VB runs field initializers, including the SETTINGS query on unit, after the base constructor
    ''' and before this body, so that query runs before any control exists.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even when disposing the component container
        ' throws.
        Try
            ' When disposing is False, the managed components in the container are left alone and
            ' only the base cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTrend))
        Me.zg1 = New ZedGraph.ZedGraphControl()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.TS_CBO_PRODUCT = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.TS_CBO_VARIABLE = New System.Windows.Forms.ToolStripComboBox()
        Me.TS_MIN_EDS_BRAND = New System.Windows.Forms.ToolStripTextBox()
        Me.TS_REFRESH = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripPanelItem1 = New Syncfusion.Windows.Forms.Tools.ToolStripPanelItem()
        Me.TS_rb_Region = New Syncfusion.Windows.Forms.Tools.ToolStripRadioButton()
        Me.TS_rb_TREND = New Syncfusion.Windows.Forms.Tools.ToolStripRadioButton()
        Me.ToolStripEx1 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.TS_Vertical_labels = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.TS_COLOR_Degrade = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStripEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'zg1
        '
        Me.zg1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.zg1.EditButtons = System.Windows.Forms.MouseButtons.Left
        Me.zg1.Location = New System.Drawing.Point(0, 28)
        Me.zg1.Name = "zg1"
        Me.zg1.PanModifierKeys = System.Windows.Forms.Keys.Shift
        Me.zg1.ScrollGrace = 0R
        Me.zg1.ScrollMaxX = 0R
        Me.zg1.ScrollMaxY = 0R
        Me.zg1.ScrollMaxY2 = 0R
        Me.zg1.ScrollMinX = 0R
        Me.zg1.ScrollMinY = 0R
        Me.zg1.ScrollMinY2 = 0R
        Me.zg1.Size = New System.Drawing.Size(836, 463)
        Me.zg1.TabIndex = 1
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.TS_CBO_PRODUCT, Me.ToolStripLabel2, Me.TS_CBO_VARIABLE, Me.TS_MIN_EDS_BRAND, Me.TS_REFRESH, Me.ToolStripButton1, Me.ToolStripPanelItem1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(837, 27)
        Me.ToolStrip1.TabIndex = 12
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(49, 24)
        Me.ToolStripLabel1.Text = "Product"
        '
        'TS_CBO_PRODUCT
        '
        Me.TS_CBO_PRODUCT.Name = "TS_CBO_PRODUCT"
        Me.TS_CBO_PRODUCT.Size = New System.Drawing.Size(121, 27)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(48, 24)
        Me.ToolStripLabel2.Text = "Variable"
        '
        'TS_CBO_VARIABLE
        '
        Me.TS_CBO_VARIABLE.Name = "TS_CBO_VARIABLE"
        Me.TS_CBO_VARIABLE.Size = New System.Drawing.Size(121, 27)
        '
        'TS_MIN_EDS_BRAND
        '
        Me.TS_MIN_EDS_BRAND.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TS_MIN_EDS_BRAND.Name = "TS_MIN_EDS_BRAND"
        Me.TS_MIN_EDS_BRAND.Size = New System.Drawing.Size(30, 27)
        Me.TS_MIN_EDS_BRAND.Text = "10"
        Me.TS_MIN_EDS_BRAND.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TS_REFRESH
        '
        Me.TS_REFRESH.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_REFRESH.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_REFRESH.Image = My.Resources.Resources.refresh1
        Me.TS_REFRESH.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_REFRESH.Name = "TS_REFRESH"
        Me.TS_REFRESH.Size = New System.Drawing.Size(24, 24)
        Me.TS_REFRESH.Text = "ToolStripButton1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.ppt
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'ToolStripPanelItem1
        '
        Me.ToolStripPanelItem1.CausesValidation = False
        Me.ToolStripPanelItem1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripPanelItem1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_rb_Region, Me.TS_rb_TREND})
        Me.ToolStripPanelItem1.Name = "ToolStripPanelItem1"
        Me.ToolStripPanelItem1.Size = New System.Drawing.Size(122, 27)
        Me.ToolStripPanelItem1.Text = "ToolStripPanelItem1"
        Me.ToolStripPanelItem1.Transparent = True
        Me.ToolStripPanelItem1.UseStandardLayout = True
        '
        'TS_rb_Region
        '
        Me.TS_rb_Region.Checked = True
        Me.TS_rb_Region.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TS_rb_Region.Name = "TS_rb_Region"
        Me.TS_rb_Region.Size = New System.Drawing.Size(62, 20)
        Me.TS_rb_Region.Text = "Region"
        '
        'TS_rb_TREND
        '
        Me.TS_rb_TREND.Name = "TS_rb_TREND"
        Me.TS_rb_TREND.Size = New System.Drawing.Size(54, 20)
        Me.TS_rb_TREND.Text = "Trend"
        '
        'ToolStripEx1
        '
        Me.ToolStripEx1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStripEx1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripEx1.Image = Nothing
        Me.ToolStripEx1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_Vertical_labels, Me.TS_COLOR_Degrade})
        Me.ToolStripEx1.Location = New System.Drawing.Point(0, 465)
        Me.ToolStripEx1.Name = "ToolStripEx1"
        Me.ToolStripEx1.Office12Mode = False
        Me.ToolStripEx1.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Managed
        Me.ToolStripEx1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStripEx1.Size = New System.Drawing.Size(837, 25)
        Me.ToolStripEx1.TabIndex = 30
        '
        'TS_Vertical_labels
        '
        Me.TS_Vertical_labels.Name = "TS_Vertical_labels"
        Me.TS_Vertical_labels.Size = New System.Drawing.Size(86, 22)
        Me.TS_Vertical_labels.Text = "Vertical LBS"
        '
        'TS_COLOR_Degrade
        '
        Me.TS_COLOR_Degrade.Name = "TS_COLOR_Degrade"
        Me.TS_COLOR_Degrade.Size = New System.Drawing.Size(103, 22)
        Me.TS_COLOR_Degrade.Text = "Gradient Color"
        Me.TS_COLOR_Degrade.ToolTipText = "Gradient Color"
        '
        'frmTrend
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionImage1.Image = My.Resources.Resources.Planner
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(45, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(837, 490)
        Me.Controls.Add(Me.ToolStripEx1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.zg1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "frmTrend"
        Me.Tag = "sizable"
        Me.Text = "Trend Analysis Comparison"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStripEx1.ResumeLayout(False)
        Me.ToolStripEx1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    ''' <summary>
    ''' The WithEvents fields are assigned in InitializeComponent, and their Handles clauses bind
    ''' once each field is set.
    ''' </summary>
    Friend WithEvents ToolStripPanelItem1 As Syncfusion.Windows.Forms.Tools.ToolStripPanelItem
    Private WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Private WithEvents TS_CBO_PRODUCT As System.Windows.Forms.ToolStripComboBox
    Private WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Private WithEvents TS_CBO_VARIABLE As System.Windows.Forms.ToolStripComboBox
    Private WithEvents TS_REFRESH As System.Windows.Forms.ToolStripButton
    Friend WithEvents zg1 As ZedGraph.ZedGraphControl
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TS_rb_Region As Syncfusion.Windows.Forms.Tools.ToolStripRadioButton
    Friend WithEvents TS_rb_TREND As Syncfusion.Windows.Forms.Tools.ToolStripRadioButton
    ''' <summary>
    ''' InitializeComponent gives this box the text "10", and it holds plain text that the user can
    ''' edit.
    ''' </summary>
    Private WithEvents TS_MIN_EDS_BRAND As System.Windows.Forms.ToolStripTextBox
    Private WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripEx1 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents TS_Vertical_labels As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents TS_COLOR_Degrade As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox

    ''' <summary>
    ''' Load fills these from the modeled PRODS rows in the order the query returns them, and only
    ''' Client_Name1 is read in the code shown.
    ''' </summary>
    Public Client_Name1 As String
    Public Client_Name2 As String
    Public Client_Name3 As String
    Public Client_Name4 As String

    Private startPt As PointF
    Private startX As Double
    Private startY As Double
    Private isDragPoint As Boolean = False
    ''' <summary>
    ''' dragCurve and startPair hold ZedGraph objects and stay Nothing until something assigns them.
    ''' </summary>
    Private dragCurve As CurveItem
    Private dragIndex As Integer
    Private startPair As PointPair

    Private Average_Variable_name As String


    Private BrandSelected As String
    Private ProductSelected As Integer
    Private AsesorSelected As Integer


    Dim theDataSet As New DataSet()

    Dim Sql_Strg As String
    Dim dsAvgs As New DataSet

    ''' <summary>
    ''' As a field initializer this query runs whenever the form is constructed, before Load. It
    ''' throws if SETTINGS has no row.
    ''' </summary>
    Dim unit As String = BD.QueryView("Select VOLUME_UNIT From SETTINGS;").Rows(0)(0)


    ''' <summary>
    ''' Load can swap this for a Spanish array that also has 13 entries, so the index pairing with
    ''' Formato survives that swap.
    ''' </summary>
    Dim Var_Name() As String = New String() {"# Sites", "Volume", "Demand", "Traffic", "Facility", "Merch", "BC", "BA", "Price", "Location", "Area Scr", "Calc-Oper", "Brand Contribution"}
    ''' <summary>
    ''' These format strings pair with Var_Name by index, so both arrays must keep the same 13
    ''' entries in the same order.
    ''' </summary>
    Dim Formato() As String = {"#0", "###,#00.##", "###,###", "0.#", "###,###", "###,###", "0.##", "##0.##", "###,###", "###,##0", "###,##0", "###,##0.##", "###,##0"}

    ''' <summary>
    ''' After a Spanish Load this array holds only two entries, so only indices 0 and 1 remain
    ''' valid.
    ''' </summary>
    Dim Nombre_Producto() As String = New String() {" - CVS", " - Super", " - Other", " - Other"}

    ''' <summary>
    ''' The value 30 matches the upper bound declared on the Pie_val, Pie_Title and colour arrays.
    ''' </summary>
    Dim N_brands As Int32 = 30

    ''' <summary>
    ''' VB array bounds are inclusive, so each of these arrays holds 31 slots, indices 0 through 30.
    ''' </summary>
    Dim Pie_val(30) As Double
    Dim Pie_Title(30) As String

    ''' <summary>
    ''' These have the same 31-slot shape as Pie_val and start as Color.Empty or 0 until they are
    ''' assigned.
    ''' </summary>
    Dim Colorcito(30) As Color
    Dim Color2(30) As Color
    Dim Displacement(30) As Double

    Private Sub Summary_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The product list and the client list come from two separate queries that use the same
        ' modeled=1 filter.
        Utilities.FillComboBox(TS_CBO_PRODUCT.ComboBox, BD.queryDataTable("Select Ref_Prod, Abreviacion  From PRODS Where modeled=1"), False, "")
        Dim dtClients As DataTable = BD.queryDataTable("Select CLIENT_NAME  From PRODS Where modeled=1")
        ' This throws when no product is modeled. Client names beyond the rows returned stay
        ' Nothing.
        Client_Name1 = CStr(dtClients.Rows(0)(0))
        If dtClients.Rows.Count > 1 Then Client_Name2 = CStr(dtClients.Rows(1)(0))
        If dtClients.Rows.Count > 2 Then Client_Name3 = CStr(dtClients.Rows(2)(0))
        If dtClients.Rows.Count > 3 Then Client_Name4 = CStr(dtClients.Rows(3)(0))
        ' Selecting product 1 comes before Bind_Variable_Combo, so the variable list is built
        ' while a product is already selected.
        TS_CBO_PRODUCT.ComboBox.SelectedValue = CStr(1) ' FillComboBox keeps ids as text
        ' The variable combo is filled before the AddHandler call below, so filling it does not
        ' fire Variable_SelectedIndexChanged.
        Bind_Variable_Combo()
        ' The Region view is offered only when the first modeled client is "PUMA". Otherwise Trend
        ' is checked, so the test below then always takes the trend branch.
        If Client_Name1 = "PUMA" Then
            TS_rb_Region.Visible = True
        Else
            TS_rb_Region.Visible = False
            TS_rb_TREND.Checked = True
        End If
        If TS_rb_Region.Checked Then
            ' The region and trend chart methods each draw into zg1, and this test decides which
            ' one draws the first chart.
            Regional_Bar_Graphs(zg1)
        Else
            Bar_Graphs(zg1)
            ' The label angle is applied only in trend mode. The regional chart is left as
            ' Regional_Bar_Graphs draws it.
            If TS_Vertical_labels.Checked Then
                ' MasterPane(0) is the first pane the trend chart drew, and the tick labels are
                ' rotated to 90 degrees when checked or 75 degrees otherwise.
                zg1.MasterPane(0).XAxis.Scale.FontSpec.Angle = 90
            Else
                zg1.MasterPane(0).XAxis.Scale.FontSpec.Angle = 75
            End If
        End If
        ' SetSize runs only after a chart already exists in zg1.
        SetSize()
        ' The handler is attached only at the end of Load, so none of the setup above triggers a
        ' redraw through it.
        AddHandler TS_CBO_VARIABLE.SelectedIndexChanged, AddressOf Variable_SelectedIndexChanged
        If Utilities.Language = "Spanish" Then
            ' These arrays are replaced after the charts above are drawn, so only later redraws
            ' show the Spanish names.
            Var_Name = New String() {"N. Sites", "Volumen", "Demanda", "Traffico", "Inversión", "P. Comerciales", "Concepto Marca", "Pres. Marca", "Precio", "Location", "Area Scr", "Operations Contribution", "Brand Contribution"}
            Nombre_Producto = New String() {" - Tienda", " - Super"}
        End If
    End Sub
End Class
