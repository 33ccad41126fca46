' Fills the controls on Panel1 from one database row and prints the panel as a picture, one page
' per record. setForm runs a query and keeps the first row in dr and dr2, then calls Fill_Form
' unless formEmpty is set. Fill_Form reads each control's Tag as a column name, shows the dr
' value, and colors the control blue with a tooltip when dr and dr2 differ. While printing, when
' dtPrintAll is set, each PrintPage call loads the next record through setForm, with IprintAll as
' the shared cursor, before drawing the panel.
Imports System.Drawing.Printing
Imports Syncfusion.Windows.Forms

Partial Public Class frmOnePAGER
    Inherits Syncfusion.Windows.Forms.MetroForm

    'IMPRESIÓN DE FORMATO
    Private Sub PrintDocument1_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' dtPrintAll switches to batch printing: each page first loads the record whose id is in
        ' the current row's first column.
        If dtPrintAll IsNot Nothing Then


            If IprintAll < dtPrintAll.Rows.Count Then
                ' With formEmpty, the query returns only a constant column and setForm skips
                ' Fill_Form, so the panel is printed with whatever it already shows.
                If formEmpty = True Then
                    setForm("SELECT 0 as ID from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll)(0))
                Else
                    setForm("SELECT * from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll)(0))
                End If
                ' Advancing before the check below means three rows load rows 0, 1 and 2 on pages
                ' one to three, leaving IprintAll at 3, so the third page ends the job.
                IprintAll += 1
            End If

            If IprintAll < dtPrintAll.Rows.Count Then
                e.HasMorePages = True
            Else
                e.HasMorePages = False
            End If


        End If


        ' The bitmap matches the panel's client size and is drawn 20 units from the page origin,
        ' then disposed once drawn.
        Dim b As New Bitmap(Panel1.ClientRectangle.Width, Panel1.ClientRectangle.Height)
        Panel1.DrawToBitmap(b, Panel1.ClientRectangle)
        e.Graphics.DrawImage(b, 20, 20)
        b.Dispose()
        Me.BackColor = Color.WhiteSmoke
    End Sub
    ''' <summary>
    ''' Any exception in the loop stops filling the remaining controls and is shown in a message
    ''' box.
    ''' </summary>
    Sub Fill_Form()
        Try
            '    'Remplazo de valores Null por cero, ('' PARA STRING) Y FORMATO DE NÚMEROS.
            For Each ctl As Object In Panel1.Controls
                ' These combos take their items from tabComboDORVANEX rows whose LK_GRP_NAME
                ' equals the control's LookUp value.
                If TypeOf (ctl) Is ZALLALIA.ComboDORVANEX Then
                    comboBCGa = CType(ctl, ZALLALIA.ComboDORVANEX)
                    If comboBCGa.DataSource Is Nothing Then
                    Else
                        comboBCGa.DataSource.Clear()
                    End If
                    Dim V As DataView = tabComboDORVANEX.DefaultView.Table.DefaultView
                    ' For LookUp "ZONE" the filter becomes [LK_GRP_NAME] = 'ZONE'.
                    V.RowFilter = "[" & "LK_GRP_NAME" & "] = '" & comboBCGa.LookUp & "'"

                    ' With no matching rows the combo gets no items, but the comparison below
                    ' still runs.
                    If V.Count > 0 Then
                        Utilities.FillComboBox(comboBCGa, V.ToTable, False)
                        If comboBCGa.Tag <> "" Then
                            comboBCGa.SelectedValue = IIf(IsDBNull(dr(comboBCGa.Tag)), 0, dr(comboBCGa.Tag))
                        End If
                    End If

                    If comboBCGa.Tag <> "" Then
                    Dim DataValueField = (Class1.NZ(dr(comboBCGa.Tag), 0))
                    Dim Dataval_num = (Class1.NZ(dr2(comboBCGa.Tag), 0))

                    ' When the values differ, the dr2 value is selected briefly to capture its
                    ' display text for the tooltip, then the dr value is restored; a null dr2
                    ' value gives the tooltip "NULL".
                    If DataValueField <> Dataval_num Then
                        If IsDBNull(dr2(comboBCGa.Tag)) Then
                            ToolTip1.SetToolTip(comboBCGa, "NULL")
                        Else

                            comboBCGa.SelectedValue = dr2(comboBCGa.Tag)
                            ToolTip1.SetToolTip(comboBCGa, comboBCGa.Text)
                        End If
                        If Not IsDBNull(dr2(comboBCGa.Tag)) Then ToolTip1.SetToolTip(comboBCGa, comboBCGa.Text)
                        comboBCGa.SelectedValue = IIf(IsDBNull((dr(comboBCGa.Tag))), 0, (dr(comboBCGa.Tag)))
                        comboBCGa.ForeColor = Color.Blue
                    End If
                    End If

                ElseIf TypeOf (ctl) Is ComboBox Then
                    ' For plain combos the stored value is used as an item index; the dr2 index is
                    ' selected first so combo.Text supplies the tooltip, then the dr index is
                    ' selected.
                    combo = CType(ctl, ComboBox)
                    combo.Items.Clear()
                    combo.Items.AddRange(Utilities.DLookup_Array(combo.Tag))
                    combo.SelectedIndex = (Class1.NZ(dr2(combo.Tag), 0))

                    If (Class1.NZ(dr(combo.Tag), 0)) <> (Class1.NZ(dr2(combo.Tag), 0)) Then
                        ToolTip1.SetToolTip(combo, combo.Text)
                        combo.ForeColor = Color.Blue
                    End If

                    combo.SelectedIndex = (Class1.NZ(dr(combo.Tag), 0))

                ElseIf TypeOf (ctl) Is TextBox Then
                    ' A leading "#" marks a numeric column, and the rest of the tag is the column
                    ' name, so "#AREA_NUM" reads AREA_NUM.
                    If Strings.Left(ctl.Tag, 1) = "#" Then

                        ' Coordinates are shown unformatted; other numbers use N0, so 1234.6 shows
                        ' as "1,235" in an English culture.
                        If ctl.Tag.ToString.ToUpper = "#LATY_NUM" Or ctl.Tag.ToString.ToUpper = "#LONX_NUM" Then
                            ctl.Text = Class1.NZ(dr(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0)
                        Else
                            ' A value that does not parse as a number throws here and ends the
                            ' fill through the outer Catch.
                            Dim number As Double = Double.Parse(Class1.NZ(dr(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0))
                            ctl.Text = number.ToString("N0", System.Globalization.CultureInfo.CurrentCulture.NumberFormat)
                        End If


                        If Class1.NZ(dr(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0) <> Class1.NZ(dr2(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0) Then
                            ToolTip1.SetToolTip(ctl, Class1.NZ(dr2(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0))
                            ctl.ForeColor = Color.Blue
                        End If

                    Else

                        ' Null becomes an empty string.
                        ctl.Text = Class1.NZ(dr(ctl.Tag), "")

                        If Class1.NZ(dr(ctl.Tag), "") <> Class1.NZ(dr2(ctl.Tag), "") Then
                            ToolTip1.SetToolTip(ctl, Class1.NZ(dr2(ctl.Tag), ""))
                            ctl.ForeColor = Color.Blue
                        End If
                    End If
                ElseIf TypeOf (ctl) Is CheckBox Then
                    myCheckbox = CType(ctl, CheckBox)
                    ' Only the value 1 checks the box; null counts as 0.
                    If Class1.NZ(dr(myCheckbox.Tag), 0) = 1 Then
                        myCheckbox.CheckState = CheckState.Checked
                    Else
                        myCheckbox.CheckState = CheckState.Unchecked
                    End If

                    If Class1.NZ(dr(myCheckbox.Tag), 0) <> Class1.NZ(dr2(myCheckbox.Tag), 0) Then
                        ToolTip1.SetToolTip(myCheckbox, Class1.NZ(dr2(ctl.Tag), ""))
                        myCheckbox.ForeColor = Color.Blue
                    End If

                End If

            Next

            Me.Text = Utilities.Translated_Str("Atributos de la Estación") + ": " & dr("OUTL_ID") & " / " & dr("Outl_Name")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only the first row of the result is used; an empty result throws at Rows(0), and nothing
    ''' here catches it.
    ''' </summary>
    Public Sub setForm(query As String)
        dt = BD.queryDataTable(query)
        ' dt2 refers to the same table as dt, so dr and dr2 are the same row.
        dt2 = dt
        dr = dt.Rows(0)
        dr2 = dt2.Rows(0)
        If formEmpty = True Then
        Else
            Fill_Form()
        End If
    End Sub
    'IMPRESIÓN DE FORMATO
    Private Sub PrintPreviewToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Try
            ' The preview raises PrintPage for each page it renders.
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    'IMPRESIÓN DE FORMATO
    Private Sub PrintToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub
    'IMPRESIÓN DE FORMATO
    Private Sub PageSetupToolStripMenuItem_Click_1(sender As System.Object, e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click
        ' The dialog opens on the current settings, which are copied back only when the user
        ' confirms.
        PageSetupDialog1.PageSettings = PrintDocument1.DefaultPageSettings
        Try
            If PageSetupDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub OnePAGER_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The flag is cleared whenever the form closes.
        IS_THIS_A_TACTIC = False
    End Sub
End Class
