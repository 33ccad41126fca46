' Declares the fields of one part of a Windows Forms form class marked with the DesignerGenerated
' attribute, so every other part of the class shares these controls and this working state.
' Controls are Friend WithEvents fields, so methods in any part can attach to their events with
' Handles clauses. The private fields below start as Nothing or zero until other members assign
' them.
Imports System.Data.OleDb
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports Microsoft.Web.WebView2.Core
Imports System.Data

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmGASluanda_Survey
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a different instance moves Handles-bound
    ''' methods from the old control to the new one, and setting a field to Nothing leaves those
    ''' handlers without a source.
    ''' </summary>
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents RadioButtonDORVANEX93 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX96 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX95 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX94 As RadioButtonDORVANEX
    Friend WithEvents Label34 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents GroupBox21 As GroupBox
    Friend WithEvents RadioButtonDORVANEX14 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX11 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX12 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX13 As RadioButtonDORVANEX
    Friend WithEvents txtFindOUTL As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents TXTpERSONA As TextBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label49 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents CheckBox24 As CheckBox
    Friend WithEvents Label54 As Label
    Friend WithEvents GroupBox22 As GroupBox
    Friend WithEvents RadioButtonDORVANEX97 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX98 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX99 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX100 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX101 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX102 As RadioButtonDORVANEX

    ''' <summary>
    ''' Typed as the base Control, this field can refer to any TextBox, Label, GroupBox, CheckBox or
    ''' Button field above, but reaching members specific to those types needs a cast.
    ''' </summary>
    Private cntl As Control
    Private combo As ComboDORVANEX

    ''' <summary>
    ''' myCheckbox and myRadioButton are typed as the standard Windows Forms controls, while
    ''' myRadioButtonbcg and radioDORVANEX use RadioButtonDORVANEX. A value is only assignable to
    ''' the field whose type it fits.
    ''' </summary>
    Private myCheckbox As System.Windows.Forms.CheckBox
    Private comboBox_ As ComboBox
    Private myRadioButton As System.Windows.Forms.RadioButton
    Private myRadioButtonbcg As RadioButtonDORVANEX

    ''' <summary>
    ''' Starts as Nothing, so reading a column through it before a row is assigned raises
    ''' NullReferenceException.
    ''' </summary>
    Private dr As DataRow

    ''' <summary>
    ''' Single keeps about seven significant digits; for magnitudes from 64 up to 128, neighbouring
    ''' values are 2^-17 apart, about 7.6e-6, so finer differences are lost.
    ''' </summary>
    Private newLatitud As Single
    Private newLongitud As Single

    Private _mymap As GMap.NET.WindowsForms.GMapControl

    ''' <summary>
    ''' tabComboDORVANEX and radioDORVANEX are plain fields, not WithEvents. Handlers for them need
    ''' AddHandler, the same as for _mymap.
    ''' </summary>
    Private tabComboDORVANEX As DataTable
    Private radioDORVANEX As RadioButtonDORVANEX

End Class
