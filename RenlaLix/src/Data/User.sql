-- User.mdb: the user's own data, with the one active user of this Home edition. The build makes the
-- SQLite file User.mdb from this text beside RenlaLix.exe only where it is missing, never over the
-- user's data; stubs/OleDb opens it. Types as in Static.sql. UserID and MeasurementID are written by
-- the program (Max + 1); ObjectDataID, TreatmentNoteID are AutoNumbers.

CREATE TABLE tblUsers (UserID INTEGER PRIMARY KEY, AddDate DATETIME, BirthDate DATETIME,
  BodyFrame LONG, DailyActivity LONG, Exercise LONG, ExerciseDuration LONG, ExerciseFrequency LONG, ExerciseIntensity LONG,
  FirstName TEXT, MiddleName TEXT, LastName TEXT, IDNumber TEXT, GroupName TEXT NOT NULL DEFAULT '',
  Gender BYTE, Height SINGLE, Weight SINGLE, MeasurementType LONG, Status LONG,
  PNumber TEXT, PRank TEXT, PAgaf TEXT, PMador TEXT, PUnit TEXT, PJob TEXT, PClinic TEXT, PMashlim YESNO, PKranot YESNO);
INSERT INTO tblUsers (UserID, AddDate, BirthDate, BodyFrame, DailyActivity, Exercise, FirstName, LastName, IDNumber, GroupName,
  Gender, Height, Weight, MeasurementType, Status)
VALUES (1, '2024-01-01 00:00:00.000', '1985-06-15 00:00:00.000', 2, 2, 2, 'משתמש', 'ביתי', '', 'פעיל', 1, 175, 75, 1, 1);

CREATE TABLE tblMeasurements (MeasurementID INTEGER PRIMARY KEY, UserID LONG, AddDate DATETIME,
  BodyFat SINGLE, Height SINGLE, Weight SINGLE,
  BodyFrame LONG, DailyActivity LONG, ExerciseDuration LONG, ExerciseFrequency LONG, ExerciseIntensity LONG, MeasurementType LONG,
  CaloriesLimit DOUBLE, Filter1 DOUBLE, Filter2 DOUBLE, IRed1 DOUBLE, IRed2 DOUBLE,
  ScopeArmRested DOUBLE, ScopeArmStrain DOUBLE, ScopeBasin DOUBLE, ScopeThighs DOUBLE, ScopeAbdomen LONG);

-- ObjectType 1 measurement, 2 global, 3 user.
CREATE TABLE tblObjectData (ObjectDataID INTEGER PRIMARY KEY, ObjectType LONG, ObjectID LONG, GroupData LONG, KeyData TEXT, Data MEMO);
CREATE TABLE tblObjectText (ObjectDataID INTEGER PRIMARY KEY, ObjectType LONG, ObjectID LONG, GroupData LONG, KeyData TEXT, TextData MEMO);

-- Read by position: TestDate (an OLE Automation date number), the client, the three risks, smoking,
-- then the answers fldLine1..fldLine17.
CREATE TABLE tblMedicalForm (TestDate DOUBLE, IDNumber TEXT, FirstName TEXT, LastName TEXT, fldTest TEXT,
  Risk1 YESNO, Risk2 YESNO, Risk3 YESNO, SmokeStatus TEXT, SmokeAmount DOUBLE, SmokeStart DOUBLE, SmokeEnd DOUBLE,
  fldLine1 TEXT, fldLine2 TEXT, fldLine3 TEXT, fldLine4 TEXT, fldLine5 TEXT, fldLine6 TEXT, fldLine7 TEXT, fldLine8 TEXT,
  fldLine9 TEXT, fldLine10 TEXT, fldLine11 TEXT, fldLine12 TEXT, fldLine13 TEXT, fldLine14 TEXT, fldLine15 TEXT,
  fldLine16 TEXT, fldLine17 TEXT);

CREATE TABLE tblTreatmentNote (TreatmentNoteID INTEGER PRIMARY KEY, AddDate DATETIME, TreatmentMenu MEMO, TreatmentNote MEMO, UserID LONG);
