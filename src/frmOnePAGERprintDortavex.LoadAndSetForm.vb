' Sets up the form when it loads. It labels the operation-type radio buttons from the LK lookup
' table in the current language, sets the print margins, and translates the panel captions and the
' title. It then loads the station record, or the tactic row, into the shared fields dt/dr and
' dt2/dr2 and fills the form. Outside tactic mode setForm fills the form during loading; in tactic
' mode Fill_Form runs last, once both rows are set.
Imports System.Drawing.Printing
Imports System.Data.OleDb
Partial Public Class frmOnePAGERprintDortavex
    Inherits System.Windows.Forms.Form

    Private Sub ROForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dtLookup As DataTable
        Dim dv As DataView
        If Version1 > 1 Then
            ' The name column takes the column named by Language, falling back to CODE_NAME when
            ' that column is empty.
            dtLookup = BD.QueryView("select BASE_CODE,LK_GRP_NAME, if(" & Language & " = '',CODE_NAME," & Language & ") as name from LK where LK_GRP_NAME = " & "'TYPE_OF_OPERATION' or  LK_GRP_NAME = 'FORECOURT_LAYOUT'")
            dv = dtLookup.DefaultView.Table.DefaultView
            For Each radioDORVANEX As Object In gbTipoOperacion.Controls
                If TypeOf radioDORVANEX Is RadioButtonDORVANEX Then
                    Me.radioDORVANEX = radioDORVANEX
                    ' Each button's Tag is matched to BASE_CODE, so a button with no matching row
                    ' keeps its design-time text; the radioDORVANEX field ends up holding the last
                    ' button visited.
                    dv.RowFilter = "[LK_GRP_NAME] = " & "'TYPE_OF_OPERATION' and [BASE_CODE] = '" & Me.radioDORVANEX.Tag & "'"
                    If dv.Count > 0 Then Me.radioDORVANEX.Text = dv.ToTable.Rows(0).Item("name")
                End If
            Next
        Else
            dtLookup = BD.QueryView("select BASE_CODE,LK_GRP_NAME, if(" & Language & " = '',CODE_NAME," & Language & ") as name from LK where LK_GRP_NAME = " & "'TYPE_OF_OPERATION2' or  LK_GRP_NAME = 'FORECOURT_LAYOUT'")
            dv = dtLookup.DefaultView.Table.DefaultView
            For Each radioDORVANEX As Object In gbTipoOperacion.Controls
                If TypeOf radioDORVANEX Is RadioButtonDORVANEX Then
                    Me.radioDORVANEX = radioDORVANEX
                    dv.RowFilter = "[LK_GRP_NAME] = " & "'TYPE_OF_OPERATION2' and [BASE_CODE] = '" & Me.radioDORVANEX.Tag & "'"
                    If dv.Count > 0 Then Me.radioDORVANEX.Text = dv.ToTable.Rows(0).Item("name")
                End If
            Next
        End If

        Dim myDoc As PrintDocument
        Dim myMargins As System.Drawing.Printing.Margins
        ' Margins are in hundredths of an inch, so 10 gives 0.1 inch on each side.
        myMargins = New System.Drawing.Printing.Margins(10, 10, 10, 10)
        myDoc = Me.PrintDocument1
        myDoc.DefaultPageSettings.Margins = myMargins
        myDoc.DefaultPageSettings.Landscape = False

        For Each ctrl In Panel1.Controls
            ' Only direct children of Panel1 are visited, so nested controls stay untranslated; a
            ' failed translation shows its message and the loop goes on.
            If TypeName(ctrl) = "Label" Or TypeName(ctrl) = "Button" Or TypeName(ctrl) = "CheckBox" Then
                Try
                    ctrl.Text = Translated_Str(ctrl.Text)
                Catch e1 As Exception
                    MsgBox(e1.Message)
                End Try
            End If
        Next
        ' This title is replaced below once the store id check passes.
        Me.Text = Translated_Str(Me.Text)

        ' A missing id warns and stops loading.
        If (myOutlID <= 0) Then
            MsgBox("Store Id missing...")
            Exit Sub
        End If

        Me.Text = Translated_Str("Atributos de la Estación") & " - " & myOutlID
        If IS_THIS_A_TACTIC = True Then
            dt = BD.queryDataTable("SELECT * from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";")
            ' With TAC_TYPE 2 both tables hold the tactic row; otherwise, or with no tactic row, dt2
            ' holds the station's current record.
            If dt.Rows.Count > 0 AndAlso BD.QueryView("SELECT TAC_TYpe from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";").Rows(0).Item(0) = 2 Then
                dt2 = dt
            Else
                dt2 = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
            End If
        Else
            ' setForm runs Fill_Form or Fill_Form_Empty itself.
            setForm("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
        End If

        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")
        ToolTip1.RemoveAll()
        ToolTip1.Active = True


        ' Outside tactic mode dt and dt2 are reloaded from the OUTL record; in tactic mode they keep
        ' the rows loaded above, and only then is Fill_Form called here.
        If IS_THIS_A_TACTIC = False Then
            dt = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
            dt2 = dt
        End If
        ' dt2 must hold a row here. For a tactic with no OUTL_TAC row, dt is empty and dr falls
        ' back to the OUTL row, so dr and dr2 are the same row.
        dr2 = dt2.Rows(0)
        dr = If(dt.Rows.Count > 0, dt.Rows(0), dr2)
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")
        If IS_THIS_A_TACTIC = True Then Fill_Form()
    End Sub

    ''' <summary>
    ''' Takes the query's first row into both dr and dr2 because dt2 is dt; the query must return at
    ''' least one row, and formEmpty chooses the fill.
    ''' </summary>
    Public Sub setForm(query As String)
        dt = BD.queryDataTable(query)
        dr = dt.Rows(0)
        dt2 = dt
        dr2 = dt2.Rows(0)
        If formEmpty Then
            Fill_Form_Empty()
        Else
            Fill_Form()
        End If
    End Sub

End Class
