Imports GMap.NET.WindowsForms
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class frmRO_JP_Planner
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Being Private WithEvents, these shapes can be reached and handled only from inside this
    ''' form, unlike the Friend controls.
    ''' </summary>
    Private WithEvents RectangleShape4 As RectangleShape
    Private WithEvents RectangleShape3 As RectangleShape
    Private WithEvents RectangleShape1 As RectangleShape
    Private WithEvents RectangleShape2 As RectangleShape
    Private WithEvents RectangleShape8 As RectangleShape
    Private WithEvents RectangleShape9 As RectangleShape
    Private WithEvents RectangleShape10 As RectangleShape
    Private WithEvents RectangleShape11 As RectangleShape
    Private WithEvents RectangleShape12 As RectangleShape
    Private WithEvents RectangleShape13 As RectangleShape
    Private WithEvents RectangleShape5 As RectangleShape
    Private WithEvents RectangleShape6 As RectangleShape
    Private WithEvents RectangleShape7 As RectangleShape
    Private WithEvents RectangleShape14 As RectangleShape
    Private WithEvents LineShape1 As LineShape

    ''' <summary>
    ''' Neither reference is checked, so a Nothing map is stored as given.
    ''' </summary>
    Public Sub INI(mymap As GMapControl, mainForm As Form)
        _myBCGmap = mymap
        ' CType throws InvalidCastException if mainForm is any other kind of form, so only the main
        ' form type can be passed. A Nothing argument passes through and is stored as Nothing.
        _mymainForm = CType(mainForm, DORVANEX_MAINFORM_2020)
    End Sub

    ''' <summary>
    ''' This is the only place the flag is set, and only ever to True. A later call keeps the window
    ''' marked as a tactic and just replaces the stored id.
    ''' </summary>
    Public Sub set_is_a_Tactic(tactic_id As Integer)
        IS_THIS_A_TACTIC = True
        myTacticID = tactic_id
    End Sub

    ''' <summary>
    ''' The id is stored as given, with no lookup of the outcome record. Zero or a repeated call
    ''' simply overwrites the previous value.
    ''' </summary>
    Public Sub iniID(ID As Integer)
        myOutlID = ID
    End Sub

End Class
