' Prepares a printable store-attributes form when it loads and fills its inputs from one store
' row. Load hides a fixed set of controls when the MODELED value for Ref_Prod 4 is 0, and labels
' the operation-type radio buttons and four layout labels from the LK lookup table in the current
' language. It then sets up the print page and resolves the store ID. It picks the source rows,
' either from OUTL_TAC for a tactic or from OUTL through SetForm, and finally translates the panel
' captions. SetForm and SetForm_With_Overrides put the rows into dt/dt2 and dr/dr2 before calling
' Fill_Form or Fill_Form_Empty, so those fields must be set before either fill runs.
Partial Public Class frmOnePAGERPrint1
    Inherits System.Windows.Forms.Form

#Region "FORM LOAD, CLOSING"
    ''' <summary>
    ''' We remove the generic controls not in use like OPeration TYpe and Layout
    '''
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub ROForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The query must return at least one row, because Rows(0) is read without a count check;
        ' only a stored 0 hides the controls below.
        If BD.QueryView("select MODELED from PRODS where Ref_Prod = 4 ").Rows(0).Item(0) = 0 Then
            Label38.Visible() = False
            Label35.Visible() = False
            TextBox47.Visible() = False
            TextBox44.Visible() = False
            TextBox46.Visible() = False
            TextBox45.Visible() = False
            TextBox43.Visible() = False
            CheckBox18.Visible() = False
            Label22.Visible() = False
            TextBox85.Visible() = False
            GroupBox9.Visible() = False
            Label100.Visible() = False
            Label93.Visible() = False
            TextBox90.Visible() = False
            TextBox66.Visible() = False
            Label70.Visible() = False
            TextBox93.Visible() = False
            Label99.Visible() = False
            TextBox82.Visible() = False
            TextBox81.Visible() = False
        End If

        'We Load the OPeration TYpe and Layout controls code label
        If Utilities.Version1 > 1 Then
            ' The IF picks the language column when it is non-empty and falls back to CODE_NAME;
            ' for example, with Language set to ES the SQL reads if(ES = '',CODE_NAME,ES).
            Dim OPERATION_TYpe As DataTable = BD.QueryView("select BASE_CODE,LK_GRP_NAME, if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & ") as name from LK where LK_GRP_NAME = 'TYPE_OF_OPERATION' or  LK_GRP_NAME = 'FORECOURT_LAYOUT'")
            ' This is the table's default view, so each RowFilter below replaces the previous one
            ' rather than narrowing it.
            Dim OPERATION_TYpe_VIEW As DataView = OPERATION_TYpe.DefaultView.Table.DefaultView

            ' Only RadioButtonDORVANEX children of gbTipoOperacion are matched, by their Tag
            ' against BASE_CODE; a Tag of 3 matches the row whose BASE_CODE is '3'. Buttons with
            ' no match keep their design-time text.
            For Each r In gbTipoOperacion.Controls
                If TypeOf r Is RadioButtonDORVANEX Then
                    radioDORVANEX = r
                    OPERATION_TYpe_VIEW.RowFilter = "[LK_GRP_NAME] = 'TYPE_OF_OPERATION' and [BASE_CODE] = '" & radioDORVANEX.Tag & "'"
                    If OPERATION_TYpe_VIEW.Count > 0 Then radioDORVANEX.Text = OPERATION_TYpe_VIEW.ToTable.Rows(0)("name")
                End If
            Next

            'Layout Control Label
            OPERATION_TYpe_VIEW.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '0'"
            ' Each layout label is shown only when its code 0 to 3 exists in FORECOURT_LAYOUT, so
            ' a missing lookup row hides the label instead of leaving stale text.
            If OPERATION_TYpe_VIEW.Count > 0 Then
                lblLayout0.Text = OPERATION_TYpe_VIEW.ToTable.Rows(0)("name")
                lblLayout0.Visible = True
            Else
                lblLayout0.Visible = False
            End If

            OPERATION_TYpe_VIEW.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '1'"
            If OPERATION_TYpe_VIEW.Count > 0 Then
                lblLayout1.Text = OPERATION_TYpe_VIEW.ToTable.Rows(0)("name")
                lblLayout1.Visible = True
            Else
                lblLayout1.Visible = False
            End If

            OPERATION_TYpe_VIEW.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '2'"
            If OPERATION_TYpe_VIEW.Count > 0 Then
                lblLayout2.Text = OPERATION_TYpe_VIEW.ToTable.Rows(0)("name")
                lblLayout2.Visible = True
            Else
                lblLayout2.Visible = False
            End If

            OPERATION_TYpe_VIEW.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '3'"
            If OPERATION_TYpe_VIEW.Count > 0 Then
                lblLayout3.Text = OPERATION_TYpe_VIEW.ToTable.Rows(0)("name")
                lblLayout3.Visible = True
            Else
                lblLayout3.Visible = False
            End If

        Else
            ' Same as the branch above, but when Version1 is 1 or less the radio captions come
            ' from the TYPE_OF_OPERATION2 group instead.
            Dim OPERATION_TYpe2 As DataTable = BD.QueryView("select BASE_CODE,LK_GRP_NAME, if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & ") as name from LK where LK_GRP_NAME = 'TYPE_OF_OPERATION2' or  LK_GRP_NAME = 'FORECOURT_LAYOUT'")
            Dim OPERATION_TYpe_VIEW2 As DataView = OPERATION_TYpe2.DefaultView.Table.DefaultView

            For Each r In gbTipoOperacion.Controls
                If TypeOf r Is RadioButtonDORVANEX Then
                    radioDORVANEX = r
                    OPERATION_TYpe_VIEW2.RowFilter = "[LK_GRP_NAME] = 'TYPE_OF_OPERATION2' and [BASE_CODE] = '" & radioDORVANEX.Tag & "'"
                    If OPERATION_TYpe_VIEW2.Count > 0 Then radioDORVANEX.Text = OPERATION_TYpe_VIEW2.ToTable.Rows(0)("name")
                End If
            Next

            'Layout Control Label
            OPERATION_TYpe_VIEW2.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '0'"
            If OPERATION_TYpe_VIEW2.Count > 0 Then
                lblLayout0.Text = OPERATION_TYpe_VIEW2.ToTable.Rows(0)("name")
                lblLayout0.Visible = True
            Else
                lblLayout0.Visible = False
            End If

            OPERATION_TYpe_VIEW2.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '1'"
            If OPERATION_TYpe_VIEW2.Count > 0 Then
                lblLayout1.Text = OPERATION_TYpe_VIEW2.ToTable.Rows(0)("name")
                lblLayout1.Visible = True
            Else
                lblLayout1.Visible = False
            End If

            OPERATION_TYpe_VIEW2.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '2'"
            If OPERATION_TYpe_VIEW2.Count > 0 Then
                lblLayout2.Text = OPERATION_TYpe_VIEW2.ToTable.Rows(0)("name")
                lblLayout2.Visible = True
            Else
                lblLayout2.Visible = False
            End If

            OPERATION_TYpe_VIEW2.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '3'"
            If OPERATION_TYpe_VIEW2.Count > 0 Then
                lblLayout3.Text = OPERATION_TYpe_VIEW2.ToTable.Rows(0)("name")
                lblLayout3.Visible = True
            Else
                lblLayout3.Visible = False
            End If
        End If

        'Print Document Set up
        Dim margins As New System.Drawing.Printing.Margins(10, 10, 10, 10)
        ' Margins are in hundredths of an inch, so each edge gets 0.1 inch on a portrait page.
        PrintDocument1.DefaultPageSettings.Margins = margins
        PrintDocument1.DefaultPageSettings.Landscape = False

        ' A non-positive myOutlID falls back to Estacion; if both are missing, the message is
        ' shown and loading goes on with the unset ID.
        If myOutlID <= 0 Then
            If Estacion > 0 Then
                myOutlID = Estacion
            Else
                MsgBox("Store Id missing...")
            End If
        End If

        Me.Text = "Atributos de la Estación - " & myOutlID

        If IS_THIS_A_TACTIC Then
            dt = BD.queryDataTable("SELECT * from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";")
            ' A TAC_TYpe of 2 makes the tactic row serve as both dr and dr2; any other type pairs
            ' the tactic row with the base OUTL row for the same store. This query also reads
            ' Rows(0) unchecked.
            If BD.QueryView("SELECT TAC_TYpe from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";").Rows(0).Item(0) = 2 Then
                dt2 = dt
            Else
                dt2 = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
            End If
            ' Both tables need a row, or neither fill runs and the inputs keep their designer
            ' values.
            If dt.Rows.Count > 0 AndAlso dt2.Rows.Count > 0 Then
                dr = dt.Rows(0)
                dr2 = dt2.Rows(0)
                If formEmpty Then
                    Fill_Form_Empty()
                Else
                    Fill_Form()
                End If
            End If
        Else
            SetForm("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
        End If

        ' This lookup is loaded after the fill has already run; its second column has no alias.
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & "),LK_GRP_NAME from LK order by BASE_CODE")

        'Sets the tooltips of the fields
        ToolTip1.RemoveAll()
        ToolTip1.Active = True
        ' TypeName returns the exact runtime class name, so subclasses such as RadioButtonDORVANEX
        ' are skipped, and only direct children of Panel1 are visited. A failure on one control
        ' shows its message and the loop continues.
        For Each ctl In Panel1.Controls
            If TypeName(ctl) = "Label" Or TypeName(ctl) = "Button" Or TypeName(ctl) = "CheckBox" Then
                Try
                    ctl.Text = Utilities.Translated_Str(ctl.Text)
                Catch ex As Exception
                    MsgBox(ex.Message())
                End Try
            End If
        Next
        Me.Text = Utilities.Translated_Str(Me.Text)
    End Sub

    Public Sub SetForm(query As String)
        dt = BD.queryDataTable(query)
        ' dt2 points to the same DataTable as dt, so dr and dr2 are the same first row.
        dt2 = dt
        ' When the query finds no row, dr and dr2 keep whatever they held before and no fill is
        ' called.
        If dt.Rows.Count > 0 Then
            dr = dt.Rows(0)
            dr2 = dt2.Rows(0)
            If formEmpty Then
                Fill_Form_Empty()
            Else
                Fill_Form()
            End If
        Else
            'We don't display anything
        End If
    End Sub

    ''' <summary>
    ''' Sets the form inputs so in some situations  value overrides can be applied like in the comparison forms...
    ''' </summary>
    ''' <param name="query"></param>
    Public Sub SetForm_With_Overrides(query As String)
        ' Unlike SetForm, there is no row-count check: an empty result fails at Rows(0).
        dt = BD.queryDataTable(query)
        dt2 = dt
        dr = dt.Rows(0)
        dr2 = dt2.Rows(0)


        dr = dt.Rows(0)
        ' The volumes and prices are set to DBNull in the loaded row before filling, so those
        ' inputs show as blank while all other attributes come from the query. Because dr2 is the
        ' same row, it sees the nulls too.
        dr.Item("P1_Vol") = DBNull.Value
        dr.Item("P2_Vol") = DBNull.Value
        dr.Item("P3_Vol") = DBNull.Value
        dr.Item("P4_Vol") = DBNull.Value

        dr.Item("GAS_ATTD_GRD1_PRICE") = DBNull.Value
        dr.Item("GAS_ATTD_GRD2_PRICE") = DBNull.Value
        dr.Item("GAS_ATTD_GRD3_PRICE") = DBNull.Value
        dr.Item("GAS_SELF_GRD1_PRICE") = DBNull.Value
        dr.Item("GAS_SELF_GRD2_PRICE") = DBNull.Value
        dr.Item("GAS_SELF_GRD3_PRICE") = DBNull.Value

        dr.Item("CST_PRICE_1") = DBNull.Value
        dr.Item("CST_PRICE_2") = DBNull.Value
        dr.Item("CST_PRICE_3") = DBNull.Value

        dr.Item("DSL_ATTD_GRD1_PRICE") = DBNull.Value
        dr.Item("DSL_SELF_GRD1_PRICE") = DBNull.Value
        dr.Item("CNG_PRICE") = DBNull.Value

        ' This is reloaded here because the method can be called without Load, and it runs before
        ' the fill in this path.
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & "),LK_GRP_NAME from LK order by BASE_CODE")

        If formEmpty Then
            Fill_Form_Empty()
        Else
            Fill_Form()
        End If
    End Sub

#End Region

End Class
