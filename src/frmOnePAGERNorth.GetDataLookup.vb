' Fills the form's controls from the current row `dr`, and prints the first tab page. `getData`
' takes one control at a time and uses its `Tag` to choose the column and the display rule. Plain
' combo boxes get their item lists from `DLookup_Array` and show the stored number as a list
' position. `ComboDORVANEX` controls are filled from lookup rows in `tabComboDORVANEX`. The print
' handlers draw `TabPage1` as a bitmap on a single page.
Imports System.Globalization
Partial Public Class frmOnePAGERNorth
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the column named by the control's `Tag` (after any leading marker) from `dr`. Any
    ''' exception is caught here, so one bad control does not stop the caller from filling the rest.
    ''' </summary>
    Public Sub getData(ByVal cntl As Control)
        'llena el form con los datos 
        Try
            If TypeOf cntl Is ComboDORVANEX Then
                combo = CType(cntl, ComboDORVANEX)
                If Not combo.DataSource Is Nothing Then combo.DataSource.Clear()
                Dim dv As DataView
                ' This resolves to the table's own default view, which is shared. The filter set
                ' below therefore stays on that view after this call, and each later combo
                ' replaces it.
                dv = tabComboDORVANEX.DefaultView.Table.DefaultView
                ' Keeps only the lookup rows whose group name matches the combo's `LookUp`
                ' property. For example, `LookUp` = "X" yields the filter `[LK_GRP_NAME] = 'X'`.
                dv.RowFilter = "[LK_GRP_NAME] = '" + combo.LookUp + "'"
                If dv.Count > 0 Then
                    FillComboBox(combo, dv.ToTable, False, "")
                    ' An empty `Tag` means the combo is only filled and has no stored value to
                    ' select.
                    If combo.Tag <> "" Then
                        ' A null column selects value 0 instead of passing `DBNull` to
                        ' `SelectedValue`.
                        combo.SelectedValue = IIf(IsDBNull(dr(combo.Tag)), 0, dr(combo.Tag))
                    End If
                End If
            ElseIf TypeOf cntl Is ComboBox Then
                ' With a "#" prefix, the rest of the tag names both the item list and the column.
                ' For example, "#VISIBILITY_RATING" strips to "VISIBILITY_RATING".
                If Strings.Left(CType(cntl.Tag, String), 1) = "#" Then
                    comboBox_ = CType(cntl, ComboBox)
                    comboBox_.Items.Clear()

                    comboBox_.Items.AddRange(DLookup_Array(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)))
                    ' The stored value is a position in the list, not its text. In English, 3 for
                    ' "DSL_ACCESS_RATE" shows "Avg". A value past the list's end makes
                    ' `SelectedIndex` throw, and the `Catch` below reports it.
                    comboBox_.SelectedIndex = NZ(dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)
                ElseIf Strings.Left(CType(cntl.Tag, String), 1) = "%" Then
                    comboBox_ = CType(cntl, ComboBox)
                    comboBox_.Text = NZ(dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), "")
                Else
                    comboBox_ = CType(cntl, ComboBox)
                    comboBox_.Items.Clear()
                    ' Without a marker, the whole tag is both the list name and the column name.
                    comboBox_.Items.AddRange(DLookup_Array(comboBox_.Tag))
                    comboBox_.SelectedIndex = NZ(dr(comboBox_.Tag), 0)
                End If
            ElseIf TypeOf cntl Is TextBox Then
                ' A tag that is empty or just "#" has no column behind it, so the text box is left
                ' untouched.
                If cntl.Tag <> "" And cntl.Tag <> "#" Then
                    If Strings.Left(CType(cntl.Tag, String), 1) = "#" Then
                        ' The two coordinate columns keep their raw value, because the `N0` format
                        ' used below would round away their decimals.
                        If cntl.Tag.ToString.ToUpper = "#LATY_NUM" Or cntl.Tag.ToString.ToUpper = "#LONX_NUM" Then
                            cntl.Text = NZ(dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)
                        Else
                            Dim s As Double
                            ' Parses the value, or 0 when `NZ` falls back, so that thousands
                            ' separators can be applied. With en-US settings, 12345.6 becomes
                            ' "12,346".
                            s = Double.Parse(NZ(dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0))
                            cntl.Text = s.ToString("N0", CultureInfo.CurrentCulture.NumberFormat)
                        End If
                    Else
                        cntl.Text = NZ(dr(cntl.Tag), "")
                    End If
                End If
            ElseIf TypeOf cntl Is CheckBox Then
                myCheckbox = CType(cntl, CheckBox)
                ' Only a stored 1 checks the box. Any other value, including the fallback 0,
                ' unchecks it.
                If NZ(dr(myCheckbox.Tag), 0) = 1 Then
                    myCheckbox.CheckState = CheckState.Checked
                Else
                    myCheckbox.CheckState = CheckState.Unchecked
                End If
            ElseIf TypeOf cntl Is RadioButton Then
                myRadioButton = CType(cntl, RadioButton)
                If myRadioButton.Tag <> "" Then
                    ' Radio buttons whose tag starts with "*" are skipped here. Because of `Exit
                    ' Sub`, nothing else in this method runs for them.
                    If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then
                        Exit Sub
                    End If
                    If NZ(dr(myRadioButton.Tag), 0) = 1 Then
                        myRadioButton.Checked = True
                    Else
                        myRadioButton.Checked = False
                    End If
                End If
            End If
        Catch ex As Exception
            ' Appends the control's tag so the message shows which binding failed.
            MsgBox(ex.Message & cntl.Tag)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the display list for a combo, chosen first by the form's `Language` and then by the
    ''' list name. The position of each entry is the number stored in the row, so reordering or
    ''' inserting entries changes what existing data shows.
    ''' </summary>
    Private Function DLookup_Array(Nombre_Array As String) As Array

        'Utilizando Switch para buscar combos en la forma

        Dim strArray As Array
        ' This five-item default is returned when `Language` or the list name matches no case
        ' below. A combo with an unknown name therefore still gets items.
        strArray = {"", "", "", "", "Mall"}
        Select Case Language
            Case "English"
                Select Case Nombre_Array
                    Case "TYPE_OF_OPERATION"
                        ' Which of the two lists is used depends on `Version1`. The same stored
                        ' index can show a different label depending on that value.
                        Dim strArray1 = {"N/A", "OPT", "OPD", "Afiliada", "Otro", "Cerrada", "Em Const.", "Proyecto"}
                        Dim strArray2 = {"CODO", "COCO", "DODO", "OTHER", "CLOSED", "U Const"}
                        ' With `Version1` = 2, index 3 gives "Afiliada". With `Version1` = 1,
                        ' index 3 gives "OTHER".
                        strArray = If(Version1 > 1, strArray1, strArray2)
                    Case "TYPE_LOCATION"
                        Dim strArray1 = {"None", "CBD", "City Street", "Rural Rd.", "Mall", "HiperMarket", "Highway"}
                        strArray = strArray1
                    Case "DSL_ACCESS_RATE"
                        Dim strArray1 = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                        strArray = strArray1
                    Case "VISIBILITY_RATING"
                        Dim strArray1 = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                        strArray = strArray1

                    Case "CST_PED_RATE"
                        Dim strArray1 = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                        strArray = strArray1
                    Case "RestRooms"
                        Dim strArray1 = {"N/A", "Malo", "Promedio", "Excelente"}
                        strArray = strArray1
                    Case "HYPERMARKET_TYPE"
                        Dim strArray1 = {"None", "Grande", "Pequeno", "Atacadista", "Especialista", "Other"}
                        strArray = strArray1
                    Case "SITE_LOCATION"
                        ' The English branch covers fewer names than the Spanish one. Names found
                        ' only in the Spanish branch get the default list when `Language` is
                        ' "English".
                        Dim strArray1 = {"None", "Inside", "Corner", "T-Intersection", "At Location", "Off Streeet", "Especify"}
                        strArray = strArray1
                    Case "CST_INSIDE_APPEARANCE"
                        Dim strArray1 = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                        strArray = strArray1

                End Select
            Case "Spanish"
                Select Case Nombre_Array
                    Case "TYPE_OF_OPERATION"
                        Dim strArray1 = {"N/A", "OPT", "OPD", "Afiliada", "Otro", "Cerrada", "Em Const.", "Proyecto"}  '2024
                        Dim strArray2 = {"CODO", "COCO", "DODO", "OTHER", "CLOSED", "U Const"}
                        strArray = If(Version1 > 1, strArray1, strArray2)
                    ' The three names share one list, so their stored indexes are read on the same
                    ' six-step scale.
                    Case "DSL_ACCESS_RATE", "CNG_ACCESS_RATE", "GNV_Accesibilidad"
                        ' The array sized here is replaced by the literal on the next line. Its
                        ' length comes from the literal, not from this declaration.
                        Dim nuevoArray(5) As String
                        nuevoArray = {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}
                        strArray = nuevoArray
                    Case "VISIBILITY_RATING"
                        Dim nuevoArray(5) As String
                        nuevoArray = {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}
                        strArray = nuevoArray
                    Case "CST_PED_RATE"
                        Dim nuevoArray(5) As String
                        nuevoArray = {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}
                        strArray = nuevoArray
                    Case "TYPE_LOCATION"
                        Dim strArray1 = {"N/A", "Centro", "C. Urbana", "C. Rural", "Centro Comercial", "HiperMercado", "Carretera"}
                        strArray = strArray1
                    Case "RestRooms"
                        Dim strArray1 = {"N/A", "Malo", "Promedio", "Excelente"}
                        strArray = strArray1
                    Case "HYPERMARKET_TYPE"
                        Dim strArray1 = {"N/A", "Grande", "Pequeño", "Mayorista", "Especialista", "Otro"}
                        strArray = strArray1
                    Case "SITE_LOCATION"
                        ' The last entry is blank, which keeps this list at seven positions.
                        Dim strArray1 = {"N/A", "Medianera", "Esquinera", "Interseccion-T", "Esq. con 1 Acceso", "Otro", ""}
                        strArray = strArray1
                    Case "APPEARANCE_RATING"
                        Dim nuevoArray(5) As String
                        nuevoArray = {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}
                        strArray = nuevoArray
                    Case "GNV_APPEARANCE"
                        Dim nuevoArray(5) As String
                        nuevoArray = {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}
                        strArray = nuevoArray
                    Case "CST_INSIDE_APPEARANCE"
                        Dim nuevoArray(5) As String
                        nuevoArray = {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}
                        strArray = nuevoArray
                    Case "ADDRESS1_BARRIER", "ADDRESS2_BARRIER"
                        Dim strArray1 = {"Sin", "Total", "Parcial"}
                        strArray = strArray1
                    Case "NEAR_FAR_CORNER"
                        Dim strArray1 = {"N/A", "Cercana", "Lejana"}
                        strArray = strArray1
                    Case "FORECOURT_LAYOUT"
                        Dim strArray1 = {"N/A", "Otro", "Four Square", "Peaje"}       '2024
                        strArray = strArray1
                    Case "Disposicion_Islas_GNV"
                        Dim strArray1 = {"N/A", "Otro", "Four Square", "Peaje"}
                        Dim StrArray2 = {"N/A", "Paralelo", "Four Square", "SS SG", "DS SG", "Otro"}

                        ' As with `TYPE_OF_OPERATION`, `Version1` decides which list the stored
                        ' indexes refer to.
                        strArray = If(Version1 > 1, strArray1, StrArray2)
                    Case "PAYMENT_LOCATION"
                        ' Position 0 is a single space, so a stored 0 shows as blank rather than
                        ' as a label.
                        Dim strArray1 = {" ", "Isla", "T-C", "Caseta"}
                        strArray = strArray1
                    Case "LOTFRONT"
                        Dim strArray1 = {"Nenhum", "< 20M", "21-30M", "31-40M", "41-60M", "61-100M", "> 100M"}
                        strArray = strArray1
                    Case "LOTDEPTH"
                        Dim strArray1 = {"Ningun", "< 20M", "21-30M", "31-40M", "41-60M", "61-100M", "> 100M"}
                        strArray = strArray1
                    Case "ACCESSIBILITY_RATING"
                        Dim nuevoArray(5) As String
                        nuevoArray = {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}
                        strArray = nuevoArray
                    Case "CST_SELLING_AREA"
                        Dim strArray1 = {"N/A", "< 40", "41-80", "81-120M", "121-160", "> 160"}
                        strArray = strArray1
                    Case "CST_STORE_TYPE"
                        Dim strArray1 = {"N/A", "Tienda Conv.", "Tienda Pequeña", "Stand-Alone"}
                        strArray = strArray1
                    Case "CST_GONDOLAS_SIZE"
                        Dim strArray1 = {"N/A", "Pequeña", "Mediana", "Grande"}
                        strArray = strArray1
                    Case "WSH_FAC_TYPE"
                        Dim strArray1 = {" ", "Manual", "Automatico"}
                        strArray = strArray1

                End Select

        End Select

        ' The caller passes this array to `Items.AddRange`.
        Return strArray

    End Function

    ''' <summary>
    ''' Draws one page, because `HasMorePages` is never set. The page is a snapshot of `TabPage1` at
    ''' its current client size and is not scaled to fit the paper.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' The white background is set only while the snapshot is taken, so the printout is not
        ' shaded.
        Me.BackColor = Color.White
        Using bmpToPrint As New Bitmap(TabPage1.ClientRectangle.Width, TabPage1.ClientRectangle.Height)
            TabPage1.DrawToBitmap(bmpToPrint, TabPage1.ClientRectangle)
            ' Offsets the image by 20 units from the top-left of the page's drawing surface.
            e.Graphics.DrawImage(bmpToPrint, 20, 20)
        End Using
        ' Restores the form's normal background after capture. If `DrawToBitmap` throws, this line
        ' is not reached.
        Me.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Try
            ' Errors raised while the preview renders are shown in a message box instead of
            ' escaping the click handler.
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem.Click
        If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Runs only after the user accepts the print dialog. Printing raises the `PrintPage`
            ' handler above.
            PrintDocument1.Print()
        End If
    End Sub
End Class
