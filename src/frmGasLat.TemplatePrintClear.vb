' Loads the form's input controls from a template data row, resets them to their defaults, and
' prints the first tab page. Each control's Tag names its column or lookup, and an optional
' leading character changes how it is handled. getDataTemplate fills one control from a row, clear
' resets one control, and Clear_Form walks every tab page calling clear. The print menu items
' drive PrintDocument1, whose page handler captures TabPage1 as an image. The form fields combo,
' comboBox_, myCheckbox and myRadioButton are reused as scratch casts by both routines.
Imports System.Drawing.Printing
Imports Catfood.Shapefile
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.ToolTips
Imports GoogleDirectionsApi
Imports Newtonsoft.Json.Linq
Imports System.IO.TextWriter

Partial Public Class frmGasLat
    Inherits Syncfusion.Windows.Forms.MetroForm


    ''' <summary>
    ''' A leading "#" or "%" is stripped to get the column name, so Tag "#QTY" reads column QTY. For
    ''' a combo box, "#" sets SelectedIndex and "%" sets Text. Null values fall back through NZ to 0
    ''' or an empty string.
    ''' </summary>
    Public Sub getDataTemplate(cntl As Control, Dr_template As DataRow)
        Try
            If TypeOf cntl Is ComboDORVANEX Then
                combo = DirectCast(cntl, ComboDORVANEX)
                combo.SelectedValue = If(IsDBNull(Dr_template(combo.Tag)), 0, Dr_template(combo.Tag))
            ElseIf TypeOf cntl Is ComboBox Then
                comboBox_ = DirectCast(cntl, ComboBox)
                If Strings.Left(cntl.Tag, 1) = "#" Then
                    comboBox_.SelectedIndex = NZ(Dr_template(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)
                ElseIf Strings.Left(cntl.Tag, 1) = "%" Then
                    comboBox_.Text = NZ(Dr_template(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), "")
                Else
                    comboBox_.SelectedIndex = NZ(Dr_template(comboBox_.Tag), 0)
                End If
            ElseIf TypeOf cntl Is TextBox Then
                ' An empty Tag or a bare "#" skips the box. A "#" box takes any non-null value,
                ' while an unprefixed box also ignores blank or whitespace values, so its current
                ' text stays.
                If cntl.Tag <> "" And cntl.Tag <> "#" Then
                    If Strings.Left(cntl.Tag, 1) = "#" Then
                        If Not IsDBNull(Dr_template(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1))) = True Then
                            cntl.Text = Dr_template(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1))
                        End If
                    Else
                        If Not IsDBNull(Dr_template(cntl.Tag)) = True And NZ(Dr_template(cntl.Tag), "").ToString.Trim.Length <> 0 Then
                            cntl.Text = Dr_template(cntl.Tag)
                        End If
                    End If
                End If
            ElseIf TypeOf cntl Is CheckBox Then
                myCheckbox = DirectCast(cntl, CheckBox)
                ' The box is checked only when the column equals 1; null or any other value leaves
                ' it unchecked.
                If NZ(Dr_template(myCheckbox.Tag), 0) = 1 Then
                    myCheckbox.CheckState = CheckState.Checked
                Else
                    myCheckbox.CheckState = CheckState.Unchecked
                End If
            ElseIf TypeOf cntl Is RadioButton Then
                myRadioButton = DirectCast(cntl, RadioButton)
                If myRadioButton.Tag <> "" Then
                    ' A Tag starting with "*" leaves the radio button as it is.
                    If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then
                        Return
                    Else
                        If NZ(Dr_template(myRadioButton.Tag), 0) = 1 Then
                            myRadioButton.Checked = True
                        Else
                            myRadioButton.Checked = False
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any exception, such as a Tag naming a column the row lacks, is shown with the Tag
            ' appended, and the control keeps its old value.
            MsgBox(ex.Message & cntl.Tag)
        End Try
    End Sub
    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Me.BackColor = Color.White
        ' Only TabPage1's client area is drawn, at a fixed 20,20 offset. HasMorePages is never
        ' set, so every print job is one page.
        Using bmp As Bitmap = New Bitmap(TabPage1.ClientRectangle.Width, TabPage1.ClientRectangle.Height)
            TabPage1.DrawToBitmap(bmp, TabPage1.ClientRectangle)
            e.Graphics.DrawImage(bmp, 20, 20)
        End Using
        ' The form colour is reset to WhiteSmoke whatever it was before printing.
        Me.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Try
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem.Click
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub


    Private Sub PageSetupToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles PageSetupToolStripMenuItem.Click
        With PageSetupDialog1
            ' The dialog opens on the document's current defaults, and they are replaced only when
            ' the user confirms with OK.
            .PageSettings = PrintDocument1.DefaultPageSettings
        End With
        Try

            If PageSetupDialog1.ShowDialog = DialogResult.OK Then
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub OnePAGER_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' This flag is cleared even when the user cancels the close.
        IS_THIS_A_TACTIC = False
        If is_Dirty Then
            Dim iReply As MsgBoxResult = MsgBox("There is unsaved changes, you want to leave?", MsgBoxStyle.YesNo, "Some Changed")

            If iReply = MsgBoxResult.No Then
                e.Cancel = True
            Else

            End If
        Else
        End If
    End Sub

    Public Sub clear(cntl As Object)
        If TypeOf (cntl) Is ComboDORVANEX Then
            combo = DirectCast(cntl, ComboDORVANEX)
            If combo.DataSource Is Nothing Then
            Else
                combo.DataSource.Clear()
            End If
            With Utilities.tabComboDORVANEX.DefaultView.Table.DefaultView
                ' Only lookup rows whose group matches this combo's LookUp are loaded. If none
                ' match, the combo stays empty because its data source was already cleared.
                .RowFilter = "[LK_GRP_NAME] = '" & combo.LookUp & "'"
                If .Count > 0 Then
                    Utilities.FillComboBox(combo, .ToTable, False, "")
                    ' A blank Tag leaves the refilled combo with no forced selection.
                    If combo.Tag <> "" Then
                        combo.SelectedIndex = 0
                    End If
                End If
            End With
        ElseIf TypeOf (cntl) Is ComboBox Then
            comboBox_ = DirectCast(cntl, ComboBox)
            If Strings.Left(cntl.Tag, 1) = "#" Then
                comboBox_.Items.Clear()
                comboBox_.Items.AddRange(DLookup_Array(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)))
            ElseIf Strings.Left(cntl.Tag, 1) = "%" Then
            Else
                comboBox_ = DirectCast(cntl, ComboBox)
                comboBox_.Items.Clear()
                comboBox_.Items.AddRange(DLookup_Array(comboBox_.Tag))
            End If
            ' This runs for all three prefixes, so every plain combo box needs at least one item
            ' after refilling.
            comboBox_.SelectedIndex = 0
        ElseIf TypeOf (cntl) Is TextBox Then
            If Strings.Left(cntl.Tag, 1) = "#" Then
                ' A "#" text box is numeric, so it resets to 0 rather than an empty string.
                cntl.Text = 0
            Else
                cntl.Text = ""
            End If
        ElseIf TypeOf (cntl) Is CheckBox Then
            myCheckbox = DirectCast(cntl, CheckBox)
            myCheckbox.CheckState = CheckState.Unchecked
        ElseIf TypeOf (cntl) Is RadioButton Then
            myRadioButton = DirectCast(cntl, RadioButton)
            myRadioButton.Checked = False
        End If

    End Sub

    Private Sub Clear_Form()
        ' Only controls directly on a tab page, or directly inside a control whose type name is
        ' exactly "GroupBox", are reset. Other containers are passed to clear as a whole, and it
        ' leaves them unchanged.
        For I = 0 To TabControl1.TabPages.Count - 1
            For Each cntl In TabControl1.TabPages(I).Controls
                If TypeName(cntl) = "GroupBox" Then
                    For Each ctrlGroupBox In cntl.Controls
                        clear(ctrlGroupBox)
                    Next
                Else
                    clear(cntl)
                End If
            Next

        Next
    End Sub



End Class
