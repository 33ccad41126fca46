''' <summary>
''' Lets a user edit the PZ rows of one company id in a grid and write changes back as SQL text.
''' Ini_ sets the company id and caption used by Load, so it must run before the form is shown. An
''' edit marks its row through the Tag of the first cell; Save turns each marked row into an update
''' when it has a positive ID, or an insert when it has none. Row deletion and the exclude button
''' change the table at once, without Save.
''' </summary>
Public Class frmPricesAdjust
    Dim description As String = ""
    Dim cia_id As Integer = 0
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Nothing and DBNull become empty text; otherwise backslashes and single quotes are doubled so
    ''' the value fits between quotes, e.g. O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return CStr(value).Replace("\", "\\").Replace("'", "''")
    End Function

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        'Guarda data
        For i = 0 To DataGridView1.RowCount - 2
            ' The hidden first column holds ID; a positive ID means the row already exists.
            If DataGridView1.Rows(i).Cells(0).Tag = "Change" And NZ(DataGridView1.Rows(i).Cells(0).Value, 0) > 0 Then
                BD.QueryUpdate("update PZ set vol_SO_EFFECT='" & SqlText(DataGridView1.Rows(i).Cells("vol_SO_EFFECT").Value) & "', Active='" & SqlText(DataGridView1.Rows(i).Cells("ACTIVE1").Value) & "', KC='" & SqlText(DataGridView1.Rows(i).Cells("KC").Value) & "', COMMENTS='" & SqlText(DataGridView1.Rows(i).Cells("COMMENTS").Value) & "' where ID=" & DataGridView1.Rows(i).Cells("ID").Value)
                ' Clearing the marker keeps a second Save from rewriting the row.
                DataGridView1.Rows(i).Cells(0).Tag = ""
            ElseIf DataGridView1.Rows(i).Cells(0).Tag = "Change" And NZ(DataGridView1.Rows(i).Cells(0).Value, 0) = 0 Then
                ' A new row needs every column after ID filled. The first empty cell ends the
                ' whole save, so earlier rows stay written and the success message is skipped. The
                ' message counts from 1, so index 4 is reported as row 5.
                For j = 1 To DataGridView1.Columns.Count - 1
                    If NZ(DataGridView1.Rows(i).Cells(j).Value, "-1") = "-1" Then
                        MsgBox("you can't leave an empty cell in the new row number " & i + 1)
                        Exit Sub
                    End If
                Next
                BD.QueryInsert("insert into PZ(SO, Competitor_id, type_comp, ref_prod, vol_SO_EFFECT, active, KC,COMMENTS) values('" & SqlText(DataGridView1.Rows(i).Cells("SO").Value) & "','" & SqlText(DataGridView1.Rows(i).Cells("Competitor_id").Value) & "','" & SqlText(DataGridView1.Rows(i).Cells("type_comp").Value) & "','" & SqlText(DataGridView1.Rows(i).Cells("ref_prod").Value) & "','" & SqlText(DataGridView1.Rows(i).Cells("vol_SO_EFFECT").Value) & "','" & SqlText(DataGridView1.Rows(i).Cells("ACTIVE1").Value) & "','" & SqlText(DataGridView1.Rows(i).Cells("KC").Value) & "','" & SqlText(DataGridView1.Rows(i).Cells("COMMENTS").Value) & "')")
                ' Storing the highest ID makes the next Save update this row instead of inserting
                ' it again.
                DataGridView1.Rows(i).Cells(0).Value = BD.QueryView("select max(ID) from PZ").Rows(0)(0)
                DataGridView1.Rows(i).Cells(0).Tag = ""
            End If
        Next
        MsgBox("Data has been saved.")
    End Sub

    Public Sub Ini_(ByVal ID As Integer, ByVal desc As String)
        cia_id = ID
        description = desc

    End Sub

    Private Sub frmUpdatePriceZones_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try

            Me.Text = Me.Text & " - " & description
            DataGridView1.DataSource = BD.QueryView("select ID, SO, Competitor_id , type_comp , ref_prod,  vol_SO_EFFECT , ACTIVE, KC,COMMENTS from PZ where CIA_ID=" & cia_id & " order by ref_prod,type_comp,Competitor_id")
            DataGridView1.Columns(0).Visible = False
            With DataGridView1
                .Columns("Competitor_id").HeaderText = "Comp Id"
                .Columns("type_comp").HeaderText = "Type Comp"
                .Columns("ref_prod").HeaderText = "Prod"
                .Columns("vol_SO_EFFECT").HeaderText = "SO Vol Impact"
            End With

            ' ACTIVE is copied into a checkbox column and then removed; inserted at 8 it lands
            ' between KC and COMMENTS, then sits right after KC. Save reads ACTIVE1.
            Dim column As New DataGridViewCheckBoxColumn()
            column.HeaderText = "Active"
            column.Name = "ACTIVE1"
            DataGridView1.Columns.Insert(8, column)
            For i = 0 To DataGridView1.Rows.Count - 1
                DataGridView1.Rows(i).Cells("ACTIVE1").Value = DataGridView1.Rows(i).Cells("ACTIVE").Value
            Next
            DataGridView1.Columns.Remove("ACTIVE")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DataGridView1_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Any finished edit marks the row, even if the value is unchanged.
        DataGridView1.Rows(e.RowIndex).Cells(0).Tag = "Change"
    End Sub

    Private Sub DataGridView1_UserDeletingRow(sender As Object, e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles DataGridView1.UserDeletingRow
        If Not e.Row.IsNewRow Then
            Dim result As DialogResult = MessageBox.Show("Are you sure you want to delete this row?", "Delete row?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If result = System.Windows.Forms.DialogResult.No Then
                e.Cancel = True
            Else
                ' The row leaves PZ immediately on Yes; No is the default button.
                BD.QueryDelete("delete from PZ where ID=" & e.Row.Cells("ID").Value)
            End If
        End If
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Dim result As DialogResult = MessageBox.Show("Are you sure you want to exclude the row?", "Delete row?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If result = System.Windows.Forms.DialogResult.Yes Then
            ' Gives the current row a zone number one past the largest in the table, e.g. 12 gives
            ' 13.
            Dim NextID As Integer = BD.QueryView("select max(ZONE_ID) from PZ").Rows(0)(0) + 1
            BD.QueryUpdate("update PZ set ZONE_ID=" & NextID & " where ID=" & DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value)

        End If
    End Sub
End Class
