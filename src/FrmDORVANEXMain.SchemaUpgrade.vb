' Brings the database schema and lookup data up to the current level by running numbered upgrade
' steps in ascending order, tracked by one integer stored in the BD_VERSION table. checkNewFields1
' makes sure that table exists, reads the stored number, then runs each block whose number is
' above it; the block raises the local number, writes it back to BD_VERSION and issues its ALTER,
' INSERT or UPDATE statements through BD. Some steps run only when Utilities.Model equals "JPCST"
' and others only when it differs, so the two kinds of database follow different step sequences
' and finish on different numbers. A few steps probe for a column with a SELECT and alter the
' table only when that probe fails; the rest rely on the version number alone to keep from running
' twice.
Partial Public Class FrmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    ''' <summary>
    ''' Worked sequence for a new database, which starts at 1: a non-JPCST model runs 2, 3, 5, 7, 8,
    ''' 14, 15, 18, 19, 22, 23, 25 to 38 and 40, ending at 40; a JPCST model runs 2, 3, 4, 5, 7, 8,
    ''' 9, 14, 15, 22, 24, 25 to 38 and 41, ending at 41. Numbers 6, 10 to 13, 16, 17, 20, 21, 35
    ''' and 39 have no block of their own.
    ''' </summary>
    Public Sub checkNewFields1()
        ' The code treats a True result from ConsultWithOutAlerts as the SELECT succeeding. If the
        ' probe fails, the table is taken to be missing and is created with a single row holding
        ' version 1.
        If BD.ConsultWithOutAlerts("select BD_VERSION1 from BD_VERSION  limit 1") Then

        Else
            BD.ConsultWithOutAlerts("CREATE TABLE BD_VERSION(  		BD_VERSION1 int NOT NULL)")
            BD.QueryInsert("INSERT INTO BD_VERSION VALUES (1)")

        End If
        ' Every block below compares against this local copy and also raises it. Later conditions
        ' therefore see the number reached so far in this call, not only the value that was stored
        ' when the call began.
        Dim BD_VERSION As Integer = 0
        Dim DT_VERSION As New DataTable
        DT_VERSION = BD.QueryView("SELECT BD_VERSION1 FROM BD_VERSION")
        ' An empty BD_VERSION table counts as version 0. Every step whose model condition holds
        ' then applies.
        If DT_VERSION.Rows.Count > 0 Then
            ' Item returns an Object, which is converted to Integer implicitly when it is
            ' assigned.
            BD_VERSION = DT_VERSION.Rows(0).Item("BD_VERSION1")

        Else
            BD_VERSION = 0
        End If
        ' Each step follows the same shape: test the number, raise it, persist it, then change the
        ' schema. The UPDATE has no WHERE clause, so it rewrites every row of the one-row version
        ' table.
        If BD_VERSION < 2 Then
            BD_VERSION = 2
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & BD_VERSION)
            ' The probe selects a column from the table. A failure is read as the table being
            ' absent, and only then is the table created.
            If BD.ConsultWithOutAlerts("select ID from REGIONAL_QUERIES  limit 1") Then

            Else
                BD.ConsultWithOutAlerts("CREATE TABLE `REGIONAL_QUERIES` (	 	`ID` INT(11) NULL DEFAULT NULL,	 	`QUERY` LONGTEXT NULL COLLATE 'utf8_general_ci',	 	`Description` CHAR(50) NULL DEFAULT NULL	 	)	 ")

            End If
        End If

        ' In this step the probe is on the column rather than the table, so a database that
        ' already has BOUNDS keeps its existing polygons and the backfill loop is skipped.
        If BD_VERSION < 3 Then
            BD_VERSION = 3
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & BD_VERSION)
            If BD.ConsultWithOutAlerts("select Bounds from AREAS  limit 1") Then

            Else
                BD.ConsultWithOutAlerts("ALTER TABLE AREAS ADD `BOUNDS` POLYGON NULL DEFAULT NULL AFTER Transparencia")
                ' Only areas with a positive OUTL_ID get their bounds filled. Every other area
                ' keeps the column default of NULL.
                Dim DT As DataTable = BD.QueryView("select Area_ID from AREAS where OUTL_ID is not null and OUTL_ID>0")
                For row As Integer = 0 To DT.Rows.Count - 1
                    ' The stored procedure runs once per area, and the area id is concatenated
                    ' into the CALL text. The number of round trips therefore grows with the
                    ' number of matching areas.
                    BD.QueryUpdate("call Fill_Bounds_Areas(" & DT.Rows(row).Item(0) & ");")
                Next
            End If
        End If
        ' `And` evaluates both operands, so the model is read even when the version test already
        ' fails. When the model is not JPCST this step is skipped and the stored number stays at 3
        ' until step 5 raises it.
        If BD_VERSION < 4 And Utilities.Model = "JPCST" Then
            BD_VERSION = 4
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & BD_VERSION)

            ' The two ADD COLUMN clauses run in order within one statement. That lets
            ' GONDOLA_HEIGHT be placed AFTER PLASTIC_BOTTLE_TEA, which was added by the clause
            ' before it.
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL` ADD COLUMN `PLASTIC_BOTTLE_TEA` INT(11) NOT NULL DEFAULT '0' AFTER `TOILETS_CLEANNES_RATE`, ADD COLUMN `GONDOLA_HEIGHT` INT(11) NOT NULL DEFAULT '0' AFTER `PLASTIC_BOTTLE_TEA`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `PLASTIC_BOTTLE_TEA` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`, ADD COLUMN `GONDOLA_HEIGHT` INT(11) NOT NULL DEFAULT '0' AFTER `PLASTIC_BOTTLE_TEA`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC` ADD COLUMN `PLASTIC_BOTTLE_TEA` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`, ADD COLUMN `GONDOLA_HEIGHT` INT(11) NOT NULL DEFAULT '0' AFTER `PLASTIC_BOTTLE_TEA`;")


            ' These translation rows are inserted with explicit IDs 1302 to 1304, and they only
            ' exist on databases that pass through this step.
            BD.ConsultWithOutAlerts("INSERT INTO `TRANSLATIONS` (`ID`, `TEXTO`, `SPANISH`, `JAPANESE`) VALUES ('1303', 'STANDARD (1350mm)', 'STANDARD (1350mm)', '標準(1350mm)');")
            BD.ConsultWithOutAlerts("INSERT INTO `TRANSLATIONS` (`ID`, `TEXTO`, `SPANISH`, `JAPANESE`) VALUES ('1304', 'HIGH (160mm)', 'HIGH (160mm)', '高い(1600mm)');")
            BD.ConsultWithOutAlerts("INSERT INTO `TRANSLATIONS` (`ID`, `TEXTO`, `SPANISH`, `JAPANESE`) VALUES ('1302', '500ml Plastic Bottle Tea', '500ml Plastic Bottle Tea', '500mlお茶');")

            BD.ConsultWithOutAlerts("UPDATE `TRANSLATIONS` SET `JAPANESE`='淹れたてコーヒー台数' WHERE  TEXTO='Fresh Brewed Coffee';")

            ' The new GONDOLA_HEIGHT columns default to 0, which is the BASE_CODE of the N/A row,
            ' so existing outlets resolve to N/A in this lookup group.
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`) VALUES ('GONDOLA_HEIGHT', '0', 'N/A', 'N/A');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Japanese`) VALUES ('GONDOLA_HEIGHT', '1', 'Standard (1350mm)', 'Standard (1350mm)', '標準(1350mm)');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Japanese`) VALUES ('GONDOLA_HEIGHT', '2', 'High (1600mm)', 'High (1600mm)', '高い(1600mm)');")

            BD.ConsultWithOutAlerts("UPDATE `LK` SET `Japanese`='通常店舗' WHERE  `LK_GRP_NAME`='PEDESTRIAN_TRAFFIC' AND `BASE_CODE`=0;")
            BD.ConsultWithOutAlerts("UPDATE  `LK` SET `Japanese`='JR構内や地下内' WHERE  `LK_GRP_NAME`='PEDESTRIAN_TRAFFIC' AND `BASE_CODE`=7;")
        End If
        ' This step and steps 7 and 8 probe for the column before adding it, so they only alter
        ' tables that lack it.
        If BD_VERSION < 5 Then
            BD_VERSION = 5
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & BD_VERSION)
            If BD.ConsultWithOutAlerts("select TACTIC_ID from AREAS  limit 1") Then

            Else
                BD.ConsultWithOutAlerts("ALTER TABLE AREAS ADD `TACTIC_ID` INT NULL DEFAULT 0 AFTER OUTL_ID")
            End If
        End If
        If BD_VERSION < 7 Then
            BD_VERSION = 7
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & BD_VERSION)
            If BD.ConsultWithOutAlerts("select MAIN_TACTIC_ID from SETTINGS ") Then

            Else
                BD.ConsultWithOutAlerts("ALTER TABLE SETTINGS ADD `MAIN_TACTIC_ID` INT NULL DEFAULT 0 AFTER MARKET_NAME")
            End If

        End If
        If BD_VERSION < 8 Then
            BD_VERSION = 8
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & BD_VERSION)
            If BD.ConsultWithOutAlerts("select Set_VARS from QUERIES ") Then

            Else
                BD.ConsultWithOutAlerts("ALTER TABLE QUERIES ADD `Set_VARS` VARCHAR(2000) NULL DEFAULT 0 AFTER GROUP_BY")
            End If

        End If
        ' Step 9 adds a single LOCATION code column alongside the older one-flag-per-location
        ' columns and fills it from them, using the LK codes inserted just below.
        If BD_VERSION < 9 And Utilities.Model = "JPCST" Then
            BD_VERSION = 9
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & BD_VERSION)
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`) VALUES ('LOCATION', '0', 'N/A', 'N/A', 'N/A');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('LOCATION', '1', 'Shopping', 'Shopping', 'Shopping', 'ショッピングセンター');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('LOCATION', '2', 'Residential', 'Residential', 'Residential', '住宅地');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('LOCATION', '3', 'T-Intersection', 'T-Intersection', 'T-Intersection', 'T字路');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('LOCATION', '4', 'Corner', 'Corner', 'Corner', '角地');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('LOCATION', '5', 'Inside/Other', 'Inside/Other', 'Inside/Other', '角地以外');")

            ' ICE_OFFR and LOCATION are both placed AFTER BREAD_PRODUCTS_RATE. Because LOCATION is
            ' added second, the resulting order is BREAD_PRODUCTS_RATE, LOCATION, ICE_OFFR.
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL` ADD COLUMN `ICE_OFFR` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `ICE_OFFR` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC` ADD COLUMN `ICE_OFFR` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TEMPLATE` ADD COLUMN `ICE_OFFR` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`;")


            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL` ADD COLUMN `LOCATION` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `LOCATION` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC` ADD COLUMN `LOCATION` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TEMPLATE` ADD COLUMN `LOCATION` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`;")


            ' Every existing FROZEN_OFFR value is raised by one in all four tables, so 0 becomes 1
            ' and 2 becomes 3. Running it again would shift the values a second time, and only the
            ' version number prevents that.
            BD.ConsultWithOutAlerts("update OUTL set FROZEN_OFFR=FROZEN_OFFR+1 ")
            BD.ConsultWithOutAlerts("update OUTL_HISTORIC set FROZEN_OFFR=FROZEN_OFFR+1 ")
            BD.ConsultWithOutAlerts("update OUTL_TAC set FROZEN_OFFR=FROZEN_OFFR+1 ")
            BD.ConsultWithOutAlerts("update OUTL_TEMPLATE set FROZEN_OFFR=FROZEN_OFFR+1 ")

            ' The flags are mapped in code order 1 to 5, so the last matching update wins. For
            ' example, a row with both LOCATION_SHOPPING=1 and LOCATION_CORNER=1 ends with
            ' LOCATION=4. Rows with no flag set keep the default 0, the N/A code. OUTL_TEMPLATE
            ' gets the column but no mapping, so it stays 0.
            BD.ConsultWithOutAlerts("update OUTL set LOCATION=1 where LOCATION_SHOPPING=1")
            BD.ConsultWithOutAlerts("update OUTL set LOCATION=2 where LOCATION_RESIDENTIAL=1")
            BD.ConsultWithOutAlerts("update OUTL set LOCATION=3 where LOCATION_T_INT=1")
            BD.ConsultWithOutAlerts("update OUTL set LOCATION=4 where LOCATION_CORNER=1")
            BD.ConsultWithOutAlerts("update OUTL set LOCATION=5 where LOCATION_INSIDE_OTHER=1")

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

        ' Steps 143 and 149 split on the model and both end at 14. For JPCST the number simply
        ' moves to 14 with no schema change, which also makes the non-JPCST block below false.
        If BD_VERSION < 14 And Utilities.Model = "JPCST" Then
            BD_VERSION = 14
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & BD_VERSION)

        End If

        If BD_VERSION < 14 And Utilities.Model <> "JPCST" Then
            BD_VERSION = 14
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & BD_VERSION)

            ' Both columns are inserted AFTER COMMENTS. The one added later ends up directly after
            ' COMMENTS, giving COMMENTS, CST_FF_WINGS, CST_EXPRESSO_AMERICANO.
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL` ADD COLUMN `CST_EXPRESSO_AMERICANO` INT(11) NOT NULL DEFAULT '0' AFTER `COMMENTS`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `CST_EXPRESSO_AMERICANO` INT(11) NOT NULL DEFAULT '0' AFTER `COMMENTS`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC` ADD COLUMN `CST_EXPRESSO_AMERICANO` INT(11) NOT NULL DEFAULT '0' AFTER `COMMENTS`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TEMPLATE` ADD COLUMN `CST_EXPRESSO_AMERICANO` INT(11) NOT NULL DEFAULT '0' AFTER `COMMENTS`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL` ADD COLUMN `CST_FF_WINGS` INT(11) NOT NULL DEFAULT '0' AFTER `COMMENTS`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `CST_FF_WINGS` INT(11) NOT NULL DEFAULT '0' AFTER `COMMENTS`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC` ADD COLUMN `CST_FF_WINGS` INT(11) NOT NULL DEFAULT '0' AFTER `COMMENTS`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TEMPLATE` ADD COLUMN `CST_FF_WINGS` INT(11) NOT NULL DEFAULT '0' AFTER `COMMENTS`;")
        End If

        ' This step strips the fixed prefix '/var/www/html' from both stored paths wherever it
        ' appears. For example, '/var/www/html/photos' becomes '/photos'. Values without the
        ' prefix are left unchanged.
        If BD_VERSION < 15 Then
            BD_VERSION = 15
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & BD_VERSION)
            BD.QueryUpdate("UPDATE SETTINGS SET PHOTOS_UPLOAD_PATH=replace(PHOTOS_UPLOAD_PATH,'/var/www/html',''),KML_PATH=replace(KML_PATH,'/var/www/html','')")
        End If

        ' Steps 18 and 19 apply only to non-JPCST models. A JPCST database passes from 15 straight
        ' to 22.
        If BD_VERSION < 18 And Utilities.Model <> "JPCST" Then
            BD_VERSION = 18
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & BD_VERSION)

            ' RESTROOMS is unsigned. It is placed after OUTL_ID in three tables and after COMMENTS
            ' in OUTL_TEMPLATE.
            BD.ConsultWithOutAlerts("ALTER TABLE OUTL ADD COLUMN `RESTROOMS` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `OUTL_ID`;")
            BD.ConsultWithOutAlerts("ALTER TABLE OUTL_HISTORIC	ADD COLUMN `RESTROOMS` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `OUTL_ID`;")
            BD.ConsultWithOutAlerts("ALTER TABLE OUTL_TAC	ADD COLUMN `RESTROOMS` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `OUTL_ID`;")
            BD.ConsultWithOutAlerts("ALTER TABLE OUTL_TEMPLATE	ADD COLUMN `RESTROOMS` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `COMMENTS`;")
        End If


        If BD_VERSION < 19 And Utilities.Model <> "JPCST" Then
            BD_VERSION = 19
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & BD_VERSION)

            ' The columns are added from P4 down to P1, each AFTER P1_VOL. Each new one pushes the
            ' earlier ones right, so the final order is P1_VOL, P1_VOL_CAPTIVE, P2_VOL_CAPTIVE,
            ' P3_VOL_CAPTIVE, P4_VOL_CAPTIVE.
            BD.ConsultWithOutAlerts("ALTER TABLE OUTL ADD COLUMN `P4_VOL_CAPTIVE` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE OUTL ADD COLUMN `P3_VOL_CAPTIVE` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE OUTL ADD COLUMN `P2_VOL_CAPTIVE` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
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

        ' Step 22 applies to every model. Only the routing default string, the column that
        ' DEFAULT_ROUTING is placed after, and the volume limit differ by model.
        If BD_VERSION < 22 Then
            BD_VERSION = 22
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & BD_VERSION)
            If Utilities.Model = "JPCST" Then
                BD.ConsultWithOutAlerts(" ALTER TABLE `SETTINGS` ADD COLUMN `DEFAULT_ROUTING` VARCHAR(100) NULL DEFAULT 'OSM' AFTER `ROUTING`")
                BD.ConsultWithOutAlerts("ALTER TABLE TACTIC ADD COLUMN `ROUTING_METHOD` varchar(10)  NOT NULL DEFAULT 'OSM' AFTER `UserID`;")
            Else
                BD.ConsultWithOutAlerts(" ALTER TABLE `SETTINGS` ADD COLUMN `DEFAULT_ROUTING` VARCHAR(100) NULL DEFAULT 'HERE' AFTER `AsTheCrowFlies`")
                BD.ConsultWithOutAlerts("ALTER TABLE TACTIC ADD COLUMN `ROUTING_METHOD` varchar(10)  NOT NULL DEFAULT 'HERE' AFTER `UserID`;")
            End If

            ' This statement must follow the ROUTING_METHOD addition above, because VOLUME_LIMIT
            ' is positioned AFTER that column.
            BD.ConsultWithOutAlerts("ALTER TABLE TACTIC ADD COLUMN `VOLUME_LIMIT` INT(10) UNSIGNED NOT NULL DEFAULT '300' AFTER `ROUTING_METHOD`;")

            ' Both columns go AFTER GM. The one added second ends up next to GM, giving GM, OSM,
            ' HERE.
            BD.ConsultWithOutAlerts(" ALTER TABLE `CR` ADD COLUMN `HERE` DOUBLE UNSIGNED NULL  AFTER `GM`")
            BD.ConsultWithOutAlerts(" ALTER TABLE `CR` ADD COLUMN `OSM` DOUBLE UNSIGNED NULL  AFTER `GM`")
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & BD_VERSION)
            ' CHANGE COLUMN redefines TACTIC_DATE in place as a non-null TIMESTAMP. New rows get
            ' the current time when no value is given.
            BD.ConsultWithOutAlerts("ALTER TABLE `TACTIC` CHANGE COLUMN `TACTIC_DATE` `TACTIC_DATE` TIMESTAMP Not NULL DEFAULT CURRENT_TIMESTAMP AFTER `TACTIC_DESC`;")
            ' A column DEFAULT only applies to rows inserted afterwards, so existing SETTINGS and
            ' TACTIC rows are set explicitly here. The JPCST volume limit becomes 1000, overriding
            ' the 300 column default. The non-JPCST branch does not rewrite ROUTING_METHOD.
            If Utilities.Model = "JPCST" Then

                BD.QueryUpdate("update SETTINGS set DEFAULT_ROUTING='OSM'")
                BD.QueryUpdate("  Update TACTIC SET ROUTING_METHOD='OSM'")
                BD.QueryUpdate("update TACTIC set VOLUME_LIMIT=1000")
            Else
                BD.QueryUpdate("update TACTIC set VOLUME_LIMIT=300")
                BD.QueryUpdate("update SETTINGS set DEFAULT_ROUTING='HERE'")
            End If

        End If

        ' Steps 23 and 24 are model-specific, so each kind of database gets only one of them.
        If BD_VERSION < 23 And Utilities.Model <> "JPCST" Then
            BD_VERSION = 23
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & BD_VERSION)

            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL` ADD COLUMN `SERV_HOTEL` INT(11) NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `SERV_HOTEL` INT(11) NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC` ADD COLUMN `SERV_HOTEL` INT(11) NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TEMPLATE` ADD COLUMN `SERV_HOTEL` INT(11) NOT NULL DEFAULT '0' AFTER `P1_VOL`;")

        End If

        If BD_VERSION < 24 And Utilities.Model = "JPCST" Then
            BD_VERSION = 24
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & BD_VERSION)
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL` ADD COLUMN `FROZEN_FOODS_DOORS` INT(11) NOT NULL DEFAULT '0' AFTER `P1_VOL`;")

            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `FROZEN_FOODS_DOORS` INT(11) NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC` ADD COLUMN `FROZEN_FOODS_DOORS` INT(11) NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TEMPLATE` ADD COLUMN `FROZEN_FOODS_DOORS` INT(11) NOT NULL DEFAULT '0' AFTER `P1_VOL`;")

            ' Door counts are banded into codes 1 to 7. Counts 0 to 4 map to 1 to 5, counts 5 to
            ' 10 map to 6, and anything else maps to 7. For example, 7 doors gives 6 and 12 doors
            ' gives 7. A NULL count matches no WHEN and also falls to 7.
            BD.ConsultWithOutAlerts("update OUTL set FROZEN_FOODS_DOORS= Case  When FREEZER_DOOR_CNT =0 Then 1  When FREEZER_DOOR_CNT=1 Then 2  When FREEZER_DOOR_CNT=2 Then  3  When FREEZER_DOOR_CNT=3 Then  4  When FREEZER_DOOR_CNT=4 Then  5  When FREEZER_DOOR_CNT BETWEEN 5 And 10 Then 6  Else 7 End; ")
            BD.ConsultWithOutAlerts("update OUTL_HISTORIC set FROZEN_FOODS_DOORS= Case  When FREEZER_DOOR_CNT =0 Then 1  When FREEZER_DOOR_CNT=1 Then 2  When FREEZER_DOOR_CNT=2 Then  3  When FREEZER_DOOR_CNT=3 Then  4  When FREEZER_DOOR_CNT=4 Then  5  When FREEZER_DOOR_CNT BETWEEN 5 And 10 Then 6  Else 7 End; ")
            BD.ConsultWithOutAlerts("update OUTL_TAC set FROZEN_FOODS_DOORS= Case  When FREEZER_DOOR_CNT =0 Then 1  When FREEZER_DOOR_CNT=1 Then 2  When FREEZER_DOOR_CNT=2 Then  3  When FREEZER_DOOR_CNT=3 Then  4  When FREEZER_DOOR_CNT=4 Then  5  When FREEZER_DOOR_CNT BETWEEN 5 And 10 Then 6  Else 7 End; ")
            BD.ConsultWithOutAlerts("update OUTL_TEMPLATE set FROZEN_FOODS_DOORS= Case  When FREEZER_DOOR_CNT =0 Then 1  When FREEZER_DOOR_CNT=1 Then 2  When FREEZER_DOOR_CNT=2 Then  3  When FREEZER_DOOR_CNT=3 Then  4  When FREEZER_DOOR_CNT=4 Then  5  When FREEZER_DOOR_CNT BETWEEN 5 And 10 Then 6  Else 7 End; ")

            ' These PROD_FROZEN rows use BASE_CODE 1 to 7, the same codes the CASE above writes
            ' into FROZEN_FOODS_DOORS.
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('PROD_FROZEN', '1', 'NOT OFFERED', 'NOT OFFERED', 'NOT OFFERED', '扱いなし');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('PROD_FROZEN', '2', '1 OR LESS DOORS', '1 OR LESS DOORS', '1 OR LESS DOORS', '扉1枚以下');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('PROD_FROZEN', '3', '2 DOORS', '2 DOORS', '2 DOORS', '扉2～10枚');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('PROD_FROZEN', '4', '3 DOORS', '3 DOORS', '3 DOORS', '扉3～10枚');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('PROD_FROZEN', '5', '4 DOORS', '4 DOORS', '4 DOORS', '扉4～10枚');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('PROD_FROZEN', '6', '5-10 DOORS', '5-10 DOORS', '5-10 DOORS', '扉5～10枚');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('PROD_FROZEN', '7', '11 OR MORE', '11 OR MORE', '11 OR MORE', '扉11枚以上');")

        End If
        If BD_VERSION < 25 Then
            BD_VERSION = 25
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & BD_VERSION)

            BD.ConsultWithOutAlerts("ALTER TABLE `TACTIC` ADD COLUMN `RUN_ERROR` VARCHAR(150) NOT NULL DEFAULT '' AFTER `VOLUME_LIMIT`;")
        End If
        ' Step 26 clears every RUN_ERROR and then flags tactics whose CR rows between different
        ' outlets have ORIG_CR or ATCF below 5 and no override.
        If BD_VERSION < 26 Then
            BD_VERSION = 26
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & BD_VERSION)
            BD.ConsultWithOutAlerts("Update TACTIC SET RUN_ERROR=''")
            ' This flag covers rows where CONV_RATE still equals ORIG_CR.
            BD.ConsultWithOutAlerts("Update TACTIC SET RUN_ERROR='It seems like some sites kept ATCF routing'   WHERE TACTIC_ID In (Select  TACTIC_ID From CR   Where FR_OUTL_ID <> TO_OUTL_ID and (ORIG_CR<5 or ATCF <5) And TACTIC_ID > 0 And (CONV_RATE = ORIG_CR And OVR_CR Is NULL)  GROUP BY TACTIC_ID) ")
            ' This flag covers rows where CONV_RATE is NULL. It runs after the previous update, so
            ' a tactic matching both conditions keeps this second message.
            BD.ConsultWithOutAlerts(" Update TACTIC SET RUN_ERROR='It seems like some sites didnt route properly'  WHERE TACTIC_ID In (Select  TACTIC_ID From CR   Where FR_OUTL_ID <> TO_OUTL_ID and (ORIG_CR<5 or ATCF <5)  And TACTIC_ID > 0 And (CONV_RATE Is NULL And OVR_CR Is NULL)  GROUP BY TACTIC_ID) ")
        End If

        If BD_VERSION < 27 Then
            BD_VERSION = 27
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & BD_VERSION)
            ' The new MyISAM table keeps the AUTO_INCREMENT key on SeqNum.
            BD.ConsultWithOutAlerts("CREATE TABLE `BOUNDARY` (  `SeqNum` INT(11) NOT NULL AUTO_INCREMENT,  `Lat` FLOAT(15,6) NULL DEFAULT NULL,  `Lon` FLOAT(15,6) NULL Default NULL,  PRIMARY KEY (`SeqNum`))  COLLATE ='utf8_general_ci'  ENGINE = MyISAM  ROW_FORMAT = FIXED  AUTO_INCREMENT = 1")
            ' SeqNum values are copied explicitly, so existing points keep their sequence. The
            ' auto-increment counter continues past the highest copied value.
            BD.ConsultWithOutAlerts("INSERT INTO BOUNDARY(Lat, lon,SeqNum)  SELECT Lat, lon,SeqNum FROM BOUNDARIES")

        End If

        ' From step 28 on, most blocks run the schema statement before persisting the version.
        ' Step 37 follows the same order.
        If BD_VERSION < 28 Then

            BD_VERSION = 28
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC` ADD COLUMN `QC_ERRORS` int  NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & BD_VERSION)

        End If

        If BD_VERSION < 29 Then

            BD_VERSION = 29
            BD.ConsultWithOutAlerts("ALTER TABLE `SETTINGS`	ADD COLUMN `MIGRATE_TACTIC_FROM` VARCHAR(60) Not NULL DEFAULT '' AFTER `MARKET_NAME`;")
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & BD_VERSION)

        End If

        If BD_VERSION < 30 Then

            BD_VERSION = 30
            ' CHANGE COLUMN keeps the name and position of Transparencia but sets its default to
            ' 128.
            BD.ConsultWithOutAlerts("ALTER TABLE `AREAS` CHANGE COLUMN `Transparencia` `Transparencia` INT(11) NOT NULL DEFAULT '128' AFTER `LEVEL2`;")
            ' Only the values 40 and 0 are reset to 128. Any other existing transparency is kept.
            BD.ConsultWithOutAlerts(" Update AREAS SET Transparencia=128 where  Transparencia=40 or Transparencia=0 ")
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & BD_VERSION)

        End If

        ' This widens or redefines OVR_Description as a nullable VARCHAR(150) in place.
        If BD_VERSION < 31 Then
            BD_VERSION = 31
            BD.ConsultWithOutAlerts("ALTER TABLE `CR` CHANGE COLUMN `OVR_Description` `OVR_Description` VARCHAR(150) NULL DEFAULT NULL AFTER `ATCF`;")
            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & BD_VERSION)
        End If
        If BD_VERSION < 32 Then
            BD_VERSION = 32
            BD.ConsultWithOutAlerts(" ALTER TABLE `D` 	ADD COLUMN `TACTIC_ID` INT(11) NULL DEFAULT NULL AFTER `DMD_ID`;")
            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & BD_VERSION)

        End If
        ' The DROP has no IF EXISTS, and its result is not checked. The version advances whether
        ' or not AREAS_D existed.
        If BD_VERSION < 33 Then
            BD_VERSION = 33
            BD.ConsultWithOutAlerts("DROP TABLE AREAS_D;")
            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & BD_VERSION)

        End If
        If BD_VERSION < 34 Then
            BD_VERSION = 34
            BD.ConsultWithOutAlerts("ALTER TABLE `TEMPLATES` ADD COLUMN `For_Tactics` INT(11) NULL DEFAULT NULL AFTER `New_tactica`, ADD COLUMN `Area_RO` VARCHAR(100) NULL DEFAULT NULL AFTER `For_Tactics`;")
            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & BD_VERSION)

        End If
        ' The new `having` column sits after Set_VARS, which is added in step 8, so this step
        ' depends on step 8 having run.
        If BD_VERSION < 36 Then
            BD_VERSION = 36
            BD.ConsultWithOutAlerts("ALTER TABLE `QUERIES` ADD COLUMN `having` VARCHAR(2000) NULL DEFAULT '' AFTER `Set_VARS`;")
            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & BD_VERSION)

        End If
        ' If the probe finds CLIENT_ID already present, both the ALTER and the backfill are
        ' skipped.
        If BD_VERSION < 37 Then
            BD_VERSION = 37
            If BD.ConsultWithOutAlerts("select Client_ID from VVSR_TAC") Then
            Else
                BD.ConsultWithOutAlerts("ALTER TABLE `VVSR_TAC`	ADD COLUMN `CLIENT_ID` varchar(50)  NULL DEFAULT '' AFTER `Ref_Prod`;")
                ' The backfill copies CLIENT_ID from the OUTL row with the same OUTL_ID. VVSR_TAC
                ' rows without a matching outlet keep the default empty string.
                BD.ConsultWithOutAlerts("update VVSR_TAC INNER JOIN OUTL ON OUTL.OUTL_ID = VVSR_TAC.OUTL_ID SET VVSR_TAC.Client_ID= OUTL.CLIENT_ID;")
            End If
            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & BD_VERSION)


        End If
        ' SERV_FARMACY is added to all four outlet tables after SERV_RESTAURANT.
        If BD_VERSION < 38 Then
            BD_VERSION = 38
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL` ADD COLUMN `SERV_FARMACY` INT(11) NOT NULL DEFAULT '0' AFTER `SERV_RESTAURANT`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `SERV_FARMACY` INT(11) NOT NULL DEFAULT '0' AFTER `SERV_RESTAURANT`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC` ADD COLUMN `SERV_FARMACY` INT(11) NOT NULL DEFAULT '0' AFTER `SERV_RESTAURANT`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TEMPLATE` ADD COLUMN `SERV_FARMACY` INT(11) NOT NULL DEFAULT '0' AFTER `SERV_RESTAURANT`;")

            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & BD_VERSION)

        End If
        ' Step 40 applies only to non-JPCST models. It inserts the FORECOURT_LAYOUT lookup group
        ' only if no row of that group exists.
        If BD_VERSION < 40 And Utilities.Model <> "JPCST" Then
            BD_VERSION = 40
            ' LIKE without wildcards acts as an equality test here. The count decides whether the
            ' group is seeded at all.
            Dim dtLayout As DataTable = BD.QueryView("select count(*) from LK where LK_GRP_NAME like 'FORECOURT_LAYOUT' ")

            ' Rows(0)(0) is an Object compared to 0 through late binding. The count always returns
            ' one row, so indexing row 0 is valid. Any existing row of the group suppresses all
            ' four inserts.
            If dtLayout.Rows(0)(0) = 0 Then
                BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`) VALUES ('FORECOURT_LAYOUT', '0', 'N/A', 'N/A', 'N/A');")
                BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`) VALUES ('FORECOURT_LAYOUT', '1', 'Otro', 'Other', 'Otro');")
                BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`) VALUES ('FORECOURT_LAYOUT', '2', 'Four Square', '4-6 Square', '4-6 Square');")
                BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`) VALUES ('FORECOURT_LAYOUT', '3', 'Peaje', 'Starting Gate', 'Peaje');")
            End If
            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & BD_VERSION)

        End If
        ' Step 41 applies only to JPCST models. Each column is probed separately, so a partly
        ' upgraded database only gets the pieces it lacks.
        If BD_VERSION < 41 And Utilities.Model = "JPCST" Then
            BD_VERSION = 41
            ' The probe checks OUTL only, but a failure adds Client_ANS to OUTL, OUTL_TAC and
            ' OUTL_HISTORIC together.
            If BD.ConsultWithOutAlerts("select Client_ANS from OUTL LIMIT 1") Then
            Else
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL`	ADD COLUMN `Client_ANS` varchar(50)  NULL DEFAULT '' AFTER `CLNT_OUTL_ID`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC`	ADD COLUMN `Client_ANS` varchar(50)  NULL DEFAULT '' AFTER `CLNT_OUTL_ID`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `Client_ANS` varchar(50)  NULL DEFAULT '' AFTER `CLNT_OUTL_ID`;")
            End If

            If BD.ConsultWithOutAlerts("select Client_ID from VVSR LIMIT 1") Then
            Else
                BD.ConsultWithOutAlerts("ALTER TABLE `VVSR`	ADD COLUMN `CLIENT_ID` varchar(50)  NULL DEFAULT '' AFTER `Ref_Prod`;")
            End If

            If BD.ConsultWithOutAlerts("select Client_ID from VVSR_TAC LIMIT 1") Then
            Else
                BD.ConsultWithOutAlerts("ALTER TABLE `VVSR_TAC`	ADD COLUMN `CLIENT_ID` varchar(50)  NULL DEFAULT '' AFTER `Ref_Prod`;")
                BD.ConsultWithOutAlerts("update VVSR_TAC INNER JOIN OUTL ON OUTL.OUTL_ID = VVSR_TAC.OUTL_ID SET VVSR_TAC.Client_ID= OUTL.CLIENT_ID;")
            End If
            ' As with Client_ANS, the OUTL probe alone decides whether CLIENT_ID is added to all
            ' three outlet tables.
            If BD.ConsultWithOutAlerts("select Client_ID from OUTL LIMIT 1") Then
            Else
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL`	ADD COLUMN `CLIENT_ID` varchar(50)  NULL DEFAULT '' AFTER `CLNT_OUTL_ID`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC`	ADD COLUMN `CLIENT_ID` varchar(50)  NULL DEFAULT '' AFTER `CLNT_OUTL_ID`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `CLIENT_ID` varchar(50)  NULL DEFAULT '' AFTER `CLNT_OUTL_ID`;")
            End If
            ' The version is written last in this step. Because a non-JPCST database stops at 40,
            ' this block is the only route to 41.
            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & BD_VERSION)

        End If

    End Sub


End Class
