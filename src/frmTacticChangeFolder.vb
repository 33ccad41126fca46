Imports MySql.Data.MySqlClient
Public Class frmTacticChangeFolder
    ''' <summary>
    ''' Set by ini_ and used by Save as the row key; it is 0 unless ini_ runs first.
    ''' </summary>
    Dim tactic_id As Integer
    Sub ini_(Name As String, id As Integer)
        Save_Name_Box.Text = Name
        tactic_id = id

    End Sub

    Private Sub frmTacticChangeFolder_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Offers each distinct non-empty Level1 of tactics with a positive ID as a folder choice.
        FillComboBox(cboFolder, BD.QueryView("select distinct Level1, Level1 from TACTIC where  TACTIC_ID>0 AND level1 <> '' order by Level1"), True, "")
    End Sub

    Private Sub Save_Click(sender As Object, e As EventArgs) Handles Save.Click
        ' Saves the combos' text, not their selected values, so a newly typed folder or subfolder
        ' name is stored too.
        BD.QueryUpdate("update TACTIC set  LEVEL1= '" & MySqlHelper.EscapeString(cboFolder.Text) & "', LEVEL2='" & MySqlHelper.EscapeString(cboSubfolder.Text) & "' where Tactic_ID=" & tactic_id)
        Me.Close()
    End Sub

    Private Sub Exit_btn_Click(sender As Object, e As EventArgs) Handles Exit_btn.Click
        Me.Close()
    End Sub

    Private Sub cboFolder_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboFolder.SelectedValueChanged
        ' SelectedValue can still be a DataRowView while the list is being bound, so subfolders
        ' load only for a real folder value.
        If TypeOf (cboFolder.SelectedValue) Is DataRowView Then : Exit Sub : End If
        FillComboBox(cboSubfolder, BD.QueryView("select distinct Level2, Level2 from TACTIC where  TACTIC_ID>0 AND Level1 = '" & MySqlHelper.EscapeString(Convert.ToString(cboFolder.SelectedValue)) & "' and level2 <> '' order by Level2"), True, "")
    End Sub
End Class
