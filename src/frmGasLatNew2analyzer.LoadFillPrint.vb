' Loads, shows and prints one outlet record from the OUTL table. On load it hides or removes
' controls according to the version, market, country, user and product settings, then fills the
' brand and location dropdowns from one query. A new record gets a proposed next id; an existing
' one is read into the shared row dr, and getData copies each column into the control whose Tag
' names it. Captions are then translated and dirty tracking is attached, so is_Dirty starts False
' and FormClosing can warn about unsaved edits. Printing draws TabPage1 as an image on one page.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Globalization
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Windows.Forms
Imports System.Drawing.Printing
Partial Public Class frmGasLatNew2analyzer
    Inherits Syncfusion.Windows.Forms.MetroForm

    Private Sub ROForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Tab headers get a one-pixel height, so they take almost no room on the form.
        TabControl1.ItemSize = New Size(0, 1)
        If Version1 >= 12 Then
            chb3eraCalle.Visible = False
        End If
        '--------------------------------------------------ocultar precios--
        If Version1 <= 5 Or Market_Name = "EL SALVADOR" Then
            ' The free-text price boxes appear when Version1 is 5 or lower, or for the EL SALVADOR
            ' market; in every other case cboPrecios takes their place.
            txtPrice1.Visible = True
            txtPrice2.Visible = True
            txtPrice3.Visible = True
            cboPrecios.Visible = False
        Else
            txtPrice1.Visible = False
            txtPrice2.Visible = False
            txtPrice3.Visible = False
            cboPrecios.Visible = True
        End If
        '--------------------------------------------------ocultar precios--
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        ' The modeled flag of product 4 is read from the first row returned for REF_PROD 4; when
        ' it is False, every product 4 label, box and checkbox is hidden.
        If BD.QueryView("Select modeled From PRODS Where REF_PROD=4").Rows(0)(0) = False Then
            Label22.Visible = False
            cboGNVBrand.Visible = False
            txtP4_VOL_MC.Visible = False
            Label107.Visible = False
            Label101.Visible = False
            ComboBox23.Visible = False
            Label100.Visible = False
            ComboBox22.Visible = False
            txtP4_vol.Visible = False
            txtP4_VOL_MC.Visible = False
            chbP4_offr_ans.Visible = False
            Label118.Visible = False
            ComboDORVANEX5.Visible = False
            Label18.Visible = False
            TextBox12.Visible = False
            TextBox11.Visible = False
            txtP4_VOL_MC.Visible = False
            Label38.Visible = False
            Label35.Visible = False
            TextBox47.Visible = False
            TextBox44.Visible = False
            TextBox46.Visible = False
            TextBox45.Visible = False
            TextBox43.Visible = False
            CheckBox18.Visible = False
        End If

        ' Product 5 controls are kept when Product5modeled is True or the country name contains
        ' PERU. Otherwise each one is removed, disposed and set to Nothing, which also detaches it
        ' from its container before Fill_Form walks the tab pages.
        If Product5modeled = True Then

        Else
            If Country_name.Contains("PERU") Then

            Else
                Me.Controls.Remove(LabelP5)
                LabelP5.Dispose()
                LabelP5 = Nothing
                Me.Controls.Remove(txtSurtidoorP5)
                txtSurtidoorP5.Dispose()
                txtSurtidoorP5 = Nothing
                Me.Controls.Remove(txtP5manguera)
                txtP5manguera.Dispose()
                txtP5manguera = Nothing
                Me.Controls.Remove(txtP5techo)
                txtP5techo.Dispose()
                txtP5techo = Nothing
                Me.Controls.Remove(txtp5sintecho)
                txtp5sintecho.Dispose()
                txtp5sintecho = Nothing
                Me.Controls.Remove(txtp5precio)
                txtp5precio.Dispose()
                txtp5precio = Nothing
                Me.Controls.Remove(lnlp5brand)
                lnlp5brand.Dispose()
                lnlp5brand = Nothing
                Me.Controls.Remove(cbop5brand)
                cbop5brand.Dispose()
                cbop5brand = Nothing
                Me.Controls.Remove(cbhp5)
                cbhp5.Dispose()
                cbhp5 = Nothing
                Me.Controls.Remove(cboP5Islas)
                cboP5Islas.Dispose()
                cboP5Islas = Nothing

                lblP5_2.Dispose()
            End If
        End If
        ' The previous and next buttons and the Info menu are shown only when
        ' ApplicationEmpresaUser is DORVANEX.
        If ApplicationEmpresaUser = "DORVANEX" Then
            TS_btn_Next.Visible = True
            TS_BTN_Previous.Visible = True
            InfoToolStripMenuItem.Visible = True
        Else
            TS_btn_Next.Visible = False
            TS_BTN_Previous.Visible = False
            InfoToolStripMenuItem.Visible = False
        End If


        ' PrintDocument margins are in hundredths of an inch, so 10 gives a tenth of an inch on
        ' each side, and the page is printed in portrait.
        Dim innerMargin As New Printing.Margins(10, 10, 10, 10) 'Or whatever margins you prefer
        Me.PrintDocument1.DefaultPageSettings.Margins = innerMargin
        PrintDocument1.DefaultPageSettings.Landscape = False
        ' One query gathers the distinct non-null values of seven OUTL columns, tagging each with
        ' type1 from 1 to 7, in the order of the combos filled below. UNION also drops duplicate
        ' rows, and the rows are sorted by type and then by text.
        Dim dtDropdown = BD.QueryView("select distinct  P1_BR_NAME as text,P1_BR_NAME as text1, 1 as type1 from OUTL where P1_BR_NAME is not null  UNION  select distinct P3_BR_NAME,P3_BR_NAME ,2 from OUTL where P3_BR_NAME is not null  UNION   select distinct P4_BR_NAME,P4_BR_NAME,3 from OUTL where P4_BR_NAME is not null  UNION  select distinct REGION,REGION ,4 from OUTL where REGION is not null  UNION  select distinct CITY,CITY ,5 from OUTL where CITY is not null  UNION  select distinct MUNICIPIO,MUNICIPIO,6 from OUTL where MUNICIPIO is not null  UNION  select distinct DEPARTAMENTO,DEPARTAMENTO,7 from OUTL where DEPARTAMENTO is not null order by type1,text1 ")
        Dim dv = dtDropdown.DefaultView.Table.DefaultView

        ' ToTable copies only the rows that pass the current filter, so each combo keeps its own
        ' table and later filter changes leave it untouched.
        dv.RowFilter = "[type1] = '1'"
        ZALLALIA.Utilities.FillComboBox(cboGASBrand, dv.ToTable, True, "")

        dv.RowFilter = "[type1] = '2'"
        ZALLALIA.Utilities.FillComboBox(cboCVSBrand, dv.ToTable, True, "")

        dv.RowFilter = "[type1] = '3'"
        ZALLALIA.Utilities.FillComboBox(cboGNVBrand, dv.ToTable, True, "")

        dv.RowFilter = "[type1] = '4'"
        ZALLALIA.Utilities.FillComboBox(cbRegion, dv.ToTable, True, "")

        dv.RowFilter = "[type1] = '5'"
        ZALLALIA.Utilities.FillComboBox(cbCity, dv.ToTable, True, "")

        dv.RowFilter = "[type1] = '6'"
        ZALLALIA.Utilities.FillComboBox(cboMUNICIPIO, dv.ToTable, True, "")

        dv.RowFilter = "[type1] = '7'"
        ZALLALIA.Utilities.FillComboBox(cboDepto, dv.ToTable, True, "")

        ToolTip1.RemoveAll()
        ToolTip1.Active = True

        ' For a new record the form is cleared and NEW_RECORD is set True again after Clear_Form.
        ' Otherwise the row with myOutlID is loaded into the shared dt and dr before Fill_Form and
        ' Set_Error_Mesages read it; Rows(0) needs that id to exist.
        If NEW_RECORD Then
            Clear_Form()
            Me.Text = "Atributos: New"
            NEW_RECORD = True
            ' Proposes the next id as max + 1 (max 120 gives 121). On an empty OUTL table max
            ' returns NULL, which is taken as 0.
            txtOUTL_ID.Text = (Convert.ToUInt32(Class1.NZ(BD.QueryView("select max(outl_ID) from OUTL").Rows(0)(0), 0)) + 1).ToString
        Else
            dt = BD.QueryView("SELECT * from OUTL Where OUTL_ID= " & myOutlID & ";")
            dr = dt.Rows(0)
            Fill_Form()
            Set_Error_Mesages()
        End If

        ' Captions are translated one level deep: direct children of each tab page and the
        ' children of a GroupBox. Only controls whose type name is exactly Label, Button or
        ' CheckBox are changed. A failure on one control shows a message box and the loop goes on.
        For i As Integer = 0 To TabControl1.TabPages.Count - 1
            For Each ctrl In TabControl1.TabPages(i).Controls
                If TypeName(ctrl) = "GroupBox" Then
                    For Each ctrl2 In ctrl.Controls
                        If TypeName(ctrl2) = "Label" Or TypeName(ctrl2) = "Button" Or TypeName(ctrl2) = "CheckBox" Then
                            Try
                                ctrl2.Text = Translated_Str(ctrl2.Text)
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                        End If
                    Next
                Else
                    If TypeName(ctrl) = "Label" Or TypeName(ctrl) = "Button" Or TypeName(ctrl) = "CheckBox" Then
                        Try
                            ctrl.Text = Translated_Str(ctrl.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                End If
            Next
        Next


        Me.Text = Translated_Str(Me.Text)
        ' Dirty tracking is attached only after filling and translating. is_Dirty is then cleared
        ' so the form opens unchanged.
        AddDirtyEvent(Me)
        is_Dirty = False

    End Sub

    ''' <summary>
    ''' Walks the controls the same way as the caption loop, direct children and one GroupBox level,
    ''' so dr must be set before it is called.
    ''' </summary>
    Private Sub Fill_Form()
        For i As Integer = 0 To TabControl1.TabPages.Count - 1
            For Each ctrl In TabControl1.TabPages(i).Controls
                If TypeName(ctrl) = "GroupBox" Then
                    For Each ctrl2 In ctrl.Controls
                        getData(ctrl2)
                    Next
                Else
                    getData(ctrl)
                End If
            Next
        Next

        Me.Text = "Atributos OUTL: " & dr("OUTL_ID") & " / " & dr("Outl_Name")
    End Sub

    ''' <summary>
    ''' Copies one column of dr into a control by its type, with the Tag naming the column. The
    ''' ComboDORVANEX test comes first, so such a control gets its own branch even if it is also a
    ''' ComboBox. A Nothing control is ignored.
    ''' </summary>
    Public Sub getData(ByVal cntl As Control)
        Try
            If cntl Is Nothing Then
                Exit Sub
            End If
            If TypeOf cntl Is ComboDORVANEX Then
                combo = DirectCast(cntl, ComboDORVANEX)
                If combo.DataSource Is Nothing Then
                Else
                    combo.DataSource.Clear
                End If
                ' The lookup table is filtered to the group named by the combo's LookUp. With no
                ' matching rows the combo stays empty after the clear above. A null column value
                ' selects 0.
                Dim dv = tabComboDORVANEX.DefaultView.Table.DefaultView
                dv.RowFilter = "[LK_GRP_NAME] = '" + combo.LookUp + "'"

                If dv.Count > 0 Then
                    FillComboBox(combo, dv.ToTable, False, "")
                    If combo.Tag <> "" Then
                        combo.SelectedValue = IIf((IsDBNull(dr(combo.Tag))), 0, dr(combo.Tag))
                    End If
                End If

            ElseIf TypeOf cntl Is ComboBox Then

                If Strings.Left(cntl.Tag, 1) = "#" Then 'Tag with "#" represents a field from ComboBoxes table and it is a direct DLookUp (it means no LookUp field from reference table)
                    comboBox_ = DirectCast(cntl, ComboBox)
                    comboBox_.Items.Clear()
                    ' The leading # is dropped, so a Tag of "#X" uses X both as the lookup list
                    ' name and as the column. The stored number becomes the list position, and
                    ' null gives the first item.
                    comboBox_.Items.AddRange(DLookup_Array(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)))
                    comboBox_.SelectedIndex = Class1.NZ(dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)
                ElseIf Strings.Left(cntl.Tag, 1) = "%" Then
                    ' A % Tag writes the column text straight into the combo, and null gives an
                    ' empty text.
                    comboBox_ = DirectCast(cntl, ComboBox)
                    comboBox_.Text = Class1.NZ(dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), "")
                Else
                    ' A Tag with no prefix is used whole as both the lookup list and the column,
                    ' with the stored value again taken as SelectedIndex.
                    comboBox_ = DirectCast(cntl, ComboBox)
                    comboBox_.Items.Clear()
                    comboBox_.Items.AddRange(DLookup_Array(comboBox_.Tag))
                    comboBox_.SelectedIndex = Class1.NZ(dr(comboBox_.Tag), 0)
                End If

            ElseIf TypeOf cntl Is TextBox Then
                ' Text boxes with an empty Tag or a bare # are skipped.
                If cntl.Tag <> "" And cntl.Tag <> "#" Then
                    If Strings.Left(cntl.Tag, 1) = "#" Then
                        ' The two coordinate columns, compared in upper case, are written
                        ' unformatted so that their decimals are kept.
                        If cntl.Tag.ToString.ToUpper = "#LATY_NUM" Or cntl.Tag.ToString.ToUpper = "#LONX_NUM" Then
                            cntl.Text = Class1.NZ(dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)
                        Else
                            ' Other # columns are parsed as Double and shown with N0 in the
                            ' current culture, for example 1234.56 shows as 1,235 under en-US:
                            ' rounded, grouped, no decimals. Null shows 0.
                            Dim value As Double = Double.Parse(Class1.NZ(dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0))
                            cntl.Text = value.ToString("N0", System.Globalization.CultureInfo.CurrentCulture.NumberFormat)
                        End If
                    Else
                        cntl.Text = Class1.NZ(dr(cntl.Tag), "")
                    End If
                End If

            ElseIf TypeOf cntl Is CheckBox Then
                myCheckbox = CType(cntl, CheckBox)
                ' The box is checked only when the column equals 1. Null or any other value leaves
                ' it unchecked.
                If Class1.NZ(dr(myCheckbox.Tag), 0) = 1 Then
                    myCheckbox.CheckState = CheckState.Checked
                Else
                    myCheckbox.CheckState = CheckState.Unchecked
                End If

            ElseIf TypeOf cntl Is RadioButton Then
                myRadioButton = CType(cntl, RadioButton)
                If myRadioButton.Tag <> "" Then
                    ' A radio button whose Tag starts with * is left untouched, and so is one with
                    ' an empty Tag.
                    If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then Exit Sub
                    If Class1.NZ(dr(myRadioButton.Tag), 0) = 1 Then
                        myRadioButton.Checked = True
                    Else
                        myRadioButton.Checked = False
                    End If
                End If
            Else

            End If

        Catch ex As Exception
            ' An error on any control, such as a Tag naming a missing column, is reported with
            ' that Tag. The control keeps its old content and Fill_Form moves on to the next one.
            MsgBox(ex.Message & cntl.Tag)
        End Try
    End Sub

    ''' <summary>
    ''' Captures TabPage1's client area into a bitmap and draws it at 20,20 in page units.
    ''' HasMorePages is never set, so one page is printed. The form background is white during the
    ''' capture and is then set to WhiteSmoke, whatever it was before.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Me.BackColor = Color.White
        Using bm As New Bitmap(TabPage1.ClientRectangle.Width, TabPage1.ClientRectangle.Height)
            TabPage1.DrawToBitmap(bm, TabPage1.ClientRectangle)
            e.Graphics.DrawImage(bm, 20, 20)
        End Using
        Me.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Try
            ' Errors raised while the preview dialog runs are shown in a message box and not
            ' passed on.
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ' Printing happens only when the print dialog returns OK.
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PageSetupToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click
        ' The setup dialog starts from the current default settings, and its result is copied back
        ' only on OK.
        PageSetupDialog1.PageSettings = PrintDocument1.DefaultPageSettings
        Try
            If PageSetupDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub OnePAGER_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim result As MsgBoxResult
        ' When is_Dirty is set, answering No cancels the close and Yes lets it go on; a clean form
        ' closes without asking.
        If is_Dirty Then
            result = MsgBox("There is unsaved changes, you want to leave?", vbYesNo, "Some Changed")
            If result = vbNo Then
                e.Cancel = True
            Else
            End If
        Else
        End If
    End Sub

End Class
