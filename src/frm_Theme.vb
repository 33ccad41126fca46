' Colours outlet markers on a map by a chosen variable, splitting the outlets into five bands plus
' a below-minimum band. Load fills the variable list and calls run_default. Get_Data_4_THEME runs
' the query into tbRangos, sorted from high to low. run_default writes cutoffs from that order
' into the range boxes. Create_Theme reads the boxes to pick each marker's colour and count the
' bands, so it needs a prior Get_Data_4_THEME call to fill tbRangos and Num_Outl. Users can edit
' the boxes and press Button1 to redraw with their own cutoffs.
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.ToolTips
Imports GMap.NET
Public Class frm_Theme
    ''' <summary>
    ''' Stays True until Load has filled the list and selected its first item, so the selection
    ''' handler ignores the events raised during that setup.
    ''' </summary>
    Private first_run As Boolean = True
    Private Num_Outl As Integer 'How many outlets on DB table?
    Private VariableSelected As String
    Private fromWhere As String

    ''' <summary>
    ''' Cutoffs read from tbRangos at each fifth of the rows, with rango1 the highest; they are
    ''' Integer, so fractional Theme_Var values are rounded.
    ''' </summary>
    Private rango1 As Integer
    Private rango2 As Integer
    Private rango3 As Integer
    Private rango4 As Integer
    ''' <summary>
    ''' Used first as the rows-per-band step in run_default, then as each row's value in
    ''' Create_Theme.
    ''' </summary>
    Private myVar As Single
    ''' <summary>
    ''' Query result shared by every method, ordered by Theme_Var from highest to lowest.
    ''' </summary>
    Private tbRangos As DataTable = Nothing
    Private Max As Single
    Private min As Single

    Private Sub frmThematic_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim SQL As String
        Dim t As DataTable
        ' Label text comes from the column named by Language when OUTL_LABEL has one, otherwise
        ' from English; only rows flagged thematic are offered.
        SQL = "Select OUTL_LABEL.NameID, OUTL_LABEL." & If(Field_Exits_in_Table("OUTL_LABEL", Language), Language, "English") & " From OUTL_LABEL Where thematic=1"
        t = BD.queryDataTable(SQL)
        FillComboBox(ComboBox1, t, False, "")
        Me.ComboBox1.SelectedIndex = 0 ' Mono clears the selection on SelectedItem = 0
        Dim varsel As String = "p1_Vol"
        Me.Text = "   Theme Variable:"
        first_run = False
        run_default()
    End Sub
    Public Sub ini_(ByVal cboLabel As String, ByVal fromWhereLabel As String, ByVal name_1 As String)
    End Sub

    Public Sub run_default()
        Try
            Get_Data_4_THEME()
            ' Compute over an empty table gives null, which NZ turns into 0.
            Max = NZ(tbRangos.Compute("MAX(Theme_Var)", ""), 0)
            min = NZ(tbRangos.Compute("MIN(Theme_Var)", ""), 0)
            ' Rows are sorted descending, so with 10 rows the step is 2 and the cutoffs come from
            ' rows 1, 3, 5 and 7, the last value of each of the top four fifths.
            myVar = tbRangos.Rows.Count / 5
            Dim dt As String = CStr(myVar)
            ' With fewer than five rows all four cutoffs equal the top value, so only band 5 and
            ' the below-minimum band can receive outlets; with no rows, Rows(0) throws and the
            ' message box is shown.
            If myVar < 1 Then 'Few outlets
                myVar = 1
                rango1 = tbRangos.Rows(myVar - 1)("Theme_Var")
                rango2 = tbRangos.Rows(myVar - 1)("Theme_Var")
                rango3 = tbRangos.Rows(myVar - 1)("Theme_Var")
                rango4 = tbRangos.Rows(myVar - 1)("Theme_Var")
            Else '5 or more outlets
                rango1 = NZ(tbRangos.Rows(myVar - 1)("Theme_Var"), 0)
                rango2 = NZ(tbRangos.Rows((myVar * 2) - 1)("Theme_Var"), 0)
                rango3 = NZ(tbRangos.Rows((myVar * 3) - 1)("Theme_Var"), 0)
                rango4 = NZ(tbRangos.Rows((myVar * 4) - 1)("Theme_Var"), 0)
            End If
            '
            txtMinRango1.Text = CStr(rango1) : txtMinRango2.Text = CStr(rango2) : txtMinRango3.Text = CStr(rango3) : txtMinRango4.Text = CStr(rango4) : txtMinRango5.Text = min
            ' Each band runs from its Min box, exclusive, to its Max box, inclusive: band 1 tops
            ' out at Max, each lower band's top is the bottom of the band above, and band 5 starts
            ' at min, so a value equal to min falls below every band.
            txtMaxRango1.Text = Max : txtMaxRango2.Text = CStr(rango1) : txtMaxRango3.Text = CStr(rango2) : txtMaxRango4.Text = CStr(rango3) : txtMaxRango5.Text = CStr(rango4)

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub
    Private Sub Get_Data_4_THEME()
        Dim SQL As String
        Dim clause, clause2 As String
        Dim a() As String
        clause = "" : clause2 = ""
        ' SelectedValue holds a table-qualified column; when the first part is OUTL, the column is
        ' added to the inner select so it is read from OUTL or OUTL_TAC, otherwise it comes from
        ' the joined VVSR_TAC.
        a = ComboBox1.SelectedValue.Split(".")
        If a(0).ToUpper = "OUTL" Then
            clause = ", " & a(1)
        Else
            clause2 = ", " & a(1)
        End If
        ' Closing parentheses are stripped only after clause is built, so only the filter and the
        ' Theme_Var expression use the cleaned name.
        a(1) = a(1).Replace(")", "")
        Dim txtFilters As String = ""

        ' Zero and negative values are dropped unless the include-zeros box is ticked.
        If ckbx_IncludeZeros.Checked = False Then
            txtFilters = String.Concat(" Where ", CStr(a(1)), " >0")
        Else
            txtFilters = ""
        End If

        ' The saved outlet filter is joined with And, or becomes the only Where condition.
        If My.Settings.OUTL_FILTER.ToString.Length > 0 Then
            If txtFilters.Length > 0 Then
                txtFilters = txtFilters & " and " & My.Settings.OUTL_FILTER.ToString
            Else
                txtFilters = " Where " & My.Settings.OUTL_FILTER.ToString
            End If
        End If
        Me.Text = "   Theme Variable: "

        ' G&D labels sum the column over VVSR_TAC rows with Ref_Prod 1 or 2, grouped per outlet;
        ' other labels join only the active product's rows, without grouping. In both, the union
        ' keeps OUTL outlets not overridden for the active tactic plus that tactic's OUTL_TAC
        ' rows. OUTL.outl_id in the filter is renamed to TBL because the outer query sees only
        ' that alias.
        If Me.ComboBox1.Text.Contains("G&D") Then
            SQL = "Set @TACID=" & Utilities.Active_TACTIC_ID & ";  " _
                & "Select TBL.OUTL_ID, TBL.OUTL_NAME, TBL.LATY_NUM,TBL.LONX_NUM, TBL.P1_BR_NAME, TBL.TYPE_OF_OPERATION, sum(" & a(1) & ") as Theme_Var " _
                & " From (Select OUTL_ID,  OUTL_NAME,  LATY_NUM,  LONX_NUM,  P1_BR_NAME,  TYPE_OF_OPERATION " & clause & "  " _
                & " From OUTL  " _
                & " Where OUTL_ID Not In (Select OUTL_ID from OUTL_TAC Where Tactic_ID=@TACID ) " _
                & " Union " _
                & " Select OUTL_ID,  OUTL_NAME,  LATY_NUM,  LONX_NUM,  P1_BR_NAME,  TYPE_OF_OPERATION  " & clause & "  " _
                & " From OUTL_TAC  " _
                & " Where OUTL_TAC.TACTIC_ID= @TACID)  AS TBL " _
                & " Left Join VVSR_TAC on TBL.OUTL_ID=VVSR_TAC.OUTL_ID " _
                & " And VVSR_TAC.TACTIC_ID=@TACID and (VVSR_TAC.Ref_Prod= 1 OR  VVSR_TAC.Ref_Prod= 2)" & txtFilters.Replace(" OUTL.outl_id", " TBL.outl_id") _
                & " group by TBL.OUTL_ID, TBL.OUTL_NAME, TBL.LATY_NUM,TBL.LONX_NUM, TBL.P1_BR_NAME, TBL.TYPE_OF_OPERATION  " _
                & " Order By Theme_Var Desc; "

        Else
            SQL = "Set @TACID=" & Utilities.Active_TACTIC_ID & ";  " _
               & "Set @ProdID=" & Utilities.Active_Product & ";  " _
               & "Select TBL.OUTL_ID, TBL.OUTL_NAME, TBL.LATY_NUM,TBL.LONX_NUM, TBL.P1_BR_NAME, TBL.TYPE_OF_OPERATION, " & a(1) & " as Theme_Var " _
               & " From (Select OUTL_ID,  OUTL_NAME,  LATY_NUM,  LONX_NUM,  P1_BR_NAME,  TYPE_OF_OPERATION " & clause & "  " _
               & " From OUTL  " _
               & " Where OUTL_ID Not In (Select OUTL_ID from OUTL_TAC Where Tactic_ID=@TACID ) " _
               & " Union " _
               & " Select OUTL_ID,  OUTL_NAME,  LATY_NUM,  LONX_NUM,  P1_BR_NAME,  TYPE_OF_OPERATION  " & clause & "  " _
               & " From OUTL_TAC  " _
               & " Where OUTL_TAC.TACTIC_ID= @TACID)  AS TBL " _
               & " Left Join VVSR_TAC on TBL.OUTL_ID=VVSR_TAC.OUTL_ID " _
               & " And VVSR_TAC.TACTIC_ID=@TACID and VVSR_TAC.Ref_Prod= @ProdID " & txtFilters.Replace(" OUTL.outl_id", " TBL.outl_id") _
               & " Order By Theme_Var Desc; "
        End If
        ' The descending order is what run_default relies on to read cutoffs by row position.
        tbRangos = BD.queryDataTable(SQL)
        ' Num_Outl bounds the loop in Create_Theme, so it must match the rows now in tbRangos.
        Num_Outl = tbRangos.Rows.Count
        If Num_Outl = 0 Then Exit Sub 'No outlets, get out!
    End Sub
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Try
            Get_Data_4_THEME()
            ' Range box text is converted to numbers while comparing; a failure ends the run
            ' with a message.
            Create_Theme()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Create_Theme()


        Outlet_Overlay.Markers.Clear()
        Dim band0 As Integer = 0, band1 As Integer = 0, band2 As Integer = 0, band3 As Integer = 0, band4 As Integer = 0, band5 As Integer = 0
        Dim col As String = ""

        ' Bands are tested from highest to lowest and the first match wins; a value equal to a
        ' cutoff goes to the lower band because each Min is exclusive.
        For i As Integer = 0 To Num_Outl - 1
            myVar = NZ(tbRangos.Rows(i)("Theme_Var"), 0)
            If myVar > txtMinRango1.Text And myVar <= txtMaxRango1.Text Then
                col = "red" : band1 += 1
            ElseIf myVar > txtMinRango2.Text And myVar <= txtMaxRango2.Text Then
                col = "orange" : band2 += 1
            ElseIf myVar > txtMinRango3.Text And myVar <= txtMaxRango3.Text Then
                col = "yellow" : band3 += 1
            ElseIf myVar > txtMinRango4.Text And myVar <= txtMaxRango4.Text Then
                col = "green" : band4 += 1
            ElseIf myVar > txtMinRango5.Text And myVar <= txtMaxRango5.Text Then
                col = "blue" : band5 += 1
            Else 'Less than min!!!!
                col = "black_small" : band0 += 1
            End If
            '
            Dim IDOutlet As Integer = tbRangos.Rows(i)("OUTL_ID")

            Dim bmp3 As System.Drawing.Bitmap
            ' The image is copied into a new Bitmap inside Using, so the png file is released once
            ' the copy exists.
            Using srcImage As System.Drawing.Image = System.Drawing.Image.FromFile(Logos_Dir & col & ".png")
                bmp3 = New System.Drawing.Bitmap(srcImage)
            End Using
            Dim market As GMapMarker = New MYBCG.NET.GMapMarkerImage(New PointLatLng(tbRangos.Rows(i)("LATY_NUM"), tbRangos.Rows(i)("LONX_NUM")), bmp3, True)

            With market
                .Size = New Size(30, 30)
                .IsVisible = True
                ' Tag carries OUTLET, the outlet ID and the row index in tbRangos, separated by
                ' pipes.
                .Tag = "OUTLET" & "|" & tbRangos.Rows(i)("OUTL_ID") & "|" & i.ToString
                market.ToolTip = New GMapRoundedToolTip(market)
                market.ToolTipMode = (MarkerTooltipMode.OnMouseOver)
                market.ToolTipText = tbRangos.Rows(i)("OUTL_Name") & " -/- " & tbRangos.Rows(i)("OUTL_ID")
            End With
            Outlet_Overlay.Markers.Add(market)
        Next
        ' Math.Max keeps the divisor at least 1 when there are no rows; Math.Round rounds halves
        ' to even, so 1 of 8 outlets, 12.5, shows as 12%.
        lblRange0.Text = band0.ToString & " (" & Math.Round((band0 * 100) / Math.Max(Num_Outl, 1), 0).ToString & "%)"
        lblRange1.Text = band1.ToString & " (" & Math.Round((band1 * 100) / Math.Max(Num_Outl, 1), 0).ToString & "%)"
        lblRange2.Text = band2.ToString & " (" & Math.Round((band2 * 100) / Math.Max(Num_Outl, 1), 0).ToString & "%)"
        lblRange3.Text = band3.ToString & " (" & Math.Round((band3 * 100) / Math.Max(Num_Outl, 1), 0).ToString & "%)"
        lblRange4.Text = band4.ToString & " (" & Math.Round((band4 * 100) / Math.Max(Num_Outl, 1), 0).ToString & "%)"
        lblRange5.Text = band5.ToString & " (" & Math.Round((band5 * 100) / Math.Max(Num_Outl, 1), 0).ToString & "%)"
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Ignored while Load is still setting up the list and the first defaults.
        If first_run Then Exit Sub
        Get_Data_4_THEME()
        ' run_default re-queries and refills the boxes with the new variable's cutoffs before
        ' the markers are drawn.
        run_default()
        Create_Theme()
    End Sub
End Class
