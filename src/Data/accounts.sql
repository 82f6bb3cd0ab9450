-- Schema and reference data of the accounts and billing database, built into AccStruct.mdb
-- (copied to Data\P01Accounts.mdb by the server setup). Tables that the program creates itself
-- (Altertables, OpenBillDB) are not here.
CREATE TABLE acc_group (grp_code SHORT, grp_name TEXT(50) COLLATE NOCASE, bal_type TEXT(2) COLLATE NOCASE, active YESNO DEFAULT 1,
  schedule TEXT(2) COLLATE NOCASE, BS_order SHORT, pl_order SHORT);
CREATE TABLE accounts (pkey INTEGER PRIMARY KEY AUTOINCREMENT, Acc_no LONG, Acc_name TEXT(50) COLLATE NOCASE, grp_code SHORT, grp_name TEXT(50) COLLATE NOCASE,
  RGrp_Code SHORT, RGrp_Name TEXT(50) COLLATE NOCASE, Address TEXT(100) COLLATE NOCASE, Phone TEXT(30) COLLATE NOCASE, Phone2 TEXT(30) COLLATE NOCASE,
  Reg_No TEXT(30) COLLATE NOCASE, op_balance CURRENCY DEFAULT 0, op_bal_type TEXT(2) COLLATE NOCASE, isVisible YESNO DEFAULT 1, Inactive YESNO DEFAULT 0,
  acctype SHORT DEFAULT 0, Notifystr TEXT(255) COLLATE NOCASE, notes MEMO COLLATE NOCASE, Sub_code TEXT(20) COLLATE NOCASE, Subs_type TEXT(10) COLLATE NOCASE);
CREATE TABLE acc_trans (pkey INTEGER PRIMARY KEY AUTOINCREMENT, trans_no LONG, trans_Date DATETIME, Vchr_no TEXT(20) COLLATE NOCASE, Amount CURRENCY,
  Narration TEXT(100) COLLATE NOCASE, DrAcc_No LONG, CrAcc_No LONG, Trans_Type TEXT(3) COLLATE NOCASE, isClearing YESNO DEFAULT 0);
CREATE TABLE Receipts (pkey INTEGER PRIMARY KEY AUTOINCREMENT, Entry_no LONG, Voucher_no TEXT(20) COLLATE NOCASE, Entry_Date DATETIME, Acc_no LONG,
  Acc_Name TEXT(50) COLLATE NOCASE, rAcc_no LONG, Amount CURRENCY DEFAULT 0, discount CURRENCY DEFAULT 0, pay_type SHORT, pay_mode SHORT,
  cheque_no TEXT(20) COLLATE NOCASE, cheque_Date DATETIME, cheq_status SHORT DEFAULT 0, Clear_date DATETIME, REF_NO TEXT(30) COLLATE NOCASE,
  narration TEXT(255) COLLATE NOCASE, mahall_no TEXT(20) COLLATE NOCASE, mem_id LONG, mem_name TEXT(50) COLLATE NOCASE, APRVDBY TEXT(10) COLLATE NOCASE);
CREATE TABLE Payments (pkey INTEGER PRIMARY KEY AUTOINCREMENT, Entry_no LONG, Voucher_no TEXT(20) COLLATE NOCASE, Entry_Date DATETIME, Acc_no LONG,
  Acc_Name TEXT(50) COLLATE NOCASE, rAcc_no LONG, Amount CURRENCY DEFAULT 0, discount CURRENCY DEFAULT 0, pay_type SHORT, pay_mode SHORT,
  cheque_no TEXT(20) COLLATE NOCASE, cheque_Date DATETIME, cheq_status SHORT DEFAULT 0, Clear_date DATETIME, REF_NO TEXT(30) COLLATE NOCASE,
  narration TEXT(255) COLLATE NOCASE);
CREATE TABLE Inv_Settle (pkey INTEGER PRIMARY KEY AUTOINCREMENT, Trans_no LONG, trans_type TEXT(3) COLLATE NOCASE, doc_Vchr_no TEXT(20) COLLATE NOCASE,
  doc_EntryNo LONG, doc_type TEXT(3) COLLATE NOCASE, Inv_no TEXT(20) COLLATE NOCASE, Amount CURRENCY DEFAULT 0, Amtpaid CURRENCY DEFAULT 0, Acc_No LONG);
CREATE TABLE inventory_master (pkey INTEGER PRIMARY KEY AUTOINCREMENT, Entry_no LONG, Voucher_no TEXT(20) COLLATE NOCASE, Inv_no TEXT(20) COLLATE NOCASE,
  trans_type TEXT(3) COLLATE NOCASE, party_name TEXT(50) COLLATE NOCASE, Entry_Date DATETIME, Acc_No LONG, Pay_mode SHORT DEFAULT 0,
  Amount CURRENCY DEFAULT 0, Tax_Amt CURRENCY DEFAULT 0, Additions CURRENCY DEFAULT 0, Discount CURRENCY DEFAULT 0, Cost_Amount CURRENCY DEFAULT 0,
  Amt_Action SHORT, tender_amt CURRENCY DEFAULT 0, notes TEXT(255) COLLATE NOCASE);
CREATE TABLE inventory_trans (pkey INTEGER PRIMARY KEY AUTOINCREMENT, Entry_no LONG, SL_no SHORT, prod_code TEXT(20) COLLATE NOCASE, ProdName TEXT(50) COLLATE NOCASE,
  unit TEXT(10) COLLATE NOCASE, Rate DOUBLE DEFAULT 0, Quantity DOUBLE DEFAULT 0, TaxRate SINGLE DEFAULT 0, Tax_amt CURRENCY DEFAULT 0, Cost DOUBLE DEFAULT 0,
  Price DOUBLE DEFAULT 0, pack_qty DOUBLE DEFAULT 1, trans_date DATETIME, Trans_Type TEXT(3) COLLATE NOCASE, qty_action SHORT);
CREATE TABLE products (pkey INTEGER PRIMARY KEY AUTOINCREMENT, prod_code TEXT(20) COLLATE NOCASE, prod_name TEXT(50) COLLATE NOCASE, barcode TEXT(30) COLLATE NOCASE,
  unit TEXT(10) COLLATE NOCASE, group_code TEXT(20) COLLATE NOCASE, cat_id SHORT DEFAULT 0, list_order SHORT DEFAULT 0, op_qty DOUBLE DEFAULT 0,
  quantity DOUBLE DEFAULT 0, reorder_level DOUBLE DEFAULT 0, cost CURRENCY DEFAULT 0, prate CURRENCY DEFAULT 0, price CURRENCY DEFAULT 0,
  price_w CURRENCY DEFAULT 0, price_cc CURRENCY DEFAULT 0, tax_rate SINGLE DEFAULT 0, Inactive YESNO DEFAULT 0, Hidden YESNO DEFAULT 0, open_item YESNO DEFAULT 0);
CREATE TABLE prod_group (pkey INTEGER PRIMARY KEY AUTOINCREMENT, group_code TEXT(20) COLLATE NOCASE, group_name TEXT(50) COLLATE NOCASE);
CREATE TABLE bills (pkey INTEGER PRIMARY KEY AUTOINCREMENT, Entry_no LONG, VchrNo TEXT(15) COLLATE NOCASE, entry_date DATETIME, party_name TEXT(50) COLLATE NOCASE,
  Phone_no TEXT(25) COLLATE NOCASE, Charge CURRENCY DEFAULT 0, Cost CURRENCY DEFAULT 0, is_credit YESNO DEFAULT 0, Cust_AccNo LONG,
  user_id TEXT(10) COLLATE NOCASE);
CREATE TABLE bills_det (pkey INTEGER PRIMARY KEY AUTOINCREMENT, Entry_no LONG, sl_no SHORT, item_id LONG, item_name TEXT(50) COLLATE NOCASE, Qty DOUBLE DEFAULT 1,
  Charge_cash CURRENCY DEFAULT 0, Charge_bank CURRENCY DEFAULT 0, Cost_cash CURRENCY DEFAULT 0, Cost_bank CURRENCY DEFAULT 0,
  Charge_bAccNo LONG, Cost_bACCNo LONG, Pay_bAccNo LONG, Transfer_Later YESNO DEFAULT 0, Notes TEXT(100) COLLATE NOCASE, RecMode SHORT DEFAULT 0);
CREATE TABLE acc_stock (pkey INTEGER PRIMARY KEY AUTOINCREMENT);
CREATE TABLE job_invoice (pkey INTEGER PRIMARY KEY AUTOINCREMENT);
CREATE TABLE journal (pkey INTEGER PRIMARY KEY AUTOINCREMENT, Entry_no LONG, Voucher_no TEXT(20) COLLATE NOCASE, Entry_Date DATETIME,
  DrAcc_No LONG, CrAcc_No LONG, Amount CURRENCY DEFAULT 0, Narration TEXT(100) COLLATE NOCASE, user_id TEXT(10) COLLATE NOCASE);
CREATE TABLE HOUSE_MASTER (ENTRY_NO LONG, MAH_HOUSE_NO TEXT(20) COLLATE NOCASE, HOUSE_NAME TEXT(50) COLLATE NOCASE);
CREATE TABLE HOUSE_MEMBERS (MEM_id LONG, MEM_NAME TEXT(50) COLLATE NOCASE, ENTRYNO LONG);
CREATE TABLE comp_info (pkey INTEGER PRIMARY KEY AUTOINCREMENT, comp_name TEXT(50) COLLATE NOCASE, comp_code TEXT(5) COLLATE NOCASE, add1 TEXT(50) COLLATE NOCASE,
  add2 TEXT(50) COLLATE NOCASE, phone TEXT(100) COLLATE NOCASE, taxreg_no TEXT(20) COLLATE NOCASE, country_id SHORT DEFAULT 0, country_name TEXT(50) COLLATE NOCASE,
  tax_system TEXT(5) COLLATE NOCASE, tax_rate SINGLE DEFAULT 0, istax_extra YESNO DEFAULT 1, currency_name TEXT(15) COLLATE NOCASE, coin_name TEXT(15) COLLATE NOCASE,
  data_path TEXT(255) COLLATE NOCASE, provider TEXT(255) COLLATE NOCASE, conn_string TEXT(255) COLLATE NOCASE);
CREATE TABLE appsettings (pkey INTEGER PRIMARY KEY AUTOINCREMENT, set_Category TEXT(50) COLLATE NOCASE, set_name TEXT(50) COLLATE NOCASE,
  set_value TEXT(255) COLLATE NOCASE, set_options TEXT(255) COLLATE NOCASE, Description TEXT(255) COLLATE NOCASE, editable YESNO DEFAULT 1,
  val_type TEXT(5) COLLATE NOCASE);
CREATE TABLE Users (pkey INTEGER PRIMARY KEY AUTOINCREMENT, User_Id TEXT(10) COLLATE NOCASE, User_name TEXT(50) COLLATE NOCASE, user_Pass TEXT(30) COLLATE NOCASE,
  daysf SHORT DEFAULT 0, daysb SHORT DEFAULT 0, isbuiltin YESNO DEFAULT 0, isadmin YESNO DEFAULT 0, isApprover YESNO DEFAULT 0, user_type SHORT DEFAULT 0,
  is_updated YESNO DEFAULT 0);
-- Jet keeps no Null in a Yes/No column (a Null written is stored as No); the permission flags do the same.
CREATE TABLE UserPermissions (pkey INTEGER PRIMARY KEY AUTOINCREMENT, screenno LONG, ScreenName TEXT(50) COLLATE NOCASE, User_Id TEXT(10) COLLATE NOCASE,
  IsView YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0, IsNew YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0, IsEdit YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  IsDelete YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0);
CREATE TABLE UserScreens (pkey INTEGER PRIMARY KEY AUTOINCREMENT, Menuname TEXT(50) COLLATE NOCASE);
CREATE TABLE User_Log (pkey INTEGER PRIMARY KEY AUTOINCREMENT, User_Id TEXT(10) COLLATE NOCASE);
CREATE TABLE SERIAL (pkey INTEGER PRIMARY KEY AUTOINCREMENT, SL_NAME TEXT(20) COLLATE NOCASE, SL_No LONG, sl_Reset_value LONG, Entry_No LONG, Vchr_len SHORT,
  PREFIX TEXT(10) COLLATE NOCASE, SUFFIX TEXT(10) COLLATE NOCASE, Description TEXT(50) COLLATE NOCASE, editable YESNO DEFAULT 0, dummyval SHORT DEFAULT 0);

-- Schedules: AS assets, LI liabilities, CS capital, OS opening stock, ED/EI direct/indirect expenses, ID/II direct/indirect income.
INSERT INTO acc_group (grp_code, grp_name, bal_type, active, schedule, BS_order, pl_order) VALUES
  (1, 'BANK ACCOUNTS', 'Dr', 1, 'AS', 5, 0), (2, 'CASH IN HAND', 'Dr', 1, 'AS', 6, 0), (3, 'CAPITAL', 'Cr', 1, 'CS', 1, 0),
  (4, 'FIXED ASSETS', 'Dr', 1, 'AS', 2, 0), (5, 'LOANS', 'Cr', 1, 'LI', 2, 0), (6, 'DIRECT EXPENSES', 'Dr', 1, 'ED', 0, 3),
  (7, 'INDIRECT EXPENSES', 'Dr', 1, 'EI', 0, 6), (8, 'DIRECT INCOME', 'Cr', 1, 'ID', 0, 2), (9, 'INDIRECT INCOME', 'Cr', 1, 'II', 0, 5),
  (10, 'PURCHASE ACCOUNTS', 'Dr', 1, 'ED', 0, 4), (11, 'PURCHASE EXPENSES', 'Dr', 1, 'ED', 0, 4), (12, 'SALES ACCOUNTS', 'Cr', 1, 'ID', 0, 1),
  (13, 'SALES INCOME', 'Cr', 1, 'ID', 0, 1), (14, 'CURRENT ASSETS', 'Dr', 1, 'AS', 4, 0), (15, 'CUSTOMERS', 'Dr', 1, 'AS', 3, 0),
  (16, 'SUPPLIERS', 'Cr', 1, 'LI', 3, 0), (17, 'STOCK IN HAND', 'Dr', 1, 'OS', 0, 0), (18, 'DUTIES AND TAXES', 'Cr', 1, 'LI', 4, 0),
  (23, 'OTHER LIABILITIES', 'Cr', 1, 'LI', 5, 0), (24, 'ADVANCES', 'Dr', 1, 'AS', 4, 0), (32, 'STAFF', 'Dr', 1, 'AS', 4, 0),
  (35, 'DIFFERENCE IN OPENING BALANCE', 'Cr', 1, 'LI', 9, 0), (36, 'DIFFERENCE IN OPENING BALANCE', 'Dr', 1, 'AS', 9, 0);
-- Accounts numbered up to 1001 are built in; the postings name them by number.
INSERT INTO accounts (Acc_no, Acc_name, grp_code, grp_name, RGrp_Code, RGrp_Name, op_balance, op_bal_type, isVisible, Subs_type) VALUES
  (10, 'DISCOUNT ALLOWED', 7, 'INDIRECT EXPENSES', 4, 'EXPENSE', 0, 'Dr', 1, 'G'),
  (12, 'SERVICE CHARGES', 8, 'DIRECT INCOME', 3, 'INCOME', 0, 'Cr', 1, 'G'),
  (14, 'CHEQUES RECEIVED', 14, 'CURRENT ASSETS', 1, 'ASSET', 0, 'Dr', 1, 'G'),
  (15, 'CHEQUES ISSUED', 23, 'OTHER LIABILITIES', 2, 'LIABILITY', 0, 'Cr', 1, 'G'),
  (20, 'CARD / BANK SALES', 1, 'BANK ACCOUNTS', 1, 'ASSET', 0, 'Dr', 1, 'G'),
  (22, 'DISCOUNT RECEIVED', 9, 'INDIRECT INCOME', 3, 'INCOME', 0, 'Cr', 1, 'G'),
  (25, 'PURCHASE', 10, 'PURCHASE ACCOUNTS', 4, 'EXPENSE', 0, 'Dr', 1, 'G'),
  (26, 'SALES', 12, 'SALES ACCOUNTS', 3, 'INCOME', 0, 'Cr', 1, 'G'),
  (27, 'PURCHASE RETURN', 10, 'PURCHASE ACCOUNTS', 4, 'EXPENSE', 0, 'Cr', 1, 'G'),
  (28, 'SALES RETURN', 12, 'SALES ACCOUNTS', 3, 'INCOME', 0, 'Dr', 1, 'G'),
  (29, 'TAX PAYABLE', 18, 'DUTIES AND TAXES', 2, 'LIABILITY', 0, 'Cr', 1, 'G'),
  (31, 'SERVICE COST', 6, 'DIRECT EXPENSES', 4, 'EXPENSE', 0, 'Dr', 1, 'G'),
  (34, 'TAX ON PURCHASE', 18, 'DUTIES AND TAXES', 2, 'LIABILITY', 0, 'Dr', 1, 'G'),
  (50, 'MEMBER SUBSCRIPTIONS', 9, 'INDIRECT INCOME', 3, 'INCOME', 0, 'Cr', 1, 'G'),
  (1001, 'CASH', 2, 'CASH IN HAND', 1, 'ASSET', 0, 'Dr', 1, 'G');
INSERT INTO Users (User_Id, User_name, user_Pass, isbuiltin, isadmin, isApprover, user_type, is_updated) VALUES ('ADMIN', 'ADMINISTRATOR', '', 1, 1, 1, 1, 0);
INSERT INTO SERIAL (SL_NAME, SL_No, sl_Reset_value, Entry_No, Vchr_len, PREFIX, SUFFIX, Description, editable) VALUES
  ('ACC_No', 1002, 1002, 1002, 4, '', '', 'Account number', 0),
  ('GRP_CODE', 1, 1, 1, 3, '', '', 'Item group code', 0),
  ('prod_code', 1, 1, 1, 4, '', '', 'Item code', 0),
  ('Veh_ID', 1, 1, 1, 4, '', '', 'Vehicle number', 0),
  ('REC_NO', 1, 1, 1, 4, 'R', '', 'Receipt', 1),
  ('PAY_NO', 1, 1, 1, 4, 'P', '', 'Payment', 1),
  ('BILL_NO', 1, 1, 1, 4, 'B', '', 'Service bill', 1),
  ('SALE_NO', 1, 1, 1, 4, 'S', '', 'Sales invoice', 1),
  ('SRET_NO', 1, 1, 1, 4, 'SR', '', 'Sales return', 1),
  ('PUR_NO', 1, 1, 1, 4, 'PU', '', 'Purchase', 1),
  ('PRET_NO', 1, 1, 1, 4, 'PR', '', 'Purchase return', 1),
  ('ADJ_NO', 1, 1, 1, 4, 'ADJ', '', 'Stock adjustment', 1),
  ('SLIP_NO', 1, 1, 1, 4, 'SL', '', 'Service slip', 1),
  ('AEPS_NO', 1, 1, 1, 4, 'A', '', 'AEPS voucher', 1),
  ('JRN_NO', 1, 1, 1, 4, 'J', '', 'Journal', 1),
  ('TODO_NO', 1, 1, 1, 4, 'T', '', 'To-do', 1);
