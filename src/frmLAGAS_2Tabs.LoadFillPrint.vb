' Prepares an outlet attribute form, loads one OUTL record into its controls, prints its first tab
' page and asks before closing with unsaved edits. On load it hides or removes controls according
' to the application, the market and whether products 4 and 5 are modeled. It then fills the
' lookup combos from one query. For a new record it clears the form and proposes the next ID;
' otherwise it puts the record in the shared dt and dr and calls Fill_Form, which hands each
' control to getData. Control texts are translated afterwards, and dirty tracking is attached last
' so loading does not count as an edit.
Imports System.Drawing.Drawing2D
Imports System.Globalization
Imports ZALLALIA.Class1
Imports Syncfusion.Grid.Grouping.Windows
Imports Microsoft.Web.WebView2.Core

Partial Public Class frmLAGAS_2Tabs
    Inherits Syncfusion.Windows.Forms.MetroForm

    Private Sub ROForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A one-pixel item height flattens the tab strip, so users cannot switch pages through the
        ' tab headers.
        TabControl1.ItemSize = New Size(0, 1)
        ' TabPage3 is taken out before Fill_Form and the translation loop run, so its controls are
        ' neither loaded nor translated.
        TabControl1.TabPages.Remove(TabPage3)
        If _AppID = Utilities.AppID.Planner Then
            TextBox71.ReadOnly = True
            TextBox65.ReadOnly = True
            txtVolP4.ReadOnly = True
        End If
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        ' In Paraguay the wings checkbox is reused: its Tag becomes "GLP", and since getData
        ' treats a checkbox Tag as a column name, it reads and shows the GLP column.
        If Market_Name.Contains("HONDURAS") Then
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

        Dim p4Modeled As Boolean = Not (BD.QueryView("Select modeled From PRODS Where REF_PROD=4").Rows(0)(0) = False)
        ' These controls are only hidden, so Fill_Form still reaches them and fills them from the
        ' record.
        If Not p4Modeled Then
            Label38.Visible = False
            LabelP5.Visible = False
            TextBox47.Visible = False
            TextBox44.Visible = False
            TextBox46.Visible = False
            TextBox45.Visible = False
            TextBox43.Visible = False
            CheckBox18.Visible = False
            Label22.Visible = False
            cboGNVBrand.Visible = False
            Label101.Visible = False
            Label107.Visible = False
            ComboDORVANEX8.Visible = False
            Label100.Visible = False
            ComboDORVANEX14.Visible = False
            txtVolP4.Visible = False
            CheckBox49.Visible = False
            Label118.Visible = False
            ComboDORVANEX17.Visible = False
            Label18.Visible = False
            TextBox12.Visible = False
            TextBox11.Visible = False
            Label114.Visible = False
            TextBox99.Visible = False
            TextBox98.Visible = False
            TextBox96.Visible = False
            TextBox97.Visible = False
            Label99.Visible = False
            TextBox82.Visible = False
            TextBox81.Visible = False
            txtP4_VOL_MC.Visible = False
        End If


        ' Unless product 5 is modeled or the country is Peru, the product 5 controls are disposed,
        ' which takes them off their parents so Fill_Form never visits them; later code must
        ' expect these fields to be Nothing.
        If Product5modeled Then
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
                Me.lblP5_2.Dispose()

            End If
        End If


        ' Only DORVANEX users get record navigation and the info menu; other users also lose the
        ' POI picture button.
        If ApplicationEmpresaUser = "DORVANEX" Then
            TS_btn_Next.Visible = True
            TS_BTN_Previous.Visible = True
            InfoToolStripMenuItem.Visible = True
        Else
            TS_btn_Next.Visible = False
            TS_BTN_Previous.Visible = False
            InfoToolStripMenuItem.Visible = False
            TS_POI_PIC.Visible = False
        End If
        txtP1_VOL_MC.Visible = True
        txtP2_VOL_MC.Visible = True
        txtP4_VOL_MC.Visible = p4Modeled
        lblVolMC.Visible = True

        ' Margins are in hundredths of an inch, so each side gets 0.1 inch.
        Dim myMargins As New System.Drawing.Printing.Margins(10, 10, 10, 10)
        PrintDocument1.DefaultPageSettings.Margins = myMargins
        PrintDocument1.DefaultPageSettings.Landscape = False

        ' One UNION query gathers all seven lookup lists, each tagged 1 to 7 in type1. Ordering by
        ' type1 and text1 leaves every list sorted alphabetically once it is filtered out.
        Dim strQuery As String = "select distinct  P1_BR_NAME as text,P1_BR_NAME as text1, 1 as type1 from OUTL where P1_BR_NAME is not null  UNION  " & _
        "select distinct P3_BR_NAME,P3_BR_NAME ,2 from OUTL where P3_BR_NAME is not null  UNION   " & _
        "select distinct P4_BR_NAME,P4_BR_NAME,3 from OUTL where P4_BR_NAME is not null  UNION  " & _
         "select distinct REGION,REGION ,4 from OUTL where REGION is not null  UNION  " & _
        "select distinct CITY,CITY ,5 from OUTL where CITY is not null  UNION  " & _
         "select distinct MUNICIPIO,MUNICIPIO,6 from OUTL where MUNICIPIO is not null  UNION  " & _
           "select distinct DEPARTAMENTO,DEPARTAMENTO,7 from OUTL where DEPARTAMENTO is not null order by type1,text1 "
        ' The same view is filtered once per list, and ToTable copies just the rows that pass each
        ' filter before the combo is filled.
        Dim viewBrands As DataView = BD.QueryView(strQuery).DefaultView.Table.DefaultView
        viewBrands.RowFilter = "[type1] = '1'"
        FillComboBox(cboGASBrand, viewBrands.ToTable, True)
        viewBrands.RowFilter = "[type1] = '2'"
        FillComboBox(cboCVSBrand, viewBrands.ToTable, True)
        viewBrands.RowFilter = "[type1] = '3'"
        FillComboBox(cboGNVBrand, viewBrands.ToTable, True)
        viewBrands.RowFilter = "[type1] = '4'"
        FillComboBox(cbRegion, viewBrands.ToTable, True)
        viewBrands.RowFilter = "[type1] = '5'"
        FillComboBox(cbCity, viewBrands.ToTable, True)
        viewBrands.RowFilter = "[type1] = '6'"
        FillComboBox(cboMUNICIPIO, viewBrands.ToTable, True)
        viewBrands.RowFilter = "[type1] = '7'"
        FillComboBox(cboDepto, viewBrands.ToTable, True)
        Language = "Spanish"
        ToolTip1.RemoveAll()
        ToolTip1.Active = True

        ' New record: the ID is the current maximum plus one, so a table whose highest outl_ID is
        ' 57 proposes "58", and an empty table proposes "1".
        If NEW_RECORD = True Then
            Clear_Form()
            Me.Text = "Atributos: New"
            NEW_RECORD = True
            If BD.QueryView("Select count(*) From OUTL").Rows(0)(0) >= 1 Then
                txtOUTL_ID.Text = (Convert.ToUInt32(BD.QueryView("select max(outl_ID) from OUTL").Rows(0)(0)) + 1).ToString
            Else
                txtOUTL_ID.Text = "1"
            End If
        Else
            ' An existing record is read by myOutlID; dr becomes its first row and is the source
            ' getData reads from, so a missing ID fails here before anything is filled.
            dt = BD.QueryView("SELECT * from OUTL Where OUTL_ID= " & myOutlID & ";")
            dr = dt.Rows(0)
            Fill_Form()
            Set_Error_Mesages()

        End If

        ' Labels, buttons and checkboxes are translated only when they sit directly on a page or
        ' one GroupBox deep. A failed translation shows a message and the loop goes on.
        Dim i As Integer = 0
        For i = 0 To TabControl1.TabPages.Count - 1
            For Each ct In TabControl1.TabPages(i).Controls
                If TypeName(ct) = "GroupBox" Then
                    For Each ctl In ct.Controls
                        If TypeName(ctl) = "Label" Or TypeName(ctl) = "Button" Or TypeName(ctl) = "CheckBox" Then
                            Try
                                ctl.Text = Translated_Str(ctl.Text)
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                        End If
                    Next
                ElseIf TypeName(ct) = "Label" Or TypeName(ct) = "Button" Or TypeName(ct) = "CheckBox" Then
                    Try
                        ct.Text = Translated_Str(ct.Text)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If


            Next
        Next
        ' For an existing record the whole title Fill_Form built, such as "Atributos OUTL: 12 /
        ' name", is passed to Translated_Str as one string.
        Me.Text = Translated_Str(Me.Text)

        ' Handlers are attached only after all filling is done, and the flag is reset so the form
        ' opens as unchanged.
        AddDirtyEvent(Me)
        is_Dirty = False
    End Sub

    ''' <summary>
    ''' Walks every remaining tab page, going one GroupBox level deep, and passes each control to
    ''' getData; dr must already hold the record, because the title is built from it at the end.
    ''' </summary>
    Private Sub Fill_Form()
        Dim i As Integer = 0
        For i = 0 To Me.TabControl1.TabPages.Count - 1
            For Each ct In Me.TabControl1.TabPages(i).Controls
                If TypeName(ct) = "GroupBox" Then
                    For Each ctl In ct.Controls
                        getData(ctl)
                    Next
                Else
                    getData(ct)
                End If

            Next
        Next
        Me.Text = "Atributos OUTL: " & dr("OUTL_ID") & " / " & dr("Outl_Name")
    End Sub
    ''' <summary>
    ''' Binds one control to dr by its Tag. For a ComboDORVANEX, the shared lookup table is filtered
    ''' by the combo's LookUp group, and the value is then selected from the column named in Tag,
    ''' with DBNull giving 0. If the group has no rows the combo stays empty.
    ''' </summary>
    Sub getData(ByVal cntl As Control)
        If cntl Is Nothing Then Exit Sub
        Try
            If TypeOf cntl Is ComboDORVANEX Then
                combo = cntl
                If combo.DataSource Is Nothing Then
                Else
                    combo.DataSource.Clear()
                End If
                Dim view As DataView = tabComboDORVANEX.DefaultView.Table.DefaultView
                view.RowFilter = "[LK_GRP_NAME] = '" & combo.LookUp & "'"
                If view.Count > 0 Then
                    FillComboBox(combo, view.ToTable, False)
                    If combo.Tag <> "" Then
                        combo.SelectedValue = IIf(IsDBNull(dr.Item(combo.Tag)), 0, dr.Item(combo.Tag))
                    End If
                End If
            ElseIf TypeOf cntl Is ComboBox Then
                ' ComboBox tags: "#COL" fills the items from DLookup_Array("COL") and uses column
                ' COL as the selected index; "%COL" puts the column text in directly; an
                ' unprefixed tag works like "#" with the whole tag. Null values give index 0 or
                ' empty text.
                If Strings.Left(cntl.Tag, 1) = "#" Then
                    comboBox_ = cntl
                    comboBox_.Items.Clear()
                    comboBox_.Items.AddRange(DLookup_Array(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)))

                    comboBox_.SelectedIndex = NZ(dr.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)
                ElseIf Strings.Left(cntl.Tag, 1) = "%" Then
                    comboBox_ = cntl
                    comboBox_.Text = NZ(dr.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), "")
                Else
                    comboBox_ = cntl
                    comboBox_.Items.Clear()
                    comboBox_.Items.AddRange(DLookup_Array(comboBox_.Tag))
                    comboBox_.SelectedIndex = NZ(dr.Item(comboBox_.Tag), 0)
                End If
            ElseIf TypeOf cntl Is TextBox Then
                ' TextBoxes with an empty tag or a bare "#" stay unbound. Latitude and longitude
                ' are shown raw to keep their decimals. Other "#" columns are rounded to whole
                ' numbers with grouping, so 1234.6 shows as "1,235" in a US culture.
                If cntl.Tag <> "" And cntl.Tag <> "#" Then
                    If Strings.Left(cntl.Tag, 1) = "#" Then

                        If cntl.Tag.ToString.ToUpper = "#LATY_NUM" Or cntl.Tag.ToString.ToUpper = "#LONX_NUM" Then
                            cntl.Text = NZ(dr.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)
                        Else
                            Dim Val = Double.Parse(NZ(dr.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0))
                            cntl.Text = Val.ToString("N0", CultureInfo.CurrentCulture.NumberFormat)
                        End If

                    Else
                        cntl.Text = NZ(dr.Item(cntl.Tag), "")
                    End If
                End If
            ElseIf TypeOf cntl Is CheckBox Then
                myCheckbox = cntl
                If NZ(dr.Item(myCheckbox.Tag), 0) = 1 Then
                    myCheckbox.CheckState = CheckState.Checked
                Else
                    myCheckbox.CheckState = CheckState.Unchecked
                End If
            ElseIf TypeOf cntl Is RadioButton Then
                myRadioButton = cntl
                If myRadioButton.Tag <> "" Then
                    ' Radio buttons whose tag starts with "*" are skipped, so this routine never
                    ' sets them.
                    If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then
                        Exit Sub
                    Else
                        If NZ(dr.Item(myRadioButton.Tag), 0) = 1 Then
                            myRadioButton.Checked = True
                        Else
                            myRadioButton.Checked = False
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            ' A failure shows a message with the control's tag, and Fill_Form then moves on to the
            ' next control.
            MsgBox(ex.Message & cntl.Tag)
        End Try


    End Sub
    ''' <summary>
    ''' Prints only TabPage1, as a single page. The form background is made white while the page is
    ''' drawn into a bitmap, then restored. The image goes 20 units (0.2 inch) from the page's
    ''' top-left corner, whatever the margins.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Me.BackColor = Color.White
        Dim mybitmap As New Bitmap(TabPage1.ClientRectangle.Width, TabPage1.ClientRectangle.Height)

        TabPage1.DrawToBitmap(mybitmap, TabPage1.ClientRectangle)


        e.Graphics.DrawImage(mybitmap, 20, 20)
        mybitmap.Dispose()
        Me.BackColor = Color.WhiteSmoke
    End Sub

    ''' <summary>
    ''' Any error raised while showing the preview appears in a message box and does not end the
    ''' form.
    ''' </summary>
    Private Sub PrintPreviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Try
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem.Click
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    ''' <summary>
    ''' The dialog starts from the document's current page settings, and the result is stored back
    ''' only when the user presses OK.
    ''' </summary>
    Private Sub PageSetupToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles PageSetupToolStripMenuItem.Click
        PageSetupDialog1.PageSettings = PrintDocument1.DefaultPageSettings
        Try
            If PageSetupDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' While is_Dirty is set, closing asks first: No keeps the form open, and Yes closes it and
    ''' drops the edits.
    ''' </summary>
    Private Sub OnePAGER_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If is_Dirty Then
            Dim answer As MsgBoxResult = MsgBox("There is unsaved changes, you want to leave?", MsgBoxStyle.YesNo, "Some Changed")
            If answer = MsgBoxResult.No Then
                e.Cancel = True
            Else

            End If
        Else

        End If
    End Sub
End Class
