' Sets the demand columns of table D for all rows in one database UPDATE and supplies the rounding
' helper used by the demand code. InitDemandGlobalVars copies one record from drDemScr into the
' module fields that P1_DMD_QTY_Result reads, so those two must run in that order.
Imports System.Data.OleDb

Module LA_DEMAND
    Private drDemScr As DataRow  ' Demand Screening Object: used in Demand, LA Demand, Operation, and Calculation
    Private AUTO_CNT, GNV_CNT, MED_HH_INC_AMT, DMD_ID, TAC_ID, LATY_NUM, LONX_NUM,
    MKT_CNG_HI_PCT, MKT_CNG_LO_PCT, MKT_CNG_OBS_VOL_AVG As Object
    Private AGE5_CNT, AGE6_CNT, HSEHLD_CNT, ETH_GRP_LK, MULTI_DWELL_CNT, PED_CNT As Object
    Private TAXI_CNT, MKT_DSL_PRICE_ATTD_GRD1_AVG, MKT_CNG_PRICE_AVG As Object
    Private MKT_CNTRY_CODE As Object
    Private DMD_TXT, DSL_AUTO_CNT, EMP_CNT, AREA As Object

    Private FEM_CNT, MKT_HIGH_INCOME, MKT_OIL_CHANGE_AVG As Object
    Private ds_D As New DataSet

    ''' <summary>
    ''' Scales by 10^vDecPlaces, adds 0.05 and floors with Int, so 2.345678 at 2 places gives
    ''' Int(234.6178)/100 = 2.34.
    ''' </summary>
    Function DORVANEXRound(ByVal vVal As Object, ByVal vDecPlaces As Object) As Object
        Dim Factor As Object
        If vDecPlaces = 0 Then
            DORVANEXRound = Int(vVal + 0.05)
        Else
            Factor = 10 ^ vDecPlaces
            DORVANEXRound = Int(vVal * Factor + 0.05) / Factor
        End If

    End Function


    ''' <summary>
    ''' drDemScr must reference a row before this call; each column is copied as is.
    ''' </summary>
    Public Function InitDemandGlobalVars() As Object

        AUTO_CNT = drDemScr("AUTO_CNT")
        MED_HH_INC_AMT = drDemScr("MED_HH_INC_AMT")

        DMD_ID = drDemScr("DMD_ID")
        LATY_NUM = drDemScr("LATY_NUM")   ' Attributes of Demand and Market used for P1_CUS_SRC
        LONX_NUM = drDemScr("LONX_NUM")
        HSEHLD_CNT = drDemScr("HSEHLD_CNT")
        AREA = drDemScr("AREA")
        Return True


    End Function

    Public Sub Calc_LA_DMD(toolStrip As System.Windows.Forms.ToolStripProgressBar)

        Dim ds_D2 As New DataSet
        ds_D = BD.queryDataSet("SELECT * FROM D;")
        Dim DRowCount As Integer = ds_D.Tables(0).Rows.Count
        With toolStrip
            .Visible = True
            .Enabled = True
            .Value = 0
            .Maximum = DRowCount
        End With

        Dim vVer As Integer = BD.QueryView("Select VERSION From MKT").Rows(0)(0)
        Dim vCntryFit As Integer = NZ(BD.QueryView("Select COUNTRY_FIT From MKT").Rows(0)(0), 0)


        ' Only version 6 or later with COUNTRY_FIT 1 uses the power gas formula, where AUTO_CNT
        ' 1.9 gives 1 and anything below 1 gives 0; other cases use AUTO_CNT times 100.
        If vVer >= 6 Then
            If vCntryFit = 1 Then

                BD.QueryUpdate("Update D Set `GAS_Demand`=if(AUTO_CNT>=1,pow((AUTO_CNT-0.9),0.29) , 0), DSL_Demand=POW(`MED_HH_INC_AMT`*5,0.5), CST_Demand=POW(`MED_HH_INC_AMT`,0.5)*`HSEHLD_CNT`+ `AUTO_CNT`*10,GNC_Demand=`GNV_CNT`;")

            Else
                BD.QueryUpdate("Update D Set `GAS_Demand`=Round(`AUTO_CNT`*100,5), DSL_Demand=POW(`MED_HH_INC_AMT`*5,0.5), CST_Demand=POW(`MED_HH_INC_AMT`,0.5)*`HSEHLD_CNT`+ `AUTO_CNT`*10,GNC_Demand=`GNV_CNT`;")

            End If
        Else
            BD.QueryUpdate("Update D Set `GAS_Demand`=Round(`AUTO_CNT`*100,5), DSL_Demand=POW(`MED_HH_INC_AMT`*5,0.5), CST_Demand=POW(`MED_HH_INC_AMT`,0.5)*`HSEHLD_CNT`+ `AUTO_CNT`*10,GNC_Demand=`GNV_CNT`;")

        End If
        ds_D.Dispose()

    End Sub

    ''' <summary>
    ''' Same CST_Demand formula as the updates, rounded to 5 places: income 40000, 10 households and
    ''' 5 autos give 200 * 10 + 50 = 2050.
    ''' </summary>
    Function P1_DMD_QTY_Result()
        P1_DMD_QTY_Result = DORVANEXRound(MED_HH_INC_AMT ^ 0.5 * HSEHLD_CNT + AUTO_CNT * 10, 5)
    End Function


End Module
