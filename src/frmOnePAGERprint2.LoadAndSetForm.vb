Imports ZALLALIA.BD
Imports MySql.Data.MySqlClient
Imports Syncfusion.Windows.Forms.Grid


Imports Utilities = ZALLALIA.Utilities

Partial Public Class frmOnePAGERprint2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Call this before the form loads, because ROForm_Load reads the flag.
    ''' </summary>
    Public Sub set_is_a_Tactic(tactic_id As Integer)
        IS_THIS_A_TACTIC = True
        myTacticID = tactic_id
    End Sub
    Public Sub iniID(ID As Integer)
        myOutlID = ID
    End Sub
    Private Sub ROForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'SELECT TYPE OF OPERATION
        Dim TYPEOFOPERATIONdt As DataTable
        ' Utilities.Language names a column in LK. Where that column is empty, CODE_NAME is used
        ' instead.
        TYPEOFOPERATIONdt = BD.QueryView("select BASE_CODE,LK_GRP_NAME, if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & ") as name from LK where LK_GRP_NAME = 'TYPE_OF_OPERATION' or  LK_GRP_NAME = 'FORECOURT_LAYOUT'")
        Dim filterDT As DataView
        filterDT = TYPEOFOPERATIONdt.DefaultView.Table.DefaultView
        For Each R In gbTipoOperacion.Controls
            If TypeOf R Is RadioButtonDORVANEX Then
                radioDORVANEX = R
                ' The filter is replaced on each pass. A radio whose Tag has no matching row keeps
                ' its designer text.
                filterDT.RowFilter = "[LK_GRP_NAME] = 'TYPE_OF_OPERATION' and [BASE_CODE] = '" & radioDORVANEX.Tag & "'"
                If filterDT.Count > 0 Then
                    radioDORVANEX.Text = filterDT.ToTable.Rows(0)("name")
                End If

            End If

        Next
        ' Margins are in hundredths of an inch, so 10 is 0.1 inch on each side.
        Dim myMargins As New Drawing.Printing.Margins(10, 10, 10, 10)
        PrintDocument1.DefaultPageSettings.Margins = myMargins
        PrintDocument1.DefaultPageSettings.Landscape = False

        ' An ID passed through iniID takes precedence over Estacion. If neither is positive, the
        ' message is shown and the form is closed.
        If myOutlID <= 0 Then
            If Estacion > 0 Then
                myOutlID = Estacion
            Else
                MsgBox("Store Id missing...")
                Me.Close()
                Exit Sub
            End If
        End If

        Me.Text = "Atributos de la Estación - " & myOutlID
        ToolTip1.RemoveAll()
        ToolTip1.Active = True
        ' The tactic branch fills dt and dt2, then dr and dr2 (the base row when the tactic has
        ' none) and the form.
        If IS_THIS_A_TACTIC Then
            dt = queryDataTable("SELECT * from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";")
            ' A tactic of type 2 uses its own row as both the current and the base data; any other
            ' type, or no OUTL_TAC row, takes the base data from the outlet's OUTL row.
            If dt.Rows.Count > 0 AndAlso QueryView("SELECT TAC_TYpe from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";").Rows(0).Item(0) = 2 Then
                dt2 = dt
            Else
                dt2 = queryDataTable("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
            End If
            dr2 = dt2.Rows(0)
            dr = If(dt.Rows.Count > 0, dt.Rows(0), dr2)
            If formEmpty Then
                Fill_Form_Empty()
            Else
                Fill_Form()
            End If
        Else
            setForm("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
        End If
        tabComboDORVANEX = QueryView("select BASE_CODE, if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & "),LK_GRP_NAME from LK order by BASE_CODE")

        For Each RB In Panel1.Controls
            ' Only Label, Button and CheckBox controls placed directly on Panel1 are translated. A
            ' failed translation shows its message, and the loop carries on with the next control.
            If TypeName(RB) = "Label" Or TypeName(RB) = "Button" Or TypeName(RB) = "CheckBox" Then
                Try
                    RB.Text = Translated_Str(RB.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Next
        Me.Text = Translated_Str(Me.Text)
    End Sub
    Public Sub setForm(ByVal query As String)
        dt = queryDataTable(query)
        dt2 = dt
        ' The query must return at least one row.
        dr = dt.Rows(0)
        dr2 = dt2.Rows(0)
        If formEmpty Then
            Fill_Form_Empty()
        Else
            Fill_Form()
        End If
    End Sub
End Class
