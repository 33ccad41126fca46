' Builds and shows a before/after comparison grid for one tactic. A SQL query totals outlet rows
' per brand and type of operation twice: rows with Tactic_ID 0 give the Bef side from CALC_VOL,
' and rows of the chosen tactic give the Aft side from CALC_AFT_CIERRE. The two sides are then
' paired. The product combo picks which Ref_Prod values are read, and chbAllNEB adds per-brand
' 'All' rows. A MARKET total row is appended, the table is bound to DataGridView1, and the grid is
' formatted, coloured, given a logo column, banded by brand and translated, in an order the later
' steps rely on.
Option Explicit On

Imports GoogleDirectionsApi
Imports GoogleMapsApi.Entities.Common
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports Syncfusion.Windows.Forms.Chart
Imports Microsoft.Web
Imports System.Data.OleDb
Imports Catfood.Shapefile

Partial Public Class frmViewTactic
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' mytacticid is concatenated straight into the SQL text as the tactic that supplies the Aft
    ''' figures. cboTactic, cboProduct and chbAllNEB are read as they stand, so they must already
    ''' hold the wanted selection when this runs.
    ''' </summary>
    Private Sub Populate_NEB(ByVal mytacticid As Integer)

        ' Any exception from the query, the logo file or the grid setup ends in the single message
        ' box at the bottom. The grid keeps whatever state it had reached when the failure
        ' happened.
        Try

            ' The window title takes the displayed text of the tactic combo, not mytacticid.
            Text = "Tactic Results: " & cboTactic.Text

            Dim sql As String
            Dim mydata As New DataTable


            ' Lookup group name used in every branch to join LK on BASE_CODE = TYPE_OF_OPERATION.
            ' The column read from LK is chosen by Utilities.Language, so 'T Oper' holds the text
            ' of the current language. It is NULL when LK has no matching row, because the join is
            ' a left join.
            Dim field As String = "TYPE_OF_OPERATION"


            ' Value 5 reads Ref_Prod 1 and 2 together, both in the grouped rows and in the MS/OS
            ' denominators. Any other value reads only its own Ref_Prod.
            If cboProduct.SelectedValue = 5 Then

                ' The full outer join is emulated as LEFT JOIN UNION RIGHT JOIN ... WHERE
                ' tab1.BR_Name IS NULL. The first half keeps every Bef group, with a missing Aft
                ' side counted as 0: 30 EDS before and none after gives EDS Diff -30. The second
                ' half adds groups found only in the tactic, where Diff equals the Aft value.
                ' UNION takes its column names from the first SELECT, so the swapped aliases in
                ' the second half do not rename anything; position decides. This branch has no ME
                ' columns and lists Tot Vol Aft before Tot Vol Bef.
                sql = "select Brand, LK." & Utilities.Language & " as 'T Oper',  `EDS Bef`,  `EDS Aft`, `EDS Diff`, `Tot Vol Aft`,  `Tot Vol Bef`, `Tot Vol Diff`, `Avg Vol Aft`, `Avg Vol Bef`, `Avg Vol Diff` ,`MS Bef`, `MS Aft`, `MS Diff`, `OS Bef`,`OS Aft`, `OS Diff` " &
                              "from (select tab1.BR_Name as Brand, tab1.TYPE_OF_Operation, tab1.Ref_Prod,	 " &
                              "	tab1.NEDS as 'EDS Bef', tab2.NEDS as 'EDS Aft', if(tab2.NEDS is null,0, tab2.NEDS ) - tab1.NEDS as 'EDS Diff',	 " &
                              "	tab1.TotVol as 'Tot Vol Bef', tab2.TotVol as 'Tot Vol Aft', if(tab2.TotVol is null,0, tab2.TotVol ) - tab1.TotVol as 'Tot Vol Diff',	 " &
                              "	tab1.Avg_Vol as 'Avg Vol Bef', tab2.Avg_Vol as 'Avg Vol Aft', if(tab2.Avg_Vol is null,0, tab2.Avg_Vol ) - tab1.Avg_Vol as 'Avg Vol Diff' ,	 " &
                              "	tab1.MS as 'MS Bef', tab2.MS as 'MS Aft', if(tab2.MS is null,0, tab2.MS ) - tab1.MS as 'MS Diff'  ,	 " &
                              "	tab1.OS as 'OS Bef', tab2.OS as 'OS Aft', if(tab2.OS is null,0, tab2.OS ) - tab1.OS as 'OS Diff'	 " &
                              "	from	 " &
                              "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID)  as 'NEDS', sum(CALC_VOL) as 'TotVol', avg(CALC_VOL) as 'Avg_Vol' ,	 " &
                              "	Sum(VVSR_TAC.CALC_VOL)/(select sum(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=1 or Ref_Prod=2) AND TACTIC_ID=0)*100 AS MS,	 " &
                              "	Count(VVSR_TAC.CALC_VOL)/(select count(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=1 or Ref_Prod=2) AND TACTIC_ID=0)*100 AS OS	 " &
                              "	From VVSR_TAC	 " &
                              "	Where (Ref_Prod=1 or Ref_Prod=2) and Tactic_ID=0 and CALC_VOL>0	 " &
                              "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation) as tab1	 " &
                              "	left join	 " &
                              "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID) as 'NEDS', sum(CALC_AFT_CIERRE) as 'TotVol', avg(CALC_AFT_CIERRE) as 'Avg_Vol'  ,	 " &
                              "	Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=1 or Ref_Prod=2) AND TACTIC_ID=" & mytacticid & ")*100 AS MS,	 " &
                              "	Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=1 or Ref_Prod=2) AND TACTIC_ID=" & mytacticid & ")*100 AS OS	 " &
                              "	From VVSR_TAC	 " &
                              "	Where (Ref_Prod=1 or Ref_Prod=2) and Tactic_ID=" & mytacticid & "  and CALC_AFT_CIERRE>0" &
                              "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation	 " &
                              "	Order By BR_Name, TYPE_OF_Operation	 " &
                             "	)  as tab2 on tab1.TYPE_OF_Operation= tab2.TYPE_OF_Operation and tab1.br_name=tab2.br_name	 " &
                             "	UNION	 " &
                             "	select tab2.BR_Name as Brand, tab2.TYPE_OF_Operation, tab2.Ref_Prod,	 " &
                             "	tab1.NEDS as 'EDS Bef', tab2.NEDS as 'EDS Aft', tab2.NEDS -  if(tab1.NEDS is null,0, tab1.NEDS ) as 'EDS Diff',	 " &
                             "	tab1.TotVol as 'Tot Vol Aft', tab2.TotVol as 'Tot Vol Bef', tab2.TotVol -  if(tab1.TotVol is null,0, tab1.TotVol ) as 'Tot Vol Diff',	 " &
                             "	tab1.Avg_Vol as 'Avg Vol Aft', tab2.Avg_Vol as 'Avg Vol Bef', tab2.Avg_Vol -  if(tab1.Avg_Vol is null,0, tab1.Avg_Vol ) as 'Avg Vol Diff' ,	 " &
                             "	tab1.MS as 'MS Bef', tab2.MS as 'MS Aft', tab2.MS - if(tab1.MS is null,0, tab1.MS ) as 'MS Diff'  ,	 " &
                             "	tab1.OS as 'OS Bef', tab2.OS as 'OS Aft', tab2.OS - if(tab1.OS is null,0, tab1.OS ) as 'OS Diff'	 " &
                             "	from	 " &
                             "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID)  as 'NEDS', sum(CALC_VOL) as 'TotVol', avg(CALC_VOL) as 'Avg_Vol' ,	 " &
                             "	Sum(VVSR_TAC.CALC_VOL)/(select sum(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=1 or Ref_Prod=2) AND TACTIC_ID=0)*100 AS MS,	 " &
                             "	Count(VVSR_TAC.CALC_VOL)/(select count(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=1 or Ref_Prod=2) AND TACTIC_ID=0)*100 AS OS	 " &
                             "	From VVSR_TAC	 " &
                             "	Where (Ref_Prod=1 or Ref_Prod=2) and Tactic_ID=0 and CALC_VOL>0	 " &
                             "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation) as tab1	 " &
                             "	right join	 " &
                             "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID) as 'NEDS', sum(CALC_AFT_CIERRE) as 'TotVol', avg(CALC_AFT_CIERRE) as 'Avg_Vol'  ,	 " &
                             "	Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and  (Ref_Prod=1 or Ref_Prod=2) AND TACTIC_ID=" & mytacticid & ")*100 AS MS,	 " &
                             "	Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=1 or Ref_Prod=2) AND TACTIC_ID=" & mytacticid & ")*100 AS OS	 " &
                             "	From VVSR_TAC	 " &
                             "	Where  (Ref_Prod=1 or Ref_Prod=2) and Tactic_ID=" & mytacticid & "  and CALC_AFT_CIERRE>0	 " &
                             "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation	 " &
                             "	Order By BR_Name, TYPE_OF_Operation	 " &
                             "	)  as tab2 on tab1.TYPE_OF_Operation= tab2.TYPE_OF_Operation and tab1.br_name=tab2.br_name " &
                             "	where tab1.BR_Name is null	) as tab3 left join LK on (LK.LK_GRP_NAME ='" & field & "' and LK.BASE_CODE=tab3.TYPE_OF_OPERATION) "


            Else
                ' CInt fails with an exception if the combo has no selection, and that exception
                ' goes to the catch below. The number is written into the SQL text as the only
                ' Ref_Prod read.
                Dim productId As Integer = CInt(cboProduct.SelectedValue)

                ' When checked, the query gains one extra row per brand with 'All' as T Oper.
                ' These rows total that brand across every type of operation and are sorted among
                ' the brand's other rows.
                If chbAllNEB.Checked Then

                    ' Same paired Bef/Aft structure as the product-5 query, limited to one
                    ' Ref_Prod, plus ME columns computed as MS divided by OS. For example, a group
                    ' holding 500 of a 2,000 total volume has MS 25. If it holds 40 of 200 counted
                    ' outlets, OS is 20 and ME is 25/20 = 1.25. ME Diff divides MS Diff by OS
                    ' Diff, and a zero divisor yields NULL in MySQL. The second UNION repeats the
                    ' pairing grouped by brand only, with constant placeholder columns keeping the
                    ' positions aligned, and labels the result 'All'. The outer select sorts
                    ' everything by Brand.
                    sql = "select * from ( select Brand, LK." & Utilities.Language & " as 'T Oper',  `EDS Bef`,  `EDS Aft`, `EDS Diff`, `Tot Vol Bef`,  `Tot Vol Aft`, `Tot Vol Diff`, `Avg Vol Bef`, `Avg Vol Aft`, `Avg Vol Diff` ,`MS Bef`, `MS Aft`, `MS Diff`, `OS Bef`,`OS Aft`, `OS Diff`, " &
                                "round((tab3.`MS Bef`/ tab3.`OS Bef`),2) as `ME Bef`,round((tab3.`MS Aft`/ tab3.`OS Aft`),2) as `ME Aft`, round((tab3.`MS Diff`/ tab3.`OS Diff`),2) as `ME Diff`  " &
                                "from (select tab1.BR_Name as Brand, tab1.TYPE_OF_Operation, tab1.Ref_Prod,	 " &
                                "	tab1.NEDS as 'EDS Bef', tab2.NEDS as 'EDS Aft', if(tab2.NEDS is null,0, tab2.NEDS ) - tab1.NEDS as 'EDS Diff',	 " &
                                "	tab1.TotVol as 'Tot Vol Bef', tab2.TotVol as 'Tot Vol Aft', if(tab2.TotVol is null,0, tab2.TotVol ) - tab1.TotVol as 'Tot Vol Diff',	 " &
                                "	tab1.Avg_Vol as 'Avg Vol Bef', tab2.Avg_Vol as 'Avg Vol Aft', if(tab2.Avg_Vol is null,0, tab2.Avg_Vol ) - tab1.Avg_Vol as 'Avg Vol Diff' ,	 " &
                                "	tab1.MS as 'MS Bef', tab2.MS as 'MS Aft', if(tab2.MS is null,0, tab2.MS ) - tab1.MS as 'MS Diff'  ,	 " &
                                "	tab1.OS as 'OS Bef', tab2.OS as 'OS Aft', if(tab2.OS is null,0, tab2.OS ) - tab1.OS as 'OS Diff'	 " &
                                "	from	 " &
                                "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID)  as 'NEDS', sum(CALC_VOL) as 'TotVol', avg(CALC_VOL) as 'Avg_Vol' ,	 " &
                                "	Sum(VVSR_TAC.CALC_VOL)/(select sum(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" & productId & ")AND TACTIC_ID=0)*100 AS MS,	 " &
                                "	Count(VVSR_TAC.CALC_VOL)/(select count(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" & productId & ")AND TACTIC_ID=0	)*100 AS OS	 " &
                                "	From VVSR_TAC	 " &
                                "	Where Ref_Prod=" & productId & " and Tactic_ID=0 and CALC_VOL>0	" &
                                "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation) as tab1	 " &
                                "	left join	 " &
                                "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID) as 'NEDS', sum(CALC_AFT_CIERRE) as 'TotVol', avg(CALC_AFT_CIERRE) as 'Avg_Vol'  ,	 " &
                                "	Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & productId & ") AND TACTIC_ID=" & mytacticid & "	)*100 AS MS,	 " &
                                "	Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & productId & ")AND TACTIC_ID=" & mytacticid & "	)*100 AS OS	 " &
                                "	From VVSR_TAC	 " &
                                "	Where Ref_Prod=" & productId & " and Tactic_ID=" & mytacticid & "  and CALC_AFT_CIERRE>0" &
                                "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation	 " &
                                "	Order By BR_Name, TYPE_OF_Operation	 " &
                                "	)  as tab2 on tab1.TYPE_OF_Operation= tab2.TYPE_OF_Operation and tab1.br_name=tab2.br_name	 " &
                                "	UNION	 " &
                                "	select tab2.BR_Name as Brand, tab2.TYPE_OF_Operation, tab2.Ref_Prod,	 " &
                                "	tab1.NEDS as 'EDS Bef', tab2.NEDS as 'EDS Aft', tab2.NEDS -  if(tab1.NEDS is null,0, tab1.NEDS ) as 'EDS Diff',	 " &
                                "	tab1.TotVol as 'Tot Vol Aft', tab2.TotVol as 'Tot Vol Bef', tab2.TotVol -  if(tab1.TotVol is null,0, tab1.TotVol ) as 'Tot Vol Diff',	 " &
                                "	tab1.Avg_Vol as 'Avg Vol Aft', tab2.Avg_Vol as 'Avg Vol Bef', tab2.Avg_Vol -  if(tab1.Avg_Vol is null,0, tab1.Avg_Vol ) as 'Avg Vol Diff' ,	 " &
                                "	tab1.MS as 'MS Bef', tab2.MS as 'MS Aft', tab2.MS - if(tab1.MS is null,0, tab1.MS ) as 'MS Diff'  ,	 " &
                                "	tab1.OS as 'OS Bef', tab2.OS as 'OS Aft', tab2.OS - if(tab1.OS is null,0, tab1.OS ) as 'OS Diff'	 " &
                                "	from	 " &
                                "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID)  as 'NEDS', sum(CALC_VOL) as 'TotVol', avg(CALC_VOL) as 'Avg_Vol' ,	 " &
                                "	Sum(VVSR_TAC.CALC_VOL)/(select sum(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" & productId & ")AND TACTIC_ID=0	)*100 AS MS,	 " &
                                "	Count(VVSR_TAC.CALC_VOL)/(select count(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" & productId & ")AND TACTIC_ID=0	 )*100 AS OS	 " &
                                "	From VVSR_TAC	 " &
                                "	Where Ref_Prod=" & productId & " and Tactic_ID=0 and CALC_VOL>0	 " &
                                "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation) as tab1	 " &
                                "	right join	 " &
                                "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID) as 'NEDS', sum(CALC_AFT_CIERRE) as 'TotVol', avg(CALC_AFT_CIERRE) as 'Avg_Vol'  ,	 " &
                                "	Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & productId & ")AND TACTIC_ID=" & mytacticid & "	)*100 AS MS,	 " &
                                "	Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & productId & ")AND TACTIC_ID=" & mytacticid & "	)*100 AS OS	 " &
                                "	From VVSR_TAC	 " &
                                "	Where Ref_Prod=" & productId & " and Tactic_ID=" & mytacticid & " and CALC_AFT_CIERRE>0" &
                                "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation	 " &
                                "	Order By BR_Name, TYPE_OF_Operation	 " &
                                "	)  as tab2 on tab1.TYPE_OF_Operation= tab2.TYPE_OF_Operation and tab1.br_name=tab2.br_name " &
                                "	where tab1.BR_Name is null	) as tab3 left join LK on (LK.LK_GRP_NAME ='" & field & "' and LK.BASE_CODE=tab3.TYPE_OF_OPERATION) " & " UNION " &
                                "select Brand,  'All',  `EDS Bef`,  `EDS Aft`, `EDS Diff`, `Tot Vol Bef`,  `Tot Vol Aft`, `Tot Vol Diff`, `Avg Vol Bef`, `Avg Vol Aft`, `Avg Vol Diff` ,`MS Bef`, `MS Aft`, `MS Diff`, `OS Bef`,`OS Aft`, `OS Diff`, " &
                                "round((tab3.`MS Bef`/ tab3.`OS Bef`),2) as `ME Bef`,round((tab3.`MS Aft`/ tab3.`OS Aft`),2) as `ME Aft`, round((tab3.`MS Diff`/ tab3.`OS Diff`),2) as `ME Diff` " &
                                "from (select tab1.BR_Name as Brand, 'tipo oper', tab1.Ref_Prod, tab1.NEDS as 'EDS Bef', tab2.NEDS as 'EDS Aft', " &
                                "if(tab2.NEDS is null,0, tab2.NEDS ) - tab1.NEDS as 'EDS Diff',  tab1.TotVol as 'Tot Vol Bef', tab2.TotVol as 'Tot Vol Aft', " &
                                "if(tab2.TotVol is null,0, tab2.TotVol ) - tab1.TotVol as 'Tot Vol Diff',   tab1.Avg_Vol as 'Avg Vol Bef', tab2.Avg_Vol as 'Avg Vol Aft', " &
                                "if(tab2.Avg_Vol is null,0, tab2.Avg_Vol ) - tab1.Avg_Vol as 'Avg Vol Diff' ,    tab1.MS as 'MS Bef', tab2.MS as 'MS Aft', " &
                                "if(tab2.MS is null,0, tab2.MS ) - tab1.MS as 'MS Diff'  ,  tab1.OS as 'OS Bef', tab2.OS as 'OS Aft', " &
                                "if(tab2.OS is null,0, tab2.OS ) - tab1.OS as 'OS Diff' " &
                                "from " &
                                "(Select tactic_ID,BR_Name, '', Ref_Prod, count(VVSR_TAC.OUTL_ID)  as 'NEDS', sum(CALC_VOL) as 'TotVol', avg(CALC_VOL) as 'Avg_Vol' , " &
                                "Sum(VVSR_TAC.CALC_VOL)/(select sum(CALC_VOL)   from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" & productId & ")AND TACTIC_ID=0)*100 AS MS, " &
                                "Count(VVSR_TAC.CALC_VOL)/(select count(CALC_VOL)   from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" & productId & ")AND TACTIC_ID=0  )*100 AS OS " &
                                "From VVSR_TAC   Where Ref_Prod=" & productId & " and Tactic_ID=0 and CALC_VOL>0 " &
                                "Group By Ref_Prod,BR_Name) as tab1 " &
                                "left join " &
                                "(Select tactic_ID,BR_Name, '', Ref_Prod, count(VVSR_TAC.OUTL_ID) as 'NEDS', sum(CALC_AFT_CIERRE) as 'TotVol', " &
                                "avg(CALC_AFT_CIERRE) as 'Avg_Vol'  ,    Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) " &
                                "from VVSR_TAC " &
                                "where CALC_AFT_CIERRE>0 and (Ref_Prod=" & productId & ") AND TACTIC_ID=" & mytacticid & ")*100 AS MS, " &
                                "Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & productId & ")AND TACTIC_ID=" & mytacticid & "   )*100 AS OS " &
                                "From VVSR_TAC " &
                                "Where Ref_Prod=" & productId & " and Tactic_ID=" & mytacticid & "  and CALC_AFT_CIERRE>0 " &
                                "Group By Ref_Prod,BR_Name " &
                                "Order By BR_Name   )  as tab2 on tab1.br_name=tab2.br_name " &
                                "UNION " &
                                "select tab2.BR_Name as Brand, '', tab2.Ref_Prod, " &
                                "tab1.NEDS as 'EDS Bef', tab2.NEDS as 'EDS Aft', tab2.NEDS -  if(tab1.NEDS is null,0, tab1.NEDS ) as 'EDS Diff', " &
                                "tab1.TotVol as 'Tot Vol Aft', tab2.TotVol as 'Tot Vol Bef', tab2.TotVol -  if(tab1.TotVol is null,0, tab1.TotVol ) as 'Tot Vol Diff', " &
                                "tab1.Avg_Vol as 'Avg Vol Aft', tab2.Avg_Vol as 'Avg Vol Bef', tab2.Avg_Vol -  if(tab1.Avg_Vol is null,0, tab1.Avg_Vol ) as 'Avg Vol Diff' , " &
                                "tab1.MS as 'MS Bef', tab2.MS as 'MS Aft', tab2.MS - if(tab1.MS is null,0, tab1.MS ) as 'MS Diff'  , " &
                                "tab1.OS as 'OS Bef', tab2.OS as 'OS Aft', tab2.OS - if(tab1.OS is null,0, tab1.OS ) as 'OS Diff' " &
                                "from " &
                                "(Select tactic_ID,BR_Name, '', Ref_Prod, count(VVSR_TAC.OUTL_ID)  as 'NEDS', sum(CALC_VOL) as 'TotVol', " &
                                "avg(CALC_VOL) as 'Avg_Vol' ,    Sum(VVSR_TAC.CALC_VOL)/(select sum(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" & productId & ")AND " &
                                "TACTIC_ID=0     )*100 AS MS,    Count(VVSR_TAC.CALC_VOL)/(select count(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" & productId & ")AND " &
                                "TACTIC_ID=0 )*100 AS OS " &
                                "From VVSR_TAC " &
                                "Where Ref_Prod=" & productId & " and Tactic_ID=0 and CALC_VOL>0 " &
                                "Group By Ref_Prod,BR_Name) as tab1 " &
                                "right join " &
                                "(Select tactic_ID,BR_Name, '',Ref_Prod, count(VVSR_TAC.OUTL_ID) as 'NEDS', sum(CALC_AFT_CIERRE) as 'TotVol', " &
                                "avg(CALC_AFT_CIERRE) as 'Avg_Vol'  , " &
                                "Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE)  from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & productId & ")AND TACTIC_ID=" & mytacticid & " )*100 AS MS, " &
                                "Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE)  from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & productId & ")AND TACTIC_ID=" & mytacticid & "  )*100 AS OS " &
                                "From VVSR_TAC " &
                                "Where Ref_Prod=" & productId & " and Tactic_ID=" & mytacticid & " and CALC_AFT_CIERRE>0 " &
                                "Group By Ref_Prod,BR_Name  " &
                                "Order By BR_Name) " &
                                "as tab2 on tab1.br_name=tab2.br_name " &
                                "where tab1.BR_Name is null    ) as tab3   " &
                                " ) as tab4 order by Brand  "

                Else

                    ' Same query as the checked case without the per-brand 'All' union. Each row
                    ' is one brand and type of operation, sorted by Brand.
                    sql = "select * from ( select Brand, LK." & Utilities.Language & " as 'T Oper',  `EDS Bef`,  `EDS Aft`, `EDS Diff`, `Tot Vol Bef`,  `Tot Vol Aft`, `Tot Vol Diff`, `Avg Vol Bef`, `Avg Vol Aft`, `Avg Vol Diff` ,`MS Bef`, `MS Aft`, `MS Diff`, `OS Bef`,`OS Aft`, `OS Diff`, " &
                                "round((tab3.`MS Bef`/ tab3.`OS Bef`),2) as `ME Bef`,round((tab3.`MS Aft`/ tab3.`OS Aft`),2) as `ME Aft`, round((tab3.`MS Diff`/ tab3.`OS Diff`),2) as `ME Diff`  " &
                              "from (select tab1.BR_Name as Brand, tab1.TYPE_OF_Operation, tab1.Ref_Prod,	 " &
                              "	tab1.NEDS as 'EDS Bef', tab2.NEDS as 'EDS Aft', if(tab2.NEDS is null,0, tab2.NEDS ) - tab1.NEDS as 'EDS Diff',	 " &
                              "	tab1.TotVol as 'Tot Vol Bef', tab2.TotVol as 'Tot Vol Aft', if(tab2.TotVol is null,0, tab2.TotVol ) - tab1.TotVol as 'Tot Vol Diff',	 " &
                              "	tab1.Avg_Vol as 'Avg Vol Bef', tab2.Avg_Vol as 'Avg Vol Aft', if(tab2.Avg_Vol is null,0, tab2.Avg_Vol ) - tab1.Avg_Vol as 'Avg Vol Diff' ,	 " &
                              "	tab1.MS as 'MS Bef', tab2.MS as 'MS Aft', if(tab2.MS is null,0, tab2.MS ) - tab1.MS as 'MS Diff'  ,	 " &
                              "	tab1.OS as 'OS Bef', tab2.OS as 'OS Aft', if(tab2.OS is null,0, tab2.OS ) - tab1.OS as 'OS Diff'	 " &
                              "	from	 " &
                              "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID)  as 'NEDS', sum(CALC_VOL) as 'TotVol', avg(CALC_VOL) as 'Avg_Vol' ,	 " &
                              "	Sum(VVSR_TAC.CALC_VOL)/(select sum(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" & productId & ")AND TACTIC_ID=0)*100 AS MS,	 " &
                              "	Count(VVSR_TAC.CALC_VOL)/(select count(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" & productId & ")AND TACTIC_ID=0	)*100 AS OS	 " &
                              "	From VVSR_TAC	 " &
                              "	Where Ref_Prod=" & productId & " and Tactic_ID=0 and CALC_VOL>0	" &
                              "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation) as tab1	 " &
                              "	left join	 " &
                              "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID) as 'NEDS', sum(CALC_AFT_CIERRE) as 'TotVol', avg(CALC_AFT_CIERRE) as 'Avg_Vol'  ,	 " &
                              "	Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & productId & ") AND TACTIC_ID=" & mytacticid & "	)*100 AS MS,	 " &
                              "	Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & productId & ")AND TACTIC_ID=" & mytacticid & "	)*100 AS OS	 " &
                              "	From VVSR_TAC	 " &
                              "	Where Ref_Prod=" & productId & " and Tactic_ID=" & mytacticid & "  and CALC_AFT_CIERRE>0" &
                              "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation	 " &
                              "	Order By BR_Name, TYPE_OF_Operation	 " &
                              "	)  as tab2 on tab1.TYPE_OF_Operation= tab2.TYPE_OF_Operation and tab1.br_name=tab2.br_name	 " &
                              "	UNION	 " &
                              "	select tab2.BR_Name as Brand, tab2.TYPE_OF_Operation, tab2.Ref_Prod,	 " &
                              "	tab1.NEDS as 'EDS Bef', tab2.NEDS as 'EDS Aft', tab2.NEDS -  if(tab1.NEDS is null,0, tab1.NEDS ) as 'EDS Diff',	 " &
                              "	tab1.TotVol as 'Tot Vol Aft', tab2.TotVol as 'Tot Vol Bef', tab2.TotVol -  if(tab1.TotVol is null,0, tab1.TotVol ) as 'Tot Vol Diff',	 " &
                              "	tab1.Avg_Vol as 'Avg Vol Aft', tab2.Avg_Vol as 'Avg Vol Bef', tab2.Avg_Vol -  if(tab1.Avg_Vol is null,0, tab1.Avg_Vol ) as 'Avg Vol Diff' ,	 " &
                              "	tab1.MS as 'MS Bef', tab2.MS as 'MS Aft', tab2.MS - if(tab1.MS is null,0, tab1.MS ) as 'MS Diff'  ,	 " &
                              "	tab1.OS as 'OS Bef', tab2.OS as 'OS Aft', tab2.OS - if(tab1.OS is null,0, tab1.OS ) as 'OS Diff'	 " &
                              "	from	 " &
                              "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID)  as 'NEDS', sum(CALC_VOL) as 'TotVol', avg(CALC_VOL) as 'Avg_Vol' ,	 " &
                              "	Sum(VVSR_TAC.CALC_VOL)/(select sum(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" & productId & ")AND TACTIC_ID=0	)*100 AS MS,	 " &
                              "	Count(VVSR_TAC.CALC_VOL)/(select count(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" & productId & ")AND TACTIC_ID=0	 )*100 AS OS	 " &
                              "	From VVSR_TAC	 " &
                              "	Where Ref_Prod=" & productId & " and Tactic_ID=0 and CALC_VOL>0	 " &
                              "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation) as tab1	 " &
                              "	right join	 " &
                              "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID) as 'NEDS', sum(CALC_AFT_CIERRE) as 'TotVol', avg(CALC_AFT_CIERRE) as 'Avg_Vol'  ,	 " &
                              "	Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & productId & ")AND TACTIC_ID=" & mytacticid & "	)*100 AS MS,	 " &
                              "	Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & productId & ")AND TACTIC_ID=" & mytacticid & "	)*100 AS OS	 " &
                              "	From VVSR_TAC	 " &
                              "	Where Ref_Prod=" & productId & " and Tactic_ID=" & mytacticid & " and CALC_AFT_CIERRE>0" &
                              "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation	 " &
                              "	Order By BR_Name, TYPE_OF_Operation	 " &
                              "	)  as tab2 on tab1.TYPE_OF_Operation= tab2.TYPE_OF_Operation and tab1.br_name=tab2.br_name " &
                              "	where tab1.BR_Name is null	) as tab3 left join LK on (LK.LK_GRP_NAME ='" & field & "' and LK.BASE_CODE=tab3.TYPE_OF_OPERATION) " & " ) as tab4 order by Brand  "

                End If

            End If

            ' Every later step reads the returned table by the column aliases built in the SQL
            ' above. Renaming an alias there means changing the names used below too.
            mydata = BD.queryDataTable(sql)

            ' The new row takes the query's columns. It is filled here and added only after every
            ' value is set, so it always ends up as the last row.
            Dim newRow As DataRow = mydata.NewRow()


            ' Column 0 is Brand, so the total row shows MARKET in the brand column.
            newRow(0) = "MARKET"
            ' The filter leaves out the 'All' rows so each brand is not counted twice, while rows
            ' with a NULL T Oper are still counted. For example, brand A with 10 EDS for one
            ' operation, 5 for another and an All row of 15 gives 15, not 30.
            newRow("EDS Bef") = mydata.Compute("Sum(`EDS Bef`)", "ISNULL([T Oper], '') <> 'All'")
            newRow("EDS Aft") = mydata.Compute("Sum(`EDS Aft`)", "ISNULL([T Oper], '') <> 'All'")
            newRow("EDS Diff") = mydata.Compute("Sum(`EDS Diff`)", "ISNULL([T Oper], '') <> 'All'")
            newRow("Tot Vol Bef") = mydata.Compute("Sum(`Tot Vol Bef`)", "ISNULL([T Oper], '') <> 'All'")
            newRow("Tot Vol Aft") = mydata.Compute("Sum(`Tot Vol Aft`)", "ISNULL([T Oper], '') <> 'All'")
            newRow("Tot Vol Diff") = mydata.Compute("Sum(`Tot Vol Diff`)", "ISNULL([T Oper], '') <> 'All'")
            ' AVG here is a plain mean of the per-group averages, not weighted by outlet count.
            ' The colouring below compares each row's average volume against this value.
            newRow("AVG Vol Bef") = mydata.Compute("AVG(`AVG Vol Bef`)", "ISNULL([T Oper], '') <> 'All'")
            newRow("AVG Vol Aft") = mydata.Compute("AVG(`AVG Vol Aft`)", "ISNULL([T Oper], '') <> 'All'")
            newRow("AVG Vol Diff") = mydata.Compute("AVG(`AVG Vol Diff`)", "ISNULL([T Oper], '') <> 'All'")
            ' MS and OS are percentages of the whole tactic total, so the market as a whole is
            ' fixed at 100 on both sides with no difference.
            newRow("MS Bef") = 100
            newRow("MS Aft") = 100
            newRow("MS Diff") = 0.0
            newRow("OS Bef") = 100
            newRow("OS Aft") = 100
            newRow("OS Diff") = 0.0
            ' Only the product-specific queries return ME columns. The product-5 table lacks them,
            ' and writing to them would throw.
            If mydata.Columns.Contains("ME Bef") Then
                ' ME is MS/OS, and 100/100 gives 1 for the market.
                newRow("ME Bef") = 1.0
                newRow("ME Aft") = 1.0
                newRow("ME Diff") = 0
            End If


            ' Appending after the query keeps MARKET as the final row. The colour loops below
            ' depend on that when they stop at Rows.Count - 2 and read Rows.Count - 1.
            mydata.Rows.Add(newRow)


            With DataGridView1
                .Columns.Clear()
                .AutoResizeColumns()
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                .RowHeadersVisible = False
                .AutoGenerateColumns = True
                .MultiSelect = True
                .SelectionMode = DataGridViewSelectionMode.CellSelect
                .AllowUserToOrderColumns = True
                .AllowUserToDeleteRows = False
                .AllowUserToAddRows = False ' This is to avoid a white row at the end of the datagridview.
                .ScrollBars = ScrollBars.Both
                .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .ColumnHeadersHeight = 35

                .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' Resetting to Nothing before binding mydata forces the grid to regenerate its
                ' columns from the new table.
                .DataSource = Nothing

                .DataSource = mydata

                ' The loop starts at 1 so the Brand text column in position 0 gets no number
                ' format or colouring. The LOGO column does not exist yet, so the indexes here
                ' match the table's columns.
                For z As Integer = 1 To .ColumnCount - 1
                    If (.Columns(z).Name = "OS Diff") Or (.Columns(z).Name = "OS Bef") Or (.Columns(z).Name = "OS Aft") Or
                    (.Columns(z).Name = "ME Bef") Or (.Columns(z).Name = "ME Aft") Or (.Columns(z).Name = "ME Diff") Or
                    (.Columns(z).Name = "MS Aft") Or (.Columns(z).Name = "MS Bef") Or (.Columns(z).Name = "MS Diff") Then
                        ' Share and ratio columns show two decimals, for example 25.0 as 25.00 and
                        ' 1.25 as 1.25.
                        .Columns(z).DefaultCellStyle.Format = "f2"
                        .Columns(z).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Else
                        ' All other columns show whole numbers with group separators, so 12345.6
                        ' appears as 12,346. The format has no effect on the T Oper text column.
                        .Columns(z).DefaultCellStyle.Format = "N0"
                        .Columns(z).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    End If


                    '******************************Set the Colors negative to red, positive to blue, zero to black for the Diff columns ******************************
                    If (.Columns(z).Name = "OS Diff") Or (.Columns(z).Name = "Tot Vol Diff") Or (.Columns(z).Name = "Diff Vol") Or
                        (.Columns(z).Name = "MS Diff") Or (.Columns(z).Name = "ME Diff") Then

                        ' Rows.Count - 2 stops before the MARKET row, so its fixed 0 differences
                        ' keep the default colour. A Diff of -30 is painted red, 12 blue and 0
                        ' black.
                        For B As Integer = 0 To DataGridView1.Rows.Count - 2 ' Exclude the Last Row that is the total market.
                            ' Each value is passed through NZ with 0 before the comparison, so the
                            ' comparison works on a number.
                            If NZ(.Item(z, B).Value, 0) < 0 Then
                                .Item(z, B).Style.ForeColor = Color.Red
                            ElseIf NZ(.Item(z, B).Value, 0) > 0 Then
                                .Item(z, B).Style.ForeColor = Color.Blue
                            Else : .Item(z, B).Style.ForeColor = Color.Black
                            End If
                        Next

                    End If

                    '******************************Set the Colors less than  1 red  greater than 1 in blue Only For ME ******************************

                    If (.Columns(z).Name = "ME Bef") Or (.Columns(z).Name = "ME Aft") Then
                        ' ME is coloured around 1 rather than 0. For example, 1.25 means the
                        ' group's volume share beats its outlet share and is blue, while 0.8 is
                        ' red. The MARKET row is again excluded.
                        For B As Integer = 0 To DataGridView1.Rows.Count - 2
                            If NZ(.Item(z, B).Value, 0) < 1 Then
                                .Item(z, B).Style.ForeColor = Color.Red
                            ElseIf NZ(.Item(z, B).Value, 0) > 1 Then
                                .Item(z, B).Style.ForeColor = Color.Blue
                            Else : .Item(z, B).Style.ForeColor = Color.Black
                            End If
                        Next

                    End If

                    ' *************************************  Avg Vol Painting
                    If (.Columns(z).Name = "Avg Vol Bef") Or (.Columns(z).Name = "Avg Vol Aft") Then
                        ' Each row is compared with the last row, which holds the MARKET average
                        ' computed above. With a market average of 120, a row at 150 turns blue
                        ' and one at 90 turns red.
                        For C As Integer = 0 To DataGridView1.Rows.Count - 2
                            If NZ(.Item(z, C).Value, 0) < NZ(.Item(z, DataGridView1.Rows.Count - 1).Value, 0) Then
                                .Item(z, C).Style.ForeColor = Color.Red
                            ElseIf NZ(.Item(z, C).Value, 0) > NZ(.Item(z, DataGridView1.Rows.Count - 1).Value, 0) Then
                                .Item(z, C).Style.ForeColor = Color.Blue
                            Else : .Item(z, C).Style.ForeColor = Color.Black

                            End If
                        Next

                    End If

                Next
            End With

            'Add Bmp As an Image Column 

            Dim myLogos As New DataGridViewImageColumn

            ' The previous bitmap is disposed before loading a new one. Bitmap.FromFile keeps the
            ' file open until the image is disposed, so each call would otherwise leak one more
            ' open image.
            If myBmp IsNot Nothing Then myBmp.Dispose()
            ' The path is the logos folder joined directly to the file name. Utilities.Logos_Dir
            ' must therefore end with a separator, and a missing file throws into the catch.
            myBmp = System.Drawing.Bitmap.FromFile(Utilities.Logos_Dir + "INDEPENDIENTE" + ".BMP")
            ' The image is set on the column, so every row shows the same bitmap.
            myLogos.Image = myBmp
            myLogos.HeaderText = "BRAND"
            myLogos.Name = "LOGO"

            ' Inserting at index 1 places the logo right after Brand. Column 0 stays Brand, which
            ' the banding below relies on.
            Me.DataGridView1.Columns.Insert(1, myLogos)


            ' Runs over every row including MARKET, which differs from the brand above it and so
            ' takes Change_Color().
            For i As Integer = 0 To DataGridView1.Rows.Count - 1

                ' The first row has no row above to compare with and always gets default_color.
                If i = 0 Then
                    DataGridView1.Rows(i).DefaultCellStyle.BackColor = default_color
                Else

                    ' Column 0 holds Brand. A row repeating the brand of the row above gets
                    ' default_color, and a row whose brand differs from the one above gets
                    ' Change_Color(). The query's ORDER BY Brand keeps rows of one brand together.
                    If DataGridView1.Item(0, i).Value = DataGridView1.Item(0, i - 1).Value Then
                        DataGridView1.Rows(i).DefaultCellStyle.BackColor = default_color

                    Else
                        DataGridView1.Rows(i).DefaultCellStyle.BackColor = Change_Color()


                    End If
                End If


            Next
            '************Do the translation to all Columns ******************


            With DataGridView1
                For i As Integer = 0 To .ColumnCount - 1
                    ' Every header, including LOGO, is replaced by the translation of its column
                    ' Name. This overwrites the "BRAND" header text set on the logo column above.
                    .Columns(i).HeaderText = Translated_Str(.Columns(i).Name)
                Next
            End With

            ' Copying cells to the clipboard always includes the translated header text, even for
            ' a partial selection.
            DataGridView1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText

            ' Ends any cell edit before redrawing. Refreshing the parent repaints the surrounding
            ' controls along with the grid.
            DataGridView1.EndEdit()
            DataGridView1.Refresh()
            DataGridView1.Parent.Refresh()


            ' The table is disposed here, after binding, formatting and colouring have all read
            ' it.
            mydata.Dispose()

        Catch ex As Exception

            ' Only the exception message is shown. The error is not logged or rethrown, and
            ' control returns to the caller normally.
            MsgBox(ex.Message)

        End Try

    End Sub


End Class
