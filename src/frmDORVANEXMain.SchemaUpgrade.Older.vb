' Brings the application's database schema and lookup data up to a target version by running
' numbered upgrade steps in ascending order inside checkNewFields1. The current number lives in
' the single-row table BD_VERSION. Each step is guarded by "version < N", sets the local version
' to N and writes it back, so a database already at N skips that step and every step below it.
' Some steps also test the form's Model value and run only for "JPCST" or only for other models.
' All work goes through the BD helper: ConsultWithOutAlerts for DDL, existence probes and most
' data changes, QueryUpdate for version writes, and QueryView for reads that return a DataTable.
Imports ZALLALIA.Utilities
Imports ZALLALIA.clsSegmentos
Imports Syncfusion.Windows.Forms.Tools
Imports System.Resources
Imports System.Data.SqlClient
Imports Catfood.Shapefile
Imports StreetView
Imports GMap
Partial Public Class frmDORVANEXMain
    Inherits RibbonForm
    ''' <summary>
    ''' Runs top to bottom on each call. The local version variable is the only state carried
    ''' between steps, and the BD_VERSION row is kept in step with it, so a later call resumes after
    ''' the last recorded step. A model-gated step that is skipped leaves version below its number.
    ''' Once any later step raises version past that number, the skipped step can never run on this
    ''' database, even if Model changes afterwards.
    ''' </summary>
    Sub checkNewFields1()


        ' The code treats the Boolean from ConsultWithOutAlerts as whether the statement
        ' succeeded. Selecting from a table or column that does not exist counts as False. The
        ' empty Then branch therefore means "already present", and the Else branch creates the
        ' missing object. The same probe pattern guards several later steps.
        If BD.ConsultWithOutAlerts("select BD_VERSION1 from BD_VERSION  limit 1") Then
        Else

            ' A database with no BD_VERSION table is seeded at version 1. Every step from 2 upward
            ' is then eligible, subject to its model condition.
            BD.ConsultWithOutAlerts("CREATE TABLE BD_VERSION(  " & _
          vbTab & vbTab & "BD_VERSION1 int NOT NULL)")
            BD.QueryInsert("INSERT INTO BD_VERSION VALUES (1)")
        End If
        Dim version As Integer = 0
        Dim DT_VERSION As New Data.DataTable
        DT_VERSION = BD.QueryView("SELECT BD_VERSION1 FROM BD_VERSION")
        ' Only the first row is read, and its cell is converted implicitly to Integer. With no
        ' rows, version stays 0 and all steps are eligible.
        If DT_VERSION.Rows.Count > 0 Then
            version = DT_VERSION.Rows(0)("BD_VERSION1")
        Else
            version = 0
        End If
        ' Steps up to 26 record the new version before doing their work. If the work stops
        ' part-way, the step is still marked done and is not attempted again on the next call.
        If version < 2 Then
            version = 2
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & version)
            If BD.ConsultWithOutAlerts("select ID from REGIONAL_QUERIES  limit 1") Then
            Else
                ' The table is created only when the probe on its ID column fails, so an existing
                ' REGIONAL_QUERIES table is left as it is.
                BD.ConsultWithOutAlerts("CREATE TABLE `REGIONAL_QUERIES` (" & vbTab & " " & _
                vbTab & "`ID` INT(11) NULL DEFAULT NULL," & vbTab & " " & _
                vbTab & "`QUERY` LONGTEXT NULL COLLATE 'utf8_general_ci'," & vbTab & " " & _
                vbTab & "`Description` CHAR(50) NULL DEFAULT NULL" & vbTab & " " & _
                vbTab & ")" & vbTab & " ")
            End If
        End If

        If version < 3 Then
            version = 3
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & version)
            If BD.ConsultWithOutAlerts("select Bounds from AREAS  limit 1") Then
            Else
                ' BOUNDS is added and filled in the same branch, so the loop runs only when the
                ' column was missing. It calls the stored procedure Fill_Bounds_Areas once per
                ' area whose OUTL_ID is greater than zero, with the Area_ID concatenated into the
                ' call text. Areas with a NULL or non-positive OUTL_ID keep BOUNDS NULL.
                BD.ConsultWithOutAlerts("ALTER TABLE AREAS ADD `BOUNDS` POLYGON NULL DEFAULT NULL AFTER Transparencia")
                Dim dtaux As DataTable = BD.QueryView("select Area_ID from AREAS where OUTL_ID is not null and OUTL_ID>0")
                Dim i As Integer
                For i = 0 To dtaux.Rows.Count - 1
                    BD.QueryUpdate("call Fill_Bounds_Areas(" & dtaux.Rows(i)(0) & ");")
                Next

            End If
        End If
        ' Runs only when Model is "JPCST". On other models version stays below 4 here and the next
        ' unconditional step (5) carries it forward, so these columns and lookup rows are never
        ' added for them.
        If version < 4 And Model = "JPCST" Then
            version = 4
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & version)
            ' Both new columns go into OUTL, OUTL_HISTORIC and OUTL_TAC, which are kept with
            ' parallel column sets. OUTL_TEMPLATE is not altered in this step.
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL` ADD COLUMN `PLASTIC_BOTTLE_TEA` INT(11) NOT NULL DEFAULT '0' AFTER `TOILETS_CLEANNES_RATE`, ADD COLUMN `GONDOLA_HEIGHT` INT(11) NOT NULL DEFAULT '0' AFTER `PLASTIC_BOTTLE_TEA`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `PLASTIC_BOTTLE_TEA` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`, ADD COLUMN `GONDOLA_HEIGHT` INT(11) NOT NULL DEFAULT '0' AFTER `PLASTIC_BOTTLE_TEA`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC` ADD COLUMN `PLASTIC_BOTTLE_TEA` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`, ADD COLUMN `GONDOLA_HEIGHT` INT(11) NOT NULL DEFAULT '0' AFTER `PLASTIC_BOTTLE_TEA`;")
            ' Translation rows are inserted with fixed IDs and no existence check. The version,
            ' already written as 4, keeps them from being attempted again on a later call.
            BD.ConsultWithOutAlerts("INSERT INTO `TRANSLATIONS` (`ID`, `TEXTO`, `SPANISH`, `JAPANESE`) VALUES ('1303', 'STANDARD (1350mm)', 'STANDARD (1350mm)', '標準(1350mm)');")
            BD.ConsultWithOutAlerts("INSERT INTO `TRANSLATIONS` (`ID`, `TEXTO`, `SPANISH`, `JAPANESE`) VALUES ('1304', 'HIGH (160mm)', 'HIGH (160mm)', '高い(1600mm)');")
            BD.ConsultWithOutAlerts("INSERT INTO `TRANSLATIONS` (`ID`, `TEXTO`, `SPANISH`, `JAPANESE`) VALUES ('1302', '500ml Plastic Bottle Tea', '500ml Plastic Bottle Tea', '500mlお茶');")
            BD.ConsultWithOutAlerts("UPDATE `TRANSLATIONS` SET `JAPANESE`='淹れたてコーヒー台数' WHERE  TEXTO='Fresh Brewed Coffee';")
            ' GONDOLA_HEIGHT lookup codes 0, 1 and 2 pair with the new column's default of 0.
            ' Outlets that have no value set therefore read as the N/A entry.
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`) VALUES ('GONDOLA_HEIGHT', '0', 'N/A', 'N/A');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Japanese`) VALUES ('GONDOLA_HEIGHT', '1', 'Standard (1350mm)', 'Standard (1350mm)', '標準(1350mm)');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Japanese`) VALUES ('GONDOLA_HEIGHT', '2', 'High (1600mm)', 'High (1600mm)', '高い(1600mm)');")
            BD.ConsultWithOutAlerts("UPDATE `LK` SET `Japanese`='通常店舗' WHERE  `LK_GRP_NAME`='PEDESTRIAN_TRAFFIC' AND `BASE_CODE`=0;")
            BD.ConsultWithOutAlerts("UPDATE  `LK` SET `Japanese`='JR構内や地下内' WHERE  `LK_GRP_NAME`='PEDESTRIAN_TRAFFIC' AND `BASE_CODE`=7;")
        End If

        ' Applies to all models. AREAS is probed for TACTIC_ID first, so a column that already
        ' exists is left untouched.
        If version < 5 Then
            version = 5
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & version)
            If BD.ConsultWithOutAlerts("select TACTIC_ID from AREAS  limit 1") Then
            Else
                BD.ConsultWithOutAlerts("ALTER TABLE AREAS ADD `TACTIC_ID` INT NULL DEFAULT 0 AFTER OUTL_ID")
              
            End If
        End If

        ' No step numbered 6 exists, so a database at 5 moves straight to 7. The SETTINGS probe
        ' has no LIMIT and relies only on whether the select succeeds.
        If version < 7 Then
            version = 7
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & version)
            If BD.ConsultWithOutAlerts("select MAIN_TACTIC_ID from SETTINGS ") Then
            Else
                BD.ConsultWithOutAlerts("ALTER TABLE SETTINGS ADD `MAIN_TACTIC_ID` INT NULL DEFAULT 0 AFTER MARKET_NAME")
            End If
        End If
        If version < 8 Then
            version = 8
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & version)
            ' Set_VARS is a VARCHAR added with default 0. Existing QUERIES rows therefore hold the
            ' text '0' rather than NULL.
            If BD.ConsultWithOutAlerts("select Set_VARS from QUERIES ") Then
            Else
                BD.ConsultWithOutAlerts("ALTER TABLE QUERIES ADD `Set_VARS` VARCHAR(2000) NULL DEFAULT 0 AFTER GROUP_BY")

            End If
        End If

        'IMPLEMENTANDO JAPONES
        If version < 9 And Model = "JPCST" Then
            ' Replaces the five LOCATION_* flag columns with a single LOCATION code. Its values 0
            ' to 5 match the BASE_CODE of the LOCATION lookup rows inserted just below.
            version = 9
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & version)
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`) VALUES ('LOCATION', '0', 'N/A', 'N/A', 'N/A');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('LOCATION', '1', 'Shopping', 'Shopping', 'Shopping', 'ショッピングセンター');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('LOCATION', '2', 'Residential', 'Residential', 'Residential', '住宅地');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('LOCATION', '3', 'T-Intersection', 'T-Intersection', 'T-Intersection', 'T字路');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('LOCATION', '4', 'Corner', 'Corner', 'Corner', '角地');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('LOCATION', '5', 'Inside/Other', 'Inside/Other', 'Inside/Other', '角地以外');")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL` ADD COLUMN `ICE_OFFR` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `ICE_OFFR` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC` ADD COLUMN `ICE_OFFR` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TEMPLATE` ADD COLUMN `ICE_OFFR` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`;")
            ' ICE_OFFR is added first and LOCATION second, both AFTER BREAD_PRODUCTS_RATE. Each
            ' table ends with the order BREAD_PRODUCTS_RATE, LOCATION, ICE_OFFR.
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL` ADD COLUMN `LOCATION` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `LOCATION` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC` ADD COLUMN `LOCATION` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TEMPLATE` ADD COLUMN `LOCATION` INT(11) NOT NULL DEFAULT '0' AFTER `BREAD_PRODUCTS_RATE`;")
            ' Shifts every stored FROZEN_OFFR code up by one in all four tables: for example, 0
            ' becomes 1 and 2 becomes 3. These updates are not idempotent. They are applied once
            ' only because version 9 is recorded before they run.
            BD.ConsultWithOutAlerts("update OUTL set FROZEN_OFFR=FROZEN_OFFR+1 ")
            BD.ConsultWithOutAlerts("update OUTL_HISTORIC set FROZEN_OFFR=FROZEN_OFFR+1 ")
            BD.ConsultWithOutAlerts("update OUTL_TAC set FROZEN_OFFR=FROZEN_OFFR+1 ")
            BD.ConsultWithOutAlerts("update OUTL_TEMPLATE set FROZEN_OFFR=FROZEN_OFFR+1 ")
            ' Later updates overwrite earlier ones. An outlet with both LOCATION_SHOPPING and
            ' LOCATION_CORNER set to 1 ends with LOCATION 4, and an outlet with no flag set keeps
            ' the default 0 (N/A). Only OUTL, OUTL_HISTORIC and OUTL_TAC are converted;
            ' OUTL_TEMPLATE keeps 0 in every row.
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

        ' Version 14 is split by model. For JPCST the step only advances the number; for other
        ' models it also adds the two CST_* columns. Once the first block sets version to 14, the
        ' second block's condition is false, so version reaches 14 exactly once either way.
        If version < 14 And Model = "JPCST" Then
            version = 14
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & version)
        End If

        If version < 14 And Model <> "JPCST" Then
            version = 14
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & version)


            ' CST_FF_WINGS is added after CST_EXPRESSO_AMERICANO, and both go AFTER COMMENTS. The
            ' final order is COMMENTS, CST_FF_WINGS, CST_EXPRESSO_AMERICANO.
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL` ADD COLUMN `CST_EXPRESSO_AMERICANO` INT(11) NOT NULL DEFAULT '0' AFTER `COMMENTS`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `CST_EXPRESSO_AMERICANO` INT(11) NOT NULL DEFAULT '0' AFTER `COMMENTS`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC` ADD COLUMN `CST_EXPRESSO_AMERICANO` INT(11) NOT NULL DEFAULT '0' AFTER `COMMENTS`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TEMPLATE` ADD COLUMN `CST_EXPRESSO_AMERICANO` INT(11) NOT NULL DEFAULT '0' AFTER `COMMENTS`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL` ADD COLUMN `CST_FF_WINGS` INT(11) NOT NULL DEFAULT '0' AFTER `COMMENTS`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `CST_FF_WINGS` INT(11) NOT NULL DEFAULT '0' AFTER `COMMENTS`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC` ADD COLUMN `CST_FF_WINGS` INT(11) NOT NULL DEFAULT '0' AFTER `COMMENTS`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TEMPLATE` ADD COLUMN `CST_FF_WINGS` INT(11) NOT NULL DEFAULT '0' AFTER `COMMENTS`;")
        End If

        ' Unconditional, so it runs for every model that is below 15.
        If version < 15 Then
            version = 15
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & version)
            ' Removes the web-root prefix from stored paths: for example, '/var/www/html/photos'
            ' becomes '/photos'. SQL replace removes every occurrence of the substring, not only a
            ' leading one, and values without it are unchanged.
            BD.QueryUpdate("UPDATE SETTINGS SET PHOTOS_UPLOAD_PATH=replace(PHOTOS_UPLOAD_PATH,'/var/www/html',''),KML_PATH=replace(KML_PATH,'/var/www/html','')")
        End If
        'Ver2_4_23
        If version < 18 And Model <> "JPCST" Then
            version = 18
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & version)
            ' RESTROOMS is placed after OUTL_ID in OUTL, OUTL_HISTORIC and OUTL_TAC, but after
            ' COMMENTS in OUTL_TEMPLATE.
            BD.ConsultWithOutAlerts("ALTER TABLE OUTL ADD COLUMN `RESTROOMS` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `OUTL_ID`;")
            BD.ConsultWithOutAlerts("ALTER TABLE OUTL_HISTORIC" & vbTab & "ADD COLUMN `RESTROOMS` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `OUTL_ID`;")
            BD.ConsultWithOutAlerts("ALTER TABLE OUTL_TAC" & vbTab & "ADD COLUMN `RESTROOMS` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `OUTL_ID`;")
            BD.ConsultWithOutAlerts("ALTER TABLE OUTL_TEMPLATE" & vbTab & "ADD COLUMN `RESTROOMS` INT(10) UNSIGNED NOT NULL DEFAULT '0' AFTER `COMMENTS`;")
        End If
        'Ver2_4_23
        If version < 19 And Model <> "JPCST" Then
            version = 19
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & version)

            ' Columns are added in reverse, P4 first, each AFTER P1_VOL. After P4 the order is
            ' P1_VOL, P4_VOL_CAPTIVE; adding P3 gives P1_VOL, P3, P4; and so on until P1_VOL,
            ' P1_VOL_CAPTIVE, P2, P3, P4. Reordering these statements changes the resulting column
            ' order.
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
        'ver 2.4.2.6
        If version < 22 Then
            version = 22
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & version)

            ' Routing defaults depend on Model. JPCST uses 'OSM' and places DEFAULT_ROUTING after
            ' ROUTING; other models use 'HERE' and place it after AsTheCrowFlies. Adding a NOT
            ' NULL column with a default fills existing TACTIC rows with that default.
            If Model = "JPCST" Then
                BD.ConsultWithOutAlerts(" ALTER TABLE `SETTINGS` ADD COLUMN `DEFAULT_ROUTING` VARCHAR(100) NULL DEFAULT 'OSM' AFTER `ROUTING`")
                BD.ConsultWithOutAlerts("ALTER TABLE TACTIC ADD COLUMN `ROUTING_METHOD` varchar(10)  NOT NULL DEFAULT 'OSM' AFTER `UserID`;")
            Else
                BD.ConsultWithOutAlerts(" ALTER TABLE `SETTINGS` ADD COLUMN `DEFAULT_ROUTING` VARCHAR(100) NULL DEFAULT 'HERE' AFTER `AsTheCrowFlies`")
                BD.ConsultWithOutAlerts("ALTER TABLE TACTIC ADD COLUMN `ROUTING_METHOD` varchar(10)  NOT NULL DEFAULT 'HERE' AFTER `UserID`;")
            End If



            ' VOLUME_LIMIT is placed AFTER ROUTING_METHOD, so it has to follow the model-specific
            ' ALTER that creates that column.
            BD.ConsultWithOutAlerts("ALTER TABLE TACTIC ADD COLUMN `VOLUME_LIMIT` INT(10) UNSIGNED NOT NULL DEFAULT '300' AFTER `ROUTING_METHOD`;")
            ' HERE and then OSM are both added AFTER GM, which leaves the CR columns in the order
            ' GM, OSM, HERE.
            BD.ConsultWithOutAlerts(" ALTER TABLE `CR` ADD COLUMN `HERE` DOUBLE UNSIGNED NULL  AFTER `GM`")
            BD.ConsultWithOutAlerts(" ALTER TABLE `CR` ADD COLUMN `OSM` DOUBLE UNSIGNED NULL  AFTER `GM`")
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & version)

            'esto corrige el problema de timestamp 
            BD.ConsultWithOutAlerts("ALTER TABLE `TACTIC` CHANGE COLUMN `TACTIC_DATE` `TACTIC_DATE` TIMESTAMP Not NULL DEFAULT CURRENT_TIMESTAMP AFTER `TACTIC_DESC`;")


            'aqui empezamos a actualizar datos 

            If Model = "JPCST" Then
                ' Existing rows are set explicitly once the columns exist. JPCST gets 'OSM'
                ' routing and a volume limit of 1000; other models get 300 and 'HERE' in SETTINGS.
                BD.QueryUpdate("update SETTINGS set DEFAULT_ROUTING='OSM'")
                BD.QueryUpdate("  Update TACTIC SET ROUTING_METHOD='OSM'")
                BD.QueryUpdate("update TACTIC set VOLUME_LIMIT=1000")
            Else
                BD.QueryUpdate("update TACTIC set VOLUME_LIMIT=300")
                BD.QueryUpdate("update SETTINGS set DEFAULT_ROUTING='HERE'")
            End If

          
        End If

        'Ver 2.4.2.6, Here costarica
        'Ver2_4_23
        If version < 23 And Model <> "JPCST" Then
            version = 23
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & version)
            ' For non-JPCST models only, SERV_HOTEL goes into all four outlet tables after P1_VOL.
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL` ADD COLUMN `SERV_HOTEL` INT(11) NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `SERV_HOTEL` INT(11) NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC` ADD COLUMN `SERV_HOTEL` INT(11) NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TEMPLATE` ADD COLUMN `SERV_HOTEL` INT(11) NOT NULL DEFAULT '0' AFTER `P1_VOL`;")


        End If

        '2.4.2.8.28 JPCST
        'Ver2_4_23
        If version < 24 And Model = "JPCST" Then
            version = 24
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & version)

            ' FROZEN_FOODS_DOORS must exist in all four tables before the CASE updates below,
            ' which derive it from FREEZER_DOOR_CNT.
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL` ADD COLUMN `FROZEN_FOODS_DOORS` INT(11) NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `FROZEN_FOODS_DOORS` INT(11) NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC` ADD COLUMN `FROZEN_FOODS_DOORS` INT(11) NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TEMPLATE` ADD COLUMN `FROZEN_FOODS_DOORS` INT(11) NOT NULL DEFAULT '0' AFTER `P1_VOL`;")

            ' Door counts 0 to 4 map to codes 1 to 5, and counts 5 through 10 map to 6. Anything
            ' else, including counts above 10, negatives and NULL, falls to ELSE and becomes 7.
            ' For example, 3 doors gives 4, 8 doors gives 6 and 12 doors gives 7.
            BD.ConsultWithOutAlerts("update OUTL set FROZEN_FOODS_DOORS= Case  When FREEZER_DOOR_CNT =0 Then 1  When FREEZER_DOOR_CNT=1 Then 2 " &
                                   " When FREEZER_DOOR_CNT=2 Then  3  When FREEZER_DOOR_CNT=3 Then  4  When FREEZER_DOOR_CNT=4 Then  5 " &
                             " When FREEZER_DOOR_CNT BETWEEN 5 And 10 Then 6  Else 7 End; ")

            BD.ConsultWithOutAlerts("update OUTL_HISTORIC set FROZEN_FOODS_DOORS= Case  When FREEZER_DOOR_CNT =0 Then 1  When FREEZER_DOOR_CNT=1 Then 2 " &
                                   " When FREEZER_DOOR_CNT=2 Then  3  When FREEZER_DOOR_CNT=3 Then  4  When FREEZER_DOOR_CNT=4 Then  5 " &
                             " When FREEZER_DOOR_CNT BETWEEN 5 And 10 Then 6  Else 7 End; ")

            BD.ConsultWithOutAlerts("update OUTL_TAC set FROZEN_FOODS_DOORS= Case  When FREEZER_DOOR_CNT =0 Then 1  When FREEZER_DOOR_CNT=1 Then 2 " &
                                   " When FREEZER_DOOR_CNT=2 Then  3  When FREEZER_DOOR_CNT=3 Then  4  When FREEZER_DOOR_CNT=4 Then  5 " &
                             " When FREEZER_DOOR_CNT BETWEEN 5 And 10 Then 6  Else 7 End; ")

            BD.ConsultWithOutAlerts("update OUTL_TEMPLATE set FROZEN_FOODS_DOORS= Case  When FREEZER_DOOR_CNT =0 Then 1  When FREEZER_DOOR_CNT=1 Then 2 " &
                                   " When FREEZER_DOOR_CNT=2 Then  3  When FREEZER_DOOR_CNT=3 Then  4  When FREEZER_DOOR_CNT=4 Then  5 " &
                             " When FREEZER_DOOR_CNT BETWEEN 5 And 10 Then 6  Else 7 End; ")


            ' Seven PROD_FROZEN rows with codes 1 to 7, one for each CASE outcome above. They are
            ' inserted without checking for existing rows.
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('PROD_FROZEN', '1', 'NOT OFFERED', 'NOT OFFERED', 'NOT OFFERED', '扱いなし');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('PROD_FROZEN', '2', '1 OR LESS DOORS', '1 OR LESS DOORS', '1 OR LESS DOORS', '扉1枚以下');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('PROD_FROZEN', '3', '2 DOORS', '2 DOORS', '2 DOORS', '扉2～10枚');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('PROD_FROZEN', '4', '3 DOORS', '3 DOORS', '3 DOORS', '扉3～10枚');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('PROD_FROZEN', '5', '4 DOORS', '4 DOORS', '4 DOORS', '扉4～10枚');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('PROD_FROZEN', '6', '5-10 DOORS', '5-10 DOORS', '5-10 DOORS', '扉5～10枚');")
            BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`, `Japanese`) VALUES ('PROD_FROZEN', '7', '11 OR MORE', '11 OR MORE', '11 OR MORE', '扉11枚以上');")


        End If
        'For JPCST 2.4.5.3
        If version < 25 Then
            version = 25
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & version)

            ' RUN_ERROR is created here with an empty-string default. The next step fills it, so
            ' these two steps must keep this order.
            BD.ConsultWithOutAlerts("ALTER TABLE `TACTIC` ADD COLUMN `RUN_ERROR` VARCHAR(150) NOT NULL DEFAULT '' AFTER `VOLUME_LIMIT`;")


        End If


        If version < 26 Then
            version = 26
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & version)

            ' All messages are cleared first, then two CR-based checks mark tactics. Both look at
            ' CR rows between different outlets where ORIG_CR or ATCF is below 5 and TACTIC_ID is
            ' positive. The first marks rows where CONV_RATE equals ORIG_CR with no override; the
            ' second marks rows where CONV_RATE and OVR_CR are both NULL. A tactic matching both
            ' ends with the second message because it runs last.
            BD.ConsultWithOutAlerts("Update TACTIC SET RUN_ERROR=''")
            BD.ConsultWithOutAlerts("Update TACTIC SET RUN_ERROR='It seems like some sites kept ATCF routing'  " &
                                    " WHERE TACTIC_ID In (Select  TACTIC_ID From CR   Where FR_OUTL_ID <> TO_OUTL_ID " &
                                    "and (ORIG_CR<5 or ATCF <5) And TACTIC_ID > 0 And (CONV_RATE = ORIG_CR And OVR_CR Is NULL)  GROUP BY TACTIC_ID) ")
            BD.ConsultWithOutAlerts(" Update TACTIC SET RUN_ERROR='It seems like some sites didnt route properly' " &
                                   " WHERE TACTIC_ID In (Select  TACTIC_ID From CR   Where FR_OUTL_ID <> TO_OUTL_ID " &
                                   "and (ORIG_CR<5 or ATCF <5) " &
                                   " And TACTIC_ID > 0 And (CONV_RATE Is NULL And OVR_CR Is NULL)" &
                                   "  GROUP BY TACTIC_ID) ")


        End If


        '2.4.5.4 y 2.4.5.5
        If version < 27 Then
            version = 27
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & version)

            ' BOUNDARY is created as a MyISAM table with an auto-increment SeqNum. It is then
            ' filled from BOUNDARIES with SeqNum copied explicitly, so each point keeps its
            ' original sequence number.
            BD.ConsultWithOutAlerts("CREATE TABLE `BOUNDARY` (  `SeqNum` INT(11) NOT NULL AUTO_INCREMENT,  " &
                                    "`Lat` FLOAT(15,6) NULL DEFAULT NULL,  `Lon` FLOAT(15,6) NULL Default NULL,  PRIMARY KEY (`SeqNum`))  " &
                                    "COLLATE ='utf8_general_ci'  ENGINE = MyISAM  ROW_FORMAT = FIXED  AUTO_INCREMENT = 1")

            BD.ConsultWithOutAlerts("INSERT INTO BOUNDARY(Lat, lon,SeqNum)  SELECT Lat, lon,SeqNum FROM BOUNDARIES")

        End If
        '2.4.5.7
        If version < 28 Then
            ' From this step on, the schema change runs before the version is written. If the
            ' process stops before the write, the step is attempted again on the next call.
            ' QC_ERRORS goes into OUTL_TAC only.
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC` ADD COLUMN `QC_ERRORS` int  NOT NULL DEFAULT '0' AFTER `P1_VOL`;")
            version = 28
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & version)
        End If

        'Ver2_4_3_9 Migration and QC DSD

        If version < 29 Then
            ' MIGRATE_TACTIC_FROM is NOT NULL with default '', so existing SETTINGS rows receive
            ' an empty string.
            BD.ConsultWithOutAlerts("ALTER TABLE `SETTINGS`" & vbTab & _
                                    "ADD COLUMN `MIGRATE_TACTIC_FROM` VARCHAR(60) Not NULL DEFAULT ''" & _
                                    " AFTER `MARKET_NAME`;")
            version = 29
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & version)
        End If

        'JPCST 2.4.5.40 transparencia corrigiendo
        If version < 30 Then

            ' The column default becomes 128, and existing rows holding 40 or 0 are moved to 128.
            ' Any other stored value is kept.
            BD.ConsultWithOutAlerts("ALTER TABLE `AREAS` CHANGE COLUMN `Transparencia` `Transparencia` INT(11) NOT NULL DEFAULT '128' AFTER `LEVEL2`;")
            BD.ConsultWithOutAlerts(" Update AREAS SET Transparencia=128 where " &
                                    " Transparencia=40 or Transparencia=0 ")
            version = 30
            BD.QueryUpdate("update BD_VERSION set BD_VERSION1=" & version)
        End If
        If version < 31 Then

            ' OVR_Description in CR is redefined as a nullable VARCHAR(150) positioned after ATCF.
            BD.ConsultWithOutAlerts("ALTER TABLE `CR` CHANGE COLUMN `OVR_Description` `OVR_Description` VARCHAR(150) NULL DEFAULT NULL AFTER `ATCF`;")
            version = 31
            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & version)
        End If

        ' ver2_4_6_2
        If version < 32 Then
            ' Adds a nullable TACTIC_ID after DMD_ID in table D, so existing rows get NULL.
            BD.ConsultWithOutAlerts(" ALTER TABLE `D` " & vbTab & "ADD COLUMN `TACTIC_ID` INT(11) NULL DEFAULT NULL AFTER `DMD_ID`;")
            version = 32
            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & version)
        End If
         ' ver2_4_6_2

        If version < 33 Then
            ' Drops AREAS_D for every model. The version is recorded afterwards without checking
            ' the result of the drop.
            BD.ConsultWithOutAlerts("DROP TABLE AREAS_D;")
            version = 33
            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & version)
        End If

        'Ver 2.4.6.46 agregando campos nuevos en templates for_tactics y area_RO
        If version < 34 Then

            ' Both TEMPLATES columns are added in one ALTER statement, with Area_RO placed after
            ' For_Tactics.
            BD.ConsultWithOutAlerts("ALTER TABLE `TEMPLATES` ADD COLUMN `For_Tactics` INT(11) NULL DEFAULT NULL" &
                                    " AFTER `New_tactica`, ADD COLUMN `Area_RO` VARCHAR(100) NULL DEFAULT NULL AFTER `For_Tactics`;")

            version = 34
            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & version)
        End If
        'ver 2.4.6.5 nuevos queries 

        If version < 36 Then

            ' No step numbered 35 exists, so a database at 34 goes straight to 36. The QUERIES
            ' column named having is a SQL keyword and needs backticks wherever it is referenced.
            BD.ConsultWithOutAlerts("ALTER TABLE `QUERIES` ADD COLUMN `having` VARCHAR(2000) NULL DEFAULT ''" &
                                    " AFTER `Set_VARS`;")

            version = 36
            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & version)

        End If
        'jpcst ver2_4_2_11
        If version < 37 Then
            ' Runs for every model. Client_ID is added to VVSR_TAC only when the probe fails, and
            ' the new column is back-filled from OUTL.CLIENT_ID by joining on OUTL_ID. VVSR_TAC
            ' rows without a matching outlet keep the '' default.
            If BD.ConsultWithOutAlerts("select Client_ID from VVSR_TAC") Then
            Else
                BD.ConsultWithOutAlerts("ALTER TABLE `VVSR_TAC`" & vbTab &
                                    "ADD COLUMN `CLIENT_ID` varchar(50)  NULL DEFAULT ''" &
                                    " AFTER `Ref_Prod`;")
                BD.ConsultWithOutAlerts("update VVSR_TAC INNER JOIN OUTL ON OUTL.OUTL_ID = VVSR_TAC.OUTL_ID" &
                                        " SET VVSR_TAC.Client_ID= OUTL.CLIENT_ID;")
            End If


            version = 37
            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & version)

        End If
        'Ver2_4_6_8
        'Ver 2.4.6.12 agregando campo servicios farmacia , Paraguay
        If version < 38 Then
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL` ADD COLUMN `SERV_FARMACY` INT(11) NOT NULL DEFAULT '0' AFTER `SERV_RESTAURANT`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `SERV_FARMACY` INT(11) NOT NULL DEFAULT '0' AFTER `SERV_RESTAURANT`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC` ADD COLUMN `SERV_FARMACY` INT(11) NOT NULL DEFAULT '0' AFTER `SERV_RESTAURANT`;")
            BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TEMPLATE` ADD COLUMN `SERV_FARMACY` INT(11) NOT NULL DEFAULT '0' AFTER `SERV_RESTAURANT`;")
            version = 38
            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & version)
        End If
        'jpcst ver2_4_6_13
        If version < 40 And Model <> "JPCST" Then
            ' Seeds FORECOURT_LAYOUT codes 0 to 3 only when the group has no rows, so they are
            ' never duplicated. LIKE with no wildcard behaves as an equality match. The version
            ' advances whether or not rows were inserted.
            If BD.QueryView("select count(*) from LK where LK_GRP_NAME like 'FORECOURT_LAYOUT' ").Rows(0).Item(0) = 0 Then
                BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`) VALUES ('FORECOURT_LAYOUT', '0', 'N/A', 'N/A', 'N/A');")
                BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`) VALUES ('FORECOURT_LAYOUT', '1', 'Otro', 'Other', 'Otro');")
                BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`) VALUES ('FORECOURT_LAYOUT', '2', 'Four Square', '4-6 Square', '4-6 Square');")
                BD.ConsultWithOutAlerts("INSERT INTO `LK` (`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`) VALUES ('FORECOURT_LAYOUT', '3', 'Peaje', 'Starting Gate', 'Peaje');")
            End If
            version = 40
            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & version)
        End If

        If version < 41 And Model = "JPCST" Then
            ' JPCST only. Four independent probe-and-add blocks follow. Each probe checks one
            ' table, but its branch may alter several. For example, the Client_ANS probe reads
            ' only OUTL yet adds the column to OUTL, OUTL_TAC and OUTL_HISTORIC together.
            If BD.ConsultWithOutAlerts("select Client_ANS from OUTL LIMIT 1") Then
            Else

                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL`" & vbTab & _
"ADD COLUMN `Client_ANS` varchar(50)  NULL DEFAULT ''" & _
" AFTER `CLNT_OUTL_ID`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC`" & vbTab & _
"ADD COLUMN `Client_ANS` varchar(50)  NULL DEFAULT ''" & _
" AFTER `CLNT_OUTL_ID`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `Client_ANS` varchar(50)  NULL DEFAULT ''" & _
" AFTER `CLNT_OUTL_ID`;")

          
            End If

            ' VVSR gets CLIENT_ID after Ref_Prod with the '' default and no back-fill.
            If BD.ConsultWithOutAlerts("select Client_ID from VVSR LIMIT 1") Then
            Else
                BD.ConsultWithOutAlerts("ALTER TABLE `VVSR`" & vbTab & _
"ADD COLUMN `CLIENT_ID` varchar(50)  NULL DEFAULT ''" & _
" AFTER `Ref_Prod`;")
                
            End If

            ' Mirrors the version 37 block. On a database that already ran that step, this probe
            ' succeeds and nothing happens.
            If BD.ConsultWithOutAlerts("select Client_ID from VVSR_TAC LIMIT 1") Then
            Else
                BD.ConsultWithOutAlerts("ALTER TABLE `VVSR_TAC`" & vbTab &
                                        "ADD COLUMN `CLIENT_ID` varchar(50)  NULL DEFAULT ''" & _
" AFTER `Ref_Prod`;")
                BD.ConsultWithOutAlerts("update VVSR_TAC INNER JOIN OUTL ON OUTL.OUTL_ID = VVSR_TAC.OUTL_ID" &
                                        " SET VVSR_TAC.Client_ID= OUTL.CLIENT_ID;")
            End If
            ' The OUTL probe also governs the OUTL_TAC and OUTL_HISTORIC additions. It runs after
            ' the VVSR_TAC back-fill above, which reads OUTL.CLIENT_ID.
            If BD.ConsultWithOutAlerts("select Client_ID from OUTL LIMIT 1") Then
            Else

                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL`" & vbTab &
                                        "ADD COLUMN `CLIENT_ID` varchar(50)  NULL DEFAULT ''" & _
                                        " AFTER `CLNT_OUTL_ID`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_TAC`" & vbTab &
                                        "ADD COLUMN `CLIENT_ID` varchar(50)  NULL DEFAULT ''" & _
    " AFTER `CLNT_OUTL_ID`;")
                BD.ConsultWithOutAlerts("ALTER TABLE `OUTL_HISTORIC` ADD COLUMN `CLIENT_ID` varchar(50)  NULL DEFAULT ''" & _
    " AFTER `CLNT_OUTL_ID`;")
           
            End If
            ' 41 is the highest version this method writes, so a database at 41 or above skips
            ' every block.
            version = 41
            BD.QueryUpdate("update BD_VERSION Set BD_VERSION1=" & version)
        End If

    End Sub
End Class
