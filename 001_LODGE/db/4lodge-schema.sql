-- Main database of the program (ODBC DSN "4Lodge", Database=4Lodge; modRecordSet.openConnectionLocal /
-- openConnection, frmAddGuest.AddDSN). Tables and views the code reads and writes, in MariaDB DDL.
-- Loaded into the current database by scripts/db-create.sh; every statement may run again.
-- Column order matters where the code reads by position, inserts without a column list or runs
-- INSERT ... SELECT * between a table and its _temp copy.
-- Types: money and percentages DECIMAL(18,2); flags the code tests with True/Not are BIT(1);
-- flags compared with = 1 in VB are INT.
-- The views at the end name the POS product's database as `pricing`; db-create.sh puts in the name
-- it creates.

-- Guests, rooms, rates ------------------------------------------------------------------------

CREATE TABLE IF NOT EXISTS guest (
  guest_id INT NOT NULL,
  last_name VARCHAR(100) NULL,
  first_name VARCHAR(100) NULL,
  mi VARCHAR(10) NULL,
  address VARCHAR(255) NULL,
  age VARCHAR(10) NULL,
  sex VARCHAR(10) NULL,
  nationality VARCHAR(100) NULL,
  tel_no VARCHAR(50) NULL,
  company VARCHAR(100) NULL,
  cell_no VARCHAR(50) NULL,
  fax_no VARCHAR(50) NULL,
  email VARCHAR(255) NULL,
  tax_no VARCHAR(50) NULL,
  PRIMARY KEY (guest_id)
);

CREATE TABLE IF NOT EXISTS room (
  room_no VARCHAR(50) NOT NULL,
  typeID INT NULL,
  status VARCHAR(20) NULL DEFAULT 'VACANT',
  rate DECIMAL(18,2) NULL DEFAULT 0,
  roomType INT NOT NULL DEFAULT 0,
  maxAdult SMALLINT NOT NULL DEFAULT 0,
  HKSheetChangeDays SMALLINT NOT NULL DEFAULT 0,
  HKAmount DECIMAL(18,2) NOT NULL DEFAULT 0,
  HKType INT NOT NULL DEFAULT 0,
  ownerID SMALLINT NOT NULL DEFAULT 0,
  roomColor INT NULL,
  room_disabled BIT(1) NOT NULL DEFAULT 0,
  CustomerID INT NOT NULL DEFAULT 0,
  CustomerLinked BIT(1) NOT NULL DEFAULT 0,
  Location VARCHAR(50) NULL,
  PRIMARY KEY (room_no)
);

CREATE TABLE IF NOT EXISTS room_type (
  typeID INT NOT NULL AUTO_INCREMENT,
  typeCode VARCHAR(50) NULL,
  typeDesc VARCHAR(100) NULL,
  type_disbaled BIT(1) NOT NULL DEFAULT 0,
  type VARCHAR(50) NULL,
  rate DECIMAL(18,2) NULL DEFAULT 0,
  PRIMARY KEY (typeID)
);

CREATE TABLE IF NOT EXISTS room_rate (
  rateID INT NOT NULL AUTO_INCREMENT,
  typeID INT NOT NULL DEFAULT 0,
  rateCode VARCHAR(50) NULL,
  rateFromDate DATETIME NULL,
  rateToDate DATETIME NULL,
  rateDesc VARCHAR(255) NULL,
  rateAvailToUseSun BIT(1) NOT NULL DEFAULT 0,
  rateAvailToUseMon BIT(1) NOT NULL DEFAULT 0,
  rateAvailToUseTue BIT(1) NOT NULL DEFAULT 0,
  rateAvailToUseWed BIT(1) NOT NULL DEFAULT 0,
  rateAvailToUseThu BIT(1) NOT NULL DEFAULT 0,
  rateAvailToUseFri BIT(1) NOT NULL DEFAULT 0,
  rateAvailToUseSat BIT(1) NOT NULL DEFAULT 0,
  rateChargeType INT NOT NULL DEFAULT 0,
  rateTaxable BIT(1) NOT NULL DEFAULT 0,
  rateShowOnRegCard BIT(1) NOT NULL DEFAULT 0,
  rateChildNotChargable SMALLINT NOT NULL DEFAULT 0,
  rateWDay1Adult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWDay2Adult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWDay3Adult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWDay4Adult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWDayExtraAdult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWDayExtraChild DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWEnd1Adult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWEnd2Adult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWEnd3Adult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWEnd4Adult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWEndExtraAdult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWEndExtraChild DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateDiscountType INT NOT NULL DEFAULT 0,
  rateDiscountPerAmount DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateDiscountStartDay INT NOT NULL DEFAULT 0,
  rate_disabled BIT(1) NOT NULL DEFAULT 0,
  rate_ChargeTourLevy DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateDefault BIT(1) NOT NULL DEFAULT 0,
  IsRoomWiseRate BIT(1) NOT NULL DEFAULT 0,
  PRIMARY KEY (rateID)
);

CREATE TABLE IF NOT EXISTS rate_builder (
  rateBuilderID INT NOT NULL AUTO_INCREMENT,
  rateBuilderRateID INT NULL,
  rateBuilderAllocatedAccID INT NULL,
  rateBuilderAllocatedAccPrice DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateBuilderWType SMALLINT NOT NULL DEFAULT 0,
  rateBuilderAType SMALLINT NOT NULL DEFAULT 0,
  rateBuilderAdults SMALLINT NOT NULL DEFAULT 0,
  PRIMARY KEY (rateBuilderID)
);

CREATE TABLE IF NOT EXISTS allocated_acc (
  allocated_accID INT NOT NULL AUTO_INCREMENT,
  allocated_accDesc VARCHAR(100) NULL,
  allocated_accType INT NOT NULL DEFAULT 0,
  allocated_accBank BIT(1) NOT NULL DEFAULT 0,
  allocated_accSale BIT(1) NOT NULL DEFAULT 0,
  allocated_accVatable BIT(1) NOT NULL DEFAULT 0,
  allocated_accVat DECIMAL(18,2) NOT NULL DEFAULT 0,
  allocated_accFixCost DECIMAL(18,2) NOT NULL DEFAULT 0,
  allocated_accDisabled BIT(1) NOT NULL DEFAULT 0,
  PRIMARY KEY (allocated_accID)
);

-- Reservations and stays ---------------------------------------------------------------------
-- lenght_of_stay (sic) holds the departure date.

CREATE TABLE IF NOT EXISTS room_reservation (
  room_res_no INT NOT NULL AUTO_INCREMENT,
  guest_id INT NULL,
  room_no VARCHAR(50) NULL,
  reservation_date DATETIME NULL,
  date_reserved DATETIME NULL,
  lenght_of_stay DATETIME NULL,
  status VARCHAR(20) NULL,
  rate_changed INT NOT NULL DEFAULT 0,
  rate_new DECIMAL(18,2) NOT NULL DEFAULT 0,
  snotes TEXT NULL,
  room_res_DeclarationID INT NULL,
  room_res_PersonID INT NULL,
  room_adults INT NOT NULL DEFAULT 0,
  room_childs INT NOT NULL DEFAULT 0,
  inv_guest_id INT NOT NULL DEFAULT 0,
  NightAuditID INT NULL,
  PRIMARY KEY (room_res_no)
);

CREATE TABLE IF NOT EXISTS room_reservation_temp (
  room_res_no INT NOT NULL,
  guest_id INT NULL,
  room_no VARCHAR(50) NULL,
  reservation_date DATETIME NULL,
  date_reserved DATETIME NULL,
  lenght_of_stay DATETIME NULL,
  status VARCHAR(20) NULL,
  rate_changed INT NOT NULL DEFAULT 0,
  rate_new DECIMAL(18,2) NOT NULL DEFAULT 0,
  snotes TEXT NULL,
  room_res_DeclarationID INT NULL,
  room_res_PersonID INT NULL,
  room_adults INT NOT NULL DEFAULT 0,
  room_childs INT NOT NULL DEFAULT 0,
  inv_guest_id INT NOT NULL DEFAULT 0,
  NightAuditID INT NULL
);

CREATE TABLE IF NOT EXISTS room_transaction (
  room_trans_no INT NOT NULL AUTO_INCREMENT,
  room_trans_date DATETIME NULL,
  guest_id INT NULL,
  room_no VARCHAR(50) NULL,
  lenght_of_stay DATETIME NULL,
  total_charges DECIMAL(18,2) NOT NULL DEFAULT 0,
  status INT NOT NULL DEFAULT 0,
  rate_changed INT NOT NULL DEFAULT 0,
  rate_new DECIMAL(18,2) NOT NULL DEFAULT 0,
  snotes TEXT NULL,
  room_trans_DeclarationID INT NULL,
  room_trans_PersonID INT NULL,
  room_adults INT NOT NULL DEFAULT 0,
  room_childs INT NOT NULL DEFAULT 0,
  inv_guest_id INT NOT NULL DEFAULT 0,
  NightAuditID INT NULL,
  charges DECIMAL(18,2) NULL,
  room_res_no INT NOT NULL DEFAULT 0,
  PRIMARY KEY (room_trans_no)
);

CREATE TABLE IF NOT EXISTS room_transaction_temp (
  room_trans_no INT NOT NULL,
  room_trans_date DATETIME NULL,
  guest_id INT NULL,
  room_no VARCHAR(50) NULL,
  lenght_of_stay DATETIME NULL,
  total_charges DECIMAL(18,2) NOT NULL DEFAULT 0,
  status INT NOT NULL DEFAULT 0,
  rate_changed INT NOT NULL DEFAULT 0,
  rate_new DECIMAL(18,2) NOT NULL DEFAULT 0,
  snotes TEXT NULL,
  room_trans_DeclarationID INT NULL,
  room_trans_PersonID INT NULL,
  room_adults INT NOT NULL DEFAULT 0,
  room_childs INT NOT NULL DEFAULT 0,
  inv_guest_id INT NOT NULL DEFAULT 0,
  NightAuditID INT NULL,
  charges DECIMAL(18,2) NULL,
  room_res_no INT NOT NULL DEFAULT 0
);

-- Rate snapshots: owner key, room_no, then the rate columns of room_rate in room_rate's order
-- (up to rate_ChargeTourLevy). No identity: INSERT INTO x SELECT * FROM x_temp.

CREATE TABLE IF NOT EXISTS room_reservation_rate (
  room_res_no INT NOT NULL,
  room_no VARCHAR(50) NULL,
  rateID INT NULL,
  typeID INT NULL,
  rateCode VARCHAR(50) NULL,
  rateFromDate DATETIME NULL,
  rateToDate DATETIME NULL,
  rateDesc VARCHAR(255) NULL,
  rateAvailToUseSun BIT(1) NOT NULL DEFAULT 0,
  rateAvailToUseMon BIT(1) NOT NULL DEFAULT 0,
  rateAvailToUseTue BIT(1) NOT NULL DEFAULT 0,
  rateAvailToUseWed BIT(1) NOT NULL DEFAULT 0,
  rateAvailToUseThu BIT(1) NOT NULL DEFAULT 0,
  rateAvailToUseFri BIT(1) NOT NULL DEFAULT 0,
  rateAvailToUseSat BIT(1) NOT NULL DEFAULT 0,
  rateChargeType INT NOT NULL DEFAULT 0,
  rateTaxable BIT(1) NOT NULL DEFAULT 0,
  rateShowOnRegCard BIT(1) NOT NULL DEFAULT 0,
  rateChildNotChargable SMALLINT NOT NULL DEFAULT 0,
  rateWDay1Adult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWDay2Adult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWDay3Adult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWDay4Adult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWDayExtraAdult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWDayExtraChild DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWEnd1Adult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWEnd2Adult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWEnd3Adult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWEnd4Adult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWEndExtraAdult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWEndExtraChild DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateDiscountType INT NOT NULL DEFAULT 0,
  rateDiscountPerAmount DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateDiscountStartDay INT NOT NULL DEFAULT 0,
  rate_disabled BIT(1) NOT NULL DEFAULT 0,
  rate_ChargeTourLevy DECIMAL(18,2) NOT NULL DEFAULT 0
);
CREATE TABLE IF NOT EXISTS room_reservation_rate_temp LIKE room_reservation_rate;
CREATE TABLE IF NOT EXISTS room_reservation_rate_tran LIKE room_reservation_rate;
CREATE TABLE IF NOT EXISTS room_reservation_rate_tran_temp LIKE room_reservation_rate;

CREATE TABLE IF NOT EXISTS room_transaction_rate (
  room_trans_no INT NOT NULL,
  room_no VARCHAR(50) NULL,
  rateID INT NULL,
  typeID INT NULL,
  rateCode VARCHAR(50) NULL,
  rateFromDate DATETIME NULL,
  rateToDate DATETIME NULL,
  rateDesc VARCHAR(255) NULL,
  rateAvailToUseSun BIT(1) NOT NULL DEFAULT 0,
  rateAvailToUseMon BIT(1) NOT NULL DEFAULT 0,
  rateAvailToUseTue BIT(1) NOT NULL DEFAULT 0,
  rateAvailToUseWed BIT(1) NOT NULL DEFAULT 0,
  rateAvailToUseThu BIT(1) NOT NULL DEFAULT 0,
  rateAvailToUseFri BIT(1) NOT NULL DEFAULT 0,
  rateAvailToUseSat BIT(1) NOT NULL DEFAULT 0,
  rateChargeType INT NOT NULL DEFAULT 0,
  rateTaxable BIT(1) NOT NULL DEFAULT 0,
  rateShowOnRegCard BIT(1) NOT NULL DEFAULT 0,
  rateChildNotChargable SMALLINT NOT NULL DEFAULT 0,
  rateWDay1Adult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWDay2Adult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWDay3Adult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWDay4Adult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWDayExtraAdult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWDayExtraChild DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWEnd1Adult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWEnd2Adult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWEnd3Adult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWEnd4Adult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWEndExtraAdult DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateWEndExtraChild DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateDiscountType INT NOT NULL DEFAULT 0,
  rateDiscountPerAmount DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateDiscountStartDay INT NOT NULL DEFAULT 0,
  rate_disabled BIT(1) NOT NULL DEFAULT 0,
  rate_ChargeTourLevy DECIMAL(18,2) NOT NULL DEFAULT 0
);
CREATE TABLE IF NOT EXISTS room_transaction_rate_temp LIKE room_transaction_rate;
CREATE TABLE IF NOT EXISTS room_transaction_rate_tran LIKE room_transaction_rate;
CREATE TABLE IF NOT EXISTS room_transaction_rate_tran_temp LIKE room_transaction_rate;

-- Rate-builder snapshots: owner key, room_no, then rate_builder's columns in its order.

CREATE TABLE IF NOT EXISTS room_reservation_rate_builder (
  room_res_no INT NOT NULL,
  room_no VARCHAR(50) NULL,
  rateBuilderID INT NULL,
  rateBuilderRateID INT NULL,
  rateBuilderAllocatedAccID INT NULL,
  rateBuilderAllocatedAccPrice DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateBuilderWType SMALLINT NOT NULL DEFAULT 0,
  rateBuilderAType SMALLINT NOT NULL DEFAULT 0,
  rateBuilderAdults SMALLINT NOT NULL DEFAULT 0
);
CREATE TABLE IF NOT EXISTS room_reservation_rate_builder_temp LIKE room_reservation_rate_builder;
CREATE TABLE IF NOT EXISTS room_reservation_rate_builder_tran LIKE room_reservation_rate_builder;
CREATE TABLE IF NOT EXISTS room_reservation_rate_builder_tran_temp LIKE room_reservation_rate_builder;
-- Only truncated (frminitialize).
CREATE TABLE IF NOT EXISTS room_reservation_rate_builder_Tran1 LIKE room_reservation_rate_builder;

CREATE TABLE IF NOT EXISTS room_transaction_rate_builder (
  room_trans_no INT NOT NULL,
  room_no VARCHAR(50) NULL,
  rateBuilderID INT NULL,
  rateBuilderRateID INT NULL,
  rateBuilderAllocatedAccID INT NULL,
  rateBuilderAllocatedAccPrice DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateBuilderWType SMALLINT NOT NULL DEFAULT 0,
  rateBuilderAType SMALLINT NOT NULL DEFAULT 0,
  rateBuilderAdults SMALLINT NOT NULL DEFAULT 0
);
CREATE TABLE IF NOT EXISTS room_transaction_rate_builder_temp LIKE room_transaction_rate_builder;
CREATE TABLE IF NOT EXISTS room_transaction_rate_builder_tran LIKE room_transaction_rate_builder;
CREATE TABLE IF NOT EXISTS room_transaction_rate_builder_tran_temp LIKE room_transaction_rate_builder;

-- Nightly charges per stay (reservation_date / room_trans_date hold the arrival date).

CREATE TABLE IF NOT EXISTS room_reservation_night_audit (
  room_res_no INT NOT NULL,
  reservation_date DATETIME NULL,
  room_no VARCHAR(50) NULL,
  rateID INT NULL,
  room_night_audit_date DATETIME NULL,
  room_night_audit_total DECIMAL(18,2) NOT NULL DEFAULT 0,
  room_night_audit_TLevy DECIMAL(18,2) NOT NULL DEFAULT 0
);
CREATE TABLE IF NOT EXISTS room_reservation_night_audit_temp LIKE room_reservation_night_audit;

CREATE TABLE IF NOT EXISTS room_transaction_night_audit (
  room_trans_no INT NOT NULL,
  room_trans_date DATETIME NULL,
  room_no VARCHAR(50) NULL,
  rateID INT NULL,
  room_night_audit_date DATETIME NULL,
  room_night_audit_total DECIMAL(18,2) NOT NULL DEFAULT 0,
  room_night_audit_TLevy DECIMAL(18,2) NOT NULL DEFAULT 0,
  room_night_audit_done BIT(1) NOT NULL DEFAULT 0,
  NightAuditID INT NULL
);
CREATE TABLE IF NOT EXISTS room_transaction_night_audit_temp LIKE room_transaction_night_audit;

-- Only truncated (frminitialize); no statement reads or writes their columns.
CREATE TABLE IF NOT EXISTS room_transaction_details (
  room_trans_no INT NULL
);
CREATE TABLE IF NOT EXISTS room_transfer (
  room_trans_no INT NULL
);

-- Money, audit, day end ----------------------------------------------------------------------

CREATE TABLE IF NOT EXISTS deposit (
  dep_id INT NOT NULL AUTO_INCREMENT,
  room_res_no INT NOT NULL DEFAULT 0,
  room_trans_no INT NOT NULL DEFAULT 0,
  guest_id INT NULL,
  room_no VARCHAR(50) NULL,
  date_reserved DATETIME NULL,
  deposit DECIMAL(18,2) NULL DEFAULT 0,
  cash DECIMAL(18,2) NULL DEFAULT 0,
  card DECIMAL(18,2) NULL DEFAULT 0,
  cheque DECIMAL(18,2) NULL DEFAULT 0,
  cdebit DECIMAL(18,2) NULL DEFAULT 0,
  deposit_DeclarationID INT NULL,
  deposit_PersonID INT NULL,
  room_trans_id INT NULL,
  room_res_id INT NULL,
  banquet_res_no INT NOT NULL DEFAULT 0,
  NightAuditID INT NULL,
  PRIMARY KEY (dep_id)
);
-- Only truncated (frminitialize).
CREATE TABLE IF NOT EXISTS deposit_temp LIKE deposit;

CREATE TABLE IF NOT EXISTS payment (
  OR_no BIGINT NULL,
  trans_code INT NULL,
  trans_no INT NULL,
  date_paid DATETIME NULL,
  total DECIMAL(18,2) NULL DEFAULT 0,
  cash DECIMAL(18,2) NULL DEFAULT 0,
  card DECIMAL(18,2) NULL DEFAULT 0,
  cheque DECIMAL(18,2) NULL DEFAULT 0,
  cdebit DECIMAL(18,2) NULL DEFAULT 0,
  account DECIMAL(18,2) NULL,
  payment_DeclarationID INT NULL,
  payment_PersonID INT NULL,
  NightAuditID INT NULL
);

CREATE TABLE IF NOT EXISTS charges (
  charge_no INT NOT NULL,
  room_trans_no INT NULL,
  trans_code INT NULL,
  trans_no INT NULL,
  reference_name VARCHAR(100) NULL,
  amount DECIMAL(18,2) NULL,
  charge_date DATETIME NULL,
  charges_DeclarationID INT NULL,
  charges_PersonID INT NULL,
  NightAuditID INT NULL,
  guest_no INT NULL,
  trans_type VARCHAR(50) NULL,
  name VARCHAR(100) NULL,
  PRIMARY KEY (charge_no)
);

CREATE TABLE IF NOT EXISTS archive (
  room_trans_no INT NULL,
  guest_id INT NULL,
  room_no VARCHAR(50) NULL,
  checkin_date DATETIME NULL,
  checkout_date DATETIME NULL,
  total DECIMAL(18,2) NULL,
  cash DECIMAL(18,2) NULL,
  card DECIMAL(18,2) NULL,
  cheque DECIMAL(18,2) NULL,
  cdebit DECIMAL(18,2) NULL,
  account DECIMAL(18,2) NULL,
  archive_DeclarationID INT NULL,
  archive_PersonID INT NULL,
  banquet_res_no INT NOT NULL DEFAULT 0
);

CREATE TABLE IF NOT EXISTS payout (
  PayoutID INT NOT NULL AUTO_INCREMENT,
  Payout_POSID INT NULL,
  Payout_PersonID INT NULL,
  Payout_ManagerID INT NULL,
  Payout_DeclarationID INT NULL,
  Payout_Date DATETIME NULL,
  Payout_DayEndID INT NULL,
  Payout_Transaction VARCHAR(50) NULL,
  Payout_PersonName VARCHAR(100) NULL,
  Payout_Narrative VARCHAR(255) NULL,
  Payout_Amount DECIMAL(18,2) NULL,
  NightAuditID INT NULL,
  PRIMARY KEY (PayoutID)
);

CREATE TABLE IF NOT EXISTS declaration (
  DeclarationID INT NOT NULL,
  Declaration_Date DATETIME NULL,
  Declaration_PersonID INT NULL,
  Declaration_Cash DECIMAL(18,2) NOT NULL DEFAULT 0,
  Declaration_CashServer DECIMAL(18,2) NOT NULL DEFAULT 0,
  Declaration_CashCount INT NOT NULL DEFAULT 0,
  Declaration_Cheque DECIMAL(18,2) NOT NULL DEFAULT 0,
  Declaration_ChequeServer DECIMAL(18,2) NOT NULL DEFAULT 0,
  Declaration_ChequeCount INT NOT NULL DEFAULT 0,
  Declaration_Card DECIMAL(18,2) NOT NULL DEFAULT 0,
  Declaration_CardServer DECIMAL(18,2) NOT NULL DEFAULT 0,
  Declaration_CardCount INT NOT NULL DEFAULT 0,
  Declaration_Payout DECIMAL(18,2) NOT NULL DEFAULT 0,
  Declaration_PayoutServer DECIMAL(18,2) NOT NULL DEFAULT 0,
  Declaration_PayoutCount INT NOT NULL DEFAULT 0,
  PRIMARY KEY (DeclarationID)
);

-- night_auditID 1 is the first row; the last row's date is the open audit date.
CREATE TABLE IF NOT EXISTS night_audit (
  night_auditID INT NOT NULL AUTO_INCREMENT,
  night_audit_Date DATETIME NULL,
  MonthEndId INT NULL,
  PRIMARY KEY (night_auditID)
);

CREATE TABLE IF NOT EXISTS MonthEnd (
  MonthEndId INT NOT NULL AUTO_INCREMENT,
  MonthEnd_Date DATETIME NULL,
  PRIMARY KEY (MonthEndId)
);

-- Cash-up denominations: Float_Unit in cents (the key of the cash-up's float list), Float_Pack
-- pieces per bundle/roll, Float_Type 1 = note, 0 = coin.
CREATE TABLE IF NOT EXISTS `float` (
  Float_Unit INT NOT NULL,
  Float_Pack SMALLINT NOT NULL DEFAULT 1,
  Float_Name VARCHAR(50) NULL,
  Float_Type BIT(1) NOT NULL DEFAULT 0,
  Float_Disabled BIT(1) NOT NULL DEFAULT 0
);

CREATE TABLE IF NOT EXISTS transaction_type (
  trans_code INT NOT NULL,
  description VARCHAR(50) NULL,
  PRIMARY KEY (trans_code)
);

-- Food and beverage, banqueting, look-ups ----------------------------------------------------

CREATE TABLE IF NOT EXISTS restaurantorder (
  restaurant_trans_no INT NOT NULL,
  room_trans_no INT NOT NULL DEFAULT 0,
  trans_date DATETIME NULL,
  total DECIMAL(18,2) NOT NULL DEFAULT 0,
  restaurant_DeclarationID INT NULL,
  PRIMARY KEY (restaurant_trans_no)
);

CREATE TABLE IF NOT EXISTS restaurant_order_details (
  restaurant_trans_no INT NOT NULL,
  food_no INT NULL,
  quantity DECIMAL(18,2) NOT NULL DEFAULT 0,
  amount DECIMAL(18,2) NOT NULL DEFAULT 0
);

CREATE TABLE IF NOT EXISTS food (
  food_no INT NOT NULL,
  description VARCHAR(100) NULL,
  price DECIMAL(18,2) NOT NULL DEFAULT 0,
  PRIMARY KEY (food_no)
);

CREATE TABLE IF NOT EXISTS liquor (
  liquor_no INT NOT NULL,
  description VARCHAR(100) NULL,
  quantity DOUBLE NOT NULL DEFAULT 0,
  price DOUBLE NOT NULL DEFAULT 0,
  selling_price DOUBLE NOT NULL DEFAULT 0,
  ROP DOUBLE NOT NULL DEFAULT 0,
  expiry_date VARCHAR(50) NULL,
  PRIMARY KEY (liquor_no)
);

CREATE TABLE IF NOT EXISTS swimmingpool (
  swimmingpool_no INT NOT NULL,
  description VARCHAR(100) NULL,
  price DECIMAL(18,2) NOT NULL DEFAULT 0,
  PRIMARY KEY (swimmingpool_no)
);

-- Bar and pool tabs (forms Bar2/Pool2): trans no, stay, date, total; lines as restaurant lines.
CREATE TABLE IF NOT EXISTS bar (
  bar_trans_no INT NOT NULL,
  room_trans_no INT NOT NULL DEFAULT 0,
  trans_date DATETIME NULL,
  total DECIMAL(18,2) NOT NULL DEFAULT 0,
  PRIMARY KEY (bar_trans_no)
);
CREATE TABLE IF NOT EXISTS bar_details (
  bar_trans_no INT NOT NULL,
  liquor_no INT NULL,
  quantity DECIMAL(18,2) NOT NULL DEFAULT 0,
  amount DECIMAL(18,2) NOT NULL DEFAULT 0
);
CREATE TABLE IF NOT EXISTS pool (
  pool_trans_no INT NOT NULL,
  room_trans_no INT NOT NULL DEFAULT 0,
  trans_date DATETIME NULL,
  total DECIMAL(18,2) NOT NULL DEFAULT 0,
  PRIMARY KEY (pool_trans_no)
);
CREATE TABLE IF NOT EXISTS pool_details (
  pool_trans_no INT NOT NULL,
  swimmingpool_no INT NULL,
  quantity DECIMAL(18,2) NOT NULL DEFAULT 0,
  amount DECIMAL(18,2) NOT NULL DEFAULT 0
);

-- Function rooms; pax is text (SQL joins it with +: location + '(' + pax + ')').
CREATE TABLE IF NOT EXISTS banquet (
  banquet_no INT NOT NULL,
  location VARCHAR(100) NULL,
  pax VARCHAR(50) NULL,
  PRIMARY KEY (banquet_no)
);

CREATE TABLE IF NOT EXISTS banquet_reservation (
  banquet_res_no INT NOT NULL,
  reservation_date DATETIME NULL,
  client_name VARCHAR(100) NULL,
  address VARCHAR(255) NULL,
  contact_no VARCHAR(50) NULL,
  date_reserved DATETIME NULL,
  time_start DATETIME NULL,
  time_end DATETIME NULL,
  function_no INT NULL,
  setup_no INT NULL,
  backdrop VARCHAR(255) NULL,
  meal_total DECIMAL(18,2) NOT NULL DEFAULT 0,
  confirmation_date DATETIME NULL,
  time_served DATETIME NULL,
  status VARCHAR(50) NULL,
  banquet_res_DeclarationID INT NULL,
  banquet_res_PersonID INT NULL,
  guest_id INT NOT NULL DEFAULT 0,
  Paid BIT(1) NOT NULL DEFAULT 0,
  PRIMARY KEY (banquet_res_no)
);

CREATE TABLE IF NOT EXISTS banquet_res_details (
  banquet_res_no INT NOT NULL,
  banquet_no INT NULL,
  engineering_no INT NULL,
  meal_no INT NULL,
  quantity DECIMAL(18,2) NOT NULL DEFAULT 0,
  amount DECIMAL(18,2) NOT NULL DEFAULT 0
);

CREATE TABLE IF NOT EXISTS meal (
  meal_no INT NOT NULL,
  mealtype_no INT NULL,
  description VARCHAR(100) NULL,
  price DECIMAL(18,2) NOT NULL DEFAULT 0,
  PRIMARY KEY (meal_no)
);

CREATE TABLE IF NOT EXISTS meal_type (
  mealtype_no INT NOT NULL,
  description VARCHAR(100) NULL,
  PRIMARY KEY (mealtype_no)
);

CREATE TABLE IF NOT EXISTS engineering (
  eng_no INT NOT NULL,
  description VARCHAR(100) NULL,
  PRIMARY KEY (eng_no)
);

CREATE TABLE IF NOT EXISTS `function` (
  function_no INT NOT NULL,
  description VARCHAR(100) NULL,
  PRIMARY KEY (function_no)
);

CREATE TABLE IF NOT EXISTS setup (
  setup_no INT NOT NULL,
  description VARCHAR(100) NULL,
  PRIMARY KEY (setup_no)
);

-- Legacy; the code only makes its next code ('F' + 5 digits, Module1.autonogeneration).
CREATE TABLE IF NOT EXISTS function_room (
  function_room_no VARCHAR(10) NOT NULL,
  PRIMARY KEY (function_room_no)
);

CREATE TABLE IF NOT EXISTS country (
  cID INT NOT NULL AUTO_INCREMENT,
  cName VARCHAR(100) NULL,
  PRIMARY KEY (cID)
);

-- Created and filled by frmAddGuest.ManageCountryCode if missing; never read.
CREATE TABLE IF NOT EXISTS CountryCode (
  ID INT NOT NULL AUTO_INCREMENT,
  Code VARCHAR(50) NULL,
  Name VARCHAR(255) NULL,
  PRIMARY KEY (ID)
);

-- Company, users, menus, terminals -----------------------------------------------------------

-- One row, CompanyID 1. Company_NightAudit, _CI_CutOff, _CO_CutOff, _NightAudit_CutOff: 'HHMM'.
-- Company_Code (licence code) and Company_TerminateDate (start of the unregistered grace period)
-- stay NULL in a fresh install.
CREATE TABLE IF NOT EXISTS company (
  CompanyID INT NOT NULL,
  Company_Name VARCHAR(255) NULL,
  Company_Code VARCHAR(255) NULL,
  Company_PhysicalAddress VARCHAR(255) NULL,
  Company_PostalAddress VARCHAR(255) NULL,
  Company_Telephone VARCHAR(50) NULL,
  Company_Fax VARCHAR(50) NULL,
  Company_Email VARCHAR(255) NULL,
  Company_TaxNumber VARCHAR(50) NULL,
  Company_TaxPer DECIMAL(18,2) NOT NULL DEFAULT 0,
  Company_TaxWord VARCHAR(50) NULL,
  Company_BankName VARCHAR(100) NULL,
  Company_AccountNumber VARCHAR(50) NULL,
  Company_BranchCode VARCHAR(50) NULL,
  Company_BranchName VARCHAR(100) NULL,
  Company_CI VARCHAR(20) NULL,
  Company_CO VARCHAR(20) NULL,
  Company_CI_CutOff VARCHAR(5) NULL,
  Company_CO_CutOff VARCHAR(5) NULL,
  Company_NightAudit VARCHAR(5) NULL,
  Company_NightAudit_CutOff VARCHAR(5) NULL,
  Company_CalPeriod INT NOT NULL DEFAULT 0,
  Company_ChargeForLateArrivals BIT(1) NOT NULL DEFAULT 0,
  Company_ChargeTourLevy BIT(1) NOT NULL DEFAULT 0,
  Company_Compul TEXT NULL,
  Company_DeclarationID SMALLINT NULL,
  Company_DepositDays INT NOT NULL DEFAULT 0,
  Company_DepositPercent DECIMAL(18,2) NOT NULL DEFAULT 0,
  Company_TerminateDate DATETIME NULL,
  Company_ZeroRate BIT(1) NOT NULL DEFAULT 0,
  Company_Version VARCHAR(50) NULL,
  Company_RePrintVN VARCHAR(255) NULL,
  Company_BackupPath VARCHAR(255) NULL,
  PRIMARY KEY (CompanyID)
);

-- As frmAddGuest.DatabaseOptimize creates it, with the columns it adds.
CREATE TABLE IF NOT EXISTS CompanyExt (
  CompanyID INT NOT NULL DEFAULT 0,
  Company_VNO VARCHAR(255) NULL,
  VerCompanyExt VARCHAR(255) NULL,
  VeriDt VARCHAR(200) NULL,
  Company_Is4ClockRegistered BIT(1) NULL,
  IsRental BIT(1) NULL,
  Company_IsAppliedForWhatsApp BIT(1) NULL,
  Company_IsAuthorizedForWhatsApp BIT(1) NULL,
  Company_WhatsAppCountryCode VARCHAR(50) NULL,
  Company_WhatsAppMobileNo VARCHAR(50) NULL,
  PRIMARY KEY (CompanyID)
);

-- user_id is MAX+1 (not identity); user 1 is hidden from the user list. Passwords are plain text.
-- The eight *Secur* columns are bit masks of SecurityBit values.
CREATE TABLE IF NOT EXISTS user_login (
  user_id INT NOT NULL,
  user_name VARCHAR(50) NULL,
  user_password VARCHAR(50) NULL,
  FirstName VARCHAR(50) NULL,
  LastName VARCHAR(50) NULL,
  Supervisor BIT(1) NOT NULL DEFAULT 0,
  Supervisor_Password VARCHAR(50) NULL,
  user_night_audit BIT(1) NOT NULL DEFAULT 0,
  Disabled BIT(1) NOT NULL DEFAULT 0,
  User_Hidden BIT(1) NOT NULL DEFAULT 0,
  UpdateSecurityBit INT NULL,
  MaintainSecurityBit INT NULL,
  ReserveSecurityBit INT NULL,
  RoomTranSecurityBit INT NULL,
  ReportingSecuritBit INT NULL,
  UnconfirmedReservationsSecuritBit INT NULL,
  ConfirmedReservationsSecuritBit INT NULL,
  CheckedInReservationsSecuritBit INT NULL,
  PRIMARY KEY (user_id)
);

-- SecurityBit_Type 1..8: Update, Maintenance, Reservations, Room Transactions, Reporting,
-- Checked In, Confirmed Reservations, Unconfirmed Reservations (frmPermissions.BitType).
CREATE TABLE IF NOT EXISTS SecurityBit (
  SecurityBit_Value INT NOT NULL,
  SecurityBit_Name VARCHAR(100) NULL,
  SecurityBit_Type INT NOT NULL,
  PRIMARY KEY (SecurityBit_Type, SecurityBit_Value)
);

-- The main menu bar (frmMain.loadMenu): Menu_Section 'LODGE', top level = Menu_Type 'Menu' under
-- Menu_ParentID 1, Menu_Action = key of frmMain.doMenuForms.
CREATE TABLE IF NOT EXISTS Menu (
  MenuID INT NOT NULL AUTO_INCREMENT,
  Menu_Section VARCHAR(20) NULL,
  Menu_Name VARCHAR(100) NULL,
  Menu_ParentID INT NOT NULL DEFAULT 0,
  Menu_Order INT NOT NULL DEFAULT 0,
  Menu_Type VARCHAR(20) NULL,
  Menu_Action VARCHAR(50) NULL,
  Menu_Window VARCHAR(50) NULL,
  Menu_Bit INT NOT NULL DEFAULT 0,
  Menu_Help VARCHAR(255) NULL,
  Menu_Hide INT NOT NULL DEFAULT 0,
  Menu_Update INT NOT NULL DEFAULT 0,
  PRIMARY KEY (MenuID)
);

-- Permission map of frmMain's controls (frmMain.SetPermissions/FirePermissions, frmPermissions).
CREATE TABLE IF NOT EXISTS Menus (
  MenuID INT NOT NULL AUTO_INCREMENT,
  MnuCaption VARCHAR(100) NULL,
  MnuName VARCHAR(100) NULL,
  Mnu_Bit INT NOT NULL DEFAULT 0,
  Menu_ParentID INT NOT NULL DEFAULT 0,
  MenuType VARCHAR(20) NULL,
  PRIMARY KEY (MenuID)
);

CREATE TABLE IF NOT EXISTS GroupMenus (
  MenuID INT NOT NULL,
  GroupID INT NOT NULL
);

CREATE TABLE IF NOT EXISTS UserPasswords (
  UserID INT NOT NULL
);

-- Opened with SELECT * at login, never read.
CREATE TABLE IF NOT EXISTS admin_password (
  password VARCHAR(50) NULL
);

CREATE TABLE IF NOT EXISTS user_employee (
  employee_id INT NOT NULL,
  name VARCHAR(100) NULL,
  address VARCHAR(255) NULL,
  contact_no VARCHAR(50) NULL,
  position VARCHAR(50) NULL,
  user_name VARCHAR(50) NULL,
  password VARCHAR(50) NULL,
  PRIMARY KEY (employee_id)
);

-- Workstations; the code writes them through view POS. The server row has POS_Name 'Server' and
-- POS_IPAddress 'localhost'; POS_Code holds a licence code (NULL = not registered).
-- INSERT INTO terminals (POS_IPAddress, POS_Code) leaves every other column to its default.
CREATE TABLE IF NOT EXISTS Terminals (
  POS_CID INT NOT NULL AUTO_INCREMENT,
  POSID INT NULL,
  POS_Code VARCHAR(255) NULL,
  POS_Name VARCHAR(50) NULL,
  POS_IPAddress VARCHAR(100) NULL,
  POS_DeclarationID INT NULL,
  POS_Float DECIMAL(18,2) NULL,
  POS_RefID INT NOT NULL DEFAULT 0,
  POS_Disabled BIT(1) NOT NULL DEFAULT 0,
  PRIMARY KEY (POS_CID)
);

-- Pastel accounting export (Module1.ExportToCSVFile reads these columns by position; index 10,
-- CostCode, is compared with 0). Nothing in the code fills it.
CREATE TABLE IF NOT EXISTS PastelDescription (
  Period INT NULL,
  PastelDate DATETIME NULL,
  GDC VARCHAR(10) NULL,
  AccountNumber VARCHAR(50) NULL,
  Reference VARCHAR(50) NULL,
  Decription1 VARCHAR(255) NULL,
  Amount DECIMAL(18,2) NULL,
  `Tax Type` INT NULL,
  `Tax Amount` DECIMAL(18,2) NULL,
  OpenItemType VARCHAR(10) NULL,
  CostCode INT NOT NULL DEFAULT 0,
  ContractAccount VARCHAR(50) NULL,
  `Exchange Rate` DECIMAL(18,2) NULL,
  `Bank ExchangeRate` DECIMAL(18,2) NULL,
  `Batch ID` INT NULL,
  `Discount TaxType` INT NULL,
  `Discount Amount` DECIMAL(18,2) NULL,
  HomeAmount DECIMAL(18,2) NULL
);

-- Views ---------------------------------------------------------------------------------------

-- Dropped and made again at every start (frmAddGuest.DatabaseOptimize).
CREATE OR REPLACE VIEW POS AS SELECT * FROM Terminals;

-- The POS product's debtor tables, which four statements read through the main connection
-- (frmCheckout.5, frmGuestDataEdit, frmRoomData).
CREATE OR REPLACE VIEW Customer AS SELECT * FROM `pricing`.Customer;
CREATE OR REPLACE VIEW CustomerTransaction AS SELECT * FROM `pricing`.CustomerTransaction;
CREATE OR REPLACE VIEW Sale AS SELECT * FROM `pricing`.Sale;
