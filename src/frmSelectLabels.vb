Imports Syncfusion.Windows.Forms
Imports System.Windows.Forms
Imports System.Drawing
Imports GMap.NET.WindowsForms

Partial Public Class FrmSelectLabels
    ''' <summary>
    ''' Map control handed in by INI; BtnOk_Click refreshes it after tooltips change, so INI must
    ''' run before OK is pressed or the refresh throws on Nothing.
    ''' </summary>
    Dim _myMap As GMapControl
    ''' <summary>
    ''' Catalogue of label variables read from OUTL_LABEL in Load and bound to the grid, with
    ''' columns Var, VarDesc, ORDER, Calculation and Format in that order.
    ''' </summary>
    Dim dtLabels As DataTable
    ''' <summary>
    ''' Font style, size and family are combined into DORVANEX_Tooltip_Font on each OK; the font
    ''' dialog overwrites all three.
    ''' </summary>
    Dim style As FontStyle = FontStyle.Bold
    Dim mysize As Integer = 9
    Dim myfont As String = "Times New Roman"
    ''' <summary>
    ''' Brush for tooltip text; Load resets it to black, and the color dialog replaces it.
    ''' </summary>
    Dim mycolor As System.Drawing.Brush = Brushes.Blue
    Dim trnsRedBrush As New SolidBrush(Color.FromArgb(28, 255, 0, 0))
    ''' <summary>
    ''' Green at alpha 120 despite the name; it is the fill used behind each outlet tooltip.
    ''' </summary>
    Dim trnsWhiteBrush As New SolidBrush(Color.FromArgb(120, 0, 255, 0))
    Dim trnsBlueBrush As New SolidBrush(Color.FromArgb(30, 0, 0, 255))
    ''' <summary>
    ''' Rebuilt on every OK press, and the previous instance is disposed first so repeated presses
    ''' do not pile up fonts.
    ''' </summary>
    Dim DORVANEX_Tooltip_Font As Font
    Dim mouseLocation As DataGridViewCellEventArgs

    ''' <summary>
    ''' Only stores the map; the theme flag passed in plays no part here.
    ''' </summary>
    Public Sub INI(ByVal isTheme As Boolean, ByVal myMap As GMapControl)
        _myMap = myMap
    End Sub

    Private Sub frmSelectLabels_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        DORVANEX_SKIN.DORVANEX_background(Me, Logos_Dir & "DORVANEX1.bmp")

        ' The caption language follows the global Language setting; anything other than "Spanish"
        ' gets English.
        Text = IIf(Language = "Spanish", "Selecionar variables para mostrar en las Etiquetas", "Select variables to display on labels")

        ' Drops columns from any earlier load so the bound columns and the checkbox column are not
        ' added twice.
        If DataGridView1.Columns.Count > 0 Then
            DataGridView1.Columns.Clear()
        End If
        With DataGridView1
            For j As Integer = 0 To .ColumnCount - 1
                If Not .Columns(j).ValueType Is Nothing Then
                    If .Columns(j).ValueType.Name.ToString.Contains("Int") Then
                        .Columns(j).DefaultCellStyle.Format = "###,###,###"
                    ElseIf .Columns(j).ValueType.Name = "Double" Or .Columns(j).ValueType.Name = "Decimal" And
                        .Columns(j).Name <> "LATY_NUM" And .Columns(j).Name <> "LONX_NUM" Then
                        .Columns(j).DefaultCellStyle.Format = "###,###,###.##"
                    End If
                End If
            Next
        End With

        ' Language is spliced in as a column name, so VarDesc comes from that language column and
        ' falls back to English when it is empty; "order by 1" sorts by Var.
        dtLabels = BD.QueryView("Select VAR_NAME as 'Var', if(" & Language & " = '',English," & Language & ") as 'VarDesc', " &
                                " TA_SORT_ORDER AS 'ORDER', Calculation, Format from OUTL_LABEL order by 1")

        ' With no new-row placeholder, every row the OK and search loops visit is a real catalogue
        ' row.
        DataGridView1.AllowUserToAddRows = False
        With DataGridView1
            ' Clearing DataSource before assigning forces the grid to rebind and regenerate its
            ' columns from dtLabels.
            DataGridView1.DataSource = Nothing
            DataGridView1.DataSource = dtLabels
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightSteelBlue
            .ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        End With

        ' Var stays hidden but is still read as Cells(0) in BtnOk_Click, so it must remain the
        ' first column of the query.
        DataGridView1.Columns(0).Visible = False

        Dim col1 As DataGridViewCheckBoxColumn = New DataGridViewCheckBoxColumn()

        With col1
            .ThreeState = False
            ' TrueValue 1 and FalseValue 0 let CBool on the cell value give the tick state in
            ' BtnOk_Click.
            .TrueValue = 1
            .FalseValue = 0
            .DataPropertyName = "Visible"
            .HeaderText = "     "
            ' Both the label and theme branches of BtnOk_Click look the checkbox up by this name.
            .Name = ("Selected_Item")
            .ReadOnly = False
            .Width = 20
        End With
        ' Any failure adding the checkbox column is swallowed, and the form still loads.
        Try
            DataGridView1.Columns.Add(col1)
        Catch ex As Exception

        End Try

        With DataGridView1
            .ReadOnly = False
            .ClearSelection()
            .CurrentCell = Nothing
            .EndEdit()
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            ' The last column is the checkbox just added, so it takes whatever width remains.
            .Columns(.ColumnCount - 1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With
        ' Overrides the blue field initializer, so labels start black unless a color is picked.
        mycolor = New SolidBrush(Color.Black)
        ' Form width tracks the grid so all auto-sized columns are visible.
        Width = DataGridView1.Width + 10
    End Sub
    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' Both select lists begin with the outlet ID because each result row is matched to a map
        ' marker by that ID.
        Dim selectStr As String = "OUTL.OUTL_ID "
        Dim selectStrTacFull As String = "OUTL_TAC.OUTL_ID "
        If DORVANEX_Tooltip_Font IsNot Nothing Then DORVANEX_Tooltip_Font.Dispose()
        DORVANEX_Tooltip_Font = New Font(myfont, mysize, style)
        ' Markers whose Tag starts with "OUT" in any case lose their old tooltip first, so outlets
        ' that get no text this time show no stale label.
        For Each i As GMap.NET.WindowsForms.GMapMarker In Outlet_Overlay.Markers
            If i.Tag.ToString.Substring(0, 3).ToUpper = "OUT" Then
                i.ToolTip = Nothing
            End If
        Next
        ' Unchecked means assigning labels; checked means picking exactly one variable for a
        ' theme.
        If ckbx_IS_Theme.Checked = False Then

            Try
                Dim counter As Integer = 0

                ' Ten slots per array cap a label at ten variables, enforced by the check below.
                Dim VAR() As String = {"", "", "", "", "", "", "", "", "", ""}
                Dim Col_Name() As String = {"", "", "", "", "", "", "", "", "", ""}
                Dim multiplier_divider() As String = {"", "", "", "", "", "", "", "", "", ""}
                Dim multiplier_divider_sign() As String = {"", "", "", "", "", "", "", "", "", ""}
                Dim Format_arr() As String = {"", "", "", "", "", "", "", "", "", ""}
                For Each row As DataGridViewRow In DataGridView1.Rows
                    Dim DataB As Boolean = CBool(row.Cells("Selected_Item").Value)
                    If DataB Then
                        ' The check fires on the eleventh ticked row, before anything is written,
                        ' so index 10 is never used.
                        If counter >= 10 Then
                            MsgBox("You have exceeded the amount of variables to assign per outlet (10)")
                            Exit Sub
                        End If
                        VAR(counter) = row.Cells(0).Value.ToString.Trim()
                        ' Overwrites the trimmed value with the untrimmed one with the VVSR.
                        ' prefix swapped, e.g. "VVSR.SALES" becomes "VVSR_TAC.SALES".
                        VAR(counter) = row.Cells(0).Value.ToString.Replace("VVSR.", "VVSR_TAC.")

                        ' VarDesc becomes both the SQL alias and the key used later to read the
                        ' value back from each result row.
                        Col_Name(counter) = row.Cells(1).Value.ToString().Trim()
                        If row.Cells("Calculation").Value.ToString <> "" Then
                            ' Calculation is an operator followed by an integer, e.g. "/1000"
                            ' gives sign "/" and operand "1000". A non-integer tail makes CInt
                            ' throw, and the outer Catch reports it.
                            multiplier_divider(counter) = CInt(Microsoft.VisualBasic.Right(row.Cells("Calculation").Value.ToString, row.Cells("Calculation").Value.ToString.Length - 1))

                            multiplier_divider_sign(counter) = Microsoft.VisualBasic.Left(row.Cells("Calculation").Value.ToString, 1)
                        End If
                        Format_arr(counter) = row.Cells("FORMAT").Value.ToString
                        counter = counter + 1
                    End If
                Next
                ' counter becomes the last used index; with nothing ticked it is -1, the loops
                ' below do nothing, and only OUTL_ID is selected.
                counter = counter - 1
                For i As Integer = 0 To counter
                    ' Builds parallel lists for OUTL and OUTL_TAC; e.g. "OUTL.SALES" with
                    ' description Sales gives "OUTL.SALES as 'Sales'" and "OUTL_TAC.SALES as
                    ' 'Sales'".
                    selectStr = selectStr & ", " & VAR(i).Replace("OUTL_TAC.", "OUTL.") & " as '" & Col_Name(i) & "'"
                    selectStrTacFull = selectStrTacFull & ", " & VAR(i).Replace("OUTL.", "OUTL_TAC.") & " as '" & Col_Name(i) & "'"
                Next

                ' This global filter is reset on every OK press; since it is already non-empty
                ' here, a saved filter from settings is always appended with "and".
                OUTL_FILTER = " And OUTL.TYPE_OF_OPERATION<5 "
                If My.Settings.OUTL_FILTER.Length > 0 Then
                    If OUTL_FILTER.Length > 0 Then
                        OUTL_FILTER = OUTL_FILTER & " and " & My.Settings.OUTL_FILTER.ToString
                    Else
                        OUTL_FILTER = " Where " & My.Settings.OUTL_FILTER.ToString
                    End If

                End If
                Dim myRES As String
                ' Planner reads outlets not yet in OUTL_TAC for the tactic from OUTL and the rest
                ' from OUTL_TAC, with both halves left-joined to VVSR_TAC for the same tactic and
                ' product, so each outlet comes from only one half of the union.
                If _AppID = Utilities.AppID.Planner Then
                    myRES = " Select * From (Select " & selectStr & "  From OUTL  Left Join VVSR_TAC on OUTL.OUTL_ID=VVSR_TAC.OUTL_ID " &
                      " And VVSR_TAC.TACTIC_ID=" & New_Tactic_id & " and VVSR_TAC.Ref_Prod=" & Active_Product &
                      " Where OUTL.OUTL_ID Not In (Select OUTL_ID from OUTL_TAC Where Tactic_ID= " &
                      New_Tactic_id & " ) " & OUTL_FILTER &
                      " Union  Select " & selectStrTacFull & " From OUTL_TAC Left Join VVSR_TAC on OUTL_TAC.OUTL_ID=VVSR_TAC.OUTL_ID " &
                      " And VVSR_TAC.TACTIC_ID=" & New_Tactic_id & " and VVSR_TAC.Ref_Prod=" & Active_Product &
                      " Where OUTL_TAC.TACTIC_ID=" & New_Tactic_id & ") AS TBL "
                Else
                    myRES = " Select * From (Select " & selectStr & "  From OUTL  Where OUTL_ID " & OUTL_FILTER & " ) AS TBL ;"
                End If


                Dim output As System.Data.DataTable = BD.queryDataTable(myRES)
                ' On an empty result, Planner retries with only the OUTL half and no VVSR_TAC
                ' join; other apps report an error and leave.
                If output.Rows.Count = 0 Then
                    If _AppID = Utilities.AppID.Planner Then
                        myRES = " Select * From (Select " & selectStr & "  From OUTL  Where OUTL_ID " &
                         "Not In (Select OUTL_ID from OUTL_TAC Where Tactic_ID= " & New_Tactic_id &
                                " ) " & OUTL_FILTER & ") as tab1"
                        output = BD.queryDataTable(myRES)

                    Else
                        MsgBox("Error in the variable")
                        Exit Sub
                    End If
                End If
                Dim outID As Integer = 0
                For inc As Integer = 0 To output.Rows.Count - 1
                    Dim row As System.Data.DataRow = output.Rows(inc)
                    outID = row("OUTL_ID")
                    Dim auxString As String = ""
                    For L As Integer = 0 To counter
                        ' The first variable gets an optional "Name: " prefix. "*" keeps default
                        ' decimals while the other operators round to whole numbers, all with
                        ' digit grouping; e.g. 2600 with "/1000" yields "3".
                        If L = 0 Then 'Label
                            auxString = auxString + If(ckbxInclude_LBL.Checked = True, Col_Name(L) & ": ", "")
                            If IsNumeric(multiplier_divider(L)) And multiplier_divider(L) <> "" Then
                                If multiplier_divider_sign(L) = "*" Then
                                    auxString = auxString + FormatNumber((NZ(row.Item(Col_Name(L)), 0) * CInt(multiplier_divider(L))), -1, TriState.UseDefault, TriState.UseDefault, TriState.True)
                                ElseIf multiplier_divider_sign(L) = "/" Then
                                    auxString = auxString + FormatNumber((NZ(row.Item(Col_Name(L)), 0) / CInt(multiplier_divider(L))), 0, TriState.UseDefault, TriState.UseDefault, TriState.True)
                                ElseIf multiplier_divider_sign(L) = "-" Then
                                    auxString = auxString + FormatNumber((NZ(row.Item(Col_Name(L)), 0) - CInt(multiplier_divider(L))), 0, TriState.UseDefault, TriState.UseDefault, TriState.True)
                                ElseIf multiplier_divider_sign(L) = "+" Then
                                    auxString = auxString + FormatNumber((NZ(row.Item(Col_Name(L)), 0) + CInt(multiplier_divider(L))), 0, TriState.UseDefault, TriState.UseDefault, TriState.True)
                                End If
                            Else
                                Try
                                    auxString = auxString & NZ(row.Item(Col_Name(L)), "")
                                Catch ex1 As Exception
                                    auxString = auxString & NZ(row.Item(Col_Name(L)), "")
                                End Try
                            End If
                        Else

                            ' Later variables are joined by a line break when stacked or " / "
                            ' otherwise; e.g. Sales 1200 and Units 5, stacked with names, gives
                            ' "Sales: 1,200" then "Units: 5" on the next line.
                            auxString = auxString + If(TS_CKBX_Stacked.Checked = True, vbCrLf, " / ")
                            If IsNumeric(multiplier_divider(L)) And multiplier_divider(L).ToString <> "0" Then
                                If multiplier_divider_sign(L) = "*" Then
                                    auxString = auxString + If(ckbxInclude_LBL.Checked = True, Col_Name(L) & ": " & FormatNumber((NZ(row.Item(Col_Name(L)), 0) * CInt(multiplier_divider(L))), 0, TriState.UseDefault, TriState.UseDefault, TriState.True), FormatNumber((NZ(row.Item(Col_Name(L)), 0) * CInt(multiplier_divider(L))), 0, TriState.UseDefault, TriState.UseDefault, TriState.True))
                                ElseIf multiplier_divider_sign(L) = "/" Then
                                    auxString = auxString + If(ckbxInclude_LBL.Checked = True, Col_Name(L) & ": " & FormatNumber((NZ(row.Item(Col_Name(L)), 0) / CInt(multiplier_divider(L))), 0, TriState.UseDefault, TriState.UseDefault, TriState.True), FormatNumber((NZ(row.Item(Col_Name(L)), 0) / CInt(multiplier_divider(L))), 0, TriState.UseDefault, TriState.UseDefault, TriState.True))
                                ElseIf multiplier_divider_sign(L) = "-" Then
                                    auxString = auxString + If(ckbxInclude_LBL.Checked = True, Col_Name(L) & ": " & FormatNumber((NZ(row.Item(Col_Name(L)), 0) - CInt(multiplier_divider(L))), 0, TriState.UseDefault, TriState.UseDefault, TriState.True), FormatNumber((NZ(row.Item(Col_Name(L)), 0) - CInt(multiplier_divider(L))), 0, TriState.UseDefault, TriState.UseDefault, TriState.True))
                                ElseIf multiplier_divider_sign(L) = "+" Then
                                    auxString = auxString + If(ckbxInclude_LBL.Checked = True, Col_Name(L) & ": " & FormatNumber((NZ(row.Item(Col_Name(L)), 0) + CInt(multiplier_divider(L))), 0, TriState.UseDefault, TriState.UseDefault, TriState.True), FormatNumber((NZ(row.Item(Col_Name(L)), 0) + CInt(multiplier_divider(L))), 0, TriState.UseDefault, TriState.UseDefault, TriState.True))
                                End If
                            Else
                                auxString = auxString & If(ckbxInclude_LBL.Checked = True, Col_Name(L) & ": " & (NZ(row.Item(Col_Name(L)), "")), (NZ(row.Item(Col_Name(L)), "")))
                            End If
                        End If

                    Next
                    ' An outlet marker's Tag is split on "|" and its second field is compared with
                    ' the row's OUTL_ID; the inner loop stops at the first match, so each row
                    ' labels one marker.
                    For Each i As GMap.NET.WindowsForms.GMapMarker In Outlet_Overlay.Markers
                        If i.Tag.ToString.Substring(0, 3).ToUpper = "OUT" Then
                            Dim Tag() As String = i.Tag.ToString.Split("|"c)

                            If Tag(1) = outID Then
                                i.ToolTipText = auxString
                                ' Padding, font and colors are applied only when there is text, so
                                ' an empty label gets no styling.
                                If auxString.Length > 0 Then
                                    i.ToolTip.TextPadding = New Size(10, 10)
                                    With i.ToolTip
                                        .Font = DORVANEX_Tooltip_Font
                                        .Foreground = mycolor
                                        .Stroke = Pens.White
                                        .Fill = trnsWhiteBrush
                                    End With
                                End If
                                Exit For
                            End If
                        End If
                    Next
                Next

            Catch ex As Exception
                ' Any failure shows the message and returns with the form still open and the map
                ' not refreshed.
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try
            ' The map is redrawn so the new tooltips appear, and OK closes the dialog for the
            ' caller.
            _myMap.Refresh()
            MessageBox.Show("Labels have been assigned...")
            DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            'Code for creating  a theme  
            Dim c As Integer = 0
            ' Theme mode counts the ticked rows and keeps the last ticked Var with its table
            ' prefix removed in _Label; e.g. "OUTL.SALES" becomes "SALES".
            For Each row As DataGridViewRow In DataGridView1.Rows
                Dim DataB As Boolean = CBool(row.Cells("Selected_Item").Value)
                If DataB Then
                    _Label = row.Cells(0).Value.ToString.Replace("OUTL.", "").Replace("VVSR.", "")
                    c += 1
                End If
            Next
            ' Exactly one tick returns Yes and closes; zero or several ticks keep the form open
            ' with a message.
            If c = 1 Then
                DialogResult = DialogResult.Yes
                Me.Close()
            ElseIf c = 0 Then
                MsgBox("Must select one item to create a theme")
            Else
                MsgBox("Only One item can be selected to create a theme")
            End If
        End If
        ' Runs after both branches, so the map also redraws after a theme choice or a rejected
        ' one.
        _myMap.Refresh()
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btn_Font.Click
        If FontDialog1.ShowDialog = DialogResult.Cancel Then
        Else
            myfont = FontDialog1.Font.Name
            style = FontDialog1.Font.Style
            ' Font.Size is a Single assigned to an Integer, so a fractional point size is rounded;
            ' all three values take effect on the next OK press.
            mysize = FontDialog1.Font.Size
        End If

    End Sub
    Private Sub dataGridView_CellMouseEnter(ByVal sender As Object, ByVal location As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellMouseEnter
        mouseLocation = location
    End Sub
    Private Sub btn_Color_Click(sender As Object, e As EventArgs) Handles btn_Color.Click
        If ColorDialog1.ShowDialog = DialogResult.Cancel Then

        Else
            ' The new brush colors tooltip text only on the next OK press.
            mycolor = New SolidBrush(ColorDialog1.Color)
        End If
    End Sub
    Private Sub ToolStripTextBox1_TextChanged(sender As Object, e As EventArgs) Handles Search_BOX.TextChanged
        ' Emptying the box undoes a previous Enter filter by showing every row.
        If Search_BOX.Text = "" Then
            For Each it In DataGridView1.Rows
                it.Visible = True
            Next
        End If
    End Sub
    ''' <summary>
    ''' Returns the index of the first row whose cell in the named column equals searchValue exactly
    ''' and case-sensitively, or -1 when there are no rows, no such column or no match.
    ''' </summary>
    Public Shared Function MatchingRowIndex(ByVal dgv As DataGridView, ByVal columnName As String, ByVal searchValue As String) As Integer
        MatchingRowIndex = -1
        Dim allowUsersToAddRows As Boolean = dgv.AllowUserToAddRows
        ' The new-row placeholder is turned off during the search so its empty cell is not
        ' converted with ToString, then the caller's setting is restored.
        dgv.AllowUserToAddRows = False
        If dgv.Rows.Count > 0 AndAlso dgv.Columns.Count > 0 AndAlso dgv.Columns(columnName) IsNot Nothing Then
            Dim row As DataGridViewRow = dgv.Rows.Cast(Of DataGridViewRow)().FirstOrDefault(Function(candidate As DataGridViewRow) candidate.Cells(columnName).Value.ToString().Equals(searchValue))
            If row IsNot Nothing Then
                MatchingRowIndex = row.Index
            End If
        End If
        dgv.AllowUserToAddRows = allowUsersToAddRows
    End Function

    Private Sub Search_BOX_Click(sender As Object, e As EventArgs) Handles Search_BOX.Click
        ' Clears the prompt text on click so typing starts from an empty box.
        If Search_BOX.Text = "Search for fields" Then Search_BOX.Text = ""
    End Sub

    Private Sub Search_BOX_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Search_BOX.KeyPress
        Select Case e.KeyChar
            Case ChrW(Keys.Enter)
                ' Every row is shown and the current cell cleared first, because a DataGridView
                ' will not hide the row that holds the current cell.
                For Each it In DataGridView1.Rows
                    it.Visible = True
                Next
                DataGridView1.CurrentCell = Nothing
                Try
                    For Each row As DataGridViewRow In DataGridView1.Rows
                        ' Matches VarDesc case-insensitively as a substring with Like, so "[", "?"
                        ' and "#" typed in the box act as pattern characters. Each match becomes
                        ' the current cell in turn, which leaves the last match selected.
                        If (row.Cells(1).Value.ToString.ToUpper Like "*" & Search_BOX.Text.ToUpper & "*") Then
                            DataGridView1.CurrentCell = DataGridView1(1, row.Index) 'Select the row/Cell
                            row.Visible = True
                        Else
                            row.Visible = False
                        End If
                    Next
                Catch ex As Exception

                End Try
        End Select
    End Sub
End Class
