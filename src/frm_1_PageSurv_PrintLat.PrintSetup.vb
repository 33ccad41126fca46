' Supplies language-dependent option lists and runs the print, preview, page-setup, clipboard and
' print-all commands of the station attributes form. DLookup_Array picks a list of labels by name
' and by Utilities.Language. The print-all handler loads an OUTL row into the shared fields dt/dr
' and dt2/dr2, zeroes a set of its columns, loads tabComboDORVANEX, then calls Fill_Form_Empty or
' Fill_Form before each PrintDocument1.Print, so those fields must be set before either fill runs.
' The print and preview commands replace dtPrintAll with an empty table first, and closing the
' form clears IS_THIS_A_TACTIC.
Imports System.Drawing.Printing

Partial Public Class frm_1_PageSurv_PrintLat
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Returns the label list for Nombre_Array in the current language, where most lists hold a
    ''' placeholder such as "None", "N/A" or a blank in slot 0. A name with no matching Case, or a
    ''' language other than English or Spanish, leaves the five-entry default from the next line as
    ''' the result.
    ''' </summary>
    Public Function DLookup_Array(ByVal Nombre_Array As String) As System.Array

        ' Fallback result, for example for English "SITE_LOCATION", which has no English Case and
        ' so returns {"", "", "", "", "Mall"}.
        Dim DlookupArray As System.Array = {"", "", "", "", "Mall"}
        ' Six-step rating scale shared by every rating case; the Spanish branch swaps in Spanish
        ' labels before its Select runs.
        Dim escalaDORVANEX As String() = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
        ' The language is matched by exact string comparison against "English", "Spanish" or
        ' "Portuguese".
        If Utilities.Language = "English" Then ' ENGLISH
            Select Case Nombre_Array
                Case "TYPE_OF_OPERATION"
                    ' Seven entries, with "None" at index 0 and "Highway" at index 6.
                    DlookupArray = {"None", "CBD", "City Street", "Rural Rd.", "Mall", "HiperMarket", "Highway"}
                Case "DSL_ACCESS_RATE"
                    DlookupArray = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                Case "VISIBILITY_RATING"
                    DlookupArray = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                Case "CST_PED_RATE"
                    DlookupArray = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                Case "HYPERMARKET_TYPE"
                    DlookupArray = {"None", "Grande", "Pequeno", "Atacadista", "Especialista", "Other"}
                Case "TYPE_LOCATION"
                    ' Seven entries, ending with "Especify" at index 6.
                    DlookupArray = {"None", "Inside", "Corner", "T-Intersection", "At Location", "Off Streeet", "Especify"}
                    Dim typeOperation As String() = {"None", "Arrendatario", "Compania", "Distribuidor", "Other", "Closed", "U. Const."}
                Case "CST_INSIDE_APPEARANCE"
                    DlookupArray = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    Dim streetBarrier As String() = {"None", "Total", "Partial"}
                    Dim cornerNearFar As String() = {"None", "NEAR", "FAR"}
                    Dim forecourtLayout As String() = {"None", "Paralelo", "Four Square", "SG Fila Unica", "SG Multiplas Filas", "Outros"}
                    Dim paymentLocation As String() = {"None", "Pump Island", "Sales Office"}
                    Dim lotFrontSize As String() = {"None", "20M or Less", "21-30M", "31-40M", "41-60M", "61-100M", "More than 100M"}
                    Dim sellingArea As String() = {"None", "Less than 40", "40-80", "81-120M", "121-160", "More than 160"}
                    Dim storeType As String() = {"None", "C. Store", "Snack Shop", "Stand-Alone"}
                    Dim gondolaSize As String() = {"None", "Small", "Medium", "Large"}
                    Dim washType As String() = {"None", "Manual", "Automatic"}
            End Select
        ElseIf Utilities.Language = "Spanish" Then ' SPANISH
            ' Reassigned before the Select so every Spanish case that returns escalaDORVANEX gets
            ' these labels, e.g. index 3 becomes "Promedio".
            escalaDORVANEX = {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}
            Select Case Nombre_Array
                Case "TYPE_OF_OPERATION"
                    ' Seven labels, with "N/A" at index 0 and "Em Const." at index 6.
                    Dim dlookupArray3 As String() = {"N/A", "OPT", "OPD", "Afiliada", "Otro", "Cerrada", "Em Const."}
                    Dim WshOperation As String() = {"CODO", "COCO", "DODO", "OTHER", "CLOSED", "U Const"}
                    Dim dep As String() = dlookupArray3
                    DlookupArray = dlookupArray3
                Case "DSL_ACCESS_RATE"
                    Dim dlookupArray3 As String() = New String(5) {}
                    ' The empty six-slot array made above is dropped here; the list returned is
                    ' escalaDORVANEX itself.
                    dlookupArray3 = escalaDORVANEX
                    DlookupArray = dlookupArray3
                ' CNG_ACCESS_RATE and GNV_Accesibilidad return the same Spanish rating scale as
                ' DSL_ACCESS_RATE.
                Case "CNG_ACCESS_RATE"
                    Dim dlookupArray3 As String() = New String(5) {}
                    dlookupArray3 = escalaDORVANEX
                    DlookupArray = dlookupArray3
                Case "GNV_Accesibilidad"
                    Dim dlookupArray3 As String() = New String(5) {}
                    dlookupArray3 = escalaDORVANEX
                    DlookupArray = dlookupArray3
                Case "VISIBILITY_RATING"
                    Dim dlookupArray3 As String() = New String(5) {}
                    dlookupArray3 = escalaDORVANEX
                    DlookupArray = dlookupArray3
                Case "CST_PED_RATE"
                    Dim dlookupArray3 As String() = New String(5) {}
                    dlookupArray3 = escalaDORVANEX
                    DlookupArray = dlookupArray3
                Case "TYPE_LOCATION"
                    ' Seven entries, running from "N/A" through "Carretera".
                    Dim dlookupArray3 As String() = {"N/A", "Centro", "C. Urbana", "C. Rural", "Centro Comercial", "HiperMercado", "Carretera"}
                    DlookupArray = dlookupArray3
                Case "HYPERMARKET_TYPE"
                    Dim dlookupArray3 As String() = {"N/A", "Grande", "Pequeño", "Mayorista", "Especialista", "Otro"}
                    DlookupArray = dlookupArray3
                Case "SITE_LOCATION"
                    ' The last slot is an empty string, so this list still has seven entries.
                    Dim dlookupArray3 As String() = {"N/A", "Medianera", "Esquinera", "Interseccion-T", "Esq. con 1 Acceso", "Otro", ""}
                    DlookupArray = dlookupArray3
                Case "APPEARANCE_RATING"
                    Dim dlookupArray3 As String() = New String(5) {}
                    dlookupArray3 = escalaDORVANEX
                    DlookupArray = dlookupArray3
                Case "CST_INSIDE_APPEARANCE"
                    Dim dlookupArray3 As String() = New String(5) {}
                    dlookupArray3 = escalaDORVANEX
                    DlookupArray = dlookupArray3
                Case "ADDRESS1_BARRIER"
                    ' Both barrier lists have three entries and start with "Sin" instead of "N/A".
                    Dim dlookupArray3 As String() = {"Sin", "Total", "Parcial"}
                    DlookupArray = dlookupArray3
                Case "ADDRESS2_BARRIER"
                    Dim dlookupArray3 As String() = {"Sin", "Total", "Parcial"}
                    DlookupArray = dlookupArray3
                Case "NEAR_FAR_CORNER"
                    ' Three entries: "N/A", "Cercana", "Lejana".
                    Dim dlookupArray3 As String() = {"N/A", "Cercana", "Lejana"}
                    DlookupArray = dlookupArray3
                Case "FORECOURT_LAYOUT"
                    Dim dlookupArray3 As String() = {"N/A", "Otro", "Four Square", "Peaje"}
                    Dim dep As String() = dlookupArray3
                    DlookupArray = dlookupArray3
                ' The list returned depends on Utilities.Version1: a value of 2 or more gives the
                ' four-entry list {"N/A", "Otro", "Four Square", "Peaje"}, while 1 or less gives
                ' the six-entry layoutPeaje.
                Case "Disposicion_Islas_GNV"
                    Dim dlookupArray3 As String() = {"N/A", "Otro", "Four Square", "Peaje"}
                    Dim layoutPeaje As String() = {"N/A", "Paralelo", "Four Square", "SS SG", "DS SG", "Otro"}
                    Dim GNV_Version_1 As String() = New String(3) {}
                    If Utilities.Version1 > 1 Then
                        GNV_Version_1 = dlookupArray3
                    Else
                        ' The empty six-slot array is dropped on the next line; only layoutPeaje
                        ' is returned.
                        GNV_Version_1 = New String(5) {}
                        GNV_Version_1 = layoutPeaje
                    End If

                    DlookupArray = GNV_Version_1
                Case "PAYMENT_LOCATION"
                    ' Slot 0 here is a single space rather than "N/A"; four entries in all.
                    Dim dlookupArray3 As String() = {" ", "Isla", "T-C", "Caseta"}
                    DlookupArray = dlookupArray3
                Case "LOTFRONT"
                    ' LOTFRONT and LOTDEPTH share the same six ranges and differ only in the label
                    ' at index 0.
                    Dim dlookupArray3 As String() = {"Nenhum", "< 20M", "21-30M", "31-40M", "41-60M", "61-100M", "> 100M"}
                    DlookupArray = dlookupArray3
                Case "LOTDEPTH"
                    Dim dlookupArray3 As String() = {"Ningun", "< 20M", "21-30M", "31-40M", "41-60M", "61-100M", "> 100M"}
                    DlookupArray = dlookupArray3
                Case "ACCESSIBILITY_RATING"
                    ' Returns the Spanish rating scale directly, with no intermediate array.
                    DlookupArray = escalaDORVANEX
                Case "CST_SELLING_AREA"
                    Dim dlookupArray3 As String() = {"N/A", "< 40", "41-80", "81-120M", "121-160", "> 160"}
                    DlookupArray = dlookupArray3
                Case "CST_STORE_TYPE"
                    Dim dlookupArray3 As String() = {"N/A", "Tienda Conv.", "Tienda Pequeña", "Stand-Alone"}
                    DlookupArray = dlookupArray3
                Case "CST_GONDOLAS_SIZE"
                    Dim dlookupArray3 As String() = {"N/A", "Pequeña", "Mediana", "Grande"}
                    DlookupArray = dlookupArray3
                Case "WSH_FAC_TYPE"
                    ' Three entries, with a single space at index 0.
                    Dim dlookupArray3 As String() = {" ", "Manual", "Automatico"}
                    DlookupArray = dlookupArray3
            End Select
        ElseIf Utilities.Language = "Portuguese" Then 'PORTUGUES
            ' None of the arrays declared in this branch is assigned to DlookupArray, so a
            ' Portuguese call returns the default list.
            Dim dlookupArrayGAS_SITE_LOCATION As String() = {" ", "Centro", "C. Urbana", "C. Rural", "Centro Comercial", "HiperMercado", "Carretera"}
            Dim dlookupArrayHypermarketType As String() = {" ", "Grande", "Pequeno", "Atacadista", "Especialista", "Outro"}
            Dim dlookupArrayTypeLocation As String() = {" ", "Mitad de Cuadra", "Esquina", "Interseccion-T", "Esq. con 1 Acceso", "Lejos de Calle", "Especifique"}
            Dim dlookupArrayOpType As String() = {"Nenhum", "Arrendatario", "Compania", "Distribuidor", "Outro", "Fechado", "Em Const."}
            Dim dlookupArrayVisibility As String() = {"Nenhuma", "Inferior", "< Media", "Media", "> Media", "Superior"}
            Dim calleBarrier As String() = {"Sem", "Total", "Parcial"}
            Dim cornerNF As String() = {" ", "NEAR", "FAR"}
            Dim layoutPosto As String() = {" ", "Paralelo", "Four Square", "SG Fila Unica", "SG Multiplas Filas", "Outros"}
            Dim islasGNV As String() = {" ", "Ilha de Bombas", "Loja"}
            Dim lotFront As String() = {"Nenhum", "20M o Menos", "21-30M", "31-40M", "41-60M", "61-100M", "Mas de 100M"}
            Dim cstAreaVenta As String() = {" ", "Menos de 40", "40-80", "81-120M", "121-160", "Mais que 160"}
            Dim cstTiendaType As String() = {" ", "Loja Conv.", "Snack Shop", "Stand-Alone"}
            Dim cstAreaExpositora As String() = {" ", "Pequeno", "Medio", "Grande"}
            Dim wshFac As String() = {"Nenhum", "Manual", "Automatica"}
        End If

        ' Declared as System.Array, so callers get the string arrays typed as Array.
        Return DlookupArray

    End Function

    ''' <summary>
    ''' Blanks the TextBoxes and CheckBoxes placed directly in Panel1 and unchecks the matching
    ''' radio buttons inside its GroupBoxes. Each control's Tag, or a radio's BCGfield, names a
    ''' column in dr and dr2. Where the two rows' values differ, the control gets a tooltip with the
    ''' dr2 value and a chocolate fore color.
    ''' </summary>
    Private Sub Fill_Form_Empty()
        Dim obj As Object
        Try
            '******************************
            'Limpa los datos para luego traer la 2da visita
            '******************************
            For Each obj In Panel1.Controls
                If TypeOf (obj) Is System.Windows.Forms.TextBox Then
                    Try
                        ' Tags starting with "#" are cleared without any row lookup; every other
                        ' tag is used as a column name.
                        If Strings.Left(obj.Tag, 1) = "#" Then
                            obj.Text = ""
                        Else
                            obj.Text = ""
                            ' Both sides go through NZ with 0 as the fallback, so two nulls
                            ' compare equal and no tooltip is set.
                            If Not (NZ(dr(obj.Tag), 0)) = (NZ(dr2(obj.Tag), 0)) Then ' fija el tool tip con la data de la 2da vista
                                ToolTip1.SetToolTip(obj, NZ(dr2(obj.Tag), ""))
                                obj.ForeColor = Color.Chocolate
                            End If
                        End If
                    Catch ex As Exception
                        ' If the tag is not a column in dr or dr2, the lookup throws, and the box
                        ' is still left blank here.
                        obj.Text = ""
                    End Try

                ElseIf TypeOf (obj) Is System.Windows.Forms.GroupBox Then
                    Dim el As Object
                    For Each el In obj.Controls
                        ' Only RadioButtonDORVANEX children are handled; other controls inside the
                        ' GroupBox are left as they are.
                        If TypeOf (el) Is RadioButtonDORVANEX Then
                            Try
                                radioDORVANEX = el
                                If radioDORVANEX.BCGfield.Length > 0 Then
                                    ' Only the radio whose Tag equals the row's current value is
                                    ' unchecked; radios with an empty BCGfield are skipped
                                    ' entirely.
                                    If (NZ(dr(radioDORVANEX.BCGfield), 0) = radioDORVANEX.Tag) Then radioDORVANEX.Checked = False

                                    If Not (NZ(dr(radioDORVANEX.BCGfield), 0)) = (NZ(dr2(radioDORVANEX.BCGfield), 0)) Then ' fija el tool tip con la data de la 2da vista
                                        ToolTip1.SetToolTip(radioDORVANEX, NZ(dr2(radioDORVANEX.BCGfield), "0"))
                                        radioDORVANEX.ForeColor = Color.Chocolate
                                    End If

                                End If


                            Catch ex As Exception
                                radioDORVANEX.Checked = False
                            End Try
                        End If

                    Next
                ElseIf TypeOf (obj) Is System.Windows.Forms.CheckBox Then
                    ' myCheckbox is a form-level field, so it keeps pointing at the last CheckBox
                    ' visited.
                    myCheckbox = obj
                    Try
                        myCheckbox.CheckState = CheckState.Unchecked
                    Catch ex As Exception
                        myCheckbox.CheckState = CheckState.Unchecked
                    End Try
                End If
            Next
            ' The title is built from dr, so dr must be set before the call. Any exception not
            ' caught by the inner handlers ends the loop early and is shown in a message box.
            Me.Text = "Atributos EDS: " & dr("OUTL_ID") & " / " & dr("Outl_Name")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(sender As Object, e As EventArgs) _
     Handles PrintPreviewToolStripMenuItem.Click
        Try

            ' The shared table is replaced with an empty one before the preview dialog opens.
            dtPrintAll = New DataTable
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) _
     Handles PrintToolStripMenuItem.Click
        ' The table is reset even when the user then cancels the print dialog.
        dtPrintAll = New DataTable
        If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PageSetupToolStripMenuItem_Click_1(sender As Object, e As EventArgs) _
    Handles PageSetupToolStripMenuItem.Click
        With PageSetupDialog1
            ' The dialog starts from PrintDocument1's current defaults, and its settings are
            ' copied back only when the user clicks OK.
            .PageSettings = PrintDocument1.DefaultPageSettings
        End With

        Try
            If PageSetupDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub OnePAGER_FormClosing(sender As Object, e As FormClosingEventArgs) _
    Handles Me.FormClosing
        ' Shared flag cleared whenever this form closes, whatever the close reason.
        IS_THIS_A_TACTIC = False

    End Sub

    Private Sub CopyClipboardToolStripMenuItem_Click(sender As Object, e As EventArgs) _
     Handles CopyClipboardToolStripMenuItem.Click
        ' Determine the size of the panel.
        Dim size As Size = Panel1.Size
        Dim wid As Integer = size.Width
        Dim hgt As Integer = size.Height

        ' The bitmap takes the panel's full size, while DrawToBitmap below draws only its client
        ' rectangle.
        Dim window_bm As New Bitmap(wid, hgt)
        Dim x As Integer = 0
        Dim y As Integer = 100

        With Panel1
            .DrawToBitmap(window_bm, .ClientRectangle)
        End With

        ' Passing True asks Windows to keep the image on the clipboard after the application
        ' exits, and the local bitmap is disposed right afterwards.
        Clipboard.SetDataObject(window_bm, True)
        window_bm.Dispose()
    End Sub


    Private Sub PrintAllToolStripMenuItem_Click(sender As Object, e As EventArgs) _
     Handles PrintAllToolStripMenuItem.Click
        ' Margins are in hundredths of an inch, so each edge gets 0.1 inch; output goes to a file
        ' because PrintToFile is set.
        Dim margins As New Margins(10, 10, 10, 10)
        PrintDocument1.DefaultPageSettings.Margins = margins
        PrintDocument1.DefaultPageSettings.Landscape = False
        PrintDocument1.DefaultPageSettings.PrinterSettings.PrintToFile = True

        ' A missing id only raises a message, and the handler then carries on and queries with
        ' that id.
        If Not (myOutlID > 0) Then
            ' deberia tener un OUTL_ID, algo esta MAL!
            MsgBox("Store Id missing...")
        End If

        Me.Text = "Atributos de la Estación - " & myOutlID

        Dim tabListPrint As DataTable
        ' The query filters on one id, so the loop below runs once per matching row and stops
        ' after index 3, which is four rows at most. For example, one matching row gives one pass
        ' with In_outl_id = 0.
        tabListPrint = BD.queryDataTable("Select OUTL_ID From OUTL where outl_id=" & myOutlID)

        If tabListPrint.Rows.Count > 0 Then ' si hay datos,
            Dim In_outl_id As Integer = 0
            Do While In_outl_id <= 3 AndAlso In_outl_id < tabListPrint.Rows.Count

                ' Reloads the full OUTL row; Rows(0) needs the query to return at least one row.
                dt = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & CInt(tabListPrint.Rows(In_outl_id)(0)))
                ' dt2 refers to the same DataTable as dt, so dr2 below is the same row object as
                ' dr.
                dt2 = dt
                dr = dt.Rows(0)
                ' Volumes, prices, opening hours and coordinates are set to 0 on the in-memory row
                ' before the form is filled, so the printout shows zeros for them.
                dr("P1_Vol") = 0
                dr("P2_Vol") = 0
                dr("P3_Vol") = 0
                dr("P4_Vol") = 0


                dr("GAS_ATTD_GRD1_PRICE") = 0
                dr("GAS_ATTD_GRD2_PRICE") = 0
                dr("GAS_ATTD_GRD3_PRICE") = 0
                dr("HOURS_OPEN_SAT") = 0

                dr("HOURS_OPEN_SUN") = 0
                dr("HOURS_OPEN_MON_FRI") = 0

                dr("GAS_SELF_GRD1_PRICE") = 0
                dr("GAS_SELF_GRD2_PRICE") = 0
                dr("GAS_SELF_GRD3_PRICE") = 0


                dr("CST_PRICE_1") = 0
                dr("CST_PRICE_2") = 0
                dr("CST_PRICE_3") = 0
                dr("laty_num") = 0
                dr("lonx_num") = 0

                dr2 = dt2.Rows(0)
                ' The language name is used as a column name in the SQL. For example, "Spanish"
                ' builds if(Spanish = '',CODE_NAME,Spanish), which falls back to CODE_NAME when
                ' that column is empty.
                tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Utilities.Language & " = ''," & "CODE_NAME," & Utilities.Language & "),LK_GRP_NAME from LK order by BASE_CODE")

                ' formEmpty decides between blanking the panel and filling it from dr.
                If formEmpty Then
                    Call Fill_Form_Empty()
                Else
                    Call Fill_Form()
                End If

                ' One print job is sent per row, with a Delay(5) call between jobs.
                PrintDocument1.Print()
                Delay(5)
                In_outl_id = In_outl_id + 1
            Loop

        End If
    End Sub

End Class
