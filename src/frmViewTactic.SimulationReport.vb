' Builds and decorates the tactic results grid of frmViewTactic. Create_REPORT runs from the
' tactic combo or Button1, clears DataGridView1 and, for the volumes option, goes through
' Simulacion to Populate_Simulacion. That method merges two query results into one DataTable,
' sorts it by absolute difference, binds it and styles columns by fixed position; Create_REPORT
' then sizes the form and translates headers. Styling by index relies on the column order of the
' first query plus the LOGO column inserted at position 0. The remaining handlers copy the grid as
' text or as a screen image, print it, export it to Excel, and toggle a selection checkbox column
' and a logo column, while default_color and myBmp are form state shared across rebuilds.
Imports ZALLALIA.MapForm
Imports System.Runtime.InteropServices.Marshal
Imports System.Reflection
Partial Public Class frmViewTactic
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the selection mode, sets the caption and then fills the grid through
    ''' Populate_Simulacion, skipping the fill when no tactic name is present.
    ''' </summary>
    Sub Simulacion()

        ' Unchecking raises chbSelect's CheckedChanged, which removes the Select column and makes
        ' the grid read-only again before it is rebuilt.
        If chbSelect.Checked Then
            chbSelect.Checked = False
        End If

        ' Called_From_ProcessTactic is one-shot: Archivo_Source names the tactic once, and
        ' clearing the flag makes later refreshes take the name from the combo box.
        If Called_From_ProcessTactic = True Then
            Me.Text = "Tactic Results: " & Archivo_Source
            cboTactic.Text = Archivo_Source
            Called_From_ProcessTactic = False
        Else
            Me.Text = "Tactic Results: " & cboTactic.Text

        End If

        If cboTactic.Text <> "" And Not IsDBNull(cboTactic.Text) Then

            ' The tactic ID comes from the loadTacticID field, while Populate_Shares and
            ' Populate_NEB receive cboTactic.SelectedValue.
            Call Populate_Simulacion(loadTacticID, cboProduct.SelectedValue)

        End If
    End Sub
    ''' <summary>
    ''' Runs the main query over VVSR_TAC for the tactic, appends rows tagged "RB" built from VVSR
    ''' for outlets with Tac_Type 1, then binds and styles DataGridView1; the column layout set here
    ''' is what Create_REPORT and the other handlers work on.
    ''' </summary>
    Public Sub Populate_Simulacion(ByVal mytacticid As Integer, ByVal prodID As Integer)
        Dim StrSql As String
        Dim VOLFACTOR As Double = 1
        If US_DOLLAR.Checked Then
            VOLFACTOR = 1
        End If


        ' The factor is text inserted into the SQL, so with daily volumes the database computes,
        ' for example, Round(36500*1/365,0) = 100.
        Dim NPERIODS = "1"
        If (Daily_Vol.Checked) Then
            NPERIODS = "1/365"
        End If


        Dim NperiodsTAC As String = NPERIODS

        Dim t As New DataTable

        Dim V_TIPO_VOL As String = ""

        ' Combined gasoline and diesel, or the JPCST model, match products 1 and 2; otherwise only
        ' prodID matches. The condition is wrapped in parentheses in the WHERE clause so its OR
        ' does not bypass the tactic filter.
        If cboProduct.Text = "GASOLINE & DIESEL" Or Model = "JPCST" Then
            V_TIPO_VOL = "VVSR_TAC.Ref_Prod=1 or VVSR_TAC.Ref_Prod=2"
        Else
            V_TIPO_VOL = "VVSR_TAC.Ref_Prod=" & prodID
        End If
        Dim base_type As String = "TYPE_OF_OPERATION"

        ' Aliases with spaces use backticks. The LK left join picks the operation name from the
        ' column named by Language and leaves it null when no lookup row exists. The % column is
        ' 100 when Survey_Vol is 0, else Diff over Survey_Vol times 100, so -50/200 gives -25.
        ' Rows are dropped only when the abbreviation is B and Diff is 0.
        StrSql = "SELECT VVSR_TAC.OUTL_ID As STORE, VVSR_TAC.BR_Name as Brand, VVSR_TAC.OUTL_NAME as Name,  LK." & Language & " as 'T Oper', TAC_DESCRIPTION.Abbrev as S, PRODS.Abreviacion AS Prod, " & _
                " Round(VVSR_TAC.LOC_Vol*" & NperiodsTAC & ",0) as `Loc Vol`, " & _
                " Round(VVSR_TAC.FL_VOL*" & NperiodsTAC & ",0) as `Fac Vol`, Round(VVSR_TAC.BRD_VOL*" & NperiodsTAC & ",0) as `Brand Vol`, Round(VVSR_TAC.PRICE_VOL*" & NperiodsTAC & ",0) as `Price Vol`," & _
                " Round(VVSR_TAC.OPER_VOL*" & NperiodsTAC & ",0) as `Oper Vol`, " & _
                " Round(VVSR_TAC.CALC_AFT_CIERRE*" & NperiodsTAC & ",0) as `Calc Vol`, Round(VVSR_TAC.Diff*" & NperiodsTAC & ",0) as Diff, " & _
                " if(VVSR_TAC.Survey_Vol=0,100, Round((VVSR_TAC.Diff/VVSR_TAC.Survey_Vol)*100,0)) as `%`, " & _
                " VVSR_TAC.DMD_SCR as `DMD SCR`, VVSR_TAC.TRAFFIC_SCR as `Traffic SCR`, VVSR_TAC.FAC_SCR as `FAC SCR`, " & _
                " VVSR_TAC.BA_SCR as `BA Scr`, round(VVSR_TAC.BC_SCR,2) as `BC SCR`, " & _
                " VVSR_TAC.PRICE_SCR as `Price SCR`, VVSR_TAC.MERCH_SCR as `Merch SCR`, Round(VVSR_TAC.AREA_SCR,0) as `AREA SCR`, " & _
                " Round(VVSR_TAC.Oper_SCR,0)  as `OPER SCR`, " & _
                " if(round(VVSR_TAC.Diff,0)<0,round(VVSR_TAC.Diff,0)*-1, Round(VVSR_TAC.Diff,0)) As ABS_Delta" & _
                " FROM (VVSR_TAC INNER JOIN PRODS ON VVSR_TAC.Ref_Prod = PRODS.Ref_Prod) INNER JOIN TAC_DESCRIPTION ON VVSR_TAC.Tac_Type = TAC_DESCRIPTION.Code " & _
                " left join LK on (LK.LK_GRP_NAME ='" & base_type & "' and LK.BASE_CODE=VVSR_TAC.TYPE_OF_OPERATION) " & _
                " Where (((TAC_DESCRIPTION.Abbrev<>""B"") or (Diff <>0)) and (" & V_TIPO_VOL & ")) AND VVSR_TAC.TACTIC_ID=" & mytacticid & " ORDER BY VVSR_TAC.Tac_Type DESC , abs(VVSR_TAC.Diff) DESC;"
        t = queryDataTable(StrSql)

        Dim t2 As New DataTable

        ' Product value 5 gets no RB rows; the second query filters on prodID alone, even when the
        ' first matched two products.
        If cboProduct.SelectedValue <> 5 Then

            StrSql = "SELECT OUTL_TAC.Tac_Type, VVSR.*, ""B"" as S , VVSR_TAC.Diff " & _
                        "FROM (OUTL_TAC INNER JOIN VVSR ON OUTL_TAC.OUTL_ID = VVSR.OUTL_ID)  INNER JOIN VVSR_TAC ON (VVSR.Ref_Prod = VVSR_TAC.Ref_Prod) AND (OUTL_TAC.OUTL_ID = VVSR_TAC.OUTL_ID) AND (OUTL_TAC.TACTIC_ID = VVSR_TAC.TACTIC_ID) " & _
            "Where  OUTL_TAC.Tac_Type=1 and VVSR.Ref_Prod=" & prodID & " AND VVSR_TAC.TACTIC_ID=" & mytacticid & " ;"

            t2 = queryDataTable(StrSql)

            If t2.Rows.Count > 0 Then

                ' Each RB row is created from t, so it takes t's schema; columns not assigned
                ' here, such as T Oper, Diff and %, stay null.
                For i = 0 To t2.Rows.Count - 1
                    Dim drNew As DataRow = t.NewRow
                    Dim r As DataRow = t2.Rows(i)

                    drNew("STORE") = r("OUTL_ID")
                    drNew("Brand") = r("BR_Name")
                    ' The "RB" tag separates these rows from the tactic rows, whose S comes from
                    ' TAC_DESCRIPTION.Abbrev.
                    drNew("S") = "RB"
                    drNew("PROD") = Nombre_Productos(r("Ref_Prod"))
                    drNew("Name") = r("OUTL_Name")
                    ' These volumes pass through RBVol, which applies the same daily factor as the
                    ' first query when daily volumes are shown.
                    drNew("Loc Vol") = RBVol(r("Loc_Vol"))
                    drNew("Fac Vol") = RBVol(r("FL_Vol"))
                    drNew("Brand Vol") = RBVol(r("BRD_Vol"))
                    drNew("Price Vol") = RBVol(r("PRICE_Vol"))
                    drNew("Oper Vol") = RBVol(r("OPER_Vol"))
                    drNew("Calc Vol") = RBVol(r("CALC_Vol"))
                    ' Mirrors the SQL ABS_Delta expression so merged rows sort the same way: a
                    ' null Diff counts as 0, and -37.6 rounds to -38 and becomes 38.
                    drNew("ABS_Delta") = IIf(NZ(r("Diff"), 0) < 0, LA_DEMAND.DORVANEXRound(NZ(r("Diff"), 0), 0) * -1, LA_DEMAND.DORVANEXRound(NZ(r("Diff"), 0), 0))
                    drNew("DMD SCR") = r("DMD_Scr")
                    drNew("TRAFFIC SCR") = r("Traffic_Scr")
                    drNew("MERCH SCR") = r("Merch_Scr")
                    drNew("OPER SCR") = LA_DEMAND.DORVANEXRound(r("Oper_Scr"), 0)
                    drNew("AREA SCR") = LA_DEMAND.DORVANEXRound(r("Area_Scr"), 0)
                    drNew("PRICE SCR") = r("Price_Scr")
                    drNew("BA SCR") = r("BA_Scr")
                    drNew("BC SCR") = LA_DEMAND.DORVANEXRound(r("BC_Scr"), 2)
                    drNew("FAC SCR") = r("Fac_Scr")

                    t.Rows.Add(drNew)
                Next
            End If
        End If


        ' The format yields "ABS_Delta Desc, STORE " with an empty share part, so rows show the
        ' largest absolute difference first and break ties by store; the grid binds through t's
        ' DefaultView, which carries this sort.
        Dim DORVANEX_Volume_Sort = "ABS_Delta Desc, STORE"
        Dim DORVANEX_Share_Sort = ""
        Dim DORVANEX_Sort As String = "{0} {1}"
        t.DefaultView.Sort = String.Format(DORVANEX_Sort, DORVANEX_Volume_Sort, DORVANEX_Share_Sort)


        With DataGridView1
            ' Clearing columns drops the LOGO and Select columns of a previous build before the
            ' table is rebound.
            .Columns.Clear()
            .AutoResizeColumns()
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .RowHeadersVisible = False
            .AutoGenerateColumns = True
            .VirtualMode = True
            .DataSource = t

            .BorderStyle = BorderStyle.None
            .CellBorderStyle = DataGridViewCellBorderStyle.SingleVertical
            .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.[Single]
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .EnableHeadersVisualStyles = False
            .ReadOnly = True

            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = False
            SetDoubleBuffered(DataGridView1)

            ' A per-column mode of None overrides the grid-wide Fill mode, so the explicit widths
            ' set further down take effect.
            For Each column As DataGridViewColumn In DataGridView1.Columns
                column.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            Next

            Dim imgColumn As New DataGridViewImageColumn()
            ' Image.FromFile keeps the file open until disposal, so the previous bitmap is
            ' released before each rebuild. Every row shows this same image.
            If myBmp IsNot Nothing Then myBmp.Dispose()
            myBmp = Image.FromFile(Logos_Dir & "INDEPENDIENTE.BMP")
            imgColumn.Image = myBmp
            imgColumn.HeaderText = "BRAND"
            imgColumn.Name = "LOGO"
            Dim column_count As Integer
            column_count = DataGridView1.Columns.Count
            ' Inserting at 0 shifts each bound column right by one, so STORE becomes 1, Name 3,
            ' Calc Vol 12, DMD SCR 15 and OPER SCR 23. All numeric indexes below count from this
            ' layout.
            DataGridView1.Columns.Insert(0, imgColumn)
            If ShowLogo.Checked Then
                DataGridView1.Columns("Brand").Visible = False
                DataGridView1.Columns("LOGO").Visible = True
                ' Rows are banded by store: a row keeps the current colour when its column 1
                ' (STORE) equals the previous row's, otherwise Change_Color switches the colour,
                ' so each run of equal stores shares one shade.
                For index = 0 To DataGridView1.Rows.Count - 1
                    If index = 0 Then
                        .Rows(index).DefaultCellStyle.BackColor = default_color
                    Else
                        If DataGridView1.Item(1, index).Value = DataGridView1.Item(1, index - 1).Value Then
                            .Rows(index).DefaultCellStyle.BackColor = default_color
                        Else
                            .Rows(index).DefaultCellStyle.BackColor = Change_Color()
                        End If
                    End If
                Next
            Else
                DataGridView1.Columns("Brand").Visible = True
                DataGridView1.Columns("LOGO").Visible = False
            End If

            .MultiSelect = True
            .SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
            .AllowUserToOrderColumns = True
            .AllowUserToDeleteRows = False
            .AllowUserToAddRows = False
            .ScrollBars = ScrollBars.Both
            .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersHeight = 35
            .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(1).Width = 45
            .Columns(3).Width = 125 ' Name
            .Columns(4).Width = 30
            .Columns(5).Width = 60
            .Columns(6).Width = 60
            .Columns(12).Width = 60 ' Calc Vol
            .Columns(10).Width = 60

            ' Column 12 is Calc Vol after the insert. Negatives turn red, and NZ treats an empty
            ' cell as 0, so such a cell stays black.
            Dim index2 As Integer = 12
            For index1 = 0 To .RowCount - 1
                If ZALLALIA.NZ(.Item(index2, index1).Value, 0) < 0 Then
                    .Item(index2, index1).Style.ForeColor = Color.Red
                Else
                    .Item(index2, index1).Style.ForeColor = Color.Black
                End If
            Next


            .EnableHeadersVisualStyles = False
            .Columns(7).HeaderCell.Style.BackColor = System.Drawing.Color.MediumSeaGreen
            ' The "#,###" custom format renders 0 as an empty cell and 1234.0 as 1,234.
            .Columns(7).DefaultCellStyle.Format = "#,###"
            .Columns(8).HeaderCell.Style.BackColor = System.Drawing.Color.Yellow
            .Columns(8).DefaultCellStyle.Format = "#,###"
            .Columns(9).HeaderCell.Style.BackColor = System.Drawing.Color.LightSalmon
            .Columns(9).DefaultCellStyle.Format = "#,###"
            .Columns(10).HeaderCell.Style.BackColor = System.Drawing.Color.Orange
            .Columns(10).DefaultCellStyle.Format = "#,###"
            .Columns(10).ToolTipText = "PRICE Volume"
            .Columns(11).HeaderCell.Style.BackColor = System.Drawing.Color.LightBlue
            .Columns(11).DefaultCellStyle.Format = "#,###"
            .Columns(11).ToolTipText = "Oper Volume"
            .Columns(12).HeaderCell.Style.BackColor = System.Drawing.Color.Black
            .Columns(12).HeaderCell.Style.ForeColor = System.Drawing.Color.White
            .Columns(12).DefaultCellStyle.Format = "#,###"
            .Columns(12).ToolTipText = "Actual Volume"
            .Columns(13).DefaultCellStyle.Format = "#,###"

            .Columns(15).HeaderCell.Style.BackColor = System.Drawing.Color.MediumSeaGreen 'dmd score
            .Columns(15).ToolTipText = "Demand or Residential Suppor"
            .Columns(16).HeaderCell.Style.BackColor = System.Drawing.Color.MediumSeaGreen 'traffic
            .Columns(16).ToolTipText = "TRAFFIC"
            .Columns(17).HeaderCell.Style.BackColor = System.Drawing.Color.Yellow
            .Columns(17).ToolTipText = "FACILITIES"
            .Columns(18).HeaderCell.Style.BackColor = System.Drawing.Color.LightSalmon
            .Columns(18).ToolTipText = "BRAND PRESENCE"
            .Columns(19).HeaderCell.Style.BackColor = System.Drawing.Color.LightSalmon
            .Columns(19).ToolTipText = "BRAND CONCEPT"
            .Columns(19).DefaultCellStyle.Format = "0.00"
            .Columns(20).HeaderCell.Style.BackColor = System.Drawing.Color.Orange
            .Columns(20).ToolTipText = "PRICE"
            .Columns(21).HeaderCell.Style.BackColor = System.Drawing.Color.LightBlue
            .Columns(21).ToolTipText = "MERCHANDISING PRACTICES"
            .Columns(22).HeaderCell.Style.BackColor = System.Drawing.Color.LightBlue
            .Columns(22).ToolTipText = "AREA SCORE"
            .Columns(23).HeaderCell.Style.BackColor = System.Drawing.Color.Black
            .Columns(23).HeaderCell.Style.ForeColor = System.Drawing.Color.White
            .Columns(23).ToolTipText = "OPERATIONS or INTANGIBLES"

            ' ABS_Delta only drives the sort and stays hidden.
            .Columns("ABS_Delta").Visible = False


            ' Headers are looked up by column name, so renaming a SQL alias changes which
            ' translation appears.
            For a As Integer = 0 To .ColumnCount - 1
                .Columns(a).HeaderText = Translated_Str(.Columns(a).Name)
            Next
            .EndEdit()
            .Refresh()
            .Parent.Refresh()

        End With

        ' Copies from the grid include the header row.
        DataGridView1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        DataGridView1.ShowCellToolTips = True


    End Sub
    ''' <summary>
    ''' DoubleBuffered is protected on Control, so reflection is used to set it on any control
    ''' instance to reduce flicker during repaint.
    ''' </summary>
    Public Shared Sub SetDoubleBuffered(control As Control)
        ' set instance non-public property with name "DoubleBuffered" to true   
        GetType(Control).InvokeMember("DoubleBuffered", BindingFlags.SetProperty Or BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, control, New Object() {True})
    End Sub
    ''' <summary>
    ''' Alternates default_color between WhiteSmoke and the grid's BackgroundColor and returns the
    ''' new value; the banding loop relies on this field carrying over from row to row.
    ''' </summary>
    Function Change_Color() As Color
        If default_color = Color.WhiteSmoke Then
            default_color = DataGridView1.BackgroundColor
            Return DataGridView1.BackgroundColor
        Else
            If default_color = DataGridView1.BackgroundColor Then
                default_color = Color.WhiteSmoke
                Return Color.WhiteSmoke
            End If
        End If

    End Function

    ''' <summary>
    ''' Copies only the selected cells; an ExternalException arises when another process holds the
    ''' clipboard.
    ''' </summary>
    Private Sub CopyPasteButtom_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Copy to clipboard.
        If DataGridView1.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
            Try
                ' Add the selection to the clipboard.
                Clipboard.SetDataObject(DataGridView1.GetClipboardContent())

            Catch ex As System.Runtime.InteropServices.ExternalException
                MsgBox("The Clipboard could not be accessed. Please try again.")
            End Try
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTactic.SelectedIndexChanged
        Create_REPORT()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Create_REPORT()
    End Sub
    ''' <summary>
    ''' Shared by the tactic combo and Button1. Dispatches on the radio buttons, then sizes the form
    ''' and translates headers for whichever layout was built.
    ''' </summary>
    Private Sub Create_REPORT()
        Me.Cursor = Cursors.WaitCursor
        ' Unbinding and clearing rows first leaves no rows from the previous report when none of
        ' the options is selected.
        DataGridView1.DataSource = Nothing
        DataGridView1.Rows.Clear()


        If rbVols_Vars.Checked = True Then
            Simulacion()
        Else
            If rbShares.Checked Then
                Populate_Shares(cboTactic.SelectedValue)

            Else
                If rbNEB.Checked Then

                    Populate_NEB(cboTactic.SelectedValue)

                End If
            End If
        End If

        Dim rss_count As Integer

        rss_count = IIf(DataGridView1.RowCount > 35, 35, DataGridView1.RowCount)
        ' The form grows with the row count up to 35 rows. For example, 10 rows of height 22 with
        ' a header of 35 give 10*22+35+98 = 353; above 35 rows the height stays at 85 plus the
        ' header plus 35 row heights.
        Me.Height = IIf(DataGridView1.RowCount > 35, 85 + DataGridView1.ColumnHeadersHeight + 35 * DataGridView1.RowTemplate.Height, DataGridView1.RowCount * DataGridView1.RowTemplate.Height + DataGridView1.ColumnHeadersHeight + 98)

        With Me.DataGridView1
            .EndEdit()
            .Refresh()
            .Parent.Refresh()
            ' Translation is repeated here because Populate_Shares and Populate_NEB build their
            ' own columns.
            For a As Integer = 0 To .ColumnCount - 1
                .Columns(a).HeaderText = Translated_Str(.Columns(a).Name)
            Next
        End With
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Selects every cell so the whole grid, with headers, goes to the clipboard; Button2_Click_1
    ''' handles the same click.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click


        DataGridView1.SelectAll()

        Try
            ' Add the selection to the clipboard.
            Clipboard.SetDataObject(DataGridView1.GetClipboardContent())

        Catch ex As System.Runtime.InteropServices.ExternalException
            MsgBox("The Clipboard could not be accessed. Please try again.")
        End Try


    End Sub

    ''' <summary>
    ''' Copies the screen area of the form into the formImage field through BitBlt; the bitmap is
    ''' smaller than the form by fixed margins, and the source starts 50 pixels below the top of the
    ''' client area.
    ''' </summary>
    Private Sub GetFormImageNoTitle()
        Dim g As Graphics = Me.CreateGraphics
        Dim sz As Size = Me.Size
        ' subtract borders and controls
        formImage = New Bitmap(sz.Width - 53, sz.Height - 95, g)
        Dim fg As Graphics = Graphics.FromImage(formImage)
        Dim desthDC As IntPtr = g.GetHdc()
        Dim tgthDC As IntPtr = fg.GetHdc()
        Dim borderWidth As Integer = Me.Width - Me.ClientRectangle.Width
        Dim borderHeight As Integer = Me.Height - Me.ClientRectangle.Height
        Dim titleHeight As Integer = borderWidth \ 2
        Dim heightWithoutTitle As Integer = borderHeight - titleHeight
        BitBlt(tgthDC, -5, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height, desthDC, 0, 50, SRCCOPY)
        g.ReleaseHdc(desthDC)
        fg.ReleaseHdc(tgthDC)
        fg.Dispose()
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Drives Excel late-bound through CreateObject, writing each cell's value as text starting at
    ''' A1; no header row is written and hidden columns are included.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs)
        Dim excel As Object
        Dim wBook As Object
        Dim wSheet As Object
        Dim misValue As Object = System.Reflection.Missing.Value
        excel = CreateObject("Excel.Application")
        wBook = excel.Workbooks.Add(misValue)
        wSheet = wBook.Sheets("sheet1")

        Dim i As Integer
        Dim j As Integer

        ' The upper bound skips the new-row placeholder when AllowUserToAddRows is set.
        For i = 0 To DataGridView1.RowCount - If(DataGridView1.AllowUserToAddRows, 2, 1)
            For j = 0 To DataGridView1.ColumnCount - 1
                wSheet.Cells(i + 1, j + 1) = Convert.ToString(DataGridView1(j, i).Value)

            Next

        Next
        wSheet.SaveAs("C:\DORVANEX\DORVANEX.xlsx")
        wBook.Close()
        excel.Quit()
        ' Each COM object is released so the Excel process is not kept alive by references held
        ' here.
        releaseObject(excel)
        releaseObject(wBook)
        releaseObject(wSheet)
        MsgBox("You can find the file C:\DORVANEX\DORVANEX.xlsx")

    End Sub

    ''' <summary>
    ''' Scales a VVSR volume the same way the SQL factor does, so with daily volumes 36500 becomes
    ''' 100; DBNull and non-daily values pass through unchanged.
    ''' </summary>
    Private Function RBVol(ByVal v As Object) As Object
        If Daily_Vol.Checked AndAlso Not IsDBNull(v) Then
            Return LA_DEMAND.DORVANEXRound(v / 365, 0)
        End If
        Return v
    End Function

    ''' <summary>
    ''' GC.Collect in Finally runs whether or not the release threw.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Hides the scroll bars so they are not captured, and the one-pixel height change plus Refresh
    ''' forces a repaint. Activate brings the form to the front because CaptureControl copies screen
    ''' pixels. Both settings are restored afterwards.
    ''' </summary>
    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Button2.Click
        Dim oldScrollBars As ScrollBars = DataGridView1.ScrollBars
        DataGridView1.ScrollBars = ScrollBars.None
        Me.Height += 1
        Refresh()
        Me.Activate()
        Dim bmp As Bitmap
        bmp = CaptureControl(DataGridView1)
        Clipboard.Clear()
        Clipboard.SetImage(bmp)
        DataGridView1.ScrollBars = oldScrollBars
        Me.Height -= 1
        Refresh()

    End Sub
    ''' <summary>
    ''' Copies the control's on-screen pixels into a new bitmap of the same size, so anything
    ''' covering the control is copied too; nested Finally blocks release each device context before
    ''' its Graphics is disposed.
    ''' </summary>
    Public Function CaptureControl(ByVal c As Control) As Bitmap
        Dim bmp As New Bitmap(c.Width - 0, c.Height)
        Using g = c.CreateGraphics
            Using bmgraphics = Graphics.FromImage(bmp)
                Dim dc1 = g.GetHdc
                Try
                    Dim dc2 = bmgraphics.GetHdc
                    Try
                        BitBlt(dc2, 0, 0, c.Width, c.Height, dc1, 0, 0, SRCCOPY)
                    Finally
                        bmgraphics.ReleaseHdc(dc2)
                    End Try
                Finally
                    g.ReleaseHdc(dc1)
                End Try
            End Using
        End Using

        Return bmp
    End Function

    Private Sub Button6_Click_1(sender As Object, e As EventArgs) Handles Button6.Click
        Me.Cursor = Cursors.WaitCursor

        PrintDGV.Print_DataGridView(DataGridView1)
        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Checking adds an unbound checkbox column named Select that stores 1 or 0. DisplayIndex 0
    ''' shows it first while it stays last in the Columns collection, so positional indexes
    ''' elsewhere are unchanged. EditOnEnter lets a single click toggle it.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles chbSelect.CheckedChanged
        If chbSelect.Checked Then
            Dim checkBoxColumn As New DataGridViewCheckBoxColumn()
            With checkBoxColumn
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
                .ThreeState = False
                .TrueValue = 1
                .FalseValue = 0
                .HeaderText = "     "
                .Name = "Select"
                .ReadOnly = False
            End With

            DataGridView1.Columns.Add(checkBoxColumn)
            DataGridView1.Columns("Select").DisplayIndex = 0
            DataGridView1.Columns("Select").Width = 20
            DataGridView1.ReadOnly = False
            butDrawSelectedZone.Visible = True
            DataGridView1.EditMode = DataGridViewEditMode.EditOnEnter

        Else

            ' Unchecking removes the column, restores read-only editing, stops blinking and hides
            ' the zone button.
            DataGridView1.Columns.Remove("Select")
            DataGridView1.ReadOnly = True
            DataGridView1.EditMode = DataGridViewEditMode.EditProgrammatically
            StopBlink()
            butDrawSelectedZone.Visible = False
        End If

    End Sub

    Private Sub DataGridView1_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged
        Try

        Catch ex As Exception

        End Try

    End Sub

    Public Sub dataGridView1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged

    End Sub


    Private Sub ShowLogo_CheckedChanged(sender As Object, e As EventArgs) Handles ShowLogo.CheckedChanged
        ' Columns("LOGO") returns Nothing when the current grid has no LOGO column, such as before
        ' Populate_Simulacion runs, so the toggle does nothing then; Brand is assumed present
        ' whenever LOGO is.
        If DataGridView1.Columns("LOGO") Is Nothing Then
            Exit Sub
        End If
        If ShowLogo.Checked Then
            DataGridView1.Columns("LOGO").Visible = True
            DataGridView1.Columns("Brand").Visible = False
        Else
            DataGridView1.Columns("LOGO").Visible = False
            DataGridView1.Columns("Brand").Visible = True
        End If
    End Sub

End Class
