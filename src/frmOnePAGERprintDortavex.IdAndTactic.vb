' Stores on the form the outline ID it works with and, when it is a tactic, the tactic ID plus a
' flag marking that.
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.IO.Stream
Imports System.Net.Mail
Imports MySql.Data.MySqlClient

Partial Class frmOnePAGERprintDortavex
    Inherits System.Windows.Forms.Form

    Public Sub set_is_a_Tactic(ByVal tactic_id As Integer)
        ' The flag and the tactic ID are set together, and nothing here clears the flag
        ' afterwards.
        Me.IS_THIS_A_TACTIC = True
        Me.myTacticID = tactic_id
    End Sub

    Public Sub iniID(ByVal ID As Integer)
        Me.myOutlID = ID
    End Sub
End Class
