''' <summary>
''' Shows a grid of outlets grouped by tactic for a chosen product, with successive volume stages,
''' their differences and score columns. Load fills the product list and calls RunQuery, which picks
''' one of six SQL variants based on the model, the product and whether ini_ supplied an extra
''' tactic filter. RunQuery then binds the result, inserts a brand-logo image column at index 3, and
''' colours and formats cells by fixed column index. Change_Color flips the shared default_color
''' field so that rows alternate background per tactic group. Button1 reruns the query for the
''' selected product and then applies number formats based on each column's data type; ini_ must be
''' called before the form loads for its filter to reach the first query.
''' </summary>
Public Class FRM_NB_SUMMARY

    ''' <summary>
    ''' Abort callback required by GetThumbnailImage; MycallBack never asks to abort.
    ''' </summary>
    Private CallBack As Image.GetThumbnailImageAbort = AddressOf MycallBack
    ''' <summary>
    ''' Holds the latest 16x16 logo thumbnail; it is overwritten for each row in RunQuery, and each
    ''' row's image cell receives the thumbnail made for that row.
    ''' </summary>
    Dim myBmp As New System.Drawing.Bitmap(16, 16)
    ''' <summary>
    ''' Current row band colour, flipped by Change_Color between WhiteSmoke and the grid's
    ''' BackgroundColor. It is not reset at the start of RunQuery, so a rerun starts with whichever
    ''' colour the previous run ended on.
    ''' </summary>
    Dim default_color As Color = Color.WhiteSmoke
    ''' <summary>
    ''' Extra SQL condition set by ini_; an empty value means no filter. When it is not empty, it is
    ''' spliced as written after "and" inside the per-tactic total subquery, so it must be a valid
    ''' boolean expression over VVSR_TAC columns.
    ''' </summary>
    Dim Tacticwhere As String = ""

    ''' <summary>
    ''' Always returns False, so thumbnail creation always runs to completion.
    ''' </summary>
    Public Function MycallBack() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Only stores the condition; it takes effect at the next RunQuery, so call it before the form
    ''' loads or before Button1 is pressed.
    ''' </summary>
    Public Sub ini_(ByVal Where As String)
        Tacticwhere = Where
    End Sub

    Private Sub FRM_NB_SUMMARY_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Grid text starts black; the red, blue and black cell colours set in RunQuery override
        ' this per cell.
        Me.DataGridView1.ForeColor = Color.Black

        ' For these two models, a UNION appends a synthetic entry with value 5, which RunQuery
        ' treats as gasoline and diesel combined.
        If Model = "LAGAS" Or Model = "NAGAS" Then
            Utilities.FillComboBox(Me.cboProduct, BD.queryDataTable("Select Ref_Prod, Abreviacion From PRODS Where modeled=1 union select 5,'GASOLINE & DIESEL'"), False, "")
            ' Selection is by position, one below Active_Product, so it relies on the list order
            ' matching the product numbering.
            Me.cboProduct.SelectedIndex = Active_Product - 1
        Else
            ' Other models get only the modeled products, with no combined entry, and the
            ' selection is left as filling the list set it.
            Utilities.FillComboBox(Me.cboProduct, BD.queryDataTable("Select Ref_Prod, Abreviacion From PRODS Where modeled=1 "), False, "")
        End If

        ' The first query runs with whatever product is selected after the list is filled.
        RunQuery(Me.cboProduct.SelectedValue)

    End Sub
    Public Sub RunQuery(productID As Integer)
        Dim strSql As String

        ' Unbinds the previous result before the new query text is built.
        Me.DataGridView1.DataSource = Nothing

        If Model = "LAGAS" Or Model = "NAGAS" Then
            ' Product 5 covers rows whose Ref_Prod is 1 or 2, both in the outer rows and in the
            ' per-tactic total.
            If productID = 5 Then
                If Tacticwhere.Length = 0 Then
                    ' Every variant returns 23 columns in the same order, and later code addresses
                    ' them by position. After the image column is inserted at 3, LOC VOL is 5,
                    ' OPER SCR is 22 and PROD is 23. DIFF is the absolute rounded Diff, while %
                    ' keeps the sign: Diff -30 with Survey_Vol 200 gives DIFF 30 and % -15, and
                    ' Survey_Vol 0 gives 100. Ordering by the G_D total descending, then by outlet
                    ' and product, keeps each tactic's rows adjacent for the banding loop.
                    strSql = "Select TACTIC.TACTIC_DESC As 'TACTIC NAME', OUTL_ID as 'ID', OUTL_NAME AS NAME, BR_NAME AS BRAND, LOC_VOL as 'LOC VOL', FL_VOL as `FL VOL`, BRD_VOL as `BRD VOL`,PRICE_VOL as `PRICE VOL`,`OPER_VOL` as 'OPER VOL',`CALC_AFT_CIERRE` as 'CALC VOL', " &
    " if(round(VVSR_TAC.Diff,0)<0,round(VVSR_TAC.Diff,0)*-1, Round(VVSR_TAC.Diff,0)) As DIFF, if(VVSR_TAC.Survey_Vol=0,100, Round((VVSR_TAC.Diff/VVSR_TAC.Survey_Vol)*100,0)) as `%`, G_D.`TOT CALC`, " &
    " VVSR_TAC.DMD_SCR as `DMD SCR`, VVSR_TAC.TRAFFIC_SCR as `Traffic SCR`, VVSR_TAC.FAC_SCR as `FAC SCR`, " &
    " VVSR_TAC.BA_SCR as `BA Scr`, round(VVSR_TAC.BC_SCR,2) as `BC SCR`,  VVSR_TAC.PRICE_SCR as `Price SCR`, VVSR_TAC.MERCH_SCR as `Merch SCR`, Round(VVSR_TAC.AREA_SCR,0) as `AREA SCR`, " &
    " Round(VVSR_TAC.Oper_SCR,0)  as `OPER SCR` , PRODS.ABREVIACION as 'PROD' from (VVSR_TAC INNER JOIN PRODS ON VVSR_TAC.Ref_Prod=PRODS.`REF_PROD`) inner join (SELECT `TACTIC_ID`, SUM(`CALC_AFT_CIERRE`) AS 'TOT CALC' FROM(VVSR_TAC) Where(Tac_Type >0 And (VVSR_TAC.Ref_Prod = 1 Or VVSR_TAC.Ref_Prod = 2)) GROUP BY `TACTIC_ID`) AS G_D ON VVSR_TAC.TACTIC_ID=G_D.TACTIC_ID inner join TACTIC on (VVSR_TAC.TACTIC_ID=TACTIC.TACTIC_ID) " &
    " Where(VVSR_TAC.Tac_Type >0 And (VVSR_TAC.Ref_Prod = 1 Or VVSR_TAC.Ref_Prod = 2)) order by  G_D.`TOT CALC` Desc, OUTL_ID, VVSR_TAC.`Ref_Prod`"
                Else
                    ' Tacticwhere appears only inside the G_D subquery. Because G_D is inner
                    ' joined on TACTIC_ID, tactics with no rows matching it disappear entirely. A
                    ' kept tactic still shows all its qualifying rows, but its TOT CALC sums only
                    ' the matching rows.
                    strSql = "Select TACTIC.TACTIC_DESC As 'TACTIC NAME', OUTL_ID as 'ID', OUTL_NAME AS NAME, BR_NAME AS BRAND, LOC_VOL as 'LOC VOL', FL_VOL as `FL VOL`, BRD_VOL as `BRD VOL`,PRICE_VOL as `PRICE VOL`,`OPER_VOL` as 'OPER VOL',`CALC_AFT_CIERRE` as 'CALC VOL', " &
    " if(round(VVSR_TAC.Diff,0)<0,round(VVSR_TAC.Diff,0)*-1, Round(VVSR_TAC.Diff,0)) As DIFF, if(VVSR_TAC.Survey_Vol=0,100, Round((VVSR_TAC.Diff/VVSR_TAC.Survey_Vol)*100,0)) as `%`, G_D.`TOT CALC`, " &
    " VVSR_TAC.DMD_SCR as `DMD SCR`, VVSR_TAC.TRAFFIC_SCR as `Traffic SCR`, VVSR_TAC.FAC_SCR as `FAC SCR`, " &
    " VVSR_TAC.BA_SCR as `BA Scr`, round(VVSR_TAC.BC_SCR,2) as `BC SCR`,  VVSR_TAC.PRICE_SCR as `Price SCR`, VVSR_TAC.MERCH_SCR as `Merch SCR`, Round(VVSR_TAC.AREA_SCR,0) as `AREA SCR`, " &
    " Round(VVSR_TAC.Oper_SCR,0)  as `OPER SCR`, PRODS.ABREVIACION as 'PROD'  from (VVSR_TAC INNER JOIN PRODS ON VVSR_TAC.Ref_Prod=PRODS.`REF_PROD`) inner join (SELECT `TACTIC_ID`, SUM(`CALC_AFT_CIERRE`) AS 'TOT CALC' FROM(VVSR_TAC) Where(Tac_Type >0 And (VVSR_TAC.Ref_Prod = 1 Or VVSR_TAC.Ref_Prod = 2) and " & Tacticwhere & ") GROUP BY `TACTIC_ID`) AS G_D ON VVSR_TAC.TACTIC_ID=G_D.TACTIC_ID inner join TACTIC on (VVSR_TAC.TACTIC_ID=TACTIC.TACTIC_ID) " &
    " Where(VVSR_TAC.Tac_Type >0 And (VVSR_TAC.Ref_Prod = 1 Or VVSR_TAC.Ref_Prod = 2)) order by  G_D.`TOT CALC` Desc, OUTL_ID, VVSR_TAC.`Ref_Prod`"
                End If

            Else

                If Tacticwhere.Length = 0 Then
                    ' Single-product case: both the subquery total and the outer rows are limited
                    ' to Ref_Prod equal to productID, which is concatenated as a number.
                    strSql = "Select TACTIC.TACTIC_DESC As 'TACTIC NAME', OUTL_ID as 'ID', OUTL_NAME AS NAME, BR_NAME AS BRAND, LOC_VOL as 'LOC VOL', FL_VOL as `FL VOL`, BRD_VOL as `BRD VOL`,PRICE_VOL as `PRICE VOL`,`OPER_VOL` as 'OPER VOL',`CALC_AFT_CIERRE` as 'CALC VOL', " &
    " if(round(VVSR_TAC.Diff,0)<0,round(VVSR_TAC.Diff,0)*-1, Round(VVSR_TAC.Diff,0)) As DIFF, if(VVSR_TAC.Survey_Vol=0,100, Round((VVSR_TAC.Diff/VVSR_TAC.Survey_Vol)*100,0)) as `%`, G_D.`TOT CALC`, " &
    " VVSR_TAC.DMD_SCR as `DMD SCR`, VVSR_TAC.TRAFFIC_SCR as `Traffic SCR`, VVSR_TAC.FAC_SCR as `FAC SCR`, " &
    " VVSR_TAC.BA_SCR as `BA Scr`, round(VVSR_TAC.BC_SCR,2) as `BC SCR`,  VVSR_TAC.PRICE_SCR as `Price SCR`, VVSR_TAC.MERCH_SCR as `Merch SCR`, Round(VVSR_TAC.AREA_SCR,0) as `AREA SCR`, " &
    " Round(VVSR_TAC.Oper_SCR,0)  as `OPER SCR`, PRODS.ABREVIACION as 'PROD'  from (VVSR_TAC INNER JOIN PRODS ON VVSR_TAC.Ref_Prod=PRODS.`REF_PROD`) inner join (SELECT `TACTIC_ID`, SUM(`CALC_AFT_CIERRE`) AS 'TOT CALC' FROM(VVSR_TAC) Where(Tac_Type >0 And (VVSR_TAC.Ref_Prod = " & productID & ")) GROUP BY `TACTIC_ID`) AS G_D ON VVSR_TAC.TACTIC_ID=G_D.TACTIC_ID inner join TACTIC on (VVSR_TAC.TACTIC_ID=TACTIC.TACTIC_ID) " &
    " Where(VVSR_TAC.Tac_Type >0 And (VVSR_TAC.Ref_Prod =" & productID & ")) order by  G_D.`TOT CALC` Desc, OUTL_ID, VVSR_TAC.`Ref_Prod`"
                Else
                    strSql = "Select TACTIC.TACTIC_DESC As 'TACTIC NAME', OUTL_ID as 'ID', OUTL_NAME AS NAME, BR_NAME AS BRAND, LOC_VOL as 'LOC VOL', FL_VOL as `FL VOL`, BRD_VOL as `BRD VOL`,PRICE_VOL as `PRICE VOL`,`OPER_VOL` as 'OPER VOL',`CALC_AFT_CIERRE` as 'CALC VOL', " &
    " if(round(VVSR_TAC.Diff,0)<0,round(VVSR_TAC.Diff,0)*-1, Round(VVSR_TAC.Diff,0)) As DIFF, if(VVSR_TAC.Survey_Vol=0,100, Round((VVSR_TAC.Diff/VVSR_TAC.Survey_Vol)*100,0)) as `%`, G_D.`TOT CALC`, " &
    " VVSR_TAC.DMD_SCR as `DMD SCR`, VVSR_TAC.TRAFFIC_SCR as `Traffic SCR`, VVSR_TAC.FAC_SCR as `FAC SCR`, " &
    " VVSR_TAC.BA_SCR as `BA Scr`, round(VVSR_TAC.BC_SCR,2) as `BC SCR`,  VVSR_TAC.PRICE_SCR as `Price SCR`, VVSR_TAC.MERCH_SCR as `Merch SCR`, Round(VVSR_TAC.AREA_SCR,0) as `AREA SCR`, " &
    " Round(VVSR_TAC.Oper_SCR,0)  as `OPER SCR` , PRODS.ABREVIACION as 'PROD' from (VVSR_TAC INNER JOIN PRODS ON VVSR_TAC.Ref_Prod=PRODS.`REF_PROD`) inner join (SELECT `TACTIC_ID`, SUM(`CALC_AFT_CIERRE`) AS 'TOT CALC' FROM(VVSR_TAC) Where(Tac_Type >0 And (VVSR_TAC.Ref_Prod = " & productID & ") and " & Tacticwhere & ") GROUP BY `TACTIC_ID`) AS G_D ON VVSR_TAC.TACTIC_ID=G_D.TACTIC_ID inner join TACTIC on (VVSR_TAC.TACTIC_ID=TACTIC.TACTIC_ID) " &
    " Where(VVSR_TAC.Tac_Type >0 And (VVSR_TAC.Ref_Prod = " & productID & ")) order by  G_D.`TOT CALC` Desc, OUTL_ID, VVSR_TAC.`Ref_Prod`"
                End If
            End If
        Else

            If Tacticwhere.Length = 0 Then
                ' Models other than LAGAS and NAGAS always use the per-product SQL. The hiding and
                ' PROD repositioning below still depend on productID being 5.
                strSql = "Select TACTIC.TACTIC_DESC As 'TACTIC NAME', OUTL_ID as 'ID', OUTL_NAME AS NAME, BR_NAME AS BRAND, LOC_VOL as 'LOC VOL', FL_VOL as `FL VOL`, BRD_VOL as `BRD VOL`,PRICE_VOL as `PRICE VOL`,`OPER_VOL` as 'OPER VOL',`CALC_AFT_CIERRE` as 'CALC VOL', " &
    " if(round(VVSR_TAC.Diff,0)<0,round(VVSR_TAC.Diff,0)*-1, Round(VVSR_TAC.Diff,0)) As DIFF, if(VVSR_TAC.Survey_Vol=0,100, Round((VVSR_TAC.Diff/VVSR_TAC.Survey_Vol)*100,0)) as `%`, G_D.`TOT CALC`, " &
    " VVSR_TAC.DMD_SCR as `DMD SCR`, VVSR_TAC.TRAFFIC_SCR as `Traffic SCR`, VVSR_TAC.FAC_SCR as `FAC SCR`, " &
    " VVSR_TAC.BA_SCR as `BA Scr`, round(VVSR_TAC.BC_SCR,2) as `BC SCR`,  VVSR_TAC.PRICE_SCR as `Price SCR`, VVSR_TAC.MERCH_SCR as `Merch SCR`, Round(VVSR_TAC.AREA_SCR,0) as `AREA SCR`, " &
    " Round(VVSR_TAC.Oper_SCR,0)  as `OPER SCR`, PRODS.ABREVIACION as 'PROD'  from (VVSR_TAC INNER JOIN PRODS ON VVSR_TAC.Ref_Prod=PRODS.`REF_PROD`) inner join (SELECT `TACTIC_ID`, SUM(`CALC_AFT_CIERRE`) AS 'TOT CALC' FROM(VVSR_TAC) Where(Tac_Type >0 And (VVSR_TAC.Ref_Prod = " & productID & ")) GROUP BY `TACTIC_ID`) AS G_D ON VVSR_TAC.TACTIC_ID=G_D.TACTIC_ID inner join TACTIC on (VVSR_TAC.TACTIC_ID=TACTIC.TACTIC_ID) " &
    " Where(VVSR_TAC.Tac_Type >0 And (VVSR_TAC.Ref_Prod =" & productID & ")) order by  G_D.`TOT CALC` Desc, OUTL_ID, VVSR_TAC.`Ref_Prod`"
            Else
                strSql = "Select TACTIC.TACTIC_DESC As 'TACTIC NAME', OUTL_ID as 'ID', OUTL_NAME AS NAME, BR_NAME AS BRAND, LOC_VOL as 'LOC VOL', FL_VOL as `FL VOL`, BRD_VOL as `BRD VOL`,PRICE_VOL as `PRICE VOL`,`OPER_VOL` as 'OPER VOL',`CALC_AFT_CIERRE` as 'CALC VOL', " &
    " if(round(VVSR_TAC.Diff,0)<0,round(VVSR_TAC.Diff,0)*-1, Round(VVSR_TAC.Diff,0)) As DIFF, if(VVSR_TAC.Survey_Vol=0,100, Round((VVSR_TAC.Diff/VVSR_TAC.Survey_Vol)*100,0)) as `%`, G_D.`TOT CALC`, " &
    " VVSR_TAC.DMD_SCR as `DMD SCR`, VVSR_TAC.TRAFFIC_SCR as `Traffic SCR`, VVSR_TAC.FAC_SCR as `FAC SCR`, " &
    " VVSR_TAC.BA_SCR as `BA Scr`, round(VVSR_TAC.BC_SCR,2) as `BC SCR`,  VVSR_TAC.PRICE_SCR as `Price SCR`, VVSR_TAC.MERCH_SCR as `Merch SCR`, Round(VVSR_TAC.AREA_SCR,0) as `AREA SCR`, " &
    " Round(VVSR_TAC.Oper_SCR,0)  as `OPER SCR`, PRODS.ABREVIACION as 'PROD'  from (VVSR_TAC INNER JOIN PRODS ON VVSR_TAC.Ref_Prod=PRODS.`REF_PROD`) inner join (SELECT `TACTIC_ID`, SUM(`CALC_AFT_CIERRE`) AS 'TOT CALC' FROM(VVSR_TAC) Where(Tac_Type >0 And (VVSR_TAC.Ref_Prod = " & productID & ") and " & Tacticwhere & ") GROUP BY `TACTIC_ID`) AS G_D ON VVSR_TAC.TACTIC_ID=G_D.TACTIC_ID inner join TACTIC on (VVSR_TAC.TACTIC_ID=TACTIC.TACTIC_ID) " &
    " Where(VVSR_TAC.Tac_Type >0 And (VVSR_TAC.Ref_Prod = " & productID & ")) order by  G_D.`TOT CALC` Desc, OUTL_ID, VVSR_TAC.`Ref_Prod`"
            End If

        End If

        With Me.DataGridView1
            ' Removes all columns, including the unbound image column inserted by the previous
            ' run; a leftover column would shift the fixed indices used below.
            .Columns.Clear()
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            .AllowUserToAddRows = False
            ' Binding generates one column per SQL alias; that alias becomes the column Name used
            ' by Columns("TOT CALC"), Columns("PROD") and Translated_Str.
            .DataSource = BD.queryDataTable(strSql)
        End With


        ' Copying cells to the clipboard always includes the header text.
        DataGridView1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText

        Dim Odg As New DataGridViewImageColumn()
        Dim i_ As System.Drawing.Image

        ' Create an unbound Column of images and perform manual data binding.
        i_ = System.Drawing.Image.FromFile(Utilities.Logos_Dir & "INDEPENDIENTE.BMP")
        ' The fallback logo is loaded once per run; it serves as the column's default image and as
        ' the source for every row without a matching PNG.
        Odg.Image = i_
        Odg.HeaderText = "BRAND"
        Odg.Name = "Brand"

        ' Columns that only apply to the combined product are hidden by name before the insert, so
        ' the index shift does not affect them.
        If Not productID = 5 Then
            DataGridView1.Columns("TOT CALC").Visible = False
            DataGridView1.Columns("PROD").Visible = False
        End If

        ' Inserting at index 3 pushes the BRAND text column to index 4 and moves every later
        ' column up by one.
        Me.DataGridView1.Columns.Insert(3, Odg)

        ' The brand text stays in the grid but hidden, because the loop below reads it for each
        ' row's logo file and tooltip.
        DataGridView1.Columns(4).Visible = False

        Dim i As Integer
        For i = 0 To DataGridView1.Rows.Count - 1
            ' The logo file name is the brand value plus ".png" in Logos_Dir; for example, brand X
            ' looks for Logos_Dir & "X.png".
            If System.IO.File.Exists(Logos_Dir & DataGridView1(4, i).Value & ".png") Then
                ' Using disposes the image loaded from disk once the 16x16 thumbnail, a separate
                ' image, has been made, which releases the file.
                Using srcImg As System.Drawing.Image = System.Drawing.Image.FromFile(Logos_Dir & DataGridView1(4, i).Value & ".png")
                    myBmp = (srcImg.GetThumbnailImage(16, 16, CallBack, New IntPtr))
                End Using
                DataGridView1(3, i).Value = myBmp
            Else
                ' When no matching file exists, the shared fallback image is scaled to the same
                ' 16x16 size.
                myBmp = (i_.GetThumbnailImage(16, 16, CallBack, New IntPtr))
                DataGridView1(3, i).Value = myBmp
            End If

            ' The image column shows no text, so the brand name is exposed as the cell tooltip.
            DataGridView1(3, i).ToolTipText = NZ(DataGridView1(4, i).Value.ToString, "")

            ' Banding: the first row uses the current default_color, and each later row keeps that
            ' colour while its tactic name in column 0 matches the row above. At the first row of
            ' a new tactic, Change_Color flips it. Starting from WhiteSmoke, tactics A, A, B, B, C
            ' give WhiteSmoke, WhiteSmoke, background, background, WhiteSmoke.
            If i = 0 Then
                Me.DataGridView1.Rows(i).DefaultCellStyle.BackColor = default_color
            Else
                If DataGridView1(0, i).Value = DataGridView1(0, i - 1).Value Then
                    Me.DataGridView1.Rows(i).DefaultCellStyle.BackColor = default_color
                Else
                    Me.DataGridView1.Rows(i).DefaultCellStyle.BackColor = Change_Color()
                End If
            End If
        Next

        ' Both branches give 2. For example, 11 + off = 13 is TOT CALC, and 12 + off through 20 +
        ' off are DMD SCR through OPER SCR.
        Dim off As Integer

        If Model = "LAGAS" Or Model = "NAGAS" Then
            off = 2
        Else
            off = 2
        End If

        Dim j As Integer
        ' Columns 6 to 12 (FL VOL through %) are each compared with the column to their left: red
        ' when lower, blue when higher, black when equal. For example, LOC VOL 1000 and FL VOL 900
        ' give a red FL VOL cell whose tooltip ends in -100.
        For j = 6 To 10 + off
            DataGridView1.Columns(j).Width = 60
            For i = 0 To DataGridView1.RowCount - 1
                If NZ(DataGridView1(j, i).Value, 0) < NZ(DataGridView1(j - 1, i).Value, 0) Then
                    DataGridView1(j, i).Style.ForeColor = Color.Red
                    ' Tooltip labels exist only for columns 6 to 10; columns 11 (DIFF) and 12 (%)
                    ' are coloured but get an empty tooltip.
                    Select Case j
                        Case 6
                            DataGridView1(j, i).ToolTipText = "Fac below Avg-> -: " & NZ(DataGridView1(j, i).Value, 0) - NZ(DataGridView1(j - 1, i).Value, 0)
                        Case 7
                            DataGridView1(j, i).ToolTipText = "Brand below Avg-> -: " & NZ(DataGridView1(j, i).Value, 0) - NZ(DataGridView1(j - 1, i).Value, 0)
                        Case 8
                            DataGridView1(j, i).ToolTipText = "Competive Prices-> -: " & NZ(DataGridView1(j, i).Value, 0) - NZ(DataGridView1(j - 1, i).Value, 0)
                        Case 9
                            DataGridView1(j, i).ToolTipText = "(Merch & Area S.) Neg Contribution-> -: " & NZ(DataGridView1(j, i).Value, 0) - NZ(DataGridView1(j - 1, i).Value, 0)
                        Case 10
                            DataGridView1(j, i).ToolTipText = "Bad operations Avg-> -: " & NZ(DataGridView1(j, i).Value, 0) - NZ(DataGridView1(j - 1, i).Value, 0)
                        Case Else
                            DataGridView1(j, i).ToolTipText = ""
                    End Select


                ElseIf NZ(DataGridView1(j, i).Value, 0) > NZ(DataGridView1(j - 1, i).Value, 0) Then
                    DataGridView1(j, i).Style.ForeColor = Color.Blue
                    Select Case j
                        Case 6
                            DataGridView1(j, i).ToolTipText = "Fac above Avg-> +: " & NZ(DataGridView1(j, i).Value, 0) - NZ(DataGridView1(j - 1, i).Value, 0)
                        Case 7
                            DataGridView1(j, i).ToolTipText = "Brand above Avg-> +: " & NZ(DataGridView1(j, i).Value, 0) - NZ(DataGridView1(j - 1, i).Value, 0)
                        Case 8
                            DataGridView1(j, i).ToolTipText = "High Prices-> +: " & NZ(DataGridView1(j, i).Value, 0) - NZ(DataGridView1(j - 1, i).Value, 0)
                        Case 9
                            DataGridView1(j, i).ToolTipText = "(Merch & Area S.) Neg Contribution-> +: " & NZ(DataGridView1(j, i).Value, 0) - NZ(DataGridView1(j - 1, i).Value, 0)
                        Case 10
                            DataGridView1(j, i).ToolTipText = "Good operations-> +: " & NZ(DataGridView1(j, i).Value, 0) - NZ(DataGridView1(j - 1, i).Value, 0)
                        Case Else
                            DataGridView1(j, i).ToolTipText = ""
                    End Select
                Else
                    DataGridView1(j, i).Style.ForeColor = Color.Black
                End If
            Next
        Next


        With Me.DataGridView1

            ' Columns are sized to their content first, then switched to Fill; the widths that
            ' follow are applied only to the first four columns.
            .AutoResizeColumns()
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .RowHeadersVisible = False

            .Columns(0).Width = 100
            .Columns(1).Width = 40
            .Columns(2).Width = 85
            .Columns(3).Width = 25

            ' Without this, the header BackColor settings below would be replaced by the system
            ' visual style.
            .EnableHeadersVisualStyles = False

            .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            '' GAS + DSL GROUP ' 
            .Columns(5).HeaderCell.Style.BackColor = Color.MediumSeaGreen
            ' "#,###" adds thousands separators and renders a zero value as a blank cell.
            .Columns(5).DefaultCellStyle.Format = "#,###"

            '' FACI + TRAFFIC GROUP ' 
            .Columns(6).HeaderCell.Style.BackColor = Color.Yellow
            .Columns(6).DefaultCellStyle.Format = "#,###"

            '' BRAND + PRICCE + AREA GROUP ' 
            .Columns(7).HeaderCell.Style.BackColor = Color.LightSalmon
            .Columns(7).DefaultCellStyle.Format = "#,###"

            '' PRICE GROUP ' 
            .Columns(8).HeaderCell.Style.BackColor = Color.Orange
            .Columns(8).DefaultCellStyle.Format = "#,###"
            .Columns(8).ToolTipText = "PRICE Volume"

            '' MERCH + AREA GROUP ' 
            .Columns(9).HeaderCell.Style.BackColor = Color.LightBlue
            .Columns(9).DefaultCellStyle.Format = "#,###"

            ' The CALC VOL header is black with white text.
            .Columns(10).HeaderCell.Style.BackColor = Color.Black
            .Columns(10).HeaderCell.Style.ForeColor = Color.White

            .Columns(10).DefaultCellStyle.Format = "#,###"

            .Columns(10).DefaultCellStyle.Format = "#,###"
            ' 11 + off is 13, TOT CALC, which is hidden unless product 5 is chosen; column 11
            ' itself is DIFF.
            .Columns(11 + off).ToolTipText = "GAS + DSL VOL"
            .Columns(11).DefaultCellStyle.Format = "#,###"
            '' BACLKGROUND SUpport GROUP '
            .Columns(12 + off).HeaderCell.Style.BackColor = Color.MediumSeaGreen
            .Columns(12 + off).ToolTipText = "Demand or Residential Suppor"

            '' BACLKGROUND SUpport GROUP '
            .Columns(13 + off).HeaderCell.Style.BackColor = Color.MediumSeaGreen
            .Columns(13 + off).ToolTipText = "TRAFFIC"

            '' BACLKGROUND SUpport GROUP '
            .Columns(14 + off).HeaderCell.Style.BackColor = Color.Yellow
            .Columns(14 + off).ToolTipText = "FACILITIES"

            '' BACLKGROUND SUpport GROUP '
            .Columns(15 + off).HeaderCell.Style.BackColor = Color.LightSalmon
            .Columns(15 + off).ToolTipText = "BRAND PRESENCE"

            '' BACLKGROUND SUpport GROUP '
            .Columns(16 + off).HeaderCell.Style.BackColor = Color.LightSalmon
            .Columns(16 + off).ToolTipText = "BRAND CONCEPT"
            ' BC SCR shows two decimals, matching the round(...,2) in the query.
            .Columns(16 + off).DefaultCellStyle.Format = "0.00"

            '' BACLKGROUND SUpport GROUP '
            .Columns(17 + off).HeaderCell.Style.BackColor = Color.Orange
            .Columns(17 + off).ToolTipText = "PRICE"

            '' BACLKGROUND SUpport GROUP '
            .Columns(18 + off).HeaderCell.Style.BackColor = Color.LightBlue
            .Columns(18 + off).ToolTipText = "MERCHANDISING PRACTICES"

            '' BACLKGROUND SUpport GROUP '
            .Columns(19 + off).HeaderCell.Style.BackColor = Color.LightBlue
            .Columns(19 + off).ToolTipText = "AREA SCORE"

            '' BACLKGROUND SUpport GROUP '
            .Columns(20 + off).HeaderCell.Style.BackColor = Color.Black
            .Columns(20 + off).HeaderCell.Style.ForeColor = Color.White

            ' Shows the product abbreviation right after the logo, so the gasoline and diesel rows
            ' of one outlet can be told apart.
            If productID = 5 Then
                .Columns("PROD").DisplayIndex = 4
            End If

            For i = 0 To .ColumnCount - 1
                ' Header text is Translated_Str of the column Name, which is the SQL alias, or
                ' "Brand" for the image column.
                .Columns(i).HeaderText = Translated_Str(.Columns(i).Name)
            Next
            .EndEdit()

            .Refresh()
            .Parent.Refresh()

        End With


    End Sub
    ''' <summary>
    ''' Flips default_color between WhiteSmoke and the grid background and returns the new value,
    ''' one flip per call. If default_color holds neither value, it stays unchanged and an empty
    ''' Color is returned.
    ''' </summary>
    Public Function Change_Color() As Color
        Dim cl As Color
        If default_color = Color.WhiteSmoke Then
            default_color = DataGridView1.BackgroundColor
            cl = DataGridView1.BackgroundColor
        ElseIf default_color = DataGridView1.BackgroundColor Then
            default_color = Color.WhiteSmoke
            cl = Color.WhiteSmoke
        End If
        Return cl
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.DataGridView1.ForeColor = Color.Black


        ' Rebuilds the grid for the selected product; RunQuery already translates the headers, so
        ' the loop below repeats that step.
        RunQuery(CInt(Me.cboProduct.SelectedValue))

        ''HEADERS TRANSLATED
        Dim i As Integer
        For i = 0 To DataGridView1.ColumnCount - 1
            DataGridView1.Columns(i).HeaderText = Translated_Str(DataGridView1.Columns(i).Name)
        Next

        '' Numeric Format.
        For i = 0 To DataGridView1.ColumnCount - 1
            ' Formats by the bound data type, overriding the formats RunQuery set. Type names
            ' containing "Int" get whole-number grouping and Double gets up to two decimals; for
            ' example, BC SCR would change from "0.00" to "###,###,###.##" if it is Double. These
            ' formats apply only after a button click, not on first load.
            If Not DataGridView1.Columns(i).ValueType Is Nothing Then
                If DataGridView1.Columns(i).ValueType.Name.ToString.Contains("Int") Then
                    DataGridView1.Columns(i).DefaultCellStyle.Format = "###,###,###"
                ElseIf DataGridView1.Columns(i).ValueType.Name = "Double" Then
                    DataGridView1.Columns(i).DefaultCellStyle.Format = "###,###,###.##"
                End If
            End If
        Next
    End Sub
End Class
