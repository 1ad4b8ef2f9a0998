-- Stored procedures of the main database, called as `exec name args` (the client stand-in makes
-- that CALL name(args)). Parameters follow the callers: dates come as text in the program's
-- culture ('yyyy/MM/dd' or with a time), months and years as numbers, in the order each caller
-- passes them. Apart from qryComp they feed the old frmReports/DataReport screens, which read no
-- column by name except the totals named below.
-- Loaded into the current database by scripts/db-create.sh; may run again.

-- The company row (callers read Company_Name, Company_PhysicalAddress, Company_Telephone,
-- Company_TaxNumber, Company_TaxPer, Company_TaxWord from the first row).
CREATE OR REPLACE PROCEDURE qryComp()
  SELECT * FROM company;

-- Room sales: payments taken in the period, with the stay and guest they belong to.
-- <period>Total returns `total` (sum of the payments), <period>Deposit the deposits received
-- (`deposit`; MonthlyDeposit names it `deposittotal`, as frmReports.GenerateMonthlyReport reads).

CREATE OR REPLACE PROCEDURE Daily(p_date DATETIME)
  SELECT payment.OR_no, payment.trans_no, room_transaction.room_no, guest.last_name, guest.first_name,
         payment.date_paid, payment.total, payment.cash, payment.card, payment.cheque, payment.cdebit
  FROM (payment LEFT JOIN room_transaction ON payment.trans_no = room_transaction.room_trans_no)
       LEFT JOIN guest ON room_transaction.guest_id = guest.guest_id
  WHERE CAST(payment.date_paid AS DATE) = CAST(p_date AS DATE)
  ORDER BY payment.date_paid;

CREATE OR REPLACE PROCEDURE DailyTotal(p_date DATETIME)
  SELECT SUM(total) AS total FROM payment
  WHERE CAST(date_paid AS DATE) = CAST(p_date AS DATE);

CREATE OR REPLACE PROCEDURE DailyDeposit(p_date DATETIME)
  SELECT SUM(deposit) AS deposit FROM deposit
  WHERE CAST(date_reserved AS DATE) = CAST(p_date AS DATE);

CREATE OR REPLACE PROCEDURE Weekly(p_start DATETIME, p_finish DATETIME)
  SELECT payment.OR_no, payment.trans_no, room_transaction.room_no, guest.last_name, guest.first_name,
         payment.date_paid, payment.total, payment.cash, payment.card, payment.cheque, payment.cdebit
  FROM (payment LEFT JOIN room_transaction ON payment.trans_no = room_transaction.room_trans_no)
       LEFT JOIN guest ON room_transaction.guest_id = guest.guest_id
  WHERE CAST(payment.date_paid AS DATE) BETWEEN CAST(p_start AS DATE) AND CAST(p_finish AS DATE)
  ORDER BY payment.date_paid;

CREATE OR REPLACE PROCEDURE WeeklyTotal(p_start DATETIME, p_finish DATETIME)
  SELECT SUM(total) AS total FROM payment
  WHERE CAST(date_paid AS DATE) BETWEEN CAST(p_start AS DATE) AND CAST(p_finish AS DATE);

CREATE OR REPLACE PROCEDURE WeeklyDeposit(p_start DATETIME, p_finish DATETIME)
  SELECT SUM(deposit) AS deposit FROM deposit
  WHERE CAST(date_reserved AS DATE) BETWEEN CAST(p_start AS DATE) AND CAST(p_finish AS DATE);

CREATE OR REPLACE PROCEDURE Monthly(p_month INT, p_year INT)
  SELECT payment.OR_no, payment.trans_no, room_transaction.room_no, guest.last_name, guest.first_name,
         payment.date_paid, payment.total, payment.cash, payment.card, payment.cheque, payment.cdebit
  FROM (payment LEFT JOIN room_transaction ON payment.trans_no = room_transaction.room_trans_no)
       LEFT JOIN guest ON room_transaction.guest_id = guest.guest_id
  WHERE MONTH(payment.date_paid) = p_month AND YEAR(payment.date_paid) = p_year
  ORDER BY payment.date_paid;

CREATE OR REPLACE PROCEDURE MonthlyTotal(p_month INT, p_year INT)
  SELECT SUM(total) AS total FROM payment
  WHERE MONTH(date_paid) = p_month AND YEAR(date_paid) = p_year;

CREATE OR REPLACE PROCEDURE MonthlyDeposit(p_month INT, p_year INT)
  SELECT SUM(deposit) AS deposittotal FROM deposit
  WHERE MONTH(date_reserved) = p_month AND YEAR(date_reserved) = p_year;

CREATE OR REPLACE PROCEDURE Yearly(p_year INT)
  SELECT payment.OR_no, payment.trans_no, room_transaction.room_no, guest.last_name, guest.first_name,
         payment.date_paid, payment.total, payment.cash, payment.card, payment.cheque, payment.cdebit
  FROM (payment LEFT JOIN room_transaction ON payment.trans_no = room_transaction.room_trans_no)
       LEFT JOIN guest ON room_transaction.guest_id = guest.guest_id
  WHERE YEAR(payment.date_paid) = p_year
  ORDER BY payment.date_paid;

CREATE OR REPLACE PROCEDURE YearlyTotal(p_year INT)
  SELECT SUM(total) AS total FROM payment
  WHERE YEAR(date_paid) = p_year;

CREATE OR REPLACE PROCEDURE YearlyDeposit(p_year INT)
  SELECT SUM(deposit) AS deposit FROM deposit
  WHERE YEAR(date_reserved) = p_year;

-- Restaurant orders (restaurantorder + lines + food) in the period.
-- RestaurantMonthly takes the year first (frmReports.7).

CREATE OR REPLACE PROCEDURE RestaurantDaily(p_date DATETIME)
  SELECT restaurantorder.restaurant_trans_no, restaurantorder.room_trans_no, restaurantorder.trans_date,
         food.description, restaurant_order_details.quantity, restaurant_order_details.amount, restaurantorder.total
  FROM (restaurantorder INNER JOIN restaurant_order_details ON restaurantorder.restaurant_trans_no = restaurant_order_details.restaurant_trans_no)
       LEFT JOIN food ON restaurant_order_details.food_no = food.food_no
  WHERE CAST(restaurantorder.trans_date AS DATE) = CAST(p_date AS DATE)
  ORDER BY restaurantorder.restaurant_trans_no;

CREATE OR REPLACE PROCEDURE RestaurantMonthly(p_year INT, p_month INT)
  SELECT restaurantorder.restaurant_trans_no, restaurantorder.room_trans_no, restaurantorder.trans_date,
         food.description, restaurant_order_details.quantity, restaurant_order_details.amount, restaurantorder.total
  FROM (restaurantorder INNER JOIN restaurant_order_details ON restaurantorder.restaurant_trans_no = restaurant_order_details.restaurant_trans_no)
       LEFT JOIN food ON restaurant_order_details.food_no = food.food_no
  WHERE YEAR(restaurantorder.trans_date) = p_year AND MONTH(restaurantorder.trans_date) = p_month
  ORDER BY restaurantorder.restaurant_trans_no;

CREATE OR REPLACE PROCEDURE RestaurantYearly(p_year INT)
  SELECT restaurantorder.restaurant_trans_no, restaurantorder.room_trans_no, restaurantorder.trans_date,
         food.description, restaurant_order_details.quantity, restaurant_order_details.amount, restaurantorder.total
  FROM (restaurantorder INNER JOIN restaurant_order_details ON restaurantorder.restaurant_trans_no = restaurant_order_details.restaurant_trans_no)
       LEFT JOIN food ON restaurant_order_details.food_no = food.food_no
  WHERE YEAR(restaurantorder.trans_date) = p_year
  ORDER BY restaurantorder.restaurant_trans_no;

CREATE OR REPLACE PROCEDURE restPer(p_start DATETIME, p_finish DATETIME)
  SELECT restaurantorder.restaurant_trans_no, restaurantorder.room_trans_no, restaurantorder.trans_date,
         food.description, restaurant_order_details.quantity, restaurant_order_details.amount, restaurantorder.total
  FROM (restaurantorder INNER JOIN restaurant_order_details ON restaurantorder.restaurant_trans_no = restaurant_order_details.restaurant_trans_no)
       LEFT JOIN food ON restaurant_order_details.food_no = food.food_no
  WHERE CAST(restaurantorder.trans_date AS DATE) BETWEEN CAST(p_start AS DATE) AND CAST(p_finish AS DATE)
  ORDER BY restaurantorder.restaurant_trans_no;

-- Bar tabs (bar + lines + liquor). BarMonthly takes the year first (frmReports.5).

CREATE OR REPLACE PROCEDURE BarDaily(p_date DATETIME)
  SELECT bar.bar_trans_no, bar.room_trans_no, bar.trans_date, liquor.description,
         bar_details.quantity, bar_details.amount, bar.total
  FROM (bar INNER JOIN bar_details ON bar.bar_trans_no = bar_details.bar_trans_no)
       LEFT JOIN liquor ON bar_details.liquor_no = liquor.liquor_no
  WHERE CAST(bar.trans_date AS DATE) = CAST(p_date AS DATE)
  ORDER BY bar.bar_trans_no;

CREATE OR REPLACE PROCEDURE BarMonthly(p_year INT, p_month INT)
  SELECT bar.bar_trans_no, bar.room_trans_no, bar.trans_date, liquor.description,
         bar_details.quantity, bar_details.amount, bar.total
  FROM (bar INNER JOIN bar_details ON bar.bar_trans_no = bar_details.bar_trans_no)
       LEFT JOIN liquor ON bar_details.liquor_no = liquor.liquor_no
  WHERE YEAR(bar.trans_date) = p_year AND MONTH(bar.trans_date) = p_month
  ORDER BY bar.bar_trans_no;

CREATE OR REPLACE PROCEDURE BarYearly(p_year INT)
  SELECT bar.bar_trans_no, bar.room_trans_no, bar.trans_date, liquor.description,
         bar_details.quantity, bar_details.amount, bar.total
  FROM (bar INNER JOIN bar_details ON bar.bar_trans_no = bar_details.bar_trans_no)
       LEFT JOIN liquor ON bar_details.liquor_no = liquor.liquor_no
  WHERE YEAR(bar.trans_date) = p_year
  ORDER BY bar.bar_trans_no;

CREATE OR REPLACE PROCEDURE barPeriodic(p_start DATETIME, p_finish DATETIME)
  SELECT bar.bar_trans_no, bar.room_trans_no, bar.trans_date, liquor.description,
         bar_details.quantity, bar_details.amount, bar.total
  FROM (bar INNER JOIN bar_details ON bar.bar_trans_no = bar_details.bar_trans_no)
       LEFT JOIN liquor ON bar_details.liquor_no = liquor.liquor_no
  WHERE CAST(bar.trans_date AS DATE) BETWEEN CAST(p_start AS DATE) AND CAST(p_finish AS DATE)
  ORDER BY bar.bar_trans_no;

-- Pool tabs (pool + lines + swimmingpool). PoolMonthly takes the month first (frmReports.6).

CREATE OR REPLACE PROCEDURE PoolDaily(p_date DATETIME)
  SELECT pool.pool_trans_no, pool.room_trans_no, pool.trans_date, swimmingpool.description,
         pool_details.quantity, pool_details.amount, pool.total
  FROM (pool INNER JOIN pool_details ON pool.pool_trans_no = pool_details.pool_trans_no)
       LEFT JOIN swimmingpool ON pool_details.swimmingpool_no = swimmingpool.swimmingpool_no
  WHERE CAST(pool.trans_date AS DATE) = CAST(p_date AS DATE)
  ORDER BY pool.pool_trans_no;

CREATE OR REPLACE PROCEDURE PoolMonthly(p_month INT, p_year INT)
  SELECT pool.pool_trans_no, pool.room_trans_no, pool.trans_date, swimmingpool.description,
         pool_details.quantity, pool_details.amount, pool.total
  FROM (pool INNER JOIN pool_details ON pool.pool_trans_no = pool_details.pool_trans_no)
       LEFT JOIN swimmingpool ON pool_details.swimmingpool_no = swimmingpool.swimmingpool_no
  WHERE MONTH(pool.trans_date) = p_month AND YEAR(pool.trans_date) = p_year
  ORDER BY pool.pool_trans_no;

CREATE OR REPLACE PROCEDURE PoolYearly(p_year INT)
  SELECT pool.pool_trans_no, pool.room_trans_no, pool.trans_date, swimmingpool.description,
         pool_details.quantity, pool_details.amount, pool.total
  FROM (pool INNER JOIN pool_details ON pool.pool_trans_no = pool_details.pool_trans_no)
       LEFT JOIN swimmingpool ON pool_details.swimmingpool_no = swimmingpool.swimmingpool_no
  WHERE YEAR(pool.trans_date) = p_year
  ORDER BY pool.pool_trans_no;

CREATE OR REPLACE PROCEDURE poolPer(p_start DATETIME, p_finish DATETIME)
  SELECT pool.pool_trans_no, pool.room_trans_no, pool.trans_date, swimmingpool.description,
         pool_details.quantity, pool_details.amount, pool.total
  FROM (pool INNER JOIN pool_details ON pool.pool_trans_no = pool_details.pool_trans_no)
       LEFT JOIN swimmingpool ON pool_details.swimmingpool_no = swimmingpool.swimmingpool_no
  WHERE CAST(pool.trans_date AS DATE) BETWEEN CAST(p_start AS DATE) AND CAST(p_finish AS DATE)
  ORDER BY pool.pool_trans_no;
