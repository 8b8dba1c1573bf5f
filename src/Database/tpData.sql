-- tpData.mdb, the main database, made by the build with sqlite3 (the stand-in in stubs/OleDb.vb
-- opens it). Only the tables and columns the program reads or writes. Keys idx* and pointers ptr*
-- are DOUBLE, flags YESNO (No unless set, as in Jet), dates DATETIME. The central program fills
-- the data, tblSystem's one row included.

-- TimeBeforeLunch: the auto-lunch threshold in minutes.
CREATE TABLE tblSystem (SerialNumber TEXT, RegistrationDate DATETIME, FirstName TEXT,
  LastName TEXT, Company TEXT, Address1 TEXT, Address2 TEXT, City TEXT, State TEXT,
  PostalCode TEXT, Country TEXT, Email TEXT, Phone TEXT, TimeBeforeLunch INTEGER,
  Job1Enable YESNO DEFAULT 0, UserDefined1Enable YESNO DEFAULT 0, Data1PromptText TEXT,
  Data1PromptLength INTEGER);

-- iButton: the 12 hex digits of the badge between family code and CRC.
CREATE TABLE tblProfile (idxProfile DOUBLE PRIMARY KEY, UserID INTEGER, NameDisplay TEXT,
  NameLong TEXT, Active YESNO DEFAULT 0, IDEnable YESNO DEFAULT 0, iButton TEXT,
  PtrShift DOUBLE, PtrCompany DOUBLE, PtrDepartment DOUBLE, PtrLocation DOUBLE,
  Exception YESNO DEFAULT 0, AutoLunch YESNO DEFAULT 0, AutoLunchTime INTEGER,
  Prompt1Enable YESNO DEFAULT 0, SnapToEnable YESNO DEFAULT 0);

-- SnapToMinutes: the snap window; WeekDefinition: the weekday a week starts (0 = Sunday to
-- 6 = Saturday), TimePeriod: the time of day it starts.
CREATE TABLE tblShift (idxShift DOUBLE PRIMARY KEY, NameShift TEXT, StartTime DATETIME,
  EndTime DATETIME, SnapToMinutes INTEGER, WeekDefinition INTEGER, TimePeriod DATETIME);

CREATE TABLE tblCompany (idxCompany DOUBLE PRIMARY KEY, NameCompany TEXT,
  RoundingType INTEGER, RoundingMinutes INTEGER);

CREATE TABLE tblDepartment (idxDepartment DOUBLE PRIMARY KEY, NameDepartment TEXT);

CREATE TABLE tblLocation (idxLocation DOUBLE PRIMARY KEY, NameLocation TEXT,
  DefaultLocation YESNO DEFAULT 0);

CREATE TABLE tblJob (idxJob DOUBLE PRIMARY KEY, JobNumber INTEGER, ShortDescription TEXT);

-- Totals and times in minutes.
CREATE TABLE tblTransactions (idxTransaction DOUBLE PRIMARY KEY, ptrProfile DOUBLE,
  ptrCompany DOUBLE, ptrDepartment DOUBLE, ptrLocation DOUBLE, ptrShift DOUBLE,
  PtrJob1 DOUBLE, ptrAccessUser DOUBLE, inptrPrevTrans DOUBLE, inptrModified DOUBLE,
  TransType INTEGER, Status INTEGER, TransDate DATETIME, CalcAsTransDate DATETIME,
  ModifiedDate DATETIME, Snapped YESNO DEFAULT 0, OnTimeStatus INTEGER, TransTotal INTEGER,
  DailyTotal INTEGER, WeekTotal INTEGER, RunningTotal INTEGER, AutoLunchValue INTEGER,
  RegularTime INTEGER, RegularTotal INTEGER, OT1 INTEGER, OT2 INTEGER, OT3 INTEGER,
  OT1Total INTEGER, OT2Total INTEGER, OT3Total INTEGER, TimeAmount INTEGER,
  DollarAmount DOUBLE, StationName TEXT, Note TEXT, userDefined1 TEXT,
  Deleted YESNO DEFAULT 0, Modified YESNO DEFAULT 0, Inserted YESNO DEFAULT 0);
