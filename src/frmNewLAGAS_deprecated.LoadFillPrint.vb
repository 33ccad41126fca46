' Sets up an outlet attributes form and loads one OUTL row into it, or blanks the form for a new
' outlet. The Load handler first shows, hides or removes controls by market, application, company
' user and whether products 4 and 5 are modeled. It then fills the brand and location combos from
' OUTL and chooses between the new-record path and the edit path. On the edit path the shared row
' dr is set before Fill_Form hands each control to getData, which binds the control to the column
' named in its Tag. The print handlers render TabPage1 as an image, and FormClosing uses the
' is_Dirty flag that Load resets at its end.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms.Markers
Imports Microsoft
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Windows.Forms.Tools


Partial Public Class frmNewLAGAS_deprecated
    Inherits Syncfusion.Windows.Forms.MetroForm


    Private Sub ROForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Shrinks the tab strip's item size to zero width and one pixel height.
        Me.Btn_CSTORE.ItemSize = New System.Drawing.Size(0, 1)

        ' In the Planner application these three text boxes can be read but not edited.
        If _AppID = Utilities.AppID.Planner Then
            TextBox71.ReadOnly = True
            TextBox65.ReadOnly = True
            TextBox66.ReadOnly = True
        End If
        ' Honduras shows both extra checkboxes. Paraguay shows only CST_FF_WINGS and changes its
        ' text and Tag; because getData reads a checkbox's column from its Tag, this also changes
        ' which OUTL column the box binds to. All other markets hide both.
        If Market_Name.Contains("HONDURAS") = True Then
            CST_EXPRESSO_AMERICANO.Visible = True
            CST_FF_WINGS.Visible = True
        ElseIf Market_Name.Contains("PARAGUAY") Then
            CST_EXPRESSO_AMERICANO.Visible = False
            CST_FF_WINGS.Visible = True

            CST_FF_WINGS.Text = "GLP"
            CST_FF_WINGS.Tag = "GLP"
        Else
            CST_EXPRESSO_AMERICANO.Visible = False
            CST_FF_WINGS.Visible = False
        End If

        ' PRODS must hold a row with REF_PROD=4, otherwise Rows(0) throws. When product 4 is not
        ' modeled, every product-4 label, box and combo is hidden.
        If QueryView("Select modeled From PRODS Where REF_PROD=4").Rows(0)(0) = False Then
            Me.Label38.Visible = False
            Me.LabelP5.Visible = False

            Me.TextBox47.Visible = False
            Me.TextBox44.Visible = False
            Me.TextBox46.Visible = False
            Me.TextBox45.Visible = False
            Me.TextBox43.Visible = False
            Me.CheckBox18.Visible = False
            Me.Label22.Visible = False
            Me.cboGNVBrand.Visible = False
            Me.Label101.Visible = False

            Me.Label107.Visible = False
            Me.ComboDORVANEX8.Visible = False
            Me.Label100.Visible = False
            Me.ComboDORVANEX14.Visible = False
            Me.TextBox66.Visible = False
            Me.CheckBox49.Visible = False
            Me.Label118.Visible = False
            Me.ComboDORVANEX17.Visible = False

            Me.Label18.Visible = False
            Me.TextBox12.Visible = False
            Me.TextBox11.Visible = False
            Me.Label114.Visible = False
            Me.TextBox99.Visible = False
            Me.TextBox98.Visible = False
            Me.TextBox96.Visible = False
            Me.TextBox97.Visible = False
            Me.Label99.Visible = False
            Me.TextBox82.Visible = False
            Me.TextBox81.Visible = False
            Me.txtP4_VOL_MC.Visible = False

        End If
        ' Unless the market name contains PERU anywhere, product-5 controls are removed and
        ' disposed and their fields set to Nothing. getData exits early for a Nothing control, so
        ' later binding passes skip them.
        If Product5modeled = False Then

            If QueryView("Select CNTRY_NAME From MKT;").Rows(0)(0) Like "*PERU*" Then

            Else
                Me.Controls.Remove(LabelP5) : LabelP5.Dispose() : LabelP5 = Nothing
                Me.Controls.Remove(txtSurtidoorP5) : txtSurtidoorP5.Dispose() : txtSurtidoorP5 = Nothing
                Me.Controls.Remove(txtP5manguera) : txtP5manguera.Dispose() : txtP5manguera = Nothing
                Me.Controls.Remove(txtP5techo) : txtP5techo.Dispose() : txtP5techo = Nothing
                Me.Controls.Remove(txtp5sintecho) : txtp5sintecho.Dispose() : txtp5sintecho = Nothing
                Me.Controls.Remove(txtp5precio) : txtp5precio.Dispose() : txtp5precio = Nothing
                Me.Controls.Remove(lnlp5brand) : lnlp5brand.Dispose() : lnlp5brand = Nothing
                Me.Controls.Remove(cbop5brand) : cbop5brand.Dispose() : cbop5brand = Nothing
                Me.Controls.Remove(cbhp5) : cbhp5.Dispose() : cbhp5 = Nothing
                Me.Controls.Remove(cboP5Islas) : cboP5Islas.Dispose() : cboP5Islas = Nothing
                lblP5_2.Dispose()
            End If
        End If

        ' The next and previous toolbar buttons and the info menu item are shown for one company
        ' user value and hidden for every other.
        If ApplicationEmpresaUser = "DORVANEX" Then
            Me.TS_btn_Next.Visible = True
            Me.TS_BTN_Previous.Visible = True
            Me.InfoToolStripMenuItem.Visible = True
        Else
            Me.TS_btn_Next.Visible = False
            Me.TS_BTN_Previous.Visible = False
            Me.InfoToolStripMenuItem.Visible = False
        End If



        ' This runs after the product 4 block, so txtP4_VOL_MC is shown again only when product 4
        ' is modeled.
        txtP1_VOL_MC.Visible = True
        txtP2_VOL_MC.Visible = True
        If QueryView("Select modeled From PRODS Where REF_PROD=4").Rows(0)(0) <> False Then txtP4_VOL_MC.Visible = True
        lblVolMC.Visible = True

        ' Margins are in hundredths of an inch, so each side gets a tenth of an inch, and the page
        ' is portrait.
        Dim margins As New System.Drawing.Printing.Margins(10, 10, 10, 10)
        PrintDocument1.DefaultPageSettings.Margins = margins
        PrintDocument1.DefaultPageSettings.Landscape = False
        ' One UNION query collects the distinct non-null values of seven OUTL columns and tags
        ' each set with type1 from 1 to 7, sorted by type and then by text. Each RowFilter below
        ' slices out one set, and ToTable copies it before the next filter replaces it. For
        ' example, type1 3 gives the P4 brand names used by cboGNVBrand.
        Dim dtBrand As DataTable = QueryView("select distinct  P1_BR_NAME as text,P1_BR_NAME as text1, 1 as type1 from OUTL where P1_BR_NAME is not null  UNION  select distinct P3_BR_NAME,P3_BR_NAME ,2 from OUTL where P3_BR_NAME is not null  UNION   select distinct P4_BR_NAME,P4_BR_NAME,3 from OUTL where P4_BR_NAME is not null  UNION  select distinct REGION,REGION ,4 from OUTL where REGION is not null  UNION  select distinct CITY,CITY ,5 from OUTL where CITY is not null  UNION  select distinct MUNICIPIO,MUNICIPIO,6 from OUTL where MUNICIPIO is not null  UNION  select distinct DEPARTAMENTO,DEPARTAMENTO,7 from OUTL where DEPARTAMENTO is not null order by type1,text1 ")
        Dim dv As DataView = dtBrand.DefaultView.Table.DefaultView
        dv.RowFilter = "[type1] = '1'"
        FillComboBox(Me.cboGASBrand, dv.ToTable, True, "")
        dv.RowFilter = "[type1] = '2'"
        FillComboBox(Me.cboCVSBrand, dv.ToTable, True, "")
        dv.RowFilter = "[type1] = '3'"
        FillComboBox(Me.cboGNVBrand, dv.ToTable, True, "")
        dv.RowFilter = "[type1] = '4'"
        FillComboBox(Me.cbRegion, dv.ToTable, True, "")
        dv.RowFilter = "[type1] = '5'"
        FillComboBox(Me.cbCity, dv.ToTable, True, "")
        dv.RowFilter = "[type1] = '6'"
        FillComboBox(Me.cboMUNICIPIO, dv.ToTable, True, "")
        dv.RowFilter = "[type1] = '7'"
        FillComboBox(Me.cboDepto, dv.ToTable, True, "")

        '' Will facilitate a quick and dirty form language translation extension
        Language = "Spanish"


        ' Clears any tooltips left from earlier and turns the tooltip on.
        ToolTip1.RemoveAll()
        Me.ToolTip1.Active = True

        ' NEW_RECORD picks the path. A new outlet gets a cleared form and a generated ID. An
        ' existing outlet is read by myOutlID into the shared dt and dr.
        If NEW_RECORD Then
            Clear_Form()
            Me.Text = "Atributos: New"
            NEW_RECORD = True
            ' The next ID is max plus one, so a max of 1200 gives 1201. If OUTL is empty, max
            ' returns NULL, which counts as 0.
            txtOUTL_ID.Text = ((Convert.ToUInt32(NZ(QueryView("select max(outl_ID) from OUTL").Rows(0)(0), 0)) + 1)).ToString  'ID automático
        Else   'Modify
            'ESTO DEBE SER CON BASE EL OUTLID  
            dt = QueryView("SELECT * from OUTL Where OUTL_ID= " & myOutlID & ";")
            ' dr is the row that every getData call reads, so it must be set before Fill_Form.
            ' Rows(0) throws when no outlet has that ID.
            dr = dt.Rows(0)
            Fill_Form()
            Set_Error_Mesages()
        End If


        ' Goes through each tab page, one GroupBox level deep. Labels, buttons and checkboxes get
        ' translated text, and a failed translation shows a message while the loop goes on. Only
        ' controls inside a group get help strings, and top-level controls are only translated.
        For i As Integer = 0 To Btn_CSTORE.TabPages.Count - 1
            For Each ctl In Btn_CSTORE.TabPages(i).Controls
                If TypeName(ctl) = "GroupBox" Then
                    For Each ctlb In ctl.Controls
                        If TypeName(ctlb) = "Label" Or TypeName(ctlb) = "Button" Or TypeName(ctlb) = "CheckBox" Then
                            Try
                                ctlb.Text = Translated_Str(ctlb.Text)
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                        End If
                        If TypeName(ctlb) = "RadioButtonDORVANEX" Then
                            Dim rd As RadioButtonDORVANEX = ctlb
                            ' The help key for the custom radio button is its BCGfield followed by
                            ' its Tag with the '#' and '$' markers stripped.
                            Me.HelpProvider1.SetHelpString(ctlb, Help_Str(rd.BCGfield & rd.Tag.ToString.Replace("#", "").Replace("$", "")))
                            Me.HelpProvider1.SetShowHelp(ctlb, True)
                        ElseIf TypeName(ctlb) = "Label" Then
                        Else
                            ' This line is outside the Try, so every non-label control inside a
                            ' group needs a Tag; a Tag of Nothing throws here.
                            Me.HelpProvider1.SetHelpString(ctlb, Help_Str(ctlb.Tag.ToString.Replace("#", "").Replace("$", "")))
                            Me.HelpProvider1.SetShowHelp(ctlb, True)
                        End If
                    Next

                Else
                    If TypeName(ctl) = "Label" Or TypeName(ctl) = "Button" Or TypeName(ctl) = "CheckBox" Then
                        Try
                            ctl.Text = Translated_Str(ctl.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If

                End If
            Next
        Next
        ' Translates the title after the new or edit path has set it.
        Me.Text = Translated_Str(Me.Text)

        ' is_Dirty is reset after the events are hooked, so a freshly loaded form counts as
        ' unchanged when FormClosing checks it.
        AddDirtyEvent(Me)
        is_Dirty = False
    End Sub
    ''' <summary>
    ''' Uses the same one-level walk over the tab pages as Load and passes every control to getData.
    ''' The title then shows the outlet's ID and name from dr.
    ''' </summary>
    Private Sub Fill_Form()
        For i As Integer = 0 To Btn_CSTORE.TabPages.Count - 1
            For Each ctl In Btn_CSTORE.TabPages(i).Controls
                If TypeName(ctl) = "GroupBox" Then
                    For Each ctlb In ctl.Controls
                        getData(ctlb)
                    Next

                Else
                    getData(ctl)
                End If
            Next
        Next
        Me.Text = "Atributos OUTL: " & dr("OUTL_ID") & " / " & dr("Outl_Name")
    End Sub
    ''' <summary>
    ''' Binds one control to the column named by its Tag in the shared row dr. The Tag's first
    ''' character picks how the value is read, and any error is shown together with the Tag.
    ''' </summary>
    Sub getData(ByVal cntl As Control)
        Try
            If cntl Is Nothing Then Exit Sub
            If TypeOf cntl Is ComboDORVANEX Then
                combo = cntl
                If combo.DataSource Is Nothing Then
                Else
                    combo.DataSource.Clear()
                End If

                ' dv is the shared default view of the lookup table, so its RowFilter stays set
                ' between calls until the next combo replaces it.
                Dim dv As DataView = tabComboDORVANEX.DefaultView.Table.DefaultView

                dv.RowFilter = "[LK_GRP_NAME] = '" & combo.LookUp & "'"

                If dv.Count > 0 Then
                    'en el caso que que t estre nulo el campo en la base(dt_outl) se le pasa el valor nada en vez de nulo o cero
                    FillComboBox(combo, dv.ToTable, False, "")
                    ' A DBNull column selects value 0 instead of leaving the combo unset.
                    If combo.Tag <> "" Then combo.SelectedValue = IIf(IsDBNull(dr.Item(combo.Tag)), 0, dr.Item(combo.Tag))
                End If
            ElseIf TypeOf cntl Is ComboBox Then

                ' A '#' Tag such as "#X" loads the lookup list X and uses column X. A '%' Tag
                ' writes the column as free text. Any other Tag is both the lookup name and the
                ' column. In the list cases the stored value is used as a zero-based item index,
                ' and null selects the first item.
                If Strings.Left(cntl.Tag, 1) = "#" Then

                    comboBox_ = cntl
                    comboBox_.Items.Clear()
                    comboBox_.Items.AddRange(DLookup_Array(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)))
                    'en el caso que que t estre nulo el campo en la base(dt_outl) se le pasa el valor nada en vez de nulo o cero
                    comboBox_.SelectedIndex = NZ(dr.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)
                ElseIf Strings.Left(cntl.Tag, 1) = "%" Then

                    comboBox_ = cntl
                    comboBox_.Text = NZ(dr.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), "")
                Else
                    comboBox_ = cntl
                    comboBox_.Items.Clear()
                    comboBox_.Items.AddRange(DLookup_Array(comboBox_.Tag))
                    'en el caso que que t estre nulo el campo en la base(dt_outl) se le pasa el valor nada en vez de nulo o cero
                    comboBox_.SelectedIndex = NZ(dr.Item(comboBox_.Tag), 0)
                End If


            ElseIf TypeOf cntl Is TextBox Then
                ' A text box with an empty Tag or a bare "#" is not bound.
                If cntl.Tag <> "" And cntl.Tag <> "#" Then
                    If Strings.Left(cntl.Tag, 1) = "#" Then
                        ' Latitude and longitude are shown as stored so their decimals stay. Other
                        ' '#' numbers are parsed and formatted with no decimals in the current
                        ' culture: 1234.6 shows as "1,235" in an English culture, and null shows
                        ' as "0".
                        If cntl.Tag.ToString.ToUpper = "#LATY_NUM" Or cntl.Tag.ToString.ToUpper = "#LONX_NUM" Then
                            cntl.Text = NZ(dr.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)
                        Else
                            Dim num As Double = Double.Parse(NZ(dr.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0))
                            cntl.Text = num.ToString("N0", System.Globalization.CultureInfo.CurrentCulture.NumberFormat)
                        End If
                    Else
                        ' Without the '#' prefix the column is shown as text, with null as an
                        ' empty string.
                        cntl.Text = NZ(dr.Item(cntl.Tag), "")
                    End If

                End If
            ElseIf TypeOf cntl Is CheckBox Then
                ' Only a stored 1 checks the box; 0, null and any other value leave it unchecked.
                myCheckbox = cntl
                If NZ(dr.Item(myCheckbox.Tag), 0) = 1 Then
                    myCheckbox.CheckState = CheckState.Checked
                Else
                    myCheckbox.CheckState = CheckState.Unchecked
                End If

            ElseIf TypeOf cntl Is RadioButton Then
                myRadioButton = cntl
                If myRadioButton.Tag <> "" Then
                    ' A Tag starting with '*' marks a radio button that is not bound to a column.
                    If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then Exit Sub
                    If NZ(dr.Item(myRadioButton.Tag), 0) = 1 Then
                        myRadioButton.Checked = True

                    Else
                        myRadioButton.Checked = False

                    End If
                End If
            End If
        Catch ex As Exception
            ' The error is reported per control and the walk in Fill_Form continues.
            MsgBox(ex.Message & cntl.Tag)
        End Try
    End Sub

    ''' <summary>
    ''' Prints only TabPage1, captured at its client size and drawn 20 units in from the page
    ''' corner. HasMorePages is never set, so one page is printed. The form's background is white
    ''' during the capture and is set to WhiteSmoke afterwards.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' Create a bitmap.
        Me.BackColor = Color.White
        Dim bm As New Bitmap(TabPage1.ClientRectangle.Width, TabPage1.ClientRectangle.Height)

        TabPage1.DrawToBitmap(bm, TabPage1.ClientRectangle)

        ' Draw the bitmap on the PrintPageEventArgs Graphics.
        e.Graphics.DrawImage(bm, 20, 20)
        bm.Dispose()


        Me.BackColor = Color.WhiteSmoke

    End Sub

    ''' <summary>
    ''' Any error from showing the preview is shown in a message box and does not close the form.
    ''' </summary>
    Private Sub PrintPreviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Try
            PrintPreviewDialog1.ShowDialog()

        Catch objException As Exception
            System.Windows.Forms.MessageBox.Show(objException.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Printing starts only when the user confirms the print dialog.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem.Click
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    ''' <summary>
    ''' The dialog starts from the document's current settings, and they are assigned back only on
    ''' OK.
    ''' </summary>
    Private Sub PageSetupToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles PageSetupToolStripMenuItem.Click
        Me.PageSetupDialog1.PageSettings = Me.PrintDocument1.DefaultPageSettings

        Try
            If (Me.PageSetupDialog1.ShowDialog() = DialogResult.OK) Then
                Me.PrintDocument1.DefaultPageSettings = Me.PageSetupDialog1.PageSettings
            End If
        Catch objException As Exception
            System.Windows.Forms.MessageBox.Show(objException.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Closing with unsaved changes asks first, and answering No cancels the close.
    ''' </summary>
    Private Sub OnePAGER_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If is_Dirty Then
            Dim resp As MsgBoxResult = MsgBox("There is unsaved changes, you want to leave?", MsgBoxStyle.YesNo, "Some Changed")
            If resp = MsgBoxResult.No Then
                e.Cancel = True
            Else
            End If
        Else
        End If
    End Sub
End Class
