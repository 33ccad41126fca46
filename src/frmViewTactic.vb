Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports ZALLALIA.My.Resources
Imports MySql.Data.MySqlClient
Imports DataTable = System.Data.DataTable
Imports DBNull = System.DBNull
Imports System.ComponentModel
Imports System.Threading
Imports System.Drawing.Printing
Imports Syncfusion.GridExcelConverter
Imports Syncfusion.XlsIO
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Windows.Forms.Grid.Grouping

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmViewTactic
    Inherits System.Windows.Forms.Form

    '-------------------------------  Variables for capturing form image ---------------------------------------------------
    Private CallBack As System.Drawing.Image.GetThumbnailImageAbort = New System.Drawing.Image.GetThumbnailImageAbort(AddressOf MycallBack)
    ''' <summary>
    ''' Holds a GMap.NET map control and starts as Nothing, so any code that uses it must assign it
    ''' first.
    ''' </summary>
    Private _myBCGmap As GMap.NET.WindowsForms.GMapControl
    Dim loadTacticID As Int32 = 0
    ''' <summary>
    ''' Only myBmp is created at construction, as a 16 by 16 bitmap; formImage stays Nothing until
    ''' code assigns it.
    ''' </summary>
    Private formImage As Bitmap, myBmp As Bitmap = New Bitmap(16, 16)
    ''' <summary>
    ''' WhiteSmoke differs from the colour 211, 222, 229 that the designer gives the panel, grid and
    ''' most controls.
    ''' </summary>
    Private default_color As Color = System.Drawing.Color.WhiteSmoke
    Private whereBCGuser As String = ""
    ''' <summary>
    ''' Field initializers run before the constructor body, so Archivo_Source is called before
    ''' InitializeComponent, while no control exists yet.
    ''' </summary>
    Dim Tactic_Name As String = Archivo_Source
    Dim flagAnimation As Boolean = True
    ''' <summary>
    ''' Copies a rectangle of pixels between two device contexts; with SRCCOPY below it serves the
    ''' form image capture named in the header comment.
    ''' </summary>
    Private Declare Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Long
    ''' <summary>
    ''' Raster code that tells BitBlt to copy the source pixels unchanged onto the destination.
    ''' </summary>
    Private Const SRCCOPY As Integer = &HCC0020

    ''' <summary>
    ''' Every control field is Nothing until InitializeComponent returns, so code that touches
    ''' controls must run after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' When disposing is False the call comes from the finalizer, so managed components
            ' must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                ' Only ToolTip1, Timer1 and MiMenu were created with Me.components, so this call
                ' disposes just those three; the base Form disposes the child controls.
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
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmViewTactic))
        Me.chbAllNEB = New System.Windows.Forms.CheckBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.chbSelect = New System.Windows.Forms.CheckBox()
        Me.ShowLogo = New System.Windows.Forms.CheckBox()
        Me.US_DOLLAR = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbNEB = New System.Windows.Forms.RadioButton()
        Me.rbShares = New System.Windows.Forms.RadioButton()
        Me.rbVols_Vars = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboProduct = New System.Windows.Forms.ComboBox()
        Me.cboTactic = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.MiMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MapaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FotoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Daily_Vol = New System.Windows.Forms.CheckBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.butSave = New System.Windows.Forms.Button()
        Me.butDrawSelectedZone = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.MiMenu.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'chbAllNEB
        '
        Me.chbAllNEB.AutoSize = True
        Me.chbAllNEB.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.chbAllNEB.Checked = True
        Me.chbAllNEB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbAllNEB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.chbAllNEB.ForeColor = System.Drawing.Color.Black
        Me.chbAllNEB.Location = New System.Drawing.Point(937, 12)
        Me.chbAllNEB.Name = "chbAllNEB"
        Me.chbAllNEB.Size = New System.Drawing.Size(62, 17)
        Me.chbAllNEB.TabIndex = 37
        Me.chbAllNEB.Text = "All NEB"
        Me.chbAllNEB.UseVisualStyleBackColor = False
        Me.chbAllNEB.Visible = False
        '
        'DataGridView1
        '
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.GridColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DataGridView1.Location = New System.Drawing.Point(0, 37)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1268, 244)
        Me.DataGridView1.TabIndex = 22
        '
        'chbSelect
        '
        Me.chbSelect.AutoSize = True
        Me.chbSelect.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.chbSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.chbSelect.ForeColor = System.Drawing.Color.Black
        Me.chbSelect.Location = New System.Drawing.Point(1083, 12)
        Me.chbSelect.Name = "chbSelect"
        Me.chbSelect.Size = New System.Drawing.Size(56, 17)
        Me.chbSelect.TabIndex = 34
        Me.chbSelect.Text = "Select"
        Me.chbSelect.UseVisualStyleBackColor = False
        '
        'ShowLogo
        '
        Me.ShowLogo.AutoSize = True
        Me.ShowLogo.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.ShowLogo.Checked = True
        Me.ShowLogo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowLogo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.ShowLogo.ForeColor = System.Drawing.Color.Black
        Me.ShowLogo.Location = New System.Drawing.Point(1017, 12)
        Me.ShowLogo.Name = "ShowLogo"
        Me.ShowLogo.Size = New System.Drawing.Size(50, 17)
        Me.ShowLogo.TabIndex = 33
        Me.ShowLogo.Text = "Logo"
        Me.ToolTip1.SetToolTip(Me.ShowLogo, "Display Logo in report")
        Me.ShowLogo.UseVisualStyleBackColor = False
        '
        'US_DOLLAR
        '
        Me.US_DOLLAR.AutoSize = True
        Me.US_DOLLAR.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.US_DOLLAR.Checked = True
        Me.US_DOLLAR.CheckState = System.Windows.Forms.CheckState.Checked
        Me.US_DOLLAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.US_DOLLAR.ForeColor = System.Drawing.Color.Black
        Me.US_DOLLAR.Location = New System.Drawing.Point(1217, 1)
        Me.US_DOLLAR.Name = "US_DOLLAR"
        Me.US_DOLLAR.Size = New System.Drawing.Size(47, 17)
        Me.US_DOLLAR.TabIndex = 30
        Me.US_DOLLAR.Text = "US$"
        Me.US_DOLLAR.UseVisualStyleBackColor = False
        Me.US_DOLLAR.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.rbNEB)
        Me.GroupBox1.Controls.Add(Me.rbShares)
        Me.GroupBox1.Controls.Add(Me.rbVols_Vars)
        Me.GroupBox1.Location = New System.Drawing.Point(748, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(174, 27)
        Me.GroupBox1.TabIndex = 29
        Me.GroupBox1.TabStop = False
        '
        'rbNEB
        '
        Me.rbNEB.AutoSize = True
        Me.rbNEB.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.rbNEB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.rbNEB.ForeColor = System.Drawing.Color.Black
        Me.rbNEB.Location = New System.Drawing.Point(127, 6)
        Me.rbNEB.Name = "rbNEB"
        Me.rbNEB.Size = New System.Drawing.Size(47, 17)
        Me.rbNEB.TabIndex = 2
        Me.rbNEB.Text = "NEB"
        Me.rbNEB.UseVisualStyleBackColor = False
        '
        'rbShares
        '
        Me.rbShares.AutoSize = True
        Me.rbShares.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.rbShares.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.rbShares.ForeColor = System.Drawing.Color.Black
        Me.rbShares.Location = New System.Drawing.Point(64, 6)
        Me.rbShares.Name = "rbShares"
        Me.rbShares.Size = New System.Drawing.Size(58, 17)
        Me.rbShares.TabIndex = 1
        Me.rbShares.Text = "Shares"
        Me.rbShares.UseVisualStyleBackColor = False
        '
        'rbVols_Vars
        '
        Me.rbVols_Vars.AutoSize = True
        Me.rbVols_Vars.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.rbVols_Vars.Checked = True
        Me.rbVols_Vars.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.rbVols_Vars.ForeColor = System.Drawing.Color.Black
        Me.rbVols_Vars.Location = New System.Drawing.Point(2, 5)
        Me.rbVols_Vars.Name = "rbVols_Vars"
        Me.rbVols_Vars.Size = New System.Drawing.Size(62, 17)
        Me.rbVols_Vars.TabIndex = 0
        Me.rbVols_Vars.TabStop = True
        Me.rbVols_Vars.Text = "Vol & Var"
        Me.rbVols_Vars.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(209, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Tactic"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(7, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Product"
        '
        'cboProduct
        '
        Me.cboProduct.BackColor = System.Drawing.Color.White
        Me.cboProduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.cboProduct.FormattingEnabled = True
        Me.cboProduct.Location = New System.Drawing.Point(55, 9)
        Me.cboProduct.Name = "cboProduct"
        Me.cboProduct.Size = New System.Drawing.Size(147, 24)
        Me.cboProduct.TabIndex = 25
        '
        'cboTactic
        '
        Me.cboTactic.BackColor = System.Drawing.Color.White
        Me.cboTactic.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.cboTactic.FormattingEnabled = True
        Me.cboTactic.Location = New System.Drawing.Point(250, 9)
        Me.cboTactic.Name = "cboTactic"
        Me.cboTactic.Size = New System.Drawing.Size(319, 24)
        Me.cboTactic.TabIndex = 23
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'MiMenu
        '
        Me.MiMenu.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.MiMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MapaToolStripMenuItem, Me.FotoToolStripMenuItem, Me.DatosToolStripMenuItem})
        Me.MiMenu.Name = "MiMenu"
        Me.MiMenu.ShowImageMargin = False
        Me.MiMenu.Size = New System.Drawing.Size(82, 70)
        '
        'MapaToolStripMenuItem
        '
        Me.MapaToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MapaToolStripMenuItem.Name = "MapaToolStripMenuItem"
        Me.MapaToolStripMenuItem.Size = New System.Drawing.Size(81, 22)
        Me.MapaToolStripMenuItem.Text = "Map"
        '
        'FotoToolStripMenuItem
        '
        Me.FotoToolStripMenuItem.Name = "FotoToolStripMenuItem"
        Me.FotoToolStripMenuItem.Size = New System.Drawing.Size(81, 22)
        Me.FotoToolStripMenuItem.Text = "Photo"
        '
        'DatosToolStripMenuItem
        '
        Me.DatosToolStripMenuItem.Name = "DatosToolStripMenuItem"
        Me.DatosToolStripMenuItem.Size = New System.Drawing.Size(81, 22)
        Me.DatosToolStripMenuItem.Text = "Data"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Daily_Vol)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.chbAllNEB)
        Me.Panel1.Controls.Add(Me.butSave)
        Me.Panel1.Controls.Add(Me.butDrawSelectedZone)
        Me.Panel1.Controls.Add(Me.chbSelect)
        Me.Panel1.Controls.Add(Me.ShowLogo)
        Me.Panel1.Controls.Add(Me.US_DOLLAR)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cboProduct)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.cboTactic)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1268, 37)
        Me.Panel1.TabIndex = 40
        '
        'Daily_Vol
        '
        Me.Daily_Vol.AutoSize = True
        Me.Daily_Vol.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Daily_Vol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Daily_Vol.ForeColor = System.Drawing.Color.Black
        Me.Daily_Vol.Location = New System.Drawing.Point(1217, 17)
        Me.Daily_Vol.Name = "Daily_Vol"
        Me.Daily_Vol.Size = New System.Drawing.Size(49, 17)
        Me.Daily_Vol.TabIndex = 41
        Me.Daily_Vol.Text = "Daily"
        Me.Daily_Vol.UseVisualStyleBackColor = False
        Me.Daily_Vol.Visible = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(703, 0)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(37, 35)
        Me.Button5.TabIndex = 40
        Me.Button5.Text = "Font"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(663, 0)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(34, 35)
        Me.Button6.TabIndex = 39
        Me.Button6.UseVisualStyleBackColor = False
        '
        'butSave
        '
        Me.butSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.butSave.BackgroundImage = My.Resources.Resources.Save_Action2
        Me.butSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.butSave.Location = New System.Drawing.Point(1179, 2)
        Me.butSave.Name = "butSave"
        Me.butSave.Size = New System.Drawing.Size(32, 31)
        Me.butSave.TabIndex = 36
        Me.butSave.UseVisualStyleBackColor = False
        Me.butSave.Visible = False
        '
        'butDrawSelectedZone
        '
        Me.butDrawSelectedZone.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.butDrawSelectedZone.Image = CType(resources.GetObject("butDrawSelectedZone.Image"), System.Drawing.Image)
        Me.butDrawSelectedZone.Location = New System.Drawing.Point(1145, 2)
        Me.butDrawSelectedZone.Name = "butDrawSelectedZone"
        Me.butDrawSelectedZone.Size = New System.Drawing.Size(32, 31)
        Me.butDrawSelectedZone.TabIndex = 35
        Me.butDrawSelectedZone.UseVisualStyleBackColor = False
        Me.butDrawSelectedZone.Visible = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(623, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(34, 35)
        Me.Button2.TabIndex = 28
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(577, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(40, 35)
        Me.Button1.TabIndex = 24
        Me.Button1.UseVisualStyleBackColor = False
        '
        'frmViewTactic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1268, 281)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmViewTactic"
        Me.Text = "View Tactic Results"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.MiMenu.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    ''' <summary>
    ''' Starts checked; its tooltip ties it to showing the logo in the report.
    ''' </summary>
    Friend WithEvents ShowLogo As CheckBox
    ''' <summary>
    ''' Starts checked but hidden, so the user cannot change it unless code makes it visible.
    ''' </summary>
    Friend WithEvents US_DOLLAR As CheckBox
    ''' <summary>
    ''' Groups the three radio buttons so that only one can be chosen; rbVols_Vars starts selected.
    ''' </summary>
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Button2 As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents cboProduct As ComboBox
    Friend WithEvents Button1 As Button
    Friend WithEvents cboTactic As ComboBox
    ''' <summary>
    ''' The interval is 500 ms, but it is never enabled here, so it ticks only once code starts it.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents FontDialog1 As FontDialog
    ''' <summary>
    ''' Offers the Map, Photo and Data items, in that order.
    ''' </summary>
    Friend WithEvents MiMenu As ContextMenuStrip
    Friend WithEvents MapaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FotoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DatosToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Docked to the top and 37 pixels high; it is added to the form after the grid, so it docks
    ''' first and DataGridView1 fills the space below it.
    ''' </summary>
    Friend WithEvents Panel1 As Panel
    ''' <summary>
    ''' Starts unchecked and hidden.
    ''' </summary>
    Friend WithEvents Daily_Vol As CheckBox
    Friend WithEvents Button5 As Button
    Friend WithEvents Button6 As Button

End Class
