-- FoodList.mdb: foods and their units. The build makes the SQLite file FoodList.mdb from this text
-- beside RenlaLix.exe where it is missing; stubs/OleDb opens it. Types as in Static.sql.
-- foodcode 0: a food without a firm code, whose units are the "name=weight" lines of Units;
-- any other foodcode has its units in FoodUnits (Measure at position 4, grams at position 5).

CREATE TABLE FoodList (ID INTEGER PRIMARY KEY, foodcode DOUBLE NOT NULL DEFAULT 0, FoodName TEXT, Units MEMO,
  [אנרגיה] DOUBLE, [חלבון] DOUBLE, [פחמימות] DOUBLE, [שומן כולל] DOUBLE, [שומן רווי] DOUBLE, [כולסטרול] DOUBLE,
  [נתרן] DOUBLE, [ויטמין A )] DOUBLE, [ויטמין 6B] DOUBLE, [ויטמין 21B] DOUBLE, [ויטמין C] DOUBLE, [ויטמין E] DOUBLE,
  [סיבים תזונתיים] DOUBLE, [ברזל] DOUBLE, [סידן] DOUBLE, [אבץ] DOUBLE, [נחושת] DOUBLE, [אשלגן] DOUBLE, [קרוטן] DOUBLE,
  [תיאמין] DOUBLE, [ריבופלאוין] DOUBLE, [ניאצין] DOUBLE, [מגנזיום] DOUBLE, [כהל] DOUBLE, [לחות] DOUBLE);
INSERT INTO FoodList (ID, foodcode, FoodName, Units, [אנרגיה], [חלבון], [פחמימות], [שומן כולל], [סידן], [ברזל], [נתרן]) VALUES
(1, 0, 'לחם מלא', 'פרוסה=30' || char(13, 10) || 'כריך=60', 247, 13, 41, 3.4, 107, 2.5, 400),
(2, 1001, 'תפוח', NULL, 52, 0.3, 14, 0.2, 6, 0.1, 1),
(3, 1002, 'חלב 3%', NULL, 60, 3.3, 4.7, 3, 113, 0, 44);

CREATE TABLE FoodUnits (ID INTEGER PRIMARY KEY, foodcode DOUBLE, MeasureCode LONG, Amount DOUBLE, Measure TEXT, [final wtAp05] TEXT);
INSERT INTO FoodUnits VALUES (1, 1001, 1, 1, 'תפוח בינוני', '150'), (2, 1002, 1, 1, 'כוס', '240'), (3, 1002, 2, 1, 'כף', NULL);
