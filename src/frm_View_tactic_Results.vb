' Shows the per-store results of one simulation tactic in a paged, read-only grid. Load fills the
' product and tactic combos hosted in the tool strip and builds the product filter txt_GD. It then
' runs Select_Tactic to query and sort the rows into dt_simul, binds page 1, and adds a logo
' column, header styles and optional cell colours. The paging buttons and tactic changes share
' dt_simul, PageSize, CurrentPageIndex and TotalPage. Each rebinding goes through
' GetCurrentRecords and is followed by format_cells and Load_BrandLogos, because the new rows
' carry none of the earlier per-cell colours, tooltips or images.
Imports System.IO

Public Class Frm_View_tactic_Results

    ''' <summary>
    ''' Default image of the LOGOBRAND column; Load replaces it with a logo file before the column
    ''' is inserted.
    ''' </summary>
    Dim myBmp As New Bitmap(16, 16)
    ''' <summary>
    ''' Rows per page is 35; CurrentPageIndex counts from 1, and TotalPage is set by
    ''' CalculateTotalPages from dt_simul.
    ''' </summary>
    Dim PageSize As Integer = 35, CurrentPageIndex As Integer = 1, TotalPage As Integer = 0
    ''' <summary>
    ''' Full query result for the current tactic; its DefaultView carries the sort that paging reads
    ''' from.
    ''' </summary>
    Dim dt_simul As DataTable
    ''' <summary>
    ''' Scales the volume columns in the first half of the union query only; at 1 the values are
    ''' just rounded.
    ''' </summary>
    Dim Multiplier As Single = 1
    Dim mytacticid As Integer = 921
    ''' <summary>
    ''' SQL fragment holding the product condition, spliced inside parentheses into Select_Tactic's
    ''' WHERE clause.
    ''' </summary>
    Dim txt_GD As String = ""
    ''' <summary>
    ''' GetThumbnailImage requires an abort delegate; MycallBack returns False, so thumbnail
    ''' creation is never aborted.
    ''' </summary>
    Dim CallBack As Image.GetThumbnailImageAbort = New Image.GetThumbnailImageAbort(AddressOf MycallBack)

    Private Sub Frm_View_tactic_Results_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' ******** Column Selector  / Adding Columns to ToolStripEx1 ***********************

        Dim ColumHost As ToolStripControlHost = New ToolStripControlHost(cbo_Product)
        ' Hosting the combo boxes in ToolStripControlHost wrappers lets ordinary ComboBox controls
        ' sit in the tool strip.
        ToolStripEx1.Items.Add(ColumHost)

        Dim ColumHost1 As ToolStripControlHost = New ToolStripControlHost(cbo_Tactics)
        ToolStripEx1.Items.Add(ColumHost1)

        ' For these two models, a synthetic product row with key 5 is appended through a SQL union
        ' to offer gasoline and diesel together.
        If Model = "LAGAS" Or Model = "NAGAS" Then
            FillComboBox(cbo_Product, BD.queryDataTable("Select Ref_Prod, Abreviacion From PRODS Where modeled=1 union select 5,'GASOLINE & DIESEL'"), False, "")
        Else
            FillComboBox(cbo_Product, BD.queryDataTable("Select Ref_Prod, Abreviacion From PRODS Where modeled=1 "), False, "")
        End If

        cbo_Product.SelectedValue = 1
        ' Tactics with a Level1 value are shown as "Level1/Level2/description"; the others show
        ' only their description.
        Dim tempdt = BD.queryDataTable("Select TACTIC_ID, if(Level1 <> '', cast(concat(Level1,'/',Level2,'/',TACTIC_DESC) as char),TACTIC_DESC ) as TACTIC_DESC FROM TACTIC WHERE TACTIC_ID>0 order by Level1, Level2, TACTIC_DESC")
        FillComboBox(cbo_Tactics, tempdt, False, "")
        cbo_Tactics.SelectedValue = 1

        ' The combined choice, or the JPCST model, matches rows of products 1 and 2; every other
        ' case filters on product 1 only.
        If cbo_Product.Text = "GASOLINE & DIESEL" Or Model = "JPCST" Then
            txt_GD = "VVSR_TAC.Ref_Prod=1 or VVSR_TAC.Ref_Prod=2"
        Else
            txt_GD = "VVSR_TAC.Ref_Prod=" & 1
        End If

        ' Double buffering cuts flicker while the grid repaints coloured cells and images.
        SetDoubleBuffered(DataGridView1)

        ' When the combined product is selected, nothing is bound here, so the grid stays empty
        ' and the tactic handler skips rebinding.
        If cbo_Product.Text <> "GASOLINE & DIESEL" Then


            ' The first load always uses tactic 921, whatever the tactic combo shows.
            Select_Tactic(921)
            CalculateTotalPages()
            With DataGridView1
                .ReadOnly = True
                .SuspendLayout()
                .RowHeadersVisible = False
                .RowsDefaultCellStyle.BackColor = Color.LightGray
                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightBlue
                ' Binding must come after Select_Tactic and CalculateTotalPages, because
                ' GetCurrentRecords reads the sorted dt_simul.
                .DataSource = GetCurrentRecords(1)
                .ColumnHeadersVisible = True
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                .AutoResizeColumns()
                ' The form height fits the rows, up to 35 of them. For example, 20 rows of height
                ' 22 with a 23-pixel header give 20*22+23+98 = 561; above 35 rows it stays at
                ' 85+header+35*row height.
                Me.Height = IIf(.RowCount > 35, 85 + .ColumnHeadersHeight + 35 * .RowTemplate.Height, .RowCount * .RowTemplate.Height + .ColumnHeadersHeight + 98)
                .EndEdit()
            End With

            Dim myLogoColumn As New DataGridViewImageColumn
            ' Picks the image that new logo cells start with; Load_BrandLogos then replaces it per
            ' row.
            myBmp = Image.FromFile(Logos_Dir & If(Model = "LAGAS", "GAS1", "CVS") & ".png")
            myLogoColumn.Image = myBmp
            myLogoColumn.HeaderText = "BRAND"
            myLogoColumn.Name = "LOGOBRAND"
            myLogoColumn.ImageLayout = DataGridViewImageCellLayout.Zoom
            ' Inserting at index 0 shifts every bound column right by one, which is what the
            ' column indexes in format_cells rely on.
            DataGridView1.Columns.Insert(0, myLogoColumn)

            ' Format_Headers runs after the logo column exists, so that column also gets its
            ' header text translated.
            Format_Headers()
            Load_BrandLogos()
            If CkBx_Cell_Formatting.Checked Then format_cells()
            DataGridView1.ResumeLayout()
            DataGridView1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
            DataGridView1.ShowCellToolTips = True
            Lbl_PageNum.Text = CurrentPageIndex
            Lbl_PageNum.BackColor = Color.AliceBlue
        End If
        ' The column selector is attached even when no data was bound, letting the user hide or
        ' show grid columns.
        Dim ColumnSelectorControl As New ZALLALIA.DGVColumnSelector.DataGridViewColumnSelector(DataGridView1)
        ColumnSelectorControl.MaxHeight = 300
        ColumnSelectorControl.Width = 110

    End Sub

    ''' <summary>
    ''' Builds one query that unions the tactic's own rows with base rows labelled 'B', then wraps
    ''' it as TB so the combined result is read as a single table.
    ''' </summary>
    Private Sub Select_Tactic(ByRef mytacticid As Integer)
        Dim SQL As String = ""
        ' First half: VVSR_TAC rows for the tactic under the txt_GD product filter, dropping rows
        ' whose tactic type is 'B' and whose Diff is 0. '%' is Diff over Survey_Vol as a rounded
        ' percent, with 100 when Survey_Vol is 0; for example, Diff 50 on Survey_Vol 200 gives 25.
        ' ABS_Delta is the absolute rounded Diff, so -12.4 becomes 12.
        SQL = "Select * From (SELECT VVSR_TAC.OUTL_ID As STORE, VVSR_TAC.BR_Name as Brand, VVSR_TAC.OUTL_NAME as Name, " &
            " LK." & Language & " as 'T Oper', TAC_DESCRIPTION.Abbrev as S, PRODS.Abreviacion AS Prod, " &
            " Round(VVSR_TAC.LOC_Vol*" & Multiplier & ",0) as `Loc Vol`, " &
            " Round(VVSR_TAC.FL_VOL*" & Multiplier & ",0) as `Fac Vol`," &
            " Round(VVSR_TAC.BRD_VOL*" & Multiplier & ",0) as `Brand Vol`," &
            " Round(VVSR_TAC.PRICE_VOL*" & Multiplier & ",0) as `Price Vol`," &
            " Round(VVSR_TAC.OPER_VOL*" & Multiplier & ",0) as `Oper Vol`, " &
            " Round(VVSR_TAC.CALC_AFT_CIERRE*" & Multiplier & ",0) as `Calc Vol`, Round(VVSR_TAC.Diff*" & Multiplier & ",0) as Diff, " &
             " if(VVSR_TAC.Survey_Vol=0,100, Round((VVSR_TAC.Diff/VVSR_TAC.Survey_Vol)*100,0)) as `%`, " &
             " VVSR_TAC.DMD_SCR as `DMD SCR`, VVSR_TAC.TRAFFIC_SCR as `Traffic SCR`, VVSR_TAC.FAC_SCR as `FAC SCR`, " &
             " VVSR_TAC.BA_SCR as `BA Scr`, round(VVSR_TAC.BC_SCR,2) as `BC SCR`, " &
             " VVSR_TAC.PRICE_SCR as `Price SCR`, VVSR_TAC.MERCH_SCR as `Merch SCR`," &
             " Round(VVSR_TAC.AREA_SCR,0) as `AREA SCR`,  Round(VVSR_TAC.Oper_SCR,0)  as `OPER SCR`, " &
             " if(round(VVSR_TAC.Diff,0)<0,round(VVSR_TAC.Diff,0)*-1, Round(VVSR_TAC.Diff,0)) As ABS_Delta" &
             " FROM (VVSR_TAC INNER JOIN PRODS ON VVSR_TAC.Ref_Prod = PRODS.Ref_Prod) INNER JOIN TAC_DESCRIPTION ON VVSR_TAC.Tac_Type = TAC_DESCRIPTION.Code " &
             " left join LK on (LK.LK_GRP_NAME ='TYPE_OF_OPERATION' and LK.BASE_CODE=VVSR_TAC.TYPE_OF_OPERATION) " &
             " Where (((TAC_DESCRIPTION.Abbrev<>""B"") or (Diff <>0)) and (" & txt_GD & ")) AND VVSR_TAC.TACTIC_ID=" & mytacticid &
             " union " &
             " Select VVSR.OUTL_ID As STORE, VVSR.BR_Name as Brand, VVSR.OUTL_NAME as Name, " &
             " 0 as 'T Oper', 'B' as S, " &
             " '' AS Prod, " &
             " Round(VVSR_TAC.LOC_Vol*1,0) as `Loc Vol`, " &
             " Round(VVSR_TAC.FL_VOL*1,0) as `Fac Vol`, " &
             " Round(VVSR.BRD_VOL*1,0) as `Brand Vol`," &
             " Round(VVSR.PRICE_VOL*1,0) as `Price Vol`," &
             " Round(VVSR.OPER_VOL*1,0) as `Oper Vol`, " &
             "  Round(VVSR.CALC_VOL*1,0) as `Calc Vol`, Round(VVSR_TAC.Diff*1,0) as Diff, " &
             " 0 as `%`, " &
             " VVSR.DMD_SCR as `DMD SCR`, VVSR.TRAFFIC_SCR as `Traffic SCR`, " &
             " VVSR.FAC_SCR as `FAC SCR`, " &
             "  VVSR.BA_SCR as `BA Scr`, round(VVSR.BC_SCR,2) as `BC SCR`, " &
             " VVSR.PRICE_SCR as `Price SCR`, VVSR.MERCH_SCR as `Merch SCR`, " &
             " Round(VVSR.AREA_SCR,0) as `AREA SCR`,  Round(VVSR.Oper_SCR,0)  as `OPER SCR`, " &
             " 0 As ABS_Delta " &
             " FROM (OUTL_TAC INNER JOIN VVSR ON OUTL_TAC.OUTL_ID = VVSR.OUTL_ID)  " &
             "  INNER JOIN VVSR_TAC ON (VVSR.Ref_Prod = VVSR_TAC.Ref_Prod)  " &
             " AND (OUTL_TAC.OUTL_ID = VVSR_TAC.OUTL_ID) AND (OUTL_TAC.TACTIC_ID = VVSR_TAC.TACTIC_ID)  " &
             " Where  OUTL_TAC.Tac_Type=1 and VVSR.Ref_Prod=1 AND VVSR_TAC.TACTIC_ID=" & mytacticid &
             " ) As TB "

        ' The second half takes outlets in OUTL_TAC with Tac_Type 1 for product 1, with '%' and
        ' ABS_Delta fixed at 0, so these rows sort after any row with a nonzero delta.
        dt_simul = BD.queryDataTable(SQL)
        Dim sortColumn As String = "ABS_Delta Desc, STORE"
        Dim sortColumn1 As String = ""
        Dim sortOrder As String = String.Format("{0} {1}", sortColumn, sortColumn1) 'orders the datable from the query result in the order wanted
        ' The sort is set on DefaultView only; GetCurrentRecords reads DefaultView.ToTable(), so
        ' every page follows the largest-delta-first order, with ties broken by STORE.
        dt_simul.DefaultView.Sort = sortOrder

    End Sub

    Public Shared Sub SetDoubleBuffered(ByVal control As Control)
        ' DoubleBuffered is a protected Control property, so it can only be set from outside
        ' through reflection with NonPublic binding flags.
        GetType(Control).InvokeMember("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.SetProperty, Nothing, control, New Object() {True})
    End Sub

    ''' <summary>
    ''' Returns one page of the sorted view. With 80 rows, page 3 skips 70 and takes 35, giving rows
    ''' 71 to 80. Below 35 rows the whole view is returned, whatever page is asked for.
    ''' </summary>
    Private Function GetCurrentRecords(ByVal page As Integer) As DataTable
        Dim dt1 As DataTable = New DataTable()
        If dt_simul.Rows.Count >= 35 Then
            ' When the row count is 35 or more, the page must lie within 1 to TotalPage, because
            ' CopyToDataTable does not accept an empty sequence.
            dt1 = dt_simul.DefaultView.ToTable().AsEnumerable().Skip((page - 1) * PageSize).Take(PageSize).CopyToDataTable()
        Else
            dt1 = dt_simul.DefaultView.ToTable()
        End If
        'Return current records that will be displayed in datagridview
        Return dt1
    End Function

    ''' <summary>
    ''' Ceiling division: 80 rows give 80\35 = 2 plus 1 for the 10 left over, so 3 pages; 0 rows
    ''' give 0 pages.
    ''' </summary>
    Private Sub CalculateTotalPages()
        Dim rowCount As Integer = dt_simul.Rows.Count
        TotalPage = rowCount \ PageSize
        'checking if there is some records left excluding first page
        If ((rowCount Mod PageSize) > 0) Then
            'if records are left increase total page by 1
            TotalPage += 1
        End If
    End Sub

    ''' <summary>
    ''' Colours each cell in the target columns against the cell in the column to its left: red when
    ''' it is smaller, blue when it is equal or larger. The tooltip shows the difference.
    ''' </summary>
    Private Sub format_cells()
        ' Indexes are positions, so changing the SELECT column order or the logo insert shifts
        ' which columns are compared. Columns hidden by the selector keep their index.
        For x As Integer = 1 To DataGridView1.Columns.Count - 1
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                Select Case x
                    Case 8 'Facilities' Volume
                        ' Example: 900 against 1000 on the left turns the cell red with the
                        ' difference -100. With the "###,###" format, a difference of exactly 0
                        ' shows as an empty number.
                        If Class1.NZ(DataGridView1.Item(x, i).Value, 0) < Class1.NZ(DataGridView1.Item(x - 1, i).Value, 0) Then
                            DataGridView1.Item(x, i).Style.ForeColor = Color.Red
                            DataGridView1.Item(x, i).ToolTipText = "Fac Below Avg-> : " & Format((Class1.NZ(DataGridView1.Item(x, i).Value, 0) - Class1.NZ(DataGridView1.Item(x - 1, i).Value, 0)), "###,###")
                        Else
                            DataGridView1.Item(x, i).Style.ForeColor = Color.Blue
                            DataGridView1.Item(x, i).ToolTipText = "Fac Above Avg-> : " & Format((Class1.NZ(DataGridView1.Item(x, i).Value, 0) - Class1.NZ(DataGridView1.Item(x - 1, i).Value, 0)), "###,###")
                        End If

                    Case 9 'Brand Volume
                        If Class1.NZ(DataGridView1.Item(x, i).Value, 0) < Class1.NZ(DataGridView1.Item(x - 1, i).Value, 0) Then
                            DataGridView1.Item(x, i).Style.ForeColor = Color.Red
                            DataGridView1.Item(x, i).ToolTipText = "Neg. Brand Contr. -> : " & Format((Class1.NZ(DataGridView1.Item(x, i).Value, 0) - Class1.NZ(DataGridView1.Item(x - 1, i).Value, 0)), "###,###")
                        Else
                            DataGridView1.Item(x, i).Style.ForeColor = Color.Blue
                            DataGridView1.Item(x, i).ToolTipText = "Positive Brand Contr. -> : " & Format((Class1.NZ(DataGridView1.Item(x, i).Value, 0) - Class1.NZ(DataGridView1.Item(x - 1, i).Value, 0)), "###,###")
                        End If

                    Case 10 'Prices Volume
                        If Class1.NZ(DataGridView1.Item(x, i).Value, 0) < Class1.NZ(DataGridView1.Item(x - 1, i).Value, 0) Then
                            DataGridView1.Item(x, i).Style.ForeColor = Color.Red
                            DataGridView1.Item(x, i).ToolTipText = "Prices Above Avg->: " & Format((Class1.NZ(DataGridView1.Item(x, i).Value, 0) - Class1.NZ(DataGridView1.Item(x - 1, i).Value, 0)), "###,###")
                        Else
                            DataGridView1.Item(x, i).Style.ForeColor = Color.Blue
                            DataGridView1.Item(x, i).ToolTipText = "Prices Below Avg->: " & Format((Class1.NZ(DataGridView1.Item(x, i).Value, 0) - Class1.NZ(DataGridView1.Item(x - 1, i).Value, 0)), "###,###")
                        End If

                    Case 11 'Price Volume
                        If Class1.NZ(DataGridView1.Item(x, i).Value, 0) < Class1.NZ(DataGridView1.Item(x - 1, i).Value, 0) Then
                            DataGridView1.Item(x, i).Style.ForeColor = Color.Red
                            DataGridView1.Item(x, i).ToolTipText = "(Merch & Area S.)=Neg Contribution-> : " & Format((Class1.NZ(DataGridView1.Item(x, i).Value, 0) - Class1.NZ(DataGridView1.Item(x - 1, i).Value, 0)), "###,###")
                        Else
                            DataGridView1.Item(x, i).Style.ForeColor = Color.Blue
                            DataGridView1.Item(x, i).ToolTipText = "(Merch & Area S.)=Neg Contribution-> +: " & Format((Class1.NZ(DataGridView1.Item(x, i).Value, 0) - Class1.NZ(DataGridView1.Item(x - 1, i).Value, 0)), "###,###")
                        End If

                    Case 12 'Oper Vol
                        If Class1.NZ(DataGridView1.Item(x, i).Value, 0) < Class1.NZ(DataGridView1.Item(x - 1, i).Value, 0) Then
                            DataGridView1.Item(x, i).Style.ForeColor = Color.Red
                            DataGridView1.Item(x, i).ToolTipText = "Oper. below Avg-> : " & Format((Class1.NZ(DataGridView1.Item(x, i).Value, 0) - Class1.NZ(DataGridView1.Item(x - 1, i).Value, 0)), "###,###")
                        Else
                            DataGridView1.Item(x, i).Style.ForeColor = Color.Blue
                            DataGridView1.Item(x, i).ToolTipText = "Oper. above Avg-> +: " & Format((Class1.NZ(DataGridView1.Item(x, i).Value, 0) - Class1.NZ(DataGridView1.Item(x - 1, i).Value, 0)), "###,###")
                        End If
                End Select

            Next
        Next

    End Sub

    ''' <summary>
    ''' Delegate target for GetThumbnailImage; returning False lets thumbnail creation run to
    ''' completion.
    ''' </summary>
    Function MycallBack() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Sets a 16x16 logo in every row, named after the row's Brand value. It must run again after
    ''' every rebinding, because new rows start with the column's default image.
    ''' </summary>
    Private Sub Load_BrandLogos()

        For row As Integer = 0 To DataGridView1.Rows.Count - 1
            Try
                If (DataGridView1.Columns("LOGOBRAND") IsNot Nothing) Then
                    Dim myBmp1 As New Bitmap(16, 16)
                    ' When no file matches the brand, the fallback is CVS.png for the JPCST, HOCST
                    ' and CLSUPER models and GAS1.png for all others.
                    If File.Exists(Logos_Dir & Class1.NZ(DataGridView1.Rows(row).Cells("Brand").Value, "") & ".png") Then
                        ' The Using block disposes the loaded file image once its thumbnail, a
                        ' separate image, has been taken from it.
                        Using img As Image = Image.FromFile(Logos_Dir & DataGridView1.Rows(row).Cells("Brand").Value.ToString & ".png")
                            myBmp1 = img.GetThumbnailImage(16, 16, CallBack, Nothing)
                        End Using
                        DataGridView1.Rows(row).Cells("LOGOBRAND").Value = myBmp1
                    Else
                        If Model = "JPCST" Or Model = "HOCST" Or Model = "CLSUPER" Then
                            Using img As Image = Image.FromFile(Logos_Dir & "CVS.png")
                                myBmp1 = img.GetThumbnailImage(16, 16, CallBack, Nothing)
                            End Using
                        Else
                            Using img As Image = Image.FromFile(Logos_Dir & "GAS1.png")
                                myBmp1 = img.GetThumbnailImage(16, 16, CallBack, Nothing)
                            End Using
                        End If
                        DataGridView1.Rows(row).Cells("LOGOBRAND").Value = myBmp1

                    End If
                End If
            Catch ex As Exception
            End Try

        Next
    End Sub

    ''' <summary>
    ''' Context is a flags value compared for exact equality, so only the combinations
    ''' Formatting+PreferredSize and Formatting+Display are cancelled silently. Any other context
    ''' shows messages.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        If e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.PreferredSize) Or e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.Display) Then
            e.Cancel = True
        Else
            MessageBox.Show("Error happened " + e.Context.ToString())
            If e.Context = DataGridViewDataErrorContexts.Commit Then
                MessageBox.Show("Commit error")
            End If
            If e.Context = DataGridViewDataErrorContexts.CurrentCellChange Then
                MessageBox.Show("Cell change")
            End If
            If e.Context = DataGridViewDataErrorContexts.Parsing Then
                MessageBox.Show("parsing error")
            End If
            If e.Context = DataGridViewDataErrorContexts.LeaveControl Then
                MessageBox.Show("leave control error")
            End If

            ' For constraint violations, the row and cell are marked with error text and the
            ' exception is not rethrown.
            If TypeOf (e.Exception) Is ConstraintException Then
                Dim view As DataGridView = CType(sender, DataGridView)
                view.Rows(e.RowIndex).ErrorText = "an error"
                view.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = "an error"

                e.ThrowException = False

            End If

        End If
    End Sub

    ''' <summary>
    ''' Styles headers by column Name, which is the alias from Select_Tactic's query, and only while
    ''' the column is visible. The headers are then translated.
    ''' </summary>
    Private Sub Format_Headers()

        With DataGridView1
            .EnableHeadersVisualStyles = False


            For j As Integer = 0 To .Columns.Count - 1
                DataGridView1.Columns(j).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
                With .Columns(j)

                    If .Name = "Loc Vol" And .Visible = True Then
                        .HeaderCell.Style.BackColor = Color.MediumSeaGreen
                        .DefaultCellStyle.Format = "#,###"
                        .ToolTipText = "Location Volume - Dirt Strenght"

                    End If
                    If .Name = "Fac Vol" And .Visible = True Then
                        .HeaderCell.Style.BackColor = Color.Yellow
                        .DefaultCellStyle.Format = "#,###"
                        .ToolTipText = "Facility Volume - Physical Characteristics of the site"
                    End If

                    If .Name = "Brand Vol" And .Visible = True Then
                        .HeaderCell.Style.BackColor = Color.LightSalmon
                        .DefaultCellStyle.Format = "#,###"
                        .ToolTipText = "Brand Volume - Consistency of Brand Operation"
                    End If
                    If .Name = "Price Vol" And .Visible = True Then
                        .HeaderCell.Style.BackColor = Color.Orange
                        .DefaultCellStyle.Format = "#,###"
                        .ToolTipText = "Price Volume"
                    End If
                    If .Name = "Oper Vol" And .Visible = True Then
                        .HeaderCell.Style.BackColor = Color.LightBlue
                        .DefaultCellStyle.Format = "#,###"
                        .ToolTipText = "Oper Volume"
                    End If
                    If .Name = "Actual Vol" And .Visible = True Then
                        .HeaderCell.Style.BackColor = Color.Black
                        .HeaderCell.Style.ForeColor = Color.White
                        .DefaultCellStyle.Format = "#,###"
                        .ToolTipText = "Actual Volume"
                    End If
                    ' *********** SCORES    ************************
                    If .Name = "DMD SCR" And .Visible = True Then
                        .HeaderCell.Style.BackColor = Color.MediumSeaGreen
                        .ToolTipText = "Demand or Residential Support"
                    End If
                    If .Name = "Traffic SCR" And .Visible = True Then
                        .HeaderCell.Style.BackColor = Color.MediumSeaGreen
                        .ToolTipText = "TRAFFIC"
                    End If
                    If .Name = "FAC SCR" And .Visible = True Then
                        .HeaderCell.Style.BackColor = Color.Yellow
                        .ToolTipText = "FACILITIES"
                    End If
                    If .Name = "BA Scr" And .Visible = True Then
                        .HeaderCell.Style.BackColor = Color.LightSalmon
                        .ToolTipText = "BRAND PRESENCE"
                    End If

                    If .Name = "BC SCR" And .Visible = True Then
                        .HeaderCell.Style.BackColor = Color.LightSalmon
                        .ToolTipText = "BRAND CONCEPT"
                        .DefaultCellStyle.Format = "0.00"
                    End If

                    If .Name = "Price SCR" And .Visible = True Then
                        .HeaderCell.Style.BackColor = Color.Orange
                        .ToolTipText = "PRICE"
                    End If

                    If .Name = "Merch SCR" And .Visible = True Then
                        .HeaderCell.Style.BackColor = Color.LightBlue
                        .ToolTipText = "MERCHANDISING PRACTICES"
                    End If

                    If .Name = "AREA SCR" And .Visible = True Then
                        .HeaderCell.Style.BackColor = Color.LightBlue
                        .ToolTipText = "AREA SCORE"
                    End If

                    If .Name = "OPER SCR" And .Visible = True Then
                        .HeaderCell.Style.BackColor = Color.Black
                        .HeaderCell.Style.ForeColor = Color.White
                        .ToolTipText = "OPERATIONS or INTANGIBLES"
                    End If
                    ' ABS_Delta exists only to drive the sort, so it is hidden whatever its
                    ' visibility was.
                    If .Name = "ABS_Delta" Then .Visible = False

                End With
            Next

            ' ********** Translations ************************************************************

            For i As Integer = 0 To .ColumnCount - 1
                ' Header text is replaced from the column Name for every column, so translations
                ' must be keyed on the query aliases.
                .Columns(i).HeaderText = Translated_Str(.Columns(i).Name)
            Next

        End With

    End Sub
    ''' <summary>
    ''' The bold header font is built from the chosen font, overriding the plain assignment just
    ''' before it.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs)
        FontDialog1.Font = DataGridView1.DefaultCellStyle.Font
        If FontDialog1.ShowDialog() = DialogResult.OK Then
            DataGridView1.DefaultCellStyle.Font = FontDialog1.Font
            DataGridView1.ColumnHeadersDefaultCellStyle.Font = FontDialog1.Font
            DataGridView1.ColumnHeadersDefaultCellStyle.Font = New Drawing.Font(FontDialog1.Font, FontStyle.Bold)
        End If
    End Sub

    ''' <summary>
    ''' Advances one page, but only while pages remain, then repeats the rebind, format and logo
    ''' steps.
    ''' </summary>
    Private Sub STB_NEXT_Click(sender As Object, e As EventArgs) Handles STB_NEXT.Click
        If CurrentPageIndex < TotalPage Then
            CurrentPageIndex += 1
            DataGridView1.DataSource = GetCurrentRecords(CurrentPageIndex)
            If CkBx_Cell_Formatting.Checked Then format_cells()
            Load_BrandLogos()
            Lbl_PageNum.Text = "     Page " & CurrentPageIndex
        End If
    End Sub

    ''' <summary>
    ''' Moves back one page, stopping at page 1.
    ''' </summary>
    Private Sub SST_btn_Previous(sender As Object, e As EventArgs) Handles SST_btn_NEXT.Click
        If CurrentPageIndex > 1 Then
            CurrentPageIndex -= 1
            DataGridView1.DataSource = GetCurrentRecords(CurrentPageIndex)
            If CkBx_Cell_Formatting.Checked Then format_cells()
            Load_BrandLogos()
            Lbl_PageNum.Text = "     Page " & CurrentPageIndex
        End If
    End Sub

    Private Sub SSB_Firtst_Click(sender As Object, e As EventArgs) Handles SSB_Firtst.Click
        CurrentPageIndex = 1
        DataGridView1.DataSource = GetCurrentRecords(CurrentPageIndex)
        If CkBx_Cell_Formatting.Checked Then format_cells()
        Load_BrandLogos()
        Lbl_PageNum.Text = "     Page " & CurrentPageIndex
    End Sub

    ''' <summary>
    ''' With an empty result TotalPage is 0, so the index becomes 0. GetCurrentRecords then returns
    ''' the whole view, because there are fewer than 35 rows.
    ''' </summary>
    Private Sub SSB_LAST_Click(sender As Object, e As EventArgs) Handles SSB_LAST.Click
        CurrentPageIndex = TotalPage
        DataGridView1.DataSource = GetCurrentRecords(CurrentPageIndex)
        If CkBx_Cell_Formatting.Checked Then format_cells()
        Load_BrandLogos()
        Lbl_PageNum.Text = "     Page " & CurrentPageIndex
    End Sub

    Private Sub cbo_Tactics_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_Tactics.SelectedIndexChanged
        ' While the combo is being bound, SelectedValue can be a DataRowView instead of a key, and
        ' CInt would fail on it.
        If TypeOf cbo_Tactics.SelectedValue Is DataRowView Then Exit Sub
        ' The handler can fire while Load is still filling or setting the combo, before txt_GD is
        ' assigned, so it builds the same filter itself.
        If txt_GD = "" Then
            If cbo_Product.Text = "GASOLINE & DIESEL" Or Model = "JPCST" Then
                txt_GD = "VVSR_TAC.Ref_Prod=1 or VVSR_TAC.Ref_Prod=2"
            Else
                txt_GD = "VVSR_TAC.Ref_Prod=" & 1
            End If

        End If
        ' dt_simul and TotalPage change here; once the grid is bound it is shown again from page 1.
        Select_Tactic(CInt(cbo_Tactics.SelectedValue))
        CalculateTotalPages()
        CurrentPageIndex = 1
        If DataGridView1.DataSource IsNot Nothing Then
            DataGridView1.DataSource = GetCurrentRecords(CurrentPageIndex)
            If CkBx_Cell_Formatting.Checked Then format_cells()
            Load_BrandLogos()
            Lbl_PageNum.Text = "     Page " & CurrentPageIndex
        End If

    End Sub
End Class
