Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.Printing

Partial Public Class frmGASluanda_Survey
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Only TabPage1 is printed, as one bitmap drawn at offset 20,20. The form's back colour is
    ''' white during the capture and WhiteSmoke afterwards. HasMorePages is never set, so each job
    ''' prints a single page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Me.BackColor = Color.White

        Dim printBmp As New Bitmap(TabPage1.ClientRectangle.Width, TabPage1.ClientRectangle.Height)

        'use the "drawtobitmap" to send a Control to the intance of a Bmp 
        TabPage1.DrawToBitmap(printBmp, TabPage1.ClientRectangle)

        e.Graphics.DrawImage(printBmp, 20, 20)
        printBmp.Dispose()
        Me.BackColor = Color.WhiteSmoke

    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Try

            PrintPreviewDialog1.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs)
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PageSetupToolStripMenuItem_Click_1(sender As Object, e As EventArgs)
        ' The dialog starts from the current defaults, so Cancel changes nothing. OK copies the
        ' chosen settings back, so later previews and prints use them.
        With PageSetupDialog1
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


    Private Sub OnePAGER_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    ''' <summary>
    ''' Resets one control for a new entry, following the same Tag conventions getData uses to load
    ''' it. Lookup combos are refilled, "#" combos reload the list named after the "#", text boxes
    ''' become 0 or empty, and check boxes and plain radio buttons are cleared.
    ''' </summary>
    Public Sub clear(ByVal cntl As Object)
        If TypeOf cntl Is ComboDORVANEX Then
            combo = cntl
            If combo.DataSource IsNot Nothing Then combo.DataSource.Clear()
            Dim dtable As DataView
            dtable = tabComboDORVANEX.DefaultView.Table.DefaultView
            ' The group name is concatenated into the filter, and the filter stays set on the
            ' table's shared default view after this call.
            dtable.RowFilter = "[LK_GRP_NAME] = '" & combo.LookUp & "'"
            If dtable.Count > 0 Then
                FillComboBox(combo, dtable.ToTable, False, "")
                If combo.Tag <> "" Then combo.SelectedIndex = -1
            End If

        ElseIf TypeOf cntl Is ComboBox Then

            comboBox_ = cntl
            If Microsoft.VisualBasic.Left(CType(cntl, Object).Tag, 1) = "#" Then
                comboBox_.Items.Clear()
                comboBox_.Items.AddRange(DLookup_Array(Microsoft.VisualBasic.Right(CType(cntl, Object).Tag, Len(CType(cntl, Object).Tag) - 1)))
            ElseIf Microsoft.VisualBasic.Left(CType(cntl, Object).Tag, 1) = "%" Then

            Else
                comboBox_ = cntl
                comboBox_.Items.Clear()
                comboBox_.Items.AddRange(DLookup_Array(comboBox_.Tag))
            End If
            ' Every plain combo, including the "%" kind whose list is left as it is, is then set
            ' to entry 0.
            comboBox_.SelectedIndex = 0
        ElseIf TypeOf cntl Is TextBox Then
            Dim textBox As TextBox
            textBox = cntl
            If Microsoft.VisualBasic.Left(textBox.Tag, 1) = "#" Then 'campos númericos
                ' Coordinate boxes get 0 and the text keyboard, and other "#" boxes get 0 and the
                ' numeric keyboard. All remaining text boxes are emptied and get the text
                ' keyboard.
                If textBox.Tag.ToString.ToUpper = "#LATY_NUM" Or textBox.Tag.ToString.ToUpper = "#LONX_NUM" Then
                    textBox.Text = 0
                    ' cargoUnavez becomes True at the end of Clear_Form. Keyboard handlers are
                    ' therefore attached only during the first pass, so a click never opens the
                    ' keyboard twice.
                    If Not cargoUnavez Then AddHandler textBox.MouseClick, AddressOf txtTecladoMouseClick
                Else
                    textBox.Text = 0
                    If Not cargoUnavez Then AddHandler textBox.MouseClick, AddressOf txtTecladoNumericoMouseClick
                End If
            Else
                cntl.Text = ""
                If Not cargoUnavez Then AddHandler textBox.MouseClick, AddressOf txtTecladoMouseClick
            End If

        ElseIf TypeOf cntl Is GroupBox Then
            Dim oControl As Object
            For Each oControl In cntl.Controls
                If TypeOf oControl Is RadioButtonDORVANEX Then
                    radioDORVANEX = oControl
                    If radioDORVANEX.BCGfield.Length > 0 Then
                        ' Inside a group, a RadioButtonDORVANEX is checked when the current
                        ' record's BCGfield value (null read as 0) equals its Tag. The other
                        ' buttons are not changed here.
                        If Class1.NZ(dr(radioDORVANEX.BCGfield), 0) = radioDORVANEX.Tag Then
                            radioDORVANEX.Checked = True
                        End If
                    End If
                End If
            Next

        ElseIf TypeOf cntl Is CheckBox Then
            myCheckbox = cntl
            myCheckbox.CheckState = CheckState.Unchecked
        ElseIf TypeOf cntl Is RadioButton Then
            myRadioButton = cntl
            myRadioButton.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Controls directly inside a GroupBox on a page are passed to clear one by one. clear's own
    ''' GroupBox branch therefore sees only groups nested a level deeper.
    ''' </summary>
    Private Sub Clear_Form()
        Dim tab As Integer
        For tab = 0 To TabControl1.TabPages.Count - 1
            For Each cntl In TabControl1.TabPages(tab).Controls
                If TypeName(cntl) = "GroupBox" Then
                    For Each GrBox As Object In cntl.Controls
                        clear(GrBox)
                    Next
                Else
                    clear(cntl)
                End If
            Next
        Next
        Me.cargoUnavez = True
    End Sub
    ''' <summary>
    ''' Appends "FIELD=value, " for one control to Update_Str, which is passed ByRef so the caller
    ''' sees the growing statement. For most control kinds it also writes the same value into dr. An
    ''' error is shown with the control's Tag, and False is returned so Save_Attributes_to_OUTL1
    ''' stops.
    ''' </summary>
    Public Function setData(ByRef Update_Str As String, ByVal cntl As Object) As Boolean
        Try
            If TypeOf cntl Is ComboDORVANEX Then
                combo = cntl
                Update_Str = Update_Str & combo.Tag & "=" & Isnothing(combo.SelectedValue, 0) & ", "
                dr.Item(combo.Tag) = Isnothing(combo.SelectedValue, 0)
            ElseIf TypeOf cntl Is ComboBox Then
                comboBox_ = cntl
                If Microsoft.VisualBasic.Left(CType(cntl, Object).Tag, 1) = "#" Then
                    ' A "#" combo stores its position rather than its text, matching getData, so
                    ' choosing the third entry appends "NAME=2, ".
                    Update_Str = Update_Str & Microsoft.VisualBasic.Right(CType(cntl, Object).Tag, Len(CType(cntl, Object).Tag) - 1) & "=" & comboBox_.SelectedIndex & ", "
                    dr(Microsoft.VisualBasic.Right(CType(cntl, Object).Tag, Len(CType(cntl, Object).Tag) - 1)) = comboBox_.SelectedIndex
                ElseIf Microsoft.VisualBasic.Left(CType(cntl, Object).Tag, 1) = "%" Then
                    ' The SQL gets the text in double quotes with any inner double quote doubled,
                    ' while dr gets it trimmed and uppercased.
                    Update_Str = Update_Str & Microsoft.VisualBasic.Right(CType(cntl, Object).Tag, Len(CType(cntl, Object).Tag) - 1) & "=" & Chr(34) & Microsoft.VisualBasic.Replace(comboBox_.Text, Chr(34), Chr(34) & Chr(34)) & Chr(34) & ", "
                    dr(Microsoft.VisualBasic.Right(CType(cntl, Object).Tag, Len(CType(cntl, Object).Tag) - 1)) = comboBox_.Text.Trim.ToUpper
                Else
                    Update_Str = Update_Str & CType(cntl, Object).Tag & "=" & Chr(34) & CType(cntl, Object).Text & Chr(34) & ", "
                    dr.Item(CType(cntl, Object).Tag) = comboBox_.Text
                End If

            ElseIf TypeOf cntl Is TextBox Then
                ' LAST_MODIFIED is skipped because Save_Attributes_to_OUTL1 appends that column
                ' itself with the save date.
                If cntl.tag <> "LAST_MODIFIED" Then
                    If CType(cntl, Object).Tag <> "" Then

                        If Microsoft.VisualBasic.Left(CType(cntl, Object).Tag, 1) = "#" Then
                            ' A blank "#" box is saved as 0. Str adds a leading space for
                            ' non-negative numbers, so "12" becomes "NAME= 12, ".
                            Update_Str = Update_Str & Microsoft.VisualBasic.Right(CType(cntl, Object).Tag, Len(CType(cntl, Object).Tag) - 1) & "=" & Str(IIf(IsDBNull(CType(cntl, Object).Text) Or CType(cntl, Object).Text.trim = "", 0, CType(cntl, Object).Text)) & ", "
                            dr(Microsoft.VisualBasic.Right(CType(cntl, Object).Tag, Len(CType(cntl, Object).Tag) - 1)) = Str(IIf(IsDBNull(CType(cntl, Object).Text) Or CType(cntl, Object).Text.trim = "", 0, CType(cntl, Object).Text))

                        Else

                            ' Text fields are wrapped in double quotes with inner quotes doubled,
                            ' so A"B is written as "A""B". dr gets the trimmed, uppercased text.
                            Update_Str = Update_Str & CType(cntl, Object).Tag & "=" & Chr(34) & Microsoft.VisualBasic.Replace(CType(cntl, Object).Text, Chr(34), Chr(34) & Chr(34)) & Chr(34) & ", "
                            dr.Item(CType(cntl, Object).Tag) = (CType(cntl, Object).Text).Trim.ToUpper

                        End If
                    End If
                End If

            ElseIf TypeOf cntl Is CheckBox Then
                myCheckbox = cntl
                If myCheckbox.CheckState = CheckState.Checked Then
                    ' Checked saves 1, and every other state, including indeterminate, saves 0.
                    Update_Str = Update_Str & myCheckbox.Tag & "=1" & ", "
                    dr.Item(myCheckbox.Tag) = 1
                Else
                    dr.Item(myCheckbox.Tag) = 0
                    Update_Str = Update_Str & myCheckbox.Tag & "=0" & ", "
                End If

            ElseIf TypeOf cntl Is GroupBox Then
                Dim oControl As Object
                For Each oControl In cntl.Controls
                    If TypeOf oControl Is RadioButtonDORVANEX Then
                        radioDORVANEX = oControl
                        ' Only a checked button with a BCGfield adds "BCGfield=Tag, ". With none
                        ' checked, the field is left out of the statement, and dr is not updated
                        ' in this branch.
                        If radioDORVANEX.BCGfield.Length > 0 And radioDORVANEX.Checked Then Update_Str = Update_Str & radioDORVANEX.BCGfield & "=" & radioDORVANEX.Tag & ", "
                    End If
                Next
            ElseIf TypeOf cntl Is RadioButtonDORVANEX Then
                radioDORVANEX = cntl
                If radioDORVANEX.BCGfield.Length > 0 And radioDORVANEX.Checked Then Update_Str = Update_Str & radioDORVANEX.BCGfield & "=" & radioDORVANEX.Tag & ", "

            ElseIf TypeOf cntl Is RadioButton Then
                myRadioButton = cntl
                If myRadioButton.Tag <> "" Then
                    If myRadioButton.Tag.ToString.Substring(0, 1) <> "" Then
                        If myRadioButton.Checked Then
                            Update_Str = Update_Str & myRadioButton.Tag & "=1" & ", "
                            dr.Item(myRadioButton.Tag) = 1
                        Else
                            dr.Item(myRadioButton.Tag) = 0
                            Update_Str = Update_Str & myRadioButton.Tag & "=0" & ", "
                        End If
                    Else

                        Exit Function
                    End If
                End If
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.Message & vbCr & "In the field: " & cntl.tag)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Builds and runs one UPDATE per tab page from its controls' Tags. With outl True it updates
    ''' OUTL where ID matches dr("ID"). Otherwise it updates OUTL_HISTORIC where ID matches and
    ''' Fecha equals fecha as formatted by AssembleDateTime.
    ''' </summary>
    Public Function Save_Attributes_to_OUTL1(ByVal outl As Boolean, ByVal fecha As Date) As Boolean

        Try

            Me.Cursor = Cursors.WaitCursor
            Dim Update_Str As String = ""

            Dim tab As Integer

            For tab = 0 To TabControl1.TabPages.Count - 1
                If outl Then
                    ' The statement restarts for each page, so every page's fields go into their
                    ' own UPDATE.
                    Update_Str = "Update OUTL Set "
                Else
                    Update_Str = "Update OUTL_HISTORIC Set "
                End If
                For Each cntl In TabControl1.TabPages(tab).Controls
                    If TypeName(cntl) = "GroupBox" Then
                        For Each GrBox As Object In cntl.Controls
                            If Not setData(Update_Str, GrBox) Then
                                ' Returning here leaves the UPDATEs of earlier pages already
                                ' executed.
                                Return False
                            End If
                        Next
                    Else

                        If Not setData(Update_Str, cntl) Then
                            Return False
                        End If

                    End If

                Next

                ' Each setData leaves a trailing ", ", and this closing pair of columns follows
                ' it. Even a page with no tagged fields therefore yields a complete list. The
                ' brand text is uppercased and has its quotes doubled.
                Update_Str = Update_Str & " P2_BR_NAME=" & Chr(34) & Microsoft.VisualBasic.Replace(UCase(cboGASBrand.Text), Chr(34), Chr(34) & Chr(34)) & Chr(34) & " , LAST_MODIFIED=" & Chr(34) & AssembleDateTime(fecha) & Chr(34) & " "

                If outl Then
                    Update_Str = Update_Str & " Where ID=" & dr("ID")
                Else
                    ' The historic row is matched on the same AssembleDateTime text that is
                    ' written to LAST_MODIFIED.
                    Update_Str = Update_Str & " Where ID=" & dr("ID") & " and Fecha='" & AssembleDateTime(fecha) & "'"
                End If
                BD.QueryUpdate(Update_Str)

            Next
            Me.Cursor = Cursors.Default

            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        Finally
            ' Finally restores the cursor even on the early Return False paths inside the loop.
            Me.Cursor = Cursors.Default
        End Try
    End Function
End Class
