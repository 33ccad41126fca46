' Declares the form's rectangle shapes and their container as WithEvents fields so event handlers
' can bind to them, and provides two setters that record which tactic or outline ID the form works
' with.
Partial Public Class frmOnePAGERPrint1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' PowerPacks shapes are drawn through a ShapeContainer, which hosts the rectangle fields
    ''' below.
    ''' </summary>
    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents RectangleShape10 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents RectangleShape9 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents RectangleShape8 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents RectangleShape7 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents RectangleShape6 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents RectangleShape5 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents RectangleShape4 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents RectangleShape3 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents RectangleShape2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents RectangleShape11 As Microsoft.VisualBasic.PowerPacks.RectangleShape

    ''' <summary>
    ''' Raises the tactic flag and stores the ID in the same call, so the flag is set together with
    ''' a tactic ID.
    ''' </summary>
    Public Sub Set_is_a_Tactic(ByVal tactic_id As Integer)
        IS_THIS_A_TACTIC = True
        myTacticID = tactic_id
    End Sub

    ''' <summary>
    ''' Only stores the outline ID; unlike Set_is_a_Tactic, it leaves IS_THIS_A_TACTIC unchanged.
    ''' </summary>
    Public Sub IniID(ByVal ID As Integer)
        myOutlID = ID
    End Sub

End Class
