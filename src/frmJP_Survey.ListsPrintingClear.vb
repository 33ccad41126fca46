' Resets the survey form's input controls and prints its first tab page. Clear_Form walks every
' tab page and hands each control, or each child of a plain GroupBox, to clear, which picks a
' reset by control type. Combo lists are rebuilt either from a lookup table or from the fixed
' option arrays that DLookup_Array returns for the current Language; text boxes are blanked or
' zeroed, and check boxes and radio buttons are unset. The cargoUnavez flag, set at the end of the
' first Clear_Form pass, keeps the mouse-click handlers on text boxes from being attached again.
' Printing draws a snapshot of TabPage1 onto the page, and closing warns when is_Dirty shows
' unsaved changes.
Imports ZALLALIA.Utilities
Imports MySql.Data.MySqlClient
Imports MySqlBackup
Imports System.Threading.Thread
Imports ZALLALIA.Utilities.Tooltip


Partial Public Class frmJP_Survey
    Inherits System.Windows.Forms.Form


#Region "  Variables Publicas Generales"

#End Region

#Region "  Cargar combos de Acuerdo al Array de datos"

#End Region

#Region "  Variables Criterios"
    'Controles
#End Region


    ''' <summary>
    ''' Maps a list name to the option texts for the current Language; each text's position is the
    ''' index a combo shows, so in most lists index 0 is the 'none' entry. Names are matched
    ''' exactly, so 'RestRooms' and 'RESTROOMS' differ.
    ''' </summary>
    Private Function DLookup_Array(Nombre_Array As String) As Array

        ' Default result, returned whenever no Case below returns: unknown names, names only the
        ' other language knows (CNG_ACCESS_RATE asked in English), the Portuguese branch and any
        ' other Language value.
        DLookup_Array = New String() {"", "", "", "", "Mall"}
        If Language = "English" Then
            Select Case Nombre_Array
                Case "TYPE_OF_OPERATION"
                    Dim s_array() As String = {"None", "CBD", "City Street", "Rural Rd.", "Mall", "HiperMarket", "Highway"}
                    Return s_array
                Case "DSL_ACCESS_RATE"
                    Dim s_array() As String = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    Return s_array
                Case "VISIBILITY_RATING"
                    Dim s_array() As String = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    Return s_array
                Case "CST_PED_RATE"
                    Dim s_array() As String = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    Return s_array
                Case "RestRooms"
                    Dim s_array() As String = {"N/A", "Malo", "Promedio", "Excelente"}
                    Return s_array
                Case "HYPERMARKET_TYPE"
                    Dim s_array() As String = {"None", "Grande", "Pequeno", "Atacadista", "Especialista", "Other"}
                    Return s_array
                Case "TYPE_LOCATION"
                    Dim s_array() As String = {"None", "Inside", "Corner", "T-Intersection", "At Location", "Off Streeet", "Especify"}
                    Return s_array
                Case "CST_INSIDE_APPEARANCE"
                    Dim s_array() As String = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    Return s_array

            End Select
            'si comienza primero discrimina por idioma, luego no tengo que hacerlo 
        ElseIf Language = "Spanish" Then

            ' Used only by ACCESSIBILITY_RATING; the other rating lists build an identical array
            ' of their own.
            Dim Str_Array_10() As String = {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}
            Select Case Nombre_Array
                Case "TYPE_OF_OPERATION"
                    ' Version1 above 1 gives a nine-entry list led by 'N/A'; otherwise a
                    ' seven-entry list with no blank entry, so index 0 is then the real value
                    ' 'CODO'.
                    If Version1 > 1 Then
                        Dim s_array() As String = {"N/A", "OPT", "OPD", "Afiliada", "Otro", "Cerrada", "Em Const.", "Excluida", "Proyecto"}
                        Return s_array
                    Else
                        Dim s_array() As String = {"CODO", "COCO", "DODO", "OTHER", "CLOSED", "U Const", "Not Included"}
                        Return s_array
                    End If
                Case "DSL_ACCESS_RATE"
                    Dim s_array() As String = {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}
                    Return s_array
                Case "CNG_ACCESS_RATE"
                    Dim s_array() As String = {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}
                    Return s_array
                Case "GNV_Accesibilidad"
                    Dim s_array() As String = {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}
                    Return s_array
                Case "VISIBILITY_RATING"
                    Dim s_array() As String = {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}
                    Return s_array
                Case "CST_PED_RATE"
                    Dim s_array() As String = {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}
                    Return s_array
                Case "TYPE_LOCATION"
                    Dim s_array() As String = {"N/A", "Centro", "C. Urbana", "C. Rural", "Centro Comercial", "HiperMercado", "Carretera"}
                    Return s_array
                Case "RestRooms"
                    Dim s_array() As String = {"N/A", "Malo", "Promedio", "Excelente"}
                    Return s_array
                Case "HYPERMARKET_TYPE"
                    Dim s_array() As String = {"N/A", "Grande", "Pequeño", "Mayorista", "Especialista", "Otro"}
                    Return s_array
                Case "SITE_LOCATION"
                    Dim s_array() As String = {"N/A", "Medianera", "Esquinera", "Interseccion-T", "Esq. con 1 Acceso", "Otro", ""}
                    Return s_array
                Case "APPEARANCE_RATING"
                    Dim s_array() As String = {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}
                    Return s_array
                Case "GNV_APPEARANCE"
                    Dim s_array() As String = {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}
                    Return s_array
                Case "CST_INSIDE_APPEARANCE"
                    Dim s_array() As String = {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}
                    Return s_array
                Case "ADDRESS1_BARRIER"
                    Dim s_array() As String = {"Sin", "Total", "Parcial"}
                    Return s_array
                Case "ADDRESS2_BARRIER"
                    Dim s_array() As String = {"Sin", "Total", "Parcial"}
                    Return s_array
                Case "NEAR_FAR_CORNER"
                    Dim s_array() As String = {"N/A", "Cercana", "Lejana"}
                    Return s_array
                Case "FORECOURT_LAYOUT"
                    Dim s_array() As String = {"N/A", "Otro", "Four Square", "Peaje"}
                    s_array = s_array
                    Return s_array
                Case "Disposicion_Islas_GNV"
                    Dim s_array() As String = {"N/A", "Otro", "Four Square", "Peaje"}
                    Dim s_array2() As String = {"N/A", "Paralelo", "Four Square", "SS SG", "DS SG", "Otro"}
                    Dim s_array3(3) As String
                    ' Version1 above 1 returns the four-entry list, the same as FORECOURT_LAYOUT;
                    ' otherwise the six-entry list. The variable takes on whichever array is
                    ' assigned, so the returned length is that array's, not the declared or ReDim
                    ' size.
                    If Version1 > 1 Then
                        s_array3 = s_array
                    Else
                        ReDim s_array3(5)
                        s_array3 = s_array2
                    End If
                    Return s_array3
                Case "PAYMENT_LOCATION"
                    Dim s_array() As String = {" ", "Isla", "T-C", "Caseta"}
                    Return s_array
                Case "LOTFRONT"
                    Dim s_array() As String = {"Nenhum", "< 20M", "21-30M", "31-40M", "41-60M", "61-100M", "> 100M"}
                    Return s_array
                Case "LOTDEPTH"
                    Dim s_array() As String = {"Ningun", "< 20M", "21-30M", "31-40M", "41-60M", "61-100M", "> 100M"}
                    Return s_array
                Case "ACCESSIBILITY_RATING"
                    Return Str_Array_10
                Case "CST_SELLING_AREA"
                    Dim s_array() As String = {"N/A", "< 40", "41-80", "81-120M", "121-160", "> 160"}
                    Return s_array
                Case "CST_STORE_TYPE"
                    Dim s_array() As String = {"N/A", "Tienda Conv.", "Tienda Pequeña", "Stand-Alone"}
                    Return s_array
                Case "CST_GONDOLAS_SIZE"
                    Dim s_array() As String = {"N/A", "Pequeña", "Mediana", "Grande"}
                    Return s_array
                Case "WSH_FAC_TYPE"
                    Dim s_array() As String = {" ", "Manual", "Automatico"}
                    Return s_array

            End Select

        ElseIf Language = "Portuguese" Then

        End If

    End Function


    ''' <summary>
    ''' Prints one page: a bitmap snapshot of TabPage1 at its client size, drawn 20 units from the
    ''' page's top-left corner; no other tab page is printed.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' The form is white only while the snapshot is taken and drawn, then set back to
        ' WhiteSmoke.
        Me.BackColor = Color.White
        Dim bmp As New Bitmap(TabPage1.ClientRectangle.Width, TabPage1.ClientRectangle.Height)
        TabPage1.DrawToBitmap(bmp, TabPage1.ClientRectangle)
        e.Graphics.DrawImage(bmp, 20, 20)
        ' Disposed right after drawing so each printed page frees its bitmap's GDI resources.
        bmp.Dispose()
        Me.BackColor = Color.WhiteSmoke
    End Sub

    ''' <summary>
    ''' Any error raised while showing the preview is reported in a message box rather than left
    ''' unhandled.
    ''' </summary>
    Private Sub PrintPreviewToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        Try
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PrintToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        ' Printing starts only when the user confirms the printer dialog; Cancel prints nothing.
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PageSetupToolStripMenuItem_Click_1(sender As System.Object, e As System.EventArgs)
        ' Seeding the dialog with the document's current settings makes it open on them; they are
        ' copied back only on OK, so Cancel keeps the previous margins and paper.
        PageSetupDialog1.PageSettings = PrintDocument1.DefaultPageSettings
        Try
            If PageSetupDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The prompt appears only when the form closes without an OK result and is_Dirty is set.
    ''' Answering No cancels the close; Yes lets it close without saving. An OK close never prompts.
    ''' </summary>
    Private Sub OnePAGER_FormClosing(sender As Object, e As Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            If is_Dirty Then
                Dim res As MsgBoxResult = MsgBox(Translated_Str("Changes have been made. Do you want to exit without saving them?"), MsgBoxStyle.YesNo, Translated_Str("There are changes"))
                Select Case res
                    Case MsgBoxResult.No
                        e.Cancel = True
                    Case Else

                End Select
            Else

            End If
        Else

        End If
    End Sub


    ''' <summary>
    ''' Resets one control according to its type; controls of other types, such as panels, and
    ''' anything inside them are left untouched. The fields combo, comboBox_, radioDORVANEX,
    ''' myCheckbox and myRadioButton end up holding the last control of their kind that was reset.
    ''' </summary>
    Sub clear(cntl As Object)
        If TypeOf cntl Is ComboDORVANEX Then
            combo = cntl
            ' An existing data source is emptied before the combo is refilled from the lookup
            ' table.
            If combo.DataSource Is Nothing Then
            Else
                combo.DataSource.Clear()
            End If
            ' This is the lookup table's own default view, so the RowFilter set here stays on it
            ' after the call until the next combo changes it. Example: a combo whose LookUp is 'X'
            ' sees only rows whose LK_GRP_NAME is 'X'.
            Dim dv As DataView = tabComboDORVANEX.DefaultView.Table.DefaultView
            dv.RowFilter = "[LK_GRP_NAME] = '" & combo.LookUp & "'"
            ' With no matching rows the combo is left with its emptied data source.
            If dv.Count > 0 Then
                FillComboBox(combo, dv.ToTable, False, "")
                ' Only combos with a non-empty Tag end with nothing selected; the others keep
                ' whatever selection FillComboBox leaves.
                If combo.Tag <> "" Then
                    combo.SelectedIndex = -1
                End If
            End If

        ElseIf TypeOf cntl Is ComboBox Then
            comboBox_ = CType(cntl, ComboBox)
            ' Tag chooses the source: '#NAME' loads the DLookup_Array list NAME, a Tag starting
            ' with '%' keeps the current items, and any other Tag is itself the list name.
            ' Example: Tag '#RestRooms' in Spanish loads four items, 'N/A' to 'Excelente', and
            ' selects 'N/A'.
            If Strings.Left(cntl.Tag, 1) = "#" Then   'Busco los valore del Array que correspontan
                comboBox_.Items.Clear()
                comboBox_.Items.AddRange(DLookup_Array(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)))
            ElseIf Strings.Left(cntl.Tag, 1) <> "%" Then
                comboBox_ = CType(cntl, ComboBox)
                comboBox_.Items.Clear()
                comboBox_.Items.AddRange(DLookup_Array(comboBox_.Tag))
            End If
            ' Every branch ends with the first item selected, so a '%' combo also shows its first
            ' existing entry.
            comboBox_.SelectedIndex = 0
        ElseIf TypeOf cntl Is TextBox Or TypeOf cntl Is CuadroDeTexto Then
            Dim objTextBox As TextBox = CType(cntl, TextBox)
            ' A '#' Tag marks a numeric field, which is reset to 0 rather than emptied.
            If Strings.Left(objTextBox.Tag, 1) = "#" Then
                ' Tags #LATY_NUM and #LONX_NUM, compared without case, get txtTecladoMouseClick;
                ' every other numeric field gets txtTecladoNumericoMouseClick.
                If objTextBox.Tag.ToString.ToUpper = "#LATY_NUM" Or objTextBox.Tag.ToString.ToUpper = "#LONX_NUM" Then
                    objTextBox.Text = 0
                    ' Handlers are attached only until the first Clear_Form pass ends; adding them
                    ' again on later resets would make each click run the handler one extra time
                    ' per reset.
                    If cargoUnavez = False Then
                        AddHandler objTextBox.MouseClick, AddressOf txtTecladoMouseClick
                    End If
                Else
                    objTextBox.Text = 0
                    If cargoUnavez = False Then
                        AddHandler objTextBox.MouseClick, AddressOf txtTecladoNumericoMouseClick
                    End If
                End If
            Else
                ' Text boxes without a '#' Tag are emptied.
                cntl.Text = ""
                If cargoUnavez = False Then
                    AddHandler objTextBox.MouseClick, AddressOf txtTecladoMouseClick
                End If
            End If

        ElseIf TypeOf cntl Is GroupBox Then
            ' Reached only for group boxes nested one level below the tab page, because Clear_Form
            ' already steps into top-level GroupBoxes. Only RadioButtonDORVANEX children are reset
            ' here.
            For Each j As Object In cntl.Controls
                ' Other children of this nested group, such as text boxes or plain check boxes,
                ' keep their values.
                If TypeOf j Is RadioButtonDORVANEX Then
                    radioDORVANEX = j
                    radioDORVANEX.Checked = False
                End If
            Next
        ElseIf TypeOf cntl Is CheckBox Then
            myCheckbox = CType(cntl, CheckBox)
            myCheckbox.CheckState = CheckState.Unchecked
        ElseIf TypeOf cntl Is RadioButton Then
            myRadioButton = CType(cntl, RadioButton)
            myRadioButton.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Resets every control on every tab page to its empty state. Only direct children of a tab
    ''' page, and the children of a plain GroupBox on it, are visited.
    ''' </summary>
    Private Sub Clear_Form()

        For k As Integer = 0 To TabControl1.TabPages.Count - 1
            For Each cntl In TabControl1.TabPages(k).Controls
                ' TypeName matches the exact type name, so GroupBox subclasses go to clear whole
                ' and only their RadioButtonDORVANEX children are reset.
                If TypeName(cntl) = "GroupBox" Then
                    For Each x As Object In cntl.Controls
                        clear(x)
                    Next
                Else
                    clear(cntl)
                End If
            Next
        Next
        ' Marks the first pass as done, so later calls reset values without attaching the text-box
        ' click handlers again.
        cargoUnavez = True
    End Sub


End Class
