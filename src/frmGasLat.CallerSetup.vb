' Lets a caller set up this form by storing values in its fields: marking it as a tactic with a
' given id, or handing it an id and a map control.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports Syncfusion.Grid
Imports Syncfusion.Grid.Grouping
Imports Syncfusion.GridHelperClasses
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.CellGrid
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports GMap.NET.WindowsForms
Imports GMap.NET
Imports GMap.NET.WindowsForms.Markers
Imports Newtonsoft.Json
Imports Syncfusion.XlsIO
Imports System.Math


Partial Public Class frmGasLat
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Sets the flag and the tactic id together; nothing in this file resets the flag to False.
    ''' </summary>
    Public Sub set_is_a_Tactic(ByVal tactic_id As Integer)
        Me.IS_THIS_A_TACTIC = True
        Me.myTacticID = tactic_id
    End Sub

    Public Sub INI1(ByVal newR As Boolean)

    End Sub

    ''' <summary>
    ''' The map control is a reference type, so the field refers to the caller's control rather than
    ''' a copy.
    ''' </summary>
    Public Sub iniID(ByVal Id As Integer, ByVal mymap As GMapControl)
        myOutlID = Id
        myDORVANEXMap = mymap
    End Sub

End Class
