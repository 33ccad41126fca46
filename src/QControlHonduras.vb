''' <summary>
''' Runs a fixed set of data-quality checks against one store survey record and collects each
''' failure as a message paired with a column name. LogicChecks_Honduras is the entry point. It
''' clears the shared error state and calls InitGlobalVars to copy the row's columns into
''' module-level Object fields. It then evaluates each rule, and many rules are small functions that
''' read those fields rather than the row. Every failing rule goes through Fill_In_List, which
''' appends to ErrorListHonduras and advances Error_IndexHonduras. Values are normalized by NVL, so
''' under late binding a missing value compares equal both to zero and to an empty string.
''' </summary>
Public Module QControlHonduras
    ''' <summary>
    ''' Rows run from 0 to 50, and only column 1 (message) and column 2 (column name) are written,
    ''' so column 0 stays empty. LogicChecks_Honduras can add at most 35 entries, so one run fits.
    ''' The array is not cleared between runs, so readers must stop at Error_IndexHonduras.
    ''' </summary>
    Public ErrorListHonduras(50, 2) As String
    ''' <summary>
    ''' Both are reset to empty at the start of each run. Afterwards Error_MessageHonduras holds the
    ''' text of the last failing check, or stays empty if nothing failed.
    ''' </summary>
    Public ListOfErrorsHonduras As String, Error_MessageHonduras As String
    ''' <summary>
    ''' Counts the entries written in the current run and is also the next free row of
    ''' ErrorListHonduras.
    ''' </summary>
    Public Error_IndexHonduras As Integer = 0
    ''' <summary>
    ''' Late-bound copies of the current record's columns, filled by InitGlobalVars and read by the
    ''' rule functions below. They are module-wide, so they hold the values of the most recently
    ''' loaded row, and a rule function called before InitGlobalVars for a row answers from the
    ''' previous one.
    ''' </summary>
    Dim SERVICE_WINDOWS As Object,
        EXTERNAL_SELLING_AREA As Object,
        ACCESSIBILITY As Object,
        VISIBILITY As Object,
        EXTERNAL_APPEARANCE As Object,
        CHICKEN As Object,
        BURRITAS As Object,
        TACOS As Object,
        BALADAS As Object,
        ADDRESS1 As Object,
        P1_VOL As Object,
        P2_VOL As Object,
        P1_OFFR_ANS As Object,
        P2_OFFR_ANS As Object,
        P3_VOL As Object,
        ACCESS_TYPE As Object,
        TYPE_LOCATION As Object,
        OPERATION_TYPE As Object,
        CLEANNESS As Object,
        TYPE_BUSINESS_LK As Object,
        CLERKS As Object,
        P1_BR_NAME As Object,
        P2_BR_NAME As Object,
        HOURS_MON_FRI As Object,
        SRVY_DATE As Object,
        HOURS_SAT As Object,
        LATY_NUM As Object,
        LONX_NUM As Object,
        OUTL_ID As Object,
        ADDRESS1_BARRIER As Object,
        ADDRESS2_BARRIER As Object,
        SUB_MKTS_NUM As Object,
        OUTL_NAME As Object,
        P1_A_OVRD As Object,
        ADDRESS2_TRAFFIC As Object,
        NEAR_FAR_CORNER As Object,
        CIGARRETES As Object,
        WINE_LIQUOR As Object,
        GONDOLAS_SIZE As Object,
        GONDOLAS As Object,
        UTILITY_PAYMENT As Object,
        ATM As Object,
        HAMBURGER As Object,
        PRICE_1 As Object,
        PRICE_2 As Object,
        PRICE_3 As Object,
        PRICE_4 As Object,
        PRICE_5 As Object,
        ADDRESS1_TRAFFIC As Object,
        HOURS_SUN As Object,
        SELLING_AREA As Object,
        NO_OF_REGISTERS As Object,
        OPEN_CASE As Object,
        PROX_BUSS As Object,
        PROX_SCHOOLS As Object,
        PROX_BANK As Object,
        PROX_COMMERCIAL_SQUARE As Object,
        PARK_SPACES_INTERNAL As Object,
        COMMENTS As Object,
        BEER As Object,
        PRODUCE As Object,
        LOTTO As Object,
        PHONECARD As Object,
        ADDRESS1_THRU_LANES As Object,
        ADDRESS2_THRU_LANES As Object,
        DINNER_SERVED As Object,
        BREAKFAST_SERVED As Object,
        LUNCH_SERVED As Object,
        ADDRESS2 As Object

    ''' <summary>
    ''' Copies each named column of the row into its matching field, keeping DBNull values as they
    ''' are for NVL to normalize later. The indexer throws if a column is absent from the row's
    ''' table, and because LogicChecks_Honduras calls this before its Try block, that exception
    ''' reaches the caller rather than the message box.
    ''' </summary>
    Public Sub InitGlobalVars(ByVal rsO As DataRow)
        SERVICE_WINDOWS = rsO("SERVICE_WINDOWS")
        EXTERNAL_SELLING_AREA = rsO("EXTERNAL_SELLING_AREA")
        ACCESSIBILITY = rsO("ACCESSIBILITY")
        VISIBILITY = rsO("VISIBILITY")
        EXTERNAL_APPEARANCE = rsO("EXTERNAL_APPEARANCE")
        CHICKEN = rsO("CHICKEN")
        BURRITAS = rsO("BURRITAS")
        TACOS = rsO("TACOS")
        BALADAS = rsO("BALADAS")
        ADDRESS1 = rsO("ADDRESS1")
        ADDRESS2 = rsO("ADDRESS2")
        P1_VOL = rsO("P1_VOL")
        P1_OFFR_ANS = rsO("P1_OFFR_ANS")
        OPERATION_TYPE = rsO("OPERATION_TYPE")
        CLEANNESS = rsO("CLEANNESS")
        TYPE_BUSINESS_LK = rsO("TYPE_BUSINESS_LK")
        CLERKS = rsO("CLERKS")
        P1_BR_NAME = rsO("P1_BR_NAME")
        HOURS_MON_FRI = rsO("HOURS_MON_FRI")
        SRVY_DATE = rsO("SRVY_DATE")
        HOURS_SAT = rsO("HOURS_SAT")
        ADDRESS2_BARRIER = rsO("ADDRESS2_BARRIER")
        LATY_NUM = rsO("LATY_NUM")
        LONX_NUM = rsO("LONX_NUM")
        OUTL_ID = rsO("OUTL_ID")
        SUB_MKTS_NUM = rsO("SUB_MKTS_NUM")
        OUTL_NAME = rsO("OUTL_NAME")
        P1_A_OVRD = rsO("P1_A_OVRD")
        ADDRESS2_TRAFFIC = rsO("ADDRESS2_TRAFFIC")
        NEAR_FAR_CORNER = rsO("NEAR_FAR_CORNER")
        CIGARRETES = rsO("CIGARRETES")
        WINE_LIQUOR = rsO("WINE_LIQUOR")
        GONDOLAS_SIZE = rsO("GONDOLAS_SIZE")
        GONDOLAS = rsO("GONDOLAS")
        ACCESS_TYPE = rsO("ACCESS_TYPE")
        TYPE_LOCATION = rsO("TYPE_LOCATION")
        UTILITY_PAYMENT = rsO("UTILITY_PAYMENT")
        ATM = rsO("ATM")
        HAMBURGER = rsO("HAMBURGER")
        PRICE_1 = rsO("PRICE_1")
        PRICE_2 = rsO("PRICE_2")
        PRICE_3 = rsO("PRICE_3")
        PRICE_4 = rsO("PRICE_4")
        PRICE_5 = rsO("PRICE_5")
        ADDRESS1_TRAFFIC = rsO("ADDRESS1_TRAFFIC")
        HOURS_SUN = rsO("HOURS_SUN")
        SELLING_AREA = rsO("SELLING_AREA")
        NO_OF_REGISTERS = rsO("NO_OF_REGISTERS")
        OPEN_CASE = rsO("OPEN_CASE")
        PROX_BUSS = rsO("PROX_BUSS")
        PROX_SCHOOLS = rsO("PROX_SCHOOLS")
        PROX_BANK = rsO("PROX_BANK")
        PROX_COMMERCIAL_SQUARE = rsO("PROX_COMMERCIAL_SQUARE")
        PARK_SPACES_INTERNAL = rsO("PARK_SPACES_INTERNAL")
        COMMENTS = rsO("COMMENTS")
        BEER = rsO("BEER")
        PRODUCE = rsO("PRODUCE")
        LOTTO = rsO("LOTTO")
        PHONECARD = rsO("PHONECARD")
        ADDRESS1_THRU_LANES = rsO("ADDRESS1_THRU_LANES")
        ADDRESS2_THRU_LANES = rsO("ADDRESS2_THRU_LANES")
        DINNER_SERVED = rsO("DINNER_SERVED")
        BREAKFAST_SERVED = rsO("BREAKFAST_SERVED")
        LUNCH_SERVED = rsO("LUNCH_SERVED")
    End Sub

    ''' <summary>
    ''' Appends one failure at the current index and advances it, so entries appear in the order the
    ''' checks run. A 52nd call in one run would index past row 50 and throw.
    ''' </summary>
    Public Sub Fill_In_List(ByVal Error_Stng As String, ByVal Variable As String)
        ErrorListHonduras(Error_IndexHonduras, 1) = Error_Stng
        ErrorListHonduras(Error_IndexHonduras, 2) = Variable
        Error_IndexHonduras += 1
    End Sub

    ''' <summary>
    ''' Returns Def for a database null and an empty string for anything equal to Nothing under VB
    ''' comparison, such as empty text. Any other value comes back as its text.
    ''' </summary>
    Function NZ1(ByVal S, ByVal Def)
        If IsDBNull(S) Then
            NZ1 = Def
        ElseIf S = Nothing Then
            NZ1 = ""
        Else
            NZ1 = S.ToString
        End If
    End Function


    ''' <summary>
    ''' Turns missing input into Nothing and everything else into its string form: DBNull, Nothing
    ''' and empty text all come back from NZ1 as an empty string and become Nothing here. Late-bound
    ''' comparison treats Nothing as 0 against numbers and as an empty string against text, so a
    ''' missing field satisfies both NVL(x) = 0 and NVL(x) = "". Present values are strings, so
    ''' numeric comparisons convert them, and non-numeric text there throws InvalidCastException.
    ''' </summary>
    Function NVL(ByVal vVal)
        If NZ1(vVal, "") = "" Then
            NVL = Nothing
        Else
            NVL = vVal.ToString
        End If
    End Function

    ''' <summary>
    ''' Each check is independent, so one record can collect several entries for the same column.
    ''' For example, an HOURS_MON_FRI of 30 is reported by both the 1 to 24 range check and the
    ''' greater-than-24 check.
    ''' </summary>
    Sub LogicChecks_Honduras(ByVal dr_erroecheck As DataRow)
        ListOfErrorsHonduras = ""
        Error_MessageHonduras = ""
        Error_IndexHonduras = 0
        InitGlobalVars(dr_erroecheck)
        ' Any exception, such as non-numeric text in a numeric comparison, jumps to the Catch and
        ' skips the remaining checks. Entries already added stay in the list, and
        ' Error_IndexHonduras still counts them.
        Try

            ' Reads the row directly rather than the OUTL_ID field, which holds the same value; a
            ' null or empty id is flagged.
            If NVL(dr_erroecheck("OUTL_ID")) = "" Then
                Error_MessageHonduras = "Store Id missing"
                Fill_In_List(Error_MessageHonduras, "OUTL_ID")
            End If

            ' A missing OPERATION_TYPE becomes Nothing, which compares equal to 0, so a missing
            ' type and a zero type are both reported.
            If NVL(OPERATION_TYPE) = 0 Then
                Error_MessageHonduras = "Store has no Type Operation"
                Fill_In_List(Error_MessageHonduras, "OPERATION_TYPE")
            End If
            ' Either coordinate being missing or zero adds one entry, recorded against LONX_NUM
            ' even when only the latitude is absent.
            If (NVL(LONX_NUM) = 0 Or NVL(LATY_NUM) = 0) Then
                Error_MessageHonduras = "Store has no Latitude or Longitude"
                Fill_In_List(Error_MessageHonduras, "LONX_NUM")
            End If

            If NVL(ACCESS_TYPE) = 0 Then
                Error_MessageHonduras = "Store has no ACCESS_TYPE indicated"
                Fill_In_List(Error_MessageHonduras, "ACCESS_TYPE")
            End If
            If NVL(TYPE_LOCATION) = 0 Then
                Error_MessageHonduras = "Store has no TYPE_LOCATION indicated"
                Fill_In_List(Error_MessageHonduras, "TYPE_LOCATION")
            End If

            ' With ACCESS_TYPE 2, a missing address on either street is reported under ADDRESS1.
            ' For example, ADDRESS1 "A" with ADDRESS2 null gives NVL(ADDRESS2) = Nothing, which
            ' equals "", so the entry is added.
            If NVL(ACCESS_TYPE) = 2 And (NVL(ADDRESS1) = "" Or NVL(ADDRESS2) = "") Then
                Error_MessageHonduras = "Store is in a Corner location, and either address 1 and address 2 were not indicated"
                Fill_In_List(Error_MessageHonduras, "ADDRESS1")
            End If

            ' ACCESS_TYPE 1 is the reverse case: any non-empty ADDRESS2 is flagged.
            If NVL(ACCESS_TYPE) = 1 And NVL(ADDRESS2) <> "" Then
                Error_MessageHonduras = "Store with one access does not require a secondary street"
                Fill_In_List(Error_MessageHonduras, "ADDRESS2")
            End If

            ' For ACCESS_TYPE 2, all three secondary-street values must be present and non-zero;
            ' any failure adds a single entry against ADDRESS2_BARRIER.
            If (NVL(ACCESS_TYPE) = 2 And (NVL(ADDRESS2_BARRIER) = 0 Or NVL(ADDRESS2_THRU_LANES) = 0 Or NVL(ADDRESS2_TRAFFIC) = 0)) Then
                Error_MessageHonduras = "Store is in a Corner location, but some of the following info is missing on the secondary street: Barrier, Thru lanes or Traffic"
                Fill_In_List(Error_MessageHonduras, "ADDRESS2_BARRIER")
            End If

            If NVL(ACCESS_TYPE) = 1 And (NVL(ADDRESS1_THRU_LANES) = 0 Or NVL(ADDRESS1_TRAFFIC) = 0) Then
                Error_MessageHonduras = "Store is mid block location, but some of the following info is missing on the primary street: Thru lanes or Traffic"
                Fill_In_List(Error_MessageHonduras, "ADDRESS1_TRAFFIC")
            End If
            ' Flags a positive SERVICE_WINDOWS or EXTERNAL_SELLING_AREA combined with a non-zero
            ' SELLING_AREA. A missing SELLING_AREA counts as 0 and passes this check.
            If (NVL(SERVICE_WINDOWS) > 0 Or NVL(EXTERNAL_SELLING_AREA) > 0) And NVL(SELLING_AREA) <> 0 Then
                Error_MessageHonduras = "Error: Internal Stores with Service Windows or External Selling Area shows Selling Area"
                Fill_In_List(Error_MessageHonduras, "SERVICE_WINDOWS")
            End If

            ' Needs a positive area with registers missing or zero. A zero or missing SELLING_AREA
            ' is left to the selling-space check further down.
            If NVL(SELLING_AREA) > 0 And NVL(NO_OF_REGISTERS) = 0 Then
                Error_MessageHonduras = "Store has selling area but  doesn't have any registers"
                Fill_In_List(Error_MessageHonduras, "SELLING_AREA")
            End If

            ' The rule functions return a Boolean inside an Object, and True compares as -1, so <>
            ' 0 means the rule matched.
            If eD_R90_MAND() <> 0 Then
                Error_MessageHonduras = "Store has CVS Volume greater than zero, but does not have CVS Product Offered"
                Fill_In_List(Error_MessageHonduras, "P1_OFFR_ANS")
            End If

            If eD_R89_MAND() <> 0 Then
                Error_MessageHonduras = "Store has zero CVS Volume, but Type Operation does not indicate Closed or Under Construction"
                Fill_In_List(Error_MessageHonduras, "P1_VOL")
            End If

            If wG_R4_MAND() <> 0 Then
                Error_MessageHonduras = "Store has no Address 1"
                Fill_In_List(Error_MessageHonduras, "ADDRESS1")
            End If

            If wD_R79 <> 0 Then
                Error_MessageHonduras = "Store has Area Score Override greater than 200"
                Fill_In_List(Error_MessageHonduras, "P1_A_OVRD")
            End If

            ' wD_R80 returns the combined hours rather than a Boolean, which is why this test is =
            ' 0 instead of <> 0.
            If wD_R80 = 0 Then
                Error_MessageHonduras = "Store doesn't have any hours open"
                Fill_In_List(Error_MessageHonduras, "HOURS_MON_FRI")
            End If

            ' Monday to Friday must be 1 to 24, while the weekend checks below allow 0. A missing
            ' weekday value counts as 0 and so fails here as well.
            If eD_R40 <> 0 Then
                Error_MessageHonduras = "Store has Monday - Friday Hours Open out of range (Valid range is 1 - 24)"
                Fill_In_List(Error_MessageHonduras, "HOURS_MON_FRI")
            End If

            If eD_R41 <> 0 Then
                Error_MessageHonduras = "Store has Saturday Hours Open out of range (Valid range is 0 - 24)"
                Fill_In_List(Error_MessageHonduras, "HOURS_SAT")
            End If

            If eD_R42 <> 0 Then
                Error_MessageHonduras = "Store has Sunday Hours Open out of range (Valid range is 0 - 24)"
                Fill_In_List(Error_MessageHonduras, "HOURS_SUN")
            End If

            If eD_R44 <> 0 Then
                Error_MessageHonduras = "Store has Number of Regular Registers out of range (Valid range is 0-99)"
                Fill_In_List(Error_MessageHonduras, "NO_OF_REGISTERS")
            End If

            If eD_R45 <> 0 Then
                Error_MessageHonduras = "Store has Sales Area out of range (Valid range is 0 - 99999)??"
                Fill_In_List(Error_MessageHonduras, "SELLING_AREA")
            End If

            If eD_R48 <> 0 Then
                Error_MessageHonduras = "Store has Number of Internal Parking Spaces out of range (Valid range is 0 - 200)"
                Fill_In_List(Error_MessageHonduras, "PARK_SPACES_INTERNAL")
            End If

            If eD_R49 <> 0 Then
                Error_MessageHonduras = "Store has Open Case Width out of range (Valid range is 0 - 30)"
                Fill_In_List(Error_MessageHonduras, "OPEN_CASE")
            End If

            If eD_R51 <> 0 Then
                Error_MessageHonduras = "Store has Price 3 out of range (Valid range is 0 - 999)"
                Fill_In_List(Error_MessageHonduras, "PRICE_3")
            End If

            If eD_R52 <> 0 Then
                Error_MessageHonduras = "Store has Price 4 out of range (Valid range is 0 - 999)"
                Fill_In_List(Error_MessageHonduras, "PRICE_4")
            End If

            If eD_R53 <> 0 Then
                Error_MessageHonduras = "Store has Price 5 out of range (Valid range is 0 - 999)"
                Fill_In_List(Error_MessageHonduras, "PRICE_5")
            End If

            If eD_R67 <> 0 Then
                Error_MessageHonduras = "Store is not Closed or Under Construction, but Manned Hours are zero (0)"
                Fill_In_List(Error_MessageHonduras, "HOURS_MON_FRI")
            End If

            If wD_R18 <> 0 Then
                Error_MessageHonduras = "Store has no Price 3"
                Fill_In_List(Error_MessageHonduras, "PRICE_3")
            End If

            If wD_R23 <> 0 Then
                Error_MessageHonduras = "Store does not have a rating for Accessibility"
                Fill_In_List(Error_MessageHonduras, "ACCESSIBILITY")
            End If

            If wD_R24 <> 0 Then
                Error_MessageHonduras = "Store does not have a rating for External Appearance"
                Fill_In_List(Error_MessageHonduras, "EXTERNAL_APPEARANCE")
            End If

            If wD_R25 <> 0 Then
                Error_MessageHonduras = "Store does not have a rating for Visibility"
                Fill_In_List(Error_MessageHonduras, "VISIBILITY")
            End If

            ' Tests CLEANNESS inline with the same condition that wD_R26 expresses.
            If NVL(CLEANNESS) = 0 Then
                Error_MessageHonduras = "Store does not have a rating for Cleanness"
                Fill_In_List(Error_MessageHonduras, "CLEANNESS")
            End If

            If NVL(SELLING_AREA) = 0 Then
                Error_MessageHonduras = "Store has no Selling Space"
                Fill_In_List(Error_MessageHonduras, "SELLING_AREA")
            End If

            If wD_R8 <> 0 Then
                Error_MessageHonduras = "Store has one but not both of the following:  Beer Product Offered, Beer Price"
                Fill_In_List(Error_MessageHonduras, "BEER")
            End If

            ' Overlaps the three per-day range checks above, so a day above 24 is reported twice.
            If wD_R81 <> 0 Then
                Error_MessageHonduras = "Store has Hours Open greater than 24"
                Fill_In_List(Error_MessageHonduras, "HOURS_MON_FRI")
            End If

        Catch ex As Exception
            ' Shows the full exception text and then returns normally, so the caller receives no
            ' exception.
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The functions below read the module fields loaded by InitGlobalVars. This one is True
    ''' outside 1 to 24; for example, "0" gives 0 &lt; 1, so it is True.
    ''' </summary>
    Function eD_R40()
        eD_R40 = NVL(HOURS_MON_FRI) > 24 Or NVL(HOURS_MON_FRI) < 1
    End Function

    Function eD_R41()
        eD_R41 = NVL(HOURS_SAT) > 24 Or NVL(HOURS_SAT) < 0
    End Function

    Function eD_R42()
        eD_R42 = NVL(HOURS_SUN) > 24 Or NVL(HOURS_SUN) < 0
    End Function

    ''' <summary>
    ''' The range checks share one shape: True when the value is above the upper limit or below 0. A
    ''' missing value counts as 0 and passes.
    ''' </summary>
    Function eD_R44()
        eD_R44 = NVL(NO_OF_REGISTERS) > 99 Or NVL(NO_OF_REGISTERS) < 0
    End Function

    Function eD_R45()
        eD_R45 = NVL(SELLING_AREA) > 99999 Or NVL(SELLING_AREA) < 0
    End Function

    Function eD_R48()
        eD_R48 = NVL(PARK_SPACES_INTERNAL) > 200 Or NVL(PARK_SPACES_INTERNAL) < 0
    End Function

    Function eD_R49()
        eD_R49 = NVL(OPEN_CASE) > 30 Or NVL(OPEN_CASE) < 0
    End Function

    Function eD_R51()
        eD_R51 = NVL(PRICE_3) > 999 Or NVL(PRICE_3) < 0
    End Function

    Function eD_R52()
        eD_R52 = NVL(PRICE_4) > 999 Or NVL(PRICE_4) < 0
    End Function

    Function eD_R53()
        eD_R53 = NVL(PRICE_5) > 999 Or NVL(PRICE_5) < 0
    End Function

    ''' <summary>
    ''' Trim of Nothing yields an empty string, so a missing brand name makes this True.
    ''' </summary>
    Function eD_R64()
        eD_R64 = Trim(NVL(P1_BR_NAME)) = ""
    End Function

    ''' <summary>
    ''' True when OPERATION_TYPE is below 6, which includes a missing type, and ADDRESS1_TRAFFIC is
    ''' below 1.
    ''' </summary>
    Function eD_R66()
        eD_R66 = NVL(OPERATION_TYPE) < 6 And NVL(ADDRESS1_TRAFFIC) < 1
    End Function

    ''' <summary>
    ''' True when OPERATION_TYPE is below 6 or missing and all three hour fields are missing or
    ''' zero.
    ''' </summary>
    Function eD_R67()
        eD_R67 = NVL(OPERATION_TYPE) < 6 And (NVL(HOURS_MON_FRI) + NVL(HOURS_SAT) + NVL(HOURS_SUN)) = 0
    End Function

    ''' <summary>
    ''' True when secondary-street traffic is positive while primary-street traffic is missing or
    ''' zero.
    ''' </summary>
    Function eD_R69()
        eD_R69 = NVL(ADDRESS2_TRAFFIC) > 0 And NVL(ADDRESS1_TRAFFIC) = 0
    End Function

    ''' <summary>
    ''' True for OPERATION_TYPE 6 with a positive P1_VOL, which is the reverse of the eD_R89_MAND
    ''' condition.
    ''' </summary>
    Function eD_R71()
        eD_R71 = NVL(OPERATION_TYPE) = 6 And NVL(P1_VOL) > 0
    End Function

    ''' <summary>
    ''' True for an OPERATION_TYPE other than 6 when P1_VOL is below 1 and P1_OFFR_ANS is positive.
    ''' For example, type 2, volume 0 and offer 1 give True.
    ''' </summary>
    Function eD_R89_MAND()
        eD_R89_MAND = NVL(OPERATION_TYPE) <> 6 And NVL(P1_VOL) < 1 And NVL(P1_OFFR_ANS) > 0
    End Function

    ''' <summary>
    ''' Any P1_OFFR_ANS other than 1, including a missing one, matches when P1_VOL is positive. For
    ''' example, with the offer missing and volume "5", Nothing &lt;&gt; 1 is True and "5" &gt; 0 is
    ''' True.
    ''' </summary>
    Function eD_R90_MAND()
        eD_R90_MAND = NVL(P1_OFFR_ANS) <> 1 And NVL(P1_VOL) > 0
    End Function

    ''' <summary>
    ''' True when OUTL_ID is missing or numerically zero; a non-numeric id throws during the
    ''' comparison.
    ''' </summary>
    Function eG_R1_MAND()
        eG_R1_MAND = NVL(OUTL_ID) = 0
    End Function

    ''' <summary>
    ''' This check and the three rating checks that follow are True when their field is missing or
    ''' 0.
    ''' </summary>
    Function wD_R18()
        wD_R18 = NVL(PRICE_3) = 0
    End Function

    Function wD_R23()
        wD_R23 = NVL(ACCESSIBILITY) = 0
    End Function

    Function wD_R24()
        wD_R24 = NVL(EXTERNAL_APPEARANCE) = 0
    End Function

    Function wD_R25()
        wD_R25 = NVL(VISIBILITY) = 0
    End Function

    Function wD_R26()
        wD_R26 = NVL(CLEANNESS) = 0
    End Function

    Function wD_R61_MAND()
        wD_R61_MAND = NVL(OPERATION_TYPE) = 6
    End Function

    ''' <summary>
    ''' True when NEAR_FAR_CORNER equals 1 and ADDRESS2_TRAFFIC is missing or zero.
    ''' </summary>
    Function wD_R68_MAND()
        wD_R68_MAND = NVL(NEAR_FAR_CORNER = 1) And NVL(ADDRESS2_TRAFFIC) = 0
    End Function

    Function wD_R79()
        wD_R79 = NVL(P1_A_OVRD) > 200
    End Function

    ''' <summary>
    ''' True when exactly one of BEER and PRICE_2 is positive. For example, BEER "1" with PRICE_2
    ''' missing passes the first test, and the both-positive test is False, so the result is True.
    ''' </summary>
    Function wD_R8()
        wD_R8 = NVL(BEER) + NVL(PRICE_2) > 0 And Not (NVL(BEER) > 0 And NVL(PRICE_2) > 0)
    End Function

    ''' <summary>
    ''' Combines the three hour fields. LogicChecks_Honduras only compares the result with 0, which
    ''' holds when all three are missing or zero.
    ''' </summary>
    Function wD_R80()
        wD_R80 = NVL(HOURS_MON_FRI) + NVL(HOURS_SAT) + NVL(HOURS_SUN)
    End Function

    Function wD_R81()
        wD_R81 = NVL(HOURS_MON_FRI) > 24 Or NVL(HOURS_SAT) > 24 Or NVL(HOURS_SUN) > 24
    End Function

    ''' <summary>
    ''' Trim maps a missing address to an empty string, so both a missing value and whitespace-only
    ''' text make this True.
    ''' </summary>
    Function wG_R4_MAND()
        wG_R4_MAND = Trim(NVL(ADDRESS1)) = ""
    End Function

    ''' <summary>
    ''' Applies the same test as wG_R4_MAND to ADDRESS2, using Return instead of assigning to the
    ''' function name.
    ''' </summary>
    Function wG_R5_MAND()
        Return Trim(NVL(ADDRESS2)) = ""
    End Function
End Module
