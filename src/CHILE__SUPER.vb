' Computes four scores for each outlet row in the OUTL table: facility, merchandising, price and
' traffic. It writes them into the matching VVSR row whose Ref_Prod is 1, then passes the whole
' VVSR table to BD.BatchUpdate_VVSR. The scoring functions take no arguments and read only
' module-level fields, so InitGlobalVars must copy the current drVarScr row into those fields
' before they run. Calc_SUPE_Scores_Chile drives this order row by row: set drVarScr, call
' InitGlobalVars, then call the four score functions.
Option Explicit On
Imports MySql.Data.MySqlClient
Public Module CHILE__SUPER

    Dim con As New MySql.Data.MySqlClient.MySqlConnection
    Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
    Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter
    Dim dt As New DataTable
    Dim ds As New DataSet
    Dim dtMKT As New DataTable, drMKT As DataRow
    Dim dtVVSR As New DataTable
    Dim drVarScr As DataRow

    Dim drD As DataRow
    Dim OUTL_NAME As String
    Dim PROX_TAXI As Integer
    Dim PROX_SCHOOLS As Integer
    Dim PROX_COMMERCIAL_SQUARE As Integer
    Dim PROX_BANK As Integer
    Dim PROX_BUSS As Integer
    Dim VINOLICOR As Integer
    Dim Cigarrillos As Integer
    Dim telefonos As Integer
    Dim Cerveza As Integer
    Dim Verduras As Integer
    Dim Utility_Payment As Integer
    Dim Phone_Cards As Integer
    Dim LOTTO As Integer
    Dim ATM As Integer
    Dim PIZZA As Integer
    Dim HAMBURGER As Integer
    Dim BALADAS As Integer
    Dim BURRITAS As Integer
    Dim TACOS As Integer
    Dim ENCHILADAS As Integer
    Dim PAN_FRIJOLES As Integer
    Dim CHICKEN As Integer
    Dim HOTDOGS As Integer
    Dim SANDWICH As Integer
    Dim PARK_SPACES_INTERNAL As Integer
    Dim PARK_SPACES_EXTERNAL As Integer
    Dim HOURS_OPEN_MON_FRI As Integer
    Dim HOURS_OPEN_SAT As Integer
    Dim HOURS_OPEN_SUN As Integer
    Dim ADDRESS1_TRAFFIC As Integer
    Dim ADDRESS2_TRAFFIC As Integer
    Dim ADDRESS1_BARRIER As Integer
    Dim ADDRESS2_BARRIER As Integer
    Dim ADDRESS1_THRU_LANES As Integer
    Dim ADDRESS2_THRU_LANES As Integer
    Dim ADDRESS1_SEMAFORO As Integer
    Dim ADDRESS2_SEMAFORO As Integer
    Dim NEAR_FAR_CORNER As Integer
    Dim PRICE_1 As Double
    Dim PRICE_2 As Double
    Dim PRICE_3 As Double
    Dim PRICE_4 As Double
    Dim PRICE_5 As Double
    Dim PRICE_6 As Double
    Dim PRICE_7 As Double
    Dim PRICE_8 As Double
    Dim PRICE_9 As Double

    Dim INSIDE_APPEARANCE As Integer
    Dim EXTERNAL_APPEARANCE As Integer
    Dim ACCESSIBILITY_RATING As Integer
    Dim VISIBILITY_RATING As Integer
    Dim CLEANNESS_RATING As Integer
    Dim PEDESTRIAN_RATING As Integer
    Dim PRODUCT_DISPLAY As Integer
    Dim RATING_PRICE_POSITION As Integer
    Dim RATING_INSIDE_PROMO_MERCH As Integer

    Dim TYPE_OF_OPERATION As Integer
    Dim TYPE_LOCATION As Integer
    Dim ACCESS_TYPE As Integer
    Dim SERVICE_WINDOWS As Integer
    Dim EXTERNAL_SELLING_AREA As Integer
    Dim CLERKS As Integer
    Dim NO_OF_REGISTERS As Integer
    Dim SHELVES As Integer
    Dim GONDOLAS_SIZE As Integer
    Dim GONDOLAS As Integer

    Dim OPEN_CASE As Integer
    Dim COOLER_DOORS As Integer
    Dim SEATS As Integer
    Dim BREAKFAST_SERVED As Integer
    Dim LUNCH_SERVED As Integer
    Dim DINNER_SERVED As Integer
    Dim SITE_LOCATION As Byte
    Dim P1_VOL As Double
    Dim P1_OFFR_ANS As Integer

    Dim STORE_TYPE As Integer
    Dim SELLING_AREA As Integer

    Dim CREDIT_CARD As Integer
    Dim MKT_AVG_PRICE_1 As Double
    Dim MKT_AVG_PRICE_2 As Double
    Dim MKT_AVG_PRICE_3 As Double
    Dim MKT_AVG_PRICE_4 As Double
    Dim MKT_AVG_PRICE_5 As Double
    Dim MKT_AVG_PRICE_6 As Double
    Dim MKT_AVG_PRICE_7 As Double
    Dim MKT_AVG_PRICE_8 As Double
    Dim MKT_AVG_PRICE_9 As Double

    Public Sub Calc_SUPE_Scores_Chile()

        Dim a As Double
        Dim b As Double
        Dim c As Double
        Dim d As Double

        Dim DSe As DataSet = New DataSet

        ' The DataSet created on the declaration line is replaced by the one returned for this
        ' query; only its Tables(0) is used later, both for the per-outlet Select and for the
        ' batch update.
        DSe = BD.queryDataSet("Select * From VVSR;")
        dtMKT = BD.queryDataTable("Select * From MKT;")
        ' MKT only has to contain at least one row. If it is empty, the sub returns before OUTL is
        ' read, so no VVSR scores are written and no batch update is attempted.
        If dtMKT.Rows.Count > 0 Then
            drMKT = dtMKT.Rows(0)
        Else
            MsgBox("Market table is empty.  Execution terminates...")
            Return
        End If

        ' dt is a module-level field that is reused here to hold every OUTL row; it is disposed at
        ' the end of the sub.
        dt = BD.queryDataTable("Select * from OUTL;")

        If dt.Rows.Count > 0 Then
            drVarScr = dt.Rows(0)
            Try
                InitGlobalVars()
            Catch Exc As Exception
                ' The loop below reports this outlet's error.
            End Try


            If dt.Rows.Count > 0 Then
                ' Each pass points drVarScr at row Z and refreshes the module fields before any
                ' scoring call. Skipping or reordering InitGlobalVars would make the four
                ' functions score the previous outlet's values.
                For Z = 0 To dt.Rows.Count - 1
                    drVarScr = dt.Rows(Z)
                    Try
                        InitGlobalVars()

                        ' Only outlets whose P1_OFFR_ANS column gives 1 are scored. Any other
                        ' value leaves the outlet's VVSR row exactly as it was loaded.
                        If P1_OFFR_ANS = 1 Then
                            a = SUPER_Fac_Score_CL()

                            b = Super_Merchandising_SCORE()
                            c = Price_Score()
                            d = CHILE_SUPER_Traffic()

                            Dim u As DataRow()

                            ' The filter is built by string concatenation; for OUTL_ID 57 it
                            ' becomes "OUTL_ID=57 And Ref_Prod= 1". If several rows match, only
                            ' the first one, u(0), is updated.
                            u = DSe.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 1")

                            If u.Length > 0 Then

                                ' Each score is raised to at least 10: a facility score of 7 is
                                ' stored as 10, while 42 is stored as 42. The same rule applies to
                                ' all four columns.
                                u(0)("Fac_Scr") = If(a > 10, a, 10)
                                u(0)("Merch_SCR") = If(b > 10, b, 10)
                                u(0)("Price_SCR") = If(c > 10, c, 10)
                                u(0)("Traffic_SCR") = If(d > 10, d, 10)

                            End If
                        Else
                            '// record found in OUTL with P1_OFFR_ANS=0)
                        End If

                    Catch Exc As Exception
                        ' An exception from InitGlobalVars or any scoring call is shown for that
                        ' outlet only. The For loop then continues with the next row.
                        MessageBox.Show(Exc.ToString, "Error in variable calculation.  Please check your data...")
                    End Try


                Next Z
            End If

        End If

        'saving VVSR

        Try
            ' This runs whether or not OUTL had rows. A False result shows a message and leaves
            ' through Exit Sub, which bypasses the Dispose calls below; a thrown exception is
            ' shown and execution falls through to them.
            If BD.BatchUpdate_VVSR(DSe.Tables(0)) = False Then
                MsgBox("error updating VVSR")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        dt.Dispose()
        dtMKT.Dispose()
    End Sub


    ''' <summary>
    ''' Copies one OUTL row (drVarScr) into the module fields read by the scoring functions. Each
    ''' column is passed through Class1.NZ with 0 as the second argument. Several field names differ
    ''' from their columns, for example SALES_AREA_SIZE feeds SELLING_AREA. A column missing from
    ''' the row makes the DataRow indexer throw, which the caller's Try reports.
    ''' </summary>
    Private Sub InitGlobalVars()


        Dim OUTL_ID = Class1.NZ(drVarScr("OUTL_ID"), 0)
        Dim OUTL_NAME = Class1.NZ(drVarScr("OUTL_NAME"), 0)

        VINOLICOR = Class1.NZ(drVarScr("PROD_OFFR_WINE_LIQUOR"), 0)
        Cigarrillos = Class1.NZ(drVarScr("PROD_OFFR_TOBBACO"), 0)

        Utility_Payment = Class1.NZ(drVarScr("PROD_OFFR_PAY_CENTER"), 0)
        Phone_Cards = Class1.NZ(drVarScr("PROD_OFFR_PHONE"), 0)

        LOTTO = Class1.NZ(drVarScr("PROD_OFFR_LOTTO"), 0)
        ATM = Class1.NZ(drVarScr("PROD_OFFR_ATM"), 0)

        PARK_SPACES_INTERNAL = Class1.NZ(drVarScr("PARKING_DEDICATED_CNT"), 0)
        PARK_SPACES_EXTERNAL = Class1.NZ(drVarScr("PARK_SPACES_EXTERNAL"), 0)
        HOURS_OPEN_MON_FRI = Class1.NZ(drVarScr("HOURS_MON_FRI"), 0)
        HOURS_OPEN_SAT = Class1.NZ(drVarScr("HOURS_SAT"), 0)
        HOURS_OPEN_SUN = Class1.NZ(drVarScr("HOURS_SUN"), 0)
        ADDRESS1_TRAFFIC = Class1.NZ(drVarScr("TRAFFIC_PRIMARY"), 0)
        ADDRESS2_TRAFFIC = Class1.NZ(drVarScr("TRAFFIC_SECONDARY"), 0)
        ADDRESS1_BARRIER = Class1.NZ(drVarScr("BARRIER_PRIMARY"), 0)
        ADDRESS2_BARRIER = Class1.NZ(drVarScr("BARRIER_SECONDARY"), 0)
        ADDRESS1_THRU_LANES = Class1.NZ(drVarScr("STREET_LANE_CNT_FRONT"), 0)
        ADDRESS2_THRU_LANES = Class1.NZ(drVarScr("STREET_LANE_CNT_SIDE"), 0)
        ADDRESS1_SEMAFORO = Class1.NZ(drVarScr("ADDRESS1_SEMAFORO"), 0)
        ADDRESS2_SEMAFORO = Class1.NZ(drVarScr("ADDRESS2_SEMAFORO"), 0)
        NEAR_FAR_CORNER = Class1.NZ(drVarScr("NEAR_FAR_CORNER"), 0)
        RATING_PRICE_POSITION = Class1.NZ(drVarScr("RATING_PRICE_POSITION"), 0)

        INSIDE_APPEARANCE = Class1.NZ(drVarScr("RATING_INSIDE_APPEARANCE"), 0)
        EXTERNAL_APPEARANCE = Class1.NZ(drVarScr("RATING_BUILDING_APPEARANCE"), 0)
        ACCESSIBILITY_RATING = Class1.NZ(drVarScr("RATING_ACC"), 0)
        VISIBILITY_RATING = Class1.NZ(drVarScr("RATING_VISIBILITY"), 0)
        CLEANNESS_RATING = Class1.NZ(drVarScr("RATING_CLEANNESS"), 0)
        RATING_INSIDE_PROMO_MERCH = Class1.NZ(drVarScr("RATING_INSIDE_PROMO_MERCH"), 0)
        TYPE_OF_OPERATION = Class1.NZ(drVarScr("TYPE_OF_OPERATION"), 0)

        TYPE_LOCATION = Class1.NZ(drVarScr("TYPE_LOCATION"), 0)
        SITE_LOCATION = Class1.NZ(drVarScr("SITE_LOCATION"), 0)

        EXTERNAL_SELLING_AREA = Class1.NZ(drVarScr("EXTERNAL_SELLING_AREA"), 0)
        CLERKS = Class1.NZ(drVarScr("NO_CLERKS"), 0)

        NO_OF_REGISTERS = Class1.NZ(drVarScr("REGISTER_CNT_REGULAR"), 0)
        SHELVES = Class1.NZ(drVarScr("SHELVES"), 0)
        GONDOLAS_SIZE = Class1.NZ(drVarScr("GONDOLAS_SIZE"), 0)
        GONDOLAS = Class1.NZ(drVarScr("GONDOLAS"), 0)
        OPEN_CASE = Class1.NZ(drVarScr("OPEN_CASE"), 0)
        COOLER_DOORS = Class1.NZ(drVarScr("COOLER_DOORS"), 0)

        ' P1_OFFR_ANS is the gate checked in Calc_SUPE_Scores_Chile; it decides whether the other
        ' values loaded here are scored at all.
        P1_VOL = Class1.NZ(drVarScr("P1_VOL"), 0)
        P1_OFFR_ANS = Class1.NZ(drVarScr("P1_OFFR_ANS"), 0)

        ' The FORMAT column is stored as STORE_TYPE.
        STORE_TYPE = Class1.NZ(drVarScr("FORMAT"), 0)
        SELLING_AREA = Class1.NZ(drVarScr("SALES_AREA_SIZE"), 0)

    End Sub


    ''' <summary>
    ''' Builds the facility score by adding table-driven points from the current outlet's fields.
    ''' Score is an Integer, so each Double result (shelves, parking root, area root) is rounded
    ''' back to a whole number as it is added. The function has no As clause, so the value comes
    ''' back as Object.
    ''' </summary>
    Public Function SUPER_Fac_Score_CL()

        Dim Score As Integer = 0
        Dim PARK_SCORE As Integer

        ' PARK_SCORE is set to 0 before it is scaled and capped, so this block adds nothing;
        ' parking counts enter the score through BuffScore further down.
        PARK_SCORE = 0
        'need to multiply number of spaces by .25 to account for lots
        PARK_SCORE = PARK_SCORE * 0.25
        If PARK_SCORE > 10 Then PARK_SCORE = 10
        Score = Score + PARK_SCORE


        'Cooler 
        'LT232   CS Sizeopen case beer open case 0 multi
        'LT231   CS cooler doors cooler doors 0 multi
        Select Case COOLER_DOORS
            ' Cooler doors add stepped points: 1 gives 6, 3 gives 22, 7 gives 37. Any value
            ' outside 0 to 7, whether 8 or more or negative, falls to Case Else and adds 40.
            Case 0
                Score = Score + 0
            Case 1
                Score = Score + 6
            Case 2
                Score = Score + 13
            Case 3
                Score = Score + 22
            Case 4
                Score = Score + 28
            Case 5
                Score = Score + 31
            Case 6
                Score = Score + 34
            Case 7
                Score = Score + 37
            Case Else
                Score = Score + 40
        End Select

        Select Case OPEN_CASE
            ' Open cases 0 to 4 follow the table; 5 or more, or a negative count, adds 26.
            Case 0
                Score = Score + 0
            Case 1
                Score = Score + 5
            Case 2
                Score = Score + 10
            Case 3
                Score = Score + 18
            Case 4
                Score = Score + 22
            Case Else
                Score = Score + 26
        End Select

        'gondola size
        Select Case GONDOLAS_SIZE
            ' Gondola sizes 1 to 3 add 1 to 3 points; any other size leaves Score unchanged.
            Case 1
                Score = Score + 1
            Case 2
                Score = Score + 2
            Case 3
                Score = Score + 3
            Case Else
                Score = Score
        End Select


        'LT334 has cs shelves: gondolas N# GONDOLA #    Shelves # of shelves 0 linear ft used by CMPT
        'gondolas and shelves  '0.5 per shelf, 2 per gondola

        Score = Score + GONDOLAS * 2
        ' Gondolas add 2 each and shelves add 0.5 each. For example, 4 gondolas and 3 shelves on a
        ' running score of 40 give 48 + 1.5 = 49.5, which the Integer assignment rounds to 50
        ' (banker's rounding to even).
        Score = Score + SHELVES * 0.5


        Select Case ACCESSIBILITY_RATING
            ' Accessibility 1 costs 5 points, and 2 to 5 add 5, 10, 14 and 17. A value of 0, or
            ' any value outside 0 to 5, leaves Score unchanged.
            Case 0
                Score = Score
            Case 1
                Score = Score - 5
            Case 2
                Score = Score + 5
            Case 3
                Score = Score + 10
            Case 4
                Score = Score + 14
            Case 5
                Score = Score + 17
        End Select


        Select Case VISIBILITY_RATING
            ' Visibility has no Case 0 or Case Else, so only ratings 1 to 5 change the score: 1
            ' costs 3 and 5 adds 15.
            Case 1
                Score = Score - 3
            Case 2
                Score = Score + 3
            Case 3
                Score = Score + 8
            Case 4
                Score = Score + 12
            Case 5
                Score = Score + 15
        End Select


        Select Case INSIDE_APPEARANCE
            ' Inside appearance ratings 1 to 5 map to -1, 6, 12, 18 and 27; other values add
            ' nothing.
            Case 1
                Score = Score - 1
            Case 2
                Score = Score + 6
            Case 3
                Score = Score + 12
            Case 4
                Score = Score + 18
            Case 5
                Score = Score + 27
        End Select


        Select Case EXTERNAL_APPEARANCE
            ' Building appearance ratings 1 to 5 map to -5, 4, 10, 16 and 20; other values add
            ' nothing.
            Case 1
                Score = Score - 5
            Case 2
                Score = Score + 4
            Case 3
                Score = Score + 10
            Case 4
                Score = Score + 16
            Case 5
                Score = Score + 20
        End Select


        Select Case NO_OF_REGISTERS
            ' Registers add 0, 3 or 9 for counts 0 to 2. Three or more, or a negative count, adds
            ' 13.
            Case 0
                Score = Score + 0
            Case 1
                Score = Score + 3
            Case 2
                Score = Score + 9
            Case Else
                Score = Score + 13
        End Select


        Select Case EXTERNAL_SELLING_AREA
            ' External selling area is banded: 0 adds nothing, 1 to 4 add 2, 5 to 10 add 4, and
            ' anything larger (or negative) adds 6.
            Case 0
                Score = Score + 0
            Case 1, 2, 3, 4
                Score = Score + 2
            Case 5, 6, 7, 8, 9, 10
                Score = Score + 4
            Case Else
                Score = Score + 6
        End Select

        Dim BuffScore As Double = 0
        ' Dedicated spaces are weighted 0.8 and external spaces 0.2 under a square root times 20.
        ' For example, 10 internal and 5 external give sqrt(8 + 1) * 20 = 60 points.
        If (PARK_SPACES_INTERNAL + PARK_SPACES_EXTERNAL) > 0 Then
            BuffScore = Math.Sqrt((PARK_SPACES_INTERNAL * 0.8) + (PARK_SPACES_EXTERNAL * 0.2)) * 20
        Else
            BuffScore = 0
        End If

        Score = Score + BuffScore
        ' The +1 keeps the root defined at zero area. A SALES_AREA_SIZE of 99 adds sqrt(100) = 10,
        ' and 0 adds 1.
        Score = Score + (SELLING_AREA + 1) ^ 0.5

        Return Score
    End Function


    ''' <summary>
    ''' Maps the price-position rating 1 to 5 onto 50, 70, 100, 120 and 150. Any other rating
    ''' returns 0, which the caller then raises to 10.
    ''' </summary>
    Public Function Price_Score()
        Dim PRICE As Object
        PRICE = 0
        Select Case RATING_PRICE_POSITION
            Case 1
                PRICE = 50
            Case 2
                PRICE = 70
            Case 3
                PRICE = 100
            Case 4
                PRICE = 120
            Case 5
                PRICE = 150
        End Select
        Return PRICE
    End Function

    Public Function Super_Merchandising_SCORE()

        Dim Score As Object
        Score = 0
        Dim A As Integer, B As Integer, C As Integer

        A = HOURS_OPEN_MON_FRI

        Select Case HOURS_OPEN_MON_FRI
            Case Is <= 12
                A = A * 3
            Case Is >= 13 And A <= 18
                A = 4.5 * (A - 12) + 36
            Case Is > 18
                A = 10 * (A - 18) + 63
        End Select

        B = HOURS_OPEN_SAT
        Select Case HOURS_OPEN_SAT
            Case Is <= 12
                A = A * 3
            Case Is >= 13 And A <= 18
                A = 4.5 * (A - 12) + 36
            Case Is > 18
                A = 10 * (A - 18) + 63
        End Select

        C = HOURS_OPEN_SUN
        Select Case HOURS_OPEN_SUN
            Case Is <= 12
                C = C * 3
            Case Is >= 13 And C <= 18
                C = 4.5 * (C - 12) + 36
            Case Is > 18
                C = 10 * (C - 18) + 63
        End Select

        Dim WeIGhted_TIMES As Double

        ' The three weights 0.659, 0.185 and 0.156 sum to 1.0, so this is a weighted average of
        ' the three ChileSuper point values divided by 2.6. If all three returned 100, the result
        ' would be about 38.46.
        WeIGhted_TIMES = (ChileSuper.MonFri_Pts() * 0.659 + ChileSuper.Sat_Pts() * 0.185 + ChileSuper.Sun_Pts() * 0.156) / 2.6

        Dim Numb_of_registers As Integer
        ' The register count is capped at 30 before it is added, so 45 registers count as 30.
        Numb_of_registers = If(NO_OF_REGISTERS > 30, 30, NO_OF_REGISTERS)
        Dim RATING_INSIDE_PROMO_MERCH_BUFF As Integer = 0
        ' These continuation lines form one single-line If chain. A promo rating of 1 subtracts 4,
        ' 2 adds 3, 3 adds 6, and anything else adds 0.
        If RATING_INSIDE_PROMO_MERCH = 1 Then RATING_INSIDE_PROMO_MERCH_BUFF = -4 _
        Else If RATING_INSIDE_PROMO_MERCH = 2 Then RATING_INSIDE_PROMO_MERCH_BUFF = 3 _
        Else If RATING_INSIDE_PROMO_MERCH = 3 Then RATING_INSIDE_PROMO_MERCH_BUFF = 6 _
        Else RATING_INSIDE_PROMO_MERCH_BUFF = 0
        ' Score is an Object, so the Double sum is returned unrounded.
        Score = WeIGhted_TIMES + Numb_of_registers + RATING_INSIDE_PROMO_MERCH_BUFF

        Return Score
    End Function

    ''' <summary>
    ''' Computes a traffic score from front and side street traffic, barriers, lanes and traffic
    ''' lights. The fields are copied into Object locals, so the adjustments below change only these
    ''' copies, not the module fields, and the arithmetic is late-bound.
    ''' </summary>
    Public Function CHILE_SUPER_Traffic()

        Dim T As Object = 0
        Dim NEAR_FAR_CORNER_buff As Object = NEAR_FAR_CORNER
        Dim ADDRESS1_BARRIER_buff As Object = ADDRESS1_BARRIER
        Dim ADDRESS2_BARRIER_buff As Object = ADDRESS2_BARRIER
        Dim ADDRESS1_TRAFFIC_buff As Object = ADDRESS1_TRAFFIC
        Dim ADDRESS1_THRU_LANES_buff As Object = ADDRESS1_THRU_LANES
        Dim ADDRESS2_TRAFFIC_buff As Object = ADDRESS2_TRAFFIC
        Dim ADDRESS2_THRU_LANES_buff As Object = ADDRESS2_THRU_LANES
        Dim ADDRESS1_SEMAFORO_buff As Object = ADDRESS1_SEMAFORO
        Dim ADDRESS2_SEMAFORO_buff As Object = ADDRESS2_SEMAFORO
        Dim SITE_LOCATION_buff As Object = SITE_LOCATION

        Dim SITE_LOCATION_buff_add As Object = 0, SITE_LOCATION_buff_div1 As Object = 0

        ' Barrier, lane and volume factors start at 1.0, so codes not matched below leave that
        ' street's traffic unscaled.
        Dim A1_BARRIER_FACTOR_SCORE As Object = 1.0
        Dim A2_BARRIER_FACTOR_SCORE As Object = 1.0
        Dim TRAFFIC As Object = 0.0
        Dim A1_LANES_FACTOR As Object = 1.0
        Dim A2_LANES_FACTOR As Object = 1.0
        Dim A1_VOLUME_FACTOR As Object = 1.0
        Dim A2_VOLUME_FACTOR As Object = 1.0
        Dim A1_ADJ_FACTOR As Object = 1.0
        Dim A2_ADJ_FACTOR As Object = 1.0
        Dim A1_VEHICLE_TRAFFIC As Object
        Dim A2_VEHICLE_TRAFFIC As Object
        Dim GROWTH_CLASS As Object
        Dim A1_CLASS_FACTOR As Object
        Dim A2_CLASS_FACTOR As Object

        ' CALCULATIONS

        If SITE_LOCATION_buff = 4 _
            And ADDRESS2_TRAFFIC_buff > 0 Then
            ' This applies only when SITE_LOCATION is 4 and there is side traffic. Barrier codes 1
            ' and 3 halve the side traffic first. Codes 0 and 2 are then turned into 1, which
            ' gives a 0.5 barrier factor below without halving, because the halving check has
            ' already run.
            If ADDRESS2_BARRIER_buff = 1 Or ADDRESS2_BARRIER_buff = 3 Then
                ADDRESS2_TRAFFIC_buff = ADDRESS2_TRAFFIC_buff / 2
            End If

            If ADDRESS2_BARRIER_buff = 2 Or ADDRESS2_BARRIER_buff = 0 Then
                ADDRESS2_BARRIER_buff = 1
            End If
        End If

        'DEFINES TERM1
        If ADDRESS1_BARRIER_buff = 1 Then
            ' Barrier codes 1 and 3 give a factor of 0.5, and 2 gives 0.75. Any other code keeps
            ' 1.0; the side street uses the same mapping.
            A1_BARRIER_FACTOR_SCORE = 0.5
        ElseIf ADDRESS1_BARRIER_buff = 2 Then
            A1_BARRIER_FACTOR_SCORE = 0.75
        ElseIf ADDRESS1_BARRIER_buff = 3 Then
            A1_BARRIER_FACTOR_SCORE = 0.5
        End If

        'DEFINES TERM2
        If ADDRESS2_BARRIER_buff = 1 Then
            A2_BARRIER_FACTOR_SCORE = 0.5
        ElseIf ADDRESS2_BARRIER_buff = 2 Then
            A2_BARRIER_FACTOR_SCORE = 0.75
        ElseIf ADDRESS2_BARRIER_buff = 3 Then
            A2_BARRIER_FACTOR_SCORE = 0.5
        End If
        'DEFINES TERM3

        'NUMBER OF LANES

        If ADDRESS1_THRU_LANES_buff = 2 Then
            ' More through lanes lower the factor: 2 lanes give 0.9, 3 give 0.8, 4 give 0.7, and
            ' more than 4 give 0.6. A count of 0 or 1 keeps 1.0.
            A1_LANES_FACTOR *= 0.9
        ElseIf ADDRESS1_THRU_LANES_buff = 3 Then
            A1_LANES_FACTOR *= 0.8
        ElseIf ADDRESS1_THRU_LANES_buff = 4 Then
            A1_LANES_FACTOR *= 0.7
        ElseIf ADDRESS1_THRU_LANES_buff > 4 Then
            A1_LANES_FACTOR *= 0.6
        End If

        If ADDRESS2_THRU_LANES_buff = 2 Then
            A2_LANES_FACTOR *= 0.9
        ElseIf ADDRESS2_THRU_LANES_buff = 3 Then
            A2_LANES_FACTOR *= 0.8
        ElseIf ADDRESS2_THRU_LANES_buff = 4 Then
            A2_LANES_FACTOR *= 0.7
        ElseIf ADDRESS2_THRU_LANES_buff > 4 Then
            A2_LANES_FACTOR *= 0.6
        End If

        'VOLUME COEFFICIENTS (cuadras y esquinas)
        If NEAR_FAR_CORNER_buff = 1 And ADDRESS1_SEMAFORO_buff = 1 Then
            ' A traffic light on the front street multiplies by 1.2. When NEAR_FAR_CORNER is also
            ' 1, the 0.8 applied first makes the net factor 0.96.
            A1_VOLUME_FACTOR *= 0.8
        End If

        If ADDRESS1_SEMAFORO_buff = 1 Then
            A1_VOLUME_FACTOR *= 1.2
        End If

        If ADDRESS2_SEMAFORO_buff = 1 Then
            A2_VOLUME_FACTOR *= 1.2
        End If

        ' The volume factor is folded into the lanes factor, so each street's traffic is scaled by
        ' one combined multiplier below.
        A1_LANES_FACTOR *= A1_VOLUME_FACTOR
        A2_LANES_FACTOR *= A2_VOLUME_FACTOR

        'ENTRO A TERMIN1
        A1_VEHICLE_TRAFFIC = 0.0
        A2_VEHICLE_TRAFFIC = 0.0
        GROWTH_CLASS = 1.0

        ' T is set to 0 at the top of this function and is not changed, so the T = 0 branches run,
        ' giving GROWTH_CLASS 1.0 and a traffic multiplier of 1.0.
        If T = 0 Then
            GROWTH_CLASS = 1.0
        ElseIf T = 1 Then
            GROWTH_CLASS = 1.1
        ElseIf T = 2 Then
            GROWTH_CLASS = 1.2
        ElseIf T = 3 Then
            GROWTH_CLASS = 1.4
        ElseIf T = 4 Then
            GROWTH_CLASS = 1.7
        ElseIf T = 5 Then
            GROWTH_CLASS = 1.0
        End If

        A1_CLASS_FACTOR = GROWTH_CLASS * A1_LANES_FACTOR
        A2_CLASS_FACTOR = GROWTH_CLASS * A2_LANES_FACTOR

        If T = 0 Then
            A1_VEHICLE_TRAFFIC = (ADDRESS1_TRAFFIC_buff * 1.0) * A1_LANES_FACTOR
        ElseIf T = 1 Then
            A1_VEHICLE_TRAFFIC = (ADDRESS1_TRAFFIC_buff * 1.1) * A1_LANES_FACTOR
        ElseIf T = 2 Then
            A1_VEHICLE_TRAFFIC = (ADDRESS1_TRAFFIC_buff * 1.2) * A1_LANES_FACTOR
        ElseIf T = 3 Then
            A1_VEHICLE_TRAFFIC = (ADDRESS1_TRAFFIC_buff * 1.4) * A1_LANES_FACTOR
        ElseIf T = 4 Then
            A1_VEHICLE_TRAFFIC = (ADDRESS1_TRAFFIC_buff * 1.7) * A1_LANES_FACTOR
        ElseIf T = 5 Then
            A1_VEHICLE_TRAFFIC = (ADDRESS1_TRAFFIC_buff * 1.0) * A1_LANES_FACTOR
        End If


        If T = 0 Then
            A2_VEHICLE_TRAFFIC = (ADDRESS2_TRAFFIC_buff * 1.0) * A2_LANES_FACTOR
        ElseIf T = 1 Then
            A2_VEHICLE_TRAFFIC = (ADDRESS2_TRAFFIC_buff * 1.1) * A2_LANES_FACTOR
        ElseIf T = 2 Then
            A2_VEHICLE_TRAFFIC = (ADDRESS2_TRAFFIC_buff * 1.2) * A2_LANES_FACTOR
        ElseIf T = 3 Then
            A2_VEHICLE_TRAFFIC = (ADDRESS2_TRAFFIC_buff * 1.4) * A2_LANES_FACTOR
        ElseIf T = 4 Then
            A2_VEHICLE_TRAFFIC = (ADDRESS2_TRAFFIC_buff * 1.7) * A2_LANES_FACTOR
        ElseIf T = 5 Then
            A2_VEHICLE_TRAFFIC = (ADDRESS2_TRAFFIC_buff * 1.0) * A2_LANES_FACTOR
        End If
        'FINAL CALCULATION
        TRAFFIC = (30 * ((A1_VEHICLE_TRAFFIC / 1000) * A1_BARRIER_FACTOR_SCORE * 1 + (A2_VEHICLE_TRAFFIC / 1000) * A2_BARRIER_FACTOR_SCORE * (0.5 + SITE_LOCATION_buff_add * 0.5))) ^ 0.7

        ' The returned value is (30 * (front/1000 * front barrier factor + side/1000 * side
        ' barrier factor * 0.5)) ^ 0.7. The side weight is 0.5 because SITE_LOCATION_buff_add
        ' stays 0. For example, 10000 front vehicles on 2 lanes with no barrier, no light and no
        ' side traffic give 9000, then (30 * 9) ^ 0.7, which is about 50.3.
        Return TRAFFIC
    End Function


End Module
