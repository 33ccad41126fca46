' Loads one record, held in the form's dr row, into the survey form's controls, and attaches
' touch-keyboard dialogs to bound text boxes. getData handles one control per call: it picks a
' branch by control type and reads the column named in the control's Tag, which may start with
' '#', '%' or '*', from dr. Combo boxes are filled from the tabComboDORVANEX lookup table,
' filtered by group, or from DLookup_Array's fixed label lists, where a label's position is the
' stored numeric code. Clicking a bound text box opens frmTeclado or frmTecladoNumerico1 modally
' and writes the accepted value back. dr and Language must already be set when getData runs.
Imports System.Data.OleDb
Partial Public Class frmGASluanda_Survey
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Copies the dr value named by the control's Tag into the control. A control of any other
    ''' type, or a TextBox whose Tag is empty or just "#", is left as it is.
    ''' </summary>
    Sub getData(ByVal cntl As Control)
        Try
            ' The first matching TypeOf wins. This test must stay ahead of the ComboBox branch, as
            ' the RadioButtonDORVANEX test must stay ahead of RadioButton, or a control matching
            ' both would load as the plain type.
            If TypeOf cntl Is ComboDORVANEX Then
                combo = CType(cntl, ComboDORVANEX)
                ' Empties any rows bound from an earlier load so that old lookup items do not stay
                ' in the list.
                If combo.DataSource Is Nothing Then
                Else : combo.DataSource.Clear()

                End If
                ' This is the lookup table's own default view, so the RowFilter set below remains
                ' on that view after this call returns.
                Dim tabCB As DataView = tabComboDORVANEX.DefaultView.Table.DefaultView
                ' The LookUp property picks one group of rows; for example, LookUp "BRAND" keeps
                ' only rows whose LK_GRP_NAME is BRAND.
                tabCB.RowFilter = "[LK_GRP_NAME] = '" & combo.LookUp & "'"
                ' If no rows match, the combo keeps an empty source and nothing is selected.
                If tabCB.Count > 0 Then
                    ' ToTable copies only the filtered rows into a new table that the combo is
                    ' bound to.
                    FillComboBox(combo, tabCB.ToTable, False, "")
                    ' Tag names the dr column that holds the selected key; DBNull selects key 0.
                    If combo.Tag <> "" Then combo.SelectedValue = IIf(IsDBNull(dr.Item(combo.Tag)), 0, dr.Item(combo.Tag))
                End If
            ElseIf TypeOf cntl Is ComboBox Then
                ' With a '#' prefix, the text after '#' is both the DLookup_Array list name and
                ' the dr column name.
                If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then ' Cargar datos con array
                    comboBox_ = CType(cntl, ComboBox)
                    comboBox_.Items.Clear()
                    ' The labels come from DLookup_Array in the current Language, so the same
                    ' stored code shows different text per language.
                    comboBox_.Items.AddRange(DLookup_Array(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)))
                    ' The stored number is used as a list index; for example, 3 in
                    ' "#VISIBILITY_RATING" with English shows "Avg". Null selects item 0, and an
                    ' index past the list end raises an exception that the Catch reports.
                    comboBox_.SelectedIndex = NZ(dr.Item(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)
                ElseIf Microsoft.VisualBasic.Left(cntl.Tag, 1) = "%" Then ' Cargar textobox
                    comboBox_ = CType(cntl, ComboBox)
                    ' With a '%' prefix the combo only shows the stored text, and its item list is
                    ' not touched.
                    comboBox_.Text = NZ(dr.Item(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)), "")
                Else
                    comboBox_ = CType(cntl, ComboBox)
                    comboBox_.Items.Clear()
                    ' With no prefix, the Tag itself names both the list and the column.
                    comboBox_.Items.AddRange(DLookup_Array(comboBox_.Tag))
                    comboBox_.SelectedIndex = NZ(dr.Item(comboBox_.Tag), 0)
                End If
            ElseIf TypeOf cntl Is TextBox Then
                ' A Tag of just "#" has no column after the prefix, so it is skipped together with
                ' an empty Tag.
                If cntl.Tag <> "" And cntl.Tag <> "#" Then
                    If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                        ' Latitude and longitude values are shown without formatting and edited
                        ' with the full keyboard, so their decimals are kept. The test ignores
                        ' case.
                        If cntl.Tag.ToString.ToUpper = "#LATY_NUM" Or cntl.Tag.ToString.ToUpper = "#LONX_NUM" Then
                            cntl.Text = NZ(dr.Item(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)
                            ' When cargoUnavez is True no handler is added, which keeps repeated
                            ' loads from attaching the same handler again and opening the dialog
                            ' more than once per click.
                            If Not cargoUnavez Then
                                AddHandler cntl.MouseClick, AddressOf txtTecladoMouseClick
                            End If
                        Else
                            ' Null becomes 0 before parsing. Parsing uses the current culture.
                            Dim x As Double = Double.Parse(NZ(dr.Item(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0))
                            ' N0 rounds to a whole number and adds group separators; for example,
                            ' 1234.6 shows as "1,235" under an English culture.
                            cntl.Text = x.ToString("N0", Globalization.CultureInfo.CurrentCulture.NumberFormat)
                            If Not cargoUnavez Then
                                AddHandler cntl.MouseClick, AddressOf txtTecladoNumericoMouseClick
                            End If
                        End If
                    Else
                        ' A Tag without '#' is read as plain text, and null shows as an empty
                        ' string.
                        cntl.Text = NZ(dr.Item(cntl.Tag), "")
                        If Not cargoUnavez Then
                            AddHandler cntl.MouseClick, AddressOf txtTecladoMouseClick
                        End If
                    End If
                End If
            ElseIf TypeOf cntl Is CheckBox Then
                myCheckbox = CType(cntl, CheckBox)
                ' Only a stored value of 1 checks the box; 0, null or any other number leaves it
                ' unchecked.
                If NZ(dr.Item(myCheckbox.Tag), 0) = 1 Then myCheckbox.CheckState = CheckState.Checked Else myCheckbox.CheckState = CheckState.Unchecked
            ElseIf TypeOf cntl Is RadioButtonDORVANEX Then
                ' Here Tag holds the option's own value, and BCGfield names the column. Several
                ' radio buttons can therefore share one column, with each one checked only when
                ' the column equals its Tag.
                myRadioButtonbcg = CType(cntl, RadioButtonDORVANEX)
                If myRadioButtonbcg.Tag <> "" Then
                    ' For example, column value 2 checks the button whose Tag is "2" and clears
                    ' the others. Null compares as 0.
                    If NZ(dr.Item(myRadioButtonbcg.BCGfield), 0) = myRadioButtonbcg.Tag Then myRadioButtonbcg.Checked = True Else myRadioButtonbcg.Checked = False
                End If
            ElseIf TypeOf cntl Is RadioButton Then
                myRadioButton = CType(cntl, RadioButton)
                If myRadioButton.Tag <> "" Then
                    ' A '*' prefix leaves the button exactly as the designer set it, and the value
                    ' in dr is ignored.
                    If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then Exit Sub 'Campo No editable
                    ' A plain RadioButton acts as a yes/no flag on its own column, checked only
                    ' for 1.
                    If NZ(dr.Item(myRadioButton.Tag), 0) = 1 Then myRadioButton.Checked = True Else myRadioButton.Checked = False
                End If

            End If
        Catch ex As Exception
            ' The Tag is appended so the message shows which control failed. The error is not
            ' passed on, so the caller can go on to the next control.
            MsgBox(ex.Message & cntl.Tag)
        End Try

    End Sub


    ''' <summary>
    ''' Opens the on-screen text keyboard with the box's current text already filled in, so the user
    ''' edits the existing value.
    ''' </summary>
    Private Sub txtTecladoMouseClick(sender As Object, e As MouseEventArgs)
        Dim txt As TextBox = sender
        Dim frmTeclado As New frmTeclado
        frmTeclado.txtCodigo.Text = txt.Text
        ' ShowDialog blocks until the keyboard closes. Only OK writes the result back, so Cancel
        ' leaves the text unchanged.
        Dim result As DialogResult = frmTeclado.ShowDialog()
        If result = DialogResult.OK Then
            txt.Text = frmTeclado._Observaciones
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here
        ' after its result has been read.
        frmTeclado.Dispose()
        txt.Focus()

    End Sub
    ''' <summary>
    ''' The numeric keypad starts empty, so the user types a new value instead of editing the old
    ''' one.
    ''' </summary>
    Private Sub txtTecladoNumericoMouseClick(sender As Object, e As MouseEventArgs)

        Dim txt As TextBox = sender
        Dim frmTecladoNumerico1 As New frmTecladoNumerico1
        frmTecladoNumerico1.txtCodigo.Text = ""
        Dim result As DialogResult = frmTecladoNumerico1.ShowDialog()
        If result = DialogResult.OK Then
            ' The accepted value is written as it was entered, without the N0 formatting that
            ' getData applied.
            txt.Text = frmTecladoNumerico1._Observaciones
        End If
        frmTecladoNumerico1.Dispose()
        txt.Focus()
    End Sub
    ''' <summary>
    ''' Returns the display labels for a coded field in the current Language. The position of a
    ''' label in the array is the code stored in the record, which is why getData uses the stored
    ''' value as SelectedIndex.
    ''' </summary>
    Private Function DLookup_Array(ByVal Nombre_Array As String) As Array
        ' A name or language that matches no case returns this five-item default list.
        Dim aa() As String = {"", "", "", "", "Mall"}
        ' Language is compared exactly, so any value other than these three spellings falls
        ' through to the default list.
        Select Case Language
            Case "English"
                Select Case Nombre_Array
                    Case "TYPE_OF_OPERATION"
                        aa = {"None", "Arrendatario", "Compania", "Distribuidor", "Other", "Closed", "U. Const.", "Not Included", "Project"}
                    Case "DSL_ACCESS_RATE"
                        aa = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    Case "VISIBILITY_RATING"
                        aa = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    Case "CST_PED_RATE" 'Flujo peatonal
                        aa = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    Case "RestRooms"
                        aa = {"N/A", "Malo", "Promedio", "Excelente"}
                    Case "HYPERMARKET_TYPE"
                        aa = {"None", "Grande", "Pequeno", "Atacadista", "Especialista", "Other"}
                    Case "TYPE_LOCATION"
                        aa = {"None", "Inside", "Corner", "T-Intersection", "At Location", "Off Streeet", "Especify"}
                        Dim _tipoOperacion() As String = {"None", "Arrendatario", "Compania", "Distribuidor", "Other", "Closed", "U. Const.", "Not Included"}
                    Case "CST_INSIDE_APPEARANCE"
                        aa = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                        Dim _ChecoDerecho() As String = {"None", "Total", "Partial"}
                        Dim _EsquinaCercanaLejana() As String = {"None", "NEAR", "FAR"}
                        Dim _DisposicionIslasBombas() As String = {"None", "Paralelo", "Four Square", "SG Fila Unica", "SG Multiplas Filas", "Outros"}
                        Dim _TipoIsla() As String = {"None", "Pump Island", "Sales Office"}
                        Dim _FrenteLote() As String = {"None", "20M or Less", "21-30M", "31-40M", "41-60M", "61-100M", "More than 100M"}
                        Dim _fondoLote() As String = {"None", "Less than 40", "40-80", "81-120M", "121-160", "More than 160"}
                        Dim _TipoTienda() As String = {"None", "C. Store", "Snack Shop", "Stand-Alone"}
                        Dim _TamanoTienda() As String = {"None", "Small", "Medium", "Large"}
                        Dim _TipoCaja() As String = {"None", "Manual", "Automatic"}
                End Select
            Case "Spanish"
                ' One shared six-level rating scale, from "N/A" at 0 to "Superior" at 5, used by
                ' every rating field in Spanish.
                Dim aa2() As String = {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}
                Select Case Nombre_Array
                    Case "TYPE_OF_OPERATION"
                        Dim _tipoOperacion() As String = {"N/A", "OPT", "OPD", "Afiliada", "Otro", "Cerrada", "Em Const.", "Excluida", "Proyecto"}
                        Dim _UbicacionPago() As String = {"CODO", "COCO", "DODO", "OTHER", "CLOSED", "U Const", "Not Included"}
                        _tipoOperacion = _tipoOperacion
                        aa = _tipoOperacion
                    Case "DSL_ACCESS_RATE"
                        'Acceso / Visibilidad
                        Dim _Acceso(5) As String
                        ' The sized Dim is replaced by this assignment, so each rating case
                        ' returns the aa2 array itself.
                        _Acceso = aa2
                        aa = _Acceso
                    Case "CNG_ACCESS_RATE"
                        'Acceso / Visibilidad
                        Dim _Acceso(5) As String
                        _Acceso = aa2
                        aa = _Acceso
                    Case "GNV_Accesibilidad"
                        'Acceso / Visibilidad
                        Dim _Acceso(5) As String
                        _Acceso = aa2
                        aa = _Acceso
                    Case "VISIBILITY_RATING"
                        'Acceso / Visibilidad
                        Dim _Visibilidad(5) As String
                        _Visibilidad = aa2
                        aa = _Visibilidad
                    Case "CST_PED_RATE" 'Flujo peatonal
                        Dim _flujoPeatonal(5) As String
                        _flujoPeatonal = aa2
                        aa = _flujoPeatonal
                    Case "TYPE_LOCATION"
                        'Direccion
                        Dim _ubicacion() As String = {"N/A", "Centro", "C. Urbana", "C. Rural", "Centro Comercial", "HiperMercado", "Carretera"}
                        aa = _ubicacion
                    Case "RestRooms"
                        Dim _ubicacion() As String = {"N/A", "Malo", "Promedio", "Excelente"}
                        aa = _ubicacion
                    Case "HYPERMARKET_TYPE"
                        Dim _tipoHyper() As String = {"N/A", "Grande", "Pequeño", "Mayorista", "Especialista", "Otro"}
                        aa = _tipoHyper
                    Case "SITE_LOCATION"
                        'Direccion
                        Dim _tipoHyper() As String = {"N/A", "Medianera", "Esquinera", "Interseccion-T", "Esq. con 1 Acceso", "Otro", ""}
                        aa = _tipoHyper
                    Case "APPEARANCE_RATING"
                        Dim _APARIENCIA(5) As String
                        _APARIENCIA = aa2
                        aa = _APARIENCIA
                    Case "GNV_APPEARANCE"
                        Dim _APARIENCIA(5) As String
                        _APARIENCIA = aa2
                        aa = _APARIENCIA
                    Case "CST_INSIDE_APPEARANCE"
                        Dim _Apariencia(5) As String
                        _Apariencia = aa2
                        aa = _Apariencia
                    Case "ADDRESS1_BARRIER"
                        Dim _ChecoDerecho() As String = {"Sin", "Total", "Parcial"}
                        aa = _ChecoDerecho
                    Case "ADDRESS2_BARRIER"
                        Dim _ChecoDerecho() As String = {"Sin", "Total", "Parcial"}
                        aa = _ChecoDerecho
                    Case "NEAR_FAR_CORNER"
                        Dim _EsquinaCercaLejana() As String = {"N/A", "Cercana", "Lejana"}
                        aa = _EsquinaCercaLejana
                    Case "FORECOURT_LAYOUT"
                        Dim _TipoCaja() As String = {"N/A", "Otro", "Four Square", "Peaje"}
                        _TipoCaja = _TipoCaja
                        aa = _TipoCaja
                    Case "Disposicion_Islas_GNV"
                        Dim _TipoCaja() As String = {"N/A", "Otro", "Four Square", "Peaje"}
                        Dim _DisposicionIslas() As String = _TipoCaja
                        aa = _DisposicionIslas
                    Case "PAYMENT_LOCATION"
                        Dim _TipoCaja() As String = {" ", "Isla", "T-C", "Caseta"}
                        aa = _TipoCaja
                    Case "LOTFRONT"
                        Dim _FrenteLote() As String = {"Nenhum", "< 20M", "21-30M", "31-40M", "41-60M", "61-100M", "> 100M"}
                        aa = _FrenteLote
                    Case "LOTDEPTH"
                        Dim _fondoLote() As String = {"Ningun", "< 20M", "21-30M", "31-40M", "41-60M", "61-100M", "> 100M"}
                        aa = _fondoLote
                    Case "ACCESSIBILITY_RATING"
                        Dim _FrenteLote(5) As String
                        _FrenteLote = aa2
                        aa = _FrenteLote
                    Case "CST_SELLING_AREA"
                        Dim _fondoLote() As String = {"N/A", "< 40", "41-80", "81-120M", "121-160", "> 160"}
                        aa = _fondoLote
                    Case "CST_STORE_TYPE"
                        Dim _TipoTienda() As String = {"N/A", "Tienda Conv.", "Tienda Pequeña", "Stand-Alone"}
                        aa = _TipoTienda
                    Case "CST_GONDOLAS_SIZE"
                        Dim _TamanoTienda() As String = {"N/A", "Pequeña", "Mediana", "Grande"}
                        aa = _TamanoTienda
                    Case "WSH_FAC_TYPE"
                        Dim _TipoCaja() As String = {" ", "Manual", "Automatico"}
                        aa = _TipoCaja
                End Select
            Case "Portuguese"
                ' In Portuguese all lists are built first, and the Select below only picks one of
                ' them, so several field names can share a list.
                Dim _direccion() As String = {" ", "Centro", "C. Urbana", "C. Rural", "Centro Comercial", "HiperMercado", "Carretera"}
                Dim _tipoHyper() As String = {" ", "Grande", "Pequeno", "Atacadista", "Especialista", "Outro"}
                Dim _ubicacion() As String = {" ", "Mitad de Cuadra", "Esquina", "Interseccion-T", "Esq. con 1 Acceso", "Lejos de Calle", "Especifique"}
                Dim _tipoOperacion() As String = {"Nenhum", "Arrendatario", "Compania", "Distribuidor", "Outro", "Fechado", "Em Const."}
                Dim _Apariencia() As String = {"Nenhuma", "Inferior", "< Media", "Media", "> Media", "Superior"}
                Dim _ChecoDerecho() As String = {"Sem", "Total", "Parcial"}
                Dim _EsquinaCercaLejana() As String = {" ", "NEAR", "FAR"}
                Dim _DisposicionIslasBombas() As String = {" ", "Paralelo", "Four Square", "SG Fila Unica", "SG Multiplas Filas", "Outros"}
                Dim _IllasBombas() As String = {" ", "Ilha de Bombas", "Loja"}
                Dim _FrenteLote() As String = {"Nenhum", "20M o Menos", "21-30M", "31-40M", "41-60M", "61-100M", "Mas de 100M"}
                Dim _fondoLote() As String = {" ", "Menos de 40", "40-80", "81-120M", "121-160", "Mais que 160"}
                Dim _TipoTienda() As String = {" ", "Loja Conv.", "Snack Shop", "Stand-Alone"}
                Dim _TamanoTienda() As String = {" ", "Pequeno", "Medio", "Grande"}
                Dim _TipoCaja() As String = {"Nenhum", "Manual", "Automatica"}
                Select Case Nombre_Array
                    Case "TYPE_LOCATION"
                        aa = _direccion
                    Case "HYPERMARKET_TYPE"
                        aa = _tipoHyper
                    Case "SITE_LOCATION"
                        aa = _ubicacion
                    Case "TYPE_OF_OPERATION"
                        aa = _tipoOperacion
                    ' All rating fields share the six-level scale, so the same stored code gives
                    ' the same label for each of them.
                    Case "DSL_ACCESS_RATE", "CNG_ACCESS_RATE", "GNV_Accesibilidad", "VISIBILITY_RATING", "CST_PED_RATE", "APPEARANCE_RATING", "GNV_APPEARANCE", "CST_INSIDE_APPEARANCE", "ACCESSIBILITY_RATING"
                        aa = _Apariencia
                    Case "ADDRESS1_BARRIER", "ADDRESS2_BARRIER"
                        aa = _ChecoDerecho
                    Case "NEAR_FAR_CORNER"
                        aa = _EsquinaCercaLejana
                    Case "FORECOURT_LAYOUT", "Disposicion_Islas_GNV"
                        aa = _DisposicionIslasBombas
                    Case "PAYMENT_LOCATION"
                        aa = _IllasBombas
                    ' Lot front and lot depth use the same range labels, so code 2 means "21-30M"
                    ' for both.
                    Case "LOTFRONT", "LOTDEPTH"
                        aa = _FrenteLote
                    Case "CST_SELLING_AREA"
                        aa = _fondoLote
                    Case "CST_STORE_TYPE"
                        aa = _TipoTienda
                    Case "CST_GONDOLAS_SIZE"
                        aa = _TamanoTienda
                    Case "WSH_FAC_TYPE"
                        aa = _TipoCaja
                End Select
        End Select

        ' The array is returned by assigning it to the function name.
        DLookup_Array = aa
    End Function

End Class
