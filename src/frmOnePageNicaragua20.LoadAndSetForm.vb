' This form loads one station's attribute record from the database, fills its controls and
' translates their texts. Callers first supply the station ID through iniID or Estacion, and
' optionally call set_is_a_Tactic, all before the form loads. Load resolves the ID and picks two
' rows: dr holds the values to show and dr2 the base values. It then calls Fill_Form or
' Fill_Form_Empty, depending on formEmpty. setForm and setForm_With_Overrides fill the same shared
' fields from a caller's query, and the second one blanks the volume and price columns first.
Imports ZALLALIA.Util
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.WinForms.DataGrid
Imports Syncfusion.WinForms.DataGrid.Styles
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports Syncfusion.WinForms.DataGrid.Events
Imports Syncfusion.WinForms.DataGrid.Enums
Imports Syncfusion.XlsIO
Imports Syncfusion.Windows.Forms.ButtonAdv
Imports System.Drawing.Printing.PrinterSettings
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports Syncfusion.WinForms.Controls
Imports Syncfusion.Windows.Forms
Imports ZALLALIA.DORVANEXModel
Imports ZALLALIA.DORVANEXEdit

Partial Public Class frmOnePageNicaragua20
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents CheckBox31 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonDORVANEX67 As RadioButtonDORVANEX
    Friend WithEvents CheckBox46 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox45 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox44 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox43 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox41 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox40 As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButtonDORVANEX8 As RadioButtonDORVANEX

    ''' <summary>
    ''' dr is the row shown as current values and dr2 the base row. Both must be set before
    ''' Fill_Form or Fill_Form_Empty runs.
    ''' </summary>
    Dim dr As DataRow, dr2 As DataRow
    ''' <summary>
    ''' Load uses this station ID only when no positive ID came through iniID.
    ''' </summary>
    Public Estacion As Integer
    ''' <summary>
    ''' Load combines this with myOutlID to select the OUTL_TAC row.
    ''' </summary>
    Dim myTacticID As Integer
    ''' <summary>
    ''' Holds LK lookup rows as code, localized name and group, ordered by BASE_CODE.
    ''' </summary>
    Dim tabComboDORVANEX As DataTable

    ''' <summary>
    ''' Load reads the flag and the ID only once, so this must be called before the form is shown.
    ''' </summary>
    Public Sub set_is_a_Tactic(tactic_id As Integer)
        IS_THIS_A_TACTIC = True
        myTacticID = tactic_id
    End Sub

    ''' <summary>
    ''' A positive ID set here takes precedence over Estacion in Load.
    ''' </summary>
    Public Sub iniID(ID As Integer)
        myOutlID = ID
    End Sub

    Private Sub ROForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Language names a column. Where that column holds an empty string, the name falls back to
        ' CODE_NAME.
        Dim kk As DataTable = BD.QueryView("select BASE_CODE,LK_GRP_NAME, if(" & Language & " = '',CODE_NAME," & Language & ") as name from LK where LK_GRP_NAME = 'TYPE_OF_OPERATION2' or  LK_GRP_NAME = 'FORECOURT_LAYOUT'")
        Dim _DataView As DataView = kk.DefaultView.Table.DefaultView

        'Report paper sizes
        Dim custom_paper As New Printing.Margins(10, 10, 10, 10)

        ' Margins are in hundredths of an inch, so 10 leaves 0.1 inch on each side.
        Me.PrintDocument1.DefaultPageSettings.Margins = custom_paper

        Me.PrintDocument1.DefaultPageSettings.Landscape = False


        ' An ID from iniID takes precedence over Estacion. If both are zero or less, a message is
        ' shown and the form is closed.
        If myOutlID <= 0 Then
            If Estacion > 0 Then
                myOutlID = Estacion
            Else
                MsgBox("Store Id missing...")
                Me.Close()
                Exit Sub
            End If

        End If

        ' The title is translated again at the end of Load, with the ID included.
        Me.Text = "Atributos de la Estación - " & myOutlID

        ' Removes any old tooltips before the controls are refilled.
        Me.ToolTip1.RemoveAll()
        Me.ToolTip1.Active = True
        If IS_THIS_A_TACTIC Then

            ' May return no rows when the tactic has no entry for this station.
            dt = BD.queryDataTable("SELECT * from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";")

            ' Only type 2 uses the tactic row as the base too (dt2 = dt); types 1 and 0 take base
            ' values from OUTL, as does a tactic with no OUTL_TAC row.
            If dt.Rows.Count > 0 AndAlso BD.QueryView("SELECT TAC_TYpe from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";").Rows(0).Item(0) = 2 Then
                '2. EXIST 
                dt2 = dt
            Else
                dt2 = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
                '1. BASE NO DATA
                '0. NO EXIST
            End If
            ' Requires at least one row; with none, Rows(0) throws.
            dr2 = dt2.Rows(0)
            ' With no OUTL_TAC row, dr falls back to dr2, so both refer to the same OUTL row. For
            ' type 1, dr is the tactic row while dr2 is the OUTL row.
            dr = If(dt.Rows.Count > 0, dt.Rows(0), dr2)
            If formEmpty Then Fill_Form_Empty() Else Fill_Form()
        Else

            ' Outside a tactic, current and base come from the same OUTL row.
            setForm("SELECT * from OUTL Where OUTL_ID= " & myOutlID)

        End If


        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")


        'Translate
        For Each colcontrol In Panel1.Controls
            ' Only direct children of Panel1 are visited. Controls inside nested containers keep
            ' their original text.
            If (TypeName(colcontrol) = "Label" Or TypeName(colcontrol) = "Button" Or TypeName(colcontrol) = "CheckBox") Then
                ' When translating one control fails, its message is shown and the loop moves on
                ' to the next control.
                Try
                    colcontrol.Text() = Translated_Str(colcontrol.Text())
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            End If
        Next

        Me.Text = Translated_Str(Me.Text)
    End Sub
    ''' <summary>
    ''' Because dt2 = dt, dr and dr2 end up as the same DataRow, so the base values equal the
    ''' current ones. The query must return at least one row.
    ''' </summary>
    Public Sub setForm(query As String)


        dt = BD.queryDataTable(query)
        dt2 = dt
        dr = dt.Rows(0)
        dr2 = dt2.Rows(0)

        If formEmpty Then Fill_Form_Empty() Else Fill_Form()


    End Sub
    ''' <summary>
    ''' Loads the row like setForm, then sets its volume and price columns to DBNull before filling.
    ''' Each named column must exist in the query result, or Item throws.
    ''' </summary>
    Public Sub setForm_With_Overrides(query As String)
        dt = BD.queryDataTable(query)
        dt2 = dt
        dr = dt.Rows(0)
        dr2 = dt2.Rows(0)

        dr = dt.Rows(0)
        ' dr and dr2 are the same DataRow here, so both the current and the base view see these
        ' nulls.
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
        ' The lookup table is reloaded here because this path does not go through Load.
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")

        If formEmpty Then Fill_Form_Empty() Else Fill_Form()


    End Sub

End Class
