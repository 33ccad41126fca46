-- Seed rows a first run needs. Passwords are stored as FuncionEncriptacion.EncriptarStr stores them
-- (Base64 of the UTF-8 bytes): 'demo' -> 'ZGVtbw==', 'multi' -> 'bXVsdGk='.
USE DORVANEX_USERS;
INSERT INTO APPS_ (ID, NAME) VALUES (1, 'Analyzer'), (2, 'Planner'), (4, 'Survey');
INSERT INTO INFO_ (ID_, Name_, name_Display, SOURCE_, UID_, PWD_, PORT_) VALUES
  (1, 'DEMO_MARKET', 'Demo Market', '127.0.0.1', 'dorvanex', 'ZG9ydmFuZXg=', '3306'),
  (2, 'DEMO_MARKET', 'Demo Market (copy)', '127.0.0.1', 'dorvanex', 'ZG9ydmFuZXg=', '3306');
-- empresa 'DORVANEX' is the company user (extra menus, edits); 'demo' logs straight in (one model),
-- 'multi' has two models so the product/model step shows.
INSERT INTO USERS (USERS_ID, user_level, user_name, OUTL_ID, empresa, User_Login, user_password, timebomb, user_last_save, user_email) VALUES
  (1, 1, 'Demo User', 0, 'DORVANEX', 'demo', 'ZGVtbw==', 900000, NOW(), 'demo@example.com'),
  (2, 1, 'Multi User', 0, 'DORVANEX', 'multi', 'bXVsdGk=', 900000, NOW(), 'multi@example.com');
INSERT INTO USERS_MODEL (USER_ID, MODEL_ID, APP_ID) VALUES (1, 1, 1), (2, 1, 1), (2, 2, 1), (2, 1, 2);
INSERT INTO APP_VERSION (NAME, V1, V2, V3, V4, LOCATION) VALUES ('ANALYZER2015', 0, 0, 0, 0, '');

USE DEMO_MARKET;
-- Schema already at the newest version block of BD_Version_Adjustments (42): no upgrade runs.
INSERT INTO BD_VERSION (BD_VERSION1) VALUES (42);
INSERT INTO MKT (version, CNTRY_NAME, REF_PROD) VALUES ('1', 'Colombia', 1);
INSERT INTO SETTINGS (Version, MODEL, LANGUAGES, PHOTOS_DIR, Market_Name, KML_DIR, Isochrone, MAX_LAT, MIN_LAT, MAX_LON, MIN_LON,
  PRICING_MODULE, INDUSTRY, DmdDsl100, MAIN_TACTIC_ID, DEFAULT_ROUTING, PHOTOS_UPLOAD_PATH, KML_PATH, LOCAL_PHOTOS_DIR, MAP_DIR, DRIVE_LETTER, AsTheCrowFlies, VOLUME_UNIT)
VALUES ('1', 'LAGAS', 'English,Spanish', '', 'Demo Market', '', '', 4.75, 4.55, -74.00, -74.20,
  0, 'FUEL', 0, 0, 'OSM', '', '', '', '', '', 1, 1);
INSERT INTO PRODS (Ref_Prod, PROD_NAME, Abreviacion, PROD_DESC_TXT, producto, Modeled, VOL_UNIT, CLIENT_NAME, Closed_Prod) VALUES
  (1, 'Gasoline', 'GAS', 'Gasoline', 1, 1, 'GAL', '', 1),
  (2, 'Diesel', 'DSL', 'Diesel', 2, 1, 'GAL', '', 1);
INSERT INTO TACTIC (TACTIC_ID, TACTIC_DESC, TACTIC_DATE, level1, level2, UserID, RAN, ROUTING_METHOD, VOLUME_LIMIT, RUN_ERROR)
VALUES (0, 'Base Case', NOW(), '', '', 1, 1, 'OSM', 1000, '');
-- A square around Bogota.
INSERT INTO BOUNDARY (SeqNum, Lat, Lon) VALUES (1, 4.55, -74.20), (2, 4.75, -74.20), (3, 4.75, -74.00), (4, 4.55, -74.00), (5, 4.55, -74.20);
INSERT INTO LK (LK_GRP_NAME, BASE_CODE, CODE_NAME, English, Spanish, Japanese) VALUES
  ('TYPE_OF_OPERATION', 1, 'CODO', 'CODO', 'CODO', ''), ('TYPE_OF_OPERATION', 2, 'COCO', 'COCO', 'COCO', ''),
  ('TYPE_OF_OPERATION', 3, 'DODO', 'DODO', 'DODO', ''), ('TYPE_OF_OPERATION', 4, 'OTHER', 'Other', 'Otro', ''),
  ('JEFE_ZONA', 1, 'North', 'North', 'Norte', ''), ('JEFE_ZONA', 2, 'South', 'South', 'Sur', ''),
  ('TYPE_STORE', 1, 'Convenience', 'Convenience', 'Tienda', '');
-- Six open outlets (P1/P2 offered) inside the boundary.
INSERT INTO OUTL (OUTL_ID, ID, OUTL_NAME, ADDRESS, Municipio, Departamento, LATY_NUM, LONX_NUM, TYPE_OF_OPERATION, JEFE_ZONA_ID,
  P1_BR_NAME, P2_BR_NAME, P1_OFFR_ANS, P2_OFFR_ANS, P1_VOL, P2_VOL, SRVY_DATE) VALUES
  (1, 1, 'Calle 26', 'Calle 26 # 68-10', 'Bogota', 'Cundinamarca', 4.6480, -74.1000, 1, 1, 'TERPEL', 'TERPEL', 1, 1, 120000, 60000, NOW()),
  (2, 2, 'Autopista Norte', 'Autopista Norte # 120-05', 'Bogota', 'Cundinamarca', 4.7020, -74.0560, 2, 1, 'PRIMAX', 'PRIMAX', 1, 1, 150000, 80000, NOW()),
  (3, 3, 'Avenida Boyaca', 'Avenida Boyaca # 45-20', 'Bogota', 'Cundinamarca', 4.6660, -74.1150, 1, 2, 'BIOMAX', 'BIOMAX', 1, 1, 90000, 40000, NOW()),
  (4, 4, 'Chapinero', 'Carrera 7 # 60-15', 'Bogota', 'Cundinamarca', 4.6450, -74.0620, 3, 1, 'TEXACO', 'TEXACO', 1, 1, 80000, 30000, NOW()),
  (5, 5, 'Kennedy', 'Avenida 1 de Mayo # 70-30', 'Bogota', 'Cundinamarca', 4.6200, -74.1400, 4, 2, 'TERPEL', 'TERPEL', 1, 1, 110000, 70000, NOW()),
  (6, 6, 'Usaquen', 'Carrera 7 # 140-10', 'Bogota', 'Cundinamarca', 4.7200, -74.0300, 1, 1, 'MOBIL', 'MOBIL', 1, 1, 100000, 50000, NOW());
-- Base-case scores (tactic 0) for both products.
INSERT INTO VVSR_TAC (OUTL_ID, TACTIC_ID, Ref_Prod, BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, Survey_Vol, CALC_VOL, CALC_AFT_CIERRE, LOC_VOL, ACTIVE)
  SELECT OUTL_ID, 0, 1, P1_BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, P1_VOL, P1_VOL, P1_VOL, P1_VOL, 1 FROM OUTL
  UNION ALL SELECT OUTL_ID, 0, 2, P2_BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, P2_VOL, P2_VOL, P2_VOL, P2_VOL, 1 FROM OUTL;
INSERT INTO VVSR (OUTL_ID, Ref_Prod, BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, Survey_Vol, CALC_VOL, CALC_AFT_CIERRE, LOC_VOL, ACTIVE)
  SELECT OUTL_ID, Ref_Prod, BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, Survey_Vol, CALC_VOL, CALC_AFT_CIERRE, LOC_VOL, ACTIVE FROM VVSR_TAC WHERE TACTIC_ID = 0;
-- Lookups of the demographic and traffic-count editors, and one theme variable (frm_Theme).
INSERT INTO LK (LK_GRP_NAME, BASE_CODE, CODE_NAME, English, Spanish, Japanese) VALUES
  ('TYPE_OF_D', 0, 'Residential', 'Residential', 'Residencial', ''), ('TYPE_OF_D', 1, 'Commercial', 'Commercial', 'Comercial', ''),
  ('TYPE_OF_COUNT', 0, 'Manual', 'Manual', 'Manual', ''), ('TYPE_OF_COUNT', 1, 'Automatic', 'Automatic', 'Automatico', '');
INSERT INTO OUTL_LABEL (NameID, VAR_NAME, english, Spanish, thematic) VALUES ('OUTL.P1_VOL', 'OUTL.P1_VOL', 'Gasoline volume', 'Volumen gasolina', 1);
-- Brand summary of the seed outlets (quads list brands from it).
INSERT INTO BRAND (BR_NAME, Ref_Prod, N_Sites) VALUES ('TERPEL', 1, 2), ('PRIMAX', 1, 1), ('BIOMAX', 1, 1), ('TEXACO', 1, 1), ('MOBIL', 1, 1),
  ('TERPEL', 2, 2), ('PRIMAX', 2, 1), ('BIOMAX', 2, 1), ('TEXACO', 2, 1), ('MOBIL', 2, 1);
-- Scoring models: the regression coefficients of the tactic run (RC b0..b16, per product), base-case
-- scores of the seed outlets, their base-case convenience ratings (CR, tactic 0: straight-line km, no override)
-- and one demand point (D) at Carrera 15 # 85 (4.6800, -74.0800), where the tests open a new outlet.
INSERT INTO RC (Ref_Prod, b0, b1, b2, b3, b4, b5, b6, b7, b8, b9, b10, b11, b12, b13, b14, b15, b16) VALUES
  (1, 3, 0.5, 0.3, 0.4, 0.2, 0.3, 0.2, 0, 1, 0.5, 1, 1, 1, 1, 1, 4000, 1),
  (2, 2, 0.5, 0.3, 0.4, 0.2, 0.3, 0.2, 0, 1, 0.5, 1, 1, 1, 1, 1, 4000, 1);
UPDATE VVSR SET DMD_SCR = 100, TRAFFIC_SCR = 100, FAC_SCR = 100, MERCH_SCR = 100, PRICE_SCR = 100, AREA_SCR = 100, OPER_SCR = 100, BA_SCR = 25, BC_SCR = 1;
INSERT INTO CR (TACTIC_ID, FR_OUTL_ID, TO_OUTL_ID, CONV_RATE, ATCF, ORIG_CR)
  SELECT 0, a.OUTL_ID, b.OUTL_ID, ROUND(GetDistance(a.LATY_NUM, a.LONX_NUM, b.LATY_NUM, b.LONX_NUM), 3), 0, 0 FROM OUTL a, OUTL b;
UPDATE CR SET ATCF = CONV_RATE, ORIG_CR = CONV_RATE WHERE TACTIC_ID = 0;
-- Its demand columns are what LA_DEMAND.Calc_LA_DMD gives (MKT version 1): GAS = AUTO*100, DSL = (5*income)^0.5, CST = income^0.5*households + 10*AUTO.
INSERT INTO D (DMD_ID, TACTIC_ID, LATY_NUM, LONX_NUM, GAS_DEMAND, DSL_Demand, CST_DEMAND, GNC_Demand, AUTO_CNT, HSEHLD_CNT, MED_HH_INC_AMT, GNV_CNT)
  VALUES (1, 0, 4.6800, -74.0800, 2000, POW(200000, 0.5), 10200, 0, 20, 50, 40000, 0);
-- Product 3 exists but is not modeled (the market averages read its Modeled flag, as they read product 4's).
INSERT INTO PRODS (Ref_Prod, PROD_NAME, Abreviacion, PROD_DESC_TXT, producto, Modeled, VOL_UNIT, CLIENT_NAME, Closed_Prod) VALUES
  (3, 'C-Store', 'CST', 'C-Store', 3, 0, 'USD', '', 1);
-- Observed prices and volumes; MKT holds the averages LAMKTAVG.CalcLaMktAverages computes from them.
UPDATE OUTL SET GAS_ATTD_GRD1_PRICE = ELT(OUTL_ID, 150, 160, 175, 0, 0, 0), GAS_ATTD_GRD2_PRICE = ELT(OUTL_ID, 170, 180, 0, 0, 0, 0),
  DSL_ATTD_GRD1_PRICE = ELT(OUTL_ID, 140, 150, 0, 0, 0, 0), WSH_VOL = ELT(OUTL_ID, 300, 0, 0, 500, 0, 0), OIL_CHANGE_VOL = ELT(OUTL_ID, 0, 60, 0, 0, 0, 0);
UPDATE MKT SET GAS_PRICE_ATTD_GRD1_AVG = 162, GAS_PRICE_ATTD_GRD2_AVG = 175, DSL_PRICE_ATTD_GRD1_AVG = 145, WSH_VOL_AVG = 400, OIL_CHANGE_AVG = 60,
  QSR_SALES_AVG = 0, GAS_OBS_VOL_AVG = 650000 / 6, DSL_OBS_VOL_AVG = 55000, CST_PRICE_1_AVG = 2000;
-- The local-server (Japanese survey) path: FrmStart's "Local Server Setup" opens only a JPCST market.
-- User 'jp' (password 'jp' -> 'anA=') has one model, DEMO_JAPAN: convenience stores in Sapporo (ten, with those below).
USE DORVANEX_USERS;
INSERT INTO INFO_ (ID_, Name_, name_Display, SOURCE_, UID_, PWD_, PORT_) VALUES (3, 'DEMO_JAPAN', 'Demo Japan', '127.0.0.1', 'root', '', '3306');
INSERT INTO USERS (USERS_ID, user_level, user_name, OUTL_ID, empresa, User_Login, user_password, timebomb, user_last_save, user_email) VALUES
  (3, 1, 'Japan User', 0, 'DEMO', 'jp', 'anA=', 900000, NOW(), 'jp@example.com');
INSERT INTO USERS_MODEL (USER_ID, MODEL_ID, APP_ID) VALUES (3, 3, 1);
USE DEMO_JAPAN;
INSERT INTO BD_VERSION (BD_VERSION1) VALUES (42);
INSERT INTO MKT (version, CNTRY_NAME, REF_PROD) VALUES ('1', 'Japan', 1);
INSERT INTO SETTINGS (Version, MODEL, LANGUAGES, PHOTOS_DIR, Market_Name, KML_DIR, Isochrone, MAX_LAT, MIN_LAT, MAX_LON, MIN_LON,
  PRICING_MODULE, INDUSTRY, DmdDsl100, MAIN_TACTIC_ID, DEFAULT_ROUTING, PHOTOS_UPLOAD_PATH, KML_PATH, LOCAL_PHOTOS_DIR, MAP_DIR, DRIVE_LETTER, AsTheCrowFlies, VOLUME_UNIT)
VALUES ('1', 'JPCST', 'English,Japanese', '', 'Demo Japan', '', '', 43.10, 43.00, 141.42, 141.28,
  0, 'CVS', 0, 0, 'OSM', '', '', '', '', '', 1, 1);
INSERT INTO PRODS (Ref_Prod, PROD_NAME, Abreviacion, PROD_DESC_TXT, producto, Modeled, VOL_UNIT, CLIENT_NAME, Closed_Prod) VALUES
  (1, 'Convenience store', 'CVS', 'Convenience store', 1, 1, 'YEN', '', 1);
INSERT INTO TACTIC (TACTIC_ID, TACTIC_DESC, TACTIC_DATE, level1, level2, UserID, RAN, ROUTING_METHOD, VOLUME_LIMIT, RUN_ERROR)
VALUES (0, 'Base Case', NOW(), '', '', 3, 1, 'OSM', 1000, '');
-- A square around Sapporo.
INSERT INTO BOUNDARY (SeqNum, Lat, Lon) VALUES (1, 43.00, 141.28), (2, 43.10, 141.28), (3, 43.10, 141.42), (4, 43.00, 141.42), (5, 43.00, 141.28);
-- Convenience stores (business type 1) selling product 1: the JP model counts a grocery (type 3) under product 2.
-- The JP planner's alternative of a store writes only the screen's fields: the store still sells product 1.
ALTER TABLE OUTL_TAC ALTER COLUMN P1_OFFR_ANS SET DEFAULT 1;
INSERT INTO OUTL (OUTL_ID, ID, OUTL_NAME, ADDRESS, CITY, LATY_NUM, LONX_NUM, TYPE_OF_OPERATION, Type_Business_LK, P1_BR_NAME, P1_OFFR_ANS, P1_VOL, SRVY_DATE) VALUES
  (1, 1, 'Odori', 'Odori Nishi 4', 'Sapporo', 43.0605, 141.3540, 1, 1, 'CVS', 1, 5000, NOW()),
  (2, 2, 'Susukino', 'Minami 4 Nishi 3', 'Sapporo', 43.0555, 141.3530, 1, 1, 'CVS', 1, 6000, NOW()),
  (3, 3, 'Sapporo Station', 'Kita 6 Nishi 4', 'Sapporo', 43.0686, 141.3508, 1, 1, 'CVS', 1, 7000, NOW()),
  (4, 4, 'Maruyama', 'Minami 1 Nishi 27', 'Sapporo', 43.0540, 141.3160, 1, 1, 'CVS', 1, 4000, NOW());
USE DEMO_MARKET;
-- One-page reports: product 4 (CNG, not modeled: the sheets hide its fields), the lookup groups the
-- sheets take captions from, area 25909's outlets (batch prints), last year's survey (outlet 1 had another
-- brand and volume) and a tactic row (outlet 2 rebranded in tactic 1).
INSERT INTO PRODS (Ref_Prod, PROD_NAME, Abreviacion, PROD_DESC_TXT, producto, Modeled, VOL_UNIT, CLIENT_NAME, Closed_Prod) VALUES
  (4, 'CNG', 'GNV', 'Natural gas', 4, 0, 'M3', '', 1);
INSERT INTO LK (LK_GRP_NAME, BASE_CODE, CODE_NAME, English, Spanish, Japanese) VALUES
  ('FORECOURT_LAYOUT', 0, 'N/A', 'N/A', 'N/A', ''), ('FORECOURT_LAYOUT', 1, 'Otro', 'Other', 'Otro', ''),
  ('FORECOURT_LAYOUT', 2, 'Four Square', 'Four Square', 'Four Square', ''), ('FORECOURT_LAYOUT', 3, 'Peaje', 'Toll', 'Peaje', ''),
  ('TYPE_OF_OPERATION2', 1, 'CODO', 'CODO', 'CODO', ''), ('TYPE_OF_OPERATION2', 2, 'COCO', 'COCO', 'COCO', ''),
  ('TYPE_OF_OPERATION2', 3, 'DODO', 'DODO', 'DODO', ''), ('TYPE_OF_OPERATION2', 4, 'OTHER', 'Other', 'Otro', ''),
  ('TACTIC_TYPE', 0, 'Change', 'Change', 'Cambio', ''), ('TACTIC_TYPE', 1, 'Rebrand', 'Rebrand', 'Cambio de marca', ''),
  ('TACTIC_TYPE', 2, 'New Build', 'New Build', 'Nueva EDS', '');
INSERT INTO AREAS_OUTL (Area_ID, OUTL_ID) VALUES (25909, 1), (25909, 2), (376, 3);
-- The DORTAVEX sheet's blank pages list the outlets of region 'Troncal 40'.
UPDATE OUTL SET REGION = 'Troncal 40' WHERE OUTL_ID = 6;
INSERT INTO OUTL_PREV_YR SELECT * FROM OUTL;
UPDATE OUTL_PREV_YR SET P1_BR_NAME = 'PRIMAX', P1_VOL = 100000 WHERE OUTL_ID = 1;
INSERT INTO TACTIC (TACTIC_ID, TACTIC_DESC, TACTIC_DATE, level1, level2, UserID, RAN, ROUTING_METHOD, VOLUME_LIMIT, RUN_ERROR)
VALUES (1, 'Rebrand Autopista Norte', NOW(), '', '', 1, 0, 'OSM', 1000, '');
INSERT INTO OUTL_TAC SELECT 1, OUTL.* FROM OUTL WHERE OUTL_ID = 2;
UPDATE OUTL_TAC SET P1_BR_NAME = 'BIOMAX', P2_BR_NAME = 'BIOMAX', Tac_Type = 1, TACTIC_DESC = 'Rebrand Autopista Norte' WHERE OUTL_ID = 2 AND TACTIC_ID = 1;
-- Price-zone settings (one row): the mass price tactics are the tactics whose description holds this text.
INSERT INTO DEMO_MARKET.PRICE_ZONES_SETTINGS (MASS_TACTIC_NAME, MIN_NUM_KC, MIN_VOL_CNG) VALUES ('Price -3', 0, 0);
-- Price zones and zones of the earlier main window: the client brand, the mass price tactics' text, limits.
USE DEMO_JAPAN;
INSERT INTO PRICE_ZONES_SETTINGS (CLIENT_NAME1, MASS_TACTIC_NAME, MIN_NUM_KC, MIN_VOL_CNG) VALUES ('CVS', 'Price -3', 10, 1000);
INSERT INTO ZONES_SETTINGS (CLIENT_NAME) VALUES ('CVS');
INSERT INTO ZONES (ZONE_ID, Zone_Name) VALUES (1, 'Chuo'), (2, 'Kita');
-- Rule-table checks (QCONTROL_LA.LogicChecks_Lat): message in column 7 (ErrorMessage), field in column 8 (focusField).
USE DORVANEX_GENERIC_TBLS;
INSERT INTO LOGIC_ERROR_LA (ID, DORVANEX_PRODUCT, Producto, formula, English, Spanish, Japanese, ErrorMessage, focusField) VALUES
  (1, 0, 1, 'P1_OFFR_ANS=1 AND (P1_VOL IS NULL OR P1_VOL=0)', 'Warning: Gasoline offered but its volume is 0', 'Advertencia: ofrece gasolina pero su volumen es 0', '', 'Warning: Gasoline offered but its volume is 0', 'P1_VOL'),
  (2, 0, 2, 'P2_OFFR_ANS=1 AND P2_VOL<35000 AND TYPE_OF_OPERATION=3', 'Warning: DODO outlet with a diesel volume below 35000', 'Advertencia: DODO con volumen de diesel menor a 35000', '', 'Warning: DODO outlet with a diesel volume below 35000', 'P2_VOL');
-- Tactics and queries: the tactic-type letters of the result grids (0 base, 1 changed, 2 new, 3 closed).
USE DEMO_MARKET;
INSERT INTO TAC_DESCRIPTION (Code, Abbrev) VALUES (0, 'B'), (1, 'M'), (2, 'N'), (3, 'C');
INSERT INTO DEMO_JAPAN.TAC_DESCRIPTION SELECT * FROM TAC_DESCRIPTION;
-- Surveys: Client_ANS is a check box on the LA planner/survey screens (0/1, as they write it).
USE DEMO_MARKET;
UPDATE OUTL SET Client_ANS = '0';
-- The Japan model on DEMO_JAPAN: the market averages (the facility points divide by the fixture, area and
-- parking ones, so they must not be 0; only milk and egg have price averages, the other items score 0), the rating
-- coefficients, base-case scores (calibrated further below), straight-line convenience ratings,
-- one demand zone at Odori (CST demand = (households + 0.06 enrolment2 + 0.16 enrolment3 + employees)^0.4 = 1000^0.4)
-- and one rule of the JP error checks (QCONTROL_JP: message at column 7, field at 8).
USE DEMO_JAPAN;
UPDATE MKT SET AVG_PRICE_MILK = 200, AVG_PRICE_EGG = 250, AVG_FREEZER_DOOR_CNT = 4, AVG_REFRIGERATOR_DOOR_CNT = 10, AVG_OPEN_CASE_WIDTH = 6,
  AVG_SALES_AREA_SIZE = 100, AVG_DEDICATED_PARKING_CNT = 5, AVG_HOTCHEF_WIDTH = 3;
INSERT INTO RC (Ref_Prod, b0, b1, b2, b3, b4, b5, b6, b7, b8, b9, b10, b11, b12, b13, b14, b15, b16) VALUES
  (1, 3, 0.5, 0.3, 0.4, 0.2, 0.3, 0.2, 0, 1, 0.5, 1, 1, 1, 1, 1, 4000, 1);
INSERT INTO VVSR (OUTL_ID, Ref_Prod, BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, Survey_Vol, CALC_VOL, CALC_AFT_CIERRE, LOC_VOL, ACTIVE,
  DMD_SCR, TRAFFIC_SCR, FAC_SCR, MERCH_SCR, PRICE_SCR, AREA_SCR, OPER_SCR, BA_SCR, BC_SCR)
  SELECT OUTL_ID, 1, P1_BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, P1_VOL, P1_VOL, P1_VOL, P1_VOL, 1, 100, 100, 100, 100, 100, 100, 100, 25, 1 FROM OUTL;
INSERT INTO CR (TACTIC_ID, FR_OUTL_ID, TO_OUTL_ID, CONV_RATE, ATCF, ORIG_CR)
  SELECT 0, a.OUTL_ID, b.OUTL_ID, ROUND(GetDistance(a.LATY_NUM, a.LONX_NUM, b.LATY_NUM, b.LONX_NUM), 3), 0, 0 FROM OUTL a, OUTL b;
UPDATE CR SET ATCF = CONV_RATE, ORIG_CR = CONV_RATE WHERE TACTIC_ID = 0;
INSERT INTO D (DMD_ID, TACTIC_ID, LATY_NUM, LONX_NUM, CST_DEMAND, HSEHLD_CNT, ENROLL2_CNT, ENROLL3_CNT, EMP_CNT)
  VALUES (1, 0, 43.0605, 141.3540, POW(1000, 0.4), 900, 1000, 250, 0);
USE DORVANEX_GENERIC_TBLS;
INSERT INTO LOGIC_ERROR_JP (ID, DORVANEX_PRODUCT, Producto, formula, English, Spanish, Japanese, ErrorMessage, focusField) VALUES
  (1, 0, 0, 'P1_VOL < 4500', 'Warning: store sales below 4500', 'Advertencia: ventas de la tienda menores a 4500', '', 'Warning: store sales below 4500', 'P1_VOL');
-- Japanese surveys and planner: the tactic types the JP planner lists.
INSERT INTO DEMO_JAPAN.LK (LK_GRP_NAME, BASE_CODE, CODE_NAME, English, Spanish, Japanese) VALUES
  ('TACTIC_TYPE', 0, 'Change', 'Change', 'Cambio', ''), ('TACTIC_TYPE', 1, 'Rebrand', 'Rebrand', 'Cambio de marca', ''),
  ('TACTIC_TYPE', 2, 'New Build', 'New Build', 'Nueva EDS', '');
-- The JP store-attribute screens (frmJP_Analyzer, frmRO_JP_Planner, frmOnePAGER_JP): the lookup groups their
-- ComboDORVANEX fields read (LookUp), captioned as frmJP_Survey's answers; code 0 is the entry an unset column selects.
INSERT INTO DEMO_JAPAN.LK (LK_GRP_NAME, BASE_CODE, CODE_NAME) VALUES
  ('NEW_ALTER_CLOSE', 0, 'Existing'), ('NEW_ALTER_CLOSE', 1, 'New'), ('NEW_ALTER_CLOSE', 2, 'Closed'),
  ('NEW_ALTER_CLOSE', 3, 'Rehabed'),
  ('TYPE_OF_OPERATION', 0, 'N/A'), ('TYPE_OF_OPERATION', 1, 'Independent'), ('TYPE_OF_OPERATION', 2, 'Franchise'),
  ('STREET_TYPE', 0, 'N/A'), ('STREET_TYPE', 1, 'Principal'), ('STREET_TYPE', 2, 'Primary'),
  ('STREET_TYPE', 3, 'Secondary'), ('STREET_TYPE', 4, 'Minor Road'), ('STREET_TYPE', 5, 'Other Road'),
  ('TRAFFIC', 0, 'None'), ('TRAFFIC', 1, '< 2,500'), ('TRAFFIC', 2, '2,500-5,000'), ('TRAFFIC', 3, '5,000-7,000'),
  ('TRAFFIC', 4, '7,000-10,000'), ('TRAFFIC', 5, '10,000-15,000'), ('TRAFFIC', 6, '15,000-20,000'),
  ('TRAFFIC', 7, '20,000-25,000'), ('TRAFFIC', 8, '25,000-35,000'), ('TRAFFIC', 9, '35,000-45,000'),
  ('TRAFFIC', 10, '> 45,000'),
  ('TYPE_BUSINESS', 0, 'N/A'), ('TYPE_BUSINESS', 1, 'CVS'), ('TYPE_BUSINESS', 2, 'Hypermart'),
  ('TYPE_BUSINESS', 3, 'Grocery'), ('TYPE_BUSINESS', 4, 'Mini Mart'), ('TYPE_BUSINESS', 5, 'Ichiba'),
  ('TYPE_BUSINESS', 6, 'Tobacco Store'), ('TYPE_BUSINESS', 7, 'Liquor'), ('TYPE_BUSINESS', 8, 'Rice'),
  ('TYPE_BUSINESS', 9, 'Department'), ('TYPE_BUSINESS', 10, 'Discount Food'), ('TYPE_BUSINESS', 11, 'General'),
  ('TYPE_BUSINESS', 12, 'Fast Food'), ('TYPE_BUSINESS', 13, 'Drug'), ('TYPE_BUSINESS', 14, 'Home Center'),
  ('LANES', 0, 'No Sidestreet'), ('LANES', 1, 'No Middle Line'), ('LANES', 2, '1 Lane'), ('LANES', 3, '2 Lanes'),
  ('LANES', 4, '3 Lanes'), ('LANES', 5, '4 Lanes'),
  ('LOCATION', 0, 'N/A'), ('LOCATION', 1, 'Shopping'), ('LOCATION', 2, 'Residential'),
  ('LOCATION', 3, 'T-Intersection'), ('LOCATION', 4, 'Corner'), ('LOCATION', 5, 'Inside/Other'),
  ('LOT_RANGE', 0, 'N/A'), ('LOT_RANGE', 1, '< 10 M'), ('LOT_RANGE', 2, '11-15M'), ('LOT_RANGE', 3, '16-20M'),
  ('LOT_RANGE', 4, '21-25M'), ('LOT_RANGE', 5, '26-30M'), ('LOT_RANGE', 6, '31-40M'), ('LOT_RANGE', 7, '41-50M'),
  ('LOT_RANGE', 8, '51-75M'), ('LOT_RANGE', 9, '76-100M'), ('LOT_RANGE', 10, '101-150M'), ('LOT_RANGE', 11, '>150M'),
  ('CURB_PARKING', 0, 'No Parking Spaces'), ('CURB_PARKING', 1, 'Turning Impossible'),
  ('CURB_PARKING', 2, 'Turn Sidewalk'), ('CURB_PARKING', 3, 'Possible'),
  ('ON_STREET_PARKING', 0, 'N/A'), ('ON_STREET_PARKING', 1, 'No'), ('ON_STREET_PARKING', 2, 'Sometimes'),
  ('ON_STREET_PARKING', 3, 'Always'),
  ('YES_NO', 0, 'N/A'), ('YES_NO', 1, 'No'), ('YES_NO', 2, 'Yes'),
  ('DAY_CLOSED', 0, 'None'), ('DAY_CLOSED', 1, 'Monday'), ('DAY_CLOSED', 2, 'Tuesday'), ('DAY_CLOSED', 3, 'Wednesday'),
  ('DAY_CLOSED', 4, 'Thursday'), ('DAY_CLOSED', 5, 'Friday'), ('DAY_CLOSED', 6, 'Saturday'),
  ('DAY_CLOSED', 7, 'Sunday'),
  ('HOTCHEF_TYPE', 0, 'None'), ('HOTCHEF_TYPE', 1, 'Type 1'), ('HOTCHEF_TYPE', 2, 'Type 2'),
  ('HOTCHEF_TYPE', 3, 'Type 3'),
  ('PEDESTRIAN_TRAFFIC', 0, 'None'), ('PEDESTRIAN_TRAFFIC', 1, 'Level 1'), ('PEDESTRIAN_TRAFFIC', 2, 'Level 2'),
  ('PEDESTRIAN_TRAFFIC', 3, 'Level 3'), ('PEDESTRIAN_TRAFFIC', 4, 'Level 4'), ('PEDESTRIAN_TRAFFIC', 5, 'Level 5'),
  ('PEDESTRIAN_TRAFFIC', 6, 'Level 6'), ('PEDESTRIAN_TRAFFIC', 7, 'Level 7'), ('PEDESTRIAN_TRAFFIC', 8, 'Level 8'),
  ('PEDESTRIAN_TRAFFIC', 9, 'Level 9'),
  ('PROXIMITY', 0, 'None'), ('PROXIMITY', 1, '1-50 M'), ('PROXIMITY', 2, '51-100 M'), ('PROXIMITY', 3, '101-300M'),
  ('GONDOLA_HEIGHT', 0, 'N/A'), ('GONDOLA_HEIGHT', 1, 'Not Offered'), ('GONDOLA_HEIGHT', 2, 'Standard (1350mm)'),
  ('GONDOLA_HEIGHT', 3, 'High (1600mm)'),
  ('CI_CURVE', 0, 'N/A'), ('CI_CURVE', 1, 'Curve 1'), ('CI_CURVE', 2, 'Curve 2'), ('CI_CURVE', 3, 'Curve 3'),
  ('CI_CURVE', 4, 'Curve 4'), ('CI_CURVE', 5, 'Curve 5'),
  ('GONDOLA_SIZE_ROOM_TEMP_LIQUORS', 0, 'N/A'), ('GONDOLA_SIZE_ROOM_TEMP_LIQUORS', 1, 'Not Offered'),
  ('GONDOLA_SIZE_ROOM_TEMP_LIQUORS', 2, '1 Gondola'), ('GONDOLA_SIZE_ROOM_TEMP_LIQUORS', 3, '2 Gondolas'),
  ('GONDOLA_SIZE_ROOM_TEMP_LIQUORS', 4, '3 Gondolas'), ('GONDOLA_SIZE_ROOM_TEMP_LIQUORS', 5, '4 Gondolas'),
  ('GONDOLA_SIZE_ROOM_TEMP_LIQUORS', 6, '5 Gondolas'), ('GONDOLA_SIZE_ROOM_TEMP_LIQUORS', 7, '6-10 Gondolas'),
  ('GONDOLA_SIZE_ROOM_TEMP_LIQUORS', 8, '11-20 Gondolas'), ('GONDOLA_SIZE_ROOM_TEMP_LIQUORS', 9, '21-30 Gondolas'),
  ('GONDOLA_SIZE_ROOM_TEMP_LIQUORS', 10, '31 or More'),
  ('GONDOLA_SIZE_PRODUCE', 0, 'N/A'), ('GONDOLA_SIZE_PRODUCE', 1, 'Not Offered'),
  ('GONDOLA_SIZE_PRODUCE', 2, '1 or Less Shelves'), ('GONDOLA_SIZE_PRODUCE', 3, '2 Shelves'),
  ('GONDOLA_SIZE_PRODUCE', 4, '3 Shelves'), ('GONDOLA_SIZE_PRODUCE', 5, '1 Gondola'),
  ('GONDOLA_SIZE_PRODUCE', 6, '2 Gondolas'), ('GONDOLA_SIZE_PRODUCE', 7, '3 Gondolas'),
  ('GONDOLA_SIZE_PRODUCE', 8, '4-10 Gondolas'), ('GONDOLA_SIZE_PRODUCE', 9, '11-20 Gondolas'),
  ('GONDOLA_SIZE_PRODUCE', 10, '21-30 Gondolas'), ('GONDOLA_SIZE_PRODUCE', 11, '31 or More'),
  ('GONDOLA_SIZE_CHILLED_BEVERAGES', 0, 'N/A'), ('GONDOLA_SIZE_CHILLED_BEVERAGES', 1, 'Not Offered'),
  ('GONDOLA_SIZE_CHILLED_BEVERAGES', 2, '1 or Less Shelves'), ('GONDOLA_SIZE_CHILLED_BEVERAGES', 3, '2 Shelves'),
  ('GONDOLA_SIZE_CHILLED_BEVERAGES', 4, '3 Shelves'), ('GONDOLA_SIZE_CHILLED_BEVERAGES', 5, '1 Gondola'),
  ('GONDOLA_SIZE_CHILLED_BEVERAGES', 6, '2 Gondolas'), ('GONDOLA_SIZE_CHILLED_BEVERAGES', 7, '3 Gondolas'),
  ('GONDOLA_SIZE_CHILLED_BEVERAGES', 8, '4 Gondolas'), ('GONDOLA_SIZE_CHILLED_BEVERAGES', 9, '5 Gondolas'),
  ('GONDOLA_SIZE_CHILLED_BEVERAGES', 10, '6-10 Gondolas'), ('GONDOLA_SIZE_CHILLED_BEVERAGES', 11, '11 or More'),
  ('GONDOLA_SIZE_BREAD', 0, 'N/A'), ('GONDOLA_SIZE_BREAD', 1, 'Not Offered'), ('GONDOLA_SIZE_BREAD', 2, '1 Gondola'),
  ('GONDOLA_SIZE_BREAD', 3, '2 Gondolas'), ('GONDOLA_SIZE_BREAD', 4, '3 Gondolas'),
  ('GONDOLA_SIZE_BREAD', 5, '4 Gondolas'), ('GONDOLA_SIZE_BREAD', 6, '5 Gondolas'),
  ('GONDOLA_SIZE_BREAD', 7, '6 Gondolas'), ('GONDOLA_SIZE_BREAD', 8, '7 Gondolas'),
  ('GONDOLA_SIZE_BREAD', 9, '8 Gondolas'), ('GONDOLA_SIZE_BREAD', 10, '9 or More'),
  ('GONDOLA_SIZE_FRESH_FISH', 0, 'N/A'), ('GONDOLA_SIZE_FRESH_FISH', 1, 'Not Offered'),
  ('GONDOLA_SIZE_FRESH_FISH', 2, '1 Gondola'), ('GONDOLA_SIZE_FRESH_FISH', 3, '2 Gondolas'),
  ('GONDOLA_SIZE_FRESH_FISH', 4, '3 Gondolas'), ('GONDOLA_SIZE_FRESH_FISH', 5, '4 Gondolas'),
  ('GONDOLA_SIZE_FRESH_FISH', 6, '5 Gondolas'), ('GONDOLA_SIZE_FRESH_FISH', 7, '6 Gondolas'),
  ('GONDOLA_SIZE_FRESH_FISH', 8, '7 Gondolas'), ('GONDOLA_SIZE_FRESH_FISH', 9, '8 Gondolas'),
  ('GONDOLA_SIZE_FRESH_FISH', 10, '9 or More'),
  ('GONDOLA_SIZE_FRESH_MEAT', 0, 'N/A'), ('GONDOLA_SIZE_FRESH_MEAT', 1, 'Not Offered'),
  ('GONDOLA_SIZE_FRESH_MEAT', 2, '1 or Less Shelves'), ('GONDOLA_SIZE_FRESH_MEAT', 3, '3 Shelves'),
  ('GONDOLA_SIZE_FRESH_MEAT', 4, '1 Gondola'), ('GONDOLA_SIZE_FRESH_MEAT', 5, '5 Gondolas'),
  ('GONDOLA_SIZE_FRESH_MEAT', 6, '6-10 Gondolas'), ('GONDOLA_SIZE_FRESH_MEAT', 7, '11-15 Gondolas'),
  ('GONDOLA_SIZE_FRESH_MEAT', 8, '16-20 Gondolas'), ('GONDOLA_SIZE_FRESH_MEAT', 9, '21 or More'),
  ('GONDOLA_SIZE_DELI', 0, 'N/A'), ('GONDOLA_SIZE_DELI', 1, 'Not Offered'),
  ('GONDOLA_SIZE_DELI', 2, '1 or Less Shelves'), ('GONDOLA_SIZE_DELI', 3, '3 Shelves'),
  ('GONDOLA_SIZE_DELI', 4, '1 Gondola'), ('GONDOLA_SIZE_DELI', 5, '2 Gondolas'),
  ('GONDOLA_SIZE_DELI', 6, '3 Gondolas'), ('GONDOLA_SIZE_DELI', 7, '4 Gondolas'),
  ('GONDOLA_SIZE_DELI', 8, '5 Gondolas'), ('GONDOLA_SIZE_DELI', 9, '6-10 Gondolas'),
  ('GONDOLA_SIZE_DELI', 10, '11 or More'),
  ('FROZEN_FOODS_DOORS', 0, 'N/A'), ('FROZEN_FOODS_DOORS', 1, 'Not Offered'),
  ('FROZEN_FOODS_DOORS', 2, '1 or Less Doors'), ('FROZEN_FOODS_DOORS', 3, '2 Doors'),
  ('FROZEN_FOODS_DOORS', 4, '3 Doors'), ('FROZEN_FOODS_DOORS', 5, '4 Doors'), ('FROZEN_FOODS_DOORS', 6, '5-10 Doors'),
  ('FROZEN_FOODS_DOORS', 7, '11 or More'),
  ('GONDOLA_SIZE_COOKED_NOODLES', 0, 'N/A'), ('GONDOLA_SIZE_COOKED_NOODLES', 1, 'Not Offered'),
  ('GONDOLA_SIZE_COOKED_NOODLES', 2, '1 or Less Shelves'), ('GONDOLA_SIZE_COOKED_NOODLES', 3, '2 Shelves'),
  ('GONDOLA_SIZE_COOKED_NOODLES', 4, '3 Shelves'), ('GONDOLA_SIZE_COOKED_NOODLES', 5, '4 Shelves'),
  ('GONDOLA_SIZE_COOKED_NOODLES', 6, '1 Gondola'), ('GONDOLA_SIZE_COOKED_NOODLES', 7, '2 Gondolas'),
  ('GONDOLA_SIZE_COOKED_NOODLES', 8, '3 or More'),
  ('GONDOLA_SIZE_BENTO', 0, 'N/A'), ('GONDOLA_SIZE_BENTO', 1, 'Not Offered'), ('GONDOLA_SIZE_BENTO', 2, '3 Shelves'),
  ('GONDOLA_SIZE_BENTO', 3, '1 Gondola'), ('GONDOLA_SIZE_BENTO', 4, '2 Gondolas'),
  ('GONDOLA_SIZE_BENTO', 5, '3 Gondolas'), ('GONDOLA_SIZE_BENTO', 6, '4 Gondolas'),
  ('GONDOLA_SIZE_BENTO', 7, '5 or More'),
  ('GONDOLA_SIZE_DAIRY', 0, 'N/A'), ('GONDOLA_SIZE_DAIRY', 1, 'Not Offered'),
  ('GONDOLA_SIZE_DAIRY', 2, '1 or Less Shelves'), ('GONDOLA_SIZE_DAIRY', 3, '2 Shelves'),
  ('GONDOLA_SIZE_DAIRY', 4, '3 Shelves'), ('GONDOLA_SIZE_DAIRY', 5, '1 Gondola'),
  ('GONDOLA_SIZE_DAIRY', 6, '2 Gondolas'), ('GONDOLA_SIZE_DAIRY', 7, '3 Gondolas'),
  ('GONDOLA_SIZE_DAIRY', 8, '4 Gondolas'), ('GONDOLA_SIZE_DAIRY', 9, '5 Gondolas'),
  ('GONDOLA_SIZE_DAIRY', 10, '6 or More'),
  ('DORVANEX_RATING', 0, 'N/A'), ('DORVANEX_RATING', 1, 'Inferior'), ('DORVANEX_RATING', 2, 'Below Avg'),
  ('DORVANEX_RATING', 3, 'Average'), ('DORVANEX_RATING', 4, 'Above Avg'), ('DORVANEX_RATING', 5, 'Superior'),
  ('RATING_3', 0, 'N/A'), ('RATING_3', 1, 'Below Avg'), ('RATING_3', 2, 'Average'), ('RATING_3', 3, 'Above Avg'),
  ('CST_STORE_TYPE', 0, 'N/A'), ('CST_STORE_TYPE', 1, 'Convenience Store'), ('CST_STORE_TYPE', 2, 'Small Store'),
  ('CST_STORE_TYPE', 3, 'Stand-Alone'),
  ('TYPE_LOCATION', 0, 'None'), ('TYPE_LOCATION', 1, 'CBD'), ('TYPE_LOCATION', 2, 'City Street'),
  ('TYPE_LOCATION', 3, 'Rural Rd.'), ('TYPE_LOCATION', 4, 'Mall'), ('TYPE_LOCATION', 5, 'HiperMarket'),
  ('TYPE_LOCATION', 6, 'Highway'),
  ('CST_RATE', 0, 'None'), ('CST_RATE', 1, 'Inferior'), ('CST_RATE', 2, '< Avg'), ('CST_RATE', 3, 'Avg'),
  ('CST_RATE', 4, '> Avg'), ('CST_RATE', 5, 'Superior'),
  ('HYPERMARKET_TYPE', 0, 'None'), ('HYPERMARKET_TYPE', 1, 'Large'), ('HYPERMARKET_TYPE', 2, 'Small'),
  ('HYPERMARKET_TYPE', 3, 'Wholesale'), ('HYPERMARKET_TYPE', 4, 'Specialist'), ('HYPERMARKET_TYPE', 5, 'Other'),
  ('DORVANEX_NEW_RATING', 0, 'N/A'), ('DORVANEX_NEW_RATING', 1, 'Inferior'), ('DORVANEX_NEW_RATING', 2, 'Below Avg'),
  ('DORVANEX_NEW_RATING', 3, 'Average'), ('DORVANEX_NEW_RATING', 4, 'Above Avg'),
  ('DORVANEX_NEW_RATING', 5, 'Superior');
-- Trend report: one survey period, read from this market's own VVSR.
INSERT INTO DEMO_MARKET.TREND_ANALYSIS (BD, id, alias) VALUES ('DEMO_MARKET', 1, '2024');
-- Price screens: the fuels priced in PRICE (PRODUCT_ID = PROD) and the client brand of the price zones.
INSERT INTO DEMO_MARKET.PRICE_PRODS (REF_PROD, ABREVIATION, ACTIVE, PROD, DESCRIPTION) VALUES (1, 'GAS 93', 1, 1, 'GASOLINE 93'), (4, 'DSL', 1, 4, 'DIESEL');
INSERT INTO DEMO_MARKET.ZONES_SETTINGS (CLIENT_NAME) VALUES ('TERPEL');
-- C-store sheet: the store types its STORE_TYPE combo lists (3 is a convenience store, which opens that sheet).
INSERT INTO DEMO_MARKET.LK (LK_GRP_NAME, BASE_CODE, CODE_NAME, English, Spanish, Japanese) VALUES
  ('STORE_TYPE', 0, 'Not Qualifies', 'Not Qualifies', 'No califica', ''), ('STORE_TYPE', 1, 'Variety', 'Variety', 'Variedad', ''),
  ('STORE_TYPE', 2, 'QSR', 'QSR', 'Comida rapida', ''), ('STORE_TYPE', 3, 'Convenience', 'Convenience', 'Tienda', '');
-- Main window and login, on the local-server path: 'survey' (password 'survey') is a Survey-edition
-- (APP_ID 4) user of company DEMO on DEMO_JAPAN; 'jpmulti' (password 'jpmulti', company DORVANEX) has two JPCST
-- models, DEMO_JAPAN and a second entry for it, so the model step and Switch Market show; as Planner (APP_ID 2) it
-- opens DEMO_JAPAN's store planner and tactics.
USE DORVANEX_USERS;
INSERT INTO INFO_ (ID_, Name_, name_Display, SOURCE_, UID_, PWD_, PORT_) VALUES (25, 'DEMO_JAPAN', 'Demo Japan (copy)', '127.0.0.1', 'root', '', '3306');
INSERT INTO USERS (USERS_ID, user_level, user_name, OUTL_ID, empresa, User_Login, user_password, timebomb, user_last_save, user_email) VALUES
  (25, 1, 'Survey User', 0, 'DEMO', 'survey', 'c3VydmV5', 900000, NOW(), 'survey@example.com'),
  (26, 1, 'Japan Multi User', 0, 'DORVANEX', 'jpmulti', 'anBtdWx0aQ==', 900000, NOW(), 'jpmulti@example.com');
INSERT INTO USERS_MODEL (USER_ID, MODEL_ID, APP_ID) VALUES (25, 3, 4), (26, 3, 1), (26, 25, 1), (26, 3, 2);
-- What the jobs read. DEMO_MARKET: eight more TERPEL outlets, so one brand has the ten that frmTrend's
-- default minimum per brand asks for, with their base-case scores and convenience ratings.
USE DEMO_MARKET;
INSERT INTO OUTL (OUTL_ID, ID, OUTL_NAME, ADDRESS, Municipio, Departamento, LATY_NUM, LONX_NUM, TYPE_OF_OPERATION, JEFE_ZONA_ID,
  P1_BR_NAME, P2_BR_NAME, P1_OFFR_ANS, P2_OFFR_ANS, P1_VOL, P2_VOL, SRVY_DATE, GAS_ATTD_GRD1_PRICE, DSL_ATTD_GRD1_PRICE, Client_ANS) VALUES
  (7, 7, 'Calle 80', 'Calle 80 # 70-12', 'Bogota', 'Cundinamarca', 4.6900, -74.0900, 1, 1, 'TERPEL', 'TERPEL', 1, 1, 100000, 50000, NOW(), 162, 145, 0),
  (8, 8, 'Avenida 68', 'Avenida 68 # 22-40', 'Bogota', 'Cundinamarca', 4.6600, -74.0850, 1, 1, 'TERPEL', 'TERPEL', 1, 1, 110000, 45000, NOW(), 158, 142, 0),
  (9, 9, 'Suba', 'Avenida Suba # 115-30', 'Bogota', 'Cundinamarca', 4.7400, -74.0800, 1, 1, 'TERPEL', 'TERPEL', 1, 1, 90000, 40000, NOW(), 165, 148, 0),
  (10, 10, 'Fontibon', 'Calle 17 # 100-05', 'Bogota', 'Cundinamarca', 4.6700, -74.1450, 1, 2, 'TERPEL', 'TERPEL', 1, 1, 95000, 55000, NOW(), 160, 145, 0),
  (11, 11, 'Bosa', 'Autopista Sur # 65-80', 'Bogota', 'Cundinamarca', 4.6100, -74.1850, 1, 2, 'TERPEL', 'TERPEL', 1, 1, 120000, 65000, NOW(), 155, 140, 0),
  (12, 12, 'Engativa', 'Calle 72 # 110-20', 'Bogota', 'Cundinamarca', 4.7050, -74.1100, 1, 1, 'TERPEL', 'TERPEL', 1, 1, 85000, 35000, NOW(), 164, 146, 0),
  (13, 13, 'Calle 13', 'Calle 13 # 50-60', 'Bogota', 'Cundinamarca', 4.6350, -74.1200, 1, 2, 'TERPEL', 'TERPEL', 1, 1, 105000, 60000, NOW(), 161, 144, 0),
  (14, 14, 'Tunal', 'Avenida Boyaca # 48-10 Sur', 'Bogota', 'Cundinamarca', 4.5700, -74.1300, 1, 2, 'TERPEL', 'TERPEL', 1, 1, 80000, 30000, NOW(), 163, 147, 0);
INSERT INTO VVSR_TAC (OUTL_ID, TACTIC_ID, Ref_Prod, BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, Survey_Vol, CALC_VOL, CALC_AFT_CIERRE, LOC_VOL, ACTIVE)
  SELECT OUTL_ID, 0, 1, P1_BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, P1_VOL, P1_VOL, P1_VOL, P1_VOL, 1 FROM OUTL WHERE OUTL_ID BETWEEN 7 AND 14
  UNION ALL SELECT OUTL_ID, 0, 2, P2_BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, P2_VOL, P2_VOL, P2_VOL, P2_VOL, 1 FROM OUTL WHERE OUTL_ID BETWEEN 7 AND 14;
INSERT INTO VVSR (OUTL_ID, Ref_Prod, BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, Survey_Vol, CALC_VOL, CALC_AFT_CIERRE, LOC_VOL, ACTIVE,
  DMD_SCR, TRAFFIC_SCR, FAC_SCR, MERCH_SCR, PRICE_SCR, AREA_SCR, OPER_SCR, BA_SCR, BC_SCR)
  SELECT OUTL_ID, Ref_Prod, BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, Survey_Vol, CALC_VOL, CALC_AFT_CIERRE, LOC_VOL, ACTIVE,
  100, 100, 100, 100, 100, 100, 100, 25, 1 FROM VVSR_TAC WHERE TACTIC_ID = 0 AND OUTL_ID BETWEEN 7 AND 14;
INSERT INTO CR (TACTIC_ID, FR_OUTL_ID, TO_OUTL_ID, CONV_RATE, ATCF, ORIG_CR)
  SELECT 0, a.OUTL_ID, b.OUTL_ID, ROUND(GetDistance(a.LATY_NUM, a.LONX_NUM, b.LATY_NUM, b.LONX_NUM), 3), 0, 0 FROM OUTL a, OUTL b
  WHERE a.OUTL_ID BETWEEN 7 AND 14 OR b.OUTL_ID BETWEEN 7 AND 14;
UPDATE CR SET ATCF = CONV_RATE, ORIG_CR = CONV_RATE WHERE TACTIC_ID = 0;
UPDATE BRAND SET N_Sites = 10 WHERE BR_NAME = 'TERPEL';
-- A calibrated base case: each outlet's facility, merchandise, price and traffic scores are those the tactic
-- run's scorer (LatinAmerica.Calc_LA_Scores_2012, MKT version 1) gives its survey; the intercepts b0 put the model at the
-- outlets' mean log volume, and each outlet's operation score is its residual, 100 x surveyed / model volume, so an
-- outlet that a tactic leaves unchanged keeps its surveyed volume.
UPDATE VVSR SET FAC_SCR = 10, MERCH_SCR = 10, TRAFFIC_SCR = 10,
  PRICE_SCR = IF(Ref_Prod = 1, ELT(OUTL_ID, 197, 83, 27, 10, 10, 10, 93, 127, 60, 93, 160, 60, 93, 93), ELT(OUTL_ID, 147, 50, 10, 10, 10, 10, 100, 126, 66, 100, 147, 87, 108, 76)),
  OPER_SCR = IF(Ref_Prod = 1, ELT(OUTL_ID, 84, 124, 128, 146, 199, 163, 85, 88, 80, 76, 78, 80, 90, 61), ELT(OUTL_ID, 93, 157, 170, 109, 256, 161, 83, 72, 70, 86, 88, 59, 98, 49));
UPDATE RC SET b0 = IF(Ref_Prod = 1, 5.404, 4.705);
-- The operational volume of the base case (Smart Quad's default X axis, the radar) is the surveyed one; the base case in
-- VVSR_TAC (tactic 0) holds the outlets' scores as VVSR does.
UPDATE VVSR SET OPER_VOL = Survey_Vol;
UPDATE VVSR_TAC t JOIN VVSR v ON v.OUTL_ID = t.OUTL_ID AND v.Ref_Prod = t.Ref_Prod SET t.OPER_VOL = v.OPER_VOL, t.DMD_SCR = v.DMD_SCR,
  t.TRAFFIC_SCR = v.TRAFFIC_SCR, t.FAC_SCR = v.FAC_SCR, t.MERCH_SCR = v.MERCH_SCR, t.PRICE_SCR = v.PRICE_SCR, t.AREA_SCR = v.AREA_SCR,
  t.OPER_SCR = v.OPER_SCR, t.BA_SCR = v.BA_SCR, t.BC_SCR = v.BC_SCR WHERE t.TACTIC_ID = 0;
-- The market's service and product ratios (percent of volume: all attended; gasoline 70/30 between its two grades,
-- diesel one grade) and the high/low price bands (times the average) that the LA price scores weigh prices with.
UPDATE MKT SET SERVICE_RATIO_ATTD_GAS = 100, PRODUCT_RATIO_GAS_GRD1 = 70, PRODUCT_RATIO_GAS_GRD2 = 30, SERVICE_RATIO_ATTD_DSL = 100,
  PRODUCT_RATIO_DSL_GRD1 = 100, GAS_ATTD_GRD1_HI_PCT = 1.1, GAS_ATTD_GRD1_LO_PCT = 0.9, GAS_ATTD_GRD2_HI_PCT = 1.1, GAS_ATTD_GRD2_LO_PCT = 0.9,
  DSL_ATTD_GRD1_HI_PCT = 1.1, DSL_ATTD_GRD1_LO_PCT = 0.9,
  GAS_PRICE_ATTD_GRD1_AVG = 161, GAS_OBS_VOL_AVG = 1435000 / 14, DSL_OBS_VOL_AVG = 710000e0 / 14; -- the averages with the eight outlets (as doubles, as the program computes them)
-- Survey values of the free-text ("%") combos: C-store brand and gondola size.
UPDATE OUTL SET P3_BR_NAME = IF(P1_BR_NAME = 'TERPEL', 'ALTOQUE', 'TIENDA'), CST_GONDOLAS_SIZE = '2';
-- Lookup groups of the survey, planner and one-page screens' combos (LookUp names), and a third traffic-count type.
INSERT INTO LK (LK_GRP_NAME, BASE_CODE, CODE_NAME, English, Spanish, Japanese) VALUES
  ('WSH_FAC_TYPE', 0, 'N/A', 'N/A', 'N/A', ''), ('WSH_FAC_TYPE', 1, 'Manual', 'Manual', 'Manual', ''),
  ('WSH_FAC_TYPE', 2, 'Automatic', 'Automatic', 'Automatico', ''),
  ('TYPE_OF_COUNT', 2, 'Pending', 'Pending', 'Pendiente', ''),
  ('Evaluacion', 0, 'N/A', 'N/A', 'N/A', ''), ('Evaluacion', 1, 'Inferior', 'Inferior', 'Inferior', ''),
  ('Evaluacion', 2, 'Below avg', 'Below avg', 'Debajo Prom', ''), ('Evaluacion', 3, 'Average', 'Average', 'Promedio', ''),
  ('Evaluacion', 4, 'Above avg', 'Above avg', 'Mejor Prom', ''), ('Evaluacion', 5, 'Superior', 'Superior', 'Superior', ''),
  ('ADDRESS_BARRIER', 0, 'None', 'None', 'Sin', ''), ('ADDRESS_BARRIER', 1, 'Total', 'Total', 'Total', ''),
  ('ADDRESS_BARRIER', 2, 'Partial', 'Partial', 'Parcial', ''),
  ('NEAR_FAR_CORNER', 0, 'N/A', 'N/A', 'N/A', ''), ('NEAR_FAR_CORNER', 1, 'Near', 'Near', 'Cercana', ''), ('NEAR_FAR_CORNER', 2, 'Far', 'Far', 'Lejana', ''),
  ('LOT', 0, 'None', 'None', 'Ninguno', ''), ('LOT', 1, '< 20M', '< 20M', '< 20M', ''), ('LOT', 2, '21-30M', '21-30M', '21-30M', ''),
  ('LOT', 3, '31-40M', '31-40M', '31-40M', ''), ('LOT', 4, '41-60M', '41-60M', '41-60M', ''), ('LOT', 5, '61-100M', '61-100M', '61-100M', ''),
  ('LOT', 6, '> 100M', '> 100M', '> 100M', ''),
  ('SELLING_AREA', 0, 'N/A', 'N/A', 'N/A', ''), ('SELLING_AREA', 1, '< 40', '< 40', '< 40', ''), ('SELLING_AREA', 2, '41-80', '41-80', '41-80', ''),
  ('SELLING_AREA', 3, '81-120', '81-120', '81-120', ''), ('SELLING_AREA', 4, '121-160', '121-160', '121-160', ''), ('SELLING_AREA', 5, '> 160', '> 160', '> 160', ''),
  ('GONDOLAS_SIZE', 0, 'N/A', 'N/A', 'N/A', ''), ('GONDOLAS_SIZE', 1, 'Small', 'Small', 'Pequena', ''),
  ('GONDOLAS_SIZE', 2, 'Medium', 'Medium', 'Mediana', ''), ('GONDOLAS_SIZE', 3, 'Large', 'Large', 'Grande', ''),
  ('HYPERMARKET_TYPE', 0, 'N/A', 'N/A', 'N/A', ''), ('HYPERMARKET_TYPE', 1, 'Large', 'Large', 'Grande', ''), ('HYPERMARKET_TYPE', 2, 'Small', 'Small', 'Pequeno', ''),
  ('HYPERMARKET_TYPE', 3, 'Wholesale', 'Wholesale', 'Mayorista', ''), ('HYPERMARKET_TYPE', 4, 'Specialist', 'Specialist', 'Especialista', ''),
  ('HYPERMARKET_TYPE', 5, 'Other', 'Other', 'Otro', ''),
  ('SITE_LOCATION', 0, 'N/A', 'N/A', 'N/A', ''), ('SITE_LOCATION', 1, 'Mid-block', 'Mid-block', 'Medianera', ''), ('SITE_LOCATION', 2, 'Corner', 'Corner', 'Esquinera', ''),
  ('SITE_LOCATION', 3, 'T-intersection', 'T-intersection', 'Interseccion-T', ''), ('SITE_LOCATION', 4, 'Corner, one access', 'Corner, one access', 'Esq. con 1 Acceso', ''),
  ('SITE_LOCATION', 5, 'Other', 'Other', 'Otro', ''),
  ('TYPE_LOCATION', 0, 'N/A', 'N/A', 'N/A', ''), ('TYPE_LOCATION', 1, 'CBD', 'CBD', 'Centro', ''), ('TYPE_LOCATION', 2, 'City street', 'City street', 'C. Urbana', ''),
  ('TYPE_LOCATION', 3, 'Rural road', 'Rural road', 'C. Rural', ''), ('TYPE_LOCATION', 4, 'Mall', 'Mall', 'Centro Comercial', ''),
  ('TYPE_LOCATION', 5, 'Hypermarket', 'Hypermarket', 'HiperMercado', ''), ('TYPE_LOCATION', 6, 'Highway', 'Highway', 'Carretera', ''),
  ('TYPE_PUMP', 0, 'N/A', 'N/A', 'N/A', ''), ('TYPE_PUMP', 1, 'Mechanical', 'Mechanical', 'Mecanico', ''),
  ('TYPE_PUMP', 2, 'Electronic', 'Electronic', 'Electronico', ''), ('TYPE_PUMP', 3, 'Multi-product', 'Multi-product', 'Multiproducto', ''),
  ('Disposicion_Islas1', 0, 'N/A', 'N/A', 'N/A', ''), ('Disposicion_Islas1', 1, 'Parallel', 'Parallel', 'Paralelo', ''),
  ('Disposicion_Islas1', 2, 'Four Square', 'Four Square', 'Four Square', ''), ('Disposicion_Islas1', 3, 'SS SG', 'SS SG', 'SS SG', ''),
  ('Disposicion_Islas1', 4, 'DS SG', 'DS SG', 'DS SG', ''), ('Disposicion_Islas1', 5, 'Other', 'Other', 'Otro', ''),
  ('Disposicion_Islas2', 0, 'N/A', 'N/A', 'N/A', ''), ('Disposicion_Islas2', 1, 'Other', 'Other', 'Otro', ''),
  ('Disposicion_Islas2', 2, 'Four Square', 'Four Square', 'Four Square', ''), ('Disposicion_Islas2', 3, 'Toll', 'Toll', 'Peaje', ''),
  ('CST_PRICE', 0, 'N/A', 'N/A', 'N/A', ''), ('CST_PRICE', 1, 'Very high', 'Very high', 'Muy caro', ''), ('CST_PRICE', 2, 'High', 'High', 'Caro', ''),
  ('CST_PRICE', 3, 'Average', 'Average', 'Promedio', ''), ('CST_PRICE', 4, 'Low', 'Low', 'Barato', ''), ('CST_PRICE', 5, 'Very low', 'Very low', 'Muy barato', ''),
  ('PROMOCIONES', 0, 'N/A', 'N/A', 'N/A', ''), ('PROMOCIONES', 1, 'None', 'None', 'Ninguna', ''), ('PROMOCIONES', 2, 'Few', 'Few', 'Pocas', ''),
  ('PROMOCIONES', 3, 'Average', 'Average', 'Promedio', ''), ('PROMOCIONES', 4, 'Many', 'Many', 'Muchas', ''), ('PROMOCIONES', 5, 'Outstanding', 'Outstanding', 'Sobresaliente', ''),
  ('COFFEE', 0, 'None', 'None', 'No', ''), ('COFFEE', 1, 'Machine', 'Machine', 'Maquina', ''), ('COFFEE', 2, 'Barista', 'Barista', 'Barista', ''),
  ('PAYMENT_LOCATION', 0, 'N/A', 'N/A', 'N/A', ''), ('PAYMENT_LOCATION', 1, 'Island', 'Island', 'Isla', ''),
  ('PAYMENT_LOCATION', 2, 'C-store', 'C-store', 'T-C', ''), ('PAYMENT_LOCATION', 3, 'Booth', 'Booth', 'Caseta', ''),
  ('CI_CURVE', 1, 'Fuels', 'Fuels', 'Combustibles', ''), ('CI_CURVE', 5, 'C-store', 'C-store', 'Tienda', ''),
  ('CI_CURVE', 6, 'Fast food', 'Fast food', 'Comida rapida', ''), ('CI_CURVE', 7, 'Lubes', 'Lubes', 'Lubricantes', ''),
  ('Pedestrian_RATE', 0, 'N/A', 'N/A', 'N/A', ''), ('Pedestrian_RATE', 1, 'Very low', 'Very low', 'Muy bajo', ''), ('Pedestrian_RATE', 2, 'Low', 'Low', 'Bajo', ''),
  ('Pedestrian_RATE', 3, 'Average', 'Average', 'Promedio', ''), ('Pedestrian_RATE', 4, 'High', 'High', 'Alto', ''), ('Pedestrian_RATE', 5, 'Very high', 'Very high', 'Muy alto', '');
-- Templates: the new build of the LA survey and planner, and the New Site Search of the query screen.
INSERT INTO OUTL_TEMPLATE (Plantilla_NAME, P1_BR_NAME, P2_BR_NAME, P1_OFFR_ANS, P2_OFFR_ANS, TYPE_OF_OPERATION, GAS_ATTD_GRD1_PRICE, DSL_ATTD_GRD1_PRICE) VALUES
  ('NUEVA EDS', 'TERPEL', 'TERPEL', 1, 1, 1, 162, 145), ('NEW SITE SEARCH', 'TERPEL', 'TERPEL', 1, 1, 1, 162, 145);
-- Traffic counts: the code's own defaults (motorcycles per vehicle, share of pick-ups on gasoline).
INSERT INTO FLUJOS_SETTINGS (Taxis_Per_GNV, CTAS_Camperos_Per_GNV, Automobiles_Per_GNV, Camiones_Per_GNV, Motos_per_Vehicle, CTAS_Camperos_Per_Gasoline)
  VALUES (0, 0, 0, 0, 5, 0.7);
-- "Update to Rectangle": the demographic values it writes (the income value is an index 0-12 of its median table).
INSERT INTO D_UPDATE_FACTORS (MED_HH_INC_AMT, HSEHLD_CNT, POpulation_CNT, AUTO_CNT) VALUES (6, 60, 200, 25);
-- The demand area of the seed demand point, drawn by the market's demand areas (its income is the 0-12 band the layer colours).
INSERT INTO D_POLYGONS (DMD_ID, DMD_TXT, AUTO_CNT, MED_HH_INC_AMT, POPULATION_CNT, HSEHLD_CNT, COORDS, LATY_NUM, LONX_NUM) VALUES
  (1, 'Chico', 20, 6, 150, 50, '4.675 -74.085, 4.685 -74.085, 4.685 -74.075, 4.675 -74.075', 4.6800, -74.0800);
-- Production: demand-area points (Save DORVANEX_POLY), segments (Segments button) and strata (DrawPolies).
INSERT INTO AREASPOLIGONOS2 (ID, DMD_ID, Lat, Lon) VALUES (1, 1, 4.67, -74.09), (2, 1, 4.69, -74.09), (3, 1, 4.69, -74.07), (4, 1, 4.67, -74.07), (5, 1, 4.67, -74.09);
INSERT INTO SEGMENTOS (SEG_ID, COORDS) VALUES (1, '4.64 -74.11, 4.66 -74.11, 4.66 -74.09, 4.64 -74.09');
INSERT INTO D_ESTRATOS2 (Localidad, Coords) VALUES ('Chapinero', '-74.07 4.63; -74.05 4.63; -74.05 4.66; -74.07 4.66');
-- Photo folders: db/setup.sh makes /var/lib/zallalia/photos with photos of outlet 1 (1A.JPG, 1L.JPG). The web-request
-- paths take it as a file: address, the local ones as a folder.
UPDATE DEMO_MARKET.SETTINGS SET PHOTOS_DIR = 'file:///var/lib/zallalia/photos/', PHOTOS_UPLOAD_PATH = '/var/lib/zallalia/photos/', LOCAL_PHOTOS_DIR = '/var/lib/zallalia/photos';
UPDATE DEMO_JAPAN.SETTINGS SET PHOTOS_DIR = 'file:///var/lib/zallalia/photos/', PHOTOS_UPLOAD_PATH = '/var/lib/zallalia/photos/', LOCAL_PHOTOS_DIR = '/var/lib/zallalia/photos';
-- Each user's saved preferences (ctlUsers.LoadPreferences reads them at login): the program's defaults, with the local photo folder
-- and a 5 km trade area (the default 500 is outside the 0.1-10 of the outlet viewer's distance box).
INSERT INTO DORVANEX_USERS.USER_PREFERENCES (USER_ID, SettingPermissFolder, Last_Lon, Last_Lat, Setting_Language, RO_FORM, Last_Session_Zoom,
  Setting_cluster_Zoom, Last_Session_Maptype, TA_Distance, TA_Format, TA_UNIT, TA_Source, TA_Transparency, Setting_Label_Zoom, First_Ini_load_Script,
  SettingNewSiteID, SettingNewsiteIdmax, DemogOnMseOver, Demog_1, Demog_2, Demog_3, Demog_4, DemogStacked, TrafficStacked, ShowClosedOUTL, ATCF,
  OUTL_FILTER, LOAD_OUTL_atSTART, TA_SUMMARY_RPT, TA_REVIEW_RPT, GET_PHOTOS_WEB_WAY, LOCAL_PHOTOS_DIR, LAST_MODEL_OPEN, LAST_APP_OPEN,
  SettingTrafficGasolina, SettingTrafficDSL, SettingTrafficGNV, SettingTrafficPrevious)
  SELECT USERS_ID, 'C:\\', 25, -16, 'English', '0', '10', '10', '1', 5, '0', 'Km', 0, 50, 9, 1, 0, 0, 1, 1, '0', '0', '0', 0, 1, 1, 0,
  '', 1, 1, 1, 1, '/var/lib/zallalia/photos/', 0, '0', 1, 1, 0, 0 FROM DORVANEX_USERS.USERS;
-- DEMO_JAPAN: its brand summary, base-case scores in VVSR_TAC (tactic 0), a thematic label, a second survey period
-- for the history compare and the trend, and the JP planner's new-store template.
USE DEMO_JAPAN;
-- Six more stores, so that the brand has the ten that frmTrend's default minimum per brand asks for.
INSERT INTO OUTL (OUTL_ID, ID, OUTL_NAME, ADDRESS, CITY, LATY_NUM, LONX_NUM, TYPE_OF_OPERATION, Type_Business_LK, P1_BR_NAME, P1_OFFR_ANS, P1_VOL, SRVY_DATE) VALUES
  (5, 5, 'Nakajima Koen', 'Minami 12 Nishi 4', 'Sapporo', 43.0450, 141.3540, 1, 1, 'CVS', 1, 5500, NOW()),
  (6, 6, 'Kotoni', 'Kotoni 1-1', 'Sapporo', 43.0810, 141.3070, 1, 1, 'CVS', 1, 4500, NOW()),
  (7, 7, 'Shiroishi', 'Hongo-dori 1', 'Sapporo', 43.0480, 141.4050, 1, 1, 'CVS', 1, 6500, NOW()),
  (8, 8, 'Hiragishi', 'Hiragishi 2-5', 'Sapporo', 43.0320, 141.3680, 1, 1, 'CVS', 1, 5000, NOW()),
  (9, 9, 'Kikusui', 'Kikusui 3-1', 'Sapporo', 43.0560, 141.3780, 1, 1, 'CVS', 1, 6000, NOW()),
  (10, 10, 'Nishi 11', 'Odori Nishi 11', 'Sapporo', 43.0580, 141.3390, 1, 1, 'CVS', 1, 7000, NOW());
INSERT INTO VVSR (OUTL_ID, Ref_Prod, BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, Survey_Vol, CALC_VOL, CALC_AFT_CIERRE, LOC_VOL, ACTIVE,
  DMD_SCR, TRAFFIC_SCR, FAC_SCR, MERCH_SCR, PRICE_SCR, AREA_SCR, OPER_SCR, BA_SCR, BC_SCR)
  SELECT OUTL_ID, 1, P1_BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, P1_VOL, P1_VOL, P1_VOL, P1_VOL, 1, 100, 100, 100, 100, 100, 100, 100, 25, 1
  FROM OUTL WHERE OUTL_ID BETWEEN 5 AND 10;
INSERT INTO CR (TACTIC_ID, FR_OUTL_ID, TO_OUTL_ID, CONV_RATE, ATCF, ORIG_CR)
  SELECT 0, a.OUTL_ID, b.OUTL_ID, ROUND(GetDistance(a.LATY_NUM, a.LONX_NUM, b.LATY_NUM, b.LONX_NUM), 3), 0, 0 FROM OUTL a, OUTL b
  WHERE a.OUTL_ID BETWEEN 5 AND 10 OR b.OUTL_ID BETWEEN 5 AND 10;
UPDATE CR SET ATCF = CONV_RATE, ORIG_CR = CONV_RATE WHERE TACTIC_ID = 0;
INSERT INTO BRAND (BR_NAME, Ref_Prod, N_Sites) VALUES ('CVS', 1, 10);
-- A calibrated base case, as DEMO_MARKET's: the scores Japan.Calc_JP_Scores_2012 gives each store (these bare
-- convenience stores: facility 26, merchandise 10, price 141, traffic 10), the intercept b0 at the stores' mean log sales,
-- and each store's operation score as its residual (100 x surveyed / model sales).
UPDATE RC SET b0 = 1.771 WHERE Ref_Prod = 1;
UPDATE VVSR SET FAC_SCR = 26, MERCH_SCR = 10, PRICE_SCR = 141, TRAFFIC_SCR = 10, OPER_SCR = ELT(OUTL_ID, 97, 116, 127, 70, 98, 78, 113, 87, 105, 126);
UPDATE VVSR SET OPER_VOL = Survey_Vol;
INSERT INTO VVSR_TAC (OUTL_ID, TACTIC_ID, Ref_Prod, BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, Survey_Vol, CALC_VOL, CALC_AFT_CIERRE, LOC_VOL, OPER_VOL,
  ACTIVE, DMD_SCR, TRAFFIC_SCR, FAC_SCR, MERCH_SCR, PRICE_SCR, AREA_SCR, OPER_SCR, BA_SCR, BC_SCR)
  SELECT OUTL_ID, 0, Ref_Prod, BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, Survey_Vol, CALC_VOL, CALC_AFT_CIERRE, LOC_VOL, OPER_VOL,
  ACTIVE, DMD_SCR, TRAFFIC_SCR, FAC_SCR, MERCH_SCR, PRICE_SCR, AREA_SCR, OPER_SCR, BA_SCR, BC_SCR FROM VVSR;
INSERT INTO OUTL_LABEL (NameID, VAR_NAME, english, Spanish, Japanese, thematic) VALUES ('OUTL.P1_VOL', 'OUTL.P1_VOL', 'Store sales', 'Ventas de la tienda', '', 1);
-- The earlier survey period: DEMO_JAPAN_2023, the stores' fields of the JP one-pager (OUTL) and the trend's
-- VVSR columns, when stores 1-3 sold less. The one-pager compares a store with the first TREND_ANALYSIS row as stored
-- (the earlier period, inserted first); the trend orders the rows by id, the newest first. Store 1's saved snapshot of
-- that period is its OUTL_HISTORIC row (the one-pager's "compare with date").
DROP DATABASE IF EXISTS DEMO_JAPAN_2023;
CREATE DATABASE DEMO_JAPAN_2023 CHARACTER SET utf8mb4;
CREATE TABLE DEMO_JAPAN_2023.OUTL SELECT OUTL_ID, OUTL_NAME, P1_BR_NAME, EX_KANJI_BRAND, ADDRESS_1, ADDRESS_2, ADDRESS_KANA_1,
  ADDRESS_KANA_2, LATY_NUM, LONX_NUM, REGION, CLNT_OUTL_ANS, NEW_ALTER_CLOSE_LK, TYPE_OF_OPERATION, STREET_TYPE_LK, PRI_TRAF_LK,
  SEC_TRAF_LK, TYPE_BUSINESS_LK, FRONT_STREET_LANE_CNT, SIDE_STREET_LANE_CNT, LOCATION, LOT_FRONT_RANGE_LK, LOT_DEPTH_RANGE_LK,
  PARKING_ENTRANCES_CNT, DEDICATED_PARKING_CNT, CURB_PARKING_RATE, PARKING_CONVENIENCE_RATE, PARKING_ACCESS_FRONT_CODE,
  PARKING_ACCESS_SIDE_CODE, MON_FRI_HOURS, SAT_HOURS, SUN_HOURS, DAY_CLOSED_PER_WEEK, REGULAR_REGISTER_CNT, EXPRESS_REGISTER_CNT,
  FREEZER_DOOR_CNT, REFRIGERATOR_DOOR_CNT, OPEN_CASE_WIDTH, FF_MUSHI_MANJU, FF_ODEN, FF_FRIED_CHICKEN, FF_NOODLES,
  fresh_baked_bread_OFFR, fresh_Lunch_box_OFFR, fresh_rice_ball_OFFR, FRESH_BREWED_COFFEE_OFFR, EAT_IN_SEATS, FF_HAMBURGER, FF_OTHER,
  FF_HOTCHEF, RAW_NOODLES_OFFR, ICE_OFFR, ICECREAM_OFFR, BEVERAGES_OFFR, SWEETS_OFFR, SPICES_OFFR, SEAWEEDS_OFFR, LUXURY_GOODS_OFFR,
  DAIRY_OFFR, MISC_GOODS_OFFR, LICENSE_TOBACCO, LICENSE_LIQUOR, LICENSE_RICE, PRICE_EGG, PRICE_MILK, PRICE_BREAD, PRICE_RICE,
  MULTIMEDIA_STATION_OFFR, UTILITY_PMT_OFFR, ATM_OFFR, MAILBOX_OFFR, service_ticket_sales, SALES_AREA_SIZE, P1_VOL, PEDESTRIAN_TRAFFIC,
  PROX_SUBWAY_RAIL_RATE, PROXIMITY_SCHOOLS_RATE, PROXIMITY_MAJOR_PARKING_RATE, PROXIMITY_OTHER_RATE, GONDOLA_HEIGHT, CI_CURVE,
  GONDOLA_SIZE_ROOM_TEMP_LIQUORS, GONDOLA_SIZE_PRODUCE, GONDOLA_SIZE_CHILLED_BEVERAGES, GONDOLA_SIZE_BREAD, GONDOLA_SIZE_FRESH_FISH,
  GONDOLA_SIZE_FRESH_MEAT, GONDOLA_SIZE_DELI, FROZEN_FOODS_DOORS, GONDOLA_SIZE_COOKED_NOODLES, GONDOLA_SIZE_BENTO, ACC_RATE, VIS_RATE,
  BUILDING_APPEARANCE_RATE, CLEANNESS_RATE, APPARATUS_UTENSIL_RATE, CLERK_SERVICE_RATE, PRICE_CARD_DISPLAY_RATE,
  NEATNESS_OF_ITEM_DISPLAY_RATE, OUT_OF_STOCK_RATING, INSIDE_PROMO_MERCH_RATE, TOILETS_CLEANNES_RATE, COMMENT_TXT FROM OUTL;
CREATE TABLE DEMO_JAPAN_2023.VVSR SELECT OUTL_ID, Ref_Prod, BR_NAME, CALC_VOL, LOC_VOL, OPER_VOL, BRD_VOL, FL_VOL, DMD_SCR, TRAFFIC_SCR,
  FAC_SCR, MERCH_SCR, PRICE_SCR, AREA_SCR, BC_SCR, BA_SCR FROM VVSR;
UPDATE DEMO_JAPAN_2023.OUTL SET P1_VOL = ELT(OUTL_ID, 4500, 5500, 6000) WHERE OUTL_ID <= 3;
UPDATE DEMO_JAPAN_2023.VVSR SET CALC_VOL = ELT(OUTL_ID, 4500, 5500, 6000) WHERE OUTL_ID <= 3;
INSERT INTO TREND_ANALYSIS (BD, id, alias) VALUES ('DEMO_JAPAN_2023', 2, '2023'), ('DEMO_JAPAN', 1, '2024');
INSERT INTO OUTL_HISTORIC SELECT OUTL.*, '2023-06-30' FROM OUTL WHERE OUTL_ID = 1;
UPDATE OUTL_HISTORIC SET P1_VOL = 4500 WHERE OUTL_ID = 1;
INSERT INTO OUTL_TEMPLATE (Plantilla_NAME, P1_BR_NAME, P1_OFFR_ANS, TYPE_OF_OPERATION, Type_Business_LK) VALUES ('NEW STORE', 'CVS', 1, 1, 1);
-- Executive summary: the brand summary's figures of the base case, as its by-brand pies read them (the same
-- sums frmCompare2tactics writes for a tactic); a brand summary without them gives the pies no rows.
USE DEMO_MARKET;
UPDATE BRAND b JOIN (SELECT Ref_Prod, BR_NAME, AVG(CALC_AFT_CIERRE) a, SUM(CALC_AFT_CIERRE) t, COUNT(*) n FROM VVSR_TAC WHERE TACTIC_ID = 0 AND CALC_AFT_CIERRE > 0 GROUP BY Ref_Prod, BR_NAME) v
  ON v.Ref_Prod = b.Ref_Prod AND v.BR_NAME = b.BR_NAME
  JOIN (SELECT Ref_Prod, SUM(CALC_AFT_CIERRE) mt, COUNT(*) mn FROM VVSR_TAC WHERE TACTIC_ID = 0 AND CALC_AFT_CIERRE > 0 GROUP BY Ref_Prod) m ON m.Ref_Prod = b.Ref_Prod
  SET b.Avg_Vol = v.a, b.Total_Vol = v.t, b.Mkt_Tot_Vol = m.mt, b.Mkt_N_Sites = m.mn, b.MS = 100 * v.t / m.mt, b.OS = 100 * v.n / m.mn, b.Mkt_Efft = (v.t / m.mt) / (v.n / m.mn);
USE DEMO_JAPAN;
UPDATE BRAND b JOIN (SELECT Ref_Prod, BR_NAME, AVG(CALC_AFT_CIERRE) a, SUM(CALC_AFT_CIERRE) t, COUNT(*) n FROM VVSR_TAC WHERE TACTIC_ID = 0 AND CALC_AFT_CIERRE > 0 GROUP BY Ref_Prod, BR_NAME) v
  ON v.Ref_Prod = b.Ref_Prod AND v.BR_NAME = b.BR_NAME
  JOIN (SELECT Ref_Prod, SUM(CALC_AFT_CIERRE) mt, COUNT(*) mn FROM VVSR_TAC WHERE TACTIC_ID = 0 AND CALC_AFT_CIERRE > 0 GROUP BY Ref_Prod) m ON m.Ref_Prod = b.Ref_Prod
  SET b.Avg_Vol = v.a, b.Total_Vol = v.t, b.Mkt_Tot_Vol = m.mt, b.Mkt_N_Sites = m.mn, b.MS = 100 * v.t / m.mt, b.OS = 100 * v.n / m.mn, b.Mkt_Efft = (v.t / m.mt) / (v.n / m.mn);
