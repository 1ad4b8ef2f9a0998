-- Seed data of a fresh main database. scripts/db-create.sh loads it once, right after it has
-- created the database; it is not meant to run again on a database in use.
-- No licence code, voucher, verification date or registration flag is set: company.Company_Code,
-- company.Company_TerminateDate, CompanyExt.Company_VNO/VeriDt and Terminals.POS_Code stay NULL,
-- so the program starts as an unregistered (trial) install and its licence checks stay in force.

-- The company row. Times 'HHMM' are read as Left(2) ':' Right(2).
INSERT INTO company (CompanyID, Company_Name, Company_Code, Company_PhysicalAddress, Company_PostalAddress,
  Company_Telephone, Company_Fax, Company_Email, Company_TaxNumber, Company_TaxPer, Company_TaxWord,
  Company_BankName, Company_AccountNumber, Company_BranchCode, Company_BranchName,
  Company_CI, Company_CO, Company_CI_CutOff, Company_CO_CutOff, Company_NightAudit, Company_NightAudit_CutOff,
  Company_CalPeriod, Company_ChargeForLateArrivals, Company_ChargeTourLevy, Company_Compul,
  Company_DeclarationID, Company_DepositDays, Company_DepositPercent, Company_TerminateDate, Company_ZeroRate,
  Company_Version, Company_RePrintVN, Company_BackupPath)
VALUES (1, 'My Lodge', NULL, '', '',
  '', '', '', '', 15, 'VAT',
  '', '', '', '',
  '14:00', '10:00', '1400', '1000', '0600', '0600',
  0, 0, 0, '',
  1, 7, 50, NULL, 0,
  NULL, NULL, NULL);

-- Row 1 as frmAddGuest.DatabaseOptimize adds it; nothing registered.
INSERT INTO CompanyExt (CompanyID) VALUES (1);

-- The first month and the first (open) night-audit date.
INSERT INTO MonthEnd (MonthEndId, MonthEnd_Date) VALUES (1, NOW());
INSERT INTO night_audit (night_auditID, night_audit_Date, MonthEndId) VALUES (1, CURDATE(), 1);

-- The server's workstation row (read through view POS); not registered (POS_Code NULL).
INSERT INTO Terminals (POS_CID, POSID, POS_Code, POS_Name, POS_IPAddress, POS_DeclarationID, POS_Float, POS_RefID, POS_Disabled)
VALUES (1, 1, NULL, 'Server', 'localhost', 1, 0, 0, 0);

-- Looked up by description (Bar2, Pool2, Restaurant2, frmRestaurant, frmCheckin_NEW, frmCheckout,
-- frmRoomTransfer, frmConfirmation).
INSERT INTO transaction_type (trans_code, description) VALUES
  (1, 'Room'),
  (2, 'Room Transaction'),
  (3, 'Restaurant'),
  (4, 'Bar'),
  (5, 'Pool'),
  (6, 'Banquet Reservation');

-- Banquet meal types, read by frmMealData and frmBanquetRes (which lists meals only for these two texts).
INSERT INTO meal_type (mealtype_no, description) VALUES (1, 'Buffet'), (2, 'Plate-In');

-- Cash-up denominations (rand; units in cents). The cash-up form needs at least one coin and
-- one note.
INSERT INTO `float` (Float_Unit, Float_Pack, Float_Name, Float_Type, Float_Disabled) VALUES
  (10, 50, '10c', 0, 0),
  (20, 50, '20c', 0, 0),
  (50, 50, '50c', 0, 0),
  (100, 50, 'R1', 0, 0),
  (200, 50, 'R2', 0, 0),
  (500, 50, 'R5', 0, 0),
  (1000, 100, 'R10', 1, 0),
  (2000, 100, 'R20', 1, 0),
  (5000, 100, 'R50', 1, 0),
  (10000, 100, 'R100', 1, 0),
  (20000, 100, 'R200', 1, 0);

-- Permission names per type (frmPermissions), one bit each, named after frmMain's menu items of
-- that group.
INSERT INTO SecurityBit (SecurityBit_Type, SecurityBit_Value, SecurityBit_Name) VALUES
  (1, 1, 'Room'), (1, 2, 'Room Categories'), (1, 4, 'Extra Charges'), (1, 8, 'Account Allocations'),
  (1, 16, 'Accommodation Rates'), (1, 32, 'Guest'), (1, 64, 'Countries List'),
  (1, 128, 'Maintain Pastel Details'), (1, 256, 'Banquet'), (1, 512, 'Meals'),
  (1, 1024, 'Function/Setup/Engineering'), (1, 2048, 'Hotel Details'),
  (2, 1, 'Maintain Passwords'), (2, 2, 'Configuration'), (2, 4, 'Maintain Denominations'),
  (2, 8, 'Maintain Terminals'), (2, 16, 'Payouts'), (2, 32, 'Cashup'),
  (3, 1, 'Room'), (3, 2, 'Banquet'), (3, 4, 'Banquet Confirmation'), (3, 8, 'Banquet Checkout'),
  (4, 1, 'Walk-Ins'), (4, 2, 'Transfer'), (4, 4, 'Checkout'),
  (5, 1, 'Refresh Calendar'), (5, 2, 'Sales Dashboard'), (5, 4, 'Monetary Movement Report'),
  (5, 8, 'Extra Charges Report'), (5, 16, 'Allocation Sales Performance'), (5, 32, 'VAT Report'),
  (5, 64, 'NTB Report'), (5, 128, 'Reports'), (5, 256, 'Transactions Lists'),
  (5, 512, 'Current Outstanding Deposits Report'), (5, 1024, 'Print Rooms Sheet'), (5, 2048, 'Room Status'),
  (5, 4096, 'Expected In/Out Guest'), (5, 8192, 'Room Update'), (5, 16384, 'Pastel Export File'),
  (5, 32768, 'About 4LODGE'),
  (6, 1, 'Extra Charges'), (6, 2, 'Transfer'), (6, 4, 'Checkout'), (6, 8, 'Edit Check IN'),
  (6, 16, 'Deposit'), (6, 32, 'Check In Info'),
  (7, 1, 'Deposit'), (7, 2, 'Confirm'), (7, 4, 'Cancel'), (7, 8, 'Check In'), (7, 16, 'Edit Reservation'),
  (7, 32, 'Reservation Info'), (7, 64, 'Re-Print Reservation'),
  (8, 1, 'Deposit'), (8, 2, 'Confirm'), (8, 4, 'Cancel'), (8, 8, 'Check In'), (8, 16, 'Edit Reservation'),
  (8, 32, 'Reservation Info'), (8, 64, 'Re-Print Reservation');

-- Users, stored as frmUserPasswordsAE stores them (plain-text password, user_id MAX+1).
-- 1: the hidden account the user list leaves out (User_ID <> 1); disabled, no password, so no
--    login matches it.
-- 2: the administrator, 'Default' / 'password' (the login form's pre-filled values), supervisor
--    and night-audit rights, every permission bit.
INSERT INTO user_login (user_id, user_name, user_password, FirstName, LastName, Supervisor, Supervisor_Password,
  user_night_audit, Disabled, User_Hidden, UpdateSecurityBit, MaintainSecurityBit, ReserveSecurityBit,
  RoomTranSecurityBit, ReportingSecuritBit, UnconfirmedReservationsSecuritBit, ConfirmedReservationsSecuritBit,
  CheckedInReservationsSecuritBit)
VALUES
  (1, '4Lodge', NULL, '4Lodge', '', 0, NULL, 0, 1, 1, 0, 0, 0, 0, 0, 0, 0, 0),
  (2, 'Default', 'password', 'Default', 'User', 1, 'password', 1, 0, 0, 4095, 63, 15, 7, 65535, 127, 127, 127);

-- The main menu bar. Row 1 is the root; top-level menus are 'Menu' rows under parent 1.
-- IDs the code names: 12 (check-in of a reserved guest), 17 (day end), 41 (banqueting),
-- 49 (reports), 61 (utilities), 63 (help). 45-48, the old banquet-booking rows the code hides at
-- every start, are left free. The rows DatabaseOptimize adds when missing are here already, under
-- the names it looks for. Every Menu_Action key of frmMain.doMenuForms has a row.
INSERT INTO Menu (MenuID, Menu_Section, Menu_Name, Menu_ParentID, Menu_Order, Menu_Type, Menu_Action, Menu_Window, Menu_Bit, Menu_Help, Menu_Hide, Menu_Update) VALUES
  (1, 'LODGE', 'LODGE', 0, 0, 'Menu', NULL, NULL, 0, NULL, 0, 0),
  (2, 'LODGE', 'Update', 1, 1, 'Menu', NULL, NULL, 0, NULL, 0, 0),
  (3, 'LODGE', 'Room', 2, 1, 'Form', 'frmroom', NULL, 0, NULL, 0, 0),
  (4, 'LODGE', 'Room Categories', 2, 2, 'Form', 'frmroomcat', NULL, 0, NULL, 0, 0),
  (5, 'LODGE', 'Extra Charges', 2, 3, 'Form', 'frmothers2', NULL, 0, NULL, 0, 0),
  (6, 'LODGE', 'Account Allocations', 2, 4, 'Form', 'frmaccalloc', NULL, 0, NULL, 0, 0),
  (7, 'LODGE', 'Accommodation Rates', 2, 5, 'Form', 'frmroomrate', NULL, 0, NULL, 0, 0),
  (8, 'LODGE', 'Guest', 2, 6, 'Form', 'frmguestdata', NULL, 0, NULL, 0, 0),
  (9, 'LODGE', 'Countries List', 2, 7, 'Form', 'frmcountry', NULL, 0, NULL, 0, 0),
  (13, 'LODGE', 'Maintain Pastel Details', 2, 8, 'Form', 'frmpastelvariables', NULL, 0, NULL, 0, 0),
  (14, 'LODGE', 'Banquet', 2, 9, 'Form', 'frmfuncroom', NULL, 0, NULL, 0, 0),
  (15, 'LODGE', 'Meals', 2, 10, 'Form', 'frmmeal', NULL, 0, NULL, 0, 0),
  (16, 'LODGE', 'Function/Setup/Engineering', 2, 11, 'Form', 'frmothers', NULL, 0, NULL, 0, 0),
  (18, 'LODGE', 'Hotel Details', 2, 12, 'Form', 'frmcompany', NULL, 0, NULL, 0, 0),
  (10, 'LODGE', 'Transaction', 1, 2, 'Menu', NULL, NULL, 0, NULL, 0, 0),
  (11, 'LODGE', 'Walk-Ins', 10, 1, 'Form', 'frmchekin', NULL, 0, NULL, 0, 0),
  (12, 'LODGE', 'Check In Reserved Guest', 10, 2, 'Form', 'frmcheckinroomguest', NULL, 0, NULL, 0, 0),
  (19, 'LODGE', 'Transfer', 10, 3, 'Form', 'frmroomtransfer', NULL, 0, NULL, 0, 0),
  (20, 'LODGE', 'Checkout', 10, 4, 'Form', 'frmcheckout', NULL, 0, NULL, 0, 0),
  (21, 'LODGE', 'Restaurant', 10, 5, 'Form', 'frmrestaurant', NULL, 0, NULL, 0, 0),
  (34, 'LODGE', 'Bar', 10, 6, 'Form', 'frmbar', NULL, 0, NULL, 0, 0),
  (35, 'LODGE', 'Pool', 10, 7, 'Form', 'frmpool', NULL, 0, NULL, 0, 0),
  (22, 'LODGE', 'Reservation', 1, 3, 'Menu', NULL, NULL, 0, NULL, 0, 0),
  (23, 'LODGE', 'Room', 22, 1, 'Form', 'frmreservation', NULL, 0, NULL, 0, 0),
  (24, 'LODGE', 'Maintain Reservations', 22, 2, 'Form', 'frmmaintainreservations', NULL, 0, NULL, 0, 0),
  (25, 'LODGE', 'Deposit Received', 22, 3, 'Form', 'frmdepositreceived', NULL, 0, NULL, 0, 0),
  (26, 'LODGE', 'Cancel reservation', 22, 4, 'Form', 'frmcancelreservation', NULL, 0, NULL, 0, 0),
  (27, 'LODGE', 'Re-Print Reservation', 22, 5, 'Form', 'frmreprintreservation', NULL, 0, NULL, 0, 0),
  (28, 'LODGE', 'Reservation Confirmations', 22, 6, 'Form', 'frmreservationconfirmations', NULL, 0, NULL, 0, 0),
  (17, 'LODGE', 'Day End', 1, 4, 'Menu', NULL, NULL, 0, NULL, 0, 0),
  (29, 'LODGE', 'Payouts', 17, 1, 'Form', 'frmpayout', NULL, 0, NULL, 0, 0),
  (30, 'LODGE', 'Cashup', 17, 2, 'Form', 'frmcashup', NULL, 0, NULL, 0, 0),
  (31, 'LODGE', 'Night Audit', 17, 3, 'Form', 'frmnightaudit', NULL, 0, NULL, 0, 0),
  (32, 'LODGE', 'Night Audit Report', 17, 4, 'Form', 'nightauditreport', NULL, 0, NULL, 0, 0),
  (33, 'LODGE', 'Month End', 17, 5, 'Form', 'frmmonthend', NULL, 0, NULL, 0, 0),
  (41, 'LODGE', 'Banqueting', 1, 5, 'Menu', NULL, NULL, 0, NULL, 0, 0),
  (42, 'LODGE', 'Banquet Reservation', 41, 1, 'Form', 'frmbanquetres', NULL, 0, NULL, 0, 0),
  (43, 'LODGE', 'Banquet Confirmation', 41, 2, 'Form', 'frmconfirmation', NULL, 0, NULL, 0, 0),
  (44, 'LODGE', 'Banquet Checkout', 41, 3, 'Form', 'frmbanquetout', NULL, 0, NULL, 0, 0),
  (40, 'LODGE', 'Show Banqueting Bookings', 41, 4, 'Form', 'frmbanqdashboard', NULL, 0, NULL, 0, 0),
  (49, 'LODGE', 'Reporting', 1, 6, 'Menu', NULL, NULL, 0, NULL, 0, 0),
  (50, 'LODGE', 'Sales Dashboard', 49, 1, 'Report', 'rptsalesdashboard', NULL, 0, NULL, 0, 0),
  (51, 'LODGE', 'Accommodation Charges Report', 49, 2, 'Report', 'accommodationchargesreport', NULL, 0, NULL, 0, 0),
  (52, 'LODGE', 'Monetary Movement Report', 49, 3, 'Report', 'rptmonetarymovement', NULL, 0, NULL, 0, 0),
  (53, 'LODGE', 'Allocation Sales Performance', 49, 4, 'Report', 'rptallocsalesperformance', NULL, 0, NULL, 0, 0),
  (54, 'LODGE', 'VAT Report', 49, 5, 'Report', 'rptvatreport', NULL, 0, NULL, 0, 0),
  (55, 'LODGE', 'NTB Report', 49, 6, 'Report', 'rptnbtreport', NULL, 0, NULL, 0, 0),
  (56, 'LODGE', 'Transactions Lists', 49, 7, 'Report', 'rpttransactionlist', NULL, 0, NULL, 0, 0),
  (57, 'LODGE', 'Current Outstanding Deposits Report', 49, 8, 'Report', 'rptcurrentoutstandingprofit', NULL, 0, NULL, 0, 0),
  (58, 'LODGE', 'Print Rooms Sheet', 49, 9, 'Report', 'rptroomsheets', NULL, 0, NULL, 0, 0),
  (59, 'LODGE', 'Room Status', 49, 10, 'Report', 'rptroomstatus', NULL, 0, NULL, 0, 0),
  (60, 'LODGE', 'Expected In/Out Guest', 49, 11, 'Report', 'rptexpectedinoutguest', NULL, 0, NULL, 0, 0),
  (62, 'LODGE', 'Pastel Export File', 49, 12, 'Report', 'rptexporttocsvfile', NULL, 0, NULL, 0, 0),
  (80, 'LODGE', 'Room Update', 49, 13, 'Form', 'frmviewarchive', NULL, 0, NULL, 0, 0),
  (64, 'LODGE', 'Maintenance', 1, 7, 'Menu', NULL, NULL, 0, NULL, 0, 0),
  (65, 'LODGE', 'Maintain Passwords', 64, 1, 'Form', 'frmuserpasswords', NULL, 0, NULL, 0, 0),
  (66, 'LODGE', 'Configuration', 64, 2, 'Form', 'setupdb', NULL, 0, NULL, 0, 0),
  (67, 'LODGE', 'Maintain Denominations', 64, 3, 'Form', 'frmfloatlister', NULL, 0, NULL, 0, 0),
  (68, 'LODGE', 'Maintain Terminals', 64, 4, 'Form', 'frmposlist', NULL, 0, NULL, 0, 0),
  (69, 'LODGE', 'Employees', 64, 5, 'Form', 'frmstaffdata', NULL, 0, NULL, 0, 0),
  (61, 'LODGE', 'Utilities', 1, 8, 'Menu', NULL, NULL, 0, NULL, 0, 0),
  (70, 'LODGE', '4LODGE Initialize', 61, 2, 'Form', '4lodgeinitialize', NULL, 0, NULL, 0, 0),
  (71, 'LODGE', 'Restore Backup', 61, 3, 'Form', 'restorebackup', NULL, 0, NULL, 0, 0),
  (72, 'LODGE', 'Backup Database', 61, 4, 'Form', 'backupdatabase', NULL, 0, NULL, 0, 0),
  (73, 'LODGE', 'WhatsApp Registration', 61, 5, 'Form', 'frmwupreg', NULL, 0, NULL, 0, 0),
  (63, 'LODGE', 'Help', 1, 9, 'Menu', NULL, NULL, 0, NULL, 0, 0),
  (74, 'LODGE', 'Help', 63, 1, 'Form', 'frmhelp', NULL, 0, NULL, 0, 0),
  (75, 'LODGE', 'About 4LODGE', 63, 2, 'Form', 'frmabout', NULL, 0, NULL, 0, 0),
  (76, 'LODGE', 'Check for Update', 63, 3, 'Form', 'checkforupdate', NULL, 0, NULL, 0, 0),
  (78, 'LODGE', 'Download latest 4POS Upgrade', 63, 5, 'Form', 'DownloadNewVersion', NULL, 0, NULL, 0, 0),
  (79, 'LODGE', 'View EULA', 63, 6, 'Form', 'frmeula', NULL, 0, NULL, 0, 0),
  (77, 'LODGE', 'Verify Licence', 63, 7, 'Form', 'VerifyLicence', NULL, 0, NULL, 0, 0);

-- The permission map (frmMain.SetPermissions, FirePermissions): one row per SecurityBit item that has a
-- menu item, Menu_ParentID its SecurityBit_Type (1-5 the menu bar, MnuName the item's Menu_Action;
-- 4 checked-in and 3 reserved cells, MnuName the cell menu item).
INSERT INTO Menus (MnuCaption, MnuName, Mnu_Bit, Menu_ParentID, MenuType) VALUES
  ('Room', 'frmroom', 1, 1, 'menu'), ('Room Categories', 'frmroomcat', 2, 1, 'menu'),
  ('Extra Charges', 'frmothers2', 4, 1, 'menu'), ('Account Allocations', 'frmaccalloc', 8, 1, 'menu'),
  ('Accommodation Rates', 'frmroomrate', 16, 1, 'menu'), ('Guest', 'frmguestdata', 32, 1, 'menu'),
  ('Countries List', 'frmcountry', 64, 1, 'menu'), ('Maintain Pastel Details', 'frmpastelvariables', 128, 1, 'menu'),
  ('Banquet', 'frmfuncroom', 256, 1, 'menu'), ('Meals', 'frmmeal', 512, 1, 'menu'),
  ('Function/Setup/Engineering', 'frmothers', 1024, 1, 'menu'), ('Hotel Details', 'frmcompany', 2048, 1, 'menu'),
  ('Maintain Passwords', 'frmuserpasswords', 1, 2, 'menu'), ('Configuration', 'setupdb', 2, 2, 'menu'),
  ('Maintain Denominations', 'frmfloatlister', 4, 2, 'menu'), ('Maintain Terminals', 'frmposlist', 8, 2, 'menu'),
  ('Payouts', 'frmpayout', 16, 2, 'menu'), ('Cashup', 'frmcashup', 32, 2, 'menu'),
  ('Room', 'frmreservation', 1, 3, 'menu'), ('Banquet', 'frmbanquetres', 2, 3, 'menu'),
  ('Banquet Confirmation', 'frmconfirmation', 4, 3, 'menu'), ('Banquet Checkout', 'frmbanquetout', 8, 3, 'menu'),
  ('Walk-Ins', 'frmchekin', 1, 4, 'menu'), ('Transfer', 'frmroomtransfer', 2, 4, 'menu'), ('Checkout', 'frmcheckout', 4, 4, 'menu'),
  ('Sales Dashboard', 'rptsalesdashboard', 2, 5, 'menu'), ('Monetary Movement Report', 'rptmonetarymovement', 4, 5, 'menu'),
  ('Allocation Sales Performance', 'rptallocsalesperformance', 16, 5, 'menu'), ('VAT Report', 'rptvatreport', 32, 5, 'menu'),
  ('NTB Report', 'rptnbtreport', 64, 5, 'menu'), ('Transactions Lists', 'rpttransactionlist', 256, 5, 'menu'),
  ('Current Outstanding Deposits Report', 'rptcurrentoutstandingprofit', 512, 5, 'menu'),
  ('Print Rooms Sheet', 'rptroomsheets', 1024, 5, 'menu'), ('Room Status', 'rptroomstatus', 2048, 5, 'menu'),
  ('Expected In/Out Guest', 'rptexpectedinoutguest', 4096, 5, 'menu'), ('Room Update', 'frmviewarchive', 8192, 5, 'menu'),
  ('Pastel Export File', 'rptexporttocsvfile', 16384, 5, 'menu'), ('About 4LODGE', 'frmabout', 32768, 5, 'menu'),
  ('Extra Charges', 'mnuExtraC', 1, 4, 'menu'), ('Transfer', 'mnutransferC', 2, 4, 'menu'), ('Checkout', 'mnuoutC', 4, 4, 'menu'),
  ('Edit Check IN', 'mnuEditCheckIn', 8, 4, 'menu'), ('Deposit', 'mnuDepositC', 16, 4, 'menu'),
  ('Check In Info', 'mnuGuestInfoC', 32, 4, 'menu'),
  ('Deposit', 'mnuDeposit', 1, 3, 'menu'), ('Confirm', 'mnuConfirmationRes', 2, 3, 'menu'),
  ('Cancel', 'mnuConfirmationCancel', 4, 3, 'menu'), ('Check In', 'mnuConfirmationC', 8, 3, 'menu'),
  ('Edit Reservation', 'mnuEditReservation', 16, 3, 'menu'), ('Reservation Info', 'mnuGuestInfoR', 32, 3, 'menu'),
  ('Re-Print Reservation', 'mnuReprint', 64, 3, 'menu');

-- As frmAddGuest.ManageCountryCode fills it when missing (its positional INSERT ... SELECT skips
-- the identity column, which MariaDB does not do, so the rows are here).
INSERT INTO CountryCode (Code, Name) VALUES
  ('213', 'Algeria'),
  ('244', 'Angola'),
  ('229', 'Benin'),
  ('267', 'Botswana'),
  ('257', 'Burundi'),
  ('226', 'Burkina Faso'),
  ('237', 'Cameroon'),
  ('238', 'Cape Verde'),
  ('236', 'Central African Republic'),
  ('235', 'Chad'),
  ('269', 'Comoros'),
  ('225', 'Cote d’Ivoire'),
  ('243', 'DR Congo'),
  ('253', 'Djibouti'),
  ('20', 'Egypt'),
  ('240', 'Equatorial Guinea'),
  ('291-1', 'Eritrea'),
  ('251', 'Ethiopia'),
  ('241', 'Gabon'),
  ('220', 'Gambia'),
  ('233', 'Ghana'),
  ('224', 'Guinea'),
  ('245', 'Guinea-Bissau'),
  ('254', 'Kenya'),
  ('266', 'Lesotho'),
  ('231', 'Liberia'),
  ('218', 'Libya'),
  ('261', 'Madagascar'),
  ('265', 'Malawi'),
  ('223', 'Mali'),
  ('222', 'Mauritania'),
  ('230', 'Mauritius'),
  ('212', 'Morocco'),
  ('258', 'Mozambique'),
  ('264', 'Namibia'),
  ('227', 'Niger'),
  ('234', 'Nigeria'),
  ('242', 'Republic of the Congo'),
  ('262', 'Réunion'),
  ('250', 'Rwanda'),
  ('239', 'São Tomé and Principe'),
  ('221', 'Senegal'),
  ('248', 'Seychelles'),
  ('232', 'Sierra Leone'),
  ('252', 'Somalia'),
  ('27', 'South Africa'),
  ('211', 'South Sudan'),
  ('249', 'Sudan'),
  ('268', 'Swaziland'),
  ('255', 'Tanzania'),
  ('228', 'Togo'),
  ('216', 'Tunisia'),
  ('256', 'Uganda'),
  ('260', 'Zambia'),
  ('263', 'Zimbabwe');
