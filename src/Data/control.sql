-- Schema and starting data of the control database, built into Control-Struct.mdb (copied to Control.mdb on first use).
CREATE TABLE Financial_Periods (pkey INTEGER PRIMARY KEY AUTOINCREMENT, WorkArea SHORT, YearCode TEXT(10) COLLATE NOCASE, BeginDate DATETIME, EndDate DATETIME,
  Active YESNO DEFAULT 0, DataFile TEXT(255) COLLATE NOCASE, AttDbfile TEXT(255) COLLATE NOCASE);
CREATE TABLE DATAPROVIDER (pkey INTEGER PRIMARY KEY AUTOINCREMENT, prov_name TEXT(100) COLLATE NOCASE, connect_info TEXT(255) COLLATE NOCASE, workArea SHORT,
  server_name TEXT(100) COLLATE NOCASE, userid TEXT(50) COLLATE NOCASE, pwd TEXT(50) COLLATE NOCASE, PortNum TEXT(50) COLLATE NOCASE,
  DBPath TEXT(255) COLLATE NOCASE, extn TEXT(10) COLLATE NOCASE, active YESNO DEFAULT 0);

INSERT INTO Financial_Periods (WorkArea, YearCode, BeginDate, EndDate, Active, DataFile, AttDbfile)
  VALUES (1, '01', '2026-04-01 00:00:00', '2027-03-31 00:00:00', 1, 'P01Accounts.mdb', '');
INSERT INTO DATAPROVIDER (prov_name, connect_info, workArea, server_name, userid, pwd, PortNum, DBPath, extn, active)
  VALUES ('System.Data.OleDb', 'Provider=MICROSOFT.JET.OLEDB.4.0;', 1, '', '', '', '', '', '.mdb', 1);
