Imports System.Data.SqlClient
Imports Syncfusion.Chart
Imports ZedGraph
Imports MySql.Data.MySqlClient
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Grouping
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Drawing
Imports Syncfusion.XlsIO
Imports ZALLALIA.classExtensions
Imports System.Globalization

Partial Public Class frmTrend
    Inherits MetroForm

    ''' <summary>
    ''' Builds, but does not run, a per-brand trend query for one product. Each row of
    ''' TREND_ANALYSIS adds one yearly VVSR source to the query. var_code selects the metric by its
    ''' pivot number: 1 N_Site, 2 Vol, 3 Demand, 4 Traffic, 5 Facility, 6 Merch, 7 BC, 8 BA, 9
    ''' Price, 10 LOC_Vol, 11 AREA_SCR, 12 Calc_Oper, 13 Brd_FL. Any other number names a column
    ''' that does not exist, so the query fails when it is executed.
    ''' </summary>
    Function ByBrandQueryGenerator(ByVal prod_code As Integer, ByVal var_code As Integer) As String
        ' Stays empty when the table is missing or has no rows or more than four rows, so callers
        ' must treat "" as "no query".
        Dim brandQuery As String = ""
        ' Checking that the table exists first turns a missing setup into a message instead of a
        ' query error.
        Dim DT As DataTable = BD.QueryView("SHOW TABLES LIKE 'TREND_ANALYSIS'")
        ' SHOW TABLES yields one row per matching table, so a count of zero means no
        ' TREND_ANALYSIS table is present. DT is reassigned in the Else branch, so this first
        ' result is used only for the count.
        If DT.Rows.Count = 0 Then
            ' MsgBox is modal, so the form closes only after the user dismisses the message.
            ' Nothing is queried on this path.
            MsgBox(" Trend Analysis Table not properly set up...")
            ' Closing the form does not leave the function, so execution still reaches the Return
            ' and the caller receives "".
            Me.Close()
        Else
            ' Row order by id fixes which source gets which year tag. Row 0 is always tagged 2014
            ' with suffix d, row 1 2013/c, row 2 2012/b, and row 3 2011/a. Reordering ids changes
            ' which database is treated as the newest.
            DT = BD.QueryView("select * from TREND_ANALYSIS order by id")
            ' Only counts 1 to 4 are handled. Any other count matches no Case and leaves
            ' brandQuery empty.
            Select Case DT.Rows.Count
                ' With one source, only the d columns exist, and each brand has exactly one tab0
                ' row. That makes every AVG in the outer GROUP BY simply return that row's value.
                ' Example for var_code 2: a brand with three outlets whose CALC_VOL is 10, 20 and
                ' 40 gives N_Site 3 and Vol Round(23.33) = 23. If TS_MIN_EDS_BRAND reads "5", the
                ' HAVING test 3 >= 5 drops that brand. Val of text with no leading number is 0,
                ' which lets every brand through. Rows with CALC_VOL of zero, negative or NULL
                ' never reach the averages.
                Case 1

                    ' The year numbers are literals assigned in the innermost SELECT, not read
                    ' from the data. The IF(...IN (year)) pivot must use the same literal as the
                    ' matching "as year1", or that column stays NULL.
                    brandQuery = "Select  Brand,   " +
                    "(AVG(_" & var_code & "d)) as '" & DT.Rows(0)("alias") & "' , AVG(_1d) as NroMArca " +
                    "from ( " +
                    " SELECT tab0.Brand, " +
                    " IF(tab0.Year IN (2014),N_Site,Null) AS '_1d', " +
                    "  " +
                    " IF(tab0.Year IN (2014),Vol,Null) AS '_2d', " +
                    "  " +
                    " IF(tab0.Year IN (2014),Demand,Null) AS '_3d', " +
                    "  " +
                    " IF(tab0.Year IN (2014),Traffic,Null) AS '_4d', " +
                    "  " +
                    " IF(tab0.Year IN (2014),Facility,Null) AS '_5d', " +
                    "  " +
                    " IF(tab0.Year IN (2014),Merch,Null) AS '_6d', " +
                    "  " +
                    " IF(tab0.Year IN (2014),BC,Null) AS '_7d', " +
                    "  " +
                    " IF(tab0.Year IN (2014),BA,Null) AS '_8d', " +
                    "  " +
                    " IF(tab0.Year IN (2014),Price,Null) AS '_9d', " +
                    "  " +
                    " IF(tab0.Year IN (2014),LOC_Vol,Null) AS '_10d', " +
                    "  " +
                    " IF(tab0.Year IN (2014),AREA_SCR,Null) AS '_11d', " +
                    "  " +
                    " IF(tab0.Year IN (2014),Calc_Oper,Null) AS '_12d', " +
                    "  " +
                    " IF(tab0.Year IN (2014),Brd_FL,Null) AS '_13d' " +
                    " FROM " +
                    " (                select Brand1 As Brand,year1 as Year,count(*) As N_Site,Round(avg(CALC_VOL)) As Vol, round(avg(Demand)) As Demand, round(avg(Traff)) As Traffic, Round(avg(FAc)) As Facility, " +
                    " Round(avg(Merch)) As Merch, round(avg(BC),2) As BC, round(avg(BA),2) As BA,  Round(avg(Price)) As Price, Round(avg(LOC_Vol)) as LOC_Vol, Round(avg(AREA_SCR)) as AREA_SCR, Round(avg(Calc_Oper)) as Calc_Oper, Round(avg(Brd_FL)) as Brd_FL " +
                    " from ( " +
                    " SELECT  C.OUTL_ID as outl_id_2013, C.BR_Name as Brand1, C.Calc_Vol, C.DMD_SCR As Demand,  C.TRAFFIC_SCR As Traff,  C.Fac_SCR As FAC, C.Merch_SCR As Merch, C.BC_SCR As BC, C.BA_SCR As BA, " +
                    " C.Price_SCR As Price, LOC_Vol,AREA_SCR,CALC_VOL-OPER_VOL as Calc_Oper,BRD_VOL-FL_VOL as Brd_FL, 2014 as year1 " +
                    " FROM " & DT.Rows(0)("BD") & ".VVSR as C " +
                    " Where C.CALC_VOL>0 and C.ref_prod= " & prod_code & " ) as tab1 " +
                    " group by Brand1, year1 " +
                    " ) as tab0 " +
                    " ) as tab2   " +
                    " GROUP BY Brand having NroMArca >= " & Val(TS_MIN_EDS_BRAND.Text).ToString(CultureInfo.InvariantCulture) & " ORDER BY AVG(_" & var_code & "d) desc "

                ' Two sources are tagged 2013 (row 1) and 2014 (row 0).
                Case 2

                    ' Metric columns run from oldest to newest, each named by its row's alias.
                    ' NroMArca2 here is the 2013 store count, so the suffix numbers do not mean
                    ' the same year in every Case.
                    brandQuery = "Select  Brand,  " +
                    "(AVG(_" & var_code & "c)) as '" & DT.Rows(1)("alias") & "', " +
                    "(AVG(_" & var_code & "d)) as '" & DT.Rows(0)("alias") & "'  , AVG(_1c) as NroMArca2, " +
                    "AVG(_1d) as NroMArca " +
                    "from ( " +
                    " SELECT tab0.Brand, " +
                    " IF(tab0.Year IN (2013),N_Site,Null) AS '_1c', " +
                    " IF(tab0.Year IN (2014),N_Site,Null) AS '_1d', " +
                    "  " +
                    " IF(tab0.Year IN (2013),Vol,Null) AS '_2c', " +
                    " IF(tab0.Year IN (2014),Vol,Null) AS '_2d', " +
                    "  " +
                    " IF(tab0.Year IN (2013),Demand,Null) AS '_3c', " +
                    " IF(tab0.Year IN (2014),Demand,Null) AS '_3d', " +
                    "  " +
                    " IF(tab0.Year IN (2013),Traffic,Null) AS '_4c', " +
                    " IF(tab0.Year IN (2014),Traffic,Null) AS '_4d', " +
                    "  " +
                    " IF(tab0.Year IN (2013),Facility,Null) AS '_5c', " +
                    " IF(tab0.Year IN (2014),Facility,Null) AS '_5d', " +
                    "  " +
                    " IF(tab0.Year IN (2013),Merch,Null) AS '_6c', " +
                    " IF(tab0.Year IN (2014),Merch,Null) AS '_6d', " +
                    "  " +
                    " IF(tab0.Year IN (2013),BC,Null) AS '_7c', " +
                    " IF(tab0.Year IN (2014),BC,Null) AS '_7d', " +
                    "  " +
                    " IF(tab0.Year IN (2013),BA,Null) AS '_8c', " +
                    " IF(tab0.Year IN (2014),BA,Null) AS '_8d', " +
                    "  " +
                    " IF(tab0.Year IN (2013),Price,Null) AS '_9c', " +
                    " IF(tab0.Year IN (2014),Price,Null) AS '_9d', " +
                    "  " +
                    " IF(tab0.Year IN (2013),LOC_Vol,Null) AS '_10c', " +
                    " IF(tab0.Year IN (2014),LOC_Vol,Null) AS '_10d', " +
                    "  " +
                    " IF(tab0.Year IN (2013),AREA_SCR,Null) AS '_11c', " +
                    " IF(tab0.Year IN (2014),AREA_SCR,Null) AS '_11d', " +
                    "  " +
                    " IF(tab0.Year IN (2013),Calc_Oper,Null) AS '_12c', " +
                    " IF(tab0.Year IN (2014),Calc_Oper,Null) AS '_12d', " +
                    "  " +
                    " IF(tab0.Year IN (2013),Brd_FL,Null) AS '_13c', " +
                    " IF(tab0.Year IN (2014),Brd_FL,Null) AS '_13d' " +
                    " FROM " +
                    " (                select Brand1 As Brand,year1 as Year,count(*) As N_Site,Round(avg(CALC_VOL)) As Vol, round(avg(Demand)) As Demand, round(avg(Traff)) As Traffic, Round(avg(FAc)) As Facility, " +
                    " Round(avg(Merch)) As Merch, round(avg(BC),2) As BC, round(avg(BA),2) As BA,  Round(avg(Price)) As Price, Round(avg(LOC_Vol)) as LOC_Vol, " +
                    " Round(avg(AREA_SCR)) as AREA_SCR, Round(avg(Calc_Oper)) as Calc_Oper, Round(avg(Brd_FL)) as Brd_FL " +
                    " from ( " +
                    " SELECT  C.OUTL_ID as outl_id_2013, C.BR_Name as Brand1, C.Calc_Vol, C.DMD_SCR As Demand,  C.TRAFFIC_SCR As Traff,  C.Fac_SCR As FAC, C.Merch_SCR As Merch, C.BC_SCR As BC, C.BA_SCR As BA, " +
                    " C.Price_SCR As Price, LOC_Vol,AREA_SCR,Calc_Vol-OPER_VOL as Calc_Oper,BRD_VOL-FL_VOL as Brd_FL, 2013 as year1 " +
                    " FROM " & DT.Rows(1)("BD") & ".VVSR as C " +
                    " Where C.CALC_VOL>0 And ref_prod= " & prod_code & " UNION " +
                    " SELECT  C.OUTL_ID as outl_id_2013, C.BR_Name as Brand1, C.Calc_Vol, C.DMD_SCR As Demand,  C.TRAFFIC_SCR As Traff,  C.Fac_SCR As FAC, C.Merch_SCR As Merch, C.BC_SCR As BC, C.BA_SCR As BA, " +
                    " C.Price_SCR As Price, LOC_Vol,AREA_SCR, Calc_Vol-OPER_VOL  as Calc_Oper,BRD_VOL-FL_VOL as Brd_FL, 2014 as year1 " +
                    " FROM " & DT.Rows(0)("BD") & ".VVSR as C " +
                    " Where C.CALC_VOL>0 And C.ref_prod= " & prod_code & " ) as tab1 " +
                    " group by Brand1, year1 " +
                    " ) as tab0 " +
                    " ) as tab2   " +
                    " GROUP BY Brand having NroMArca >= " & Val(TS_MIN_EDS_BRAND.Text).ToString(CultureInfo.InvariantCulture) & " ORDER BY AVG(_" & var_code & "d) desc"
                ' Three sources are tagged 2012 (row 2), 2013 (row 1) and 2014 (row 0).
                Case 3
                    ' The output order is Brand, the metric for 2012, 2013 and 2014 under their
                    ' aliases, and then the store counts NroMArca2 (2012), NroMArca1 (2013) and
                    ' NroMArca (2014).
                    brandQuery = "Select  Brand,  " +
                    "(AVG(_" & var_code & "b)) as '" & DT.Rows(2)("alias") & "', (AVG(_" & var_code & "c)) as '" & DT.Rows(1)("alias") & "', (AVG(_" & var_code & "d)) as '" & DT.Rows(0)("alias") & "' , AVG(_1b) as NroMArca2, AVG(_1c) as NroMArca1, AVG(_1d) as NroMArca " +
                    "from ( " +
                    " SELECT tab0.Brand, " +
                    " IF(tab0.Year IN (2012),N_Site,Null) AS '_1b', " +
                    " IF(tab0.Year IN (2013),N_Site,Null) AS '_1c', " +
                    " IF(tab0.Year IN (2014),N_Site,Null) AS '_1d', " +
                    "  " +
                    " IF(tab0.Year IN (2012),Vol,Null) AS '_2b', " +
                    " IF(tab0.Year IN (2013),Vol,Null) AS '_2c', " +
                    " IF(tab0.Year IN (2014),Vol,Null) AS '_2d', " +
                    "  " +
                    " IF(tab0.Year IN (2012),Demand,Null) AS '_3b', " +
                    " IF(tab0.Year IN (2013),Demand,Null) AS '_3c', " +
                    " IF(tab0.Year IN (2014),Demand,Null) AS '_3d', " +
                    "  " +
                    " IF(tab0.Year IN (2012),Traffic,Null) AS '_4b', " +
                    " IF(tab0.Year IN (2013),Traffic,Null) AS '_4c', " +
                    " IF(tab0.Year IN (2014),Traffic,Null) AS '_4d', " +
                    "  " +
                    " IF(tab0.Year IN (2012),Facility,Null) AS '_5b', " +
                    " IF(tab0.Year IN (2013),Facility,Null) AS '_5c', " +
                    " IF(tab0.Year IN (2014),Facility,Null) AS '_5d', " +
                    "  " +
                    " IF(tab0.Year IN (2012),Merch,Null) AS '_6b', " +
                    " IF(tab0.Year IN (2013),Merch,Null) AS '_6c', " +
                    " IF(tab0.Year IN (2014),Merch,Null) AS '_6d', " +
                    "  " +
                    " IF(tab0.Year IN (2012),BC,Null) AS '_7b', " +
                    " IF(tab0.Year IN (2013),BC,Null) AS '_7c', " +
                    " IF(tab0.Year IN (2014),BC,Null) AS '_7d', " +
                    "  " +
                    " IF(tab0.Year IN (2012),BA,Null) AS '_8b', " +
                    " IF(tab0.Year IN (2013),BA,Null) AS '_8c', " +
                    " IF(tab0.Year IN (2014),BA,Null) AS '_8d', " +
                    "  " +
                    " IF(tab0.Year IN (2012),Price,Null) AS '_9b', " +
                    " IF(tab0.Year IN (2013),Price,Null) AS '_9c', " +
                    " IF(tab0.Year IN (2014),Price,Null) AS '_9d', " +
                    "  " +
                    " IF(tab0.Year IN (2012),LOC_Vol,Null) AS '_10b', " +
                    " IF(tab0.Year IN (2013),LOC_Vol,Null) AS '_10c', " +
                    " IF(tab0.Year IN (2014),LOC_Vol,Null) AS '_10d', " +
                    "  " +
                    " IF(tab0.Year IN (2012),AREA_SCR,Null) AS '_11b', " +
                    " IF(tab0.Year IN (2013),AREA_SCR,Null) AS '_11c', " +
                    " IF(tab0.Year IN (2014),AREA_SCR,Null) AS '_11d', " +
                    "  " +
                    " IF(tab0.Year IN (2012),Calc_Oper,Null) AS '_12b', " +
                    " IF(tab0.Year IN (2013),Calc_Oper,Null) AS '_12c', " +
                    " IF(tab0.Year IN (2014),Calc_Oper,Null) AS '_12d', " +
                    "  " +
                    " IF(tab0.Year IN (2012),Brd_FL,Null) AS '_13b', " +
                    " IF(tab0.Year IN (2013),Brd_FL,Null) AS '_13c', " +
                    " IF(tab0.Year IN (2014),Brd_FL,Null) AS '_13d' " +
                    " FROM " +
                    " (                select Brand1 As Brand,year1 as Year,count(*) As N_Site,Round(avg(CALC_VOL)) As Vol, round(avg(Demand)) As Demand, round(avg(Traff)) As Traffic, Round(avg(FAc)) As Facility, " +
                    " Round(avg(Merch)) As Merch, round(avg(BC),2) As BC, round(avg(BA),2) As BA,  Round(avg(Price)) As Price, Round(avg(LOC_Vol)) as LOC_Vol, Round(avg(AREA_SCR)) as AREA_SCR, Round(avg(Calc_Oper)) as Calc_Oper, Round(avg(Brd_FL)) as Brd_FL " +
                    " from ( " +
                    " SELECT B.OUTL_ID as outl_id, B.br_name as Brand1,B.Calc_Vol,  B.DMD_SCR As Demand,  B.TRAFFIC_SCR As Traff,  B.Fac_SCR As FAc, B.Merch_SCR As Merch,  B.BC_SCR As BC, B.BA_SCR As BA, " +
                    " B.Price_SCR As Price, LOC_Vol,AREA_SCR,Calc_Vol-OPER_VOL  as Calc_Oper,BRD_VOL-FL_VOL as Brd_FL, 2012 as year1 " +
                    " FROM " & DT.Rows(2)("BD") & ".VVSR as B " +
                    " Where B.CALC_VOL>0 and ref_prod= " & prod_code & " UNION " +
                    " SELECT  C.OUTL_ID as outl_id_2013, C.BR_Name as Brand1, C.Calc_Vol, C.DMD_SCR As Demand,  C.TRAFFIC_SCR As Traff,  C.Fac_SCR As FAC, C.Merch_SCR As Merch, C.BC_SCR As BC, C.BA_SCR As BA, " +
                    " C.Price_SCR As Price, LOC_Vol,AREA_SCR,Calc_Vol-OPER_VOL  as Calc_Oper,BRD_VOL-FL_VOL as Brd_FL, 2013 as year1 " +
                    " FROM " & DT.Rows(1)("BD") & ".VVSR as C " +
                    " Where C.CALC_VOL>0 and ref_prod= " & prod_code & " UNION " +
                    " SELECT  C.OUTL_ID as outl_id_2013, C.BR_Name as Brand1, C.Calc_Vol, C.DMD_SCR As Demand,  C.TRAFFIC_SCR As Traff,  C.Fac_SCR As FAC, C.Merch_SCR As Merch, C.BC_SCR As BC, C.BA_SCR As BA, " +
                    " C.Price_SCR As Price, LOC_Vol,AREA_SCR,Calc_Vol-OPER_VOL  as Calc_Oper,BRD_VOL-FL_VOL as Brd_FL, 2014 as year1 " +
                    " FROM " & DT.Rows(0)("BD") & ".VVSR as C " +
                    " Where C.CALC_VOL>0 and C.ref_prod= " & prod_code & " ) as tab1 " +
                    " group by Brand1, year1 " +
                    " ) as tab0 " +
                    " ) as tab2   " +
                    " GROUP BY Brand having NroMArca >= " & Val(TS_MIN_EDS_BRAND.Text).ToString(CultureInfo.InvariantCulture) & " ORDER BY AVG(_" & var_code & "d) desc "
                ' Four sources are tagged 2011 (row 3) through 2014 (row 0). This is the largest
                ' number of sources the pivot has columns for.
                Case 4
                    ' The output order is Brand, the metric for 2011 to 2014 under their aliases,
                    ' and then the store counts NroMArca3 (2011), NroMArca2, NroMArca1 and
                    ' NroMArca (2014).
                    brandQuery = "Select  Brand, " +
                    "(AVG(_" & var_code & "a)) as '" & DT.Rows(3)("alias") & "', (AVG(_" & var_code & "b)) as '" & DT.Rows(2)("alias") & "', (AVG(_" & var_code & "c)) as '" & DT.Rows(1)("alias") & "', (AVG(_" & var_code & "d)) as '" & DT.Rows(0)("alias") & "' , " +
                    " AVG(_1a) as NroMArca3, AVG(_1b) as NroMArca2,AVG(_1c) as NroMArca1, AVG(_1d) as NroMArca " +
                    "from ( " +
                    " SELECT tab0.Brand, " +
                    " IF(tab0.Year IN (2011),N_Site,Null) AS '_1a', " +
                    " IF(tab0.Year IN (2012),N_Site,Null) AS '_1b', " +
                    " IF(tab0.Year IN (2013),N_Site,Null) AS '_1c', " +
                    " IF(tab0.Year IN (2014),N_Site,Null) AS '_1d', " +
                    "  " +
                    " IF(tab0.Year IN (2011),Vol,Null) AS '_2a', " +
                    " IF(tab0.Year IN (2012),Vol,Null) AS '_2b', " +
                    " IF(tab0.Year IN (2013),Vol,Null) AS '_2c', " +
                    " IF(tab0.Year IN (2014),Vol,Null) AS '_2d', " +
                    "  " +
                    " IF(tab0.Year IN (2011),Demand,Null) AS '_3a', " +
                    " IF(tab0.Year IN (2012),Demand,Null) AS '_3b', " +
                    " IF(tab0.Year IN (2013),Demand,Null) AS '_3c', " +
                    " IF(tab0.Year IN (2014),Demand,Null) AS '_3d', " +
                    "  " +
                    " IF(tab0.Year IN (2011),Traffic,Null) AS '_4a', " +
                    " IF(tab0.Year IN (2012),Traffic,Null) AS '_4b', " +
                    " IF(tab0.Year IN (2013),Traffic,Null) AS '_4c', " +
                    " IF(tab0.Year IN (2014),Traffic,Null) AS '_4d', " +
                    "  " +
                    " IF(tab0.Year IN (2011),Facility,Null) AS '_5a', " +
                    " IF(tab0.Year IN (2012),Facility,Null) AS '_5b', " +
                    " IF(tab0.Year IN (2013),Facility,Null) AS '_5c', " +
                    " IF(tab0.Year IN (2014),Facility,Null) AS '_5d', " +
                    "  " +
                    " IF(tab0.Year IN (2011),Merch,Null) AS '_6a', " +
                    " IF(tab0.Year IN (2012),Merch,Null) AS '_6b', " +
                    " IF(tab0.Year IN (2013),Merch,Null) AS '_6c', " +
                    " IF(tab0.Year IN (2014),Merch,Null) AS '_6d', " +
                    "  " +
                    " IF(tab0.Year IN (2011),BC,Null) AS '_7a', " +
                    " IF(tab0.Year IN (2012),BC,Null) AS '_7b', " +
                    " IF(tab0.Year IN (2013),BC,Null) AS '_7c', " +
                    " IF(tab0.Year IN (2014),BC,Null) AS '_7d', " +
                    "  " +
                    " IF(tab0.Year IN (2011),BA,Null) AS '_8a', " +
                    " IF(tab0.Year IN (2012),BA,Null) AS '_8b', " +
                    " IF(tab0.Year IN (2013),BA,Null) AS '_8c', " +
                    " IF(tab0.Year IN (2014),BA,Null) AS '_8d', " +
                    "  " +
                    " IF(tab0.Year IN (2011),Price,Null) AS '_9a', " +
                    " IF(tab0.Year IN (2012),Price,Null) AS '_9b', " +
                    " IF(tab0.Year IN (2013),Price,Null) AS '_9c', " +
                    " IF(tab0.Year IN (2014),Price,Null) AS '_9d', " +
                    "  " +
                    " IF(tab0.Year IN (2011),LOC_Vol,Null) AS '_10a', " +
                    " IF(tab0.Year IN (2012),LOC_Vol,Null) AS '_10b', " +
                    " IF(tab0.Year IN (2013),LOC_Vol,Null) AS '_10c', " +
                    " IF(tab0.Year IN (2014),LOC_Vol,Null) AS '_10d', " +
                    "  " +
                    " IF(tab0.Year IN (2011),AREA_SCR,Null) AS '_11a', " +
                    " IF(tab0.Year IN (2012),AREA_SCR,Null) AS '_11b', " +
                    " IF(tab0.Year IN (2013),AREA_SCR,Null) AS '_11c', " +
                    " IF(tab0.Year IN (2014),AREA_SCR,Null) AS '_11d', " +
                    "  " +
                    " IF(tab0.Year IN (2011),Calc_Oper,Null) AS '_12a', " +
                    " IF(tab0.Year IN (2012),Calc_Oper,Null) AS '_12b', " +
                    " IF(tab0.Year IN (2013),Calc_Oper,Null) AS '_12c', " +
                    " IF(tab0.Year IN (2014),Calc_Oper,Null) AS '_12d', " +
                    "  " +
                    " IF(tab0.Year IN (2011),Brd_FL,Null) AS '_13a', " +
                    " IF(tab0.Year IN (2012),Brd_FL,Null) AS '_13b', " +
                    " IF(tab0.Year IN (2013),Brd_FL,Null) AS '_13c', " +
                    " IF(tab0.Year IN (2014),Brd_FL,Null) AS '_13d' " +
                    " FROM " +
                    " (                select Brand1 As Brand,year1 as Year,count(*) As N_Site,Round(avg(CALC_VOL)) As Vol, round(avg(Demand)) As Demand, round(avg(Traff)) As Traffic, Round(avg(FAc)) As Facility, " +
                    " Round(avg(Merch)) As Merch, round(avg(BC),2) As BC, round(avg(BA),2) As BA,  Round(avg(Price)) As Price, Round(avg(LOC_Vol)) as LOC_Vol, Round(avg(AREA_SCR)) as AREA_SCR, Round(avg(Calc_Oper)) as Calc_Oper, Round(avg(Brd_FL)) as Brd_FL " +
                    " from ( " +
                    " SELECT A.OUTL_ID as outl_id, A.br_name as Brand1, A.Calc_Vol, A.DMD_SCR As Demand, A.TRAFFIC_SCR As Traff,  A.Fac_SCR As FAc, A.Merch_SCR As Merch, A.BC_SCR As BC, A.BA_SCR As BA, " +
                    " A.Price_SCR As Price, LOC_Vol,AREA_SCR,Calc_Vol-OPER_VOL  as Calc_Oper,BRD_VOL-FL_VOL as Brd_FL, 2011 as year1 " +
                    " FROM " & DT.Rows(3)("BD") & ".VVSR as A " +
                    " Where A.CALC_VOL>0 and ref_prod= " & prod_code & " UNION " +
                    " SELECT B.OUTL_ID as outl_id, B.br_name as Brand1,B.Calc_Vol,  B.DMD_SCR As Demand,  B.TRAFFIC_SCR As Traff,  B.Fac_SCR As FAc, B.Merch_SCR As Merch,  B.BC_SCR As BC, B.BA_SCR As BA, " +
                    " B.Price_SCR As Price, LOC_Vol,AREA_SCR,Calc_Vol-OPER_VOL  as Calc_Oper,BRD_VOL-FL_VOL as Brd_FL, 2012 as year1 " +
                    " FROM " & DT.Rows(2)("BD") & ".VVSR as B " +
                    " Where B.CALC_VOL>0 and ref_prod= " & prod_code & " UNION " +
                    " SELECT  C.OUTL_ID as outl_id_2013, C.BR_Name as Brand1, C.Calc_Vol, C.DMD_SCR As Demand,  C.TRAFFIC_SCR As Traff,  C.Fac_SCR As FAC, C.Merch_SCR As Merch, C.BC_SCR As BC, C.BA_SCR As BA, " +
                    " C.Price_SCR As Price, LOC_Vol,AREA_SCR,Calc_Vol-OPER_VOL  as Calc_Oper,BRD_VOL-FL_VOL as Brd_FL, 2013 as year1 " +
                    " FROM " & DT.Rows(1)("BD") & ".VVSR as C " +
                    " Where C.CALC_VOL>0 and ref_prod= " & prod_code & " UNION " +
                    " SELECT  C.OUTL_ID as outl_id_2013, C.BR_Name as Brand1, C.Calc_Vol, C.DMD_SCR As Demand,  C.TRAFFIC_SCR As Traff,  C.Fac_SCR As FAC, C.Merch_SCR As Merch, C.BC_SCR As BC, C.BA_SCR As BA, " +
                    " C.Price_SCR As Price, LOC_Vol,AREA_SCR,Calc_Vol-OPER_VOL  as Calc_Oper,BRD_VOL-FL_VOL as Brd_FL, 2014 as year1 " +
                    " FROM " & DT.Rows(0)("BD") & ".VVSR as C " +
                    " Where C.CALC_VOL>0 and C.ref_prod= " & prod_code & " ) as tab1 " +
                    " group by Brand1, year1 " +
                    " ) as tab0 " +
                    " ) as tab2   " +
                    " GROUP BY Brand having NroMArca >= " & Val(TS_MIN_EDS_BRAND.Text).ToString(CultureInfo.InvariantCulture) & " ORDER BY AVG(_" & var_code & "d) desc "
            End Select
        End If
        ' Only the SQL text is returned, and running it is left to the caller.
        Return brandQuery
    End Function
End Class
