' Loads one outline record for display, alongside a second record it is compared with, then
' translates the form's captions. Callers choose a mode before the form loads: set_is_a_Tactic or
' set_is_Historic sets a flag, and iniID supplies the OUTL_ID. The Load handler reads these to
' fill dt/dr with the shown record and dt2/dr2 with the comparison record. It then calls Fill_Form
' and passes caption texts in Panel1 through Translated_Str.
Imports ZALLALIA.Utilities

Partial Public Class frmOnePAGER_JP
    Inherits Syncfusion.Windows.Forms.MetroForm

    Private WithEvents ToolTip1 As ToolTip

    ''' <summary>
    ''' Must be called before the form loads; the Load handler checks the tactic flag first, so a
    ''' tactic setting wins over this one.
    ''' </summary>
    Public Sub set_is_Historic()
        IS_THIS_A_HISTORIC = True
    End Sub
    ''' <summary>
    ''' Needs iniID as well, since the tactic row is found by both the outline ID and this tactic
    ''' ID.
    ''' </summary>
    Public Sub set_is_a_Tactic(ByVal tactic_id As Integer)
        IS_THIS_A_TACTIC = True
        myTacticID = tactic_id
    End Sub
    Public Sub iniID(ByVal ID As Integer)
        myOutlID = ID
    End Sub

    Private Sub ROForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.TopMost = True

        ' Margins are in hundredths of an inch, so 10 gives a 0.1-inch border on every side.
        Dim myMargins As New Printing.Margins(10, 10, 10, 10)
        PrintDocument1.DefaultPageSettings.Margins = myMargins
        PrintDocument1.DefaultPageSettings.Landscape = False
        ' Takes the lookup column named by Language, falling back to CODE_NAME where that column
        ' holds an empty string.
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" + Language + " = '',CODE_NAME," + Language + "),LK_GRP_NAME from LK order by BASE_CODE")
        If IS_THIS_A_TACTIC Then
            dt = BD.queryDataTable("SELECT * from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";")

            ' Type 2 tactics compare against the parent OUTL row, falling back to the tactic row
            ' itself when no parent exists. Other types take the OUTL row with no fallback.
            If BD.QueryView("SELECT TAC_TYpe from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";").Rows(0).Item(0) = 2 Then
                dt2 = BD.QueryView("SELECT * from OUTL Where OUTL_ID= " & myOutlID & ";")
                If dt2.Rows.Count = 0 Then dt2 = dt
            Else
                dt2 = BD.QueryView("SELECT * from OUTL Where OUTL_ID= " & myOutlID & ";")
            End If
        ElseIf IS_THIS_A_HISTORIC Then

            ' The store's saved snapshots, for the "compare with date" list (cboDates_SelectedValueChanged).
            FillComboBox(Me.cboDates, QueryParams("select fecha, fecha from OUTL_HISTORIC where OUTL_ID = @p0 order by fecha desc", myOutlID), True, "")

            dt = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & myOutlID)

            Dim trendSchemaTable As DataTable
            ' The first row's BD value names a schema holding older OUTL copies, used as the
            ' comparison source.
            trendSchemaTable = BD.queryDataTable("select BD from TREND_ANALYSIS")
            If trendSchemaTable.Rows.Count = 0 Then
                MsgBox("Table Trend Analysis isnt filled")
            Else


                dt2 = BD.queryDataTable("SELECT * from " & trendSchemaTable.Rows(0).Item(0) & ".OUTL Where OUTL_ID= " & myOutlID & "")

            End If
        Else

            dt = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & myOutlID)

            ' Plain mode compares the record with itself, so dt and dt2 share one table.
            dt2 = dt

        End If

        ' When a query returns no rows, dr or dr2 keeps whatever value it held before.
        If dt.Rows.Count > 0 Then dr = dt.Rows(0)
        If dt2.Rows.Count > 0 Then dr2 = dt2.Rows(0)
        ToolTip1.RemoveAll()
        ToolTip1.Active = True
        Fill_Form()

        ' Only Panel1's direct children, GroupBoxes inside it and GroupBoxes one level further
        ' down are reached, so deeper controls keep their text. A failed translation shows its
        ' message and the walk goes on.
        For Each cont In Panel1.Controls
            If TypeName(cont) = "GroupBox" Then
                For Each cont2 In cont.Controls
                    If TypeName(cont2) = "Label" Or TypeName(cont2) = "Button" Or TypeName(cont2) = "CheckBox" Or TypeName(cont2) = "RadioButton" Or TypeName(cont2) = "RadioButtonDORVANEX" Then
                        Try
                            cont2.Text = Translated_Str(cont2.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                    If TypeName(cont2) = "GroupBox" Then

                        For Each cont3 In cont2.Controls
                            If TypeName(cont3) = "Label" Or TypeName(cont3) = "Button" Or TypeName(cont3) = "CheckBox" Or TypeName(cont3) = "RadioButton" Or TypeName(cont3) = "RadioButtonDORVANEX" Then
                                Try
                                    cont3.Text = Translated_Str(cont3.Text)
                                Catch ex As Exception
                                    MsgBox(ex.Message)
                                End Try
                            End If


                        Next
                    End If
                Next
            Else
                If TypeName(cont) = "Label" Or TypeName(cont) = "Button" Or TypeName(cont) = "CheckBox" Or TypeName(cont) = "RadioButton" Or TypeName(cont) = "RadioButtonDORVANEX" Then
                    Try
                        cont.Text = Translated_Str(cont.Text)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End If
        Next
        If _AppID = Utilities.AppID.Planner Then
            Me.ToolStripButton1.Visible = False
        End If

        Me.Text = ZALLALIA.Utilities.Translated_Str(Me.Text)

    End Sub
End Class
