' Copies caller-supplied IDs into form fields; one setter also flags the form as a tactic, while
' iniID stores an ID alone.
Partial Public Class frm1P_Paraguay
    Inherits System.Windows.Forms.Form

    Private WithEvents ShapeContainer2 As PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer3 As PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer4 As PowerPacks.ShapeContainer

    Sub set_is_a_Tactic(ByVal tactic_id As Integer)

        ' iniID never resets this flag, so it stays True once set.
        IS_THIS_A_TACTIC = True
        myTacticID = tactic_id

    End Sub
    Sub iniID(ByVal ID As Integer)
        myOutlID = ID

    End Sub

End Class
