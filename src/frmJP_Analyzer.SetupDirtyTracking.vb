' Declares this form's control fields, accepts setup values from a caller, hands back a new outlet
' ID with the typed store name and brand, and marks the form as edited when a user changes input.
' INI and iniID copy their arguments into class-level fields for use elsewhere in the class.
' AddDirtyEvent walks a control tree and subscribes change events to SetIsDirty. SetIsDirty only
' sets is_Dirty to True; nothing in this file sets it back to False.
Imports System.Linq
Imports Syncfusion.Data
Imports GMap.NET.MapProviders
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports MySql.Data
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Windows.Forms.Chart
Imports Syncfusion.Windows.Forms

Partial Public Class frmJP_Analyzer
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' These control fields are declared WithEvents so that Handles clauses elsewhere in the class
    ''' can bind to their events.
    ''' </summary>
    Friend WithEvents CheckBox26 As CheckBox
    Friend WithEvents CheckBox35 As CheckBox
    Friend WithEvents CheckBox36 As CheckBox
    Friend WithEvents Label45 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents Label57 As Label
    Friend WithEvents Label61 As Label
    Friend WithEvents Label89 As Label
    Friend WithEvents ComboDORVANEX24 As ComboDORVANEX
    Friend WithEvents Label79 As Label
    Friend WithEvents ComboDORVANEX23 As ComboDORVANEX
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents CheckBox22 As CheckBox
    Friend WithEvents CheckBox21 As CheckBox
    Friend WithEvents CheckBox20 As CheckBox
    Friend WithEvents CheckBox19 As CheckBox
    Friend WithEvents CheckBox18 As CheckBox
    Friend WithEvents CheckBox16 As CheckBox
    Friend WithEvents CheckBox15 As CheckBox
    Friend WithEvents CheckBox14 As CheckBox
    Friend WithEvents CheckBox10 As CheckBox
    Friend WithEvents Label92 As Label
    Friend WithEvents Label93 As Label
    Friend WithEvents Label94 As Label
    Friend WithEvents Label90 As Label
    Friend WithEvents Label84 As Label
    Friend WithEvents Label86 As Label
    Friend WithEvents Label87 As Label
    Friend WithEvents Label88 As Label
    Friend WithEvents Label78 As Label
    Friend WithEvents ComboDORVANEX22 As ComboDORVANEX
    Friend WithEvents Label77 As Label
    Friend WithEvents ComboDORVANEX15 As ComboDORVANEX
    Friend WithEvents Label81 As Label
    Friend WithEvents ComboBox37 As ComboDORVANEX
    Friend WithEvents ComboBox38 As ComboDORVANEX
    Friend WithEvents Label112 As Label
    Friend WithEvents Label114 As Label
    Friend WithEvents ComboBox35 As ComboDORVANEX
    Friend WithEvents ComboBox36 As ComboDORVANEX
    Friend WithEvents Label110 As Label
    Friend WithEvents Label111 As Label
    Friend WithEvents ComboBox33 As ComboDORVANEX
    Friend WithEvents ComboBox34 As ComboDORVANEX
    Friend WithEvents Label107 As Label
    Friend WithEvents Label109 As Label
    Friend WithEvents ComboBox31 As ComboDORVANEX
    Friend WithEvents ComboBox32 As ComboDORVANEX
    Friend WithEvents Label105 As Label
    Friend WithEvents Label106 As Label
    Friend WithEvents ComboBox30 As ComboDORVANEX
    Friend WithEvents ComboBox29 As ComboDORVANEX
    Friend WithEvents Label103 As Label
    Friend WithEvents Label104 As Label
    Friend WithEvents Label108 As Label
    Friend WithEvents ComboDORVANEX21 As ComboDORVANEX
    Friend WithEvents Label80 As Label
    Friend WithEvents TS_BTN_MAP As ToolStripButton
    Friend WithEvents ComboDORVANEX19 As ComboDORVANEX
    Friend WithEvents Label140 As Label
    Friend WithEvents chbLicenseRice As CheckBox
    Friend WithEvents lblLicenseRice As Label
    Friend WithEvents ComboDORVANEX25 As ComboDORVANEX
    Friend WithEvents Label142 As Label
    Friend WithEvents TSB_TEMPLATE As ToolStripButton
    Friend WithEvents cbo_Templates As ToolStripComboBox

    ''' <summary>
    ''' Stores the new-record flag and the starting coordinates in class fields; the Single
    ''' arguments are assigned as given, with no range check.
    ''' </summary>
    Public Sub INI(ByVal newR As Boolean, ByVal lat As Single, ByVal lon As Single)
        NEW_RECORD = newR
        newLatitud = lat
        newLongitud = lon

    End Sub
    ''' <summary>
    ''' The ByRef parameters return the current store name and brand text to the caller's variables,
    ''' alongside whatever Utilities.New_OUTL_ID returns.
    ''' </summary>
    Public Function getNew_OUTL_ID(ByRef marca As String, ByRef name1 As String) As Integer
        name1 = txtStoreNAme.Text
        marca = cboCVSBrand.Text
        Return Utilities.New_OUTL_ID
    End Function
    ''' <summary>
    ''' CInt rounds the Double to the nearest Integer, with halves going to the even number (2.5
    ''' becomes 2, 3.5 becomes 4). A value outside the Integer range throws OverflowException before
    ''' the map reference is stored.
    ''' </summary>
    Public Sub iniID(ByVal Id As Double, ByVal mymap As GMapControl)
        myOutlID = CInt(Id)
        myDORVANEXMap = mymap
    End Sub
#Region "Sets"
    ''' <summary>
    ''' Each call adds fresh handlers without removing earlier ones, so calling it twice on the same
    ''' tree subscribes twice. That has no visible effect, because SetIsDirty only sets a flag. The
    ''' handlers also fire for changes made in code, so values loaded after hooking also raise the
    ''' flag.
    ''' </summary>
    Private Sub AddDirtyEvent(ByVal ctrl As Control)
        For Each c As Control In ctrl.Controls
            If TypeOf c Is TextBox Then
                Dim T As TextBox = CType(c, TextBox)
                AddHandler T.TextChanged, AddressOf SetIsDirty
            End If
            If TypeOf c Is ComboBox Then
                Dim T As ComboBox = CType(c, ComboBox)
                AddHandler T.SelectedIndexChanged, AddressOf SetIsDirty
            End If
            If TypeOf c Is ComboDORVANEX Then
                Dim T As ComboDORVANEX = CType(c, ComboDORVANEX)
                AddHandler T.SelectedIndexChanged, AddressOf SetIsDirty
            End If

            If TypeOf c Is CheckBox Then
                Dim T As CheckBox = CType(c, CheckBox)
                AddHandler T.CheckedChanged, AddressOf SetIsDirty
            End If

            If TypeOf c Is RadioButton Then
                Dim T As RadioButton = CType(c, RadioButton)
                AddHandler T.CheckedChanged, AddressOf SetIsDirty
            End If

            ' Recursion reaches controls nested at any depth. For example, a TextBox inside a
            ' Panel inside a GroupBox gets hooked when the method runs on the GroupBox's parent.
            If c.Controls.Count > 0 Then Me.AddDirtyEvent(c)

        Next c
    End Sub
    ''' <summary>
    ''' Its parameters match the EventHandler signature, so one method serves TextChanged,
    ''' SelectedIndexChanged and CheckedChanged alike.
    ''' </summary>
    Private Sub SetIsDirty(ByVal sender As Object, ByVal e As System.EventArgs)
        is_Dirty = True
    End Sub

#End Region

End Class
