' Shows and prints one store's attributes, loading its OUTL row, or its OUTL_TAC tactic row, into
' the form before filling the controls. Callers set the store id with iniID, and optionally call
' set_is_a_Tactic, before the form loads, because ROForm_Load reads both. On load, the form
' relabels its operation-type radio buttons from the LK lookup table and sets the print margins.
' It then loads the data rows into the shared dt/dr and dt2/dr2 fields, translates the panel
' labels, and hands off to Fill_Form or Fill_Form_Empty, chosen by formEmpty.
Partial Public Class frm_1_PageSurv_PrintLat
    Inherits System.Windows.Forms.Form

    Private WithEvents ShapeContainer1 As PowerPacks.ShapeContainer
    Private WithEvents RectangleShape4 As PowerPacks.RectangleShape
    Private WithEvents RectangleShape8 As PowerPacks.RectangleShape
    Private WithEvents RectangleShape10 As PowerPacks.RectangleShape
    Private WithEvents RectangleShape6 As PowerPacks.RectangleShape
    Private WithEvents RectangleShape7 As PowerPacks.RectangleShape
    Private WithEvents RectangleShape3 As PowerPacks.RectangleShape
    Private WithEvents RectangleShape2 As PowerPacks.RectangleShape
    Private WithEvents RectangleShape1 As PowerPacks.RectangleShape

    ''' <summary>
    ''' Both values are only read in ROForm_Load, so this must run before the form is shown to take
    ''' effect.
    ''' </summary>
    Public Sub set_is_a_Tactic(ByVal tactic_id As Integer)
        IS_THIS_A_TACTIC = True
        myTacticID = tactic_id
    End Sub

    Sub iniID(ByVal ID As Integer)
        myOutlID = ID
    End Sub
    Private Sub ROForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Version1 picks the lookup group, TYPE_OF_OPERATION when above 1 and TYPE_OF_OPERATION2
        ' otherwise; each radio button's Tag is matched to BASE_CODE.
        If Version1 > 1 Then
            Dim lookupTable = BD.QueryView("select BASE_CODE,LK_GRP_NAME, if(" & Language & " = '',CODE_NAME," & Language & ") as name from LK where LK_GRP_NAME = 'TYPE_OF_OPERATION' or  LK_GRP_NAME = 'FORECOURT_LAYOUT'")
            With lookupTable.DefaultView.Table.DefaultView
                For Each co In gbTipoOperacion.Controls
                    If TypeOf co Is RadioButtonDORVANEX Then
                        radioDORVANEX = co
                        .RowFilter = "[LK_GRP_NAME] = 'TYPE_OF_OPERATION' and [BASE_CODE] = '" & radioDORVANEX.Tag & "'"
                        ' A button with no matching row keeps its designer text.
                        If .Count > 0 Then radioDORVANEX.Text = .ToTable.Rows(0).Item("name")
                    End If
                Next
            End With
        Else
            Dim lookupTable = BD.QueryView("select BASE_CODE,LK_GRP_NAME, if(" & Language & " = '',CODE_NAME," & Language & ") as name from LK where LK_GRP_NAME = 'TYPE_OF_OPERATION2' or  LK_GRP_NAME = 'FORECOURT_LAYOUT'")
            With lookupTable.DefaultView.Table.DefaultView
                For Each co In gbTipoOperacion.Controls
                    If TypeOf co Is RadioButtonDORVANEX Then
                        radioDORVANEX = co
                        .RowFilter = "[LK_GRP_NAME] = 'TYPE_OF_OPERATION2' and [BASE_CODE] = '" & radioDORVANEX.Tag & "'"
                        If .Count > 0 Then radioDORVANEX.Text = .ToTable.Rows(0).Item("name")
                    End If
                Next
            End With
        End If

        ' Margins are in hundredths of an inch, so 10 gives a tenth of an inch on each side.
        Dim margin = New Printing.Margins(10, 10, 10, 10)
        PrintDocument1.DefaultPageSettings.Margins = margin
        PrintDocument1.DefaultPageSettings.Landscape = False


        ' A missing id only raises a warning; loading continues and queries with that id anyway.
        If Not myOutlID > 0 Then
            MsgBox("Store Id missing...")
        End If
        Me.Text = "Atributos de la Estación - " & myOutlID




        If IS_THIS_A_TACTIC Then
            dt = BD.queryDataTable("SELECT * from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";")

            ' A TAC_TYpe of 2 makes the tactic row serve as both record sources; any other type
            ' pairs it with the store's base OUTL row. Rows(0) throws if the tactic row is absent.
            If BD.QueryView("SELECT TAC_TYpe from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";").Rows(0).Item(0) = 2 Then
                dt2 = dt
            Else
                dt2 = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
            End If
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
            setForm("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
        End If
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")

        'traduccion en controles que hay en el panel de la forma
        ToolTip1.RemoveAll()
        ToolTip1.Active = True
        For Each co In Panel1.Controls
            ' Only direct children of Panel1 are translated, and a failed translation is reported
            ' without stopping the loop.
            If TypeName(co) = "Label" Or TypeName(co) = "Button" Or TypeName(co) = "CheckBox" Then
                Try
                    co.Text = Translated_Str(co.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Next
        'traduccion del titulo de la forma
        Me.Text = Translated_Str(Me.Text)
        ' Outside tactic mode, dt and dt2 are the same table, so dr and dr2 end up as the same
        ' row.
        If Not IS_THIS_A_TACTIC Then
            dt = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
            dt2 = dt
        End If
        ' Rows(0) throws when the query returned no rows.
        dr = dt.Rows(0)
        dr2 = dt2.Rows(0)
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")


        If formEmpty Then
            Fill_Form_Empty()
        Else
            Fill_Form()
        End If

    End Sub

    ''' <summary>
    ''' The query must return at least one row; the single result fills both dt and dt2.
    ''' </summary>
    Public Sub setForm(ByVal query As String)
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
