-- Seed data of a fresh Pricing database (loaded once by scripts/db-create.sh after creating it):
-- the company row that CustomerTransaction inserts read their day-end and month-end from, and
-- the open month.
INSERT INTO Company (CompanyID, Company_Name, Company_DayEndID, Company_MonthEndID) VALUES (1, 'My Lodge', 1, 1);
INSERT INTO MonthEnd (MonthEndID, MonthEnd_Date) VALUES (1, NOW());
