' Brings the MySQL schema and reference rows of the application up to the newest level this code
' knows for the current Utilities.Model, by running numbered upgrade steps in ascending order. A
' one-row table, BD_VERSION, holds the level reached. The routine reads it once into CurBDVersion.
' Each step runs only while CurBDVersion is below its number, then raises CurBDVersion and writes
' it back. Some steps are limited to Model "JPCST", to "LAGAS", or to anything but "JPCST", and a
' skipped step leaves the counter where it was, so later steps still fire. The True or False
' result of BD.ConsultWithOutAlerts serves as the probe for whether a table or column is already
' there.
Imports System.Data
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' The module holds no fields, so nothing carries over between calls; every call starts again from
''' the number stored in BD_VERSION.
''' </summary>
Module BD_Version_Adjustments


    ''' <summary>
    ''' A second call after a full run changes nothing, because every guard is then false. A "JPCST"
    ''' database ends at 42. A "LAGAS" one also ends at 42, after skipping the JPCST-only step 41.
    ''' Any other model stops at 40, because steps 41 and 42 are both limited by model. A new step
    ''' belongs at the end with a number above 42 and should keep the same pattern: test the level,
    ''' raise CurBDVersion, store it, apply the change.
    ''' </summary>
    Sub AdjustDBfields_to_CurrentDBVersion()
        ' BD Version Update 
        ' Load the current BD version
        '********************************************************
        ' ADJUST YOUR DATA BASE with the needed 
        '********************************************************

        Dim CurBDVersion = 001
        ' Receives the result of BD.QueryView below; only its first row and the BD_VERSION1 column
        ' are read.
        Dim dt00 As DataTable


        ' A True result is taken to mean the table exists, and nothing is done. Any False result
        ' leads to the CREATE branch, whatever made the probe return False.
        If BD.ConsultWithOutAlerts("select BD_VERSION1 from BD_VERSION  limit 1") Then


        Else
            ' A single int column with no key. Every later write is an UPDATE without a WHERE
            ' clause, so the scheme depends on the table holding its one row.
            BD.ConsultWithOutAlerts("CREATE TABLE BD_VERSION( " &
            " 		BD_VERSION1 int NOT NULL)")
            ' A freshly created table starts at 1. Since every guard is "< N", level 1 itself
            ' applies nothing, and step 2 is the first to run.
            BD.QueryInsert("INSERT INTO BD_VERSION VALUES (1)")

        End If

        'Get Current BD version

        CurBDVersion = 0

        ' Precondition: BD_VERSION must contain a row. If it exists but is empty, the Else below
        ' starts at 0 and every applicable step runs. However, the UPDATE statements that store
        ' progress then match no row, so the level is not kept for the next call.
        dt00 = New DataTable
        dt00 = BD.QueryView("SELECT BD_VERSION1 FROM BD_VERSION")
        If dt00.Rows.Count > 0 Then
            ' The first row's value becomes the starting level. For example, a stored 25 passes
            ' over every step up to 25 and begins with step 26.
            CurBDVersion = dt00.Rows(0)("BD_VERSION1")
        Else
            CurBDVersion = 0
        End If


        ' Update BD Version 0000002 
        If CurBDVersion < 2 Then
            ' Steps 2 to 27 store the new number before making their changes. If a run stops
            ' partway through one of them, that step is already recorded and is not repeated on
            ' the next call.
            CurBDVersion = 2
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & CurBDVersion)
            '****************************************************
            If BD.ConsultWithOutAlerts("select ID from REGIONAL_QUERIES  limit 1") Then
            Else

                ' Created only when the probe on REGIONAL_QUERIES.ID returns False. ID has no key
                ' or auto-increment, so the table itself does not enforce unique IDs.
                BD.ConsultWithOutAlerts("CREATE TABLE `REGIONAL_QUERIES` (	 	`ID` INT(11) NULL DEFAULT NULL,	 	`QUERY` LONGTEXT NULL COLLATE 'utf8_general_ci',	 	`Description` CHAR(50) NULL DEFAULT NULL	 	)	 ")


            End If

        End If
        ' Update BD Version 0000003 
        If CurBDVersion < 3 Then
            ' Step 3 runs for every model. Its probe on AREAS.Bounds guards both the new column
            ' and the fill loop, so the loop runs only in the call that adds the column.
            CurBDVersion = 3
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & CurBDVersion)
            ' Change AREAS add a BOUNDS field
            If BD.ConsultWithOutAlerts("select Bounds from AREAS  limit 1") Then
            Else

                ' The POLYGON column is placed after Transparencia and starts as NULL for every
                ' area until the procedure calls below fill it.
                BD.ConsultWithOutAlerts("ALTER TABLE AREAS ADD `BOUNDS` POLYGON NULL DEFAULT NULL AFTER Transparencia")

                ' Catch AREAS (AND NEW CENTER) from outlets
                Dim dt11 As DataTable
                ' Only areas linked to an outlet (OUTL_ID not null and above zero) are selected;
                ' an empty result skips the loop and leaves BOUNDS at NULL.
                dt11 = BD.QueryView("select Area_ID from AREAS where OUTL_ID is not null and OUTL_ID>0")
                For c_row = 0 To dt11.Rows.Count - 1

                    ' Each Area_ID is pasted into the CALL text, and the stored procedure
                    ' Fill_Bounds_Areas runs once per area in the row order QueryView returned.
                    ' With three matching areas, three calls are issued.
                    BD.QueryUpdate("call Fill_Bounds_Areas(" & dt11.Rows(c_row)(0) & ");")
                Next

            End If
        End If

        '*******************************************************
        ' UPDATE VERSION 4 For Clients having many JP splits make each one for each JP flavour
        If CurBDVersion < 4 And Utilities.Model = "JPCST" Then
            ' Step 4 has no existence probes, so the version gate is its only guard, and these
            ' column additions and inserts depend on running once. On a non-"JPCST" database the
            ' step is passed over and CurBDVersion stays at 3, so step 5 below still runs.
            CurBDVersion = 4
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & CurBDVersion)


            ' Change on OUTL add columns PLASTIC_BOTTLE_TEA, GONDOLA_HEIGHT
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL` ADD COLUMN `PLASTIC_BOTTLE_TEA` INT(11) NOT NULL DEFAULT '0' AFTER `TOILETS_CLEANNES_RATE`, ADD COLUMN `GONDOLA_HEIGHT` INT(11) NOT NULL DEFAULT '0' AFTER `PLASTIC_BOTTLE_TEA`;")
            ' Change on OUTL_HISTORIC add columns PLASTIC_BOTTLE_TEA, GONDOLA_HEIGHT
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `PLASTIC_BOTTLE_TEA` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`, ADD COLUMN `GONDOLA_HEIGHT` INT(11) NOT NULL DEFAULT '0' AFTER `PLASTIC_BOTTLE_TEA`;")

            ' Change on OUTL_TAC add columns PLASTIC_BOTTLE_TEA, GONDOLA_HEIGHT
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC` ADD COLUMN `PLASTIC_BOTTLE_TEA` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`, ADD COLUMN `GONDOLA_HEIGHT` INT(11) NOT NULL DEFAULT '0' AFTER `PLASTIC_BOTTLE_TEA`;")

            ' New Translations for Plastic Bottles
            BD.ConsultWithOutAlerts("INSERT INTO `TRANSLATIONS` (`ID`, `TEXTO`, `SPANISH`, `JAPANESE`) VALUES ('1303', 'STANDARD (1350mm)', 'STANDARD (1350mm)', '標準(1350mm)');")
            ' The TRANSLATIONS rows use the fixed IDs 1302 to 1304. The results of these
            ' statements are not checked, so the step records its number whatever they return.
            BD.ConsultWithOutAlerts("INSERT INTO `TRANSLATIONS` (`ID`, `TEXTO`, `SPANISH`, `JAPANESE`) VALUES ('1304', 'HIGH (160mm)', 'HIGH (160mm)', '高い(1600mm)');")
            BD.ConsultWithOutAlerts("INSERT INTO `TRANSLATIONS` (`ID`, `TEXTO`, `SPANISH`, `JAPANESE`) VALUES ('1302', '500ml Plastic Bottle Tea', '500ml Plastic Bottle Tea', '500mlお茶');")
            BD.ConsultWithOutAlerts("UPDATE `TRANSLATIONS` SET `JAPANESE`='淹れたてコーヒー台数' WHERE  TEXTO='Fresh Brewed Coffee';")
            ' Codification for GONDOLA_HEIGHT
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`) VALUES ('GONDOLA_HEIGHT', '0', 'N/A', 'N/A');")
            ' LK codes 0 to 2 in group GONDOLA_HEIGHT give labels to the GONDOLA_HEIGHT column
            ' added above; its default 0 matches the 'N/A' code.
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Japanese`) VALUES ('GONDOLA_HEIGHT', '1', 'Standard (1350mm)', 'Standard (1350mm)', '標準(1350mm)');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Japanese`) VALUES ('GONDOLA_HEIGHT', '2', 'High (1600mm)', 'High (1600mm)', '高い(1600mm)');")

            ' Corrections for New Location Types 
            BD.ConsultWithOutAlerts("UPDATE `LK` SET `Japanese`='通常店舗' WHERE  `LK_GRP_NAME`='PEDESTRIAN_TRAFFIC' AND `BASE_CODE`=0;")
            ' These two updates only change the Japanese label of PEDESTRIAN_TRAFFIC codes 0 and 7
            ' and add no rows.
            BD.ConsultWithOutAlerts("UPDATE  `LK` SET `Japanese`='JR構内や地下内' WHERE  `LK_GRP_NAME`='PEDESTRIAN_TRAFFIC' AND `BASE_CODE`=7;")

        End If


        ' Update BD Version Version 5 Add TACTIC_ID to AREAS
        If CurBDVersion < 5 Then
            ' Step 5 runs for every model. When the probe finds TACTIC_ID already in AREAS, the
            ' step only records its number.
            CurBDVersion = 5
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & CurBDVersion)

            ' Probing with LIMIT 1 keeps the test cheap; only success or failure matters, not the
            ' rows.
            If BD.ConsultWithOutAlerts("select TACTIC_ID from AREAS  limit 1") Then
            Else

                BD.ConsultWithOutAlerts("ALTER TABLE AREAS ADD `TACTIC_ID` INT NULL DEFAULT 0 AFTER OUTL_ID")



            End If
        End If

        ' Update BD Version 7 Add column MAIN_TACTIC_ID on SETTINGS
        If CurBDVersion < 7 Then
            ' Step 7's probe has no LIMIT, but it is used only as an existence test, so the number
            ' of SETTINGS rows does not change the branch taken.
            CurBDVersion = 7
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & CurBDVersion)
            ' Change SETTINGS add a MAIN_TACTIC_ID field
            If BD.ConsultWithOutAlerts("select MAIN_TACTIC_ID from SETTINGS ") Then
            Else

                BD.ConsultWithOutAlerts("ALTER TABLE SETTINGS ADD `MAIN_TACTIC_ID` INT NULL DEFAULT 0 AFTER MARKET_NAME")

            End If
        End If

        ' Update BD Version 8  ( Add A variables segment)
        If CurBDVersion < 8 Then
            ' Step 8 puts Set_VARS after GROUP_BY. Step 36 later places `having` after Set_VARS,
            ' so step 36 depends on this one having run first.
            CurBDVersion = 8
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & CurBDVersion)
            ' Change QUERIES add a Set_VARS field
            If BD.ConsultWithOutAlerts("select Set_VARS from QUERIES ") Then
            Else

                BD.ConsultWithOutAlerts("ALTER TABLE QUERIES ADD `Set_VARS` VARCHAR(2000) NULL DEFAULT 0 AFTER GROUP_BY")


            End If
        End If

        ' JP UPDATE Version 9 ( Add Ice Offering on OutlET , also LOCATION values)
        If CurBDVersion < 9 And Utilities.Model = "JPCST" Then
            ' Step 9 is "JPCST" only and has no probes. Every statement in it, including the value
            ' shifts below, depends on running exactly once.
            CurBDVersion = 9
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & CurBDVersion)
            ' Add LOCATION are based on per location code

            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`) VALUES ('LOCATION', '0', 'N/A', 'N/A', 'N/A');")
            ' LOCATION codes 0 to 5 in LK; the numbers match the values the updates below write
            ' into the new LOCATION columns.
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('LOCATION', '1', 'Shopping', 'Shopping', 'Shopping', 'ショッピングセンター');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('LOCATION', '2', 'Residential', 'Residential', 'Residential', '住宅地');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('LOCATION', '3', 'T-Intersection', 'T-Intersection', 'T-Intersection', 'T字路');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('LOCATION', '4', 'Corner', 'Corner', 'Corner', '角地');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('LOCATION', '5', 'Inside/Other', 'Inside/Other', 'Inside/Other', '角地以外');")

            ' Change on OUTL add column ICE_OFFR , LOCATION
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL` ADD COLUMN `ICE_OFFR` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `ICE_OFFR` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC` ADD COLUMN `ICE_OFFR` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TEMPLATE` ADD COLUMN `ICE_OFFR` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`;")

            ' ICE_OFFR and LOCATION are both added AFTER BREAD_PRODUCTS_RATE. Because LOCATION is
            ' added second, it ends up directly after BREAD_PRODUCTS_RATE, followed by ICE_OFFR,
            ' in all four outlet tables.
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL` ADD COLUMN `LOCATION` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `LOCATION` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC` ADD COLUMN `LOCATION` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TEMPLATE` ADD COLUMN `LOCATION` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`;")

            'update frozen foods offered
            BD.ConsultWithOutAlerts("update OUTL set FROZEN_OFFR=FROZEN_OFFR+1 ")
            ' Together with the OUTL update above, every FROZEN_OFFR value in the four outlet
            ' tables goes up by one (0 becomes 1, 2 becomes 3). Repeating the statements would
            ' shift by two, so only the version gate keeps this to one pass.
            BD.ConsultWithOutAlerts("update OUTL_HISTORIC set FROZEN_OFFR=FROZEN_OFFR+1 ")
            BD.ConsultWithOutAlerts("update OUTL_TAC set FROZEN_OFFR=FROZEN_OFFR+1 ")
            BD.ConsultWithOutAlerts("update OUTL_TEMPLATE set FROZEN_OFFR=FROZEN_OFFR+1 ")

            'update Location 
            BD.ConsultWithOutAlerts("update OUTL set LOCATION=1 where LOCATION_SHOPPING=1")
            ' The separate LOCATION_* flags are folded into one LOCATION code. The updates run in
            ' order 1 to 5, so a row with several flags set keeps the last match: an outlet with
            ' LOCATION_SHOPPING=1 and LOCATION_CORNER=1 ends as 4. A row with no flag set keeps 0.
            BD.ConsultWithOutAlerts("update OUTL set LOCATION=2 where LOCATION_RESIDENTIAL=1")
            BD.ConsultWithOutAlerts("update OUTL set LOCATION=3 where LOCATION_T_INT=1")
            BD.ConsultWithOutAlerts("update OUTL set LOCATION=4 where LOCATION_CORNER=1")
            BD.ConsultWithOutAlerts("update OUTL set LOCATION=5 where LOCATION_INSIDE_OTHER=1")

            ' OUTL_HISTORIC and OUTL_TAC get the same fold. OUTL_TEMPLATE received the column
            ' above but is not folded, so its rows keep LOCATION 0.
            BD.ConsultWithOutAlerts("update OUTL_HISTORIC set LOCATION=1 where LOCATION_SHOPPING=1")
            BD.ConsultWithOutAlerts("update OUTL_HISTORIC set LOCATION=2 where LOCATION_RESIDENTIAL=1")
            BD.ConsultWithOutAlerts("update OUTL_HISTORIC set LOCATION=3 where LOCATION_T_INT=1")
            BD.ConsultWithOutAlerts("update OUTL_HISTORIC set LOCATION=4 where LOCATION_CORNER=1")
            BD.ConsultWithOutAlerts("update OUTL_HISTORIC set LOCATION=5 where LOCATION_INSIDE_OTHER=1")

            BD.ConsultWithOutAlerts("update OUTL_TAC set LOCATION=1 where LOCATION_SHOPPING=1")
            BD.ConsultWithOutAlerts("update OUTL_TAC set LOCATION=2 where LOCATION_RESIDENTIAL=1")
            BD.ConsultWithOutAlerts("update OUTL_TAC set LOCATION=3 where LOCATION_T_INT=1")
            BD.ConsultWithOutAlerts("update OUTL_TAC set LOCATION=4 where LOCATION_CORNER=1")
            BD.ConsultWithOutAlerts("update OUTL_TAC set LOCATION=5 where LOCATION_INSIDE_OTHER=1")


        End If


        ' Update BD Version 14 ( JP UPDATE New Menu items Cst_Expresso_Americano, Cst_FF_Wings)
        If CurBDVersion < 14 And Utilities.Model = "JPCST" Then
            ' For "JPCST", step 14 only records its number; the CST_ columns in the next block are
            ' not created for this model.
            CurBDVersion = 14
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & CurBDVersion)


        End If

        ' Update BD VERSION 14 Make clients default cost fields
        If CurBDVersion < 14 And Utilities.Model <> "JPCST" Then
            ' The two step-14 blocks test opposite Model values, so only one of them applies its
            ' body. Both columns are placed AFTER COMMENTS, and CST_FF_WINGS is added second, so
            ' it sits directly after COMMENTS, ahead of CST_EXPRESSO_AMERICANO.
            CurBDVersion = 14
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & CurBDVersion)
            ' Change on OUTL add column CST_EXPRESSO_AMERICANO
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL` ADD COLUMN `CST_EXPRESSO_AMERICANO` INT(11) NOT NULL DEFAULT '0' AFTER `COMMENTS`;")

            ' Change on OUTL_HISTORIC add column CST_EXPRESSO_AMERICANO
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `CST_EXPRESSO_AMERICANO` INT(11) NOT NULL DEFAULT '0' AFTER `COMMENTS`;")

            ' Change on OUTL_TAC add column CST_EXPRESSO_AMERICANO
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC` ADD COLUMN `CST_EXPRESSO_AMERICANO` INT(11) NOT NULL DEFAULT '0' AFTER `COMMENTS`;")
            ' Change on OUTL_TEMPLATE add column CST_EXPRESSO_AMERICANO
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TEMPLATE` ADD COLUMN `CST_EXPRESSO_AMERICANO` INT(11) NOT NULL DEFAULT '0' AFTER `COMMENTS`;")

            ' Change on OUTL add column CST_FF_WINGS
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL` ADD COLUMN `CST_FF_WINGS` INT(11) NOT NULL DEFAULT '0' AFTER `COMMENTS`;")

            ' Change on OUTL_HISTORIC add column CST_FF_WINGS
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `CST_FF_WINGS` INT(11) NOT NULL DEFAULT '0' AFTER `COMMENTS`;")
            ' Change on OUTL_TAC add column CST_FF_WINGS
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC` ADD COLUMN `CST_FF_WINGS` INT(11) NOT NULL DEFAULT '0' AFTER `COMMENTS`;")
            ' Change on OUTL_TEMPLATE add column CST_FF_WINGS
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TEMPLATE` ADD COLUMN `CST_FF_WINGS` INT(11) NOT NULL DEFAULT '0' AFTER `COMMENTS`;")


        End If

        ' Update BD Version 15 Fix Photos Path
        If CurBDVersion < 15 Then
            ' Step 15 runs for every model.
            CurBDVersion = 15
            ' REPLACE removes every '/var/www/html' inside PHOTOS_UPLOAD_PATH and KML_PATH in all
            ' SETTINGS rows; for example, '/var/www/html/photos' becomes '/photos'. A value
            ' without that text is left as it is, so repeating the statement changes nothing more.
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & CurBDVersion)
            ' Update SETTINGS  PHOTOS_UPLOAD_PATH
            BD.QueryUpdate("UPDATE SETTINGS SET PHOTOS_UPLOAD_PATH=replace(PHOTOS_UPLOAD_PATH,'/var/www/html',''),KML_PATH=replace(KML_PATH,'/var/www/html','')")



        End If


        ' Update BD Version 18  ( Add hotel Restrooms on OUTLETS)
        If CurBDVersion < 18 And Utilities.Model <> "JPCST" Then
            ' Non-"JPCST" only, with no probe. RESTROOMS goes after OUTL_ID in OUTL, OUTL_HISTORIC
            ' and OUTL_TAC, but after COMMENTS in OUTL_TEMPLATE.
            CurBDVersion = 18
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & CurBDVersion)
            'Update Hotels Restaurants
            BD.ConsultWithOutAlerts("ALTER TABLE OUTL ADD COLUMN `RESTROOMS` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `OUTL_ID`;")
            ' Change on OUTL_HISTORIC add column RESTROOMS
            BD.ConsultWithOutAlerts("ALTER TABLE OUTL_HISTORIC	ADD COLUMN `RESTROOMS` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `OUTL_ID`;")
            ' Change on OUTL_TAC add column RESTROOMS
            BD.ConsultWithOutAlerts("ALTER TABLE OUTL_TAC	ADD COLUMN `RESTROOMS` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `OUTL_ID`;")
            ' Change on OUTL_TEMPLATE add column RESTROOMS
            BD.ConsultWithOutAlerts("ALTER TABLE OUTL_TEMPLATE	ADD COLUMN `RESTROOMS` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `COMMENTS`;")


        End If


        ' Update BD Version 19  ( Add Captive customers per zone)
        If CurBDVersion < 19 And Utilities.Model <> "JPCST" Then
            ' Non-"JPCST" only, with no probe; the version gate alone keeps these sixteen ALTER
            ' statements to one pass.
            CurBDVersion = 19
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & CurBDVersion)
            'Add  CAPTIVE CUSTOMERS PER GRID
            BD.ConsultWithOutAlerts("ALTER TABLE OUTL ADD COLUMN `P4_VOL_CAPTIVE` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE OUTL ADD COLUMN `P3_VOL_CAPTIVE` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE OUTL ADD COLUMN `P2_VOL_CAPTIVE` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            ' All four columns are inserted AFTER P1_VOL in reverse order, P4 first, so each new
            ' one pushes the earlier ones right. The final order is P1_VOL, P1_VOL_CAPTIVE,
            ' P2_VOL_CAPTIVE, P3_VOL_CAPTIVE, P4_VOL_CAPTIVE, and the same pattern repeats for
            ' each table below.
            BD.ConsultWithOutAlerts("ALTER TABLE OUTL ADD COLUMN `P1_VOL_CAPTIVE` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `P1_VOL`;")

            BD.ConsultWithOutAlerts("ALTER TABLE OUTL_HISTORIC ADD COLUMN `P4_VOL_CAPTIVE` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE OUTL_HISTORIC ADD COLUMN `P3_VOL_CAPTIVE` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE OUTL_HISTORIC ADD COLUMN `P2_VOL_CAPTIVE` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE OUTL_HISTORIC ADD COLUMN `P1_VOL_CAPTIVE` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `P1_VOL`;")

            BD.ConsultWithOutAlerts("ALTER TABLE OUTL_TAC ADD COLUMN `P4_VOL_CAPTIVE` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE OUTL_TAC ADD COLUMN `P3_VOL_CAPTIVE` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE OUTL_TAC ADD COLUMN `P2_VOL_CAPTIVE` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE OUTL_TAC ADD COLUMN `P1_VOL_CAPTIVE` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `P1_VOL`;")

            BD.ConsultWithOutAlerts("ALTER TABLE OUTL_TEMPLATE ADD COLUMN `P4_VOL_CAPTIVE` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE OUTL_TEMPLATE ADD COLUMN `P3_VOL_CAPTIVE` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE OUTL_TEMPLATE ADD COLUMN `P2_VOL_CAPTIVE` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE OUTL_TEMPLATE ADD COLUMN `P1_VOL_CAPTIVE` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `P1_VOL`;")


        End If

        ' Update BD Version 22 - JP additions
        If CurBDVersion < 22 Then
            ' Step 22 runs for every model, but the defaults and column positions depend on Model.
            ' It has no probes, so its ALTER statements rely on the version gate.
            CurBDVersion = 22
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & CurBDVersion)
            ' Add ROUTING METHOD On Tactic ( Here or OSM)
            If Utilities.Model = "JPCST" Then
                ' For "JPCST", DEFAULT_ROUTING sits after ROUTING with default 'OSM'. The Else
                ' branch places it after AsTheCrowFlies with default 'HERE'. TACTIC.ROUTING_METHOD
                ' follows the same split of defaults.
                BD.ConsultWithOutAlerts(" ALTER TABLE `SETTINGS` ADD COLUMN `DEFAULT_ROUTING` VARCHAR(100) NULL DEFAULT 'OSM' AFTER `ROUTING`")

                BD.ConsultWithOutAlerts("ALTER TABLE TACTIC ADD COLUMN `ROUTING_METHOD` varchar(10)  NOT NULL DEFAULT 'OSM' AFTER `UserID`;")
            Else
                BD.ConsultWithOutAlerts(" ALTER TABLE `SETTINGS` ADD COLUMN `DEFAULT_ROUTING` VARCHAR(100) NULL DEFAULT 'HERE' AFTER `AsTheCrowFlies`")
                BD.ConsultWithOutAlerts("ALTER TABLE TACTIC ADD COLUMN `ROUTING_METHOD` varchar(10)  NOT NULL DEFAULT 'HERE' AFTER `UserID`;")
            End If
            ' Add VOLUME LIMIT On Tactic Settings ( 500 For JP and 300 For COL , make it a setting for future)
            BD.ConsultWithOutAlerts("ALTER TABLE TACTIC ADD COLUMN `VOLUME_LIMIT` INT(10) UNSIGNED NOT NULL DEFAULT '300' AFTER `ROUTING_METHOD`;")

            '(CR) Add HERE Column
            BD.ConsultWithOutAlerts(" ALTER TABLE `CR` ADD COLUMN `HERE` DOUBLE UNSIGNED NULL  AFTER `GM`")
            '(CR) Add OSM Column
            BD.ConsultWithOutAlerts(" ALTER TABLE `CR` ADD COLUMN `OSM` DOUBLE UNSIGNED NULL  AFTER `GM`")


            ' Update BD VERSION 
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & CurBDVersion)
            ' TACTIC_DATE becomes a non-null TIMESTAMP defaulting to CURRENT_TIMESTAMP. Above,
            ' VOLUME_LIMIT is placed after ROUTING_METHOD, so that column must be added first. In
            ' CR, HERE and OSM are both inserted after GM, which leaves the order GM, OSM, HERE.
            BD.ConsultWithOutAlerts("ALTER TABLE `TACTIC` CHANGE COLUMN `TACTIC_DATE` `TACTIC_DATE` TIMESTAMP Not NULL DEFAULT CURRENT_TIMESTAMP AFTER `TACTIC_DESC`;")


            ' Define the Route Analysis Parameters in SETTING
            If Utilities.Model = "JPCST" Then
                ' Rows already present are rewritten to match the model, overriding what the
                ' column defaults gave them.
                BD.QueryUpdate("update SETTINGS set DEFAULT_ROUTING='OSM'")
                ' Define Limits on TACTIC and Default Routing 
                BD.QueryUpdate("  Update TACTIC SET ROUTING_METHOD='OSM'")
                ' Every existing TACTIC row gets 1000 here. The column default declared above
                ' stays 300, so rows inserted later without a value get 300.
                BD.QueryUpdate("update TACTIC set VOLUME_LIMIT=1000")

            Else
                ' Non-"JPCST" rows get 300 and SETTINGS gets 'HERE'. TACTIC.ROUTING_METHOD keeps
                ' the 'HERE' default the ALTER gave it.
                BD.QueryUpdate("update TACTIC set VOLUME_LIMIT=300")
                BD.QueryUpdate("update SETTINGS set DEFAULT_ROUTING='HERE'")


            End If
        End If


        ' Update BD Version 23 Add new Hotel Service Item to COL and JP, since POS offers it 
        If CurBDVersion < 23 And Utilities.Model <> "JPCST" Then
            ' Non-"JPCST" only, with no probe; SERV_HOTEL goes after P1_VOL in all four outlet
            ' tables with default 0.
            CurBDVersion = 23
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & CurBDVersion)
            'Update Hotels Restaurants

            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL` ADD COLUMN `SERV_HOTEL` INT(11) NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `SERV_HOTEL` INT(11) NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC` ADD COLUMN `SERV_HOTEL` INT(11) NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TEMPLATE` ADD COLUMN `SERV_HOTEL` INT(11) NOT NULL DEFAULT '0' AFTER `P1_VOL`;")


        End If

        ' Update BD Version 24 Add new frozen food doors JP UPDATE
        If CurBDVersion < 24 And Utilities.Model = "JPCST" Then
            ' Step 24 is "JPCST" only, and the version gate is its only guard.
            CurBDVersion = 24
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & CurBDVersion)


            ' FROZEN_FOODS_DOORS must exist in all four tables before the CASE updates below fill
            ' it from FREEZER_DOOR_CNT.
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL` ADD COLUMN `FROZEN_FOODS_DOORS` INT(11) NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `FROZEN_FOODS_DOORS` INT(11) NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC` ADD COLUMN `FROZEN_FOODS_DOORS` INT(11) NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TEMPLATE` ADD COLUMN `FROZEN_FOODS_DOORS` INT(11) NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            ' Convert actual FREEZER_DOOR_CNT to the FROZEN FOOD DOOR codes

            BD.ConsultWithOutAlerts("update OUTL set FROZEN_FOODS_DOORS= Case " &
            " When FREEZER_DOOR_CNT =0 Then 1 " &
            " When FREEZER_DOOR_CNT=1 Then 2 " &
            " When FREEZER_DOOR_CNT=2 Then  3 " &
            " When FREEZER_DOOR_CNT=3 Then  4 " &
            " When FREEZER_DOOR_CNT=4 Then  5 " &
            " When FREEZER_DOOR_CNT BETWEEN 5 And 10 Then 6 " &
            " Else 7 End; ")

            ' The same CASE is applied to each of the four tables: 0→1, 1→2, 2→3, 3→4, 4→5, 5 to
            ' 10→6, anything else→7. For example, 7 doors gives 6 and 12 gives 7. A NULL count
            ' matches no WHEN and also gives 7.
            BD.ConsultWithOutAlerts("update OUTL_HISTORIC set FROZEN_FOODS_DOORS= Case " &
            " When FREEZER_DOOR_CNT =0 Then 1 " &
            " When FREEZER_DOOR_CNT=1 Then 2 " &
            " When FREEZER_DOOR_CNT=2 Then  3 " &
            " When FREEZER_DOOR_CNT=3 Then  4 " &
            " When FREEZER_DOOR_CNT=4 Then  5 " &
            " When FREEZER_DOOR_CNT BETWEEN 5 And 10 Then 6 " &
            " Else 7 End; ")

            BD.ConsultWithOutAlerts("update OUTL_TAC set FROZEN_FOODS_DOORS= Case " &
            " When FREEZER_DOOR_CNT =0 Then 1 " &
            " When FREEZER_DOOR_CNT=1 Then 2 " &
            " When FREEZER_DOOR_CNT=2 Then  3 " &
            " When FREEZER_DOOR_CNT=3 Then  4 " &
            " When FREEZER_DOOR_CNT=4 Then  5 " &
            " When FREEZER_DOOR_CNT BETWEEN 5 And 10 Then 6 " &
            " Else 7 End; ")

            BD.ConsultWithOutAlerts("update OUTL_TEMPLATE set FROZEN_FOODS_DOORS= Case " &
            " When FREEZER_DOOR_CNT =0 Then 1 " &
            " When FREEZER_DOOR_CNT=1 Then 2 " &
            " When FREEZER_DOOR_CNT=2 Then  3 " &
            " When FREEZER_DOOR_CNT=3 Then  4 " &
            " When FREEZER_DOOR_CNT=4 Then  5 " &
            " When FREEZER_DOOR_CNT BETWEEN 5 And 10 Then 6 " &
            " Else 7 End; ")

            'Add Not offered to Frozen foods from Codification
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('PROD_FROZEN', '1', 'NOT OFFERED', 'NOT OFFERED', 'NOT OFFERED', '扱いなし');")
            ' PROD_FROZEN codes 1 to 7 label exactly the values the CASE produces; code 1, which
            ' comes from a zero door count, is 'NOT OFFERED'.
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('PROD_FROZEN', '2', '1 OR LESS DOORS', '1 OR LESS DOORS', '1 OR LESS DOORS', '扉1枚以下');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('PROD_FROZEN', '3', '2 DOORS', '2 DOORS', '2 DOORS', '扉2～10枚');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('PROD_FROZEN', '4', '3 DOORS', '3 DOORS', '3 DOORS', '扉3～10枚');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('PROD_FROZEN', '5', '4 DOORS', '4 DOORS', '4 DOORS', '扉4～10枚');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('PROD_FROZEN', '6', '5-10 DOORS', '5-10 DOORS', '5-10 DOORS', '扉5～10枚');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('PROD_FROZEN', '7', '11 OR MORE', '11 OR MORE', '11 OR MORE', '扉11枚以上');")


        End If

        ' Update BD Version 25 Add a field on Tactic to record the run error if any 
        If CurBDVersion < 25 Then
            ' RUN_ERROR goes after VOLUME_LIMIT, a column from step 22; step 26 below writes into
            ' it.
            CurBDVersion = 25
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & CurBDVersion)

            BD.ConsultWithOutAlerts("ALTER TABLE `TACTIC` ADD COLUMN `RUN_ERROR` VARCHAR(150) NOT NULL DEFAULT '' AFTER `VOLUME_LIMIT`;")

        End If

        ' Update BD Version 26 Change on TACTIC to identify the source migrating the Tactic. 
        If CurBDVersion < 26 Then
            ' Step 26 first blanks RUN_ERROR for every tactic, so that after it only the two
            ' messages below can be present.
            CurBDVersion = 26
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & CurBDVersion)

            ' Add Run Error Message segment
            BD.ConsultWithOutAlerts("Update TACTIC SET RUN_ERROR=''")



            ' Marks a tactic when any of its CR rows joins two different outlets, has ORIG_CR or
            ' ATCF below 5 and a positive TACTIC_ID, has CONV_RATE equal to ORIG_CR, and has no
            ' OVR_CR. A NULL CONV_RATE never equals ORIG_CR, so those rows are left to the next
            ' update.
            BD.ConsultWithOutAlerts("Update TACTIC SET RUN_ERROR='It seems like some sites kept ATCF routing'  " &
          " WHERE TACTIC_ID In (Select  TACTIC_ID From CR  " &
          " Where FR_OUTL_ID <> TO_OUTL_ID and (ORIG_CR<5 or ATCF <5)" &
          " And TACTIC_ID > 0 And (CONV_RATE = ORIG_CR And OVR_CR Is NULL)  GROUP BY TACTIC_ID) ")


            ' Matches CR rows where CONV_RATE and OVR_CR are both NULL. It runs second, so a
            ' tactic with rows of both kinds ends up with this message.
            BD.ConsultWithOutAlerts(" Update TACTIC SET RUN_ERROR='It seems like some sites didnt route properly' " &
                   " WHERE TACTIC_ID In (Select  TACTIC_ID From CR  " &
                   " Where FR_OUTL_ID <> TO_OUTL_ID and (ORIG_CR<5 or ATCF <5) " &
                   " And TACTIC_ID > 0 And (CONV_RATE Is NULL And OVR_CR Is NULL)  GROUP BY TACTIC_ID) ")


        End If

        ' CREATE BOUNDARY TABLE In this version we are going to separate the boundary table 
        'from the boundaries table , each boundary will get their own boundary table 
        If CurBDVersion < 27 Then
            ' Step 27 runs for every model; the CREATE has no IF NOT EXISTS, so the version gate
            ' alone keeps it to one pass.
            CurBDVersion = 27
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & CurBDVersion)

            ' A MyISAM table with SeqNum as the auto-increment primary key and Lat/Lon stored as
            ' FLOAT(15,6).
            BD.ConsultWithOutAlerts("CREATE TABLE `BOUNDARY` ( " &
              " `SeqNum` INT(11) NOT NULL AUTO_INCREMENT, " &
               " `Lat` FLOAT(15,6) NULL DEFAULT NULL, " &
               " `Lon` FLOAT(15,6) NULL Default NULL, " &
               " PRIMARY KEY (`SeqNum`)" &
               ") " &
               " COLLATE ='utf8_general_ci' " &
               " ENGINE = MyISAM " &
               " ROW_FORMAT = FIXED " &
               " AUTO_INCREMENT = 1")

            ' SeqNum is copied explicitly, so each BOUNDARY row keeps the sequence number it had
            ' in BOUNDARIES. BOUNDARIES itself is left in place.
            BD.ConsultWithOutAlerts("INSERT INTO BOUNDARY(Lat, lon,SeqNum)  SELECT Lat, lon,SeqNum FROM BOUNDARIES")

        End If
        ' Update BD Version 28 Add QC_ERRORS IN TACTIC_OUTLET to store how many records rise up to the days travel specifications 
        If CurBDVersion < 28 Then
            ' From step 28 on, the level is stored after the change, so a step interrupted midway
            ' is tried again on the next call.
            CurBDVersion = 28

            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC` ADD COLUMN `QC_ERRORS` int  NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            ' QC_ERRORS was added to OUTL_TAC only, after P1_VOL, with default 0.
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & CurBDVersion)
        End If
        ' Update BD Version 29 Add MIGRATE_TACTIC_FROM in Settings
        If CurBDVersion < 29 Then
            CurBDVersion = 29

            ' MIGRATE_TACTIC_FROM defaults to '' and sits after MARKET_NAME in SETTINGS.
            BD.ConsultWithOutAlerts("ALTER TABLE `SETTINGS`	ADD COLUMN `MIGRATE_TACTIC_FROM` VARCHAR(60) Not NULL DEFAULT '' AFTER `MARKET_NAME`;")
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & CurBDVersion)
        End If
        ' Update BD Version 30 Change on Areas Transparency default to 128 
        If CurBDVersion < 30 Then
            CurBDVersion = 30
            ' Only the default changes to 128; the existing values are adjusted by the next
            ' statement.
            BD.ConsultWithOutAlerts("ALTER TABLE `AREAS` CHANGE COLUMN `Transparencia` `Transparencia` INT(11) NOT NULL DEFAULT '128' AFTER `LEVEL2`;")
            ' Rows holding 40 or 0 become 128, and any other value is kept; for example, 200 stays
            ' 200.
            BD.ConsultWithOutAlerts(" Update AREAS SET Transparencia=128 where  Transparencia=40 or Transparencia=0 ")
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & CurBDVersion)
        End If
        ' Update BD Version 31 # Make Override Description Free text on CR table
        If CurBDVersion < 31 Then
            CurBDVersion = 31
            ' OVR_Description becomes a nullable VARCHAR(150) positioned after ATCF.
            BD.ConsultWithOutAlerts("ALTER TABLE `CR` CHANGE COLUMN `OVR_Description` `OVR_Description` VARCHAR(150) NULL DEFAULT NULL AFTER `ATCF`;")
            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & CurBDVersion)

        End If


        ' Update BD Version 32 # Add the Field Tactic_ID to Demand table to store
        ' demand for safety on Areas
        If CurBDVersion < 32 Then
            CurBDVersion = 32

            ' Existing rows of D get NULL in the new TACTIC_ID column, which is placed after
            ' DMD_ID.
            BD.ConsultWithOutAlerts(" ALTER TABLE `D` " &
            "	ADD COLUMN `TACTIC_ID` INT(11) NULL DEFAULT NULL AFTER `DMD_ID`;")
            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & CurBDVersion)

        End If

        ' UPDATE BD VERSION 33 # Delete AREAS_D table
        If CurBDVersion < 33 Then
            CurBDVersion = 33

            ' The result of the DROP is not checked, and the level is stored afterwards either
            ' way.
            BD.ConsultWithOutAlerts("DROP TABLE AREAS_D;")
            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & CurBDVersion)

        End If
        ' UPDATE BD VERSION 34 # ADD FOR_TACTIC COLUMN
        If CurBDVersion < 34 Then
            CurBDVersion = 34

            ' Both TEMPLATES columns are added in one ALTER; Area_RO is placed after For_Tactics,
            ' which the same statement creates.
            BD.ConsultWithOutAlerts("ALTER TABLE `TEMPLATES` ADD COLUMN `For_Tactics` INT(11) NULL DEFAULT NULL AFTER `New_tactica`, ADD COLUMN `Area_RO` VARCHAR(100) NULL DEFAULT NULL AFTER `For_Tactics`;")
            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & CurBDVersion)

        End If
        '  UPDATE BD VERSION 36 # ADD "HAVING" column to Quey Table 
        If CurBDVersion < 36 Then
            CurBDVersion = 36

            ' `having` is placed after Set_VARS from step 8, with default ''.
            BD.ConsultWithOutAlerts("ALTER TABLE `QUERIES` ADD COLUMN `having` VARCHAR(2000) NULL DEFAULT '' AFTER `Set_VARS`;")
            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & CurBDVersion)

        End If

        'UPDATE BD VERSION 37 # Add CLIENT_ID to VVSR_TAC Records
        If CurBDVersion < 37 Then
            ' Step 37 runs for every model, and the probe on VVSR_TAC.Client_ID decides whether
            ' the column is added and filled.
            CurBDVersion = 37
            'Check if VVSR tables need el field Transfer ID
            If BD.ConsultWithOutAlerts("select Client_ID from VVSR_TAC") Then
            Else
                BD.ConsultWithOutAlerts("ALTER TABLE `VVSR_TAC`	ADD COLUMN `CLIENT_ID` varchar(50)  NULL DEFAULT '' AFTER `Ref_Prod`;")

                ' The back-fill copies CLIENT_ID from OUTL through an inner join on OUTL_ID, so
                ' VVSR_TAC rows whose outlet is not in OUTL keep the default ''.
                BD.ConsultWithOutAlerts("update VVSR_TAC INNER JOIN OUTL ON OUTL.OUTL_ID = VVSR_TAC.OUTL_ID SET VVSR_TAC.Client_ID= OUTL.CLIENT_ID;")
            End If

            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & CurBDVersion)

        End If

        'UPDATE BD VERSION 38 Add First New Jamaica fields
        If CurBDVersion < 38 Then
            ' SERV_FARMACY goes after SERV_RESTAURANT in four tables with default 0 and no probe,
            ' for every model.
            CurBDVersion = 38
            'Add OUTL fields New Pharmacy

            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL` ADD COLUMN `SERV_FARMACY` INT(11) NOT NULL DEFAULT '0' AFTER `SERV_RESTAURANT`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `SERV_FARMACY` INT(11) NOT NULL DEFAULT '0' AFTER `SERV_RESTAURANT`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC` ADD COLUMN `SERV_FARMACY` INT(11) NOT NULL DEFAULT '0' AFTER `SERV_RESTAURANT`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TEMPLATE` ADD COLUMN `SERV_FARMACY` INT(11) NOT NULL DEFAULT '0' AFTER `SERV_RESTAURANT`;")

            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & CurBDVersion)

        End If

        'UPDATE BD VERSION 40 ADD FORECOURT LAYOUT codification for PERU and JMK
        If CurBDVersion < 40 And Utilities.Model <> "JPCST" Then
            ' Step 40 is passed over for "JPCST", whose level then stays at 38 until step 41.
            CurBDVersion = 40
            ' Add condification if needed
            If BD.QueryView("select count(*) from LK where LK_GRP_NAME like 'FORECOURT_LAYOUT' ").Rows(0).Item(0) = 0 Then

                BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`) VALUES ('FORECOURT_LAYOUT', '0', 'N/A', 'N/A', 'N/A');")
                BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`) VALUES ('FORECOURT_LAYOUT', '1', 'Otro', 'Other', 'Otro');")
                BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`) VALUES ('FORECOURT_LAYOUT', '2', 'Four Square', '4-6 Square', '4-6 Square');")
                BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`) VALUES ('FORECOURT_LAYOUT', '3', 'Peaje', 'Starting Gate', 'Peaje');")

            End If

            ' The level is stored even when the codes were already present.
            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & CurBDVersion)

        End If

        'UPDATE BD VERSION 41 ADD Client_ANS and CLIENT_ID COLUMNS FOR JAPAN

        If CurBDVersion < 41 And Utilities.Model = "JPCST" Then
            ' "JPCST" only. Each probe guards its own set of columns, so a database that already
            ' has some of them receives only the rest.
            CurBDVersion = 41
            If BD.ConsultWithOutAlerts("select Client_ANS from OUTL LIMIT 1") Then
            Else
                ' Only OUTL is probed, yet the column is added to OUTL, OUTL_TAC and OUTL_HISTORIC
                ' together, so the three tables are expected to move in step.
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL`	ADD COLUMN `Client_ANS` varchar(50)  NULL DEFAULT '' AFTER `CLNT_OUTL_ID`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC`	ADD COLUMN `Client_ANS` varchar(50)  NULL DEFAULT '' AFTER `CLNT_OUTL_ID`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `Client_ANS` varchar(50)  NULL DEFAULT '' AFTER `CLNT_OUTL_ID`;")
            End If


            'Check if VVSR tables need el field Transfer ID
            If BD.ConsultWithOutAlerts("select Client_ID from VVSR LIMIT 1") Then
            Else
                BD.ConsultWithOutAlerts("ALTER TABLE `VVSR`	ADD COLUMN `CLIENT_ID` varchar(50)  NULL DEFAULT '' AFTER `Ref_Prod`;")
            End If

            ' This is the same test and back-fill as in step 37; on a database that already passed
            ' step 37, the probe succeeds and nothing is done.
            If BD.ConsultWithOutAlerts("select Client_ID from VVSR_TAC LIMIT 1") Then
            Else
                BD.ConsultWithOutAlerts("ALTER TABLE `VVSR_TAC`	ADD COLUMN `CLIENT_ID` varchar(50)  NULL DEFAULT '' AFTER `Ref_Prod`;")

                BD.ConsultWithOutAlerts("update VVSR_TAC INNER JOIN OUTL ON OUTL.OUTL_ID = VVSR_TAC.OUTL_ID SET VVSR_TAC.Client_ID= OUTL.CLIENT_ID;")
            End If

            ' The CLIENT_ID columns of the outlet tables follow the same single probe on OUTL as
            ' Client_ANS above.
            If BD.ConsultWithOutAlerts("select Client_ID from OUTL LIMIT 1") Then
            Else
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL`	ADD COLUMN `CLIENT_ID` varchar(50)  NULL DEFAULT '' AFTER `CLNT_OUTL_ID`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC`	ADD COLUMN `CLIENT_ID` varchar(50)  NULL DEFAULT '' AFTER `CLNT_OUTL_ID`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `CLIENT_ID` varchar(50)  NULL DEFAULT '' AFTER `CLNT_OUTL_ID`;")
            End If


            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & CurBDVersion)

        End If

        ' Update BD VERSION 42 FOR LATIN AMERICAN
        If CurBDVersion < 42 And Utilities.Model = "LAGAS" Then
            'Pizza Updata
            CurBDVersion = 42
            ' "LAGAS" branch. Only CST_PIZZA is probed, and a False result adds the whole set of
            ' CST_ columns plus the Pedestrian_RATE codes.
            If BD.ConsultWithOutAlerts("select CST_PIZZA from OUTL LIMIT 1") Then
            Else
                ' Each column is placed AFTER the one added just before it, so these statements
                ' must keep their order. The resulting layout is CST_PRICE_RATE,
                ' CST_FF_PREPARED_ONSITE, CST_PIZZA, CST_BURGERS, CST_SANDWICH, CST_HOT_DOGS,
                ' CST_LOCAL_FOOD, CST_OTHER, CST_OTHER_NON_FOOD, CST_UTILITY_PAYMENT.
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL`	ADD COLUMN `CST_FF_PREPARED_ONSITE` SMALLINT(6)  NULL DEFAULT '0' AFTER `CST_PRICE_RATE`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC`	ADD COLUMN `CST_FF_PREPARED_ONSITE` SMALLINT(6)  NULL DEFAULT '0' AFTER `CST_PRICE_RATE`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `CST_FF_PREPARED_ONSITE` SMALLINT(6)  NULL DEFAULT '0' AFTER `CST_PRICE_RATE`;")

                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL`	ADD COLUMN `CST_PIZZA` SMALLINT(6)  NULL DEFAULT '0' AFTER `CST_FF_PREPARED_ONSITE`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC`	ADD COLUMN `CST_PIZZA` SMALLINT(6)  NULL DEFAULT '0' AFTER `CST_FF_PREPARED_ONSITE`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `CST_PIZZA` SMALLINT(6)  NULL DEFAULT '0' AFTER `CST_FF_PREPARED_ONSITE`;")

                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL`	ADD COLUMN `CST_BURGERS` SMALLINT(6)  NULL DEFAULT '0' AFTER `CST_PIZZA`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC`	ADD COLUMN `CST_BURGERS` SMALLINT(6)  NULL DEFAULT '0' AFTER `CST_PIZZA`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `CST_BURGERS` SMALLINT(6)  NULL DEFAULT '0' AFTER `CST_PIZZA`;")

                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL`	ADD COLUMN `CST_SANDWICH` SMALLINT(6)  NULL DEFAULT '0' AFTER `CST_BURGERS`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC`	ADD COLUMN `CST_SANDWICH` SMALLINT(6)  NULL DEFAULT '0' AFTER `CST_BURGERS`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `CST_SANDWICH` SMALLINT(6)  NULL DEFAULT '0' AFTER `CST_BURGERS`;")

                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL`	ADD COLUMN `CST_HOT_DOGS` SMALLINT(6)  NULL DEFAULT '0' AFTER `CST_SANDWICH`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC`	ADD COLUMN `CST_HOT_DOGS` SMALLINT(6)  NULL DEFAULT '0' AFTER `CST_SANDWICH`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `CST_HOT_DOGS` SMALLINT(6)  NULL DEFAULT '0' AFTER `CST_SANDWICH`;")

                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL`	ADD COLUMN `CST_LOCAL_FOOD` SMALLINT(6)  NULL DEFAULT '0' AFTER `CST_HOT_DOGS`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC`	ADD COLUMN `CST_LOCAL_FOOD` SMALLINT(6)  NULL DEFAULT '0' AFTER `CST_HOT_DOGS`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `CST_LOCAL_FOOD` SMALLINT(6)  NULL DEFAULT '0' AFTER `CST_HOT_DOGS`;")

                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL`	ADD COLUMN `CST_OTHER` SMALLINT(6)  NULL DEFAULT '0' AFTER `CST_LOCAL_FOOD`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC`	ADD COLUMN `CST_OTHER` SMALLINT(6)  NULL DEFAULT '0' AFTER `CST_LOCAL_FOOD`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `CST_OTHER` SMALLINT(6)  NULL DEFAULT '0' AFTER `CST_LOCAL_FOOD`;")

                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL`	ADD COLUMN `CST_OTHER_NON_FOOD` SMALLINT(6)  NULL DEFAULT '0' AFTER `CST_OTHER`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC`	ADD COLUMN `CST_OTHER_NON_FOOD` SMALLINT(6)  NULL DEFAULT '0' AFTER `CST_OTHER`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `CST_OTHER_NON_FOOD` SMALLINT(6)  NULL DEFAULT '0' AFTER `CST_OTHER`;")

                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL`	ADD COLUMN `CST_UTILITY_PAYMENT` SMALLINT(6)  NULL DEFAULT '0' AFTER `CST_OTHER_NON_FOOD`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC`	ADD COLUMN `CST_UTILITY_PAYMENT` SMALLINT(6)  NULL DEFAULT '0' AFTER `CST_OTHER_NON_FOOD`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `CST_UTILITY_PAYMENT` SMALLINT(6)  NULL DEFAULT '0' AFTER `CST_OTHER_NON_FOOD`;")

                'Add Pedestrian Rates
                BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`) VALUES ('Pedestrian_RATE', '0', 'N/A', 'N/A', 'N/A');")
                ' Pedestrian_RATE codes 0 to 7, with 0 as 'N/A'. They share the CST_PIZZA probe,
                ' so they are inserted only in the same pass as the columns.
                BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`) VALUES ('Pedestrian_RATE', '1', 'Negative Impact', 'Negative Impact', 'Negative Impact');")
                BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`) VALUES ('Pedestrian_RATE', '2', 'Some Negative Impact', 'Some Negative Impact', 'Some Negative Impact');")
                BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`) VALUES ('Pedestrian_RATE', '3', 'None', 'None', 'Sin tráfico peatonal');")
                BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`) VALUES ('Pedestrian_RATE', '4', 'Residential Support', 'Residential Support', 'Algún tráfico peatonal');")
                BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`) VALUES ('Pedestrian_RATE', '5', 'RS + 1 Traff Gen', 'RS + 1 Traff Gen', 'TP + 1 Gen Tráfico');")
                BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`) VALUES ('Pedestrian_RATE', '6', 'RS + 2 Traff Gen', 'RS + 2 Traff Gen', 'TP + 2 Gen Tráfico');")
                BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`) VALUES ('Pedestrian_RATE', '7', 'RS + 3 Traff Gen', 'RS + 3 Traff Gen', 'TP + 3 Gen Tráfico');")

            End If


            'Check if VOL_UNIT is on PRODS
            If BD.ConsultWithOutAlerts("Select VOL_UNIT from PRODS LIMIT 1") Then
            Else
                ' VOL_UNIT defaults to '', and only Ref_Prod 1, 2 and 3 get a unit: 3 becomes
                ' 'US$', and 1 and 2 become 'GALLON'. Any other product keeps ''.
                BD.ConsultWithOutAlerts("ALTER TABLE `PRODS` ADD COLUMN `VOL_UNIT` VARCHAR(10)  NULL DEFAULT '' AFTER `CLOSED_PROD`;")
                ' Change Cig to Dollars
                BD.ConsultWithOutAlerts("UPDATE `PRODS` Set `VOL_UNIT`='US$' WHERE  `Ref_Prod`=3;")
                'Change Vodka and beer to GALLON
                BD.ConsultWithOutAlerts("UPDATE `PRODS` Set `VOL_UNIT`='GALLON' WHERE  `Ref_Prod`=2;")
                BD.ConsultWithOutAlerts("UPDATE `PRODS` Set `VOL_UNIT`='GALLON' WHERE  `Ref_Prod`=1;")
            End If

            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & CurBDVersion)
        ElseIf CurBDVersion < 42 And Utilities.Model = "JPCST" Then
            ' The ElseIf is reached only when the "LAGAS" guard is false. A model other than
            ' "LAGAS" or "JPCST" matches neither branch, so its level stays below 42.
            CurBDVersion = 42

            If BD.ConsultWithOutAlerts("select VOL_UNIT from PRODS LIMIT 1") Then
            Else
                ' For "JPCST", every PRODS row receives '¥' through one UPDATE with no WHERE
                ' clause.
                BD.ConsultWithOutAlerts("ALTER TABLE `PRODS` ADD COLUMN `VOL_UNIT` VARCHAR(10)  NULL DEFAULT '' AFTER `CLOSED_PROD`;")
                'Change Volume Unit = ¥ for all Japan products 
                BD.ConsultWithOutAlerts("UPDATE `PRODS` Set `VOL_UNIT`='¥' ;")
            End If
            ' Stored last, after the VOL_UNIT check, like every step from 28 on.
            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & CurBDVersion)

        End If
    End Sub

End Module
