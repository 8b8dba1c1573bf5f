-- tpNetwork.mdb, the network database: one tbl2700 row for each PC licensed to clock (its licence
-- key in five parts and its options). Made by the build with sqlite3; flags are No unless set.
CREATE TABLE tbl2700 (ComputerName TEXT PRIMARY KEY, ProductNumber TEXT, SerialNumber TEXT,
  DateNumber TEXT, VersionNumber TEXT, ClientNumber TEXT, FirstName TEXT, LastName TEXT,
  CompanyName TEXT, RegisterDate DATETIME, EnableIDEntry YESNO DEFAULT 0,
  EnableiButtonPresenceOnly YESNO DEFAULT 0, EnableInOut YESNO DEFAULT 0,
  EnableKeypad YESNO DEFAULT 0, EnableMinimize YESNO DEFAULT 0,
  EnableOnSiteOffsite YESNO DEFAULT 0, EnableOnStartup YESNO DEFAULT 0, HotKey INTEGER,
  Password TEXT, EnableBiometrics YESNO DEFAULT 0, EnableMessaging YESNO DEFAULT 0,
  EnablePassword YESNO DEFAULT 0, EnablePINEntry YESNO DEFAULT 0,
  EnableViewTransactions YESNO DEFAULT 0, EnableHoursDisplay YESNO DEFAULT 0,
  Location TEXT(30), EnableLocation YESNO DEFAULT 0, ClockName TEXT(30),
  SecureTransactions YESNO DEFAULT 0, Cloud YESNO DEFAULT 0);

-- 4.5 is the last step of tpPCMod.UpdatetpNetworkDatabase, so a new file needs none of them.
CREATE TABLE tblSys (DBVersion TEXT);
INSERT INTO tblSys (DBVersion) VALUES ('4.5');
