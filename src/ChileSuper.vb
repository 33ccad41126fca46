''' <summary>
''' Scores a supermarket outlet on four measures (facilities, merchandising, price position and
''' traffic) from one data row of survey answers. Calc_SUPERMARKET_Scores_2012 is the entry point:
''' it loads the MKT table, stores the outlet row in drVarScr and calls InitGlobalVarsSuper to copy
''' that row's columns into module-level fields. The scoring functions read only those fields, so
''' InitGlobalVarsSuper must run before any of them. The fields are shared module state and keep the
''' last outlet's values until the next call. Each score passes through limit_Var_Range into row 1
''' of a small integer grid.
''' </summary>
Public Module ChileSuper



    ''' <summary>
    ''' The outlet row being scored. Calc_SUPERMARKET_Scores_2012 sets it, and InitGlobalVarsSuper
    ''' reads every input from it.
    ''' </summary>
    Dim drVarScr As DataRow
    Dim drD As DataRow
    ''' <summary>
    ''' First row of the MKT query, refreshed only when that query returns at least one row.
    ''' </summary>
    Dim drMKT As DataRow
    Dim dt As New DataTable
    Dim dtMKT As New DataTable
    Dim dtVVSR As New DataTable
    Dim ds As New DataSet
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
    Dim PIZZA, HAMBURGER, BALADAS, BURRITAS, TACOS, ENCHILADAS, PAN_FRIJOLES, CHICKEN, HOTDOGS, SANDWICH As Integer

    Dim PARK_SPACES_INTERNAL As Integer
    Dim PARK_SPACES_EXTERNAL As Integer
    Dim HOURS_OPEN_MON_FRI As Integer
    Dim HOURS_OPEN_SAT As Integer
    Dim HOURS_OPEN_SUN As Integer
    Dim DAY_CLOSED_PER_WEEK As Integer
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
    ''' <summary>
    ''' Declared as Byte, so assigning a column value outside 0 to 255 fails at conversion time.
    ''' </summary>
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


    ''' <summary>
    ''' Copies the current drVarScr columns into the module fields, passing each through NZ with 0
    ''' as its fallback argument. It has to run after drVarScr is set and before any score function,
    ''' because those functions read the fields rather than the row.
    ''' </summary>
    Private Sub InitGlobalVarsSuper()
        Dim OUTL_ID = NZ(drVarScr("OUTL_ID"), 0)
        ' This local declaration shadows the module-level OUTL_NAME, so the module field is not
        ' assigned here.
        Dim OUTL_NAME = NZ(drVarScr("OUTL_NAME"), 0)

        '********************* PRODUCT OFFER **************************
        VINOLICOR = NZ(drVarScr("PROD_OFFR_WINE_LIQUOR"), 0)
        Cigarrillos = NZ(drVarScr("PROD_OFFR_TOBBACO"), 0)
        Utility_Payment = NZ(drVarScr("PROD_OFFR_PAY_CENTER"), 0)

        Phone_Cards = NZ(drVarScr("PROD_OFFR_PHONE"), 0)
        LOTTO = NZ(drVarScr("PROD_OFFR_LOTTO"), 0)
        ATM = NZ(drVarScr("PROD_OFFR_ATM"), 0)
        '*****************************************************************
        PARK_SPACES_INTERNAL = NZ(drVarScr("PARKING_DEDICATED_CNT"), 0)
        PARK_SPACES_EXTERNAL = NZ(drVarScr("PARK_SPACES_EXTERNAL"), 0)
        HOURS_OPEN_MON_FRI = NZ(drVarScr("HOURS_MON_FRI"), 0)
        HOURS_OPEN_SAT = NZ(drVarScr("HOURS_SAT"), 0)
        HOURS_OPEN_SUN = NZ(drVarScr("HOURS_SUN"), 0)
        DAY_CLOSED_PER_WEEK = NZ(drVarScr("DAY_CLOSED_PER_WEEK"), 0)
        ADDRESS1_TRAFFIC = NZ(drVarScr("TRAFFIC_PRIMARY"), 0)
        ADDRESS2_TRAFFIC = NZ(drVarScr("TRAFFIC_SECONDARY"), 0)
        ADDRESS1_BARRIER = NZ(drVarScr("BARRIER_PRIMARY"), 0)
        ADDRESS2_BARRIER = NZ(drVarScr("BARRIER_SECONDARY"), 0)
        ADDRESS1_THRU_LANES = NZ(drVarScr("STREET_LANE_CNT_FRONT"), 0)
        ADDRESS2_THRU_LANES = NZ(drVarScr("STREET_LANE_CNT_SIDE"), 0)
        ADDRESS1_SEMAFORO = NZ(drVarScr("ADDRESS1_SEMAFORO"), 0)
        ADDRESS2_SEMAFORO = NZ(drVarScr("ADDRESS2_SEMAFORO"), 0)
        NEAR_FAR_CORNER = NZ(drVarScr("NEAR_FAR_CORNER"), 0)


        '****************** PARAMETROS DE PRECIOS ******************
        RATING_PRICE_POSITION = NZ(drVarScr("RATING_PRICE_POSITION"), 0)

        '****************** PARAMETROS DE CALIDAD ******************
        INSIDE_APPEARANCE = NZ(drVarScr("RATING_INSIDE_APPEARANCE"), 0)
        EXTERNAL_APPEARANCE = NZ(drVarScr("RATING_BUILDING_APPEARANCE"), 0)
        ACCESSIBILITY_RATING = NZ(drVarScr("RATING_ACC"), 0)
        VISIBILITY_RATING = NZ(drVarScr("RATING_VISIBILITY"), 0)
        CLEANNESS_RATING = NZ(drVarScr("RATING_CLEANNESS"), 0)
        RATING_INSIDE_PROMO_MERCH = NZ(drVarScr("RATING_INSIDE_PROMO_MERCH"), 0)

        '****************** PARAMETROS GENERALES ********************
        TYPE_OF_OPERATION = NZ(drVarScr("TYPE_OF_OPERATION"), 0)
        TYPE_LOCATION = NZ(drVarScr("TYPE_LOCATION"), 0)
        SITE_LOCATION = NZ(drVarScr("SITE_LOCATION"), 0)
        EXTERNAL_SELLING_AREA = NZ(drVarScr("EXTERNAL_SELLING_AREA"), 0)
        CLERKS = NZ(drVarScr("NO_CLERKS"), 0)
        NO_OF_REGISTERS = NZ(drVarScr("REGISTER_CNT_REGULAR"), 0)
        SHELVES = NZ(drVarScr("SHELVES"), 0)
        GONDOLAS_SIZE = NZ(drVarScr("GONDOLAS_SIZE"), 0)
        GONDOLAS = NZ(drVarScr("GONDOLAS"), 0)
        OPEN_CASE = NZ(drVarScr("OPEN_CASE"), 0)
        COOLER_DOORS = NZ(drVarScr("COOLER_DOORS"), 0)


        '******************* PARAMETROS DE VOLUMENES ******************
        P1_VOL = NZ(drVarScr("P1_VOL"), 0)
        P1_OFFR_ANS = NZ(drVarScr("P1_OFFR_ANS"), 0)

        STORE_TYPE = NZ(drVarScr("FORMAT"), 0)
        SELLING_AREA = NZ(drVarScr("SALES_AREA_SIZE"), 0)

    End Sub


    ''' <summary>
    ''' Returns a 5-by-5 grid (indices 0 to 4) in which only row 1, columns 1 to 4, are filled:
    ''' facilities, merchandising, price and traffic. Every other cell stays 0.
    ''' </summary>
    Public Function Calc_SUPERMARKET_Scores_2012(ByVal My_DR_OUTL_TAC As DataRow) As Integer(,)

        Dim SQL = "Select * From MKT;"
        ' The MKT query runs on every call. If it returns no rows, drMKT keeps whatever row it
        ' held before.
        dtMKT = BD.queryDataTable(SQL)
        If dtMKT.Rows.Count > 0 Then drMKT = dtMKT.Rows(0)
        ' This order matters: drVarScr must be set before InitGlobalVarsSuper, which reads it.
        drVarScr = My_DR_OUTL_TAC
        InitGlobalVarsSuper()
        Dim myResp(4, 4) As Integer
        Try
            myResp(1, 1) = limit_Var_Range(SUPER_Fac_Score_CL)
            myResp(1, 2) = limit_Var_Range(Super_Merchandising_SCORE)
            myResp(1, 3) = limit_Var_Range(Price_Score)
            myResp(1, 4) = limit_Var_Range(CHILE_SUPER_Traffic)

        Catch ex As Exception
            ' After the message the error is passed on, so a partly filled grid is never returned.
            MessageBox.Show(ex.ToString, "Error Calculating Variable Scores :-(...")
            Throw
        End Try
        Return myResp

    End Function
    ''' <summary>
    ''' Builds the facilities score by adding points for coolers, open cases, gondolas, shelves,
    ''' quality ratings, registers, external selling area, parking and selling area. It has no As
    ''' clause, so it returns Object, and S is an Integer, so each fractional addition is rounded
    ''' when stored.
    ''' </summary>
    Private Function SUPER_Fac_Score_CL()
        Dim S As Integer = 0
        Dim FAC As Integer = 0

        S = 0
        FAC = FAC * 0.25
        If FAC > 10 Then FAC = 10
        S = S + FAC
        ' Points rise unevenly with door count, for example 3 doors add 22. Any count not listed,
        ' including 8 or more, adds 40.
        Select Case COOLER_DOORS
            Case 0
                S = S + 0
            Case 1
                S = S + 6
            Case 2
                S = S + 13
            Case 3
                S = S + 22
            Case 4
                S = S + 28
            Case 5
                S = S + 31
            Case 6
                S = S + 34
            Case 7
                S = S + 37
            Case Else
                S = S + 40
        End Select
        ' Five or more open cases, or any other unlisted value, add 26.
        Select Case OPEN_CASE
            Case 0
                S = S + 0
            Case 1
                S = S + 5
            Case 2
                S = S + 10
            Case 3
                S = S + 18
            Case 4
                S = S + 22
            Case Else
                S = S + 26
        End Select
        ' Sizes 1 to 3 add that many points, and any other value adds nothing.
        Select Case GONDOLAS_SIZE
            Case 1
                S = S + 1
            Case 2
                S = S + 2
            Case 3
                S = S + 3
            Case Else
                S = S + 0
        End Select
        S = S + GONDOLAS * 2
        ' The half-point product is rounded to even when stored in the Integer S. For example,
        ' S=10 with 3 shelves gives 11.5 and stores 12, while S=11 with 3 shelves gives 12.5 and
        ' also stores 12.
        S = S + SHELVES * 0.5
        ' A rating of 1 costs points. A rating of 0, or any value outside 0 to 5, leaves S
        ' unchanged; the three rating blocks below follow the same pattern.
        Select Case ACCESSIBILITY_RATING
            Case 0
                S = S + 0
            Case 1
                S = S - 5
            Case 2
                S = S + 5
            Case 3
                S = S + 10
            Case 4
                S = S + 14
            Case 5
                S = S + 17
        End Select
        Select Case VISIBILITY_RATING
            Case 1
                S = S - 3
            Case 2
                S = S + 3
            Case 3
                S = S + 8
            Case 4
                S = S + 12
            Case 5
                S = S + 15
        End Select
        Select Case INSIDE_APPEARANCE
            Case 1
                S = S - 1
            Case 2
                S = S + 6
            Case 3
                S = S + 12
            Case 4
                S = S + 18
            Case 5
                S = S + 27
        End Select
        Select Case EXTERNAL_APPEARANCE
            Case 1
                S = S - 5
            Case 2
                S = S + 4
            Case 3
                S = S + 10
            Case 4
                S = S + 16
            Case 5
                S = S + 20
        End Select
        ' Three or more registers add the maximum of 13.
        Select Case NO_OF_REGISTERS
            Case 0
                S = S + 0
            Case 1
                S = S + 3
            Case 2
                S = S + 9
            Case Else
                S = S + 13
        End Select
        ' The area is banded: 0 adds nothing, 1 to 4 adds 2, 5 to 10 adds 4, and anything else
        ' adds 6.
        Select Case EXTERNAL_SELLING_AREA
            Case 0
                S = S + 0
            Case 1 To 4
                S = S + 2
            Case 5 To 10
                S = S + 4
            Case Else
                S = S + 6
        End Select

        '********************************************************************
        '********************************************************************
        '********************************************************************
        'PARKING FORMULA Version 1
        '********************************************************************
        '********************************************************************
        '********************************************************************
        Dim PF1 As Double = 0
        Dim IntParksP1 As Integer = PARK_SPACES_INTERNAL + PARK_SPACES_EXTERNAL
        ' Internal spaces weigh 0.8 and external spaces 0.2 under a square root. For example, 10
        ' internal and 5 external give sqrt(8+1)*20 = 60.
        If IntParksP1 > 0 Then
            PF1 = Math.Sqrt((PARK_SPACES_INTERNAL * 0.8) + (PARK_SPACES_EXTERNAL * 0.2)) * 20
        Else
            PF1 = 0
        End If
        S = S + PF1
        ' Adds the square root of area plus one, so an area of 99 adds 10 and an area of 0 adds 1.
        ' The result is rounded to an Integer when stored in S.
        S = S + ((SELLING_AREA + 1) ^ 0.5)
        Return S
    End Function
    ''' <summary>
    ''' Maps price-position ratings 1 to 5 onto 50, 70, 100, 120 and 150. Any other rating,
    ''' including 0, scores 0.
    ''' </summary>
    Private Function Price_Score()
        Price_Score = 0
        Select Case RATING_PRICE_POSITION
            Case 1

                Price_Score = 50
            Case 2

                Price_Score = 70
            Case 3

                Price_Score = 100
            Case 4

                Price_Score = 120
            Case 5

                Price_Score = 150
        End Select
    End Function

    ''' <summary>
    ''' Adds a weighted opening-hours figure, the register count capped at 30 and a
    ''' promo-merchandising adjustment. It returns Object holding a Double.
    ''' </summary>
    Private Function Super_Merchandising_SCORE()
        Super_Merchandising_SCORE = 0
        '///MonFri
        Dim HORAS_MON_FRI = HOURS_OPEN_MON_FRI
        Select Case HOURS_OPEN_MON_FRI
            Case Is <= 12
                HORAS_MON_FRI = HORAS_MON_FRI * 3

            Case Is >= 13 And HORAS_MON_FRI <= 18
                HORAS_MON_FRI = 4.5 * (HORAS_MON_FRI - 12) + 36

            Case Is > 18
                HORAS_MON_FRI = 10 * (HORAS_MON_FRI - 18) + 63

        End Select

        '///SAT
        Dim HORAS_SAT = HOURS_OPEN_SAT
        Select Case HOURS_OPEN_SAT
            Case Is <= 12
                HORAS_MON_FRI = HORAS_MON_FRI * 3

            Case Is >= 13 And HORAS_MON_FRI <= 18
                HORAS_MON_FRI = 4.5 * (HORAS_MON_FRI - 12) + 36

            Case Is > 18
                HORAS_MON_FRI = 10 * (HORAS_MON_FRI - 18) + 63

        End Select

        '///SUN
        Dim HORAS_SUN = HOURS_OPEN_SUN
        Select Case HOURS_OPEN_SUN
            Case Is <= 12
                HORAS_SUN = HORAS_SUN * 3

            Case Is >= 13 And HORAS_SUN <= 18
                HORAS_SUN = 4.5 * (HORAS_SUN - 12) + 36

            Case Is > 18
                HORAS_SUN = 10 * (HORAS_SUN - 18) + 63

        End Select

        ' The weights 0.659, 0.185 and 0.156 add up to 1, and the total is divided by 2.6. For
        ' example, 12 hours Monday to Friday (36 points), 12 on Saturday (36) and none on Sunday
        ' give (23.724+6.66)/2.6 ≈ 11.69.
        Dim HOURS_OPEN = (MonFri_Pts() * 0.659 + Sat_Pts() * 0.185 + Sun_Pts() * 0.156) / 2.6
        Dim NUM_REGISTROS = If(NO_OF_REGISTERS > 30, 30, NO_OF_REGISTERS)


        Dim INSIDE_PROMO_MERCH = 0
        ' Rating 1 subtracts 4, 2 adds 3 and 3 adds 6. Every other value, including ratings above
        ' 3, adds nothing.
        If RATING_INSIDE_PROMO_MERCH = 1 Then
            INSIDE_PROMO_MERCH = -4
        ElseIf RATING_INSIDE_PROMO_MERCH = 2 Then
            INSIDE_PROMO_MERCH = 3
        ElseIf RATING_INSIDE_PROMO_MERCH = 3 Then
            INSIDE_PROMO_MERCH = 6
        Else
            INSIDE_PROMO_MERCH = 0
        End If
        Super_Merchandising_SCORE = HOURS_OPEN + NUM_REGISTROS + INSIDE_PROMO_MERCH
    End Function
    ''' <summary>
    ''' Converts weekday hours into points on a three-slope scale: 3 per hour up to 12, then 36 plus
    ''' 4.5 per hour over 12 up to 18, then 63 plus 10 per hour over 18. For example, 24 hours gives
    ''' 123. Horas is an Integer, so half-point results round to even: 13 hours gives 40.5 and
    ''' stores 40.
    ''' </summary>
    Public Function MonFri_Pts() As Double
        Dim HorasLun_Vie As Double
        Dim Horas As Integer = 0
        HorasLun_Vie = HOURS_OPEN_MON_FRI
        If HorasLun_Vie > 0 Then
            If HorasLun_Vie <= 12 Then
                Horas = HorasLun_Vie * 3
            End If
            ' Because the hours come from Integer fields, no value falls between 12 and 13, so the
            ' three ranges leave no gap.
            If HorasLun_Vie >= 13 And HorasLun_Vie <= 18 Then
                Horas = 4.5 * (HorasLun_Vie - 12) + 36
            End If
            If HorasLun_Vie > 18 Then
                Horas = 10 * (HorasLun_Vie - 18) + 63
            End If
        Else
            Horas = 0
        End If
        ' A closed day coded 1 to 5 (a weekday) cuts the weekday points to four fifths, rounded to
        ' Integer. For example, 12 hours gives 36, then 28.8, which stores 29.
        If DAY_CLOSED_PER_WEEK > 0 And DAY_CLOSED_PER_WEEK <= 5 Then Horas = Horas * 4 / 5
        Return Horas
    End Function
    ''' <summary>
    ''' Uses the same three-slope scale as MonFri_Pts, applied to Saturday hours. For example, 15
    ''' hours gives 49.5, which stores 50.
    ''' </summary>
    Public Function Sat_Pts() As Double
        Dim HorasSat As Double
        Dim Horas As Integer = 0
        HorasSat = HOURS_OPEN_SAT
        If HorasSat > 0 Then
            If HorasSat <= 12 Then
                Horas = HorasSat * 3
            End If
            If HorasSat >= 13 And HorasSat <= 18 Then
                Horas = 4.5 * (HorasSat - 12) + 36
            End If
            If HorasSat > 18 Then
                Horas = 10 * (HorasSat - 18) + 63
            End If
        Else
            Horas = 0
        End If
        ' Closed-day code 6 zeroes the Saturday points whatever hours are recorded.
        If DAY_CLOSED_PER_WEEK = 6 Then Horas = 0
        Return Horas

    End Function

    ''' <summary>
    ''' Uses the same scale for Sunday hours; any value of 0 or less gives 0.
    ''' </summary>
    Public Function Sun_Pts() As Double
        Dim HorasDom As Double
        Dim Horas As Integer = 0
        HorasDom = HOURS_OPEN_SUN
        If HorasDom > 0 Then
            If HorasDom <= 12 Then
                Horas = HorasDom * 3
            End If
            If HorasDom >= 13 And HorasDom <= 18 Then
                Horas = 4.5 * (HorasDom - 12) + 36
            End If
            If HorasDom > 18 Then
                Horas = 10 * (HorasDom - 18) + 63
            End If
        Else
            Horas = 0
        End If
        ' Closed-day code 7 zeroes the Sunday points.
        If DAY_CLOSED_PER_WEEK = 7 Then Horas = 0
        Return Horas

    End Function

    ''' <summary>
    ''' Estimates a vehicle-flow score from primary and secondary street traffic. Each street's
    ''' traffic is scaled by barrier, lane and signal factors, the two are combined, and the total
    ''' is raised to the power 0.7. The locals are Object, so all the arithmetic and comparisons are
    ''' late-bound.
    ''' </summary>
    Private Function CHILE_SUPER_Traffic()
        Dim ESQUINA As Object = NEAR_FAR_CORNER
        Dim BARRERA_P As Object = ADDRESS1_BARRIER
        Dim BARRERA_S As Object = ADDRESS2_BARRIER
        Dim TRAFICO_P As Object = ADDRESS1_TRAFFIC
        Dim LANES_P As Object = ADDRESS1_THRU_LANES
        Dim TRAFICO_S As Object = ADDRESS2_TRAFFIC
        Dim LANES_S As Object = ADDRESS2_THRU_LANES
        Dim SEMAFORO_P As Object = ADDRESS1_SEMAFORO
        Dim SEMAFORO_S As Object = ADDRESS2_SEMAFORO
        Dim LOC_TYPE As Object = SITE_LOCATION

        Dim VIAS_CRUCE As Object = 0
        Dim EXPRESOS_EN_CRUCE As Object = 0
        Dim COMERCIO_BLOQUE As Object = 0

        Dim PasoSuma_P As Object = 1.0
        Dim PasoSuma_S As Object = 1.0

        ' For site type 4 with secondary traffic, barrier codes 1 and 3 halve that traffic, and
        ' codes 0 and 2 are recoded to 1. Either way, the secondary street then takes the 0.5
        ' passing factor below.
        If LOC_TYPE = 4 And TRAFICO_S > 0 Then
            If BARRERA_S = 1 Or BARRERA_S = 3 Then
                TRAFICO_S = TRAFICO_S / 2
            End If

            If BARRERA_S = 2 Or BARRERA_S = 0 Then
                BARRERA_S = 1
            End If
        End If

        ' Barrier codes 1 and 3 give a passing factor of 0.5 and code 2 gives 0.75. Any other code
        ' keeps 1.0.
        If BARRERA_P = 1 Then
            PasoSuma_P = 0.5
        ElseIf BARRERA_P = 2 Then
            PasoSuma_P = 0.75
        ElseIf BARRERA_P = 3 Then
            PasoSuma_P = 0.5
        End If

        If BARRERA_S = 1 Then
            PasoSuma_S = 0.5
        ElseIf BARRERA_S = 2 Then
            PasoSuma_S = 0.75
        ElseIf BARRERA_S = 3 Then
            PasoSuma_S = 0.5
        End If


        Dim RESTO_LANES_P As Object = 1.0
        Dim RESTO_LANES_S As Object = 1.0
        Dim DIVISOR_P As Object = 1.0
        Dim DIVISOR_S As Object = 1.0
        Dim RESTO_SEM_P As Object = 1.0
        Dim RESTO_SEM_S As Object = 1.0

        ' More lanes lower the factor: 2 lanes give 0.9, 3 give 0.8, 4 give 0.7 and more than 4
        ' give 0.6. Zero or one lane keeps 1.0.
        If LANES_P = 2 Then
            RESTO_LANES_P = RESTO_LANES_P * 0.9
        ElseIf LANES_P = 3 Then
            RESTO_LANES_P = RESTO_LANES_P * 0.8
        ElseIf LANES_P = 4 Then
            RESTO_LANES_P = RESTO_LANES_P * 0.7
        ElseIf LANES_P > 4 Then
            RESTO_LANES_P = RESTO_LANES_P * 0.6
        End If

        If LANES_S = 2 Then
            RESTO_LANES_S = RESTO_LANES_S * 0.9
        ElseIf LANES_S = 3 Then
            RESTO_LANES_S = RESTO_LANES_S * 0.8
        ElseIf LANES_S = 4 Then
            RESTO_LANES_S = RESTO_LANES_S * 0.7
        ElseIf LANES_S > 4 Then
            RESTO_LANES_S = RESTO_LANES_S * 0.6
        End If

        ' A primary signal multiplies by 1.2. On a corner coded 1, the extra 0.8 makes the net
        ' factor 0.96.
        If ESQUINA = 1 And SEMAFORO_P = 1 Then RESTO_SEM_P = RESTO_SEM_P * 0.8
        If SEMAFORO_P = 1 Then RESTO_SEM_P = RESTO_SEM_P * 1.2
        If SEMAFORO_S = 1 Then RESTO_SEM_S = RESTO_SEM_S * 1.2

        RESTO_LANES_P = RESTO_LANES_P * RESTO_SEM_P
        RESTO_LANES_S = RESTO_LANES_S * RESTO_SEM_S

        Dim CROSS_TRAF_P As Object = 0.0
        Dim CROSS_TRAF_S As Object = 0.0
        Dim DEVALUATION As Object = 1.0

        ' VIAS_CRUCE is set to 0 above and not changed, so DEVALUATION stays 1.0 and CROSS_TRAF_P
        ' is simply traffic times the combined lane-and-signal factor.
        If VIAS_CRUCE = 0 Then
            DEVALUATION = 1.0
        ElseIf VIAS_CRUCE = 1 Then
            DEVALUATION = 1.1
        ElseIf VIAS_CRUCE = 2 Then
            DEVALUATION = 1.2
        ElseIf VIAS_CRUCE = 3 Then
            DEVALUATION = 1.4
        ElseIf VIAS_CRUCE = 4 Then
            DEVALUATION = 1.7
        ElseIf VIAS_CRUCE = 5 Then
            DEVALUATION = 1.0
        End If

        Dim DEVAL_AUX_P As Object = DEVALUATION * RESTO_LANES_P
        Dim DEVAL_AUX_S As Object = DEVALUATION * RESTO_LANES_S

        If VIAS_CRUCE = 0 Then
            CROSS_TRAF_P = (TRAFICO_P * 1.0) * RESTO_LANES_P
        ElseIf VIAS_CRUCE = 1 Then
            CROSS_TRAF_P = (TRAFICO_P * 1.1) * RESTO_LANES_P
        ElseIf VIAS_CRUCE = 2 Then
            CROSS_TRAF_P = (TRAFICO_P * 1.2) * RESTO_LANES_P
        ElseIf VIAS_CRUCE = 3 Then
            CROSS_TRAF_P = (TRAFICO_P * 1.4) * RESTO_LANES_P
        ElseIf VIAS_CRUCE = 4 Then
            CROSS_TRAF_P = (TRAFICO_P * 1.7) * RESTO_LANES_P
        ElseIf VIAS_CRUCE = 5 Then
            CROSS_TRAF_P = (TRAFICO_P * 1.0) * RESTO_LANES_P
        End If

        If VIAS_CRUCE = 0 Then
            CROSS_TRAF_S = (TRAFICO_S * 1.0) * RESTO_LANES_S
        ElseIf VIAS_CRUCE = 1 Then
            CROSS_TRAF_S = (TRAFICO_S * 1.1) * RESTO_LANES_S
        ElseIf VIAS_CRUCE = 2 Then
            CROSS_TRAF_S = (TRAFICO_S * 1.2) * RESTO_LANES_S
        ElseIf VIAS_CRUCE = 3 Then
            CROSS_TRAF_S = (TRAFICO_S * 1.4) * RESTO_LANES_S
        ElseIf VIAS_CRUCE = 4 Then
            CROSS_TRAF_S = (TRAFICO_S * 1.7) * RESTO_LANES_S
        ElseIf VIAS_CRUCE = 5 Then
            CROSS_TRAF_S = (TRAFICO_S * 1.0) * RESTO_LANES_S
        End If


        Dim VEHIC_FLOW_P As Object = 0.0
        ' The secondary street is weighted by 0.5 plus half of COMERCIO_BLOQUE, which is 0 here,
        ' giving 0.5. For example, primary traffic of 10000 on 2 lanes with no barrier or signal
        ' gives a crossing traffic of 9000, so (30*9)^0.7 ≈ 50.3.
        VEHIC_FLOW_P = (30 * ((((CROSS_TRAF_P / 1000) * PasoSuma_P) * 1) + _
            (((CROSS_TRAF_S / 1000) * PasoSuma_S) * (0.5 + (COMERCIO_BLOQUE * 0.5))))) ^ 0.7

        Return VEHIC_FLOW_P

    End Function

End Module
