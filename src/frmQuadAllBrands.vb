' Splits the outlets of one tactic into four quadrants, by whether a row's volume and its LOC_VOL
' lie above or below an average, and shows a per-brand summary of each quadrant in four grids.
' ini_ must hand over the tactic id and map before the form loads. Load applies the theme and
' fills the product combo and brand list. Choosing a product runs doIt, which stores the four
' results in tb1 to tb4, then refresh_me, which filters those tables by the checked brands. Each
' quadrant button builds its own outlet-level query and opens it in a FrmQuadList with the same
' map.
Imports GMap.NET.WindowsForms

Public Class frmQuadAllBrands
    ''' <summary>
    ''' The map is only passed on to each FrmQuadList that the quadrant buttons open; nothing in
    ''' this form draws on it.
    ''' </summary>
    Dim myBCGmap As GMapControl
    ''' <summary>
    ''' Tactic id spliced into every query this form sends; it stays 0 until ini_ is called.
    ''' </summary>
    Dim _Tactic_id As Integer
    ''' <summary>
    ''' Shared by the header, row-header and alternating-row styles of all four grids in doIt.
    ''' </summary>
    Dim alterColor As Color
    ''' <summary>
    ''' Unfiltered results of the four quadrant queries, in the order of DataGridView1 to
    ''' DataGridView4. doIt replaces them on each run and refresh_me builds filtered copies from
    ''' them, so they must keep every brand.
    ''' </summary>
    Dim tb1 As DataTable
    Dim tb2 As DataTable
    Dim tb3 As DataTable
    Dim tb4 As DataTable

    ''' <summary>
    ''' Picks the volume column once, when the form instance is built, from the global
    ''' Active_TACTIC_ID rather than from _Tactic_id: 0 selects CALC_VOL and any other value selects
    ''' CALC_AFT_CIERRE. Changing the global later does not change a form that is already open.
    ''' Every query here splices this name in as a column.
    ''' </summary>
    Dim Vol_To_Use As String = If(Active_TACTIC_ID = 0, "CALC_VOL", "CALC_AFT_CIERRE")
    ''' <summary>
    ''' Must run before the form is shown, because Load, doIt and every button read the two values
    ''' it stores.
    ''' </summary>
    Sub ini_(ByVal mymap As GMapControl, Tac_id As Integer)
        myBCGmap = mymap
        _Tactic_id = Tac_id
    End Sub

    Dim origWidth As Int32 = 838
    Dim origHeight As Int32 = 737
    ''' <summary>
    ''' Runs once when the form first shows: theme, then the product list, the title and the brand
    ''' list. The brand list comes from the global Active_Product, not from the combo, and it is not
    ''' reloaded when another product is chosen.
    ''' </summary>
    Private Sub frmQuadAllBrands_Load(sender As Object, e As EventArgs) Handles Me.Load
        DORVANEX_SKIN.DORVANEX_background(Me, "")
        Me.CenterToParent()
        ' The theme depends on an exact match of DORVANEX_APP_COLOR. For any other colour, alterColor
        ' keeps its default empty value and the grids below receive that.
        If (DORVANEX_APP_COLOR = Color.FromArgb(187, 212, 246)) Then
            StatusStripEx1.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Blue
            alterColor = Color.FromArgb(187, 212, 246)
            Button1.BackColor = Color.FromArgb(187, 212, 246)
            Button2.BackColor = Color.FromArgb(187, 212, 246)
            Button3.BackColor = Color.FromArgb(187, 212, 246)
            Button4.BackColor = Color.FromArgb(187, 212, 246)
            Me.BackColor = Color.FromArgb(187, 212, 246)
        ElseIf (DORVANEX_APP_COLOR = Color.FromArgb(202, 207, 217)) Then
            StatusStripEx1.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Silver
            alterColor = Color.FromArgb(202, 207, 217)
            Button1.BackColor = Color.FromArgb(202, 207, 217)
            Button2.BackColor = Color.FromArgb(202, 207, 217)
            Button3.BackColor = Color.FromArgb(202, 207, 217)
            Button4.BackColor = Color.FromArgb(202, 207, 217)
            Me.BackColor = Color.FromArgb(202, 207, 217)
        ElseIf (DORVANEX_APP_COLOR = Color.FromArgb(113, 113, 113)) Then
            StatusStripEx1.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Black
            ' Dark scheme: only the status strip turns black, while the buttons, the form and
            ' alterColor reuse the silver grey.
            alterColor = Color.FromArgb(202, 207, 217)
            Button1.BackColor = Color.FromArgb(202, 207, 217)
            Button2.BackColor = Color.FromArgb(202, 207, 217)
            Button3.BackColor = Color.FromArgb(202, 207, 217)
            Button4.BackColor = Color.FromArgb(202, 207, 217)
            Me.BackColor = Color.FromArgb(202, 207, 217)
        End If
        ' Only products flagged modeled=1 are offered in the product combo.
        FillComboBox(TS_cbo_Products.ComboBox, BD.QueryView("SELECT DISTINCT PRODS.Ref_PROD, PRODS.PROD_NAME FROM PRODS where modeled=1;"), False, "")
        Me.Text = "DORVANEX: " & Market_Name & " / Quad Performance By Brand"
        CheckedListBox1.Items.Clear()
        ' The query names BR_NAME twice, and only that column is read below, giving one item per
        ' distinct brand sorted by name. The item text must equal BR_NAME exactly, because
        ' refresh_me compares it with the Brand column of the results.
        Dim TB_Brands As DataTable = BD.QueryView("SELECT DISTINCT Brand.BR_NAME, Brand.BR_NAME FROM Brand where  Brand.REF_PROD = " & Active_Product & " order by Brand.BR_NAME;")
        For index As Integer = 0 To TB_Brands.Rows.Count - 1
            CheckedListBox1.Items.Add(TB_Brands.Rows(index)("BR_NAME"))
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the four quadrant summaries for the selected product and shows the two thresholds
    ''' in TextBox1 and TextBox2. With no product selected it sends no query and only restyles the
    ''' grids as they stand. Any error is rethrown to the calling handler, which shows its message.
    ''' </summary>
    Sub doIt()
        Try
            Dim ProdText As String = ""
            ' -1 means nothing is selected, and tb1 to tb4 then keep what they held before.
            If Not TS_cbo_Products.SelectedIndex = -1 Then
                'Creates Brand Filter
                Dim BrandFilter As String = ""
                Dim cntSelBrand As Integer = 0
                Dim id As Integer
                For Each id In CheckedListBox1.CheckedIndices
                    BrandFilter &= " VVSR_TAC.BR_NAME='" & CheckedListBox1.Items(id).ToString.Replace("'", "''") & "' Or"
                    cntSelBrand = cntSelBrand + 1

                Next
                If BrandFilter.Length > 0 Then
                    BrandFilter = BrandFilter.Substring(0, BrandFilter.Length - 2)
                    BrandFilter = "And " & BrandFilter
                End If
                ' Fresh tables here mean that a failing query leaves tb1 to tb4 empty rather than
                ' holding results from the previous product.
                tb1 = New DataTable
                tb2 = New DataTable
                tb3 = New DataTable
                tb4 = New DataTable
                ' 5 stands for products 1 and 2 taken together; any other value is used as a
                ' single REF_PROD. SelectedValue is converted implicitly to Integer.
                Dim ProductType As Integer = TS_cbo_Products.ComboBox.SelectedValue
                Dim FilterProds As String = ""
                Dim FilterQ1 As String = ""
                ' Optional score columns, chosen by the four tool strip check boxes. FilterProds
                ' holds the AVG expressions for the inner query, and FilterQ1 holds the matching
                ' names for the outer SELECT. Both start with a comma so they can follow fixed
                ' columns. With OPER and PRICE checked, FilterProds becomes
                ' ",Round(AVG(Oper_SCR),0) as OPS, Round(AVG(PRICE_SCR),0) as PRICE" and FilterQ1
                ' becomes ", Q1.OPS, Q1.PRICE". The combined product gets no score columns.
                If Not ProductType = 5 Then 'Add Prod Filters
                    FilterProds = ","
                    FilterQ1 = ","
                    If TS_CKBX_OPER1.Checked = True Then
                        FilterProds &= "Round(AVG(Oper_SCR),0) as OPS"
                        FilterQ1 &= " Q1.OPS"
                    End If
                    If TS_CKBX_FAC1.Checked = True Then
                        ' In a single-line If, both appends after Then depend on the condition, so
                        ' the two lists get their separators together and keep the same column
                        ' count. A length above 1 means an earlier box already added a column.
                        If FilterProds.Length > 1 Then FilterProds &= "," : FilterQ1 &= ","
                        FilterProds &= " Round(AVG(Fac_SCR),0) as FAC"
                        FilterQ1 &= " FAC"
                    End If
                    If TS_CKBX_MERCH1.Checked = True Then
                        If FilterProds.Length > 1 Then FilterProds &= "," : FilterQ1 &= ","
                        FilterProds &= " Round(AVG( MERCH_SCR),0) as `MERCH`"
                        FilterQ1 &= " Q1.MERCH"
                    End If
                    If TS_CKBX_Price1.Checked = True Then
                        If FilterProds.Length > 1 Then FilterProds &= "," : FilterQ1 &= ","
                        FilterProds &= " Round(AVG(PRICE_SCR),0) as PRICE"
                        FilterQ1 &= " Q1.PRICE"
                    End If
                    ' With no box checked only the leading comma remains; clearing it keeps the
                    ' SELECT lists from ending in a stray comma.
                    If FilterProds.Length = 1 Then FilterProds = ""
                    If FilterQ1.Length = 1 Then FilterQ1 = ""
                End If

                Dim SQL_vol As String = ""
                Dim SQL_Loc_vol As String = ""
                ' ProdText is always placed inside parentheses in the queries, so the Or of the
                ' combined case cannot escape the surrounding And conditions.
                If ProductType = 5 Then
                    ProdText = "REF_PROD=1 or REF_PROD=2"
                Else
                    ProdText = "REF_PROD=" & ProductType
                End If
                ' This is the threshold for the combined product: the mean of per-outlet totals
                ' over products 1 and 2, ignoring outlets without positive volume. Outlet totals
                ' of 100, 200 and 300 give 200. It sums the column named by
                ' Vol_To_Use. The text is a bracketed subquery that is inlined into other
                ' SQL and also sent on its own as oQV1 below.
                SQL_vol = "(select Round(avg(sum1)) from  (Select  outl_id,sum(" & Vol_To_Use & ") as sum1  From VVSR_TAC Where " & Vol_To_Use & ">0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & _Tactic_id & " group by outl_id) as tab1)"
                ' Same per-outlet mean as SQL_vol, but over LOC_VOL and counting only outlets
                ' whose LOC_VOL total is above zero. For the combined product it is the LOC_VOL
                ' threshold the buttons use and the value shown in TextBox2.
                SQL_Loc_vol = "(select Round(avg(sum1)) from  (Select  outl_id,sum(LOC_VOL) as sum1  From VVSR_TAC Where LOC_VOL>0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & _Tactic_id & " group by outl_id) as tab1)"
                Dim CL_V_LV_I_Chain As String = "(SELECT Count(*) FROM (select OUTL_ID,BR_NAME, sum(VVSR." & Vol_To_Use & ") as " & Vol_To_Use & ",sum(VVSR.LOC_VOL) as LOC_VOL from VVSR_TAC  where   TACTIC_ID=" & _Tactic_id & " AND (REF_PROD=1 or REF_PROD=2) and " & Vol_To_Use & ">0 group by OUTL_ID,BR_NAME )  AS tab1  where tab1.BR_NAME= tab2.BRAND and tab1." & Vol_To_Use & ">" & SQL_vol & " AND tab1.LOC_VOL<" & SQL_Loc_vol & ")"
                Dim OutletDiv As String = "/(SELECT Count(*) FROM (select distinct OUTL_ID,BR_NAME from VVSR_TAC  where  TACTIC_ID=" & _Tactic_id & " AND (Ref_Prod=1 or Ref_Prod=2) and " & Vol_To_Use & " >0 )  AS tab1  where tab1.BR_NAME= tab2.BRAND) "
                Dim TotalVolDiv As String = "(select sum(" & Vol_To_Use & "1)  from (select BR_NAME, sum(" & Vol_To_Use & ")  as " & Vol_To_Use & "1  from VVSR_TAC  where  TACTIC_ID=" & _Tactic_id & " AND (Ref_Prod=1 or Ref_Prod=2 )  and " & Vol_To_Use & " >0 group by BR_NAME)  AS tab1  where tab1.BR_NAME= tab2.BRAND group by tab1.BR_NAME ) "
                CL_V_LV_I_Chain = "(SELECT Count(*) FROM (select OUTL_ID,BR_NAME, sum(VVSR_TAC." & Vol_To_Use & ") as " & Vol_To_Use & ",sum(VVSR_TAC.LOC_VOL) as LOC_VOL from VVSR_TAC  where   TACTIC_ID=" & _Tactic_id & " AND (VVSR_TAC.REF_PROD=1 or VVSR_TAC.REF_PROD=2) and VVSR_TAC." & Vol_To_Use & ">0 group by OUTL_ID,BR_NAME )  AS tab1  where tab1.BR_NAME= tab2.BRAND and tab1." & Vol_To_Use & ">" & SQL_vol & " AND tab1.LOC_VOL<" & SQL_Loc_vol & ")"
                Dim Sq_type1 As String = " select OUTL_ID,BR_NAME as BRAND , sum(VVSR_TAC." & Vol_To_Use & ") as " & Vol_To_Use & ",sum(VVSR_TAC.LOC_VOL) as LOC_VOL from VVSR_TAC  where  TACTIC_ID=" & _Tactic_id & " AND  (VVSR_TAC.REF_PROD=1 or VVSR_TAC.REF_PROD=2) and VVSR_TAC." & Vol_To_Use & ">0 group by OUTL_ID,BR_NAME "
                Sq_type1 = "Select BRAND, " & CL_V_LV_I_Chain & " as `# outlets`, Round(100*" & CL_V_LV_I_Chain & OutletDiv & ",1)  as `% Outlets`,  sum(" & Vol_To_Use & ") as `Total Volume`,Round(100*sum(" & Vol_To_Use & ")/" & TotalVolDiv & ",1) as `% Vol` from (" & Sq_type1 & ") as tab2 Where (tab2." & Vol_To_Use & ">" & SQL_vol & ") AND (tab2.LOC_VOL<" & SQL_Loc_vol & ") group by BRAND "

                CL_V_LV_I_Chain = "(SELECT Count(*) FROM (select OUTL_ID,BR_NAME, sum(VVSR_TAC." & Vol_To_Use & ") as " & Vol_To_Use & ",sum(VVSR_TAC.LOC_VOL) as LOC_VOL from VVSR_TAC  where  TACTIC_ID=" & _Tactic_id & " AND  (VVSR_TAC.REF_PROD=1 or VVSR_TAC.REF_PROD=2) and VVSR_TAC." & Vol_To_Use & ">0 group by OUTL_ID,BR_NAME )  AS tab1  where tab1.BR_NAME= tab2.BRAND and tab1." & Vol_To_Use & ">" & SQL_vol & " AND tab1.LOC_VOL>" & SQL_Loc_vol & ")"
                Dim Sq_type2 As String = " select OUTL_ID,BR_NAME as BRAND , sum(VVSR_TAC." & Vol_To_Use & ") as " & Vol_To_Use & ",sum(VVSR_TAC.LOC_VOL) as LOC_VOL from VVSR_TAC  where   TACTIC_ID=" & _Tactic_id & " AND  (VVSR_TAC.REF_PROD=1 or VVSR_TAC.REF_PROD=2) and VVSR_TAC." & Vol_To_Use & ">0 group by OUTL_ID,BR_NAME "
                Sq_type2 = "Select BRAND, " & CL_V_LV_I_Chain & " as `# outlets`, Round(100*" & CL_V_LV_I_Chain & OutletDiv & ",1)  as `% Outlets`,  sum(" & Vol_To_Use & ") as `Total Volume`,Round(100*sum(" & Vol_To_Use & ")/" & TotalVolDiv & ",1) as `% Vol` from (" & Sq_type2 & ") as tab2 Where (tab2." & Vol_To_Use & ">" & SQL_vol & ") AND (tab2.LOC_VOL>" & SQL_Loc_vol & ") group by BRAND "

                CL_V_LV_I_Chain = "(SELECT Count(*) FROM (select OUTL_ID,BR_NAME, sum(VVSR_TAC." & Vol_To_Use & ") as " & Vol_To_Use & ",sum(VVSR_TAC.LOC_VOL) as LOC_VOL from VVSR_TAC  where  TACTIC_ID=" & _Tactic_id & " AND   (VVSR_TAC.REF_PROD=1 or VVSR_TAC.REF_PROD=2) and VVSR_TAC." & Vol_To_Use & ">0 group by OUTL_ID,BR_NAME )  AS tab1  where tab1.BR_NAME= tab2.BRAND and tab1." & Vol_To_Use & "<" & SQL_vol & " AND tab1.LOC_VOL<" & SQL_Loc_vol & ")"
                Dim Sq_type3 As String = " select OUTL_ID,BR_NAME as BRAND , sum(VVSR_TAC." & Vol_To_Use & ") as " & Vol_To_Use & ",sum(VVSR_TAC.LOC_VOL) as LOC_VOL from VVSR_TAC  where  TACTIC_ID=" & _Tactic_id & " AND  (VVSR_TAC.REF_PROD=1 or VVSR_TAC.REF_PROD=2) and VVSR_TAC." & Vol_To_Use & ">0 group by OUTL_ID,BR_NAME "
                Sq_type3 = "Select BRAND, " & CL_V_LV_I_Chain & " as `# outlets`, Round(100*" & CL_V_LV_I_Chain & OutletDiv & ",1)  as `% Outlets`,  sum(" & Vol_To_Use & ") as `Total Volume`, Round(100*sum(" & Vol_To_Use & ")/" & TotalVolDiv & ",1) as `% Vol` from (" & Sq_type3 & ") as tab2 Where (tab2." & Vol_To_Use & "<" & SQL_vol & ") AND (tab2.LOC_VOL<" & SQL_Loc_vol & ") group by BRAND "

                CL_V_LV_I_Chain = "(SELECT Count(*) FROM (select OUTL_ID,BR_NAME, sum(VVSR_TAC." & Vol_To_Use & ") as " & Vol_To_Use & ",sum(VVSR_TAC.LOC_VOL) as LOC_VOL from VVSR_TAC  where  TACTIC_ID=" & _Tactic_id & " AND  (VVSR_TAC.REF_PROD=1 or VVSR_TAC.REF_PROD=2) and VVSR_TAC." & Vol_To_Use & ">0 group by OUTL_ID,BR_NAME )  AS tab1  where tab1.BR_NAME= tab2.BRAND and tab1." & Vol_To_Use & "<" & SQL_vol & " AND tab1.LOC_VOL>" & SQL_Loc_vol & ")"
                Dim Sq_type4 As String = " select OUTL_ID,BR_NAME as BRAND , sum(VVSR_TAC." & Vol_To_Use & ") as " & Vol_To_Use & ",sum(VVSR_TAC.LOC_VOL) as LOC_VOL from VVSR_TAC  where  TACTIC_ID=" & _Tactic_id & " AND  (VVSR_TAC.REF_PROD=1 or VVSR_TAC.REF_PROD=2) and VVSR_TAC." & Vol_To_Use & ">0 group by OUTL_ID,BR_NAME "
                Sq_type4 = "Select BRAND, " & CL_V_LV_I_Chain & " as `# outlets`, Round(100*" & CL_V_LV_I_Chain & OutletDiv & ",1)  as `% Outlets`,  sum(" & Vol_To_Use & ") as `Total Volume`, Round(100*sum(" & Vol_To_Use & ")/" & TotalVolDiv & ",1) as `% Vol` from (" & Sq_type4 & ") as tab2 Where (tab2." & Vol_To_Use & "<" & SQL_vol & ") AND (tab2.LOC_VOL>" & SQL_Loc_vol & ") group by BRAND "

                'Q And F/,Merch/,Price/,Oper
                Dim sq1 As String = "SET @TAC=" & _Tactic_id & ";  Set @AVG_VOL:= (Select AVG(" & Vol_To_Use & ") FROM  VVSR_TAC WHERE TACTIC_ID=@TAC AND " & Vol_To_Use & ">0 And (" & ProdText & "));   SELECT Q1.BR_NAME As Brand, Q1.T_VOL As Vol, Round(100*Q1.T_VOL/Market.T_VOL,2) As `% Vol`, Q1.Sites, Round(100*Q1.Sites/Market.T_CNT,2) As `% Sites` " & FilterQ1 & " FROM   (  SELECT BR_NAME, SUM(VVSR_TAC." & Vol_To_Use & ") AS T_VOL, COUNT(*) AS T_CNT  From VVSR_TAC  WHERE TACTIC_ID=@TAC AND " & Vol_To_Use & ">0 " & "  And (" & ProdText & ")  GROUP BY BR_NAME,REF_PROD   ) AS Market  Right JOIN   (  SELECT BR_NAME, SUM(" & Vol_To_Use & ") AS T_VOL, COUNT(*) AS Sites " & FilterProds & " From VVSR_TAC  WHERE TACTIC_ID=@TAC AND " & Vol_To_Use & ">0 " & " And (" & ProdText & ")  AND " & Vol_To_Use & "> @AVG_VOL AND LOC_VOL< @AVG_VOL  GROUP BY BR_NAME, REF_PROD) Q1  ON Market.BR_NAME=Q1.BR_NAME  Order By Q1.T_VOL Desc;"
                ' The four queries differ only in the two comparisons: sq2 is high and high, sq3
                ' low and low, sq4 low volume with high LOC_VOL. The comparisons are strict, so a
                ' row exactly equal to @AVG_VOL lands in no quadrant. Example: a brand with volume
                ' 1,000 over 16 rows, of which 4 rows and 250 volume fall in the quadrant, shows
                ' Vol 250, % Vol 25.00 and % Sites 25.00.
                Dim sq2 As String = "SET @TAC=" & _Tactic_id & ";  Set @AVG_VOL:= (Select AVG(" & Vol_To_Use & ") FROM  VVSR_TAC WHERE TACTIC_ID=@TAC AND " & Vol_To_Use & ">0 And (" & ProdText & "));   SELECT Q1.BR_NAME As Brand, Q1.T_VOL As Vol, Round(100*Q1.T_VOL/Market.T_VOL,2) As `% Vol`, Q1.Sites, Round(100*Q1.Sites/Market.T_CNT,2) As `% Sites` " & FilterQ1 & " FROM   (  SELECT BR_NAME, SUM(VVSR_TAC." & Vol_To_Use & ") AS T_VOL, COUNT(*) AS T_CNT  From VVSR_TAC  WHERE TACTIC_ID=@TAC AND " & Vol_To_Use & ">0 " & "  And (" & ProdText & ")  GROUP BY BR_NAME,REF_PROD   ) AS Market  Right JOIN   (  SELECT BR_NAME, SUM(" & Vol_To_Use & ") AS T_VOL, COUNT(*) AS Sites " & FilterProds & " From VVSR_TAC  WHERE TACTIC_ID=@TAC AND " & Vol_To_Use & ">0 " & "  And (" & ProdText & ")  AND " & Vol_To_Use & "> @AVG_VOL AND LOC_VOL> @AVG_VOL  GROUP BY BR_NAME, REF_PROD) Q1  ON Market.BR_NAME=Q1.BR_NAME  Order By Q1.T_VOL Desc;"
                Dim sq3 As String = "SET @TAC=" & _Tactic_id & ";  Set @AVG_VOL:= (Select AVG(" & Vol_To_Use & ") FROM  VVSR_TAC WHERE TACTIC_ID=@TAC AND " & Vol_To_Use & ">0 And (" & ProdText & "));   SELECT Q1.BR_NAME As Brand, Q1.T_VOL As Vol, Round(100*Q1.T_VOL/Market.T_VOL,2) As `% Vol`, Q1.Sites, Round(100*Q1.Sites/Market.T_CNT,2) As `% Sites` " & FilterQ1 & " FROM   (  SELECT BR_NAME, SUM(VVSR_TAC." & Vol_To_Use & ") AS T_VOL, COUNT(*) AS T_CNT  From VVSR_TAC  WHERE TACTIC_ID=@TAC AND " & Vol_To_Use & ">0 " & "  And (" & ProdText & ")  GROUP BY BR_NAME,REF_PROD   ) AS Market  Right JOIN   (  SELECT BR_NAME, SUM(" & Vol_To_Use & ") AS T_VOL, COUNT(*) AS Sites " & FilterProds & " From VVSR_TAC  WHERE TACTIC_ID=@TAC AND " & Vol_To_Use & ">0 " & "  And (" & ProdText & ")  AND " & Vol_To_Use & "< @AVG_VOL AND LOC_VOL< @AVG_VOL  GROUP BY BR_NAME, REF_PROD) Q1  ON Market.BR_NAME=Q1.BR_NAME  Order By Q1.T_VOL Desc;"
                Dim sq4 As String = "SET @TAC=" & _Tactic_id & ";  Set @AVG_VOL:= (Select AVG(" & Vol_To_Use & ") FROM  VVSR_TAC WHERE TACTIC_ID=@TAC AND " & Vol_To_Use & ">0 And (" & ProdText & "));   SELECT Q1.BR_NAME As Brand, Q1.T_VOL As Vol, Round(100*Q1.T_VOL/Market.T_VOL,2) As `% Vol`, Q1.Sites, Round(100*Q1.Sites/Market.T_CNT,2) As `% Sites` " & FilterQ1 & " FROM   (  SELECT BR_NAME, SUM(VVSR_TAC." & Vol_To_Use & ") AS T_VOL, COUNT(*) AS T_CNT  From VVSR_TAC  WHERE TACTIC_ID=@TAC AND " & Vol_To_Use & ">0 " & "  And (" & ProdText & ")  GROUP BY BR_NAME,REF_PROD   ) AS Market  Right JOIN   (  SELECT BR_NAME, SUM(" & Vol_To_Use & ") AS T_VOL, COUNT(*) AS Sites " & FilterProds & " From VVSR_TAC  WHERE TACTIC_ID=@TAC AND " & Vol_To_Use & ">0   And (" & ProdText & ")  AND " & Vol_To_Use & "< @AVG_VOL AND LOC_VOL> @AVG_VOL  GROUP BY BR_NAME, REF_PROD) Q1  ON Market.BR_NAME=Q1.BR_NAME  Order By Q1.T_VOL Desc;"
                ' Each grid is bound to its unfiltered table here; refresh_me later swaps in a
                ' filtered copy.
                tb1 = BD.QueryView(sq1)
                DataGridView1.DataSource = tb1
                DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.LightSteelBlue

                tb2 = BD.QueryView(sq2)
                DataGridView2.DataSource = tb2
                DataGridView2.AlternatingRowsDefaultCellStyle.BackColor = Color.LightSteelBlue


                tb3 = BD.QueryView(sq3)
                DataGridView3.DataSource = tb3
                DataGridView3.AlternatingRowsDefaultCellStyle.BackColor = Color.LightSteelBlue

                tb4 = BD.QueryView(sq4)
                DataGridView4.DataSource = tb4
                DataGridView4.AlternatingRowsDefaultCellStyle.BackColor = Color.LightSteelBlue
                ' For the combined product the boxes show the two per-outlet means that the
                ' quadrant buttons use as thresholds.
                Dim oQV1 As String = ""
                Dim oQV2 As String = ""
                If ProductType = 5 Then
                    oQV1 = SQL_vol
                    oQV2 = SQL_Loc_vol
                Else
                    ' For one product both boxes show the plain row average of Vol_To_Use over
                    ' rows above zero, the limit for both Volume and LOC_VOL. These are rounded to
                    ' one decimal here and to a whole number below.
                    oQV1 = "SELECT Round(avg(VVSR_TAC." & Vol_To_Use & "),1) FROM VVSR_TAC WHERE TACTIC_ID=" & _Tactic_id & " and " & Vol_To_Use & ">0 And Ref_Prod=" & ProductType & "; "
                    oQV2 = "SELECT Round(avg(VVSR_TAC." & Vol_To_Use & "),1) FROM VVSR_TAC WHERE  TACTIC_ID=" & _Tactic_id & " and " & Vol_To_Use & ">0 And Ref_Prod=" & ProductType & "; "
                End If
                Dim tbQV1 As DataTable
                Dim tbQV2 As DataTable
                Dim V1 As Double
                Dim V2 As Double

                tbQV1 = BD.QueryView(oQV1)

                If tbQV1.Rows.Count > 0 Then
                    ' Rounds to a whole number, then parses the text of that number back with
                    ' NumberStyles.None, which accepts digits only; the averages come from rows
                    ' above zero. Math.Round sends halves to the even neighbour, so 1234.5 gives
                    ' 1234 and 1234.6 gives 1235. N0 then adds the current culture's group
                    ' separator, giving "1,235" under en-US.
                    V1 = Double.Parse(Math.Round(Class1.NZ(tbQV1.Rows(0)(0), 0), 0), Globalization.NumberStyles.None)
                    TextBox1.Text = V1.ToString("N0", Globalization.CultureInfo.CurrentCulture.NumberFormat)
                End If
                tbQV2 = BD.QueryView(oQV2)
                If tbQV2.Rows.Count > 0 Then
                    V2 = Double.Parse(Math.Round(Class1.NZ(tbQV2.Rows(0)(0), 0), 0), Globalization.NumberStyles.None)
                    TextBox2.Text = V2.ToString("N0", Globalization.CultureInfo.CurrentCulture.NumberFormat)
                End If
            End If

            ' Styling runs whether or not a product was selected, on whatever each grid is bound
            ' to. Header text becomes Translated_Str of the column name, which for query results
            ' is the alias, such as `% Vol`.
            With DataGridView1
                .AlternatingRowsDefaultCellStyle.BackColor = alterColor
                ' Header visual styles must be off, or the header back colours set here do not
                ' show.
                .EnableHeadersVisualStyles = False
                .ColumnHeadersDefaultCellStyle.BackColor = alterColor
                .RowHeadersDefaultCellStyle.BackColor = alterColor
                For i = 0 To .ColumnCount - 1
                    .Columns(i).HeaderText = Translated_Str(.Columns(i).Name)
                Next
                For i = 0 To .ColumnCount - 1
                    ' Columns without a ValueType keep the default alignment and format.
                    If Not (.Columns(i).ValueType Is Nothing) Then
                        .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        ' Any type name containing Int, such as Int32 or Int64, gets group
                        ' separators and no decimals, while Double and Decimal get up to two
                        ' decimals. Every digit in these patterns is optional, so 1234567 shows as
                        ' 1,234,567, 0.5 as .5 and zero as an empty cell.
                        If .Columns(i).ValueType.Name.ToString.Contains("Int") Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###"
                            .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        ElseIf .Columns(i).ValueType.Name = "Double" Or .Columns(i).ValueType.Name = "Decimal" Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###.##"
                        End If
                    End If
                Next
            End With
            With DataGridView2
                ' Grid 2 paints its empty area with alterColor, while grids 3 and 4 use
                ' DORVANEX_APP_COLOR for it.
                .BackgroundColor = alterColor
                .AlternatingRowsDefaultCellStyle.BackColor = alterColor
                .EnableHeadersVisualStyles = False
                .ColumnHeadersDefaultCellStyle.BackColor = alterColor
                .RowHeadersDefaultCellStyle.BackColor = alterColor
                For i = 0 To .ColumnCount - 1
                    .Columns(i).HeaderText = Translated_Str(.Columns(i).Name)
                Next
                For i = 0 To .ColumnCount - 1
                    If Not (.Columns(i).ValueType Is Nothing) Then
                        .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        If .Columns(i).ValueType.Name.ToString.Contains("Int") Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###"
                            .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        ElseIf .Columns(i).ValueType.Name = "Double" Or .Columns(i).ValueType.Name = "Decimal" Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###.##"
                        End If
                    End If
                Next
            End With
            With DataGridView3
                .BackgroundColor = DORVANEX_APP_COLOR
                .AlternatingRowsDefaultCellStyle.BackColor = alterColor
                .AlternatingRowsDefaultCellStyle.BackColor = alterColor
                .ColumnHeadersDefaultCellStyle.BackColor = alterColor
                .RowHeadersDefaultCellStyle.BackColor = alterColor
                .EnableHeadersVisualStyles = False
                For i = 0 To .ColumnCount - 1
                    .Columns(i).HeaderText = Translated_Str(.Columns(i).Name)
                Next
                For i = 0 To .ColumnCount - 1
                    If Not (.Columns(i).ValueType Is Nothing) Then
                        .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        If .Columns(i).ValueType.Name.ToString.Contains("Int") Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###"
                            .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        ElseIf .Columns(i).ValueType.Name = "Double" Or .Columns(i).ValueType.Name = "Decimal" Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###.##"
                        End If
                    End If
                Next
            End With
            With DataGridView4
                .BackgroundColor = DORVANEX_APP_COLOR
                .AlternatingRowsDefaultCellStyle.BackColor = alterColor
                .RowHeadersDefaultCellStyle.BackColor = alterColor
                .ColumnHeadersDefaultCellStyle.BackColor = alterColor
                .EnableHeadersVisualStyles = False
                For i = 0 To .ColumnCount - 1
                    .Columns(i).HeaderText = Translated_Str(.Columns(i).Name)
                Next
                For i = 0 To .ColumnCount - 1
                    If Not (.Columns(i).ValueType Is Nothing) Then
                        .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        If .Columns(i).ValueType.Name.ToString.Contains("Int") Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###"
                            .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        ElseIf .Columns(i).ValueType.Name = "Double" Or .Columns(i).ValueType.Name = "Decimal" Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###.##"
                        End If
                    End If
                Next
            End With
        Catch ex As Exception
            ' Throw without an argument rethrows the same exception with its stack trace, leaving
            ' the message box to the handler that called doIt.
            Throw

        End Try
    End Sub

    ''' <summary>
    ''' A product change reruns the queries and then applies the checked brands. Run_btn only
    ''' reruns, so its grids show every brand.
    ''' </summary>
    Private Sub cboProducts_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TS_cbo_Products.SelectedIndexChanged
        ' doIt passes its errors on, so they are shown here as in Run; while the combo is still
        ' being bound (SelectedValue is the DataRowView) there is no product to run yet.
        If TypeOf TS_cbo_Products.ComboBox.SelectedValue Is DataRowView Then Exit Sub
        Try
            ' doIt must come first, because refresh_me filters the tables that doIt has just
            ' filled.
            doIt()
            refresh_me()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Filters the four stored result tables down to the checked brands and rebinds the grids to
    ''' the filtered copies. tb1 to tb4 stay whole, so a later filter starts from the full results.
    ''' It reads only data from the last doIt and sends no query.
    ''' </summary>
    Private Sub refresh_me()
        Try
            ' The list closes on every refresh; TS_BTN_BRANDS_Click opens it again.
            CheckedListBox1.Visible = False
            'Creates Brand Filter
            Dim BrandFilter As String = ""
            Dim cntSelBrand As Integer = 0
            Dim id As Integer
            For Each id In CheckedListBox1.CheckedIndices
                ' Quotes are doubled for the DataView expression syntax, so O'Neil becomes
                ' 'O''Neil'. Brands A and B give " Brand='A' Or Brand='B' Or", and dropping the
                ' last two characters removes the trailing Or. With nothing checked the filter
                ' stays empty, and a DataView with an empty filter keeps every row.
                BrandFilter &= " Brand='" & CheckedListBox1.Items(id).ToString.Replace("'", "''") & "' Or"
                cntSelBrand = cntSelBrand + 1
            Next
            If BrandFilter.Length > 0 Then
                BrandFilter = BrandFilter.Substring(0, BrandFilter.Length - 2)
            End If


            Dim aux As DataView
            ' Rows.Count serves as a Boolean here: zero skips the table and leaves the grid on the
            ' empty table doIt bound.
            If tb1.Rows.Count Then
                ' Brand is the alias the quadrant queries give BR_NAME. ToTable copies the visible
                ' rows into a new table, so filtering never changes tb1.
                aux = New DataView(tb1, BrandFilter, "", DataViewRowState.CurrentRows)
                DataGridView1.DataSource = aux.ToTable
            End If
            If tb2.Rows.Count Then
                aux = New DataView(tb2, BrandFilter, "", DataViewRowState.CurrentRows)
                DataGridView2.DataSource = aux.ToTable
            End If
            If tb3.Rows.Count Then
                aux = New DataView(tb3, BrandFilter, "", DataViewRowState.CurrentRows)
                DataGridView3.DataSource = aux.ToTable
            End If
            If tb4.Rows.Count Then
                aux = New DataView(tb4, BrandFilter, "", DataViewRowState.CurrentRows)
                DataGridView4.DataSource = aux.ToTable
            End If
            'Makes sure all the columns are translated
            With DataGridView1
                ' Headers are set from Translated_Str again because each grid has just been bound
                ' to a new table.
                For i = 0 To .ColumnCount - 1
                    .Columns(i).HeaderText = Translated_Str(.Columns(i).Name)
                Next

            End With
            With DataGridView2
                For i = 0 To .ColumnCount - 1
                    .Columns(i).HeaderText = Translated_Str(.Columns(i).Name)
                Next

            End With
            With DataGridView3
                For i = 0 To .ColumnCount - 1
                    .Columns(i).HeaderText = Translated_Str(.Columns(i).Name)
                Next

            End With
            With DataGridView4
                For i = 0 To .ColumnCount - 1
                    .Columns(i).HeaderText = Translated_Str(.Columns(i).Name)
                Next

            End With

            'Makes sure number format is correct
            With DataGridView1
                For i = 0 To .ColumnCount - 1
                    .Columns(i).HeaderText = Translated_Str(.Columns(i).Name)
                Next
                ' The same number patterns as in doIt, applied to the columns of the newly bound
                ' tables.
                For i = 0 To .ColumnCount - 1
                    If Not (.Columns(i).ValueType Is Nothing) Then
                        If .Columns(i).ValueType.Name.ToString.Contains("Int") Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###"
                        ElseIf .Columns(i).ValueType.Name = "Double" Or .Columns(i).ValueType.Name = "Decimal" Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###.##"
                        End If
                    End If
                Next
            End With
            With DataGridView2
                For i = 0 To .ColumnCount - 1
                    .Columns(i).HeaderText = Translated_Str(.Columns(i).Name)
                Next
                For i = 0 To .ColumnCount - 1
                    If Not (.Columns(i).ValueType Is Nothing) Then
                        If .Columns(i).ValueType.Name.ToString.Contains("Int") Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###"
                        ElseIf .Columns(i).ValueType.Name = "Double" Or .Columns(i).ValueType.Name = "Decimal" Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###.##"
                        End If
                    End If
                Next
            End With
            With DataGridView3
                For i = 0 To .ColumnCount - 1
                    .Columns(i).HeaderText = Translated_Str(.Columns(i).Name)
                Next
                For i = 0 To .ColumnCount - 1
                    If Not (.Columns(i).ValueType Is Nothing) Then
                        If .Columns(i).ValueType.Name.ToString.Contains("Int") Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###"
                        ElseIf .Columns(i).ValueType.Name = "Double" Or .Columns(i).ValueType.Name = "Decimal" Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###.##"
                        End If
                    End If
                Next
            End With
            With DataGridView4
                For i = 0 To .ColumnCount - 1
                    .Columns(i).HeaderText = Translated_Str(.Columns(i).Name)
                Next
                For i = 0 To .ColumnCount - 1
                    If Not (.Columns(i).ValueType Is Nothing) Then
                        If .Columns(i).ValueType.Name.ToString.Contains("Int") Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###"
                        ElseIf .Columns(i).ValueType.Name = "Double" Or .Columns(i).ValueType.Name = "Decimal" Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###.##"
                        End If
                    End If
                Next
            End With

        Catch ex As Exception

        End Try


    End Sub
    Private Sub FillComboBoxProd(ByVal Combo As ComboBox, ByVal tb As DataTable, FirstEmpty As Boolean, Optional Text As String = "")
        'This function assumes that the first column is Number and has a name of ID and the Second that has a name is Display
        Dim tbCustome As New DataTable
        Dim col As New DataColumn()
        col.DataType = Type.GetType("System.Int32")
        col.ColumnName = "ID"
        tbCustome.Columns.Add(col)

        col = New DataColumn()
        col.DataType = Type.GetType("System.String")
        col.ColumnName = "Display"
        tbCustome.Columns.Add(col)
        With tbCustome
            Dim row As DataRow
            If FirstEmpty = True Then
                row = .NewRow
                row(0) = 0
                If Text = "" Then
                    row(1) = ""
                Else
                    row(1) = Text
                End If
                .Rows.Add(row)
                row = Nothing
            End If
            Try
                For i As Integer = 0 To tb.Rows.Count - 1
                    row = .NewRow
                    row(0) = tb.Rows(i)(0)
                    row(1) = tb.Rows(i)(1)
                    .Rows.Add(row)
                    row = Nothing
                Next

                If Model = "JPCST" Then
                    'DO NOTHING 
                Else
                    row = .NewRow
                    row(0) = "5"
                    row(1) = "Gasolina y Diesel"
                    .Rows.Add(row)
                    row = Nothing
                End If

                Combo.DataSource = tbCustome
                Combo.ValueMember = "ID"
                Combo.DisplayMember = "Display"
            Catch ex As Exception
                MsgBox("Failure to insert ComboBox")

            End Try
        End With
    End Sub
    Private Sub FillComboBox2(ByVal Combo As ComboBox, ByVal tb As DataTable, FirstEmpty As Boolean, Optional Text As String = "")
        'This function assumes that the first column is Number and has a name of ID and the Second that has a name is Display
        Dim tbCustome As New DataTable
        Dim col As New DataColumn()
        col.DataType = Type.GetType("System.String")
        col.ColumnName = "ID"
        tbCustome.Columns.Add(col)

        col = New DataColumn()
        col.DataType = Type.GetType("System.String")
        col.ColumnName = "Display"
        tbCustome.Columns.Add(col)
        With tbCustome
            Dim row As DataRow
            If FirstEmpty = True Then
                row = .NewRow
                row(0) = 0
                If Text = "" Then
                    row(1) = ""
                Else
                    row(1) = Text
                End If
                .Rows.Add(row)
                row = Nothing
            End If
            Try
                For i As Integer = 0 To tb.Rows.Count - 1
                    row = .NewRow
                    row(0) = tb.Rows(i)(0)
                    row(1) = tb.Rows(i)(1)
                    .Rows.Add(row)
                    row = Nothing
                Next
                Combo.DataSource = tbCustome
                Combo.ValueMember = "ID"
                Combo.DisplayMember = "Display"
            Catch ex As Exception
                MsgBox("Failure to insert ComboBox")

            End Try
        End With
    End Sub
    ''' <summary>
    ''' Opens the outlet list for the quadrant of grid 1: volume above its threshold and LOC_VOL
    ''' below it. The SQL is only built here and handed to FrmQuadList.ini with a title and the map,
    ''' and this form never runs it.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'Low Potential High Performance
        Dim SQLF As String = ""
        ' SelectedValue is an Object here, and comparing it with 5 picks the combined or
        ' single-product query, as in doIt.
        If TS_cbo_Products.ComboBox.SelectedValue = 5 Then
            ' For the combined product, each outlet, brand and name is first summed across
            ' products 1 and 2. The sums are then compared with two per-outlet means: SQL_vol for
            ' volume and SQL_Loc_vol for LOC_VOL. Example: sums of 300 and 100 against means of
            ' 200 and 150 fall in this quadrant.
            Dim SQL_vol As String = "(select Round(avg(sum1)) from  (Select  outl_id,sum(" & Vol_To_Use & ") as sum1  From VVSR_TAC Where " & Vol_To_Use & ">0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & _Tactic_id & " group by outl_id) as tab1)"
            Dim SQL_Loc_vol As String = "(select Round(avg(sum1)) from  (Select  outl_id,sum(LOC_VOL) as sum1  From VVSR_TAC Where LOC_VOL>0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & _Tactic_id & " group by outl_id) as tab1)"
            SQLF = " select * from (SELECT  OUTL_ID, BR_Name,  OUTL_NAME AS Name, sum(VVSR_TAC." & Vol_To_Use & ") As `Volume`, sum(VVSR_TAC.LOC_VOL) As `LocVolume` FROM VVSR_TAC  WHERE " & Vol_To_Use & ">0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & _Tactic_id & " group by outl_id,BR_Name , OUTL_NAME ) as tab1 where tab1.Volume> " & SQL_vol & " and LocVolume < " & SQL_Loc_vol & " order by BR_Name, OUTL_ID, Name "
        Else
            Dim SelProds As Integer = TS_cbo_Products.ComboBox.SelectedValue
            ' For one product each row is compared directly, and both limits are the mean of
            ' Vol_To_Use over that product's rows above zero, recomputed by the subqueries.
            ' Example: with a mean of 400, a row with volume 500 and LOC_VOL 300 is listed, while
            ' one with LOC_VOL exactly 400 is not.
            SQLF = "SELECT  OUTL_ID, BR_Name,  OUTL_NAME AS Name,  (" & Vol_To_Use & ") As `Volume`, (LOC_VOL) As `LocVolume` FROM VVSR_TAC  WHERE TACTIC_ID=" & _Tactic_id & " and (" & Vol_To_Use & ">(select avg(" & Vol_To_Use & ") from VVSR_TAC  where TACTIC_ID=" & _Tactic_id & " and REF_PROD= " & SelProds & " and " & Vol_To_Use & " >0))  AND (LOC_VOL<(select avg(" & Vol_To_Use & ")  from VVSR_TAC   where TACTIC_ID=" & _Tactic_id & " and REF_PROD=" & SelProds & " and " & Vol_To_Use & " >0))  AND  (REF_PROD=" & SelProds & ")  and VVSR_TAC." & Vol_To_Use & ">0 order by BR_Name, OUTL_ID, OUTL_NAME "
        End If
        Dim Q1 As New FrmQuadList
        ' Each click opens a new, non-modal list window, so several can be open at once.
        Q1.ini(SQLF, "Low Potencial / High Performance", myBCGmap)
        Q1.Show()
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        'Hig Potential High Performance
        Dim SQLF As String = ""
        If TS_cbo_Products.ComboBox.SelectedValue = 5 Then
            Dim SQL_vol As String = "(select Round(avg(sum1)) from  (Select  outl_id,sum(" & Vol_To_Use & ") as sum1  From VVSR_TAC Where " & Vol_To_Use & ">0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & _Tactic_id & " group by outl_id) as tab1)"
            Dim SQL_Loc_vol As String = "(select Round(avg(sum1)) from  (Select  outl_id,sum(LOC_VOL) as sum1  From VVSR_TAC Where LOC_VOL>0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & _Tactic_id & " group by outl_id) as tab1)"
            SQLF = " select * from (SELECT  OUTL_ID, BR_Name,  OUTL_NAME AS Name, sum(VVSR_TAC." & Vol_To_Use & ") As `Volume`, sum(VVSR_TAC.LOC_VOL) As `LocVolume` FROM VVSR_TAC  WHERE " & Vol_To_Use & ">0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & _Tactic_id & " group by outl_id,BR_Name , OUTL_NAME ) as tab1 where tab1.Volume> " & SQL_vol & " and LocVolume > " & SQL_Loc_vol & " order by BR_Name, OUTL_ID, Name "
        Else
            Dim SelProds As Integer = TS_cbo_Products.ComboBox.SelectedValue
            SQLF = "SELECT  OUTL_ID, BR_Name,  OUTL_NAME AS Name,  (" & Vol_To_Use & ") As `Volume`, (LOC_VOL) As `LocVolume` FROM VVSR_TAC  WHERE TACTIC_ID=" & _Tactic_id & " and (" & Vol_To_Use & ">(select avg(" & Vol_To_Use & ") from VVSR_TAC  where TACTIC_ID=" & _Tactic_id & " and REF_PROD= " & SelProds & " and " & Vol_To_Use & " >0))  AND (LOC_VOL>(select avg(" & Vol_To_Use & ")  from VVSR_TAC   where TACTIC_ID=" & _Tactic_id & " and REF_PROD=" & SelProds & " and " & Vol_To_Use & " >0))  AND  (REF_PROD=" & SelProds & ")  and VVSR_TAC." & Vol_To_Use & ">0 order by BR_Name, OUTL_ID, OUTL_NAME "
        End If
        Dim Q1 As New FrmQuadList
        Q1.ini(SQLF, "High Potencial / High Performance", myBCGmap)
        Q1.Show()
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        'Lop Potential Low Performance

        Dim SQLF As String = ""
        If TS_cbo_Products.ComboBox.SelectedValue = 5 Then
            Dim SQL_vol As String = "(select Round(avg(sum1)) from  (Select  outl_id,sum(" & Vol_To_Use & ") as sum1  From VVSR_TAC Where " & Vol_To_Use & ">0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & _Tactic_id & " group by outl_id) as tab1)"
            Dim SQL_Loc_vol As String = "(select Round(avg(sum1)) from  (Select  outl_id,sum(LOC_VOL) as sum1  From VVSR_TAC Where LOC_VOL>0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & _Tactic_id & " group by outl_id) as tab1)"
            SQLF = " select * from (SELECT  OUTL_ID, BR_Name,  OUTL_NAME AS Name, sum(VVSR_TAC." & Vol_To_Use & ") As `Volume`, sum(VVSR_TAC.LOC_VOL) As `LocVolume` FROM VVSR_TAC  WHERE " & Vol_To_Use & ">0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & _Tactic_id & " group by outl_id,BR_Name , OUTL_NAME ) as tab1 where tab1.Volume < " & SQL_vol & " and LocVolume < " & SQL_Loc_vol & " order by BR_Name, OUTL_ID, Name "
        Else
            Dim SelProds As Integer = TS_cbo_Products.ComboBox.SelectedValue
            SQLF = "SELECT  OUTL_ID, BR_Name,  OUTL_NAME AS Name,  (" & Vol_To_Use & ") As `Volume`, (LOC_VOL) As `LocVolume` FROM VVSR_TAC  WHERE TACTIC_ID=" & _Tactic_id & " and (" & Vol_To_Use & "<(select avg(" & Vol_To_Use & ") from VVSR_TAC  where TACTIC_ID=" & _Tactic_id & " and REF_PROD= " & SelProds & " and " & Vol_To_Use & " >0))  AND (LOC_VOL<(select avg(" & Vol_To_Use & ")  from VVSR_TAC   where TACTIC_ID=" & _Tactic_id & " and REF_PROD=" & SelProds & " and " & Vol_To_Use & " >0))  AND  (REF_PROD=" & SelProds & ")  and VVSR_TAC." & Vol_To_Use & ">0 order by BR_Name, OUTL_ID, OUTL_NAME "
        End If

        Dim Q1 As New FrmQuadList
        Q1.ini(SQLF, "Low Potencial / Low Performance", myBCGmap)
        Q1.Show()
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        'High Potential Low Performance
        Dim SQLF As String = ""
        If TS_cbo_Products.ComboBox.SelectedValue = 5 Then
            Dim SQL_vol As String = "(select Round(avg(sum1)) from  (Select  outl_id,sum(" & Vol_To_Use & ") as sum1  From VVSR_TAC Where " & Vol_To_Use & ">0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & _Tactic_id & " group by outl_id) as tab1)"
            Dim SQL_Loc_vol As String = "(select Round(avg(sum1)) from  (Select  outl_id,sum(LOC_VOL) as sum1  From VVSR_TAC Where LOC_VOL>0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & _Tactic_id & " group by outl_id) as tab1)"
            SQLF = " select * from (SELECT  OUTL_ID, BR_Name,  OUTL_NAME AS Name, sum(VVSR_TAC." & Vol_To_Use & ") As `Volume`, sum(VVSR_TAC.LOC_VOL) As `LocVolume` FROM VVSR_TAC  WHERE " & Vol_To_Use & ">0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & _Tactic_id & " group by outl_id,BR_Name , OUTL_NAME ) as tab1 where tab1.Volume < " & SQL_vol & " and LocVolume > " & SQL_Loc_vol & " order by BR_Name, OUTL_ID, Name "
        Else
            Dim SelProds As Integer = TS_cbo_Products.ComboBox.SelectedValue
            SQLF = "SELECT  OUTL_ID, BR_Name,  OUTL_NAME AS Name,  (" & Vol_To_Use & ") As `Volume`, (LOC_VOL) As `LocVolume` FROM VVSR_TAC  WHERE TACTIC_ID=" & _Tactic_id & " and (" & Vol_To_Use & "<(select avg(" & Vol_To_Use & ") from VVSR_TAC  where TACTIC_ID=" & _Tactic_id & " and REF_PROD= " & SelProds & " and " & Vol_To_Use & " >0))  AND (LOC_VOL>(select avg(" & Vol_To_Use & ")  from VVSR_TAC   where TACTIC_ID=" & _Tactic_id & " and REF_PROD=" & SelProds & " and " & Vol_To_Use & " >0))  AND  (REF_PROD=" & SelProds & ")  and VVSR_TAC." & Vol_To_Use & ">0 order by BR_Name, OUTL_ID, OUTL_NAME "
        End If

        Dim Q1 As New FrmQuadList
        Q1.ini(SQLF, "High Potencial / Low Performance", myBCGmap)
        Q1.Show()
    End Sub
    ''' <summary>
    ''' Handles ResizeBegin: at the start of any drag, the minimum and maximum size are pinned to
    ''' the current size, so dragging cannot change the form's size.
    ''' </summary>
    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        Me.MinimumSize = Me.Size
        Me.MaximumSize = Me.Size
    End Sub
    ''' <summary>
    ''' Uses the same guard as the combo handler. After the queries it hides the brand list but does
    ''' not call refresh_me, so the grids show all brands.
    ''' </summary>
    Private Sub Run_btn_Click(sender As Object, e As EventArgs) Handles Run_btn.Click
        Try

            If TypeOf TS_cbo_Products.ComboBox.SelectedValue Is DataRowView Then Exit Sub
            doIt()
            CheckedListBox1.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the brand list from the status strip label at 25 pixels per item, so 8 brands give
    ''' 200. Checked brands take effect on the next product change, which runs refresh_me.
    ''' </summary>
    Private Sub TS_BTN_BRANDS_Click(sender As Object, e As EventArgs) Handles ToolStripStatusLabel1.Click
        With CheckedListBox1
            .Visible = True
            .Enabled = True
            .Height = .Items.Count * 25
        End With
    End Sub

    ''' <summary>
    ''' Redraws the quadrant axes on every paint at fixed client coordinates. A green horizontal
    ''' arrow runs at y=385 from x=10 to 1100 with its head at the right. A black vertical arrow at
    ''' x=599 is drawn from y=759 to 75, so its head points up. Both pens are created per paint and
    ''' disposed at the end, because they hold GDI resources.
    ''' </summary>
    Private Sub Form1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim p As New Pen(Color.Green, 8)
        Dim P1per As New Point(10, 385)
        Dim P2per As New Point(1100, 385)
        p.EndCap = Drawing2D.LineCap.ArrowAnchor
        e.Graphics.DrawLine(p, P1per, P2per)
        Dim p2 As New Pen(Color.Black, 8)
        p2.EndCap = Drawing2D.LineCap.ArrowAnchor
        Dim P1ver As New Point(599, 75)
        Dim P2ver As New Point(599, 759)
        e.Graphics.DrawLine(p2, P2ver, P1ver)
        p.Dispose()
        p2.Dispose()
    End Sub

End Class
