' Lets the user view and override the distance values in the CR table for one tactic and write
' them back to MySQL. Ini_ must run before the form loads, because the load handler uses the
' stored id and name for the caption and the query. Populate_Grid fills the grid from CR rows for
' that tactic, and the populate button runs it again. CellEndEdit marks edited rows through their
' Tag, and the save button sends one UPDATE per marked row, keyed by tactic and from/to ids, then
' clears the mark.
Imports MySql.Data.MySqlClient

Public Class tacticCROverride
    Dim ds As New DataSet
    Dim tactic_id As Integer
    Dim tactic_name As String = ""
    Public Sub Ini_(ByVal id As Integer, ByVal name As String)
        tactic_id = id
        tactic_name = name
    End Sub
    Private Sub CROverride_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
        Me.Text = tactic_name + " - Dist. Override"
        Call Populate_Grid()
    End Sub
    Private Sub Populate_Grid()
        Dim sql As String = "SELECT CR.FR_OUTL_ID, CR.TO_OUTL_ID, CONV_RATE, OVR_CR, OVR_Description FROM CR WHERE tactic_id=" & tactic_id

        Try
            Dim dt = BD.QueryView(sql)
            If dt.Rows.Count = 0 Then
                MsgBox("CR is empty, you cannot do an override")
                ' Closing from inside Load leaves an empty grid, so Return skips the column setup
                ' that would fail on missing columns.
                Me.Close()
                Return
            End If
            DataGridView1.DataSource = dt
            DataGridView1.Columns("CONV_RATE").HeaderText = "Dist."
            DataGridView1.Columns("OVR_CR").HeaderText = "Over. Dist."
            DataGridView1.Columns("FR_OUTL_ID").HeaderText = "From"
            DataGridView1.Columns("TO_OUTL_ID").HeaderText = "To"
            DataGridView1.Columns("OVR_Description").HeaderText = "Description"
            ' translate columns names
            For i As Integer = 0 To Me.DataGridView1.ColumnCount - 1
                ' Runs after the renames above, so the friendly headers are the ones translated.
                Me.DataGridView1.Columns(i).HeaderText = Utilities.Translated_Str(Me.DataGridView1.Columns(i).HeaderText)
            Next
            ' format Int and Double values with thousand separator and 2 dec
            For i As Integer = 0 To Me.DataGridView1.ColumnCount - 1
                If Me.DataGridView1.Columns(i).ValueType IsNot Nothing Then
                    If Me.DataGridView1.Columns(i).ValueType.Name.ToString.Contains("Int") Then
                        ' Matches any type name containing Int, such as Int32 or Int64, so 1234567
                        ' displays as 1,234,567.
                        Me.DataGridView1.Columns(i).DefaultCellStyle.Format = "###,###,###"
                    ElseIf Me.DataGridView1.Columns(i).ValueType.Name = "Double" Then
                        ' A Double such as 1234.5 displays as 1,234.5.
                        Me.DataGridView1.Columns(i).DefaultCellStyle.Format = "###,###,###.##"
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub dgvData_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        DataGridView1.Rows(e.RowIndex).Tag = "Change"
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btn_populate.Click
        Call Populate_Grid()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Try
            ' Remove curent selection otherwise updates not saved on minor row changes
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
            ' Setting two different cells makes sure the current cell really moves even when cell
            ' (0,0) was already current.
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(1)
            Dim sql As String
            Dim ovrValue As String
            With DataGridView1
                For i As Integer = 0 To .Rows.Count - 1
                    If .Rows(i).Tag = "Change" Then
                        ovrValue = Convert.ToString(Class1.NZ(.Rows(i).Cells("OVR_CR").Value, "NULL"))
                        ' A value equal to the text NULL goes into the statement bare, so the
                        ' column becomes SQL NULL; any other value, e.g. 1.5, becomes the quoted
                        ' '1.5'.
                        If ovrValue <> "NULL" Then
                            ovrValue = "'" & MySqlHelper.EscapeString(ovrValue) & "'"
                        End If
                        sql = "update CR set OVR_CR = " & ovrValue & ", " &
                            " OVR_Description= '" & MySqlHelper.EscapeString(Convert.ToString(.Rows(i).Cells("OVR_Description").Value)) &
                            "' where tactic_id=" & tactic_id &
                            " and FR_OUTL_ID='" & MySqlHelper.EscapeString(Convert.ToString(.Rows(i).Cells("FR_OUTL_ID").Value)) & "'" &
                            " and TO_OUTL_ID='" & MySqlHelper.EscapeString(Convert.ToString(.Rows(i).Cells("TO_OUTL_ID").Value)) & "'"
                        Call BD.QueryUpdate(sql)
                        ' Clearing the mark stops a second save from resending this row.
                        .Rows(i).Tag = ""
                    End If
                Next
            End With
            MsgBox("Overrides have been saved...")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
