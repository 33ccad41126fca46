''' <summary>
''' Computes a demand score for demand records in two ways. CalcHokkaidoDemand rewrites CST_Demand
''' for every row of table D in the database: it takes a weighted sum of households, school
''' enrollments and employees, then applies a signed 0.4 power. The row functions instead evaluate
''' one in-memory record. DemandFunction adds Adjusted_Households, Employees and Schools, and
''' P1_DMD_QTY_Result powers and rounds that sum. The SQL weights households and employees by 1, but
''' the row functions weight them by 0.54 and 0.24, so the two results differ for the same record.
''' </summary>
Module Demand_Hokkaido

    'This module is for Demand Module

    'Variables used in Demand Form
    Private ETH1_CNT, DMD_ID, DMD_TXT, ETH2_CNT, ETH3_CNT, ETH4_CNT, ETH5_CNT, FEM_CNT, HSEHLD_CNT, LATY_NUM,
    LONX_NUM, MALE_CNT, MED_HH_INC_AMT, MULTI_DWELL_CNT, TAC_ID, AGE1_CNT, AGE2_CNT, EMP_CNT, ENROLL1_CNT,
    ENROLL2_CNT, ENROLL3_CNT, AUTO_CNT, PED_CNT, DSL_AUTO_CNT, ETH_GRP_LK, AREA, AGE6_CNT, TAXI_CNT,
    AGE3_CNT, AGE4_CNT, AGE5_CNT As Object
    Private ISL_GRP_NUM, MKT_AVG_DEDICATED_PARKING_CNT, MKT_AVG_FREEZER_DOOR_CNT, MKT_AVG_OPEN_CASE_WIDTH,
    MKT_AVG_PRICE_BREAD, MKT_AVG_PRICE_EGG, MKT_AVG_PRICE_HAPPOSHU, MKT_AVG_PRICE_MILK, MKT_AVG_PRICE_RICE,
    MKT_AVG_REFRIGERATOR_DOOR_CNT, MKT_AVG_SALES_AREA_SIZE, MKT_CNTRY_CODE, MKT_DISTRIB_MEAN, MKT_DISTRIB_STDEV,
    MKT_STD_PRICE_BREAD, MKT_STD_PRICE_EGG, MKT_STD_PRICE_HAPPOSHU, MKT_STD_PRICE_MILK, MKT_STD_PRICE_RICE As Object
    ''' <summary>
    ''' Row index that every accessor here reads; it starts at 0, and all of them read the same
    ''' record.
    ''' </summary>
    Private dmd_i As Integer
    ''' <summary>
    ''' Reads row dmd_i of the first table of ds_D, so that table must already hold more than dmd_i
    ''' rows; each value, DBNull included, is stored without conversion, and True is returned as
    ''' Object.
    ''' </summary>
    Public Function InitGlobalVars() As Object

        ETH1_CNT = ds_D.Tables(0).Rows(dmd_i)("ETH1_CNT")
        DMD_ID = ds_D.Tables(0).Rows(dmd_i)("DMD_ID")
        DMD_TXT = ds_D.Tables(0).Rows(dmd_i)("DMD_TXT")
        ETH2_CNT = ds_D.Tables(0).Rows(dmd_i)("ETH2_CNT")
        ETH3_CNT = ds_D.Tables(0).Rows(dmd_i)("ETH3_CNT")
        ETH4_CNT = ds_D.Tables(0).Rows(dmd_i)("ETH4_CNT")
        ETH5_CNT = ds_D.Tables(0).Rows(dmd_i)("ETH5_CNT")
        FEM_CNT = ds_D.Tables(0).Rows(dmd_i)("FEM_CNT")            ' Attributes used in Demand Analysis
        HSEHLD_CNT = ds_D.Tables(0).Rows(dmd_i)("HSEHLD_CNT")
        LATY_NUM = ds_D.Tables(0).Rows(dmd_i)("LATY_NUM")
        LONX_NUM = ds_D.Tables(0).Rows(dmd_i)("LONX_NUM")
        MALE_CNT = ds_D.Tables(0).Rows(dmd_i)("MALE_CNT")          ' Attributes of Demand and Market used for P1_CUS_SRC
        MED_HH_INC_AMT = ds_D.Tables(0).Rows(dmd_i)("MED_HH_INC_AMT")
        MULTI_DWELL_CNT = ds_D.Tables(0).Rows(dmd_i)("MULTI_DWELL_CNT")
        TAC_ID = ds_D.Tables(0).Rows(dmd_i)("TAC_ID")
        AGE1_CNT = ds_D.Tables(0).Rows(dmd_i)("AGE1_CNT")
        AGE2_CNT = ds_D.Tables(0).Rows(dmd_i)("AGE2_CNT")
        EMP_CNT = ds_D.Tables(0).Rows(dmd_i)("EMP_CNT")
        ENROLL1_CNT = ds_D.Tables(0).Rows(dmd_i)("ENROLL1_CNT")
        ENROLL2_CNT = ds_D.Tables(0).Rows(dmd_i)("ENROLL2_CNT")
        ENROLL3_CNT = ds_D.Tables(0).Rows(dmd_i)("ENROLL3_CNT")
        AUTO_CNT = ds_D.Tables(0).Rows(dmd_i)("AUTO_CNT")
        PED_CNT = ds_D.Tables(0).Rows(dmd_i)("PED_CNT")
        DSL_AUTO_CNT = ds_D.Tables(0).Rows(dmd_i)("DSL_AUTO_CNT")
        ETH_GRP_LK = ds_D.Tables(0).Rows(dmd_i)("ETH_GRP_LK")
        AREA = ds_D.Tables(0).Rows(dmd_i)("AREA")      ' Attributes of Demand and Market used for P1_CUS_SRC
        AGE6_CNT = ds_D.Tables(0).Rows(dmd_i)("AGE6_CNT")
        TAXI_CNT = ds_D.Tables(0).Rows(dmd_i)("TAXI_CNT")
        AGE3_CNT = ds_D.Tables(0).Rows(dmd_i)("AGE3_CNT")
        AGE4_CNT = ds_D.Tables(0).Rows(dmd_i)("AGE4_CNT")
        AGE5_CNT = ds_D.Tables(0).Rows(dmd_i)("AGE5_CNT")

        Return True


    End Function

    ''' <summary>
    ''' Separate from the ds_D in LA_DEMAND despite the shared name; only its first table is read
    ''' here.
    ''' </summary>
    Private ds_D As New DataSet

    ''' <summary>
    ''' The second UPDATE reads the value the first one wrote, so their order matters: 20 households
    ''' and 12 employees with no enrollment give 32, then 32^0.4 = 4.
    ''' </summary>
    Public Sub CalcHokkaidoDemand()
        Dim sSQL As String
        sSQL = "Update D Set CST_Demand=(HSEHLD_CNT * 1) +  (ENROLL2_CNT* 0.06 + ENROLL3_CNT* 0.16) +  (EMP_CNT * 1) "
        BD.QueryUpdate(sSQL)
        sSQL = "Update D Set CST_Demand = if(CST_Demand>=0,POW(CST_Demand,0.4) ,(POW((CST_Demand * -1) , 0.4)*-1))"
        BD.QueryUpdate(sSQL)
    End Sub
    Function Adjusted_Households() As Double
        Adjusted_Households = ds_D.Tables(0).Rows(dmd_i)("HSEHLD_CNT") * 0.54

    End Function
    Function DemandFunction() As Double
        Dim Result As Double
        Dim vSum As Double
        ' For example, 100 households, 50 employees and enrollments of 100 and 50 give 54 + 12 + 6
        ' + 8 = 80.
        vSum = Adjusted_Households() + Employees() + Schools()

        Result = vSum

        DemandFunction = Result

    End Function
    Function Employees() As Double
        Employees = ds_D.Tables(0).Rows(dmd_i)("EMP_CNT") * 0.24
    End Function

    Function Schools() As Double
        Dim Result As Double = 0
        Dim vENR2 As Double = ds_D.Tables(0).Rows(dmd_i)("ENROLL2_CNT")
        Dim vENR3 As Double = ds_D.Tables(0).Rows(dmd_i)("ENROLL3_CNT")
        Dim vENR2_cnt As Double
        Dim vENR3_cnt As Double

        ' Counts of zero or below leave the term at its default 0, so ENROLL2 of 100 with ENROLL3
        ' of -5 gives 6; the SQL in CalcHokkaidoDemand has no such check.
        If vENR2 > 0 Then vENR2_cnt = vENR2 * 0.06
        If vENR3 > 0 Then vENR3_cnt = vENR3 * 0.16
        Result = vENR2_cnt + vENR3_cnt

        Schools = Result

    End Function
    ''' <summary>
    ''' The signed 0.4 power is followed by 5-place DORVANEXRound, so a sum of 100 gives 6.30957,
    ''' but -100 floors to -6.30958.
    ''' </summary>
    Function P1_DMD_QTY_Result() As Double
        Dim Result As Double
        Dim vSum As Double = DemandFunction()


        ' The ^ operator on a negative base with a fractional exponent yields NaN, so negatives
        ' take the power of the magnitude and then restore the sign.
        If vSum >= 0 Then Result = vSum ^ 0.4
        If vSum < 0 Then
            Result = (vSum * -1) ^ 0.4
            Result = Result * -1

        End If
        P1_DMD_QTY_Result = LA_DEMAND.DORVANEXRound(Result, 5)

    End Function

End Module
