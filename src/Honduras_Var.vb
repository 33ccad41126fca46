''' <summary>
''' Computes four scores for each outlet (facility, merchandise, price and traffic) from survey rows
''' and writes them back to the database. Each Honduras_VAR_Scores overload loads the first MKT row
''' and a set of outlet rows. For each row it sets drVarScr and calls InitGlobalVars, which copies
''' that row's columns and the market averages into module-level fields. The score functions read
''' only those fields, so InitGlobalVars must run for a row before any of its scores are computed,
''' and the fields keep the last row's values afterwards. Each raw score is rounded by a
''' P1VS*_VAR_SCR_Result wrapper, raised to at least 10 and written to VVSR or VVSR_PROCESSING with
''' an UPDATE.
''' </summary>
Public Module Honduras_Var
    ''' <summary>
    ''' Current outlet row, set by the loops in Honduras_VAR_Scores before InitGlobalVars reads it;
    ''' those loops also read P1_VOL, P1_BR_NAME and OUTL_ID from it directly when they build the
    ''' UPDATE.
    ''' </summary>
    Private drVarScr As DataRow
    Private drD As DataRow
    ''' <summary>
    ''' First row of MKT, holding MKT_AVG_PRICE_1 to 9; it is set once per Honduras_VAR_Scores call
    ''' and shared by every outlet row scored in that call.
    ''' </summary>
    Private drMKT As DataRow

    ''' <summary>
    ''' Outlet rows being scored; each Honduras_VAR_Scores call reassigns it and disposes it at the
    ''' end.
    ''' </summary>
    Private dt As New DataTable
    Private dtMKT As New DataTable
    Private dtVVSR As New DataTable
    Private ds As New DataSet

#Region "Variables"

    Private EDS_ID As String
    'Factores de Movilidad
    Private PROX_TAXI As Integer
    Private PROX_SCHOOLS As Integer
    Private PROX_COMMERCIAL_SQUARE As Integer
    Private PROX_BANK As Integer
    Private PROX_BUSS As Integer

    'Categorias
    Private VINOLICOR As Integer
    Private Cigarrillos As Integer
    Private Cerveza As Integer
    Private Verduras As Integer
    Private Utility_Payment As Integer
    Private Phone_Cards As Integer
    Private LOTTO As Integer
    Private ATM As Integer
    Private PIZZA As Integer
    Private HAMBURGER As Integer
    Private BALADAS As Integer
    Private BURRITAS As Integer
    Private TACOS As Integer
    Private ENCHILADAS As Integer
    Private PAN_FRIJOLES As Integer
    Private CHICKEN As Integer
    Private HOTDOGS As Integer
    Private SANDWICH As Integer

    'Comodidad
    Private PARK_SPACES_INTERNAL As Integer
    Private PARK_SPACES_EXTERNAL As Integer
    Private HOURS_OPEN_MON_FRI As Integer
    Private HOURS_OPEN_SAT As Integer
    Private HOURS_OPEN_SUN As Integer

    'Trafico
    Private ADDRESS1_TRAFFIC As Integer
    Private ADDRESS2_TRAFFIC As Integer
    Private ADDRESS1_BARRIER As Integer
    Private ADDRESS2_BARRIER As Integer
    Private ADDRESS1_THRU_LANES As Integer
    Private ADDRESS2_THRU_LANES As Integer
    Private ADDRESS1_SEMAFORO As Integer
    Private ADDRESS2_SEMAFORO As Integer
    Private NEAR_FAR_CORNER As Integer

    'Precios
    Private PRICE_1 As Double
    Private PRICE_2 As Double
    Private PRICE_3 As Double
    Private PRICE_4 As Double
    Private PRICE_5 As Double
    Private PRICE_6 As Double
    Private PRICE_7 As Double
    Private PRICE_8 As Double
    Private PRICE_9 As Double

    ''' <summary>
    ''' Survey ratings and counts. Honduras_FacilityScore and Honduras_MerchScore treat several of
    ''' them as codes 1 to 5 (1 to 3 for cleanness), and values outside those codes add nothing.
    ''' </summary>
    Private INSIDE_APPEARANCE As Integer
    Private EXTERNAL_APPEARANCE As Integer
    Private ACCESSIBILITY_RATING As Integer
    Private VISIBILITY_RATING As Integer
    Private CLEANNESS_RATING As Integer
    Private PEDESTRIAN_RATING As Integer
    Private PRODUCT_DIVERSITY As Integer
    Private PRODUCT_DISPLAY As Integer
    Private TYPE_OF_OPERATION As Integer
    Private TYPE_LOCATION As Integer
    Private ACCESS_TYPE As Integer
    Private SERVICE_WINDOWS As Integer
    Private EXTERNAL_SELLING_AREA As Integer
    Private CLERKS As Integer
    Private NO_OF_REGISTERS As Integer
    Private SHELVES As Integer
    Private GONDOLAS_SIZE As Integer
    Private GONDOLAS As Integer
    Private OPEN_CASE As Integer
    Private COOLER_DOORS As Integer
    Private SEATS As Integer
    Private BREAKFAST_SERVED As Integer
    Private LUNCH_SERVED As Integer
    Private DINNER_SERVED As Integer
    ''' <summary>
    ''' P1_VOL also decides which OUTL rows the parameterless overload scores (P1_VOL&gt;0), and
    ''' that overload writes it back as Survey_Vol.
    ''' </summary>
    Private P1_VOL As Double
    Private P1_OFFR_ANS As Integer
    Private STORE_TYPE As Integer
    Private SELLING_AREA As Integer
    Private CREDIT_CARD As Integer
    'MARKET_VARIABLES
    Private MKT_AVG_PRICE_1 As Double
    ''' <summary>
    ''' Market averages, matched by index to PRICE_1 to PRICE_9; they come from drMKT, not from the
    ''' outlet row.
    ''' </summary>
    Private MKT_AVG_PRICE_2 As Double
    Private MKT_AVG_PRICE_3 As Double
    Private MKT_AVG_PRICE_4 As Double
    Private MKT_AVG_PRICE_5 As Double
    Private MKT_AVG_PRICE_6 As Double
    Private MKT_AVG_PRICE_7 As Double
    Private MKT_AVG_PRICE_8 As Double
    Private MKT_AVG_PRICE_9 As Double
#End Region

    ''' <summary>
    ''' Copies the current drVarScr row and drMKT into the module fields, passing each column
    ''' through NZ with 0 as the fallback argument. Some column names differ from the field names
    ''' (WINE_LIQUOR into VINOLICOR, TYPE_BUSINESS_LK into STORE_TYPE, HOURS_MON_FRI into
    ''' HOURS_OPEN_MON_FRI), so a renamed column must be changed here.
    ''' </summary>
    Private Sub InitGlobalVars()
        Dim OUTL_ID As Object = NZ(drVarScr("OUTL_ID"), 0)
        Dim OUTL_NAME As Object = NZ(drVarScr("OUTL_NAME"), 0)
        'Factores de Movilidad

        PROX_TAXI = NZ(drVarScr("PROX_TAXI"), 0)
        PROX_SCHOOLS = NZ(drVarScr("PROX_SCHOOLS"), 0)
        PROX_COMMERCIAL_SQUARE = NZ(drVarScr("PROX_COMMERCIAL_SQUARE"), 0)
        PROX_BANK = NZ(drVarScr("PROX_BANK"), 0)
        PROX_BUSS = NZ(drVarScr("PROX_BUSS"), 0)

        'Categorias
        VINOLICOR = NZ(drVarScr("WINE_LIQUOR"), 0)
        Cigarrillos = NZ(drVarScr("CIGARRETES"), 0)
        Cerveza = NZ(drVarScr("BEER"), 0)
        Verduras = NZ(drVarScr("PRODUCE"), 0)
        Utility_Payment = NZ(drVarScr("UTILITY_PAYMENT"), 0)
        Phone_Cards = NZ(drVarScr("PHONECARD"), 0)
        LOTTO = NZ(drVarScr("LOTTO"), 0)
        ATM = NZ(drVarScr("ATM"), 0)
        PIZZA = NZ(drVarScr("PIZZA"), 0)
        HAMBURGER = NZ(drVarScr("HAMBURGER"), 0)
        BALADAS = NZ(drVarScr("BALADAS"), 0)
        BURRITAS = NZ(drVarScr("BURRITAS"), 0)
        TACOS = NZ(drVarScr("TACOS"), 0)
        ENCHILADAS = NZ(drVarScr("ENCHILADAS"), 0)
        PAN_FRIJOLES = NZ(drVarScr("BEAN_BREAD"), 0)
        CHICKEN = NZ(drVarScr("CHICKEN"), 0)
        HOTDOGS = NZ(drVarScr("HOTDOGS"), 0)
        SANDWICH = NZ(drVarScr("SANDWICH"), 0)

        'Comodidad
        PARK_SPACES_INTERNAL = NZ(drVarScr("PARK_SPACES_INTERNAL"), 0)
        PARK_SPACES_EXTERNAL = NZ(drVarScr("PARK_SPACES_EXTERNAL"), 0)
        HOURS_OPEN_MON_FRI = NZ(drVarScr("HOURS_MON_FRI"), 0)
        HOURS_OPEN_SAT = NZ(drVarScr("HOURS_SAT"), 0)
        HOURS_OPEN_SUN = NZ(drVarScr("HOURS_SUN"), 0)

        'Trafico
        ADDRESS1_TRAFFIC = NZ(drVarScr("ADDRESS1_TRAFFIC"), 0)
        ADDRESS2_TRAFFIC = NZ(drVarScr("ADDRESS2_TRAFFIC"), 0)
        ADDRESS1_BARRIER = NZ(drVarScr("ADDRESS1_BARRIER"), 0)
        ADDRESS2_BARRIER = NZ(drVarScr("ADDRESS2_BARRIER"), 0)
        ADDRESS1_THRU_LANES = NZ(drVarScr("ADDRESS1_THRU_LANES"), 0)
        ADDRESS2_THRU_LANES = NZ(drVarScr("ADDRESS2_THRU_LANES"), 0)
        ADDRESS1_SEMAFORO = NZ(drVarScr("ADDRESS1_SEMAFORO"), 0)
        ADDRESS2_SEMAFORO = NZ(drVarScr("ADDRESS2_SEMAFORO"), 0)
        NEAR_FAR_CORNER = NZ(drVarScr("NEAR_FAR_CORNER"), 0)

        'Precios
        PRICE_1 = NZ(drVarScr("PRICE_1"), 0)
        PRICE_2 = NZ(drVarScr("PRICE_2"), 0)
        PRICE_3 = NZ(drVarScr("PRICE_3"), 0)
        PRICE_4 = NZ(drVarScr("PRICE_4"), 0)
        PRICE_5 = NZ(drVarScr("PRICE_5"), 0)
        PRICE_6 = NZ(drVarScr("PRICE_6"), 0)
        PRICE_7 = NZ(drVarScr("PRICE_7"), 0)
        PRICE_8 = NZ(drVarScr("PRICE_8"), 0)
        PRICE_9 = NZ(drVarScr("PRICE_9"), 0)

        INSIDE_APPEARANCE = NZ(drVarScr("INSIDE_APPEARANCE"), 0)
        EXTERNAL_APPEARANCE = NZ(drVarScr("EXTERNAL_APPEARANCE"), 0)
        ACCESSIBILITY_RATING = NZ(drVarScr("ACCESSIBILITY"), 0)
        VISIBILITY_RATING = NZ(drVarScr("VISIBILITY"), 0)
        CLEANNESS_RATING = NZ(drVarScr("CLEANNESS"), 0)
        PEDESTRIAN_RATING = NZ(drVarScr("PEDESTRIAN"), 0)
        PRODUCT_DIVERSITY = NZ(drVarScr("PRODUCT_DIVERSITY"), 0)
        PRODUCT_DISPLAY = NZ(drVarScr("PRODUCT_DISPLAY"), 0)
        TYPE_OF_OPERATION = NZ(drVarScr("TYPE_OF_OPERATION"), 0)
        TYPE_LOCATION = NZ(drVarScr("TYPE_LOCATION"), 0)
        ACCESS_TYPE = NZ(drVarScr("ACCESS_TYPE"), 0)
        SERVICE_WINDOWS = NZ(drVarScr("SERVICE_WINDOWS"), 0)
        EXTERNAL_SELLING_AREA = NZ(drVarScr("EXTERNAL_SELLING_AREA"), 0)
        CLERKS = NZ(drVarScr("CLERKS"), 0)
        NO_OF_REGISTERS = NZ(drVarScr("NO_OF_REGISTERS"), 0)
        SHELVES = NZ(drVarScr("SHELVES"), 0)
        GONDOLAS_SIZE = NZ(drVarScr("GONDOLAS_SIZE"), 0)
        GONDOLAS = NZ(drVarScr("GONDOLAS"), 0)
        OPEN_CASE = NZ(drVarScr("OPEN_CASE"), 0)
        COOLER_DOORS = NZ(drVarScr("COOLER_DOORS"), 0)
        SEATS = NZ(drVarScr("SEATS"), 0)
        BREAKFAST_SERVED = NZ(drVarScr("BREAKFAST_SERVED"), 0)
        LUNCH_SERVED = NZ(drVarScr("LUNCH_SERVED"), 0)
        DINNER_SERVED = NZ(drVarScr("DINNER_SERVED"), 0)
        P1_VOL = NZ(drVarScr("P1_VOL"), 0)
        P1_OFFR_ANS = NZ(drVarScr("P1_OFFR_ANS"), 0)
        STORE_TYPE = NZ(drVarScr("TYPE_BUSINESS_LK"), 0)
        SELLING_AREA = NZ(drVarScr("SELLING_AREA"), 0)
        CREDIT_CARD = NZ(drVarScr("CREDIT_CARD"), 0)

        ' Market averages are reloaded every time a row is loaded, but drMKT stays the same row
        ' for the whole call, so they repeat for every outlet.
        MKT_AVG_PRICE_1 = NZ(drMKT("MKT_AVG_PRICE_1"), 0)
        MKT_AVG_PRICE_2 = NZ(drMKT("MKT_AVG_PRICE_2"), 0)
        MKT_AVG_PRICE_3 = NZ(drMKT("MKT_AVG_PRICE_3"), 0)
        MKT_AVG_PRICE_4 = NZ(drMKT("MKT_AVG_PRICE_4"), 0)
        MKT_AVG_PRICE_5 = NZ(drMKT("MKT_AVG_PRICE_5"), 0)
        MKT_AVG_PRICE_6 = NZ(drMKT("MKT_AVG_PRICE_6"), 0)
        MKT_AVG_PRICE_7 = NZ(drMKT("MKT_AVG_PRICE_7"), 0)
        MKT_AVG_PRICE_8 = NZ(drMKT("MKT_AVG_PRICE_8"), 0)
        MKT_AVG_PRICE_9 = NZ(drMKT("MKT_AVG_PRICE_9"), 0)

    End Sub
    ''' <summary>
    ''' Refreshes the market average prices, then scores every OUTL row with P1_VOL&gt;0 and writes
    ''' the results to the VVSR row with the same OUTL_ID and Ref_Prod=1. Survey_Vol is written
    ''' straight from P1_VOL, which the filter makes positive here. Br_Name is wrapped in double
    ''' quotes, with backslashes and embedded quotes doubled.
    ''' </summary>
    Public Sub Honduras_VAR_Scores()
        Dim FacilityScore As Double
        Dim MerchScore As Double
        Dim PriceScore As Double
        Dim TrafficScore As Double

        ' For each product index i, the MKT row with REF_PROD=1 gets the average of PRICE_i over
        ' outlets that report both a positive price and a positive P1_VOL. Outlets with a zero
        ' price are therefore left out of that average.
        For i = 1 To 9
            ' Actualiza Precios Promedio de Competencia directa al Mercado
            BD.QueryUpdate("Update MKT SET MKT_AVG_PRICE_" & i & " = ((Select AVG(PRICE_" & i & ") From OUTL Where PRICE_" & i & ">0 AND P1_VOL>0)) Where REF_PROD=1" & ";")
        Next

        ' MKT is read only after the updates above, so drMKT holds the fresh averages; only its
        ' first row is used.
        dtMKT = BD.queryDataTable("Select * From MKT;")
        If dtMKT.Rows.Count > 0 Then
            drMKT = dtMKT.Rows(0)
        End If

        ' Uses the same P1_VOL>0 filter as the averages, so the outlets scored are the ones whose
        ' positive prices fed the market averages.
        dt = BD.queryDataTable("Select * from OUTL Where P1_VOL>0;")
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                drVarScr = dt.Rows(i)
                ' Must run before the scores below, which read only the fields it fills. Inside
                ' the Try, each score is floored at 10. Because the module's IIf evaluates both
                ' arguments before choosing, each score function runs twice on the same fields and
                ' gives the same value both times. For example, a rounded facility score of 7
                ' becomes 10, while 57 stays 57.
                Call InitGlobalVars()
                '-----------------------------------------
                'ACTUALIZACION DE TAB P1VIS (Visita Actual)
                Try
                    ' Calcula Facility Score
                    FacilityScore = IIf(P1VS4_VAR_SCR_Result() < 10, 10, P1VS4_VAR_SCR_Result())

                    ' Calcula Merchant Scores
                    MerchScore = IIf(P1VS5_VAR_SCR_Result() < 10, 10, P1VS5_VAR_SCR_Result())

                    ' Calcula Price Scores
                    PriceScore = IIf(P1VS6_VAR_SCR_Result() < 10, 10, P1VS6_VAR_SCR_Result())

                    ' Calcula Traffic Scores
                    TrafficScore = IIf(P1VS7_VAR_SCR_Result() < 10, 10, P1VS7_VAR_SCR_Result())

                    'Actualizamos en la Tabla Visitas del EDS los Scores calculados
                    BD.QueryUpdate("Update VVSR set Fac_Scr =" & FacilityScore & ", Merch_SCR=" & MerchScore _
                               & ", Price_SCR=" & PriceScore & ", Traffic_SCR=" & TrafficScore & ", " _
                               & "Survey_Vol=" & drVarScr("P1_VOL") _
                               & ", Br_Name=" & """" & Replace(Replace(drVarScr("P1_BR_NAME").ToString(), "\", "\\"), """", """""") & """" & " where ((OUTL_ID=" _
                               & drVarScr("OUTL_ID") & ") And (Ref_Prod=1));")
                Catch ex As Exception
                    ' An exception for one outlet is shown to the user and the loop moves on to
                    ' the next row; that outlet's VVSR row is not updated.
                    MessageBox.Show(ex.ToString, "Calculando variables...")
                Finally

                End Try
            Next
        End If
        ' dt and dtMKT are disposed but stay assigned; the next call replaces both with fresh
        ' query results before using them.
        dt.Dispose()
        dtMKT.Dispose()
    End Sub
    ''' <summary>
    ''' Scores the OUTL_TAC rows of one tactic, skipping rows whose Tac_Type is 0 or less or equal
    ''' to 3. It writes to VVSR_PROCESSING, matching on OUTL_ID, Ref_Prod=1 and TACTIC_ID. Unlike
    ''' the other overload it does not refresh MKT first, so price scores use whatever averages MKT
    ''' already holds. P1_VOL is not filtered here, so a DBNull volume is written as SQL NULL.
    ''' </summary>
    Public Sub Honduras_VAR_Scores(MyTacticID As Integer)
        Dim FacilityScore As Double
        Dim MerchScore As Double
        Dim PriceScore As Double
        Dim TrafficScore As Double

        dtMKT = BD.queryDataTable("Select * From MKT;")
        If dtMKT.Rows.Count > 0 Then
            drMKT = dtMKT.Rows(0)
        End If

        dt = BD.queryDataTable("Select * from OUTL_TAC Where (Tac_Type>0) and (Tac_Type<>3) " & " And TACTIC_ID=" & CStr(MyTacticID) & ";")
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                drVarScr = dt.Rows(i)
                ' Follows the same order as the other overload: load the fields first, then
                ' compute the four scores floored at 10.
                Call InitGlobalVars()
                Try
                    FacilityScore = IIf(P1VS4_VAR_SCR_Result() < 10, 10, P1VS4_VAR_SCR_Result())
                    MerchScore = IIf(P1VS5_VAR_SCR_Result() < 10, 10, P1VS5_VAR_SCR_Result())
                    PriceScore = IIf(P1VS6_VAR_SCR_Result() < 10, 10, P1VS6_VAR_SCR_Result())
                    TrafficScore = IIf(P1VS7_VAR_SCR_Result() < 10, 10, P1VS7_VAR_SCR_Result())

                    'Actualizamos en la Tabla Visitas Entrevistador los Scores calculados
                    BD.QueryUpdate("Update VVSR_PROCESSING set Fac_Scr =" & FacilityScore & ", Merch_SCR=" & MerchScore _
                               & ", Price_SCR=" & PriceScore & ", Traffic_SCR=" & TrafficScore & ", " _
                               & "Survey_Vol=" & IIf(IsDBNull(drVarScr("P1_VOL")), "NULL", drVarScr("P1_VOL")) _
                               & ", Br_Name=" & """" & Replace(Replace(drVarScr("P1_BR_NAME").ToString(), "\", "\\"), """", """""") & """" & " where ((OUTL_ID=" _
                               & drVarScr("OUTL_ID") & ") And (Ref_Prod=1) And (TACTIC_ID=" & MyTacticID & "));")
                Catch ex As Exception
                    ' A failing outlet is reported and skipped, as in the other overload.
                    MessageBox.Show(ex.ToString, "Calculando variables...")
                Finally

                End Try
            Next
        End If
        dt.Dispose()
        dtMKT.Dispose()
    End Sub
    ''' <summary>
    ''' Inside this module, calls to IIf resolve to this untyped function. vBool goes through CBool,
    ''' and because vTrue and vFalse are ordinary arguments, both are computed before the choice is
    ''' made.
    ''' </summary>
    Public Function IIf(vBool, vTrue, vFalse)
        If CBool(vBool) Then
            Return vTrue
        Else
            Return vFalse
        End If
    End Function
    ''' <summary>
    ''' Adds points for equipment, ratings, parking and selling area into one uncapped total, and
    ''' code 1 subtracts points for several ratings. For example, 2 cooler doors (13), 1 open case
    ''' (5), 3 gondolas (6) and 4 shelves (2), with every other field 0, add 15 from the
    ''' selling-area term, for 41.
    ''' </summary>
    Public Function Honduras_FacilityScore()
        Dim facilityScore As Object
        Dim equipment As Object = 0
        facilityScore = 0

        facilityScore = facilityScore * 0.25
        If facilityScore > 10 Then
            facilityScore = 10
        End If
        equipment += facilityScore

        ' Each extra cooler door adds a smaller step after the third (6, 7, 9, 6, then 3 each),
        ' and 8 or more doors give 40. A negative count also falls to Case Else and gets 40.
        Select Case COOLER_DOORS
            Case 0
                equipment += 0
            Case 1
                equipment += 6
            Case 2
                equipment += 13
            Case 3
                equipment += 22
            Case 4
                equipment += 28
            Case 5
                equipment += 31
            Case 6
                equipment += 34
            Case 7
                equipment += 37
            Case Else
                equipment += 40
        End Select

        ' Open cases top out at 26 for 5 or more; a negative value also lands in Case Else.
        Select Case OPEN_CASE
            Case 0
                equipment += 0
            Case 1
                equipment += 5
            Case 2
                equipment += 10
            Case 3
                equipment += 18
            Case 4
                equipment += 22
            Case Else
                equipment += 26
        End Select

        ' Gondola size codes 1 to 3 add their own value, and any other code adds nothing. The
        ' gondola count and shelves below then add 2 and 0.5 points each, with no cap.
        Select Case GONDOLAS_SIZE
            Case 1
                equipment += 1
            Case 2
                equipment += 2
            Case 3
                equipment += 3
            Case Else
                equipment = equipment
        End Select

        equipment += GONDOLAS * 2
        equipment += SHELVES * 0.5

        ' Code 0 and any code outside 0 to 5 leave the total unchanged; code 1 subtracts 5.
        Select Case ACCESSIBILITY_RATING
            Case 0
                equipment = equipment
            Case 1
                equipment -= 5
            Case 2
                equipment += 5
            Case 3
                equipment += 10
            Case 4
                equipment += 14
            Case 5
                equipment += 17
        End Select

        ' As with accessibility, 1 subtracts and 2 to 5 add rising amounts; 0 or any other value
        ' changes nothing. The same pattern holds for inside and external appearance.
        Select Case VISIBILITY_RATING
            Case 1
                equipment -= 3
            Case 2
                equipment += 3
            Case 3
                equipment += 8
            Case 4
                equipment += 12
            Case 5
                equipment += 15
        End Select

        Select Case INSIDE_APPEARANCE
            Case 1
                equipment -= 1
            Case 2
                equipment += 6
            Case 3
                equipment += 12
            Case 4
                equipment += 18
            Case 5
                equipment += 27
        End Select

        Select Case EXTERNAL_APPEARANCE
            Case 1
                equipment -= 5
            Case 2
                equipment += 4
            Case 3
                equipment += 10
            Case 4
                equipment += 16
            Case 5
                equipment += 20
        End Select

        ' Three or more registers, or a negative count, give 13.
        Select Case NO_OF_REGISTERS
            Case 0
                equipment += 0
            Case 1
                equipment += 3
            Case 2
                equipment += 9
            Case Else
                equipment += 13
        End Select

        ' External selling area is bucketed: 1 to 4 gives 2, 5 to 10 gives 4, and above 10 or
        ' negative gives 6.
        Select Case EXTERNAL_SELLING_AREA
            Case 0
                equipment += 0
            Case 1 To 4
                equipment += 2
            Case 5 To 10
                equipment += 4
            Case Else
                equipment += 6
        End Select

        Dim parking As Double = 0
        If (PARK_SPACES_INTERNAL + PARK_SPACES_EXTERNAL) > 0 Then
            ' Weights internal spaces at 0.8 and external at 0.2 under a square root, so points
            ' grow slowly: 10 internal and 5 external give sqrt(8 + 1) * 20 = 60. Math.Sqrt
            ' returns NaN for a negative weighted sum, so both counts are expected to be
            ' non-negative.
            parking = Math.Sqrt(PARK_SPACES_INTERNAL * 0.8 + PARK_SPACES_EXTERNAL * 0.2) * 20
        Else
            parking = 0
        End If
        equipment += parking

        ' Adds 15 times the square root of the area plus one, so an area of 0 still adds 15 and an
        ' area of 99 adds 150.
        equipment += ((SELLING_AREA + 1) ^ 0.5) * 15

        Return equipment

    End Function
    ''' <summary>
    ''' Combines weekly opening hours, credit cards, food items, ATM, meals, clerks and cleanness
    ''' into one uncapped total. One piecewise-linear curve maps hours per day to points and is used
    ''' for each of the three day groups. It is steep up to 13 hours and flatter after: 3 hours give
    ''' 18, 10 give 46, 13 give 70, 16 give 89.5, 18 give 98.5 and 24 give 113.5.
    ''' </summary>
    Public Function Honduras_MerchScore()
        Dim merchScore As Double = 0
        Dim openHours, proportionalDay As Object
        Dim mondayFridayScore As Object = 0

        openHours = HOURS_OPEN_MON_FRI
        proportionalDay = openHours

        ' Each band starts at the value the previous band ends with, e.g. 12 hours gives 46 + 2 *
        ' 8 = 62. Anything above 18 hours, including values over 24, falls to the last band.
        If proportionalDay <= 3 Then
            mondayFridayScore = proportionalDay * 6
        ElseIf proportionalDay > 3 And proportionalDay <= 10 Then
            mondayFridayScore = 18 + ((proportionalDay - 3) * 4)
        ElseIf proportionalDay > 10 And proportionalDay <= 13 Then
            mondayFridayScore = 46 + ((proportionalDay - 10) * 8)
        ElseIf proportionalDay > 13 And proportionalDay <= 16 Then
            mondayFridayScore = 70 + ((proportionalDay - 13) * 6.5)
        ElseIf proportionalDay > 16 And proportionalDay <= 18 Then
            mondayFridayScore = 89.5 + ((proportionalDay - 16) * 4.5)
        Else
            mondayFridayScore = 98.5 + ((proportionalDay - 18) * 2.5)
        End If

        Dim saturdayScore As Object = 0
        openHours = HOURS_OPEN_SAT
        proportionalDay = openHours
        If proportionalDay <= 3 Then
            saturdayScore = proportionalDay * 6
        ElseIf proportionalDay > 3 And proportionalDay <= 10 Then
            saturdayScore = 18 + ((proportionalDay - 3) * 4)
        ElseIf proportionalDay > 10 And proportionalDay <= 13 Then
            saturdayScore = 46 + ((proportionalDay - 10) * 8)
        ElseIf proportionalDay > 13 And proportionalDay <= 16 Then
            saturdayScore = 70 + ((proportionalDay - 13) * 6.5)
        ElseIf proportionalDay > 16 And proportionalDay <= 18 Then
            saturdayScore = 89.5 + ((proportionalDay - 16) * 4.5)
        Else
            saturdayScore = 98.5 + ((proportionalDay - 18) * 2.5)
        End If

        Dim sundayScore As Object = 0
        openHours = HOURS_OPEN_SUN
        proportionalDay = openHours

        If proportionalDay <= 3 Then
            sundayScore = proportionalDay * 6
        ElseIf proportionalDay > 3 And proportionalDay <= 10 Then
            sundayScore = 18 + ((proportionalDay - 3) * 4)
        ElseIf proportionalDay > 10 And proportionalDay <= 13 Then
            sundayScore = 46 + ((proportionalDay - 10) * 8)
        ElseIf proportionalDay > 13 And proportionalDay <= 16 Then
            sundayScore = 70 + ((proportionalDay - 13) * 6.5)
        ElseIf proportionalDay > 16 And proportionalDay <= 18 Then
            sundayScore = 89.5 + ((proportionalDay - 16) * 4.5)
        Else
            sundayScore = 98.5 + ((proportionalDay - 18) * 2.5)
        End If

        ' Weekdays weigh 0.69, Saturday 0.16 and Sunday 0.15 (summing to 1), scaled by 0.75: a
        ' store open 12 hours every day gets 0.75 * 62 = 46.5.
        merchScore = merchScore + 0.75 * (0.69 * mondayFridayScore + 0.16 * saturdayScore + 0.15 * sundayScore)

        ' A 24-hour day earns a bonus on top of the curve: 10 on weekdays, 5 on Saturday and 3 on
        ' Sunday. A store open around the clock all week therefore gets 0.75 * 113.5 + 18 =
        ' 103.125 from hours.
        If HOURS_OPEN_MON_FRI = 24 Then
            merchScore += 10
        End If

        If HOURS_OPEN_SAT = 24 Then
            merchScore += 5
        End If

        If HOURS_OPEN_SUN = 24 Then
            merchScore += 3
        End If

        Dim totalBreakfast As Object
        Dim creditcard As Object = 0
        If CREDIT_CARD = 1 Then
            creditcard += 15
        End If
        merchScore += creditcard

        Dim highAtm As Object
        Dim highVareities As Integer = 0
        ' Each of the ten food items flagged 1 counts 2, and the sum is weighted by 1.1, so all
        ' ten add 22; any value other than 1 counts nothing.
        If PIZZA = 1 Then
            highVareities += 2
        End If
        If HAMBURGER = 1 Then
            highVareities += 2
        End If
        If BALADAS = 1 Then
            highVareities += 2
        End If
        If BURRITAS = 1 Then
            highVareities += 2
        End If
        If TACOS = 1 Then
            highVareities += 2
        End If
        If ENCHILADAS = 1 Then
            highVareities += 2
        End If
        If PAN_FRIJOLES = 1 Then
            highVareities += 2
        End If
        If CHICKEN = 1 Then
            highVareities += 2
        End If
        If HOTDOGS = 1 Then
            highVareities += 2
        End If
        If SANDWICH = 1 Then
            highVareities += 2
        End If

        merchScore += 1.1 * highVareities

        highAtm = 0
        ' An ATM flagged 1 is worth 10 * 1.5 = 15 points.
        If ATM = 1 Then highAtm += 10
        'other merchandise is not considered.

        merchScore += 1.5 * highAtm

        totalBreakfast = 0
        ' Breakfast and dinner count 2 each and lunch counts 3, all times 1.5, so serving all
        ' three meals adds 10.5.
        If BREAKFAST_SERVED = 1 Then
            totalBreakfast += 2
        End If
        If DINNER_SERVED = 1 Then
            totalBreakfast += 2
        End If
        If LUNCH_SERVED = 1 Then
            totalBreakfast += 3
        End If

        merchScore += totalBreakfast * 1.5

        Dim clerksScore As Integer = 0

        ' One clerk gives 2, two give 12, three give 18 and more than three give 22; 0 or a
        ' negative count gives 0.
        If CLERKS = 1 Then
            clerksScore = 2
        End If
        If CLERKS = 2 Then
            clerksScore = 12
        End If
        If CLERKS = 3 Then
            clerksScore = 18
        End If
        If CLERKS > 3 Then
            clerksScore = 22
        End If

        merchScore += clerksScore

        ' Cleanness
        Dim cleanness As Integer = 0
        ' Values above 3 pass the > 0 test but match no option, so they score 0, like an unrated
        ' store.
        If CLEANNESS_RATING > 0 Then 'If yes in Cleanness
            If CLEANNESS_RATING = 1 Then 'Option bad
                cleanness = -1
            End If
            If CLEANNESS_RATING = 2 Then 'Option moderate
                cleanness = 5
            End If
            If CLEANNESS_RATING = 3 Then 'Option excellent
                cleanness = 7
            End If
        Else
            cleanness = 0
        End If

        ' Returns the sum as a Double; P1VS5_VAR_SCR_Result rounds it.
        Honduras_MerchScore = merchScore + cleanness

    End Function
    ''' <summary>
    ''' Rounds half up by adding 0.5 and flooring with Int: 41.5 becomes 42 and 41.49 becomes 41,
    ''' while a negative total such as -3.5 becomes -3. The callers then apply the floor of 10.
    ''' </summary>
    Public Function P1VS4_VAR_SCR_Result() As Integer
        P1VS4_VAR_SCR_Result = Int(Honduras_FacilityScore() + 0.5)
    End Function
    ''' <summary>
    ''' Uses the same half-up rounding for the merchandise score.
    ''' </summary>
    Public Function P1VS5_VAR_SCR_Result() As Integer
        P1VS5_VAR_SCR_Result = Int(Honduras_MerchScore() + 0.5)
    End Function
    ''' <summary>
    ''' Uses the same half-up rounding for the price score.
    ''' </summary>
    Public Function P1VS6_VAR_SCR_Result() As Integer
        P1VS6_VAR_SCR_Result = Int(HondurasPriceScore() + 0.5)
    End Function
    ''' <summary>
    ''' Uses the same rounding; CInt only converts the already whole value.
    ''' </summary>
    Public Function P1VS7_VAR_SCR_Result() As Integer
        P1VS7_VAR_SCR_Result = CInt(Int(HondurasTrafficScore() + 0.5))
    End Function
    ''' <summary>
    ''' Starts at 100 and multiplies in one factor per product: the square root of market average
    ''' over own price, times a product weight. A price below the market average lifts the factor
    ''' above its weight. With all nine prices at market, the result is 100 * 1.1 * 1.65 * 1.17 *
    ''' 1.26 * 0.81 * 0.7 * 0.6 ≈ 91.0. For a single product, market 4 against own price 5 gives
    ''' sqrt(0.8) * 1.1 ≈ 0.98 for product 2.
    ''' </summary>
    Public Function HondurasPriceScore()

        Dim price_score As Double = 100
        Dim price1PerfDev As Double
        Dim price2PerfDev As Double
        Dim price3PerfDev As Double
        Dim price4PerfDev As Double
        Dim price5PerfDev As Double
        Dim price6PerfDev As Double
        Dim price7PerfDev As Double
        Dim price8PerfDev As Double
        Dim price9PerfDev As Double

        ' The division runs only inside the Then branch, so a zero own price or zero market
        ' average never reaches it; the factor becomes 1 instead.
        If PRICE_1 <> 0 And MKT_AVG_PRICE_1 <> 0 Then
            price1PerfDev = Math.Sqrt(MKT_AVG_PRICE_1 / PRICE_1) * 1
        Else
            price1PerfDev = 1
        End If

        If PRICE_2 <> 0 And MKT_AVG_PRICE_2 <> 0 Then
            price2PerfDev = Math.Sqrt(MKT_AVG_PRICE_2 / PRICE_2) * 1.1
        Else
            price2PerfDev = 1
        End If

        If PRICE_3 <> 0 And MKT_AVG_PRICE_3 <> 0 Then
            price3PerfDev = Math.Sqrt(MKT_AVG_PRICE_3 / PRICE_3) * 1.65
        Else
            price3PerfDev = 1
        End If

        If PRICE_4 <> 0 And MKT_AVG_PRICE_4 <> 0 Then
            price4PerfDev = Math.Sqrt(MKT_AVG_PRICE_4 / PRICE_4) * 1.17
        Else
            price4PerfDev = 1
        End If

        If PRICE_5 <> 0 And MKT_AVG_PRICE_5 <> 0 Then
            price5PerfDev = Math.Sqrt(MKT_AVG_PRICE_5 / PRICE_5) * 1.26
        Else
            price5PerfDev = 1
        End If

        If PRICE_6 <> 0 And MKT_AVG_PRICE_6 <> 0 Then
            price6PerfDev = Math.Sqrt(MKT_AVG_PRICE_6 / PRICE_6) * 0.9
        Else
            price6PerfDev = 1
        End If

        If PRICE_7 <> 0 And MKT_AVG_PRICE_7 <> 0 Then
            price7PerfDev = Math.Sqrt(MKT_AVG_PRICE_7 / PRICE_7) * 0.9
            ' Only product 7's factor is capped, at 2, which it reaches when the market average is
            ' about 4.94 times the own price.
            If price7PerfDev > 2 Then
                price7PerfDev = 2
            End If
        Else
            price7PerfDev = 1
        End If

        If PRICE_8 <> 0 And MKT_AVG_PRICE_8 <> 0 Then
            price8PerfDev = Math.Sqrt(MKT_AVG_PRICE_8 / PRICE_8) * 0.7
        Else
            price8PerfDev = 1
        End If

        If PRICE_9 <> 0 And MKT_AVG_PRICE_9 <> 0 Then
            price9PerfDev = Math.Sqrt(MKT_AVG_PRICE_9 / PRICE_9) * 0.6
        Else
            ' Unlike the other eight products, a missing product 9 price gives 0.5, which halves
            ' the whole score.
            price9PerfDev = 0.5
        End If

        HondurasPriceScore = price_score * price1PerfDev * price2PerfDev * price3PerfDev * price4PerfDev * _
            price5PerfDev * price6PerfDev * price7PerfDev * price8PerfDev * price9PerfDev

    End Function
    ''' <summary>
    ''' Weighted sum of the five proximity fields, with weights adding to 1.2 and taxi counting most
    ''' at 0.71. HondurasTrafficScore multiplies the result by 2.8, so each taxi unit ends up worth
    ''' about 1.99 points.
    ''' </summary>
    Public Function Proximity()
        Proximity = PROX_TAXI * 0.71 + PROX_SCHOOLS * 0.1 + PROX_BANK * 0.1 + PROX_COMMERCIAL_SQUARE * 0.1 + PROX_BUSS * 0.19
    End Function
    ''' <summary>
    ''' Each address's traffic value is scaled by a lane factor, a traffic-light factor and a
    ''' barrier factor, with address 2 counting half. The weighted sum times 30 is then raised to
    ''' the power 0.7, so large values grow more slowly.
    ''' </summary>
    Public Function HondurasVehicleTraffic()
        Dim jam As Integer = 0
        Dim farcorner As Object = NEAR_FAR_CORNER
        Dim barrier1 As Object = ADDRESS1_BARRIER
        Dim barrier2 As Object = ADDRESS2_BARRIER
        Dim trafficmovement As Object = ADDRESS1_TRAFFIC
        Dim trafficThru1 As Object = ADDRESS1_THRU_LANES
        Dim trafficmovement2 As Object = ADDRESS2_TRAFFIC
        Dim trafficThru2 As Object = ADDRESS2_THRU_LANES
        Dim semaforos1 As Object = ADDRESS1_SEMAFORO
        Dim semaforos2 As Object = ADDRESS2_SEMAFORO
        Dim watbarrier1 As Object = 1.0
        Dim watbarrier2 As Object = 1.0
        Dim min2 As Object = 0.0

        ' Barrier code 1 halves the address's traffic, code 2 keeps 75% and any other code keeps
        ' it whole.
        If barrier1 = 1 Then
            watbarrier1 = 0.5
        ElseIf barrier1 = 2 Then
            watbarrier1 = 0.75
        End If

        If barrier2 = 1 Then
            watbarrier2 = 0.5
        ElseIf barrier2 = 2 Then
            watbarrier2 = 0.75
        End If

        Dim watThru1 As Object = 1.0
        Dim watThru2 As Object = 1.0
        Dim watsemaforos11 As Object = 1.0
        Dim watsemaforos22 As Object = 1.0

        ' More through lanes lower the factor: 1 lane or fewer keeps 1.0, 2 gives 0.9, 3 gives
        ' 0.8, 4 gives 0.7 and more than 4 gives 0.6.
        If trafficThru1 = 2 Then
            watThru1 *= 0.9
        ElseIf trafficThru1 = 3 Then
            watThru1 *= 0.8
        ElseIf trafficThru1 = 4 Then
            watThru1 *= 0.7
        ElseIf trafficThru1 > 4 Then
            watThru1 *= 0.6
        End If

        If trafficThru2 = 2 Then
            watThru2 *= 0.9
        ElseIf trafficThru2 = 3 Then
            watThru2 *= 0.8
        ElseIf trafficThru2 = 4 Then
            watThru2 *= 0.7
        ElseIf trafficThru2 > 4 Then
            watThru2 *= 0.6
        End If

        ' A traffic light at address 1 multiplies by 1.2, but on a far corner (NEAR_FAR_CORNER 1)
        ' the 0.8 applied first brings it to 0.96. A light at address 2 always gives 1.2.
        If farcorner = 1 And semaforos1 = 1 Then
            watsemaforos11 *= 0.8
        End If

        If semaforos1 = 1 Then
            watsemaforos11 *= 1.2
        End If

        If semaforos2 = 1 Then
            watsemaforos22 *= 1.2
        End If

        ' The light factor is folded into the lane factor, so 2 lanes with a light give 0.9 * 1.2
        ' = 1.08.
        watThru1 *= watsemaforos11
        watThru2 *= watsemaforos22

        Dim minTraffic1 As Object = 0.0
        Dim minTraffic2 As Object = 0.0

        ' jam is 0 here, so the first branch applies and each address keeps a 1.0 multiplier.
        If jam = 0 Then
            minTraffic1 = trafficmovement * 1.0 * watThru1
        ElseIf jam = 1 Then
            minTraffic1 = trafficmovement * 1.1 * watThru1
        ElseIf jam = 2 Then
            minTraffic1 = trafficmovement * 1.2 * watThru1
        ElseIf jam = 3 Then
            minTraffic1 = trafficmovement * 1.4 * watThru1
        ElseIf jam = 4 Then
            minTraffic1 = trafficmovement * 1.7 * watThru1
        ElseIf jam = 5 Then
            minTraffic1 = trafficmovement * 1.0 * watThru1
        End If

        If jam = 0 Then
            minTraffic2 = trafficmovement2 * 1.0 * watThru2
        ElseIf jam = 1 Then
            minTraffic2 = trafficmovement2 * 1.1 * watThru2
        ElseIf jam = 2 Then
            minTraffic2 = trafficmovement2 * 1.2 * watThru2
        ElseIf jam = 3 Then
            minTraffic2 = trafficmovement2 * 1.4 * watThru2
        ElseIf jam = 4 Then
            minTraffic2 = trafficmovement2 * 1.7 * watThru2
        ElseIf jam = 5 Then
            minTraffic2 = trafficmovement2 * 1.0 * watThru2
        End If
        ' Example: address 1 with traffic 10, 2 lanes, a light and barrier code 1, plus address 2
        ' with traffic 0, gives minTraffic1 = 10.8 and then (30 * 10.8 * 0.5) ^ 0.7 = 162 ^ 0.7 ≈
        ' 35.2.
        min2 = (30 * (minTraffic1 * watbarrier1 * 1 + minTraffic2 * watbarrier2 * 0.5)) ^ 0.7

        HondurasVehicleTraffic = min2

    End Function
    Public Function HondurasPedestrianTraffic() As Double
        ' The rating is scaled by 1.2 and raised to 1.5, so it grows faster than linearly: rating
        ' 3 gives 3.6 ^ 1.5 ≈ 6.83 and rating 5 gives 6 ^ 1.5 ≈ 14.7.
        HondurasPedestrianTraffic = (PEDESTRIAN_RATING * 1.2) ^ 1.5
    End Function
    Public Function HondurasTrafficScore() As Double
        ' Weights vehicle traffic by 2.5, proximity by 2.8 and pedestrians by 1.7. Continuing the
        ' examples with no proximity points, 35.2 * 2.5 + 6.83 * 1.7 ≈ 99.6.
        HondurasTrafficScore = HondurasVehicleTraffic() * 2.5 + Proximity() * 2.8 + HondurasPedestrianTraffic() * 1.7
    End Function
End Module
