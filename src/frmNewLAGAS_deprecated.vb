Imports ZALLALIA.clsSQL
Imports MySql.Data.MySqlClient
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports Newtonsoft.Json
Imports WinForms = System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNewLAGAS_deprecated
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' All controls below are declared WithEvents. Assigning a new instance to one of these fields
    ''' detaches the Handles-clause handlers from the old instance and attaches them to the new one.
    ''' Replacing a control at run time therefore keeps its event wiring.
    ''' </summary>
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    ''' <summary>
    ''' A PageSetupDialog needs its Document or PageSettings set before ShowDialog is called; with
    ''' neither set, ShowDialog throws ArgumentException instead of opening.
    ''' </summary>
    Friend WithEvents PageSetupDialog1 As PageSetupDialog
    ''' <summary>
    ''' A PrintPreviewDialog renders whatever PrintDocument is assigned to its Document property. It
    ''' builds the preview by raising that document's PrintPage event once per page, so the preview
    ''' shows the same output as a real print.
    ''' </summary>
    Friend WithEvents PrintPreviewDialog1 As PrintPreviewDialog
    ''' <summary>
    ''' A PrintDocument produces pages only through its PrintPage event. Each handler call draws one
    ''' page, and HasMorePages stays False unless the handler sets it to True, so a handler that
    ''' never sets it yields exactly one page.
    ''' </summary>
    Friend WithEvents PrintDocument1 As Drawing.Printing.PrintDocument
    ''' <summary>
    ''' A PrintPreviewControl keeps the pages it has rendered. After the data behind the document
    ''' changes, InvalidatePreview has to be called, or the old pages stay on screen.
    ''' </summary>
    Friend WithEvents PrintPreviewControl1 As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents TextBox90 As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    ''' <summary>
    ''' Text on a TextBox is a String and is never Nothing, even for an empty box. Any code
    ''' comparing an identifier has to convert it and deal with the empty case itself.
    ''' </summary>
    Friend WithEvents txtOUTL_ID As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Converting this text with Single.Parse or CSng follows the current culture. A value typed as
    ''' -74.12 parses as intended only where '.' is the decimal separator, and empty text throws
    ''' rather than giving 0.
    ''' </summary>
    Friend WithEvents LONX_NUM As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The same culture rule applies here. A latitude typed with the wrong separator either fails
    ''' to parse or becomes a different number, before the Single precision limit described for
    ''' newLatitud even applies.
    ''' </summary>
    Friend WithEvents LATY_NUM As System.Windows.Forms.TextBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents TextBox70 As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents TextBox69 As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    ''' <summary>
    ''' While nothing is selected, a ComboBox reports SelectedIndex as -1 and SelectedItem as
    ''' Nothing. Code that indexes a list with SelectedIndex must handle -1 first.
    ''' </summary>
    Friend WithEvents ComboBox21 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox61 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Checked is True for both Checked and Indeterminate states. When a CheckBox is ThreeState,
    ''' only CheckState can tell the two apart.
    ''' </summary>
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox31 As System.Windows.Forms.CheckBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox25 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents CheckBox28 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox29 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox30 As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox46 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox45 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label27 As Label
    Friend WithEvents CheckBox41 As CheckBox
    Friend WithEvents CheckBox42 As CheckBox
    Friend WithEvents CheckBox43 As CheckBox
    Friend WithEvents Label86 As Label
    ''' <summary>
    ''' With AllowUserToAddRows left True, Rows.Count includes the empty new-row placeholder. A loop
    ''' over all rows meets one row whose cells have no values yet.
    ''' </summary>
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents TextBox77 As TextBox
    ''' <summary>
    ''' This field has the same type as the comboBox_ helper field, so that field can point at it.
    ''' Changing the items while an item is selected resets the selection and raises
    ''' SelectedIndexChanged.
    ''' </summary>
    Friend WithEvents cboGASBrand As ComboBox
    Friend WithEvents Label95 As Label
    Friend WithEvents Label93 As Label
    ''' <summary>
    ''' Selecting an item raises SelectedIndexChanged. If that handler refills another combo, the
    ''' order of these events decides which list is current when a saved value is restored.
    ''' </summary>
    Friend WithEvents cbCity As ComboBox
    Friend WithEvents cbRegion As ComboBox
    Friend WithEvents CheckBox44 As CheckBox
    Friend WithEvents CheckBox51 As CheckBox
    Friend WithEvents CheckBox50 As CheckBox
    Friend WithEvents CheckBox49 As CheckBox
    Friend WithEvents CheckBox48 As CheckBox
    Friend WithEvents CheckBox52 As CheckBox
    Friend WithEvents TextBox71 As TextBox
    Friend WithEvents TextBox66 As TextBox
    Friend WithEvents TextBox65 As TextBox
    Friend WithEvents Label68 As Label
    Friend WithEvents Label70 As Label
    Friend WithEvents Label69 As Label
    Friend WithEvents CheckBox56 As CheckBox
    Friend WithEvents CheckBox55 As CheckBox
    Friend WithEvents Label36 As Label
    Friend WithEvents CheckBox53 As CheckBox
    Friend WithEvents Label106 As Label
    Friend WithEvents Label105 As Label
    Friend WithEvents Label107 As Label
    Friend WithEvents TextBox52 As TextBox
    Friend WithEvents TextBox53 As TextBox
    Friend WithEvents TextBox54 As TextBox
    Friend WithEvents Label41 As Label
    Friend WithEvents Label89 As Label
    Friend WithEvents Label90 As Label
    Friend WithEvents Label91 As Label
    Friend WithEvents cboGNVBrand As ComboBox
    Friend WithEvents CheckBox54 As CheckBox
    Friend WithEvents CheckBox57 As CheckBox
    Friend WithEvents Label110 As Label
    Friend WithEvents txtClienteId As TextBox
    Friend WithEvents Label118 As Label
    Friend WithEvents TextBox75 As TextBox
    Friend WithEvents TextBox76 As TextBox
    Friend WithEvents TextBox78 As TextBox
    Friend WithEvents TextBox82 As TextBox
    Friend WithEvents TextBox81 As TextBox
    Friend WithEvents TextBox83 As TextBox
    Friend WithEvents Label81 As Label
    Friend WithEvents Label82 As Label
    Friend WithEvents TextBox80 As TextBox
    Friend WithEvents Label111 As Label
    Friend WithEvents CheckBox59 As CheckBox
    Friend WithEvents CheckBox58 As CheckBox
    Friend WithEvents lblVolMC As Label
    Friend WithEvents txtP1_VOL_MC As TextBox
    Friend WithEvents txtP4_VOL_MC As TextBox
    Friend WithEvents txtP2_VOL_MC As TextBox
    ''' <summary>
    ''' A TabPage is hidden only by removing it from its TabControl's TabPages collection. Setting
    ''' Visible or calling Hide on the page has no effect on the tab strip.
    ''' </summary>
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents Label116 As Label
    Friend WithEvents Label114 As Label
    Friend WithEvents Label113 As Label
    Friend WithEvents Label112 As Label
    Friend WithEvents Label78 As Label
    Friend WithEvents TextBox96 As TextBox
    Friend WithEvents TextBox97 As TextBox
    Friend WithEvents TextBox98 As TextBox
    Friend WithEvents TextBox99 As TextBox
    Friend WithEvents TextBox92 As TextBox
    Friend WithEvents TextBox93 As TextBox
    Friend WithEvents TextBox94 As TextBox
    Friend WithEvents TextBox95 As TextBox
    Friend WithEvents TextBox84 As TextBox
    Friend WithEvents TextBox85 As TextBox
    Friend WithEvents TextBox89 As TextBox
    Friend WithEvents TextBox91 As TextBox
    Friend WithEvents Label115 As Label
    Friend WithEvents TextBox72 As TextBox
    Friend WithEvents CheckBox9 As CheckBox
    Friend WithEvents CheckBox13 As CheckBox
    Friend WithEvents CheckBox14 As CheckBox
    Friend WithEvents Label55 As Label
    Friend WithEvents TextBox57 As TextBox
    Friend WithEvents ComboBox19 As ComboBox
    Friend WithEvents ComboBox20 As ComboBox
    Friend WithEvents Label57 As Label
    Friend WithEvents Label71 As Label
    Friend WithEvents Label58 As Label
    Friend WithEvents TextBox67 As TextBox
    ''' <summary>
    ''' This field is declared with the same type as the class-level combo helper, so that field can
    ''' refer to it or to cboPrecios interchangeably.
    ''' </summary>
    Friend WithEvents ComboDORVANEX11 As ComboDORVANEX
    Friend WithEvents cboPrecios As ComboDORVANEX
    Friend WithEvents BTN_LAYOUT As Button
    ''' <summary>
    ''' ToolStripButton and ToolStripMenuItem fields are items of a ToolStrip, not Controls. A walk
    ''' over Controls collections never reaches them, so code that enables or clears fields by
    ''' looping over controls skips every toolbar item.
    ''' </summary>
    Friend WithEvents MenuStrip1 As MenuStrip
    ''' <summary>
    ''' Click on a ToolStripButton does not move focus away from the control being edited. A TextBox
    ''' that validates on Leave may not have raised Validating when this handler starts.
    ''' </summary>
    Friend WithEvents Save As ToolStripButton
    Friend WithEvents ErrorCheck As ToolStripButton
    Friend WithEvents tsbPhoto As ToolStripButton
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents TS_STREETVIEW As ToolStripButton
    Friend WithEvents InfoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PageSetupToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PPControlToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TS_btn_Next As ToolStripButton
    Friend WithEvents TS_BTN_Previous As ToolStripButton
    ''' <summary>
    ''' A ToolStripTextBox exposes its typed value through Text as a String. Looking up a record
    ''' from it needs the same empty-text and conversion checks as any TextBox.
    ''' </summary>
    Friend WithEvents TS_OUTL_ID As ToolStripTextBox
    Friend WithEvents TS_btn_Find_OUTL As ToolStripButton
    ''' <summary>
    ''' Assigning a new Image to a PictureBox does not dispose the previous one. Code that loads
    ''' pictures repeatedly must dispose the old image itself, or file handles and memory stay held.
    ''' </summary>
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Btn_Ancillarries As Button
    Friend WithEvents Btn_C_STORE As Button
    Friend WithEvents CheckBox32 As CheckBox
    Friend WithEvents CheckBox33 As CheckBox
    Friend WithEvents TextBox63 As TextBox
    Friend WithEvents CheckBox34 As CheckBox
    Friend WithEvents TextBox62 As TextBox
    Friend WithEvents CheckBox35 As CheckBox
    Friend WithEvents Label64 As Label
    Friend WithEvents Label72 As Label
    Friend WithEvents CheckBox36 As CheckBox
    Friend WithEvents Label63 As Label
    Friend WithEvents TextBox68 As TextBox
    Friend WithEvents CheckBox37 As CheckBox
    Friend WithEvents Label25 As Label
    Friend WithEvents CheckBox38 As CheckBox
    Friend WithEvents CheckBox39 As CheckBox
    Friend WithEvents CheckBox40 As CheckBox
    Friend WithEvents Label65 As Label
    Friend WithEvents TextBox64 As TextBox
    Friend WithEvents Label67 As Label
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents Create_TAC As Button
    ''' <summary>
    ''' With the DropDown style, Text may hold typed text that matches no item while SelectedItem is
    ''' Nothing. Reading the choice from SelectedItem and from Text can therefore disagree.
    ''' </summary>
    Friend WithEvents TS_cbo_TAC_TYPE As ToolStripComboBox
    ''' <summary>
    ''' A HelpProvider only shows help for controls that were given help through SetHelpString,
    ''' SetHelpKeyword or HelpNamespace. Pressing F1 on any other control does nothing.
    ''' </summary>
    Friend WithEvents HelpProvider1 As HelpProvider

    ''' <summary>
    ''' At class level, Dim declares Private fields. These helper fields are shared by every method
    ''' of the form, so a value left by one method is still there for the next until it is
    ''' reassigned.
    ''' </summary>
    Dim cntl As Control

    ''' <summary>
    ''' Casting a Control to this type with DirectCast throws InvalidCastException on any other kind
    ''' of control. TryCast returns Nothing in that case, so the result has to be checked before
    ''' use.
    ''' </summary>
    Dim combo As ComboDORVANEX
    Dim myCheckbox As CheckBox
    Dim comboBox_ As ComboBox
    Dim myRadioButton As RadioButton
    ''' <summary>
    ''' Reading a column from a DataRow returns DBNull.Value for a database NULL, not Nothing.
    ''' Converting it directly to a String or a number throws, so columns are checked with IsDBNull
    ''' first.
    ''' </summary>
    Dim dr As DataRow
    ''' <summary>
    ''' Both fields are Single, which carries about 7 significant digits. For a coordinate like
    ''' -74.12345678, only about five decimal places survive, which is roughly 1 m of ground
    ''' distance.
    ''' </summary>
    Dim newLatitud, newLongitud As Single
    ''' <summary>
    ''' myDORVANEXMap is not declared WithEvents, so Handles clauses cannot bind to its events. Any
    ''' handler for it has to be attached with AddHandler.
    ''' </summary>
    Dim myDORVANEXMap As GMap.NET.WindowsForms.GMapControl
    ''' <summary>
    ''' Tipo_de_Tactica is Public and holds Nothing until assigned. String.IsNullOrEmpty treats that
    ''' and an empty string alike.
    ''' </summary>
    Public Tipo_de_Tactica As String
    ''' <summary>
    ''' Left unassigned, this Integer reads as 0. A stored identifier of 0 and one never set cannot
    ''' be told apart.
    ''' </summary>
    Dim myTacticID As Integer


    ''' <summary>
    ''' drag starts as False, and mousex and mousey start at 0.
    ''' </summary>
    Dim drag As Boolean
    ''' <summary>
    ''' Integer matches the type of MouseEventArgs.X and Point.X, so a mouse position can be stored
    ''' here and subtracted from a later one without conversion.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer


End Class
