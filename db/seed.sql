-- Seed rows a first run needs. Passwords are stored as FuncionEncriptacion.EncriptarStr stores them
-- (Base64 of the UTF-8 bytes): 'demo' -> 'ZGVtbw==', 'multi' -> 'bXVsdGk='.
USE DORVANEX_USERS;
INSERT INTO APPS_ (ID, NAME) VALUES (1, 'Analyzer'), (2, 'Planner'), (4, 'Survey');
INSERT INTO INFO_ (ID_, Name_, name_Display, SOURCE_, UID_, PWD_, PORT_) VALUES
  (1, 'DEMO_MARKET', 'Demo Market', '127.0.0.1', 'root', '', '3306'),
  (2, 'DEMO_MARKET', 'Demo Market (copy)', '127.0.0.1', 'root', '', '3306');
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
