''' <summary>
''' Estimates full traffic for each ready count row of FLUJOS_INPUT_DATA by scaling the counted
''' vehicles with hourly, daily and monthly profile factors, separately for gasoline, GNV and
''' diesel. Calculate_Traffic reads split ratios from FLUJOS_SETTINGS, writes per-fuel adjusted
''' counts into the table with SQL, reads the ready rows back, and for each row calls calc_traffic,
''' which leaves its result in the calculated_traffic field. GAS_Factors must fill the factor arrays
''' before calc_traffic runs, and decode fills the label arrays used to annotate rows. Results are
''' written back by id, and rows not ready for use have them cleared.
''' </summary>
Friend Class TrafficCountsCurves
    ''' <summary>
    ''' Hourly profile read by calc_traffic at index hour+1; GAS_Factors or DSL_Factors replaces the
    ''' whole array, so calc_traffic uses whichever of them ran last.
    ''' </summary>
    Dim hour_factor(100)
    ''' <summary>
    ''' Per-hour multiplier, indexed like hour_factor and applied to it in every branch of
    ''' calc_traffic.
    ''' </summary>
    Dim correction_factor(100)
    ''' <summary>
    ''' Day-of-week divisor indexed 1 to 7 by the row's DAY; month_factor below is indexed 1 to 12
    ''' by MONTH.
    ''' </summary>
    Dim day_factor(100)
    Dim month_factor(100)
    ''' <summary>
    ''' Output of calc_traffic: a Double estimate, or DBNull.Value when the calculation raised an
    ''' exception; each call overwrites it.
    ''' </summary>
    Dim calculated_traffic
    ''' <summary>
    ''' Holds the gasoline result while the second calc_traffic call, for GNV, overwrites
    ''' calculated_traffic.
    ''' </summary>
    Dim calculated_gas_traffic
    Dim calculated_gnv_traffic
    Dim DAY_STR(8)
    Dim Month_STR(13)
    Dim type_street_str(2)
    Dim TYPE_COUNT_STR(4)
    Dim GNV_Vehiculos As Integer

    ''' <summary>
    ''' Rows with Ready_To_Use=1 get GASOLINE_TRAFFIC, GNV_TRAFFIC and DSL_TRAFFIC; all other rows
    ''' get them cleared. decode runs first so the label arrays are filled before the first loop.
    ''' </summary>
    Public Sub Calculate_Traffic()
        decode()
        Dim start_time_hr, start_time_min, end_time_hr, end_time_min
        Dim TAXIS_Per_GNV, CTAS_Camperos_Per_GNV, Automobiles_Per_GNV, Camiones_Per_GNV, Motos_per_Vehicle, CTAS_Camperos_Per_Gasoline As Double
        TAXIS_Per_GNV = 0
        CTAS_Camperos_Per_GNV = 0
        Automobiles_Per_GNV = 0
        Camiones_Per_GNV = 0
        Motos_per_Vehicle = 0
        CTAS_Camperos_Per_Gasoline = 0
        Dim FLUJOS_SETTINGS = BD.QueryView("select * from FLUJOS_SETTINGS")
        ' With no settings row there are no split ratios, so the settings dialog is shown and the
        ' run stops; it has to be started again after the settings are saved.
        If FLUJOS_SETTINGS.Rows.Count = 0 Then
            MsgBox("There is not settings")
            Dim ff As New Frm_Traffic_Settings
            ff.ShowDialog()
            Exit Sub
        End If

        ' Only the first settings row is used.
        TAXIS_Per_GNV = FLUJOS_SETTINGS.Rows(0).Item("TAXIS_Per_GNV")
        CTAS_Camperos_Per_GNV = FLUJOS_SETTINGS.Rows(0).Item("CTAS_Camperos_Per_GNV")
        Automobiles_Per_GNV = FLUJOS_SETTINGS.Rows(0).Item("Automobiles_Per_GNV")
        Camiones_Per_GNV = FLUJOS_SETTINGS.Rows(0).Item("Camiones_Per_GNV")
        Motos_per_Vehicle = FLUJOS_SETTINGS.Rows(0).Item("Motos_per_Vehicle")
        CTAS_Camperos_Per_Gasoline = FLUJOS_SETTINGS.Rows(0).Item("CTAS_Camperos_Per_Gasoline")

        ' Null counts become 0 first, because any NULL in the arithmetic below would make the
        ' adjusted column NULL.
        BD.QueryUpdate("Update `FLUJOS_INPUT_DATA` set GAS_COUNT=0 where GAS_COUNT is null ")
        BD.QueryUpdate("Update `FLUJOS_INPUT_DATA` set DSL_COUNT=0 where DSL_COUNT is null ")
        BD.QueryUpdate("Update `FLUJOS_INPUT_DATA` set CAMPEROS_COUNT=0 where CAMPEROS_COUNT is null ")
        BD.QueryUpdate("Update `FLUJOS_INPUT_DATA` set TAXIS_COUNT=0 where TAXIS_COUNT is null ")
        BD.QueryUpdate("Update `FLUJOS_INPUT_DATA` set MOTOS_COUNT=0 where MOTOS_COUNT is null ")
        ' Splits each counted class across fuels: the GNV ratios of GAS_COUNT, TAXIS_COUNT,
        ' DSL_COUNT and CAMPEROS_COUNT go to GNV, the rest of camperos is shared between gasoline
        ' and diesel by CTAS_Camperos_Per_Gasoline, and motorcycles divided by Motos_per_Vehicle
        ' go to gasoline. For example, CAMPEROS_COUNT=100 with ratios 0.1 and 0.6 gives 10 GNV, 54
        ' gasoline and 36 diesel. InvariantCulture keeps a dot as the decimal separator in the SQL
        ' text.
        BD.QueryUpdate("Update `FLUJOS_INPUT_DATA` Set GAS_Vehicles_Adjusted=GAS_COUNT*(1-" & Automobiles_Per_GNV.ToString(System.Globalization.CultureInfo.InvariantCulture) & ") + (MOTOS_COUNT / " & Motos_per_Vehicle.ToString(System.Globalization.CultureInfo.InvariantCulture) & ") + TAXIS_COUNT*(1-" & TAXIS_Per_GNV.ToString(System.Globalization.CultureInfo.InvariantCulture) & ") + CAMPEROS_COUNT*(1-" & CTAS_Camperos_Per_GNV.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")*" & CTAS_Camperos_Per_Gasoline.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " _
        & " DSL_Vehicles_Adjusted=DSL_COUNT*(1-" & Camiones_Per_GNV.ToString(System.Globalization.CultureInfo.InvariantCulture) & ") + CAMPEROS_COUNT*(1-" & CTAS_Camperos_Per_GNV.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")*" & (1 - CTAS_Camperos_Per_Gasoline).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " _
        & " GNV_Vehicles_Adjusted=GAS_COUNT*" & Automobiles_Per_GNV.ToString(System.Globalization.CultureInfo.InvariantCulture) & " + TAXIS_COUNT*" & TAXIS_Per_GNV.ToString(System.Globalization.CultureInfo.InvariantCulture) & "+ DSL_COUNT*" & Camiones_Per_GNV.ToString(System.Globalization.CultureInfo.InvariantCulture) & "  +CAMPEROS_COUNT*" & CTAS_Camperos_Per_GNV.ToString(System.Globalization.CultureInfo.InvariantCulture) & " ;")

        ' The four empty text columns are placeholders for labels. They are not in the update
        ' command, so they never reach the table.
        Dim TrafficCountsGridView = BD.queryDataTable("Select *,'' as DAY_STR,'' as Month_STR,'' as ST_TYPE_STR,'' as TYPE_COUNT_STR From `FLUJOS_INPUT_DATA` Where Ready_To_Use=1")

        'GAS CALCULATIONS
        GAS_Factors()

        ' Each ready row is estimated twice with the same times and factors, first from the
        ' gasoline adjusted count and then from the GNV adjusted count.
        For i = 0 To TrafficCountsGridView.Rows.Count - 1

            ' START_TIME and END_TIME are HHMM numbers. Values below 600 get 1200 added, so an
            ' entry of 215 is treated as 1415, while 730 stays 7:30.
            start_time_hr = Honduras_Var.IIf(TrafficCountsGridView.Rows(i).Item("START_TIME") < 600, TrafficCountsGridView.Rows(i).Item("START_TIME") + 1200, TrafficCountsGridView.Rows(i).Item("START_TIME"))
            end_time_hr = Honduras_Var.IIf(TrafficCountsGridView.Rows(i).Item("END_TIME") < 600, TrafficCountsGridView.Rows(i).Item("END_TIME") + 1200, TrafficCountsGridView.Rows(i).Item("END_TIME"))

            ' start_time_min receives the hundreds part and start_time_hr the remainder, so 1415
            ' gives 14 and 15; calc_traffic takes them in that order as its hour and minute
            ' parameters.
            start_time_min = Int(start_time_hr / 100)
            start_time_hr = start_time_hr - start_time_min * 100

            end_time_min = Int(end_time_hr / 100)
            end_time_hr = end_time_hr - end_time_min * 100

            ' vehicle_count is an Integer parameter, so the adjusted count is rounded to a whole
            ' number when it is passed.
            calc_traffic(TrafficCountsGridView.Rows(i).Item("ST_TYPE"), TrafficCountsGridView.Rows(i).Item("TYPE_COUNT"), start_time_min, start_time_hr, end_time_min, end_time_hr, TrafficCountsGridView.Rows(i).Item("DAY"), TrafficCountsGridView.Rows(i).Item("MONTH"), Class1.NZ(TrafficCountsGridView.Rows(i).Item("GAS_Vehicles_Adjusted"), 0), "D")
            calculated_gas_traffic = calculated_traffic
            calc_traffic(TrafficCountsGridView.Rows(i).Item("ST_TYPE"), TrafficCountsGridView.Rows(i).Item("TYPE_COUNT"), start_time_min, start_time_hr, end_time_min, end_time_hr, TrafficCountsGridView.Rows(i).Item("DAY"), TrafficCountsGridView.Rows(i).Item("MONTH"), Class1.NZ(TrafficCountsGridView.Rows(i).Item("GNV_Vehicles_Adjusted"), 0), "D")
            calculated_gnv_traffic = calculated_traffic
            TrafficCountsGridView.Rows(i).Item("GASOLINE_TRAFFIC") = calculated_gas_traffic
            TrafficCountsGridView.Rows(i).Item("GNV_TRAFFIC") = calculated_gnv_traffic
            ' The codes must lie within the label arrays (DAY 0 to 8, MONTH 0 to 13, ST_TYPE 0 to
            ' 2, TYPE_COUNT 0 to 4); a larger value throws here, outside any Try.
            TrafficCountsGridView.Rows(i).Item("DAY_STR") = DAY_STR(TrafficCountsGridView.Rows(i).Item("DAY"))
            TrafficCountsGridView.Rows(i).Item("Month_STR") = Month_STR(TrafficCountsGridView.Rows(i).Item("MONTH"))
            TrafficCountsGridView.Rows(i).Item("ST_TYPE_STR") = type_street_str(TrafficCountsGridView.Rows(i).Item("ST_TYPE"))
            TrafficCountsGridView.Rows(i).Item("TYPE_COUNT_STR") = TYPE_COUNT_STR(TrafficCountsGridView.Rows(i).Item("TYPE_COUNT"))

        Next

        'DIESEL CALCULATIONS

        GAS_Factors()
        ' The diesel pass repeats the same time parsing, using the factor arrays as reloaded by
        ' GAS_Factors, and stores only DSL_TRAFFIC.
        For i = 0 To TrafficCountsGridView.Rows.Count - 1

            start_time_hr = Honduras_Var.IIf(TrafficCountsGridView.Rows(i).Item("START_TIME") < 600, TrafficCountsGridView.Rows(i).Item("START_TIME") + 1200, TrafficCountsGridView.Rows(i).Item("START_TIME"))
            end_time_hr = Honduras_Var.IIf(TrafficCountsGridView.Rows(i).Item("END_TIME") < 600, TrafficCountsGridView.Rows(i).Item("END_TIME") + 1200, TrafficCountsGridView.Rows(i).Item("END_TIME"))

            start_time_min = Int(start_time_hr / 100)
            start_time_hr = start_time_hr - start_time_min * 100

            end_time_min = Int(end_time_hr / 100)
            end_time_hr = end_time_hr - end_time_min * 100

            calc_traffic(TrafficCountsGridView.Rows(i).Item("ST_TYPE"), TrafficCountsGridView.Rows(i).Item("TYPE_COUNT"), start_time_min, start_time_hr, end_time_min, end_time_hr, TrafficCountsGridView.Rows(i).Item("DAY"), TrafficCountsGridView.Rows(i).Item("MONTH"), TrafficCountsGridView.Rows(i).Item("DSL_Vehicles_Adjusted"), "D")
            TrafficCountsGridView.Rows(i).Item("DSL_TRAFFIC") = calculated_traffic
        Next

        Dim connectionString As String = BD.getConnecionString
        ' The loops changed values only in memory, so the adapter sends an UPDATE for each
        ' modified row, matched by id.
        Using connection As New MySql.Data.MySqlClient.MySqlConnection(connectionString)
            Dim adapter As New MySql.Data.MySqlClient.MySqlDataAdapter()
            connection.Open()
            adapter.UpdateCommand = New MySql.Data.MySqlClient.MySqlCommand("UPDATE FLUJOS_INPUT_DATA SET GASOLINE_TRAFFIC=@GASOLINE_TRAFFIC,DSL_TRAFFIC=@DSL_TRAFFIC, GNV_TRAFFIC=@GNV_TRAFFIC WHERE id=@id;", connection)
            ' Add the parameters for the UpdateCommand.
            adapter.UpdateCommand.Parameters.Add("@GASOLINE_TRAFFIC", MySql.Data.MySqlClient.MySqlDbType.Int32, 11, "GASOLINE_TRAFFIC")
            ' Each parameter takes its value from the DataTable column of the same name; Int32
            ' stores the estimates as whole numbers, and a DBNull result is written as NULL.
            adapter.UpdateCommand.Parameters.Add("@DSL_TRAFFIC", MySql.Data.MySqlClient.MySqlDbType.Int32, 11, "DSL_TRAFFIC")
            adapter.UpdateCommand.Parameters.Add("@GNV_TRAFFIC", MySql.Data.MySqlClient.MySqlDbType.Int32, 11, "GNV_TRAFFIC")
            adapter.UpdateCommand.Parameters.Add("@id", MySql.Data.MySqlClient.MySqlDbType.Int32, 11, "id")
            ' No values are read back into the rows after each update.
            adapter.UpdateCommand.UpdatedRowSource = UpdateRowSource.None
            ' A batch size of 0 lets the adapter put as many updates in a batch as the server
            ' accepts.
            adapter.UpdateBatchSize = 0    ' unlimited
            Dim rows = adapter.Update(TrafficCountsGridView)
            connection.Close()
        End Using

        ' Rows not marked ready lose any earlier results, so no stale estimates remain on them.
        BD.QueryUpdate("Update FLUJOS_INPUT_DATA set GASOLINE_TRAFFIC=NULL ,DSL_TRAFFIC=NULL,GNV_TRAFFIC=NULL where ready_to_use=0 ")
        MsgBox("Finished satisfactorily")
    End Sub

    ''' <summary>
    ''' Turns vehicle_count over a time window into a full estimate. factor is the part of the
    ''' hour_factor profile that the window covers, and the result is vehicle_count × 10^10 ÷
    ''' (factor × day_factor × month_factor). Each hour's profile value is treated as sitting at its
    ''' half hour, which is why 1/2 is subtracted before interpolating.
    ''' </summary>
    Public Sub calc_traffic(Type_Street As Integer, TYPE_COUNT As Integer, start_time_hr As Integer, start_time_min As Integer, end_time_hr As Integer, end_time_min As Integer, day_int As Integer, month_int As Integer, vehicle_count As Integer, doubled As String)
        Try
            ' Count types 2 to 4 on street type 1 (labelled 2-WAY in decode) cover one direction
            ' only, so the count is doubled.
            If Type_Street = 1 And ((TYPE_COUNT = 2) Or (TYPE_COUNT = 3) Or (TYPE_COUNT = 4)) Then
                doubled = "D"
                vehicle_count = vehicle_count * 2
            Else
                doubled = " "
            End If
            Dim factor As Double = 0
            Dim t As Integer
            Dim n As Double
            Dim dx As Double

            ' Windows longer than one hour are summed hour by hour; shorter ones take one
            ' interpolated value times their length.
            If end_time_hr + end_time_min / 60 - (start_time_hr + start_time_min / 60) > 1 Then

                ' From 7:30 to 9:15, hour 7 gives (544+0.25×141)×1.068×0.5, hour 8 adds 685×1.043,
                ' and hour 9 adds (685−0.625×83)×0.991×0.25. A window ending on the hour, such as
                ' 9:00, makes its last hour add 0.
                For t = start_time_hr To end_time_hr
                    If start_time_hr = (t) Then
                        n = start_time_min / 60 + 1
                        n /= 2
                        n += start_time_hr
                        n -= 1 / 2
                        dx = (hour_factor(Int(n + 2)) - hour_factor(Int(n + 1)))
                        factor = (n - Int(n)) * dx
                        factor += hour_factor(Int(n + 1))
                        factor *= correction_factor(start_time_hr + 1) * (60 - start_time_min) / 60
                    Else
                        If end_time_hr = (t) Then
                            n = end_time_min / 120 + t
                            n -= 1 / 2
                            dx = (hour_factor(Int(n) + 2) - hour_factor(Int(n + 1))) * (n - Int(n))
                            factor = (dx + hour_factor(Int(n) + 1)) * correction_factor(t + 1) * end_time_min / 60 + factor
                        Else
                            factor += hour_factor(t + 1) * correction_factor(t + 1)
                        End If
                    End If
                Next
            Else
                ' A window inside one hour is interpolated at its midpoint and scaled by its
                ' length: 7:30 to 7:45 gives n=7.125 and (544+0.125×141)×1.068×0.25 ≈ 149.95.
                If start_time_hr = end_time_hr Then
                    n = start_time_hr + start_time_min / 60 + end_time_hr + end_time_min / 60
                    n /= 2
                    n = n - 1 / 2
                    dx = (hour_factor(Int(n) + 2) - hour_factor(Int(n) + 1))
                    factor = (n - Int(n)) * dx
                    factor += hour_factor(Int(n) + 1)
                    factor *= (correction_factor(start_time_hr + 1))
                    factor *= (end_time_min / 60 - start_time_min / 60)
                Else
                    ' A short window crossing an hour boundary averages the correction factor by
                    ' minutes: 7:30 to 8:15 uses (30×1.068+15×1.043)/45, times the profile at
                    ' n=7.375, times 0.75 hours.
                    n = start_time_hr + start_time_min / 60 + end_time_hr + end_time_min / 60
                    n /= 2
                    n = n - 1 / 2
                    dx = (hour_factor(Int(n) + 2) - hour_factor(Int(n) + 1))
                    factor = (60 - start_time_min) * correction_factor(start_time_hr + 1)
                    factor += end_time_min * correction_factor(end_time_hr + 1)
                    factor /= (60 - start_time_min + end_time_min)
                    factor = ((n - Int(n)) * dx + hour_factor(Int(n) + 1)) * factor
                    factor *= (end_time_hr + end_time_min / 60 - start_time_hr - start_time_min / 60)
                End If
            End If
            ' With factor 149.95, Monday (1143) and January (1020), one vehicle gives
            ' 10^10/(149.95×1143×1020) ≈ 57.2. A zero factor, as from equal start and end times,
            ' yields an infinite or NaN Double rather than an exception.
            calculated_traffic = (10000 / factor * 1000) / day_factor(day_int)
            calculated_traffic = calculated_traffic * 1000
            calculated_traffic = calculated_traffic / (month_factor(month_int))
            calculated_traffic = calculated_traffic * vehicle_count
        Catch ex As Exception
            ' Any exception, such as a day, month or hour outside the arrays, shows a message and
            ' sets the result to DBNull.Value.
            MsgBox(ex.Message + vbCr + " Check the Hours")
            calculated_traffic = DBNull.Value
        End Try
    End Sub
    ''' <summary>
    ''' Indices are 1-based with 0 as padding. Hours 0 to 23 sit at indices 1 to 24, and indices 25
    ''' and 26 repeat hours 0 and 1, so interpolation late in the day can read one hour ahead.
    ''' </summary>
    Public Sub GAS_Factors()
        hour_factor = {0, 111, 58, 29, 17, 16, 42, 127, 544, 685, 602, 564, 592, 615, 600, 580, 576, 603, 677, 720, 679, 611, 459, 300, 197, 111, 58}
        correction_factor = {0, 0.926, 0.951, 0.932, 0.925, 0.826, 0.851, 0.754, 1.068, 1.043, 0.991, 0.986, 1.001, 1.008, 1.001, 0.997, 0.993, 0.99, 1.006, 1.015, 1.005, 1.017, 1.002, 0.977, 0.989, 0.926, 0.951}
        ' Both tables divide the estimate, scaled by the 1000 multipliers in calc_traffic.
        day_factor = {0, 1143, 1035, 1067, 1161, 1205, 850, 650}
        month_factor = {0, 1020, 1040, 1030, 1020, 980, 940, 900, 930, 980, 1010, 1040, 1050}
    End Sub
    ''' <summary>
    ''' Loads tables with the same values as GAS_Factors.
    ''' </summary>
    Sub DSL_Factors()
        hour_factor = {0, 111, 58, 29, 17, 16, 42, 127, 544, 685, 602, 564, 592, 615, 600, 580, 576, 603, 677, 720, 679, 611, 459, 300, 197, 111, 58}
        correction_factor = {0, 0.926, 0.951, 0.932, 0.925, 0.826, 0.851, 0.754, 1.068, 1.043, 0.991, 0.986, 1.001, 1.008, 1.001, 0.997, 0.993, 0.99, 1.006, 1.015, 1.005, 1.017, 1.002, 0.977, 0.989, 0.926, 0.951}
        day_factor = {0, 1143, 1035, 1067, 1161, 1205, 850, 650}
        month_factor = {0, 1020, 1040, 1030, 1020, 980, 940, 900, 930, 980, 1010, 1040, 1050}
    End Sub
    ''' <summary>
    ''' Runs at the start of Calculate_Traffic; index 0 of each label array stays empty, so a code
    ''' of 0 shows no label.
    ''' </summary>
    Private Sub decode()
        DAY_STR(1) = "MON"
        DAY_STR(2) = "TUE"
        DAY_STR(3) = "WED"
        DAY_STR(4) = "THU"
        DAY_STR(5) = "FRI"
        DAY_STR(6) = "SAT"
        DAY_STR(7) = "SUN"

        Month_STR(1) = "JAN"
        Month_STR(2) = "FEB"
        Month_STR(3) = "MAR"
        Month_STR(4) = "APR"
        Month_STR(5) = "MAY"
        Month_STR(6) = "JUN"
        Month_STR(7) = "JUL"
        Month_STR(8) = "AUG"
        Month_STR(9) = "SEP"
        Month_STR(10) = "OCT"
        Month_STR(11) = "NOV"
        Month_STR(12) = "DEC"

        type_street_str(1) = "2-WAY"
        type_street_str(2) = "1-WAY"

        ' TYPE_COUNT codes 2 to 4 are the ones that calc_traffic doubles on street type 1.
        TYPE_COUNT_STR(1) = "2-WAY"
        TYPE_COUNT_STR(2) = "1-WIN"
        TYPE_COUNT_STR(3) = "1-WOU"
        TYPE_COUNT_STR(4) = "OTHER"

    End Sub

End Class
