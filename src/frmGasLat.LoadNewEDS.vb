' Prepares the gas-station outlet form and loads one outlet into the shared dt/dr pair. The Load
' handler adjusts which controls appear by app mode, version, market, country and user company,
' and removes the fifth-product controls where that product is not used. It fills the tactic-type,
' template and brand combos, then reads the outlet from the tactic layer (OUTL_TAC) or the base
' layer (OUTL). When New_EDS is set, Create_New_EDS inserts a row instead, copying the "NUEVA EDS"
' template into OUTL_TAC under the next free outlet id. In both paths Fill_Form runs only after dr
' is assigned. Create_Alter_Tac_Click asks for a tactic name in a dialog, calls Create_Alter_EDS
' and closes the form.
Imports ZALLALIA.Utilities
Imports ZALLALIA.BD
Imports ZALLALIA.Class1
Imports System.Drawing.Printing

Partial Public Class frmGasLat
    Inherits Syncfusion.Windows.Forms.MetroForm

    '-----------------------------------------------------------------------------------------------------------------
    Private Sub ROForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '-----------------------------------------------------------------------------------------------------------------
        MenuStrip1.BackColor = DORVANEX_APP_COLOR
        TabPage1.BackColor = DORVANEX_APP_COLOR
        TabPage2.BackColor = DORVANEX_APP_COLOR
        Refresh()

        ' In Planner mode the volume fields of products 1 to 4 can be read but not edited.
        If _AppID = Utilities.AppID.Planner Then
            txtP1_vol.ReadOnly = True
            txtP2_vol.ReadOnly = True
            txtP3_vol.ReadOnly = True
            txtP4_vol.ReadOnly = True
        End If

        ' The form stays hidden while controls are shown, hidden, removed and filled, and becomes
        ' visible again at the end of this handler.
        Visible = False

        ' Version1 of 5 or less uses the three free-text price boxes; any higher version uses the
        ' single cboPrice combo instead.
        If Version1 <= 5 Then
            txtPrice1.Visible = True
            txtPrice2.Visible = True
            txtPrice3.Visible = True
            cboPrice.Visible = False
        Else
            txtPrice1.Visible = False
            txtPrice2.Visible = False
            txtPrice3.Visible = False
            cboPrice.Visible = True
        End If


        ' Paraguay reuses CST_FF_WINGS as "GLP", and its Tag changes too, because the help pass
        ' below builds its help key from the Tag.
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


        ''If Peru you can add new products
        If Product5modeled = True Then
        Else
            ' The fifth-product controls stay only when Product5modeled is set or the country name
            ' contains PERU. Otherwise each is removed from the form, disposed and set to Nothing,
            ' so any later code that touches these fields must first check them for Nothing.
            If Country_name.Contains("PERU") = True Then

            Else
                Controls.Remove(LabelP5)
                LabelP5.Dispose()
                LabelP5 = Nothing

                Controls.Remove(txtSurtidoorP5)
                txtSurtidoorP5.Dispose()
                txtSurtidoorP5 = Nothing

                Controls.Remove(txtP5manguera)
                txtP5manguera.Dispose()
                txtP5manguera = Nothing

                Controls.Remove(txtP5techo)
                txtP5techo.Dispose()
                txtP5techo = Nothing
                Controls.Remove(txtp5sintecho)
                txtp5sintecho.Dispose()
                txtp5sintecho = Nothing

                Controls.Remove(txtp5precio)
                txtp5precio.Dispose()
                txtp5precio = Nothing

                Controls.Remove(lnlp5brand)

                lnlp5brand.Dispose()
                lnlp5brand = Nothing


                Controls.Remove(cbop5brand)
                cbop5brand.Dispose()
                cbop5brand = Nothing


                Controls.Remove(cbhp5)
                cbhp5.Dispose()
                cbhp5 = Nothing


                Controls.Remove(cboP5Islas)
                cboP5Islas.Dispose()
                cboP5Islas = Nothing


                lblP5_2.Dispose()

            End If

        End If

        ' The previous/next buttons are shown only for DORVANEX company users.
        If ApplicationEmpresaUser = "DORVANEX" Then
            butDORVANEXNext.Visible = True
            butDORVANEXPrevious.Visible = True
        Else
            butDORVANEXNext.Visible = False
            butDORVANEXPrevious.Visible = False
        End If

        ' Margins are in hundredths of an inch, so each edge of the printed page gets a tenth of
        ' an inch.
        Dim margins = New Margins(10, 10, 10, 10)
        PrintDocument1.DefaultPageSettings.Margins = margins
        PrintDocument1.DefaultPageSettings.Landscape = False

        ''--------------------------------------------------------------------------------------------------------------
        ''        FILL COMBOBOX WITH TACTIC TYPE
        ''--------------------------------------------------------------------------------------------------------------
        Tipo_Tactica.Items.Clear()
        ' This is the table's single shared DefaultView, so the TACTIC_TYPE filter stays on it for
        ' any later user of tabComboDORVANEX.
        Dim dv As DataView = tabComboDORVANEX.DefaultView.Table.DefaultView
        ' Only TACTIC_TYPE lookup rows remain, and the second column of each becomes a combo item.
        ' The item order matters because Tac_Type values are later used directly as indexes into
        ' this list.
        dv.RowFilter = "[LK_GRP_NAME] = 'TACTIC_TYPE'"

        If dv.Count > 0 Then
            For i As Integer = 0 To dv.ToTable.Rows.Count - 1
                Tipo_Tactica.Items.Add(dv.ToTable().Rows(i).Item(1).ToString())
            Next
        End If
        ''---------------------------

        '' Template file 
        ''-------------------------
        Dim dt_Template = queryDataTable("Select Plantilla_NAME From OUTL_TEMPLATE;")
        ' Lists every template name, taking the first column of each OUTL_TAC template row.
        With cbo_Templates
            .Items.Clear()
            For i As Integer = 0 To dt_Template.Rows.Count - 1
                .Items.Add(dt_Template.Rows(i).Item(0))
            Next
            .Visible = True
        End With

        ''-------------------------

        If IS_THIS_A_TACTIC = True Then
            ' When myOutlID is not positive, no query runs here and dt keeps whatever it held
            ' before.
            If myOutlID > 0 Then
                '''''''---------------------------------------------
                ' 1) QUERY IF OUTLET IS IN ALTERNATIVE VARIANT LAYER. 
                '''''''---------------------------------------------
                dt = QueryView("SELECT * from OUTL_TAC WHERE OUTL_ID=" & myOutlID & " AND TACTIC_ID=" & myTacticID & " Order by OUTL_ID;")
                If dt.Rows.Count = 0 Then
                    '''''''---------------------------------------------
                    '  2) IF OUTL IS NOT IN ALTERNATIVE LAYER WE QUERY FOR IT IN TACTIC LAYER
                    '''''''---------------------------------------------
                    dt = QueryView("SELECT *,0 as TAC_TYPE from OUTL Where OUTL_ID=" & myOutlID & ";")
                    If dt.Rows.Count = 0 Then
                        MsgBox("ERROR: Could not find indicated Outlet")
                        Exit Sub
                    End If
                Else
                    ' Save appears only when the outlet already exists in the tactic layer.
                    Save.Visible = True
                    Tipo_Tactica.Visible = True
                    Create_Alter_Tac.Visible = False
                End If
            End If
            If New_EDS = False Then
                ' NZ turns a null Tac_Type into 0 before it is used as the combo index.
                Tipo_Tactica.SelectedIndex = NZ(dt.Rows(0).Item("Tac_Type"), 0)
            End If
        Else
            ' Outside tactic mode the base row is loaded, Save is hidden, and Create_Alter_Tac is
            ' offered with the first tactic type preselected.
            dt = QueryView("SELECT * from OUTL Where OUTL_ID=" & myOutlID & ";")
            Save.Visible = False
            Tipo_Tactica.Visible = True
            Create_Alter_Tac.Visible = True
            If Tipo_Tactica.Items.Count > 0 Then
                Tipo_Tactica.SelectedIndex = 0
            End If
        End If

        ''--------------------------------------------------------------------------------------------------
        Dim dv1 As DataView
        Dim DT_load As DataTable

        ''--------------------------------------------------------------------------------------------------
        ''ComboBox for Gas
        If Country_name.Contains("MEXICO") = True Then
            ' type1 tags where each name came from: 1 = P1 brands, 2 = P3 brands, 3 = P4 brands, 4
            ' = suburbs. UNION drops duplicates only within the same type, so a name used for both
            ' P1 and P3 appears in both lists. The Mexico query has no type 4 rows, so cboSUBURB
            ' is filled from an empty table there.
            DT_load = QueryView("select distinct  P1_BR_NAME as text,P1_BR_NAME as text1, 1 as type1 from OUTL where P1_BR_NAME is not null " &
            " UNION " &
            " select distinct P3_BR_NAME,P3_BR_NAME ,2 from OUTL where P3_BR_NAME is not null " &
            " UNION " &
            "  select distinct P4_BR_NAME,P4_BR_NAME,3 from OUTL where P4_BR_NAME is not null ")
        Else

            DT_load = QueryView("select distinct  P1_BR_NAME as text,P1_BR_NAME as text1, 1 as type1 from OUTL where P1_BR_NAME is not null " &
            " UNION " &
            " select distinct P3_BR_NAME,P3_BR_NAME ,2 from OUTL where P3_BR_NAME is not null " &
            " UNION " &
            "  select distinct P4_BR_NAME,P4_BR_NAME,3 from OUTL where P4_BR_NAME is not null " &
            " UNION " &
            "  select distinct P3_BR_NAME,P3_BR_NAME,2 from OUTL_TAC where P3_BR_NAME is not null " &
            " UNION " &
            " select distinct SUBURB,SUBURB ,4 from OUTL where SUBURB is not null  order by type1,text1 ")
        End If

        ' One result set feeds four combos; each RowFilter pass carves out a single type before
        ' FillComboBox receives a copy of it.
        dv1 = DT_load.DefaultView.Table.DefaultView
        dv1.RowFilter = "[type1] = '1'"
        FillComboBox(cboGASBrand, dv1.ToTable, True, "")
        dv1.RowFilter = "[type1] = '2'"
        FillComboBox(cboCSTBrand, dv1.ToTable, True, "")
        dv1.RowFilter = "[type1] = '3'"
        FillComboBox(cboGNVBrand, dv1.ToTable, True, "")
        dv1.RowFilter = "[type1] = '4'"
        FillComboBox(cboSUBURB, dv1.ToTable, True, "")

        ToolTip1.RemoveAll()
        ToolTip1.Active = True
        ''--------------------------------------------------------------------------------------------------

        If New_EDS = True Then
            Create_New_EDS()
            New_EDS = False
        Else
            dr = dt.Rows(0)
            Fill_Form()
            ''--------------------------------------------
            Set_Error_Mesages()
            ''--------------------------------------------
        End If


        ''--------------------------------------------
        ''REMOVE FIELDS NOT USED FOR THIS COUNTRY 
        ''--------------------------------------------
        If QueryView("Select modeled From PRODS Where REF_PROD=4").Rows(0).Item(0) = False Then
            Label38.Visible = False
            Label35.Visible = False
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
            ComboBox23.Visible = False
            Label100.Visible = False
            ComboBox22.Visible = False
            txtP4_vol.Visible = False
            chbP4_offr_ans.Visible = False
            Label118.Visible = False
            ComboDORVANEX5.Visible = False
            Label18.Visible = False
            TextBox12.Visible = False
            TextBox11.Visible = False
            Label114.Visible = False
            TextBox99.Visible = False
            TextBox98.Visible = False
            TextBox96.Visible = False
            txtOverrideAreaScore4.Visible = False
            Label99.Visible = False
            TextBox82.Visible = False
            TextBox81.Visible = False
            txtP4_VOL_MC.Visible = False
        End If

        ''-----------------------------------------------------------
        ''Traslations
        ''-----------------------------------------------------------

        For i As Integer = 0 To TabControl1.TabPages.Count() - 1
            ' The loop visits each tab page's direct controls and goes one level into GroupBoxes;
            ' controls nested deeper are not translated and get no help. TypeName matches the
            ' exact runtime class name, so subclasses of Label, Button or CheckBox are not
            ' translated.
            For Each cntl In TabControl1.TabPages(i).Controls()
                If TypeName(cntl) = "GroupBox" Then
                    For Each cntl_ As Control In cntl.Controls()
                        If TypeName(cntl_) = "Label" Or TypeName(cntl_) = "Button" Or TypeName(cntl_) = "CheckBox" Then
                            Try
                                ' A failed translation shows its message box and the loop goes on
                                ' with the next control, leaving that caption unchanged.
                                cntl_.Text = Translated_Str(cntl_.Text)

                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                        End If
                        ' For these radio buttons the help key is BCGfield followed by the Tag
                        ' without its # and $ marks, so BCGfield "P1" with Tag "#VOL$" gives
                        ' "P1VOL".
                        If TypeName(cntl_) = "RadioButtonDORVANEX" Then
                            Dim CNV As RadioButtonDORVANEX = CType(cntl_, RadioButtonDORVANEX)
                            HelpProvider1.SetHelpString(cntl_, Help_Str(CNV.BCGfield & CNV.Tag.ToString.Replace("#", "").Replace("$", "")))
                            HelpProvider1.SetShowHelp(cntl_, True)
                        Else
                            If TypeName(cntl_) <> "Label" Then
                                ' Any other non-label control without a Tag gets no help string,
                                ' and Continue For moves on to its next sibling.
                                If cntl_.Tag Is Nothing Then Continue For
                                HelpProvider1.SetHelpString(cntl_, Help_Str(cntl_.Tag.ToString.Replace("#", "").Replace("$", "")))
                                HelpProvider1.SetShowHelp(cntl_, True)
                            End If
                        End If

                    Next
                Else
                    If TypeName(cntl) = "Label" Or TypeName(cntl) = "Button" Or TypeName(cntl) = "CheckBox" Then
                        Try
                            cntl.Text = Translated_Str(cntl.Text)

                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                    ' Same help rules as inside GroupBoxes, applied to controls placed directly on
                    ' the tab page.
                    If TypeName(cntl) = "RadioButtonDORVANEX" Then
                        Dim CNV As RadioButtonDORVANEX = CType(cntl, RadioButtonDORVANEX)
                        HelpProvider1.SetHelpString(cntl, Help_Str(CNV.BCGfield & CNV.Tag.ToString.Replace("#", "").Replace("$", "")))
                        HelpProvider1.SetShowHelp(cntl, True)
                    Else
                        If TypeName(cntl) <> "Label" Then
                            If cntl.Tag Is Nothing Then Continue For
                            HelpProvider1.SetHelpString(cntl, Help_Str(cntl.Tag.ToString.Replace("#", "").Replace("$", "")))
                            HelpProvider1.SetShowHelp(cntl, True)
                        End If
                    End If
                End If
            Next
        Next

        ' This comes after Fill_Form and the translation pass, so the values and captions set
        ' there change before it runs.
        AddDirtyEvent(Me)

        Visible = True
    End Sub

    '--------------------------------------------------------------------------
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        '-----------------------------------------
        Select Case e.KeyValue
            ' Key code 112 is F1, which opens the help file's keyword index at LOG_IN.
            Case 112
                Help.ShowHelp(Me, HelpFile, HelpNavigator.KeywordIndex, "LOG_IN")
        End Select

    End Sub


    ''' <summary>
    ''' Creates a new outlet in OUTL_TAC for the current tactic from the "NUEVA EDS" template row,
    ''' then loads it into the form. Any failure, including a missing template, is caught and shown
    ''' in a message box.
    ''' </summary>
    Private Sub Create_New_EDS()
        Try
            Dim dt_stand As New DataTable
            dt_stand = queryDataTable("SELECT * from OUTL_TEMPLATE Where PLantilla_Name=" & Chr(34) & "NUEVA EDS" & Chr(34) & ";")
            Dim dr_stand As DataRow = dt_stand.Rows(0)
            ' The new id is one above the largest id in either table; with 120 in OUTL and 135 in
            ' OUTL_TAC the new outlet gets 136. When both tables are empty, NZ gives 0, so the id
            ' is 1.
            Dim outl_numb As Integer = NZ(QueryView("select max(OUTL_ID) from( Select OUTL_ID from OUTL UNION select OUTL_ID from OUTL_TAC) as tab1;").Rows(0).Item(0), 0)
            Dim Intert As String = " insert into OUTL_TAC ("
            Dim Intert1 As String = " values ("
            ' Copying starts at column index 2 and also skips the id, tactic and coordinate
            ' columns. Every value is written as a quoted string, and a null becomes '0'.
            For i As Integer = 2 To dt_stand.Columns.Count - 1
                If dt_stand.Columns(i).ColumnName <> "ID" And dt_stand.Columns(i).ColumnName <> "OUTL_ID" And dt_stand.Columns(i).ColumnName <> "TACTIC_ID" And dt_stand.Columns(i).ColumnName <> "LONX_NUM" And dt_stand.Columns(i).ColumnName <> "LATY_NUM" Then
                    Intert = Intert & dt_stand.Columns(i).ColumnName & ","
                    Intert1 = Intert1 & "'" & NZ(dr_stand.Item(i), 0) & "',"
                End If
            Next
            ' OUTL_ID and TACTIC_ID are added last, so the INSERT's column list and value list
            ' stay in the same order.
            Intert = Intert & "OUTL_ID,"
            Intert1 = Intert1 & outl_numb + 1 & ","
            Intert = Intert & "TACTIC_ID)"
            Intert1 = Intert1 & myTacticID & ")"

            Dim SQLcmd = Intert & Intert1

            QueryInsert(SQLcmd)

            ' A second statement overrides the copied template values: Tac_Type 2, zero volumes
            ' for P1 to P4, the current coordinates, P2's brand copied from P1 in the same row,
            ' and post-pay on.
            Intert = "UPDATE OUTL_TAC set "


            Intert = Intert & "Tac_Type =" & 2 & ","
            Intert = Intert & "P1_VOL=0,"
            Intert = Intert & "P3_VOL=0 ,"
            Intert = Intert & "P4_VOL=0 ,"
            Intert = Intert & "P2_VOL=0 ,"

            ' Invariant culture keeps the decimal separator a period whatever the user's regional
            ' settings are, so the number stays a valid SQL literal.
            Intert = Intert & "LATY_NUM=" & Convert.ToString(fY_coord, System.Globalization.CultureInfo.InvariantCulture) & ","
            Intert = Intert & "LONX_NUM=" & Convert.ToString(fX_coord, System.Globalization.CultureInfo.InvariantCulture) & ","


            Intert = Intert & "P2_BR_NAME= P1_BR_NAME,"
            Intert = Intert & "PMT_POST_PAY=1"


            Intert = Intert & " where OUTL_ID=" & outl_numb + 1 & " and TACTIC_ID= " & myTacticID
            QueryUpdate(Intert)

            ' The new row is read back so that dr and the form show what was actually stored, and
            ' the tactic combo moves to index 2.
            dt = QueryView("SELECT * from OUTL_TAC WHERE OUTL_ID=" & outl_numb + 1 & " AND TACTIC_ID=" & myTacticID & ";")
            dr = dt.Rows(0)
            Fill_Form()
            Tipo_Tactica.SelectedIndex = dt.Rows(0).Item("Tac_Type")

            REFRES_TACTIC_TREE()
            ' The cursor is reset only on the success path; the Catch block leaves it as it was.
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Create_Alter_Tac_Click(sender As Object, e As EventArgs) Handles Create_Alter_Tac.Click

        ' Tactic mode is switched on before the type check, so the flag stays True even when the
        ' user is told that no type was chosen.
        IS_THIS_A_TACTIC = True

        ' Index 0 counts as "no tactic type"; only a later entry lets the dialog open.
        If Tipo_Tactica.SelectedIndex > 0 Then
            Tipo_de_Tactica = Tipo_Tactica.SelectedIndex
            Dim frm As New Save_Tac_Frm

            frm.setOutl(myOutlID)
            frm.ShowDialog()
            frm.Dispose()

            ' NB_Cancel_Early and Tactic_File_Name are checked only after the dialog has closed
            ' and been disposed.
            If NB_Cancel_Early = True Then Exit Sub

            If Tactic_File_Name <> "" Then
                Create_Alter_EDS()
                New_Tactic_File = False
                REFRES_TACTIC_TREE()
                ' The dirty flag is cleared before Close, once the new tactic exists.
                is_Dirty = False
                Me.Close()
            Else
                MsgBox("tactic name cannot be empty")
            End If
        Else
            MsgBox("No indicó tipo de táctica")
        End If
    End Sub

End Class
