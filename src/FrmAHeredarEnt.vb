' Base form for data-entry screens whose subclasses override Save, Salir and Report, which the
' Save, Exit and Report buttons call. ModifyBindingNavigator switches between a read-only browsing
' layout and an editing layout, depending on whether the title starts with "View". The Save button
' moves focus through the controls so each one's lose-focus validation runs, and it doubles single
' quotes in CuadroDeTexto text while Save runs. The ParaSave flag, shared with the txtTodoCorrecto
' colour handler, is set for the whole save so that handler leaves focus alone.
Imports System.Collections.Generic

Public Class FrmAHeredarEnt
    ''' <summary>
    ''' Does nothing here; subclasses put their saving here, and butSave_Click calls it only after
    ''' every focus check has passed.
    ''' </summary>
    Public Overridable Sub Save()


    End Sub
    ''' <summary>
    ''' Closing is the default exit, and subclasses may override it to add steps before calling
    ''' Close.
    ''' </summary>
    Public Overridable Sub Salir()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Does nothing here; subclasses supply the report, and butReport runs it.
    ''' </summary>
    Public Overridable Sub Report()

    End Sub
    ''' <summary>
    ''' True only while butSave_Click runs, so txtTodoCorrecto_BackColorChanged does not pull focus
    ''' to the TabIndex 1 control partway through a save.
    ''' </summary>
    Private ParaSave As Boolean = False
    Public Posicion As Integer
    ''' <summary>
    ''' The title must be at least four characters long, because Substring(0, 4) throws on a shorter
    ''' one. A "View..." title disables input controls and shows the navigation items without Save.
    ''' Any other title hides navigation and shows Save.
    ''' </summary>
    Public Sub ModifyBindingNavigator()
        ' If i am in show mode the binding navigator must be in move mode
        If Me.Text.Substring(0, 4) = "View" Then
            ' Matching uses TypeName strings, so a control is disabled only when its exact class
            ' name is listed. Nested controls are reached only one level inside a GroupBox.
            For Each mycontrol As Control In Me.Controls
                If TypeName(mycontrol) = "MeTextBox" Then mycontrol.Enabled = False
                If TypeName(mycontrol) = "MeTextBox" Then mycontrol.Enabled = False
                If TypeName(mycontrol) = "MeComboBox" Then mycontrol.Enabled = False
                If TypeName(mycontrol) = "TextBox" Then mycontrol.Enabled = False
                If TypeName(mycontrol) = "ComboBox" Then mycontrol.Enabled = False
                If TypeName(mycontrol) = "RichTextBox" Then mycontrol.Enabled = False
                If TypeName(mycontrol) = "DateTimePicker" Then mycontrol.Enabled = False
                If TypeName(mycontrol) = "CheckBox" Then mycontrol.Enabled = False
                If TypeName(mycontrol) = "DomainUpDown" Then mycontrol.Enabled = False
                If TypeName(mycontrol) = "Button" Then mycontrol.Enabled = False

                If TypeName(mycontrol) = "GroupBox" Then
                    For Each mycontrol2 As Control In mycontrol.Controls
                        If TypeName(mycontrol2) <> "Label" Then mycontrol2.Enabled = False

                    Next
                End If

            Next
            'binding navigator

            Me.BindingNavigatorMoveFirstItem.Visible = True
            Me.BindingNavigatorMovePreviousItem.Visible = True
            Me.BindingNavigatorSeparator.Visible = True
            Me.BindingNavigatorPositionItem.Visible = True
            Me.BindingNavigatorCountItem.Visible = True
            Me.BindingNavigatorSeparator1.Visible = True
            Me.BindingNavigatorMoveNextItem.Visible = True
            Me.BindingNavigatorMoveLastItem.Visible = True
            Me.BindingNavigatorSeparator2.Visible = True
            Me.butSave.Visible = False
            Me.butSalir.Visible = True


        Else
            ' else make the binding mode

            Me.BindingNavigatorMoveFirstItem.Visible = False
            Me.BindingNavigatorMovePreviousItem.Visible = False
            Me.BindingNavigatorSeparator.Visible = False
            Me.BindingNavigatorPositionItem.Visible = False
            Me.BindingNavigatorCountItem.Visible = False
            Me.BindingNavigatorSeparator1.Visible = False
            Me.BindingNavigatorMoveNextItem.Visible = False
            Me.BindingNavigatorMoveLastItem.Visible = False
            Me.BindingNavigatorSeparator2.Visible = False
            Me.butSave.Visible = True
            Me.butSalir.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Copies layout, style and permission properties from grillaRef onto grilla so a new grid
    ''' looks like an existing one. Columns, rows and data source are not among the copied
    ''' properties.
    ''' </summary>
    Public Sub assemblyGridPredefinida(ByVal grillaRef As DataGridView, ByRef grilla As DataGridView)


        With grilla

            .AllowUserToAddRows = grillaRef.AllowUserToAddRows
            .AllowUserToDeleteRows = grillaRef.AllowUserToDeleteRows
            .AllowUserToOrderColumns = grillaRef.AllowUserToOrderColumns
            .AllowUserToResizeColumns = grillaRef.AllowUserToResizeColumns
            .AllowUserToResizeRows = grillaRef.AllowUserToResizeRows
            .AlternatingRowsDefaultCellStyle = grillaRef.AlternatingRowsDefaultCellStyle
            .AutoGenerateColumns = grillaRef.AutoGenerateColumns
            .AutoSize = grillaRef.AutoSize
            .AutoSizeColumnsMode = grillaRef.AutoSizeColumnsMode
            .AutoSizeRowsMode = grillaRef.AutoSizeRowsMode
            .BackgroundColor = grillaRef.BackgroundColor
            .BorderStyle = grillaRef.BorderStyle
            .CellBorderStyle = grillaRef.CellBorderStyle
            .ClipboardCopyMode = grillaRef.ClipboardCopyMode
            .ColumnHeadersBorderStyle = grillaRef.ColumnHeadersBorderStyle
            .ColumnHeadersDefaultCellStyle = grillaRef.ColumnHeadersDefaultCellStyle
            .ColumnHeadersHeight = grillaRef.ColumnHeadersHeight
            .ColumnHeadersHeightSizeMode = grillaRef.ColumnHeadersHeightSizeMode
            .ColumnHeadersVisible = grillaRef.ColumnHeadersVisible
            .DefaultCellStyle = grillaRef.DefaultCellStyle
            ' Example: when grillaRef is disabled on an enabled form, grilla is disabled. When
            ' grillaRef is enabled, grilla is enabled whatever the form's state.
            .Enabled = grillaRef.Enabled OrElse Not grillaRef.FindForm().Enabled ' Mono disables the owner's form while this dialog is up (.NET keeps its Enabled)
            .Font = grillaRef.Font
            .ForeColor = grillaRef.ForeColor
            .GridColor = grillaRef.GridColor
            .MaximumSize = grillaRef.MaximumSize
            .MinimumSize = grillaRef.MinimumSize
            .MultiSelect = grillaRef.MultiSelect
            .RowHeadersBorderStyle = grillaRef.RowHeadersBorderStyle
            .RowHeadersDefaultCellStyle = grillaRef.RowHeadersDefaultCellStyle
            .RowHeadersVisible = grillaRef.RowHeadersVisible
            .RowHeadersWidth = grillaRef.RowHeadersWidth
            .RowHeadersWidthSizeMode = grillaRef.RowHeadersWidthSizeMode
            .RowsDefaultCellStyle = grillaRef.RowsDefaultCellStyle
            .ScrollBars = grillaRef.ScrollBars
        End With
    End Sub



    Private Sub butSalir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butSalir.Click
        Salir()
    End Sub

    ''' <summary>
    ''' Walks the top-level controls in collection order. A control that refuses focus aborts the
    ''' save, and the texts are restored first.
    ''' </summary>
    Private Sub butSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butSave.Click
        Dim mycontrol As Control
        ' Maps each CuadroDeTexto to its text before quote doubling, so every exit path can put
        ' back what the user typed.
        Dim originales As New Dictionary(Of Control, String)


        ParaSave = True

        ' i have to do this for to run the events of losing focus

        For Each mycontrol In Me.Controls

            ' Focusing each selectable control in turn makes the previous one lose focus and run its
            ' validation. If validation keeps focus elsewhere, Focused stays False and the save
            ' ends with nothing saved.
            If mycontrol.CanSelect And TypeName(mycontrol) <> "RadioButton" Then
                mycontrol.Focus()

                ' Doubling happens after Focus, so the previous control's validation sees
                ' unchanged text. Example: O'Neil becomes O''Neil while Save runs and is restored
                ' afterwards.
                If TypeName(mycontrol) = "CuadroDeTexto" Then
                    originales(mycontrol) = mycontrol.Text
                    mycontrol.Text = Replace(mycontrol.Text, "'", "''")
                End If

                If Not mycontrol.Focused Then
                    ' Restores the texts changed so far before returning, so a refused save leaves
                    ' the fields as typed.
                    RestaurarTextos(originales)
                    ParaSave = False
                    Exit Sub
                End If


            End If


            ' Inside a GroupBox, only CuadroDeTexto children that are visible and enabled are
            ' focused and quote-doubled. Other children are not focused, so their validation does
            ' not run here.
            If TypeName(mycontrol) = "GroupBox" Then
                For Each mycontrol2 As Control In mycontrol.Controls

                    If mycontrol2.Visible And mycontrol2.Enabled And TypeName(mycontrol) <> "RadioButton" Then

                        If TypeName(mycontrol2) = "CuadroDeTexto" Then
                            mycontrol2.Focus()
                            originales(mycontrol2) = mycontrol2.Text
                            mycontrol2.Text = Replace(mycontrol2.Text, "'", "''")
                            If Not mycontrol2.Focused Then
                                RestaurarTextos(originales)
                                ParaSave = False
                                Exit Sub
                            End If
                        End If
                    End If
                Next

            End If

        Next

        ' Taking focus from the last control runs its validation. Save runs only if
        ' txtTodoCorrecto then holds focus, otherwise the method just restores the texts.
        txtTodoCorrecto.Focus()
        If txtTodoCorrecto.Focused Then
            Save()
        End If

        ' Runs whether or not Save ran, so Save sees the doubled quotes while the user sees the
        ' originals afterwards. ParaSave is cleared last.
        RestaurarTextos(originales)
        ParaSave = False
    End Sub

    Private Sub RestaurarTextos(ByVal originales As Dictionary(Of Control, String))
        For Each par As KeyValuePair(Of Control, String) In originales
            ' Skips disposed controls, for example ones that Save closed or removed, because
            ' setting Text on them would fail.
            If Not par.Key.IsDisposed Then par.Key.Text = par.Value
        Next
    End Sub

    ''' <summary>
    ''' Outside a save, a colour change on txtTodoCorrecto focuses the first top-level control whose
    ''' TabIndex is 1. If no such control exists, nothing moves.
    ''' </summary>
    Private Sub txtTodoCorrecto_BackColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtTodoCorrecto.BackColorChanged
        'if error color change then set the focus in that control
        Dim mycontrol As Control

        If ParaSave = False Then
            For Each mycontrol In Me.Controls
                If mycontrol.TabIndex = 1 Then
                    mycontrol.Focus()
                    Exit Sub
                End If

            Next
        End If
    End Sub

    Private Sub butReport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butReport.Click
        Report()
    End Sub

    Private Sub FrmAHeredarEnt_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub chbBigFont_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chbBigFont.CheckedChanged
        'chequear que si es verdadero la forma completa agrandar el fuente
        If chbBigFont.Checked = True Then
            ' Replacing the form's Font keeps the family and changes only the size: 12.5 points
            ' when checked and 8.5 when unchecked. Child controls that do not set their own Font
            ' take the form's font.
            Me.Font = New Drawing.Font(Me.Font.FontFamily, 12.5, GraphicsUnit.Point)
        Else
            Me.Font = New Drawing.Font(Me.Font.FontFamily, 8.5, GraphicsUnit.Point)
        End If
    End Sub
End Class
