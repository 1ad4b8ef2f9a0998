-- The POS product's shop database ("Pricing"; ODBC DSN "4pos", modRecordSet.openConnection_Pricing,
-- openConnectionInstance("")): the tables the program and the backup utility read and write.
-- Loaded into the current database by scripts/db-create.sh; every statement may run again.

-- One row; the day-end and month-end the POS product has open.
CREATE TABLE IF NOT EXISTS Company (
  CompanyID INT NOT NULL,
  Company_Name VARCHAR(255) NULL,
  Company_DayEndID INT NOT NULL DEFAULT 1,
  Company_MonthEndID INT NOT NULL DEFAULT 1,
  PRIMARY KEY (CompanyID)
);

-- Closed months are archived by the POS product as databases month<MonthEndID> (frmCheckout.2
-- opens them only if their .mdf file exists).
CREATE TABLE IF NOT EXISTS MonthEnd (
  MonthEndID INT NOT NULL AUTO_INCREMENT,
  MonthEnd_Date DATETIME NULL,
  PRIMARY KEY (MonthEndID)
);

-- Debtors with aged balances (NULL is zeroed by the program before use).
CREATE TABLE IF NOT EXISTS Customer (
  CustomerID INT NOT NULL AUTO_INCREMENT,
  Customer_InvoiceName VARCHAR(100) NULL,
  Customer_Current DECIMAL(18,2) NULL,
  Customer_30Days DECIMAL(18,2) NULL,
  Customer_60Days DECIMAL(18,2) NULL,
  Customer_90Days DECIMAL(18,2) NULL,
  Customer_120Days DECIMAL(18,2) NULL,
  Customer_150Days DECIMAL(18,2) NULL,
  PRIMARY KEY (CustomerID)
);

-- TransactionTypeID 3 = payment (negative amount), 4 = account debit.
CREATE TABLE IF NOT EXISTS CustomerTransaction (
  CustomerTransactionID INT NOT NULL AUTO_INCREMENT,
  CustomerTransaction_CustomerID INT NULL,
  CustomerTransaction_TransactionTypeID INT NULL,
  CustomerTransaction_DayEndID INT NULL,
  CustomerTransaction_MonthEndID INT NULL,
  CustomerTransaction_ReferenceID INT NOT NULL DEFAULT 0,
  CustomerTransaction_Date DATETIME NULL,
  CustomerTransaction_Description VARCHAR(255) NULL,
  CustomerTransaction_Amount DECIMAL(18,2) NOT NULL DEFAULT 0,
  CustomerTransaction_Reference VARCHAR(100) NULL,
  CustomerTransaction_PersonName VARCHAR(100) NULL,
  CustomerTransaction_Done BIT(1) NOT NULL DEFAULT 0,
  PRIMARY KEY (CustomerTransactionID)
);

-- Sale_PaymentType 1 cash, 2/3 card, 4 cheque, 5 account.
CREATE TABLE IF NOT EXISTS Sale (
  SaleID INT NOT NULL AUTO_INCREMENT,
  Sale_PaymentType INT NULL,
  Sale_Total DECIMAL(18,2) NOT NULL DEFAULT 0,
  Sale_PosID INT NULL,
  Sale_DeclarationID INT NULL,
  Sale_Discount DECIMAL(18,2) NOT NULL DEFAULT 0,
  PRIMARY KEY (SaleID)
);

CREATE TABLE IF NOT EXISTS SaleItem (
  SaleItem_SaleID INT NOT NULL,
  SaleItem_Price DECIMAL(18,2) NOT NULL DEFAULT 0,
  SaleItem_Quantity DECIMAL(18,2) NOT NULL DEFAULT 0,
  SaleItem_Reversal BIT(1) NOT NULL DEFAULT 0,
  SaleItem_Revoke BIT(1) NOT NULL DEFAULT 0
);

CREATE TABLE IF NOT EXISTS Consignment (
  ConsignmentID INT NOT NULL AUTO_INCREMENT,
  Consignment_SaleID INT NULL,
  Consignment_ReversalSaleID INT NULL,
  PRIMARY KEY (ConsignmentID)
);

CREATE TABLE IF NOT EXISTS POS (
  POSID INT NOT NULL,
  POS_Code VARCHAR(255) NULL,
  POS_Name VARCHAR(50) NULL,
  POS_IPAddress VARCHAR(100) NULL,
  POS_DeclarationID INT NULL,
  POS_Float DECIMAL(18,2) NULL,
  POS_Disabled BIT(1) NOT NULL DEFAULT 0,
  PRIMARY KEY (POSID)
);

CREATE TABLE IF NOT EXISTS Payout (
  PayoutID INT NOT NULL AUTO_INCREMENT,
  Payout_POSID INT NULL,
  Payout_DeclarationID INT NULL,
  Payout_Amount DECIMAL(18,2) NULL,
  PRIMARY KEY (PayoutID)
);

-- Cash-up denominations, as in the main database.
CREATE TABLE IF NOT EXISTS `float` (
  Float_Unit INT NOT NULL,
  Float_Pack SMALLINT NOT NULL DEFAULT 1,
  Float_Name VARCHAR(50) NULL,
  Float_Type BIT(1) NOT NULL DEFAULT 0,
  Float_Disabled BIT(1) NOT NULL DEFAULT 0
);
