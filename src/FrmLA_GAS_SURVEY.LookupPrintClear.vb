' Provides the form's combo-box option lists, prints a picture of the first tab page, and resets
' every input on the tab pages to an empty state. Clear_Form walks each tab page and passes each
' control, or each child of a plain GroupBox, to clear. clear refills combo boxes from a filtered
' lookup table or from DLookup_Array, chosen by the control type and its Tag. It zeroes or blanks
' text and numeric inputs and attaches keypad click handlers while cargoUnavez is False.
' Clear_Form sets that flag True after a full pass, so later passes skip AddHandler while it stays
' True.
Imports System.Drawing.Printing
Imports System.Math

Partial Public Class frmLA_GAS_SURVEY
    Inherits System.Windows.Forms.Form

    Private Function DLookup_Array(ByVal Nombre_Array As String) As Array
        ' Any name not matched below, or a Language other than "English" or "Spanish", returns
        ' this five-element default. Several names, such as "LOTFRONT", are matched only in the
        ' Spanish branch.
        Dim Campo_Array As Array = {"", "", "", "", "Mall"}

        If Language = "English" Then
            Select Case Nombre_Array
                Case "TYPE_OF_OPERATION"
                    Campo_Array = {"None", "Arrendatario", "Compania", "Distribuidor", "Other", "Closed", "U. Const.", "Not Included", "Project"}
                Case "DSL_ACCESS_RATE"
                    Campo_Array = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                Case "VISIBILITY_RATING"
                    Campo_Array = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                Case "CST_PED_RATE"
                    Campo_Array = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                Case "RestRooms"
                    Campo_Array = {"N/A", "Malo", "Promedio", "Excelente"}
                Case "HYPERMARKET_TYPE"
                    Campo_Array = {"None", "Grande", "Pequeno", "Atacadista", "Especialista", "Other"}
                Case "TYPE_LOCATION"
                    Campo_Array = {"None", "Inside", "Corner", "T-Intersection", "At Location", "Off Streeet", "Especify"}
                Case "CST_INSIDE_APPEARANCE"
                    Campo_Array = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
            End Select
        End If

        If Language = "Spanish" Then
            ' Shared six-step rating scale used by the rating cases below; index 0 is the "N/A"
            ' entry, so a cleared combo shows "N/A".
            Dim Arreglo_1 As String() = {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}

            Select Case Nombre_Array
                Case "TYPE_OF_OPERATION"
                    Campo_Array = {"N/A", "OPT", "OPD", "Afiliada", "Otro", "Cerrada", "Em Const.", "Excluida", "Proyecto"}
                    Dim Arreglo_3 As String() = {"CODO", "COCO", "DODO", "OTHER", "CLOSED", "U Const", "Not Included"}
                    ' When Version1 is not greater than 1, the seven-code list replaces the
                    ' nine-item list just assigned.
                    If Not (Version1 > 1) Then
                        Campo_Array = Arreglo_3
                    End If
                Case "DSL_ACCESS_RATE"
                    Dim Arreglo_2(5) As String
                    ' Assigning Arreglo_1 replaces the freshly sized array, so the result is the
                    ' rating scale itself. Arreglo_1 is rebuilt on every call, so callers never
                    ' share it.
                    Arreglo_2 = Arreglo_1
                    Campo_Array = Arreglo_2
                Case "CNG_ACCESS_RATE"
                    Dim Arreglo_2(5) As String
                    Arreglo_2 = Arreglo_1
                    Campo_Array = Arreglo_2
                Case "GNV_Accesibilidad"
                    Dim Arreglo_2(5) As String
                    Arreglo_2 = Arreglo_1
                    Campo_Array = Arreglo_2
                Case "VISIBILITY_RATING"
                    Dim Arreglo_2(5) As String
                    Arreglo_2 = Arreglo_1
                    Campo_Array = Arreglo_2
                Case "CST_PED_RATE"
                    Dim Arreglo_2(5) As String
                    Arreglo_2 = Arreglo_1
                    Campo_Array = Arreglo_2
                Case "TYPE_LOCATION"
                    Campo_Array = {"N/A", "Centro", "C. Urbana", "C. Rural", "Centro Comercial", "HiperMercado", "Carretera"}
                Case "RestRooms"
                    Campo_Array = {"N/A", "Malo", "Promedio", "Excelente"}
                Case "HYPERMARKET_TYPE"
                    Campo_Array = {"N/A", "Grande", "Pequeño", "Mayorista", "Especialista", "Otro"}
                Case "SITE_LOCATION"
                    Campo_Array = {"N/A", "Medianera", "Esquinera", "Interseccion-T", "Esq. con 1 Acceso", "Otro", ""}
                Case "APPEARANCE_RATING"
                    Dim Arreglo_2(5) As String
                    Arreglo_2 = Arreglo_1
                    Campo_Array = Arreglo_2
                Case "GNV_APPEARANCE"
                    Dim Arreglo_2(5) As String
                    Arreglo_2 = Arreglo_1
                    Campo_Array = Arreglo_2
                Case "CST_INSIDE_APPEARANCE"
                    Dim Arreglo_2(5) As String
                    Arreglo_2 = Arreglo_1
                    Campo_Array = Arreglo_2
                Case "ADDRESS1_BARRIER"
                    Campo_Array = {"Sin", "Total", "Parcial"}
                Case "ADDRESS2_BARRIER"
                    Campo_Array = {"Sin", "Total", "Parcial"}
                Case "NEAR_FAR_CORNER"
                    Campo_Array = {"N/A", "Cercana", "Lejana"}
                Case "FORECOURT_LAYOUT"
                    Dim Arreglo_3 As String() = {"N/A", "Otro", "Four Square", "Peaje"}
                    Campo_Array = Arreglo_3
                Case "Disposicion_Islas_GNV"
                    Dim Arreglo_3b As String() = {"N/A", "Otro", "Four Square", "Peaje"}
                    Dim Arreglo_4c As String() = {"N/A", "Paralelo", "Four Square", "SS SG", "DS SG", "Otro"}
                    Dim ArregloAux(3) As String
                    ' The sizes given in Dim and ReDim are discarded by the assignments. Version1
                    ' > 1 yields the four-item list; otherwise the six-item list is used.
                    If Version1 > 1 Then
                        ArregloAux = Arreglo_3b
                    Else
                        ReDim ArregloAux(5)
                        ArregloAux = Arreglo_4c
                    End If
                    Campo_Array = ArregloAux
                Case "PAYMENT_LOCATION"
                    Campo_Array = {" ", "Isla", "T-C", "Caseta"}
                Case "LOTFRONT"
                    Campo_Array = {"Nenhum", "< 20M", "21-30M", "31-40M", "41-60M", "61-100M", "> 100M"}
                Case "LOTDEPTH"
                    Campo_Array = {"Ningun", "< 20M", "21-30M", "31-40M", "41-60M", "61-100M", "> 100M"}
                Case "ACCESSIBILITY_RATING"
                    Campo_Array = Arreglo_1
                Case "CST_SELLING_AREA"
                    Campo_Array = {"N/A", "< 40", "41-80", "81-120M", "121-160", "> 160"}
                Case "CST_STORE_TYPE"
                    Campo_Array = {"N/A", "Tienda Conv.", "Tienda Pequeña", "Stand-Alone"}
                Case "CST_GONDOLAS_SIZE"
                    Campo_Array = {"N/A", "Pequeña", "Mediana", "Grande"}
                Case "WSH_FAC_TYPE"
                    Campo_Array = {" ", "Manual", "Automatico"}
            End Select
        End If

        ' clear adds every element as a combo item and then selects index 0, so each list's first
        ' entry becomes the cleared value.
        Return Campo_Array
    End Function

    ''' <summary>
    ''' Draws a snapshot of TabPage1's client area at offset 20,20. HasMorePages is never set, so it
    ''' stays False and the print job has one page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' The form's BackColor is white while the snapshot is taken, then set to WhiteSmoke
        ' whatever it was before.
        BackColor = Color.White
        Dim bm As New Bitmap(TabPage1.ClientRectangle.Width, TabPage1.ClientRectangle.Height)
        TabPage1.DrawToBitmap(bm, TabPage1.ClientRectangle)
        e.Graphics.DrawImage(bm, 20, 20)
        ' Frees the bitmap's GDI resources once it has been drawn to the page.
        bm.Dispose()
        BackColor = Color.WhiteSmoke
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Exceptions raised while the preview dialog is shown go to a message box instead of
        ' propagating.
        Try
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            ' Printing starts only after the user confirms the dialog, and Print raises PrintPage
            ' for the page content.
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PageSetupToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With PageSetupDialog1
            ' The dialog starts from the document's current defaults. They are replaced only on
            ' OK, so Cancel leaves them unchanged.
            .PageSettings = PrintDocument1.DefaultPageSettings
        End With

        Try
            If PageSetupDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub OnePAGER_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    ''' <summary>
    ''' Resets one control. The first matching TypeOf branch wins, so ComboDORVANEX is tested before
    ''' the general ComboBox case.
    ''' </summary>
    Public Sub clear(ByVal cntl As Object)
        If TypeOf cntl Is ComboDORVANEX Then
            combo = CType(cntl, ComboDORVANEX)
            ' Empties any bound data before the group's lookup rows are reloaded.
            If combo.DataSource IsNot Nothing Then combo.DataSource.Clear()

            Dim dv As DataView = tabComboDORVANEX.DefaultView.Table.DefaultView
            ' Keeps only lookup rows of the combo's group; LookUp "X" gives the filter
            ' "[LK_GRP_NAME] = 'X'". The filter stays on the table's default view until the next
            ' call replaces it.
            dv.RowFilter = "[LK_GRP_NAME] = '" & combo.LookUp & "'"
            ' When no row matches, the combo is left without new items or a selection.
            If dv.Count > 0 Then
                FillComboBox(combo, dv.ToTable, False, "")

                ' The first item is selected only when the combo has a non-empty Tag.
                If combo.Tag <> "" Then combo.SelectedIndex = 0
            End If

        ElseIf TypeOf cntl Is ComboBox Then
            comboBox_ = CType(cntl, ComboBox)

            ' A leading "#" means the list name follows: Tag "#RestRooms" has length 10, so Right
            ' keeps 9 characters, "RestRooms". A leading "%" leaves the items untouched, and any
            ' other Tag is used whole as the list name.
            If Strings.Left(cntl.Tag, 1) = "#" Then
                comboBox_.Items.Clear()
                comboBox_.Items.AddRange(DLookup_Array(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)))
            ElseIf Strings.Left(cntl.Tag, 1) = "%" Then

            Else
                comboBox_ = CType(cntl, ComboBox)
                comboBox_.Items.Clear()
                comboBox_.Items.AddRange(DLookup_Array(comboBox_.Tag))
            End If

            ' Every ComboBox path ends on the first item, whichever list branch ran.
            comboBox_.SelectedIndex = 0
        ElseIf TypeOf cntl Is NumericUpDown Then
            Dim textBox_ As NumericUpDown = CType(cntl, NumericUpDown)
            ' A "#" Tag marks a numeric input: it is set to 0 and gets the numeric keypad handler.
            ' Other inputs are blanked and get the text keypad handler.
            If Strings.Left(textBox_.Tag, 1) = "#" Then
                textBox_.Text = 0
                If cargoUnavez = False Then AddHandler textBox_.MouseClick, AddressOf txtTecladoNumericoMouseClick
            Else
                cntl.Text = ""
                If cargoUnavez = False Then AddHandler textBox_.MouseClick, AddressOf txtTecladoMouseClick
            End If
        ElseIf TypeOf cntl Is TextBox Then
            Dim textBox_ As TextBox = CType(cntl, TextBox)
            If Strings.Left(textBox_.Tag, 1) = "#" Then

                ' The compare is case-insensitive through ToUpper. These two Tags are zeroed like
                ' numbers but get the text keypad handler.
                If textBox_.Tag.ToString.ToUpper = "#LATY_NUM" Or textBox_.Tag.ToString.ToUpper = "#LONX_NUM" Then
                    textBox_.Text = 0
                    If cargoUnavez = False Then AddHandler textBox_.MouseClick, AddressOf txtTecladoMouseClick
                Else
                    textBox_.Text = 0
                    If cargoUnavez = False Then AddHandler textBox_.MouseClick, AddressOf txtTecladoNumericoMouseClick
                End If
            Else
                cntl.Text = ""
                If cargoUnavez = False Then AddHandler textBox_.MouseClick, AddressOf txtTecladoMouseClick
            End If

        ElseIf TypeOf cntl Is GroupBox Then
            ' Only RadioButtonDORVANEX children with a non-empty BCGfield are checked, and only
            ' when NZ(dr(field), 0) equals their Tag. Radio buttons that do not match keep their
            ' current state.
            For Each item As Object In cntl.Controls
                If TypeOf item Is RadioButtonDORVANEX Then
                    radioDORVANEX = CType(item, RadioButtonDORVANEX)
                    If radioDORVANEX.BCGfield.Length > 0 Then
                        If NZ(dr(radioDORVANEX.BCGfield), 0) = radioDORVANEX.Tag Then radioDORVANEX.Checked = True
                    End If
                End If
            Next

        ElseIf TypeOf cntl Is CheckBox Then
            myCheckbox = CType(cntl, CheckBox)
            ' Unchecked rather than indeterminate, so three-state boxes also return to empty.
            myCheckbox.CheckState = CheckState.Unchecked
        ElseIf TypeOf cntl Is RadioButton Then
            myRadioButton = CType(cntl, RadioButton)
            myRadioButton.Checked = False
        End If

        Exit Sub
    End Sub

    Private Sub Clear_Form()
        Dim i As Integer

        For i = 0 To TabControl1.TabPages.Count - 1
            ' Only one level of nesting is walked here. A group box inside a group box reaches
            ' clear's GroupBox branch, which handles only its radio buttons.
            For Each cntl In TabControl1.TabPages.Item(i).Controls
                ' TypeName must equal "GroupBox" exactly, so a GroupBox subclass goes straight to
                ' clear's GroupBox branch.
                If TypeName(cntl) = "GroupBox" Then
                    For Each subcntl As Object In cntl.Controls
                        clear(subcntl)
                    Next
                Else
                    clear(cntl)
                End If
            Next cntl
        Next
        ' Set only after every tab has been reset, so all handlers are attached during the same
        ' pass.
        cargoUnavez = True
    End Sub

End Class
