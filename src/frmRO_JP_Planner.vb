Imports GMap.NET.WindowsForms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRO_JP_Planner
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Controls declared WithEvents can be the target of Handles clauses. Assigning a new instance
    ''' to one of these fields moves its handlers to the new instance. Friend access lets any code
    ''' in the assembly reach these controls, so renaming one can break callers outside this form.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' A DataGridView indexes its rows from 0. When AllowUserToAddRows is True, the last row is the
    ''' empty new-row placeholder, so a loop over Rows that reads cell values must handle that row's
    ''' empty cells.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' ToolStrip1 is a Control, but the buttons, combo boxes and separators declared around it are
    ''' ToolStripItem objects. Controls.Find with searchAllChildren set to True does not return them
    ''' either, so a search by name must go through an Items collection.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents ErrorCheck As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' An ImageList is a component, not a Control. It holds images that other controls pick by
    ''' index or key, so removing or reordering its images changes what every control using an index
    ''' shows.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Picture As System.Windows.Forms.ToolStripButton
    Friend WithEvents CENTERMAP As System.Windows.Forms.ToolStripButton
    Friend WithEvents CreateTactic As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' This combo box is hosted on the toolstrip, so it is reached through ToolStrip1's Items
    ''' collection, not the form's Controls collection.
    ''' </summary>
    Friend WithEvents Tipo_Tactica As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A ToolStripComboBox wraps a plain ComboBox that its ComboBox property returns. That inner
    ''' control is the one a ComboBox-typed reference such as RegCombo or comboBox_ could hold.
    ''' </summary>
    Friend WithEvents cbo_Templates As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents TSB_TEMPLATE As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The control holds three tabs: TabPage1, TabPage2 and TabPage3.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    ''' <summary>
    ''' A TabPage holds controls shown only when its tab is selected. Controls on a page that has
    ''' never been shown may not have created their window handles yet, so code that needs a handle,
    ''' or a binding applied on display, may not work for them before that page is first selected.
    ''' </summary>
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A GroupBox is a container, so the controls placed in it sit in GroupBox1.Controls, not
    ''' directly in the form's Controls collection. Looking one up by name from the form needs
    ''' Controls.Find with searchAllChildren set to True, or a recursive walk.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    ''' <summary>
    ''' Text on a TextBox is a String and is empty, not Nothing, when the box is blank. CInt or
    ''' Integer.Parse throws on empty or non-numeric text, while Integer.TryParse returns False and
    ''' leaves the target at 0.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboDORVANEX1 As ZALLALIA.ComboDORVANEX
    Friend WithEvents ComboDORVANEX15 As ZALLALIA.ComboDORVANEX
    Friend WithEvents ComboDORVANEX14 As ZALLALIA.ComboDORVANEX
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Unlike the ComboDORVANEX fields around it, this is a plain ComboBox. It fits the declared
    ''' type of RegCombo and comboBox_, but a plain ComboBox instance cannot be held in combo, which
    ''' is typed ComboDORVANEX.
    ''' </summary>
    Friend WithEvents cboEX_KANJI_BRAND As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite its name, this field is declared as ZALLALIA.ComboDORVANEX, as are ComboBox3 through
    ''' ComboBox19 here. Among the controls declared in this class, only cboEX_KANJI_BRAND and
    ''' cboCVSBrand are plain ComboBox, so code that tests a control's type sees these differently
    ''' from their names.
    ''' </summary>
    Friend WithEvents ComboBox2 As ZALLALIA.ComboDORVANEX
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As ZALLALIA.ComboDORVANEX
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As ZALLALIA.ComboDORVANEX
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboCVSBrand As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents txtStore As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox10 As ZALLALIA.ComboDORVANEX
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ComboBox9 As ZALLALIA.ComboDORVANEX
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ComboBox8 As ZALLALIA.ComboDORVANEX
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As ZALLALIA.ComboDORVANEX
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As ZALLALIA.ComboDORVANEX
    Friend WithEvents ComboBox3 As ZALLALIA.ComboDORVANEX
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents ComboBox15 As ZALLALIA.ComboDORVANEX
    Friend WithEvents ComboBox11 As ZALLALIA.ComboDORVANEX
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents ComboDORVANEX2 As ZALLALIA.ComboDORVANEX
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox13 As ZALLALIA.ComboDORVANEX
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents TextBox73 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboDORVANEX5 As ZALLALIA.ComboDORVANEX
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox33 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox32 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox31 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox30 As System.Windows.Forms.CheckBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox28 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents ComboBox18 As ZALLALIA.ComboDORVANEX
    Friend WithEvents ComboBox19 As ZALLALIA.ComboDORVANEX
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    ''' <summary>
    ''' Field order in this class does not decide which GroupBox or TabPage holds a control. A field
    ''' only names an instance, and the container is the control's Parent at run time, so moving a
    ''' declaration changes nothing on screen.
    ''' </summary>
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboDORVANEX17 As ZALLALIA.ComboDORVANEX
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents ComboDORVANEX18 As ZALLALIA.ComboDORVANEX
    Friend WithEvents CheckBox34 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents ComboDORVANEX20 As ZALLALIA.ComboDORVANEX
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents CheckBox29 As System.Windows.Forms.CheckBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents ComboDORVANEX21 As ZALLALIA.ComboDORVANEX
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents ComboDORVANEX22 As ZALLALIA.ComboDORVANEX
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents ComboDORVANEX19 As ZALLALIA.ComboDORVANEX
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents CheckBox36 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox35 As System.Windows.Forms.CheckBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents CheckBox37 As System.Windows.Forms.CheckBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    ''' <summary>
    ''' Although it is declared among the tab page controls, TSB_COMPARE is a ToolStripButton. It
    ''' belongs to a tool strip's Items like the other toolstrip fields, and declaration position
    ''' has no effect on that.
    ''' </summary>
    Friend WithEvents TSB_COMPARE As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboDORVANEX4 As ZALLALIA.ComboDORVANEX
    Friend WithEvents TextBox71 As System.Windows.Forms.TextBox
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox61 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox62 As System.Windows.Forms.TextBox
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    ''' <summary>
    ''' These declarations use short type names, although this file imports only
    ''' GMap.NET.WindowsForms. They resolve through project-wide imports or the enclosing ZALLALIA
    ''' namespace. A type of the same name added to either namespace would make them ambiguous.
    ''' </summary>
    Friend WithEvents chbLicenseRice As CheckBox
    ''' <summary>
    ''' The label and chbLicenseRice are separate controls. Clicking the label does not toggle the
    ''' checkbox unless a handler does it, and enabling or hiding one leaves the other as it is.
    ''' </summary>
    Friend WithEvents lblLicenseRice As Label
    ''' <summary>
    ''' HelpProvider is an extender component, not a Control. It attaches help strings or keywords
    ''' to other controls through calls such as SetHelpString, and it shows them when the user
    ''' presses F1 on a control that has one.
    ''' </summary>
    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents ComboDORVANEX23 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX24 As ComboDORVANEX
    Friend WithEvents Label39 As Label
    Friend WithEvents ComboDORVANEX25 As ComboDORVANEX
    Friend WithEvents Label79 As Label

    ''' <summary>
    ''' The map control is a plain Private field, not WithEvents, so Handles clauses cannot attach
    ''' to it. Any map event must be wired with AddHandler and removed with RemoveHandler when the
    ''' form is closed.
    ''' </summary>
    Private _myBCGmap As GMapControl
    ''' <summary>
    ''' A reference to another form, kept without WithEvents, so none of that form's events reach
    ''' Handles clauses here. It stays Nothing until assigned, and any member access before then
    ''' throws NullReferenceException.
    ''' </summary>
    Private _mymainForm As DORVANEX_MAINFORM_2020
    ''' <summary>
    ''' These scratch references are Private and not WithEvents. Assigning a control to one of them
    ''' wires no events.
    ''' </summary>
    Private cntl As System.Windows.Forms.Control
    ''' <summary>
    ''' Holding a control in this field does not add it to any Controls collection or change its
    ''' Parent. It also does not keep the control from being disposed when the form closes.
    ''' </summary>
    Private combo As ComboDORVANEX
    ''' <summary>
    ''' Typed as a plain ComboBox, this field can hold cboEX_KANJI_BRAND, cboCVSBrand or the inner
    ''' ComboBox of a ToolStripComboBox. It can hold a ComboDORVANEX only if that type derives from
    ''' ComboBox.
    ''' </summary>
    Private RegCombo As ComboBox
    Private myCheckbox As CheckBox
    Private myRadioButton As RadioButton
    ''' <summary>
    ''' This is an Integer and starts at 0 until it is assigned. That is the same value as the first
    ''' row index, so 0 alone does not show whether a row was chosen.
    ''' </summary>
    Private Current_Row As Integer
    ''' <summary>
    ''' This is a class-level Dim, so it is Private and starts as False.
    ''' </summary>
    Dim entro As Boolean
    ''' <summary>
    ''' This starts at 0 until it is assigned.
    ''' </summary>
    Dim myTacticID As Integer

    ''' <summary>
    ''' This is Nothing until a DataTable is assigned to it.
    ''' </summary>
    Private tabComboDORVANEX As DataTable
    ''' <summary>
    ''' This field has the same type as RegCombo and is a separate reference that starts as Nothing.
    ''' Assigning to one does not change what the other points to.
    ''' </summary>
    Private comboBox_ As ComboBox

    ''' <summary>
    ''' As a Const, this string is copied into every place that reads it when the code is compiled.
    ''' It cannot be set at run time, and changing it needs a rebuild of every assembly that uses
    ''' it.
    ''' </summary>
    Private Const BingAppId As String = "YOUR_BING_APP_ID"

End Class
