' Declares a Windows Forms form marked as designer generated, holding its controls as WithEvents
' fields along with private working fields. The controls mix framework labels, check boxes, group
' boxes and a picture box with ZALLALIA text boxes and RadioButtonDORVANEX buttons. The working
' fields hold controls and combo boxes, a data row, a pair of coordinates and a GMap.NET map
' control, so their values persist between method calls on the same form instance.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Math
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports Newtonsoft.Json.Linq
Imports System.Data


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmJP_Survey
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls' events; assigning a different
    ''' control to one of these fields moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents CheckBox31 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox30 As System.Windows.Forms.CheckBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CuadroDeTexto8 As ZALLALIA.CuadroDeTexto
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtTodoCorrecto As ZALLALIA.CuadroDeTexto
    Friend WithEvents RadioButtonDORVANEX114 As ZALLALIA.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX115 As ZALLALIA.RadioButtonDORVANEX
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CuadroDeTexto9 As ZALLALIA.CuadroDeTexto
    Friend WithEvents CuadroDeTexto11 As ZALLALIA.CuadroDeTexto
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX116 As ZALLALIA.RadioButtonDORVANEX
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonDORVANEX122 As ZALLALIA.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX123 As ZALLALIA.RadioButtonDORVANEX
    Friend WithEvents GroupBox28 As System.Windows.Forms.GroupBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonDORVANEX118 As ZALLALIA.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX119 As ZALLALIA.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX120 As ZALLALIA.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX121 As ZALLALIA.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX124 As ZALLALIA.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX125 As ZALLALIA.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX126 As ZALLALIA.RadioButtonDORVANEX
    ''' <summary>
    ''' A HelpProvider supplies help text to the controls on which its help properties are set.
    ''' </summary>
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents CuadroDeTexto10 As ZALLALIA.CuadroDeTexto

    ''' <summary>
    ''' Dim at class level makes these fields Private. They start as Nothing and keep whatever was
    ''' last assigned, so a method that reads one without assigning it first sees the value left by
    ''' an earlier call.
    ''' </summary>
    Dim cntl As Control
    Dim combo As ComboDORVANEX
    Dim myCheckbox As CheckBox
    Dim comboBox_ As ComboBox
    Dim myRadioButton As RadioButton
    ''' <summary>
    ''' myRadioButton is typed as the framework RadioButton while myRadioButtonbcg is typed as
    ''' RadioButtonDORVANEX. Members specific to RadioButtonDORVANEX can only be reached through the
    ''' second field without a cast.
    ''' </summary>
    Dim myRadioButtonbcg As RadioButtonDORVANEX

    Dim dr As DataRow
    ''' <summary>
    ''' Single keeps about seven significant digits. For a latitude near 40 the spacing between
    ''' representable values is 2^-18, about 0.0000038 degrees, or roughly 0.4 m on the ground.
    ''' </summary>
    Dim newLatitud As Single
    Dim newLongitud As Single
    ''' <summary>
    ''' The map control is not WithEvents, so no Handles clause can bind to it, and it stays Nothing
    ''' until it is assigned.
    ''' </summary>
    Dim _mymap As GMapControl

    ''' <summary>
    ''' tabComboDORVANEX starts as Nothing. Members that read it before it is filled throw a
    ''' NullReferenceException.
    ''' </summary>
    Dim tabComboDORVANEX As DataTable
    ''' <summary>
    ''' radioDORVANEX is typed RadioButtonDORVANEX but is not WithEvents, so its events are not
    ''' handled through Handles clauses.
    ''' </summary>
    Dim radioDORVANEX As RadioButtonDORVANEX


End Class
