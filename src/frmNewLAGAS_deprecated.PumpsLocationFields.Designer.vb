Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Shared

Partial Class frmNewLAGAS_deprecated
    Inherits Syncfusion.Windows.Forms.MetroForm

    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents CheckBox7 As CheckBox
    Friend WithEvents TextBox41 As TextBox
    Friend WithEvents CheckBox8 As CheckBox
    Friend WithEvents TextBox42 As TextBox
    Friend WithEvents CheckBox11 As CheckBox
    Friend WithEvents Label28 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents TextBox47 As TextBox
    Friend WithEvents Label43 As Label
    Friend WithEvents TextBox46 As TextBox
    Friend WithEvents TextBox45 As TextBox
    Friend WithEvents TextBox44 As TextBox
    Friend WithEvents TextBox43 As TextBox
    Friend WithEvents CheckBox18 As CheckBox
    Friend WithEvents TextBox50 As TextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents TextBox49 As TextBox
    Friend WithEvents Label32 As Label
    Friend WithEvents TextBox48 As TextBox
    Friend WithEvents Label33 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label104 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents CheckBox47 As CheckBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label103 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label100 As Label
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label94 As Label
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents txtAddressTraffic1 As TextBox
    Friend WithEvents txtOUTLname As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents ComboBox5 As ComboBox
    Friend WithEvents ComboBox6 As ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label88 As Label
    Friend WithEvents Label87 As Label
    Friend WithEvents Label49 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label62 As Label
    Friend WithEvents ComboBox11 As ComboBox
    Friend WithEvents Label47 As Label
    Friend WithEvents ComboBox12 As ComboBox
    Friend WithEvents Label46 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents ComboBox13 As ComboBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents Label56 As Label
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents TextBox73 As TextBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Btn_CSTORE As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
End Class
