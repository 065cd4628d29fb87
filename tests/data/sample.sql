-- DRANENIX sample data for tests and tries: a small market (Pereira and Santa Rosa de Cabal,
-- Colombia), 12 outlets of 4 brands, 4 products (gasoline and diesel modeled), base scores and
-- volumes, distances, look-ups and two tactics.
-- Load after the schema:  mariadb dranenix < db/schema.sql
--                         mariadb dranenix < tests/data/sample.sql
-- It empties the tables first, so it can be loaded again to reset the data.
-- Outlets 101..108 lie within 2.2 miles of each other (Pereira), 109..112 about 6 miles away
-- (Santa Rosa de Cabal), so with ATCF 3 the two groups do not compete.

SET NAMES utf8mb4;

TRUNCATE TABLE MKT;            TRUNCATE TABLE SETTINGS;   TRUNCATE TABLE PRODS;
TRUNCATE TABLE TACTIC;         TRUNCATE TABLE OUTL;       TRUNCATE TABLE OUTL_TAC;
TRUNCATE TABLE VVSR;           TRUNCATE TABLE VVSR_TAC;   TRUNCATE TABLE VVSR_PROCESSING;
TRUNCATE TABLE CR;             TRUNCATE TABLE AREAS;      TRUNCATE TABLE AREAS_COORDINATES;
TRUNCATE TABLE AREAS_OUTL;     TRUNCATE TABLE Brand;      TRUNCATE TABLE BRAND_COLORS;
TRUNCATE TABLE LK;             TRUNCATE TABLE D;          TRUNCATE TABLE D_POLYGONS;
TRUNCATE TABLE FLUJOS;         TRUNCATE TABLE BOUNDARY;   TRUNCATE TABLE ZONES_COORDINATES;
TRUNCATE TABLE TYPE_OP_DATA;   TRUNCATE TABLE N_OUTLETS_TYPE_OP;  TRUNCATE TABLE TRANSLATION;

-- Market (prices in COP per gallon; *_PCT fractions; ratios in percent).
INSERT INTO MKT SET
  MKT_NAME = 'Colombia - Pereira', MODEL = 'LAGAS', LANGUAGE = 'Spanish', VERSION = 12,
  SRVY_DATE = 'Marzo 2024',
  CNG_HI_PCT = 1.05, CNG_LO_PCT = 0.95, CNG_PRICE_AVG = 3100,
  CST_PRICE_1_AVG = 2500, CST_PRICE_2_AVG = 3200, CST_PRICE_3_AVG = 4500, CST_SALES_AVG = 35000000,
  DSL_ATTD_GRD1_HI_PCT = 1.05, DSL_ATTD_GRD1_LO_PCT = 0.95, DSL_ATTD_GRD2_HI_PCT = 1.05, DSL_ATTD_GRD2_LO_PCT = 0.95,
  DSL_SELF_GRD1_HI_PCT = 1.05, DSL_SELF_GRD1_LO_PCT = 0.95, DSL_SELF_GRD2_HI_PCT = 1.05, DSL_SELF_GRD2_LO_PCT = 0.95,
  DSL_PRICE_ATTD_GRD1_AVG = 10790, DSL_PRICE_ATTD_GRD2_AVG = 11900,
  DSL_PRICE_SELF_GRD1_AVG = 10790, DSL_PRICE_SELF_GRD2_AVG = 11900,
  GAS_ATTD_GRD1_HI_PCT = 1.05, GAS_ATTD_GRD1_LO_PCT = 0.95, GAS_ATTD_GRD2_HI_PCT = 1.05, GAS_ATTD_GRD2_LO_PCT = 0.95,
  GAS_ATTD_GRD3_HI_PCT = 1.05, GAS_ATTD_GRD3_LO_PCT = 0.95,
  GAS_SELF_GRD1_HI_PCT = 1.05, GAS_SELF_GRD1_LO_PCT = 0.95, GAS_SELF_GRD2_HI_PCT = 1.05, GAS_SELF_GRD2_LO_PCT = 0.95,
  GAS_SELF_GRD3_HI_PCT = 1.05, GAS_SELF_GRD3_LO_PCT = 0.95,
  GAS_PRICE_ATTD_GRD1_AVG = 15110, GAS_PRICE_ATTD_GRD2_AVG = 17710, GAS_PRICE_ATTD_GRD3_AVG = 19500,
  GAS_PRICE_SELF_GRD1_AVG = 15110, GAS_PRICE_SELF_GRD2_AVG = 17710, GAS_PRICE_SELF_GRD3_AVG = 19500,
  OIL_CHANGE_AVG = 180, QSR_SALES_AVG = 12000000, WSH_VOL_AVG = 450, WASH_PRICE_AVG = 25000,
  PRODUCT_RATIO_CNG = 100, PRODUCT_RATIO_DSL_GRD1 = 100, PRODUCT_RATIO_DSL_GRD2 = 0,
  PRODUCT_RATIO_GAS_GRD1 = 85, PRODUCT_RATIO_GAS_GRD2 = 15, PRODUCT_RATIO_GAS_GRD3 = 0,
  SERVICE_RATIO_ATTD_DSL = 100, SERVICE_RATIO_ATTD_GAS = 100, SERVICE_RATIO_CNG = 100,
  SERVICE_RATIO_SELF_DSL = 0, SERVICE_RATIO_SELF_GAS = 0;

INSERT INTO SETTINGS (ID, MAIN_TACTIC_ID, RUNNNG_TACTIC, MIGRATE_TACTIC_FROM, PHOTOS_UPLOAD_PATH, VOLUME_UNIT)
VALUES (1, 0, 0, 'dranenix_src', 'ftp://localhost/photos/', '(Gal)');

INSERT INTO PRODS (Ref_Prod, PROD_NAME, PROD_DESC_TXT, Abreviacion, CLIENT_NAME, modeled) VALUES
(1, 'Gasolina', 'Gasolina corriente', 'GAS', 'ANDINA', 1),
(2, 'Diesel', 'ACPM (diesel)', 'DSL', 'ANDINA', 1),
(3, 'Tienda', 'Tienda de conveniencia', 'T-C', 'ANDINA', 0),
(4, 'GNV', 'Gas natural vehicular', 'GNV', 'ANDINA', 0);

-- Look-ups of the survey (groups named by the survey form's LookUp properties and the reports).
INSERT INTO LK (LK_GRP_NAME, BASE_CODE, CODE_NAME, English, Spanish) VALUES
('Evaluacion', 1, 'VERY POOR', 'Very poor', 'Muy malo'),
('Evaluacion', 2, 'POOR', 'Poor', 'Malo'),
('Evaluacion', 3, 'FAIR', 'Fair', 'Regular'),
('Evaluacion', 4, 'GOOD', 'Good', 'Bueno'),
('Evaluacion', 5, 'EXCELLENT', 'Excellent', 'Excelente'),
('LOT', 1, 'SMALL', 'Small', 'Pequeño'),
('LOT', 2, 'MEDIUM', 'Medium', 'Mediano'),
('LOT', 3, 'LARGE', 'Large', 'Grande'),
('FORECOURT_LAYOUT', 0, 'PARALLEL', 'Islands parallel to the street', 'Islas paralelas a la calle'),
('FORECOURT_LAYOUT', 1, 'PERPENDICULAR', 'Islands perpendicular to the street', 'Islas perpendiculares a la calle'),
('FORECOURT_LAYOUT', 2, 'DIAGONAL', 'Diagonal islands', 'Islas en diagonal'),
('FORECOURT_LAYOUT', 3, 'MIXED', 'Mixed', 'Mixta'),
('TYPE_OF_OPERATION', 1, 'COCO', 'COCO', 'COCO'),
('TYPE_OF_OPERATION', 2, 'CODO', 'CODO', 'CODO'),
('TYPE_OF_OPERATION', 3, 'DODO', 'DODO', 'DODO'),
('TYPE_OF_OPERATION', 4, 'OTHER', 'Other', 'Otro'),
('TYPE_OF_OPERATION', 5, 'CLOSED', 'Closed', 'Cerrada'),
('TYPE_OF_OPERATION', 6, 'UNDER CONSTRUCTION', 'Under construction', 'En construcción'),
('TYPE_OF_OPERATION', 7, 'NOT INCLUDED', 'Not included', 'No incluida'),
('TYPE_OF_OPERATION2', 1, 'COCO', 'COCO', 'COCO'),
('TYPE_OF_OPERATION2', 2, 'CODO', 'CODO', 'CODO'),
('TYPE_OF_OPERATION2', 3, 'DODO', 'DODO', 'DODO'),
('TYPE_OF_OPERATION2', 4, 'OTHER', 'Other', 'Otro'),
('Yes_NO', 0, 'NO', 'No', 'No'),
('Yes_NO', 1, 'YES', 'Yes', 'Sí'),
('ADDRESS_BARRIER', 0, 'NONE', 'None', 'Sin separador'),
('ADDRESS_BARRIER', 1, 'MEDIAN', 'Median', 'Separador'),
('ADDRESS_BARRIER', 2, 'WALL', 'Wall', 'Muro'),
('JEFE_ZONA', 1, 'CARLOS RESTREPO', '', 'Carlos Restrepo'),
('JEFE_ZONA', 2, 'DIANA GIRALDO', '', 'Diana Giraldo'),
('NEAR_FAR_CORNER', 1, 'NEAR CORNER', 'Near corner', 'Esquina cercana'),
('NEAR_FAR_CORNER', 2, 'FAR CORNER', 'Far corner', 'Esquina lejana'),
('NEAR_FAR_CORNER', 3, 'MID-BLOCK', 'Mid-block', 'Mitad de cuadra'),
('SITE_LOCATION', 1, 'URBAN', 'Urban', 'Urbana'),
('SITE_LOCATION', 2, 'SUBURBAN', 'Suburban', 'Suburbana'),
('SITE_LOCATION', 3, 'HIGHWAY', 'Highway', 'Carretera'),
('TYPE_LOCATION', 1, 'COMMERCIAL', 'Commercial', 'Comercial'),
('TYPE_LOCATION', 2, 'RESIDENTIAL', 'Residential', 'Residencial'),
('TYPE_LOCATION', 3, 'INDUSTRIAL', 'Industrial', 'Industrial'),
('HYPERMARKET_TYPE', 0, 'NONE', 'None', 'Ninguno'),
('HYPERMARKET_TYPE', 1, 'HYPERMARKET', 'Hypermarket', 'Hipermercado'),
('TYPE_PUMP', 1, 'MECHANICAL', 'Mechanical', 'Mecánico'),
('TYPE_PUMP', 2, 'ELECTRONIC', 'Electronic', 'Electrónico'),
('Disposicion_Islas1', 0, 'PARALLEL', 'Parallel', 'Paralelas'),
('Disposicion_Islas1', 1, 'PERPENDICULAR', 'Perpendicular', 'Perpendiculares'),
('PAYMENT_LOCATION', 1, 'ISLAND', 'At the island', 'En la isla'),
('PAYMENT_LOCATION', 2, 'STORE', 'In the store', 'En la tienda'),
('WSH_FAC_TYPE', 0, 'NONE', 'None', 'Ninguno'),
('WSH_FAC_TYPE', 1, 'BY HAND', 'By hand', 'Manual'),
('WSH_FAC_TYPE', 2, 'AUTOMATIC', 'Automatic', 'Automático'),
('PROMOCIONES', 1, 'FEW', 'Few', 'Pocas'),
('PROMOCIONES', 2, 'SOME', 'Some', 'Algunas'),
('PROMOCIONES', 3, 'MANY', 'Many', 'Muchas'),
('COFFEE', 0, 'NONE', 'None', 'No'),
('COFFEE', 1, 'SELF-SERVICE', 'Self-service', 'Autoservicio'),
('COFFEE', 2, 'COFFEE BAR', 'Coffee bar', 'Barra de café'),
('CST_PRICE', 1, 'LOW', 'Low', 'Bajos'),
('CST_PRICE', 2, 'MEDIUM', 'Medium', 'Medios'),
('CST_PRICE', 3, 'HIGH', 'High', 'Altos'),
('STORE_TYPE', 0, 'NONE', 'None', 'Ninguna'),
('STORE_TYPE', 1, 'KIOSK', 'Kiosk', 'Kiosco'),
('STORE_TYPE', 2, 'MINI-MARKET', 'Mini-market', 'Minimercado'),
('STORE_TYPE', 3, 'CONVENIENCE STORE', 'Convenience store', 'Tienda de conveniencia'),
('SELLING_AREA', 1, 'UNDER 30 M2', 'Under 30 m2', 'Menos de 30 m2'),
('SELLING_AREA', 2, '30-80 M2', '30-80 m2', '30-80 m2'),
('SELLING_AREA', 3, 'OVER 80 M2', 'Over 80 m2', 'Más de 80 m2'),
('GONDOLAS_SIZE', 1, 'SMALL', 'Small', 'Pequeñas'),
('GONDOLAS_SIZE', 2, 'MEDIUM', 'Medium', 'Medianas'),
('GONDOLAS_SIZE', 3, 'LARGE', 'Large', 'Grandes');

-- Screen texts in Spanish (TEXT is the upper-case key Translated_Str looks up).
INSERT INTO TRANSLATION (TRANSLATED, TEXT, LANGUAGE, KIND) VALUES
('Marca', 'BRAND', 'Spanish', 'TRANSLATION'),
('Nombre', 'NAME', 'Spanish', 'TRANSLATION'),
('# Estaciones', '# OUTLETS', 'Spanish', 'TRANSLATION'),
('% Estaciones', '% OUTLETS', 'Spanish', 'TRANSLATION'),
('Volumen total', 'TOTAL VOLUME', 'Spanish', 'TRANSLATION'),
('Volumen', 'VOLUME', 'Spanish', 'TRANSLATION'),
('Volumen ubicación', 'LOCVOLUME', 'Spanish', 'TRANSLATION'),
('Precios', 'PRICES', 'Spanish', 'TRANSLATION'),
('Volumen que la estación logra por su ubicación', 'LOC VOL', 'Spanish', 'HELP'),
('Volumen calculado por el modelo', 'CALC VOL', 'Spanish', 'HELP'),
('Cerrada', 'CLOSED', 'Spanish', 'LK');

-- Outlets. The values that tell them apart; the common survey answers follow below.
INSERT INTO OUTL (OUTL_ID, OUTL_NAME, CLIENT_ID, P1_BR_NAME, TYPE_OF_OPERATION, JEFE_ZONA_ID, zona_id,
  LATY_NUM, LONX_NUM, SUBURB, ADDRESS_PRIMARY, ADDRESS_SECONDARY,
  P1_VOL, P2_OFFR_ANS, P2_VOL, P3_OFFR_ANS, P3_VOL, P4_OFFR_ANS, P4_VOL,
  GAS_ATTD_GRD1_PRICE, DSL_ATTD_GRD1_PRICE, GAS_ATTD_CANOPY_FP, DSL_ATTD_CANOPY_SFP, ADDRESS1_TRAFFIC,
  ACCESSIBILITY_RATING, VISIBILITY_RATING, APPEARANCE_RATING, FORECOURT_LAYOUT) VALUES
(101, 'Andina Circunvalar', 'AND-101', 'ANDINA', 1, 1, 1, 4.8121, -75.6893, 'Circunvalar', 'Av. Circunvalar', 'Calle 14', 98000, 1, 42000, 1, 38000000, 0, NULL, 15250, 10850, 8, 4, 24500, 5, 5, 5, 1),
(102, 'Petrosur Av. del Rio', 'PS-102', 'PETROSUR', 2, 1, 1, 4.8176, -75.6958, 'Av. del Rio', 'Av. del Río', 'Calle 8', 86000, 1, 51000, 1, 29000000, 1, 30000, 15190, 10790, 8, 4, 22000, 4, 4, 4, 1),
(103, 'Andina Av. 30 de Agosto', 'AND-103', 'ANDINA', 1, 1, 1, 4.8094, -75.7102, 'Av. 30 de Agosto', 'Av. 30 de Agosto', 'Calle 36', 112000, 1, 38000, 1, 45000000, 0, NULL, 15300, 10900, 10, 4, 31000, 5, 5, 5, 2),
(104, 'Ruta Cuba', 'RU-104', 'RUTA', 3, 1, 1, 4.8008, -75.7088, 'Cuba', 'Av. Sur', 'Calle 71', 64000, 1, 27000, 1, 12000000, 0, NULL, 14980, 10650, 6, 2, 17500, 3, 4, 3, 0),
(105, 'EDS El Lago', 'BL-105', 'BLANCA', 4, 1, 1, 4.8149, -75.6934, 'El Lago', 'Carrera 7', 'Calle 25', 41000, 0, 0, 0, NULL, 0, NULL, 14850, NULL, 4, 0, 12000, 3, 3, 2, 0),
(106, 'Petrosur Americas', 'PS-106', 'PETROSUR', 2, 1, 1, 4.8035, -75.6921, 'Av. de las Americas', 'Av. de las Américas', 'Carrera 12', 77000, 1, 46000, 1, 21000000, 0, NULL, 15200, 10800, 8, 4, 20500, 4, 4, 4, 1),
(107, 'Ruta Alamos', 'RU-107', 'RUTA', 3, 1, 1, 4.8068, -75.6847, 'Alamos', 'Av. Belalcázar', 'Calle 10', 58000, 1, 21000, 0, NULL, 0, NULL, 15050, 10700, 6, 2, 15500, 3, 3, 3, 0),
(108, 'Andina Av. Sur', 'AND-108', 'ANDINA', 2, 1, 1, 4.8003, -75.7021, 'Av. Sur', 'Av. Sur', 'Carrera 23', 69000, 1, 33000, 1, 18000000, 0, NULL, 15250, 10850, 8, 2, 19000, 4, 4, 4, 1),
(109, 'Andina Santa Rosa', 'AND-109', 'ANDINA', 3, 2, 2, 4.8689, -75.6220, 'Centro', 'Carrera 14', 'Calle 12', 54000, 1, 29000, 1, 16000000, 0, NULL, 15180, 10800, 6, 2, 16000, 4, 4, 4, 1),
(110, 'Petrosur Santa Rosa', 'PS-110', 'PETROSUR', 3, 2, 2, 4.8712, -75.6248, 'La Hermosa', 'Vía Pereira', 'Calle 17', 47000, 1, 36000, 1, 11000000, 1, 18000, 15120, 10750, 6, 4, 14500, 4, 4, 3, 1),
(111, 'Ruta Termales', 'RU-111', 'RUTA', 3, 2, 2, 4.8655, -75.6192, 'Via Termales', 'Vía a Termales', 'Carrera 10', 39000, 1, 24000, 0, NULL, 0, NULL, 15000, 10690, 4, 2, 11000, 3, 3, 3, 0),
(112, 'EDS San Eugenio', 'BL-112', 'BLANCA', 4, 2, 2, 4.8731, -75.6185, 'San Eugenio', 'Carrera 15', 'Calle 20', 28000, 0, 0, 0, NULL, 0, NULL, 14900, NULL, 4, 0, 8500, 2, 3, 2, 0);

-- Common survey answers and values that follow from the ones above.
UPDATE OUTL SET
  P1_OFFR_ANS = 1, P2_BR_NAME = P1_BR_NAME, P3_BR_NAME = P1_BR_NAME, P4_BR_NAME = P1_BR_NAME,
  P5_OFFR_ANS = 0, TAC_TYPE = 0, Tier = 1, TYPE_BUSINESS_LK = 1, SRVY_DATE = '2024-03-15',
  ADDRESS = CONCAT(ADDRESS_PRIMARY, ' con ', ADDRESS_SECONDARY),
  CITY = IF(zona_id = 1, 'Pereira', 'Santa Rosa de Cabal'), MUNICIPIO = IF(zona_id = 1, 'Pereira', 'Santa Rosa de Cabal'),
  DEPARTAMENTO = 'Risaralda', REGION = 'Eje Cafetero',
  GAS_ATTD_GRD2_PRICE = GAS_ATTD_GRD1_PRICE + 2600, GAS_ATTD_NO_CANOPY_FP = 0, GAS_ATTD_PUMPS = GAS_ATTD_CANOPY_FP DIV 2,
  GAS_ATTD_NOZZLES = GAS_ATTD_CANOPY_FP, GAS_OCT1_SFP = GAS_ATTD_CANOPY_FP, GAS_OCT2_SFP = GAS_ATTD_CANOPY_FP DIV 2,
  GAS_ATTD_OCT1_POSTED = 1, GAS_ATTD_OCT2_POSTED = 1,
  GAS_SELF_CANOPY_FP = 0, GAS_SELF_NO_CANOPY_FP = 0, GAS_SELF_NOZZLES = 0,
  DSL_ATTD_NO_CANOPY_SFP = 0, DSL_ATTD_PUMPS = DSL_ATTD_CANOPY_SFP DIV 2, DSL_ATTD_NOZ = DSL_ATTD_CANOPY_SFP,
  DSL_GRD1_SFP = DSL_ATTD_CANOPY_SFP, DSL_ATTD_GRD1_PRICE_POST = IF(P2_OFFR_ANS = 1, 1, 0),
  CNG_PRICE = IF(P4_OFFR_ANS = 1, 3100, NULL), CNG_CANOPY_SFP = IF(P4_OFFR_ANS = 1, 4, 0), CNG_NOZ = IF(P4_OFFR_ANS = 1, 4, 0),
  CNG_NO_CANOPY_SFP = 0, CNG_PRICE_POST = P4_OFFR_ANS,
  ADDRESS2_TRAFFIC = ROUND(ADDRESS1_TRAFFIC * 0.45), DSL_ADR1_AADT_TRAFF = ROUND(ADDRESS1_TRAFFIC * 0.20),
  DSL_ADR2_AADT_TRAFF = ROUND(ADDRESS1_TRAFFIC * 0.08), CNG_ADDR1_TRAFF = ROUND(ADDRESS1_TRAFFIC * 0.10),
  CNG_ADDR2_TRAFF = ROUND(ADDRESS1_TRAFFIC * 0.04),
  ADDRESS1_THRU_LANES = IF(ADDRESS1_TRAFFIC > 20000, 3, 2), ADDRESS2_THRU_LANES = 1,
  ADDRESS1_BARRIER = IF(ADDRESS1_TRAFFIC > 20000, 1, 0), ADDRESS2_BARRIER = 0,
  ADDRESS1_NEAR_TRAFFIC_CONTROL = 1, ADDRESS2_NEAR_TRAFFIC_CONTROL = 0,
  ACCESS_2_PRIMARY_ST = 1, ACCESS_TO_3RD_STREET = IF(ACCESSIBILITY_RATING >= 4, 1, 0),
  NEAR_FAR_CORNER = 1, SITE_LOCATION = 1, TYPE_LOCATION = 1, HYPERMARKET_TYPE = 0, Type_Of_Pump = 2,
  LOTFRONT = IF(GAS_ATTD_CANOPY_FP >= 8, 3, 2), LOTDEPTH = 2, BYPASS_LANES = 0, DSL_ACCESS_RATE = ACCESSIBILITY_RATING,
  HOURS_OPEN_MON_FRI = 24, HOURS_OPEN_SAT = 24, HOURS_OPEN_SUN = IF(zona_id = 1, 24, 18),
  HOURS_ATTD_NOT_OFRD = 0, HOURS_CST_NOT_OFRD = 0,
  GAS_CREDIT_PCT = 15, GAS_CREDIT_DAYS = 30, DSL_BSNS_CREDIT_PCT = IF(P2_OFFR_ANS = 1, 40, 0),
  DSL_BSNS_CREDIT_DAYS = IF(P2_OFFR_ANS = 1, 30, 0), CREDIT_CARD_BANK = 1,
  PMT_CRED_CARD_ACCEPTOR = 1, PMT_EXACT_CHG_AFT_HRS = 0, PMT_POST_PAY = 1, PMT_PRE_PAY = 0, PAYMENT_LOCATION = 1,
  SERV_ATM = IF(P3_OFFR_ANS = 1, 1, 0), SERV_KIOSK = 1 - P3_OFFR_ANS, SERV_RESTAURANT = 0, SERV_LUNCH_BAR = 0,
  SERV_TIRE_REPAIR = 1, SERV_TBA = 1, SERV_AUTO_REPAIR_BAYS = 0, SERV_CHECK_CASHING = 0, SERV_TRUCK_OIL_CHG = 0,
  WSH_BAYS = IF(GAS_ATTD_CANOPY_FP >= 8, 2, 0), WSH_VOL = IF(GAS_ATTD_CANOPY_FP >= 8, 450, 0),
  WSH_FAC_TYPE = IF(GAS_ATTD_CANOPY_FP >= 8, 1, 0), WSH_BY_HAND = IF(GAS_ATTD_CANOPY_FP >= 8, 1, 0),
  NORMAL_OIL_CHANGE_BAYS = 1, QUICK_OIL_CHANGE_BAYS = 0, OIL_CHANGE_VOL = 180,
  CST_STORE_TYPE = IF(P3_OFFR_ANS = 1, 3, 1), CST_SELLING_AREA = IF(P3_OFFR_ANS = 1, 2, 1),
  CST_GONDOLAS = IF(P3_OFFR_ANS = 1, 6, 1), CST_GONDOLAS_SIZE = 2, CST_COOLER_DOORS = IF(P3_OFFR_ANS = 1, 4, 0),
  CST_SEATS = IF(P3_OFFR_ANS = 1, 8, 0), CST_DED_PARK_SPACES = IF(P3_OFFR_ANS = 1, 4, 0),
  NO_OF_REGISTERS = IF(P3_OFFR_ANS = 1, 2, 1), CST_COFFEE = P3_OFFR_ANS, CST_HOT_DRINKS = P3_OFFR_ANS,
  CST_BEER = P3_OFFR_ANS, CST_CIGARRETES = 1, CST_LOTO = 1, CST_BAKERY = P3_OFFR_ANS, CST_HEALTHY_FOODS = 0,
  CST_FRIED_CHICKEN = 0, CST_WINE_LIQUOR = 0, CST_FF_MODULE = 0,
  CST_MERCH_RATE = IF(P3_OFFR_ANS = 1, 4, 2), CST_INSIDE_APPEARANCE = IF(P3_OFFR_ANS = 1, 4, 2),
  CST_PED_RATE = 3, CST_PRICE_RATE = 2, CST_PROMOTION_RATE = 2,
  CST_PRICE_1 = 2500, CST_PRICE_2 = 3200, CST_PRICE_3 = 4500,
  QSR_BREAKFAST_SERVED = 0, QSR_LUNCH_SERVED = 0, QSR_DINNER_SERVED = 0, QSR_INSIDE_SEATS = 0, QSR_SALES = 0,
  INTERSTATE_CONVENIENCE_RATING = 0, GNV_Accesibilidad = IF(P4_OFFR_ANS = 1, 4, NULL),
  GNV_APPEARANCE = IF(P4_OFFR_ANS = 1, 4, NULL), Disposicion_Islas_GNV = IF(P4_OFFR_ANS = 1, 0, NULL),
  GNV_CREDITO_DIAS = IF(P4_OFFR_ANS = 1, 30, NULL), GNV_CREDITO_PERCENT = IF(P4_OFFR_ANS = 1, 10, NULL),
  COMMENTS = '';

-- Base scores and volumes per outlet and product (gasoline 1, diesel 2). Within each town the
-- survey volume is shared out by attraction, stage by stage: LOC (traffic), FL (x facility),
-- BRD (x brand score BA_SCR/100), PRICE (x price), OPER (x merchandising) = CALC_VOL.
INSERT INTO VVSR (OUTL_ID, Ref_Prod, BR_NAME, Survey_Vol, Mass_0, DMD_SCR, Traffic_SCR, Fac_SCR, Merch_SCR, Price_SCR, AREA_SCR, Oper_SCR, BA_SCR, BC_SCR, LOC_VOL, FL_VOL, BRD_VOL, PRICE_VOL, OPER_VOL, CALC_VOL) VALUES
(101, 1, 'ANDINA', 98000, 1.9602, 118, 135, 120, 110, 100, 165, 104, 110, 0.82, 90249, 103742, 112344, 110544, 117962, 117962),
(101, 2, 'ANDINA', 42000, 1.7465, 118, 124, 120, 110, 97, 165, 104, 110, 0.82, 42206, 47012, 50084, 49496, 52097, 52097),
(102, 1, 'PETROSUR', 86000, 1.42, 112, 120, 115, 105, 98, 150, 101, 100, 0.76, 80221, 88373, 87000, 83895, 85455, 85455),
(102, 2, 'PETROSUR', 51000, 1.2618, 112, 110, 115, 105, 95, 150, 101, 100, 0.76, 37441, 39967, 38707, 37464, 37641, 37641),
(103, 1, 'ANDINA', 112000, 2.4193, 125, 150, 125, 115, 102, 172, 108, 110, 0.82, 100276, 120071, 130028, 130504, 145591, 145591),
(103, 2, 'ANDINA', 38000, 2.1603, 125, 138, 125, 115, 99, 172, 108, 110, 0.82, 46971, 54500, 58061, 58562, 64442, 64442),
(104, 1, 'RUTA', 64000, 0.7064, 96, 95, 90, 85, 108, 120, 95, 90, 0.68, 63508, 54753, 48512, 51554, 42510, 42510),
(104, 2, 'RUTA', 27000, 0.6289, 96, 87, 90, 85, 105, 120, 95, 90, 0.68, 29612, 24738, 21563, 23067, 18761, 18761),
(105, 1, 'BLANCA', 41000, 0.3528, 90, 80, 70, 75, 112, 98, 88, 75, 0.55, 53481, 35861, 26478, 29181, 21231, 21231),
(105, 2, 'BLANCA', 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0),
(106, 1, 'PETROSUR', 77000, 1.1954, 108, 115, 105, 100, 99, 140, 100, 100, 0.76, 76878, 77326, 76125, 74157, 71939, 71939),
(106, 2, 'PETROSUR', 46000, 1.0685, 108, 106, 105, 100, 96, 140, 100, 100, 0.76, 36079, 35165, 34056, 33309, 31873, 31873),
(107, 1, 'RUTA', 58000, 0.716, 99, 100, 85, 90, 104, 118, 96, 90, 0.68, 66851, 54432, 48229, 49354, 43090, 43090),
(107, 2, 'RUTA', 21000, 0.6398, 99, 92, 85, 90, 101, 118, 96, 90, 0.68, 31314, 24707, 21535, 22160, 19084, 19084),
(108, 1, 'ANDINA', 69000, 1.2832, 104, 110, 100, 105, 101, 130, 102, 110, 0.82, 73536, 70442, 76283, 75812, 77222, 77222),
(108, 2, 'ANDINA', 33000, 1.1432, 104, 101, 100, 105, 98, 130, 102, 110, 0.82, 34377, 31910, 33995, 33942, 34102, 34102),
(109, 1, 'ANDINA', 54000, 1.5881, 110, 125, 110, 105, 100, 135, 103, 110, 0.82, 50000, 56659, 63772, 63311, 69292, 69292),
(109, 2, 'ANDINA', 29000, 1.4172, 110, 115, 110, 105, 97, 135, 103, 110, 0.82, 32700, 34772, 37740, 37883, 40054, 40054),
(110, 1, 'PETROSUR', 47000, 1.2047, 106, 115, 108, 100, 97, 128, 100, 100, 0.76, 46000, 51179, 52367, 50428, 52564, 52564),
(110, 2, 'PETROSUR', 36000, 1.0761, 106, 106, 108, 100, 94, 128, 100, 100, 0.76, 30141, 31468, 31049, 30202, 30413, 30413),
(111, 1, 'RUTA', 39000, 0.7342, 97, 100, 90, 88, 103, 110, 94, 90, 0.68, 40000, 37086, 34152, 34922, 32033, 32033),
(111, 2, 'RUTA', 24000, 0.6558, 97, 92, 90, 88, 100, 110, 94, 90, 0.68, 26160, 22760, 20211, 20915, 18533, 18533),
(112, 1, 'BLANCA', 28000, 0.3234, 88, 80, 70, 70, 110, 92, 86, 75, 0.55, 32000, 23076, 17709, 19339, 14110, 14110),
(112, 2, 'BLANCA', 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0);

-- The base results (tactic 0) as the result screens read them: the VVSR rows with the outlet's
-- name, place and operation; no tactic change, so CALC_AFT_CIERRE = CALC_VOL and DIFF = 0.
INSERT INTO VVSR_TAC (TACTIC_ID, OUTL_ID, Ref_Prod, OUTL_NAME, BR_NAME, TAC_TYPE, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM,
  Survey_Vol, Mass_0, DMD_SCR, Traffic_SCR, Fac_SCR, Merch_SCR, Price_SCR, AREA_SCR, Oper_SCR, BA_SCR, BC_SCR,
  LOC_VOL, FL_VOL, BRD_VOL, PRICE_VOL, OPER_VOL, CALC_VOL, CALC_AFT_CIERRE, DIFF)
SELECT 0, v.OUTL_ID, v.Ref_Prod, o.OUTL_NAME, v.BR_NAME, 0, o.TYPE_OF_OPERATION, o.LATY_NUM, o.LONX_NUM,
  v.Survey_Vol, v.Mass_0, v.DMD_SCR, v.Traffic_SCR, v.Fac_SCR, v.Merch_SCR, v.Price_SCR, v.AREA_SCR, v.Oper_SCR, v.BA_SCR, v.BC_SCR,
  v.LOC_VOL, v.FL_VOL, v.BRD_VOL, v.PRICE_VOL, v.OPER_VOL, v.CALC_VOL, v.CALC_VOL, 0
FROM VVSR v INNER JOIN OUTL o ON o.OUTL_ID = v.OUTL_ID;

-- Brand summary of the base: OS share of the selling outlets, MS share of the volume (%).
INSERT INTO Brand (BR_NAME, Ref_Prod, N_Sites, Total_Vol, AVG_VOL, OS, MS)
SELECT v.BR_NAME, v.Ref_Prod, COUNT(*), SUM(v.CALC_VOL), AVG(v.CALC_VOL),
  ROUND(100 * COUNT(*) / (SELECT COUNT(*) FROM VVSR t WHERE t.Ref_Prod = v.Ref_Prod AND t.CALC_VOL > 0), 2),
  ROUND(100 * SUM(v.CALC_VOL) / (SELECT SUM(t.CALC_VOL) FROM VVSR t WHERE t.Ref_Prod = v.Ref_Prod AND t.CALC_VOL > 0), 2)
FROM VVSR v WHERE v.CALC_VOL > 0 GROUP BY v.BR_NAME, v.Ref_Prod;

INSERT INTO BRAND_COLORS (BR_NAME, COLOR) VALUES
('ANDINA', '#D62828'), ('PETROSUR', '#1D4E89'), ('RUTA', '#F77F00'), ('BLANCA', '#8D99AE');

-- Distances between every two outlets (and each to itself), in miles from the coordinates:
-- ATCF as the crow flies, CONV_RATE by road (1.3 x).
INSERT INTO CR (FR_OUTL_ID, TO_OUTL_ID, TACTIC_ID, ATCF, CONV_RATE)
SELECT a.OUTL_ID, b.OUTL_ID, 0,
  ROUND(ST_DISTANCE_SPHERE(POINT(a.LONX_NUM, a.LATY_NUM), POINT(b.LONX_NUM, b.LATY_NUM)) / 1609.344, 3),
  ROUND(1.3 * ST_DISTANCE_SPHERE(POINT(a.LONX_NUM, a.LATY_NUM), POINT(b.LONX_NUM, b.LATY_NUM)) / 1609.344, 3)
FROM OUTL a CROSS JOIN OUTL b;

-- Tactics: 0 is the base case (kept out of the tree); the tree shows folder Pereira with the
-- subfolders Expansion and Red actual, one tactic in each. Neither has run yet.
INSERT INTO TACTIC (TACTIC_ID, TACTIC_DESC, TACTIC_DATE, Level1, Level2, RAN, RUN_ERROR, UserID, ROUTING_METHOD, VOLUME_LIMIT) VALUES
(0, 'Base', '2024-03-15 08:00:00', '', '', 1, '', 0, 'ATCF', '100'),
(1, 'Nueva EDS Av. 30 de Agosto', '2024-04-02 09:30:00', 'Pereira', 'Expansion', 0, '', 0, 'ATCF', '100'),
(2, 'Cierre Ruta Alamos', '2024-04-10 15:00:00', 'Pereira', 'Red actual', 0, '', 0, 'ATCF', '100');

-- Tactic 1: a new build (TAC_TYPE 2, outlet 113) and an altered outlet (TAC_TYPE 1, 104 cuts
-- its prices and adds pumps). Tactic 2: a closure (TAC_TYPE 3, outlet 107).
-- OUTL_TAC columns: ID, TACTIC_ID, TACTIC_DESC, QC_ERRORS, then the OUTL columns.
INSERT INTO OUTL_TAC SELECT NULL, 1, 'Nueva EDS Av. 30 de Agosto', 0, o.* FROM OUTL o WHERE o.OUTL_ID = 103;
UPDATE OUTL_TAC SET OUTL_ID = 113, OUTL_NAME = 'Andina Nueva Av. 30 de Agosto', CLIENT_ID = 'AND-113', TAC_TYPE = 2,
  LATY_NUM = 4.8052, LONX_NUM = -75.7003, SUBURB = 'Av. 30 de Agosto', ADDRESS_PRIMARY = 'Av. 30 de Agosto',
  ADDRESS_SECONDARY = 'Calle 50', ADDRESS = 'Av. 30 de Agosto con Calle 50', TYPE_OF_OPERATION = 1,
  P1_VOL = 0, P2_VOL = 0, P3_OFFR_ANS = 1, P3_VOL = 0, ADDRESS1_TRAFFIC = 26000, ADDRESS2_TRAFFIC = 9000,
  GAS_ATTD_GRD1_PRICE = 15150, GAS_ATTD_GRD2_PRICE = 17750, DSL_ATTD_GRD1_PRICE = 10800
WHERE TACTIC_ID = 1 AND OUTL_ID = 103;
INSERT INTO OUTL_TAC SELECT NULL, 1, 'Nueva EDS Av. 30 de Agosto', 0, o.* FROM OUTL o WHERE o.OUTL_ID = 104;
UPDATE OUTL_TAC SET TAC_TYPE = 1, GAS_ATTD_GRD1_PRICE = 14800, GAS_ATTD_GRD2_PRICE = 17400, DSL_ATTD_GRD1_PRICE = 10500,
  GAS_ATTD_CANOPY_FP = 8, GAS_ATTD_NOZZLES = 8, GAS_ATTD_PUMPS = 4, GAS_OCT1_SFP = 8, GAS_OCT2_SFP = 4, APPEARANCE_RATING = 4
WHERE TACTIC_ID = 1 AND OUTL_ID = 104;
INSERT INTO OUTL_TAC SELECT NULL, 2, 'Cierre Ruta Alamos', 0, o.* FROM OUTL o WHERE o.OUTL_ID = 107;
UPDATE OUTL_TAC SET TAC_TYPE = 3, TYPE_OF_OPERATION = 5 WHERE TACTIC_ID = 2 AND OUTL_ID = 107;

-- Trade area of outlet 101: a hexagon about 1.3 km across it, vertices (lat lon) in order with
-- the first repeated at the end; it holds 101, 102, 105, 106 and 107.
INSERT INTO AREAS_COORDINATES (AREA_ID, seqNum, Lat, Lon) VALUES
(1, 1, 4.8241, -75.6893), (1, 2, 4.8181, -75.6789), (1, 3, 4.8061, -75.6789), (1, 4, 4.8001, -75.6893),
(1, 5, 4.8061, -75.6997), (1, 6, 4.8181, -75.6997), (1, 7, 4.8241, -75.6893);
INSERT INTO AREAS (AREA_ID, OUTL_ID, Deletable, Area_Name, LEVEL1, LEVEL2, TACTIC_ID, BOUNDS)
SELECT 1, 101, 1, '101/Andina Circunvalar', 'Trade Areas', 'ANDINA', 0,
  ST_PolygonFromText(CONCAT('POLYGON((', GROUP_CONCAT(Lat, ' ', Lon ORDER BY seqNum), '))'))
FROM AREAS_COORDINATES WHERE AREA_ID = 1;
INSERT INTO AREAS_OUTL (AREA_ID, OUTL_ID) VALUES (1, 101), (1, 102), (1, 105), (1, 106), (1, 107);

-- Traffic counts (vehicles a day); TYPE_OF_COUNT 0..3.
INSERT INTO FLUJOS (TrafficID, LongX, LatiY, StreetName, GASOLINE_TRAFFIC, DIESEL_TRAFFIC, GNV_TRAFFIC, TYPE_OF_COUNT,
  GASOLINE_TRAFFIC_PREV, DIESEL_TRAFFIC_PREV, GNV_TRAFFIC_PREV) VALUES
('F01', -75.6900, 4.8130, 'Av. Circunvalar', 24500, 3200, 900, 0, 23100, 3000, 850),
('F02', -75.7095, 4.8090, 'Av. 30 de Agosto', 31000, 5200, 1400, 0, 29800, 5000, 1300),
('F03', -75.6960, 4.8170, 'Av. del Río', 22000, 4100, 1100, 1, 21000, 3900, 1000),
('F04', -75.7030, 4.8010, 'Av. Sur', 19000, 6100, 700, 2, 18200, 5800, 650),
('F05', -75.6850, 4.8065, 'Av. Belalcázar', 15500, 1800, 400, 3, 15000, 1700, 380),
('F06', -75.6230, 4.8695, 'Vía Pereira - Santa Rosa', 16000, 7400, 600, 0, 15200, 7100, 560);

-- Demand points and the outlines of four of them.
INSERT INTO D (DMD_ID, DMD_TXT, MED_HH_INC_AMT, HSEHLD_CNT, AUTO_CNT, POPULATION_CNT, LATY_NUM, LONX_NUM) VALUES
(1, 'Centro', 6, 5200, 2100, 16800, 4.8140, -75.6950),
(2, 'Circunvalar', 9, 3100, 2400, 9300, 4.8110, -75.6870),
(3, 'Cuba', 3, 7800, 1900, 27500, 4.7990, -75.7100),
(4, 'Alamos', 11, 1900, 2200, 5600, 4.8060, -75.6820),
(5, 'Av. 30 de Agosto', 5, 4600, 1700, 15100, 4.8080, -75.7060),
(6, 'Av. Sur', 4, 5300, 1500, 18400, 4.7995, -75.7010),
(7, 'Santa Rosa Centro', 4, 3900, 1100, 12800, 4.8690, -75.6215),
(8, 'Santa Rosa Norte', 2, 2700, 600, 9400, 4.8750, -75.6190);
INSERT INTO D_POLYGONS (DMD_ID, DMD_TXT, AUTO_CNT, MED_HH_INC_AMT, POPULATION_CNT, HSEHLD_CNT, COORDS, LATY_NUM, LONX_NUM)
SELECT DMD_ID, DMD_TXT, AUTO_CNT, MED_HH_INC_AMT, POPULATION_CNT, HSEHLD_CNT,
  CONCAT_WS(', ', CONCAT(ROUND(LATY_NUM + 0.004, 4), ' ', ROUND(LONX_NUM - 0.004, 4)),
                  CONCAT(ROUND(LATY_NUM + 0.004, 4), ' ', ROUND(LONX_NUM + 0.004, 4)),
                  CONCAT(ROUND(LATY_NUM - 0.004, 4), ' ', ROUND(LONX_NUM + 0.004, 4)),
                  CONCAT(ROUND(LATY_NUM - 0.004, 4), ' ', ROUND(LONX_NUM - 0.004, 4)),
                  CONCAT(ROUND(LATY_NUM + 0.004, 4), ' ', ROUND(LONX_NUM - 0.004, 4))),
  LATY_NUM, LONX_NUM
FROM D WHERE DMD_ID <= 4;

-- Study boundary around both towns (vertices in order).
INSERT INTO BOUNDARY (ID, Lat, Lon) VALUES
(1, 4.7850, -75.7300), (2, 4.7850, -75.6700), (3, 4.8500, -75.6000), (4, 4.8900, -75.6000),
(5, 4.8900, -75.6500), (6, 4.8300, -75.7300);
