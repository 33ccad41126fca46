' Shows the rows of the QUERY_FIELDS table as a checkbox list and writes each row's checked state
' back to its Available column. GetDataSource turns each row into a Variable_Detail, and the load
' handler binds that list to SfListView1. Checking an item updates its row at once, and the save
' handler rewrites every displayed item. Both handlers build the same UPDATE statement keyed on
' VAR_NAME.
Imports MySql.Data.MySqlClient
Imports Syncfusion.WinForms.ListView


Public Class Frm_ChooseQueryFields
    Dim da As MySqlDataAdapter
    Dim conn As MySqlConnection
    Dim bsource As New BindingSource
    Dim ds As DataSet = Nothing
    Dim sql As String



    Public Function GetDataSource() As List(Of Variable_Detail)
        Dim list As New List(Of Variable_Detail)
        Dim ListField As DataTable = BD.queryDataTable("Select * From QUERY_FIELDS;")
        If ListField.Rows.Count > 0 Then
            For i As Integer = 0 To ListField.Rows.Count - 1

                ' Only an Available value of 1 gives Checked (1); any other value gives Unchecked
                ' (0). The label text comes from the column named by Utilities.Language and is
                ' stored in English whatever the language.
                If ListField.Rows(i)("Available") = 1 Then

                    list.Add(New Variable_Detail With {.Variable_Name = ListField.Rows(i)("Var_NAME"), .English = ListField.Rows(i)(Utilities.Language), .CheckedState = 1})


                Else
                    list.Add(New Variable_Detail With {.Variable_Name = ListField.Rows(i)("Var_NAME"), .English = ListField.Rows(i)(Utilities.Language), .CheckedState = 0})

                End If
            Next




        Else
            MsgBox("Label Table is empty")
            ' Exit Function returns Nothing here, so the list view is bound to Nothing.
            Exit Function


        End If
        Return list
    End Function
    Private Sub Frm_ChooseQueryFields_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        DORVANEX_SKIN.DORVANEX_background(Me, "")
        Me.Text = ""
        With SfListView1
            .DataSource = GetDataSource()
            .DisplayMember = "English"
            .ShowCheckBoxes = True
            .CheckBoxSelectionMode = Enums.CheckBoxSelectionMode.SelectOnCheck
            .CheckedItems.Clear()
            .AllowSelectAll = True

            .ShowHeader = True
            .ShowFooter = True
            .AllowTriStateMode = True


            ' CheckedMember binds each checkbox to CheckedState, so user checks change the bound
            ' Variable_Detail objects directly.
            .CheckedMember = "CheckedState"
        End With
        AddHandler SfListView1.DrawItem, AddressOf SfListView1_DrawItem
    End Sub

    Private Sub SfListView1_DrawItem(sender As Object, e As Events.DrawItemEventArgs)

        'Customizing Header
        If e.ItemType = 3 Then
            e.Text = "List of Variable"

            e.Style.BackColor = Color.LightSteelBlue
        End If

        'Customizing Footer
        If e.ItemType = 4 Then
            'Eg. of displaying filtered item count in footer
            e.Text = "Filtered Items Count : " & Me.SfListView1.View.Items.Count
            e.Style.BackColor = Color.LightSteelBlue
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        For Each a In SfListView1.CheckedItems
            Dim row As Variable_Detail = TryCast(a, Variable_Detail)
            MsgBox(row.Variable_Name)

        Next
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub TS_btn_Save_Click(sender As Object, e As EventArgs)
        For Each a In SfListView1.View.DisplayItems
            Dim row As Variable_Detail = TryCast(a, Variable_Detail)
            ' With tri-state mode on, CInt can write 0, 1 or 2. A row saved as 2 (Indeterminate)
            ' loads back unchecked, because only 1 counts as checked. A null name is matched as an
            ' empty string.
            Dim sql_update As String = "Update QUERY_FIELDS Set Available=" & CInt(row.CheckedState) & " Where VAR_NAME='" & MySqlHelper.EscapeString(If(row.Variable_Name, "")) & "';"

            BD.QueryUpdate(sql_update)

        Next
        MsgBox("Table has been saved.")

    End Sub

    Private Sub SfListView1_ItemChecked(sender As Object, e As Events.ItemCheckedEventArgs) Handles SfListView1.ItemChecked
        ' This handler runs once per check change and saves just that item, so changes persist
        ' without using the save handler.
        Dim r As Variable_Detail = TryCast(e.ItemData, Variable_Detail)
        Dim sql_update As String = "Update QUERY_FIELDS Set Available=" & CInt(r.CheckedState) & " Where VAR_NAME='" & MySqlHelper.EscapeString(If(r.Variable_Name, "")) & "';"

        BD.QueryUpdate(sql_update)

    End Sub
End Class

''' <summary>
''' Holds one list item: the key used in the UPDATE statements, the displayed label, and the bound
''' checkbox state.
''' </summary>
Public Class Variable_Detail
    Public Property Variable_Name As String
    Public Property English As String
    Public Property CheckedState As System.Windows.Forms.CheckState

End Class
