' Copies a template DataRow into the form's controls and resets those controls to their defaults.
' In both cases each control's Tag names the source column or lookup, with a leading "#", "%" or
' "*" picking a variant. Both also reuse the shared fields combo, comboBox_, myCheckbox and
' myRadioButton as typed handles for the control being handled. Clear_Form walks every tab page,
' going one GroupBox level deep, and calls clear on each control. The rest of the file prints
' TabPage1 as a bitmap and asks before closing when is_Dirty is set.
Imports Syncfusion.Windows.Forms
Imports System.Data.SqlClient

Partial Public Class frmGasLatNew2planner
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Call once per control. For a ComboBox, a "#" Tag means the column holds the SelectedIndex
    ''' and "%" means it holds the text; for example, Tag "#Status" reads column "Status" into
    ''' SelectedIndex.
    ''' </summary>
    Public Sub getDataTemplate(ByVal cntl As Control, ByVal Dr_template As DataRow)
        Try
            ' Tested ahead of ComboBox, so a control matching both takes the SelectedValue path.
            If TypeOf cntl Is ComboDORVANEX Then
                combo = cntl
                ' A DBNull column gives SelectedValue 0.
                combo.SelectedValue = If(IsDBNull(Dr_template(combo.Tag)), 0, Dr_template(combo.Tag))
            ElseIf TypeOf cntl Is ComboBox Then
                comboBox_ = cntl
                If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                    comboBox_.SelectedIndex = Class1.NZ(Dr_template(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)

                ElseIf Microsoft.VisualBasic.Left(cntl.Tag, 1) = "%" Then
                    comboBox_.Text = Class1.NZ(Dr_template(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)), "")
                Else

                    comboBox_.SelectedIndex = Class1.NZ(Dr_template(comboBox_.Tag), 0)
                End If
            ElseIf TypeOf cntl Is TextBox Then
                ' Skips an empty Tag and a lone "#", which would otherwise name an empty column.
                If cntl.Tag <> "" And cntl.Tag <> "#" Then

                    If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                        If Not IsDBNull(Dr_template(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1))) Then
                            cntl.Text = Dr_template(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1))
                        End If
                    Else
                        ' The text is overwritten only when the value is non-null and not blank
                        ' after trimming, so a whitespace value keeps the existing text.
                        Dim hasValue As Boolean = (Not IsDBNull(Dr_template(cntl.Tag)))
                        If hasValue And Class1.NZ(Dr_template(cntl.Tag), "").ToString.Trim.Length <> 0 Then
                            cntl.Text = Dr_template(cntl.Tag)
                        End If
                    End If
                End If
            ElseIf TypeOf cntl Is CheckBox Then
                myCheckbox = cntl
                ' Only a value equal to 1 checks the box; null, 0 and any other value uncheck it.
                If Class1.NZ(Dr_template(myCheckbox.Tag), 0) = 1 Then
                    myCheckbox.CheckState = CheckState.Checked
                Else
                    myCheckbox.CheckState = CheckState.Unchecked
                End If

            ElseIf TypeOf cntl Is RadioButton Then
                myRadioButton = cntl
                If myRadioButton.Tag <> "" Then
                    ' Radio buttons whose Tag starts with "*" are left unchanged.
                    If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then
                        Exit Sub
                    End If
                    If Class1.NZ(Dr_template(myRadioButton.Tag), 0) = 1 Then
                        myRadioButton.Checked = True
                    Else
                        myRadioButton.Checked = False
                    End If
                End If

            End If

        Catch ex As Exception
            ' Any failure, such as a Tag naming a missing column, shows the message with the Tag
            ' appended and skips only this control.
            MsgBox(ex.Message & cntl.Tag)
        End Try
    End Sub

    ''' <summary>
    ''' The form turns white while TabPage1 is captured, and the background is restored afterward.
    ''' The image is drawn at offset 20,20 as a single page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Me.BackColor = Color.White
        Dim bmp As New Bitmap(TabPage1.ClientRectangle.Width, TabPage1.ClientRectangle.Height)
        TabPage1.DrawToBitmap(bmp, TabPage1.ClientRectangle)
        e.Graphics.DrawImage(bmp, 20, 20)
        bmp.Dispose()
        Me.BackColor = Color.WhiteSmoke

    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Try
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PageSetupToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click

        With PageSetupDialog1
            ' Seeds the dialog with the current settings, so Cancel leaves PrintDocument1
            ' unchanged.
            .PageSettings = PrintDocument1.DefaultPageSettings
        End With
        Try
            If PageSetupDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub OnePAGER_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Cleared before the prompt, so it stays False even if the close is cancelled.
        IS_THIS_A_TACTIC = False
        If is_Dirty Then
            Dim result = MsgBox("There are unsaved changes. Do you want to leave?", MsgBoxStyle.YesNo, "Some Changed")
            Select Case result
                ' Only No cancels the close; Yes lets the form close and discards the changes.
                Case vbNo
                    e.Cancel = True
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Restores one control to its default. Lookup lists are reloaded rather than just deselected.
    ''' </summary>
    Public Sub clear(ByVal cntl As Object)
        If TypeOf cntl Is ComboDORVANEX Then
            combo = cntl
            If Not combo.DataSource Is Nothing Then
                ' Empties the existing bound data, then refills the combo from lookup rows whose
                ' LK_GRP_NAME equals the combo's LookUp.
                combo.DataSource.Clear()
            End If
            With Utilities.tabComboDORVANEX.DefaultView.Table.DefaultView
                .RowFilter = "[LK_GRP_NAME] = '" & combo.LookUp & "'"
                If .Count > 0 Then
                    Utilities.FillComboBox(combo, .ToTable(), False, "")
                    ' The first item is selected only when the Tag is not blank.
                    If combo.Tag <> "" Then
                        combo.SelectedIndex = 0
                    End If
                End If
            End With
        ElseIf TypeOf cntl Is ComboBox Then
            comboBox_ = cntl
            If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                comboBox_.Items.Clear()
                comboBox_.Items.AddRange(Utilities.DLookup_Array(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)))
            ElseIf Microsoft.VisualBasic.Left(cntl.Tag, 1) = "%" Then
            Else
                comboBox_ = cntl
                comboBox_.Items.Clear()
                comboBox_.Items.AddRange(Utilities.DLookup_Array(comboBox_.Tag))
            End If
            ' Every ComboBox branch, "%" included, ends with the first item selected.
            comboBox_.SelectedIndex = 0
        ElseIf TypeOf cntl Is TextBox Then
            If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                ' A numeric "#" text box resets to "0" rather than blank.
                cntl.Text = 0
            Else
                cntl.Text = ""
            End If

        ElseIf TypeOf cntl Is CheckBox Then
            myCheckbox = cntl
            myCheckbox.CheckState = CheckState.Unchecked

        ElseIf TypeOf cntl Is RadioButton Then
            myRadioButton = cntl
            myRadioButton.Checked = False
        End If
    End Sub
    Private Sub Clear_Form()

        ' Controls nested deeper than one GroupBox are not reached.
        For cnt As Integer = 0 To TabControl1.TabPages.Count - 1
            For Each cntl In TabControl1.TabPages(cnt).Controls
                If TypeName(cntl) = "GroupBox" Then
                    For Each cntl2 In cntl.Controls
                        clear(cntl2)
                    Next
                Else
                    clear(cntl)
                End If
            Next
        Next

    End Sub
End Class
