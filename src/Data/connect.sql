-- Schema and starting data of the connect database, built into functions.dll.
CREATE TABLE serial (key_code TEXT(50) COLLATE NOCASE, key_value TEXT(255) COLLATE NOCASE);
CREATE TABLE Category (Cat_ID INTEGER PRIMARY KEY AUTOINCREMENT, Description TEXT(40) COLLATE NOCASE, sortorder SHORT, banner_pic OLEOBJECT);
CREATE TABLE Websites (Website_ID INTEGER PRIMARY KEY AUTOINCREMENT, Description TEXT(255) COLLATE NOCASE, Cat_id LONG, siteurl MEMO COLLATE NOCASE, siteurlvideo TEXT(255) COLLATE NOCASE, sortorder SHORT, banner_pic OLEOBJECT);
CREATE TABLE client_groups (Group_ID INTEGER PRIMARY KEY AUTOINCREMENT, Group_name TEXT(50) COLLATE NOCASE);
CREATE TABLE group_items (group_id LONG, web_id LONG);
CREATE TABLE Users (pkey INTEGER PRIMARY KEY AUTOINCREMENT, user_id TEXT(50) COLLATE NOCASE, User_NAME TEXT(50) COLLATE NOCASE, user_Pass TEXT(50) COLLATE NOCASE,
  isbuiltin YESNO DEFAULT 0, isadmin YESNO DEFAULT 0, isApprover YESNO DEFAULT 0, notes1 MEMO COLLATE NOCASE, notes2 MEMO COLLATE NOCASE, notes3 MEMO COLLATE NOCASE,
  user_group TEXT(50) COLLATE NOCASE, Scheme TEXT(30) COLLATE NOCASE);
CREATE TABLE webDet (web_id LONG, docs_req MEMO COLLATE NOCASE, remarks MEMO COLLATE NOCASE, description MEMO COLLATE NOCASE, charges TEXT(255) COLLATE NOCASE,
  vid_url TEXT(255) COLLATE NOCASE, vid_url2 TEXT(255) COLLATE NOCASE, vid_url3 TEXT(255) COLLATE NOCASE,
  vid_head1 TEXT(255) COLLATE NOCASE, vid_head2 TEXT(255) COLLATE NOCASE, vid_head3 TEXT(255) COLLATE NOCASE);

INSERT INTO serial (key_code, key_value) VALUES ('Version', 'Ver 1.1'), ('BackColour', '#223e53'), ('FontColour', '#FFFFFF'), ('BtnColour', '#008888'),
  ('ConnColour', '#223e53'), ('AccColour', '#223e53'), ('Tbr1Colour', '#267EE1'), ('Tbr2Colour', '#5198E7'), ('Tbr3Colour', '#74adec'),
  ('Tbr4Colour', '#90bdf0'), ('Tbr5Colour', '#223e5e'), ('Tbr6Colour', '#223e5e'), ('InfoLeft', '134'), ('InfoTop', '112'), ('InfoColour', '#C5FFF8');
INSERT INTO client_groups (Group_ID, Group_name) VALUES (1, 'ALL');
-- Password "admin", stored as Crypt_passOL stores it.
INSERT INTO Users (user_id, User_NAME, user_Pass, isbuiltin, isadmin, isApprover, user_group, Scheme)
  VALUES ('ADMIN', 'ADMINISTRATOR', 'ÃÆÏËÐ', 1, 1, 1, '1', 'B');
