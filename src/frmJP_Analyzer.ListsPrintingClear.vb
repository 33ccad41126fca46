' Supplies language-specific option lists, prints a picture of the first tab page, asks before
' closing with unsaved edits, and resets the form's input controls. DLookup_Array picks a string
' array from the list name and the global language setting, and two Spanish lists also depend on
' Version1. Printing goes through PrintDocument1: the preview and print menu items lead to
' PrintPage, and page setup changes the document's default settings beforehand. Clear_Form walks
' each tab page, goes one level into group boxes, and passes each control to clear, which chooses
' a reset by control type and Tag.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Partial Public Class frmJP_Analyzer
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Returns the option list for a list name. If the language is neither "English" nor "Spanish",
    ''' or the name matches no case for that language, the five-entry default built on the next line
    ''' is returned, whose last entry is "Mall".
    ''' </summary>
    Private Function DLookup_Array(ByVal Nombre_Array As String) As Array
        Dim arrResult As Array = New String() {"", "", "", "", "Mall"}
        If Utilities.Language = "English" Then
            Select Case Nombre_Array
                Case "TYPE_OF_OPERATION"
                    Dim arrOperation() As String = {"None", "CBD", "City Street", "Rural Rd.", "Mall", "HiperMarket", "Highway"}
                    arrResult = arrOperation
                Case "DSL_ACCESS_RATE"
                    Dim arrDsl() As String = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    arrResult = arrDsl
                Case "VISIBILITY_RATING"
                    Dim arrVisibility() As String = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    arrResult = arrVisibility
                Case "CST_PED_RATE"
                    Dim arrPed() As String = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    arrResult = arrPed
                Case "HYPERMARKET_TYPE"
                    Dim arrHyper() As String = {"None", "Grande", "Pequeno", "Atacadista", "Especialista", "Other"}
                    arrResult = arrHyper
                Case "TYPE_LOCATION"
                    Dim arrLocation() As String = {"None", "Inside", "Corner", "T-Intersection", "At Location", "Off Streeet", "Especify"}
                    arrResult = arrLocation
                Case "CST_INSIDE_APPEARANCE"
                    Dim arrAppearance() As String = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    arrResult = arrAppearance
            End Select
        ElseIf Utilities.Language = "Spanish" Then
            ' A single rating scale shared by several Spanish cases; those cases declare a
            ' six-slot array and then replace it with a reference to this one, so each of them
            ' returns this same six-entry list.
            Dim arrRating() As String = {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}
            Select Case Nombre_Array
                Case "TYPE_OF_OPERATION"
                    Dim arrOperation() As String = {"N/A", "OPT", "OPD", "Afiliada", "Otro", "Cerrada", "Em Const."}
                    Dim arrOperationOld() As String = {"CODO", "COCO", "DODO", "OTHER", "CLOSED", "U Const"}
                    ' A Version1 above 1 gives the newer seven-entry list; otherwise the six-entry
                    ' old codes are used, so the same index means different things, e.g. index 1
                    ' is "OPT" for Version1 = 2 but "COCO" for Version1 = 1.
                    If Utilities.Version1 > 1 Then
                        arrOperation = arrOperation
                    Else
                        arrOperation = arrOperationOld
                    End If
                    arrResult = arrOperation
                Case "DSL_ACCESS_RATE"
                    Dim arrDsl(5) As String
                    arrDsl = arrRating
                    arrResult = arrDsl
                Case "CNG_ACCESS_RATE"
                    Dim arrCng(5) As String
                    arrCng = arrRating
                    arrResult = arrCng
                Case "GNV_Accesibilidad"
                    Dim arrGnv(5) As String
                    arrGnv = arrRating
                    arrResult = arrGnv
                Case "VISIBILITY_RATING"
                    Dim arrVisibility(5) As String
                    arrVisibility = arrRating
                    arrResult = arrVisibility
                Case "CST_PED_RATE"
                    Dim arrPed(5) As String
                    arrPed = arrRating
                    arrResult = arrPed
                Case "TYPE_LOCATION"
                    Dim arrLocation() As String = {"N/A", "Centro", "C. Urbana", "C. Rural", "Centro Comercial", "HiperMercado", "Carretera"}
                    arrResult = arrLocation
                Case "HYPERMARKET_TYPE"
                    Dim arrHyper() As String = {"N/A", "Grande", "Pequeño", "Mayorista", "Especialista", "Otro"}
                    arrResult = arrHyper
                Case "SITE_LOCATION"
                    Dim arrSite() As String = {"N/A", "Medianera", "Esquinera", "Interseccion-T", "Esq. con 1 Acceso", "Otro", ""}
                    arrResult = arrSite
                Case "APPEARANCE_RATING"
                    Dim arrAppearance(5) As String
                    arrAppearance = arrRating
                    arrResult = arrAppearance
                Case "CST_INSIDE_APPEARANCE"
                    Dim arrInside(5) As String
                    arrInside = arrRating
                    arrResult = arrInside
                Case "ADDRESS1_BARRIER"
                    Dim arrBarrier1() As String = {"Sin", "Total", "Parcial"}
                    arrResult = arrBarrier1
                Case "ADDRESS2_BARRIER"
                    Dim arrBarrier2() As String = {"Sin", "Total", "Parcial"}
                    arrResult = arrBarrier2
                Case "NEAR_FAR_CORNER"
                    Dim arrCorner() As String = {"N/A", "Cercana", "Lejana"}
                    arrResult = arrCorner
                Case "FORECOURT_LAYOUT"
                    Dim arrLayout() As String = {"N/A", "Otro", "Four Square", "Peaje"}
                    arrLayout = arrLayout
                    arrResult = arrLayout
                Case "Disposicion_Islas_GNV"
                    Dim arrIslands() As String = {"N/A", "Otro", "Four Square", "Peaje"}
                    Dim arrIslandsOld() As String = {"N/A", "Paralelo", "Four Square", "SS SG", "DS SG", "Otro"}
                    Dim arrIslandsResult(3) As String
                    ' Same version switch as TYPE_OF_OPERATION: the newer list has four entries
                    ' and the old one six, so callers must not assume a fixed length.
                    If Utilities.Version1 > 1 Then
                        arrIslandsResult = arrIslands
                    Else
                        ReDim arrIslandsResult(5)
                        arrIslandsResult = arrIslandsOld
                    End If
                    arrResult = arrIslandsResult
                Case "PAYMENT_LOCATION"
                    Dim arrPayment() As String = {" ", "Isla", "T-C", "Caseta"}
                    arrResult = arrPayment
                Case "LOTFRONT"
                    Dim arrFront() As String = {"Nenhum", "< 20M", "21-30M", "31-40M", "41-60M", "61-100M", "> 100M"}
                    arrResult = arrFront
                Case "LOTDEPTH"
                    Dim arrDepth() As String = {"Ningun", "< 20M", "21-30M", "31-40M", "41-60M", "61-100M", "> 100M"}
                    arrResult = arrDepth
                Case "ACCESSIBILITY_RATING"
                    arrResult = arrRating
                Case "CST_SELLING_AREA"
                    Dim arrSellingArea() As String = {"N/A", "< 40", "41-80", "81-120M", "121-160", "> 160"}
                    arrResult = arrSellingArea
                Case "CST_STORE_TYPE"
                    Dim arrStoreType() As String = {"N/A", "Tienda Conv.", "Tienda Pequeña", "Stand-Alone"}
                    arrResult = arrStoreType
                Case "CST_GONDOLAS_SIZE"
                    Dim arrGondolas() As String = {"N/A", "Pequeña", "Mediana", "Grande"}
                    arrResult = arrGondolas
                Case "WSH_FAC_TYPE"
                    Dim arrWash() As String = {" ", "Manual", "Automatico"}
                    arrResult = arrWash
            End Select
        End If
        Return arrResult
    End Function

    ''' <summary>
    ''' Renders only TabPage1, as it is drawn on screen, into a bitmap and places it 20 units from
    ''' the page's top-left corner; HasMorePages is never set, so output is one page and anything
    ''' past the page edge is cut off.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim bmp As Bitmap
        ' The form is white while the capture is taken and goes back to WhiteSmoke afterwards, so
        ' the on-screen color is restored once the page is drawn.
        Me.BackColor = Color.White
        bmp = New Bitmap(Me.TabPage1.ClientRectangle.Width, Me.TabPage1.ClientRectangle.Height)
        Me.TabPage1.DrawToBitmap(bmp, Me.TabPage1.ClientRectangle)
        e.Graphics.DrawImage(bmp, 20, 20)
        bmp.Dispose()
        Me.BackColor = Color.WhiteSmoke
    End Sub
    Private Sub PrintPreviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Try
            ' Exceptions raised while previewing are shown in a message box and do not reach the
            ' caller.
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem.Click
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub
    Private Sub PageSetupToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles PageSetupToolStripMenuItem.Click

        With PageSetupDialog1
            ' Starts the dialog from the document's current settings; the dialog's settings are
            ' written back to the document only when the user confirms with OK.
            .PageSettings = PrintDocument1.DefaultPageSettings
        End With

        Try
            If PageSetupDialog1.ShowDialog() = DialogResult.OK Then
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Private Sub OnePAGER_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is cancelled only when there are unsaved changes and the user answers No; a
        ' clean form, or a Yes answer, lets it close.
        If is_Dirty Then
            Dim Answer As MsgBoxResult = MsgBox("There is unsaved changes, you want to leave?", MsgBoxStyle.YesNo, "Some Changed")
            If Answer = MsgBoxResult.No Then
                e.Cancel = True
            Else
            End If
        Else
        End If
    End Sub
#Region "clear form"
    ''' <summary>
    ''' Resets one control based on its type; the ComboDORVANEX test comes first, so a control
    ''' matching it never reaches the later branches. Types not listed are left as they are.
    ''' </summary>
    Public Sub clear(ByVal cntl As Object)
        Try
            If TypeOf cntl Is ComboDORVANEX Then
                combo = CType(cntl, ComboDORVANEX)
                If combo.DataSource Is Nothing Then
                Else
                    ' An existing bound source is emptied before the combo is refilled from the
                    ' lookup table.
                    combo.DataSource.Clear()
                End If
                Dim dv As DataView = tabComboDORVANEX.DefaultView.Table.DefaultView
                ' Keeps only the lookup rows whose LK_GRP_NAME equals the combo's LookUp, e.g. a
                ' LookUp of TYPE gives [LK_GRP_NAME] = 'TYPE'. The filter is set on the table's
                ' default view, so the filter stays on that view after this call. With no matching
                ' rows the combo is left empty.
                dv.RowFilter = "[LK_GRP_NAME] = '" & combo.LookUp & "'"
                If dv.Count > 0 Then
                    FillComboBox(combo, dv.ToTable, False, "")
                End If
            ElseIf TypeOf cntl Is ComboBox Then
                ' The Tag names an OUTL column: a Tag of CITY runs select distinct CITY,CITY from
                ' OUTL where CITY is not null order by CITY, so the list holds each non-null value
                ' once, sorted.
                FillComboBox(CType(cntl, ComboBox), BD.QueryView("select distinct " & cntl.Tag & "," & cntl.Tag & " from OUTL where " & cntl.Tag & "  is not null order by " & cntl.Tag), True, "")
            ElseIf TypeOf cntl Is TextBox Then

                ' A Tag that is empty, Nothing (which compares equal to an empty string here) or
                ' exactly "#" leaves the box as it is. A Tag starting with "#" marks a numeric
                ' field, so "#AMOUNT" gives "0", while "NAME" gives an empty box.
                If cntl.Tag <> "" And cntl.Tag <> "#" Then
                    If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                        cntl.Text = 0
                    Else
                        cntl.Text = ""
                    End If
                End If
            ElseIf TypeOf cntl Is CheckBox Then
                ' Check boxes are always unchecked, whatever their Tag.
                myCheckbox = cntl
                myCheckbox.CheckState = CheckState.Unchecked
            ElseIf TypeOf cntl Is RadioButton Then
                myRadioButton = cntl
                ' Only radio buttons with a Tag are unchecked; untagged ones keep their state.
                If myRadioButton.Tag <> "" Then
                    myRadioButton.Checked = False
                End If
            End If

        Catch ex As Exception
            ' The error is shown and swallowed, so Clear_Form goes on to the next control.
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Resets the controls on every tab page. Only direct children of a control whose type name is
    ''' exactly "GroupBox" are visited; any other container is passed to clear as a whole, matches
    ''' no branch, and its contents stay as they are.
    ''' </summary>
    Private Sub Clear_Form()

        Try
            For i As Integer = 0 To TabControl1.TabPages.Count - 1
                For Each obj As Object In TabControl1.TabPages(i).Controls
                    If TypeName(obj) = "GroupBox" Then
                        For Each CntlChild As Object In obj.Controls
                            clear(CntlChild)
                        Next
                    Else
                        clear(obj)
                    End If
                Next
            Next

        Catch ex As Exception
            ' Reached only by errors raised while walking the controls, since clear handles its
            ' own; such an error stops the rest of the walk.
            MsgBox(ex.Message)
        End Try

    End Sub
#End Region
End Class
