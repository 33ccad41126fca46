' Loads outlet rows into three combo boxes: one bound to a sortable DataView, one bound to a
' second copy of the same query, and one filled with "id/ name" strings. ComboBox3's selection
' re-sorts the shared view.
Imports System.Data.SqlClient

Public Class frmNewCombobox
    Private view1 As New DataView
    Public srchText As String
    Private Sub frmNewCombobox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' With no ComboBox3 selection, rows are ordered by OUTL_ID; otherwise the selected item's
        ' text becomes the ORDER BY column.
        Dim dt As DataTable = BD.QueryView("select  OUTL_ID,OUTL_NAME as Nombre,P1_BR_name as Marca, Municipio, Departamento from OUTL order by " & If(ComboBox3.SelectedItem Is Nothing, "OUTL_ID", ComboBox3.SelectedItem))
        view1 = New DataView(dt)

        ComboBox1.DataSource = view1
        ComboBox1.ValueMember = "OUTL_ID"
        ComboBox1.DisplayMember = "Nombre"
        Dim dt2 As DataTable = BD.QueryView("select  OUTL_ID,OUTL_NAME as Nombre,P1_BR_name as Marca, Municipio, Departamento from OUTL order by " & If(ComboBox3.SelectedItem Is Nothing, "OUTL_ID", ComboBox3.SelectedItem))
        ComboBoxAutoComplete2.DataSource = dt2

        ComboBoxOri.AutoCompleteSource = AutoCompleteSource.CustomSource
        ComboBoxOri.AutoCompleteMode = AutoCompleteMode.SuggestAppend

        populateComboBoxValues()

    End Sub
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' The id is saved before sorting because re-sorting can move the current row; restoring it
        ' by value reselects the same outlet.
        Dim selectedrow As Integer = ComboBox1.SelectedValue
        view1.Sort = ComboBox3.SelectedItem.ToString

        ComboBox1.SelectedValue = selectedrow

    End Sub

    Private Sub populateComboBoxValues()
        Dim dts As New DataTable("EMP")
        dts = BD.QueryView("select  OUTL_ID,OUTL_NAME from OUTL order by OUTL_ID")
        Dim row As DataRow
        For Each row In dts.Rows
            Dim values As String = row.Item("OUTL_ID") & "/ " & row.Item("OUTL_NAME")
            ComboBoxOri.Items.Add(values)
        Next
        For Each x In ComboBoxOri.Items
            ComboBoxOri.AutoCompleteCustomSource.Add(x)
            ' For "12/ Store A", this gives "/ Store A", and the Replace leaves "Store A", so
            ' typing only the name also gets suggestions.
            srchText = x.ToString.Substring(x.IndexOf("/ "))
            srchText = srchText.ToString.Replace("/ ", "")
            ComboBoxOri.AutoCompleteCustomSource.Add(srchText)
        Next
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        MsgBox(ComboBoxOri.Text)
    End Sub
End Class
