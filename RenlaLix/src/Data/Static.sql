-- Static.mdb: the reference tables (schema and the smallest rows each job needs). The build makes the
-- SQLite file Static.mdb from this text beside RenlaLix.exe where it is missing; stubs/OleDb opens it.
-- Types are Access names: LONG, BYTE, SINGLE, DOUBLE, TEXT, MEMO, DATETIME, YESNO;
-- INTEGER PRIMARY KEY is an AutoNumber. Gender: 1 male, 2 female. Column order matters where the
-- code reads by position (tblElastRank, tblHandGripRank, tblPushupsRank, tblRDA, tblBMI, tblByDivuah,
-- tblRun2000, tblActivity). Ranges of *Start/*End are inclusive, of *_Min/*_Max half-open.

CREATE TABLE tblSystemMessages (MessageKey TEXT PRIMARY KEY, MessageContent MEMO, Description TEXT);
INSERT INTO tblSystemMessages (MessageKey, MessageContent) VALUES
('Action.Abort', 'הפעולה בוטלה'),
('CustomData.SaveFieldName.Confirm', 'לשמור את שמות השדות?'),
('FoodAmountType.RowTemplate', '<tr><td><=Title=></td><td><=Amount=> <=AmountTitle=></td><td><=CalValue=></td></tr>'),
('MeasurementsManagement.DeleteMeasurement.ConfirmAgain', 'המדידה ונתוניה יימחקו לצמיתות. להמשיך?'),
('MeasurementsManagement.DeleteMeasurement.NoMeasurementExists', 'אין מדידות למחיקה'),
('MeasurementsManagement.DeleteMeasurement.NoMeasurementSelected', 'יש לבחור מדידה למחיקה'),
('MeasurementsManagement.DeleteMeasurement.OK', 'המדידה נמחקה'),
('MeasurementsManagement.ViewBasicReport.NoMeasurementSelected', 'יש לבחור מדידה להצגת הדוח'),
('MeasurementsManagement.ViewBasicReport.SelectSingleMeasurement', 'יש לבחור מדידה אחת בלבד'),
('Restore.Failed', 'השחזור נכשל'),
('Restore.Success', 'השחזור הושלם. התוכנה תיסגר כעת'),
('Restore.WrongFileFormat', 'הקובץ שנבחר אינו גיבוי תקין'),
('Unit.MeasurementMessages.Regular.1', 'מדידה 1 מתוך 3: אחזו בידיות ועמדו ללא תנועה'),
('Unit.MeasurementMessages.Regular.2', 'מדידה 2 מתוך 3: אחזו בידיות ועמדו ללא תנועה'),
('Unit.MeasurementMessages.Regular.3', 'מדידה 3 מתוך 3: אחזו בידיות ועמדו ללא תנועה'),
('Unit.MeasurementMessages.Athletic3.1', 'מדידה אתלטית 1 מתוך 3: אחזו בידיות ועמדו ללא תנועה'),
('Unit.MeasurementMessages.Athletic3.2', 'מדידה אתלטית 2 מתוך 3: אחזו בידיות ועמדו ללא תנועה'),
('Unit.MeasurementMessages.Athletic3.3', 'מדידה אתלטית 3 מתוך 3: אחזו בידיות ועמדו ללא תנועה'),
('UnitScan.AutoScan.Start', 'יש לחבר את היחידה ולהדליק אותה. החיפוש ביציאות יתחיל כעת'),
('UnitScan.Reset.HandleNotSeated', 'הידית אינה בתושבת. יש להחזיר אותה למקומה'),
('UnitScan.Reset.PingError', 'אין תקשורת עם היחידה. יש לבדוק את החיבור'),
('UserArchiveRestore.RestoreUser.NoUserSelected', 'יש לבחור משתמש לשחזור'),
('frmMessageReset.ZeroMessage', 'יש להניח את הידית בתושבת לאיפוס היחידה');

CREATE TABLE tblBodyFatEssential (BodyFatEssentialID INTEGER PRIMARY KEY, Gender BYTE, StartHeight LONG, EndHeight LONG, BodyFat DOUBLE);
INSERT INTO tblBodyFatEssential VALUES (1, 1, 0, 300, 3), (2, 2, 0, 300, 12);

CREATE TABLE tblBodyFatRecommend (BodyFatID INTEGER PRIMARY KEY, AgeStart LONG, AgeEnd LONG, Gender BYTE, S1 DOUBLE, S2 DOUBLE, S3 DOUBLE, S4 DOUBLE, S5 DOUBLE, S6 DOUBLE);
INSERT INTO tblBodyFatRecommend VALUES (1, 0, 150, 1, 10, 15, 20, 25, 30, 35), (2, 0, 150, 2, 18, 23, 28, 33, 38, 43);

CREATE TABLE tblBodyFatReserve (BodyFatReserveID INTEGER PRIMARY KEY, Gender DOUBLE, StartHeight DOUBLE, EndHeight DOUBLE,
  Age0_30 DOUBLE, Age31_40 DOUBLE, Age41_50 DOUBLE, Age51_60 DOUBLE, Age61_Over DOUBLE);
INSERT INTO tblBodyFatReserve VALUES (1, 1, 0, 300, 12, 13, 14, 15, 16), (2, 2, 0, 300, 15, 16, 17, 18, 19);

CREATE TABLE tblBodyRank (ID INTEGER PRIMARY KEY, Gender DOUBLE, AgeStart DOUBLE, AgeEnd DOUBLE,
  AerobicPulseStart DOUBLE, AerobicPulseEnd DOUBLE, ElasticityRangeStart DOUBLE, ElasticityRangeEnd DOUBLE,
  FatStart DOUBLE, FatEnd DOUBLE, HandGripStart DOUBLE, HandGripEnd DOUBLE, LungCapacityStart DOUBLE, LungCapacityEnd DOUBLE,
  PushupsStrat DOUBLE, PushupsEnd DOUBLE, SitUpsStart DOUBLE, SitUpsEnd DOUBLE, Rank TEXT);
INSERT INTO tblBodyRank VALUES
(1, 1, 0, 150, 0, 35, 0, 25, 20, 100, 0, 40, 0, 3, 0, 20, 0, 20, 'נמוך'),
(2, 1, 0, 150, 35, 1000, 25, 1000, 0, 20, 40, 1000, 3, 100, 20, 1000, 20, 1000, 'טוב'),
(3, 2, 0, 150, 0, 30, 0, 30, 28, 100, 0, 25, 0, 2.5, 0, 10, 0, 15, 'נמוך'),
(4, 2, 0, 150, 30, 1000, 30, 1000, 0, 28, 25, 1000, 2.5, 100, 10, 1000, 15, 1000, 'טוב');

CREATE TABLE tblElastRank (ID INTEGER PRIMARY KEY, Gender LONG, Age_Min DOUBLE, Age_Max DOUBLE, Value_Min DOUBLE, Value_Max DOUBLE, Rank TEXT);
INSERT INTO tblElastRank VALUES (1, 1, 0, 150, 0, 25, 'נמוך'), (2, 1, 0, 150, 25, 1000, 'טוב'), (3, 2, 0, 150, 0, 30, 'נמוך'), (4, 2, 0, 150, 30, 1000, 'טוב');
CREATE TABLE tblHandGripRank (ID INTEGER PRIMARY KEY, Gender LONG, Age_Min DOUBLE, Age_Max DOUBLE, Value_Min DOUBLE, Value_Max DOUBLE, Rank TEXT);
INSERT INTO tblHandGripRank VALUES (1, 1, 0, 150, 0, 40, 'נמוך'), (2, 1, 0, 150, 40, 1000, 'טוב'), (3, 2, 0, 150, 0, 25, 'נמוך'), (4, 2, 0, 150, 25, 1000, 'טוב');
CREATE TABLE tblPushupsRank (ID INTEGER PRIMARY KEY, Gender LONG, Age_Min DOUBLE, Age_Max DOUBLE, Value_Min DOUBLE, Value_Max DOUBLE, Rank TEXT);
INSERT INTO tblPushupsRank VALUES (1, 1, 0, 150, 0, 20, 'נמוך'), (2, 1, 0, 150, 20, 1000, 'טוב'), (3, 2, 0, 150, 0, 10, 'נמוך'), (4, 2, 0, 150, 10, 1000, 'טוב');

-- Values 1..25 in the order of a food line's values and of FoodForm\FoodValues.txt (calcium, iron,
-- sodium, cholesterol, fat, ...);
-- NULL where there is no recommendation. Gender 3 pregnant, 4 breastfeeding.
CREATE TABLE tblRDA (ID INTEGER PRIMARY KEY, Gender LONG, Age_Min DOUBLE, Age_Max DOUBLE,
  V1 DOUBLE, V2 DOUBLE, V3 DOUBLE, V4 DOUBLE, V5 DOUBLE, V6 DOUBLE, V7 DOUBLE, V8 DOUBLE, V9 DOUBLE, V10 DOUBLE,
  V11 DOUBLE, V12 DOUBLE, V13 DOUBLE, V14 DOUBLE, V15 DOUBLE, V16 DOUBLE, V17 DOUBLE, V18 DOUBLE, V19 DOUBLE, V20 DOUBLE,
  V21 DOUBLE, V22 DOUBLE, V23 DOUBLE, V24 DOUBLE, V25 DOUBLE);
INSERT INTO tblRDA VALUES
(1, 1, 0, 150, 1000, 8, 1500, 300, 80, 25, NULL, NULL, 38, 130, 56, 900, 1.3, 2.4, 90, 15, 11, NULL, 1.2, 1.3, 420, 16, 0.9, 4700, NULL),
(2, 2, 0, 150, 1000, 18, 1500, 300, 65, 20, NULL, NULL, 25, 130, 46, 700, 1.3, 2.4, 75, 15, 8, NULL, 1.1, 1.1, 320, 14, 0.9, 4700, NULL),
(3, 3, 0, 150, 1000, 27, 1500, 300, 75, 23, NULL, NULL, 28, 175, 71, 770, 1.9, 2.6, 85, 15, 11, NULL, 1.4, 1.4, 350, 18, 1, 4700, NULL),
(4, 4, 0, 150, 1000, 9, 1500, 300, 80, 25, NULL, NULL, 29, 210, 71, 1300, 2, 2.8, 120, 19, 12, NULL, 1.4, 1.6, 310, 17, 1.3, 5100, NULL);

-- BMI percentiles P3, P85, P97 for children (under 18).
CREATE TABLE tblBMI (ID INTEGER PRIMARY KEY, Gender LONG, Age_Min DOUBLE, Age_Max DOUBLE, P3 DOUBLE, P85 DOUBLE, P97 DOUBLE);
INSERT INTO tblBMI VALUES (1, 1, 0, 18, 14.5, 21, 24), (2, 2, 0, 18, 14, 21.5, 24.5);

-- VO2max by activity level (enmLevel Low, Medium, High, vHigh).
CREATE TABLE tblByDivuah (ID INTEGER PRIMARY KEY, Age_Min DOUBLE, Age_Max DOUBLE, Gender LONG, Low DOUBLE, Medium DOUBLE, High DOUBLE, vHigh DOUBLE);
INSERT INTO tblByDivuah VALUES (1, 0, 150, 1, 35, 42, 50, 57), (2, 0, 150, 2, 30, 36, 43, 50);

-- 2000 m run time in minutes: VO2max, rank, level coefficient of the heart rate reserve.
CREATE TABLE tblRun2000 (ID INTEGER PRIMARY KEY, Age_Min DOUBLE, Age_Max DOUBLE, Run_Min DOUBLE, Run_Max DOUBLE, VO2max DOUBLE, Rank TEXT, Level DOUBLE);
INSERT INTO tblRun2000 VALUES (1, 20, 50, 0, 9, 52, 'מצוין', 0.8), (2, 20, 50, 9, 12, 44, 'טוב', 0.7), (3, 20, 50, 12, 1000, 36, 'חלש', 0.6);

-- P: calories the activity burns per minute and kilogram of weight.
CREATE TABLE tblActivity (ID INTEGER PRIMARY KEY, Theme TEXT, Activity TEXT, P DOUBLE);
INSERT INTO tblActivity VALUES (1, 'ספורט', 'הליכה', 0.06), (2, 'ספורט', 'ריצה', 0.14), (3, 'עבודות בית', 'ניקיון', 0.05);

CREATE TABLE tblFoodType (FoodTypeID INTEGER PRIMARY KEY, [Group] TEXT, Title TEXT, AmountTitle TEXT, AmountFormat TEXT);
INSERT INTO tblFoodType VALUES
(1, 'DailyFood', 'דגנים ומוצרי מאפה', 'מנות', '0.#'), (2, 'DailyFood', 'מזונות עשירים בשומן', 'מנות', '0.#'),
(3, 'DailyFood', 'מזונות עשירים בחלבון', 'מנות', '0.#'), (4, 'DailyFood', 'ירקות', 'מנות', '0.#'),
(5, 'DailyFood', 'פירות', 'מנות', '0.#'), (6, 'DailyFood', 'ממתקים ומשקאות קלים', 'מנות', '0.#');
CREATE TABLE tblFoodTypeAmount (FoodAmountID INTEGER PRIMARY KEY, FoodTypeID LONG, LowBorder LONG, HighBorder LONG, Amount DOUBLE);
INSERT INTO tblFoodTypeAmount VALUES (1, 1, 0, 10000, 6), (2, 2, 0, 10000, 3), (3, 3, 0, 10000, 4), (4, 4, 0, 10000, 4), (5, 5, 0, 10000, 3), (6, 6, 0, 10000, 1);

-- Weights in pounds.
CREATE TABLE tblIdleWeight (FieldID INTEGER PRIMARY KEY, Gender BYTE, StartHeight LONG, EndHeight LONG,
  SmallLow LONG, SmallHigh LONG, MediumLow LONG, MediumHigh LONG, LargeLow LONG, LargeHigh LONG);
INSERT INTO tblIdleWeight VALUES (1, 1, 0, 300, 130, 145, 140, 160, 155, 180), (2, 2, 0, 300, 110, 125, 120, 140, 135, 155);

CREATE TABLE tlbFormula_BMR_E (Age LONG PRIMARY KEY, Male DOUBLE, Female DOUBLE);
CREATE TABLE tblDynamicText (BodyFatStatus LONG, WeightStatus LONG, Description MEMO, KDCalc TEXT, KSCalc TEXT, TCalc TEXT, PRIMARY KEY (BodyFatStatus, WeightStatus));
CREATE TABLE tblExerciseCalories (ExerciseID INTEGER PRIMARY KEY, ExerciseKey TEXT, Description TEXT, Calories DOUBLE);
