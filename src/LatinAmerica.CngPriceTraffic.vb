' Scores a candidate site from module-level inputs held as late-bound Object fields. It produces
' three scores: a CNG price score comparing the site's price with the market average, a traffic
' score built from two street addresses' counts and road features, and a diesel business credit
' score. The three functions read the shared fields but never assign them, so the caller must fill
' every field a function uses before calling it. Version1 switches formulas in the traffic and
' credit scores, and for some versions the credit score queries the OUTL table through BD.
Imports ZALLALIA.Shared
Imports System.Threading
Imports Syncfusion.Windows.Forms.Chart
Imports System.Math
Imports Syncfusion.Windows.Forms.Tools
Imports System.Data.SqlClient
Imports Syncfusion.Drawing
Imports MySql.Data.MySqlClient
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports Syncfusion.Windows.Forms.Grid
Imports System.Linq.Expressions
Imports Syncfusion.XlsIO
Imports System.Reflection
Imports System.Threading.Thread
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Net.Mail

Partial Public Module LatinAmerica

    ''' <summary>
    ''' Inputs shared by all three scoring functions. They are declared As Object, so every
    ''' comparison and calculation on them is late-bound and works on whatever numeric or Boolean
    ''' value was stored.
    ''' </summary>
    Dim DSL_BSNS_CREDIT_PCT,
        CNG_ADDR1_TRAFF,
        CNG_ADDR2_TRAFF,
        INTERSTATE_CONVENIENCE_RATING,
        MKT_CNG_HI_PCT, MKT_CNG_LO_PCT,
        SITE_LOCATION,
        ACCESS_TO_3RD_STREET,
        ADDRESS1_THRU_LANES,
        NEAR_FAR_CORNER,
        ACCESS_2_PRIMARY_ST,
        MKT_CNG_PRICE_AVG,
        ADDRESS1_NEAR_TRAFFIC_CONTROL,
        ADDRESS1_BARRIER,
        ADDRESS2_BARRIER,
        ADDRESS2_THRU_LANES,
        CNG_PRICE,
        ADDRESS2_NEAR_TRAFFIC_CONTROL,
        DSL_BSNS_CREDIT_DAYS,
        MKT_PRODUCT_RATIO_CNG,
        MKT_SERVICE_RATIO_CNG,
        P2_VOL As Object


#Region "CNG"

#Region "Scoring"
    ''' <summary>
    ''' Turns how far the site's CNG price sits below or above the market average into points along
    ''' a piecewise exponential curve. It returns 0 unless both the site price and the market
    ''' average are positive.
    ''' </summary>
    Private Function CNG_PriceScore()
        Dim SITE_CNG_PRICE = CNG_PRICE
        Dim MKT_SERVICE_RATIO = MKT_SERVICE_RATIO_CNG
        Dim MKT_PRODUCT_RATIO = MKT_PRODUCT_RATIO_CNG
        Dim Actual_Market_CNG_Price = MKT_CNG_PRICE_AVG
        Dim HI_CNG_PRC = MKT_CNG_HI_PCT * MKT_CNG_PRICE_AVG
        Dim LO_CNG_PRC = MKT_CNG_LO_PCT * MKT_CNG_PRICE_AVG
        Dim NAT_CNG_LO_PRICE As Double = 1.82547
        Dim NAT_CNG_HI_PRICE As Double = 1.164
        Dim NAT_CNG_LO_MULT As Double = -0.6931
        ' HI_PRC_AV is the price advantage at which the curve reaches its upper end of about 6.2.
        Dim HI_PRC_AV = (Actual_Market_CNG_Price - LO_CNG_PRC) * 0.62895
        Dim Average_Market_LO_Price As Double = 0
        ' Equals average × (1 − MKT_CNG_HI_PCT). With a high percentage above 1 it is negative and
        ' marks how far above market the site may price before HIDIF drops to 0.
        Dim Average_Market_HI_Price = Actual_Market_CNG_Price - HI_CNG_PRC
        Dim CNG_MKT_Comp = MKT_PRODUCT_RATIO * MKT_SERVICE_RATIO * 0.02
        Dim CNG_Points As Double = 0  'Site's performance relative to market
        Dim Comp_Points As Double = 0 'Site's comparable gas relative to competitors

        ' Whenever the scoring block below runs, CNG_Points equals CNG_MKT_Comp, because both
        ' blocks need a positive site price.
        If SITE_CNG_PRICE > 0 Then CNG_Points += CNG_MKT_Comp

        'price above HIGH market af
        If SITE_CNG_PRICE > 0 And Actual_Market_CNG_Price > 0 Then
            Dim HIDIF As Double = 0
            Dim HIPRICEPOINTS As Double = 0
            ' Positive when the site is cheaper than the market average, negative when it is
            ' dearer.
            Dim COMP_STATION_GAS_PRICE = Actual_Market_CNG_Price - SITE_CNG_PRICE
            ' Example: average 10, high 1.1, low 0.9 gives Average_Market_HI_Price −1 and
            ' HI_PRC_AV 0.62895. A site price of 12 gives −2, which is below −1, so HIDIF is 0.
            If COMP_STATION_GAS_PRICE < Average_Market_HI_Price Then
                HIDIF = 0
            Else
                If COMP_STATION_GAS_PRICE <= 0 Then
                    ' Maps the range from Average_Market_HI_Price up to 0 onto e^−0.6931 ≈ 0.5 at
                    ' the lower end and e^1.164 ≈ 3.2 at zero. With the example above, a site
                    ' price of 11 gives HIDIF 0.5.
                    HIDIF = Exp(((COMP_STATION_GAS_PRICE * (NAT_CNG_LO_MULT - NAT_CNG_HI_PRICE)) / Average_Market_HI_Price) + NAT_CNG_HI_PRICE)
                    If HIDIF < 0.5 Then : HIDIF = 0.5 : End If
                    If HIDIF > 6.2 Then : HIDIF = 6.2 : End If
                ElseIf COMP_STATION_GAS_PRICE > 0 And COMP_STATION_GAS_PRICE <= HI_PRC_AV Then
                    ' Rises from about 3.2 at zero to e^1.82547 ≈ 6.2 at HI_PRC_AV. With the
                    ' example, a site price of 9.5 gives 0.5 × (0.66147 / 0.62895) + 1.164 ≈ 1.69,
                    ' so HIDIF is about 5.42.
                    HIDIF = Exp(COMP_STATION_GAS_PRICE * ((NAT_CNG_LO_PRICE - NAT_CNG_HI_PRICE) / HI_PRC_AV) + NAT_CNG_HI_PRICE)
                    If HIDIF < 0.5 Then : HIDIF = 0.5 : End If
                    If HIDIF > 6.2 Then : HIDIF = 6.2 : End If
                ElseIf COMP_STATION_GAS_PRICE > HI_PRC_AV Then
                    ' Continues the same curve past HI_PRC_AV, with no lower clamp and a cap of
                    ' 9.21 instead of 6.2.
                    HIDIF = Exp(COMP_STATION_GAS_PRICE * ((NAT_CNG_LO_PRICE - NAT_CNG_HI_PRICE) / HI_PRC_AV) + NAT_CNG_HI_PRICE)
                    If HIDIF > 9.21 Then : HIDIF = 9.21 : End If
                Else : HIDIF = 3.2
                End If
            End If

            ' Because CNG_Points equals CNG_MKT_Comp here, both branches give (0.05 + (HIDIF −
            ' 0.5) / 6) × 200. HIDIF 0.5 gives 10, 5.42 gives about 174, 6.2 gives 200, 9.21 gives
            ' about 300, and 0 gives about −6.7.
            If CNG_Points <> 0 Then
                HIPRICEPOINTS = ((0.05 * CNG_MKT_Comp) + ((HIDIF - 0.5) * (CNG_MKT_Comp / 6))) * (200 / CNG_Points)
            Else
                HIPRICEPOINTS = (0.05 + ((HIDIF - 0.5) / 6)) * 200
            End If
            Comp_Points += HIPRICEPOINTS
        End If

        Return Comp_Points

    End Function

    ''' <summary>
    ''' Builds a traffic score from both addresses' CNG traffic, scaled by barrier, lane,
    ''' traffic-control and interstate-convenience factors, with address 2 weighted by
    ''' primary-street access. It then compresses the total with a 0.7 power and adds a bonus for
    ''' third-street access. The locals shadow the module fields, so the barrier and traffic changes
    ''' below never reach the fields.
    ''' </summary>
    Private Function CNG_Traffic()
        Dim INTERSTATE_CONVENIENCE_RATING = LatinAmerica.INTERSTATE_CONVENIENCE_RATING
        Dim NEAR_FAR_CORNER = LatinAmerica.NEAR_FAR_CORNER
        Dim ADDRESS1_BARRIER = LatinAmerica.ADDRESS1_BARRIER
        Dim ADDRESS2_BARRIER = LatinAmerica.ADDRESS2_BARRIER
        Dim ADDRESS1_CNG_TRAFF = CNG_ADDR1_TRAFF
        Dim ADDRESS1_THRU_LANES = LatinAmerica.ADDRESS1_THRU_LANES
        Dim ADDRESS2_CNG_TRAFF = CNG_ADDR2_TRAFF
        Dim ADDRESS2_THRU_LANES = LatinAmerica.ADDRESS2_THRU_LANES
        Dim ADDRESS1_NEAR_TRAFFIC_CONTROL = LatinAmerica.ADDRESS1_NEAR_TRAFFIC_CONTROL
        Dim ADDRESS2_NEAR_TRAFFIC_CONTROL = LatinAmerica.ADDRESS2_NEAR_TRAFFIC_CONTROL
        Dim SITE_LOCATION = LatinAmerica.SITE_LOCATION
        Dim ACCESS_2_PRIMARY_ST = LatinAmerica.ACCESS_2_PRIMARY_ST
        Dim THIRD_ST


        ' Address 2
        ' 0 - Right One Direction, No Left Turn, Physical Barrier
        ' 1 - Right One Direction, No Left Turn, No Physical Barrier
        ' 2 - Left One Direction, No Right Turn, Physical Barrier
        ' 3 - Left One Direction, No Right Turn, No Physical Barrier
        ' 4 - Both Directions, No Physical Barrier
        ' 5 - Both Directions, Physical Barrier

        If Version1 >= 12 Then


            ' From version 12 this holds a Boolean; earlier versions hold the ACCESS_TO_3RD_STREET
            ' value, which is why the bonus test at the end accepts both 1 and True.
            THIRD_ST = SITE_LOCATION = 3
            ' The halving test runs before the remap, so barrier codes 1 and 3 halve the traffic.
            ' Codes 0 and 2 become 1, which halves BARRIER_ADJUST2 but leaves the traffic whole.
            ' Swapping the two lines would halve those codes twice.
            If SITE_LOCATION = 1 And ADDRESS2_CNG_TRAFF > 0 Then
                If ADDRESS2_BARRIER = 1 Or ADDRESS2_BARRIER = 3 Then ADDRESS2_CNG_TRAFF /= 2
                If ADDRESS2_BARRIER = 2 Or ADDRESS2_BARRIER = 0 Then ADDRESS2_BARRIER = 1
            End If

        Else
            THIRD_ST = ACCESS_TO_3RD_STREET
            If SITE_LOCATION = 4 And ADDRESS2_CNG_TRAFF > 0 Then
                If ADDRESS2_BARRIER = 1 Or ADDRESS2_BARRIER = 3 Then ADDRESS2_CNG_TRAFF /= 2
                If ADDRESS2_BARRIER = 2 Or ADDRESS2_BARRIER = 0 Then ADDRESS2_BARRIER = 1
            End If
        End If

        ' Barrier codes 0, 4, 5 or any other value keep a factor of 1.
        Dim BARRIER_ADJUST1 As Double = 1
        Dim BARRIER_ADJUST2 As Double = 1
        Dim TSAVal As Double = 0
        If ADDRESS1_BARRIER = 1 Then
            BARRIER_ADJUST1 = 0.5
        ElseIf ADDRESS1_BARRIER = 2 Then
            BARRIER_ADJUST1 = 0.75
        ElseIf ADDRESS1_BARRIER = 3 Then
            BARRIER_ADJUST1 = 0.5
        End If

        'This next series of statements adds a disadvantge for a physical barrier; no physical barrier gets "1", 90% traffic of a physical barrier get ".75"
        If ADDRESS2_BARRIER = 1 Then
            BARRIER_ADJUST2 = 0.5
        ElseIf ADDRESS2_BARRIER = 2 Then
            BARRIER_ADJUST2 = 0.75
        ElseIf ADDRESS2_BARRIER = 3 Then
            BARRIER_ADJUST2 = 0.5
        End If

        'This next series of statements creates a disadvantage if the lanes of travel in either direction is greater than 2 (if more than 
        'two lanes, there will be a disadvantage scored)

        Dim ADDRESS1_LANES_MULTIPLIER As Double = 1
        Dim ADDRESS2_LANES_MULTIPLIER As Double = 1
        Dim ADDRESS1_CORNER_MULTIPLIER As Double = 1
        Dim ADDRESS2_CORNER_MULTIPLIER As Double = 1

        ' Zero or one lane keeps a factor of 1.
        If ADDRESS1_THRU_LANES = 2 Then
            ADDRESS1_LANES_MULTIPLIER = ADDRESS1_LANES_MULTIPLIER * 0.9
        ElseIf ADDRESS1_THRU_LANES = 3 Then
            ADDRESS1_LANES_MULTIPLIER = ADDRESS1_LANES_MULTIPLIER * 0.8
        ElseIf ADDRESS1_THRU_LANES = 4 Then
            ADDRESS1_LANES_MULTIPLIER = ADDRESS1_LANES_MULTIPLIER * 0.7
        ElseIf ADDRESS1_THRU_LANES > 4 Then
            ADDRESS1_LANES_MULTIPLIER = ADDRESS1_LANES_MULTIPLIER * 0.6
        End If

        If ADDRESS2_THRU_LANES = 2 Then
            ADDRESS2_LANES_MULTIPLIER = ADDRESS2_LANES_MULTIPLIER * 0.9
        ElseIf ADDRESS2_THRU_LANES = 3 Then
            ADDRESS2_LANES_MULTIPLIER = ADDRESS2_LANES_MULTIPLIER * 0.8
        ElseIf ADDRESS2_THRU_LANES = 4 Then
            ADDRESS2_LANES_MULTIPLIER = ADDRESS2_LANES_MULTIPLIER * 0.7
        ElseIf ADDRESS2_THRU_LANES > 4 Then
            ADDRESS2_LANES_MULTIPLIER = ADDRESS2_LANES_MULTIPLIER * 0.6
        End If

        'Disadvantage if neither Address 1 nor 2 is the closest to the corner

        Dim ADDRESS1_TRAFFIC_CONTROL_MULTIPLIER As Double = 1
        Dim ADDRESS2_TRAFFIC_CONTROL_MULTIPLIER As Double = 1

        ' Combined with the next test, an address 1 near both the far corner and a traffic control
        ' nets 0.8 × 1.2 = 0.96 instead of 1.2.
        If NEAR_FAR_CORNER = 1 And ADDRESS1_NEAR_TRAFFIC_CONTROL = 1 Then
            ADDRESS1_TRAFFIC_CONTROL_MULTIPLIER = ADDRESS1_TRAFFIC_CONTROL_MULTIPLIER * 0.8
        End If


        If ADDRESS1_NEAR_TRAFFIC_CONTROL = 1 Then
            ADDRESS1_TRAFFIC_CONTROL_MULTIPLIER = ADDRESS1_TRAFFIC_CONTROL_MULTIPLIER * 1.2
        End If

        If ADDRESS2_NEAR_TRAFFIC_CONTROL = 1 Then
            ADDRESS2_TRAFFIC_CONTROL_MULTIPLIER = ADDRESS2_TRAFFIC_CONTROL_MULTIPLIER * 1.2
        End If

        ADDRESS1_LANES_MULTIPLIER = ADDRESS1_LANES_MULTIPLIER * ADDRESS1_TRAFFIC_CONTROL_MULTIPLIER
        ADDRESS2_LANES_MULTIPLIER = ADDRESS2_LANES_MULTIPLIER * ADDRESS2_TRAFFIC_CONTROL_MULTIPLIER
        Dim ADDRESS1_Adj_TRAFF As Double = 0
        Dim ADDRESS2_Adj_TRAFF As Double = 0
        Dim IC_MULT As Double = 1
        If INTERSTATE_CONVENIENCE_RATING = 0 Then
            IC_MULT = 1.0
        ElseIf INTERSTATE_CONVENIENCE_RATING = 1 Then
            IC_MULT = 1.1
        ElseIf INTERSTATE_CONVENIENCE_RATING = 2 Then
            IC_MULT = 1.2
        ElseIf INTERSTATE_CONVENIENCE_RATING = 3 Then
            IC_MULT = 1.4
        ElseIf INTERSTATE_CONVENIENCE_RATING = 4 Then
            IC_MULT = 1.7
        ElseIf INTERSTATE_CONVENIENCE_RATING = 5 Then
            IC_MULT = 1.0
        End If
        Dim MKT_PNT As Double = IC_MULT * ADDRESS1_LANES_MULTIPLIER
        Dim MKT_PNT2 As Double = IC_MULT * ADDRESS2_LANES_MULTIPLIER
        ' Uses the same factors as IC_MULT. A rating outside 0–5 leaves both adjusted traffics at
        ' 0.
        If INTERSTATE_CONVENIENCE_RATING = 0 Then
            ADDRESS1_Adj_TRAFF = ADDRESS1_CNG_TRAFF * 1.0 * ADDRESS1_LANES_MULTIPLIER
        ElseIf INTERSTATE_CONVENIENCE_RATING = 1 Then
            ADDRESS1_Adj_TRAFF = ADDRESS1_CNG_TRAFF * 1.1 * ADDRESS1_LANES_MULTIPLIER
        ElseIf INTERSTATE_CONVENIENCE_RATING = 2 Then
            ADDRESS1_Adj_TRAFF = ADDRESS1_CNG_TRAFF * 1.2 * ADDRESS1_LANES_MULTIPLIER
        ElseIf INTERSTATE_CONVENIENCE_RATING = 3 Then
            ADDRESS1_Adj_TRAFF = ADDRESS1_CNG_TRAFF * 1.4 * ADDRESS1_LANES_MULTIPLIER
        ElseIf INTERSTATE_CONVENIENCE_RATING = 4 Then
            ADDRESS1_Adj_TRAFF = ADDRESS1_CNG_TRAFF * 1.7 * ADDRESS1_LANES_MULTIPLIER
        ElseIf INTERSTATE_CONVENIENCE_RATING = 5 Then
            ADDRESS1_Adj_TRAFF = ADDRESS1_CNG_TRAFF * 1.0 * ADDRESS1_LANES_MULTIPLIER
        End If
        If INTERSTATE_CONVENIENCE_RATING = 0 Then
            ADDRESS2_Adj_TRAFF = ADDRESS2_CNG_TRAFF * 1.0 * ADDRESS2_LANES_MULTIPLIER
        ElseIf INTERSTATE_CONVENIENCE_RATING = 1 Then
            ADDRESS2_Adj_TRAFF = ADDRESS2_CNG_TRAFF * 1.1 * ADDRESS2_LANES_MULTIPLIER
        ElseIf INTERSTATE_CONVENIENCE_RATING = 2 Then
            ADDRESS2_Adj_TRAFF = ADDRESS2_CNG_TRAFF * 1.2 * ADDRESS2_LANES_MULTIPLIER
        ElseIf INTERSTATE_CONVENIENCE_RATING = 3 Then
            ADDRESS2_Adj_TRAFF = ADDRESS2_CNG_TRAFF * 1.4 * ADDRESS2_LANES_MULTIPLIER
        ElseIf INTERSTATE_CONVENIENCE_RATING = 4 Then
            ADDRESS2_Adj_TRAFF = ADDRESS2_CNG_TRAFF * 1.7 * ADDRESS2_LANES_MULTIPLIER
        ElseIf INTERSTATE_CONVENIENCE_RATING = 5 Then
            ADDRESS2_Adj_TRAFF = ADDRESS2_CNG_TRAFF * 1.0 * ADDRESS2_LANES_MULTIPLIER
        End If

        If Version1 >= 5 Then
            ' Traffic is taken in thousands, and address 2 counts half unless ACCESS_2_PRIMARY_ST
            ' is 1. Example: address 1 has 20000 cars, 2 lanes, no barrier, near a control and
            ' rating 0, giving 20000 × 0.9 × 1.2 = 21600. With no address 2 traffic, (30 ×
            ' 21.6)^0.7 ≈ 93.
            TSAVal = (30 * ((ADDRESS1_Adj_TRAFF / 1000) * BARRIER_ADJUST1 * 1 + 1 * ((ADDRESS2_Adj_TRAFF / 1000) * BARRIER_ADJUST2) * (0.5 + ACCESS_2_PRIMARY_ST * 0.5))) ^ 0.7
        Else
            ' Without the division by 1000 the same inputs score far higher, so scores from
            ' different versions are not comparable.
            TSAVal = (30 * (ADDRESS1_Adj_TRAFF * BARRIER_ADJUST1 * 1 + 1 * (ADDRESS2_Adj_TRAFF * BARRIER_ADJUST2) * (0.5 + ACCESS_2_PRIMARY_ST * 0.5))) ^ 0.7
        End If

        If THIRD_ST = 1 OrElse THIRD_ST = True Then : TSAVal += 5 : End If

        Return TSAVal
    End Function
#End Region
    ''' <summary>
    ''' Scores diesel business credit from the credit days, capped at 45, and the credit percentage.
    ''' The formula is chosen by Version1, and the result goes back through the function name.
    ''' </summary>
    Private Function Credit_DSL_New()
        Dim PERCENT As Double
        ' Example: 60 days is capped to 45, so the days factor is (45 / 20)^0.3 ≈ 1.28. At 20 days
        ' the factor is exactly 1.
        If DSL_BSNS_CREDIT_DAYS > 45 Then
            PERCENT = 45
        Else : PERCENT = DSL_BSNS_CREDIT_DAYS
        End If

        If Version1 <= 10 Then
            ' 20 days at 30 percent gives 1 × 30 × 1 = 30.
            Credit_DSL_New = (PERCENT / 20) ^ 0.3 * (30 * (DSL_BSNS_CREDIT_PCT / 30) ^ 0.55)
        Else
            Dim DSL_VOL
            If Version1 < 13 Then
                ' Averages P2_VOL over OUTL rows with positive volume, rounded to a whole number.
                ' The site's credited volume, percentage × P2_VOL, is then scored relative to that
                ' average, scaled by 32.
                DSL_VOL = DORVANEXRound(BD.QueryView("Select AVG(P2_VOL) From OUTL Where P2_VOL>0").Rows(0).Item(0), 0)
                Credit_DSL_New = ((PERCENT / 20) ^ 0.3) * ((DORVANEXRound(((DSL_BSNS_CREDIT_PCT / 100) * P2_VOL), 0) / DSL_VOL) ^ 0.55) * 32
            Else
                Dim PERCENT_COMP As Double = ((PERCENT / 20) ^ 0.3)
                Dim PCT_COMP As Double = ((DSL_BSNS_CREDIT_PCT / 30) ^ 0.55)

                ' Same formula as version 10 and earlier, but the result is floored at zero.
                Credit_DSL_New = PERCENT_COMP * PCT_COMP * 30
                If Credit_DSL_New < 0 Then Credit_DSL_New = 0
            End If
        End If

    End Function

#End Region


End Module
