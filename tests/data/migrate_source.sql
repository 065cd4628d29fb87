-- The other schema frmMigrate copies tactics from (SETTINGS.MIGRATE_TACTIC_FROM = 'dranenix_src'
-- in the sample). frmMigrate reads only its TACTIC and OUTL_TAC tables.
-- Load after the schema:  mariadb dranenix_src < db/schema.sql
--                         mariadb dranenix_src < tests/data/migrate_source.sql
-- One folder (Pereira 2023 / Remodelaciones) with one tactic of two outlets: 102 altered and a
-- new build 120. Their OUTL_TAC.IDs (2, 3) are the sample's too: frmMigrate leaves ID out and the
-- target numbers the copied rows.

SET NAMES utf8mb4;

TRUNCATE TABLE TACTIC;
TRUNCATE TABLE OUTL_TAC;

INSERT INTO TACTIC (TACTIC_ID, TACTIC_DESC, TACTIC_DATE, Level1, Level2, RAN, RUN_ERROR, UserID, ROUTING_METHOD, VOLUME_LIMIT) VALUES
(0, 'Base', '2023-09-01 08:00:00', '', '', 1, '', 0, 'ATCF', '100'),
(7, 'Remodelacion Petrosur Av. del Rio', '2023-10-05 11:00:00', 'Pereira 2023', 'Remodelaciones', 1, '', 0, 'ATCF', '100');

INSERT INTO OUTL_TAC (ID, TACTIC_ID, TACTIC_DESC, QC_ERRORS, OUTL_ID, OUTL_NAME, CLIENT_ID, TAC_TYPE, TYPE_OF_OPERATION,
  JEFE_ZONA_ID, zona_id, LATY_NUM, LONX_NUM, SUBURB, ADDRESS_PRIMARY, ADDRESS_SECONDARY, CITY, SRVY_DATE,
  P1_BR_NAME, P1_OFFR_ANS, P1_VOL, P2_BR_NAME, P2_OFFR_ANS, P2_VOL, P3_BR_NAME, P3_OFFR_ANS, P3_VOL,
  P4_BR_NAME, P4_OFFR_ANS, P4_VOL, GAS_ATTD_GRD1_PRICE, GAS_ATTD_GRD2_PRICE, DSL_ATTD_GRD1_PRICE, CNG_PRICE,
  GAS_ATTD_CANOPY_FP, GAS_ATTD_PUMPS, DSL_ATTD_CANOPY_SFP, ADDRESS1_TRAFFIC, ADDRESS2_TRAFFIC,
  ACCESSIBILITY_RATING, VISIBILITY_RATING, APPEARANCE_RATING, FORECOURT_LAYOUT,
  HOURS_OPEN_MON_FRI, HOURS_OPEN_SAT, HOURS_OPEN_SUN, WSH_BAYS, WSH_VOL, WSH_FAC_TYPE, CST_STORE_TYPE) VALUES
(2, 7, 'Remodelacion Petrosur Av. del Rio', 0, 102, 'Petrosur Av. del Rio', 'PS-102', 1, 2,
  1, 1, 4.8176, -75.6958, 'Av. del Rio', 'Av. del Río', 'Calle 8', 'Pereira', '2023-09-01',
  'PETROSUR', 1, 86000, 'PETROSUR', 1, 51000, 'PETROSUR', 1, 29000000,
  'PETROSUR', 1, 30000, 15190, 17790, 10790, 3100,
  10, 5, 4, 22000, 9900,
  5, 4, 5, 1,
  24, 24, 24, 3, 900, 2, 3),
(3, 7, 'Remodelacion Petrosur Av. del Rio', 1, 120, 'Petrosur Nueva Av. del Rio', 'PS-120', 2, 2,
  1, 1, 4.8205, -75.7010, 'Av. del Rio', 'Av. del Río', 'Calle 4', 'Pereira', '2023-09-01',
  'PETROSUR', 1, 0, 'PETROSUR', 1, 0, 'PETROSUR', 0, NULL,
  'PETROSUR', 0, NULL, 15150, 17750, 10760, NULL,
  6, 3, 2, 18000, 7000,
  4, 4, 4, 1,
  24, 24, 18, 0, 0, 0, 1);
