' Prepares the form for editing an outlet as a tactic. Callers store the tactic id and outlet id
' with set_is_a_Tactic and iniID before the form loads, because the Load handler uses both in its
' queries. Load styles the form and hides controls by version, country, application and modeled
' products. It then fills combo boxes from lookup and brand queries and loads the row to edit into
' the shared dt and dr fields, which Fill_Form then uses. When New_EDS is set, Create_New_EDS
' builds a new OUTL_TAC row from the NUEVA EDS template instead, and Create_Alter_Tac_Click turns
' a plain outlet into a named tactic.
Option Strict Off
Option Explicit On
Imports GMap.NET.WindowsForms
Imports MySql.Data.MySqlClient

Partial Public Class frmGasLatNew2planner
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Marks the form as a tactic and stores the id that Load and Create_New_EDS use as TACTIC_ID
    ''' in their queries.
    ''' </summary>
    Public Sub set_is_a_Tactic(ByVal tactic_id As Integer)
        IS_THIS_A_TACTIC = True
        myTacticID = tactic_id
    End Sub
    Public Sub INI1(ByVal newR As Boolean)
    End Sub
    ''' <summary>
    ''' Must run before Load: an id above zero makes Load read that outlet, while zero or less skips
    ''' the read.
    ''' </summary>
    Public Sub iniID(ByVal Id As Integer, ByVal mymap As GMapControl)
        myOutlID = Id
        myDORVANEXMap = mymap
    End Sub
    Private Sub ROForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MenuStrip1.BackColor = DORVANEX_APP_COLOR
        TabPage1.BackColor = DORVANEX_APP_COLOR
        TabPage2.BackColor = DORVANEX_APP_COLOR
        TabPage3.BackColor = DORVANEX_APP_COLOR
        ' A one-pixel item height together with the empty page texts hides the tab headers.
        TabControl1.ItemSize = New Size(0, 1)
        TabPage1.Text = ""
        TabPage2.Text = ""
        TabPage3.Text = ""

        If Version1 >= 12 Then
            chb3eraCalle.Visible = False
        End If
        If Country_name = "MEXICO" Then
            ComboBox19.Visible = False
        End If
        If _AppID = Utilities.AppID.Planner Then
            txtP1_vol.ReadOnly = True
            txtP2_vol.ReadOnly = True
            txtP3_vol.ReadOnly = True
            txtP4_vol.ReadOnly = True
        End If
        ' The form stays hidden while controls are removed, translated and filled, and becomes
        ' visible again only at the end of Load.
        Me.Visible = False
        If Version1 > 16 Then
            ComboBox20.LookUp = "Pedestrian_RATE"
        End If

        ' Versions 5 and below use three free-text price boxes, and later versions use the single
        ' cboPrice combo instead.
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


        ' The fifth product's controls are kept when Product5modeled is True or the country name
        ' contains PERU. Otherwise they are removed and disposed, and their fields are set to
        ' Nothing, so later code sees Nothing for them.
        If Product5modeled = True Then
        Else
            If Country_name.Contains("PERU") Then
            Else
                Me.Controls.Remove(LabelP5)
                LabelP5.Dispose()
                LabelP5 = Nothing
                Me.Controls.Remove(Me.txtSurtidoorP5)
                Me.txtSurtidoorP5.Dispose()
                Me.txtSurtidoorP5 = Nothing
                Me.Controls.Remove(Me.txtP5manguera)
                Me.txtP5manguera.Dispose()
                Me.txtP5manguera = Nothing
                Me.Controls.Remove(Me.txtP5techo)
                Me.txtP5techo.Dispose()
                Me.txtP5techo = Nothing
                Me.Controls.Remove(Me.txtp5sintecho)
                Me.txtp5sintecho.Dispose()
                Me.txtp5sintecho = Nothing
                Me.Controls.Remove(Me.txtp5precio)
                Me.txtp5precio.Dispose()
                Me.txtp5precio = Nothing
                Me.Controls.Remove(Me.lnlp5brand)
                Me.lnlp5brand.Dispose()
                Me.lnlp5brand = Nothing
                Me.Controls.Remove(Me.cbop5brand)
                Me.cbop5brand.Dispose()
                Me.cbop5brand = Nothing
                Me.Controls.Remove(Me.cbhp5)
                Me.cbhp5.Dispose()
                Me.cbhp5 = Nothing
                Me.Controls.Remove(Me.cboP5Islas)
                Me.cboP5Islas.Dispose()
                Me.cboP5Islas = Nothing
                lblP5_2.Dispose()
            End If


        End If
        If ApplicationEmpresaUser = "DORVANEX" Then
            TS_btn_Next.Visible = True
            TS_btn_Prev.Visible = True
        Else
            TS_btn_Next.Visible = False
            TS_btn_Prev.Visible = False
        End If
        cboTipeOper.LookUp = "TYPE_OF_OPERATION"
        Dim MyMargins As New Printing.Margins(10, 10, 10, 10)
        PrintDocument1.DefaultPageSettings.Margins = MyMargins
        PrintDocument1.DefaultPageSettings.Landscape = False
        Tipo_Tactica.Items.Clear()
        ' This sets RowFilter on the shared DefaultView of tabComboDORVANEX and leaves it set.
        ' Item(1) is the displayed text.
        With tabComboDORVANEX.DefaultView.Table.DefaultView
            .RowFilter = "[LK_GRP_NAME] = 'TACTIC_TYPE'"
            If .Count > 0 Then
                For i As Integer = 0 To .ToTable.Rows.Count - 1
                    Tipo_Tactica.Items.Add(.ToTable.Rows(i).Item(1).ToString)
                Next
            End If
        End With

        ' Template names are added in query order, and an empty result leaves the list empty but
        ' still visible.
        Dim list As DataTable = queryDataTable("Select Plantilla_NAME From OUTL_TEMPLATE;")
        With cbo_Templates
            .Items.Clear()
            For i As Integer = 0 To list.Rows.Count - 1
                .Items.Add(list.Rows(i).Item(0))
            Next
            .Visible = True
        End With



        ' A new outlet only offers Save and hides the tactic-type choice, because Create_New_EDS
        ' sets the type itself.
        If New_EDS = True Then
            Create_Alter_Tac.Visible = False
            Save.Visible = True
            Tipo_Tactica.Visible = False
            Me.Text = Me.Text + " -- NB or NTI"
        Else
            If myOutlID > 0 Then
                Me.Text = Me.Text + " -- Editing Tactic..."
                ' Looks first for an existing tactic row. If there is none, the base OUTL row is
                ' read with TAC_TYPE forced to 0, and only in that case is Create_Alter_Tac
                ' offered instead of Save.
                dt = QueryView("SELECT * from OUTL_TAC WHERE OUTL_ID=" & myOutlID & " AND TACTIC_ID=" & myTacticID & " Order by OUTL_ID;")
                If dt.Rows.Count = 0 Then
                    dt = QueryView("SELECT *,0 as TAC_TYPE from OUTL Where OUTL_ID=" & myOutlID & ";")
                    If dt.Rows.Count = 0 Then
                        MsgBox("ERROR: Could not find indicated Outlet")
                        ' Leaving here skips the rest of Load, including the line that makes the
                        ' form visible again.
                        Exit Sub
                    Else
                        Create_Alter_Tac.Visible = True
                        Save.Visible = False
                    End If
                Else
                    Tipo_Tactica.Visible = False
                    Create_Alter_Tac.Visible = False
                    Save.Visible = True
                End If
                ' The Tac_Type value, passed to NZ with 0 as its second argument, is used directly
                ' as the index into the TACTIC_TYPE items loaded above.
                Tipo_Tactica.SelectedIndex = NZ(dt.Rows(0).Item("Tac_Type"), 0)
            End If
        End If
        Dim dBrands As DataTable
        Dim brandsDV As DataView

        ' Each brand is tagged in type1: 1 for P1, 2 for P3 and 3 for P4 names. Outside Mexico the
        ' query also adds P3 brands from OUTL_TAC as type 2 and suburbs as type 4, ordered by type
        ' and then name. UNION merges only identical rows, so a name used as both P1 and P3
        ' appears once per type.
        If Country_name.Contains("MEXICO") Then
            dBrands = QueryView("select distinct  P1_BR_NAME as text,P1_BR_NAME as text1, 1 as type1 from OUTL where P1_BR_NAME is not null  " &
                           "UNION  " &
                           "select distinct P3_BR_NAME,P3_BR_NAME ,2 from OUTL where P3_BR_NAME is not null  " &
                           "UNION   " &
                           "select distinct P4_BR_NAME,P4_BR_NAME,3 from OUTL where P4_BR_NAME is not null ")
        Else
            dBrands = QueryView("select distinct  P1_BR_NAME as text,P1_BR_NAME as text1, 1 as type1 from OUTL where P1_BR_NAME is not null  " &
                         "UNION  " &
                         "select distinct P3_BR_NAME,P3_BR_NAME ,2 from OUTL where P3_BR_NAME is not null  " &
                         "UNION   " &
                         "select distinct P4_BR_NAME,P4_BR_NAME,3 from OUTL where P4_BR_NAME is not null  " &
                         "UNION   " &
                         "select distinct P3_BR_NAME,P3_BR_NAME,2 from OUTL_TAC where P3_BR_NAME is not null  " &
                         "UNION  " &
                         "select distinct SUBURB,SUBURB ,4 from OUTL where SUBURB is not null  order by type1,text1 ")
        End If


        brandsDV = dBrands.DefaultView.Table.DefaultView
        With brandsDV
            ' Each filter narrows the same view to one type1 value, and ToTable copies just those
            ' rows for one combo. With the Mexico query no row has type 4, so cboSUBURB receives
            ' an empty table.
            .RowFilter = "[type1] = '1'"
            FillComboBox(cboGASBrand, .ToTable, True, "")

            .RowFilter = "[type1] = '2'"
            FillComboBox(cboCSTBrand, .ToTable, True, "")

            .RowFilter = "[type1] = '3'"
            FillComboBox(cboGNVBrand, .ToTable, True, "")
            .RowFilter = "[type1] = '4'"
            FillComboBox(cboSUBURB, .ToTable, True, "")
        End With



        ToolTip1.RemoveAll()

        ToolTip1.Active = True
        ' New_EDS is cleared after the row is created, so a later Load with the flag unset edits
        ' an existing row instead of creating another.
        If New_EDS = True Then
            Create_New_EDS()
            New_EDS = False
        Else
            ' dr is set to the loaded row before Fill_Form runs, in the same way Create_New_EDS
            ' does.
            dr = dt.Rows(0)
            Fill_Form()
            Set_Error_Mesages()
        End If
        ' When product 4 is not modeled, every product-4 label, text box and combo is hidden. The
        ' check reads the first row, so PRODS must contain a REF_PROD=4 row.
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
            ComboDORVANEX4.Visible = False
            Label119.Visible = False

        End If
        ' Visits the direct children of each tab page, and the children of any GroupBox one level
        ' deeper. Labels, buttons and check boxes get translated text. Every other non-label
        ' control gets a help string keyed by its Tag with # and $ removed, prefixed with BCGfield
        ' for RadioButtonDORVANEX controls. TypeName compares exact class names, so subclasses of
        ' these controls are not matched.
        For i As Integer = 0 To TabControl1.TabPages.Count - 1
            For Each cntl In TabControl1.TabPages(i).Controls
                If TypeName(cntl) = "GroupBox" Then
                    For Each cntl_2 As Control In cntl.Controls
                        If TypeName(cntl_2) = "Label" Or TypeName(cntl_2) = "Button" Or TypeName(cntl_2) = "CheckBox" Then
                            Try
                                cntl_2.Text = Translated_Str(cntl_2.Text)
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                        End If
                        If TypeName(cntl_2) = "RadioButtonDORVANEX" Then
                            Dim r As RadioButtonDORVANEX = cntl_2
                            HelpProvider1.SetHelpString(cntl_2, Help_Str(r.BCGfield + r.Tag.ToString.Replace("#", "").Replace("$", "")))
                            HelpProvider1.SetShowHelp(cntl_2, True)
                        ElseIf TypeName(cntl_2) <> "Label" Then
                            HelpProvider1.SetHelpString(cntl_2, Help_Str(cntl_2.Tag.ToString.Replace("#", "").Replace("$", "")))
                            HelpProvider1.SetShowHelp(cntl_2, True)
                        Else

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

                    If TypeName(cntl) = "RadioButtonDORVANEX" Then
                        Dim r As RadioButtonDORVANEX = cntl
                        HelpProvider1.SetHelpString(cntl, Help_Str(r.BCGfield + r.Tag.ToString.Replace("#", "").Replace("$", "")))
                        HelpProvider1.SetShowHelp(cntl, True)
                    ElseIf TypeName(cntl) <> "Label" Then
                        ' A direct child without a Tag gets no help string.
                        If cntl.Tag Is Nothing Then
                        Else
                            HelpProvider1.SetHelpString(cntl, Help_Str(cntl.Tag.ToString.Replace("#", "").Replace("$", "")))
                            HelpProvider1.SetShowHelp(cntl, True)

                        End If

                    Else

                    End If

                End If

            Next

        Next
        AddDirtyEvent(Me)
        Me.Visible = True

    End Sub
    Private Sub Create_New_EDS()
        Try
            Dim OutlTemplate_DT As New DataTable
            ' Column values are copied from the template row named NUEVA EDS. If that row is
            ' missing, Rows(0) throws, and the Catch shows the message.
            OutlTemplate_DT = queryDataTable("SELECT * from OUTL_TEMPLATE Where PLantilla_Name=""NUEVA EDS"";")
            Dim myTemplatesRow As DataRow = OutlTemplate_DT.Rows(0)
            Dim myQryText As String

            ' The new OUTL_ID is one more than the highest id found across OUTL and OUTL_TAC
            ' together. For example, maxima of 120 in OUTL and 135 in OUTL_TAC give 136.
            Dim OUTLIS = QueryView("select max(OUTL_ID) from( Select OUTL_ID from OUTL " & _
                                            "UNION " & _
                                            "select OUTL_ID from OUTL_TAC) as tab1;").Rows(0).Item(0)
            Dim outlID As Integer
            outlID = NZ(OUTLIS, 0)

            myQryText = " insert into OUTL_TAC ("
            Dim ins_valus As String = " values ("
            Dim j As Integer
            ' Starting at index 2 means the template's first two columns are never copied. ID,
            ' OUTL_ID, TACTIC_ID and the two coordinate columns are skipped because they are set
            ' separately below.
            For j = 2 To OutlTemplate_DT.Columns.Count - 1
                If OutlTemplate_DT.Columns(j).ColumnName <> "ID" And OutlTemplate_DT.Columns(j).ColumnName <> "OUTL_ID" And OutlTemplate_DT.Columns(j).ColumnName <> "TACTIC_ID" And OutlTemplate_DT.Columns(j).ColumnName <> "LONX_NUM" And OutlTemplate_DT.Columns(j).ColumnName <> "LATY_NUM" Then
                    myQryText = myQryText & OutlTemplate_DT.Columns(j).ColumnName & ","
                    ' Every copied value is written as an escaped, quoted string, which leaves
                    ' MySQL to convert it to the column's type.
                    ins_valus = ins_valus & "'" & MySqlHelper.EscapeString(CStr(NZ(myTemplatesRow(j), 0))) & "',"
                End If
            Next
            myQryText = myQryText & "OUTL_ID,"
            ' The id is appended as an unquoted number; for example, a maximum of 135 gives 136
            ' here and in the update and reload below.
            ins_valus = ins_valus & outlID + 1 & ","
            myQryText = myQryText & "TACTIC_ID)"
            ins_valus = ins_valus & myTacticID & ")"
            QueryInsert(myQryText + ins_valus)
            ' The follow-up update sets Tac_Type to 2, zeroes the four volumes, places the row at
            ' fY_coord/fX_coord, copies the P1 brand into P2 and sets PMT_POST_PAY to 1.
            myQryText = "UPDATE OUTL_TAC set "
            myQryText = myQryText & "Tac_Type =" & "2" & ","
            myQryText = myQryText & "P1_VOL=" & "0" & ","
            myQryText = myQryText & "P3_VOL=" & "0 ,"
            myQryText = myQryText & "P4_VOL=" & "0 ,"
            myQryText = myQryText & "P2_VOL=" & "0 ,"
            ' The invariant culture keeps a dot as the decimal separator, so the number is read
            ' correctly in SQL whatever the machine's locale is.
            myQryText = myQryText & "LATY_NUM=" & Convert.ToString(fY_coord, System.Globalization.CultureInfo.InvariantCulture) & ","
            myQryText = myQryText & "LONX_NUM=" & Convert.ToString(fX_coord, System.Globalization.CultureInfo.InvariantCulture) & ","
            myQryText = myQryText & "P2_BR_NAME= P1_BR_NAME,"
            myQryText = myQryText & "PMT_POST_PAY=1"
            myQryText = myQryText & " where OUTL_ID=" & outlID + 1 & " and TACTIC_ID= " & myTacticID
            QueryUpdate(myQryText)
            ' Reloads the stored row into dt and dr so Fill_Form sees both the template values and
            ' the update.
            dt = QueryView("SELECT * from OUTL_TAC WHERE OUTL_ID=" & outlID + 1 & " AND TACTIC_ID=" & myTacticID & ";")
            dr = dt.Rows(0)

            Fill_Form()
            ' Tac_Type was just set to 2, so this selects the third tactic-type item.
            Tipo_Tactica.SelectedIndex = dt.Rows(0)("Tac_Type")
            REFRES_TACTIC_TREE()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Create_Alter_Tac_Click(sender As Object, e As EventArgs) Handles Create_Alter_Tac.Click
        IS_THIS_A_TACTIC = True
        ' Index 0 counts as no tactic type chosen, so only a later index goes on to the naming
        ' dialog.
        If Tipo_Tactica.SelectedIndex > 0 Then

            Tipo_de_Tactica = Tipo_Tactica.SelectedIndex
            Dim f As New Save_Tac_Frm()
            ' The dialog receives the outlet id. After it closes, NB_Cancel_Early stops the
            ' handler, and an empty Tactic_File_Name blocks saving.
            f.setOutl(myOutlID)
            f.ShowDialog()
            f.Dispose()
            If NB_Cancel_Early Then
                Exit Sub
            End If
            If Tactic_File_Name <> "" Then
                ' Create_Alter_EDS runs first, then the tactic tree is refreshed, and is_Dirty is
                ' cleared before the form closes.
                Create_Alter_EDS()
                New_Tactic_File = False
                REFRES_TACTIC_TREE()
                Me.is_Dirty = False

                Me.Close()

            Else
                MsgBox("Tactic name cannot be empty.")
            End If


        Else
            MsgBox("Tactic type was not indicated.")
        End If


    End Sub


End Class
