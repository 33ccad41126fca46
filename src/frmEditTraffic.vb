''' <summary>
''' Creates, edits, deletes and assigns one traffic-count row in FLUJOS and links it to up to four
''' outlets from OUTL. setLatLon or editFlujo must run before Load, because Load branches on edit.
''' Load then either reads the row back or reserves the next ID and TrafficID. Outlet lists above
''' 500 rows go into data-bound combos, whose handlers keep _site1 to _site4 current. Smaller lists
''' go into icon combos, whose selected index is mapped through the OUTL array. butsave_Click
''' validates, turns empty choices into SQL NULL literals and sends one update or insert; btn_Assign
''' copies the three traffic values into the chosen outlets' address-traffic columns.
''' </summary>
Public Class frmEditTraffic
    Inherits frmDORVANEXParent
    ''' <summary>
    ''' Coordinates given to setLatLon. Only the insert in butsave_Click reads them, writing lon to
    ''' LongX and lat to LatiY in invariant-culture form.
    ''' </summary>
    Dim lat, lon As Single
    ''' <summary>
    ''' True after editFlujo and False after setLatLon. Load and butsave_Click branch on it: either
    ''' read and update an existing row, or reserve IDs and insert a new one.
    ''' </summary>
    Dim edit As Boolean
    ''' <summary>
    ''' _ID is the FLUJOS.ID used by the edit load, the update and the delete. In new mode Load
    ''' overwrites it with the next free ID.
    ''' </summary>
    Public _ID As Integer, c As String
    ''' <summary>
    ''' Used only with the icon combos. OUTL(k) is the outlet ID for item k of cboSite1 to cboSite4,
    ''' and Outl_name(k) is its name. Slot 0 holds 0 and an empty name for the blank first item, so
    ''' both arrays have one more slot than the OUTL table has rows.
    ''' </summary>
    Dim OUTL() As Integer
    Dim Outl_name() As String

    ''' <summary>
    ''' Selected outlet IDs kept as SQL text. The default " NULL " is concatenated straight into the
    ''' statements, so a site never chosen is stored as NULL, while picking the blank first item
    ''' gives 0 instead.
    ''' </summary>
    Dim _site1 As String = " NULL "
    Dim _site2 As String = " NULL "
    Dim _site3 As String = " NULL "
    Dim _site4 As String = " NULL "
    ''' <summary>
    ''' TrafficID reserved for a new record in Load and shown in txtID. Only the insert writes it.
    ''' </summary>
    Dim TID As Integer

    ''' <summary>
    ''' Prepares the form for a new record at the given coordinates.
    ''' </summary>
    Public Sub setLatLon(ByVal lat1 As Single, ByVal lon1 As Single)
        lat = lat1
        lon = lon1
        edit = False
    End Sub
    ''' <summary>
    ''' Prepares the form to edit the FLUJOS row with this ID. The untyped parameter is assigned to
    ''' the Integer _ID.
    ''' </summary>
    Public Sub editFlujo(ByVal ID)
        edit = True
        _ID = ID
    End Sub

    ''' <summary>
    ''' Binds Combo to a new two-column table: ID holds outl_id, and Display shows "id / name". For
    ''' example, outl_id 15 with outl_name North shows "15 / North". With FirstEmpty a leading row
    ''' with ID 0 and the given Text is added, so SelectedIndex 0 means no outlet. Both columns are
    ''' strings, so SelectedValue comes back as text such as "15".
    ''' </summary>
    Public Sub FillComboBoxTraffic(ByVal Combo As ComboBox, ByVal tb As DataTable, ByVal FirstEmpty As Boolean, Optional Text As String = "")
        Dim table As New DataTable
        Dim Column As DataColumn

        Column = New DataColumn
        Column.DataType = System.Type.GetType("System.String")
        Column.ColumnName = "ID"
        table.Columns.Add(Column)


        Column = New DataColumn
        Column.DataType = System.Type.GetType("System.String")
        Column.ColumnName = "Display"
        table.Columns.Add(Column)

        Dim Row As DataRow

        If FirstEmpty Then
            Row = table.NewRow
            Row(0) = 0

            If Text = "" Then
                Row(1) = ""
            Else
                Row(1) = Text
            End If

            table.Rows.Add(Row)
            Row = Nothing
        End If

        Dim i As Integer = 0
        ' If building or binding fails, the user sees a message and the combo stays unbound; the
        ' exception is not rethrown.
        Try
            While i < tb.Rows.Count
                Row = table.NewRow
                Row(0) = Class1.NZ(tb.Rows(i).Item("outl_id"), 0)
                Row(1) = Class1.NZ(tb.Rows(i).Item("outl_id"), 0) & " / " & Class1.NZ(tb.Rows(i).Item("outl_name"), "")
                table.Rows.Add(Row)
                Row = Nothing
                i += 1
            End While

            ' DataSource is set before ValueMember, so during binding SelectedValue briefly
            ' returns the DataRowView itself. The cboDORVANEXSite handlers skip that value.
            Combo.DataSource = table
            Combo.ValueMember = "ID"
            Combo.DisplayMember = "Display"
        Catch ex As Exception
            MsgBox("Failure to insert ComboBox")
        End Try

    End Sub

    ''' <summary>
    ''' The order matters here. Pickers are filled before the edit branch sets their values, and
    ''' translation runs last so it also covers the title set for editing.
    ''' </summary>
    Private Sub frmNewTraffic_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Hides the GNV boxes, current and previous, when no PRODS row has Ref_Prod=4 and
        ' modeled=1.
        If BD.QueryView("Select count(*) from PRODS where Ref_Prod=4 and modeled=1").Rows.Item(0).Item(0) = 0 Then
            lblGNV.Visible = False
            txtGNV.Visible = False
            GNVOld.Visible = False

        End If

        ' Only the DORVANEX company user gets Save, Delete and Assign; others can only view.
        If ApplicationEmpresaUser = "DORVANEX" Then

        Else
            butsave.Visible = False
            Button2.Visible = False
            btn_Assign.Visible = False
        End If
        ' Type-of-count list ordered by BASE_CODE; the shown text falls back to CODE_NAME when the
        ' column named by Language is empty. The record stores this combo's SelectedIndex, not
        ' BASE_CODE, so saved values depend on the order of this list.
        FillComboBox(ComboDORVANEX1, BD.QueryView("select BASE_CODE ,if(" & Language & " = '',CODE_NAME," & Language & ") from LK where LK_GRP_NAME like 'TYPE_OF_COUNT' order by BASE_CODE"), False, "")

        ' Above 500 outlets, the data-bound combos filled from dt_OUTL replace the icon combos. At
        ' 500 or fewer, the icon combos are built from a fresh OUTL query. Which set is visible
        ' decides the branch butsave_Click takes.
        If dt_OUTL.Rows.Count > 500 Then

            FillComboBoxTraffic(cboDORVANEXSite1, dt_OUTL, True, "")
            FillComboBoxTraffic(cboDORVANEXSite2, dt_OUTL, True, "")
            FillComboBoxTraffic(cboDORVANEXSite3, dt_OUTL, True, "")
            FillComboBoxTraffic(cboDORVANEXSite4, dt_OUTL, True, "")
            cboSite1.Visible = False
            cboSite2.Visible = False
            cboSite3.Visible = False
            cboSite4.Visible = False
            cboDORVANEXSite1.Visible = True
            cboDORVANEXSite2.Visible = True
            cboDORVANEXSite3.Visible = True
            cboDORVANEXSite4.Visible = True

        Else
            Dim tb As DataTable = BD.QueryView("select OUTL_ID,OUTL_NAME,P1_BR_Name from OUTL")
            ' ReDim sets the upper bound to Rows.Count, giving Rows.Count+1 slots: the blank item
            ' plus one per row.
            ReDim OUTL(tb.Rows.Count)
            ReDim Outl_name(tb.Rows.Count)
            Dim row As DataRow
            With cboSite1
                .ImageList = photoList
                .Items.Clear()
                ' The blank item at index 0 lines up with OUTL(0)=0, so every later item k maps to
                ' OUTL(k).
                .Items.Add(New ComboBoxIconItem("", Key_Num("", Active_Product)))
                Outl_name(0) = ""
                OUTL(0) = 0
                ' Row i becomes item i+1. Its icon key comes from P1_BR_Name and Active_Product
                ' through Key_Num.
                For i = 0 To tb.Rows.Count - 1
                    row = tb.Rows(i)

                    .Items.Add( _
                        New ComboBoxIconItem( _
                            row("OUTL_ID") & " / " & Class1.NZ(row("OUTL_NAME"), ""), _
                            Key_Num(Class1.NZ(row("P1_BR_Name"), ""), Active_Product)))
                    Outl_name(i + 1) = Class1.NZ(row("OUTL_NAME"), "")
                    OUTL(i + 1) = row("OUTL_ID")
                Next
                .SelectedIndex = -1
                .DropDownWidth = 62
                .DropDownHeight = 200
            End With

            ' cboSite2 to cboSite4 get the same items in the same order as cboSite1 but do not
            ' refill the arrays. Their indexes are therefore resolved through the OUTL array built
            ' for cboSite1.
            With cboSite2
                .ImageList = photoList
                .Items.Clear()

                .Items.Add(New ComboBoxIconItem("", Key_Num("", Active_Product)))
                For i = 0 To tb.Rows.Count - 1
                    row = tb.Rows(i)

                    .Items.Add( _
                        New ComboBoxIconItem( _
                            row("OUTL_ID") & " / " & Class1.NZ(row("OUTL_NAME"), ""), _
                            Key_Num(Class1.NZ(row("P1_BR_Name"), ""), Active_Product)))
                Next

                .SelectedIndex = -1
                .DropDownWidth = 62
                .DropDownHeight = 200
            End With

            With cboSite3
                .ImageList = photoList
                .Items.Clear()
                .Items.Add(New ComboBoxIconItem("", Key_Num("", Active_Product)))
                For i = 0 To tb.Rows.Count - 1
                    row = tb.Rows(i)

                    .Items.Add( _
                        New ComboBoxIconItem( _
                            row("OUTL_ID") & " / " & Class1.NZ(row("OUTL_NAME"), ""), _
                            Key_Num(Class1.NZ(row("P1_BR_Name"), ""), Active_Product)))
                Next

                .SelectedIndex = -1
                .DropDownWidth = 62
                .DropDownHeight = 200
            End With

            With cboSite4
                .ImageList = photoList
                .Items.Clear()
                .Items.Add(New ComboBoxIconItem("", Key_Num("", Active_Product)))
                For i = 0 To tb.Rows.Count - 1
                    row = tb.Rows(i)

                    .Items.Add( _
                        New ComboBoxIconItem( _
                            row("OUTL_ID") & " / " & Class1.NZ(row("OUTL_NAME"), ""), _
                            Key_Num(Class1.NZ(row("P1_BR_Name"), ""), Active_Product)))
                Next

                .SelectedIndex = -1
                .DropDownWidth = 62
                .DropDownHeight = 200
            End With
        End If
        If edit Then
            Me.Text = "Editing Traffic"
            Button1.Visible = True
            ' Joins OUTL three times to fetch the names of sites 2 to 4. The name of site 1 comes
            ' from the stored Nombre_OUTL column.
            Dim tb As DataTable = BD.QueryView("Select FLUJOS.*, o.OUTL_NAME as SiteName2, o2.OUTL_NAME as SiteName3, o3.OUTL_NAME as SiteName4  From FLUJOS left join OUTL as o on (FLUJOS.SiteID_2=o.OUTL_ID)  left join OUTL as o2 on (FLUJOS.SiteID_3=o2.OUTL_ID)   left join OUTL as o3 on (FLUJOS.SiteID_4=o3.OUTL_ID)   where FLUJOS.ID=" & _ID)
            ' With no row for _ID, Load stops here: the fields stay empty and the translation loop
            ' below does not run.
            If tb.Rows.Count = 0 Then Exit Sub
            ComboDORVANEX1.SelectedIndex = Class1.NZ(tb.Rows(0).Item("TYPE_OF_COUNT"), 0)
            ' PrimSec values are stored one-based, so subtracting 1 gives the combo index. For
            ' example, 2 gives index 1, and a null read as 0 gives -1, which means no selection.
            cboPrimSec1.SelectedIndex = Class1.NZ(tb.Rows(0).Item("PrimSec_1"), 0) - 1
            cboPrimSec2.SelectedIndex = Class1.NZ(tb.Rows(0).Item("PrimSec_2"), 0) - 1
            cboPrimSec3.SelectedIndex = Class1.NZ(tb.Rows(0).Item("PrimSec_3"), 0) - 1
            cboPrimSec4.SelectedIndex = Class1.NZ(tb.Rows(0).Item("PrimSec_4"), 0) - 1
            txtStreet.Text = Class1.NZ(tb.Rows(0).Item("StreetName"), "")

            txtTerritorio.Text = Class1.NZ(tb.Rows(0).Item("TC_TERRITORY"), 0)
            txtOrder.Text = Class1.NZ(tb.Rows(0).Item("TC_ORDER"), 0)

            ' Icon combos are matched by rebuilding the "id / name" text, and data-bound combos by
            ' SelectedValue. Sites 2 to 4 with ID 0 or null are left unselected.
            If cboSite1.Visible Then
                cboSite1.Text = tb.Rows(0).Item("SiteID_1") & " / " & Class1.NZ(tb.Rows(0).Item("Nombre_OUTL"), "")
                If Class1.NZ(tb.Rows(0).Item("SiteID_2"), 0) <> 0 Then
                    cboSite2.Text = tb.Rows(0).Item("SiteID_2") & " / " & Class1.NZ(tb.Rows(0).Item("SiteName2"), "")
                End If
                If Class1.NZ(tb.Rows(0).Item("SiteID_3"), 0) <> 0 Then
                    cboSite3.Text = tb.Rows(0).Item("SiteID_3") & " / " & Class1.NZ(tb.Rows(0).Item("SiteName3"), "")
                End If
                If Class1.NZ(tb.Rows(0).Item("SiteID_4"), 0) <> 0 Then
                    cboSite4.Text = tb.Rows(0).Item("SiteID_4") & " / " & Class1.NZ(tb.Rows(0).Item("SiteName4"), "")
                End If
            Else
                ' A matching selection raises cboDORVANEXSite1_SelectedValueChanged, which is how
                ' _site1 receives the stored ID for a later save.
                cboDORVANEXSite1.SelectedValue = tb.Rows(0).Item("SiteID_1")
                If Class1.NZ(tb.Rows(0).Item("SiteID_2"), 0) <> 0 Then
                    cboDORVANEXSite2.SelectedValue = tb.Rows(0).Item("SiteID_2")
                End If
                If Class1.NZ(tb.Rows(0).Item("SiteID_3"), 0) <> 0 Then
                    cboDORVANEXSite3.SelectedValue = tb.Rows(0).Item("SiteID_3")
                End If
                If Class1.NZ(tb.Rows(0).Item("SiteID_4"), 0) <> 0 Then
                    cboDORVANEXSite4.SelectedValue = tb.Rows(0).Item("SiteID_4")
                End If

            End If

            txtGas.Text = Class1.NZ(tb.Rows(0).Item("GASOLINE_TRAFFIC"), 0)
            txtGNV.Text = Class1.NZ(tb.Rows(0).Item("GNV_TRAFFIC"), 0)
            txtDSL.Text = Class1.NZ(tb.Rows(0).Item("DIESEL_TRAFFIC"), 0)
            gasOld.Text = Class1.NZ(tb.Rows(0).Item("GASOLINE_TRAFFIC_PREV"), 0)
            GNVOld.Text = Class1.NZ(tb.Rows(0).Item("GNV_TRAFFIC_PREV"), 0)
            DSLOLD.Text = Class1.NZ(tb.Rows(0).Item("DIESEL_TRAFFIC_PREV"), 0)

            txtCurrentYEAR.Text = Class1.NZ(tb.Rows(0).Item("Current_YEAR"), 0)
            txtPrevious_YEAR.Text = Class1.NZ(tb.Rows(0).Item("PREVIOUS_YEAR"), 0)
            txtID.Text = Class1.NZ(tb.Rows(0).Item("TRAFFICID"), 0)

            CheckBox1.Checked = Class1.NZ(tb.Rows(0).Item("MANUAL_REQUERID"), 0)


        Else
            ' New record: ID and TrafficID are each set one above the current maximum in FLUJOS,
            ' and the insert in butsave_Click uses both.
            _ID = Class1.NZ(BD.QueryView("select max(ID) from FLUJOS").Rows(0).Item(0), 0) + 1
            TID = Class1.NZ(BD.QueryView("select max(TrafficID) from FLUJOS").Rows(0).Item(0), 0) + 1
            txtID.Text = TID
            ' Index 2 is the default type of count for new records. The previous-year boxes are
            ' read-only because the insert does not write them.
            ComboDORVANEX1.SelectedIndex = 2
            Button1.Visible = False
            txtPrevious_YEAR.ReadOnly = True
            gasOld.ReadOnly = True
            DSLOLD.ReadOnly = True
            GNVOld.ReadOnly = True

        End If

        ' Translates the Label, Button and CheckBox texts on the form and one level inside each
        ' GroupBox. Controls nested deeper, or inside other containers, keep their text. A failure
        ' on one control shows its message and the loop moves on.
        For Each c As Object In Me.Controls()

            If TypeName(c) = "GroupBox" Then

                For Each a In c.Controls()

                    If TypeName(a) = "Label" Or
                    TypeName(a) = "Button" Or
                    TypeName(a) = "CheckBox" Then
                        Try

                            a.Text = Translated_Str(a.Text)

                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If

                Next

            ElseIf TypeName(c) = "Label" Or
                    TypeName(c) = "Button" Or
                    TypeName(c) = "CheckBox" Then
                Try
                    c.Text = Translated_Str(c.Text)

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If

        Next


        Me.Text = Translated_Str(Me.Text)
    End Sub

    ''' <summary>
    ''' Parses with the current culture and formats with the invariant one, so SQL always gets a dot
    ''' as decimal separator. For example, on a comma-decimal culture "12,5" is written as 12.5.
    ''' Empty or non-numeric text throws, and the callers' Catch blocks show the message.
    ''' </summary>
    Private Function ToSqlNumber(ByVal value As String) As String
        Return Convert.ToDecimal(value).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Button1 is visible only when editing; it closes the form with DialogResult Cancel.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Steps run in this order. Blank numeric boxes become 0 so ToSqlNumber can parse them, and
    ''' optional street types become numbers or " NULL ". Then the type of count and main site are
    ''' checked, sites 2 to 4 are resolved, and one update or insert is sent. Any exception from
    ''' parsing or from the query is shown, and the form stays open.
    ''' </summary>
    Private Sub butsave_Click(sender As Object, e As EventArgs) Handles butsave.Click
        Try
            If txtOrder.Text.Trim.Length = 0 Then
                txtOrder.Text = 0
            End If
            If txtGas.Text.Trim.Length = 0 Then
                txtGas.Text = 0
            End If
            If txtDSL.Text.Trim.Length = 0 Then
                txtDSL.Text = 0
            End If
            If txtGNV.Text.Trim.Length = 0 Then
                txtGNV.Text = 0
            End If
            If txtTerritorio.Text.Trim.Length = 0 Then
                txtTerritorio.Text = 0
            End If
            If txtCurrentYEAR.Text.Length = 0 Then
                txtCurrentYEAR.Text = "0"
            End If
            Dim P2 As String = ""
            Dim Pr2 As String
            Dim pr3 As String
            Dim P23 As String = ""
            Dim p4 As String = ""
            Dim pr4 As String

            ' A PrimSec combo index k is stored as k+1, so index 0 gives 1 and index 1 gives 2. No
            ' selection becomes the NULL literal.
            If cboPrimSec2.SelectedIndex = -1 Then
                Pr2 = " NULL "
            Else
                Pr2 = cboPrimSec2.SelectedIndex + 1
            End If


            If cboPrimSec3.SelectedIndex = -1 Then
                pr3 = " NULL "
            Else

                pr3 = cboPrimSec3.SelectedIndex + 1
            End If

            If cboPrimSec4.SelectedIndex = -1 Then

                pr4 = " NULL "
            Else
                pr4 = cboPrimSec4.SelectedIndex + 1

            End If


            If ComboDORVANEX1.SelectedIndex = -1 Then
                MsgBox("Please select the type of count.")
                Exit Sub
            End If

            ' Icon-combo mode. The blank item at index 0 passes this check; only a real outlet, at
            ' index above 0, also needs a street type for site 1.
            If cboSite1.Visible Then
                If cboSite1.SelectedIndex = -1 Then
                    MsgBox("Please select the main outlet.")
                    Exit Sub
                Else
                    If cboSite1.SelectedIndex > 0 Then
                        If cboPrimSec1.SelectedIndex = -1 Then
                            MsgBox("Please select the primary Or secondary street of the main outlet.")
                            Exit Sub
                        End If
                    End If

                    If cboSite2.SelectedIndex = -1 Then
                        P2 = " NULL "
                    Else
                        ' The selected index is mapped through OUTL, so the blank item gives 0
                        ' rather than NULL.
                        P2 = OUTL(cboSite2.SelectedIndex)
                    End If

                    If cboSite3.SelectedIndex = -1 Then
                        P23 = " NULL "
                    Else
                        P23 = OUTL(cboSite3.SelectedIndex)
                    End If


                    If cboSite4.SelectedIndex = -1 Then

                        p4 = " NULL "
                    Else
                        p4 = OUTL(cboSite4.SelectedIndex)
                    End If
                End If
            Else
                'DORVANEXCombo
                If cboDORVANEXSite1.SelectedIndex = -1 Then
                    MsgBox("Please select the main outlet.")
                    Exit Sub
                Else
                    If cboDORVANEXSite1.SelectedIndex > 0 Then
                        If cboPrimSec1.SelectedIndex = -1 Then
                            MsgBox("Please select the primary Or secondary street of the main outlet.")
                            Exit Sub
                        End If
                    End If
                    If cboDORVANEXSite1.SelectedIndex = -1 Then
                        MsgBox("Please select the type of count.")
                        Exit Sub
                    End If
                End If
                ' Data-bound mode uses the IDs that the SelectedValueChanged handlers left in
                ' _site2 to _site4.
                P2 = _site2
                P23 = _site3
                p4 = _site4
            End If


            If edit Then

                ' The name and ID of the main site come from the arrays at cboSite1's index.
                ' PrimSec_1 is written as index+1, which is 0 when no street type was chosen.
                ' Every numeric box goes through ToSqlNumber, so an empty previous-year box stops
                ' the save with the parse message.
                If cboSite1.Visible Then
                    BD.QueryUpdate("update FLUJOS set Nombre_OUTL='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Outl_name(cboSite1.SelectedIndex)) &
                                "',StreetName='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtStreet.Text) & "',SiteID_1=" & OUTL(cboSite1.SelectedIndex) & ", PrimSec_1 = " & cboPrimSec1.SelectedIndex + 1 & ", SiteID_2 = " & P2 & ", PrimSec_2 = " & Pr2 & ", SiteID_3 = " & P23 & ", PrimSec_3 = " & pr3 & ", SiteID_4 = " & p4 & ", PrimSec_4 = " & pr4 & ", Current_YEAR = " & ToSqlNumber(txtCurrentYEAR.Text) & ", TC_Territory = " & ToSqlNumber(txtTerritorio.Text) & ", MANUAL_REQUERID = " & If(CheckBox1.Checked = True, 1, 0) & ", TC_Order = " & ToSqlNumber(txtOrder.Text) & ", TYPE_OF_COUNT = " & ComboDORVANEX1.SelectedIndex & ", GASOLINE_TRAFFIC = " & ToSqlNumber(txtGas.Text) & ", GNV_TRAFFIC = " & ToSqlNumber(txtGNV.Text) & ", PREVIOUS_YEAR = " & ToSqlNumber(txtPrevious_YEAR.Text) & ", GASOLINE_TRAFFIC_PREV = " & ToSqlNumber(gasOld.Text) & ", DIESEL_TRAFFIC_PREV = " & ToSqlNumber(DSLOLD.Text) & ", GNV_TRAFFIC_PREV = " & ToSqlNumber(GNVOld.Text) & ", DIESEL_TRAFFIC = " & ToSqlNumber(txtDSL.Text) & " where Id=" & _ID)
                Else
                    ' The outlet name is taken from the display text after the first slash; for
                    ' example, "15 / North" gives North. The blank item has no slash and gives an
                    ' empty name.
                    Dim or1() As String = cboDORVANEXSite1.Text.Split("/")
                    Dim re As String = ""
                    If (or1.Length > 1) Then
                        re = or1(1).ToString.Trim
                    End If

                    BD.QueryUpdate("update FLUJOS set Nombre_OUTL='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(re) &
                                "',StreetName='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtStreet.Text) & "',SiteID_1=" & _site1 & ", PrimSec_1 = " & cboPrimSec1.SelectedIndex + 1 & ", SiteID_2 = " & _site2 & ", PrimSec_2 = " & Pr2 & ", SiteID_3 = " & _site3 & ", PrimSec_3 = " & pr3 & ", SiteID_4 = " & _site4 & ", PrimSec_4 = " & pr4 & ", Current_YEAR = " & ToSqlNumber(txtCurrentYEAR.Text) & ", TC_Territory = " & ToSqlNumber(txtTerritorio.Text) & ", MANUAL_REQUERID = " & If(CheckBox1.Checked = True, 1, 0) & ", TC_Order = " & ToSqlNumber(txtOrder.Text) & ", TYPE_OF_COUNT = " & ComboDORVANEX1.SelectedIndex & ", GASOLINE_TRAFFIC = " & ToSqlNumber(txtGas.Text) & ", GNV_TRAFFIC = " & ToSqlNumber(txtGNV.Text) & ", PREVIOUS_YEAR = " & ToSqlNumber(txtPrevious_YEAR.Text) & ", GASOLINE_TRAFFIC_PREV = " & ToSqlNumber(gasOld.Text) & ", DIESEL_TRAFFIC_PREV = " & ToSqlNumber(DSLOLD.Text) & ", GNV_TRAFFIC_PREV = " & ToSqlNumber(GNVOld.Text) & ", DIESEL_TRAFFIC = " & ToSqlNumber(txtDSL.Text) & " where Id=" & _ID)

                End If

            Else
                ' The insert sets only the listed columns, so territory, order and the
                ' previous-year values are not written. MANUAL_REQUERID is written as the
                ' Boolean's text True or False, which MySQL reads as 1 or 0.
                If cboSite1.Visible Then
                    BD.QueryInsert("insert into FLUJOS(ID,TrafficID, Nombre_OUTL,LongX,LatiY,StreetName,SiteID_1,PrimSec_1, SiteID_2, PrimSec_2, SiteID_3, PrimSec_3, SiteID_4, PrimSec_4, GASOLINE_TRAFFIC, GNV_TRAFFIC, DIESEL_TRAFFIC,TYPE_OF_COUNT,MANUAL_REQUERID,Current_YEAR) values (" & _ID & "," & TID & ", '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Outl_name(cboSite1.SelectedIndex)) & "'," & lon.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtStreet.Text) & "'," & OUTL(cboSite1.SelectedIndex) & "," & (cboPrimSec1.SelectedIndex + 1) & "," & P2 & "," & Pr2 & "," & P23 & "," & pr3 & "," & p4 & "," & pr4 & "," & ToSqlNumber(txtGas.Text) & "," & ToSqlNumber(txtGNV.Text) & "," & ToSqlNumber(txtDSL.Text) & "," & ComboDORVANEX1.SelectedIndex & "," & CheckBox1.Checked & "," & ToSqlNumber(txtCurrentYEAR.Text) & ")")

                Else
                    ' Here re(1) is read without a length check, so the main-site text must
                    ' contain a slash. Otherwise the exception is shown by the Catch below.
                    Dim re() As String = cboDORVANEXSite1.Text.Split("/")
                    BD.QueryInsert("insert into FLUJOS(ID,TrafficID, Nombre_OUTL,LongX,LatiY,StreetName,SiteID_1,PrimSec_1, SiteID_2, PrimSec_2, SiteID_3, PrimSec_3, SiteID_4, PrimSec_4, GASOLINE_TRAFFIC, GNV_TRAFFIC, DIESEL_TRAFFIC,TYPE_OF_COUNT,MANUAL_REQUERID,Current_YEAR) values (" & _ID & "," & TID & ", '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(re(1).ToString.Trim) & "'," & lon.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtStreet.Text) & "'," & _site1 & "," & (cboPrimSec1.SelectedIndex + 1) & "," & _site2 & "," & Pr2 & "," & _site3 & "," & pr3 & "," & _site4 & "," & pr4 & "," & ToSqlNumber(txtGas.Text) & "," & ToSqlNumber(txtGNV.Text) & "," & ToSqlNumber(txtDSL.Text) & "," & ComboDORVANEX1.SelectedIndex & "," & CheckBox1.Checked & "," & ToSqlNumber(txtCurrentYEAR.Text) & ")")

                End If

            End If
            ' DialogResult OK tells whoever showed the dialog that the row was written.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Asks for confirmation, then removes the FLUJOS row with _ID and closes; answering No leaves
    ''' the form as it is. Load hides this button unless ApplicationEmpresaUser matches.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If MessageBox.Show("Are you sure you want to delete this traffic count?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            BD.QueryDelete("delete from FLUJOS where Id=" & _ID)
            MsgBox("Traffic count successfully Deleted!!!!")
            Me.Close()

        Else

        End If

    End Sub
    ''' <summary>
    ''' Splits the total typed in TextBox1 across the gasoline, GNV and DSL boxes in proportion to
    ''' the previous values. For example, previous values 60, 0 and 40 with 200 typed give total
    ''' 100, gas 200*60/100 = 120, GNV 0 and DSL 80, each passed to LA_DEMAND.DORVANEXRound with 0.
    ''' A previous value of 0 yields 0 directly, so when all three are 0 no division runs.
    ''' Non-numeric text raises an exception, which is shown, and boxes not yet written stay
    ''' unchanged.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

        Try
            Dim total As Single = Convert.ToDouble(gasOld.Text) + Convert.ToDouble(GNVOld.Text) + Convert.ToDouble(DSLOLD.Text)

            If (gasOld.Text) = 0 Then
                txtGas.Text = 0

            Else
                txtGas.Text = LA_DEMAND.DORVANEXRound((Convert.ToDouble(TextBox1.Text) * Convert.ToDouble(gasOld.Text) / total), 0)
            End If
            If (GNVOld.Text) = 0 Then
                txtGNV.Text = 0

            Else
                txtGNV.Text = LA_DEMAND.DORVANEXRound((Convert.ToDouble(TextBox1.Text) * Convert.ToDouble(GNVOld.Text) / total), 0)
            End If
            If (DSLOLD.Text) = 0 Then
                txtDSL.Text = 0

            Else
                txtDSL.Text = LA_DEMAND.DORVANEXRound((Convert.ToDouble(TextBox1.Text) * Convert.ToDouble(DSLOLD.Text) / total), 0)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Runs on Leave despite its name. A year above the current one shows a message and returns
    ''' focus. Text that is not an integer passes here and is rejected only by ToSqlNumber at save.
    ''' </summary>
    Private Sub txtCurrentYEAR_TextChanged(sender As Object, e As EventArgs) Handles txtCurrentYEAR.Leave
        Dim year As Integer
        If Integer.TryParse(txtCurrentYEAR.Text, year) AndAlso year > Now.Year Then
            MsgBox("El año no puede ser mayor QUE EL AÑO CORRIENTE")
            txtCurrentYEAR.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Skips the DataRowView seen while the combo is being bound, and a null value. Otherwise it
    ''' keeps the selected outlet ID as text in _site1 for save and assign.
    ''' </summary>
    Private Sub cboDORVANEXSite1_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboDORVANEXSite1.SelectedValueChanged
        If TypeOf cboDORVANEXSite1.SelectedValue Is DataRowView Then Exit Sub
        If cboDORVANEXSite1.SelectedValue Is Nothing Then Exit Sub
        _site1 = cboDORVANEXSite1.SelectedValue.ToString
    End Sub

    ''' <summary>
    ''' Keeps the selected ID of site 2 in _site2; the blank first row gives "0".
    ''' </summary>
    Private Sub cboDORVANEXSite2_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboDORVANEXSite2.SelectedValueChanged
        If TypeOf cboDORVANEXSite2.SelectedValue Is DataRowView Then Exit Sub
        _site2 = cboDORVANEXSite2.SelectedValue
    End Sub

    Private Sub cboDORVANEXSite3_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboDORVANEXSite3.SelectedValueChanged
        If TypeOf cboDORVANEXSite3.SelectedValue Is DataRowView Then Exit Sub
        _site3 = cboDORVANEXSite3.SelectedValue
    End Sub

    Private Sub cboDORVANEXSite4_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboDORVANEXSite4.SelectedValueChanged
        If TypeOf cboDORVANEXSite4.SelectedValue Is DataRowView Then Exit Sub
        _site4 = cboDORVANEXSite4.SelectedValue
    End Sub

    ''' <summary>
    ''' Icon-combo mode: the selected index is mapped through OUTL to the outlet ID, so the blank
    ''' item at index 0 gives 0.
    ''' </summary>
    Private Sub cboSite1_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboSite1.SelectedIndexChanged
        _site1 = OUTL(cboSite1.SelectedIndex)
    End Sub
    Private Sub cboSite2_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboSite2.SelectedIndexChanged
        _site2 = OUTL(cboSite2.SelectedIndex)
    End Sub
    Private Sub cboSite3_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboSite3.SelectedIndexChanged
        _site3 = OUTL(cboSite3.SelectedIndex)
    End Sub
    Private Sub cboSite4_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboSite4.SelectedIndexChanged
        _site4 = OUTL(cboSite4.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Copies the form's gas, GNV and DSL values into each chosen outlet. A street type of "Prim."
    ''' writes the address-1 traffic columns and "Sec." the address-2 columns; a site with no street
    ''' type chosen is skipped. A site never selected still holds " NULL ", and OUTL_ID = NULL
    ''' matches no row in SQL, so that update changes nothing.
    ''' </summary>
    Private Sub btn_Assign_Click(sender As Object, e As EventArgs) Handles btn_Assign.Click

        Try
            If cboPrimSec1.SelectedItem = "Prim." Then
                BD.QueryUpdate("Update OUTL Set ADDRESS1_TRAFFIC =" & ToSqlNumber(txtGas.Text) & ", CNG_ADDR1_TRAFF=" & ToSqlNumber(txtGNV.Text) & ", DSL_ADR1_AADT_TRAFF=" & ToSqlNumber(txtDSL.Text) & " Where OUTL_ID=" & _site1 & ";")
            ElseIf cboPrimSec1.SelectedItem = "Sec." Then
                BD.QueryUpdate("Update OUTL Set ADDRESS2_TRAFFIC =" & ToSqlNumber(txtGas.Text) & ", CNG_ADDR2_TRAFF=" & ToSqlNumber(txtGNV.Text) & ", DSL_ADR2_AADT_TRAFF=" & ToSqlNumber(txtDSL.Text) & " Where OUTL_ID=" & _site1 & ";")
            End If

            If cboPrimSec2.SelectedItem = "Prim." Then
                BD.QueryUpdate("Update OUTL Set ADDRESS1_TRAFFIC =" & ToSqlNumber(txtGas.Text) & ", CNG_ADDR1_TRAFF=" & ToSqlNumber(txtGNV.Text) & ", DSL_ADR1_AADT_TRAFF=" & ToSqlNumber(txtDSL.Text) & " Where OUTL_ID=" & _site2 & ";")
            ElseIf cboPrimSec2.SelectedItem = "Sec." Then
                BD.QueryUpdate("Update OUTL Set ADDRESS2_TRAFFIC =" & ToSqlNumber(txtGas.Text) & ", CNG_ADDR2_TRAFF=" & ToSqlNumber(txtGNV.Text) & ", DSL_ADR2_AADT_TRAFF=" & ToSqlNumber(txtDSL.Text) & " Where OUTL_ID=" & _site2 & ";")
            End If

            If cboPrimSec3.SelectedItem = "Prim." Then
                BD.QueryUpdate("Update OUTL Set ADDRESS1_TRAFFIC =" & ToSqlNumber(txtGas.Text) & ", CNG_ADDR1_TRAFF=" & ToSqlNumber(txtGNV.Text) & ", DSL_ADR1_AADT_TRAFF=" & ToSqlNumber(txtDSL.Text) & " Where OUTL_ID=" & _site3 & ";")
            ElseIf cboPrimSec3.SelectedItem = "Sec." Then
                BD.QueryUpdate("Update OUTL Set ADDRESS2_TRAFFIC =" & ToSqlNumber(txtGas.Text) & ", CNG_ADDR2_TRAFF=" & ToSqlNumber(txtGNV.Text) & ", DSL_ADR2_AADT_TRAFF=" & ToSqlNumber(txtDSL.Text) & " Where OUTL_ID=" & _site3 & ";")
            End If

            If cboPrimSec4.SelectedItem = "Prim." Then
                BD.QueryUpdate("Update OUTL Set ADDRESS1_TRAFFIC =" & ToSqlNumber(txtGas.Text) & ", CNG_ADDR1_TRAFF=" & ToSqlNumber(txtGNV.Text) & ", DSL_ADR1_AADT_TRAFF=" & ToSqlNumber(txtDSL.Text) & " Where OUTL_ID=" & _site4 & ";")
            ElseIf cboPrimSec4.SelectedItem = "Sec." Then
                BD.QueryUpdate("Update OUTL Set ADDRESS2_TRAFFIC =" & ToSqlNumber(txtGas.Text) & ", CNG_ADDR2_TRAFF=" & ToSqlNumber(txtGNV.Text) & ", DSL_ADR2_AADT_TRAFF=" & ToSqlNumber(txtDSL.Text) & " Where OUTL_ID=" & _site4 & ";")
            End If

            MsgBox("Traffic(s) has been assigned...")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
