' Spreads each outlet's gap between CALC_VOL and Survey_VOL over the competing outlets reached
' through the CR table, using a score that falls with distance, and writes the result into one
' CI_<OUTL_ID> column per outlet in VVSR_PROCESSING. The four public routines run in the same
' order: drop every existing CI_ column, reset Cierre, add one CI_ column per OUTL_TAC outlet of
' the tactic, then loop over the tactic's rows, emptying and refilling the scratch table COM_IMP
' before writing that outlet's column. After the loop, CALC_AFT_CIERRE is rebuilt as Survey_Vol
' plus all CI_ columns, and Diff is set to its gap from Survey_Vol. The routines differ in curve
' parameters, distance cutoffs, product handling and whether competitor shares are capped.
' Calc_Avg supplies the divisor for the uncapped routines, and Create_TXT_File writes COM_IMP out
' as a CSV file.
Imports System.IO

Module Cierre
    ''' <summary>
    ''' Shared SQL buffer for the routines below. Each loop pass overwrites it twice: first with the
    ''' COM_IMP insert, then with the distribution update.
    ''' </summary>
    Dim Sql_Cierre As String
    ''' <summary>
    ''' Capped variant. Each outlet's loss is shared among competitors in proportion to CI_X, but no
    ''' competitor gives up more than its MAX_Contrib. The excess (Not_Realized) is taken back off
    ''' the outlet's own column, so each CI_ column nets to roughly zero, up to rounding to four
    ''' places.
    ''' </summary>
    Public Sub CI_V6_CST_8_2012(MyTacID As Integer)
        'Note this is based on the ver 5 for products with #/d
        ' NOTE use  Regression for Imports, closeing, too far to porject -this one
        Dim R, A, B, C_Euler_Exp, D_Euler_Exp, E_Euler_Exp As Single
        Dim Sum_Not_Realized As Single
        Dim Rp As Double = 0
        Dim Sum_Vol_Lost As Double = 0
        Dim Sum_CI As Single

        'Clear out DBs
        BD.QueryUpdate("Drop Table COM_IMP")
        ' The table is dropped and recreated so it is sure to carry the Survey_VOL, CI_MAX,
        ' MAX_Contrib and Not_Realized columns. The older routines create a narrower COM_IMP only
        ' if none exists.
        BD.QueryUpdate("CREATE TABLE IF NOT EXISTS COM_IMP (OUTL_ID Double, CALC_VOL Double,Survey_VOL Double, Distance Double, Ref_Prod Double, CI_X Double, CI_MAX Double, MAX_Contrib Double, Not_Realized Double ) COLLATE='utf8_general_ci'")
        Dim MyOutlDt As New DataTable
        Dim MyVVSR As New DataTable
        Dim MyVVSR_SELECET As New DataTable
        MyVVSR = BD.queryDataTable("Select * FROM VVSR_PROCESSING")
        ' Any column whose name starts with CI_ is dropped, including ones from other tactics, so
        ' the columns added below start from their default of zero.
        For Each Col As DataColumn In MyVVSR.Columns
            If Mid(Col.ColumnName, 1, 3) = "CI_" Then
                BD.QueryUpdate("ALTER TABLE VVSR_PROCESSING Drop COLUMN " & Col.ColumnName & ";")
            End If
        Next
        MyVVSR.Columns.Clear()
        MyVVSR.Dispose()
        BD.QueryUpdate("Update VVSR_PROCESSING set Cierre=0")
        ' Below goes thru the outlets 1 at a time
        MyOutlDt = BD.queryDataTable("Select * FROM OUTL_TAC WHERE TACTIC_ID=" & MyTacID & "  Order by OUTL_ID;")
        For Each rw As DataRow In MyOutlDt.Rows
            ' One column per outlet of the tactic, named CI_ plus the outlet id. The loop below
            ' writes into these names, so a processing row whose OUTL_ID has no OUTL_TAC row for
            ' this tactic would address a column that does not exist.
            BD.QueryUpdate("ALTER TABLE VVSR_PROCESSING Add COLUMN CI_" & rw("OUTL_ID") & " Double DEFAULT '0';")
        Next
        MyVVSR_SELECET.Rows.Clear()
        ' Only rows of this tactic with TAC_TYPE above zero act as sources of loss. Competitors
        ' are chosen separately inside the insert below.
        MyVVSR_SELECET = BD.queryDataTable("SELECT * From VVSR_PROCESSING Where TAC_TYPE>0 AND TACTIC_ID=" & MyTacID & ";")
        For Each Rw2 As DataRow In MyVVSR_SELECET.Rows
            '            Calculate Cierre = "Loss" / Current Calc
            '                 R= 10*Vol*1.2/POW(0.000038*3.14159,0.45)*POW(2.71828,(-(POW(CR_Dist,2)/2.5))/2.5
            '                 R= 10*100*1.2 / POW(0.0000118,0,45)*POW(2.71828,(-(POW(5,2)/2.5)))/2.5=5410
            BD.QueryUpdate("Delete from COM_IMP;")
            Dim My_MaxCR As Double = 5.0
            ' Find CI_Curve
            Dim CURVE_TYPE As Integer = NZ(BD.QueryView("Select CI_CURVE From OUTL_TAC Where OUTL_ID=" & Rw2("OUTL_ID").ToString & " And TACTIC_ID=" & MyTacID.ToString & ";").Rows(0)(0), 1)
            If My_MaxCR < 0 Or IsDBNull(My_MaxCR) Then My_MaxCR = 0
            ' The parameters are declared outside the loop, so a curve number with no Case here
            ' keeps the previous outlet's R through E and Rp; before the first match they are
            ' zero. Rp is the distance cutoff used in the insert.
            Select Case CURVE_TYPE
                Case 0, 1     'Fuels STD LDO
                    R = 2.5
                    A = 0.00001
                    B = 1.2
                    C_Euler_Exp = 0.45
                    D_Euler_Exp = 2
                    E_Euler_Exp = 2.5
                    Rp = 4
                Case 5     'ST_ST
                    R = 0.3
                    A = 0.00001
                    B = 4
                    C_Euler_Exp = 0.6
                    D_Euler_Exp = 0.5
                    E_Euler_Exp = 0.1
                    Rp = 0.5
                Case 6     'Jet/FF
                    R = 4
                    A = 0.00001
                    B = 2
                    C_Euler_Exp = 1
                    D_Euler_Exp = 0.4
                    E_Euler_Exp = 0.5
                    Rp = 20
                Case 7     'LUBES
                    R = 0.7
                    A = 0.00001
                    B = 2
                    C_Euler_Exp = 0.95
                    D_Euler_Exp = 0.6
                    E_Euler_Exp = 2
                    Rp = 1.1
            End Select
            Dim RPCHG As String = ""
            ' In the JPCST model, RPCHG becomes the text "1 or VVSR_PROCESSING.Ref_Prod=2".
            ' Spliced into "(Ref_prod=" … ")" it yields "(Ref_prod=1 or
            ' VVSR_PROCESSING.Ref_Prod=2)", so the own-outlet update below covers both products.
            ' Otherwise it covers only the row's own product.
            If Model = "JPCST" Then
                RPCHG = "1 or VVSR_PROCESSING.Ref_Prod=2"
            Else
                RPCHG = Rw2("Ref_Prod")
            End If
            ' Factor applied only to the Ref_Prod 2 branch of the union, which scales those
            ' competitors' CI_X down.
            Dim BLOADPER As Double = 0.08

            ' Two SELECTs joined by UNION. Each picks outlets reached from this one by a CR row of
            ' the tactic or tactic 0, other than itself, with Tac_Type not 3, whose distance
            ' (OVR_CR when present, else CONV_RATE) is below Rp. Ref_Prod 1 rows get CI_X =
            ' 0.1·CALC_VOL·B / (A·3.14159)^C · 2.71828^(−dist^D / R) / E · 0.003 and a MAX_Contrib
            ' of 40% of Survey_VOL, or of CALC_VOL when Survey_VOL is 0. Ref_Prod 2 rows use the
            ' same score times BLOADPER and a 0.4% cap.
            Sql_Cierre = "INSERT INTO COM_IMP ( OUTL_ID, CALC_VOL, Survey_Vol, Distance, Ref_Prod, CI_X, MAX_Contrib) " & _
            "  SELECT VVSR_PROCESSING.OUTL_ID, VVSR_PROCESSING.CALC_VOL, VVSR_PROCESSING.Survey_VOL, " & _
            "if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR) AS Distance, VVSR_PROCESSING.Ref_Prod, " & _
            "  Round(0.1*VVSR_PROCESSING.CALC_VOL*" & B & "/POW(" & A & "*3.14159," & C_Euler_Exp & ")" & _
            "*POW(2.71828,(-(POW(if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)," & D_Euler_Exp & "))/" & R & "))" & _
            "/" & E_Euler_Exp & "*0.003,4) AS CI_X, " & _
            "If(VVSR_PROCESSING.Survey_VOL=0,Round(VVSR_PROCESSING.Calc_VOL*0.4,4),Round(VVSR_PROCESSING.Survey_VOL*0.4,4)) as MAX_Contrib" & _
            " FROM VVSR_PROCESSING INNER JOIN CR ON VVSR_PROCESSING.OUTL_ID = CR.TO_OUTL_ID  " & _
            " WHERE ((VVSR_PROCESSING.OUTL_ID<>" & Rw2("OUTL_ID") & ")  " & _
            " AND (VVSR_PROCESSING.Ref_Prod=1)   " & _
            " AND (VVSR_PROCESSING.Tac_Type<>3))  " & _
            " AND (CR.TACTIC_ID=0 OR CR.TACTIC_ID= " & MyTacID & " ) " & _
            " And if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)<" & Rp & " and CR.FR_OUTL_ID=" & Rw2("OUTL_ID") & " UNION " & _
            " SELECT VVSR_PROCESSING.OUTL_ID, VVSR_PROCESSING.CALC_VOL, VVSR_PROCESSING.Survey_VOL, " & _
            "if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR) AS Distance, VVSR_PROCESSING.Ref_Prod,  " & _
            " " & "Round(0.1*" & BLOADPER & "*VVSR_PROCESSING.CALC_VOL*" & B & "/POW(" & A & "*3.14159," & C_Euler_Exp & ")" & _
            "*POW(2.71828,(-(POW(if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)," & D_Euler_Exp & "))/" & R & "))" & _
            "/" & E_Euler_Exp & "*0.003,4) AS CI_X, " & "If(VVSR_PROCESSING.Survey_VOL=0,Round(VVSR_PROCESSING.Calc_VOL*0.004,4),Round(VVSR_PROCESSING.Survey_VOL*0.004,4)) as MAX_Contrib" & _
            " FROM VVSR_PROCESSING INNER JOIN CR ON VVSR_PROCESSING.OUTL_ID = CR.TO_OUTL_ID  " & _
            " WHERE ((VVSR_PROCESSING.OUTL_ID<>" & Rw2("OUTL_ID") & ")  " & _
            " AND (VVSR_PROCESSING.Ref_Prod=2)  " & _
            " AND (VVSR_PROCESSING.Tac_Type<>3))  " & _
            " AND (CR.TACTIC_ID=0 OR CR.TACTIC_ID= " & MyTacID & " ) " & _
            " And if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)<" & Rp & " and CR.FR_OUTL_ID=" & Rw2("OUTL_ID")
            BD.QueryInsert(Sql_Cierre)

            ' The loss this outlet must hand out. For example, Calc_Vol 500 and Survey_Vol 300
            ' give 200. A negative value means the outlet gains, and the competitors' signs flip
            ' too.
            Sum_Vol_Lost = NZ(Rw2("Calc_Vol"), 0) - NZ(Rw2("Survey_Vol"), 0)

            Sum_Not_Realized = 0
            ' The proportional weights are CI_X divided by this total. When no competitor passed
            ' the filters, the total is zero, the block is skipped, and the outlet's own column
            ' receives the whole loss.
            Sum_CI = NZ(BD.QueryView("SELECT Sum(COM_IMP.CI_X) AS SUM_CI_X FROM COM_IMP").Rows(0)(0), 0)
            If Sum_CI <> 0 Then
                ' CI_MAX holds each competitor's uncapped signed share. "*-" followed by Str
                ' produces text like "*- 200", which the SQL reads as a negative factor.
                BD.QueryUpdate("UPDATE COM_IMP Set CI_MAX=COM_IMP.CI_X*-" & Str(Sum_Vol_Lost) & "/" & Str(Sum_CI) & ";")
                ' Share = CI_X·loss/Sum_CI. Example: CI_X 3 of Sum_CI 12 with loss 200 gives 50;
                ' with MAX_Contrib 40 the competitor column gets −40 and Not_Realized 10, while a
                ' share of 30 would give −30 and 0. When the loss is negative every share is below
                ' a non-negative cap, so gains are never capped.
                Sql_Cierre = "" & _
                 "UPDATE COM_IMP INNER JOIN VVSR_PROCESSING ON (COM_IMP.OUTL_ID = VVSR_PROCESSING.OUTL_ID) AND (COM_IMP.Ref_Prod = VVSR_PROCESSING.Ref_Prod)  " & _
                    "SET VVSR_PROCESSING.CI_" & Rw2("OUTL_ID") & " =If((COM_IMP.CI_X*" & Str(Sum_Vol_Lost) & "/" & Str(Sum_CI) & ")<Max_Contrib,Round(-COM_IMP.CI_X*" & Str(Sum_Vol_Lost) & "/" & Str(Sum_CI) & ",4),-Max_Contrib)" & _
                    " , Not_Realized = If((COM_IMP.CI_X*" & Str(Sum_Vol_Lost) & "/" & Str(Sum_CI) & ")<Max_Contrib,0,round((COM_IMP.CI_X*" & Str(Sum_Vol_Lost) & "/" & Str(Sum_CI) & ")-COM_IMP.Max_Contrib,4));"
                BD.QueryUpdate(Sql_Cierre)
                ' Max Impact is -MAX_Contrib
                Sum_Not_Realized = BD.QueryView(" Select Sum(Not_Realized) from COM_IMP;").Rows(0)(0)
            End If
            ' The outlet's own row keeps its loss minus what competitors could not absorb. In the
            ' example above it gets 200 − 10 = 190, which offsets the competitors' −190.
            BD.QueryUpdate("Update VVSR_PROCESSING set CI_" & Rw2("OUTL_ID") & " =Calc_Vol - Survey_Vol" & "-" & Sum_Not_Realized & " Where (Ref_prod=" & RPCHG & ") And (Tac_Type > 0) And (VVSR_PROCESSING.OUTL_ID=" & Rw2("OUTL_ID") & ");")
            ' This turns NULLs into zero so the final running sum into CALC_AFT_CIERRE cannot turn
            ' NULL.
            BD.QueryUpdate("Update VVSR_PROCESSING set CI_" & Rw2("OUTL_ID") & "=0 where isnull(CI_" & Rw2("OUTL_ID") & ");")
            MyVVSR.Columns.Clear()
            MyVVSR.Dispose()
            MyVVSR.Columns.Clear()
            MyVVSR.Dispose()
        Next
        ' The reset must run before the column loop, because each pass adds one CI_ column onto
        ' the value left by the previous pass.
        BD.QueryUpdate("Update VVSR_PROCESSING set CALC_AFT_CIERRE=Survey_Vol;")
        MyVVSR = BD.QueryView("Select *  FROM VVSR_PROCESSING;")
        ' The column list is read back after the outlet loop so it includes every CI_ column added
        ' above. Backticks quote the name in the update.
        For Each col As DataColumn In MyVVSR.Columns
            If Mid(col.ColumnName, 1, 3) = "CI_" Then
                BD.QueryUpdate("Update VVSR_PROCESSING set CALC_AFT_CIERRE=CALC_AFT_CIERRE+ `" & col.ColumnName & "`;")
            End If
        Next
        ' Diff therefore equals the sum of all CI_ columns for the row.
        BD.QueryUpdate("Update VVSR_PROCESSING set Diff=CALC_AFT_CIERRE-Survey_Vol ;")
        Debug.Print("Finished Cierre...")
        MyOutlDt.Dispose()
        MyVVSR.Dispose()
        MyVVSR_SELECET.Dispose()
    End Sub
    ''' <summary>
    ''' Uncapped variant. Each competitor's column gets −CI_X·loss/Calc_Avg() with no MAX_Contrib
    ''' limit, and the own row gets the full loss. The distance cutoff is a fixed 12 rather than a
    ''' per-curve Rp.
    ''' </summary>
    Public Sub CI_V6_CST_4_2012_OLD(MyTacID As Integer)
        'Note this is based on the ver 5 for products with #/d
        ' NOTE use  Regression for Imports, closeing, too far to porject -this one
        Dim R, A, B, C_Euler_Exp, D_Euler_Exp, E_Euler_Exp As Single
        Dim Rp As Double = 0
        Dim Sum_Vol_Lost As Double = 0

        'Clear out DBs
        BD.QueryUpdate("CREATE TABLE IF NOT EXISTS COM_IMP (OUTL_ID Double, CALC_VOL Double, Distance Double, Ref_Prod Double, CI_X Double ) COLLATE='utf8_general_ci'")
        ' The COM_IMP built above lacks Survey_VOL and the cap columns, but the insert below names
        ' only the columns it fills, so it also works on the wider table from the capped routines.
        Dim MyOutlDt As New DataTable
        Dim MyVVSR As New DataTable
        Dim MyVVSR_SELECET As New DataTable
        ' The same cleanup as the other routines: drop every CI_ column before adding fresh ones
        ' for this tactic.
        MyVVSR = BD.queryDataTable("Select *  FROM VVSR_PROCESSING;")
        For Each Col As DataColumn In MyVVSR.Columns
            If Mid(Col.ColumnName, 1, 3) = "CI_" Then
                BD.QueryUpdate("ALTER TABLE VVSR_PROCESSING Drop COLUMN " & Col.ColumnName & ";")
            End If
        Next
        MyVVSR.Columns.Clear()
        MyVVSR.Dispose()
        BD.QueryUpdate("Update VVSR_PROCESSING set Cierre=0")
        ' Below goes thru the outlets 1 at a time
        MyOutlDt = BD.queryDataTable("Select * FROM OUTL_TAC WHERE TACTIC_ID=" & MyTacID & "  Order by OUTL_ID;")
        For Each rw As DataRow In MyOutlDt.Rows
            BD.QueryUpdate("ALTER TABLE VVSR_PROCESSING Add COLUMN CI_" & rw("OUTL_ID") & " Double DEFAULT '0';")
        Next
        MyVVSR_SELECET.Rows.Clear()
        ' Source rows are again this tactic's rows with TAC_TYPE above zero.
        MyVVSR_SELECET = BD.queryDataTable("SELECT * From VVSR_PROCESSING Where TAC_TYPE>0 AND TACTIC_ID=" & MyTacID & ";")
        For Each Rw2 As DataRow In MyVVSR_SELECET.Rows
            '            Calculate Cierre = "Loss" / Current Calc
            '                 R= 10*Vol*1.2/POW(0.000038*3.14159,0.45)*POW(2.71828,(-(POW(CR_Dist,2)/2.5))/2.5
            '                 R= 10*100*1.2 / POW(0.0000118,0,45)*POW(2.71828,(-(POW(5,2)/2.5)))/2.5=5410
            BD.QueryUpdate("Delete from COM_IMP;")
            Dim My_MaxCR As Double = 5.0
            ' Find CI_Curve
            Dim CURVE_TYPE As Integer = NZ(BD.QueryView("Select CI_CURVE From OUTL_TAC Where OUTL_ID=" & Rw2("OUTL_ID").ToString & " And TACTIC_ID=" & MyTacID.ToString & ";").Rows(0)(0), 1)
            If My_MaxCR < 0 Or IsDBNull(My_MaxCR) Then My_MaxCR = 0
            ' Curve numbers 2 to 4 here carry different parameters from the same numbers in the
            ' capped routine. As there, an unmatched curve keeps the previous outlet's values.
            Select Case CURVE_TYPE
                Case 0, 1     'Fuels STD LDO
                    R = 2.5
                    A = 0.00001
                    B = 1.2
                    C_Euler_Exp = 0.45
                    D_Euler_Exp = 2
                    E_Euler_Exp = 2.5
                Case 2 ' Jet FF
                    R = 7
                    A = 0.00001
                    B = 0.8
                    C_Euler_Exp = 0.45
                    D_Euler_Exp = 0.9
                    E_Euler_Exp = 2.5
                Case 3 ' GASOLINE PR Test
                    R = 3.25
                    A = 0.00001
                    B = 0.45
                    C_Euler_Exp = 0.5
                    D_Euler_Exp = 1.1
                    E_Euler_Exp = 2
                Case 4    'LUBES
                    R = 1
                    A = 0.00001
                    B = 1.4
                    C_Euler_Exp = 0.46
                    D_Euler_Exp = 3.9
                    E_Euler_Exp = 2.5
            End Select
            ' Here RPCHG widens the competitor product filter in the insert. The own-row update
            ' below still uses the row's own Ref_Prod.
            Dim RPCHG As String = ""
            If Model = "JPCST" Then
                RPCHG = "1 or VVSR_PROCESSING.Ref_Prod=2"
            Else
                RPCHG = Rw2("Ref_Prod")
            End If

            ' The exponent wraps a different base: (B/(A·3.14159)^C·2.71828) raised to
            ' −(dist^D/R), then divided by E and multiplied by 0.003. The resulting scores are not
            ' interchangeable with the capped routine's CI_X.
            Sql_Cierre = "INSERT INTO COM_IMP ( OUTL_ID, CALC_VOL, Distance, Ref_Prod, CI_X) " & _
            "  SELECT VVSR_PROCESSING.OUTL_ID, VVSR_PROCESSING.CALC_VOL, if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR) AS Distance, " & _
            "VVSR_PROCESSING.Ref_Prod,   Round(0.1*VVSR_PROCESSING.CALC_VOL*POW(" & B & "/POW(" & A & "*3.14159," & C_Euler_Exp & ")*2.71828,(-(POW(if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)," & D_Euler_Exp & ")/" & R & ")))/" & E_Euler_Exp & "*0.003,4) AS CI_X " & _
            " FROM VVSR_PROCESSING INNER JOIN CR ON VVSR_PROCESSING.OUTL_ID = CR.TO_OUTL_ID  " & _
            " WHERE ((VVSR_PROCESSING.OUTL_ID<>" & Rw2("OUTL_ID") & ")  " & _
            " " & vbTab & vbTab & vbTab & vbTab & vbTab & "AND (VVSR_PROCESSING.Ref_Prod=" & RPCHG & ")  " & _
            " " & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "AND (VVSR_PROCESSING.Tac_Type<>3))  " & _
            " " & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "AND (CR.TACTIC_ID=0 OR CR.TACTIC_ID= " & MyTacID & " ) " & _
            " " & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "And if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)<12 " & _
            " " & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "and CR.FR_OUTL_ID=" & Rw2("OUTL_ID") & ";"
            Debug.Print(Sql_Cierre)
            BD.QueryUpdate(Sql_Cierre)

            ' Calc_Vol minus Survey_Vol, the amount handed to competitors below.
            Sum_Vol_Lost = NZ(Rw2("Calc_Vol"), 0) - NZ(Rw2("Survey_Vol"), 0)

            ' Calc_Avg() returns the total CI_X now in COM_IMP, so the weights CI_X/total sum to
            ' one across competitors, and their columns sum to minus the loss.
            BD.QueryUpdate("UPDATE COM_IMP INNER JOIN VVSR_PROCESSING ON (COM_IMP.OUTL_ID = VVSR_PROCESSING.OUTL_ID) AND (COM_IMP.Ref_Prod = VVSR_PROCESSING.Ref_Prod)  " & _
                        "SET VVSR_PROCESSING.CI_" & Rw2("OUTL_ID") & " =-COM_IMP.CI_X*(" & Sum_Vol_Lost.ToString & ")/" & Calc_Avg().ToString & ";")
            ' Without Not_Realized, the own row takes the full loss and balances the competitor
            ' columns exactly, up to floating-point error.
            BD.QueryUpdate("Update VVSR_PROCESSING set CI_" & Rw2("OUTL_ID") & " =Calc_Vol - Survey_Vol" & " Where (Ref_prod=" & Rw2("Ref_Prod") & ") And (Tac_Type > 0) And (VVSR_PROCESSING.OUTL_ID=" & Rw2("OUTL_ID") & ");")
            ' This turns NULLs into zero before the final summation.
            BD.QueryUpdate("Update VVSR_PROCESSING set CI_" & Rw2("OUTL_ID") & "=0 where CI_" & Rw2("OUTL_ID") & " IS NULL;")
            MyVVSR.Columns.Clear()
            MyVVSR.Dispose()


        Next
        ' The rebuild is the same as in the capped routine: start at Survey_Vol, then add each CI_
        ' column in turn.
        BD.QueryUpdate("Update VVSR_PROCESSING set CALC_AFT_CIERRE=Survey_Vol;")
        MyVVSR = BD.queryDataTable("Select * FROM VVSR_PROCESSING;")
        For Each col As DataColumn In MyVVSR.Columns
            If Mid(col.ColumnName, 1, 3) = "CI_" Then
                BD.QueryUpdate("Update VVSR_PROCESSING set CALC_AFT_CIERRE=CALC_AFT_CIERRE+ `" & col.ColumnName & "`;")
            End If
        Next
        BD.QueryUpdate("Update VVSR_PROCESSING set Diff=CALC_AFT_CIERRE-Survey_Vol ;")
        Debug.Print("Finished Cierre...")
        MyOutlDt.Dispose()
        MyVVSR.Dispose()
        MyVVSR_SELECET.Dispose()
    End Sub
    ''' <summary>
    ''' Capped variant with per-product parameters and UI feedback. The curve column and distance
    ''' cutoff depend on Version1 and Ref_Prod. Competitors must share the source row's product and
    ''' have Tac_Type other than 2 or 3. After totalling, results are rounded, and negative Ref_Prod
    ''' 4 totals are replaced by 10. Errors are caught and shown in a message box.
    ''' </summary>
    Public Sub Competitive_Impact_V5_Fuels(ByVal MyTacID As Integer, ByVal MyProgessBar As ToolStripProgressBar, ByVal mystatusStrip As ToolStripLabel)
        ' This will calculate the Competitive Impact

        Dim R, A, B, C_Euler_Exp, D_Euler_Exp, E_Euler_Exp As Single
        Dim Sum_Not_Realized As Single
        Dim Rp As Double = 12.0
        Dim Sum_Vol_Lost As Double = 0
        Dim Sum_CI As Single
        ' Application.DoEvents here and in the loop lets the status text and progress bar repaint
        ' during the long run of queries.
        mystatusStrip.Text = " Closed-System calculations..."
        MyProgessBar.Visible = True
        MyProgessBar.Enabled = True
        MyProgessBar.Value = 0
        Application.DoEvents()
        'Clear out DBs
        Dim SQL_Cierre As String

        BD.QueryUpdate("Drop Table COM_IMP")
        BD.QueryUpdate("CREATE TABLE IF NOT EXISTS COM_IMP (OUTL_ID Double, CALC_VOL Double,Survey_VOL Double, Distance Double, Ref_Prod Double, CI_X Double, CI_MAX Double, MAX_Contrib Double, Not_Realized Double ) COLLATE='utf8_general_ci'")
        Dim MyOutlDt As New DataTable
        Dim MyVVSR As New DataTable
        Dim MyVVSR_SELECET As New DataTable
        Try

            ' This selection serves only to find the CI_ column names to drop. Because it returns
            ' VVSR_PROCESSING.*, it yields the same columns as the full table.
            Dim Sql_Closed As String = _
                      "Select VVSR_PROCESSING.* FROM VVSR_PROCESSING " & _
                    "inner join PRODS on (VVSR_PROCESSING.Ref_Prod=PRODS.Ref_Prod) " & _
                    "where Modeled=1 and Closed_Prod=1 " & _
                    "order by Ref_Prod"

            MyVVSR_SELECET = BD.QueryView(Sql_Closed)

            For Each Col As DataColumn In MyVVSR_SELECET.Columns
                If Mid(Col.ColumnName, 1, 3) = "CI_" Then
                    BD.QueryUpdate("ALTER TABLE VVSR_PROCESSING Drop COLUMN " & Col.ColumnName & ";")
                End If
            Next
            MyVVSR_SELECET.Columns.Clear()
            MyVVSR_SELECET.Dispose()
            BD.QueryUpdate("Update VVSR_PROCESSING set Cierre=0")

            MyOutlDt = BD.QueryView("Select * " & _
                                             " FROM OUTL_TAC WHERE TACTIC_ID=" & MyTacID & "  Order by OUTL_ID;")

            For Each rw As DataRow In MyOutlDt.Rows
                ' Unlike the other routines, new columns are NOT NULL with a default of 0.
                BD.QueryUpdate("ALTER TABLE VVSR_PROCESSING " & _
                               " Add COLUMN CI_" & rw("OUTL_ID") & " Double NOT NULL DEFAULT '0';")
            Next
            MyOutlDt.Rows.Clear()
            MyOutlDt.Dispose()
            MyVVSR.Rows.Clear()

            ' The progress bar maximum equals the number of rows visited, so the per-row increment
            ' ends exactly at the maximum.
            MyVVSR = BD.QueryView("SELECT * From VVSR_PROCESSING Where TAC_TYPE>0 AND TACTIC_ID=" & MyTacID & ";")
            MyProgessBar.Maximum = MyVVSR.Rows.Count
            MyProgessBar.Minimum = 0
            MyProgessBar.Value = 0
            For Each Rw2 As DataRow In MyVVSR.Rows
                MyProgessBar.Value += 1
                ' Rp returns to 12 on every row, so a curve or product whose branch sets no Rp, or
                ' runs under a Version1 below the gate, filters competitors at 12.
                Rp = 12.0
                Application.DoEvents()
                BD.QueryDelete("Delete from COM_IMP;")
                Dim CURVE_TYPE As Integer
                Dim CI_TYPE As Integer
                ' From Version1 5 the curve is read from a per-product column named P, the
                ' Ref_Prod, then _CI_CURVE (for example P2_CI_CURVE); before that it is read from
                ' the single CI_CURVE. Either way Rows(0) requires an OUTL_TAC row.
                If Version1 >= 5 Then
                    Dim MyTbl As DataTable = BD.QueryView("Select P" & Rw2("Ref_Prod") & "_CI_CURVE,TYPE_LOCATION From OUTL_TAC Where OUTL_ID=" & Rw2("OUTL_ID").ToString & " And TACTIC_ID=" & MyTacID.ToString & ";")
                    CURVE_TYPE = NZ(MyTbl.Rows(0)(0), 0)
                    CI_TYPE = NZ(MyTbl.Rows(0)(1), 0)
                Else
                    Dim MyTbl As DataTable = BD.QueryView("Select CI_CURVE,TYPE_LOCATION From OUTL_TAC Where OUTL_ID=" & Rw2("OUTL_ID").ToString & " And TACTIC_ID=" & MyTacID.ToString & ";")
                    CURVE_TYPE = NZ(MyTbl.Rows(0)(0), 0)
                    CI_TYPE = NZ(MyTbl.Rows(0)(1), 0)
                End If
                If Version1 >= 11 Then
                    ' From Version1 11, a curve of 0 combined with TYPE_LOCATION 6 is treated as
                    ' curve 3.
                    If CURVE_TYPE = 0 Then If CI_TYPE = 6 Then CURVE_TYPE = 3
                End If
                ' Cases 0 to 3 choose parameters by product: one set for Ref_Prod 1 and 2, another
                ' for 3. Any other product keeps the previous row's values. Cases 4 and 5 ignore
                ' the product. Each Rp override applies only above its Version1 threshold.
                Select Case CURVE_TYPE
                    Case 0, 1     'Fuels STD LDO
                        If Rw2("Ref_Prod") = 1 Or Rw2("Ref_Prod") = 2 Then
                            R = 2.5
                            A = 0.00001
                            B = 1.2
                            C_Euler_Exp = 0.45
                            D_Euler_Exp = 2
                            E_Euler_Exp = 2.5
                            If Version1 >= 8 Then Rp = 4
                        ElseIf Rw2("Ref_Prod") = 3 Then
                            R = 2.0
                            A = 0.00001
                            B = 1.2
                            C_Euler_Exp = 0.45
                            D_Euler_Exp = 2
                            E_Euler_Exp = 2.5
                            If Version1 >= 18 Then Rp = 2
                        End If
                    Case 2    ' FF/JET
                        If Rw2("Ref_Prod") = 1 Or Rw2("Ref_Prod") = 2 Then
                            R = 8.0
                            A = 0.00001
                            B = 0.8
                            C_Euler_Exp = 0.45
                            D_Euler_Exp = 0.9
                            E_Euler_Exp = 2.5
                            If Version1 >= 8 Then Rp = 15
                        ElseIf Rw2("Ref_Prod") = 3 Then
                            R = 2.0
                            A = 0.00001
                            B = 1.2
                            C_Euler_Exp = 0.45
                            D_Euler_Exp = 2
                            E_Euler_Exp = 2.5
                            If Version1 >= 18 Then Rp = 4
                        End If
                    Case 3   'Gasoline and Diesel in Puerto Rico
                        If Rw2("Ref_Prod") = 1 Or Rw2("Ref_Prod") = 2 Then
                            R = 2.5
                            A = 0.00001
                            B = 0.45
                            C_Euler_Exp = 0.5
                            D_Euler_Exp = 1.1
                            E_Euler_Exp = 2
                            If Version1 >= 8 Then Rp = 6
                        ElseIf Rw2("Ref_Prod") = 3 Then
                            R = 2.0
                            A = 0.00001
                            B = 1.2
                            C_Euler_Exp = 0.45
                            D_Euler_Exp = 2
                            E_Euler_Exp = 2.5
                            If Version1 >= 18 Then Rp = 3
                        End If
                    Case 4     'LUBES
                        R = 1
                        A = 0.00001
                        B = 1.4
                        C_Euler_Exp = 0.46
                        D_Euler_Exp = 3.9
                        E_Euler_Exp = 2.5
                        If Version1 >= 8 Then Rp = 1
                    Case 5     'Eval
                        R = 2
                        A = 0.00001
                        B = 1.2
                        C_Euler_Exp = 0.45
                        D_Euler_Exp = 2
                        E_Euler_Exp = 2.5
                        If Version1 >= 18 Then Rp = 1.5
                End Select
                ' This assignment goes to the local SQL_Cierre declared above; Visual Basic names
                ' are case-insensitive, so the local shadows the module field. The score and cap
                ' follow the capped routine's Ref_Prod 1 branch, limited to the row's own product.
                Sql_Cierre = "INSERT INTO COM_IMP ( OUTL_ID, CALC_VOL, Survey_Vol, Distance, Ref_Prod, CI_X, MAX_Contrib) " & _
                    "  SELECT VVSR_PROCESSING.OUTL_ID, VVSR_PROCESSING.CALC_VOL, VVSR_PROCESSING.Survey_VOL, " & _
                    "if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR) AS Distance, VVSR_PROCESSING.Ref_Prod, " & _
                    "  Round(0.1*VVSR_PROCESSING.CALC_VOL*" & B & "/POW(" & A & "*3.14159," & C_Euler_Exp & ")" & _
                    "*POW(2.71828,(-(POW(if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)," & D_Euler_Exp & "))/" & R & "))" & _
                    "/" & E_Euler_Exp & "*0.003,4) AS CI_X, " & _
                    "If(VVSR_PROCESSING.Survey_VOL=0,Round(VVSR_PROCESSING.Calc_VOL*0.4,4),Round(VVSR_PROCESSING.Survey_VOL*0.4,4)) as MAX_Contrib" & _
                    " FROM VVSR_PROCESSING INNER JOIN CR ON VVSR_PROCESSING.OUTL_ID = CR.TO_OUTL_ID  " & _
                    " WHERE ((VVSR_PROCESSING.OUTL_ID<>" & Rw2("OUTL_ID") & ")  " & _
                    " " & vbTab & vbTab & vbTab & vbTab & vbTab & "AND (VVSR_PROCESSING.Ref_Prod=" & Rw2("Ref_Prod") & ")  " & _
                    " " & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "AND (VVSR_PROCESSING.Tac_Type<>3 and VVSR_PROCESSING.Tac_Type<>2))  " & _
                    " " & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "AND (CR.TACTIC_ID=0 OR CR.TACTIC_ID= " & MyTacID & " ) " & _
                    " " & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "And if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)< " & Rp & _
                    " " & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "and CR.FR_OUTL_ID=" & Rw2("OUTL_ID") & ";"

                BD.QueryInsert(Sql_Cierre)

                Sum_Vol_Lost = NZ(Rw2("Calc_Vol"), 0) - NZ(Rw2("Survey_Vol"), 0)
                Sum_Not_Realized = 0
                ' The product filter here matches the insert, which already admits only this
                ' product, so the total covers every row in COM_IMP.
                Sum_CI = NZ(BD.QueryView("SELECT Sum(COM_IMP.CI_X) AS SUM_CI_X FROM COM_IMP Where Ref_prod=" & Rw2("Ref_Prod")).Rows(0)(0), 0)
                If Sum_CI <> 0 Then
                    BD.QueryUpdate("UPDATE COM_IMP Set CI_MAX=COM_IMP.CI_X*-" & Str(Sum_Vol_Lost) & "/" & Str(Sum_CI) & " Where Ref_prod=" & Rw2("Ref_Prod") & ";")
                    Sql_Cierre = "" & _
                     "UPDATE COM_IMP INNER JOIN VVSR_PROCESSING ON (COM_IMP.OUTL_ID = VVSR_PROCESSING.OUTL_ID) AND (COM_IMP.Ref_Prod = VVSR_PROCESSING.Ref_Prod)  " & _
                        "SET VVSR_PROCESSING.CI_" & Rw2("OUTL_ID") & " =If((COM_IMP.CI_X*" & Str(Sum_Vol_Lost) & "/" & Str(Sum_CI) & ")<Max_Contrib,Round(-COM_IMP.CI_X*" & Str(Sum_Vol_Lost) & "/" & Str(Sum_CI) & ",4),-Max_Contrib)" & _
                        " , Not_Realized = If((COM_IMP.CI_X*" & Str(Sum_Vol_Lost) & "/" & Str(Sum_CI) & ")<Max_Contrib,0,round((COM_IMP.CI_X*" & Str(Sum_Vol_Lost) & "/" & Str(Sum_CI) & ")-COM_IMP.Max_Contrib,4));"

                    BD.QueryUpdate(Sql_Cierre)
                    ' Max Impact is -MAX_Contrib
                    Sum_Not_Realized = BD.QueryView(" Select Sum(Not_Realized) from COM_IMP;").Rows(0)(0)
                End If
                ' This is the same balancing as the capped routine, with the own-row filter on the
                ' row's own Ref_Prod.
                BD.QueryUpdate("Update VVSR_PROCESSING set CI_" & Rw2("OUTL_ID") & " =Calc_Vol - Survey_Vol" & "-" & Sum_Not_Realized & " Where (Ref_prod=" & Rw2("Ref_Prod") & ") And (Tac_Type > 0) And (VVSR_PROCESSING.OUTL_ID=" & Rw2("OUTL_ID") & ");")
                ' This is kept even though the columns here are NOT NULL, so the step matches the
                ' other routines.
                BD.QueryUpdate("Update VVSR_PROCESSING set CI_" & Rw2("OUTL_ID") & "=0 where isnull(CI_" & Rw2("OUTL_ID") & ");")
                MyVVSR_SELECET.Columns.Clear()
                MyVVSR_SELECET.Dispose()
            Next
            ' Survey_Vol is the starting point for every row; the CI_ sums are added next.
            BD.QueryUpdate("Update VVSR_PROCESSING set CALC_AFT_CIERRE=Survey_Vol;")
            ' only put it in the Closed Products which the loop above covers that ones with a sold # of gallons/day (All closed products except 4 (It has it)
            MyVVSR_SELECET = BD.QueryView("Select VVSR_PROCESSING.*  FROM VVSR_PROCESSING inner Join PRODS on (VVSR_PROCESSING.Ref_Prod=PRODS.Ref_Prod)" & _
                                  " Where Modeled=1 and Closed_Prod=1;")  ' Includes imports/Exports
            For Each col As DataColumn In MyVVSR_SELECET.Columns
                If Mid(col.ColumnName, 1, 3) = "CI_" Then
                    BD.QueryUpdate("Update VVSR_PROCESSING set CALC_AFT_CIERRE=CALC_AFT_CIERRE+ `" & col.ColumnName & "`;")
                End If
            Next
            'Caclulate the sum of the columns which is the Calc_Vol after cierre
            BD.QueryUpdate("Update VVSR_PROCESSING, PRODS set CALC_AFT_CIERRE=Round(CALC_Vol) Where VVSR_PROCESSING.Ref_Prod=PRODS.Ref_Prod and Modeled=1 and Closed_Prod=0;")
            ' Together with the preceding update, modeled products that are not closed take
            ' Round(CALC_Vol) and discard the CI_ sum, while modeled closed products keep their
            ' summed value, rounded.
            BD.QueryUpdate("Update VVSR_PROCESSING, PRODS set CALC_AFT_CIERRE=Round(CALC_AFT_CIERRE) Where VVSR_PROCESSING.Ref_Prod=PRODS.Ref_Prod and Modeled=1 and Closed_Prod=1;")
            ' CALC_Vol Is not rounded , make negative prods = 10 on the 4th
            MyVVSR_SELECET = BD.QueryView("Select *  FROM VVSR_PROCESSING Where ref_Prod=4;")
            Dim FND_NG_4 As Boolean = False
            For Each rw As DataRow In MyVVSR_SELECET.Rows()
                If NZ(rw("CALC_AFT_CIERRE"), 0) < 0 AndAlso rw("Ref_Prod") = 4 Then
                    BD.QueryUpdate("Update VVSR_PROCESSING set CALC_AFT_CIERRE=10 Where OUTL_ID=" & rw("OUTL_ID") & " and ref_Prod=4;")
                    FND_NG_4 = True
                End If
            Next
            ' Diff is rounded to whole units, matching the rounded CALC_AFT_CIERRE.
            BD.QueryUpdate("Update VVSR_PROCESSING set Diff=Round(CALC_AFT_CIERRE-Survey_Vol,0) ;")
            Debug.Print("Finished Cierre...")
        Catch Ex As Exception
            ' A failure at any step stops the remaining queries. Tables already altered or updated
            ' stay as they were at that moment.
            MsgBox(Ex.Message & " / " & Ex.Source)
        End Try
        ' This runs after success or a caught error, so the progress bar is always hidden when the
        ' method returns.
        MyProgessBar.Visible = False
        MyOutlDt.Dispose()
        MyVVSR.Dispose()
        MyVVSR_SELECET.Dispose()
    End Sub
    ''' <summary>
    ''' Uncapped variant like CI_V6_CST_4_2012_OLD, except that competitors are filtered on the
    ''' source row's own Ref_Prod instead of the Model-dependent RPCHG.
    ''' </summary>
    Public Sub Competitive_Impact_V5_CST(MyTacID As Integer)
        'Note this is based on the ver 5 for products with #/d
        ' NOTE use  Regression for Imports, closeing, too far to porject -this one
        Dim R, A, B, C_Euler_Exp, D_Euler_Exp, E_Euler_Exp As Single
        Dim Rp As Double = 0
        Dim Sum_Vol_Lost As Double = 0
        'Clear out DBs
        BD.QueryUpdate("CREATE TABLE IF NOT EXISTS COM_IMP (OUTL_ID Double, CALC_VOL Double, Distance Double, Ref_Prod Double, CI_X Double ) COLLATE='utf8_general_ci'")
        Dim MyOutlDt As New DataTable
        Dim MyVVSR As New DataTable
        Dim MyVVSR_SELECET As New DataTable
        ' All existing CI_ columns are dropped so this run starts from fresh columns.
        MyVVSR = BD.queryDataTable("Select *  FROM VVSR_PROCESSING;")
        For Each Col As DataColumn In MyVVSR.Columns
            If Mid(Col.ColumnName, 1, 3) = "CI_" Then
                BD.QueryUpdate("ALTER TABLE VVSR_PROCESSING Drop COLUMN " & Col.ColumnName & ";")
            End If
        Next
        MyVVSR.Columns.Clear()
        MyVVSR.Dispose()
        BD.QueryUpdate("Update VVSR_PROCESSING set Cierre=0")
        ' Below goes thru the outlets 1 at a time
        MyOutlDt = BD.queryDataTable("Select * FROM OUTL_TAC WHERE TACTIC_ID=" & MyTacID & "  Order by OUTL_ID;")
        For Each rw As DataRow In MyOutlDt.Rows
            BD.QueryUpdate("ALTER TABLE VVSR_PROCESSING Add COLUMN CI_" & rw("OUTL_ID") & " Double DEFAULT '0';")
        Next
        MyVVSR_SELECET.Rows.Clear()
        ' Source rows are this tactic's rows with TAC_TYPE above zero.
        MyVVSR_SELECET = BD.queryDataTable("SELECT * From VVSR_PROCESSING Where TAC_TYPE>0 AND TACTIC_ID=" & MyTacID & ";")
        For Each Rw2 As DataRow In MyVVSR_SELECET.Rows
            '            Calculate Cierre = "Loss" / Current Calc
            '                 R= 10*Vol*1.2/POW(0.000038*3.14159,0.45)*POW(2.71828,(-(POW(CR_Dist,2)/2.5))/2.5
            '                 R= 10*100*1.2 / POW(0.0000118,0,45)*POW(2.71828,(-(POW(5,2)/2.5)))/2.5=5410
            BD.QueryUpdate("Delete from COM_IMP;")
            Dim My_MaxCR As Double = 5.0
            ' Find CI_Curve
            Dim CURVE_TYPE As Integer = NZ(BD.QueryView("Select CI_CURVE From OUTL_TAC Where OUTL_ID=" & Rw2("OUTL_ID").ToString & " And TACTIC_ID=" & MyTacID.ToString & ";").Rows(0)(0), 1)
            If My_MaxCR < 0 Or IsDBNull(My_MaxCR) Then My_MaxCR = 0
            Select Case CURVE_TYPE
                Case 0, 1     'Fuels STD LDO
                    R = 2.5
                    A = 0.00001
                    B = 1.2
                    C_Euler_Exp = 0.45
                    D_Euler_Exp = 2
                    E_Euler_Exp = 2.5
                Case 2 ' Jet FF
                    R = 7
                    A = 0.00001
                    B = 0.8
                    C_Euler_Exp = 0.45
                    D_Euler_Exp = 0.9
                    E_Euler_Exp = 2.5
                Case 3 ' GASOLINE PR Test
                    R = 3.25
                    A = 0.00001
                    B = 0.45
                    C_Euler_Exp = 0.5
                    D_Euler_Exp = 1.1
                    E_Euler_Exp = 2
                Case 4    'LUBES
                    R = 1
                    A = 0.00001
                    B = 1.4
                    C_Euler_Exp = 0.46
                    D_Euler_Exp = 3.9
                    E_Euler_Exp = 2.5
            End Select

            ' This uses the same score formula and the same fixed distance cutoff of 12 as
            ' CI_V6_CST_4_2012_OLD.
            Sql_Cierre = "INSERT INTO COM_IMP ( OUTL_ID, CALC_VOL, Distance, Ref_Prod, CI_X) " & _
            "  SELECT VVSR_PROCESSING.OUTL_ID, VVSR_PROCESSING.CALC_VOL, if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR) AS Distance, " & _
            "VVSR_PROCESSING.Ref_Prod,   Round(0.1*VVSR_PROCESSING.CALC_VOL*POW(" & B & "/POW(" & A & "*3.14159," & C_Euler_Exp & ")*2.71828,(-(POW(if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)," & D_Euler_Exp & ")/" & R & ")))/" & E_Euler_Exp & "*0.003,4) AS CI_X " & _
            " FROM VVSR_PROCESSING INNER JOIN CR ON VVSR_PROCESSING.OUTL_ID = CR.TO_OUTL_ID  " & _
            " WHERE ((VVSR_PROCESSING.OUTL_ID<>" & Rw2("OUTL_ID") & ")  " & _
            " " & vbTab & vbTab & vbTab & vbTab & vbTab & "AND (VVSR_PROCESSING.Ref_Prod=" & Rw2("Ref_Prod") & ")  " & _
            " " & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "AND (VVSR_PROCESSING.Tac_Type<>3))  " & _
            " " & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "AND (CR.TACTIC_ID=0 OR CR.TACTIC_ID= " & MyTacID & " ) " & _
            " " & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "And if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)<12 " & _
            " " & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "and CR.FR_OUTL_ID=" & Rw2("OUTL_ID") & ";"
            Debug.Print(Sql_Cierre)


            BD.QueryUpdate(Sql_Cierre)

            Sum_Vol_Lost = NZ(Rw2("Calc_Vol"), 0) - NZ(Rw2("Survey_Vol"), 0)

            ' Each competitor's column gets −CI_X·loss/Calc_Avg(). For example, CI_X 3, total 12
            ' and loss 200 give −50.
            BD.QueryUpdate("UPDATE COM_IMP INNER JOIN VVSR_PROCESSING ON (COM_IMP.OUTL_ID = VVSR_PROCESSING.OUTL_ID) AND (COM_IMP.Ref_Prod = VVSR_PROCESSING.Ref_Prod)  " & _
                        "SET VVSR_PROCESSING.CI_" & Rw2("OUTL_ID") & " =-COM_IMP.CI_X*(" & Sum_Vol_Lost.ToString & ")/" & Calc_Avg().ToString & ";")
            ' The own row takes the full loss, offsetting the competitors' shares.
            BD.QueryUpdate("Update VVSR_PROCESSING set CI_" & Rw2("OUTL_ID") & " =Calc_Vol - Survey_Vol" & " Where (Ref_prod=" & Rw2("Ref_Prod") & ") And (Tac_Type > 0) And (VVSR_PROCESSING.OUTL_ID=" & Rw2("OUTL_ID") & ");")
            BD.QueryUpdate("Update VVSR_PROCESSING set CI_" & Rw2("OUTL_ID") & "=0 where CI_" & Rw2("OUTL_ID") & " IS NULL;")
            MyVVSR.Columns.Clear()
            MyVVSR.Dispose()


        Next
        BD.QueryUpdate("Update VVSR_PROCESSING set CALC_AFT_CIERRE=Survey_Vol;")
        MyVVSR = BD.queryDataTable("Select * FROM VVSR_PROCESSING;")
        For Each col As DataColumn In MyVVSR.Columns
            If Mid(col.ColumnName, 1, 3) = "CI_" Then
                BD.QueryUpdate("Update VVSR_PROCESSING set CALC_AFT_CIERRE=CALC_AFT_CIERRE+ `" & col.ColumnName & "`;")
            End If
        Next
        BD.QueryUpdate("Update VVSR_PROCESSING set Diff=CALC_AFT_CIERRE-Survey_Vol ;")
        Debug.Print("Finished Cierre...")
        MyOutlDt.Dispose()
        MyVVSR.Dispose()
        MyVVSR_SELECET.Dispose()
    End Sub

    ''' <summary>
    ''' Returns the total CI_X currently in COM_IMP when it is positive, and 0 otherwise. The
    ''' callers run it after filling COM_IMP for one outlet, so it reflects only that outlet's
    ''' competitors.
    ''' </summary>
    Private Function Calc_Avg() As Double
        Calc_Avg = 0
        Dim MyDt As New DataTable
        MyDt = BD.queryDataTable("SELECT Sum(COM_IMP.CI_X) AS SUM_CI_X FROM COM_IMP;")
        ' The aggregate query yields one row, so the loop assigns once; a NULL or non-positive
        ' total leaves the result at 0.
        If NZ(MyDt.Rows(0)(0), 0) > 0 Then
            Dim Rw As DataRow
            For x = 0 To MyDt.Rows.Count - 1
                Rw = MyDt.Rows(x)
                Calc_Avg = Rw("SUM_CI_X")
            Next
        End If
        MyDt.Columns.Clear()
        MyDt.Rows.Clear()
        MyDt.Dispose()
    End Function
    ''' <summary>
    ''' Writes the current COM_IMP rows, ordered by outlet, to a CSV file named after eds_number. It
    ''' shows the wait cursor while writing.
    ''' </summary>
    Private Sub Create_TXT_File(eds_number As Long)
        Dim my_tbl As New DataTable
        Dim my_row As DataRow
        Dim SQLStr1 As String = "SELECT *  from COM_IMP order by OUTL_ID;"
        my_tbl = BD.queryDataTable(SQLStr1)
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' FileMode.Create replaces any earlier file with the same number. The writer uses ASCII
        ' encoding.
        Dim oFileStream As New FileStream("C:\DORVANEX\" & eds_number & ".csv", FileMode.Create, FileAccess.Write)
        Dim oStreamWriter As New StreamWriter(oFileStream, System.Text.Encoding.ASCII)
        ' When COM_IMP is empty the file is still created but left with no header and no rows.
        If my_tbl.Rows.Count > 0 Then
            oStreamWriter.WriteLine("EDS_SO, EDS, Vol, Distancia, Ref_Prod, Cierre")
            For x = 0 To my_tbl.Rows.Count - 1
                my_row = my_tbl.Rows(x)
                ' Each line starts with eds_number, followed by OUTL_ID, CALC_VOL, Distance,
                ' Ref_Prod and CI_X, in the order of the Spanish header.
                oStreamWriter.WriteLine(eds_number & "," & my_row("OUTL_ID") & "," & my_row("CALC_VOL") & ",  " & my_row("Distance") & ", " & my_row("Ref_Prod") & ", " & my_row("CI_X"))
            Next
        End If
        oStreamWriter.Close()
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

End Module
