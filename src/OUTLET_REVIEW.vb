' A Syncfusion Metro-style form that reviews one outlet using a map, a data grid, a ZedGraph
' chart, a picture box and product, brand and outlet combo boxes. Callers pass the outlet id
' through setselectedEDS_ID or iniID (which also keeps a GMapControl reference) before the form
' loads. On load the combos are filled while the loading flag is raised, and then the outlet is
' selected by that id. Dispose releases the designer's component container before the base form.
Imports System.ComponentModel
Imports System.Data.Common
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports MySql.Data.MySqlClient
Imports DataTable = System.Data.DataTable
Imports ZedGraph
Imports Syncfusion.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class OUTLET_REVIEW
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form dispose even if disposing the component container
        ' throws.
        Try
            ' Components are released only on an explicit Dispose, not from a finalizer call where
            ' disposing is False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStripPanelItem1 As Syncfusion.Windows.Forms.Tools.ToolStripPanelItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Marca As Syncfusion.Windows.Forms.Tools.ToolStripRadioButton
    Friend WithEvents ToolStripRadioButton4 As Syncfusion.Windows.Forms.Tools.ToolStripRadioButton
    Friend WithEvents TS_REFRESH As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_center_map As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripPanelItem2 As Syncfusion.Windows.Forms.Tools.ToolStripPanelItem
    Friend WithEvents RadioButton1 As Syncfusion.Windows.Forms.Tools.ToolStripRadioButton
    Friend WithEvents RadioButton2 As Syncfusion.Windows.Forms.Tools.ToolStripRadioButton
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FunctionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MapToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PicsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PowerPointToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cbo_Brand As System.Windows.Forms.ComboBox
    Friend WithEvents Cbo_OUTL_ID As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TSB4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSCB6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSCB8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSCB7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSCB9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSCB10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents zg1 As ZedGraph.ZedGraphControl
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents SS_STATUS_BAR_BOTTOM As Syncfusion.Windows.Forms.Tools.StatusStripEx
    Friend WithEvents cbo_Product As System.Windows.Forms.ComboBox
    Friend WithEvents TYPE_OP_LBL As Syncfusion.Windows.Forms.Tools.StatusStripLabel
    Friend WithEvents UNITS_SS_LBL As Syncfusion.Windows.Forms.Tools.StatusStripLabel

    ''' <summary>
    ''' This is the GDI BitBlt import, which copies a rectangle of pixels from a source device
    ''' context to a destination one using the raster operation in dwRop.
    ''' </summary>
    Private Declare Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As System.IntPtr,
           ByVal nXDest As Integer, ByVal nYDest As Integer,
           ByVal nWidth As Integer, ByVal nHeight As Integer,
           ByVal hdcSrc As System.IntPtr, ByVal nXSrc As Integer,
           ByVal nYSrc As Integer, ByVal dwRop As Integer) As Long

    Dim formImage As Bitmap
    ''' <summary>
    ''' The value 13369376 is 0x00CC0020, the standard GDI raster code for copying source pixels
    ''' straight to the destination.
    ''' </summary>
    Private Const SRCCOPY As Integer = 13369376
    Dim myPageAlreadySetUp As Boolean = False
    Dim theDataSet As New DataSet
    Dim Sql_Strg As String = ""
    Dim EDS_NAME As String
    Dim grid_height As Integer    ' height on form.
    ''' <summary>
    ''' The flag stays True from construction until Load has filled every combo and reset the outlet
    ''' selection, and it is cleared just before the final outlet selection.
    ''' </summary>
    Dim loading As Boolean = True
    ''' <summary>
    ''' A value of 0 counts as unset, and any non-zero value overrides myOutlID when Load picks the
    ''' outlet. For example, setselectedEDS_ID(42) with iniID(7) selects "42".
    ''' </summary>
    Dim selectedEDS_ID As Integer
    Dim default_color As Color = Color.WhiteSmoke
    ''' <summary>
    ''' The array holds six elements, indices 0 to 5.
    ''' </summary>
    Dim myUnit(5) As String
    Dim myOutlID As Integer = 0
    Dim _MyDORVANEXMap As GMapControl
    ''' <summary>
    ''' The delegate is the abort callback that Image.GetThumbnailImage requires. It is bound to
    ''' MycallBack, which never asks to abort.
    ''' </summary>
    Private CallBack As Image.GetThumbnailImageAbort = New Image.GetThumbnailImageAbort(AddressOf MycallBack)
    Dim LARadius As Single

    Dim hostCboProd As ToolStripControlHost
    Dim hostCboBrand As ToolStripControlHost
    Dim hostCboOutl_ID As ToolStripControlHost
    Dim hostLA_SIZE As ToolStripControlHost
    Dim dt_sites As DataTable
    ''' <summary>
    ''' The array holds eighteen values, indices 0 to 17.
    ''' </summary>
    Dim Grid_Averages(17) As Double
    ''' <summary>
    ''' The label is fixed when the form instance is constructed, so a later change to Language does
    ''' not affect this form.
    ''' </summary>
    Dim TA_NAME As String = CStr(IIf(Language = "Spanish", "Area Inf.", "T. Area"))
    Dim tabComboDORVANEX As DataTable
    Dim LoadAllpics As Boolean = False
    Dim _pic_num As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    Function MycallBack() As Boolean
        Return False
    End Function

    Public Sub setselectedEDS_ID(ByVal id As Integer)
        selectedEDS_ID = id
    End Sub

    ''' <summary>
    ''' The id and the map are only stored here. The id is applied by Load, where it loses to any
    ''' non-zero selectedEDS_ID.
    ''' </summary>
    Public Sub iniID(ByVal ID As Integer, ByVal myMap1 As GMapControl)
        myOutlID = ID
        _MyDORVANEXMap = myMap1
    End Sub

    ' Fills the product, brand and outlet combos, then selects the outlet given by setselectedEDS_ID (or iniID).
    Private Sub OUTLET_REVIEW_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            loading = True
            ' Only products flagged modeled=1 are listed, with Ref_Prod and Abreviacion as the
            ' columns passed to FillComboBox.
            Utilities.FillComboBox(cbo_Product, BD.queryDataTable("Select Ref_Prod, Abreviacion From PRODS Where modeled=1"), False, "")
            cbo_Product.SelectedValue = "1" ' FillComboBox keeps ids as text
            ' The brand and outlet combos are filled after a product has been selected and while
            ' loading is still True.
            Bind_Brand_Combo()
            Load_ID_Combo()
            ' Every load creates a new PrintDocument.
            pd = New System.Drawing.Printing.PrintDocument
            ' Clearing the selection before loading is turned off makes the next assignment the
            ' first selection made with loading False.
            Cbo_OUTL_ID.SelectedIndex = -1
            loading = False
            ' The id is converted to text to match how the combo stores its values. If both ids
            ' are 0, the value "0" is requested.
            Cbo_OUTL_ID.SelectedValue = CStr(If(selectedEDS_ID <> 0, selectedEDS_ID, myOutlID))
        Catch ex As Exception
            ' Any failure skips the remaining steps. If it happens before loading is cleared, the
            ' flag stays True.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
