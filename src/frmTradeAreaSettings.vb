''' <summary>
''' Lets the user edit the trade-area settings held in My.Settings: colour, source, distance and
''' unit, transparency and the two report flags. On load, the combo boxes are first bound to small
''' string-keyed tables, then Load_ copies the stored settings into the controls, then control
''' captions are translated. The save button reads the controls back into My.Settings, saves and
''' closes. The reset button and the colour button also write settings, and the colour button saves
''' on its own.
''' </summary>
Public Class frmTradeAreaSettings

    ''' <summary>
    ''' Copies every control back into My.Settings in one block, then saves and closes. The combo
    ''' values come back as strings, such as "25", and CInt turns them into integers.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        With My.Settings
            .TA_COLOR = ColorDialog1.Color
            .TA_Source = CInt(cboSource.SelectedValue)
            Dim dist As Single
            ' Both branches store the number as entered, with no unit conversion. Only the unit
            ' text differs, and Load_ reads that text back to pick the radio button.
            If rbKM.Checked = True Then
                dist = Convert.ToSingle(nudDistancia.Value)
                .TA_UNIT = "KM"
            Else
                dist = Convert.ToSingle(nudDistancia.Value)
                .TA_UNIT = "MILLAS"
            End If
            .TA_Distance = dist
            .TA_Transparency = CInt(cboTransparencia.SelectedValue)
            .TA_SUMMARY_RPT = CheckBox1.Checked
            .TA_REVIEW_RPT = CheckBox2.Checked
        End With
        My.Settings.Save()
        Me.Close()
    End Sub

    ''' <summary>
    ''' The combos must be filled before Load_, because setting SelectedValue only matches a row
    ''' once DataSource and ValueMember are bound.
    ''' </summary>
    Private Sub frmTradeAreaSettings_Load(sender As Object, e As EventArgs) Handles Me.Load
        DORVANEX_background(Me, Logos_Dir & "DORVANEX1.bmp")
        FillComboBoxformat()
        FillComboBoxTransparency()
        FillComboBoxSource()
        Load_()
        ' Translation reaches direct children and one level inside each GroupBox. Only Label,
        ' Button and CheckBox captions are matched, so radio buttons and deeper controls keep
        ' their text.
        For Each mex In Me.Controls
            If TypeName(mex) = "GroupBox" Then
                For Each li In mex.Controls
                    If TypeName(li) = "Label" Or TypeName(li) = "Button" Or TypeName(li) = "CheckBox" Then
                        ' A translation failure on one control shows its message and the loop
                        ' carries on with the next control.
                        Try
                            li.Text = Translated_Str(li.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                Next
            Else
                If TypeName(mex) = "Label" Or TypeName(mex) = "Button" Or TypeName(mex) = "CheckBox" Then
                    Try
                        mex.Text = Translated_Str(mex.text)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End If
        Next
        Me.Text = Translated_Str(Me.Text)
        nudDistancia.Maximum = 1000
    End Sub
    Public Sub Load_()
        ' The Maximum must be raised before Value is assigned. NumericUpDown throws when Value
        ' exceeds Maximum, whose default is 100, so a stored distance of 250 would fail.
        nudDistancia.Maximum = 1000
        ColorDialog1.Color = My.Settings.TA_COLOR
        butColor.BackColor = My.Settings.TA_COLOR
        nudDistancia.Value = CDec(My.Settings.TA_Distance)
        ' The combo ids are text: under Mono an Integer SelectedValue matches no row.
        cboTransparencia.SelectedValue = CStr(My.Settings.TA_Transparency)
        cboSource.SelectedValue = CStr(My.Settings.TA_Source)
        CheckBox1.Checked = My.Settings.TA_SUMMARY_RPT
        CheckBox2.Checked = My.Settings.TA_REVIEW_RPT
        ' Any unit other than exactly "KM", including an empty one, selects miles.
        If My.Settings.TA_UNIT = "KM" Then
            rbKM.Checked = True
        Else
            rbMilles.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Binds the transparency combo to five rows whose string IDs run from 0 to 100 in steps of 25.
    ''' Choosing "Medio", for example, stores 50 as TA_Transparency.
    ''' </summary>
    Sub FillComboBoxTransparency()
        Dim dataTable1 As New DataTable
        Dim dataColumn As New DataColumn

        dataColumn.DataType = Type.GetType("System.String")
        dataColumn.ColumnName = "ID"
        dataTable1.Columns.Add(dataColumn)

        dataColumn = New DataColumn
        dataColumn.DataType = Type.GetType("System.String")
        dataColumn.ColumnName = "Display"
        dataTable1.Columns.Add(dataColumn)

        Dim dataRow As DataRow
        dataRow = dataTable1.NewRow
        dataRow(0) = "0"
        dataRow(1) = "Trasparente"
        dataTable1.Rows.Add(dataRow)
        dataRow = dataTable1.NewRow
        dataRow(0) = "25"
        dataRow(1) = "1/4"
        dataTable1.Rows.Add(dataRow)
        dataRow = Nothing
        dataRow = Nothing
        dataRow = dataTable1.NewRow
        dataRow(0) = "50"
        dataRow(1) = "Medio"
        dataTable1.Rows.Add(dataRow)
        dataRow = Nothing
        dataRow = dataTable1.NewRow
        dataRow(0) = "75"
        dataRow(1) = "3/4"
        dataTable1.Rows.Add(dataRow)
        dataRow = Nothing


        dataRow = dataTable1.NewRow
        dataRow(0) = "100"
        dataRow(1) = "Solido"
        dataTable1.Rows.Add(dataRow)
        dataRow = Nothing
        ' DataSource is set before ValueMember, so SelectedValue briefly holds whole DataRowView
        ' rows until the member names are assigned.
        cboTransparencia.DataSource = dataTable1
        cboTransparencia.ValueMember = "ID"
        cboTransparencia.DisplayMember = "Display"
    End Sub
    ''' <summary>
    ''' Builds a four-row ID/Display table of shapes, with IDs 0, 3, 4 and 5, in the same layout as
    ''' the other combo tables.
    ''' </summary>
    Sub FillComboBoxformat()
        Dim dataTable1 As New DataTable
        Dim dataColumn As New DataColumn

        dataColumn.DataType = Type.GetType("System.String")
        dataColumn.ColumnName = "ID"
        dataTable1.Columns.Add(dataColumn)

        dataColumn = New DataColumn
        dataColumn.DataType = Type.GetType("System.String")
        dataColumn.ColumnName = "Display"
        dataTable1.Columns.Add(dataColumn)

        Dim dataRow As DataRow
        dataRow = dataTable1.NewRow
        dataRow(0) = "0"
        dataRow(1) = "Circulo"
        dataTable1.Rows.Add(dataRow)
        dataRow = Nothing
        dataRow = dataTable1.NewRow
        dataRow(0) = "3"
        dataRow(1) = "Triangulo"
        dataTable1.Rows.Add(dataRow)
        dataRow = Nothing
        dataRow = dataTable1.NewRow
        dataRow(0) = "4"
        dataRow(1) = "Cuadrado"
        dataTable1.Rows.Add(dataRow)
        dataRow = Nothing


        dataRow = dataTable1.NewRow
        dataRow(0) = "5"
        dataRow(1) = "Pentahedro"
        dataTable1.Rows.Add(dataRow)
        dataRow = Nothing


    End Sub
    ''' <summary>
    ''' The source IDs 0, 1 and 2 map to Radial, Routing and Defined, and CInt in the save handler
    ''' stores them as those integers.
    ''' </summary>
    Sub FillComboBoxSource()
        Dim dataTable1 As New DataTable
        Dim dataColumn As New DataColumn

        dataColumn.DataType = Type.GetType("System.String")
        dataColumn.ColumnName = "ID"
        dataTable1.Columns.Add(dataColumn)

        dataColumn = New DataColumn
        dataColumn.DataType = Type.GetType("System.String")
        dataColumn.ColumnName = "Display"
        dataTable1.Columns.Add(dataColumn)

        Dim dataRow As DataRow
        dataRow = dataTable1.NewRow
        dataRow(0) = "0"
        dataRow(1) = "Radial"
        dataTable1.Rows.Add(dataRow)
        dataRow = Nothing
        dataRow = dataTable1.NewRow
        dataRow(0) = "1"
        dataRow(1) = "Routing"
        dataTable1.Rows.Add(dataRow)
        dataRow = Nothing
        dataRow = dataTable1.NewRow
        dataRow(0) = "2"
        dataRow(1) = "Defined"
        dataTable1.Rows.Add(dataRow)
        dataRow = Nothing

        cboSource.DataSource = dataTable1
        cboSource.ValueMember = "ID"
        cboSource.DisplayMember = "Display"
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reverts My.Settings to its default values, then Load_ pushes those values back into every
    ''' control so the form shows them.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        My.Settings.Reset()
        Load_()
    End Sub

    ''' <summary>
    ''' While the combo is being bound, SelectedValue can be a DataRowView rather than an ID string,
    ''' and this handler returns early in that case.
    ''' </summary>
    Private Sub cbosource_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboSource.SelectedValueChanged
        If TypeOf cboSource.SelectedValue Is System.Data.DataRowView Then
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Opens the summary-fields form modelessly, so this form stays usable while it is open.
    ''' </summary>
    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Button2.Click
        Dim f As New frmTASummaryFields
        f.Show()
    End Sub


    Private Sub butColor_Click(sender As Object, e As EventArgs) Handles butColor.Click
        ' On Cancel the dialog keeps its previous colour, so the lines below save the unchanged
        ' value. Any other result also repaints the button with the chosen colour.
        If Not ColorDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then butColor.BackColor = ColorDialog1.Color
        My.Settings.TA_COLOR = ColorDialog1.Color
        My.Settings.Save()
    End Sub
End Class
