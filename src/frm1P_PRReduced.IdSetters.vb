' Records caller-supplied identifiers on the form: set_is_a_Tactic sets IS_THIS_A_TACTIC and
' stores myTacticID, while iniID stores myOutlID.
Partial Public Class frm1P_PRReduced
    Inherits System.Windows.Forms.Form

    Public Sub set_is_a_Tactic(ByVal tactic_id As Integer)
        IS_THIS_A_TACTIC = True
        myTacticID = tactic_id
    End Sub
    Public Sub iniID(ByVal ID As Integer)
        myOutlID = ID
    End Sub

End Class
