-- The per-user report database's template, 4LodgeTemplateReport. The login restores it as
-- Lodgereport<UserID> from C:\4LodgeServer\SQLData\4LodgeTemplateReport.bak (a dump of this
-- database that scripts/db-create.sh writes); the day-end range is copied into the a* tables,
-- and the reports read them together with the main database.
-- The a* tables have the columns of their main-database tables, in the same order, so that
-- INSERT INTO a<x> SELECT * FROM <main>.<x> works. The main database is named `4lodge` here;
-- db-create.sh puts in the name it creates.
-- Loaded into the current database by scripts/db-create.sh; every statement may run again.

-- One row (ReportID 1): the night-audit range the reports cover.
CREATE TABLE IF NOT EXISTS Report (
  ReportID INT NOT NULL,
  Report_NAStartID INT NULL,
  Report_NAStartDate DATETIME NULL,
  Report_NAEndID INT NULL,
  Report_NAEndDate DATETIME NULL,
  Report_Heading VARCHAR(255) NULL
);

CREATE TABLE IF NOT EXISTS aroom_transaction LIKE `4lodge`.room_transaction;
CREATE TABLE IF NOT EXISTS aroom_transaction_night_audit LIKE `4lodge`.room_transaction_night_audit;
CREATE TABLE IF NOT EXISTS aroom_transaction_rate LIKE `4lodge`.room_transaction_rate;
CREATE TABLE IF NOT EXISTS aroom_transaction_rate_builder LIKE `4lodge`.room_transaction_rate_builder;
CREATE TABLE IF NOT EXISTS apayment LIKE `4lodge`.payment;
CREATE TABLE IF NOT EXISTS adeposit LIKE `4lodge`.deposit;
CREATE TABLE IF NOT EXISTS acharges LIKE `4lodge`.charges;
CREATE TABLE IF NOT EXISTS apayout LIKE `4lodge`.payout;
CREATE TABLE IF NOT EXISTS adeclaration LIKE `4lodge`.declaration;

-- Filled per night by the allocation sales performance report (frmMain.7).
CREATE TABLE IF NOT EXISTS aroom_transaction_rate_builder_details (
  room_night_audit_date DATETIME NULL,
  room_trans_no INT NULL,
  room_no VARCHAR(50) NULL,
  rateBuilderID INT NULL,
  rateBuilderRateID INT NULL,
  rateBuilderAllocatedAccID INT NULL,
  rateBuilderAllocatedAccPrice DECIMAL(18,2) NOT NULL DEFAULT 0,
  rateBuilderWType SMALLINT NOT NULL DEFAULT 0,
  rateBuilderAType SMALLINT NOT NULL DEFAULT 0,
  rateBuilderAdults SMALLINT NOT NULL DEFAULT 0
);

-- Filled by the VAT/NTB reports (frmMain.19-22).
CREATE TABLE IF NOT EXISTS aroom_transaction_vat (
  heading VARCHAR(100) NULL,
  vat_rate DECIMAL(18,2) NULL,
  vat_incl DECIMAL(18,2) NULL,
  vat_excl DECIMAL(18,2) NULL
);

-- The main database's company row, as the reports name it (FROM company1, Report; FROM company).
CREATE OR REPLACE SQL SECURITY INVOKER VIEW company1 AS SELECT * FROM `4lodge`.company;
CREATE OR REPLACE SQL SECURITY INVOKER VIEW company AS SELECT * FROM `4lodge`.company;
